Partial Public Class frmSetting
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart2()
        '
        'cmbPreparerState2
        '
        Me.cmbPreparerState2.Location = New System.Drawing.Point(142, 163)
        Me.cmbPreparerState2.Name = "cmbPreparerState2"
        Me.cmbPreparerState2.Size = New System.Drawing.Size(156, 21)
        Me.cmbPreparerState2.TabIndex = 6
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(33, 166)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(32, 13)
        Me.Label32.TabIndex = 90
        Me.Label32.Text = "State"
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(33, 122)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(24, 13)
        Me.Label33.TabIndex = 89
        Me.Label33.Text = "City"
        '
        'txtPreparerCity2
        '
        Me.txtPreparerCity2.Location = New System.Drawing.Point(142, 137)
        Me.txtPreparerCity2.Name = "txtPreparerCity2"
        Me.txtPreparerCity2.Size = New System.Drawing.Size(156, 20)
        Me.txtPreparerCity2.TabIndex = 5
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(33, 100)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(85, 13)
        Me.Label34.TabIndex = 88
        Me.Label34.Text = "Street Name && #"
        '
        'txtPreparerStreetNameAndNo2
        '
        Me.txtPreparerStreetNameAndNo2.Location = New System.Drawing.Point(142, 97)
        Me.txtPreparerStreetNameAndNo2.Multiline = True
        Me.txtPreparerStreetNameAndNo2.Name = "txtPreparerStreetNameAndNo2"
        Me.txtPreparerStreetNameAndNo2.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtPreparerStreetNameAndNo2.Size = New System.Drawing.Size(469, 34)
        Me.txtPreparerStreetNameAndNo2.TabIndex = 4
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Location = New System.Drawing.Point(33, 25)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(81, 13)
        Me.Label35.TabIndex = 87
        Me.Label35.Text = "Print First Name"
        '
        'txtPreparerPrintName2
        '
        Me.txtPreparerPrintName2.Location = New System.Drawing.Point(142, 47)
        Me.txtPreparerPrintName2.Name = "txtPreparerPrintName2"
        Me.txtPreparerPrintName2.Size = New System.Drawing.Size(228, 20)
        Me.txtPreparerPrintName2.TabIndex = 2
        '
        'tabPreparer3
        '
        Me.tabPreparer3.Controls.Add(Me.Label59)
        Me.tabPreparer3.Controls.Add(Me.txtPreparerPrintTitle3)
        Me.tabPreparer3.Controls.Add(Me.Label36)
        Me.tabPreparer3.Controls.Add(Me.txtPreparerPrintNameFirst3)
        Me.tabPreparer3.Controls.Add(Me.Label37)
        Me.tabPreparer3.Controls.Add(Me.GroupBox4)
        Me.tabPreparer3.Controls.Add(Me.Label38)
        Me.tabPreparer3.Controls.Add(Me.txtPreparerZipCode3)
        Me.tabPreparer3.Controls.Add(Me.cmbPreparerState3)
        Me.tabPreparer3.Controls.Add(Me.Label39)
        Me.tabPreparer3.Controls.Add(Me.Label40)
        Me.tabPreparer3.Controls.Add(Me.txtPreparerCity3)
        Me.tabPreparer3.Controls.Add(Me.Label41)
        Me.tabPreparer3.Controls.Add(Me.txtPreparerStreetNameAndNo3)
        Me.tabPreparer3.Controls.Add(Me.Label42)
        Me.tabPreparer3.Controls.Add(Me.txtPreparerPrintName3)
        Me.tabPreparer3.Location = New System.Drawing.Point(4, 22)
        Me.tabPreparer3.Name = "tabPreparer3"
        Me.tabPreparer3.Size = New System.Drawing.Size(647, 267)
        Me.tabPreparer3.TabIndex = 2
        Me.tabPreparer3.Text = "Preparer 3"
        Me.tabPreparer3.UseVisualStyleBackColor = True
        '
        'Label59
        '
        Me.Label59.AutoSize = True
        Me.Label59.Location = New System.Drawing.Point(27, 76)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(51, 13)
        Me.Label59.TabIndex = 96
        Me.Label59.Text = "Print Title"
        '
        'txtPreparerPrintTitle3
        '
        Me.txtPreparerPrintTitle3.Location = New System.Drawing.Point(136, 73)
        Me.txtPreparerPrintTitle3.Name = "txtPreparerPrintTitle3"
        Me.txtPreparerPrintTitle3.Size = New System.Drawing.Size(228, 20)
        Me.txtPreparerPrintTitle3.TabIndex = 83
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Location = New System.Drawing.Point(27, 51)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(82, 13)
        Me.Label36.TabIndex = 94
        Me.Label36.Text = "Print Last Name"
        '
        'txtPreparerPrintNameFirst3
        '
        Me.txtPreparerPrintNameFirst3.Location = New System.Drawing.Point(136, 23)
        Me.txtPreparerPrintNameFirst3.Name = "txtPreparerPrintNameFirst3"
        Me.txtPreparerPrintNameFirst3.Size = New System.Drawing.Size(228, 20)
        Me.txtPreparerPrintNameFirst3.TabIndex = 1
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Location = New System.Drawing.Point(266, 235)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(52, 13)
        Me.Label37.TabIndex = 93
        Me.Label37.Text = "Signature"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.btnPreparerClear3)
        Me.GroupBox4.Controls.Add(Me.btnPreparerBrowse3)
        Me.GroupBox4.Controls.Add(Me.imgPreparerSignature3)
        Me.GroupBox4.Location = New System.Drawing.Point(324, 139)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(281, 109)
        Me.GroupBox4.TabIndex = 92
        Me.GroupBox4.TabStop = False
        '
        'btnPreparerClear3
        '
        Me.btnPreparerClear3.Location = New System.Drawing.Point(206, 80)
        Me.btnPreparerClear3.Name = "btnPreparerClear3"
        Me.btnPreparerClear3.Size = New System.Drawing.Size(67, 23)
        Me.btnPreparerClear3.TabIndex = 28
        Me.btnPreparerClear3.Text = "&Clear"
        Me.btnPreparerClear3.UseVisualStyleBackColor = True
        '
        'btnPreparerBrowse3
        '
        Me.btnPreparerBrowse3.Location = New System.Drawing.Point(133, 80)
        Me.btnPreparerBrowse3.Name = "btnPreparerBrowse3"
        Me.btnPreparerBrowse3.Size = New System.Drawing.Size(67, 23)
        Me.btnPreparerBrowse3.TabIndex = 6
        Me.btnPreparerBrowse3.Text = "&Browse"
        Me.btnPreparerBrowse3.UseVisualStyleBackColor = True
        '
        'imgPreparerSignature3
        '
        Me.imgPreparerSignature3.InitialImage = Nothing
        Me.imgPreparerSignature3.Location = New System.Drawing.Point(8, 13)
        Me.imgPreparerSignature3.Name = "imgPreparerSignature3"
        Me.imgPreparerSignature3.Size = New System.Drawing.Size(113, 90)
        Me.imgPreparerSignature3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgPreparerSignature3.TabIndex = 27
        Me.imgPreparerSignature3.TabStop = False
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Location = New System.Drawing.Point(27, 195)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(50, 13)
        Me.Label38.TabIndex = 91
        Me.Label38.Text = "Zip Code"
        '
        'txtPreparerZipCode3
        '
        Me.txtPreparerZipCode3.Location = New System.Drawing.Point(136, 192)
        Me.txtPreparerZipCode3.Name = "txtPreparerZipCode3"
        Me.txtPreparerZipCode3.Size = New System.Drawing.Size(156, 20)
        Me.txtPreparerZipCode3.TabIndex = 86
        '
        'cmbPreparerState3
        '
        Me.cmbPreparerState3.FormattingEnabled = True
        Me.cmbPreparerState3.Location = New System.Drawing.Point(136, 165)
        Me.cmbPreparerState3.Name = "cmbPreparerState3"
        Me.cmbPreparerState3.Size = New System.Drawing.Size(156, 21)
        Me.cmbPreparerState3.TabIndex = 85
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Location = New System.Drawing.Point(27, 168)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(32, 13)
        Me.Label39.TabIndex = 90
        Me.Label39.Text = "State"
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Location = New System.Drawing.Point(27, 142)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(24, 13)
        Me.Label40.TabIndex = 89
        Me.Label40.Text = "City"
        '
        'txtPreparerCity3
        '
        Me.txtPreparerCity3.Location = New System.Drawing.Point(136, 139)
        Me.txtPreparerCity3.Name = "txtPreparerCity3"
        Me.txtPreparerCity3.Size = New System.Drawing.Size(156, 20)
        Me.txtPreparerCity3.TabIndex = 84
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Location = New System.Drawing.Point(27, 102)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(85, 13)
        Me.Label41.TabIndex = 88
        Me.Label41.Text = "Street Name && #"
        '
        'txtPreparerStreetNameAndNo3
        '
        Me.txtPreparerStreetNameAndNo3.Location = New System.Drawing.Point(136, 99)
        Me.txtPreparerStreetNameAndNo3.Multiline = True
        Me.txtPreparerStreetNameAndNo3.Name = "txtPreparerStreetNameAndNo3"
        Me.txtPreparerStreetNameAndNo3.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtPreparerStreetNameAndNo3.Size = New System.Drawing.Size(469, 34)
        Me.txtPreparerStreetNameAndNo3.TabIndex = 83
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Location = New System.Drawing.Point(27, 26)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(81, 13)
        Me.Label42.TabIndex = 87
        Me.Label42.Text = "Print First Name"
        '
        'txtPreparerPrintName3
        '
        Me.txtPreparerPrintName3.Location = New System.Drawing.Point(136, 48)
        Me.txtPreparerPrintName3.Name = "txtPreparerPrintName3"
        Me.txtPreparerPrintName3.Size = New System.Drawing.Size(228, 20)
        Me.txtPreparerPrintName3.TabIndex = 2
        '
        'tabPreparer4
        '
        Me.tabPreparer4.Controls.Add(Me.Label60)
        Me.tabPreparer4.Controls.Add(Me.txtPreparerPrintTitle4)
        Me.tabPreparer4.Controls.Add(Me.Label43)
        Me.tabPreparer4.Controls.Add(Me.txtPreparerPrintNameFirst4)
        Me.tabPreparer4.Controls.Add(Me.Label44)
        Me.tabPreparer4.Controls.Add(Me.GroupBox5)
        Me.tabPreparer4.Controls.Add(Me.Label45)
        Me.tabPreparer4.Controls.Add(Me.txtPreparerZipCode4)
        Me.tabPreparer4.Controls.Add(Me.cmbPreparerState4)
        Me.tabPreparer4.Controls.Add(Me.Label46)
        Me.tabPreparer4.Controls.Add(Me.Label47)
        Me.tabPreparer4.Controls.Add(Me.txtPreparerCity4)
        Me.tabPreparer4.Controls.Add(Me.Label48)
        Me.tabPreparer4.Controls.Add(Me.txtPreparerStreetNameAndNo4)
        Me.tabPreparer4.Controls.Add(Me.Label49)
        Me.tabPreparer4.Controls.Add(Me.txtPreparerPrintName4)
        Me.tabPreparer4.Location = New System.Drawing.Point(4, 22)
        Me.tabPreparer4.Name = "tabPreparer4"
        Me.tabPreparer4.Size = New System.Drawing.Size(647, 267)
        Me.tabPreparer4.TabIndex = 3
        Me.tabPreparer4.Text = "Preparer 4"
        Me.tabPreparer4.UseVisualStyleBackColor = True
        '
        'Label60
        '
        Me.Label60.AutoSize = True
        Me.Label60.Location = New System.Drawing.Point(21, 71)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(51, 13)
        Me.Label60.TabIndex = 96
        Me.Label60.Text = "Print Title"
        '
        'txtPreparerPrintTitle4
        '
        Me.txtPreparerPrintTitle4.Location = New System.Drawing.Point(130, 68)
        Me.txtPreparerPrintTitle4.Name = "txtPreparerPrintTitle4"
        Me.txtPreparerPrintTitle4.Size = New System.Drawing.Size(228, 20)
        Me.txtPreparerPrintTitle4.TabIndex = 83
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Location = New System.Drawing.Point(21, 47)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(82, 13)
        Me.Label43.TabIndex = 94
        Me.Label43.Text = "Print Last Name"
        '
        'txtPreparerPrintNameFirst4
        '
        Me.txtPreparerPrintNameFirst4.Location = New System.Drawing.Point(130, 19)
        Me.txtPreparerPrintNameFirst4.Name = "txtPreparerPrintNameFirst4"
        Me.txtPreparerPrintNameFirst4.Size = New System.Drawing.Size(228, 20)
        Me.txtPreparerPrintNameFirst4.TabIndex = 81
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Location = New System.Drawing.Point(260, 230)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(52, 13)
        Me.Label44.TabIndex = 93
        Me.Label44.Text = "Signature"
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.btnPreparerClear4)
        Me.GroupBox5.Controls.Add(Me.btnPreparerBrowse4)
        Me.GroupBox5.Controls.Add(Me.imgPreparerSignature4)
        Me.GroupBox5.Location = New System.Drawing.Point(318, 134)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(281, 109)
        Me.GroupBox5.TabIndex = 92
        Me.GroupBox5.TabStop = False
        '
        'btnPreparerClear4
        '
        Me.btnPreparerClear4.Location = New System.Drawing.Point(206, 80)
        Me.btnPreparerClear4.Name = "btnPreparerClear4"
        Me.btnPreparerClear4.Size = New System.Drawing.Size(67, 23)
        Me.btnPreparerClear4.TabIndex = 28
        Me.btnPreparerClear4.Text = "&Clear"
        Me.btnPreparerClear4.UseVisualStyleBackColor = True
        '
        'btnPreparerBrowse4
        '
        Me.btnPreparerBrowse4.Location = New System.Drawing.Point(133, 80)
        Me.btnPreparerBrowse4.Name = "btnPreparerBrowse4"
        Me.btnPreparerBrowse4.Size = New System.Drawing.Size(67, 23)
        Me.btnPreparerBrowse4.TabIndex = 6
        Me.btnPreparerBrowse4.Text = "&Browse"
        Me.btnPreparerBrowse4.UseVisualStyleBackColor = True
        '
        'imgPreparerSignature4
        '
        Me.imgPreparerSignature4.InitialImage = Nothing
        Me.imgPreparerSignature4.Location = New System.Drawing.Point(8, 13)
        Me.imgPreparerSignature4.Name = "imgPreparerSignature4"
        Me.imgPreparerSignature4.Size = New System.Drawing.Size(113, 90)
        Me.imgPreparerSignature4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgPreparerSignature4.TabIndex = 27
        Me.imgPreparerSignature4.TabStop = False
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Location = New System.Drawing.Point(21, 190)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(50, 13)
        Me.Label45.TabIndex = 91
        Me.Label45.Text = "Zip Code"
        '
        'txtPreparerZipCode4
        '
        Me.txtPreparerZipCode4.Location = New System.Drawing.Point(130, 187)
        Me.txtPreparerZipCode4.Name = "txtPreparerZipCode4"
        Me.txtPreparerZipCode4.Size = New System.Drawing.Size(156, 20)
        Me.txtPreparerZipCode4.TabIndex = 86
        '
        'cmbPreparerState4
        '
        Me.cmbPreparerState4.FormattingEnabled = True
        Me.cmbPreparerState4.Location = New System.Drawing.Point(130, 160)
        Me.cmbPreparerState4.Name = "cmbPreparerState4"
        Me.cmbPreparerState4.Size = New System.Drawing.Size(156, 21)
        Me.cmbPreparerState4.TabIndex = 85
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.Location = New System.Drawing.Point(21, 163)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(32, 13)
        Me.Label46.TabIndex = 90
        Me.Label46.Text = "State"
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.Location = New System.Drawing.Point(21, 137)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(24, 13)
        Me.Label47.TabIndex = 89
        Me.Label47.Text = "City"
        '
        'txtPreparerCity4
        '
        Me.txtPreparerCity4.Location = New System.Drawing.Point(130, 134)
        Me.txtPreparerCity4.Name = "txtPreparerCity4"
        Me.txtPreparerCity4.Size = New System.Drawing.Size(156, 20)
        Me.txtPreparerCity4.TabIndex = 84
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.Location = New System.Drawing.Point(21, 97)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(85, 13)
        Me.Label48.TabIndex = 88
        Me.Label48.Text = "Street Name && #"
        '
        'txtPreparerStreetNameAndNo4
        '
        Me.txtPreparerStreetNameAndNo4.Location = New System.Drawing.Point(130, 94)
        Me.txtPreparerStreetNameAndNo4.Multiline = True
        Me.txtPreparerStreetNameAndNo4.Name = "txtPreparerStreetNameAndNo4"
        Me.txtPreparerStreetNameAndNo4.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtPreparerStreetNameAndNo4.Size = New System.Drawing.Size(469, 34)
        Me.txtPreparerStreetNameAndNo4.TabIndex = 83
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.Location = New System.Drawing.Point(21, 22)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(81, 13)
        Me.Label49.TabIndex = 87
        Me.Label49.Text = "Print First Name"
        '
        'txtPreparerPrintName4
        '
        Me.txtPreparerPrintName4.Location = New System.Drawing.Point(130, 44)
        Me.txtPreparerPrintName4.Name = "txtPreparerPrintName4"
        Me.txtPreparerPrintName4.Size = New System.Drawing.Size(228, 20)
        Me.txtPreparerPrintName4.TabIndex = 82
        '
        'tabPreparer5
        '
        Me.tabPreparer5.Controls.Add(Me.Label61)
        Me.tabPreparer5.Controls.Add(Me.txtPreparerPrintTitle5)
        Me.tabPreparer5.Controls.Add(Me.Label50)
        Me.tabPreparer5.Controls.Add(Me.txtPreparerPrintNameFirst5)
        Me.tabPreparer5.Controls.Add(Me.Label51)
        Me.tabPreparer5.Controls.Add(Me.GroupBox6)
        Me.tabPreparer5.Controls.Add(Me.Label52)
        Me.tabPreparer5.Controls.Add(Me.txtPreparerZipCode5)
        Me.tabPreparer5.Controls.Add(Me.cmbPreparerState5)
        Me.tabPreparer5.Controls.Add(Me.Label53)
        Me.tabPreparer5.Controls.Add(Me.Label54)
        Me.tabPreparer5.Controls.Add(Me.txtPreparerCity5)
        Me.tabPreparer5.Controls.Add(Me.Label55)
        Me.tabPreparer5.Controls.Add(Me.txtPreparerStreetNameAndNo5)
        Me.tabPreparer5.Controls.Add(Me.Label56)
        Me.tabPreparer5.Controls.Add(Me.txtPreparerPrintName5)
        Me.tabPreparer5.Location = New System.Drawing.Point(4, 22)
        Me.tabPreparer5.Name = "tabPreparer5"
        Me.tabPreparer5.Size = New System.Drawing.Size(647, 267)
        Me.tabPreparer5.TabIndex = 4
        Me.tabPreparer5.Text = "Preparer 5"
        Me.tabPreparer5.UseVisualStyleBackColor = True
        '
        'Label61
        '
        Me.Label61.AutoSize = True
        Me.Label61.Location = New System.Drawing.Point(21, 71)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(51, 13)
        Me.Label61.TabIndex = 96
        Me.Label61.Text = "Print Title"
        '
        'txtPreparerPrintTitle5
        '
        Me.txtPreparerPrintTitle5.Location = New System.Drawing.Point(130, 68)
        Me.txtPreparerPrintTitle5.Name = "txtPreparerPrintTitle5"
        Me.txtPreparerPrintTitle5.Size = New System.Drawing.Size(228, 20)
        Me.txtPreparerPrintTitle5.TabIndex = 83
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.Location = New System.Drawing.Point(21, 46)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(82, 13)
        Me.Label50.TabIndex = 94
        Me.Label50.Text = "Print Last Name"
        '
        'txtPreparerPrintNameFirst5
        '
        Me.txtPreparerPrintNameFirst5.Location = New System.Drawing.Point(130, 18)
        Me.txtPreparerPrintNameFirst5.Name = "txtPreparerPrintNameFirst5"
        Me.txtPreparerPrintNameFirst5.Size = New System.Drawing.Size(228, 20)
        Me.txtPreparerPrintNameFirst5.TabIndex = 81
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.Location = New System.Drawing.Point(260, 230)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(52, 13)
        Me.Label51.TabIndex = 93
        Me.Label51.Text = "Signature"
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.btnPreparerClear5)
        Me.GroupBox6.Controls.Add(Me.btnPreparerBrowse5)
        Me.GroupBox6.Controls.Add(Me.imgPreparerSignature5)
        Me.GroupBox6.Location = New System.Drawing.Point(318, 134)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(281, 109)
        Me.GroupBox6.TabIndex = 92
        Me.GroupBox6.TabStop = False
        '
        'btnPreparerClear5
        '
        Me.btnPreparerClear5.Location = New System.Drawing.Point(206, 80)
        Me.btnPreparerClear5.Name = "btnPreparerClear5"
        Me.btnPreparerClear5.Size = New System.Drawing.Size(67, 23)
        Me.btnPreparerClear5.TabIndex = 28
        Me.btnPreparerClear5.Text = "&Clear"
        Me.btnPreparerClear5.UseVisualStyleBackColor = True
        '
        'btnPreparerBrowse5
        '
        Me.btnPreparerBrowse5.Location = New System.Drawing.Point(133, 80)
        Me.btnPreparerBrowse5.Name = "btnPreparerBrowse5"
        Me.btnPreparerBrowse5.Size = New System.Drawing.Size(67, 23)
        Me.btnPreparerBrowse5.TabIndex = 6
        Me.btnPreparerBrowse5.Text = "&Browse"
        Me.btnPreparerBrowse5.UseVisualStyleBackColor = True
        '
        'imgPreparerSignature5
        '
        Me.imgPreparerSignature5.InitialImage = Nothing
        Me.imgPreparerSignature5.Location = New System.Drawing.Point(8, 13)
        Me.imgPreparerSignature5.Name = "imgPreparerSignature5"
        Me.imgPreparerSignature5.Size = New System.Drawing.Size(113, 90)
        Me.imgPreparerSignature5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgPreparerSignature5.TabIndex = 27
        Me.imgPreparerSignature5.TabStop = False
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.Location = New System.Drawing.Point(21, 190)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(50, 13)
        Me.Label52.TabIndex = 91
        Me.Label52.Text = "Zip Code"
        '
        'txtPreparerZipCode5
        '
        Me.txtPreparerZipCode5.Location = New System.Drawing.Point(130, 187)
        Me.txtPreparerZipCode5.Name = "txtPreparerZipCode5"
        Me.txtPreparerZipCode5.Size = New System.Drawing.Size(156, 20)
        Me.txtPreparerZipCode5.TabIndex = 86
        '
        'cmbPreparerState5
        '
        Me.cmbPreparerState5.FormattingEnabled = True
        Me.cmbPreparerState5.Location = New System.Drawing.Point(130, 160)
        Me.cmbPreparerState5.Name = "cmbPreparerState5"
        Me.cmbPreparerState5.Size = New System.Drawing.Size(156, 21)
        Me.cmbPreparerState5.TabIndex = 85
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.Location = New System.Drawing.Point(21, 163)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(32, 13)
        Me.Label53.TabIndex = 90
        Me.Label53.Text = "State"
        '
        'Label54
        '
        Me.Label54.AutoSize = True
        Me.Label54.Location = New System.Drawing.Point(21, 137)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(24, 13)
        Me.Label54.TabIndex = 89
        Me.Label54.Text = "City"
        '
        'txtPreparerCity5
        '
        Me.txtPreparerCity5.Location = New System.Drawing.Point(130, 134)
        Me.txtPreparerCity5.Name = "txtPreparerCity5"
        Me.txtPreparerCity5.Size = New System.Drawing.Size(156, 20)
        Me.txtPreparerCity5.TabIndex = 84
        '
        'Label55
        '
        Me.Label55.AutoSize = True
        Me.Label55.Location = New System.Drawing.Point(21, 97)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(85, 13)
        Me.Label55.TabIndex = 88
        Me.Label55.Text = "Street Name && #"
        '
        'txtPreparerStreetNameAndNo5
        '
        Me.txtPreparerStreetNameAndNo5.Location = New System.Drawing.Point(130, 94)
        Me.txtPreparerStreetNameAndNo5.Multiline = True
        Me.txtPreparerStreetNameAndNo5.Name = "txtPreparerStreetNameAndNo5"
        Me.txtPreparerStreetNameAndNo5.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtPreparerStreetNameAndNo5.Size = New System.Drawing.Size(469, 34)
        Me.txtPreparerStreetNameAndNo5.TabIndex = 83
        '
        'Label56
        '
        Me.Label56.AutoSize = True
        Me.Label56.Location = New System.Drawing.Point(21, 21)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(81, 13)
        Me.Label56.TabIndex = 87
        Me.Label56.Text = "Print First Name"
        '
        'txtPreparerPrintName5
        '
        Me.txtPreparerPrintName5.Location = New System.Drawing.Point(130, 43)
        Me.txtPreparerPrintName5.Name = "txtPreparerPrintName5"
        Me.txtPreparerPrintName5.Size = New System.Drawing.Size(228, 20)
        Me.txtPreparerPrintName5.TabIndex = 82
        '
        'tabPreparer6
        '
        Me.tabPreparer6.Controls.Add(Me.Label62)
        Me.tabPreparer6.Controls.Add(Me.txtPreparerPrintTitle6)
        Me.tabPreparer6.Controls.Add(Me.Label63)
        Me.tabPreparer6.Controls.Add(Me.txtPreparerPrintNameFirst6)
        Me.tabPreparer6.Controls.Add(Me.Label64)
        Me.tabPreparer6.Controls.Add(Me.GroupBox7)
        Me.tabPreparer6.Controls.Add(Me.Label65)
        Me.tabPreparer6.Controls.Add(Me.txtPreparerZipCode6)
        Me.tabPreparer6.Controls.Add(Me.cmbPreparerState6)
        Me.tabPreparer6.Controls.Add(Me.Label66)
        Me.tabPreparer6.Controls.Add(Me.Label67)
        Me.tabPreparer6.Controls.Add(Me.txtPreparerCity6)
        Me.tabPreparer6.Controls.Add(Me.Label68)
        Me.tabPreparer6.Controls.Add(Me.txtPreparerStreetNameAndNo6)
        Me.tabPreparer6.Controls.Add(Me.Label69)
        Me.tabPreparer6.Controls.Add(Me.txtPreparerPrintName6)
        Me.tabPreparer6.Location = New System.Drawing.Point(4, 22)
        Me.tabPreparer6.Name = "tabPreparer6"
        Me.tabPreparer6.Size = New System.Drawing.Size(647, 267)
        Me.tabPreparer6.TabIndex = 5
        Me.tabPreparer6.Text = "Preparer 6"
        Me.tabPreparer6.UseVisualStyleBackColor = True
        '
        'Label62
        '
        Me.Label62.AutoSize = True
        Me.Label62.Location = New System.Drawing.Point(34, 74)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(51, 13)
        Me.Label62.TabIndex = 112
        Me.Label62.Text = "Print Title"
        '
        'txtPreparerPrintTitle6
        '
        Me.txtPreparerPrintTitle6.Location = New System.Drawing.Point(143, 71)
        Me.txtPreparerPrintTitle6.Name = "txtPreparerPrintTitle6"
        Me.txtPreparerPrintTitle6.Size = New System.Drawing.Size(228, 20)
        Me.txtPreparerPrintTitle6.TabIndex = 99
        '
        'Label63
        '
        Me.Label63.AutoSize = True
        Me.Label63.Location = New System.Drawing.Point(34, 49)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(82, 13)
        Me.Label63.TabIndex = 111
        Me.Label63.Text = "Print Last Name"
        '
        'txtPreparerPrintNameFirst6
        '
        Me.txtPreparerPrintNameFirst6.Location = New System.Drawing.Point(143, 21)
        Me.txtPreparerPrintNameFirst6.Name = "txtPreparerPrintNameFirst6"
        Me.txtPreparerPrintNameFirst6.Size = New System.Drawing.Size(228, 20)
        Me.txtPreparerPrintNameFirst6.TabIndex = 97
        '
        'Label64
        '
        Me.Label64.AutoSize = True
        Me.Label64.Location = New System.Drawing.Point(273, 233)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(52, 13)
        Me.Label64.TabIndex = 110
        Me.Label64.Text = "Signature"
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.btnPreparerClear6)
        Me.GroupBox7.Controls.Add(Me.btnPreparerBrowse6)
        Me.GroupBox7.Controls.Add(Me.imgPreparerSignature6)
        Me.GroupBox7.Location = New System.Drawing.Point(331, 137)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(281, 109)
        Me.GroupBox7.TabIndex = 109
        Me.GroupBox7.TabStop = False
        '
        'btnPreparerClear6
        '
        Me.btnPreparerClear6.Location = New System.Drawing.Point(206, 80)
        Me.btnPreparerClear6.Name = "btnPreparerClear6"
        Me.btnPreparerClear6.Size = New System.Drawing.Size(67, 23)
        Me.btnPreparerClear6.TabIndex = 28
        Me.btnPreparerClear6.Text = "&Clear"
        Me.btnPreparerClear6.UseVisualStyleBackColor = True
        '
        'btnPreparerBrowse6
        '
        Me.btnPreparerBrowse6.Location = New System.Drawing.Point(133, 80)
        Me.btnPreparerBrowse6.Name = "btnPreparerBrowse6"
        Me.btnPreparerBrowse6.Size = New System.Drawing.Size(67, 23)
        Me.btnPreparerBrowse6.TabIndex = 6
        Me.btnPreparerBrowse6.Text = "&Browse"
        Me.btnPreparerBrowse6.UseVisualStyleBackColor = True
        '
        'imgPreparerSignature6
        '
        Me.imgPreparerSignature6.InitialImage = Nothing
        Me.imgPreparerSignature6.Location = New System.Drawing.Point(8, 13)
        Me.imgPreparerSignature6.Name = "imgPreparerSignature6"
        Me.imgPreparerSignature6.Size = New System.Drawing.Size(113, 90)
        Me.imgPreparerSignature6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgPreparerSignature6.TabIndex = 27
        Me.imgPreparerSignature6.TabStop = False
        '
        'Label65
        '
        Me.Label65.AutoSize = True
        Me.Label65.Location = New System.Drawing.Point(34, 193)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(50, 13)
        Me.Label65.TabIndex = 108
        Me.Label65.Text = "Zip Code"
        '
        'txtPreparerZipCode6
        '
        Me.txtPreparerZipCode6.Location = New System.Drawing.Point(143, 190)
        Me.txtPreparerZipCode6.Name = "txtPreparerZipCode6"
        Me.txtPreparerZipCode6.Size = New System.Drawing.Size(156, 20)
        Me.txtPreparerZipCode6.TabIndex = 103
        '
        'cmbPreparerState6
        '
        Me.cmbPreparerState6.FormattingEnabled = True
        Me.cmbPreparerState6.Location = New System.Drawing.Point(143, 163)
        Me.cmbPreparerState6.Name = "cmbPreparerState6"
        Me.cmbPreparerState6.Size = New System.Drawing.Size(156, 21)
        Me.cmbPreparerState6.TabIndex = 102
        '
        'Label66
        '
        Me.Label66.AutoSize = True
        Me.Label66.Location = New System.Drawing.Point(34, 166)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(32, 13)
        Me.Label66.TabIndex = 107
        Me.Label66.Text = "State"
        '
        'Label67
        '
        Me.Label67.AutoSize = True
        Me.Label67.Location = New System.Drawing.Point(34, 140)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(24, 13)
        Me.Label67.TabIndex = 106
        Me.Label67.Text = "City"
        '
        'txtPreparerCity6
        '
        Me.txtPreparerCity6.Location = New System.Drawing.Point(143, 137)
        Me.txtPreparerCity6.Name = "txtPreparerCity6"
        Me.txtPreparerCity6.Size = New System.Drawing.Size(156, 20)
        Me.txtPreparerCity6.TabIndex = 101
        '
        'Label68
        '
        Me.Label68.AutoSize = True
        Me.Label68.Location = New System.Drawing.Point(34, 100)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(85, 13)
        Me.Label68.TabIndex = 105
        Me.Label68.Text = "Street Name && #"
        '
        'txtPreparerStreetNameAndNo6
        '
        Me.txtPreparerStreetNameAndNo6.Location = New System.Drawing.Point(143, 97)
        Me.txtPreparerStreetNameAndNo6.Multiline = True
        Me.txtPreparerStreetNameAndNo6.Name = "txtPreparerStreetNameAndNo6"
        Me.txtPreparerStreetNameAndNo6.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtPreparerStreetNameAndNo6.Size = New System.Drawing.Size(469, 34)
        Me.txtPreparerStreetNameAndNo6.TabIndex = 100
        '
        'Label69
        '
        Me.Label69.AutoSize = True
        Me.Label69.Location = New System.Drawing.Point(34, 24)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(81, 13)
        Me.Label69.TabIndex = 104
        Me.Label69.Text = "Print First Name"
        '
        'txtPreparerPrintName6
        '
        Me.txtPreparerPrintName6.Location = New System.Drawing.Point(143, 46)
        Me.txtPreparerPrintName6.Name = "txtPreparerPrintName6"
        Me.txtPreparerPrintName6.Size = New System.Drawing.Size(228, 20)
        Me.txtPreparerPrintName6.TabIndex = 98
        '
        'tabPreparer7
        '
        Me.tabPreparer7.Controls.Add(Me.Label70)
        Me.tabPreparer7.Controls.Add(Me.txtPreparerPrintTitle7)
        Me.tabPreparer7.Controls.Add(Me.Label71)
        Me.tabPreparer7.Controls.Add(Me.txtPreparerPrintNameFirst7)
        Me.tabPreparer7.Controls.Add(Me.Label72)
        Me.tabPreparer7.Controls.Add(Me.GroupBox)
        Me.tabPreparer7.Controls.Add(Me.Label73)
        Me.tabPreparer7.Controls.Add(Me.txtPreparerZipCode7)
        Me.tabPreparer7.Controls.Add(Me.cmbPreparerState7)
        Me.tabPreparer7.Controls.Add(Me.Label74)
        Me.tabPreparer7.Controls.Add(Me.Label75)
        Me.tabPreparer7.Controls.Add(Me.txtPreparerCity7)
        Me.tabPreparer7.Controls.Add(Me.Label76)
        Me.tabPreparer7.Controls.Add(Me.txtPreparerStreetNameAndNo7)
        Me.tabPreparer7.Controls.Add(Me.Label77)
        Me.tabPreparer7.Controls.Add(Me.txtPreparerPrintName7)
        Me.tabPreparer7.Location = New System.Drawing.Point(4, 22)
        Me.tabPreparer7.Name = "tabPreparer7"
        Me.tabPreparer7.Size = New System.Drawing.Size(647, 267)
        Me.tabPreparer7.TabIndex = 6
        Me.tabPreparer7.Text = "Preparer 7"
        Me.tabPreparer7.UseVisualStyleBackColor = True
        '
        'Label70
        '
        Me.Label70.AutoSize = True
        Me.Label70.Location = New System.Drawing.Point(34, 74)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(51, 13)
        Me.Label70.TabIndex = 144
        Me.Label70.Text = "Print Title"
        '
        'txtPreparerPrintTitle7
        '
        Me.txtPreparerPrintTitle7.Location = New System.Drawing.Point(143, 71)
        Me.txtPreparerPrintTitle7.Name = "txtPreparerPrintTitle7"
        Me.txtPreparerPrintTitle7.Size = New System.Drawing.Size(228, 20)
        Me.txtPreparerPrintTitle7.TabIndex = 131
        '
        'Label71
        '
        Me.Label71.AutoSize = True
        Me.Label71.Location = New System.Drawing.Point(34, 49)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(82, 13)
        Me.Label71.TabIndex = 143
        Me.Label71.Text = "Print Last Name"
        '
        'txtPreparerPrintNameFirst7
        '
        Me.txtPreparerPrintNameFirst7.Location = New System.Drawing.Point(143, 21)
        Me.txtPreparerPrintNameFirst7.Name = "txtPreparerPrintNameFirst7"
        Me.txtPreparerPrintNameFirst7.Size = New System.Drawing.Size(228, 20)
        Me.txtPreparerPrintNameFirst7.TabIndex = 129
        '
        'Label72
        '
        Me.Label72.AutoSize = True
        Me.Label72.Location = New System.Drawing.Point(273, 233)
        Me.Label72.Name = "Label72"
        Me.Label72.Size = New System.Drawing.Size(52, 13)
        Me.Label72.TabIndex = 142
        Me.Label72.Text = "Signature"
        '
        'GroupBox
        '
        Me.GroupBox.Controls.Add(Me.btnPreparerClear7)
        Me.GroupBox.Controls.Add(Me.btnPreparerBrowse7)
        Me.GroupBox.Controls.Add(Me.imgPreparerSignature7)
        Me.GroupBox.Location = New System.Drawing.Point(331, 137)
        Me.GroupBox.Name = "GroupBox"
        Me.GroupBox.Size = New System.Drawing.Size(281, 109)
        Me.GroupBox.TabIndex = 141
        Me.GroupBox.TabStop = False
        '
        'btnPreparerClear7
        '
        Me.btnPreparerClear7.Location = New System.Drawing.Point(206, 80)
        Me.btnPreparerClear7.Name = "btnPreparerClear7"
        Me.btnPreparerClear7.Size = New System.Drawing.Size(67, 23)
        Me.btnPreparerClear7.TabIndex = 28
        Me.btnPreparerClear7.Text = "&Clear"
        Me.btnPreparerClear7.UseVisualStyleBackColor = True
        '
        'btnPreparerBrowse7
        '
        Me.btnPreparerBrowse7.Location = New System.Drawing.Point(133, 80)
        Me.btnPreparerBrowse7.Name = "btnPreparerBrowse7"
        Me.btnPreparerBrowse7.Size = New System.Drawing.Size(67, 23)
        Me.btnPreparerBrowse7.TabIndex = 6
        Me.btnPreparerBrowse7.Text = "&Browse"
        Me.btnPreparerBrowse7.UseVisualStyleBackColor = True
        '
        'imgPreparerSignature7
        '
        Me.imgPreparerSignature7.InitialImage = Nothing
        Me.imgPreparerSignature7.Location = New System.Drawing.Point(8, 13)
        Me.imgPreparerSignature7.Name = "imgPreparerSignature7"
        Me.imgPreparerSignature7.Size = New System.Drawing.Size(113, 90)
        Me.imgPreparerSignature7.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgPreparerSignature7.TabIndex = 27
        Me.imgPreparerSignature7.TabStop = False
        '
        'Label73
        '
        Me.Label73.AutoSize = True
        Me.Label73.Location = New System.Drawing.Point(34, 193)
        Me.Label73.Name = "Label73"
        Me.Label73.Size = New System.Drawing.Size(50, 13)
        Me.Label73.TabIndex = 140
        Me.Label73.Text = "Zip Code"
        '
        'txtPreparerZipCode7
        '
        Me.txtPreparerZipCode7.Location = New System.Drawing.Point(143, 190)
        Me.txtPreparerZipCode7.Name = "txtPreparerZipCode7"
        Me.txtPreparerZipCode7.Size = New System.Drawing.Size(156, 20)
        Me.txtPreparerZipCode7.TabIndex = 135
        '
        'cmbPreparerState7
        '
        Me.cmbPreparerState7.FormattingEnabled = True
        Me.cmbPreparerState7.Location = New System.Drawing.Point(143, 163)
        Me.cmbPreparerState7.Name = "cmbPreparerState7"
        Me.cmbPreparerState7.Size = New System.Drawing.Size(156, 21)
        Me.cmbPreparerState7.TabIndex = 134
        '
        'Label74
        '
        Me.Label74.AutoSize = True
        Me.Label74.Location = New System.Drawing.Point(34, 166)
        Me.Label74.Name = "Label74"
        Me.Label74.Size = New System.Drawing.Size(32, 13)
        Me.Label74.TabIndex = 139
        Me.Label74.Text = "State"
        '
        'Label75
        '
        Me.Label75.AutoSize = True
        Me.Label75.Location = New System.Drawing.Point(34, 140)
        Me.Label75.Name = "Label75"
        Me.Label75.Size = New System.Drawing.Size(24, 13)
        Me.Label75.TabIndex = 138
        Me.Label75.Text = "City"
        '
        'txtPreparerCity7
        '
        Me.txtPreparerCity7.Location = New System.Drawing.Point(143, 137)
        Me.txtPreparerCity7.Name = "txtPreparerCity7"
        Me.txtPreparerCity7.Size = New System.Drawing.Size(156, 20)
        Me.txtPreparerCity7.TabIndex = 133
        '
        'Label76
        '
        Me.Label76.AutoSize = True
        Me.Label76.Location = New System.Drawing.Point(34, 100)
        Me.Label76.Name = "Label76"
        Me.Label76.Size = New System.Drawing.Size(85, 13)
        Me.Label76.TabIndex = 137
        Me.Label76.Text = "Street Name && #"
        '
        'txtPreparerStreetNameAndNo7
        '
        Me.txtPreparerStreetNameAndNo7.Location = New System.Drawing.Point(143, 97)
        Me.txtPreparerStreetNameAndNo7.Multiline = True
        Me.txtPreparerStreetNameAndNo7.Name = "txtPreparerStreetNameAndNo7"
        Me.txtPreparerStreetNameAndNo7.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtPreparerStreetNameAndNo7.Size = New System.Drawing.Size(469, 34)
        Me.txtPreparerStreetNameAndNo7.TabIndex = 132
        '
        'Label77
        '
        Me.Label77.AutoSize = True
        Me.Label77.Location = New System.Drawing.Point(34, 24)
        Me.Label77.Name = "Label77"
        Me.Label77.Size = New System.Drawing.Size(81, 13)
        Me.Label77.TabIndex = 136
        Me.Label77.Text = "Print First Name"
        '
        'txtPreparerPrintName7
        '
        Me.txtPreparerPrintName7.Location = New System.Drawing.Point(143, 46)
        Me.txtPreparerPrintName7.Name = "txtPreparerPrintName7"
        Me.txtPreparerPrintName7.Size = New System.Drawing.Size(228, 20)
        Me.txtPreparerPrintName7.TabIndex = 130
        '
        'tabPreparer8
        '
        Me.tabPreparer8.Controls.Add(Me.Label78)
        Me.tabPreparer8.Controls.Add(Me.txtPreparerPrintTitle8)
        Me.tabPreparer8.Controls.Add(Me.Label79)
        Me.tabPreparer8.Controls.Add(Me.txtPreparerPrintNameFirst8)
        Me.tabPreparer8.Controls.Add(Me.Label80)
        Me.tabPreparer8.Controls.Add(Me.GroupBox8)
        Me.tabPreparer8.Controls.Add(Me.Label81)
        Me.tabPreparer8.Controls.Add(Me.txtPreparerZipCode8)
        Me.tabPreparer8.Controls.Add(Me.cmbPreparerState8)
        Me.tabPreparer8.Controls.Add(Me.Label82)
        Me.tabPreparer8.Controls.Add(Me.Label83)
        Me.tabPreparer8.Controls.Add(Me.txtPreparerCity8)
        Me.tabPreparer8.Controls.Add(Me.Label84)
        Me.tabPreparer8.Controls.Add(Me.txtPreparerStreetNameAndNo8)
        Me.tabPreparer8.Controls.Add(Me.Label85)
        Me.tabPreparer8.Controls.Add(Me.txtPreparerPrintName8)
        Me.tabPreparer8.Location = New System.Drawing.Point(4, 22)
        Me.tabPreparer8.Name = "tabPreparer8"
        Me.tabPreparer8.Size = New System.Drawing.Size(647, 267)
        Me.tabPreparer8.TabIndex = 7
        Me.tabPreparer8.Text = "Preparer 8"
        Me.tabPreparer8.UseVisualStyleBackColor = True
        '
        'Label78
        '
        Me.Label78.AutoSize = True
        Me.Label78.Location = New System.Drawing.Point(34, 74)
        Me.Label78.Name = "Label78"
        Me.Label78.Size = New System.Drawing.Size(51, 13)
        Me.Label78.TabIndex = 144
        Me.Label78.Text = "Print Title"
        '
        'txtPreparerPrintTitle8
        '
        Me.txtPreparerPrintTitle8.Location = New System.Drawing.Point(143, 71)
        Me.txtPreparerPrintTitle8.Name = "txtPreparerPrintTitle8"
        Me.txtPreparerPrintTitle8.Size = New System.Drawing.Size(228, 20)
        Me.txtPreparerPrintTitle8.TabIndex = 131
        '
        'Label79
        '
        Me.Label79.AutoSize = True
        Me.Label79.Location = New System.Drawing.Point(34, 49)
        Me.Label79.Name = "Label79"
        Me.Label79.Size = New System.Drawing.Size(82, 13)
        Me.Label79.TabIndex = 143
        Me.Label79.Text = "Print Last Name"
        '
        'txtPreparerPrintNameFirst8
        '
        Me.txtPreparerPrintNameFirst8.Location = New System.Drawing.Point(143, 21)
        Me.txtPreparerPrintNameFirst8.Name = "txtPreparerPrintNameFirst8"
        Me.txtPreparerPrintNameFirst8.Size = New System.Drawing.Size(228, 20)
        Me.txtPreparerPrintNameFirst8.TabIndex = 129
        '
        'Label80
        '
        Me.Label80.AutoSize = True
        Me.Label80.Location = New System.Drawing.Point(273, 233)
        Me.Label80.Name = "Label80"
        Me.Label80.Size = New System.Drawing.Size(52, 13)
        Me.Label80.TabIndex = 142
        Me.Label80.Text = "Signature"
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.btnPreparerClear8)
        Me.GroupBox8.Controls.Add(Me.btnPreparerBrowse8)
        Me.GroupBox8.Controls.Add(Me.imgPreparerSignature8)
        Me.GroupBox8.Location = New System.Drawing.Point(331, 137)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(281, 109)
        Me.GroupBox8.TabIndex = 141
        Me.GroupBox8.TabStop = False
        '
        'btnPreparerClear8
        '
        Me.btnPreparerClear8.Location = New System.Drawing.Point(206, 80)
        Me.btnPreparerClear8.Name = "btnPreparerClear8"
        Me.btnPreparerClear8.Size = New System.Drawing.Size(67, 23)
        Me.btnPreparerClear8.TabIndex = 28
        Me.btnPreparerClear8.Text = "&Clear"
        Me.btnPreparerClear8.UseVisualStyleBackColor = True
        '
        'btnPreparerBrowse8
        '
        Me.btnPreparerBrowse8.Location = New System.Drawing.Point(133, 80)
        Me.btnPreparerBrowse8.Name = "btnPreparerBrowse8"
        Me.btnPreparerBrowse8.Size = New System.Drawing.Size(67, 23)
        Me.btnPreparerBrowse8.TabIndex = 6
        Me.btnPreparerBrowse8.Text = "&Browse"
        Me.btnPreparerBrowse8.UseVisualStyleBackColor = True
        '
        'imgPreparerSignature8
        '
        Me.imgPreparerSignature8.InitialImage = Nothing
        Me.imgPreparerSignature8.Location = New System.Drawing.Point(8, 13)
        Me.imgPreparerSignature8.Name = "imgPreparerSignature8"
        Me.imgPreparerSignature8.Size = New System.Drawing.Size(113, 90)
        Me.imgPreparerSignature8.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgPreparerSignature8.TabIndex = 27
        Me.imgPreparerSignature8.TabStop = False
        '
        'Label81
        '
        Me.Label81.AutoSize = True
        Me.Label81.Location = New System.Drawing.Point(34, 193)
        Me.Label81.Name = "Label81"
        Me.Label81.Size = New System.Drawing.Size(50, 13)
        Me.Label81.TabIndex = 140
        Me.Label81.Text = "Zip Code"
        '
        'txtPreparerZipCode8
        '
        Me.txtPreparerZipCode8.Location = New System.Drawing.Point(143, 190)
        Me.txtPreparerZipCode8.Name = "txtPreparerZipCode8"
        Me.txtPreparerZipCode8.Size = New System.Drawing.Size(156, 20)
        Me.txtPreparerZipCode8.TabIndex = 135
        '
        'cmbPreparerState8
        '
        Me.cmbPreparerState8.FormattingEnabled = True
        Me.cmbPreparerState8.Location = New System.Drawing.Point(143, 163)
        Me.cmbPreparerState8.Name = "cmbPreparerState8"
        Me.cmbPreparerState8.Size = New System.Drawing.Size(156, 21)
        Me.cmbPreparerState8.TabIndex = 134
        '
        'Label82
        '
        Me.Label82.AutoSize = True
        Me.Label82.Location = New System.Drawing.Point(34, 166)
        Me.Label82.Name = "Label82"
        Me.Label82.Size = New System.Drawing.Size(32, 13)
        Me.Label82.TabIndex = 139
        Me.Label82.Text = "State"
        '
        'Label83
        '
        Me.Label83.AutoSize = True
        Me.Label83.Location = New System.Drawing.Point(34, 140)
        Me.Label83.Name = "Label83"
        Me.Label83.Size = New System.Drawing.Size(24, 13)
        Me.Label83.TabIndex = 138
        Me.Label83.Text = "City"
        '
        'txtPreparerCity8
        '
        Me.txtPreparerCity8.Location = New System.Drawing.Point(143, 137)
        Me.txtPreparerCity8.Name = "txtPreparerCity8"
        Me.txtPreparerCity8.Size = New System.Drawing.Size(156, 20)
        Me.txtPreparerCity8.TabIndex = 133
        '
        'Label84
        '
        Me.Label84.AutoSize = True
        Me.Label84.Location = New System.Drawing.Point(34, 100)
        Me.Label84.Name = "Label84"
        Me.Label84.Size = New System.Drawing.Size(85, 13)
        Me.Label84.TabIndex = 137
        Me.Label84.Text = "Street Name && #"
        '
        'txtPreparerStreetNameAndNo8
        '
        Me.txtPreparerStreetNameAndNo8.Location = New System.Drawing.Point(143, 97)
        Me.txtPreparerStreetNameAndNo8.Multiline = True
        Me.txtPreparerStreetNameAndNo8.Name = "txtPreparerStreetNameAndNo8"
        Me.txtPreparerStreetNameAndNo8.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtPreparerStreetNameAndNo8.Size = New System.Drawing.Size(469, 34)
        Me.txtPreparerStreetNameAndNo8.TabIndex = 132
        '
        'Label85
        '
        Me.Label85.AutoSize = True
        Me.Label85.Location = New System.Drawing.Point(34, 24)
        Me.Label85.Name = "Label85"
        Me.Label85.Size = New System.Drawing.Size(81, 13)
        Me.Label85.TabIndex = 136
        Me.Label85.Text = "Print First Name"
        '
        'txtPreparerPrintName8
        '
        Me.txtPreparerPrintName8.Location = New System.Drawing.Point(143, 46)
        Me.txtPreparerPrintName8.Name = "txtPreparerPrintName8"
        Me.txtPreparerPrintName8.Size = New System.Drawing.Size(228, 20)
        Me.txtPreparerPrintName8.TabIndex = 130
        '
        'tabPreparer9
        '
        Me.tabPreparer9.Controls.Add(Me.Label86)
        Me.tabPreparer9.Controls.Add(Me.txtPreparerPrintTitle9)
        Me.tabPreparer9.Controls.Add(Me.Label87)
        Me.tabPreparer9.Controls.Add(Me.txtPreparerPrintNameFirst9)
        Me.tabPreparer9.Controls.Add(Me.Label88)
        Me.tabPreparer9.Controls.Add(Me.GroupBox9)
        Me.tabPreparer9.Controls.Add(Me.Label89)
        Me.tabPreparer9.Controls.Add(Me.txtPreparerZipCode9)
        Me.tabPreparer9.Controls.Add(Me.cmbPreparerState9)
    End Sub

End Class
