<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmFwMOTD_SplashClassic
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmFwMOTD_SplashClassic))
        Me.lblFwFSF = New System.Windows.Forms.Label()
        Me.lblFw = New System.Windows.Forms.Label()
        Me.tmrFwMOTD_SplashTimer = New System.Windows.Forms.Timer(Me.components)
        Me.picFwIcon = New System.Windows.Forms.PictureBox()
        Me.picFwMOTDIcon = New System.Windows.Forms.PictureBox()
        Me.picFwFR_Splash = New System.Windows.Forms.PictureBox()
        CType(Me.picFwIcon, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picFwMOTDIcon, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picFwFR_Splash, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblFwFSF
        '
        Me.lblFwFSF.BackColor = System.Drawing.Color.White
        Me.lblFwFSF.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblFwFSF.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        resources.ApplyResources(Me.lblFwFSF, "lblFwFSF")
        Me.lblFwFSF.ForeColor = System.Drawing.Color.Maroon
        Me.lblFwFSF.Name = "lblFwFSF"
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
        'tmrFwMOTD_SplashTimer
        '
        Me.tmrFwMOTD_SplashTimer.Interval = 1000
        '
        'picFwIcon
        '
        Me.picFwIcon.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.picFwIcon, "picFwIcon")
        Me.picFwIcon.Name = "picFwIcon"
        Me.picFwIcon.TabStop = False
        '
        'picFwMOTDIcon
        '
        Me.picFwMOTDIcon.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.picFwMOTDIcon, "picFwMOTDIcon")
        Me.picFwMOTDIcon.Name = "picFwMOTDIcon"
        Me.picFwMOTDIcon.TabStop = False
        '
        'picFwFR_Splash
        '
        resources.ApplyResources(Me.picFwFR_Splash, "picFwFR_Splash")
        Me.picFwFR_Splash.Name = "picFwFR_Splash"
        Me.picFwFR_Splash.TabStop = False
        '
        'frmFwMOTD_SplashClassic
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(152, Byte), Integer))
        Me.ControlBox = False
        Me.Controls.Add(Me.picFwIcon)
        Me.Controls.Add(Me.lblFw)
        Me.Controls.Add(Me.lblFwFSF)
        Me.Controls.Add(Me.picFwMOTDIcon)
        Me.Controls.Add(Me.picFwFR_Splash)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Name = "frmFwMOTD_SplashClassic"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.TopMost = True
        CType(Me.picFwIcon, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picFwMOTDIcon, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picFwFR_Splash, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents picFwFR_Splash As System.Windows.Forms.PictureBox
    Friend WithEvents picFwMOTDIcon As System.Windows.Forms.PictureBox
    Friend WithEvents lblFwFSF As System.Windows.Forms.Label
    Friend WithEvents lblFw As System.Windows.Forms.Label
    Friend WithEvents picFwIcon As System.Windows.Forms.PictureBox
    Friend WithEvents tmrFwMOTD_SplashTimer As System.Windows.Forms.Timer
End Class
