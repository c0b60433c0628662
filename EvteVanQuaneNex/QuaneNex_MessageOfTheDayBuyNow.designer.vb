<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class QuaneNex_MessageOfTheDayBuyNow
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(QuaneNex_MessageOfTheDayBuyNow))
        Me.lblBuyNow = New System.Windows.Forms.Label()
        Me.lblDaysRemaining = New System.Windows.Forms.Label()
        Me.btnBuyNow = New System.Windows.Forms.Button()
        Me.btnTrialInfo = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lblBuyNow
        '
        Me.lblBuyNow.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBuyNow.Location = New System.Drawing.Point(14, 30)
        Me.lblBuyNow.Name = "lblBuyNow"
        Me.lblBuyNow.Size = New System.Drawing.Size(295, 148)
        Me.lblBuyNow.TabIndex = 4
        '
        'lblDaysRemaining
        '
        Me.lblDaysRemaining.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDaysRemaining.Location = New System.Drawing.Point(17, 185)
        Me.lblDaysRemaining.Name = "lblDaysRemaining"
        Me.lblDaysRemaining.Size = New System.Drawing.Size(292, 33)
        Me.lblDaysRemaining.TabIndex = 5
        '
        'btnBuyNow
        '
        Me.btnBuyNow.BackColor = System.Drawing.SystemColors.Info
        Me.btnBuyNow.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnBuyNow.FlatAppearance.BorderColor = System.Drawing.Color.Maroon
        Me.btnBuyNow.FlatAppearance.BorderSize = 2
        Me.btnBuyNow.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnBuyNow.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnBuyNow.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnBuyNow.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBuyNow.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnBuyNow.Location = New System.Drawing.Point(17, 231)
        Me.btnBuyNow.Name = "btnBuyNow"
        Me.btnBuyNow.Size = New System.Drawing.Size(292, 81)
        Me.btnBuyNow.TabIndex = 6
        Me.btnBuyNow.Text = "&Buy Now"
        Me.btnBuyNow.UseVisualStyleBackColor = False
        '
        'btnTrialInfo
        '
        Me.btnTrialInfo.Location = New System.Drawing.Point(17, 318)
        Me.btnTrialInfo.Name = "btnTrialInfo"
        Me.btnTrialInfo.Size = New System.Drawing.Size(143, 32)
        Me.btnTrialInfo.TabIndex = 7
        Me.btnTrialInfo.Text = "&Trial Info"
        Me.btnTrialInfo.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Button1.Location = New System.Drawing.Point(166, 318)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(143, 32)
        Me.Button1.TabIndex = 8
        Me.Button1.Text = "&Cancel"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'QuaneNex_MessageOfTheDayBuyNow
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Window
        Me.ClientSize = New System.Drawing.Size(326, 370)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.btnTrialInfo)
        Me.Controls.Add(Me.btnBuyNow)
        Me.Controls.Add(Me.lblDaysRemaining)
        Me.Controls.Add(Me.lblBuyNow)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "QuaneNex_MessageOfTheDayBuyNow"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Buy Now"
        Me.TopMost = True
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblBuyNow As System.Windows.Forms.Label
    Friend WithEvents lblDaysRemaining As System.Windows.Forms.Label
    Friend WithEvents btnBuyNow As System.Windows.Forms.Button
    Friend WithEvents btnTrialInfo As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
End Class
