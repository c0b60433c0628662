<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class QuaneNex_CustomMessageBox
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(QuaneNex_CustomMessageBox))
        Me.MessagePanel = New System.Windows.Forms.Panel()
        Me.MessageTextbox = New System.Windows.Forms.TextBox()
        Me.MsgYes = New System.Windows.Forms.Button()
        Me.MsgNo = New System.Windows.Forms.Button()
        Me.MsgCcl = New System.Windows.Forms.Button()
        Me.lblMessage = New System.Windows.Forms.Label()
        Me.MessagePanel.SuspendLayout()
        Me.SuspendLayout()
        '
        'MessagePanel
        '
        Me.MessagePanel.AutoSize = True
        Me.MessagePanel.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.MessagePanel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.MessagePanel.Controls.Add(Me.MessageTextbox)
        Me.MessagePanel.Controls.Add(Me.MsgYes)
        Me.MessagePanel.Controls.Add(Me.MsgNo)
        Me.MessagePanel.Controls.Add(Me.MsgCcl)
        Me.MessagePanel.Controls.Add(Me.lblMessage)
        Me.MessagePanel.Location = New System.Drawing.Point(7, 7)
        Me.MessagePanel.Name = "MessagePanel"
        Me.MessagePanel.Size = New System.Drawing.Size(770, 650)
        Me.MessagePanel.TabIndex = 0
        '
        'MessageTextbox
        '
        Me.MessageTextbox.BackColor = System.Drawing.SystemColors.Window
        Me.MessageTextbox.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MessageTextbox.Location = New System.Drawing.Point(2, 45)
        Me.MessageTextbox.Multiline = True
        Me.MessageTextbox.Name = "MessageTextbox"
        Me.MessageTextbox.ReadOnly = True
        Me.MessageTextbox.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.MessageTextbox.Size = New System.Drawing.Size(760, 600)
        Me.MessageTextbox.TabIndex = 4
        Me.MessageTextbox.TabStop = False
        '
        'MsgYes
        '
        Me.MsgYes.BackColor = System.Drawing.SystemColors.Highlight
        Me.MsgYes.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.MsgYes.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MsgYes.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.MsgYes.Location = New System.Drawing.Point(690, 5)
        Me.MsgYes.Name = "MsgYes"
        Me.MsgYes.Size = New System.Drawing.Size(75, 35)
        Me.MsgYes.TabIndex = 0
        Me.MsgYes.Text = "&Yes"
        Me.MsgYes.UseVisualStyleBackColor = False
        '
        'MsgNo
        '
        Me.MsgNo.BackColor = System.Drawing.SystemColors.Highlight
        Me.MsgNo.DialogResult = System.Windows.Forms.DialogResult.No
        Me.MsgNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MsgNo.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.MsgNo.Location = New System.Drawing.Point(608, 5)
        Me.MsgNo.Name = "MsgNo"
        Me.MsgNo.Size = New System.Drawing.Size(74, 34)
        Me.MsgNo.TabIndex = 1
        Me.MsgNo.Text = "&No"
        Me.MsgNo.UseVisualStyleBackColor = False
        '
        'MsgCcl
        '
        Me.MsgCcl.BackColor = System.Drawing.SystemColors.Highlight
        Me.MsgCcl.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.MsgCcl.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MsgCcl.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.MsgCcl.Location = New System.Drawing.Point(527, 5)
        Me.MsgCcl.Name = "MsgCcl"
        Me.MsgCcl.Size = New System.Drawing.Size(75, 34)
        Me.MsgCcl.TabIndex = 2
        Me.MsgCcl.Text = "&Cancel"
        Me.MsgCcl.UseVisualStyleBackColor = False
        '
        'lblMessage
        '
        Me.lblMessage.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.lblMessage.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblMessage.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMessage.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblMessage.Location = New System.Drawing.Point(5, 2)
        Me.lblMessage.Name = "lblMessage"
        Me.lblMessage.Padding = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.lblMessage.Size = New System.Drawing.Size(516, 40)
        Me.lblMessage.TabIndex = 3
        Me.lblMessage.Text = "Label Message"
        Me.lblMessage.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'QuaneNex_CustomMessageBox
        '
        Me.AutoSize = True
        Me.BackColor = System.Drawing.SystemColors.Window
        Me.ClientSize = New System.Drawing.Size(782, 663)
        Me.Controls.Add(Me.MessagePanel)
        Me.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "QuaneNex_CustomMessageBox"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Question"
        Me.MessagePanel.ResumeLayout(False)
        Me.MessagePanel.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents MessagePanel As System.Windows.Forms.Panel
    Friend WithEvents lblMessage As System.Windows.Forms.Label
    Friend WithEvents MsgYes As System.Windows.Forms.Button
    Friend WithEvents MsgNo As System.Windows.Forms.Button
    Friend WithEvents MsgCcl As System.Windows.Forms.Button
    Friend WithEvents MessageTextbox As System.Windows.Forms.TextBox
End Class
