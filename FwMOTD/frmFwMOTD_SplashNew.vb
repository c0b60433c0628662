Option Strict Off 
Option Explicit On 

Imports EvteVan.QuaneNex

Public NotInheritable Class frmFwMOTD_SplashNew
    'This class is responsible for displaying the splash screen on startup.

    Public i16SplashTime As Integer
    Public dblOpacityDec As Double
    Dim datCurrentTime As Date
    Dim datStopTime As Date
    Dim blnInitComplete As Boolean
    Public fB As EvteVan.QuaneNex.QuaneNex_MessageOfTheDayBrowser
    Public blnLaunchedFromAbout As Boolean = False

    Public Sub frmFwFR_SplashInitialize()
        ''''''''''''''''''''''''''''''''''''''''''''''''''
        'Open the Window Using Our Splash Settings
        Me.Opacity = 0.95
        Timer1.Interval = 62 'The timer1 Interval is set in milleseconds, Dividing 1000 by 16 times a second will give you about the 62
        ' Spread the opacity over 16 ticks a second; for example 0.95 over 5 seconds drops
        ' 0.011875 per tick, reaching about zero after 80 ticks. i16SplashTime must be set before
        ' this call.
        dblOpacityDec = Me.Opacity / i16SplashTime / 16
        datCurrentTime = Microsoft.VisualBasic.Now()
        datStopTime = datCurrentTime.AddSeconds(i16SplashTime)
        blnInitComplete = False
        ''''''''''''''''''''''''''''''''''''''''''''''''''
    End Sub

    Private Sub frmFwFSF_SplashNew_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim pic As System.Drawing.Image = Nothing

        ApplicationTitle.Text = strFwMOTD_SoftwareProduct
        Version.Text = (strFwMOTD_VersionYear & "." & strFwMOTD_VersionMajor & "." & strFwMOTD_VersionMinor)
        Copyright.Text = My.Application.Info.Copyright

        GetDefaultScreenImage(pic)

        If Not pic Is Nothing Then
            ' Clear the designer background so the loaded picture is not drawn over it.
            MainLayoutPanel.BackgroundImage = Nothing
            LoadPictureBox(pic)
        End If
    End Sub

    Private Sub GetDefaultScreenImage(ByRef img As System.Drawing.Image)

        'This open the default screen image found in the resouces of this program
        img = FwMOTDGetBitmapFromRes("FwMOTDpic")

    End Sub

    Private Function LoadPictureBox(ByRef imgPhoto As System.Drawing.Image) As PictureBox
        Dim newPic As New PictureBox
        Dim PanelDetails As New TableLayoutPanel

        'Set Up the panel
        PanelDetails.Top = MainLayoutPanel.Top + 5
        PanelDetails.Left = MainLayoutPanel.Left + 5
        ' With the 496 wide panel this gives 238.
        PanelDetails.Width = CInt(MainLayoutPanel.Width / 2 - 10)
        PanelDetails.Height = MainLayoutPanel.Height - 10

        'Set Up the image
        newPic.Width = PanelDetails.Width
        newPic.Height = PanelDetails.Height
        newPic.Image = imgPhoto
        newPic.SizeMode = PictureBoxSizeMode.Zoom

        'add it all to the form
        PanelDetails.Controls.Add(newPic)
        MainLayoutPanel.Controls.Add(PanelDetails)
        ' Span both rows so the picture fills the full height.
        MainLayoutPanel.SetRowSpan(PanelDetails, 2)
        Return newPic
    End Function

    Private Sub tmrFwMOTD_SplashTimer_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        'This timmer causes the screen to disapear little by little.
        datCurrentTime = Microsoft.VisualBasic.Now()
        ' The stop is by clock time, not by opacity, so the window hides on time even when ticks
        ' run late.
        If datCurrentTime >= datStopTime Then        'this compares the current time to the stop time and then once the stoptime has been reached, it hides this window
            Timer1.Enabled = False
            Me.Hide()     'hide this window
            If blnLaunchedFromAbout Then
                ' fB must be set before the timer fires, or this throws.
                fB.Visible = False
            Else
                fB.Visible = True
            End If
        Else
            Me.Opacity = Me.Opacity - dblOpacityDec     'this makes the window fade out before it is hidden
            Windows.Forms.Application.DoEvents()
        End If
    End Sub

    Private Sub frmFwMOTD_SplashNew_Activated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Activated, MyBase.Load
        ' The fade starts once the form is loaded or activated, so frmFwFR_SplashInitialize must
        ' run before it is shown.
        Timer1.Enabled = True
        Timer1.Start()
    End Sub

End Class
