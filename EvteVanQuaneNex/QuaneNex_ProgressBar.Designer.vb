Imports System.Windows.Forms

Partial Class QuaneNex_ProgressBar
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    Friend WithEvents prgEvteVan_ProgressBar As System.Windows.Forms.ProgressBar

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(QuaneNex_ProgressBar))
        Me.prgEvteVan_ProgressBar = New System.Windows.Forms.ProgressBar
        Me.SuspendLayout()
        '
        'prgEvteVan_ProgressBar
        '
        resources.ApplyResources(Me.prgEvteVan_ProgressBar, "prgEvteVan_ProgressBar")
        Me.prgEvteVan_ProgressBar.Name = "prgEvteVan_ProgressBar"
        '
        'frmQuaneNex_ProgressBar
        '
        resources.ApplyResources(Me, "$this")
        Me.BackColor = System.Drawing.SystemColors.Desktop
        Me.Controls.Add(Me.prgEvteVan_ProgressBar)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "QuaneNex_ProgressBar"
        Me.ShowInTaskbar = False
        Me.TopMost = True
        Me.ResumeLayout(False)

    End Sub

End Class
