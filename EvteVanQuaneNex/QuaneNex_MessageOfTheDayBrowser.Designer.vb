Partial Class QuaneNex_MessageOfTheDayBrowser
  Inherits System.Windows.Forms.Form

  'Form overrides dispose to clean up the component list.
  Protected Overloads Overrides Sub Dispose( _
    ByVal disposing As Boolean)
    If disposing Then
      If Not (components Is Nothing) Then
        components.Dispose()
      End If
    End If
    MyBase.Dispose(disposing)
  End Sub

  'Required by the Windows Form Designer
  Private components As System.ComponentModel.IContainer

  Friend WithEvents cmdHelp As System.Windows.Forms.Button
  Friend WithEvents cmdOk As System.Windows.Forms.Button
  Friend WithEvents lblMOTDSelection As System.Windows.Forms.Label
  Friend WithEvents lblSOTDOrFwSWSelection As System.Windows.Forms.Label
  Friend WithEvents txtDummy1 As System.Windows.Forms.TextBox
  Friend WithEvents txtReference As System.Windows.Forms.TextBox
  Friend WithEvents lblMainBookName As System.Windows.Forms.Label
  Friend WithEvents txtMainBookName As System.Windows.Forms.TextBox
  Friend WithEvents lblSubBookName As System.Windows.Forms.Label
  Friend WithEvents txtSubBookName As System.Windows.Forms.TextBox
  Friend WithEvents lblMainBookAuthorFirstName As System.Windows.Forms.Label
  Friend WithEvents txtMainBookAuthorFirstName As System.Windows.Forms.TextBox
  Friend WithEvents lblMainBookAuthorMiddleName As System.Windows.Forms.Label
  Friend WithEvents txtMainBookAuthorMiddleName As System.Windows.Forms.TextBox
  Friend WithEvents lblMainBookAuthorLastName As System.Windows.Forms.Label
  Friend WithEvents txtMainBookAuthorLastName As System.Windows.Forms.TextBox
  Friend WithEvents lblRefPageNumber As System.Windows.Forms.Label
  Friend WithEvents txtRefPageNumber As System.Windows.Forms.TextBox
  Friend WithEvents lblStartingChapterNumber As System.Windows.Forms.Label
  Friend WithEvents txtStartingChapterNumber As System.Windows.Forms.TextBox
  Friend WithEvents lblEndingChapterNumber As System.Windows.Forms.Label
  Friend WithEvents txtEndingChapterNumber As System.Windows.Forms.TextBox
  Friend WithEvents lblStartingVerserNumber As System.Windows.Forms.Label
  Friend WithEvents txtStartingVerserNumber As System.Windows.Forms.TextBox
  Friend WithEvents lblEndingVerserNumber As System.Windows.Forms.Label
  Friend WithEvents txtEndingVerserNumber As System.Windows.Forms.TextBox
  Friend WithEvents cmdNext As System.Windows.Forms.Button
  Friend WithEvents cmdLast As System.Windows.Forms.Button
  Friend WithEvents cmdPrev As System.Windows.Forms.Button
  Friend WithEvents cmdFirst As System.Windows.Forms.Button
  Friend WithEvents cmdAdd As System.Windows.Forms.Button
  Friend WithEvents lblDummy1 As System.Windows.Forms.Label
  Friend WithEvents rtxMessage As System.Windows.Forms.RichTextBox
  Friend WithEvents cmdSave As System.Windows.Forms.Button
  Friend WithEvents txtDay As System.Windows.Forms.TextBox
  Friend WithEvents lblDateMointh As System.Windows.Forms.Label
  Friend WithEvents txtDateMonth As System.Windows.Forms.TextBox
  Friend WithEvents txtDateDay As System.Windows.Forms.TextBox
  Friend WithEvents lblDateDay As System.Windows.Forms.Label
  Friend WithEvents txtDateYear1 As System.Windows.Forms.TextBox
  Friend WithEvents lblDateYear1 As System.Windows.Forms.Label
  Friend WithEvents txtDateYear2 As System.Windows.Forms.TextBox
  Friend WithEvents lblDateYear2 As System.Windows.Forms.Label
  Friend WithEvents lblVoiceOf As System.Windows.Forms.Label
  Friend WithEvents lblSpeakingTo As System.Windows.Forms.Label
  Friend WithEvents lblSpeakingFor As System.Windows.Forms.Label
  Friend WithEvents txtVoiceOf As System.Windows.Forms.TextBox
  Friend WithEvents txtSpeakingTo As System.Windows.Forms.TextBox
  Friend WithEvents txtSpeakingFor As System.Windows.Forms.TextBox
  Friend WithEvents lblDateBCAD As System.Windows.Forms.Label
  Friend WithEvents txtDateBCAD As System.Windows.Forms.TextBox
  Friend WithEvents rtxCommentary As System.Windows.Forms.RichTextBox
  Friend WithEvents lblPlace As System.Windows.Forms.Label
  Friend WithEvents txtPlace As System.Windows.Forms.TextBox
  Public WithEvents chkCopyInsteadOfAdd As System.Windows.Forms.CheckBox
  Public WithEvents chkInsertInsteadOfAdd As System.Windows.Forms.CheckBox
  Public WithEvents lblCopyInsteadOfAdd As System.Windows.Forms.Label
  Public WithEvents lblInsertInsteadOfAdd As System.Windows.Forms.Label
  Public WithEvents chkContinueToDisplayTipOfTheDayAtStartup As System.Windows.Forms.CheckBox
  Public WithEvents chkDeleteInsteadOfAdd As System.Windows.Forms.CheckBox
  Public WithEvents lblDeleteInsteadOfAdd As System.Windows.Forms.Label
  Public WithEvents txtStatus As System.Windows.Forms.TextBox
  Public WithEvents cmdCancel As System.Windows.Forms.Button
  Friend WithEvents chkTest As System.Windows.Forms.CheckBox
  Friend WithEvents cmdPrint As System.Windows.Forms.Button
  Friend WithEvents cmdAbout As System.Windows.Forms.Button
  Friend WithEvents btnBuyNow As System.Windows.Forms.Button

  'NOTE: The following procedure is required by the Windows Form Designer
  'It can be modified using the Windows Form Designer.  
  'Do not modify it using the code editor.
  <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(QuaneNex_MessageOfTheDayBrowser))
    Me.cmdHelp = New System.Windows.Forms.Button()
    Me.cmdOk = New System.Windows.Forms.Button()
    Me.lblMOTDSelection = New System.Windows.Forms.Label()
    Me.lblSOTDOrFwSWSelection = New System.Windows.Forms.Label()
    Me.txtDummy1 = New System.Windows.Forms.TextBox()
    Me.txtReference = New System.Windows.Forms.TextBox()
    Me.lblMainBookName = New System.Windows.Forms.Label()
    Me.txtMainBookName = New System.Windows.Forms.TextBox()
    Me.lblSubBookName = New System.Windows.Forms.Label()
    Me.txtSubBookName = New System.Windows.Forms.TextBox()
    Me.lblMainBookAuthorFirstName = New System.Windows.Forms.Label()
    Me.txtMainBookAuthorFirstName = New System.Windows.Forms.TextBox()
    Me.lblMainBookAuthorMiddleName = New System.Windows.Forms.Label()
    Me.txtMainBookAuthorMiddleName = New System.Windows.Forms.TextBox()
    Me.lblMainBookAuthorLastName = New System.Windows.Forms.Label()
    Me.txtMainBookAuthorLastName = New System.Windows.Forms.TextBox()
    Me.lblRefPageNumber = New System.Windows.Forms.Label()
    Me.txtRefPageNumber = New System.Windows.Forms.TextBox()
    Me.lblStartingChapterNumber = New System.Windows.Forms.Label()
    Me.txtStartingChapterNumber = New System.Windows.Forms.TextBox()
    Me.lblEndingChapterNumber = New System.Windows.Forms.Label()
    Me.txtEndingChapterNumber = New System.Windows.Forms.TextBox()
    Me.lblStartingVerserNumber = New System.Windows.Forms.Label()
    Me.txtStartingVerserNumber = New System.Windows.Forms.TextBox()
    Me.lblEndingVerserNumber = New System.Windows.Forms.Label()
    Me.txtEndingVerserNumber = New System.Windows.Forms.TextBox()
    Me.cmdNext = New System.Windows.Forms.Button()
    Me.cmdLast = New System.Windows.Forms.Button()
    Me.cmdPrev = New System.Windows.Forms.Button()
    Me.cmdFirst = New System.Windows.Forms.Button()
    Me.cmdAdd = New System.Windows.Forms.Button()
    Me.lblDummy1 = New System.Windows.Forms.Label()
    Me.rtxMessage = New System.Windows.Forms.RichTextBox()
    Me.cmdSave = New System.Windows.Forms.Button()
    Me.cmdCancel = New System.Windows.Forms.Button()
    Me.txtDay = New System.Windows.Forms.TextBox()
    Me.lblDateMointh = New System.Windows.Forms.Label()
    Me.txtDateMonth = New System.Windows.Forms.TextBox()
    Me.txtDateDay = New System.Windows.Forms.TextBox()
    Me.lblDateDay = New System.Windows.Forms.Label()
    Me.txtDateYear1 = New System.Windows.Forms.TextBox()
    Me.lblDateYear1 = New System.Windows.Forms.Label()
    Me.txtDateYear2 = New System.Windows.Forms.TextBox()
    Me.lblDateYear2 = New System.Windows.Forms.Label()
    Me.txtDateBCAD = New System.Windows.Forms.TextBox()
    Me.lblDateBCAD = New System.Windows.Forms.Label()
    Me.lblVoiceOf = New System.Windows.Forms.Label()
    Me.lblSpeakingTo = New System.Windows.Forms.Label()
    Me.lblSpeakingFor = New System.Windows.Forms.Label()
    Me.txtVoiceOf = New System.Windows.Forms.TextBox()
    Me.txtSpeakingTo = New System.Windows.Forms.TextBox()
    Me.txtSpeakingFor = New System.Windows.Forms.TextBox()
    Me.rtxCommentary = New System.Windows.Forms.RichTextBox()
    Me.chkTest = New System.Windows.Forms.CheckBox()
    Me.lblPlace = New System.Windows.Forms.Label()
    Me.txtPlace = New System.Windows.Forms.TextBox()
    Me.chkCopyInsteadOfAdd = New System.Windows.Forms.CheckBox()
    Me.lblCopyInsteadOfAdd = New System.Windows.Forms.Label()
    Me.chkInsertInsteadOfAdd = New System.Windows.Forms.CheckBox()
    Me.lblInsertInsteadOfAdd = New System.Windows.Forms.Label()
    Me.chkContinueToDisplayTipOfTheDayAtStartup = New System.Windows.Forms.CheckBox()
    Me.chkDeleteInsteadOfAdd = New System.Windows.Forms.CheckBox()
    Me.lblDeleteInsteadOfAdd = New System.Windows.Forms.Label()
    Me.txtStatus = New System.Windows.Forms.TextBox()
    Me.cmdPrint = New System.Windows.Forms.Button()
    Me.cmdAbout = New System.Windows.Forms.Button()
    Me.btnBuyNow = New System.Windows.Forms.Button()
    Me.SuspendLayout()
    '
    'cmdHelp
    '
    Me.cmdHelp.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
    Me.cmdHelp.Location = New System.Drawing.Point(811, 646)
    Me.cmdHelp.Name = "cmdHelp"
    Me.cmdHelp.Size = New System.Drawing.Size(67, 28)
    Me.cmdHelp.TabIndex = 55
    Me.cmdHelp.Text = "&Help"
    Me.cmdHelp.UseVisualStyleBackColor = False
    '
    'cmdOk
    '
    Me.cmdOk.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
    Me.cmdOk.DialogResult = System.Windows.Forms.DialogResult.OK
    Me.cmdOk.Location = New System.Drawing.Point(884, 646)
    Me.cmdOk.Name = "cmdOk"
    Me.cmdOk.Size = New System.Drawing.Size(72, 28)
    Me.cmdOk.TabIndex = 0
    Me.cmdOk.Text = "&Ok"
    Me.cmdOk.UseVisualStyleBackColor = False
    '
    'lblMOTDSelection
    '
    Me.lblMOTDSelection.BackColor = System.Drawing.SystemColors.HotTrack
    Me.lblMOTDSelection.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
    Me.lblMOTDSelection.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lblMOTDSelection.ForeColor = System.Drawing.SystemColors.HighlightText
    Me.lblMOTDSelection.Location = New System.Drawing.Point(12, 0)
    Me.lblMOTDSelection.Name = "lblMOTDSelection"
    Me.lblMOTDSelection.Size = New System.Drawing.Size(324, 18)
    Me.lblMOTDSelection.TabIndex = 2
    Me.lblMOTDSelection.Text = "lblMOTDSelection"
    Me.lblMOTDSelection.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    '
    'lblSOTDOrFwSWSelection
    '
    Me.lblSOTDOrFwSWSelection.BackColor = System.Drawing.SystemColors.Highlight
    Me.lblSOTDOrFwSWSelection.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
    Me.lblSOTDOrFwSWSelection.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lblSOTDOrFwSWSelection.ForeColor = System.Drawing.SystemColors.HighlightText
    Me.lblSOTDOrFwSWSelection.Location = New System.Drawing.Point(336, 0)
    Me.lblSOTDOrFwSWSelection.Name = "lblSOTDOrFwSWSelection"
    Me.lblSOTDOrFwSWSelection.Size = New System.Drawing.Size(629, 18)
    Me.lblSOTDOrFwSWSelection.TabIndex = 3
    Me.lblSOTDOrFwSWSelection.Text = "lblSOTDOrFwSWSelection"
    Me.lblSOTDOrFwSWSelection.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    '
    'txtDummy1
    '
    Me.txtDummy1.BackColor = System.Drawing.Color.Linen
    Me.txtDummy1.BorderStyle = System.Windows.Forms.BorderStyle.None
    Me.txtDummy1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.txtDummy1.Location = New System.Drawing.Point(413, 153)
    Me.txtDummy1.Name = "txtDummy1"
    Me.txtDummy1.Size = New System.Drawing.Size(86, 17)
    Me.txtDummy1.TabIndex = 44
    Me.txtDummy1.Text = "Dummy Txt1"
    Me.txtDummy1.Visible = False
    '
    'txtReference
    '
    Me.txtReference.BackColor = System.Drawing.SystemColors.GradientActiveCaption
    Me.txtReference.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.txtReference.Location = New System.Drawing.Point(10, 18)
    Me.txtReference.Multiline = True
    Me.txtReference.Name = "txtReference"
    Me.txtReference.ReadOnly = True
    Me.txtReference.Size = New System.Drawing.Size(956, 47)
    Me.txtReference.TabIndex = 4
    Me.txtReference.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
    '
    'lblMainBookName
    '
    Me.lblMainBookName.BackColor = System.Drawing.Color.PapayaWhip
    Me.lblMainBookName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.lblMainBookName.Location = New System.Drawing.Point(10, 65)
    Me.lblMainBookName.Name = "lblMainBookName"
    Me.lblMainBookName.Size = New System.Drawing.Size(125, 18)
    Me.lblMainBookName.TabIndex = 5
    Me.lblMainBookName.Text = "Main Book Name"
    Me.lblMainBookName.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    '
    'txtMainBookName
    '
    Me.txtMainBookName.BackColor = System.Drawing.SystemColors.Window
    Me.txtMainBookName.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.txtMainBookName.Location = New System.Drawing.Point(10, 83)
    Me.txtMainBookName.MaxLength = 60
    Me.txtMainBookName.Name = "txtMainBookName"
    Me.txtMainBookName.Size = New System.Drawing.Size(125, 24)
    Me.txtMainBookName.TabIndex = 15
    '
    'lblSubBookName
    '
    Me.lblSubBookName.BackColor = System.Drawing.Color.PapayaWhip
    Me.lblSubBookName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.lblSubBookName.Location = New System.Drawing.Point(135, 65)
    Me.lblSubBookName.Name = "lblSubBookName"
    Me.lblSubBookName.Size = New System.Drawing.Size(77, 18)
    Me.lblSubBookName.TabIndex = 6
    Me.lblSubBookName.Text = "Sub Book Name"
    Me.lblSubBookName.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    '
    'txtSubBookName
    '
    Me.txtSubBookName.BackColor = System.Drawing.SystemColors.Window
    Me.txtSubBookName.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.txtSubBookName.Location = New System.Drawing.Point(135, 83)
    Me.txtSubBookName.MaxLength = 30
    Me.txtSubBookName.Name = "txtSubBookName"
    Me.txtSubBookName.Size = New System.Drawing.Size(77, 24)
    Me.txtSubBookName.TabIndex = 16
    '
    'lblMainBookAuthorFirstName
    '
    Me.lblMainBookAuthorFirstName.BackColor = System.Drawing.Color.PapayaWhip
    Me.lblMainBookAuthorFirstName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.lblMainBookAuthorFirstName.Location = New System.Drawing.Point(10, 111)
    Me.lblMainBookAuthorFirstName.Name = "lblMainBookAuthorFirstName"
    Me.lblMainBookAuthorFirstName.Size = New System.Drawing.Size(125, 18)
    Me.lblMainBookAuthorFirstName.TabIndex = 25
    Me.lblMainBookAuthorFirstName.Text = "Author First"
    Me.lblMainBookAuthorFirstName.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    '
    'txtMainBookAuthorFirstName
    '
    Me.txtMainBookAuthorFirstName.BackColor = System.Drawing.SystemColors.Window
    Me.txtMainBookAuthorFirstName.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.txtMainBookAuthorFirstName.Location = New System.Drawing.Point(10, 129)
    Me.txtMainBookAuthorFirstName.MaxLength = 20
    Me.txtMainBookAuthorFirstName.Name = "txtMainBookAuthorFirstName"
    Me.txtMainBookAuthorFirstName.Size = New System.Drawing.Size(125, 24)
    Me.txtMainBookAuthorFirstName.TabIndex = 34
    '
    'lblMainBookAuthorMiddleName
    '
    Me.lblMainBookAuthorMiddleName.BackColor = System.Drawing.Color.PapayaWhip
    Me.lblMainBookAuthorMiddleName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.lblMainBookAuthorMiddleName.Location = New System.Drawing.Point(135, 111)
    Me.lblMainBookAuthorMiddleName.Name = "lblMainBookAuthorMiddleName"
    Me.lblMainBookAuthorMiddleName.Size = New System.Drawing.Size(77, 18)
    Me.lblMainBookAuthorMiddleName.TabIndex = 26
    Me.lblMainBookAuthorMiddleName.Text = "Au Middle"
    Me.lblMainBookAuthorMiddleName.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    '
    'txtMainBookAuthorMiddleName
    '
    Me.txtMainBookAuthorMiddleName.BackColor = System.Drawing.SystemColors.Window
    Me.txtMainBookAuthorMiddleName.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.txtMainBookAuthorMiddleName.Location = New System.Drawing.Point(135, 129)
    Me.txtMainBookAuthorMiddleName.MaxLength = 20
    Me.txtMainBookAuthorMiddleName.Name = "txtMainBookAuthorMiddleName"
    Me.txtMainBookAuthorMiddleName.Size = New System.Drawing.Size(77, 24)
    Me.txtMainBookAuthorMiddleName.TabIndex = 35
    '
    'lblMainBookAuthorLastName
    '
    Me.lblMainBookAuthorLastName.BackColor = System.Drawing.Color.PapayaWhip
    Me.lblMainBookAuthorLastName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.lblMainBookAuthorLastName.Location = New System.Drawing.Point(212, 111)
    Me.lblMainBookAuthorLastName.Name = "lblMainBookAuthorLastName"
    Me.lblMainBookAuthorLastName.Size = New System.Drawing.Size(124, 18)
    Me.lblMainBookAuthorLastName.TabIndex = 27
    Me.lblMainBookAuthorLastName.Text = "Author Last"
    Me.lblMainBookAuthorLastName.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    '
    'txtMainBookAuthorLastName
    '
    Me.txtMainBookAuthorLastName.BackColor = System.Drawing.SystemColors.Window
    Me.txtMainBookAuthorLastName.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.txtMainBookAuthorLastName.Location = New System.Drawing.Point(212, 129)
    Me.txtMainBookAuthorLastName.MaxLength = 20
    Me.txtMainBookAuthorLastName.Name = "txtMainBookAuthorLastName"
    Me.txtMainBookAuthorLastName.Size = New System.Drawing.Size(124, 24)
    Me.txtMainBookAuthorLastName.TabIndex = 36
    '
    'lblRefPageNumber
    '
    Me.lblRefPageNumber.BackColor = System.Drawing.Color.PapayaWhip
    Me.lblRefPageNumber.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.lblRefPageNumber.Location = New System.Drawing.Point(528, 65)
    Me.lblRefPageNumber.Name = "lblRefPageNumber"
    Me.lblRefPageNumber.Size = New System.Drawing.Size(39, 18)
    Me.lblRefPageNumber.TabIndex = 10
    Me.lblRefPageNumber.Text = "Pg"
    Me.lblRefPageNumber.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    '
    'txtRefPageNumber
    '
    Me.txtRefPageNumber.BackColor = System.Drawing.SystemColors.Window
    Me.txtRefPageNumber.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.txtRefPageNumber.Location = New System.Drawing.Point(528, 83)
    Me.txtRefPageNumber.MaxLength = 5
    Me.txtRefPageNumber.Name = "txtRefPageNumber"
    Me.txtRefPageNumber.Size = New System.Drawing.Size(39, 20)
    Me.txtRefPageNumber.TabIndex = 20
    '
    'lblStartingChapterNumber
    '
    Me.lblStartingChapterNumber.BackColor = System.Drawing.Color.PapayaWhip
    Me.lblStartingChapterNumber.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.lblStartingChapterNumber.Location = New System.Drawing.Point(567, 65)
    Me.lblStartingChapterNumber.Name = "lblStartingChapterNumber"
    Me.lblStartingChapterNumber.Size = New System.Drawing.Size(48, 18)
    Me.lblStartingChapterNumber.TabIndex = 11
    Me.lblStartingChapterNumber.Text = "Ch S"
    Me.lblStartingChapterNumber.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    '
    'txtStartingChapterNumber
    '
    Me.txtStartingChapterNumber.BackColor = System.Drawing.SystemColors.Window
    Me.txtStartingChapterNumber.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.txtStartingChapterNumber.Location = New System.Drawing.Point(567, 83)
    Me.txtStartingChapterNumber.MaxLength = 4
    Me.txtStartingChapterNumber.Name = "txtStartingChapterNumber"
    Me.txtStartingChapterNumber.Size = New System.Drawing.Size(48, 20)
    Me.txtStartingChapterNumber.TabIndex = 21
    '
    'lblEndingChapterNumber
    '
    Me.lblEndingChapterNumber.BackColor = System.Drawing.Color.PapayaWhip
    Me.lblEndingChapterNumber.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.lblEndingChapterNumber.Location = New System.Drawing.Point(615, 65)
    Me.lblEndingChapterNumber.Name = "lblEndingChapterNumber"
    Me.lblEndingChapterNumber.Size = New System.Drawing.Size(48, 18)
    Me.lblEndingChapterNumber.TabIndex = 12
    Me.lblEndingChapterNumber.Text = "Ch E"
    Me.lblEndingChapterNumber.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    '
    'txtEndingChapterNumber
    '
    Me.txtEndingChapterNumber.BackColor = System.Drawing.SystemColors.Window
    Me.txtEndingChapterNumber.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.txtEndingChapterNumber.Location = New System.Drawing.Point(615, 83)
    Me.txtEndingChapterNumber.MaxLength = 4
    Me.txtEndingChapterNumber.Name = "txtEndingChapterNumber"
    Me.txtEndingChapterNumber.Size = New System.Drawing.Size(48, 20)
    Me.txtEndingChapterNumber.TabIndex = 22
    '
    'lblStartingVerserNumber
    '
    Me.lblStartingVerserNumber.BackColor = System.Drawing.Color.PapayaWhip
    Me.lblStartingVerserNumber.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.lblStartingVerserNumber.Location = New System.Drawing.Point(663, 65)
    Me.lblStartingVerserNumber.Name = "lblStartingVerserNumber"
    Me.lblStartingVerserNumber.Size = New System.Drawing.Size(38, 18)
    Me.lblStartingVerserNumber.TabIndex = 13
    Me.lblStartingVerserNumber.Text = "Vs S"
    Me.lblStartingVerserNumber.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    '
    'txtStartingVerserNumber
    '
    Me.txtStartingVerserNumber.BackColor = System.Drawing.SystemColors.Window
    Me.txtStartingVerserNumber.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.txtStartingVerserNumber.Location = New System.Drawing.Point(663, 83)
    Me.txtStartingVerserNumber.MaxLength = 3
    Me.txtStartingVerserNumber.Name = "txtStartingVerserNumber"
    Me.txtStartingVerserNumber.Size = New System.Drawing.Size(38, 20)
    Me.txtStartingVerserNumber.TabIndex = 23
    '
    'lblEndingVerserNumber
    '
    Me.lblEndingVerserNumber.BackColor = System.Drawing.Color.PapayaWhip
    Me.lblEndingVerserNumber.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.lblEndingVerserNumber.Location = New System.Drawing.Point(701, 65)
    Me.lblEndingVerserNumber.Name = "lblEndingVerserNumber"
    Me.lblEndingVerserNumber.Size = New System.Drawing.Size(39, 18)
    Me.lblEndingVerserNumber.TabIndex = 14
    Me.lblEndingVerserNumber.Text = "Vs E"
    Me.lblEndingVerserNumber.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    '
    'txtEndingVerserNumber
    '
    Me.txtEndingVerserNumber.BackColor = System.Drawing.SystemColors.Window
    Me.txtEndingVerserNumber.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.txtEndingVerserNumber.Location = New System.Drawing.Point(701, 83)
    Me.txtEndingVerserNumber.MaxLength = 3
    Me.txtEndingVerserNumber.Name = "txtEndingVerserNumber"
    Me.txtEndingVerserNumber.Size = New System.Drawing.Size(39, 20)
    Me.txtEndingVerserNumber.TabIndex = 24
    '
    'cmdNext
    '
    Me.cmdNext.BackColor = System.Drawing.SystemColors.GradientActiveCaption
    Me.cmdNext.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.cmdNext.Location = New System.Drawing.Point(290, 645)
    Me.cmdNext.Name = "cmdNext"
    Me.cmdNext.Size = New System.Drawing.Size(75, 27)
    Me.cmdNext.TabIndex = 1
    Me.cmdNext.Text = ">"
    Me.cmdNext.UseVisualStyleBackColor = False
    '
    'cmdLast
    '
    Me.cmdLast.BackColor = System.Drawing.SystemColors.GradientActiveCaption
    Me.cmdLast.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.cmdLast.Location = New System.Drawing.Point(371, 646)
    Me.cmdLast.Name = "cmdLast"
    Me.cmdLast.Size = New System.Drawing.Size(71, 27)
    Me.cmdLast.TabIndex = 50
    Me.cmdLast.Text = ">>"
    Me.cmdLast.UseVisualStyleBackColor = False
    '
    'cmdPrev
    '
    Me.cmdPrev.BackColor = System.Drawing.SystemColors.GradientActiveCaption
    Me.cmdPrev.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.cmdPrev.Location = New System.Drawing.Point(154, 646)
    Me.cmdPrev.Name = "cmdPrev"
    Me.cmdPrev.Size = New System.Drawing.Size(64, 27)
    Me.cmdPrev.TabIndex = 48
    Me.cmdPrev.Text = "<"
    Me.cmdPrev.UseVisualStyleBackColor = False
    '
    'cmdFirst
    '
    Me.cmdFirst.BackColor = System.Drawing.SystemColors.GradientActiveCaption
    Me.cmdFirst.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.cmdFirst.Location = New System.Drawing.Point(81, 646)
    Me.cmdFirst.Name = "cmdFirst"
    Me.cmdFirst.Size = New System.Drawing.Size(71, 27)
    Me.cmdFirst.TabIndex = 47
    Me.cmdFirst.Text = "<<"
    Me.cmdFirst.UseVisualStyleBackColor = False
    '
    'cmdAdd
    '
    Me.cmdAdd.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
    Me.cmdAdd.Location = New System.Drawing.Point(665, 646)
    Me.cmdAdd.Name = "cmdAdd"
    Me.cmdAdd.Size = New System.Drawing.Size(67, 28)
    Me.cmdAdd.TabIndex = 53
    Me.cmdAdd.Text = "&Add"
    Me.cmdAdd.UseVisualStyleBackColor = False
    Me.cmdAdd.Visible = False
    '
    'lblDummy1
    '
    Me.lblDummy1.BackColor = System.Drawing.Color.PapayaWhip
    Me.lblDummy1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.lblDummy1.Location = New System.Drawing.Point(326, 152)
    Me.lblDummy1.Name = "lblDummy1"
    Me.lblDummy1.Size = New System.Drawing.Size(87, 18)
    Me.lblDummy1.TabIndex = 43
    Me.lblDummy1.Text = "Dummy Lbl"
    Me.lblDummy1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    Me.lblDummy1.Visible = False
    '
    'rtxMessage
    '
    Me.rtxMessage.BackColor = System.Drawing.SystemColors.Window
    Me.rtxMessage.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.rtxMessage.Location = New System.Drawing.Point(10, 152)
    Me.rtxMessage.MaxLength = 2224
    Me.rtxMessage.Name = "rtxMessage"
    Me.rtxMessage.ReadOnly = True
    Me.rtxMessage.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
    Me.rtxMessage.Size = New System.Drawing.Size(956, 414)
    Me.rtxMessage.TabIndex = 45
    Me.rtxMessage.Text = ""
    '
    'cmdSave
    '
    Me.cmdSave.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
    Me.cmdSave.Location = New System.Drawing.Point(592, 646)
    Me.cmdSave.Name = "cmdSave"
    Me.cmdSave.Size = New System.Drawing.Size(67, 28)
    Me.cmdSave.TabIndex = 52
    Me.cmdSave.Text = "&Save"
    Me.cmdSave.UseVisualStyleBackColor = False
    Me.cmdSave.Visible = False
    '
    'cmdCancel
    '
    Me.cmdCancel.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
    Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
    Me.cmdCancel.Location = New System.Drawing.Point(738, 646)
    Me.cmdCancel.Name = "cmdCancel"
    Me.cmdCancel.Size = New System.Drawing.Size(67, 28)
    Me.cmdCancel.TabIndex = 54
    Me.cmdCancel.Text = "&Cancel"
    Me.cmdCancel.UseVisualStyleBackColor = False
    Me.cmdCancel.Visible = False
    '
    'txtDay
    '
    Me.txtDay.BackColor = System.Drawing.SystemColors.GradientActiveCaption
    Me.txtDay.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.txtDay.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.txtDay.Location = New System.Drawing.Point(224, 646)
    Me.txtDay.Multiline = True
    Me.txtDay.Name = "txtDay"
    Me.txtDay.ReadOnly = True
    Me.txtDay.Size = New System.Drawing.Size(60, 28)
    Me.txtDay.TabIndex = 49
    Me.txtDay.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
    Me.txtDay.Visible = False
    '
    'lblDateMointh
    '
    Me.lblDateMointh.BackColor = System.Drawing.Color.PapayaWhip
    Me.lblDateMointh.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.lblDateMointh.Location = New System.Drawing.Point(336, 111)
    Me.lblDateMointh.Name = "lblDateMointh"
    Me.lblDateMointh.Size = New System.Drawing.Size(39, 18)
    Me.lblDateMointh.TabIndex = 28
    Me.lblDateMointh.Text = "Mo"
    Me.lblDateMointh.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    '
    'txtDateMonth
    '
    Me.txtDateMonth.BackColor = System.Drawing.SystemColors.Window
    Me.txtDateMonth.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.txtDateMonth.Location = New System.Drawing.Point(336, 129)
    Me.txtDateMonth.MaxLength = 2
    Me.txtDateMonth.Name = "txtDateMonth"
    Me.txtDateMonth.Size = New System.Drawing.Size(39, 20)
    Me.txtDateMonth.TabIndex = 37
    '
    'txtDateDay
    '
    Me.txtDateDay.BackColor = System.Drawing.SystemColors.Window
    Me.txtDateDay.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.txtDateDay.Location = New System.Drawing.Point(375, 129)
    Me.txtDateDay.MaxLength = 2
    Me.txtDateDay.Name = "txtDateDay"
    Me.txtDateDay.Size = New System.Drawing.Size(38, 20)
    Me.txtDateDay.TabIndex = 38
    '
    'lblDateDay
    '
    Me.lblDateDay.BackColor = System.Drawing.Color.PapayaWhip
    Me.lblDateDay.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.lblDateDay.Location = New System.Drawing.Point(375, 111)
    Me.lblDateDay.Name = "lblDateDay"
    Me.lblDateDay.Size = New System.Drawing.Size(38, 18)
    Me.lblDateDay.TabIndex = 29
    Me.lblDateDay.Text = "Da"
    Me.lblDateDay.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    '
    'txtDateYear1
    '
    Me.txtDateYear1.BackColor = System.Drawing.SystemColors.Window
    Me.txtDateYear1.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.txtDateYear1.Location = New System.Drawing.Point(413, 129)
    Me.txtDateYear1.MaxLength = 4
    Me.txtDateYear1.Name = "txtDateYear1"
    Me.txtDateYear1.Size = New System.Drawing.Size(58, 20)
    Me.txtDateYear1.TabIndex = 39
    '
    'lblDateYear1
    '
    Me.lblDateYear1.BackColor = System.Drawing.Color.PapayaWhip
    Me.lblDateYear1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.lblDateYear1.Location = New System.Drawing.Point(413, 111)
    Me.lblDateYear1.Name = "lblDateYear1"
    Me.lblDateYear1.Size = New System.Drawing.Size(58, 18)
    Me.lblDateYear1.TabIndex = 30
    Me.lblDateYear1.Text = "Year1"
    Me.lblDateYear1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    '
    'txtDateYear2
    '
    Me.txtDateYear2.BackColor = System.Drawing.SystemColors.Window
    Me.txtDateYear2.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.txtDateYear2.Location = New System.Drawing.Point(471, 129)
    Me.txtDateYear2.MaxLength = 4
    Me.txtDateYear2.Name = "txtDateYear2"
    Me.txtDateYear2.Size = New System.Drawing.Size(57, 20)
    Me.txtDateYear2.TabIndex = 40
    '
    'lblDateYear2
    '
    Me.lblDateYear2.BackColor = System.Drawing.Color.PapayaWhip
    Me.lblDateYear2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.lblDateYear2.Location = New System.Drawing.Point(471, 111)
    Me.lblDateYear2.Name = "lblDateYear2"
    Me.lblDateYear2.Size = New System.Drawing.Size(57, 18)
    Me.lblDateYear2.TabIndex = 31
    Me.lblDateYear2.Text = "Year2"
    Me.lblDateYear2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    '
    'txtDateBCAD
    '
    Me.txtDateBCAD.BackColor = System.Drawing.SystemColors.Window
    Me.txtDateBCAD.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
    Me.txtDateBCAD.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.txtDateBCAD.Location = New System.Drawing.Point(528, 129)
    Me.txtDateBCAD.MaxLength = 2
    Me.txtDateBCAD.Name = "txtDateBCAD"
    Me.txtDateBCAD.Size = New System.Drawing.Size(39, 20)
    Me.txtDateBCAD.TabIndex = 41
    '
    'lblDateBCAD
    '
    Me.lblDateBCAD.BackColor = System.Drawing.Color.PapayaWhip
    Me.lblDateBCAD.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.lblDateBCAD.Location = New System.Drawing.Point(528, 111)
    Me.lblDateBCAD.Name = "lblDateBCAD"
    Me.lblDateBCAD.Size = New System.Drawing.Size(39, 18)
    Me.lblDateBCAD.TabIndex = 32
    Me.lblDateBCAD.Text = "BC"
    Me.lblDateBCAD.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    '
    'lblVoiceOf
    '
    Me.lblVoiceOf.BackColor = System.Drawing.Color.PapayaWhip
    Me.lblVoiceOf.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.lblVoiceOf.Location = New System.Drawing.Point(212, 65)
    Me.lblVoiceOf.Name = "lblVoiceOf"
    Me.lblVoiceOf.Size = New System.Drawing.Size(105, 18)
    Me.lblVoiceOf.TabIndex = 7
    Me.lblVoiceOf.Text = "Voice Of"
    Me.lblVoiceOf.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    '
    'lblSpeakingTo
    '
    Me.lblSpeakingTo.BackColor = System.Drawing.Color.PapayaWhip
    Me.lblSpeakingTo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.lblSpeakingTo.Location = New System.Drawing.Point(317, 65)
    Me.lblSpeakingTo.Name = "lblSpeakingTo"
    Me.lblSpeakingTo.Size = New System.Drawing.Size(106, 18)
    Me.lblSpeakingTo.TabIndex = 8
    Me.lblSpeakingTo.Text = "SpeakingTo"
    Me.lblSpeakingTo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    '
    'lblSpeakingFor
    '
    Me.lblSpeakingFor.BackColor = System.Drawing.Color.PapayaWhip
    Me.lblSpeakingFor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.lblSpeakingFor.Location = New System.Drawing.Point(423, 65)
    Me.lblSpeakingFor.Name = "lblSpeakingFor"
    Me.lblSpeakingFor.Size = New System.Drawing.Size(105, 18)
    Me.lblSpeakingFor.TabIndex = 9
    Me.lblSpeakingFor.Text = "Speaking For"
    Me.lblSpeakingFor.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    '
    'txtVoiceOf
    '
    Me.txtVoiceOf.BackColor = System.Drawing.SystemColors.Window
    Me.txtVoiceOf.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.txtVoiceOf.Location = New System.Drawing.Point(212, 83)
    Me.txtVoiceOf.MaxLength = 20
    Me.txtVoiceOf.Name = "txtVoiceOf"
    Me.txtVoiceOf.Size = New System.Drawing.Size(105, 24)
    Me.txtVoiceOf.TabIndex = 17
    '
    'txtSpeakingTo
    '
    Me.txtSpeakingTo.BackColor = System.Drawing.SystemColors.Window
    Me.txtSpeakingTo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.txtSpeakingTo.Location = New System.Drawing.Point(317, 83)
    Me.txtSpeakingTo.MaxLength = 20
    Me.txtSpeakingTo.Name = "txtSpeakingTo"
    Me.txtSpeakingTo.Size = New System.Drawing.Size(106, 24)
    Me.txtSpeakingTo.TabIndex = 18
    '
    'txtSpeakingFor
    '
    Me.txtSpeakingFor.BackColor = System.Drawing.SystemColors.Window
    Me.txtSpeakingFor.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.txtSpeakingFor.Location = New System.Drawing.Point(423, 83)
    Me.txtSpeakingFor.MaxLength = 20
    Me.txtSpeakingFor.Name = "txtSpeakingFor"
    Me.txtSpeakingFor.Size = New System.Drawing.Size(105, 24)
    Me.txtSpeakingFor.TabIndex = 19
    '
    'rtxCommentary
    '
    Me.rtxCommentary.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
    Me.rtxCommentary.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.rtxCommentary.Location = New System.Drawing.Point(10, 564)
    Me.rtxCommentary.MaxLength = 300
    Me.rtxCommentary.Name = "rtxCommentary"
    Me.rtxCommentary.ReadOnly = True
    Me.rtxCommentary.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
    Me.rtxCommentary.Size = New System.Drawing.Size(956, 73)
    Me.rtxCommentary.TabIndex = 46
    Me.rtxCommentary.Text = ""
    '
    'chkTest
    '
    Me.chkTest.Appearance = System.Windows.Forms.Appearance.Button
    Me.chkTest.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
    Me.chkTest.Location = New System.Drawing.Point(524, 646)
    Me.chkTest.Name = "chkTest"
    Me.chkTest.Size = New System.Drawing.Size(62, 28)
    Me.chkTest.TabIndex = 51
    Me.chkTest.Text = "&Test"
    Me.chkTest.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    Me.chkTest.UseVisualStyleBackColor = False
    Me.chkTest.Visible = False
    '
    'lblPlace
    '
    Me.lblPlace.BackColor = System.Drawing.Color.PapayaWhip
    Me.lblPlace.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.lblPlace.Location = New System.Drawing.Point(567, 111)
    Me.lblPlace.Name = "lblPlace"
    Me.lblPlace.Size = New System.Drawing.Size(173, 18)
    Me.lblPlace.TabIndex = 33
    Me.lblPlace.Text = "Place"
    Me.lblPlace.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    '
    'txtPlace
    '
    Me.txtPlace.BackColor = System.Drawing.SystemColors.Window
    Me.txtPlace.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.txtPlace.Location = New System.Drawing.Point(567, 129)
    Me.txtPlace.MaxLength = 20
    Me.txtPlace.Name = "txtPlace"
    Me.txtPlace.Size = New System.Drawing.Size(173, 24)
    Me.txtPlace.TabIndex = 42
    '
    'chkCopyInsteadOfAdd
    '
    Me.chkCopyInsteadOfAdd.BackColor = System.Drawing.Color.Khaki
    Me.chkCopyInsteadOfAdd.Location = New System.Drawing.Point(6, 656)
    Me.chkCopyInsteadOfAdd.Name = "chkCopyInsteadOfAdd"
    Me.chkCopyInsteadOfAdd.Size = New System.Drawing.Size(19, 28)
    Me.chkCopyInsteadOfAdd.TabIndex = 56
    Me.chkCopyInsteadOfAdd.UseVisualStyleBackColor = False
    Me.chkCopyInsteadOfAdd.Visible = False
    '
    'lblCopyInsteadOfAdd
    '
    Me.lblCopyInsteadOfAdd.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lblCopyInsteadOfAdd.Location = New System.Drawing.Point(6, 636)
    Me.lblCopyInsteadOfAdd.Name = "lblCopyInsteadOfAdd"
    Me.lblCopyInsteadOfAdd.Size = New System.Drawing.Size(19, 17)
    Me.lblCopyInsteadOfAdd.TabIndex = 57
    Me.lblCopyInsteadOfAdd.Text = "c"
    Me.lblCopyInsteadOfAdd.TextAlign = System.Drawing.ContentAlignment.BottomCenter
    Me.lblCopyInsteadOfAdd.Visible = False
    '
    'chkInsertInsteadOfAdd
    '
    Me.chkInsertInsteadOfAdd.BackColor = System.Drawing.Color.Khaki
    Me.chkInsertInsteadOfAdd.Location = New System.Drawing.Point(25, 656)
    Me.chkInsertInsteadOfAdd.Name = "chkInsertInsteadOfAdd"
    Me.chkInsertInsteadOfAdd.Size = New System.Drawing.Size(19, 28)
    Me.chkInsertInsteadOfAdd.TabIndex = 58
    Me.chkInsertInsteadOfAdd.UseVisualStyleBackColor = False
    Me.chkInsertInsteadOfAdd.Visible = False
    '
    'lblInsertInsteadOfAdd
    '
    Me.lblInsertInsteadOfAdd.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lblInsertInsteadOfAdd.Location = New System.Drawing.Point(25, 636)
    Me.lblInsertInsteadOfAdd.Name = "lblInsertInsteadOfAdd"
    Me.lblInsertInsteadOfAdd.Size = New System.Drawing.Size(19, 17)
    Me.lblInsertInsteadOfAdd.TabIndex = 59
    Me.lblInsertInsteadOfAdd.Text = "i"
    Me.lblInsertInsteadOfAdd.TextAlign = System.Drawing.ContentAlignment.BottomCenter
    Me.lblInsertInsteadOfAdd.Visible = False
    '
    'chkContinueToDisplayTipOfTheDayAtStartup
    '
    Me.chkContinueToDisplayTipOfTheDayAtStartup.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
    Me.chkContinueToDisplayTipOfTheDayAtStartup.Location = New System.Drawing.Point(81, 682)
    Me.chkContinueToDisplayTipOfTheDayAtStartup.Name = "chkContinueToDisplayTipOfTheDayAtStartup"
    Me.chkContinueToDisplayTipOfTheDayAtStartup.Size = New System.Drawing.Size(374, 30)
    Me.chkContinueToDisplayTipOfTheDayAtStartup.TabIndex = 60
    Me.chkContinueToDisplayTipOfTheDayAtStartup.Text = "Continue to Display Message of the Day at Startup"
    Me.chkContinueToDisplayTipOfTheDayAtStartup.UseVisualStyleBackColor = False
    Me.chkContinueToDisplayTipOfTheDayAtStartup.Visible = False
    '
    'chkDeleteInsteadOfAdd
    '
    Me.chkDeleteInsteadOfAdd.BackColor = System.Drawing.Color.Khaki
    Me.chkDeleteInsteadOfAdd.Location = New System.Drawing.Point(45, 656)
    Me.chkDeleteInsteadOfAdd.Name = "chkDeleteInsteadOfAdd"
    Me.chkDeleteInsteadOfAdd.Size = New System.Drawing.Size(19, 28)
    Me.chkDeleteInsteadOfAdd.TabIndex = 61
    Me.chkDeleteInsteadOfAdd.UseVisualStyleBackColor = False
    Me.chkDeleteInsteadOfAdd.Visible = False
    '
    'lblDeleteInsteadOfAdd
    '
    Me.lblDeleteInsteadOfAdd.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lblDeleteInsteadOfAdd.Location = New System.Drawing.Point(45, 636)
    Me.lblDeleteInsteadOfAdd.Name = "lblDeleteInsteadOfAdd"
    Me.lblDeleteInsteadOfAdd.Size = New System.Drawing.Size(19, 17)
    Me.lblDeleteInsteadOfAdd.TabIndex = 62
    Me.lblDeleteInsteadOfAdd.Text = "d"
    Me.lblDeleteInsteadOfAdd.TextAlign = System.Drawing.ContentAlignment.BottomCenter
    Me.lblDeleteInsteadOfAdd.Visible = False
    '
    'txtStatus
    '
    Me.txtStatus.BackColor = System.Drawing.SystemColors.Window
    Me.txtStatus.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
    Me.txtStatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.txtStatus.Location = New System.Drawing.Point(25, 687)
    Me.txtStatus.MaxLength = 2
    Me.txtStatus.Name = "txtStatus"
    Me.txtStatus.Size = New System.Drawing.Size(39, 20)
    Me.txtStatus.TabIndex = 63
    Me.txtStatus.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
    '
    'cmdPrint
    '
    Me.cmdPrint.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
    Me.cmdPrint.Location = New System.Drawing.Point(452, 646)
    Me.cmdPrint.Name = "cmdPrint"
    Me.cmdPrint.Size = New System.Drawing.Size(67, 28)
    Me.cmdPrint.TabIndex = 64
    Me.cmdPrint.Text = "&Print"
    Me.cmdPrint.UseVisualStyleBackColor = False
    '
    'cmdAbout
    '
    Me.cmdAbout.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
    Me.cmdAbout.Location = New System.Drawing.Point(884, 682)
    Me.cmdAbout.Name = "cmdAbout"
    Me.cmdAbout.Size = New System.Drawing.Size(72, 30)
    Me.cmdAbout.TabIndex = 65
    Me.cmdAbout.Text = "A&bout"
    Me.cmdAbout.UseVisualStyleBackColor = False
    Me.cmdAbout.Visible = False
    '
    'btnBuyNow
    '
    Me.btnBuyNow.ImageAlign = System.Drawing.ContentAlignment.TopCenter
    Me.btnBuyNow.ImeMode = System.Windows.Forms.ImeMode.NoControl
    Me.btnBuyNow.Location = New System.Drawing.Point(881, 494)
    Me.btnBuyNow.Name = "btnBuyNow"
    Me.btnBuyNow.Size = New System.Drawing.Size(75, 64)
    Me.btnBuyNow.TabIndex = 66
    Me.btnBuyNow.Text = "Buy Now"
    Me.btnBuyNow.TextAlign = System.Drawing.ContentAlignment.BottomCenter
    Me.btnBuyNow.UseVisualStyleBackColor = True
    '
    'QuaneNex_MessageOfTheDayBrowser
    '
    Me.AutoScaleBaseSize = New System.Drawing.Size(6, 15)
    Me.BackColor = System.Drawing.SystemColors.Window
    Me.ClientSize = New System.Drawing.Size(977, 719)
    Me.Controls.Add(Me.btnBuyNow)
    Me.Controls.Add(Me.cmdAbout)
    Me.Controls.Add(Me.cmdPrint)
    Me.Controls.Add(Me.txtStatus)
    Me.Controls.Add(Me.lblDeleteInsteadOfAdd)
    Me.Controls.Add(Me.chkDeleteInsteadOfAdd)
    Me.Controls.Add(Me.chkContinueToDisplayTipOfTheDayAtStartup)
    Me.Controls.Add(Me.lblInsertInsteadOfAdd)
    Me.Controls.Add(Me.chkInsertInsteadOfAdd)
    Me.Controls.Add(Me.lblCopyInsteadOfAdd)
    Me.Controls.Add(Me.chkCopyInsteadOfAdd)
    Me.Controls.Add(Me.txtPlace)
    Me.Controls.Add(Me.txtSpeakingFor)
    Me.Controls.Add(Me.txtSpeakingTo)
    Me.Controls.Add(Me.txtVoiceOf)
    Me.Controls.Add(Me.txtDateBCAD)
    Me.Controls.Add(Me.txtDateYear2)
    Me.Controls.Add(Me.txtDateYear1)
    Me.Controls.Add(Me.txtDateDay)
    Me.Controls.Add(Me.txtDateMonth)
    Me.Controls.Add(Me.txtDay)
    Me.Controls.Add(Me.txtEndingVerserNumber)
    Me.Controls.Add(Me.txtStartingVerserNumber)
    Me.Controls.Add(Me.txtEndingChapterNumber)
    Me.Controls.Add(Me.txtStartingChapterNumber)
    Me.Controls.Add(Me.txtRefPageNumber)
    Me.Controls.Add(Me.txtMainBookAuthorLastName)
    Me.Controls.Add(Me.txtMainBookAuthorMiddleName)
    Me.Controls.Add(Me.txtMainBookAuthorFirstName)
    Me.Controls.Add(Me.txtSubBookName)
    Me.Controls.Add(Me.txtMainBookName)
    Me.Controls.Add(Me.txtReference)
    Me.Controls.Add(Me.txtDummy1)
    Me.Controls.Add(Me.lblPlace)
    Me.Controls.Add(Me.chkTest)
    Me.Controls.Add(Me.rtxCommentary)
    Me.Controls.Add(Me.lblSpeakingFor)
    Me.Controls.Add(Me.lblSpeakingTo)
    Me.Controls.Add(Me.lblVoiceOf)
    Me.Controls.Add(Me.lblDateBCAD)
    Me.Controls.Add(Me.lblDateYear2)
    Me.Controls.Add(Me.lblDateYear1)
    Me.Controls.Add(Me.lblDateDay)
    Me.Controls.Add(Me.lblDateMointh)
    Me.Controls.Add(Me.cmdCancel)
    Me.Controls.Add(Me.cmdSave)
    Me.Controls.Add(Me.rtxMessage)
    Me.Controls.Add(Me.lblDummy1)
    Me.Controls.Add(Me.cmdAdd)
    Me.Controls.Add(Me.cmdFirst)
    Me.Controls.Add(Me.cmdPrev)
    Me.Controls.Add(Me.cmdLast)
    Me.Controls.Add(Me.cmdNext)
    Me.Controls.Add(Me.lblEndingVerserNumber)
    Me.Controls.Add(Me.lblStartingVerserNumber)
    Me.Controls.Add(Me.lblEndingChapterNumber)
    Me.Controls.Add(Me.lblStartingChapterNumber)
    Me.Controls.Add(Me.lblRefPageNumber)
    Me.Controls.Add(Me.lblMainBookAuthorLastName)
    Me.Controls.Add(Me.lblMainBookAuthorMiddleName)
    Me.Controls.Add(Me.lblMainBookAuthorFirstName)
    Me.Controls.Add(Me.lblSubBookName)
    Me.Controls.Add(Me.lblMainBookName)
    Me.Controls.Add(Me.lblSOTDOrFwSWSelection)
    Me.Controls.Add(Me.lblMOTDSelection)
    Me.Controls.Add(Me.cmdHelp)
    Me.Controls.Add(Me.cmdOk)
    Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
    Me.MaximizeBox = False
    Me.MinimizeBox = False
    Me.Name = "QuaneNex_MessageOfTheDayBrowser"
    Me.ShowInTaskbar = False
    Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
    Me.Text = "Family Message Of The Day"
    Me.TopMost = True
    Me.WindowState = System.Windows.Forms.FormWindowState.Minimized
    Me.ResumeLayout(False)
    Me.PerformLayout()

  End Sub

End Class
