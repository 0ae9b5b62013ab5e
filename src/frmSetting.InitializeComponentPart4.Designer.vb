Partial Public Class frmSetting
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
        GroupBox15.Controls.Add(Me.btnPreparerBrowse15)
        GroupBox15.Controls.Add(Me.imgPreparerSignature15)
        Me.GroupBox15.Location = New System.Drawing.Point(331, 137)
        Me.GroupBox15.Name = "GroupBox15"
        Me.GroupBox15.Size = New System.Drawing.Size(281, 109)
        Me.GroupBox15.TabIndex = 141
        Me.GroupBox15.TabStop = False
        '
        'btnPreparerClear15
        '
        Me.btnPreparerClear15.Location = New System.Drawing.Point(206, 80)
        Me.btnPreparerClear15.Name = "btnPreparerClear15"
        Me.btnPreparerClear15.Size = New System.Drawing.Size(67, 23)
        Me.btnPreparerClear15.TabIndex = 28
        Me.btnPreparerClear15.Text = "&Clear"
        Me.btnPreparerClear15.UseVisualStyleBackColor = True
        '
        'btnPreparerBrowse15
        '
        Me.btnPreparerBrowse15.Location = New System.Drawing.Point(133, 80)
        Me.btnPreparerBrowse15.Name = "btnPreparerBrowse15"
        Me.btnPreparerBrowse15.Size = New System.Drawing.Size(67, 23)
        Me.btnPreparerBrowse15.TabIndex = 6
        Me.btnPreparerBrowse15.Text = "&Browse"
        Me.btnPreparerBrowse15.UseVisualStyleBackColor = True
        '
        'imgPreparerSignature15
        '
        Me.imgPreparerSignature15.InitialImage = Nothing
        Me.imgPreparerSignature15.Location = New System.Drawing.Point(8, 13)
        Me.imgPreparerSignature15.Name = "imgPreparerSignature15"
        Me.imgPreparerSignature15.Size = New System.Drawing.Size(113, 90)
        Me.imgPreparerSignature15.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgPreparerSignature15.TabIndex = 27
        Me.imgPreparerSignature15.TabStop = False
        '
        'Label137
        '
        Me.Label137.AutoSize = True
        Me.Label137.Location = New System.Drawing.Point(34, 193)
        Me.Label137.Name = "Label137"
        Me.Label137.Size = New System.Drawing.Size(50, 13)
        Me.Label137.TabIndex = 140
        Me.Label137.Text = "Zip Code"
        '
        'txtPreparerZipCode15
        '
        Me.txtPreparerZipCode15.Location = New System.Drawing.Point(143, 190)
        Me.txtPreparerZipCode15.Name = "txtPreparerZipCode15"
        Me.txtPreparerZipCode15.Size = New System.Drawing.Size(156, 20)
        Me.txtPreparerZipCode15.TabIndex = 135
        '
        'cmbPreparerState15
        '
        Me.cmbPreparerState15.FormattingEnabled = True
        Me.cmbPreparerState15.Location = New System.Drawing.Point(143, 163)
        Me.cmbPreparerState15.Name = "cmbPreparerState15"
        Me.cmbPreparerState15.Size = New System.Drawing.Size(156, 21)
        Me.cmbPreparerState15.TabIndex = 134
        '
        'Label138
        '
        Me.Label138.AutoSize = True
        Me.Label138.Location = New System.Drawing.Point(34, 166)
        Me.Label138.Name = "Label138"
        Me.Label138.Size = New System.Drawing.Size(32, 13)
        Me.Label138.TabIndex = 139
        Me.Label138.Text = "State"
        '
        'Label139
        '
        Me.Label139.AutoSize = True
        Me.Label139.Location = New System.Drawing.Point(34, 140)
        Me.Label139.Name = "Label139"
        Me.Label139.Size = New System.Drawing.Size(24, 13)
        Me.Label139.TabIndex = 138
        Me.Label139.Text = "City"
        '
        'txtPreparerCity15
        '
        Me.txtPreparerCity15.Location = New System.Drawing.Point(143, 137)
        Me.txtPreparerCity15.Name = "txtPreparerCity15"
        Me.txtPreparerCity15.Size = New System.Drawing.Size(156, 20)
        Me.txtPreparerCity15.TabIndex = 133
        '
        'Label140
        '
        Me.Label140.AutoSize = True
        Me.Label140.Location = New System.Drawing.Point(34, 100)
        Me.Label140.Name = "Label140"
        Me.Label140.Size = New System.Drawing.Size(85, 13)
        Me.Label140.TabIndex = 137
        Me.Label140.Text = "Street Name && #"
        '
        'txtPreparerStreetNameAndNo15
        '
        Me.txtPreparerStreetNameAndNo15.Location = New System.Drawing.Point(143, 97)
        Me.txtPreparerStreetNameAndNo15.Multiline = True
        Me.txtPreparerStreetNameAndNo15.Name = "txtPreparerStreetNameAndNo15"
        Me.txtPreparerStreetNameAndNo15.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtPreparerStreetNameAndNo15.Size = New System.Drawing.Size(469, 34)
        Me.txtPreparerStreetNameAndNo15.TabIndex = 132
        '
        'Label141
        '
        Me.Label141.AutoSize = True
        Me.Label141.Location = New System.Drawing.Point(34, 24)
        Me.Label141.Name = "Label141"
        Me.Label141.Size = New System.Drawing.Size(81, 13)
        Me.Label141.TabIndex = 136
        Me.Label141.Text = "Print First Name"
        '
        'txtPreparerPrintName15
        '
        Me.txtPreparerPrintName15.Location = New System.Drawing.Point(143, 46)
        Me.txtPreparerPrintName15.Name = "txtPreparerPrintName15"
        Me.txtPreparerPrintName15.Size = New System.Drawing.Size(228, 20)
        Me.txtPreparerPrintName15.TabIndex = 130
        '
        'tabPreparer16
        '
        Me.tabPreparer16.Controls.Add(Me.Label144)
        Me.tabPreparer16.Controls.Add(Me.txtPreparerPrintTitle16)
        Me.tabPreparer16.Controls.Add(Me.Label145)
        Me.tabPreparer16.Controls.Add(Me.txtPreparerPrintNameFirst16)
        Me.tabPreparer16.Controls.Add(Me.Label146)
        Me.tabPreparer16.Controls.Add(Me.GroupBox16)
        Me.tabPreparer16.Controls.Add(Me.Label147)
        Me.tabPreparer16.Controls.Add(Me.txtPreparerZipCode16)
        Me.tabPreparer16.Controls.Add(Me.cmbPreparerState16)
        Me.tabPreparer16.Controls.Add(Me.Label148)
        Me.tabPreparer16.Controls.Add(Me.Label149)
        Me.tabPreparer16.Controls.Add(Me.txtPreparerCity16)
        Me.tabPreparer16.Controls.Add(Me.Label150)
        Me.tabPreparer16.Controls.Add(Me.txtPreparerStreetNameAndNo16)
        Me.tabPreparer16.Controls.Add(Me.Label151)
        Me.tabPreparer16.Controls.Add(Me.txtPreparerPrintName16)
        Me.tabPreparer16.Location = New System.Drawing.Point(4, 22)
        Me.tabPreparer16.Name = "tabPreparer16"
        Me.tabPreparer16.Size = New System.Drawing.Size(647, 267)
        Me.tabPreparer16.TabIndex = 15
        Me.tabPreparer16.Text = "Preparer16"
        Me.tabPreparer16.UseVisualStyleBackColor = True
        '
        'Label144
        '
        Me.Label144.AutoSize = True
        Me.Label144.Location = New System.Drawing.Point(34, 74)
        Me.Label144.Name = "Label144"
        Me.Label144.Size = New System.Drawing.Size(51, 13)
        Me.Label144.TabIndex = 160
        Me.Label144.Text = "Print Title"
        '
        'txtPreparerPrintTitle16
        '
        Me.txtPreparerPrintTitle16.Location = New System.Drawing.Point(143, 71)
        Me.txtPreparerPrintTitle16.Name = "txtPreparerPrintTitle16"
        Me.txtPreparerPrintTitle16.Size = New System.Drawing.Size(228, 20)
        Me.txtPreparerPrintTitle16.TabIndex = 147
        '
        'Label145
        '
        Me.Label145.AutoSize = True
        Me.Label145.Location = New System.Drawing.Point(34, 49)
        Me.Label145.Name = "Label145"
        Me.Label145.Size = New System.Drawing.Size(82, 13)
        Me.Label145.TabIndex = 159
        Me.Label145.Text = "Print Last Name"
        '
        'txtPreparerPrintNameFirst16
        '
        Me.txtPreparerPrintNameFirst16.Location = New System.Drawing.Point(143, 21)
        Me.txtPreparerPrintNameFirst16.Name = "txtPreparerPrintNameFirst16"
        Me.txtPreparerPrintNameFirst16.Size = New System.Drawing.Size(228, 20)
        Me.txtPreparerPrintNameFirst16.TabIndex = 145
        '
        'Label146
        '
        Me.Label146.AutoSize = True
        Me.Label146.Location = New System.Drawing.Point(273, 233)
        Me.Label146.Name = "Label146"
        Me.Label146.Size = New System.Drawing.Size(52, 13)
        Me.Label146.TabIndex = 158
        Me.Label146.Text = "Signature"
        '
        'GroupBox16
        '
        Me.GroupBox16.Controls.Add(Me.btnPreparerClear16)
        Me.GroupBox16.Controls.Add(Me.btnPreparerBrowse16)
        Me.GroupBox16.Controls.Add(Me.imgPreparerSignature16)
        Me.GroupBox16.Location = New System.Drawing.Point(331, 137)
        Me.GroupBox16.Name = "GroupBox16"
        Me.GroupBox16.Size = New System.Drawing.Size(281, 109)
        Me.GroupBox16.TabIndex = 157
        Me.GroupBox16.TabStop = False
        '
        'btnPreparerClear16
        '
        Me.btnPreparerClear16.Location = New System.Drawing.Point(206, 80)
        Me.btnPreparerClear16.Name = "btnPreparerClear16"
        Me.btnPreparerClear16.Size = New System.Drawing.Size(67, 23)
        Me.btnPreparerClear16.TabIndex = 28
        Me.btnPreparerClear16.Text = "&Clear"
        Me.btnPreparerClear16.UseVisualStyleBackColor = True
        '
        'btnPreparerBrowse16
        '
        Me.btnPreparerBrowse16.Location = New System.Drawing.Point(133, 80)
        Me.btnPreparerBrowse16.Name = "btnPreparerBrowse16"
        Me.btnPreparerBrowse16.Size = New System.Drawing.Size(67, 23)
        Me.btnPreparerBrowse16.TabIndex = 6
        Me.btnPreparerBrowse16.Text = "&Browse"
        Me.btnPreparerBrowse16.UseVisualStyleBackColor = True
        '
        'imgPreparerSignature16
        '
        Me.imgPreparerSignature16.InitialImage = Nothing
        Me.imgPreparerSignature16.Location = New System.Drawing.Point(8, 13)
        Me.imgPreparerSignature16.Name = "imgPreparerSignature16"
        Me.imgPreparerSignature16.Size = New System.Drawing.Size(113, 90)
        Me.imgPreparerSignature16.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgPreparerSignature16.TabIndex = 27
        Me.imgPreparerSignature16.TabStop = False
        '
        'Label147
        '
        Me.Label147.AutoSize = True
        Me.Label147.Location = New System.Drawing.Point(34, 193)
        Me.Label147.Name = "Label147"
        Me.Label147.Size = New System.Drawing.Size(50, 13)
        Me.Label147.TabIndex = 156
        Me.Label147.Text = "Zip Code"
        '
        'txtPreparerZipCode16
        '
        Me.txtPreparerZipCode16.Location = New System.Drawing.Point(143, 190)
        Me.txtPreparerZipCode16.Name = "txtPreparerZipCode16"
        Me.txtPreparerZipCode16.Size = New System.Drawing.Size(156, 20)
        Me.txtPreparerZipCode16.TabIndex = 151
        '
        'cmbPreparerState16
        '
        Me.cmbPreparerState16.FormattingEnabled = True
        Me.cmbPreparerState16.Location = New System.Drawing.Point(143, 163)
        Me.cmbPreparerState16.Name = "cmbPreparerState16"
        Me.cmbPreparerState16.Size = New System.Drawing.Size(156, 21)
        Me.cmbPreparerState16.TabIndex = 150
        '
        'Label148
        '
        Me.Label148.AutoSize = True
        Me.Label148.Location = New System.Drawing.Point(34, 166)
        Me.Label148.Name = "Label148"
        Me.Label148.Size = New System.Drawing.Size(32, 13)
        Me.Label148.TabIndex = 155
        Me.Label148.Text = "State"
        '
        'Label149
        '
        Me.Label149.AutoSize = True
        Me.Label149.Location = New System.Drawing.Point(34, 140)
        Me.Label149.Name = "Label149"
        Me.Label149.Size = New System.Drawing.Size(24, 13)
        Me.Label149.TabIndex = 154
        Me.Label149.Text = "City"
        '
        'txtPreparerCity16
        '
        Me.txtPreparerCity16.Location = New System.Drawing.Point(143, 137)
        Me.txtPreparerCity16.Name = "txtPreparerCity16"
        Me.txtPreparerCity16.Size = New System.Drawing.Size(156, 20)
        Me.txtPreparerCity16.TabIndex = 149
        '
        'Label150
        '
        Me.Label150.AutoSize = True
        Me.Label150.Location = New System.Drawing.Point(34, 100)
        Me.Label150.Name = "Label150"
        Me.Label150.Size = New System.Drawing.Size(85, 13)
        Me.Label150.TabIndex = 153
        Me.Label150.Text = "Street Name && #"
        '
        'txtPreparerStreetNameAndNo16
        '
        Me.txtPreparerStreetNameAndNo16.Location = New System.Drawing.Point(143, 97)
        Me.txtPreparerStreetNameAndNo16.Multiline = True
        Me.txtPreparerStreetNameAndNo16.Name = "txtPreparerStreetNameAndNo16"
        Me.txtPreparerStreetNameAndNo16.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtPreparerStreetNameAndNo16.Size = New System.Drawing.Size(469, 34)
        Me.txtPreparerStreetNameAndNo16.TabIndex = 148
        '
        'Label151
        '
        Me.Label151.AutoSize = True
        Me.Label151.Location = New System.Drawing.Point(34, 24)
        Me.Label151.Name = "Label151"
        Me.Label151.Size = New System.Drawing.Size(81, 13)
        Me.Label151.TabIndex = 152
        Me.Label151.Text = "Print First Name"
        '
        'txtPreparerPrintName16
        '
        Me.txtPreparerPrintName16.Location = New System.Drawing.Point(143, 46)
        Me.txtPreparerPrintName16.Name = "txtPreparerPrintName16"
        Me.txtPreparerPrintName16.Size = New System.Drawing.Size(228, 20)
        Me.txtPreparerPrintName16.TabIndex = 146
        '
        'tabPreparer17
        '
        Me.tabPreparer17.Controls.Add(Me.Label152)
        Me.tabPreparer17.Controls.Add(Me.txtPreparerPrintTitle17)
        Me.tabPreparer17.Controls.Add(Me.Label153)
        Me.tabPreparer17.Controls.Add(Me.txtPreparerPrintNameFirst17)
        Me.tabPreparer17.Controls.Add(Me.Label154)
        Me.tabPreparer17.Controls.Add(Me.GroupBox17)
        Me.tabPreparer17.Controls.Add(Me.Label155)
        Me.tabPreparer17.Controls.Add(Me.txtPreparerZipCode17)
        Me.tabPreparer17.Controls.Add(Me.cmbPreparerState17)
        Me.tabPreparer17.Controls.Add(Me.Label156)
        Me.tabPreparer17.Controls.Add(Me.Label157)
        Me.tabPreparer17.Controls.Add(Me.txtPreparerCity17)
        Me.tabPreparer17.Controls.Add(Me.Label158)
        Me.tabPreparer17.Controls.Add(Me.txtPreparerStreetNameAndNo17)
        Me.tabPreparer17.Controls.Add(Me.Label159)
        Me.tabPreparer17.Controls.Add(Me.txtPreparerPrintName17)
        Me.tabPreparer17.Location = New System.Drawing.Point(4, 22)
        Me.tabPreparer17.Name = "tabPreparer17"
        Me.tabPreparer17.Size = New System.Drawing.Size(647, 267)
        Me.tabPreparer17.TabIndex = 16
        Me.tabPreparer17.Text = "Preparer17"
        Me.tabPreparer17.UseVisualStyleBackColor = True
        '
        'Label152
        '
        Me.Label152.AutoSize = True
        Me.Label152.Location = New System.Drawing.Point(34, 74)
        Me.Label152.Name = "Label152"
        Me.Label152.Size = New System.Drawing.Size(51, 13)
        Me.Label152.TabIndex = 176
        Me.Label152.Text = "Print Title"
        '
        'txtPreparerPrintTitle17
        '
        Me.txtPreparerPrintTitle17.Location = New System.Drawing.Point(143, 71)
        Me.txtPreparerPrintTitle17.Name = "txtPreparerPrintTitle17"
        Me.txtPreparerPrintTitle17.Size = New System.Drawing.Size(228, 20)
        Me.txtPreparerPrintTitle17.TabIndex = 163
        '
        'Label153
        '
        Me.Label153.AutoSize = True
        Me.Label153.Location = New System.Drawing.Point(34, 49)
        Me.Label153.Name = "Label153"
        Me.Label153.Size = New System.Drawing.Size(82, 13)
        Me.Label153.TabIndex = 175
        Me.Label153.Text = "Print Last Name"
        '
        'txtPreparerPrintNameFirst17
        '
        Me.txtPreparerPrintNameFirst17.Location = New System.Drawing.Point(143, 21)
        Me.txtPreparerPrintNameFirst17.Name = "txtPreparerPrintNameFirst17"
        Me.txtPreparerPrintNameFirst17.Size = New System.Drawing.Size(228, 20)
        Me.txtPreparerPrintNameFirst17.TabIndex = 161
        '
        'Label154
        '
        Me.Label154.AutoSize = True
        Me.Label154.Location = New System.Drawing.Point(273, 233)
        Me.Label154.Name = "Label154"
        Me.Label154.Size = New System.Drawing.Size(52, 13)
        Me.Label154.TabIndex = 174
        Me.Label154.Text = "Signature"
        '
        'GroupBox17
        '
        Me.GroupBox17.Controls.Add(Me.btnPreparerClear17)
        Me.GroupBox17.Controls.Add(Me.btnPreparerBrowse17)
        Me.GroupBox17.Controls.Add(Me.imgPreparerSignature17)
        Me.GroupBox17.Location = New System.Drawing.Point(331, 137)
        Me.GroupBox17.Name = "GroupBox17"
        Me.GroupBox17.Size = New System.Drawing.Size(281, 109)
        Me.GroupBox17.TabIndex = 173
        Me.GroupBox17.TabStop = False
        '
        'btnPreparerClear17
        '
        Me.btnPreparerClear17.Location = New System.Drawing.Point(206, 80)
        Me.btnPreparerClear17.Name = "btnPreparerClear17"
        Me.btnPreparerClear17.Size = New System.Drawing.Size(67, 23)
        Me.btnPreparerClear17.TabIndex = 28
        Me.btnPreparerClear17.Text = "&Clear"
        Me.btnPreparerClear17.UseVisualStyleBackColor = True
        '
        'btnPreparerBrowse17
        '
        Me.btnPreparerBrowse17.Location = New System.Drawing.Point(133, 80)
        Me.btnPreparerBrowse17.Name = "btnPreparerBrowse17"
        Me.btnPreparerBrowse17.Size = New System.Drawing.Size(67, 23)
        Me.btnPreparerBrowse17.TabIndex = 6
        Me.btnPreparerBrowse17.Text = "&Browse"
        Me.btnPreparerBrowse17.UseVisualStyleBackColor = True
        '
        'imgPreparerSignature17
        '
        Me.imgPreparerSignature17.InitialImage = Nothing
        Me.imgPreparerSignature17.Location = New System.Drawing.Point(8, 13)
        Me.imgPreparerSignature17.Name = "imgPreparerSignature17"
        Me.imgPreparerSignature17.Size = New System.Drawing.Size(113, 90)
        Me.imgPreparerSignature17.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgPreparerSignature17.TabIndex = 27
        Me.imgPreparerSignature17.TabStop = False
        '
        'Label155
        '
        Me.Label155.AutoSize = True
        Me.Label155.Location = New System.Drawing.Point(34, 193)
        Me.Label155.Name = "Label155"
        Me.Label155.Size = New System.Drawing.Size(50, 13)
        Me.Label155.TabIndex = 172
        Me.Label155.Text = "Zip Code"
        '
        'txtPreparerZipCode17
        '
        Me.txtPreparerZipCode17.Location = New System.Drawing.Point(143, 190)
        Me.txtPreparerZipCode17.Name = "txtPreparerZipCode17"
        Me.txtPreparerZipCode17.Size = New System.Drawing.Size(156, 20)
        Me.txtPreparerZipCode17.TabIndex = 167
        '
        'cmbPreparerState17
        '
        Me.cmbPreparerState17.FormattingEnabled = True
        Me.cmbPreparerState17.Location = New System.Drawing.Point(143, 163)
        Me.cmbPreparerState17.Name = "cmbPreparerState17"
        Me.cmbPreparerState17.Size = New System.Drawing.Size(156, 21)
        Me.cmbPreparerState17.TabIndex = 166
        '
        'Label156
        '
        Me.Label156.AutoSize = True
        Me.Label156.Location = New System.Drawing.Point(34, 166)
        Me.Label156.Name = "Label156"
        Me.Label156.Size = New System.Drawing.Size(32, 13)
        Me.Label156.TabIndex = 171
        Me.Label156.Text = "State"
        '
        'Label157
        '
        Me.Label157.AutoSize = True
        Me.Label157.Location = New System.Drawing.Point(34, 140)
        Me.Label157.Name = "Label157"
        Me.Label157.Size = New System.Drawing.Size(24, 13)
        Me.Label157.TabIndex = 170
        Me.Label157.Text = "City"
        '
        'txtPreparerCity17
        '
        Me.txtPreparerCity17.Location = New System.Drawing.Point(143, 137)
        Me.txtPreparerCity17.Name = "txtPreparerCity17"
        Me.txtPreparerCity17.Size = New System.Drawing.Size(156, 20)
        Me.txtPreparerCity17.TabIndex = 165
        '
        'Label158
        '
        Me.Label158.AutoSize = True
        Me.Label158.Location = New System.Drawing.Point(34, 100)
        Me.Label158.Name = "Label158"
        Me.Label158.Size = New System.Drawing.Size(85, 13)
        Me.Label158.TabIndex = 169
        Me.Label158.Text = "Street Name && #"
        '
        'txtPreparerStreetNameAndNo17
        '
        Me.txtPreparerStreetNameAndNo17.Location = New System.Drawing.Point(143, 97)
        Me.txtPreparerStreetNameAndNo17.Multiline = True
        Me.txtPreparerStreetNameAndNo17.Name = "txtPreparerStreetNameAndNo17"
        Me.txtPreparerStreetNameAndNo17.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtPreparerStreetNameAndNo17.Size = New System.Drawing.Size(469, 34)
        Me.txtPreparerStreetNameAndNo17.TabIndex = 164
        '
        'Label159
        '
        Me.Label159.AutoSize = True
        Me.Label159.Location = New System.Drawing.Point(34, 24)
        Me.Label159.Name = "Label159"
        Me.Label159.Size = New System.Drawing.Size(81, 13)
        Me.Label159.TabIndex = 168
        Me.Label159.Text = "Print First Name"
        '
        'txtPreparerPrintName17
        '
        Me.txtPreparerPrintName17.Location = New System.Drawing.Point(143, 46)
        Me.txtPreparerPrintName17.Name = "txtPreparerPrintName17"
        Me.txtPreparerPrintName17.Size = New System.Drawing.Size(228, 20)
        Me.txtPreparerPrintName17.TabIndex = 162
        '
        'tabPreparer18
        '
        Me.tabPreparer18.Controls.Add(Me.Label160)
        Me.tabPreparer18.Controls.Add(Me.txtPreparerPrintTitle18)
        Me.tabPreparer18.Controls.Add(Me.Label161)
        Me.tabPreparer18.Controls.Add(Me.txtPreparerPrintNameFirst18)
        Me.tabPreparer18.Controls.Add(Me.Label162)
        Me.tabPreparer18.Controls.Add(Me.GroupBox18)
        Me.tabPreparer18.Controls.Add(Me.Label163)
        Me.tabPreparer18.Controls.Add(Me.txtPreparerZipCode18)
        Me.tabPreparer18.Controls.Add(Me.cmbPreparerState18)
        Me.tabPreparer18.Controls.Add(Me.Label164)
        Me.tabPreparer18.Controls.Add(Me.Label165)
        Me.tabPreparer18.Controls.Add(Me.txtPreparerCity18)
        Me.tabPreparer18.Controls.Add(Me.Label166)
        Me.tabPreparer18.Controls.Add(Me.txtPreparerStreetNameAndNo18)
        Me.tabPreparer18.Controls.Add(Me.Label167)
        Me.tabPreparer18.Controls.Add(Me.txtPreparerPrintName18)
        Me.tabPreparer18.Location = New System.Drawing.Point(4, 22)
        Me.tabPreparer18.Name = "tabPreparer18"
        Me.tabPreparer18.Size = New System.Drawing.Size(647, 267)
        Me.tabPreparer18.TabIndex = 17
        Me.tabPreparer18.Text = "Preparer18"
        Me.tabPreparer18.UseVisualStyleBackColor = True
        '
        'Label160
        '
        Me.Label160.AutoSize = True
        Me.Label160.Location = New System.Drawing.Point(34, 74)
        Me.Label160.Name = "Label160"
        Me.Label160.Size = New System.Drawing.Size(51, 13)
        Me.Label160.TabIndex = 176
        Me.Label160.Text = "Print Title"
        '
        'txtPreparerPrintTitle18
        '
        Me.txtPreparerPrintTitle18.Location = New System.Drawing.Point(143, 71)
        Me.txtPreparerPrintTitle18.Name = "txtPreparerPrintTitle18"
        Me.txtPreparerPrintTitle18.Size = New System.Drawing.Size(228, 20)
        Me.txtPreparerPrintTitle18.TabIndex = 163
        '
        'Label161
        '
        Me.Label161.AutoSize = True
        Me.Label161.Location = New System.Drawing.Point(34, 49)
        Me.Label161.Name = "Label161"
        Me.Label161.Size = New System.Drawing.Size(82, 13)
        Me.Label161.TabIndex = 175
        Me.Label161.Text = "Print Last Name"
        '
        'txtPreparerPrintNameFirst18
        '
        Me.txtPreparerPrintNameFirst18.Location = New System.Drawing.Point(143, 21)
        Me.txtPreparerPrintNameFirst18.Name = "txtPreparerPrintNameFirst18"
        Me.txtPreparerPrintNameFirst18.Size = New System.Drawing.Size(228, 20)
        Me.txtPreparerPrintNameFirst18.TabIndex = 161
        '
        'Label162
        '
        Me.Label162.AutoSize = True
        Me.Label162.Location = New System.Drawing.Point(273, 233)
        Me.Label162.Name = "Label162"
        Me.Label162.Size = New System.Drawing.Size(52, 13)
        Me.Label162.TabIndex = 174
        Me.Label162.Text = "Signature"
        '
        'GroupBox18
        '
        Me.GroupBox18.Controls.Add(Me.btnPreparerClear18)
        Me.GroupBox18.Controls.Add(Me.btnPreparerBrowse18)
        Me.GroupBox18.Controls.Add(Me.imgPreparerSignature18)
        Me.GroupBox18.Location = New System.Drawing.Point(331, 137)
        Me.GroupBox18.Name = "GroupBox18"
        Me.GroupBox18.Size = New System.Drawing.Size(281, 109)
        Me.GroupBox18.TabIndex = 173
        Me.GroupBox18.TabStop = False
        '
        'btnPreparerClear18
        '
        Me.btnPreparerClear18.Location = New System.Drawing.Point(206, 80)
        Me.btnPreparerClear18.Name = "btnPreparerClear18"
        Me.btnPreparerClear18.Size = New System.Drawing.Size(67, 23)
        Me.btnPreparerClear18.TabIndex = 28
        Me.btnPreparerClear18.Text = "&Clear"
        Me.btnPreparerClear18.UseVisualStyleBackColor = True
        '
        'btnPreparerBrowse18
        '
        Me.btnPreparerBrowse18.Location = New System.Drawing.Point(133, 80)
        Me.btnPreparerBrowse18.Name = "btnPreparerBrowse18"
        Me.btnPreparerBrowse18.Size = New System.Drawing.Size(67, 23)
        Me.btnPreparerBrowse18.TabIndex = 6
        Me.btnPreparerBrowse18.Text = "&Browse"
        Me.btnPreparerBrowse18.UseVisualStyleBackColor = True
        '
        'imgPreparerSignature18
        '
        Me.imgPreparerSignature18.InitialImage = Nothing
        Me.imgPreparerSignature18.Location = New System.Drawing.Point(8, 13)
        Me.imgPreparerSignature18.Name = "imgPreparerSignature18"
        Me.imgPreparerSignature18.Size = New System.Drawing.Size(113, 90)
        Me.imgPreparerSignature18.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgPreparerSignature18.TabIndex = 27
        Me.imgPreparerSignature18.TabStop = False
        '
        'Label163
        '
        Me.Label163.AutoSize = True
        Me.Label163.Location = New System.Drawing.Point(34, 193)
        Me.Label163.Name = "Label163"
        Me.Label163.Size = New System.Drawing.Size(50, 13)
        Me.Label163.TabIndex = 172
        Me.Label163.Text = "Zip Code"
        '
        'txtPreparerZipCode18
        '
        Me.txtPreparerZipCode18.Location = New System.Drawing.Point(143, 190)
        Me.txtPreparerZipCode18.Name = "txtPreparerZipCode18"
        Me.txtPreparerZipCode18.Size = New System.Drawing.Size(156, 20)
        Me.txtPreparerZipCode18.TabIndex = 167
        '
        'cmbPreparerState18
        '
        Me.cmbPreparerState18.FormattingEnabled = True
        Me.cmbPreparerState18.Location = New System.Drawing.Point(143, 163)
        Me.cmbPreparerState18.Name = "cmbPreparerState18"
        Me.cmbPreparerState18.Size = New System.Drawing.Size(156, 21)
        Me.cmbPreparerState18.TabIndex = 166
        '
        'Label164
        '
        Me.Label164.AutoSize = True
        Me.Label164.Location = New System.Drawing.Point(34, 166)
        Me.Label164.Name = "Label164"
        Me.Label164.Size = New System.Drawing.Size(32, 13)
        Me.Label164.TabIndex = 171
        Me.Label164.Text = "State"
        '
        'Label165
        '
        Me.Label165.AutoSize = True
        Me.Label165.Location = New System.Drawing.Point(34, 140)
        Me.Label165.Name = "Label165"
        Me.Label165.Size = New System.Drawing.Size(24, 13)
        Me.Label165.TabIndex = 170
        Me.Label165.Text = "City"
        '
        'txtPreparerCity18
        '
        Me.txtPreparerCity18.Location = New System.Drawing.Point(143, 137)
        Me.txtPreparerCity18.Name = "txtPreparerCity18"
        Me.txtPreparerCity18.Size = New System.Drawing.Size(156, 20)
        Me.txtPreparerCity18.TabIndex = 165
        '
        'Label166
        '
        Me.Label166.AutoSize = True
        Me.Label166.Location = New System.Drawing.Point(34, 100)
        Me.Label166.Name = "Label166"
        Me.Label166.Size = New System.Drawing.Size(85, 13)
        Me.Label166.TabIndex = 169
        Me.Label166.Text = "Street Name && #"
        '
        'txtPreparerStreetNameAndNo18
        '
        Me.txtPreparerStreetNameAndNo18.Location = New System.Drawing.Point(143, 97)
        Me.txtPreparerStreetNameAndNo18.Multiline = True
        Me.txtPreparerStreetNameAndNo18.Name = "txtPreparerStreetNameAndNo18"
        Me.txtPreparerStreetNameAndNo18.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtPreparerStreetNameAndNo18.Size = New System.Drawing.Size(469, 34)
        Me.txtPreparerStreetNameAndNo18.TabIndex = 164
        '
        'Label167
        '
        Me.Label167.AutoSize = True
        Me.Label167.Location = New System.Drawing.Point(34, 24)
        Me.Label167.Name = "Label167"
        Me.Label167.Size = New System.Drawing.Size(81, 13)
        Me.Label167.TabIndex = 168
        Me.Label167.Text = "Print First Name"
        '
        'txtPreparerPrintName18
        '
        Me.txtPreparerPrintName18.Location = New System.Drawing.Point(143, 46)
        Me.txtPreparerPrintName18.Name = "txtPreparerPrintName18"
        Me.txtPreparerPrintName18.Size = New System.Drawing.Size(228, 20)
        Me.txtPreparerPrintName18.TabIndex = 162
        '
        'tabPreparer19
        '
        Me.tabPreparer19.Controls.Add(Me.Label168)
        Me.tabPreparer19.Controls.Add(Me.txtPreparerPrintTitle19)
        Me.tabPreparer19.Controls.Add(Me.Label169)
        Me.tabPreparer19.Controls.Add(Me.txtPreparerPrintNameFirst19)
        Me.tabPreparer19.Controls.Add(Me.Label170)
        Me.tabPreparer19.Controls.Add(Me.GroupBox19)
        Me.tabPreparer19.Controls.Add(Me.Label171)
        Me.tabPreparer19.Controls.Add(Me.txtPreparerZipCode19)
        Me.tabPreparer19.Controls.Add(Me.cmbPreparerState19)
        Me.tabPreparer19.Controls.Add(Me.Label172)
        Me.tabPreparer19.Controls.Add(Me.Label173)
        Me.tabPreparer19.Controls.Add(Me.txtPreparerCity19)
        Me.tabPreparer19.Controls.Add(Me.Label174)
        Me.tabPreparer19.Controls.Add(Me.txtPreparerStreetNameAndNo19)
        Me.tabPreparer19.Controls.Add(Me.Label175)
        Me.tabPreparer19.Controls.Add(Me.txtPreparerPrintName19)
        Me.tabPreparer19.Location = New System.Drawing.Point(4, 22)
        Me.tabPreparer19.Name = "tabPreparer19"
        Me.tabPreparer19.Size = New System.Drawing.Size(647, 267)
        Me.tabPreparer19.TabIndex = 18
        Me.tabPreparer19.Text = "Preparer19"
        Me.tabPreparer19.UseVisualStyleBackColor = True
        '
        'Label168
        '
        Me.Label168.AutoSize = True
        Me.Label168.Location = New System.Drawing.Point(34, 74)
        Me.Label168.Name = "Label168"
        Me.Label168.Size = New System.Drawing.Size(51, 13)
        Me.Label168.TabIndex = 176
        Me.Label168.Text = "Print Title"
        '
        'txtPreparerPrintTitle19
        '
        Me.txtPreparerPrintTitle19.Location = New System.Drawing.Point(143, 71)
        Me.txtPreparerPrintTitle19.Name = "txtPreparerPrintTitle19"
        Me.txtPreparerPrintTitle19.Size = New System.Drawing.Size(228, 20)
        Me.txtPreparerPrintTitle19.TabIndex = 163
        '
        'Label169
        '
        Me.Label169.AutoSize = True
        Me.Label169.Location = New System.Drawing.Point(34, 49)
        Me.Label169.Name = "Label169"
        Me.Label169.Size = New System.Drawing.Size(82, 13)
        Me.Label169.TabIndex = 175
        Me.Label169.Text = "Print Last Name"
        '
        'txtPreparerPrintNameFirst19
        '
        Me.txtPreparerPrintNameFirst19.Location = New System.Drawing.Point(143, 21)
        Me.txtPreparerPrintNameFirst19.Name = "txtPreparerPrintNameFirst19"
        Me.txtPreparerPrintNameFirst19.Size = New System.Drawing.Size(228, 20)
        Me.txtPreparerPrintNameFirst19.TabIndex = 161
        '
        'Label170
        '
        Me.Label170.AutoSize = True
        Me.Label170.Location = New System.Drawing.Point(273, 233)
        Me.Label170.Name = "Label170"
        Me.Label170.Size = New System.Drawing.Size(52, 13)
        Me.Label170.TabIndex = 174
        Me.Label170.Text = "Signature"
        '
        'GroupBox19
        '
        Me.GroupBox19.Controls.Add(Me.btnPreparerClear19)
        Me.GroupBox19.Controls.Add(Me.btnPreparerBrowse19)
        Me.GroupBox19.Controls.Add(Me.imgPreparerSignature19)
        Me.GroupBox19.Location = New System.Drawing.Point(331, 137)
        Me.GroupBox19.Name = "GroupBox19"
        Me.GroupBox19.Size = New System.Drawing.Size(281, 109)
        Me.GroupBox19.TabIndex = 173
        Me.GroupBox19.TabStop = False
        '
        'btnPreparerClear19
        '
        Me.btnPreparerClear19.Location = New System.Drawing.Point(206, 80)
        Me.btnPreparerClear19.Name = "btnPreparerClear19"
        Me.btnPreparerClear19.Size = New System.Drawing.Size(67, 23)
        Me.btnPreparerClear19.TabIndex = 28
        Me.btnPreparerClear19.Text = "&Clear"
        Me.btnPreparerClear19.UseVisualStyleBackColor = True
        '
        'btnPreparerBrowse19
        '
        Me.btnPreparerBrowse19.Location = New System.Drawing.Point(133, 80)
        Me.btnPreparerBrowse19.Name = "btnPreparerBrowse19"
        Me.btnPreparerBrowse19.Size = New System.Drawing.Size(67, 23)
        Me.btnPreparerBrowse19.TabIndex = 6
        Me.btnPreparerBrowse19.Text = "&Browse"
        Me.btnPreparerBrowse19.UseVisualStyleBackColor = True
        '
        'imgPreparerSignature19
        '
        Me.imgPreparerSignature19.InitialImage = Nothing
        Me.imgPreparerSignature19.Location = New System.Drawing.Point(8, 13)
        Me.imgPreparerSignature19.Name = "imgPreparerSignature19"
        Me.imgPreparerSignature19.Size = New System.Drawing.Size(113, 90)
        Me.imgPreparerSignature19.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgPreparerSignature19.TabIndex = 27
        Me.imgPreparerSignature19.TabStop = False
        '
        'Label171
        '
        Me.Label171.AutoSize = True
        Me.Label171.Location = New System.Drawing.Point(34, 193)
        Me.Label171.Name = "Label171"
        Me.Label171.Size = New System.Drawing.Size(50, 13)
        Me.Label171.TabIndex = 172
        Me.Label171.Text = "Zip Code"
        '
        'txtPreparerZipCode19
        '
        Me.txtPreparerZipCode19.Location = New System.Drawing.Point(143, 190)
        Me.txtPreparerZipCode19.Name = "txtPreparerZipCode19"
        Me.txtPreparerZipCode19.Size = New System.Drawing.Size(156, 20)
        Me.txtPreparerZipCode19.TabIndex = 167
        '
        'cmbPreparerState19
        '
        Me.cmbPreparerState19.FormattingEnabled = True
        Me.cmbPreparerState19.Location = New System.Drawing.Point(143, 163)
        Me.cmbPreparerState19.Name = "cmbPreparerState19"
        Me.cmbPreparerState19.Size = New System.Drawing.Size(156, 21)
        Me.cmbPreparerState19.TabIndex = 166
        '
        'Label172
        '
        Me.Label172.AutoSize = True
        Me.Label172.Location = New System.Drawing.Point(34, 166)
        Me.Label172.Name = "Label172"
        Me.Label172.Size = New System.Drawing.Size(32, 13)
        Me.Label172.TabIndex = 171
        Me.Label172.Text = "State"
        '
        'Label173
        '
        Me.Label173.AutoSize = True
        Me.Label173.Location = New System.Drawing.Point(34, 140)
        Me.Label173.Name = "Label173"
        Me.Label173.Size = New System.Drawing.Size(24, 13)
        Me.Label173.TabIndex = 170
        Me.Label173.Text = "City"
        '
        'txtPreparerCity19
        '
        Me.txtPreparerCity19.Location = New System.Drawing.Point(143, 137)
        Me.txtPreparerCity19.Name = "txtPreparerCity19"
        Me.txtPreparerCity19.Size = New System.Drawing.Size(156, 20)
        Me.txtPreparerCity19.TabIndex = 165
        '
        'Label174
        '
        Me.Label174.AutoSize = True
        Me.Label174.Location = New System.Drawing.Point(34, 100)
        Me.Label174.Name = "Label174"
        Me.Label174.Size = New System.Drawing.Size(85, 13)
        Me.Label174.TabIndex = 169
        Me.Label174.Text = "Street Name && #"
        '
        'txtPreparerStreetNameAndNo19
        '
        Me.txtPreparerStreetNameAndNo19.Location = New System.Drawing.Point(143, 97)
        Me.txtPreparerStreetNameAndNo19.Multiline = True
        Me.txtPreparerStreetNameAndNo19.Name = "txtPreparerStreetNameAndNo19"
        Me.txtPreparerStreetNameAndNo19.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtPreparerStreetNameAndNo19.Size = New System.Drawing.Size(469, 34)
        Me.txtPreparerStreetNameAndNo19.TabIndex = 164
        '
        'Label175
        '
        Me.Label175.AutoSize = True
        Me.Label175.Location = New System.Drawing.Point(34, 24)
        Me.Label175.Name = "Label175"
        Me.Label175.Size = New System.Drawing.Size(81, 13)
        Me.Label175.TabIndex = 168
        Me.Label175.Text = "Print First Name"
        '
        'txtPreparerPrintName19
        '
        Me.txtPreparerPrintName19.Location = New System.Drawing.Point(143, 46)
        Me.txtPreparerPrintName19.Name = "txtPreparerPrintName19"
        Me.txtPreparerPrintName19.Size = New System.Drawing.Size(228, 20)
        Me.txtPreparerPrintName19.TabIndex = 162
        '
        'tabPreparer20
        '
        Me.tabPreparer20.Controls.Add(Me.Label176)
        Me.tabPreparer20.Controls.Add(Me.txtPreparerPrintTitle20)
        Me.tabPreparer20.Controls.Add(Me.Label177)
        Me.tabPreparer20.Controls.Add(Me.txtPreparerPrintNameFirst20)
        Me.tabPreparer20.Controls.Add(Me.Label178)
        Me.tabPreparer20.Controls.Add(Me.GroupBox20)
        Me.tabPreparer20.Controls.Add(Me.Label179)
        Me.tabPreparer20.Controls.Add(Me.txtPreparerZipCode20)
        Me.tabPreparer20.Controls.Add(Me.cmbPreparerState20)
        Me.tabPreparer20.Controls.Add(Me.Label180)
        Me.tabPreparer20.Controls.Add(Me.Label181)
        Me.tabPreparer20.Controls.Add(Me.txtPreparerCity20)
        Me.tabPreparer20.Controls.Add(Me.Label182)
        Me.tabPreparer20.Controls.Add(Me.txtPreparerStreetNameAndNo20)
        Me.tabPreparer20.Controls.Add(Me.Label183)
        Me.tabPreparer20.Controls.Add(Me.txtPreparerPrintName20)
        Me.tabPreparer20.Location = New System.Drawing.Point(4, 22)
        Me.tabPreparer20.Name = "tabPreparer20"
        Me.tabPreparer20.Size = New System.Drawing.Size(647, 267)
        Me.tabPreparer20.TabIndex = 19
        Me.tabPreparer20.Text = "Preparer20"
        Me.tabPreparer20.UseVisualStyleBackColor = True
        '
        'Label176
        '
        Me.Label176.AutoSize = True
        Me.Label176.Location = New System.Drawing.Point(34, 74)
        Me.Label176.Name = "Label176"
        Me.Label176.Size = New System.Drawing.Size(51, 13)
        Me.Label176.TabIndex = 176
        Me.Label176.Text = "Print Title"
        '
        'txtPreparerPrintTitle20
        '
        Me.txtPreparerPrintTitle20.Location = New System.Drawing.Point(143, 71)
        Me.txtPreparerPrintTitle20.Name = "txtPreparerPrintTitle20"
        Me.txtPreparerPrintTitle20.Size = New System.Drawing.Size(228, 20)
        Me.txtPreparerPrintTitle20.TabIndex = 163
        '
        'Label177
        '
        Me.Label177.AutoSize = True
        Me.Label177.Location = New System.Drawing.Point(34, 49)
        Me.Label177.Name = "Label177"
        Me.Label177.Size = New System.Drawing.Size(82, 13)
        Me.Label177.TabIndex = 175
        Me.Label177.Text = "Print Last Name"
        '
        'txtPreparerPrintNameFirst20
        '
        Me.txtPreparerPrintNameFirst20.Location = New System.Drawing.Point(143, 21)
        Me.txtPreparerPrintNameFirst20.Name = "txtPreparerPrintNameFirst20"
        Me.txtPreparerPrintNameFirst20.Size = New System.Drawing.Size(228, 20)
        Me.txtPreparerPrintNameFirst20.TabIndex = 161
        '
        'Label178
        '
        Me.Label178.AutoSize = True
        Me.Label178.Location = New System.Drawing.Point(273, 233)
        Me.Label178.Name = "Label178"
        Me.Label178.Size = New System.Drawing.Size(52, 13)
        Me.Label178.TabIndex = 174
        Me.Label178.Text = "Signature"
        '
        'GroupBox20
        '
        Me.GroupBox20.Controls.Add(Me.btnPreparerClear20)
        Me.GroupBox20.Controls.Add(Me.btnPreparerBrowse20)
        Me.GroupBox20.Controls.Add(Me.imgPreparerSignature20)
        Me.GroupBox20.Location = New System.Drawing.Point(331, 137)
        Me.GroupBox20.Name = "GroupBox20"
        Me.GroupBox20.Size = New System.Drawing.Size(281, 109)
        Me.GroupBox20.TabIndex = 173
        Me.GroupBox20.TabStop = False
        '
        'btnPreparerClear20
        '
        Me.btnPreparerClear20.Location = New System.Drawing.Point(206, 80)
        Me.btnPreparerClear20.Name = "btnPreparerClear20"
        Me.btnPreparerClear20.Size = New System.Drawing.Size(67, 23)
        Me.btnPreparerClear20.TabIndex = 28
        Me.btnPreparerClear20.Text = "&Clear"
        Me.btnPreparerClear20.UseVisualStyleBackColor = True
        '
        'btnPreparerBrowse20
        '
        Me.btnPreparerBrowse20.Location = New System.Drawing.Point(133, 80)
        Me.btnPreparerBrowse20.Name = "btnPreparerBrowse20"
        Me.btnPreparerBrowse20.Size = New System.Drawing.Size(67, 23)
        Me.btnPreparerBrowse20.TabIndex = 6
        Me.btnPreparerBrowse20.Text = "&Browse"
        Me.btnPreparerBrowse20.UseVisualStyleBackColor = True
        '
        'imgPreparerSignature20
        '
        Me.imgPreparerSignature20.InitialImage = Nothing
        Me.imgPreparerSignature20.Location = New System.Drawing.Point(8, 13)
        Me.imgPreparerSignature20.Name = "imgPreparerSignature20"
        Me.imgPreparerSignature20.Size = New System.Drawing.Size(113, 90)
        Me.imgPreparerSignature20.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgPreparerSignature20.TabIndex = 27
        Me.imgPreparerSignature20.TabStop = False
        '
        'Label179
        '
        Me.Label179.AutoSize = True
        Me.Label179.Location = New System.Drawing.Point(34, 193)
        Me.Label179.Name = "Label179"
        Me.Label179.Size = New System.Drawing.Size(50, 13)
        Me.Label179.TabIndex = 172
        Me.Label179.Text = "Zip Code"
        '
        'txtPreparerZipCode20
        '
        Me.txtPreparerZipCode20.Location = New System.Drawing.Point(143, 190)
        Me.txtPreparerZipCode20.Name = "txtPreparerZipCode20"
        Me.txtPreparerZipCode20.Size = New System.Drawing.Size(156, 20)
        Me.txtPreparerZipCode20.TabIndex = 167
        '
        'cmbPreparerState20
        '
        Me.cmbPreparerState20.FormattingEnabled = True
        Me.cmbPreparerState20.Location = New System.Drawing.Point(143, 163)
        Me.cmbPreparerState20.Name = "cmbPreparerState20"
        Me.cmbPreparerState20.Size = New System.Drawing.Size(156, 21)
        Me.cmbPreparerState20.TabIndex = 166
        '
        'Label180
        '
        Me.Label180.AutoSize = True
        Me.Label180.Location = New System.Drawing.Point(34, 166)
        Me.Label180.Name = "Label180"
        Me.Label180.Size = New System.Drawing.Size(32, 13)
        Me.Label180.TabIndex = 171
        Me.Label180.Text = "State"
        '
        'Label181
        '
        Me.Label181.AutoSize = True
        Me.Label181.Location = New System.Drawing.Point(34, 140)
        Me.Label181.Name = "Label181"
        Me.Label181.Size = New System.Drawing.Size(24, 13)
        Me.Label181.TabIndex = 170
        Me.Label181.Text = "City"
        '
        'txtPreparerCity20
        '
        Me.txtPreparerCity20.Location = New System.Drawing.Point(143, 137)
        Me.txtPreparerCity20.Name = "txtPreparerCity20"
        Me.txtPreparerCity20.Size = New System.Drawing.Size(156, 20)
        Me.txtPreparerCity20.TabIndex = 165
        '
        'Label182
        '
        Me.Label182.AutoSize = True
        Me.Label182.Location = New System.Drawing.Point(34, 100)
        Me.Label182.Name = "Label182"
        Me.Label182.Size = New System.Drawing.Size(85, 13)
        Me.Label182.TabIndex = 169
        Me.Label182.Text = "Street Name && #"
        '
        'txtPreparerStreetNameAndNo20
        '
        Me.txtPreparerStreetNameAndNo20.Location = New System.Drawing.Point(143, 97)
        Me.txtPreparerStreetNameAndNo20.Multiline = True
        Me.txtPreparerStreetNameAndNo20.Name = "txtPreparerStreetNameAndNo20"
        Me.txtPreparerStreetNameAndNo20.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtPreparerStreetNameAndNo20.Size = New System.Drawing.Size(469, 34)
        Me.txtPreparerStreetNameAndNo20.TabIndex = 164
        '
        'Label183
        '
        Me.Label183.AutoSize = True
        Me.Label183.Location = New System.Drawing.Point(34, 24)
        Me.Label183.Name = "Label183"
        Me.Label183.Size = New System.Drawing.Size(81, 13)
        Me.Label183.TabIndex = 168
        Me.Label183.Text = "Print First Name"
        '
        'txtPreparerPrintName20
        '
        Me.txtPreparerPrintName20.Location = New System.Drawing.Point(143, 46)
        Me.txtPreparerPrintName20.Name = "txtPreparerPrintName20"
        Me.txtPreparerPrintName20.Size = New System.Drawing.Size(228, 20)
        Me.txtPreparerPrintName20.TabIndex = 162
        '
        'tabPreparer21
        '
        Me.tabPreparer21.Controls.Add(Me.Label184)
        Me.tabPreparer21.Controls.Add(Me.txtPreparerPrintTitle21)
        Me.tabPreparer21.Controls.Add(Me.Label185)
        Me.tabPreparer21.Controls.Add(Me.txtPreparerPrintNameFirst21)
        Me.tabPreparer21.Controls.Add(Me.Label186)
        Me.tabPreparer21.Controls.Add(Me.GroupBox21)
        Me.tabPreparer21.Controls.Add(Me.Label187)
        Me.tabPreparer21.Controls.Add(Me.txtPreparerZipCode21)
        Me.tabPreparer21.Controls.Add(Me.cmbPreparerState21)
        Me.tabPreparer21.Controls.Add(Me.Label188)
        Me.tabPreparer21.Controls.Add(Me.Label189)
        Me.tabPreparer21.Controls.Add(Me.txtPreparerCity21)
        Me.tabPreparer21.Controls.Add(Me.Label190)
        Me.tabPreparer21.Controls.Add(Me.txtPreparerStreetNameAndNo21)
        Me.tabPreparer21.Controls.Add(Me.Label191)
        Me.tabPreparer21.Controls.Add(Me.txtPreparerPrintName21)
        Me.tabPreparer21.Location = New System.Drawing.Point(4, 22)
        Me.tabPreparer21.Name = "tabPreparer21"
        Me.tabPreparer21.Size = New System.Drawing.Size(647, 267)
        Me.tabPreparer21.TabIndex = 20
        Me.tabPreparer21.Text = "Preparer21"
        Me.tabPreparer21.UseVisualStyleBackColor = True
        '
        'Label184
        '
        Me.Label184.AutoSize = True
        Me.Label184.Location = New System.Drawing.Point(34, 74)
        Me.Label184.Name = "Label184"
        Me.Label184.Size = New System.Drawing.Size(51, 13)
        Me.Label184.TabIndex = 176
        Me.Label184.Text = "Print Title"
        '
        'txtPreparerPrintTitle21
        '
        Me.txtPreparerPrintTitle21.Location = New System.Drawing.Point(143, 71)
        Me.txtPreparerPrintTitle21.Name = "txtPreparerPrintTitle21"
        Me.txtPreparerPrintTitle21.Size = New System.Drawing.Size(228, 20)
        Me.txtPreparerPrintTitle21.TabIndex = 163
        '
        'Label185
        '
        Me.Label185.AutoSize = True
        Me.Label185.Location = New System.Drawing.Point(34, 49)
        Me.Label185.Name = "Label185"
        Me.Label185.Size = New System.Drawing.Size(82, 13)
        Me.Label185.TabIndex = 175
        Me.Label185.Text = "Print Last Name"
        '
        'txtPreparerPrintNameFirst21
        '
        Me.txtPreparerPrintNameFirst21.Location = New System.Drawing.Point(143, 21)
        Me.txtPreparerPrintNameFirst21.Name = "txtPreparerPrintNameFirst21"
        Me.txtPreparerPrintNameFirst21.Size = New System.Drawing.Size(228, 20)
        Me.txtPreparerPrintNameFirst21.TabIndex = 161
        '
        'Label186
        '
        Me.Label186.AutoSize = True
        Me.Label186.Location = New System.Drawing.Point(273, 233)
        Me.Label186.Name = "Label186"
        Me.Label186.Size = New System.Drawing.Size(52, 13)
        Me.Label186.TabIndex = 174
        Me.Label186.Text = "Signature"
        '
        'GroupBox21
        '
        Me.GroupBox21.Controls.Add(Me.btnPreparerClear21)
        Me.GroupBox21.Controls.Add(Me.btnPreparerBrowse21)
        Me.GroupBox21.Controls.Add(Me.imgPreparerSignature21)
        Me.GroupBox21.Location = New System.Drawing.Point(331, 137)
        Me.GroupBox21.Name = "GroupBox21"
        Me.GroupBox21.Size = New System.Drawing.Size(281, 109)
        Me.GroupBox21.TabIndex = 173
        Me.GroupBox21.TabStop = False
        '
        'btnPreparerClear21
        '
        Me.btnPreparerClear21.Location = New System.Drawing.Point(206, 80)
        Me.btnPreparerClear21.Name = "btnPreparerClear21"
        Me.btnPreparerClear21.Size = New System.Drawing.Size(67, 23)
        Me.btnPreparerClear21.TabIndex = 28
        Me.btnPreparerClear21.Text = "&Clear"
        Me.btnPreparerClear21.UseVisualStyleBackColor = True
        '
        'btnPreparerBrowse21
        '
        Me.btnPreparerBrowse21.Location = New System.Drawing.Point(133, 80)
        Me.btnPreparerBrowse21.Name = "btnPreparerBrowse21"
        Me.btnPreparerBrowse21.Size = New System.Drawing.Size(67, 23)
        Me.btnPreparerBrowse21.TabIndex = 6
        Me.btnPreparerBrowse21.Text = "&Browse"
        Me.btnPreparerBrowse21.UseVisualStyleBackColor = True
        '
        'imgPreparerSignature21
        '
        Me.imgPreparerSignature21.InitialImage = Nothing
        Me.imgPreparerSignature21.Location = New System.Drawing.Point(8, 13)
        Me.imgPreparerSignature21.Name = "imgPreparerSignature21"
        Me.imgPreparerSignature21.Size = New System.Drawing.Size(113, 90)
        Me.imgPreparerSignature21.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgPreparerSignature21.TabIndex = 27
        Me.imgPreparerSignature21.TabStop = False
        '
        'Label187
        '
        Me.Label187.AutoSize = True
        Me.Label187.Location = New System.Drawing.Point(34, 193)
        Me.Label187.Name = "Label187"
        Me.Label187.Size = New System.Drawing.Size(50, 13)
        Me.Label187.TabIndex = 172
        Me.Label187.Text = "Zip Code"
        '
        'txtPreparerZipCode21
        '
        Me.txtPreparerZipCode21.Location = New System.Drawing.Point(143, 190)
    End Sub


End Class
