Partial Class frmEmployeeEvdaTor
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()
        Me.txtEIEmployeeNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEIEmployeeNo.Location = New System.Drawing.Point(318, 9)
        Me.txtEIEmployeeNo.Name = "txtEIEmployeeNo"
        Me.txtEIEmployeeNo.Size = New System.Drawing.Size(141, 26)
        Me.txtEIEmployeeNo.TabIndex = 17
        '
        'Label170
        '
        Me.Label170.AutoSize = True
        Me.Label170.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label170.Location = New System.Drawing.Point(221, 12)
        Me.Label170.Name = "Label170"
        Me.Label170.Size = New System.Drawing.Size(92, 20)
        Me.Label170.TabIndex = 13
        Me.Label170.Text = "Employee #"
        '
        'txtEIBadgeNo
        '
        Me.txtEIBadgeNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEIBadgeNo.Location = New System.Drawing.Point(80, 8)
        Me.txtEIBadgeNo.Name = "txtEIBadgeNo"
        Me.txtEIBadgeNo.Size = New System.Drawing.Size(134, 26)
        Me.txtEIBadgeNo.TabIndex = 16
        '
        'Label171
        '
        Me.Label171.AutoSize = True
        Me.Label171.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label171.Location = New System.Drawing.Point(6, 11)
        Me.Label171.Name = "Label171"
        Me.Label171.Size = New System.Drawing.Size(69, 20)
        Me.Label171.TabIndex = 12
        Me.Label171.Text = "Badge #"
        '
        'lblSequence
        '
        Me.lblSequence.AutoSize = True
        Me.lblSequence.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSequence.Location = New System.Drawing.Point(908, 349)
        Me.lblSequence.Name = "lblSequence"
        Me.lblSequence.Size = New System.Drawing.Size(26, 18)
        Me.lblSequence.TabIndex = 81
        Me.lblSequence.Text = "99"
        '
        'Label166
        '
        Me.Label166.AutoSize = True
        Me.Label166.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label166.Location = New System.Drawing.Point(866, 349)
        Me.Label166.Name = "Label166"
        Me.Label166.Size = New System.Drawing.Size(42, 18)
        Me.Label166.TabIndex = 80
        Me.Label166.Text = "Seq :"
        '
        'txtSocialSecurityNo
        '
        Me.txtSocialSecurityNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSocialSecurityNo.Location = New System.Drawing.Point(166, 8)
        Me.txtSocialSecurityNo.Mask = "000-00-0000"
        Me.txtSocialSecurityNo.Name = "txtSocialSecurityNo"
        Me.txtSocialSecurityNo.Size = New System.Drawing.Size(114, 24)
        Me.txtSocialSecurityNo.TabIndex = 15
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label41.Location = New System.Drawing.Point(507, 347)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(116, 18)
        Me.Label41.TabIndex = 77
        Me.Label41.Text = "Company Name"
        '
        'txtPDFFileName
        '
        Me.txtPDFFileName.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPDFFileName.Location = New System.Drawing.Point(642, 305)
        Me.txtPDFFileName.MaxLength = 1000
        Me.txtPDFFileName.Multiline = True
        Me.txtPDFFileName.Name = "txtPDFFileName"
        Me.txtPDFFileName.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtPDFFileName.Size = New System.Drawing.Size(287, 38)
        Me.txtPDFFileName.TabIndex = 38
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label44.Location = New System.Drawing.Point(507, 308)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(102, 18)
        Me.Label44.TabIndex = 74
        Me.Label44.Text = "PDF Filename"
        '
        'dtmDateHire
        '
        Me.dtmDateHire.CustomFormat = "MM/dd/yyyy"
        Me.dtmDateHire.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtmDateHire.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtmDateHire.Location = New System.Drawing.Point(133, 444)
        Me.dtmDateHire.Name = "dtmDateHire"
        Me.dtmDateHire.Size = New System.Drawing.Size(156, 24)
        Me.dtmDateHire.TabIndex = 33
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label40.Location = New System.Drawing.Point(27, 446)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(90, 18)
        Me.Label40.TabIndex = 69
        Me.Label40.Text = "Date Of Hire"
        '
        'txtAptNo
        '
        Me.txtAptNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAptNo.Location = New System.Drawing.Point(133, 244)
        Me.txtAptNo.Name = "txtAptNo"
        Me.txtAptNo.Size = New System.Drawing.Size(95, 24)
        Me.txtAptNo.TabIndex = 26
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label39.Location = New System.Drawing.Point(28, 244)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(41, 18)
        Me.Label39.TabIndex = 67
        Me.Label39.Text = "Apt #"
        '
        'txtLastUpdateTime
        '
        Me.txtLastUpdateTime.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLastUpdateTime.Location = New System.Drawing.Point(234, 244)
        Me.txtLastUpdateTime.MaxLength = 75
        Me.txtLastUpdateTime.Name = "txtLastUpdateTime"
        Me.txtLastUpdateTime.Size = New System.Drawing.Size(79, 24)
        Me.txtLastUpdateTime.TabIndex = 34
        Me.txtLastUpdateTime.Visible = False
        '
        'cmbH2A
        '
        Me.cmbH2A.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbH2A.FormattingEnabled = True
        Me.cmbH2A.Location = New System.Drawing.Point(133, 414)
        Me.cmbH2A.Name = "cmbH2A"
        Me.cmbH2A.Size = New System.Drawing.Size(68, 26)
        Me.cmbH2A.TabIndex = 32
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.Location = New System.Drawing.Point(28, 416)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(36, 18)
        Me.Label32.TabIndex = 64
        Me.Label32.Text = "H2A"
        '
        'txtTandemElement
        '
        Me.txtTandemElement.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTandemElement.Location = New System.Drawing.Point(642, 263)
        Me.txtTandemElement.MaxLength = 1000
        Me.txtTandemElement.Multiline = True
        Me.txtTandemElement.Name = "txtTandemElement"
        Me.txtTandemElement.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtTandemElement.Size = New System.Drawing.Size(287, 38)
        Me.txtTandemElement.TabIndex = 37
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.Location = New System.Drawing.Point(507, 263)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(120, 18)
        Me.Label31.TabIndex = 62
        Me.Label31.Text = "Tandem Element"
        '
        'panelLoadData
        '
        Me.panelLoadData.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panelLoadData.Controls.Add(Me.txtEmployeeNameLoad)
        Me.panelLoadData.Controls.Add(Me.Label69)
        Me.panelLoadData.Controls.Add(Me.Label68)
        Me.panelLoadData.Controls.Add(Me.txtBadgeNoLoad)
        Me.panelLoadData.Controls.Add(Me.txtEmployeeNoLoad)
        Me.panelLoadData.Controls.Add(Me.Label67)
        Me.panelLoadData.Controls.Add(Me.txtEmployeeIDLoad)
        Me.panelLoadData.Location = New System.Drawing.Point(322, 131)
        Me.panelLoadData.Name = "panelLoadData"
        Me.panelLoadData.Size = New System.Drawing.Size(117, 28)
        Me.panelLoadData.TabIndex = 59
        Me.panelLoadData.Visible = False
        '
        'txtEmployeeNameLoad
        '
        Me.txtEmployeeNameLoad.Location = New System.Drawing.Point(96, 44)
        Me.txtEmployeeNameLoad.Name = "txtEmployeeNameLoad"
        Me.txtEmployeeNameLoad.ReadOnly = True
        Me.txtEmployeeNameLoad.Size = New System.Drawing.Size(243, 21)
        Me.txtEmployeeNameLoad.TabIndex = 67
        '
        'Label69
        '
        Me.Label69.AutoSize = True
        Me.Label69.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label69.Location = New System.Drawing.Point(265, 5)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(53, 13)
        Me.Label69.TabIndex = 63
        Me.Label69.Text = "Badge # :"
        '
        'Label68
        '
        Me.Label68.AutoSize = True
        Me.Label68.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label68.Location = New System.Drawing.Point(184, 4)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(68, 13)
        Me.Label68.TabIndex = 62
        Me.Label68.Text = "Employee # :"
        '
        'txtBadgeNoLoad
        '
        Me.txtBadgeNoLoad.Location = New System.Drawing.Point(268, 20)
        Me.txtBadgeNoLoad.Name = "txtBadgeNoLoad"
        Me.txtBadgeNoLoad.ReadOnly = True
        Me.txtBadgeNoLoad.Size = New System.Drawing.Size(71, 21)
        Me.txtBadgeNoLoad.TabIndex = 61
        '
        'txtEmployeeNoLoad
        '
        Me.txtEmployeeNoLoad.Location = New System.Drawing.Point(187, 20)
        Me.txtEmployeeNoLoad.Name = "txtEmployeeNoLoad"
        Me.txtEmployeeNoLoad.ReadOnly = True
        Me.txtEmployeeNoLoad.Size = New System.Drawing.Size(75, 21)
        Me.txtEmployeeNoLoad.TabIndex = 60
        '
        'Label67
        '
        Me.Label67.AutoSize = True
        Me.Label67.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label67.Location = New System.Drawing.Point(4, 21)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(69, 13)
        Me.Label67.TabIndex = 58
        Me.Label67.Text = "Employee :"
        '
        'txtEmployeeIDLoad
        '
        Me.txtEmployeeIDLoad.Location = New System.Drawing.Point(96, 20)
        Me.txtEmployeeIDLoad.Name = "txtEmployeeIDLoad"
        Me.txtEmployeeIDLoad.NegativeColor = System.Drawing.Color.Empty
        Me.txtEmployeeIDLoad.Size = New System.Drawing.Size(85, 21)
        Me.txtEmployeeIDLoad.TabIndex = 64
        '
        'dtmCreatedDate
        '
        Me.dtmCreatedDate.CustomFormat = "MM/dd/yyyy"
        Me.dtmCreatedDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtmCreatedDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtmCreatedDate.Location = New System.Drawing.Point(322, 165)
        Me.dtmCreatedDate.Name = "dtmCreatedDate"
        Me.dtmCreatedDate.Size = New System.Drawing.Size(96, 24)
        Me.dtmCreatedDate.TabIndex = 37
        Me.dtmCreatedDate.Visible = False
        '
        'cmbState
        '
        Me.cmbState.AllowDrop = True
        Me.cmbState.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbState.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbState.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbState.FormattingEnabled = True
        Me.cmbState.Location = New System.Drawing.Point(133, 328)
        Me.cmbState.Name = "cmbState"
        Me.cmbState.Size = New System.Drawing.Size(156, 26)
        Me.cmbState.TabIndex = 28
        '
        'txtMaidenName
        '
        Me.txtMaidenName.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMaidenName.Location = New System.Drawing.Point(133, 172)
        Me.txtMaidenName.Name = "txtMaidenName"
        Me.txtMaidenName.Size = New System.Drawing.Size(183, 24)
        Me.txtMaidenName.TabIndex = 24
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.Location = New System.Drawing.Point(28, 173)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(100, 18)
        Me.Label25.TabIndex = 40
        Me.Label25.Text = "Maiden Name"
        '
        'dtmBOD
        '
        Me.dtmBOD.CustomFormat = "MM/dd/yyyy"
        Me.dtmBOD.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtmBOD.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtmBOD.Location = New System.Drawing.Point(133, 145)
        Me.dtmBOD.Name = "dtmBOD"
        Me.dtmBOD.Size = New System.Drawing.Size(184, 24)
        Me.dtmBOD.TabIndex = 23
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.Location = New System.Drawing.Point(27, 147)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(93, 18)
        Me.Label24.TabIndex = 38
        Me.Label24.Text = "Date Of Birth"
        '
        'txtNote
        '
        Me.txtNote.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNote.Location = New System.Drawing.Point(642, 221)
        Me.txtNote.MaxLength = 1000
        Me.txtNote.Multiline = True
        Me.txtNote.Name = "txtNote"
        Me.txtNote.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtNote.Size = New System.Drawing.Size(287, 38)
        Me.txtNote.TabIndex = 36
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(508, 224)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(40, 18)
        Me.Label23.TabIndex = 24
        Me.Label23.Text = "Note"
        '
        'cmbOverTheAge
        '
        Me.cmbOverTheAge.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbOverTheAge.FormattingEnabled = True
        Me.cmbOverTheAge.Location = New System.Drawing.Point(301, 301)
        Me.cmbOverTheAge.Name = "cmbOverTheAge"
        Me.cmbOverTheAge.Size = New System.Drawing.Size(68, 26)
        Me.cmbOverTheAge.TabIndex = 34
        Me.cmbOverTheAge.Visible = False
        '
        'cmbImigrationStatus
        '
        Me.cmbImigrationStatus.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbImigrationStatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbImigrationStatus.FormattingEnabled = True
        Me.cmbImigrationStatus.Location = New System.Drawing.Point(642, 161)
        Me.cmbImigrationStatus.Name = "cmbImigrationStatus"
        Me.cmbImigrationStatus.Size = New System.Drawing.Size(163, 26)
        Me.cmbImigrationStatus.TabIndex = 34
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(508, 164)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(131, 18)
        Me.Label22.TabIndex = 31
        Me.Label22.Text = "Immigration Status"
        '
        'cmbPosition
        '
        Me.cmbPosition.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbPosition.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbPosition.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbPosition.FormattingEnabled = True
        Me.cmbPosition.Location = New System.Drawing.Point(642, 191)
        Me.cmbPosition.Name = "cmbPosition"
        Me.cmbPosition.Size = New System.Drawing.Size(163, 26)
        Me.cmbPosition.TabIndex = 35
        '
        'txtEmail
        '
        Me.txtEmail.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEmail.Location = New System.Drawing.Point(301, 385)
        Me.txtEmail.MaxLength = 75
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.Size = New System.Drawing.Size(156, 24)
        Me.txtEmail.TabIndex = 31
        '
        'txtPhoneNo
        '
        Me.txtPhoneNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPhoneNo.Location = New System.Drawing.Point(133, 385)
        Me.txtPhoneNo.Mask = "000-000-0000"
        Me.txtPhoneNo.Name = "txtPhoneNo"
        Me.txtPhoneNo.Size = New System.Drawing.Size(109, 24)
        Me.txtPhoneNo.TabIndex = 30
        '
        'txtPostalCode
        '
        Me.txtPostalCode.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPostalCode.Location = New System.Drawing.Point(133, 358)
        Me.txtPostalCode.MaxLength = 5
        Me.txtPostalCode.Name = "txtPostalCode"
        Me.txtPostalCode.Size = New System.Drawing.Size(95, 24)
        Me.txtPostalCode.TabIndex = 29
        '
        'txtCity
        '
        Me.txtCity.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCity.Location = New System.Drawing.Point(133, 271)
        Me.txtCity.MaxLength = 100
        Me.txtCity.Name = "txtCity"
        Me.txtCity.Size = New System.Drawing.Size(156, 24)
        Me.txtCity.TabIndex = 27
        '
        'txtAddress
        '
        Me.txtAddress.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAddress.Location = New System.Drawing.Point(133, 199)
        Me.txtAddress.MaxLength = 100
        Me.txtAddress.Multiline = True
        Me.txtAddress.Name = "txtAddress"
        Me.txtAddress.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtAddress.Size = New System.Drawing.Size(279, 42)
        Me.txtAddress.TabIndex = 25
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(508, 193)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(76, 18)
        Me.Label21.TabIndex = 12
        Me.Label21.Text = "Job / Dept"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(250, 388)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(45, 18)
        Me.Label20.TabIndex = 11
        Me.Label20.Text = "Email"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(28, 385)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(63, 18)
        Me.Label19.TabIndex = 10
        Me.Label19.Text = "Phone #"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(298, 325)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(129, 18)
        Me.Label18.TabIndex = 9
        Me.Label18.Text = "Over the age of 18"
        Me.Label18.Visible = False
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(28, 358)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(90, 18)
        Me.Label17.TabIndex = 8
        Me.Label17.Text = "Postal Code"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(28, 331)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(42, 18)
        Me.Label16.TabIndex = 7
        Me.Label16.Text = "State"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(28, 274)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(33, 18)
        Me.Label15.TabIndex = 6
        Me.Label15.Text = "City"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(28, 205)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(62, 18)
        Me.Label14.TabIndex = 5
        Me.Label14.Text = "Address"
        '
        'rbGenderF
        '
        Me.rbGenderF.AutoSize = True
        Me.rbGenderF.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbGenderF.Location = New System.Drawing.Point(207, 117)
        Me.rbGenderF.Name = "rbGenderF"
        Me.rbGenderF.Size = New System.Drawing.Size(75, 22)
        Me.rbGenderF.TabIndex = 22
        Me.rbGenderF.Text = "Female"
        Me.rbGenderF.UseVisualStyleBackColor = True
        '
        'rbGenderM
        '
        Me.rbGenderM.AutoSize = True
        Me.rbGenderM.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbGenderM.Location = New System.Drawing.Point(134, 117)
        Me.rbGenderM.Name = "rbGenderM"
        Me.rbGenderM.Size = New System.Drawing.Size(58, 22)
        Me.rbGenderM.TabIndex = 21
        Me.rbGenderM.Text = "Male"
        Me.rbGenderM.UseVisualStyleBackColor = True
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(27, 116)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(57, 18)
        Me.Label13.TabIndex = 2
        Me.Label13.Text = "Gender"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(26, 11)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(135, 18)
        Me.Label12.TabIndex = 0
        Me.Label12.Text = "Social Security #"
        '
        'panelInformationDetailLogin
        '
        Me.panelInformationDetailLogin.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panelInformationDetailLogin.Controls.Add(Me.lblMessage)
        Me.panelInformationDetailLogin.Controls.Add(Me.Label5)
        Me.panelInformationDetailLogin.Controls.Add(Me.btnAccessLogin)
        Me.panelInformationDetailLogin.Controls.Add(Me.txtPassword)
        Me.panelInformationDetailLogin.Location = New System.Drawing.Point(210, 76)
        Me.panelInformationDetailLogin.Name = "panelInformationDetailLogin"
        Me.panelInformationDetailLogin.Size = New System.Drawing.Size(276, 93)
        Me.panelInformationDetailLogin.TabIndex = 0
        '
        'lblMessage
        '
        Me.lblMessage.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMessage.ForeColor = System.Drawing.Color.Red
        Me.lblMessage.Location = New System.Drawing.Point(21, 62)
        Me.lblMessage.Name = "lblMessage"
        Me.lblMessage.Size = New System.Drawing.Size(232, 15)
        Me.lblMessage.TabIndex = 4
        Me.lblMessage.Text = "Wrong password."
        Me.lblMessage.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblMessage.Visible = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(21, 13)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(235, 13)
        Me.Label5.TabIndex = 3
        Me.Label5.Text = "You need a password to access this information"
        '
        'btnAccessLogin
        '
        Me.btnAccessLogin.Location = New System.Drawing.Point(178, 35)
        Me.btnAccessLogin.Name = "btnAccessLogin"
        Me.btnAccessLogin.Size = New System.Drawing.Size(75, 23)
        Me.btnAccessLogin.TabIndex = 2
        Me.btnAccessLogin.Text = "Login"
        Me.btnAccessLogin.UseVisualStyleBackColor = True
        '
        'txtPassword
        '
        Me.txtPassword.Location = New System.Drawing.Point(24, 35)
        Me.txtPassword.Name = "txtPassword"
        Me.txtPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtPassword.Size = New System.Drawing.Size(148, 21)
        Me.txtPassword.TabIndex = 1
        Me.txtPassword.UseSystemPasswordChar = True
        '
        'tabI9
        '
        Me.tabI9.Appearance.Header.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold)
        Me.tabI9.Appearance.Header.Options.UseFont = True
        Me.tabI9.Controls.Add(Me.pnlI9Main)
        Me.tabI9.Name = "tabI9"
        Me.tabI9.Padding = New System.Windows.Forms.Padding(3)
        Me.tabI9.Size = New System.Drawing.Size(1022, 656)
        Me.tabI9.Text = "I9"
        '
        'pnlI9Main
        '
        Me.pnlI9Main.BackColor = System.Drawing.Color.Transparent
        Me.pnlI9Main.Controls.Add(Me.Panel3)
        Me.pnlI9Main.Controls.Add(Me.Panel2)
        Me.pnlI9Main.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlI9Main.Location = New System.Drawing.Point(3, 3)
        Me.pnlI9Main.Name = "pnlI9Main"
        Me.pnlI9Main.Size = New System.Drawing.Size(1016, 650)
        Me.pnlI9Main.TabIndex = 0
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.tabMainI9)
        Me.Panel3.Location = New System.Drawing.Point(8, 68)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(876, 568)
        Me.Panel3.TabIndex = 7
        '
        'tabMainI9
        '
        Me.tabMainI9.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabMainI9.Location = New System.Drawing.Point(0, 0)
        Me.tabMainI9.Name = "tabMainI9"
        Me.tabMainI9.SelectedTabPage = Me.tabSection1
        Me.tabMainI9.Size = New System.Drawing.Size(876, 568)
        Me.tabMainI9.TabIndex = 5
        Me.tabMainI9.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.tabSection1, Me.tabSection2, Me.tabSection3, Me.tabListA, Me.tabListBC})
        '
        'tabSection1
        '
        Me.tabSection1.Appearance.Header.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.tabSection1.Appearance.Header.Options.UseFont = True
        Me.tabSection1.Appearance.PageClient.BackColor = System.Drawing.Color.White
        Me.tabSection1.Appearance.PageClient.Options.UseBackColor = True
        Me.tabSection1.Controls.Add(Me.txtS1SocialSecurityNo)
        Me.tabSection1.Controls.Add(Me.txtS1TelephoneNumber)
        Me.tabSection1.Controls.Add(Me.chkAlien2)
        Me.tabSection1.Controls.Add(Me.chkAlien1)
        Me.tabSection1.Controls.Add(Me.pnlAlien2)
        Me.tabSection1.Controls.Add(Me.Label85)
        Me.tabSection1.Controls.Add(Me.txtS1ResidentAlienDate)
        Me.tabSection1.Controls.Add(Me.Label84)
        Me.tabSection1.Controls.Add(Me.txtS1PrintNameFirst)
        Me.tabSection1.Controls.Add(Me.Label83)
        Me.tabSection1.Controls.Add(Me.Label79)
        Me.tabSection1.Controls.Add(Me.txtS1EmailAddress)
        Me.tabSection1.Controls.Add(Me.Label78)
        Me.tabSection1.Controls.Add(Me.Label70)
        Me.tabSection1.Controls.Add(Me.imgSignatureI9)
        Me.tabSection1.Controls.Add(Me.imgPreparerSignature)
        Me.tabSection1.Controls.Add(Me.cmbS1PreparerAddressState)
        Me.tabSection1.Controls.Add(Me.Label42)
        Me.tabSection1.Controls.Add(Me.Label43)
        Me.tabSection1.Controls.Add(Me.Label45)
        Me.tabSection1.Controls.Add(Me.txtS1PreparerAddressZipCode)
        Me.tabSection1.Controls.Add(Me.txtS1PreparerAddressCity)
        Me.tabSection1.Controls.Add(Me.Label46)
        Me.tabSection1.Controls.Add(Me.txtS1PrintNameLast)
        Me.tabSection1.Controls.Add(Me.txtS1PreparerAddressStreetNameNo)
        Me.tabSection1.Controls.Add(Me.txtS1AlienRegistrationNumber)
        Me.tabSection1.Controls.Add(Me.txtS1PermanentResidentALienNo)
        Me.tabSection1.Controls.Add(Me.txtS1ZipCode)
        Me.tabSection1.Controls.Add(Me.txtS1State)
        Me.tabSection1.Controls.Add(Me.txtS1City)
        Me.tabSection1.Controls.Add(Me.txtS1AptNo)
        Me.tabSection1.Controls.Add(Me.txtS1Address)
        Me.tabSection1.Controls.Add(Me.txtS1MaidenName)
        Me.tabSection1.Controls.Add(Me.txtS1MiddleName)
        Me.tabSection1.Controls.Add(Me.txtS1FirstName)
        Me.tabSection1.Controls.Add(Me.txtS1LastName)
        Me.tabSection1.Controls.Add(Me.Label48)
        Me.tabSection1.Controls.Add(Me.dtpS1PreparerDate)
        Me.tabSection1.Controls.Add(Me.Label47)
        Me.tabSection1.Controls.Add(Me.Label49)
        Me.tabSection1.Controls.Add(Me.Label50)
        Me.tabSection1.Controls.Add(Me.Label51)
        Me.tabSection1.Controls.Add(Me.dtpS1SignatureDate)
        Me.tabSection1.Controls.Add(Me.Label52)
        Me.tabSection1.Controls.Add(Me.Label53)
        Me.tabSection1.Controls.Add(Me.dtpS1ResidentAlien)
        Me.tabSection1.Controls.Add(Me.Label54)
        Me.tabSection1.Controls.Add(Me.chkS1AlienAuthorizedToWork)
        Me.tabSection1.Controls.Add(Me.chkS1LawfullPermanentResident)
        Me.tabSection1.Controls.Add(Me.chkS1NonUSCitizen)
        Me.tabSection1.Controls.Add(Me.chkS1USCitizen)
        Me.tabSection1.Controls.Add(Me.Label55)
        Me.tabSection1.Controls.Add(Me.Label56)
        Me.tabSection1.Controls.Add(Me.Label57)
        Me.tabSection1.Controls.Add(Me.Label58)
        Me.tabSection1.Controls.Add(Me.Label59)
        Me.tabSection1.Controls.Add(Me.Label60)
        Me.tabSection1.Controls.Add(Me.dtpS1Bod)
        Me.tabSection1.Controls.Add(Me.Label61)
        Me.tabSection1.Controls.Add(Me.Label62)
        Me.tabSection1.Controls.Add(Me.Label63)
        Me.tabSection1.Controls.Add(Me.Label64)
        Me.tabSection1.Controls.Add(Me.Label65)
        Me.tabSection1.Controls.Add(Me.Label66)
        Me.tabSection1.Controls.Add(Me.Label71)
        Me.tabSection1.Controls.Add(Me.Label73)
        Me.tabSection1.Controls.Add(Me.Label74)
        Me.tabSection1.Name = "tabSection1"
        Me.tabSection1.Padding = New System.Windows.Forms.Padding(3)
        Me.tabSection1.Size = New System.Drawing.Size(870, 537)
        Me.tabSection1.Text = "Section 1"
        '
        'txtS1SocialSecurityNo
        '
        Me.txtS1SocialSecurityNo.Location = New System.Drawing.Point(191, 144)
        Me.txtS1SocialSecurityNo.Mask = "000-00-0000"
        Me.txtS1SocialSecurityNo.Name = "txtS1SocialSecurityNo"
        Me.txtS1SocialSecurityNo.Size = New System.Drawing.Size(156, 21)
        Me.txtS1SocialSecurityNo.TabIndex = 11
        '
        'txtS1TelephoneNumber
        '
        Me.txtS1TelephoneNumber.Location = New System.Drawing.Point(613, 144)
        Me.txtS1TelephoneNumber.Mask = "000-000-0000"
        Me.txtS1TelephoneNumber.Name = "txtS1TelephoneNumber"
        Me.txtS1TelephoneNumber.Size = New System.Drawing.Size(156, 21)
        Me.txtS1TelephoneNumber.TabIndex = 13
        '
        'chkAlien2
        '
        Me.chkAlien2.AutoSize = True
        Me.chkAlien2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkAlien2.Location = New System.Drawing.Point(387, 332)
        Me.chkAlien2.Name = "chkAlien2"
        Me.chkAlien2.Size = New System.Drawing.Size(15, 14)
        Me.chkAlien2.TabIndex = 22
        Me.chkAlien2.UseVisualStyleBackColor = True
        '
        'chkAlien1
        '
        Me.chkAlien1.AutoSize = True
        Me.chkAlien1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkAlien1.Location = New System.Drawing.Point(387, 299)
        Me.chkAlien1.Name = "chkAlien1"
        Me.chkAlien1.Size = New System.Drawing.Size(15, 14)
        Me.chkAlien1.TabIndex = 20
        Me.chkAlien1.UseVisualStyleBackColor = True
        '
        'pnlAlien2
        '
        Me.pnlAlien2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlAlien2.Controls.Add(Me.txtS1ForeignPassportNumber)
        Me.pnlAlien2.Controls.Add(Me.Label72)
        Me.pnlAlien2.Controls.Add(Me.txtS1I94AdmissionNumber)
        Me.pnlAlien2.Controls.Add(Me.Label80)
        Me.pnlAlien2.Controls.Add(Me.Label81)
        Me.pnlAlien2.Controls.Add(Me.Label82)
        Me.pnlAlien2.Controls.Add(Me.cmbS1CountryOfIssuance)
        Me.pnlAlien2.Location = New System.Drawing.Point(402, 332)
        Me.pnlAlien2.Name = "pnlAlien2"
        Me.pnlAlien2.Size = New System.Drawing.Size(405, 106)
        Me.pnlAlien2.TabIndex = 78
        '
        'txtS1ForeignPassportNumber
        '
        Me.txtS1ForeignPassportNumber.Location = New System.Drawing.Point(159, 57)
        Me.txtS1ForeignPassportNumber.Name = "txtS1ForeignPassportNumber"
        Me.txtS1ForeignPassportNumber.Size = New System.Drawing.Size(240, 21)
        Me.txtS1ForeignPassportNumber.TabIndex = 24
        '
        'Label72
        '
        Me.Label72.AutoSize = True
        Me.Label72.Location = New System.Drawing.Point(0, 7)
        Me.Label72.Name = "Label72"
        Me.Label72.Size = New System.Drawing.Size(157, 13)
        Me.Label72.TabIndex = 62
        Me.Label72.Text = "2. Form I-94 Admission Number"
        '
        'txtS1I94AdmissionNumber
        '
        Me.txtS1I94AdmissionNumber.Location = New System.Drawing.Point(159, 4)
        Me.txtS1I94AdmissionNumber.Name = "txtS1I94AdmissionNumber"
        Me.txtS1I94AdmissionNumber.Size = New System.Drawing.Size(240, 21)
        Me.txtS1I94AdmissionNumber.TabIndex = 23
        '
        'Label80
        '
        Me.Label80.Location = New System.Drawing.Point(0, 27)
        Me.Label80.Name = "Label80"
        Me.Label80.Size = New System.Drawing.Size(383, 28)
        Me.Label80.TabIndex = 68
        Me.Label80.Text = "If you obtained your admission number from CBP in connection with your arrival in " & _
            "the United States, include the following:"
        '
        'Label81
        '
        Me.Label81.AutoSize = True
        Me.Label81.Location = New System.Drawing.Point(15, 59)
        Me.Label81.Name = "Label81"
        Me.Label81.Size = New System.Drawing.Size(128, 13)
        Me.Label81.TabIndex = 69
        Me.Label81.Text = "Foreign Passport Number"
        '
        'Label82
        '
        Me.Label82.AutoSize = True
        Me.Label82.Location = New System.Drawing.Point(15, 80)
        Me.Label82.Name = "Label82"
        Me.Label82.Size = New System.Drawing.Size(118, 13)
        Me.Label82.TabIndex = 71
        Me.Label82.Text = "Country of Issuance:   "
        '
        'cmbS1CountryOfIssuance
        '
        Me.cmbS1CountryOfIssuance.Enabled = False
        Me.cmbS1CountryOfIssuance.FormattingEnabled = True
        Me.cmbS1CountryOfIssuance.Location = New System.Drawing.Point(159, 80)
        Me.cmbS1CountryOfIssuance.Name = "cmbS1CountryOfIssuance"
        Me.cmbS1CountryOfIssuance.Size = New System.Drawing.Size(192, 21)
        Me.cmbS1CountryOfIssuance.TabIndex = 25
        '
        'Label85
        '
        Me.Label85.Location = New System.Drawing.Point(373, 281)
        Me.Label85.Name = "Label85"
        Me.Label85.Size = New System.Drawing.Size(280, 17)
        Me.Label85.TabIndex = 77
        Me.Label85.Text = "Some aliens may write ""N/A"" in this field.(See instructions)"
        '
        'txtS1ResidentAlienDate
        '
        Me.txtS1ResidentAlienDate.Location = New System.Drawing.Point(675, 272)
        Me.txtS1ResidentAlienDate.Name = "txtS1ResidentAlienDate"
        Me.txtS1ResidentAlienDate.Size = New System.Drawing.Size(99, 21)
        Me.txtS1ResidentAlienDate.TabIndex = 19
        '
        'Label84
        '
        Me.Label84.AutoSize = True
        Me.Label84.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label84.Location = New System.Drawing.Point(6, 446)
        Me.Label84.Name = "Label84"
        Me.Label84.Size = New System.Drawing.Size(95, 13)
        Me.Label84.TabIndex = 75
        Me.Label84.Text = "Prepare Name :"
        '
        'txtS1PrintNameFirst
        '
        Me.txtS1PrintNameFirst.Location = New System.Drawing.Point(366, 462)
        Me.txtS1PrintNameFirst.Name = "txtS1PrintNameFirst"
        Me.txtS1PrintNameFirst.ReadOnly = True
        Me.txtS1PrintNameFirst.Size = New System.Drawing.Size(170, 21)
        Me.txtS1PrintNameFirst.TabIndex = 73
        '
        'Label83
        '
        Me.Label83.AutoSize = True
        Me.Label83.Location = New System.Drawing.Point(363, 446)
        Me.Label83.Name = "Label83"
        Me.Label83.Size = New System.Drawing.Size(126, 13)
        Me.Label83.TabIndex = 74
        Me.Label83.Text = "First Name (Given Name)"
        '
        'Label79
        '
        Me.Label79.AutoSize = True
        Me.Label79.Location = New System.Drawing.Point(610, 128)
        Me.Label79.Name = "Label79"
        Me.Label79.Size = New System.Drawing.Size(97, 13)
        Me.Label79.TabIndex = 66
        Me.Label79.Text = "Telephone Number"
        '
        'txtS1EmailAddress
        '
        Me.txtS1EmailAddress.Location = New System.Drawing.Point(366, 144)
        Me.txtS1EmailAddress.Name = "txtS1EmailAddress"
        Me.txtS1EmailAddress.Size = New System.Drawing.Size(241, 21)
        Me.txtS1EmailAddress.TabIndex = 12
        '
        'Label78
        '
        Me.Label78.AutoSize = True
        Me.Label78.Location = New System.Drawing.Point(363, 128)
        Me.Label78.Name = "Label78"
        Me.Label78.Size = New System.Drawing.Size(73, 13)
        Me.Label78.TabIndex = 64
        Me.Label78.Text = "Email Address"
        '
        'Label70
        '
        Me.Label70.AutoSize = True
        Me.Label70.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label70.Location = New System.Drawing.Point(424, 317)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(25, 13)
        Me.Label70.TabIndex = 61
        Me.Label70.Text = "OR"
        '
        'imgSignatureI9
        '
        Me.imgSignatureI9.InitialImage = Nothing
        Me.imgSignatureI9.Location = New System.Drawing.Point(11, 219)
        Me.imgSignatureI9.Name = "imgSignatureI9"
        Me.imgSignatureI9.Size = New System.Drawing.Size(93, 72)
        Me.imgSignatureI9.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgSignatureI9.TabIndex = 57
        Me.imgSignatureI9.TabStop = False
        '
        'imgPreparerSignature
        '
        Me.imgPreparerSignature.InitialImage = Nothing
        Me.imgPreparerSignature.Location = New System.Drawing.Point(11, 357)
        Me.imgPreparerSignature.Name = "imgPreparerSignature"
        Me.imgPreparerSignature.Size = New System.Drawing.Size(77, 57)
        Me.imgPreparerSignature.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgPreparerSignature.TabIndex = 56
        Me.imgPreparerSignature.TabStop = False
        '
        'cmbS1PreparerAddressState
        '
        Me.cmbS1PreparerAddressState.Enabled = False
        Me.cmbS1PreparerAddressState.FormattingEnabled = True
        Me.cmbS1PreparerAddressState.Location = New System.Drawing.Point(542, 501)
        Me.cmbS1PreparerAddressState.Name = "cmbS1PreparerAddressState"
        Me.cmbS1PreparerAddressState.Size = New System.Drawing.Size(139, 21)
        Me.cmbS1PreparerAddressState.TabIndex = 54
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Location = New System.Drawing.Point(362, 485)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(68, 13)
        Me.Label42.TabIndex = 53
        Me.Label42.Text = "City or Town"
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Location = New System.Drawing.Point(684, 485)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(49, 13)
        Me.Label43.TabIndex = 52
        Me.Label43.Text = "Zip Code"
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Location = New System.Drawing.Point(539, 485)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(33, 13)
        Me.Label45.TabIndex = 51
        Me.Label45.Text = "State"
        '
        'txtS1PreparerAddressZipCode
        '
        Me.txtS1PreparerAddressZipCode.Location = New System.Drawing.Point(687, 502)
        Me.txtS1PreparerAddressZipCode.Name = "txtS1PreparerAddressZipCode"
        Me.txtS1PreparerAddressZipCode.ReadOnly = True
        Me.txtS1PreparerAddressZipCode.Size = New System.Drawing.Size(94, 21)
        Me.txtS1PreparerAddressZipCode.TabIndex = 45
        '
        'txtS1PreparerAddressCity
        '
        Me.txtS1PreparerAddressCity.Location = New System.Drawing.Point(365, 501)
        Me.txtS1PreparerAddressCity.Name = "txtS1PreparerAddressCity"
        Me.txtS1PreparerAddressCity.ReadOnly = True
        Me.txtS1PreparerAddressCity.Size = New System.Drawing.Size(171, 21)
        Me.txtS1PreparerAddressCity.TabIndex = 42
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label46.Location = New System.Drawing.Point(8, 485)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(100, 13)
        Me.Label46.TabIndex = 46
        Me.Label46.Text = "Prepare Address"
        '
        'txtS1PrintNameLast
        '
        Me.txtS1PrintNameLast.Location = New System.Drawing.Point(113, 462)
        Me.txtS1PrintNameLast.Name = "txtS1PrintNameLast"
        Me.txtS1PrintNameLast.ReadOnly = True
        Me.txtS1PrintNameLast.Size = New System.Drawing.Size(247, 21)
        Me.txtS1PrintNameLast.TabIndex = 37
        '
        'txtS1PreparerAddressStreetNameNo
        '
        Me.txtS1PreparerAddressStreetNameNo.Location = New System.Drawing.Point(112, 501)
        Me.txtS1PreparerAddressStreetNameNo.Name = "txtS1PreparerAddressStreetNameNo"
        Me.txtS1PreparerAddressStreetNameNo.ReadOnly = True
        Me.txtS1PreparerAddressStreetNameNo.Size = New System.Drawing.Size(248, 21)
        Me.txtS1PreparerAddressStreetNameNo.TabIndex = 41
        '
        'txtS1AlienRegistrationNumber
        '
        Me.txtS1AlienRegistrationNumber.Location = New System.Drawing.Point(636, 298)
        Me.txtS1AlienRegistrationNumber.Name = "txtS1AlienRegistrationNumber"
        Me.txtS1AlienRegistrationNumber.Size = New System.Drawing.Size(165, 21)
        Me.txtS1AlienRegistrationNumber.TabIndex = 21
        '
        'txtS1PermanentResidentALienNo
        '
        Me.txtS1PermanentResidentALienNo.Location = New System.Drawing.Point(617, 239)
        Me.txtS1PermanentResidentALienNo.Name = "txtS1PermanentResidentALienNo"
        Me.txtS1PermanentResidentALienNo.Size = New System.Drawing.Size(184, 21)
        Me.txtS1PermanentResidentALienNo.TabIndex = 17
    End Sub
End Class
