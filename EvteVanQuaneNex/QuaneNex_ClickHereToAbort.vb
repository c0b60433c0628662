Public Class QuaneNex_ClickHereToAbort

    Public strQuestion As String
    Public strMessage As String
    Public blnPromptBeforeAbort As Boolean
    Public oAbort As EvteVan.EvteVanCS.EvteVanCS_ProcessAbortStatus

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        QuaneNex_ClickHereToAbort_Initialize()
    End Sub

    '------------------------------------------
    ' Private Method: Private Sub QuaneNex_ClickHereToAbort_Initialize
    '                   Initialize variables and assign text to form contols on initialize
    '-------------------------------------------------------------------
    Private Sub QuaneNex_ClickHereToAbort_Initialize()

        strQuestion = "Abort Print Job?"
        strMessage = "Print Job Aborted"
        blnPromptBeforeAbort = False
    End Sub

    ''' <summary>
    ''' Sets the shared abort flag on oAbort. The window closes even when oAbort is Nothing. In
    ''' prompt mode, answering No leaves both the flag and the window unchanged.
    ''' </summary>
    Private Sub Panel1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Panel1.Click
        ' PRINTING.  Set abort flag to end the Excel printing routine when user clicks
        Dim ui As DialogResult

        If blnPromptBeforeAbort = True Then
            ' The cast is valid because MsgBoxResult.Yes and DialogResult.Yes share the value 6.
            ui = CType(MsgBox(strQuestion, vbYesNo), DialogResult)
            If ui = DialogResult.Yes Then
                If (oAbort Is Nothing = False) Then

                    oAbort.P_blnAbortProcess = True
                    MsgBox(strMessage, vbOKOnly, "")

                End If
                Me.Close()

            End If    ' MsgBox Yes
        Else
            If (oAbort Is Nothing = False) Then

                oAbort.P_blnAbortProcess = True
                MsgBox(strMessage, vbOKOnly, "")

            End If
            Me.Close()
        End If   ' True, prompt before Abort
    End Sub


End Class
