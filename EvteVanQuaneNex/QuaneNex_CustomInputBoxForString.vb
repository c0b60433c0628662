' A dialog form that asks for one line of text and can require it to be numeric, upper case or
' both. The caller sets the public input fields before showing the form, because Load copies them
' into the controls only once. Load fills the title and prompt, shows or hides the help button,
' places any default text with the caret after it, and moves the form. When the form closes with
' DialogResult OK, CheckForErrors sets the error flags and DisplayErrorMessages turns them into
' the label text. If an error was found the close is cancelled; otherwise the trimmed text is
' stored in strReturnValue.
Imports EvteVan.EvteVanCS
Imports System.ComponentModel

Public Class QuaneNex_CustomInputBoxForString

#Region "Properties"
    'Inputs
    Public blnNumericRequired As Boolean = False
    Public blnUpperCaseRequired As Boolean = False
    Public strPrompt As String = ""
    Public strDefaultResponse As String = ""
    Public strHelpText As String = ""
    Public blnUseHelpButton As Boolean = False
    Public strTitle As String = ""

    ''' <summary>
    ''' Set only in OnClosing; it stays empty unless the form closes with OK and the input passes
    ''' every check.
    ''' </summary>
    Public strReturnValue As String = ""
    ''' <summary>
    ''' Only values above zero are applied to Left and Top, so the default 0 keeps the form where it
    ''' would otherwise open.
    ''' </summary>
    Public i16xPos As Short = 0
    Public i16yPos As Short = 0

    'Help Variables
    Private blnInitialLoadComplete As Boolean = False
    ''' <summary>
    ''' CheckForErrors resets and sets these flags, and DisplayErrorMessages reads them, so the
    ''' check must run before the display.
    ''' </summary>
    Private blnIsNumericError As Boolean = False
    Private blnIsUpperCaseError As Boolean = False
    Private blnIsEmptyError As Boolean = False
#End Region

#Region "Initialize"

    Public Sub New()
        'Designer Initialize
        InitializeComponent()
        'Custom Initialize
        QuaneNex_CustomInputBoxForString_InitializeForm()
    End Sub

    Private Sub QuaneNex_CustomInputBoxForString_InitializeForm()
        blnInitialLoadComplete = False
        ' Hidden at construction; Load shows it only when blnUseHelpButton is True.
        btnHelp.Visible = False
    End Sub

    ''' <summary>
    ''' Labels are filled first, then the help button is set, then the input and position; the load
    ''' flag is set last.
    ''' </summary>
    Private Sub QuaneNex_CustomInputBoxForString_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        QuaneNex_CustomInputBoxForString_LoadControls()
        QuaneNex_CustomInputBoxForString_EnableControls()
        QuaneNex_CustomInputBoxForString_InitializeControls()
        'Complete!
        blnInitialLoadComplete = True
    End Sub

    Private Sub QuaneNex_CustomInputBoxForString_LoadControls()
        'Initialize Static Controls
        lblTitle.Text = strTitle
        txtDescription.Text = strPrompt
    End Sub

    Private Sub QuaneNex_CustomInputBoxForString_EnableControls()
        btnHelp.Visible = False
        If blnUseHelpButton Then btnHelp.Visible = True
    End Sub

    Private Sub QuaneNex_CustomInputBoxForString_InitializeControls()
        If strDefaultResponse.Length > 0 Then
            txtInputBox.Text = strDefaultResponse
            ' A zero-length selection at the end puts the caret after the default text, e.g. after
            ' "ABC" the caret sits at index 3 with nothing selected.
            txtInputBox.Select(txtInputBox.Text.Length, 0)
        Else
            txtInputBox.Select(0, 0)
        End If
        If i16xPos > 0 Then Me.Left = CInt(i16xPos)
        If i16yPos > 0 Then Me.Top = CInt(i16yPos)
    End Sub
#End Region

#Region "Controls"
    Private Sub btnHelp_Click(sender As Object, e As EventArgs) Handles btnHelp.Click
        Dim objHelp As New EvteVanCS_DisplayMethods
        objHelp.DisplayMessage(strHelpText, strTitle)
    End Sub

    Private Sub txtInputBox_TextChanged(sender As Object, e As EventArgs) Handles txtInputBox.TextChanged

    End Sub

    Private Sub txtInputBox_Validated(sender As Object, e As EventArgs) Handles txtInputBox.Validated

    End Sub

    Private Sub txtInputBox_Validating(sender As Object, e As CancelEventArgs) Handles txtInputBox.Validating

    End Sub

    ''' <summary>
    ''' Each active flag adds its phrase and a trailing comma. The count then picks the singular or
    ''' plural ending, e.g. numeric and upper case errors give "Numeric Only, Upper Case Only,
    ''' Please Fix Errors Before Closing".
    ''' </summary>
    Private Sub DisplayErrorMessages()
        Dim i16Message As Short = 0
        lblMessage.Text = ""

        If blnIsNumericError Then
            lblMessage.Text += "Numeric Only, "
            i16Message += 1S
        End If

        If blnIsUpperCaseError Then
            lblMessage.Text += "Upper Case Only, "
            i16Message += 1S
        End If

        If blnIsEmptyError Then
            lblMessage.Text += "Nothing Entered, "
            i16Message += 1S
        End If

        'Show error message(s)
        If (blnIsEmptyError Or blnIsNumericError Or blnIsUpperCaseError) Then
            lblMessage.Visible = True
            If i16Message > 1 Then
                lblMessage.Text += "Please Fix Errors Before Closing"
            Else
                lblMessage.Text += "Please Fix Error Before Closing"
            End If
        End If
    End Sub

    Private Function CheckForErrors() As Boolean
        Dim blnError As Boolean = False
        blnIsEmptyError = False
        blnIsNumericError = False
        blnIsUpperCaseError = False

        ' Text made only of spaces counts as empty. The numeric and upper case checks then run on
        ' the untrimmed text.
        If txtInputBox.Text.Trim.Length > 0 Then
            If blnNumericRequired Then
                If IsNumeric(txtInputBox.Text) Then
                    'Good To Go
                Else
                    blnIsNumericError = True
                End If
            End If
            If blnUpperCaseRequired Then
                ' The text passes when upper-casing does not change it, so digits and symbols
                ' pass: "AB1" passes and "Ab1" fails.
                If txtInputBox.Text.ToUpper = txtInputBox.Text Then
                    'Good To Go
                Else
                    blnIsUpperCaseError = True
                End If
            End If

        Else
            blnIsEmptyError = True
        End If

        'Check For Output
        If (blnIsEmptyError Or blnIsNumericError Or blnIsUpperCaseError) Then
            blnError = True 'Yes, We have an error in validation.
        End If

        Return blnError
    End Function
#End Region

#Region "In & Out Variables"
    Protected Overrides Sub OnClosing(e As System.ComponentModel.CancelEventArgs)
        ' Only an OK close is validated; any other DialogResult closes at once with an empty
        ' result.
        If Me.DialogResult = System.Windows.Forms.DialogResult.OK Then
            If CheckForErrors() Then
                DisplayErrorMessages()
                strReturnValue = "" 'Set To Blank since we have an error
                ' Cancelling the close keeps the dialog open with the message shown, so the user
                ' can correct the entry.
                e.Cancel = True
            Else
                'No Errors
                strReturnValue = txtInputBox.Text.Trim
            End If
        Else
            'They hit escape, set to blank;
            strReturnValue = ""
        End If
    End Sub
#End Region

End Class
