Partial Class frmSetting
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart6()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSetting))
        '
        'chkUseFarm
        '
        Me.chkUseFarm.Text = "Use Farm - WelmeRia Custom"
        Me.chkUseFarm.UseVisualStyleBackColor = True
        '
        'chkBlankForSection3
        '
        Me.chkBlankForSection3.AutoSize = True
        Me.chkBlankForSection3.Location = New System.Drawing.Point(520, 44)
        Me.chkBlankForSection3.Name = "chkBlankForSection3"
        Me.chkBlankForSection3.Size = New System.Drawing.Size(119, 17)
        Me.chkBlankForSection3.TabIndex = 123
        Me.chkBlankForSection3.Text = "Blank For Section 3"
        Me.chkBlankForSection3.UseVisualStyleBackColor = True
        '
        'chkNotUseNAForSection2
        '
        Me.chkNotUseNAForSection2.AutoSize = True
        Me.chkNotUseNAForSection2.Location = New System.Drawing.Point(487, 68)
        Me.chkNotUseNAForSection2.Name = "chkNotUseNAForSection2"
        Me.chkNotUseNAForSection2.Size = New System.Drawing.Size(152, 17)
        Me.chkNotUseNAForSection2.TabIndex = 121
        Me.chkNotUseNAForSection2.Text = "Not use N/A For Section 2"
        Me.chkNotUseNAForSection2.UseVisualStyleBackColor = True
        '
        'chkCreateMrgOnSave
        '
        Me.chkCreateMrgOnSave.AutoSize = True
        Me.chkCreateMrgOnSave.Location = New System.Drawing.Point(526, 257)
        Me.chkCreateMrgOnSave.Name = "chkCreateMrgOnSave"
        Me.chkCreateMrgOnSave.Size = New System.Drawing.Size(121, 17)
        Me.chkCreateMrgOnSave.TabIndex = 119
        Me.chkCreateMrgOnSave.Text = "Create Mrg on Save"
        Me.chkCreateMrgOnSave.UseVisualStyleBackColor = True
        '
        'chkDontAutoCreateMrg
        '
        Me.chkDontAutoCreateMrg.AutoSize = True
        Me.chkDontAutoCreateMrg.Location = New System.Drawing.Point(526, 234)
        Me.chkDontAutoCreateMrg.Name = "chkDontAutoCreateMrg"
        Me.chkDontAutoCreateMrg.Size = New System.Drawing.Size(131, 17)
        Me.chkDontAutoCreateMrg.TabIndex = 118
        Me.chkDontAutoCreateMrg.Text = "Don't Auto Create Mrg"
        Me.chkDontAutoCreateMrg.UseVisualStyleBackColor = True
        '
        'chkEmployeeNoOnForms
        '
        Me.chkEmployeeNoOnForms.AutoSize = True
        Me.chkEmployeeNoOnForms.Location = New System.Drawing.Point(344, 294)
        Me.chkEmployeeNoOnForms.Name = "chkEmployeeNoOnForms"
        Me.chkEmployeeNoOnForms.Size = New System.Drawing.Size(103, 17)
        Me.chkEmployeeNoOnForms.TabIndex = 117
        Me.chkEmployeeNoOnForms.Text = "Emp # on Forms"
        Me.chkEmployeeNoOnForms.UseVisualStyleBackColor = True
        '
        'chkHidePrintMultiBadge
        '
        Me.chkHidePrintMultiBadge.AutoSize = True
        Me.chkHidePrintMultiBadge.Location = New System.Drawing.Point(344, 274)
        Me.chkHidePrintMultiBadge.Name = "chkHidePrintMultiBadge"
        Me.chkHidePrintMultiBadge.Size = New System.Drawing.Size(131, 17)
        Me.chkHidePrintMultiBadge.TabIndex = 116
        Me.chkHidePrintMultiBadge.Text = "Hide Print Multi Badge"
        Me.chkHidePrintMultiBadge.UseVisualStyleBackColor = True
        '
        'chkUsePadding
        '
        Me.chkUsePadding.AutoSize = True
        Me.chkUsePadding.Location = New System.Drawing.Point(344, 254)
        Me.chkUsePadding.Name = "chkUsePadding"
        Me.chkUsePadding.Size = New System.Drawing.Size(136, 17)
        Me.chkUsePadding.TabIndex = 115
        Me.chkUsePadding.Text = "Use Padding for Emp #"
        Me.chkUsePadding.UseVisualStyleBackColor = True
        '
        'chkExportCrew
        '
        Me.chkExportCrew.AutoSize = True
        Me.chkExportCrew.Location = New System.Drawing.Point(344, 234)
        Me.chkExportCrew.Name = "chkExportCrew"
        Me.chkExportCrew.Size = New System.Drawing.Size(83, 17)
        Me.chkExportCrew.TabIndex = 114
        Me.chkExportCrew.Text = "Export Crew"
        Me.chkExportCrew.UseVisualStyleBackColor = True
        '
        'Label227
        '
        Me.Label227.AutoSize = True
        Me.Label227.Location = New System.Drawing.Point(431, 186)
        Me.Label227.Name = "Label227"
        Me.Label227.Size = New System.Drawing.Size(112, 13)
        Me.Label227.TabIndex = 113
        Me.Label227.Text = "Default Working State"
        '
        'txtDefaultWorkingState
        '
        Me.txtDefaultWorkingState.Location = New System.Drawing.Point(434, 202)
        Me.txtDefaultWorkingState.Name = "txtDefaultWorkingState"
        Me.txtDefaultWorkingState.Size = New System.Drawing.Size(213, 20)
        Me.txtDefaultWorkingState.TabIndex = 112
        '
        'Label226
        '
        Me.Label226.AutoSize = True
        Me.Label226.Location = New System.Drawing.Point(431, 150)
        Me.Label226.Name = "Label226"
        Me.Label226.Size = New System.Drawing.Size(126, 13)
        Me.Label226.TabIndex = 111
        Me.Label226.Text = "Default Famous Filename"
        '
        'txtDefaultFamousFilename
        '
        Me.txtDefaultFamousFilename.Location = New System.Drawing.Point(434, 166)
        Me.txtDefaultFamousFilename.Name = "txtDefaultFamousFilename"
        Me.txtDefaultFamousFilename.Size = New System.Drawing.Size(213, 20)
        Me.txtDefaultFamousFilename.TabIndex = 110
        '
        'Label225
        '
        Me.Label225.AutoSize = True
        Me.Label225.Location = New System.Drawing.Point(341, 124)
        Me.Label225.Name = "Label225"
        Me.Label225.Size = New System.Drawing.Size(89, 13)
        Me.Label225.TabIndex = 109
        Me.Label225.Text = "Printer Document"
        '
        'txtPrinterDocument
        '
        Me.txtPrinterDocument.Location = New System.Drawing.Point(434, 121)
        Me.txtPrinterDocument.Name = "txtPrinterDocument"
        Me.txtPrinterDocument.Size = New System.Drawing.Size(213, 20)
        Me.txtPrinterDocument.TabIndex = 8
        '
        'Label224
        '
        Me.Label224.AutoSize = True
        Me.Label224.Location = New System.Drawing.Point(341, 98)
        Me.Label224.Name = "Label224"
        Me.Label224.Size = New System.Drawing.Size(71, 13)
        Me.Label224.TabIndex = 107
        Me.Label224.Text = "Printer Badge"
        '
        'txtPrinterBadge
        '
        Me.txtPrinterBadge.Location = New System.Drawing.Point(434, 95)
        Me.txtPrinterBadge.Name = "txtPrinterBadge"
        Me.txtPrinterBadge.Size = New System.Drawing.Size(213, 20)
        Me.txtPrinterBadge.TabIndex = 7
        '
        'chkNaForSection3
        '
        Me.chkNaForSection3.AutoSize = True
        Me.chkNaForSection3.Location = New System.Drawing.Point(402, 44)
        Me.chkNaForSection3.Name = "chkNaForSection3"
        Me.chkNaForSection3.Size = New System.Drawing.Size(112, 17)
        Me.chkNaForSection3.TabIndex = 105
        Me.chkNaForSection3.Text = "N/A For Section 3"
        Me.chkNaForSection3.UseVisualStyleBackColor = True
        '
        'chkDefaultTranslator
        '
        Me.chkDefaultTranslator.AutoSize = True
        Me.chkDefaultTranslator.Location = New System.Drawing.Point(278, 45)
        Me.chkDefaultTranslator.Name = "chkDefaultTranslator"
        Me.chkDefaultTranslator.Size = New System.Drawing.Size(110, 17)
        Me.chkDefaultTranslator.TabIndex = 104
        Me.chkDefaultTranslator.Text = "Default Translator"
        Me.chkDefaultTranslator.UseVisualStyleBackColor = True
        '
        'chkShowDataFromAllCompany
        '
        Me.chkShowDataFromAllCompany.AutoSize = True
        Me.chkShowDataFromAllCompany.Location = New System.Drawing.Point(402, 19)
        Me.chkShowDataFromAllCompany.Name = "chkShowDataFromAllCompany"
        Me.chkShowDataFromAllCompany.Size = New System.Drawing.Size(207, 17)
        Me.chkShowDataFromAllCompany.TabIndex = 103
        Me.chkShowDataFromAllCompany.Text = "Show data from all company / location"
        Me.chkShowDataFromAllCompany.UseVisualStyleBackColor = True
        '
        'chkBadgeTabLast
        '
        Me.chkBadgeTabLast.AutoSize = True
        Me.chkBadgeTabLast.Location = New System.Drawing.Point(278, 19)
        Me.chkBadgeTabLast.Name = "chkBadgeTabLast"
        Me.chkBadgeTabLast.Size = New System.Drawing.Size(102, 17)
        Me.chkBadgeTabLast.TabIndex = 3
        Me.chkBadgeTabLast.Text = "Badge Tab Last"
        Me.chkBadgeTabLast.UseVisualStyleBackColor = True
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(15, 144)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(124, 13)
        Me.Label27.TabIndex = 102
        Me.Label27.Text = "Report Questionaire Title"
        '
        'txtReportQuestionaireTitle
        '
        Me.txtReportQuestionaireTitle.Location = New System.Drawing.Point(18, 160)
        Me.txtReportQuestionaireTitle.Multiline = True
        Me.txtReportQuestionaireTitle.Name = "txtReportQuestionaireTitle"
        Me.txtReportQuestionaireTitle.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtReportQuestionaireTitle.Size = New System.Drawing.Size(289, 35)
        Me.txtReportQuestionaireTitle.TabIndex = 5
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(15, 202)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(143, 13)
        Me.Label23.TabIndex = 100
        Me.Label23.Text = "Archieve Directory on Server"
        Me.Label23.Visible = False
        '
        'txtDirectoryArchieveOnServer
        '
        Me.txtDirectoryArchieveOnServer.Location = New System.Drawing.Point(18, 218)
        Me.txtDirectoryArchieveOnServer.Multiline = True
        Me.txtDirectoryArchieveOnServer.Name = "txtDirectoryArchieveOnServer"
        Me.txtDirectoryArchieveOnServer.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtDirectoryArchieveOnServer.Size = New System.Drawing.Size(289, 39)
        Me.txtDirectoryArchieveOnServer.TabIndex = 6
        Me.txtDirectoryArchieveOnServer.Visible = False
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(15, 82)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(72, 13)
        Me.Label22.TabIndex = 98
        Me.Label22.Text = "FTP Directory"
        '
        'txtDirectoryOnServer
        '
        Me.txtDirectoryOnServer.Location = New System.Drawing.Point(18, 98)
        Me.txtDirectoryOnServer.Multiline = True
        Me.txtDirectoryOnServer.Name = "txtDirectoryOnServer"
        Me.txtDirectoryOnServer.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtDirectoryOnServer.Size = New System.Drawing.Size(289, 39)
        Me.txtDirectoryOnServer.TabIndex = 4
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(180, 45)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(61, 13)
        Me.Label19.TabIndex = 88
        Me.Label19.Text = "(in Minutes)"
        '
        'chkUseSession
        '
        Me.chkUseSession.AutoSize = True
        Me.chkUseSession.Location = New System.Drawing.Point(18, 19)
        Me.chkUseSession.Name = "chkUseSession"
        Me.chkUseSession.Size = New System.Drawing.Size(149, 17)
        Me.chkUseSession.TabIndex = 1
        Me.chkUseSession.Text = "Use Session for Password"
        Me.chkUseSession.UseVisualStyleBackColor = True
        '
        'txtSessionLimit
        '
        Me.txtSessionLimit.Location = New System.Drawing.Point(18, 42)
        Me.txtSessionLimit.Name = "txtSessionLimit"
        Me.txtSessionLimit.ReadOnly = True
        Me.txtSessionLimit.Size = New System.Drawing.Size(156, 20)
        Me.txtSessionLimit.TabIndex = 2
        '
        'tabOption
        '
        Me.tabOption.Controls.Add(Me.chkBlankOnSection1No1No2)
        Me.tabOption.Controls.Add(Me.chkBlankOnSection1No3)
        Me.tabOption.Controls.Add(Me.chkUsePreparerAsDefault)
        Me.tabOption.Controls.Add(Me.chkNotUseNAForSection1)
        Me.tabOption.Controls.Add(Me.chkDisableSpanishPacket)
        Me.tabOption.Controls.Add(Me.chkDisableEnglishPacket)
        Me.tabOption.Controls.Add(Me.chkInactiveMaritalStatusValidation)
        Me.tabOption.Controls.Add(Me.chkInactiveSSNValidation)
        Me.tabOption.Location = New System.Drawing.Point(4, 22)
        Me.tabOption.Name = "tabOption"
        Me.tabOption.Padding = New System.Windows.Forms.Padding(3)
        Me.tabOption.Size = New System.Drawing.Size(664, 327)
        Me.tabOption.TabIndex = 3
        Me.tabOption.Text = "Option"
        Me.tabOption.UseVisualStyleBackColor = True
        '
        'chkUsePreparerAsDefault
        '
        Me.chkUsePreparerAsDefault.AutoSize = True
        Me.chkUsePreparerAsDefault.Location = New System.Drawing.Point(21, 130)
        Me.chkUsePreparerAsDefault.Name = "chkUsePreparerAsDefault"
        Me.chkUsePreparerAsDefault.Size = New System.Drawing.Size(139, 17)
        Me.chkUsePreparerAsDefault.TabIndex = 128
        Me.chkUsePreparerAsDefault.Text = "Use Preparer as Default"
        Me.chkUsePreparerAsDefault.UseVisualStyleBackColor = True
        '
        'chkNotUseNAForSection1
        '
        Me.chkNotUseNAForSection1.AutoSize = True
        Me.chkNotUseNAForSection1.Location = New System.Drawing.Point(21, 107)
        Me.chkNotUseNAForSection1.Name = "chkNotUseNAForSection1"
        Me.chkNotUseNAForSection1.Size = New System.Drawing.Size(154, 17)
        Me.chkNotUseNAForSection1.TabIndex = 127
        Me.chkNotUseNAForSection1.Text = "Not Use N/A For Section 1"
        Me.chkNotUseNAForSection1.UseVisualStyleBackColor = True
        '
        'chkDisableSpanishPacket
        '
        Me.chkDisableSpanishPacket.AutoSize = True
        Me.chkDisableSpanishPacket.Location = New System.Drawing.Point(21, 84)
        Me.chkDisableSpanishPacket.Name = "chkDisableSpanishPacket"
        Me.chkDisableSpanishPacket.Size = New System.Drawing.Size(139, 17)
        Me.chkDisableSpanishPacket.TabIndex = 126
        Me.chkDisableSpanishPacket.Text = "Disable Spanish Packet"
        Me.chkDisableSpanishPacket.UseVisualStyleBackColor = True
        '
        'chkDisableEnglishPacket
        '
        Me.chkDisableEnglishPacket.AutoSize = True
        Me.chkDisableEnglishPacket.Location = New System.Drawing.Point(21, 61)
        Me.chkDisableEnglishPacket.Name = "chkDisableEnglishPacket"
        Me.chkDisableEnglishPacket.Size = New System.Drawing.Size(135, 17)
        Me.chkDisableEnglishPacket.TabIndex = 125
        Me.chkDisableEnglishPacket.Text = "Disable English Packet"
        Me.chkDisableEnglishPacket.UseVisualStyleBackColor = True
        '
        'chkInactiveMaritalStatusValidation
        '
        Me.chkInactiveMaritalStatusValidation.AutoSize = True
        Me.chkInactiveMaritalStatusValidation.Location = New System.Drawing.Point(21, 15)
        Me.chkInactiveMaritalStatusValidation.Name = "chkInactiveMaritalStatusValidation"
        Me.chkInactiveMaritalStatusValidation.Size = New System.Drawing.Size(177, 17)
        Me.chkInactiveMaritalStatusValidation.TabIndex = 124
        Me.chkInactiveMaritalStatusValidation.Text = "Disable Marital Status Validation"
        Me.chkInactiveMaritalStatusValidation.UseVisualStyleBackColor = True
        '
        'chkInactiveSSNValidation
        '
        Me.chkInactiveSSNValidation.AutoSize = True
        Me.chkInactiveSSNValidation.Location = New System.Drawing.Point(21, 38)
        Me.chkInactiveSSNValidation.Name = "chkInactiveSSNValidation"
        Me.chkInactiveSSNValidation.Size = New System.Drawing.Size(135, 17)
        Me.chkInactiveSSNValidation.TabIndex = 123
        Me.chkInactiveSSNValidation.Text = "Disable SSN Validation"
        Me.chkInactiveSSNValidation.UseVisualStyleBackColor = True
        '
        'btnClear
        '
        Me.btnClear.CausesValidation = False
        Me.btnClear.Location = New System.Drawing.Point(89, 619)
        Me.btnClear.Name = "btnClear"
        Me.btnClear.Size = New System.Drawing.Size(64, 22)
        Me.btnClear.TabIndex = 20
        Me.btnClear.Text = "&Clear"
        '
        'txtExportToDatatrackPath
        '
        Me.txtExportToDatatrackPath.Location = New System.Drawing.Point(148, 31)
        Me.txtExportToDatatrackPath.Multiline = True
        Me.txtExportToDatatrackPath.Name = "txtExportToDatatrackPath"
        Me.txtExportToDatatrackPath.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtExportToDatatrackPath.Size = New System.Drawing.Size(375, 35)
        Me.txtExportToDatatrackPath.TabIndex = 1
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(15, 32)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(124, 13)
        Me.Label17.TabIndex = 32
        Me.Label17.Text = "Export to Datatrack Path"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(16, 79)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(114, 13)
        Me.Label18.TabIndex = 33
        Me.Label18.Text = "Export to Famous Path"
        '
        'txtExportToFamousPath
        '
        Me.txtExportToFamousPath.Location = New System.Drawing.Point(148, 74)
        Me.txtExportToFamousPath.Multiline = True
        Me.txtExportToFamousPath.Name = "txtExportToFamousPath"
        Me.txtExportToFamousPath.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtExportToFamousPath.Size = New System.Drawing.Size(375, 27)
        Me.txtExportToFamousPath.TabIndex = 2
        '
        'btnBrowse2
        '
        Me.btnBrowse2.Location = New System.Drawing.Point(529, 79)
        Me.btnBrowse2.Name = "btnBrowse2"
        Me.btnBrowse2.Size = New System.Drawing.Size(61, 23)
        Me.btnBrowse2.TabIndex = 3
        Me.btnBrowse2.Text = "Browse"
        Me.btnBrowse2.UseVisualStyleBackColor = True
        '
        'btnBrowse3
        '
        Me.btnBrowse3.Location = New System.Drawing.Point(529, 112)
        Me.btnBrowse3.Name = "btnBrowse3"
        Me.btnBrowse3.Size = New System.Drawing.Size(61, 23)
        Me.btnBrowse3.TabIndex = 5
        Me.btnBrowse3.Text = "Browse"
        Me.btnBrowse3.UseVisualStyleBackColor = True
        '
        'txtExportToPDFPath
        '
        Me.txtExportToPDFPath.Location = New System.Drawing.Point(148, 107)
        Me.txtExportToPDFPath.Multiline = True
        Me.txtExportToPDFPath.Name = "txtExportToPDFPath"
        Me.txtExportToPDFPath.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtExportToPDFPath.Size = New System.Drawing.Size(375, 27)
        Me.txtExportToPDFPath.TabIndex = 4
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(16, 114)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(98, 13)
        Me.Label24.TabIndex = 36
        Me.Label24.Text = "Export to PDF Path"
        '
        'btnBrowse4
        '
        Me.btnBrowse4.Location = New System.Drawing.Point(529, 145)
        Me.btnBrowse4.Name = "btnBrowse4"
        Me.btnBrowse4.Size = New System.Drawing.Size(61, 23)
        Me.btnBrowse4.TabIndex = 7
        Me.btnBrowse4.Text = "Browse"
        Me.btnBrowse4.UseVisualStyleBackColor = True
        '
        'txtExportToBadgeOnline
        '
        Me.txtExportToBadgeOnline.Location = New System.Drawing.Point(148, 140)
        Me.txtExportToBadgeOnline.Multiline = True
        Me.txtExportToBadgeOnline.Name = "txtExportToBadgeOnline"
        Me.txtExportToBadgeOnline.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtExportToBadgeOnline.Size = New System.Drawing.Size(375, 27)
        Me.txtExportToBadgeOnline.TabIndex = 6
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(16, 147)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(116, 13)
        Me.Label25.TabIndex = 39
        Me.Label25.Text = "Export to Badge Online"
        '
        'btnBrowse5
        '
        Me.btnBrowse5.Location = New System.Drawing.Point(529, 177)
        Me.btnBrowse5.Name = "btnBrowse5"
        Me.btnBrowse5.Size = New System.Drawing.Size(61, 23)
        Me.btnBrowse5.TabIndex = 9
        Me.btnBrowse5.Text = "Browse"
        Me.btnBrowse5.UseVisualStyleBackColor = True
        '
        'txtExportToDatatech
        '
        Me.txtExportToDatatech.Location = New System.Drawing.Point(148, 173)
        Me.txtExportToDatatech.Multiline = True
        Me.txtExportToDatatech.Name = "txtExportToDatatech"
        Me.txtExportToDatatech.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtExportToDatatech.Size = New System.Drawing.Size(375, 27)
        Me.txtExportToDatatech.TabIndex = 8
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(16, 180)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(96, 13)
        Me.Label26.TabIndex = 42
        Me.Label26.Text = "Export to Datatech"
        '
        'Label142
        '
        Me.Label142.AutoSize = True
        Me.Label142.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label142.ForeColor = System.Drawing.Color.Black
        Me.Label142.Location = New System.Drawing.Point(8, 49)
        Me.Label142.Name = "Label142"
        Me.Label142.Size = New System.Drawing.Size(138, 13)
        Me.Label142.TabIndex = 45
        Me.Label142.Text = "(split directories by "";"")"
        '
        'btnBrowse6
        '
        Me.btnBrowse6.Location = New System.Drawing.Point(529, 210)
        Me.btnBrowse6.Name = "btnBrowse6"
        Me.btnBrowse6.Size = New System.Drawing.Size(61, 23)
        Me.btnBrowse6.TabIndex = 11
        Me.btnBrowse6.Text = "Browse"
        Me.btnBrowse6.UseVisualStyleBackColor = True
        '
        'txtExportToExcel
        '
        Me.txtExportToExcel.Location = New System.Drawing.Point(148, 206)
        Me.txtExportToExcel.Multiline = True
        Me.txtExportToExcel.Name = "txtExportToExcel"
        Me.txtExportToExcel.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtExportToExcel.Size = New System.Drawing.Size(375, 27)
        Me.txtExportToExcel.TabIndex = 10
        '
        'Label143
        '
        Me.Label143.AutoSize = True
        Me.Label143.Location = New System.Drawing.Point(16, 213)
        Me.Label143.Name = "Label143"
        Me.Label143.Size = New System.Drawing.Size(78, 13)
        Me.Label143.TabIndex = 46
        Me.Label143.Text = "Export to Excel"
        '
        'chkBlankOnSection1No3
        '
        Me.chkBlankOnSection1No3.AutoSize = True
        Me.chkBlankOnSection1No3.Location = New System.Drawing.Point(21, 153)
        Me.chkBlankOnSection1No3.Name = "chkBlankOnSection1No3"
        Me.chkBlankOnSection1No3.Size = New System.Drawing.Size(131, 17)
        Me.chkBlankOnSection1No3.TabIndex = 129
        Me.chkBlankOnSection1No3.Text = "Blank On Section1 #3"
        Me.chkBlankOnSection1No3.UseVisualStyleBackColor = True
        '
        'chkBlankOnSection1No1No2
        '
        Me.chkBlankOnSection1No1No2.AutoSize = True
        Me.chkBlankOnSection1No1No2.Location = New System.Drawing.Point(21, 176)
        Me.chkBlankOnSection1No1No2.Name = "chkBlankOnSection1No1No2"
        Me.chkBlankOnSection1No1No2.Size = New System.Drawing.Size(144, 17)
        Me.chkBlankOnSection1No1No2.TabIndex = 130
        Me.chkBlankOnSection1No1No2.Text = "Blank On Section1 #1#2"
        Me.chkBlankOnSection1No1No2.UseVisualStyleBackColor = True
        '
        'frmSetting
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(703, 649)
        Me.Controls.Add(Me.btnBrowse6)
        Me.Controls.Add(Me.txtExportToExcel)
        Me.Controls.Add(Me.Label143)
        Me.Controls.Add(Me.Label142)
        Me.Controls.Add(Me.btnBrowse5)
        Me.Controls.Add(Me.txtExportToDatatech)
        Me.Controls.Add(Me.Label26)
        Me.Controls.Add(Me.btnBrowse4)
        Me.Controls.Add(Me.txtExportToBadgeOnline)
        Me.Controls.Add(Me.Label25)
        Me.Controls.Add(Me.btnBrowse3)
        Me.Controls.Add(Me.txtExportToPDFPath)
        Me.Controls.Add(Me.Label24)
        Me.Controls.Add(Me.btnBrowse2)
        Me.Controls.Add(Me.txtExportToFamousPath)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.txtExportToDatatrackPath)
        Me.Controls.Add(Me.btnClear)
        Me.Controls.Add(Me.tabSetting)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txtCompanyName)
        Me.Controls.Add(Me.btnApply)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSetting"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = strFormName
        Me.tabSetting.ResumeLayout(False)
        Me.tabPreparer.ResumeLayout(False)
        Me.tabPreparer.PerformLayout()
        Me.tabPreparerDetail.ResumeLayout(False)
        Me.tabPreparer1.ResumeLayout(False)
        Me.tabPreparer1.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.imgPreparerSignature, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabPreparer2.ResumeLayout(False)
        Me.tabPreparer2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        CType(Me.imgPreparerSignature2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabPreparer3.ResumeLayout(False)
        Me.tabPreparer3.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        CType(Me.imgPreparerSignature3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabPreparer4.ResumeLayout(False)
        Me.tabPreparer4.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        CType(Me.imgPreparerSignature4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabPreparer5.ResumeLayout(False)
        Me.tabPreparer5.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        CType(Me.imgPreparerSignature5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabPreparer6.ResumeLayout(False)
        Me.tabPreparer6.PerformLayout()
        Me.GroupBox7.ResumeLayout(False)
        CType(Me.imgPreparerSignature6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabPreparer7.ResumeLayout(False)
        Me.tabPreparer7.PerformLayout()
        Me.GroupBox.ResumeLayout(False)
        CType(Me.imgPreparerSignature7, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabPreparer8.ResumeLayout(False)
        Me.tabPreparer8.PerformLayout()
        Me.GroupBox8.ResumeLayout(False)
        CType(Me.imgPreparerSignature8, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabPreparer9.ResumeLayout(False)
        Me.tabPreparer9.PerformLayout()
        Me.GroupBox9.ResumeLayout(False)
        CType(Me.imgPreparerSignature9, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabPreparer10.ResumeLayout(False)
        Me.tabPreparer10.PerformLayout()
        Me.GroupBox10.ResumeLayout(False)
        CType(Me.imgPreparerSignature10, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabPreparer11.ResumeLayout(False)
        Me.tabPreparer11.PerformLayout()
        Me.GroupBox11.ResumeLayout(False)
        CType(Me.imgPreparerSignature11, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabPreparer12.ResumeLayout(False)
        Me.tabPreparer12.PerformLayout()
        Me.GroupBox12.ResumeLayout(False)
        CType(Me.imgPreparerSignature12, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabPreparer13.ResumeLayout(False)
        Me.tabPreparer13.PerformLayout()
        Me.GroupBox13.ResumeLayout(False)
        CType(Me.imgPreparerSignature13, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabPreparer14.ResumeLayout(False)
        Me.tabPreparer14.PerformLayout()
        Me.GroupBox14.ResumeLayout(False)
        CType(Me.imgPreparerSignature14, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabPreparer15.ResumeLayout(False)
        Me.tabPreparer15.PerformLayout()
        Me.GroupBox15.ResumeLayout(False)
        CType(Me.imgPreparerSignature15, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabPreparer16.ResumeLayout(False)
        Me.tabPreparer16.PerformLayout()
        Me.GroupBox16.ResumeLayout(False)
        CType(Me.imgPreparerSignature16, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabPreparer17.ResumeLayout(False)
        Me.tabPreparer17.PerformLayout()
        Me.GroupBox17.ResumeLayout(False)
        CType(Me.imgPreparerSignature17, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabPreparer18.ResumeLayout(False)
        Me.tabPreparer18.PerformLayout()
        Me.GroupBox18.ResumeLayout(False)
        CType(Me.imgPreparerSignature18, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabPreparer19.ResumeLayout(False)
        Me.tabPreparer19.PerformLayout()
        Me.GroupBox19.ResumeLayout(False)
        CType(Me.imgPreparerSignature19, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabPreparer20.ResumeLayout(False)
        Me.tabPreparer20.PerformLayout()
        Me.GroupBox20.ResumeLayout(False)
        CType(Me.imgPreparerSignature20, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabPreparer21.ResumeLayout(False)
        Me.tabPreparer21.PerformLayout()
        Me.GroupBox21.ResumeLayout(False)
        CType(Me.imgPreparerSignature21, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabPreparer22.ResumeLayout(False)
        Me.tabPreparer22.PerformLayout()
        Me.GroupBox22.ResumeLayout(False)
        CType(Me.imgPreparerSignature22, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabPreparer23.ResumeLayout(False)
        Me.tabPreparer23.PerformLayout()
        Me.GroupBox23.ResumeLayout(False)
        CType(Me.imgPreparerSignature23, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabPreparer24.ResumeLayout(False)
        Me.tabPreparer24.PerformLayout()
        Me.GroupBox24.ResumeLayout(False)
        CType(Me.imgPreparerSignature24, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabPreparer25.ResumeLayout(False)
        Me.tabPreparer25.PerformLayout()
        Me.GroupBox25.ResumeLayout(False)
        CType(Me.imgPreparerSignature25, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabEmployer.ResumeLayout(False)
        Me.tabEmployer.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        CType(Me.imgEmployerSignature, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabOther.ResumeLayout(False)
        Me.tabOther.PerformLayout()
        Me.tabOption.ResumeLayout(False)
        Me.tabOption.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
