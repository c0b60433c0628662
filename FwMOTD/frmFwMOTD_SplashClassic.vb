' Shows a splash window that fades out over a set number of seconds. After it is hidden, it shows
' or hides the message browser fB. i16SplashTime must be set before frmFwMOTD_SplashInitialize is
' called, because that method works out the fade step and stop time from it. Load and Activated
' start the timer, and each tick lowers the opacity until the stop time is reached.
Imports EvteVan.QuaneNex
Public Class frmFwMOTD_SplashClassic
    Public fB As EvteVan.QuaneNex.QuaneNex_MessageOfTheDayBrowser
    Public i16SplashTime As Integer = ci16FwMOTD_SplashTime
    Public dblOpacityDec As Double
    Private datCurrentTime As Date
    Private datStopTime As Date
    Private blnInitComplete As Boolean
    Public blnLaunchedFromAbout As Boolean = False

    Public Sub frmFwMOTD_SplashInitialize()
        Me.Opacity = 0.95

        ' A 62 ms interval gives about 16 ticks per second, which the divisor of 16 below relies
        ' on.
        Me.tmrFwMOTD_SplashTimer.Interval = 62

        ' Each tick takes an equal share of the opacity, so the window is nearly clear at the stop
        ' time. For example, 5 seconds gives 0.95 / 5 / 16 = 0.011875 per tick, and 80 ticks take
        ' about 4.96 s.
        dblOpacityDec = Me.Opacity / i16SplashTime / 16

        datCurrentTime = Now()
        datStopTime = datCurrentTime.AddSeconds(i16SplashTime)
        blnInitComplete = False

    End Sub

    Private Sub frmFwMOTD_Splash_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        frmFwMOTD_Splash_LoadResources()

        tmrFwMOTD_SplashTimer.Start()
    End Sub

    Private Sub frmFwMOTD_Splash_LoadResources()
        Me.Icon = FwMOTDGetProductIcon()

        Me.picFwIcon.Image = FwMOTD_EvteVanGetBitmapFromRes("Fw_Icon")

        Me.picFwMOTDIcon.Image = FwMOTDGetBitmapFromRes("FwMOTD")

        Me.lblFwFSF.Text = strFwMOTD_SoftwareProduct
        Me.lblFw.Text = EvteVan.QuaneNex.modQuaneNex_Shared_Main.Fw_strSoftwareCompany & ", " & EvteVan.QuaneNex.modQuaneNex_Shared_Main.Fw_strSoftwareCompany2

    End Sub

    Private Sub frmFwMOTD_Splash_Activated(sender As Object, e As EventArgs) Handles MyBase.Activated
        Me.tmrFwMOTD_SplashTimer.Enabled = True
    End Sub

    Private Sub tmrFwMOTD_SplashTimer_Tick(sender As Object, e As EventArgs) Handles tmrFwMOTD_SplashTimer.Tick
        datCurrentTime = Now()

        If (datCurrentTime >= datStopTime) Then
            tmrFwMOTD_SplashTimer.Enabled = False
            Me.Hide()

            ' fB must be assigned before the stop time. From About it stays hidden; otherwise it
            ' is shown.
            If (blnLaunchedFromAbout = True) Then
                fB.Visible = False
            Else
                fB.Visible = True
            End If

        Else
            Me.Opacity = Me.Opacity - dblOpacityDec
        End If

    End Sub
End Class
