' Splash form that shows strText in its title bar on load and widens itself so that longer text
' fits.
#Region "Compare, Compile and assignment options"
Option Explicit On
Option Strict On
#End Region
Public Class FwLoading
    Public strText As String = "Software is Loading . . ."
    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub FwLoading_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = strText
        Dim i32w As Int32
        Dim i32Textw As Int32
        Dim sngCharCount As Double
        i32w = Me.Width
        sngCharCount = (strText.Length / 80)
        ' Allows 750 pixels per 80 characters, so a 160-character text gives 1500.
        i32Textw = CType(sngCharCount * 750, Int32)
        If (i32Textw > i32w) Then
            i32w = i32Textw
        End If
        Me.Width = i32w + 10
    End Sub


End Class
