Imports EvteVan.EvteVanCS

Partial Class QuaneNex_MessageOfTheDayOptions
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents cmdOk As System.Windows.Forms.Button
    Friend WithEvents cmdHelp As System.Windows.Forms.Button
    Public WithEvents chkActivateMessageOfTheDayFeature As System.Windows.Forms.CheckBox
    Friend WithEvents gbxMOTD As System.Windows.Forms.GroupBox
    Friend WithEvents btnBuyNow As System.Windows.Forms.Button
    Friend WithEvents gbxSOTD As System.Windows.Forms.GroupBox
    Public WithEvents chkShowAllChoicesRegardless As System.Windows.Forms.CheckBox
    Friend WithEvents cmdBrowse As System.Windows.Forms.Button
    Public WithEvents radSoftwareTip As System.Windows.Forms.RadioButton
    Public WithEvents radFamousQuote As System.Windows.Forms.RadioButton
    Public WithEvents radMyMessage As System.Windows.Forms.RadioButton
    Public WithEvents radScripture As System.Windows.Forms.RadioButton
    Public WithEvents radAncientScripture As System.Windows.Forms.RadioButton
    Public WithEvents radGospels As System.Windows.Forms.RadioButton
    Public WithEvents radNT As System.Windows.Forms.RadioButton
    Public WithEvents radOT As System.Windows.Forms.RadioButton
    Public WithEvents radAnotherTestament As System.Windows.Forms.RadioButton
    Public WithEvents radModernScripture As System.Windows.Forms.RadioButton
    Friend WithEvents gbxReligPref As System.Windows.Forms.GroupBox
    Public WithEvents radOth As System.Windows.Forms.RadioButton
    Public WithEvents radJew As System.Windows.Forms.RadioButton
    Public WithEvents radCHR As System.Windows.Forms.RadioButton
    Public WithEvents radLDS As System.Windows.Forms.RadioButton
    Public WithEvents radQuotesFromModernProphets As System.Windows.Forms.RadioButton
    Public WithEvents radJSStory As System.Windows.Forms.RadioButton
    Friend WithEvents txtPassword As System.Windows.Forms.TextBox
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(QuaneNex_MessageOfTheDayOptions))
        Me.cmdOk = New System.Windows.Forms.Button()
        Me.cmdHelp = New System.Windows.Forms.Button()
        Me.chkActivateMessageOfTheDayFeature = New System.Windows.Forms.CheckBox()
        Me.gbxMOTD = New System.Windows.Forms.GroupBox()
        Me.btnBuyNow = New System.Windows.Forms.Button()
        Me.radQuotesFromModernProphets = New System.Windows.Forms.RadioButton()
        Me.radScripture = New System.Windows.Forms.RadioButton()
        Me.radMyMessage = New System.Windows.Forms.RadioButton()
        Me.radFamousQuote = New System.Windows.Forms.RadioButton()
        Me.radSoftwareTip = New System.Windows.Forms.RadioButton()
        Me.gbxSOTD = New System.Windows.Forms.GroupBox()
        Me.radJSStory = New System.Windows.Forms.RadioButton()
        Me.radModernScripture = New System.Windows.Forms.RadioButton()
        Me.radAnotherTestament = New System.Windows.Forms.RadioButton()
        Me.radAncientScripture = New System.Windows.Forms.RadioButton()
        Me.radGospels = New System.Windows.Forms.RadioButton()
        Me.radNT = New System.Windows.Forms.RadioButton()
        Me.radOT = New System.Windows.Forms.RadioButton()
        Me.chkShowAllChoicesRegardless = New System.Windows.Forms.CheckBox()
        Me.cmdBrowse = New System.Windows.Forms.Button()
        Me.gbxReligPref = New System.Windows.Forms.GroupBox()
        Me.radOth = New System.Windows.Forms.RadioButton()
        Me.radJew = New System.Windows.Forms.RadioButton()
        Me.radCHR = New System.Windows.Forms.RadioButton()
        Me.radLDS = New System.Windows.Forms.RadioButton()
        Me.txtPassword = New System.Windows.Forms.TextBox()
        Me.gbxMOTD.SuspendLayout()
        Me.gbxSOTD.SuspendLayout()
        Me.gbxReligPref.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmdOk
        '
        Me.cmdOk.BackColor = System.Drawing.SystemColors.Window
        Me.cmdOk.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.cmdOk.Location = New System.Drawing.Point(627, 405)
        Me.cmdOk.Name = "cmdOk"
        Me.cmdOk.Size = New System.Drawing.Size(58, 28)
        Me.cmdOk.TabIndex = 2
        Me.cmdOk.Text = "&Ok"
        Me.cmdOk.UseVisualStyleBackColor = False
        '
        'cmdHelp
        '
        Me.cmdHelp.BackColor = System.Drawing.SystemColors.Window
        Me.cmdHelp.Location = New System.Drawing.Point(550, 405)
        Me.cmdHelp.Name = "cmdHelp"
        Me.cmdHelp.Size = New System.Drawing.Size(68, 27)
        Me.cmdHelp.TabIndex = 1
        Me.cmdHelp.Text = "&Help"
        Me.cmdHelp.UseVisualStyleBackColor = False
        '
        'chkActivateMessageOfTheDayFeature
        '
        Me.chkActivateMessageOfTheDayFeature.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.chkActivateMessageOfTheDayFeature.Location = New System.Drawing.Point(10, 9)
        Me.chkActivateMessageOfTheDayFeature.Name = "chkActivateMessageOfTheDayFeature"
        Me.chkActivateMessageOfTheDayFeature.Size = New System.Drawing.Size(301, 28)
        Me.chkActivateMessageOfTheDayFeature.TabIndex = 3
        Me.chkActivateMessageOfTheDayFeature.Text = "Activate Message of the Day Feature"
        Me.chkActivateMessageOfTheDayFeature.UseVisualStyleBackColor = False
        '
        'gbxMOTD
        '
        Me.gbxMOTD.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.gbxMOTD.Controls.Add(Me.btnBuyNow)
        Me.gbxMOTD.Controls.Add(Me.radQuotesFromModernProphets)
        Me.gbxMOTD.Controls.Add(Me.radScripture)
        Me.gbxMOTD.Controls.Add(Me.radMyMessage)
        Me.gbxMOTD.Controls.Add(Me.radFamousQuote)
        Me.gbxMOTD.Controls.Add(Me.radSoftwareTip)
        Me.gbxMOTD.Location = New System.Drawing.Point(10, 100)
        Me.gbxMOTD.Name = "gbxMOTD"
        Me.gbxMOTD.Size = New System.Drawing.Size(675, 120)
        Me.gbxMOTD.TabIndex = 6
        Me.gbxMOTD.TabStop = False
        Me.gbxMOTD.Text = "Choose Message of the Day"
        '
        'btnBuyNow
        '
        Me.btnBuyNow.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnBuyNow.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnBuyNow.Location = New System.Drawing.Point(574, 31)
        Me.btnBuyNow.Name = "btnBuyNow"
        Me.btnBuyNow.Size = New System.Drawing.Size(75, 64)
        Me.btnBuyNow.TabIndex = 67
        Me.btnBuyNow.Text = "Buy Now"
        Me.btnBuyNow.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnBuyNow.UseVisualStyleBackColor = True
        '
        'radQuotesFromModernProphets
        '
        Me.radQuotesFromModernProphets.Location = New System.Drawing.Point(10, 92)
        Me.radQuotesFromModernProphets.Name = "radQuotesFromModernProphets"
        Me.radQuotesFromModernProphets.Size = New System.Drawing.Size(576, 19)
        Me.radQuotesFromModernProphets.TabIndex = 8
        Me.radQuotesFromModernProphets.Text = "Modern Day Prophet Quotes"
        '
        'radScripture
        '
        Me.radScripture.Location = New System.Drawing.Point(10, 74)
        Me.radScripture.Name = "radScripture"
        Me.radScripture.Size = New System.Drawing.Size(576, 18)
        Me.radScripture.TabIndex = 3
        Me.radScripture.Text = "Scripture"
        '
        'radMyMessage
        '
        Me.radMyMessage.Location = New System.Drawing.Point(10, 55)
        Me.radMyMessage.Name = "radMyMessage"
        Me.radMyMessage.Size = New System.Drawing.Size(576, 19)
        Me.radMyMessage.TabIndex = 2
        Me.radMyMessage.Text = "My Message"
        '
        'radFamousQuote
        '
        Me.radFamousQuote.Location = New System.Drawing.Point(10, 37)
        Me.radFamousQuote.Name = "radFamousQuote"
        Me.radFamousQuote.Size = New System.Drawing.Size(576, 18)
        Me.radFamousQuote.TabIndex = 1
        Me.radFamousQuote.Text = "Famous Quote "
        '
        'radSoftwareTip
        '
        Me.radSoftwareTip.Location = New System.Drawing.Point(10, 18)
        Me.radSoftwareTip.Name = "radSoftwareTip"
        Me.radSoftwareTip.Size = New System.Drawing.Size(576, 19)
        Me.radSoftwareTip.TabIndex = 0
        Me.radSoftwareTip.Text = "Software Tip of the Day"
        '
        'gbxSOTD
        '
        Me.gbxSOTD.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.gbxSOTD.Controls.Add(Me.radJSStory)
        Me.gbxSOTD.Controls.Add(Me.radModernScripture)
        Me.gbxSOTD.Controls.Add(Me.radAnotherTestament)
        Me.gbxSOTD.Controls.Add(Me.radAncientScripture)
        Me.gbxSOTD.Controls.Add(Me.radGospels)
        Me.gbxSOTD.Controls.Add(Me.radNT)
        Me.gbxSOTD.Controls.Add(Me.radOT)
        Me.gbxSOTD.Location = New System.Drawing.Point(10, 228)
        Me.gbxSOTD.Name = "gbxSOTD"
        Me.gbxSOTD.Size = New System.Drawing.Size(675, 170)
        Me.gbxSOTD.TabIndex = 7
        Me.gbxSOTD.TabStop = False
        Me.gbxSOTD.Text = "Choose Scripture of the Day"
        '
        'radJSStory
        '
        Me.radJSStory.Location = New System.Drawing.Point(10, 129)
        Me.radJSStory.Name = "radJSStory"
        Me.radJSStory.Size = New System.Drawing.Size(576, 19)
        Me.radJSStory.TabIndex = 6
        Me.radJSStory.Text = "Restoration Scriptures"
        '
        'radModernScripture
        '
        Me.radModernScripture.Location = New System.Drawing.Point(10, 111)
        Me.radModernScripture.Name = "radModernScripture"
        Me.radModernScripture.Size = New System.Drawing.Size(576, 18)
        Me.radModernScripture.TabIndex = 5
        Me.radModernScripture.Text = "Modern Scripture"
        '
        'radAnotherTestament
        '
        Me.radAnotherTestament.Location = New System.Drawing.Point(10, 74)
        Me.radAnotherTestament.Name = "radAnotherTestament"
        Me.radAnotherTestament.Size = New System.Drawing.Size(576, 18)
        Me.radAnotherTestament.TabIndex = 3
        Me.radAnotherTestament.Text = "Another Testament"
        '
        'radAncientScripture
        '
        Me.radAncientScripture.Location = New System.Drawing.Point(10, 92)
        Me.radAncientScripture.Name = "radAncientScripture"
        Me.radAncientScripture.Size = New System.Drawing.Size(576, 19)
        Me.radAncientScripture.TabIndex = 4
        Me.radAncientScripture.Text = "Ancient Scripture"
        '
        'radGospels
        '
        Me.radGospels.Location = New System.Drawing.Point(10, 37)
        Me.radGospels.Name = "radGospels"
        Me.radGospels.Size = New System.Drawing.Size(576, 19)
        Me.radGospels.TabIndex = 2
        Me.radGospels.Text = "Gospels Only"
        '
        'radNT
        '
        Me.radNT.Location = New System.Drawing.Point(10, 57)
        Me.radNT.Name = "radNT"
        Me.radNT.Size = New System.Drawing.Size(576, 18)
        Me.radNT.TabIndex = 1
        Me.radNT.Text = "NT"
        '
        'radOT
        '
        Me.radOT.Location = New System.Drawing.Point(10, 18)
        Me.radOT.Name = "radOT"
        Me.radOT.Size = New System.Drawing.Size(576, 19)
        Me.radOT.TabIndex = 0
        Me.radOT.Text = "OT"
        '
        'chkShowAllChoicesRegardless
        '
        Me.chkShowAllChoicesRegardless.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.chkShowAllChoicesRegardless.Location = New System.Drawing.Point(317, 9)
        Me.chkShowAllChoicesRegardless.Name = "chkShowAllChoicesRegardless"
        Me.chkShowAllChoicesRegardless.Size = New System.Drawing.Size(368, 28)
        Me.chkShowAllChoicesRegardless.TabIndex = 4
        Me.chkShowAllChoicesRegardless.Text = "Show All Choices Regardless of Religious Pref"
        Me.chkShowAllChoicesRegardless.UseVisualStyleBackColor = False
        '
        'cmdBrowse
        '
        Me.cmdBrowse.BackColor = System.Drawing.SystemColors.Window
        Me.cmdBrowse.Location = New System.Drawing.Point(474, 405)
        Me.cmdBrowse.Name = "cmdBrowse"
        Me.cmdBrowse.Size = New System.Drawing.Size(67, 27)
        Me.cmdBrowse.TabIndex = 0
        Me.cmdBrowse.Text = "&Browse"
        Me.cmdBrowse.UseVisualStyleBackColor = False
        '
        'gbxReligPref
        '
        Me.gbxReligPref.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.gbxReligPref.Controls.Add(Me.radOth)
        Me.gbxReligPref.Controls.Add(Me.radJew)
        Me.gbxReligPref.Controls.Add(Me.radCHR)
        Me.gbxReligPref.Controls.Add(Me.radLDS)
        Me.gbxReligPref.Location = New System.Drawing.Point(10, 46)
        Me.gbxReligPref.Name = "gbxReligPref"
        Me.gbxReligPref.Size = New System.Drawing.Size(675, 46)
        Me.gbxReligPref.TabIndex = 5
        Me.gbxReligPref.TabStop = False
        Me.gbxReligPref.Text = "Religioius Preference"
        '
        'radOth
        '
        Me.radOth.Location = New System.Drawing.Point(432, 18)
        Me.radOth.Name = "radOth"
        Me.radOth.Size = New System.Drawing.Size(134, 19)
        Me.radOth.TabIndex = 3
        Me.radOth.Text = "Other (or None)"
        '
        'radJew
        '
        Me.radJew.Location = New System.Drawing.Point(134, 18)
        Me.radJew.Name = "radJew"
        Me.radJew.Size = New System.Drawing.Size(154, 19)
        Me.radJew.TabIndex = 1
        Me.radJew.Text = "Old Testament Only"
        '
        'radCHR
        '
        Me.radCHR.Location = New System.Drawing.Point(10, 18)
        Me.radCHR.Name = "radCHR"
        Me.radCHR.Size = New System.Drawing.Size(105, 19)
        Me.radCHR.TabIndex = 0
        Me.radCHR.Text = "Christian"
        '
        'radLDS
        '
        Me.radLDS.Location = New System.Drawing.Point(307, 18)
        Me.radLDS.Name = "radLDS"
        Me.radLDS.Size = New System.Drawing.Size(106, 19)
        Me.radLDS.TabIndex = 2
        Me.radLDS.Text = "LDS"
        '
        'txtPassword
        '
        Me.txtPassword.BackColor = System.Drawing.SystemColors.Info
        Me.txtPassword.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtPassword.Location = New System.Drawing.Point(20, 411)
        Me.txtPassword.Name = "txtPassword"
        Me.txtPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtPassword.Size = New System.Drawing.Size(144, 15)
        Me.txtPassword.TabIndex = 8
        '
        'QuaneNex_MessageOfTheDayOptions
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 15)
        Me.BackColor = System.Drawing.SystemColors.Window
        Me.ClientSize = New System.Drawing.Size(697, 448)
        Me.Controls.Add(Me.txtPassword)
        Me.Controls.Add(Me.gbxReligPref)
        Me.Controls.Add(Me.cmdBrowse)
        Me.Controls.Add(Me.chkShowAllChoicesRegardless)
        Me.Controls.Add(Me.gbxSOTD)
        Me.Controls.Add(Me.gbxMOTD)
        Me.Controls.Add(Me.chkActivateMessageOfTheDayFeature)
        Me.Controls.Add(Me.cmdHelp)
        Me.Controls.Add(Me.cmdOk)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "QuaneNex_MessageOfTheDayOptions"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Message Of The Day Options"
        Me.gbxMOTD.ResumeLayout(False)
        Me.gbxSOTD.ResumeLayout(False)
        Me.gbxReligPref.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
