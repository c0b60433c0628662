' Shows a running log of text lines in a text box and trims the oldest line once the box grows
' past ci16MaxLines. DisplayNextLine appends each line and decides when to trim, ScrollOneLine
' rebuilds the text without its first line, and P_blnSuppressScroll lets a caller stop the
' trimming.
Option Strict Off
Option Explicit On

Public Class QuaneNex_OutputForm
    Private Const ci16MaxLines As Short = 20
	Dim blnInitialLoadComplete As Boolean
    Private i16LineIndex As Short = 0

    Private mvarP_oObjectHandles_vb As QuaneNex_ObjectHandles
	Public Property oHvb() As QuaneNex_ObjectHandles
		Get
			oHvb = mvarP_oObjectHandles_vb
		End Get
		Set(ByVal Value As QuaneNex_ObjectHandles)
			mvarP_oObjectHandles_vb = Value
		End Set
	End Property


    Public Sub SetWindowTitle(ByVal strTitle As String)

        Me.Text = strTitle

    End Sub


    ''' <summary>
    ''' Every appended line ends in CRLF, so Lines carries one empty element at the end: after the
    ''' twentieth line Lines.Length is 21, which exceeds 20 and triggers a scroll that keeps lines
    ''' two to twenty, nineteen in all.
    ''' </summary>
    Public Sub DisplayNextLine(ByVal strLine As String)

        Dim i16LineCount As Short = 0

        txtQuaneNex_OutputForm.AppendText(strLine & vbCrLf)

        If txtQuaneNex_OutputForm.Lines.Length > ci16MaxLines Then

            Call ScrollOneLine()

        Else

            txtQuaneNex_OutputForm.Invalidate()

        End If

    End Sub

    Private mvarP_blnSuppressScroll As Boolean = False
    Public Property P_blnSuppressScroll() As Boolean
        Get
            P_blnSuppressScroll = mvarP_blnSuppressScroll
        End Get
        Set(ByVal Value As Boolean)
            mvarP_blnSuppressScroll = Value
        End Set
    End Property

    Private Sub ScrollOneLine()
        Dim lLineCtr As Long
        Dim strOutputText As String = ""

        If mvarP_blnSuppressScroll = True Then
            Exit Sub
        End If

        ' Copies from the second line onward and drops every empty line, including blank lines the
        ' caller sent, not only the trailing one.
        For lLineCtr = 0 To txtQuaneNex_OutputForm.Lines.Length - 2
            If txtQuaneNex_OutputForm.Lines(lLineCtr + 1).Length > 0 Then
                strOutputText = strOutputText & txtQuaneNex_OutputForm.Lines(lLineCtr + 1) & vbCrLf
            End If
        Next

        'Reassign the output string as Text
        txtQuaneNex_OutputForm.Text = strOutputText

        'Force the text box to paint.
        txtQuaneNex_OutputForm.Invalidate()

    End Sub
    Private Sub frmFwFR_MessageForm_Initialize()

    End Sub

    Private Sub frmFwFR_MessageForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call frmFwFR_MessageForm_LoadControls()
        Call frmFwFR_MessageForm_EnableControls()
        blnInitialLoadComplete = True
        ' Load resets suppression to False, so a P_blnSuppressScroll value set before the form
        ' loads does not survive.
        mvarP_blnSuppressScroll = False

    End Sub

    Private Sub frmFwFR_MessageForm_LoadControls()

        txtQuaneNex_OutputForm.Text = ""

    End Sub

    Private Sub frmFwFR_MessageForm_EnableControls()


    End Sub

    Protected Overrides Sub OnClosing(ByVal e As System.ComponentModel.CancelEventArgs)
        MyBase.OnClosing(e)

        If DialogResult = System.Windows.Forms.DialogResult.OK Then


        End If
    End Sub

End Class
