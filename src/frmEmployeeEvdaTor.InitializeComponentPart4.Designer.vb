Partial Class frmEmployeeEvdaTor
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmEmployeeEvdaTor))
        '
        'txtS1ZipCode
        '
        Me.txtS1ZipCode.Location = New System.Drawing.Point(687, 96)
        Me.txtS1ZipCode.Name = "txtS1ZipCode"
        Me.txtS1ZipCode.Size = New System.Drawing.Size(95, 21)
        Me.txtS1ZipCode.TabIndex = 9
        '
        'txtS1State
        '
        Me.txtS1State.Location = New System.Drawing.Point(613, 96)
        Me.txtS1State.Name = "txtS1State"
        Me.txtS1State.Size = New System.Drawing.Size(66, 21)
        Me.txtS1State.TabIndex = 8
        '
        'txtS1City
        '
        Me.txtS1City.Location = New System.Drawing.Point(467, 96)
        Me.txtS1City.Name = "txtS1City"
        Me.txtS1City.Size = New System.Drawing.Size(140, 21)
        Me.txtS1City.TabIndex = 7
        '
        'txtS1AptNo
        '
        Me.txtS1AptNo.Location = New System.Drawing.Point(366, 96)
        Me.txtS1AptNo.Name = "txtS1AptNo"
        Me.txtS1AptNo.Size = New System.Drawing.Size(95, 21)
        Me.txtS1AptNo.TabIndex = 6
        '
        'txtS1Address
        '
        Me.txtS1Address.Location = New System.Drawing.Point(9, 96)
        Me.txtS1Address.Name = "txtS1Address"
        Me.txtS1Address.Size = New System.Drawing.Size(351, 21)
        Me.txtS1Address.TabIndex = 5
        '
        'txtS1MaidenName
        '
        Me.txtS1MaidenName.Location = New System.Drawing.Point(467, 51)
        Me.txtS1MaidenName.Name = "txtS1MaidenName"
        Me.txtS1MaidenName.Size = New System.Drawing.Size(212, 21)
        Me.txtS1MaidenName.TabIndex = 4
        '
        'txtS1MiddleName
        '
        Me.txtS1MiddleName.Location = New System.Drawing.Point(366, 51)
        Me.txtS1MiddleName.Name = "txtS1MiddleName"
        Me.txtS1MiddleName.Size = New System.Drawing.Size(62, 21)
        Me.txtS1MiddleName.TabIndex = 3
        '
        'txtS1FirstName
        '
        Me.txtS1FirstName.Location = New System.Drawing.Point(215, 51)
        Me.txtS1FirstName.Name = "txtS1FirstName"
        Me.txtS1FirstName.Size = New System.Drawing.Size(145, 21)
        Me.txtS1FirstName.TabIndex = 2
        '
        'txtS1LastName
        '
        Me.txtS1LastName.Location = New System.Drawing.Point(9, 51)
        Me.txtS1LastName.Name = "txtS1LastName"
        Me.txtS1LastName.Size = New System.Drawing.Size(200, 21)
        Me.txtS1LastName.TabIndex = 1
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.Location = New System.Drawing.Point(110, 446)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(128, 13)
        Me.Label48.TabIndex = 44
        Me.Label48.Text = "Last Name (Family Name)"
        '
        'dtpS1PreparerDate
        '
        Me.dtpS1PreparerDate.CustomFormat = "MM/dd/yyyy"
        Me.dtpS1PreparerDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpS1PreparerDate.Location = New System.Drawing.Point(116, 394)
        Me.dtpS1PreparerDate.Name = "dtpS1PreparerDate"
        Me.dtpS1PreparerDate.Size = New System.Drawing.Size(117, 21)
        Me.dtpS1PreparerDate.TabIndex = 27
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.Location = New System.Drawing.Point(113, 379)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(120, 13)
        Me.Label47.TabIndex = 42
        Me.Label47.Text = "Date (Month/Day/Year)"
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.Location = New System.Drawing.Point(109, 485)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(178, 13)
        Me.Label49.TabIndex = 40
        Me.Label49.Text = "Address (Street Number and Name)"
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.Location = New System.Drawing.Point(6, 337)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(165, 13)
        Me.Label50.TabIndex = 38
        Me.Label50.Text = "Preparer's/Translator's Signature"
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label51.Location = New System.Drawing.Point(6, 320)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(230, 13)
        Me.Label51.TabIndex = 37
        Me.Label51.Text = "Preparer and/or Translator Certification"
        '
        'dtpS1SignatureDate
        '
        Me.dtpS1SignatureDate.CustomFormat = "MM/dd/yyyy"
        Me.dtpS1SignatureDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpS1SignatureDate.Location = New System.Drawing.Point(116, 291)
        Me.dtpS1SignatureDate.Name = "dtpS1SignatureDate"
        Me.dtpS1SignatureDate.Size = New System.Drawing.Size(117, 21)
        Me.dtpS1SignatureDate.TabIndex = 26
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.Location = New System.Drawing.Point(113, 275)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(120, 13)
        Me.Label52.TabIndex = 35
        Me.Label52.Text = "Date (Month/Day/Year)"
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.Location = New System.Drawing.Point(6, 296)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(109, 13)
        Me.Label53.TabIndex = 34
        Me.Label53.Text = "Employee's Signature"
        '
        'dtpS1ResidentAlien
        '
        Me.dtpS1ResidentAlien.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpS1ResidentAlien.Location = New System.Drawing.Point(779, 272)
        Me.dtpS1ResidentAlien.Name = "dtpS1ResidentAlien"
        Me.dtpS1ResidentAlien.Size = New System.Drawing.Size(22, 21)
        Me.dtpS1ResidentAlien.TabIndex = 33
        '
        'Label54
        '
        Me.Label54.AutoSize = True
        Me.Label54.Location = New System.Drawing.Point(402, 299)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(225, 13)
        Me.Label54.TabIndex = 20
        Me.Label54.Text = "1. Alien Registration Number/USCIS Number: "
        '
        'chkS1AlienAuthorizedToWork
        '
        Me.chkS1AlienAuthorizedToWork.AutoSize = True
        Me.chkS1AlienAuthorizedToWork.Location = New System.Drawing.Point(366, 262)
        Me.chkS1AlienAuthorizedToWork.Name = "chkS1AlienAuthorizedToWork"
        Me.chkS1AlienAuthorizedToWork.Size = New System.Drawing.Size(307, 17)
        Me.chkS1AlienAuthorizedToWork.TabIndex = 18
        Me.chkS1AlienAuthorizedToWork.Text = "An alien authorized to work until (exp date, mm/dd/yyyy)  "
        Me.chkS1AlienAuthorizedToWork.UseVisualStyleBackColor = True
        '
        'chkS1LawfullPermanentResident
        '
        Me.chkS1LawfullPermanentResident.AutoSize = True
        Me.chkS1LawfullPermanentResident.Location = New System.Drawing.Point(366, 239)
        Me.chkS1LawfullPermanentResident.Name = "chkS1LawfullPermanentResident"
        Me.chkS1LawfullPermanentResident.Size = New System.Drawing.Size(206, 17)
        Me.chkS1LawfullPermanentResident.TabIndex = 16
        Me.chkS1LawfullPermanentResident.Text = "A lawful permanent resident (Alien #)"
        Me.chkS1LawfullPermanentResident.UseVisualStyleBackColor = True
        '
        'chkS1NonUSCitizen
        '
        Me.chkS1NonUSCitizen.AutoSize = True
        Me.chkS1NonUSCitizen.Location = New System.Drawing.Point(366, 216)
        Me.chkS1NonUSCitizen.Name = "chkS1NonUSCitizen"
        Me.chkS1NonUSCitizen.Size = New System.Drawing.Size(311, 17)
        Me.chkS1NonUSCitizen.TabIndex = 15
        Me.chkS1NonUSCitizen.Text = "A noncitizen national of the United States (see instructions)"
        Me.chkS1NonUSCitizen.UseVisualStyleBackColor = True
        '
        'chkS1USCitizen
        '
        Me.chkS1USCitizen.AutoSize = True
        Me.chkS1USCitizen.Location = New System.Drawing.Point(366, 193)
        Me.chkS1USCitizen.Name = "chkS1USCitizen"
        Me.chkS1USCitizen.Size = New System.Drawing.Size(166, 17)
        Me.chkS1USCitizen.TabIndex = 14
        Me.chkS1USCitizen.Text = "A citizen of the United States"
        Me.chkS1USCitizen.UseVisualStyleBackColor = True
        '
        'Label55
        '
        Me.Label55.AutoSize = True
        Me.Label55.Location = New System.Drawing.Point(363, 171)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(362, 13)
        Me.Label55.TabIndex = 25
        Me.Label55.Text = "I attest, under penalty of perjury, that I am (check one of the following) :"
        '
        'Label56
        '
        Me.Label56.AutoSize = True
        Me.Label56.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label56.Location = New System.Drawing.Point(6, 177)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(330, 39)
        Me.Label56.TabIndex = 24
        Me.Label56.Text = "I am aware that federal law provides for imprisonment" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "and/or fines for f" & _
    "alse statements or use of false" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "documents in connection with the compl" & _
    "etion of this form"
        '
        'Label57
        '
        Me.Label57.AutoSize = True
        Me.Label57.Location = New System.Drawing.Point(188, 128)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(87, 13)
        Me.Label57.TabIndex = 22
        Me.Label57.Text = "Social Security #"
        '
        'Label58
        '
        Me.Label58.AutoSize = True
        Me.Label58.Location = New System.Drawing.Point(684, 80)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(49, 13)
        Me.Label58.TabIndex = 20
        Me.Label58.Text = "Zip Code"
        '
        'Label59
        '
        Me.Label59.AutoSize = True
        Me.Label59.Location = New System.Drawing.Point(610, 80)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(33, 13)
        Me.Label59.TabIndex = 18
        Me.Label59.Text = "State"
        '
        'Label60
        '
        Me.Label60.AutoSize = True
        Me.Label60.Location = New System.Drawing.Point(464, 80)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(26, 13)
        Me.Label60.TabIndex = 16
        Me.Label60.Text = "City"
        '
        'dtpS1Bod
        '
        Me.dtpS1Bod.CustomFormat = "MM/dd/yyyy"
        Me.dtpS1Bod.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpS1Bod.Location = New System.Drawing.Point(10, 144)
        Me.dtpS1Bod.Name = "dtpS1Bod"
        Me.dtpS1Bod.Size = New System.Drawing.Size(155, 21)
        Me.dtpS1Bod.TabIndex = 10
        '
        'Label61
        '
        Me.Label61.AutoSize = True
        Me.Label61.Location = New System.Drawing.Point(7, 128)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(160, 13)
        Me.Label61.TabIndex = 14
        Me.Label61.Text = "Date Of Birth (Month/Day/Year)"
        '
        'Label62
        '
        Me.Label62.AutoSize = True
        Me.Label62.Location = New System.Drawing.Point(363, 80)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(35, 13)
        Me.Label62.TabIndex = 12
        Me.Label62.Text = "Apt #"
        '
        'Label63
        '
        Me.Label63.AutoSize = True
        Me.Label63.Location = New System.Drawing.Point(6, 80)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(178, 13)
        Me.Label63.TabIndex = 10
        Me.Label63.Text = "Address (Street Name and Number)"
        '
        'Label64
        '
        Me.Label64.AutoSize = True
        Me.Label64.Location = New System.Drawing.Point(464, 35)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(70, 13)
        Me.Label64.TabIndex = 8
        Me.Label64.Text = "Others Name"
        '
        'Label65
        '
        Me.Label65.AutoSize = True
        Me.Label65.Location = New System.Drawing.Point(363, 35)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(66, 13)
        Me.Label65.TabIndex = 4
        Me.Label65.Text = "Middle Initial"
        '
        'Label66
        '
        Me.Label66.AutoSize = True
        Me.Label66.Location = New System.Drawing.Point(212, 35)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(28, 13)
        Me.Label66.TabIndex = 3
        Me.Label66.Text = "First"
        '
        'Label71
        '
        Me.Label71.AutoSize = True
        Me.Label71.Location = New System.Drawing.Point(77, 35)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(27, 13)
        Me.Label71.TabIndex = 2
        Me.Label71.Text = "Last"
        '
        'Label73
        '
        Me.Label73.AutoSize = True
        Me.Label73.Location = New System.Drawing.Point(6, 35)
        Me.Label73.Name = "Label73"
        Me.Label73.Size = New System.Drawing.Size(66, 13)
        Me.Label73.TabIndex = 1
        Me.Label73.Text = "Print Name :"
        '
        'Label74
        '
        Me.Label74.AutoSize = True
        Me.Label74.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label74.Location = New System.Drawing.Point(6, 12)
        Me.Label74.Name = "Label74"
        Me.Label74.Size = New System.Drawing.Size(361, 17)
        Me.Label74.TabIndex = 0
        Me.Label74.Text = "Section 1. Employee Information and Verification"
        '
        'tabSection2
        '
        Me.tabSection2.Appearance.Header.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.tabSection2.Appearance.Header.Options.UseFont = True
        Me.tabSection2.Controls.Add(Me.Panel4)
        Me.tabSection2.Name = "tabSection2"
        Me.tabSection2.Size = New System.Drawing.Size(870, 537)
        Me.tabSection2.Text = "Section 2"
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.Transparent
        Me.Panel4.Controls.Add(Me.Label87)
        Me.Panel4.Controls.Add(Me.Label88)
        Me.Panel4.Controls.Add(Me.Label89)
        Me.Panel4.Controls.Add(Me.Label90)
        Me.Panel4.Controls.Add(Me.Label75)
        Me.Panel4.Controls.Add(Me.Label76)
        Me.Panel4.Controls.Add(Me.Label77)
        Me.Panel4.Controls.Add(Me.Label86)
        Me.Panel4.Controls.Add(Me.Label91)
        Me.Panel4.Controls.Add(Me.txtS2SignaturePrintNameFirst)
        Me.Panel4.Controls.Add(Me.Label92)
        Me.Panel4.Controls.Add(Me.imgEmployerSignatureSection2)
        Me.Panel4.Controls.Add(Me.cmbS2SignatureAddressState)
        Me.Panel4.Controls.Add(Me.Label93)
        Me.Panel4.Controls.Add(Me.Label94)
        Me.Panel4.Controls.Add(Me.Label95)
        Me.Panel4.Controls.Add(Me.txtS2SignatureAddressZipCode)
        Me.Panel4.Controls.Add(Me.txtS2SignatureAddressCity)
        Me.Panel4.Controls.Add(Me.txtS2SignatureAddressStreetNameNo)
        Me.Panel4.Controls.Add(Me.Label96)
        Me.Panel4.Controls.Add(Me.Label97)
        Me.Panel4.Controls.Add(Me.Label98)
        Me.Panel4.Controls.Add(Me.Label99)
        Me.Panel4.Controls.Add(Me.Label100)
        Me.Panel4.Controls.Add(Me.chkListBC)
        Me.Panel4.Controls.Add(Me.gbListBC)
        Me.Panel4.Controls.Add(Me.chkListA)
        Me.Panel4.Controls.Add(Me.gbListA)
        Me.Panel4.Controls.Add(Me.dtpS2SignatureDate)
        Me.Panel4.Controls.Add(Me.Label102)
        Me.Panel4.Controls.Add(Me.txtS2SignatureTitle)
        Me.Panel4.Controls.Add(Me.Label103)
        Me.Panel4.Controls.Add(Me.txtS2SignaturePrintNameLast)
        Me.Panel4.Controls.Add(Me.Label104)
        Me.Panel4.Controls.Add(Me.txtS2SignatureAddressName)
        Me.Panel4.Controls.Add(Me.Label105)
        Me.Panel4.Controls.Add(Me.Label106)
        Me.Panel4.Controls.Add(Me.dtps2CertificationDate)
        Me.Panel4.Controls.Add(Me.Label107)
        Me.Panel4.Controls.Add(Me.Label108)
        Me.Panel4.Controls.Add(Me.Label109)
        Me.Panel4.Controls.Add(Me.Label110)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel4.Location = New System.Drawing.Point(0, 0)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(870, 537)
        Me.Panel4.TabIndex = 1
        '
        'Label87
        '
        Me.Label87.AutoSize = True
        Me.Label87.Location = New System.Drawing.Point(7, 320)
        Me.Label87.Name = "Label87"
        Me.Label87.Size = New System.Drawing.Size(126, 13)
        Me.Label87.TabIndex = 91
        Me.Label87.Text = "Expiration Date (if any) :"
        '
        'Label88
        '
        Me.Label88.AutoSize = True
        Me.Label88.Location = New System.Drawing.Point(7, 296)
        Me.Label88.Name = "Label88"
        Me.Label88.Size = New System.Drawing.Size(73, 13)
        Me.Label88.TabIndex = 90
        Me.Label88.Text = "Document # :"
        '
        'Label89
        '
        Me.Label89.AutoSize = True
        Me.Label89.Location = New System.Drawing.Point(7, 273)
        Me.Label89.Name = "Label89"
        Me.Label89.Size = New System.Drawing.Size(96, 13)
        Me.Label89.TabIndex = 89
        Me.Label89.Text = "Issuing Authority :"
        '
        'Label90
        '
        Me.Label90.AutoSize = True
        Me.Label90.Location = New System.Drawing.Point(7, 249)
        Me.Label90.Name = "Label90"
        Me.Label90.Size = New System.Drawing.Size(85, 13)
        Me.Label90.TabIndex = 88
        Me.Label90.Text = "Document Title :"
        '
        'Label75
        '
        Me.Label75.AutoSize = True
        Me.Label75.Location = New System.Drawing.Point(7, 222)
        Me.Label75.Name = "Label75"
        Me.Label75.Size = New System.Drawing.Size(126, 13)
        Me.Label75.TabIndex = 87
        Me.Label75.Text = "Expiration Date (if any) :"
        '
        'Label76
        '
        Me.Label76.AutoSize = True
        Me.Label76.Location = New System.Drawing.Point(7, 198)
        Me.Label76.Name = "Label76"
        Me.Label76.Size = New System.Drawing.Size(73, 13)
        Me.Label76.TabIndex = 86
        Me.Label76.Text = "Document # :"
        '
        'Label77
        '
        Me.Label77.AutoSize = True
        Me.Label77.Location = New System.Drawing.Point(7, 175)
        Me.Label77.Name = "Label77"
        Me.Label77.Size = New System.Drawing.Size(96, 13)
        Me.Label77.TabIndex = 85
        Me.Label77.Text = "Issuing Authority :"
        '
        'Label86
        '
        Me.Label86.AutoSize = True
        Me.Label86.Location = New System.Drawing.Point(7, 151)
        Me.Label86.Name = "Label86"
        Me.Label86.Size = New System.Drawing.Size(85, 13)
        Me.Label86.TabIndex = 84
        Me.Label86.Text = "Document Title :"
        '
        'Label91
        '
        Me.Label91.AutoSize = True
        Me.Label91.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label91.Location = New System.Drawing.Point(363, 344)
        Me.Label91.Name = "Label91"
        Me.Label91.Size = New System.Drawing.Size(196, 13)
        Me.Label91.TabIndex = 83
        Me.Label91.Text = "(See instructions for exemptions.)"
        '
        'txtS2SignaturePrintNameFirst
        '
        Me.txtS2SignaturePrintNameFirst.Location = New System.Drawing.Point(254, 445)
        Me.txtS2SignaturePrintNameFirst.Name = "txtS2SignaturePrintNameFirst"
        Me.txtS2SignaturePrintNameFirst.ReadOnly = True
        Me.txtS2SignaturePrintNameFirst.Size = New System.Drawing.Size(184, 21)
        Me.txtS2SignaturePrintNameFirst.TabIndex = 27
        '
        'Label92
        '
        Me.Label92.AutoSize = True
        Me.Label92.Location = New System.Drawing.Point(252, 429)
        Me.Label92.Name = "Label92"
        Me.Label92.Size = New System.Drawing.Size(65, 13)
        Me.Label92.TabIndex = 82
        Me.Label92.Text = "First Name :"
        '
        'imgEmployerSignatureSection2
        '
        Me.imgEmployerSignatureSection2.InitialImage = Nothing
        Me.imgEmployerSignatureSection2.Location = New System.Drawing.Point(259, 379)
        Me.imgEmployerSignatureSection2.Name = "imgEmployerSignatureSection2"
        Me.imgEmployerSignatureSection2.Size = New System.Drawing.Size(65, 46)
        Me.imgEmployerSignatureSection2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgEmployerSignatureSection2.TabIndex = 80
        Me.imgEmployerSignatureSection2.TabStop = False
        '
        'cmbS2SignatureAddressState
        '
        Me.cmbS2SignatureAddressState.Enabled = False
        Me.cmbS2SignatureAddressState.FormattingEnabled = True
        Me.cmbS2SignatureAddressState.Location = New System.Drawing.Point(576, 483)
        Me.cmbS2SignatureAddressState.Name = "cmbS2SignatureAddressState"
        Me.cmbS2SignatureAddressState.Size = New System.Drawing.Size(129, 21)
        Me.cmbS2SignatureAddressState.TabIndex = 31
        '
        'Label93
        '
        Me.Label93.AutoSize = True
        Me.Label93.Location = New System.Drawing.Point(441, 468)
        Me.Label93.Name = "Label93"
        Me.Label93.Size = New System.Drawing.Size(68, 13)
        Me.Label93.TabIndex = 78
        Me.Label93.Text = "City or Town"
        '
        'Label94
        '
        Me.Label94.AutoSize = True
        Me.Label94.Location = New System.Drawing.Point(708, 467)
        Me.Label94.Name = "Label94"
        Me.Label94.Size = New System.Drawing.Size(49, 13)
        Me.Label94.TabIndex = 77
        Me.Label94.Text = "Zip Code"
        '
        'Label95
        '
        Me.Label95.AutoSize = True
        Me.Label95.Location = New System.Drawing.Point(573, 467)
        Me.Label95.Name = "Label95"
        Me.Label95.Size = New System.Drawing.Size(33, 13)
        Me.Label95.TabIndex = 76
        Me.Label95.Text = "State"
        '
        'txtS2SignatureAddressZipCode
        '
        Me.txtS2SignatureAddressZipCode.Location = New System.Drawing.Point(711, 483)
        Me.txtS2SignatureAddressZipCode.Name = "txtS2SignatureAddressZipCode"
        Me.txtS2SignatureAddressZipCode.ReadOnly = True
        Me.txtS2SignatureAddressZipCode.Size = New System.Drawing.Size(67, 21)
        Me.txtS2SignatureAddressZipCode.TabIndex = 32
        '
        'txtS2SignatureAddressCity
        '
        Me.txtS2SignatureAddressCity.Location = New System.Drawing.Point(444, 484)
        Me.txtS2SignatureAddressCity.Name = "txtS2SignatureAddressCity"
        Me.txtS2SignatureAddressCity.ReadOnly = True
        Me.txtS2SignatureAddressCity.Size = New System.Drawing.Size(126, 21)
        Me.txtS2SignatureAddressCity.TabIndex = 30
        '
        'txtS2SignatureAddressStreetNameNo
        '
        Me.txtS2SignatureAddressStreetNameNo.Location = New System.Drawing.Point(8, 484)
        Me.txtS2SignatureAddressStreetNameNo.Multiline = True
        Me.txtS2SignatureAddressStreetNameNo.Name = "txtS2SignatureAddressStreetNameNo"
        Me.txtS2SignatureAddressStreetNameNo.ReadOnly = True
        Me.txtS2SignatureAddressStreetNameNo.Size = New System.Drawing.Size(430, 20)
        Me.txtS2SignatureAddressStreetNameNo.TabIndex = 29
        '
        'Label96
        '
        Me.Label96.AutoSize = True
        Me.Label96.Location = New System.Drawing.Point(5, 468)
        Me.Label96.Name = "Label96"
        Me.Label96.Size = New System.Drawing.Size(353, 13)
        Me.Label96.TabIndex = 69
        Me.Label96.Text = "Employer's Business or Organization Address (Street Number and Name)"
        '
        'Label97
        '
        Me.Label97.AutoSize = True
        Me.Label97.Location = New System.Drawing.Point(7, 125)
        Me.Label97.Name = "Label97"
        Me.Label97.Size = New System.Drawing.Size(126, 13)
        Me.Label97.TabIndex = 64
        Me.Label97.Text = "Expiration Date (if any) :"
        '
        'Label98
        '
        Me.Label98.AutoSize = True
        Me.Label98.Location = New System.Drawing.Point(7, 101)
        Me.Label98.Name = "Label98"
        Me.Label98.Size = New System.Drawing.Size(73, 13)
        Me.Label98.TabIndex = 63
        Me.Label98.Text = "Document # :"
        '
        'Label99
        '
        Me.Label99.AutoSize = True
        Me.Label99.Location = New System.Drawing.Point(7, 78)
        Me.Label99.Name = "Label99"
        Me.Label99.Size = New System.Drawing.Size(96, 13)
        Me.Label99.TabIndex = 62
        Me.Label99.Text = "Issuing Authority :"
        '
        'Label100
        '
        Me.Label100.AutoSize = True
        Me.Label100.Location = New System.Drawing.Point(7, 54)
        Me.Label100.Name = "Label100"
        Me.Label100.Size = New System.Drawing.Size(85, 13)
        Me.Label100.TabIndex = 61
        Me.Label100.Text = "Document Title :"
        '
        'chkListBC
        '
        Me.chkListBC.AutoSize = True
        Me.chkListBC.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkListBC.Location = New System.Drawing.Point(532, 19)
        Me.chkListBC.Name = "chkListBC"
        Me.chkListBC.Size = New System.Drawing.Size(105, 17)
        Me.chkListBC.TabIndex = 60
        Me.chkListBC.Text = "List B && List C"
        Me.chkListBC.UseVisualStyleBackColor = True
        '
        'gbListBC
        '
        Me.gbListBC.Controls.Add(Me.cmbs2CIssuingAuth)
        Me.gbListBC.Controls.Add(Me.cmbs2BIssuingAuth)
        Me.gbListBC.Controls.Add(Me.txts2CDocumentNo)
        Me.gbListBC.Controls.Add(Me.cmbs2CDocumentTitle)
        Me.gbListBC.Controls.Add(Me.cmbs2BDocumentTitle)
        Me.gbListBC.Controls.Add(Me.btnClickListBC)
        Me.gbListBC.Controls.Add(Me.dtps2CExpirationDate)
        Me.gbListBC.Controls.Add(Me.dtps2BExpirationDate)
        Me.gbListBC.Controls.Add(Me.txts2BDocumentNo)
        Me.gbListBC.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbListBC.Location = New System.Drawing.Point(373, 38)
        Me.gbListBC.Name = "gbListBC"
        Me.gbListBC.Size = New System.Drawing.Size(405, 154)
        Me.gbListBC.TabIndex = 59
        Me.gbListBC.TabStop = False
        '
        'cmbs2CIssuingAuth
        '
        Me.cmbs2CIssuingAuth.FormattingEnabled = True
        Me.cmbs2CIssuingAuth.Location = New System.Drawing.Point(221, 36)
        Me.cmbs2CIssuingAuth.Name = "cmbs2CIssuingAuth"
        Me.cmbs2CIssuingAuth.Size = New System.Drawing.Size(168, 21)
        Me.cmbs2CIssuingAuth.TabIndex = 24
        '
        'cmbs2BIssuingAuth
        '
        Me.cmbs2BIssuingAuth.FormattingEnabled = True
        Me.cmbs2BIssuingAuth.Location = New System.Drawing.Point(13, 36)
        Me.cmbs2BIssuingAuth.Name = "cmbs2BIssuingAuth"
        Me.cmbs2BIssuingAuth.Size = New System.Drawing.Size(168, 21)
        Me.cmbs2BIssuingAuth.TabIndex = 23
        '
        'txts2CDocumentNo
        '
        Me.txts2CDocumentNo.Location = New System.Drawing.Point(221, 60)
        Me.txts2CDocumentNo.Name = "txts2CDocumentNo"
        Me.txts2CDocumentNo.Size = New System.Drawing.Size(168, 20)
        Me.txts2CDocumentNo.TabIndex = 20
        '
        'cmbs2CDocumentTitle
        '
        Me.cmbs2CDocumentTitle.FormattingEnabled = True
        Me.cmbs2CDocumentTitle.Location = New System.Drawing.Point(221, 13)
        Me.cmbs2CDocumentTitle.Name = "cmbs2CDocumentTitle"
        Me.cmbs2CDocumentTitle.Size = New System.Drawing.Size(168, 21)
        Me.cmbs2CDocumentTitle.TabIndex = 18
        '
        'cmbs2BDocumentTitle
        '
        Me.cmbs2BDocumentTitle.FormattingEnabled = True
        Me.cmbs2BDocumentTitle.Location = New System.Drawing.Point(13, 13)
        Me.cmbs2BDocumentTitle.Name = "cmbs2BDocumentTitle"
        Me.cmbs2BDocumentTitle.Size = New System.Drawing.Size(168, 21)
        Me.cmbs2BDocumentTitle.TabIndex = 14
        '
        'btnClickListBC
        '
        Me.btnClickListBC.Location = New System.Drawing.Point(125, 110)
        Me.btnClickListBC.Name = "btnClickListBC"
        Me.btnClickListBC.Size = New System.Drawing.Size(168, 23)
        Me.btnClickListBC.TabIndex = 22
        Me.btnClickListBC.Text = "Take Picture Of Document"
        Me.btnClickListBC.UseVisualStyleBackColor = True
        '
        'dtps2CExpirationDate
        '
        Me.dtps2CExpirationDate.CustomFormat = "MM/dd/yyyy"
        Me.dtps2CExpirationDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtps2CExpirationDate.Location = New System.Drawing.Point(221, 83)
        Me.dtps2CExpirationDate.Name = "dtps2CExpirationDate"
        Me.dtps2CExpirationDate.Size = New System.Drawing.Size(108, 20)
        Me.dtps2CExpirationDate.TabIndex = 21
        '
        'dtps2BExpirationDate
        '
        Me.dtps2BExpirationDate.CustomFormat = "MM/dd/yyyy"
        Me.dtps2BExpirationDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtps2BExpirationDate.Location = New System.Drawing.Point(13, 83)
        Me.dtps2BExpirationDate.Name = "dtps2BExpirationDate"
        Me.dtps2BExpirationDate.Size = New System.Drawing.Size(108, 20)
        Me.dtps2BExpirationDate.TabIndex = 17
        '
        'txts2BDocumentNo
        '
        Me.txts2BDocumentNo.Location = New System.Drawing.Point(13, 60)
        Me.txts2BDocumentNo.Name = "txts2BDocumentNo"
        Me.txts2BDocumentNo.Size = New System.Drawing.Size(168, 20)
        Me.txts2BDocumentNo.TabIndex = 16
        '
        'chkListA
        '
        Me.chkListA.AutoSize = True
        Me.chkListA.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkListA.Location = New System.Drawing.Point(235, 23)
        Me.chkListA.Name = "chkListA"
        Me.chkListA.Size = New System.Drawing.Size(58, 17)
        Me.chkListA.TabIndex = 58
        Me.chkListA.Text = "List A"
        Me.chkListA.UseVisualStyleBackColor = True
        '
        'gbListA
        '
        Me.gbListA.Controls.Add(Me.cmbs2AIssuingAuth3)
        Me.gbListA.Controls.Add(Me.cmbs2AIssuingAuth2)
        Me.gbListA.Controls.Add(Me.cmbs2AIssuingAuth1)
        Me.gbListA.Controls.Add(Me.cmbs2ADocumentTitle3)
        Me.gbListA.Controls.Add(Me.btnClickListA)
        Me.gbListA.Controls.Add(Me.dtps2AExpirationDate3)
        Me.gbListA.Controls.Add(Me.txts2ADocumentNo3)
        Me.gbListA.Controls.Add(Me.cmbs2ADocumentTitle2)
        Me.gbListA.Controls.Add(Me.cmbs2ADocumentTitle1)
        Me.gbListA.Controls.Add(Me.dtps2AExpirationDate2)
        Me.gbListA.Controls.Add(Me.dtps2AExpirationDate1)
        Me.gbListA.Controls.Add(Me.txts2ADocumentNo2)
        Me.gbListA.Controls.Add(Me.txts2ADocumentNo1)
        Me.gbListA.Location = New System.Drawing.Point(154, 38)
        Me.gbListA.Name = "gbListA"
        Me.gbListA.Size = New System.Drawing.Size(202, 333)
        Me.gbListA.TabIndex = 57
        Me.gbListA.TabStop = False
        '
        'cmbs2AIssuingAuth3
        '
        Me.cmbs2AIssuingAuth3.FormattingEnabled = True
        Me.cmbs2AIssuingAuth3.Location = New System.Drawing.Point(17, 232)
        Me.cmbs2AIssuingAuth3.Name = "cmbs2AIssuingAuth3"
        Me.cmbs2AIssuingAuth3.Size = New System.Drawing.Size(168, 21)
        Me.cmbs2AIssuingAuth3.TabIndex = 16
        '
        'cmbs2AIssuingAuth2
        '
        Me.cmbs2AIssuingAuth2.FormattingEnabled = True
        Me.cmbs2AIssuingAuth2.Location = New System.Drawing.Point(17, 134)
        Me.cmbs2AIssuingAuth2.Name = "cmbs2AIssuingAuth2"
        Me.cmbs2AIssuingAuth2.Size = New System.Drawing.Size(168, 21)
        Me.cmbs2AIssuingAuth2.TabIndex = 15
        '
        'cmbs2AIssuingAuth1
        '
        Me.cmbs2AIssuingAuth1.FormattingEnabled = True
        Me.cmbs2AIssuingAuth1.Location = New System.Drawing.Point(18, 36)
        Me.cmbs2AIssuingAuth1.Name = "cmbs2AIssuingAuth1"
        Me.cmbs2AIssuingAuth1.Size = New System.Drawing.Size(168, 21)
        Me.cmbs2AIssuingAuth1.TabIndex = 14
        '
        'cmbs2ADocumentTitle3
        '
        Me.cmbs2ADocumentTitle3.FormattingEnabled = True
        Me.cmbs2ADocumentTitle3.Location = New System.Drawing.Point(17, 208)
        Me.cmbs2ADocumentTitle3.Name = "cmbs2ADocumentTitle3"
        Me.cmbs2ADocumentTitle3.Size = New System.Drawing.Size(168, 21)
        Me.cmbs2ADocumentTitle3.TabIndex = 9
        '
        'btnClickListA
        '
        Me.btnClickListA.Location = New System.Drawing.Point(17, 301)
        Me.btnClickListA.Name = "btnClickListA"
        Me.btnClickListA.Size = New System.Drawing.Size(168, 23)
        Me.btnClickListA.TabIndex = 13
        Me.btnClickListA.Text = "Take Picture Of Document"
        Me.btnClickListA.UseVisualStyleBackColor = True
        '
        'dtps2AExpirationDate3
        '
        Me.dtps2AExpirationDate3.CustomFormat = "MM/dd/yyyy"
        Me.dtps2AExpirationDate3.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtps2AExpirationDate3.Location = New System.Drawing.Point(17, 278)
        Me.dtps2AExpirationDate3.Name = "dtps2AExpirationDate3"
        Me.dtps2AExpirationDate3.Size = New System.Drawing.Size(108, 21)
        Me.dtps2AExpirationDate3.TabIndex = 12
        '
        'txts2ADocumentNo3
        '
        Me.txts2ADocumentNo3.Location = New System.Drawing.Point(17, 255)
        Me.txts2ADocumentNo3.Name = "txts2ADocumentNo3"
        Me.txts2ADocumentNo3.Size = New System.Drawing.Size(168, 21)
        Me.txts2ADocumentNo3.TabIndex = 11
        '
        'cmbs2ADocumentTitle2
        '
        Me.cmbs2ADocumentTitle2.FormattingEnabled = True
        Me.cmbs2ADocumentTitle2.Location = New System.Drawing.Point(17, 111)
        Me.cmbs2ADocumentTitle2.Name = "cmbs2ADocumentTitle2"
        Me.cmbs2ADocumentTitle2.Size = New System.Drawing.Size(168, 21)
        Me.cmbs2ADocumentTitle2.TabIndex = 5
        '
        'cmbs2ADocumentTitle1
        '
        Me.cmbs2ADocumentTitle1.FormattingEnabled = True
        Me.cmbs2ADocumentTitle1.Location = New System.Drawing.Point(18, 13)
        Me.cmbs2ADocumentTitle1.Name = "cmbs2ADocumentTitle1"
        Me.cmbs2ADocumentTitle1.Size = New System.Drawing.Size(168, 21)
        Me.cmbs2ADocumentTitle1.TabIndex = 1
        '
        'dtps2AExpirationDate2
        '
        Me.dtps2AExpirationDate2.CustomFormat = "MM/dd/yyyy"
        Me.dtps2AExpirationDate2.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtps2AExpirationDate2.Location = New System.Drawing.Point(17, 181)
        Me.dtps2AExpirationDate2.Name = "dtps2AExpirationDate2"
        Me.dtps2AExpirationDate2.Size = New System.Drawing.Size(108, 21)
        Me.dtps2AExpirationDate2.TabIndex = 8
        '
        'dtps2AExpirationDate1
        '
        Me.dtps2AExpirationDate1.CustomFormat = "MM/dd/yyyy"
        Me.dtps2AExpirationDate1.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtps2AExpirationDate1.Location = New System.Drawing.Point(18, 83)
        Me.dtps2AExpirationDate1.Name = "dtps2AExpirationDate1"
        Me.dtps2AExpirationDate1.Size = New System.Drawing.Size(108, 21)
        Me.dtps2AExpirationDate1.TabIndex = 4
        '
        'txts2ADocumentNo2
        '
        Me.txts2ADocumentNo2.Location = New System.Drawing.Point(17, 158)
        Me.txts2ADocumentNo2.Name = "txts2ADocumentNo2"
        Me.txts2ADocumentNo2.Size = New System.Drawing.Size(168, 21)
        Me.txts2ADocumentNo2.TabIndex = 7
        '
        'txts2ADocumentNo1
        '
        Me.txts2ADocumentNo1.Location = New System.Drawing.Point(18, 60)
        Me.txts2ADocumentNo1.Name = "txts2ADocumentNo1"
        Me.txts2ADocumentNo1.Size = New System.Drawing.Size(168, 21)
        Me.txts2ADocumentNo1.TabIndex = 3
        '
        'dtpS2SignatureDate
        '
        Me.dtpS2SignatureDate.CustomFormat = "MM/dd/yyyy"
        Me.dtpS2SignatureDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpS2SignatureDate.Location = New System.Drawing.Point(330, 406)
        Me.dtpS2SignatureDate.Name = "dtpS2SignatureDate"
        Me.dtpS2SignatureDate.Size = New System.Drawing.Size(108, 21)
        Me.dtpS2SignatureDate.TabIndex = 24
        '
        'Label102
        '
        Me.Label102.AutoSize = True
        Me.Label102.Location = New System.Drawing.Point(327, 390)
        Me.Label102.Name = "Label102"
        Me.Label102.Size = New System.Drawing.Size(101, 13)
        Me.Label102.TabIndex = 55
        Me.Label102.Text = "Date (mm/dd/yyyy)"
        '
        'txtS2SignatureTitle
        '
        Me.txtS2SignatureTitle.Location = New System.Drawing.Point(444, 406)
        Me.txtS2SignatureTitle.Name = "txtS2SignatureTitle"
        Me.txtS2SignatureTitle.ReadOnly = True
        Me.txtS2SignatureTitle.Size = New System.Drawing.Size(334, 21)
        Me.txtS2SignatureTitle.TabIndex = 25
        '
        'Label103
        '
        Me.Label103.AutoSize = True
        Me.Label103.Location = New System.Drawing.Point(441, 390)
        Me.Label103.Name = "Label103"
        Me.Label103.Size = New System.Drawing.Size(232, 13)
        Me.Label103.TabIndex = 53
        Me.Label103.Text = "Title of Employer or Authorized Representative"
        '
        'txtS2SignaturePrintNameLast
        '
        Me.txtS2SignaturePrintNameLast.Location = New System.Drawing.Point(9, 445)
        Me.txtS2SignaturePrintNameLast.Name = "txtS2SignaturePrintNameLast"
        Me.txtS2SignaturePrintNameLast.ReadOnly = True
        Me.txtS2SignaturePrintNameLast.Size = New System.Drawing.Size(239, 21)
        Me.txtS2SignaturePrintNameLast.TabIndex = 26
        '
        'Label104
        '
        Me.Label104.AutoSize = True
        Me.Label104.Location = New System.Drawing.Point(7, 429)
        Me.Label104.Name = "Label104"
        Me.Label104.Size = New System.Drawing.Size(64, 13)
        Me.Label104.TabIndex = 51
        Me.Label104.Text = "Last Name :"
        '
        'txtS2SignatureAddressName
        '
        Me.txtS2SignatureAddressName.Location = New System.Drawing.Point(444, 445)
        Me.txtS2SignatureAddressName.Name = "txtS2SignatureAddressName"
        Me.txtS2SignatureAddressName.ReadOnly = True
        Me.txtS2SignatureAddressName.Size = New System.Drawing.Size(334, 21)
        Me.txtS2SignatureAddressName.TabIndex = 28
        '
        'Label105
        '
        Me.Label105.AutoSize = True
        Me.Label105.Location = New System.Drawing.Point(441, 429)
        Me.Label105.Name = "Label105"
        Me.Label105.Size = New System.Drawing.Size(209, 13)
        Me.Label105.TabIndex = 49
        Me.Label105.Text = "Employer's Business or Organization Name"
        '
        'Label106
        '
        Me.Label106.AutoSize = True
        Me.Label106.Location = New System.Drawing.Point(7, 381)
        Me.Label106.Name = "Label106"
        Me.Label106.Size = New System.Drawing.Size(258, 13)
        Me.Label106.TabIndex = 47
        Me.Label106.Text = "Signature of Employer or Authorized Representative"
        '
        'dtps2CertificationDate
        '
        Me.dtps2CertificationDate.CustomFormat = "MM/dd/yyyy"
        Me.dtps2CertificationDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtps2CertificationDate.Location = New System.Drawing.Point(680, 320)
        Me.dtps2CertificationDate.Name = "dtps2CertificationDate"
        Me.dtps2CertificationDate.Size = New System.Drawing.Size(98, 21)
        Me.dtps2CertificationDate.TabIndex = 23
        '
        'Label107
        '
        Me.Label107.AutoSize = True
        Me.Label107.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label107.Location = New System.Drawing.Point(362, 323)
        Me.Label107.Name = "Label107"
        Me.Label107.Size = New System.Drawing.Size(321, 13)
        Me.Label107.TabIndex = 43
        Me.Label107.Text = "The employee's first day of employment (mm/dd/yyyy):  "
        '
        'Label108
        '
        Me.Label108.AutoSize = True
        Me.Label108.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label108.Location = New System.Drawing.Point(363, 301)
        Me.Label108.Name = "Label108"
        Me.Label108.Size = New System.Drawing.Size(95, 17)
        Me.Label108.TabIndex = 42
        Me.Label108.Text = "Certification"
        '
        'Label109
        '
        Me.Label109.AutoSize = True
        Me.Label109.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label109.Location = New System.Drawing.Point(353, 23)
        Me.Label109.Name = "Label109"
        Me.Label109.Size = New System.Drawing.Size(25, 13)
        Me.Label109.TabIndex = 30
        Me.Label109.Text = "OR"
        '
        'Label110
        '
        Me.Label110.AutoSize = True
        Me.Label110.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label110.Location = New System.Drawing.Point(6, 4)
        Me.Label110.Name = "Label110"
        Me.Label110.Size = New System.Drawing.Size(328, 17)
        Me.Label110.TabIndex = 1
        Me.Label110.Text = "Section 2. Employer Review and Verification"
        '
        'tabSection3
        '
        Me.tabSection3.Appearance.Header.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.tabSection3.Appearance.Header.Options.UseFont = True
        Me.tabSection3.Appearance.PageClient.BackColor = System.Drawing.Color.White
        Me.tabSection3.Appearance.PageClient.Options.UseBackColor = True
        Me.tabSection3.Controls.Add(Me.txtS3PrintNameOfEmployer)
        Me.tabSection3.Controls.Add(Me.Label111)
        Me.tabSection3.Controls.Add(Me.txtS3NewNameMiddle)
        Me.tabSection3.Controls.Add(Me.Label112)
        Me.tabSection3.Controls.Add(Me.txtS3NewNameFirst)
        Me.tabSection3.Controls.Add(Me.Label113)
        Me.tabSection3.Controls.Add(Me.Label114)
        Me.tabSection3.Controls.Add(Me.dtpS3SignatureDate)
        Me.tabSection3.Controls.Add(Me.Label115)
        Me.tabSection3.Controls.Add(Me.Label116)
        Me.tabSection3.Controls.Add(Me.Label117)
        Me.tabSection3.Controls.Add(Me.dtpS3ExpirationDate)
        Me.tabSection3.Controls.Add(Me.Label118)
        Me.tabSection3.Controls.Add(Me.txtS3DocumentNo)
        Me.tabSection3.Controls.Add(Me.txtS3DocumentTitle)
        Me.tabSection3.Controls.Add(Me.txtS3NewNameLast)
        Me.tabSection3.Controls.Add(Me.Label119)
        Me.tabSection3.Controls.Add(Me.Label120)
        Me.tabSection3.Controls.Add(Me.Label121)
        Me.tabSection3.Controls.Add(Me.dtpS3DateOfRehire)
        Me.tabSection3.Controls.Add(Me.Label122)
        Me.tabSection3.Controls.Add(Me.Label123)
        Me.tabSection3.Controls.Add(Me.Label124)
        Me.tabSection3.Controls.Add(Me.imgEmployerSignatureSection3)
        Me.tabSection3.Name = "tabSection3"
        Me.tabSection3.Size = New System.Drawing.Size(870, 537)
        Me.tabSection3.Text = "Section 3"
        '
        'txtS3PrintNameOfEmployer
        '
        Me.txtS3PrintNameOfEmployer.Location = New System.Drawing.Point(416, 249)
        Me.txtS3PrintNameOfEmployer.Name = "txtS3PrintNameOfEmployer"
        Me.txtS3PrintNameOfEmployer.ReadOnly = True
        Me.txtS3PrintNameOfEmployer.Size = New System.Drawing.Size(339, 21)
        Me.txtS3PrintNameOfEmployer.TabIndex = 9
        '
        'Label111
        '
        Me.Label111.AutoSize = True
        Me.Label111.Location = New System.Drawing.Point(413, 233)
        Me.Label111.Name = "Label111"
        Me.Label111.Size = New System.Drawing.Size(268, 13)
        Me.Label111.TabIndex = 55
        Me.Label111.Text = "Print Name of Employer or Authorized Representative:"
        '
        'txtS3NewNameMiddle
        '
        Me.txtS3NewNameMiddle.Location = New System.Drawing.Point(482, 51)
        Me.txtS3NewNameMiddle.Name = "txtS3NewNameMiddle"
        Me.txtS3NewNameMiddle.Size = New System.Drawing.Size(92, 21)
        Me.txtS3NewNameMiddle.TabIndex = 3
        '
        'Label112
        '
        Me.Label112.AutoSize = True
        Me.Label112.Location = New System.Drawing.Point(479, 35)
        Me.Label112.Name = "Label112"
        Me.Label112.Size = New System.Drawing.Size(66, 26)
        Me.Label112.TabIndex = 45
        Me.Label112.Text = "Middle Initial" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & " " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'txtS3NewNameFirst
        '
        Me.txtS3NewNameFirst.Location = New System.Drawing.Point(276, 51)
        Me.txtS3NewNameFirst.Name = "txtS3NewNameFirst"
        Me.txtS3NewNameFirst.Size = New System.Drawing.Size(200, 21)
        Me.txtS3NewNameFirst.TabIndex = 2
        '
        'Label113
        '
        Me.Label113.AutoSize = True
        Me.Label113.Location = New System.Drawing.Point(273, 35)
        Me.Label113.Name = "Label113"
        Me.Label113.Size = New System.Drawing.Size(126, 13)
        Me.Label113.TabIndex = 43
        Me.Label113.Text = "First Name (Given Name)"
        '
        'Label114
        '
        Me.Label114.AutoSize = True
        Me.Label114.Location = New System.Drawing.Point(296, 14)
        Me.Label114.Name = "Label114"
        Me.Label114.Size = New System.Drawing.Size(356, 13)
        Me.Label114.TabIndex = 42
        Me.Label114.Text = "(To be completed and signed by employer or authorized representative.)"
        '
        'dtpS3SignatureDate
        '
        Me.dtpS3SignatureDate.CustomFormat = "MM/dd/yyyy"
        Me.dtpS3SignatureDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpS3SignatureDate.Location = New System.Drawing.Point(281, 248)
        Me.dtpS3SignatureDate.Name = "dtpS3SignatureDate"
        Me.dtpS3SignatureDate.Size = New System.Drawing.Size(108, 21)
        Me.dtpS3SignatureDate.TabIndex = 8
        '
        'Label115
        '
        Me.Label115.AutoSize = True
        Me.Label115.Location = New System.Drawing.Point(278, 232)
        Me.Label115.Name = "Label115"
        Me.Label115.Size = New System.Drawing.Size(120, 13)
        Me.Label115.TabIndex = 39
        Me.Label115.Text = "Date (Month/Day/Year)"
        '
        'Label116
        '
        Me.Label116.AutoSize = True
        Me.Label116.Location = New System.Drawing.Point(12, 232)
        Me.Label116.Name = "Label116"
        Me.Label116.Size = New System.Drawing.Size(258, 13)
        Me.Label116.TabIndex = 38
        Me.Label116.Text = "Signature of Employer or Authorized Representative"
        '
        'Label117
        '
        Me.Label117.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label117.Location = New System.Drawing.Point(12, 194)
        Me.Label117.Name = "Label117"
        Me.Label117.Size = New System.Drawing.Size(767, 38)
        Me.Label117.TabIndex = 37
        Me.Label117.Text = resources.GetString("Label117.Text")
        '
        'dtpS3ExpirationDate
        '
        Me.dtpS3ExpirationDate.CustomFormat = "MM/dd/yyyy"
        Me.dtpS3ExpirationDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpS3ExpirationDate.Location = New System.Drawing.Point(578, 134)
        Me.dtpS3ExpirationDate.Name = "dtpS3ExpirationDate"
        Me.dtpS3ExpirationDate.Size = New System.Drawing.Size(109, 21)
        Me.dtpS3ExpirationDate.TabIndex = 7
        '
        'Label118
        '
        Me.Label118.AutoSize = True
        Me.Label118.Location = New System.Drawing.Point(576, 117)
        Me.Label118.Name = "Label118"
        Me.Label118.Size = New System.Drawing.Size(123, 13)
        Me.Label118.TabIndex = 35
    End Sub
End Class
