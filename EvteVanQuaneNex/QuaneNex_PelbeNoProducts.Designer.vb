<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class QuaneNex_PelbeNoProducts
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(QuaneNex_PelbeNoProducts))
        Me.cmdOk = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.btnFwFD = New System.Windows.Forms.Button()
        Me.btnFwFF = New System.Windows.Forms.Button()
        Me.btnFwFHI = New System.Windows.Forms.Button()
        Me.btnFwFSB = New System.Windows.Forms.Button()
        Me.btnFwFHL = New System.Windows.Forms.Button()
        Me.btnFwFSF = New System.Windows.Forms.Button()
        Me.btnFwFLC = New System.Windows.Forms.Button()
        Me.btnFwFS = New System.Windows.Forms.Button()
        Me.btnFwMOTD = New System.Windows.Forms.Button()
        Me.lblClickAnImage = New System.Windows.Forms.Label()
        Me.lblFwFS = New System.Windows.Forms.Label()
        Me.pbxFwFHI = New System.Windows.Forms.PictureBox()
        Me.pbxFwFD = New System.Windows.Forms.PictureBox()
        Me.pbxFwFF = New System.Windows.Forms.PictureBox()
        Me.pbxFw = New System.Windows.Forms.PictureBox()
        Me.pbxFwMOTD = New System.Windows.Forms.PictureBox()
        Me.pbxFwFSF = New System.Windows.Forms.PictureBox()
        Me.pbxFwFHL = New System.Windows.Forms.PictureBox()
        Me.pbxFwFS = New System.Windows.Forms.PictureBox()
        Me.pbxFwFLC = New System.Windows.Forms.PictureBox()
        Me.pbxFwFSB = New System.Windows.Forms.PictureBox()
        Me.pbxFwFTB = New System.Windows.Forms.PictureBox()
        Me.btnFwFTB = New System.Windows.Forms.Button()
        CType(Me.pbxFwFHI,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.pbxFwFD,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.pbxFwFF,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.pbxFw,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.pbxFwMOTD,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.pbxFwFSF,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.pbxFwFHL,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.pbxFwFS,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.pbxFwFLC,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.pbxFwFSB,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.pbxFwFTB,System.ComponentModel.ISupportInitialize).BeginInit
        Me.SuspendLayout
        '
        'cmdOk
        '
        Me.cmdOk.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.cmdOk.Location = New System.Drawing.Point(1191, 677)
        Me.cmdOk.Name = "cmdOk"
        Me.cmdOk.Size = New System.Drawing.Size(95, 30)
        Me.cmdOk.TabIndex = 2
        Me.cmdOk.Text = "&Ok"
        Me.cmdOk.UseVisualStyleBackColor = false
        '
        'ToolTip1
        '
        Me.ToolTip1.AutomaticDelay = 250
        '
        'btnFwFD
        '
        Me.btnFwFD.AutoSize = true
        Me.btnFwFD.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnFwFD.FlatAppearance.BorderColor = System.Drawing.Color.Blue
        Me.btnFwFD.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(128,Byte),Integer), CType(CType(255,Byte),Integer), CType(CType(128,Byte),Integer))
        Me.btnFwFD.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255,Byte),Integer), CType(CType(255,Byte),Integer), CType(CType(192,Byte),Integer))
        Me.btnFwFD.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnFwFD.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.btnFwFD.Image = CType(resources.GetObject("btnFwFD.Image"),System.Drawing.Image)
        Me.btnFwFD.Location = New System.Drawing.Point(356, 245)
        Me.btnFwFD.Name = "btnFwFD"
        Me.btnFwFD.Padding = New System.Windows.Forms.Padding(5)
        Me.btnFwFD.Size = New System.Drawing.Size(235, 220)
        Me.btnFwFD.TabIndex = 27
        Me.btnFwFD.TabStop = false
        Me.btnFwFD.Text = "Family Decisions"
        Me.btnFwFD.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnFwFD.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.ToolTip1.SetToolTip(Me.btnFwFD, "(FwFD) Helps You Make All Those Important Family Decisions (and little decisions "& _ 
        "too)!")
        Me.btnFwFD.UseVisualStyleBackColor = true
        '
        'btnFwFF
        '
        Me.btnFwFF.AutoSize = true
        Me.btnFwFF.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnFwFF.FlatAppearance.BorderColor = System.Drawing.Color.Blue
        Me.btnFwFF.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(128,Byte),Integer), CType(CType(255,Byte),Integer), CType(CType(128,Byte),Integer))
        Me.btnFwFF.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255,Byte),Integer), CType(CType(255,Byte),Integer), CType(CType(192,Byte),Integer))
        Me.btnFwFF.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnFwFF.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.btnFwFF.Image = CType(resources.GetObject("btnFwFF.Image"),System.Drawing.Image)
        Me.btnFwFF.Location = New System.Drawing.Point(727, 502)
        Me.btnFwFF.Name = "btnFwFF"
        Me.btnFwFF.Padding = New System.Windows.Forms.Padding(5)
        Me.btnFwFF.Size = New System.Drawing.Size(267, 203)
        Me.btnFwFF.TabIndex = 23
        Me.btnFwFF.TabStop = false
        Me.btnFwFF.Text = "Family Finances"
        Me.btnFwFF.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnFwFF.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.ToolTip1.SetToolTip(Me.btnFwFF, "(FwFF) Family Budget, Credit Cards, and Bank Reconciliation tools, plus the four "& _ 
        "products: FwFLC, FwFSF, FwFHI, and FwFD.")
        Me.btnFwFF.UseVisualStyleBackColor = true
        '
        'btnFwFHI
        '
        Me.btnFwFHI.AutoSize = true
        Me.btnFwFHI.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnFwFHI.FlatAppearance.BorderColor = System.Drawing.Color.Blue
        Me.btnFwFHI.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(128,Byte),Integer), CType(CType(255,Byte),Integer), CType(CType(128,Byte),Integer))
        Me.btnFwFHI.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255,Byte),Integer), CType(CType(255,Byte),Integer), CType(CType(192,Byte),Integer))
        Me.btnFwFHI.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnFwFHI.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.btnFwFHI.Image = My.Resources.Resources.LargerHomeBW___Copy
        Me.btnFwFHI.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnFwFHI.Location = New System.Drawing.Point(1086, 23)
        Me.btnFwFHI.Name = "btnFwFHI"
        Me.btnFwFHI.Padding = New System.Windows.Forms.Padding(5)
        Me.btnFwFHI.Size = New System.Drawing.Size(277, 400)
        Me.btnFwFHI.TabIndex = 8
        Me.btnFwFHI.TabStop = false
        Me.btnFwFHI.Text = "Family Home Inventory"
        Me.btnFwFHI.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnFwFHI.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.ToolTip1.SetToolTip(Me.btnFwFHI, "(FwFHI) Helps you Organize and Keep Track of Everything in Your Home.")
        Me.btnFwFHI.UseVisualStyleBackColor = true
        '
        'btnFwFSB
        '
        Me.btnFwFSB.AutoSize = true
        Me.btnFwFSB.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnFwFSB.FlatAppearance.BorderColor = System.Drawing.Color.Blue
        Me.btnFwFSB.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(128,Byte),Integer), CType(CType(255,Byte),Integer), CType(CType(128,Byte),Integer))
        Me.btnFwFSB.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255,Byte),Integer), CType(CType(255,Byte),Integer), CType(CType(192,Byte),Integer))
        Me.btnFwFSB.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnFwFSB.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.btnFwFSB.Image = CType(resources.GetObject("btnFwFSB.Image"),System.Drawing.Image)
        Me.btnFwFSB.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnFwFSB.Location = New System.Drawing.Point(739, 28)
        Me.btnFwFSB.Name = "btnFwFSB"
        Me.btnFwFSB.Padding = New System.Windows.Forms.Padding(5)
        Me.btnFwFSB.Size = New System.Drawing.Size(255, 252)
        Me.btnFwFSB.TabIndex = 7
        Me.btnFwFSB.TabStop = false
        Me.btnFwFSB.Text = "Family Software BUNDLE"
        Me.btnFwFSB.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnFwFSB.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.ToolTip1.SetToolTip(Me.btnFwFSB, "(FwFSB) Bundles ALL PelbeNo Products Together at a Bargain Price (includes FwFS, "& _ 
        "FwFLC, FwFSF, FwFHI, FwFD, and FwMOTD)")
        Me.btnFwFSB.UseVisualStyleBackColor = true
        '
        'btnFwFHL
        '
        Me.btnFwFHL.AutoSize = true
        Me.btnFwFHL.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnFwFHL.FlatAppearance.BorderColor = System.Drawing.Color.Blue
        Me.btnFwFHL.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(128,Byte),Integer), CType(CType(255,Byte),Integer), CType(CType(128,Byte),Integer))
        Me.btnFwFHL.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255,Byte),Integer), CType(CType(255,Byte),Integer), CType(CType(192,Byte),Integer))
        Me.btnFwFHL.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnFwFHL.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.btnFwFHL.Image = My.Resources.Resources.PedigreeEntry2
        Me.btnFwFHL.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnFwFHL.Location = New System.Drawing.Point(1114, 444)
        Me.btnFwFHL.Name = "btnFwFHL"
        Me.btnFwFHL.Padding = New System.Windows.Forms.Padding(5)
        Me.btnFwFHL.Size = New System.Drawing.Size(233, 188)
        Me.btnFwFHL.TabIndex = 6
        Me.btnFwFHL.TabStop = false
        Me.btnFwFHL.Text = "Family History LITE"
        Me.btnFwFHL.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnFwFHL.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.ToolTip1.SetToolTip(Me.btnFwFHL, "(FwFHL) Basic Genealogy System.  Pedigree Chart and Family Group Sheet.  Great Sta"& _ 
        "rtup Package.  This is a Subset of the FwFS package. ")
        Me.btnFwFHL.UseVisualStyleBackColor = true
        '
        'btnFwFSF
        '
        Me.btnFwFSF.AutoSize = true
        Me.btnFwFSF.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnFwFSF.FlatAppearance.BorderColor = System.Drawing.Color.Blue
        Me.btnFwFSF.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(128,Byte),Integer), CType(CType(255,Byte),Integer), CType(CType(128,Byte),Integer))
        Me.btnFwFSF.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255,Byte),Integer), CType(CType(255,Byte),Integer), CType(CType(192,Byte),Integer))
        Me.btnFwFSF.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnFwFSF.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.btnFwFSF.Image = My.Resources.Resources.FwFSFPiggy
        Me.btnFwFSF.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnFwFSF.Location = New System.Drawing.Point(356, 12)
        Me.btnFwFSF.Name = "btnFwFSF"
        Me.btnFwFSF.Padding = New System.Windows.Forms.Padding(5)
        Me.btnFwFSF.Size = New System.Drawing.Size(235, 194)
        Me.btnFwFSF.TabIndex = 5
        Me.btnFwFSF.TabStop = false
        Me.btnFwFSF.Text = "Family Savings Forecaster"
        Me.btnFwFSF.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnFwFSF.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.ToolTip1.SetToolTip(Me.btnFwFSF, "(FwFSF) Produces a Savings Forecast to Reach a Target or Goal.  What-if Analysis"& _ 
        ".")
        Me.btnFwFSF.UseVisualStyleBackColor = true
        '
        'btnFwFLC
        '
        Me.btnFwFLC.AutoSize = true
        Me.btnFwFLC.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnFwFLC.FlatAppearance.BorderColor = System.Drawing.Color.Blue
        Me.btnFwFLC.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(128,Byte),Integer), CType(CType(255,Byte),Integer), CType(CType(128,Byte),Integer))
        Me.btnFwFLC.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255,Byte),Integer), CType(CType(255,Byte),Integer), CType(CType(192,Byte),Integer))
        Me.btnFwFLC.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnFwFLC.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.btnFwFLC.Image = My.Resources.Resources.FwFLCHomeCar
        Me.btnFwFLC.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnFwFLC.Location = New System.Drawing.Point(28, 471)
        Me.btnFwFLC.Name = "btnFwFLC"
        Me.btnFwFLC.Padding = New System.Windows.Forms.Padding(5)
        Me.btnFwFLC.Size = New System.Drawing.Size(221, 183)
        Me.btnFwFLC.TabIndex = 4
        Me.btnFwFLC.TabStop = false
        Me.btnFwFLC.Text = "Family Loan Calculator"
        Me.btnFwFLC.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnFwFLC.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.ToolTip1.SetToolTip(Me.btnFwFLC, "(FwFLC) Calculates Monthly Loan Payment.  Payoff Acceleration Options.")
        Me.btnFwFLC.UseVisualStyleBackColor = true
        '
        'btnFwFS
        '
        Me.btnFwFS.AutoSize = true
        Me.btnFwFS.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnFwFS.FlatAppearance.BorderColor = System.Drawing.Color.Blue
        Me.btnFwFS.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(128,Byte),Integer), CType(CType(255,Byte),Integer), CType(CType(128,Byte),Integer))
        Me.btnFwFS.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255,Byte),Integer), CType(CType(255,Byte),Integer), CType(CType(192,Byte),Integer))
        Me.btnFwFS.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnFwFS.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.btnFwFS.Image = My.Resources.Resources.FwFRBoxPicture_200x200
        Me.btnFwFS.Location = New System.Drawing.Point(12, 28)
        Me.btnFwFS.Name = "btnFwFS"
        Me.btnFwFS.Padding = New System.Windows.Forms.Padding(5)
        Me.btnFwFS.Size = New System.Drawing.Size(237, 306)
        Me.btnFwFS.TabIndex = 3
        Me.btnFwFS.TabStop = false
        Me.btnFwFS.Text = "PelbeNo / Family Software"
        Me.btnFwFS.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnFwFS.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.ToolTip1.SetToolTip(Me.btnFwFS, "(FwFS) Complete Genealogy and Family History System.  Loaded with Features and Op"& _ 
        "tions.")
        Me.btnFwFS.UseVisualStyleBackColor = true
        '
        'btnFwMOTD
        '
        Me.btnFwMOTD.AutoSize = true
        Me.btnFwMOTD.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnFwMOTD.FlatAppearance.BorderColor = System.Drawing.Color.Blue
        Me.btnFwMOTD.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(128,Byte),Integer), CType(CType(255,Byte),Integer), CType(CType(128,Byte),Integer))
        Me.btnFwMOTD.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255,Byte),Integer), CType(CType(255,Byte),Integer), CType(CType(192,Byte),Integer))
        Me.btnFwMOTD.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnFwMOTD.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.btnFwMOTD.Image = My.Resources.Resources.Fw_MOTD
        Me.btnFwMOTD.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnFwMOTD.Location = New System.Drawing.Point(393, 502)
        Me.btnFwMOTD.Name = "btnFwMOTD"
        Me.btnFwMOTD.Padding = New System.Windows.Forms.Padding(5)
        Me.btnFwMOTD.Size = New System.Drawing.Size(235, 173)
        Me.btnFwMOTD.TabIndex = 1
        Me.btnFwMOTD.TabStop = false
        Me.btnFwMOTD.Text = "Family Message of the Day"
        Me.btnFwMOTD.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnFwMOTD.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.ToolTip1.SetToolTip(Me.btnFwMOTD, "(FwMOTD) Famous Quotes and Scriptures, with Selection Options.")
        Me.btnFwMOTD.UseVisualStyleBackColor = true
        '
        'lblClickAnImage
        '
        Me.lblClickAnImage.AutoSize = true
        Me.lblClickAnImage.Location = New System.Drawing.Point(1100, 653)
        Me.lblClickAnImage.Name = "lblClickAnImage"
        Me.lblClickAnImage.Size = New System.Drawing.Size(257, 17)
        Me.lblClickAnImage.TabIndex = 26
        Me.lblClickAnImage.Text = "Click on an image to display order page"
        '
        'lblFwFS
        '
        Me.lblFwFS.Location = New System.Drawing.Point(25, 350)
        Me.lblFwFS.Name = "lblFwFS"
        Me.lblFwFS.Size = New System.Drawing.Size(194, 60)
        Me.lblFwFS.TabIndex = 29
        Me.lblFwFS.Text = "(formerly known as FAMILY REUNION, this has been our premier product since 1982)"
        Me.lblFwFS.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblFwFS.Visible = false
        '
        'pbxFwFHI
        '
        Me.pbxFwFHI.Image = CType(resources.GetObject("pbxFwFHI.Image"),System.Drawing.Image)
        Me.pbxFwFHI.Location = New System.Drawing.Point(1074, 47)
        Me.pbxFwFHI.Name = "pbxFwFHI"
        Me.pbxFwFHI.Size = New System.Drawing.Size(48, 50)
        Me.pbxFwFHI.TabIndex = 10
        Me.pbxFwFHI.TabStop = false
        '
        'pbxFwFD
        '
        Me.pbxFwFD.Image = My.Resources.Resources.FwFD12
        Me.pbxFwFD.Location = New System.Drawing.Point(326, 313)
        Me.pbxFwFD.Name = "pbxFwFD"
        Me.pbxFwFD.Size = New System.Drawing.Size(55, 49)
        Me.pbxFwFD.TabIndex = 28
        Me.pbxFwFD.TabStop = false
        '
        'pbxFwFF
        '
        Me.pbxFwFF.Image = My.Resources.Resources.FwFF12
        Me.pbxFwFF.Location = New System.Drawing.Point(917, 483)
        Me.pbxFwFF.Name = "pbxFwFF"
        Me.pbxFwFF.Size = New System.Drawing.Size(46, 45)
        Me.pbxFwFF.TabIndex = 24
        Me.pbxFwFF.TabStop = false
        '
        'pbxFw
        '
        Me.pbxFw.Image = My.Resources.Resources.NEWPELBENO
        Me.pbxFw.Location = New System.Drawing.Point(28, 677)
        Me.pbxFw.Name = "pbxFw"
        Me.pbxFw.Size = New System.Drawing.Size(353, 76)
        Me.pbxFw.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pbxFw.TabIndex = 22
        Me.pbxFw.TabStop = false
        '
        'pbxFwMOTD
        '
        Me.pbxFwMOTD.Image = My.Resources.Resources.FamilyMessageOfTheDay2
        Me.pbxFwMOTD.Location = New System.Drawing.Point(588, 483)
        Me.pbxFwMOTD.Name = "pbxFwMOTD"
        Me.pbxFwMOTD.Size = New System.Drawing.Size(53, 50)
        Me.pbxFwMOTD.TabIndex = 15
        Me.pbxFwMOTD.TabStop = false
        '
        'pbxFwFSF
        '
        Me.pbxFwFSF.Image = CType(resources.GetObject("pbxFwFSF.Image"),System.Drawing.Image)
        Me.pbxFwFSF.Location = New System.Drawing.Point(338, 12)
        Me.pbxFwFSF.Name = "pbxFwFSF"
        Me.pbxFwFSF.Size = New System.Drawing.Size(55, 50)
        Me.pbxFwFSF.TabIndex = 14
        Me.pbxFwFSF.TabStop = false
        '
        'pbxFwFHL
        '
        Me.pbxFwFHL.Image = My.Resources.Resources.FwFHL
        Me.pbxFwFHL.Location = New System.Drawing.Point(1265, 426)
        Me.pbxFwFHL.Name = "pbxFwFHL"
        Me.pbxFwFHL.Size = New System.Drawing.Size(54, 51)
        Me.pbxFwFHL.TabIndex = 13
        Me.pbxFwFHL.TabStop = false
        '
        'pbxFwFS
        '
        Me.pbxFwFS.Image = My.Resources.Resources.FamilySoftwareICON
        Me.pbxFwFS.Location = New System.Drawing.Point(-1, 9)
        Me.pbxFwFS.Name = "pbxFwFS"
        Me.pbxFwFS.Size = New System.Drawing.Size(54, 53)
        Me.pbxFwFS.TabIndex = 12
        Me.pbxFwFS.TabStop = false
        '
        'pbxFwFLC
        '
        Me.pbxFwFLC.Image = My.Resources.Resources.FwFLC1
        Me.pbxFwFLC.Location = New System.Drawing.Point(87, 418)
        Me.pbxFwFLC.Name = "pbxFwFLC"
        Me.pbxFwFLC.Size = New System.Drawing.Size(48, 47)
        Me.pbxFwFLC.TabIndex = 9
        Me.pbxFwFLC.TabStop = false
        '
        'pbxFwFSB
        '
        Me.pbxFwFSB.Image = CType(resources.GetObject("pbxFwFSB.Image"),System.Drawing.Image)
        Me.pbxFwFSB.Location = New System.Drawing.Point(671, 28)
        Me.pbxFwFSB.Name = "pbxFwFSB"
        Me.pbxFwFSB.Size = New System.Drawing.Size(48, 50)
        Me.pbxFwFSB.TabIndex = 30
        Me.pbxFwFSB.TabStop = false
        '
        'pbxFwFTB
        '
        Me.pbxFwFTB.Image = CType(resources.GetObject("pbxFwFTB.Image"),System.Drawing.Image)
        Me.pbxFwFTB.Location = New System.Drawing.Point(645, 251)
        Me.pbxFwFTB.Name = "pbxFwFTB"
        Me.pbxFwFTB.Size = New System.Drawing.Size(46, 45)
        Me.pbxFwFTB.TabIndex = 31
        Me.pbxFwFTB.TabStop = false
        '
        'btnFwFTB
        '
        Me.btnFwFTB.AutoSize = true
        Me.btnFwFTB.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnFwFTB.FlatAppearance.BorderColor = System.Drawing.Color.Blue
        Me.btnFwFTB.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(128,Byte),Integer), CType(CType(255,Byte),Integer), CType(CType(128,Byte),Integer))
        Me.btnFwFTB.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255,Byte),Integer), CType(CType(255,Byte),Integer), CType(CType(192,Byte),Integer))
        Me.btnFwFTB.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnFwFTB.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.btnFwFTB.Image = CType(resources.GetObject("btnFwFTB.Image"),System.Drawing.Image)
        Me.btnFwFTB.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnFwFTB.Location = New System.Drawing.Point(597, 302)
        Me.btnFwFTB.Name = "btnFwFTB"
        Me.btnFwFTB.Padding = New System.Windows.Forms.Padding(5)
        Me.btnFwFTB.Size = New System.Drawing.Size(144, 168)
        Me.btnFwFTB.TabIndex = 32
        Me.btnFwFTB.TabStop = false
        Me.btnFwFTB.Text = "Family Tools"
        Me.btnFwFTB.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnFwFTB.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.ToolTip1.SetToolTip(Me.btnFwFTB, "(FwFTB) Family Tools Bundle (=FwFSB)")
        Me.btnFwFTB.UseVisualStyleBackColor = true
        '
        'QuaneNex_PelbeNoProducts
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8!, 16!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Window
        Me.ClientSize = New System.Drawing.Size(1369, 776)
        Me.Controls.Add(Me.btnFwFTB)
        Me.Controls.Add(Me.pbxFwFTB)
        Me.Controls.Add(Me.pbxFwFSB)
        Me.Controls.Add(Me.pbxFwFHI)
        Me.Controls.Add(Me.lblFwFS)
        Me.Controls.Add(Me.pbxFwFD)
        Me.Controls.Add(Me.btnFwFD)
        Me.Controls.Add(Me.lblClickAnImage)
        Me.Controls.Add(Me.pbxFwFF)
        Me.Controls.Add(Me.btnFwFF)
        Me.Controls.Add(Me.pbxFw)
        Me.Controls.Add(Me.pbxFwMOTD)
        Me.Controls.Add(Me.pbxFwFSF)
        Me.Controls.Add(Me.pbxFwFHL)
        Me.Controls.Add(Me.pbxFwFS)
        Me.Controls.Add(Me.pbxFwFLC)
        Me.Controls.Add(Me.btnFwFHI)
        Me.Controls.Add(Me.btnFwFSB)
        Me.Controls.Add(Me.btnFwFHL)
        Me.Controls.Add(Me.btnFwFSF)
        Me.Controls.Add(Me.btnFwFLC)
        Me.Controls.Add(Me.btnFwFS)
        Me.Controls.Add(Me.cmdOk)
        Me.Controls.Add(Me.btnFwMOTD)
        Me.Icon = CType(resources.GetObject("$this.Icon"),System.Drawing.Icon)
        Me.MaximizeBox = false
        Me.MinimizeBox = false
        Me.Name = "QuaneNex_PelbeNoProducts"
        Me.ShowInTaskbar = false
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "PelbeNo Products"
        CType(Me.pbxFwFHI,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.pbxFwFD,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.pbxFwFF,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.pbxFw,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.pbxFwMOTD,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.pbxFwFSF,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.pbxFwFHL,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.pbxFwFS,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.pbxFwFLC,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.pbxFwFSB,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.pbxFwFTB,System.ComponentModel.ISupportInitialize).EndInit
        Me.ResumeLayout(false)
        Me.PerformLayout

End Sub
    Friend WithEvents btnFwMOTD As System.Windows.Forms.Button
    Friend WithEvents cmdOk As System.Windows.Forms.Button
    Friend WithEvents btnFwFS As System.Windows.Forms.Button
    Friend WithEvents btnFwFLC As System.Windows.Forms.Button
    Friend WithEvents btnFwFSF As System.Windows.Forms.Button
    Friend WithEvents btnFwFHL As System.Windows.Forms.Button
    Friend WithEvents btnFwFSB As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents btnFwFHI As System.Windows.Forms.Button
    Friend WithEvents pbxFwFLC As System.Windows.Forms.PictureBox
    Friend WithEvents pbxFwFHI As System.Windows.Forms.PictureBox
    Friend WithEvents pbxFwFS As System.Windows.Forms.PictureBox
    Friend WithEvents pbxFwFHL As System.Windows.Forms.PictureBox
    Friend WithEvents pbxFwFSF As System.Windows.Forms.PictureBox
    Friend WithEvents pbxFwMOTD As System.Windows.Forms.PictureBox
    Friend WithEvents pbxFw As System.Windows.Forms.PictureBox
    Friend WithEvents btnFwFF As System.Windows.Forms.Button
    Friend WithEvents pbxFwFF As System.Windows.Forms.PictureBox
    Friend WithEvents lblClickAnImage As System.Windows.Forms.Label
    Friend WithEvents btnFwFD As System.Windows.Forms.Button
    Friend WithEvents pbxFwFD As System.Windows.Forms.PictureBox
    Friend WithEvents lblFwFS As Label
    Friend WithEvents pbxFwFSB As System.Windows.Forms.PictureBox
    Friend WithEvents pbxFwFTB As System.Windows.Forms.PictureBox
    Friend WithEvents btnFwFTB As System.Windows.Forms.Button
End Class
