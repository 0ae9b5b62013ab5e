Partial Class frmEmployeeEvdaTor
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart5()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmEmployeeEvdaTor))
        Label118.Text = "Expiration Date (if any):"
        txtS3DocumentNo.Location = New System.Drawing.Point(312, 134)
        txtS3DocumentNo.Name = "txtS3DocumentNo"
        txtS3DocumentNo.Size = New System.Drawing.Size(262, 21)
        txtS3DocumentNo.TabIndex = 6
        txtS3DocumentTitle.Location = New System.Drawing.Point(10, 134)
        txtS3DocumentTitle.Name = "txtS3DocumentTitle"
        txtS3DocumentTitle.Size = New System.Drawing.Size(293, 21)
        txtS3DocumentTitle.TabIndex = 5
        txtS3NewNameLast.Location = New System.Drawing.Point(9, 51)
        txtS3NewNameLast.Name = "txtS3NewNameLast"
        txtS3NewNameLast.Size = New System.Drawing.Size(261, 21)
        txtS3NewNameLast.TabIndex = 1
        Label119.AutoSize = True
        Label119.Location = New System.Drawing.Point(309, 118)
        Label119.Name = "Label119"
        Label119.Size = New System.Drawing.Size(70, 13)
        Label119.TabIndex = 33
        Label119.Text = "Document #:"
        Label120.AutoSize = True
        Label120.Location = New System.Drawing.Point(7, 118)
        Label120.Name = "Label120"
        Label120.Size = New System.Drawing.Size(85, 13)
        Label120.TabIndex = 31
        Label120.Text = "Document Title :"
        Label121.Location = New System.Drawing.Point(6, 88)
        Label121.Name = "Label121"
        Label121.Size = New System.Drawing.Size(773, 30)
        Label121.TabIndex = 30
        Label121.Text = resources.GetString("Label121.Text")
        dtpS3DateOfRehire.CustomFormat = "MM/dd/yyyy"
        dtpS3DateOfRehire.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        dtpS3DateOfRehire.Location = New System.Drawing.Point(579, 51)
        dtpS3DateOfRehire.Name = "dtpS3DateOfRehire"
        dtpS3DateOfRehire.Size = New System.Drawing.Size(108, 21)
        dtpS3DateOfRehire.TabIndex = 4
        Label122.AutoSize = True
        Label122.Location = New System.Drawing.Point(575, 34)
        Label122.Name = "Label122"
        Label122.Size = New System.Drawing.Size(232, 13)
        Label122.TabIndex = 8
        Label122.Text = "B. Date of Rehire (if applicable) (mm/dd/yyyy):"
        Label123.AutoSize = True
        Label123.Location = New System.Drawing.Point(6, 35)
        Label123.Name = "Label123"
        Label123.Size = New System.Drawing.Size(266, 13)
        Label123.TabIndex = 6
        Label123.Text = "A. New Name (if applicable) Last Name (Family Name) "
        Label124.AutoSize = True
        Label124.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label124.Location = New System.Drawing.Point(6, 12)
        Label124.Name = "Label124"
        Label124.Size = New System.Drawing.Size(284, 17)
        Label124.TabIndex = 2
        Label124.Text = "Section 3. Reverification and Rehires "
        imgEmployerSignatureSection3.InitialImage = Nothing
        imgEmployerSignatureSection3.Location = New System.Drawing.Point(15, 248)
        imgEmployerSignatureSection3.Name = "imgEmployerSignatureSection3"
        imgEmployerSignatureSection3.Size = New System.Drawing.Size(93, 72)
        imgEmployerSignatureSection3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        imgEmployerSignatureSection3.TabIndex = 41
        imgEmployerSignatureSection3.TabStop = False
        tabListA.Appearance.Header.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        tabListA.Appearance.Header.Options.UseFont = True
        tabListA.Controls.Add(Me.panelListAAttachment)
        tabListA.Name = "tabListA"
        tabListA.Size = New System.Drawing.Size(870, 537)
        tabListA.Text = "List A Attachment"
        panelListAAttachment.BackColor = System.Drawing.Color.Transparent
        panelListAAttachment.Controls.Add(Me.gbDocA)
        panelListAAttachment.Controls.Add(Me.Panel5)
        panelListAAttachment.Dock = System.Windows.Forms.DockStyle.Fill
        panelListAAttachment.Location = New System.Drawing.Point(0, 0)
        panelListAAttachment.Name = "panelListAAttachment"
        panelListAAttachment.Size = New System.Drawing.Size(870, 537)
        panelListAAttachment.TabIndex = 0
        gbDocA.Controls.Add(Me.imgDocA5)
        gbDocA.Controls.Add(Me.imgDocA4)
        gbDocA.Controls.Add(Me.imgDocA3)
        gbDocA.Controls.Add(Me.imgDocA2)
        gbDocA.Controls.Add(Me.imgDocA1)
        gbDocA.Location = New System.Drawing.Point(22, 350)
        gbDocA.Name = "gbDocA"
        gbDocA.Size = New System.Drawing.Size(711, 162)
        gbDocA.TabIndex = 18
        gbDocA.TabStop = False
        gbDocA.Text = "Document Image :"
        imgDocA5.InitialImage = Nothing
        imgDocA5.Location = New System.Drawing.Point(568, 21)
        imgDocA5.Name = "imgDocA5"
        imgDocA5.Size = New System.Drawing.Size(134, 121)
        imgDocA5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        imgDocA5.TabIndex = 31
        imgDocA5.TabStop = False
        imgDocA4.InitialImage = Nothing
        imgDocA4.Location = New System.Drawing.Point(428, 21)
        imgDocA4.Name = "imgDocA4"
        imgDocA4.Size = New System.Drawing.Size(134, 121)
        imgDocA4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        imgDocA4.TabIndex = 30
        imgDocA4.TabStop = False
        imgDocA3.InitialImage = Nothing
        imgDocA3.Location = New System.Drawing.Point(288, 21)
        imgDocA3.Name = "imgDocA3"
        imgDocA3.Size = New System.Drawing.Size(134, 121)
        imgDocA3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        imgDocA3.TabIndex = 29
        imgDocA3.TabStop = False
        imgDocA2.InitialImage = Nothing
        imgDocA2.Location = New System.Drawing.Point(148, 21)
        imgDocA2.Name = "imgDocA2"
        imgDocA2.Size = New System.Drawing.Size(134, 121)
        imgDocA2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        imgDocA2.TabIndex = 28
        imgDocA2.TabStop = False
        imgDocA1.InitialImage = Nothing
        imgDocA1.Location = New System.Drawing.Point(8, 21)
        imgDocA1.Name = "imgDocA1"
        imgDocA1.Size = New System.Drawing.Size(134, 121)
        imgDocA1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        imgDocA1.TabIndex = 27
        imgDocA1.TabStop = False
        Panel5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Panel5.Controls.Add(Me.videoSourceA)
        Panel5.Controls.Add(Me.pictureBox1A)
        Panel5.Controls.Add(Me.triggerButtonI9)
        Panel5.Controls.Add(Me.disconnectButtonI9)
        Panel5.Controls.Add(Me.connectButtonI9)
        Panel5.Controls.Add(Me.Label125)
        Panel5.Controls.Add(Me.snapshotResolutionsComboI9)
        Panel5.Controls.Add(Me.videoResolutionsComboI9)
        Panel5.Controls.Add(Me.Label126)
        Panel5.Controls.Add(Me.devicesComboI9)
        Panel5.Controls.Add(Me.Label127)
        Panel5.Controls.Add(Me.Label128)
        Panel5.Controls.Add(Me.cmbPictNoAI9)
        Panel5.Controls.Add(Me.btnBackToSection2A)
        Panel5.Location = New System.Drawing.Point(22, 14)
        Panel5.Name = "Panel5"
        Panel5.Size = New System.Drawing.Size(711, 321)
        Panel5.TabIndex = 17
        videoSourceA.BackColor = System.Drawing.SystemColors.ControlDark
        videoSourceA.ForeColor = System.Drawing.Color.DarkRed
        videoSourceA.Location = New System.Drawing.Point(18, 13)
        videoSourceA.Name = "videoSourceA"
        videoSourceA.Size = New System.Drawing.Size(270, 220)
        videoSourceA.TabIndex = 45
        videoSourceA.VideoSource = Nothing
        pictureBox1A.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        pictureBox1A.BackColor = System.Drawing.SystemColors.ControlDark
        pictureBox1A.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        pictureBox1A.Location = New System.Drawing.Point(341, 13)
        pictureBox1A.Name = "pictureBox1A"
        pictureBox1A.Size = New System.Drawing.Size(270, 220)
        pictureBox1A.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        pictureBox1A.TabIndex = 44
        pictureBox1A.TabStop = False
        triggerButtonI9.Location = New System.Drawing.Point(564, 248)
        triggerButtonI9.Name = "triggerButtonI9"
        triggerButtonI9.Size = New System.Drawing.Size(95, 23)
        triggerButtonI9.TabIndex = 43
        triggerButtonI9.Text = "&Take Picture"
        triggerButtonI9.UseVisualStyleBackColor = True
        disconnectButtonI9.Location = New System.Drawing.Point(422, 275)
        disconnectButtonI9.Name = "disconnectButtonI9"
        disconnectButtonI9.Size = New System.Drawing.Size(75, 23)
        disconnectButtonI9.TabIndex = 42
        disconnectButtonI9.Text = "&Disconnect"
        disconnectButtonI9.UseVisualStyleBackColor = True
        connectButtonI9.Location = New System.Drawing.Point(422, 248)
        connectButtonI9.Name = "connectButtonI9"
        connectButtonI9.Size = New System.Drawing.Size(75, 23)
        connectButtonI9.TabIndex = 41
        connectButtonI9.Text = "&Connect"
        connectButtonI9.UseVisualStyleBackColor = True
        Label125.AutoSize = True
        Label125.Location = New System.Drawing.Point(211, 278)
        Label125.Name = "Label125"
        Label125.Size = New System.Drawing.Size(104, 13)
        Label125.TabIndex = 40
        Label125.Text = "Snapshot resoluton:"
        snapshotResolutionsComboI9.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        snapshotResolutionsComboI9.FormattingEnabled = True
        snapshotResolutionsComboI9.Location = New System.Drawing.Point(316, 275)
        snapshotResolutionsComboI9.Name = "snapshotResolutionsComboI9"
        snapshotResolutionsComboI9.Size = New System.Drawing.Size(100, 21)
        snapshotResolutionsComboI9.TabIndex = 39
        videoResolutionsComboI9.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        videoResolutionsComboI9.FormattingEnabled = True
        videoResolutionsComboI9.Location = New System.Drawing.Point(101, 275)
        videoResolutionsComboI9.Name = "videoResolutionsComboI9"
        videoResolutionsComboI9.Size = New System.Drawing.Size(100, 21)
        videoResolutionsComboI9.TabIndex = 38
        Label126.AutoSize = True
        Label126.Location = New System.Drawing.Point(16, 278)
        Label126.Name = "Label126"
        Label126.Size = New System.Drawing.Size(85, 13)
        Label126.TabIndex = 37
        Label126.Text = "Video resoluton:"
        devicesComboI9.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        devicesComboI9.FormattingEnabled = True
        devicesComboI9.Location = New System.Drawing.Point(101, 248)
        devicesComboI9.Name = "devicesComboI9"
        devicesComboI9.Size = New System.Drawing.Size(315, 21)
        devicesComboI9.TabIndex = 36
        Label127.AutoSize = True
        Label127.Location = New System.Drawing.Point(18, 253)
        Label127.Name = "Label127"
        Label127.Size = New System.Drawing.Size(76, 13)
        Label127.TabIndex = 35
        Label127.Text = "Video devices:"
        Label128.AutoSize = True
        Label128.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label128.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Label128.Location = New System.Drawing.Point(405, 281)
        Label128.Name = "Label128"
        Label128.Size = New System.Drawing.Size(0, 17)
        Label128.TabIndex = 34
        cmbPictNoAI9.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        cmbPictNoAI9.FormattingEnabled = True
        cmbPictNoAI9.Items.AddRange(New Object() {"1", "2", "3", "4", "5"})
        cmbPictNoAI9.Location = New System.Drawing.Point(503, 250)
        cmbPictNoAI9.Name = "cmbPictNoAI9"
        cmbPictNoAI9.Size = New System.Drawing.Size(55, 21)
        cmbPictNoAI9.TabIndex = 19
        btnBackToSection2A.Location = New System.Drawing.Point(503, 275)
        btnBackToSection2A.Name = "btnBackToSection2A"
        btnBackToSection2A.Size = New System.Drawing.Size(156, 23)
        btnBackToSection2A.TabIndex = 18
        btnBackToSection2A.Text = "Back to Section 2"
        btnBackToSection2A.UseVisualStyleBackColor = True
        tabListBC.Appearance.Header.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        tabListBC.Appearance.Header.Options.UseFont = True
        tabListBC.Controls.Add(Me.panelListBCAttachment)
        tabListBC.Name = "tabListBC"
        tabListBC.Size = New System.Drawing.Size(870, 537)
        tabListBC.Text = "List B & C Attachment"
        panelListBCAttachment.BackColor = System.Drawing.Color.Transparent
        panelListBCAttachment.Controls.Add(Me.gbDocBC)
        panelListBCAttachment.Controls.Add(Me.Panel7)
        panelListBCAttachment.Dock = System.Windows.Forms.DockStyle.Fill
        panelListBCAttachment.Location = New System.Drawing.Point(0, 0)
        panelListBCAttachment.Name = "panelListBCAttachment"
        panelListBCAttachment.Size = New System.Drawing.Size(870, 537)
        panelListBCAttachment.TabIndex = 0
        gbDocBC.Controls.Add(Me.imgDocBC5)
        gbDocBC.Controls.Add(Me.imgDocBC4)
        gbDocBC.Controls.Add(Me.imgDocBC3)
        gbDocBC.Controls.Add(Me.imgDocBC2)
        gbDocBC.Controls.Add(Me.imgDocBC1)
        gbDocBC.Location = New System.Drawing.Point(22, 346)
        gbDocBC.Name = "gbDocBC"
        gbDocBC.Size = New System.Drawing.Size(711, 162)
        gbDocBC.TabIndex = 20
        gbDocBC.TabStop = False
        gbDocBC.Text = "Document Image :"
        imgDocBC5.InitialImage = Nothing
        imgDocBC5.Location = New System.Drawing.Point(568, 21)
        imgDocBC5.Name = "imgDocBC5"
        imgDocBC5.Size = New System.Drawing.Size(134, 121)
        imgDocBC5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        imgDocBC5.TabIndex = 31
        imgDocBC5.TabStop = False
        imgDocBC4.InitialImage = Nothing
        imgDocBC4.Location = New System.Drawing.Point(428, 21)
        imgDocBC4.Name = "imgDocBC4"
        imgDocBC4.Size = New System.Drawing.Size(134, 121)
        imgDocBC4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        imgDocBC4.TabIndex = 30
        imgDocBC4.TabStop = False
        imgDocBC3.InitialImage = Nothing
        imgDocBC3.Location = New System.Drawing.Point(288, 21)
        imgDocBC3.Name = "imgDocBC3"
        imgDocBC3.Size = New System.Drawing.Size(134, 121)
        imgDocBC3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        imgDocBC3.TabIndex = 29
        imgDocBC3.TabStop = False
        imgDocBC2.InitialImage = Nothing
        imgDocBC2.Location = New System.Drawing.Point(148, 21)
        imgDocBC2.Name = "imgDocBC2"
        imgDocBC2.Size = New System.Drawing.Size(134, 121)
        imgDocBC2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        imgDocBC2.TabIndex = 28
        imgDocBC2.TabStop = False
        imgDocBC1.InitialImage = Nothing
        imgDocBC1.Location = New System.Drawing.Point(8, 21)
        imgDocBC1.Name = "imgDocBC1"
        imgDocBC1.Size = New System.Drawing.Size(134, 121)
        imgDocBC1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        imgDocBC1.TabIndex = 27
        imgDocBC1.TabStop = False
        Panel7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Panel7.Controls.Add(Me.videoSourceBC)
        Panel7.Controls.Add(Me.PictureBox1BC)
        Panel7.Controls.Add(Me.triggerButtonI92)
        Panel7.Controls.Add(Me.disconnectButtonI92)
        Panel7.Controls.Add(Me.connectButtonI92)
        Panel7.Controls.Add(Me.Label129)
        Panel7.Controls.Add(Me.snapshotResolutionsComboI92)
        Panel7.Controls.Add(Me.videoResolutionsComboI92)
        Panel7.Controls.Add(Me.Label130)
        Panel7.Controls.Add(Me.devicesComboI92)
        Panel7.Controls.Add(Me.Label131)
        Panel7.Controls.Add(Me.cmbPictNoBCI9)
        Panel7.Controls.Add(Me.btnBackToSection2BC)
        Panel7.Location = New System.Drawing.Point(22, 14)
        Panel7.Name = "Panel7"
        Panel7.Size = New System.Drawing.Size(711, 318)
        Panel7.TabIndex = 19
        videoSourceBC.BackColor = System.Drawing.SystemColors.ControlDark
        videoSourceBC.ForeColor = System.Drawing.Color.DarkRed
        videoSourceBC.Location = New System.Drawing.Point(21, 12)
        videoSourceBC.Name = "videoSourceBC"
        videoSourceBC.Size = New System.Drawing.Size(270, 220)
        videoSourceBC.TabIndex = 56
        videoSourceBC.VideoSource = Nothing
        PictureBox1BC.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        PictureBox1BC.BackColor = System.Drawing.SystemColors.ControlDark
        PictureBox1BC.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        PictureBox1BC.Location = New System.Drawing.Point(344, 12)
        PictureBox1BC.Name = "PictureBox1BC"
        PictureBox1BC.Size = New System.Drawing.Size(270, 220)
        PictureBox1BC.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        PictureBox1BC.TabIndex = 55
        PictureBox1BC.TabStop = False
        triggerButtonI92.Location = New System.Drawing.Point(567, 247)
        triggerButtonI92.Name = "triggerButtonI92"
        triggerButtonI92.Size = New System.Drawing.Size(95, 23)
        triggerButtonI92.TabIndex = 54
        triggerButtonI92.Text = "&Take Picture"
        triggerButtonI92.UseVisualStyleBackColor = True
        disconnectButtonI92.Location = New System.Drawing.Point(425, 274)
        disconnectButtonI92.Name = "disconnectButtonI92"
        disconnectButtonI92.Size = New System.Drawing.Size(75, 23)
        disconnectButtonI92.TabIndex = 53
        disconnectButtonI92.Text = "&Disconnect"
        disconnectButtonI92.UseVisualStyleBackColor = True
        connectButtonI92.Location = New System.Drawing.Point(425, 247)
        connectButtonI92.Name = "connectButtonI92"
        connectButtonI92.Size = New System.Drawing.Size(75, 23)
        connectButtonI92.TabIndex = 52
        connectButtonI92.Text = "&Connect"
        connectButtonI92.UseVisualStyleBackColor = True
        Label129.AutoSize = True
        Label129.Location = New System.Drawing.Point(214, 277)
        Label129.Name = "Label129"
        Label129.Size = New System.Drawing.Size(104, 13)
        Label129.TabIndex = 51
        Label129.Text = "Snapshot resoluton:"
        snapshotResolutionsComboI92.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        snapshotResolutionsComboI92.FormattingEnabled = True
        snapshotResolutionsComboI92.Location = New System.Drawing.Point(319, 274)
        snapshotResolutionsComboI92.Name = "snapshotResolutionsComboI92"
        snapshotResolutionsComboI92.Size = New System.Drawing.Size(100, 21)
        snapshotResolutionsComboI92.TabIndex = 50
        videoResolutionsComboI92.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        videoResolutionsComboI92.FormattingEnabled = True
        videoResolutionsComboI92.Location = New System.Drawing.Point(104, 274)
        videoResolutionsComboI92.Name = "videoResolutionsComboI92"
        videoResolutionsComboI92.Size = New System.Drawing.Size(100, 21)
        videoResolutionsComboI92.TabIndex = 49
        Label130.AutoSize = True
        Label130.Location = New System.Drawing.Point(19, 277)
        Label130.Name = "Label130"
        Label130.Size = New System.Drawing.Size(85, 13)
        Label130.TabIndex = 48
        Label130.Text = "Video resoluton:"
        devicesComboI92.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        devicesComboI92.FormattingEnabled = True
        devicesComboI92.Location = New System.Drawing.Point(104, 247)
        devicesComboI92.Name = "devicesComboI92"
        devicesComboI92.Size = New System.Drawing.Size(315, 21)
        devicesComboI92.TabIndex = 47
        Label131.AutoSize = True
        Label131.Location = New System.Drawing.Point(21, 252)
        Label131.Name = "Label131"
        Label131.Size = New System.Drawing.Size(76, 13)
        Label131.TabIndex = 46
        Label131.Text = "Video devices:"
        cmbPictNoBCI9.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        cmbPictNoBCI9.FormattingEnabled = True
        cmbPictNoBCI9.Items.AddRange(New Object() {"1", "2", "3", "4", "5"})
        cmbPictNoBCI9.Location = New System.Drawing.Point(506, 249)
        cmbPictNoBCI9.Name = "cmbPictNoBCI9"
        cmbPictNoBCI9.Size = New System.Drawing.Size(55, 21)
        cmbPictNoBCI9.TabIndex = 20
        btnBackToSection2BC.Location = New System.Drawing.Point(506, 274)
        btnBackToSection2BC.Name = "btnBackToSection2BC"
        btnBackToSection2BC.Size = New System.Drawing.Size(156, 23)
        btnBackToSection2BC.TabIndex = 17
        btnBackToSection2BC.Text = "Back to Section 2"
        btnBackToSection2BC.UseVisualStyleBackColor = True
        Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Panel2.Controls.Add(Me.chkRemoveI9Dates)
        Panel2.Controls.Add(Me.Label167)
        Panel2.Controls.Add(Me.cmbDate)
        Panel2.Controls.Add(Me.chkEmptyLastLine)
        Panel2.Controls.Add(Me.chkUseTranslator)
        Panel2.Controls.Add(Me.chkPreparer)
        Panel2.Controls.Add(Me.Label101)
        Panel2.Controls.Add(Me.cmbPreparer)
        Panel2.Controls.Add(Me.btnPrintI9)
        Panel2.Location = New System.Drawing.Point(8, 8)
        Panel2.Name = "Panel2"
        Panel2.Size = New System.Drawing.Size(876, 54)
        Panel2.TabIndex = 6
        chkRemoveI9Dates.AutoSize = True
        chkRemoveI9Dates.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        chkRemoveI9Dates.Location = New System.Drawing.Point(303, 29)
        chkRemoveI9Dates.Name = "chkRemoveI9Dates"
        chkRemoveI9Dates.Size = New System.Drawing.Size(107, 17)
        chkRemoveI9Dates.TabIndex = 98
        chkRemoveI9Dates.Text = "Remove i9 Dates"
        chkRemoveI9Dates.UseVisualStyleBackColor = True
        Label167.AutoSize = True
        Label167.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label167.Location = New System.Drawing.Point(309, 9)
        Label167.Name = "Label167"
        Label167.Size = New System.Drawing.Size(36, 13)
        Label167.TabIndex = 97
        Label167.Text = "Date :"
        cmbDate.FormattingEnabled = True
        cmbDate.ItemHeight = 13
        cmbDate.Items.AddRange(New Object() {"Today Date", "Creation Date", "Date Hire"})
        cmbDate.Location = New System.Drawing.Point(351, 5)
        cmbDate.Name = "cmbDate"
        cmbDate.Size = New System.Drawing.Size(160, 21)
        cmbDate.TabIndex = 96
        chkEmptyLastLine.AutoSize = True
        chkEmptyLastLine.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        chkEmptyLastLine.Location = New System.Drawing.Point(196, 28)
        chkEmptyLastLine.Name = "chkEmptyLastLine"
        chkEmptyLastLine.Size = New System.Drawing.Size(101, 17)
        chkEmptyLastLine.TabIndex = 94
        chkEmptyLastLine.Text = "Empty Last Line"
        chkEmptyLastLine.UseVisualStyleBackColor = True
        chkUseTranslator.AutoSize = True
        chkUseTranslator.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        chkUseTranslator.Location = New System.Drawing.Point(196, 8)
        chkUseTranslator.Name = "chkUseTranslator"
        chkUseTranslator.Size = New System.Drawing.Size(92, 17)
        chkUseTranslator.TabIndex = 93
        chkUseTranslator.Text = "Use Translator"
        chkUseTranslator.UseVisualStyleBackColor = True
        chkPreparer.AutoSize = True
        chkPreparer.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        chkPreparer.Location = New System.Drawing.Point(59, 6)
        chkPreparer.Name = "chkPreparer"
        chkPreparer.Size = New System.Drawing.Size(126, 17)
        chkPreparer.TabIndex = 92
        chkPreparer.Text = "Preparer as Employer"
        chkPreparer.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        chkPreparer.UseVisualStyleBackColor = True
        Label101.AutoSize = True
        Label101.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label101.Location = New System.Drawing.Point(6, 5)
        Label101.Name = "Label101"
        Label101.Size = New System.Drawing.Size(53, 13)
        Label101.TabIndex = 87
        Label101.Text = "Preparer :"
        cmbPreparer.FormattingEnabled = True
        cmbPreparer.ItemHeight = 13
        cmbPreparer.Location = New System.Drawing.Point(9, 25)
        cmbPreparer.Name = "cmbPreparer"
        cmbPreparer.Size = New System.Drawing.Size(173, 21)
        cmbPreparer.TabIndex = 86
        btnPrintI9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        btnPrintI9.Location = New System.Drawing.Point(787, 6)
        btnPrintI9.Name = "btnPrintI9"
        btnPrintI9.Size = New System.Drawing.Size(75, 40)
        btnPrintI9.TabIndex = 14
        btnPrintI9.Text = "Print I9"
        btnPrintI9.UseVisualStyleBackColor = True
        tabW4.Appearance.Header.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold)
        tabW4.Appearance.Header.Options.UseFont = True
        tabW4.Controls.Add(Me.pnlW4Main)
        tabW4.Name = "tabW4"
        tabW4.Padding = New System.Windows.Forms.Padding(3)
        tabW4.Size = New System.Drawing.Size(1022, 656)
        tabW4.Text = "W4"
        pnlW4Main.BackColor = System.Drawing.Color.Transparent
        pnlW4Main.Controls.Add(Me.tabMainW4)
        pnlW4Main.Controls.Add(Me.Panel6)
        pnlW4Main.Dock = System.Windows.Forms.DockStyle.Fill
        pnlW4Main.Location = New System.Drawing.Point(3, 3)
        pnlW4Main.Name = "pnlW4Main"
        pnlW4Main.Size = New System.Drawing.Size(1016, 650)
        pnlW4Main.TabIndex = 0
        tabMainW4.Location = New System.Drawing.Point(11, 65)
        tabMainW4.Name = "tabMainW4"
        tabMainW4.SelectedTabPage = Me.TabPage1
        tabMainW4.Size = New System.Drawing.Size(948, 538)
        tabMainW4.TabIndex = 8
        tabMainW4.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.TabPage1})
        TabPage1.Appearance.Header.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        TabPage1.Appearance.Header.Options.UseFont = True
        TabPage1.Controls.Add(Me.txtDependentsOtherW4)
        TabPage1.Controls.Add(Me.txtDependentsNumberChildrenW4)
        TabPage1.Controls.Add(Me.txtExtraWithholdingW4)
        TabPage1.Controls.Add(Me.Label8)
        TabPage1.Controls.Add(Me.txtDeductionW4)
        TabPage1.Controls.Add(Me.Label9)
        TabPage1.Controls.Add(Me.txtOtherIncomeW4)
        TabPage1.Controls.Add(Me.Label10)
        TabPage1.Controls.Add(Me.Label11)
        TabPage1.Controls.Add(Me.Label142)
        TabPage1.Controls.Add(Me.txtSocialSecurityNoW4)
        TabPage1.Controls.Add(Me.txtEmployerIdentificationNumberW4)
        TabPage1.Controls.Add(Me.txtEmployerOfficeCodeW4)
        TabPage1.Controls.Add(Me.txtEmployerNameAndAddressW4)
        TabPage1.Controls.Add(Me.Label132)
        TabPage1.Controls.Add(Me.Label133)
        TabPage1.Controls.Add(Me.Label134)
        TabPage1.Controls.Add(Me.Label135)
        TabPage1.Controls.Add(Me.Label136)
        TabPage1.Controls.Add(Me.Label137)
        TabPage1.Controls.Add(Me.Label138)
        TabPage1.Controls.Add(Me.GroupBox2)
        TabPage1.Controls.Add(Me.Label139)
        TabPage1.Controls.Add(Me.Label140)
        TabPage1.Controls.Add(Me.Label141)
        TabPage1.Controls.Add(Me.txtCityStateZipW4)
        TabPage1.Controls.Add(Me.Label156)
        TabPage1.Controls.Add(Me.Label157)
        TabPage1.Controls.Add(Me.Label158)
        TabPage1.Controls.Add(Me.txtLastNameW4)
        TabPage1.Controls.Add(Me.Label162)
        TabPage1.Controls.Add(Me.txtAddressW4)
        TabPage1.Controls.Add(Me.txtFirstNameW4)
        TabPage1.Controls.Add(Me.dtpSignatureDateW4)
        TabPage1.Controls.Add(Me.chkMarriedWithholdSingleRateW4)
        TabPage1.Controls.Add(Me.chkMarriedW4)
        TabPage1.Controls.Add(Me.chkSingleW4)
        TabPage1.Controls.Add(Me.Label163)
        TabPage1.Controls.Add(Me.Label164)
        TabPage1.Controls.Add(Me.Label165)
        TabPage1.Name = "TabPage1"
        TabPage1.Padding = New System.Windows.Forms.Padding(3)
        TabPage1.Size = New System.Drawing.Size(942, 507)
        TabPage1.Text = "Form W-4"
        txtDependentsOtherW4.Location = New System.Drawing.Point(737, 145)
        txtDependentsOtherW4.Name = "txtDependentsOtherW4"
        txtDependentsOtherW4.Size = New System.Drawing.Size(143, 21)
        txtDependentsOtherW4.TabIndex = 113
        txtDependentsNumberChildrenW4.Location = New System.Drawing.Point(332, 146)
        txtDependentsNumberChildrenW4.Name = "txtDependentsNumberChildrenW4"
        txtDependentsNumberChildrenW4.Size = New System.Drawing.Size(143, 21)
        txtDependentsNumberChildrenW4.TabIndex = 112
        txtExtraWithholdingW4.Location = New System.Drawing.Point(332, 308)
        txtExtraWithholdingW4.Name = "txtExtraWithholdingW4"
        txtExtraWithholdingW4.Size = New System.Drawing.Size(143, 21)
        txtExtraWithholdingW4.TabIndex = 116
        Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Label8.Location = New System.Drawing.Point(44, 297)
        Label8.Name = "Label8"
        Label8.Size = New System.Drawing.Size(294, 32)
        Label8.TabIndex = 121
        Label8.Text = "Extra withholding." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Enter any additional tax you want withheld each pay period."
        txtDeductionW4.Location = New System.Drawing.Point(600, 237)
        txtDeductionW4.Name = "txtDeductionW4"
        txtDeductionW4.Size = New System.Drawing.Size(304, 21)
        txtDeductionW4.TabIndex = 115
        Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Label9.Location = New System.Drawing.Point(597, 180)
        Label9.Name = "Label9"
        Label9.Size = New System.Drawing.Size(307, 54)
        Label9.TabIndex = 120
        Label9.Text = "Deductions." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "If you expect to claim deductions other than the standard deduction and want to " & _
            "reduce your withholding." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "use deductions worksheet" & _
            " on page 3 and enter the result here."
        txtOtherIncomeW4.Location = New System.Drawing.Point(47, 260)
        txtOtherIncomeW4.Name = "txtOtherIncomeW4"
        txtOtherIncomeW4.Size = New System.Drawing.Size(359, 21)
        txtOtherIncomeW4.TabIndex = 114
        Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Label10.Location = New System.Drawing.Point(44, 175)
        Label10.Name = "Label10"
        Label10.Size = New System.Drawing.Size(376, 82)
        Label10.TabIndex = 119
        Label10.Text = resources.GetString("Label10.Text")
        Label11.AutoSize = True
        Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Label11.Location = New System.Drawing.Point(597, 146)
        Label11.Name = "Label11"
        Label11.Size = New System.Drawing.Size(100, 13)
        Label11.TabIndex = 118
        Label11.Text = "Dependents - Other"
        Label142.AutoSize = True
        Label142.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Label142.Location = New System.Drawing.Point(44, 149)
        Label142.Name = "Label142"
        Label142.Size = New System.Drawing.Size(276, 13)
        Label142.TabIndex = 117
        Label142.Text = "Dependents - Number of qualifying children under age 17"
        txtSocialSecurityNoW4.Location = New System.Drawing.Point(773, 27)
        txtSocialSecurityNoW4.Mask = "000-00-0000"
        txtSocialSecurityNoW4.Name = "txtSocialSecurityNoW4"
        txtSocialSecurityNoW4.Size = New System.Drawing.Size(156, 21)
        txtSocialSecurityNoW4.TabIndex = 3
        txtEmployerIdentificationNumberW4.Location = New System.Drawing.Point(728, 474)
        txtEmployerIdentificationNumberW4.Name = "txtEmployerIdentificationNumberW4"
        txtEmployerIdentificationNumberW4.ReadOnly = True
        txtEmployerIdentificationNumberW4.Size = New System.Drawing.Size(199, 21)
        txtEmployerIdentificationNumberW4.TabIndex = 17
        txtEmployerOfficeCodeW4.Location = New System.Drawing.Point(524, 474)
        txtEmployerOfficeCodeW4.Name = "txtEmployerOfficeCodeW4"
        txtEmployerOfficeCodeW4.ReadOnly = True
        txtEmployerOfficeCodeW4.Size = New System.Drawing.Size(159, 21)
        txtEmployerOfficeCodeW4.TabIndex = 16
        txtEmployerNameAndAddressW4.Location = New System.Drawing.Point(48, 474)
        txtEmployerNameAndAddressW4.Name = "txtEmployerNameAndAddressW4"
        txtEmployerNameAndAddressW4.ReadOnly = True
        txtEmployerNameAndAddressW4.Size = New System.Drawing.Size(440, 21)
        txtEmployerNameAndAddressW4.TabIndex = 15
        Label132.AutoSize = True
        Label132.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label132.Location = New System.Drawing.Point(750, 458)
        Label132.Name = "Label132"
        Label132.Size = New System.Drawing.Size(177, 13)
        Label132.TabIndex = 97
        Label132.Text = "Employer identification number (EIN)"
        Label133.AutoSize = True
        Label133.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label133.Location = New System.Drawing.Point(725, 458)
        Label133.Name = "Label133"
        Label133.Size = New System.Drawing.Size(21, 13)
        Label133.TabIndex = 96
        Label133.Text = "10"
        Label134.AutoSize = True
        Label134.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label134.Location = New System.Drawing.Point(546, 458)
        Label134.Name = "Label134"
        Label134.Size = New System.Drawing.Size(120, 13)
        Label134.TabIndex = 95
        Label134.Text = "Office code (optional)    "
        Label135.AutoSize = True
        Label135.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label135.Location = New System.Drawing.Point(521, 458)
        Label135.Name = "Label135"
        Label135.Size = New System.Drawing.Size(14, 13)
        Label135.TabIndex = 94
        Label135.Text = "9"
        Label136.AutoSize = True
        Label136.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label136.Location = New System.Drawing.Point(45, 458)
        Label136.Name = "Label136"
        Label136.Size = New System.Drawing.Size(443, 13)
        Label136.TabIndex = 93
        Label136.Text = "Employer’s name and address (Employer: Complete lines 8 and 10 only if sending to " & _
            "the IRS.)"
        Label137.AutoSize = True
        Label137.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label137.Location = New System.Drawing.Point(16, 458)
        Label137.Name = "Label137"
        Label137.Size = New System.Drawing.Size(14, 13)
        Label137.TabIndex = 92
        Label137.Text = "8"
        Label138.AutoSize = True
        Label138.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label138.Location = New System.Drawing.Point(724, 403)
        Label138.Name = "Label138"
        Label138.Size = New System.Drawing.Size(41, 16)
        Label138.TabIndex = 91
        Label138.Text = "Date"
        GroupBox2.Controls.Add(Me.imgSignatureW4)
        GroupBox2.Location = New System.Drawing.Point(256, 369)
        GroupBox2.Name = "GroupBox2"
        GroupBox2.Size = New System.Drawing.Size(103, 83)
        GroupBox2.TabIndex = 90
        GroupBox2.TabStop = False
        imgSignatureW4.InitialImage = Nothing
        imgSignatureW4.Location = New System.Drawing.Point(8, 13)
        imgSignatureW4.Name = "imgSignatureW4"
        imgSignatureW4.Size = New System.Drawing.Size(87, 64)
        imgSignatureW4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        imgSignatureW4.TabIndex = 27
        imgSignatureW4.TabStop = False
        Label139.AutoSize = True
        Label139.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label139.Location = New System.Drawing.Point(6, 403)
        Label139.Name = "Label139"
        Label139.Size = New System.Drawing.Size(244, 16)
        Label139.TabIndex = 89
        Label139.Text = "(This form is not valid unless you sign it.)"
        Label140.AutoSize = True
        Label140.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label140.Location = New System.Drawing.Point(8, 384)
        Label140.Name = "Label140"
        Label140.Size = New System.Drawing.Size(158, 16)
        Label140.TabIndex = 88
        Label140.Text = "Employee’s signature"
        Label141.AutoSize = True
        Label141.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label141.Location = New System.Drawing.Point(8, 350)
        Label141.Name = "Label141"
        Label141.Size = New System.Drawing.Size(874, 16)
        Label141.TabIndex = 87
        Label141.Text = "Under penalties of perjury, I declare that I have examined this certificate and, t" & _
            "o the best of my knowledge and belief, it is true, correct, and complete."
        txtCityStateZipW4.Location = New System.Drawing.Point(48, 114)
        txtCityStateZipW4.Name = "txtCityStateZipW4"
        txtCityStateZipW4.ReadOnly = True
        txtCityStateZipW4.Size = New System.Drawing.Size(413, 21)
        txtCityStateZipW4.TabIndex = 8
        Label156.AutoSize = True
        Label156.Location = New System.Drawing.Point(45, 97)
        Label156.Name = "Label156"
        Label156.Size = New System.Drawing.Size(168, 13)
        Label156.TabIndex = 66
        Label156.Text = "City or town, state, and ZIP code"
        Label157.AutoSize = True
        Label157.Location = New System.Drawing.Point(521, 99)
        Label157.Name = "Label157"
        Label157.Size = New System.Drawing.Size(412, 13)
        Label157.TabIndex = 65
        Label157.Text = "If married, but legally separated, or spouse is a nonresident alien, check the ""S" & _
            "ingle"""
        Label158.AutoSize = True
        Label158.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label158.Location = New System.Drawing.Point(486, 99)
        Label158.Name = "Label158"
        Label158.Size = New System.Drawing.Size(38, 13)
        Label158.TabIndex = 64
        Label158.Text = "Note."
        txtLastNameW4.Location = New System.Drawing.Point(366, 27)
        txtLastNameW4.Name = "txtLastNameW4"
        txtLastNameW4.Size = New System.Drawing.Size(216, 21)
        txtLastNameW4.TabIndex = 2
        Label162.AutoSize = True
        Label162.Location = New System.Drawing.Point(363, 11)
        Label162.Name = "Label162"
        Label162.Size = New System.Drawing.Size(57, 13)
        Label162.TabIndex = 59
        Label162.Text = "Last Name"
        txtAddressW4.Location = New System.Drawing.Point(48, 70)
        txtAddressW4.Name = "txtAddressW4"
        txtAddressW4.Size = New System.Drawing.Size(413, 21)
        txtAddressW4.TabIndex = 4
    End Sub

End Class
