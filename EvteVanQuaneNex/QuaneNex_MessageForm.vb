' Shows a message in a form and lets the user print it, or preview it and then print it. Callers
' set strMessage, strTitleLines and strWindowText before the form loads, and Load copies them into
' the controls. Both buttons go through PrintButtonClicked, which wires the PrintDocument events.
' BeginPrint rebuilds the font, the page counter and a reader over the text. PrintPage fills each
' page between shared title and footer routines reached through oHvb. EndPrint releases the font,
' so preview and the printer pass each build their own.
Imports System
Imports System.ComponentModel
Imports System.IO
Imports System.Drawing.Printing

Public Class QuaneNex_MessageForm
    '**************************************************
    'QuaneNex_MessageForm
    '**************************************************
    Public strMessage As String = ""
    ''' <summary>
    ''' An upper bound of 3 gives four title lines, indices 0 to 3, which are passed whole to the
    ''' title routine.
    ''' </summary>
    Public strTitleLines(3) As String
    Public strWindowText As String
    Private pd_printFont As Font
    Private blnInitialLoadComplete As Boolean
    Private i16PageBeingPrinted As Short
    Private i16LineBeingPrinted As Short
    Private streamToPrint As StreamReader
    Private mvarP_oObjectHandles_vb As QuaneNex_ObjectHandles
    Private mvarP_printPrevMode As Boolean = False
    '**************************************************
#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        components = New Container
        '
        Call frmFwFR_MessageForm_Initialize()
        ' This stays False until Load has filled the controls.
        blnInitialLoadComplete = False
    End Sub

#End Region
    '**************************************************
    Public Property oHvb() As QuaneNex_ObjectHandles
        Get
            Return mvarP_oObjectHandles_vb
        End Get
        Set(ByVal Value As QuaneNex_ObjectHandles)
            mvarP_oObjectHandles_vb = Value
        End Set
    End Property

    Public Property printPrevMode() As Boolean
        Get
            Return mvarP_printPrevMode
        End Get
        Set(ByVal Value As Boolean)
            mvarP_printPrevMode = Value
        End Set
    End Property
    '**************************************************
    Private Sub frmFwFR_MessageForm_Initialize()
        '
        i16PageBeingPrinted = 0
        strTitleLines(0) = ""
        strTitleLines(1) = ""
        strTitleLines(2) = ""
        strTitleLines(3) = ""
        ' This is the default caption, used unless the caller sets strWindowText before the form
        ' loads.
        strWindowText = "Message"
    End Sub
    '*********************************************************
    Private Sub frmFwFR_MessageForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        '
        Call frmFwFR_MessageForm_LoadControls()
        Call frmFwFR_MessageForm_EnableControls()
        '
        blnInitialLoadComplete = True
    End Sub
    '*********************************************************
    Private Sub frmFwFR_MessageForm_LoadControls()
        ' The copy happens only at Load, so changes to strMessage after the form is shown do not
        ' appear.
        txtMessage.Text = strMessage
        Me.Text = strWindowText
    End Sub
    '*********************************************************
    Private Sub frmFwFR_MessageForm_EnableControls()
    End Sub  'frmMessageForm_EnableControls
    '*********************************************************
    '
    Public Sub ReInitialize()
        ' This resets the titles, the window text and the page counter, but leaves strMessage as
        ' it is.
        Call frmFwFR_MessageForm_Initialize()
    End Sub
    '*********************************************************
    Private Sub PrintButtonClicked()
        '
        Dim result As MsgBoxResult = MsgBoxResult.Yes
        Dim bytes() As Byte = Nothing
        '
        If result = MsgBoxResult.Yes Then
            Try
                Dim pd As PrintDocument = New PrintDocument()
                Dim printDialog As PrintDialog = New PrintDialog()
                AddHandler pd.PrintPage, AddressOf pd_PrintPage
                AddHandler pd.BeginPrint, AddressOf pd_BeginPrint
                AddHandler pd.EndPrint, AddressOf pd_EndPrint
                AddHandler pd.QueryPageSettings, AddressOf pd_PrintQueryPageSettingsEvent
                ' PrintDocument margins are in hundredths of an inch, so the top margin is 0.4
                ' inch and the right margin is 0.1 inch.
                pd.DefaultPageSettings.Margins.Top = 40
                pd.DefaultPageSettings.Margins.Bottom = 65
                pd.DefaultPageSettings.Margins.Left = 50
                pd.DefaultPageSettings.Margins.Right = 10
                '
                If mvarP_printPrevMode = True Then
                    If Me.txtMessage.Text.Length > 0 Then
                        bytes = System.Text.Encoding.ASCII.GetBytes(Me.txtMessage.Text)
                        Dim ioStream As MemoryStream = New MemoryStream(bytes)
                        streamToPrint = New StreamReader(ioStream)
                    End If
                    '
                    ' Mono's preview leaves its own controller on pd: it is put back once the preview closes.
                    Dim printController As PrintController = pd.PrintController
                    Dim printPreviewDialog1 As New PrintPreviewDialog()
                    printPreviewDialog1.Document = pd
                    Me.SendToBack()
                    printPreviewDialog1.BringToFront()
                    printPreviewDialog1.StartPosition = FormStartPosition.CenterScreen
                    printPreviewDialog1.WindowState = FormWindowState.Maximized
                    ' The preview opens maximized and centred at 100 percent zoom.
                    printPreviewDialog1.PrintPreviewControl.Zoom = 1
                    '
                    'https://stackoverflow.com/questions/7494057/adding-button-and-removing-existing-buttons-from-printpreviewdialog
                    '
                    ' Mono's dialog has no ToolStrip: its preview control stands at Controls(1).
                    Dim ts As ToolStrip = TryCast(printPreviewDialog1.Controls(1), ToolStrip)
                    ' When the control is a ToolStrip, its first item is hidden from the preview
                    ' window.
                    If ts IsNot Nothing Then ts.Items(0).Visible = False
                    '
                    printPreviewDialog1.ShowDialog()
                    printPreviewDialog1.Dispose()
                    pd.PrintController = printController
                    Me.BringToFront()
                    '
                    printDialog.Document = pd
                    printDialog.PrinterSettings = pd.PrinterSettings
                    ' This enables the page-range choice in the dialog.
                    printDialog.AllowSomePages = True
                    '
                    If printDialog.ShowDialog = DialogResult.OK Then
                        printDialog.PrinterSettings = pd.PrinterSettings
                        pd.Print()
                    End If

                    ' This closes the reader made for the last run.
                    If streamToPrint IsNot Nothing Then streamToPrint.Close()
                Else
                    printDialog.Document = pd
                    printDialog.PrinterSettings = pd.PrinterSettings
                    printDialog.AllowSomePages = True
                    '
                    If printDialog.ShowDialog = DialogResult.OK Then
                        printDialog.PrinterSettings = pd.PrinterSettings
                        pd.Print()
                    End If
                End If
            Catch ex As Exception
                ' Any exception from the dialogs or from printing is shown with its full text, and
                ' the method then returns normally.
                MsgBox("Printing Error: " & ex.ToString, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Error")
            Finally  'could possibly be used to return to main form after a preview
                '
            End Try
        End If
    End Sub
    '*********************************************************
    Private Sub cmdPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPrint.Click
        mvarP_printPrevMode = False
        ' Each button sets the mode itself before the shared routine runs, so a value set earlier
        ' through printPrevMode is overwritten.
        Call PrintButtonClicked()
    End Sub
    '*********************************************************
    Private Sub cmdPreview_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdPreview.Click
        mvarP_printPrevMode = True
        Call PrintButtonClicked()
    End Sub
    '*********************************************************
    Private Sub pd_BeginPrint(ByVal sender As Object, ByVal ev As PrintEventArgs)
        Dim bytes() As Byte

        ' Page numbering restarts at 1 for each run, whether it is a preview or a print.
        i16PageBeingPrinted = 1
        i16LineBeingPrinted = 0

        ' A new bold 10-point font is made per run, and EndPrint disposes of it so the next run
        ' builds it again.
        pd_printFont = New Font("Courier New", 10, FontStyle.Bold)

        ' A run reads the stream to its end, so every run, preview or printer, rebuilds the reader
        ' to start again at the first line.
        If Me.txtMessage.Text.Length > 0 Then
            ' Encoding.ASCII turns any character outside ASCII into '?', so accented text prints
            ' with question marks.
            bytes = System.Text.Encoding.ASCII.GetBytes(Me.txtMessage.Text)
            Dim ioStream As MemoryStream = New MemoryStream(bytes)
            streamToPrint = New StreamReader(ioStream)
        Else
            ' With an empty reader, Peek returns -1 at once, so one page is printed with only the
            ' title and footer, and HasMorePages is False.
            streamToPrint = New StreamReader(New MemoryStream()) ' no text: the title alone
        End If

    End Sub

    ''' <summary>
    ''' Prints one page: the title lines, as many message lines as fit above the two footer lines,
    ''' then the footer with the page number ("more ..." while lines are left).
    ''' </summary>
    Private Sub pd_PrintPage(ByVal sender As Object, ByVal ev As PrintPageEventArgs)
        ' Three footer entries reserve two body lines, as computed on the next lines, for the
        ' footer.
        Dim strFooterLines() As String = {"override2", "", ""}
        Dim i16LineCount As Short = 0
        Dim r16LineHeight As Single = pd_printFont.GetHeight(ev.Graphics)
        ' For example, a margin height of 1000 and a line height of 16 give Int(62.5) = 62, minus
        ' 2, which leaves 60 lines.
        Dim i16LinesPerPage As Short = CShort(Int(ev.MarginBounds.Height / r16LineHeight)) - (strFooterLines.Length - 1)
        Dim strLine As String

        ' oHvb must be assigned before printing, and the printing-methods object is given the same
        ' font that this page uses.
        oHvb.GetObj(enuObjectHandle.ohPrintingMethods).P_oPrintFont = pd_printFont
        oHvb.GetObj(enuObjectHandle.ohPrintingMethods).PrintPageTitle(strTitleLines, i16LineCount, ev, True)

        ' Body lines are placed at MarginBounds.Top plus the line count times the line height.
        ' Whatever count the title call leaves shifts the text down, and the loop stops at the
        ' page limit or at the end of the text.
        Do While i16LineCount < i16LinesPerPage AndAlso streamToPrint.Peek() >= 0
            strLine = streamToPrint.ReadLine()
            ev.Graphics.DrawString(strLine, pd_printFont, Brushes.Black, ev.MarginBounds.Left, ev.MarginBounds.Top + i16LineCount * r16LineHeight, New StringFormat)
            i16LineCount = i16LineCount + 1
        Loop
        ' While text remains, the PrintDocument calls PrintPage again for the next page.
        ev.HasMorePages = streamToPrint.Peek() >= 0

        ' The footer always starts at the page limit, not after the last body line, so it sits in
        ' the same place on a short final page.
        i16LineCount = i16LinesPerPage
        oHvb.GetObj(enuObjectHandle.ohPrintingMethods).PrintPageFooter(strFooterLines, i16LineCount, ev, i16PageBeingPrinted, ev.HasMorePages)
        i16PageBeingPrinted = i16PageBeingPrinted + 1
    End Sub

    ''' <summary>
    ''' This runs once after each run's last page, so the font made in BeginPrint does not outlive
    ''' the run.
    ''' </summary>
    Private Sub pd_EndPrint(ByVal sender As Object, ByVal ev As PrintEventArgs)
        pd_printFont.Dispose()
        pd_printFont = Nothing
    End Sub
    '*********************************************************
    Private Sub pd_PrintQueryPageSettingsEvent(ByVal sender As Object, ByVal e As QueryPageSettingsEventArgs)
    End Sub
    '*********************************************************
    Protected Overrides Sub OnClosing(ByVal e As CancelEventArgs)
        ' The OK check has an empty body, so the form closes whatever DialogResult holds.
        If Me.DialogResult = System.Windows.Forms.DialogResult.OK Then
        End If
    End Sub
End Class
