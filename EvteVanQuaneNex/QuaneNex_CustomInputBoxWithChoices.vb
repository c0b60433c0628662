' A dialog that lists up to five caller-supplied strings and records the one picked in
' strReturnValue. The caller sets the choices, and optionally strReturnValue as a preselection,
' before showing the form. Load fills the list with the non-empty choices, applies the help and
' lock settings, then selects the item equal to strReturnValue. After Load, each selection change
' copies the matching choice back into strReturnValue. No code here clears the value on close, so
' the caller gets the preselection or the last item picked.
Imports EvteVan.EvteVanCS

Public Class QuaneNex_CustomInputBoxWithChoices
#Region "Properties"
    'Inputs
    Public strChoice0 As String = ""
    Public strChoice1 As String = ""
    Public strChoice2 As String = ""
    Public strChoice3 As String = ""
    Public strChoice4 As String = ""
    Public strDescription As String = ""
    Public strHelpText As String = ""
    Public strTitle As String = ""

    ''' <summary>
    ''' Serves as both input, the item preselected at Load, and output, the item last picked.
    ''' </summary>
    Public strReturnValue As String = ""
    ''' <summary>
    ''' When True the list is disabled, so the preselected value cannot be changed.
    ''' </summary>
    Public blnLockListBox As Boolean = False
    Public blnUseHelpButton As Boolean = False

    'Controls
    Private blnInitialLoadComplete As Boolean = False
#End Region

#Region "Initialize"

    Public Sub New()
        'Designer Initialize
        InitializeComponent()
        'Custom Initialize
        QuaneNex_CustomInputBoxWithChoices_InitializeForm()
    End Sub

    Private Sub QuaneNex_CustomInputBoxWithChoices_InitializeForm()
        blnInitialLoadComplete = False
        btnHelp.Visible = False
    End Sub

    Private Sub QuaneNex_CustomInputBoxWithChoices_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        QuaneNex_CustomInputBoxWithChoices_LoadControls()
        QuaneNex_CustomInputBoxWithChoices_EnableControls()
        QuaneNex_CustomInputBoxWithChoices_InitializeControls()
        'Complete!
        blnInitialLoadComplete = True
    End Sub

    Private Sub QuaneNex_CustomInputBoxWithChoices_LoadControls()
        'Initialize Static Controls
        lbxChoices.Items.Clear()
        lblTitle.Text = strTitle
        txtDescription.Text = strDescription
        ' Empty choices are skipped, so a list index need not equal the choice number. For
        ' example, with strChoice0 empty and strChoice1 "B", "B" sits at index 0, which is why the
        ' code looks items up with IndexOf.
        If strChoice0.Length > 0 Then lbxChoices.Items.Add(strChoice0)
        If strChoice1.Length > 0 Then lbxChoices.Items.Add(strChoice1)
        If strChoice2.Length > 0 Then lbxChoices.Items.Add(strChoice2)
        If strChoice3.Length > 0 Then lbxChoices.Items.Add(strChoice3)
        If strChoice4.Length > 0 Then lbxChoices.Items.Add(strChoice4)
    End Sub

    Private Sub QuaneNex_CustomInputBoxWithChoices_EnableControls()
        btnHelp.Visible = False
        If blnUseHelpButton Then btnHelp.Visible = True
        If blnLockListBox Then lbxChoices.Enabled = False
    End Sub

    Private Sub QuaneNex_CustomInputBoxWithChoices_InitializeControls()
        ' IndexOf finds the first equal item, so duplicate choices select the first copy. A
        ' strReturnValue that matches no choice leaves nothing selected.
        If strChoice0.Length > 0 And strReturnValue = strChoice0 Then lbxChoices.SelectedIndex = lbxChoices.Items.IndexOf(strChoice0)
        If strChoice1.Length > 0 And strReturnValue = strChoice1 Then lbxChoices.SelectedIndex = lbxChoices.Items.IndexOf(strChoice1)
        If strChoice2.Length > 0 And strReturnValue = strChoice2 Then lbxChoices.SelectedIndex = lbxChoices.Items.IndexOf(strChoice2)
        If strChoice3.Length > 0 And strReturnValue = strChoice3 Then lbxChoices.SelectedIndex = lbxChoices.Items.IndexOf(strChoice3)
        If strChoice4.Length > 0 And strReturnValue = strChoice4 Then lbxChoices.SelectedIndex = lbxChoices.Items.IndexOf(strChoice4)
    End Sub
#End Region

#Region "Controls"
    Private Sub lbxChoices_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lbxChoices.SelectedIndexChanged
        ' Ignores selection changes raised while Load sets the initial selection. A cleared
        ' selection (-1) matches no listed choice, so strReturnValue keeps its value.
        If blnInitialLoadComplete Then
            If strChoice0.Length > 0 And lbxChoices.SelectedIndex = lbxChoices.Items.IndexOf(strChoice0) Then strReturnValue = strChoice0
            If strChoice1.Length > 0 And lbxChoices.SelectedIndex = lbxChoices.Items.IndexOf(strChoice1) Then strReturnValue = strChoice1
            If strChoice2.Length > 0 And lbxChoices.SelectedIndex = lbxChoices.Items.IndexOf(strChoice2) Then strReturnValue = strChoice2
            If strChoice3.Length > 0 And lbxChoices.SelectedIndex = lbxChoices.Items.IndexOf(strChoice3) Then strReturnValue = strChoice3
            If strChoice4.Length > 0 And lbxChoices.SelectedIndex = lbxChoices.Items.IndexOf(strChoice4) Then strReturnValue = strChoice4
        End If
    End Sub

    ''' <summary>
    ''' Shows strHelpText, titled with strTitle, through EvteVanCS_DisplayMethods.
    ''' </summary>
    Private Sub btnHelp_Click(sender As Object, e As EventArgs) Handles btnHelp.Click
        Dim objHelp As New EvteVanCS_DisplayMethods
        objHelp.DisplayMessage(strHelpText, strTitle)
    End Sub
#End Region
End Class
