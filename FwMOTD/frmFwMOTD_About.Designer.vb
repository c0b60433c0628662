<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmFwMOTD_About
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmFwMOTD_About))
        Me.lblFw = New System.Windows.Forms.Label()
        Me.lblFwMOTD = New System.Windows.Forms.Label()
        Me.txtVersion = New System.Windows.Forms.TextBox()
        Me.cmdPelbeNo = New System.Windows.Forms.Button()
        Me.btnOk = New System.Windows.Forms.Button()
        Me.lblSplashTime = New System.Windows.Forms.Label()
        Me.nudSplashTime = New System.Windows.Forms.NumericUpDown()
        Me.btnTestSplashTime = New System.Windows.Forms.Button()
        Me.chkUseClassicSplash = New System.Windows.Forms.CheckBox()
        Me.gbxFwMOTD = New System.Windows.Forms.GroupBox()
        Me.picFwFSFIcon = New System.Windows.Forms.PictureBox()
        Me.picFwIcon = New System.Windows.Forms.PictureBox()
        CType(Me.nudSplashTime, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbxFwMOTD.SuspendLayout()
        CType(Me.picFwFSFIcon, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picFwIcon, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblFw
        '
        Me.lblFw.BackColor = System.Drawing.Color.White
        Me.lblFw.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblFw.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        resources.ApplyResources(Me.lblFw, "lblFw")
        Me.lblFw.ForeColor = System.Drawing.Color.Maroon
        Me.lblFw.Name = "lblFw"
        '
        'lblFwMOTD
        '
        Me.lblFwMOTD.BackColor = System.Drawing.Color.White
        Me.lblFwMOTD.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblFwMOTD.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        resources.ApplyResources(Me.lblFwMOTD, "lblFwMOTD")
        Me.lblFwMOTD.ForeColor = System.Drawing.Color.Maroon
        Me.lblFwMOTD.Name = "lblFwMOTD"
        '
        'txtVersion
        '
        Me.txtVersion.BackColor = System.Drawing.SystemColors.Info
        Me.txtVersion.BorderStyle = System.Windows.Forms.BorderStyle.None
        resources.ApplyResources(Me.txtVersion, "txtVersion")
        Me.txtVersion.Name = "txtVersion"
        Me.txtVersion.ReadOnly = True
        Me.txtVersion.TabStop = False
        '
        'cmdPelbeNo
        '
        Me.cmdPelbeNo.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        resources.ApplyResources(Me.cmdPelbeNo, "cmdPelbeNo")
        Me.cmdPelbeNo.Name = "cmdPelbeNo"
        Me.cmdPelbeNo.UseVisualStyleBackColor = False
        '
        'btnOk
        '
        Me.btnOk.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.btnOk.DialogResult = System.Windows.Forms.DialogResult.OK
        resources.ApplyResources(Me.btnOk, "btnOk")
        Me.btnOk.Name = "btnOk"
        Me.btnOk.UseVisualStyleBackColor = False
        '
        'lblSplashTime
        '
        resources.ApplyResources(Me.lblSplashTime, "lblSplashTime")
        Me.lblSplashTime.BackColor = System.Drawing.SystemColors.HotTrack
        Me.lblSplashTime.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.lblSplashTime.Name = "lblSplashTime"
        '
        'nudSplashTime
        '
        resources.ApplyResources(Me.nudSplashTime, "nudSplashTime")
        Me.nudSplashTime.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.nudSplashTime.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudSplashTime.Name = "nudSplashTime"
        Me.nudSplashTime.Value = New Decimal(New Integer() {5, 0, 0, 0})
        '
        'btnTestSplashTime
        '
        Me.btnTestSplashTime.BackColor = System.Drawing.SystemColors.Window
        Me.btnTestSplashTime.ForeColor = System.Drawing.SystemColors.ControlText
        resources.ApplyResources(Me.btnTestSplashTime, "btnTestSplashTime")
        Me.btnTestSplashTime.Name = "btnTestSplashTime"
        Me.btnTestSplashTime.UseVisualStyleBackColor = False
        '
        'chkUseClassicSplash
        '
        Me.chkUseClassicSplash.BackColor = System.Drawing.SystemColors.ControlLightLight
        resources.ApplyResources(Me.chkUseClassicSplash, "chkUseClassicSplash")
        Me.chkUseClassicSplash.Name = "chkUseClassicSplash"
        Me.chkUseClassicSplash.UseVisualStyleBackColor = False
        '
        'gbxFwMOTD
        '
        Me.gbxFwMOTD.Controls.Add(Me.lblSplashTime)
        Me.gbxFwMOTD.Controls.Add(Me.chkUseClassicSplash)
        Me.gbxFwMOTD.Controls.Add(Me.nudSplashTime)
        Me.gbxFwMOTD.Controls.Add(Me.btnTestSplashTime)
        resources.ApplyResources(Me.gbxFwMOTD, "gbxFwMOTD")
        Me.gbxFwMOTD.Name = "gbxFwMOTD"
        Me.gbxFwMOTD.TabStop = False
        '
        'picFwFSFIcon
        '
        Me.picFwFSFIcon.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.picFwFSFIcon, "picFwFSFIcon")
        Me.picFwFSFIcon.Name = "picFwFSFIcon"
        Me.picFwFSFIcon.TabStop = False
        '
        'picFwIcon
        '
        Me.picFwIcon.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.picFwIcon, "picFwIcon")
        Me.picFwIcon.Name = "picFwIcon"
        Me.picFwIcon.TabStop = False
        '
        'frmFwMOTD_About
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.gbxFwMOTD)
        Me.Controls.Add(Me.btnOk)
        Me.Controls.Add(Me.cmdPelbeNo)
        Me.Controls.Add(Me.txtVersion)
        Me.Controls.Add(Me.lblFwMOTD)
        Me.Controls.Add(Me.lblFw)
        Me.Controls.Add(Me.picFwFSFIcon)
        Me.Controls.Add(Me.picFwIcon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmFwMOTD_About"
        Me.ShowInTaskbar = False
        CType(Me.nudSplashTime, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbxFwMOTD.ResumeLayout(False)
        Me.gbxFwMOTD.PerformLayout()
        CType(Me.picFwFSFIcon, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picFwIcon, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents picFwIcon As System.Windows.Forms.PictureBox
    Friend WithEvents picFwFSFIcon As System.Windows.Forms.PictureBox
    Friend WithEvents lblFw As System.Windows.Forms.Label
    Friend WithEvents lblFwMOTD As System.Windows.Forms.Label
    Friend WithEvents txtVersion As System.Windows.Forms.TextBox
    Friend WithEvents cmdPelbeNo As System.Windows.Forms.Button
    Friend WithEvents btnOk As System.Windows.Forms.Button
    Friend WithEvents lblSplashTime As System.Windows.Forms.Label
    Friend WithEvents nudSplashTime As System.Windows.Forms.NumericUpDown
    Friend WithEvents btnTestSplashTime As System.Windows.Forms.Button
    Friend WithEvents chkUseClassicSplash As CheckBox
    Friend WithEvents gbxFwMOTD As GroupBox
End Class
