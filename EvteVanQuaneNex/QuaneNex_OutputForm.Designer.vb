<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class QuaneNex_OutputForm
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents txtQuaneNex_OutputForm As System.Windows.Forms.TextBox
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(QuaneNex_OutputForm))
        Me.txtQuaneNex_OutputForm = New System.Windows.Forms.TextBox()
        Me.SuspendLayout()
        '
        'txtQuaneNex_OutputForm
        '
        Me.txtQuaneNex_OutputForm.BackColor = System.Drawing.SystemColors.Window
        Me.txtQuaneNex_OutputForm.BorderStyle = System.Windows.Forms.BorderStyle.None
        resources.ApplyResources(Me.txtQuaneNex_OutputForm, "txtQuaneNex_OutputForm")
        Me.txtQuaneNex_OutputForm.Name = "txtQuaneNex_OutputForm"
        '
        'QuaneNex_OutputForm
        '
        resources.ApplyResources(Me, "$this")
        Me.BackColor = System.Drawing.SystemColors.Window
        Me.Controls.Add(Me.txtQuaneNex_OutputForm)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "QuaneNex_OutputForm"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
