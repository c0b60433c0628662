''' <summary>
''' Message form with a heading, scrolling text and one to three buttons. Call InitializeVars before
''' showing it, because Shown reads the stored values once through ShowMessage.
''' </summary>
Public Class QuaneNex_CustomMessageBox

    ''' <summary>
    ''' Stays 0 until a button is clicked, then holds 1 Yes, 2 No or 3 Cancel. A timed close with no
    ''' click leaves it 0.
    ''' </summary>
    Public intMsgResp As Integer 'Return Value Of Message
    Private Sleepsecs As Integer 'Length Of Time To Display

    Private blnInitialLoadComplete As Boolean = False '  This Flag Is Important...It Tells The System That We Were In The Load Event
    Private intButtonsToDisplay As Integer '              How Many Buttons To Display On Message Form. Values: 1,2,3,
    Private intSecondsToDisplay As Integer '              How Many Seconds Should Form Show On Screen
    Private strLabelTextToDisplay As String = ""  '       Label Text At Top Of Message
    Private strTitleToDisplay As String = ""  '           Message Title
    Private strMessageToDisplay As String = ""  '         Key Message
    Private blnRunOnTimer As Boolean = False '            Display Message And Then Get Rid Off After XX Seconds

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

        QuaneNex_CustomMessageBox_InitializeControls()

    End Sub '     Public Sub New()


    Private Sub QuaneNex_CustomMessageBox_InitializeControls()

    End Sub '     Private Sub QuaneNex_CustomMessageBox_InitializeControls()


    ''' <summary>
    ''' Runs once the form is on screen, so a timed message is seen for its whole wait.
    ''' </summary>
    Private Sub QuaneNex_CustomMessageBox_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Shown

        AddHandler MsgYes.Click, AddressOf MsgYes_Click
        AddHandler MsgNo.Click, AddressOf MsgNo_Click
        AddHandler MsgCcl.Click, AddressOf MsgCcl_Click

        blnInitialLoadComplete = True
        ShowMessage()

    End Sub '     Private Sub QuaneNex_CustomMessageBox_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Shown

    '// Function To Initialize Public Variables Within Form
    Public Sub InitializeVars(Msg As String, _
                              Optional Secs As Integer = 0, _
                              Optional Btns As Integer = 0, _
                              Optional LabelTxt As String = "", _
                              Optional Title As String = "", _
                              Optional UseTimer As Boolean = False)

        strMessageToDisplay = Msg
        intSecondsToDisplay = Secs
        intButtonsToDisplay = Btns
        strLabelTextToDisplay = LabelTxt
        strTitleToDisplay = Title
        blnRunOnTimer = UseTimer

    End Sub '     Public Sub InitializeVars(Msg As String, _


    Private Sub MsgYes_Click()
        'Yes Button
        '1-Yes 2-No 3-Cancel

        intMsgResp = 1
        ' Setting Sleepsecs to 0 ends the timed wait loop in ShowMessage at its next check. The
        ' click can run inside that loop because the loop calls DoEvents.
        Sleepsecs = 0
        MyBase.DialogResult = Windows.Forms.DialogResult.Yes
        Me.Close()

    End Sub '     Private Sub MsgYes_Click()

    Private Sub MsgNo_Click()
        'No Button
        '1-Yes 2-No 3-Cancel

        intMsgResp = 2
        Sleepsecs = 0
        MyBase.DialogResult = Windows.Forms.DialogResult.No
        Me.Close()

    End Sub '     Private Sub MsgNo_Click()

    Private Sub MsgCcl_Click()
        'Cancel Button
        '1-Yes 2-No 3-Cancel

        intMsgResp = 3
        Sleepsecs = 0
        MyBase.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()

    End Sub '     Private Sub MsgCcl_Click()

    Private Sub ShowMessage() '  Private Sub ShowMessage()

        '// Show Objects
        intMsgResp = 0
        MessageTextbox.Visible = True
        lblMessage.Visible = True
        Me.Text = strTitleToDisplay
        lblMessage.Text = strLabelTextToDisplay
        MessageTextbox.Text = strMessageToDisplay

        '/////////////////////////////////////////////////////////////
        '// Message Panel Adjustment Section
        Dim i16MessagePanelHeight As Int32
        Dim i16MessagePanelWidth As Int32
        Dim i16MessagePanelSideOffset As Int32
        Dim i16MessagePanelTopOffset As Int32

        '// First Find Text Box Height
        If MessageTextbox.Height < 90 Then
            '// Minimum MessagePanelHeight is 100
            i16MessagePanelHeight = 100
            ' Centres a short textbox in the 100 px minimum. VB / gives a fraction that is rounded
            ' on assignment, so a height of 85 gives 7.5, stored as 8.
            i16MessagePanelTopOffset = (100 - MessageTextbox.Height) / 2
        Else
            ' With the designer sizes (600 x 760) this path gives a 610 x 770 panel, with the
            ' textbox at top 45 and left 5.
            i16MessagePanelHeight = MessageTextbox.Height + 10
            i16MessagePanelTopOffset = MessageTextbox.Top
        End If

        '// Use Textbox Width
        If MessageTextbox.Width < 140 Then
            '// Minimum MessagePanelWidth is 150
            i16MessagePanelWidth = 150
            i16MessagePanelSideOffset = (150 - MessageTextbox.Width) / 2
        Else
            i16MessagePanelWidth = MessageTextbox.Width + 10
            i16MessagePanelSideOffset = 5
        End If

        MessagePanel.Size = New System.Drawing.Size(i16MessagePanelWidth, i16MessagePanelHeight)
        MessageTextbox.Location = New System.Drawing.Point(i16MessagePanelSideOffset, i16MessagePanelTopOffset)
        '/////////////////////////////////////////////////////////////

        MessageTextbox.Show()
        MessagePanel.Show()
        MessagePanel.BringToFront()
        MessageTextbox.BringToFront()
        MsgYes.BringToFront()
        MsgNo.BringToFront()
        MsgCcl.BringToFront()
        MessagePanel.Focus()

        Dim Msgheight As Int16 = lblMessage.Height
        Dim Msgwidth As Int16 = lblMessage.Width

        ' Negative counts are not caught here and fall through to the three-button branch.
        If intButtonsToDisplay = 0 Or intButtonsToDisplay > 3 Then
            intButtonsToDisplay = 1 '                Default To One Button
        End If

        If intButtonsToDisplay = 1 Then
            MsgYes.Text = "&Ok"
            MsgNo.Hide()
            MsgCcl.Hide()
            ' The heading ends 10 px left of the leftmost visible button: Yes at 690 gives 680, No
            ' at 608 gives 598, Cancel at 527 gives 517.
            Msgwidth = MsgYes.Left - 10
            lblMessage.Size = New System.Drawing.Size(Msgwidth, Msgheight)
        Else
            MsgNo.Show()
            If intButtonsToDisplay = 2 Then
                MsgCcl.Hide()
                Msgwidth = MsgNo.Left - 10
                lblMessage.Size = New System.Drawing.Size(Msgwidth, Msgheight)
            Else
                MsgCcl.Show()
                Msgwidth = MsgCcl.Left - 10
                lblMessage.Size = New System.Drawing.Size(Msgwidth, Msgheight)
            End If
        End If

        ' Without the timer flag the form stays open until a button is clicked.
        If blnRunOnTimer = True Then
            If intSecondsToDisplay = 0 Then
                ' Zero seconds becomes 10000 s, about 2.8 hours.
                intSecondsToDisplay = 10000
            End If

            ' Negative seconds skip the wait and close at once.
            If intSecondsToDisplay > 0 Then
                ' Counts half-second ticks, so 5 s gives 10 passes of 500 ms. Seconds above
                ' Integer.MaxValue / 2 overflow this doubling.
                Sleepsecs = intSecondsToDisplay * 2
                Do Until Sleepsecs < 1
                    System.Threading.Thread.Sleep(500)
                    ' DoEvents keeps the form painting and lets button clicks through. Without it
                    ' the thread would block for the whole wait.
                    Application.DoEvents()
                    Application.RaiseIdle(New EventArgs)
                    Sleepsecs = Sleepsecs - 1
                Loop
            End If
            MessagePanel.Hide()
            Close()
        End If

    End Sub '     Private Sub ShowMessage()
End Class
