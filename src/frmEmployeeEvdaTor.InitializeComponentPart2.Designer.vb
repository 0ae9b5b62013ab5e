Partial Class frmEmployeeEvdaTor
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmEmployeeEvdaTor))
        Me.chkNewHire.Size = New System.Drawing.Size(92, 24)
        Me.chkNewHire.TabIndex = 13
        Me.chkNewHire.Text = "New Hire"
        Me.chkNewHire.UseVisualStyleBackColor = True
        Me.btnImageClear.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnImageClear.Location = New System.Drawing.Point(673, 65)
        Me.btnImageClear.Name = "btnImageClear"
        Me.btnImageClear.Size = New System.Drawing.Size(94, 35)
        Me.btnImageClear.TabIndex = 48
        Me.btnImageClear.Text = "&Clear"
        Me.btnImageClear.UseVisualStyleBackColor = True
        Me.Label38.AutoSize = True
        Me.Label38.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.Location = New System.Drawing.Point(23, 124)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(45, 20)
        Me.Label38.TabIndex = 47
        Me.Label38.Text = "Crew"
        Me.panelWebcam.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panelWebcam.Controls.Add(Me.txtWidth)
        Me.panelWebcam.Controls.Add(Me.Label33)
        Me.panelWebcam.Controls.Add(Me.txtHeight)
        Me.panelWebcam.Controls.Add(Me.Label34)
        Me.panelWebcam.Controls.Add(Me.cmbDevice)
        Me.panelWebcam.Controls.Add(Me.videoSourcePlayer)
        Me.panelWebcam.Controls.Add(Me.pictureBox)
        Me.panelWebcam.Controls.Add(Me.triggerButton)
        Me.panelWebcam.Controls.Add(Me.disconnectButton)
        Me.panelWebcam.Controls.Add(Me.connectButton)
        Me.panelWebcam.Controls.Add(Me.Label35)
        Me.panelWebcam.Controls.Add(Me.snapshotResolutionsCombo)
        Me.panelWebcam.Controls.Add(Me.videoResolutionsCombo)
        Me.panelWebcam.Controls.Add(Me.Label36)
        Me.panelWebcam.Controls.Add(Me.devicesCombo)
        Me.panelWebcam.Controls.Add(Me.Label37)
        Me.panelWebcam.Controls.Add(Me.lblMessageWebcam)
        Me.panelWebcam.Location = New System.Drawing.Point(26, 223)
        Me.panelWebcam.Name = "panelWebcam"
        Me.panelWebcam.Size = New System.Drawing.Size(683, 211)
        Me.panelWebcam.TabIndex = 24
        Me.panelWebcam.Visible = False
        '
        'txtWidth
        '
        Me.txtWidth.Location = New System.Drawing.Point(357, 135)
        Me.txtWidth.Name = "txtWidth"
        Me.txtWidth.Size = New System.Drawing.Size(67, 21)
        Me.txtWidth.TabIndex = 37
        Me.txtWidth.Visible = False
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(213, 135)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(35, 13)
        Me.Label33.TabIndex = 38
        Me.Label33.Text = "Width"
        Me.Label33.Visible = False
        '
        'txtHeight
        '
        Me.txtHeight.Location = New System.Drawing.Point(357, 109)
        Me.txtHeight.Name = "txtHeight"
        Me.txtHeight.Size = New System.Drawing.Size(67, 21)
        Me.txtHeight.TabIndex = 35
        Me.txtHeight.Visible = False
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(213, 109)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(38, 13)
        Me.Label34.TabIndex = 36
        Me.Label34.Text = "Height"
        Me.Label34.Visible = False
        '
        'cmbDevice
        '
        Me.cmbDevice.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDevice.FormattingEnabled = True
        Me.cmbDevice.Location = New System.Drawing.Point(216, 66)
        Me.cmbDevice.Name = "cmbDevice"
        Me.cmbDevice.Size = New System.Drawing.Size(202, 21)
        Me.cmbDevice.TabIndex = 34
        Me.cmbDevice.Visible = False
        '
        'videoSourcePlayer
        '
        Me.videoSourcePlayer.BackColor = System.Drawing.SystemColors.ControlDark
        Me.videoSourcePlayer.ForeColor = System.Drawing.Color.DarkRed
        Me.videoSourcePlayer.Location = New System.Drawing.Point(21, 66)
        Me.videoSourcePlayer.Name = "videoSourcePlayer"
        Me.videoSourcePlayer.Size = New System.Drawing.Size(118, 121)
        Me.videoSourcePlayer.TabIndex = 33
        Me.videoSourcePlayer.VideoSource = Nothing
        Me.videoSourcePlayer.Visible = False
        '
        'pictureBox
        '
        Me.pictureBox.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pictureBox.BackColor = System.Drawing.SystemColors.ControlDark
        Me.pictureBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pictureBox.Location = New System.Drawing.Point(257, 39)
        Me.pictureBox.Name = "pictureBox"
        Me.pictureBox.Size = New System.Drawing.Size(126, 153)
        Me.pictureBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pictureBox.TabIndex = 32
        Me.pictureBox.TabStop = False
        '
        'triggerButton
        '
        Me.triggerButton.Location = New System.Drawing.Point(519, 12)
        Me.triggerButton.Name = "triggerButton"
        Me.triggerButton.Size = New System.Drawing.Size(95, 50)
        Me.triggerButton.TabIndex = 13
        Me.triggerButton.Text = "&Take Picture"
        Me.triggerButton.UseVisualStyleBackColor = True
        Me.triggerButton.Visible = False
        '
        'disconnectButton
        '
        Me.disconnectButton.Location = New System.Drawing.Point(438, 39)
        Me.disconnectButton.Name = "disconnectButton"
        Me.disconnectButton.Size = New System.Drawing.Size(75, 23)
        Me.disconnectButton.TabIndex = 30
        Me.disconnectButton.Text = "&Disconnect"
        Me.disconnectButton.UseVisualStyleBackColor = True
        '
        'connectButton
        '
        Me.connectButton.Location = New System.Drawing.Point(438, 12)
        Me.connectButton.Name = "connectButton"
        Me.connectButton.Size = New System.Drawing.Size(75, 23)
        Me.connectButton.TabIndex = 29
        Me.connectButton.Text = "&Connect"
        Me.connectButton.UseVisualStyleBackColor = True
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Location = New System.Drawing.Point(213, 42)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(104, 13)
        Me.Label35.TabIndex = 28
        Me.Label35.Text = "Snapshot resoluton:"
        Me.Label35.Visible = False
        '
        'snapshotResolutionsCombo
        '
        Me.snapshotResolutionsCombo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.snapshotResolutionsCombo.FormattingEnabled = True
        Me.snapshotResolutionsCombo.Location = New System.Drawing.Point(318, 39)
        Me.snapshotResolutionsCombo.Name = "snapshotResolutionsCombo"
        Me.snapshotResolutionsCombo.Size = New System.Drawing.Size(100, 21)
        Me.snapshotResolutionsCombo.TabIndex = 27
        Me.snapshotResolutionsCombo.Visible = False
        '
        'videoResolutionsCombo
        '
        Me.videoResolutionsCombo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.videoResolutionsCombo.FormattingEnabled = True
        Me.videoResolutionsCombo.Location = New System.Drawing.Point(103, 39)
        Me.videoResolutionsCombo.Name = "videoResolutionsCombo"
        Me.videoResolutionsCombo.Size = New System.Drawing.Size(100, 21)
        Me.videoResolutionsCombo.TabIndex = 26
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Location = New System.Drawing.Point(18, 42)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(85, 13)
        Me.Label36.TabIndex = 25
        Me.Label36.Text = "Video resoluton:"
        '
        'devicesCombo
        '
        Me.devicesCombo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.devicesCombo.FormattingEnabled = True
        Me.devicesCombo.Location = New System.Drawing.Point(103, 12)
        Me.devicesCombo.Name = "devicesCombo"
        Me.devicesCombo.Size = New System.Drawing.Size(315, 21)
        Me.devicesCombo.TabIndex = 24
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Location = New System.Drawing.Point(18, 15)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(76, 13)
        Me.Label37.TabIndex = 23
        Me.Label37.Text = "Video devices:"
        '
        'lblMessageWebcam
        '
        Me.lblMessageWebcam.AutoSize = True
        Me.lblMessageWebcam.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMessageWebcam.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.lblMessageWebcam.Location = New System.Drawing.Point(395, 248)
        Me.lblMessageWebcam.Name = "lblMessageWebcam"
        Me.lblMessageWebcam.Size = New System.Drawing.Size(0, 17)
        Me.lblMessageWebcam.TabIndex = 8
        '
        'btnBrowseImageEmployee
        '
        Me.btnBrowseImageEmployee.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBrowseImageEmployee.Location = New System.Drawing.Point(673, 106)
        Me.btnBrowseImageEmployee.Name = "btnBrowseImageEmployee"
        Me.btnBrowseImageEmployee.Size = New System.Drawing.Size(94, 33)
        Me.btnBrowseImageEmployee.TabIndex = 15
        Me.btnBrowseImageEmployee.Text = "Browse.."
        Me.btnBrowseImageEmployee.UseVisualStyleBackColor = True
        '
        'btnShowPicture
        '
        Me.btnShowPicture.Location = New System.Drawing.Point(130, 182)
        Me.btnShowPicture.Name = "btnShowPicture"
        Me.btnShowPicture.Size = New System.Drawing.Size(100, 23)
        Me.btnShowPicture.TabIndex = 13
        Me.btnShowPicture.Text = "Show Webcam"
        Me.btnShowPicture.UseVisualStyleBackColor = True
        Me.btnShowPicture.Visible = False
        '
        'txtLastName
        '
        Me.txtLastName.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLastName.Location = New System.Drawing.Point(348, 90)
        Me.txtLastName.Name = "txtLastName"
        Me.txtLastName.Size = New System.Drawing.Size(139, 26)
        Me.txtLastName.TabIndex = 11
        '
        'txtMiddleName
        '
        Me.txtMiddleName.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMiddleName.Location = New System.Drawing.Point(275, 90)
        Me.txtMiddleName.Name = "txtMiddleName"
        Me.txtMiddleName.Size = New System.Drawing.Size(67, 26)
        Me.txtMiddleName.TabIndex = 10
        '
        'txtFirstName
        '
        Me.txtFirstName.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFirstName.Location = New System.Drawing.Point(129, 90)
        Me.txtFirstName.Name = "txtFirstName"
        Me.txtFirstName.Size = New System.Drawing.Size(140, 26)
        Me.txtFirstName.TabIndex = 9
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(22, 93)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(51, 20)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "Name"
        '
        'txtEmployeeNo
        '
        Me.txtEmployeeNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEmployeeNo.Location = New System.Drawing.Point(129, 58)
        Me.txtEmployeeNo.Name = "txtEmployeeNo"
        Me.txtEmployeeNo.Size = New System.Drawing.Size(138, 26)
        Me.txtEmployeeNo.TabIndex = 8
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(23, 61)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(92, 20)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Employee #"
        '
        'txtBadgeNo
        '
        Me.txtBadgeNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBadgeNo.Location = New System.Drawing.Point(129, 26)
        Me.txtBadgeNo.Name = "txtBadgeNo"
        Me.txtBadgeNo.Size = New System.Drawing.Size(138, 26)
        Me.txtBadgeNo.TabIndex = 7
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(23, 27)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(69, 20)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Badge #"
        '
        'txtID
        '
        Me.txtID.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtID.Location = New System.Drawing.Point(302, 29)
        Me.txtID.Name = "txtID"
        Me.txtID.Size = New System.Drawing.Size(100, 26)
        Me.txtID.TabIndex = 1
        Me.txtID.Visible = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(273, 29)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(26, 20)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "ID"
        Me.Label1.Visible = False
        '
        'imgEmployee
        '
        Me.imgEmployee.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.imgEmployee.InitialImage = Nothing
        Me.imgEmployee.Location = New System.Drawing.Point(559, 5)
        Me.imgEmployee.Name = "imgEmployee"
        Me.imgEmployee.Size = New System.Drawing.Size(108, 133)
        Me.imgEmployee.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgEmployee.TabIndex = 12
        Me.imgEmployee.TabStop = False
        '
        'tabInformationDetail
        '
        Me.tabInformationDetail.Appearance.Header.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold)
        Me.tabInformationDetail.Appearance.Header.Options.UseFont = True
        Me.tabInformationDetail.Controls.Add(Me.panelInformationDetailData)
        Me.tabInformationDetail.Controls.Add(Me.panelInformationDetailLogin)
        Me.tabInformationDetail.Name = "tabInformationDetail"
        Me.tabInformationDetail.Size = New System.Drawing.Size(1022, 656)
        Me.tabInformationDetail.Text = "Employee Information"
        '
        'panelInformationDetailData
        '
        Me.panelInformationDetailData.BackColor = System.Drawing.Color.Transparent
        Me.panelInformationDetailData.Controls.Add(Me.chkFoodEligible)
        Me.panelInformationDetailData.Controls.Add(Me.cmbCountry)
        Me.panelInformationDetailData.Controls.Add(Me.Label7)
        Me.panelInformationDetailData.Controls.Add(Me.chkTempWorker)
        Me.panelInformationDetailData.Controls.Add(Me.chkSupervisor)
        Me.panelInformationDetailData.Controls.Add(Me.Label143)
        Me.panelInformationDetailData.Controls.Add(Me.cmbWorkingStateW4)
        Me.panelInformationDetailData.Controls.Add(Me.btnPDFForm)
        Me.panelInformationDetailData.Controls.Add(Me.cmbCrewEI)
        Me.panelInformationDetailData.Controls.Add(Me.Label178)
        Me.panelInformationDetailData.Controls.Add(Me.GroupBox3)
        Me.panelInformationDetailData.Controls.Add(Me.txtTotalNumberAllowanceW4EI)
        Me.panelInformationDetailData.Controls.Add(Me.Label30)
        Me.panelInformationDetailData.Controls.Add(Me.gbMaritalStatus)
        Me.panelInformationDetailData.Controls.Add(Me.gbStatus)
        Me.panelInformationDetailData.Controls.Add(Me.pnlImage)
        Me.panelInformationDetailData.Controls.Add(Me.cmbCompanyName)
        Me.panelInformationDetailData.Controls.Add(Me.Panel8)
        Me.panelInformationDetailData.Controls.Add(Me.lblSequence)
        Me.panelInformationDetailData.Controls.Add(Me.Label166)
        Me.panelInformationDetailData.Controls.Add(Me.txtSocialSecurityNo)
        Me.panelInformationDetailData.Controls.Add(Me.Label41)
        Me.panelInformationDetailData.Controls.Add(Me.txtPDFFileName)
        Me.panelInformationDetailData.Controls.Add(Me.Label44)
        Me.panelInformationDetailData.Controls.Add(Me.dtmDateHire)
        Me.panelInformationDetailData.Controls.Add(Me.Label40)
        Me.panelInformationDetailData.Controls.Add(Me.txtAptNo)
        Me.panelInformationDetailData.Controls.Add(Me.Label39)
        Me.panelInformationDetailData.Controls.Add(Me.txtLastUpdateTime)
        Me.panelInformationDetailData.Controls.Add(Me.cmbH2A)
        Me.panelInformationDetailData.Controls.Add(Me.Label32)
        Me.panelInformationDetailData.Controls.Add(Me.txtTandemElement)
        Me.panelInformationDetailData.Controls.Add(Me.Label31)
        Me.panelInformationDetailData.Controls.Add(Me.panelLoadData)
        Me.panelInformationDetailData.Controls.Add(Me.dtmCreatedDate)
        Me.panelInformationDetailData.Controls.Add(Me.cmbState)
        Me.panelInformationDetailData.Controls.Add(Me.txtMaidenName)
        Me.panelInformationDetailData.Controls.Add(Me.Label25)
        Me.panelInformationDetailData.Controls.Add(Me.dtmBOD)
        Me.panelInformationDetailData.Controls.Add(Me.Label24)
        Me.panelInformationDetailData.Controls.Add(Me.txtNote)
        Me.panelInformationDetailData.Controls.Add(Me.Label23)
        Me.panelInformationDetailData.Controls.Add(Me.cmbOverTheAge)
        Me.panelInformationDetailData.Controls.Add(Me.cmbImigrationStatus)
        Me.panelInformationDetailData.Controls.Add(Me.Label22)
        Me.panelInformationDetailData.Controls.Add(Me.cmbPosition)
        Me.panelInformationDetailData.Controls.Add(Me.txtEmail)
        Me.panelInformationDetailData.Controls.Add(Me.txtPhoneNo)
        Me.panelInformationDetailData.Controls.Add(Me.txtPostalCode)
        Me.panelInformationDetailData.Controls.Add(Me.txtCity)
        Me.panelInformationDetailData.Controls.Add(Me.txtAddress)
        Me.panelInformationDetailData.Controls.Add(Me.Label21)
        Me.panelInformationDetailData.Controls.Add(Me.Label20)
        Me.panelInformationDetailData.Controls.Add(Me.Label19)
        Me.panelInformationDetailData.Controls.Add(Me.Label18)
        Me.panelInformationDetailData.Controls.Add(Me.Label17)
        Me.panelInformationDetailData.Controls.Add(Me.Label16)
        Me.panelInformationDetailData.Controls.Add(Me.Label15)
        Me.panelInformationDetailData.Controls.Add(Me.Label14)
        Me.panelInformationDetailData.Controls.Add(Me.rbGenderF)
        Me.panelInformationDetailData.Controls.Add(Me.rbGenderM)
        Me.panelInformationDetailData.Controls.Add(Me.Label13)
        Me.panelInformationDetailData.Controls.Add(Me.Label12)
        Me.panelInformationDetailData.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panelInformationDetailData.Location = New System.Drawing.Point(0, 0)
        Me.panelInformationDetailData.Name = "panelInformationDetailData"
        Me.panelInformationDetailData.Size = New System.Drawing.Size(1022, 656)
        Me.panelInformationDetailData.TabIndex = 1
        '
        'chkFoodEligible
        '
        Me.chkFoodEligible.AutoSize = True
        Me.chkFoodEligible.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkFoodEligible.Location = New System.Drawing.Point(253, 418)
        Me.chkFoodEligible.Name = "chkFoodEligible"
        Me.chkFoodEligible.Size = New System.Drawing.Size(108, 21)
        Me.chkFoodEligible.TabIndex = 107
        Me.chkFoodEligible.Text = "Food Eligible"
        Me.chkFoodEligible.UseVisualStyleBackColor = True
        Me.chkFoodEligible.Visible = False
        '
        'cmbCountry
        '
        Me.cmbCountry.AllowDrop = True
        Me.cmbCountry.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbCountry.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbCountry.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbCountry.FormattingEnabled = True
        Me.cmbCountry.Location = New System.Drawing.Point(133, 298)
        Me.cmbCountry.Name = "cmbCountry"
        Me.cmbCountry.Size = New System.Drawing.Size(156, 26)
        Me.cmbCountry.TabIndex = 28
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(28, 301)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(60, 18)
        Me.Label7.TabIndex = 106
        Me.Label7.Text = "Country"
        '
        'chkTempWorker
        '
        Me.chkTempWorker.AutoSize = True
        Me.chkTempWorker.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkTempWorker.Location = New System.Drawing.Point(389, 11)
        Me.chkTempWorker.Name = "chkTempWorker"
        Me.chkTempWorker.Size = New System.Drawing.Size(120, 21)
        Me.chkTempWorker.TabIndex = 105
        Me.chkTempWorker.Text = "Temp worker"
        Me.chkTempWorker.UseVisualStyleBackColor = True
        '
        'chkSupervisor
        '
        Me.chkSupervisor.AutoSize = True
        Me.chkSupervisor.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkSupervisor.Location = New System.Drawing.Point(286, 10)
        Me.chkSupervisor.Name = "chkSupervisor"
        Me.chkSupervisor.Size = New System.Drawing.Size(105, 21)
        Me.chkSupervisor.TabIndex = 16
        Me.chkSupervisor.Text = "Supervisor"
        Me.chkSupervisor.UseVisualStyleBackColor = True
        '
        'Label143
        '
        Me.Label143.AutoSize = True
        Me.Label143.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label143.Location = New System.Drawing.Point(28, 475)
        Me.Label143.Name = "Label143"
        Me.Label143.Size = New System.Drawing.Size(102, 18)
        Me.Label143.TabIndex = 104
        Me.Label143.Text = "Working State"
        '
        'cmbWorkingStateW4
        '
        Me.cmbWorkingStateW4.AllowDrop = True
        Me.cmbWorkingStateW4.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbWorkingStateW4.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbWorkingStateW4.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbWorkingStateW4.FormattingEnabled = True
        Me.cmbWorkingStateW4.Location = New System.Drawing.Point(133, 472)
        Me.cmbWorkingStateW4.Name = "cmbWorkingStateW4"
        Me.cmbWorkingStateW4.Size = New System.Drawing.Size(156, 26)
        Me.cmbWorkingStateW4.TabIndex = 34
        '
        'btnPDFForm
        '
        Me.btnPDFForm.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPDFForm.Appearance.Options.UseFont = True
        Me.btnPDFForm.Appearance.Options.UseTextOptions = True
        Me.btnPDFForm.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.btnPDFForm.ImageOptions.Image = CType(resources.GetObject("btnPDFForm.ImageOptions.Image"), System.Drawing.Image)
        Me.btnPDFForm.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.btnPDFForm.Location = New System.Drawing.Point(896, 504)
        Me.btnPDFForm.Name = "btnPDFForm"
        Me.btnPDFForm.Size = New System.Drawing.Size(109, 105)
        Me.btnPDFForm.TabIndex = 102
        Me.btnPDFForm.Text = "New Hire Pack"
        '
        'cmbCrewEI
        '
        Me.cmbCrewEI.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbCrewEI.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbCrewEI.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbCrewEI.FormattingEnabled = True
        Me.cmbCrewEI.Location = New System.Drawing.Point(788, 372)
        Me.cmbCrewEI.Name = "cmbCrewEI"
        Me.cmbCrewEI.Size = New System.Drawing.Size(172, 23)
        Me.cmbCrewEI.TabIndex = 41
        '
        'Label178
        '
        Me.Label178.AutoSize = True
        Me.Label178.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label178.Location = New System.Drawing.Point(738, 372)
        Me.Label178.Name = "Label178"
        Me.Label178.Size = New System.Drawing.Size(45, 20)
        Me.Label178.TabIndex = 101
        Me.Label178.Text = "Crew"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.gbListAEI)
        Me.GroupBox3.Controls.Add(Me.Label173)
        Me.GroupBox3.Controls.Add(Me.Label174)
        Me.GroupBox3.Controls.Add(Me.Label175)
        Me.GroupBox3.Controls.Add(Me.chkListAEI)
        Me.GroupBox3.Controls.Add(Me.Label176)
        Me.GroupBox3.Controls.Add(Me.gbListBCEI)
        Me.GroupBox3.Controls.Add(Me.Label177)
        Me.GroupBox3.Controls.Add(Me.chkListBCEI)
        Me.GroupBox3.Location = New System.Drawing.Point(27, 497)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(853, 152)
        Me.GroupBox3.TabIndex = 99
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Documents"
        '
        'gbListAEI
        '
        Me.gbListAEI.Controls.Add(Me.cmbs2AIssuingAuth2EI)
        Me.gbListAEI.Controls.Add(Me.cmbs2AIssuingAuth1EI)
        Me.gbListAEI.Controls.Add(Me.cmbs2ADocumentTitle2EI)
        Me.gbListAEI.Controls.Add(Me.dtps2AExpirationDate2EI)
        Me.gbListAEI.Controls.Add(Me.txts2ADocumentNo2EI)
        Me.gbListAEI.Controls.Add(Me.cmbs2ADocumentTitle1EI)
        Me.gbListAEI.Controls.Add(Me.dtps2AExpirationDate1EI)
        Me.gbListAEI.Controls.Add(Me.txts2ADocumentNo1EI)
        Me.gbListAEI.Location = New System.Drawing.Point(115, 25)
        Me.gbListAEI.Name = "gbListAEI"
        Me.gbListAEI.Size = New System.Drawing.Size(352, 116)
        Me.gbListAEI.TabIndex = 51
        Me.gbListAEI.TabStop = False
        '
        'cmbs2AIssuingAuth2EI
        '
        Me.cmbs2AIssuingAuth2EI.FormattingEnabled = True
        Me.cmbs2AIssuingAuth2EI.Location = New System.Drawing.Point(187, 37)
        Me.cmbs2AIssuingAuth2EI.Name = "cmbs2AIssuingAuth2EI"
        Me.cmbs2AIssuingAuth2EI.Size = New System.Drawing.Size(159, 21)
        Me.cmbs2AIssuingAuth2EI.TabIndex = 61
        '
        'cmbs2AIssuingAuth1EI
        '
        Me.cmbs2AIssuingAuth1EI.FormattingEnabled = True
        Me.cmbs2AIssuingAuth1EI.Location = New System.Drawing.Point(6, 37)
        Me.cmbs2AIssuingAuth1EI.Name = "cmbs2AIssuingAuth1EI"
        Me.cmbs2AIssuingAuth1EI.Size = New System.Drawing.Size(159, 21)
        Me.cmbs2AIssuingAuth1EI.TabIndex = 60
        '
        'cmbs2ADocumentTitle2EI
        '
        Me.cmbs2ADocumentTitle2EI.FormattingEnabled = True
        Me.cmbs2ADocumentTitle2EI.Location = New System.Drawing.Point(187, 13)
        Me.cmbs2ADocumentTitle2EI.Name = "cmbs2ADocumentTitle2EI"
        Me.cmbs2ADocumentTitle2EI.Size = New System.Drawing.Size(159, 21)
        Me.cmbs2ADocumentTitle2EI.TabIndex = 56
        '
        'dtps2AExpirationDate2EI
        '
        Me.dtps2AExpirationDate2EI.CustomFormat = "MM/dd/yyyy"
        Me.dtps2AExpirationDate2EI.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtps2AExpirationDate2EI.Location = New System.Drawing.Point(187, 83)
        Me.dtps2AExpirationDate2EI.Name = "dtps2AExpirationDate2EI"
        Me.dtps2AExpirationDate2EI.Size = New System.Drawing.Size(108, 21)
        Me.dtps2AExpirationDate2EI.TabIndex = 59
        '
        'txts2ADocumentNo2EI
        '
        Me.txts2ADocumentNo2EI.Location = New System.Drawing.Point(187, 60)
        Me.txts2ADocumentNo2EI.Name = "txts2ADocumentNo2EI"
        Me.txts2ADocumentNo2EI.Size = New System.Drawing.Size(159, 21)
        Me.txts2ADocumentNo2EI.TabIndex = 58
        '
        'cmbs2ADocumentTitle1EI
        '
        Me.cmbs2ADocumentTitle1EI.FormattingEnabled = True
        Me.cmbs2ADocumentTitle1EI.Location = New System.Drawing.Point(6, 13)
        Me.cmbs2ADocumentTitle1EI.Name = "cmbs2ADocumentTitle1EI"
        Me.cmbs2ADocumentTitle1EI.Size = New System.Drawing.Size(159, 21)
        Me.cmbs2ADocumentTitle1EI.TabIndex = 52
        '
        'dtps2AExpirationDate1EI
        '
        Me.dtps2AExpirationDate1EI.CustomFormat = "MM/dd/yyyy"
        Me.dtps2AExpirationDate1EI.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtps2AExpirationDate1EI.Location = New System.Drawing.Point(6, 83)
        Me.dtps2AExpirationDate1EI.Name = "dtps2AExpirationDate1EI"
        Me.dtps2AExpirationDate1EI.Size = New System.Drawing.Size(108, 21)
        Me.dtps2AExpirationDate1EI.TabIndex = 55
        '
        'txts2ADocumentNo1EI
        '
        Me.txts2ADocumentNo1EI.Location = New System.Drawing.Point(6, 60)
        Me.txts2ADocumentNo1EI.Name = "txts2ADocumentNo1EI"
        Me.txts2ADocumentNo1EI.Size = New System.Drawing.Size(159, 21)
        Me.txts2ADocumentNo1EI.TabIndex = 54
        '
        'Label173
        '
        Me.Label173.AutoSize = True
        Me.Label173.Location = New System.Drawing.Point(7, 115)
        Me.Label173.Name = "Label173"
        Me.Label173.Size = New System.Drawing.Size(96, 13)
        Me.Label173.TabIndex = 103
        Me.Label173.Text = "Exp Date (if any) :"
        '
        'Label174
        '
        Me.Label174.AutoSize = True
        Me.Label174.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label174.Location = New System.Drawing.Point(470, 11)
        Me.Label174.Name = "Label174"
        Me.Label174.Size = New System.Drawing.Size(25, 13)
        Me.Label174.TabIndex = 93
        Me.Label174.Text = "OR"
        '
        'Label175
        '
        Me.Label175.AutoSize = True
        Me.Label175.Location = New System.Drawing.Point(7, 88)
        Me.Label175.Name = "Label175"
        Me.Label175.Size = New System.Drawing.Size(73, 13)
        Me.Label175.TabIndex = 102
        Me.Label175.Text = "Document # :"
        '
        'chkListAEI
        '
        Me.chkListAEI.AutoSize = True
        Me.chkListAEI.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkListAEI.Location = New System.Drawing.Point(253, 11)
        Me.chkListAEI.Name = "chkListAEI"
        Me.chkListAEI.Size = New System.Drawing.Size(58, 17)
        Me.chkListAEI.TabIndex = 50
        Me.chkListAEI.Text = "List A"
        Me.chkListAEI.UseVisualStyleBackColor = True
        '
        'Label176
        '
        Me.Label176.AutoSize = True
        Me.Label176.Location = New System.Drawing.Point(7, 65)
        Me.Label176.Name = "Label176"
        Me.Label176.Size = New System.Drawing.Size(96, 13)
        Me.Label176.TabIndex = 101
        Me.Label176.Text = "Issuing Authority :"
        '
        'gbListBCEI
        '
        Me.gbListBCEI.Controls.Add(Me.cmbs2CIssuingAuthEI)
        Me.gbListBCEI.Controls.Add(Me.cmbs2BIssuingAuthEI)
        Me.gbListBCEI.Controls.Add(Me.cmbs2CDocumentTitleEI)
        Me.gbListBCEI.Controls.Add(Me.cmbs2BDocumentTitleEI)
        Me.gbListBCEI.Controls.Add(Me.dtps2CExpirationDateEI)
        Me.gbListBCEI.Controls.Add(Me.txts2CDocumentNoEI)
        Me.gbListBCEI.Controls.Add(Me.dtps2BExpirationDateEI)
        Me.gbListBCEI.Controls.Add(Me.txts2BDocumentNoEI)
        Me.gbListBCEI.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbListBCEI.Location = New System.Drawing.Point(497, 25)
        Me.gbListBCEI.Name = "gbListBCEI"
        Me.gbListBCEI.Size = New System.Drawing.Size(348, 116)
        Me.gbListBCEI.TabIndex = 57
        Me.gbListBCEI.TabStop = False
        '
        'cmbs2CIssuingAuthEI
        '
        Me.cmbs2CIssuingAuthEI.FormattingEnabled = True
        Me.cmbs2CIssuingAuthEI.Location = New System.Drawing.Point(184, 37)
        Me.cmbs2CIssuingAuthEI.Name = "cmbs2CIssuingAuthEI"
        Me.cmbs2CIssuingAuthEI.Size = New System.Drawing.Size(159, 21)
        Me.cmbs2CIssuingAuthEI.TabIndex = 67
        '
        'cmbs2BIssuingAuthEI
        '
        Me.cmbs2BIssuingAuthEI.FormattingEnabled = True
        Me.cmbs2BIssuingAuthEI.Location = New System.Drawing.Point(6, 37)
        Me.cmbs2BIssuingAuthEI.Name = "cmbs2BIssuingAuthEI"
        Me.cmbs2BIssuingAuthEI.Size = New System.Drawing.Size(159, 21)
        Me.cmbs2BIssuingAuthEI.TabIndex = 66
        '
        'cmbs2CDocumentTitleEI
        '
        Me.cmbs2CDocumentTitleEI.FormattingEnabled = True
        Me.cmbs2CDocumentTitleEI.Location = New System.Drawing.Point(184, 13)
        Me.cmbs2CDocumentTitleEI.Name = "cmbs2CDocumentTitleEI"
        Me.cmbs2CDocumentTitleEI.Size = New System.Drawing.Size(159, 21)
        Me.cmbs2CDocumentTitleEI.TabIndex = 62
        '
        'cmbs2BDocumentTitleEI
        '
        Me.cmbs2BDocumentTitleEI.FormattingEnabled = True
        Me.cmbs2BDocumentTitleEI.Location = New System.Drawing.Point(6, 13)
        Me.cmbs2BDocumentTitleEI.Name = "cmbs2BDocumentTitleEI"
        Me.cmbs2BDocumentTitleEI.Size = New System.Drawing.Size(159, 21)
        Me.cmbs2BDocumentTitleEI.TabIndex = 58
        '
        'dtps2CExpirationDateEI
        '
        Me.dtps2CExpirationDateEI.CustomFormat = "MM/dd/yyyy"
        Me.dtps2CExpirationDateEI.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtps2CExpirationDateEI.Location = New System.Drawing.Point(184, 83)
        Me.dtps2CExpirationDateEI.Name = "dtps2CExpirationDateEI"
        Me.dtps2CExpirationDateEI.Size = New System.Drawing.Size(108, 20)
        Me.dtps2CExpirationDateEI.TabIndex = 65
        '
        'txts2CDocumentNoEI
        '
        Me.txts2CDocumentNoEI.Location = New System.Drawing.Point(184, 60)
        Me.txts2CDocumentNoEI.Name = "txts2CDocumentNoEI"
        Me.txts2CDocumentNoEI.Size = New System.Drawing.Size(159, 20)
        Me.txts2CDocumentNoEI.TabIndex = 64
        '
        'dtps2BExpirationDateEI
        '
        Me.dtps2BExpirationDateEI.CustomFormat = "MM/dd/yyyy"
        Me.dtps2BExpirationDateEI.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtps2BExpirationDateEI.Location = New System.Drawing.Point(6, 83)
        Me.dtps2BExpirationDateEI.Name = "dtps2BExpirationDateEI"
        Me.dtps2BExpirationDateEI.Size = New System.Drawing.Size(108, 20)
        Me.dtps2BExpirationDateEI.TabIndex = 61
        '
        'txts2BDocumentNoEI
        '
        Me.txts2BDocumentNoEI.Location = New System.Drawing.Point(6, 60)
        Me.txts2BDocumentNoEI.Name = "txts2BDocumentNoEI"
        Me.txts2BDocumentNoEI.Size = New System.Drawing.Size(159, 20)
        Me.txts2BDocumentNoEI.TabIndex = 60
        '
        'Label177
        '
        Me.Label177.AutoSize = True
        Me.Label177.Location = New System.Drawing.Point(7, 41)
        Me.Label177.Name = "Label177"
        Me.Label177.Size = New System.Drawing.Size(85, 13)
        Me.Label177.TabIndex = 100
        Me.Label177.Text = "Document Title :"
        '
        'chkListBCEI
        '
        Me.chkListBCEI.AutoSize = True
        Me.chkListBCEI.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkListBCEI.Location = New System.Drawing.Point(619, 11)
        Me.chkListBCEI.Name = "chkListBCEI"
        Me.chkListBCEI.Size = New System.Drawing.Size(105, 17)
        Me.chkListBCEI.TabIndex = 56
        Me.chkListBCEI.Text = "List B && List C"
        Me.chkListBCEI.UseVisualStyleBackColor = True
        '
        'txtTotalNumberAllowanceW4EI
        '
        Me.txtTotalNumberAllowanceW4EI.Location = New System.Drawing.Point(642, 372)
        Me.txtTotalNumberAllowanceW4EI.Name = "txtTotalNumberAllowanceW4EI"
        Me.txtTotalNumberAllowanceW4EI.Size = New System.Drawing.Size(76, 21)
        Me.txtTotalNumberAllowanceW4EI.TabIndex = 40
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.Location = New System.Drawing.Point(507, 373)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(87, 18)
        Me.Label30.TabIndex = 90
        Me.Label30.Text = "Dependents"
        '
        'gbMaritalStatus
        '
        Me.gbMaritalStatus.Controls.Add(Me.chkMarriedWithholdSingleRateW4EI)
        Me.gbMaritalStatus.Controls.Add(Me.chkMarriedW4EI)
        Me.gbMaritalStatus.Controls.Add(Me.chkSingleW4EI)
        Me.gbMaritalStatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbMaritalStatus.Location = New System.Drawing.Point(501, 401)
        Me.gbMaritalStatus.Name = "gbMaritalStatus"
        Me.gbMaritalStatus.Size = New System.Drawing.Size(502, 48)
        Me.gbMaritalStatus.TabIndex = 42
        Me.gbMaritalStatus.TabStop = False
        Me.gbMaritalStatus.Text = "Marital Status :"
        '
        'chkMarriedWithholdSingleRateW4EI
        '
        Me.chkMarriedWithholdSingleRateW4EI.AutoSize = True
        Me.chkMarriedWithholdSingleRateW4EI.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.5!)
        Me.chkMarriedWithholdSingleRateW4EI.Location = New System.Drawing.Point(366, 20)
        Me.chkMarriedWithholdSingleRateW4EI.Name = "chkMarriedWithholdSingleRateW4EI"
        Me.chkMarriedWithholdSingleRateW4EI.Size = New System.Drawing.Size(130, 19)
        Me.chkMarriedWithholdSingleRateW4EI.TabIndex = 45
        Me.chkMarriedWithholdSingleRateW4EI.Text = "Head of household"
        Me.chkMarriedWithholdSingleRateW4EI.UseVisualStyleBackColor = True
        '
        'chkMarriedW4EI
        '
        Me.chkMarriedW4EI.AutoSize = True
        Me.chkMarriedW4EI.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.5!)
        Me.chkMarriedW4EI.Location = New System.Drawing.Point(228, 20)
        Me.chkMarriedW4EI.Name = "chkMarriedW4EI"
        Me.chkMarriedW4EI.Size = New System.Drawing.Size(132, 19)
        Me.chkMarriedW4EI.TabIndex = 44
        Me.chkMarriedW4EI.Text = "Married filing jointly"
        Me.chkMarriedW4EI.UseVisualStyleBackColor = True
        '
        'chkSingleW4EI
        '
        Me.chkSingleW4EI.AutoSize = True
        Me.chkSingleW4EI.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.5!)
        Me.chkSingleW4EI.Location = New System.Drawing.Point(13, 20)
        Me.chkSingleW4EI.Name = "chkSingleW4EI"
        Me.chkSingleW4EI.Size = New System.Drawing.Size(209, 19)
        Me.chkSingleW4EI.TabIndex = 43
        Me.chkSingleW4EI.Text = "Single or Married filing separately"
        Me.chkSingleW4EI.UseVisualStyleBackColor = True
        '
        'gbStatus
        '
        Me.gbStatus.Controls.Add(Me.rbStatusTerminate)
        Me.gbStatus.Controls.Add(Me.rbStatusInactive)
        Me.gbStatus.Controls.Add(Me.rbStatusActive)
        Me.gbStatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbStatus.Location = New System.Drawing.Point(500, 451)
        Me.gbStatus.Name = "gbStatus"
        Me.gbStatus.Size = New System.Drawing.Size(341, 41)
        Me.gbStatus.TabIndex = 46
        Me.gbStatus.TabStop = False
        Me.gbStatus.Text = "Status :"
        '
        'rbStatusTerminate
        '
        Me.rbStatusTerminate.AutoSize = True
        Me.rbStatusTerminate.Location = New System.Drawing.Point(238, 13)
        Me.rbStatusTerminate.Name = "rbStatusTerminate"
        Me.rbStatusTerminate.Size = New System.Drawing.Size(81, 19)
        Me.rbStatusTerminate.TabIndex = 49
        Me.rbStatusTerminate.TabStop = True
        Me.rbStatusTerminate.Text = "Terminate"
        Me.rbStatusTerminate.UseVisualStyleBackColor = True
        '
        'rbStatusInactive
        '
        Me.rbStatusInactive.AutoSize = True
        Me.rbStatusInactive.Location = New System.Drawing.Point(149, 13)
        Me.rbStatusInactive.Name = "rbStatusInactive"
        Me.rbStatusInactive.Size = New System.Drawing.Size(66, 19)
        Me.rbStatusInactive.TabIndex = 48
        Me.rbStatusInactive.TabStop = True
        Me.rbStatusInactive.Text = "Inactive"
        Me.rbStatusInactive.UseVisualStyleBackColor = True
        '
        'rbStatusActive
        '
        Me.rbStatusActive.AutoSize = True
        Me.rbStatusActive.Location = New System.Drawing.Point(67, 13)
        Me.rbStatusActive.Name = "rbStatusActive"
        Me.rbStatusActive.Size = New System.Drawing.Size(56, 19)
        Me.rbStatusActive.TabIndex = 47
        Me.rbStatusActive.TabStop = True
        Me.rbStatusActive.Text = "Active"
        Me.rbStatusActive.UseVisualStyleBackColor = True
        '
        'pnlImage
        '
        Me.pnlImage.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlImage.Controls.Add(Me.imgEmployee2)
        Me.pnlImage.Controls.Add(Me.Label172)
        Me.pnlImage.Controls.Add(Me.Label28)
        Me.pnlImage.Controls.Add(Me.GroupBox1)
        Me.pnlImage.Location = New System.Drawing.Point(510, 8)
        Me.pnlImage.Name = "pnlImage"
        Me.pnlImage.Size = New System.Drawing.Size(487, 148)
        Me.pnlImage.TabIndex = 99
        '
        'imgEmployee2
        '
        Me.imgEmployee2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.imgEmployee2.InitialImage = Nothing
        Me.imgEmployee2.Location = New System.Drawing.Point(62, 12)
        Me.imgEmployee2.Name = "imgEmployee2"
        Me.imgEmployee2.Size = New System.Drawing.Size(120, 120)
        Me.imgEmployee2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgEmployee2.TabIndex = 42
        Me.imgEmployee2.TabStop = False
        '
        'Label172
        '
        Me.Label172.AutoSize = True
        Me.Label172.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label172.Location = New System.Drawing.Point(190, 9)
        Me.Label172.Name = "Label172"
        Me.Label172.Size = New System.Drawing.Size(70, 18)
        Me.Label172.TabIndex = 99
        Me.Label172.Text = "Signature"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.Location = New System.Drawing.Point(4, 12)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(54, 18)
        Me.Label28.TabIndex = 99
        Me.Label28.Text = "Picture"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.btnSign)
        Me.GroupBox1.Controls.Add(Me.btnBrowse)
        Me.GroupBox1.Controls.Add(Me.imgSignature)
        Me.GroupBox1.Location = New System.Drawing.Point(262, 0)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(203, 143)
        Me.GroupBox1.TabIndex = 99
        Me.GroupBox1.TabStop = False
        '
        'btnSign
        '
        Me.btnSign.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.btnSign.Location = New System.Drawing.Point(145, 71)
        Me.btnSign.Name = "btnSign"
        Me.btnSign.Size = New System.Drawing.Size(52, 37)
        Me.btnSign.TabIndex = 1235
        Me.btnSign.Text = "Sign"
        Me.btnSign.UseVisualStyleBackColor = True
        '
        'btnBrowse
        '
        Me.btnBrowse.Location = New System.Drawing.Point(145, 114)
        Me.btnBrowse.Name = "btnBrowse"
        Me.btnBrowse.Size = New System.Drawing.Size(52, 23)
        Me.btnBrowse.TabIndex = 1234
        Me.btnBrowse.Text = "..."
        Me.btnBrowse.UseVisualStyleBackColor = True
        '
        'imgSignature
        '
        Me.imgSignature.InitialImage = Nothing
        Me.imgSignature.Location = New System.Drawing.Point(8, 13)
        Me.imgSignature.Name = "imgSignature"
        Me.imgSignature.Size = New System.Drawing.Size(134, 124)
        Me.imgSignature.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgSignature.TabIndex = 27
        Me.imgSignature.TabStop = False
        '
        'cmbCompanyName
        '
        Me.cmbCompanyName.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbCompanyName.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbCompanyName.FormattingEnabled = True
        Me.cmbCompanyName.Location = New System.Drawing.Point(649, 347)
        Me.cmbCompanyName.Name = "cmbCompanyName"
        Me.cmbCompanyName.Size = New System.Drawing.Size(169, 21)
        Me.cmbCompanyName.TabIndex = 39
        '
        'Panel8
        '
        Me.Panel8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel8.Controls.Add(Me.txtEILastName)
        Me.Panel8.Controls.Add(Me.txtEIMiddleName)
        Me.Panel8.Controls.Add(Me.txtEIFirstName)
        Me.Panel8.Controls.Add(Me.Label169)
        Me.Panel8.Controls.Add(Me.txtEIEmployeeNo)
        Me.Panel8.Controls.Add(Me.Label170)
        Me.Panel8.Controls.Add(Me.txtEIBadgeNo)
        Me.Panel8.Controls.Add(Me.Label171)
        Me.Panel8.Location = New System.Drawing.Point(27, 37)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(472, 74)
        Me.Panel8.TabIndex = 16
        '
        'txtEILastName
        '
        Me.txtEILastName.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEILastName.Location = New System.Drawing.Point(318, 40)
        Me.txtEILastName.Name = "txtEILastName"
        Me.txtEILastName.Size = New System.Drawing.Size(141, 26)
        Me.txtEILastName.TabIndex = 20
        '
        'txtEIMiddleName
        '
        Me.txtEIMiddleName.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEIMiddleName.Location = New System.Drawing.Point(225, 40)
        Me.txtEIMiddleName.Name = "txtEIMiddleName"
        Me.txtEIMiddleName.Size = New System.Drawing.Size(82, 26)
        Me.txtEIMiddleName.TabIndex = 19
        '
        'txtEIFirstName
        '
        Me.txtEIFirstName.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEIFirstName.Location = New System.Drawing.Point(80, 40)
        Me.txtEIFirstName.Name = "txtEIFirstName"
        Me.txtEIFirstName.Size = New System.Drawing.Size(134, 26)
        Me.txtEIFirstName.TabIndex = 18
        '
        'Label169
        '
        Me.Label169.AutoSize = True
        Me.Label169.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label169.Location = New System.Drawing.Point(5, 42)
        Me.Label169.Name = "Label169"
        Me.Label169.Size = New System.Drawing.Size(51, 20)
        Me.Label169.TabIndex = 14
        Me.Label169.Text = "Name"
    End Sub
End Class
