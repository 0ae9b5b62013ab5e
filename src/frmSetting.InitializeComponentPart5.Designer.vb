Partial Class frmSetting
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart5()
        '
        'txtPreparerZipCode21
        '
        Me.txtPreparerZipCode21.Name = "txtPreparerZipCode21"
        Me.txtPreparerZipCode21.Size = New System.Drawing.Size(156, 20)
        Me.txtPreparerZipCode21.TabIndex = 167
        '
        'cmbPreparerState21
        '
        Me.cmbPreparerState21.FormattingEnabled = True
        Me.cmbPreparerState21.Location = New System.Drawing.Point(143, 163)
        Me.cmbPreparerState21.Name = "cmbPreparerState21"
        Me.cmbPreparerState21.Size = New System.Drawing.Size(156, 21)
        Me.cmbPreparerState21.TabIndex = 166
        '
        'Label188
        '
        Me.Label188.AutoSize = True
        Me.Label188.Location = New System.Drawing.Point(34, 166)
        Me.Label188.Name = "Label188"
        Me.Label188.Size = New System.Drawing.Size(32, 13)
        Me.Label188.TabIndex = 171
        Me.Label188.Text = "State"
        '
        'Label189
        '
        Me.Label189.AutoSize = True
        Me.Label189.Location = New System.Drawing.Point(34, 140)
        Me.Label189.Name = "Label189"
        Me.Label189.Size = New System.Drawing.Size(24, 13)
        Me.Label189.TabIndex = 170
        Me.Label189.Text = "City"
        '
        'txtPreparerCity21
        '
        Me.txtPreparerCity21.Location = New System.Drawing.Point(143, 137)
        Me.txtPreparerCity21.Name = "txtPreparerCity21"
        Me.txtPreparerCity21.Size = New System.Drawing.Size(156, 20)
        Me.txtPreparerCity21.TabIndex = 165
        '
        'Label190
        '
        Me.Label190.AutoSize = True
        Me.Label190.Location = New System.Drawing.Point(34, 100)
        Me.Label190.Name = "Label190"
        Me.Label190.Size = New System.Drawing.Size(85, 13)
        Me.Label190.TabIndex = 169
        Me.Label190.Text = "Street Name && #"
        '
        'txtPreparerStreetNameAndNo21
        '
        Me.txtPreparerStreetNameAndNo21.Location = New System.Drawing.Point(143, 97)
        Me.txtPreparerStreetNameAndNo21.Multiline = True
        Me.txtPreparerStreetNameAndNo21.Name = "txtPreparerStreetNameAndNo21"
        Me.txtPreparerStreetNameAndNo21.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtPreparerStreetNameAndNo21.Size = New System.Drawing.Size(469, 34)
        Me.txtPreparerStreetNameAndNo21.TabIndex = 164
        '
        'Label191
        '
        Me.Label191.AutoSize = True
        Me.Label191.Location = New System.Drawing.Point(34, 24)
        Me.Label191.Name = "Label191"
        Me.Label191.Size = New System.Drawing.Size(81, 13)
        Me.Label191.TabIndex = 168
        Me.Label191.Text = "Print First Name"
        '
        'txtPreparerPrintName21
        '
        Me.txtPreparerPrintName21.Location = New System.Drawing.Point(143, 46)
        Me.txtPreparerPrintName21.Name = "txtPreparerPrintName21"
        Me.txtPreparerPrintName21.Size = New System.Drawing.Size(228, 20)
        Me.txtPreparerPrintName21.TabIndex = 162
        '
        'tabPreparer22
        '
        Me.tabPreparer22.Controls.Add(Me.Label192)
        Me.tabPreparer22.Controls.Add(Me.txtPreparerPrintTitle22)
        Me.tabPreparer22.Controls.Add(Me.Label193)
        Me.tabPreparer22.Controls.Add(Me.txtPreparerPrintNameFirst22)
        Me.tabPreparer22.Controls.Add(Me.Label194)
        Me.tabPreparer22.Controls.Add(Me.GroupBox22)
        Me.tabPreparer22.Controls.Add(Me.Label195)
        Me.tabPreparer22.Controls.Add(Me.txtPreparerZipCode22)
        Me.tabPreparer22.Controls.Add(Me.cmbPreparerState22)
        Me.tabPreparer22.Controls.Add(Me.Label196)
        Me.tabPreparer22.Controls.Add(Me.Label197)
        Me.tabPreparer22.Controls.Add(Me.txtPreparerCity22)
        Me.tabPreparer22.Controls.Add(Me.Label198)
        Me.tabPreparer22.Controls.Add(Me.txtPreparerStreetNameAndNo22)
        Me.tabPreparer22.Controls.Add(Me.Label199)
        Me.tabPreparer22.Controls.Add(Me.txtPreparerPrintName22)
        Me.tabPreparer22.Location = New System.Drawing.Point(4, 22)
        Me.tabPreparer22.Name = "tabPreparer22"
        Me.tabPreparer22.Size = New System.Drawing.Size(647, 267)
        Me.tabPreparer22.TabIndex = 21
        Me.tabPreparer22.Text = "Preparer22"
        Me.tabPreparer22.UseVisualStyleBackColor = True
        '
        'Label192
        '
        Me.Label192.AutoSize = True
        Me.Label192.Location = New System.Drawing.Point(34, 74)
        Me.Label192.Name = "Label192"
        Me.Label192.Size = New System.Drawing.Size(51, 13)
        Me.Label192.TabIndex = 176
        Me.Label192.Text = "Print Title"
        '
        'txtPreparerPrintTitle22
        '
        Me.txtPreparerPrintTitle22.Location = New System.Drawing.Point(143, 71)
        Me.txtPreparerPrintTitle22.Name = "txtPreparerPrintTitle22"
        Me.txtPreparerPrintTitle22.Size = New System.Drawing.Size(228, 20)
        Me.txtPreparerPrintTitle22.TabIndex = 163
        '
        'Label193
        '
        Me.Label193.AutoSize = True
        Me.Label193.Location = New System.Drawing.Point(34, 49)
        Me.Label193.Name = "Label193"
        Me.Label193.Size = New System.Drawing.Size(82, 13)
        Me.Label193.TabIndex = 175
        Me.Label193.Text = "Print Last Name"
        '
        'txtPreparerPrintNameFirst22
        '
        Me.txtPreparerPrintNameFirst22.Location = New System.Drawing.Point(143, 21)
        Me.txtPreparerPrintNameFirst22.Name = "txtPreparerPrintNameFirst22"
        Me.txtPreparerPrintNameFirst22.Size = New System.Drawing.Size(228, 20)
        Me.txtPreparerPrintNameFirst22.TabIndex = 161
        '
        'Label194
        '
        Me.Label194.AutoSize = True
        Me.Label194.Location = New System.Drawing.Point(273, 233)
        Me.Label194.Name = "Label194"
        Me.Label194.Size = New System.Drawing.Size(52, 13)
        Me.Label194.TabIndex = 174
        Me.Label194.Text = "Signature"
        '
        'GroupBox22
        '
        Me.GroupBox22.Controls.Add(Me.btnPreparerClear22)
        Me.GroupBox22.Controls.Add(Me.btnPreparerBrowse22)
        Me.GroupBox22.Controls.Add(Me.imgPreparerSignature22)
        Me.GroupBox22.Location = New System.Drawing.Point(331, 137)
        Me.GroupBox22.Name = "GroupBox22"
        Me.GroupBox22.Size = New System.Drawing.Size(281, 109)
        Me.GroupBox22.TabIndex = 173
        Me.GroupBox22.TabStop = False
        '
        'btnPreparerClear22
        '
        Me.btnPreparerClear22.Location = New System.Drawing.Point(206, 80)
        Me.btnPreparerClear22.Name = "btnPreparerClear22"
        Me.btnPreparerClear22.Size = New System.Drawing.Size(67, 23)
        Me.btnPreparerClear22.TabIndex = 28
        Me.btnPreparerClear22.Text = "&Clear"
        Me.btnPreparerClear22.UseVisualStyleBackColor = True
        '
        'btnPreparerBrowse22
        '
        Me.btnPreparerBrowse22.Location = New System.Drawing.Point(133, 80)
        Me.btnPreparerBrowse22.Name = "btnPreparerBrowse22"
        Me.btnPreparerBrowse22.Size = New System.Drawing.Size(67, 23)
        Me.btnPreparerBrowse22.TabIndex = 6
        Me.btnPreparerBrowse22.Text = "&Browse"
        Me.btnPreparerBrowse22.UseVisualStyleBackColor = True
        '
        'imgPreparerSignature22
        '
        Me.imgPreparerSignature22.InitialImage = Nothing
        Me.imgPreparerSignature22.Location = New System.Drawing.Point(8, 13)
        Me.imgPreparerSignature22.Name = "imgPreparerSignature22"
        Me.imgPreparerSignature22.Size = New System.Drawing.Size(113, 90)
        Me.imgPreparerSignature22.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgPreparerSignature22.TabIndex = 27
        Me.imgPreparerSignature22.TabStop = False
        '
        'Label195
        '
        Me.Label195.AutoSize = True
        Me.Label195.Location = New System.Drawing.Point(34, 193)
        Me.Label195.Name = "Label195"
        Me.Label195.Size = New System.Drawing.Size(50, 13)
        Me.Label195.TabIndex = 172
        Me.Label195.Text = "Zip Code"
        '
        'txtPreparerZipCode22
        '
        Me.txtPreparerZipCode22.Location = New System.Drawing.Point(143, 190)
        Me.txtPreparerZipCode22.Name = "txtPreparerZipCode22"
        Me.txtPreparerZipCode22.Size = New System.Drawing.Size(156, 20)
        Me.txtPreparerZipCode22.TabIndex = 167
        '
        'cmbPreparerState22
        '
        Me.cmbPreparerState22.FormattingEnabled = True
        Me.cmbPreparerState22.Location = New System.Drawing.Point(143, 163)
        Me.cmbPreparerState22.Name = "cmbPreparerState22"
        Me.cmbPreparerState22.Size = New System.Drawing.Size(156, 21)
        Me.cmbPreparerState22.TabIndex = 166
        '
        'Label196
        '
        Me.Label196.AutoSize = True
        Me.Label196.Location = New System.Drawing.Point(34, 166)
        Me.Label196.Name = "Label196"
        Me.Label196.Size = New System.Drawing.Size(32, 13)
        Me.Label196.TabIndex = 171
        Me.Label196.Text = "State"
        '
        'Label197
        '
        Me.Label197.AutoSize = True
        Me.Label197.Location = New System.Drawing.Point(34, 140)
        Me.Label197.Name = "Label197"
        Me.Label197.Size = New System.Drawing.Size(24, 13)
        Me.Label197.TabIndex = 170
        Me.Label197.Text = "City"
        '
        'txtPreparerCity22
        '
        Me.txtPreparerCity22.Location = New System.Drawing.Point(143, 137)
        Me.txtPreparerCity22.Name = "txtPreparerCity22"
        Me.txtPreparerCity22.Size = New System.Drawing.Size(156, 20)
        Me.txtPreparerCity22.TabIndex = 165
        '
        'Label198
        '
        Me.Label198.AutoSize = True
        Me.Label198.Location = New System.Drawing.Point(34, 100)
        Me.Label198.Name = "Label198"
        Me.Label198.Size = New System.Drawing.Size(85, 13)
        Me.Label198.TabIndex = 169
        Me.Label198.Text = "Street Name && #"
        '
        'txtPreparerStreetNameAndNo22
        '
        Me.txtPreparerStreetNameAndNo22.Location = New System.Drawing.Point(143, 97)
        Me.txtPreparerStreetNameAndNo22.Multiline = True
        Me.txtPreparerStreetNameAndNo22.Name = "txtPreparerStreetNameAndNo22"
        Me.txtPreparerStreetNameAndNo22.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtPreparerStreetNameAndNo22.Size = New System.Drawing.Size(469, 34)
        Me.txtPreparerStreetNameAndNo22.TabIndex = 164
        '
        'Label199
        '
        Me.Label199.AutoSize = True
        Me.Label199.Location = New System.Drawing.Point(34, 24)
        Me.Label199.Name = "Label199"
        Me.Label199.Size = New System.Drawing.Size(81, 13)
        Me.Label199.TabIndex = 168
        Me.Label199.Text = "Print First Name"
        '
        'txtPreparerPrintName22
        '
        Me.txtPreparerPrintName22.Location = New System.Drawing.Point(143, 46)
        Me.txtPreparerPrintName22.Name = "txtPreparerPrintName22"
        Me.txtPreparerPrintName22.Size = New System.Drawing.Size(228, 20)
        Me.txtPreparerPrintName22.TabIndex = 162
        '
        'tabPreparer23
        '
        Me.tabPreparer23.Controls.Add(Me.Label200)
        Me.tabPreparer23.Controls.Add(Me.txtPreparerPrintTitle23)
        Me.tabPreparer23.Controls.Add(Me.Label201)
        Me.tabPreparer23.Controls.Add(Me.txtPreparerPrintNameFirst23)
        Me.tabPreparer23.Controls.Add(Me.Label202)
        Me.tabPreparer23.Controls.Add(Me.GroupBox23)
        Me.tabPreparer23.Controls.Add(Me.Label203)
        Me.tabPreparer23.Controls.Add(Me.txtPreparerZipCode23)
        Me.tabPreparer23.Controls.Add(Me.cmbPreparerState23)
        Me.tabPreparer23.Controls.Add(Me.Label204)
        Me.tabPreparer23.Controls.Add(Me.Label205)
        Me.tabPreparer23.Controls.Add(Me.txtPreparerCity23)
        Me.tabPreparer23.Controls.Add(Me.Label206)
        Me.tabPreparer23.Controls.Add(Me.txtPreparerStreetNameAndNo23)
        Me.tabPreparer23.Controls.Add(Me.Label207)
        Me.tabPreparer23.Controls.Add(Me.txtPreparerPrintName23)
        Me.tabPreparer23.Location = New System.Drawing.Point(4, 22)
        Me.tabPreparer23.Name = "tabPreparer23"
        Me.tabPreparer23.Size = New System.Drawing.Size(647, 267)
        Me.tabPreparer23.TabIndex = 22
        Me.tabPreparer23.Text = "Preparer23"
        Me.tabPreparer23.UseVisualStyleBackColor = True
        '
        'Label200
        '
        Me.Label200.AutoSize = True
        Me.Label200.Location = New System.Drawing.Point(34, 74)
        Me.Label200.Name = "Label200"
        Me.Label200.Size = New System.Drawing.Size(51, 13)
        Me.Label200.TabIndex = 176
        Me.Label200.Text = "Print Title"
        '
        'txtPreparerPrintTitle23
        '
        Me.txtPreparerPrintTitle23.Location = New System.Drawing.Point(143, 71)
        Me.txtPreparerPrintTitle23.Name = "txtPreparerPrintTitle23"
        Me.txtPreparerPrintTitle23.Size = New System.Drawing.Size(228, 20)
        Me.txtPreparerPrintTitle23.TabIndex = 163
        '
        'Label201
        '
        Me.Label201.AutoSize = True
        Me.Label201.Location = New System.Drawing.Point(34, 49)
        Me.Label201.Name = "Label201"
        Me.Label201.Size = New System.Drawing.Size(82, 13)
        Me.Label201.TabIndex = 175
        Me.Label201.Text = "Print Last Name"
        '
        'txtPreparerPrintNameFirst23
        '
        Me.txtPreparerPrintNameFirst23.Location = New System.Drawing.Point(143, 21)
        Me.txtPreparerPrintNameFirst23.Name = "txtPreparerPrintNameFirst23"
        Me.txtPreparerPrintNameFirst23.Size = New System.Drawing.Size(228, 20)
        Me.txtPreparerPrintNameFirst23.TabIndex = 161
        '
        'Label202
        '
        Me.Label202.AutoSize = True
        Me.Label202.Location = New System.Drawing.Point(273, 233)
        Me.Label202.Name = "Label202"
        Me.Label202.Size = New System.Drawing.Size(52, 13)
        Me.Label202.TabIndex = 174
        Me.Label202.Text = "Signature"
        '
        'GroupBox23
        '
        Me.GroupBox23.Controls.Add(Me.btnPreparerClear23)
        Me.GroupBox23.Controls.Add(Me.btnPreparerBrowse23)
        Me.GroupBox23.Controls.Add(Me.imgPreparerSignature23)
        Me.GroupBox23.Location = New System.Drawing.Point(331, 137)
        Me.GroupBox23.Name = "GroupBox23"
        Me.GroupBox23.Size = New System.Drawing.Size(281, 109)
        Me.GroupBox23.TabIndex = 173
        Me.GroupBox23.TabStop = False
        '
        'btnPreparerClear23
        '
        Me.btnPreparerClear23.Location = New System.Drawing.Point(206, 80)
        Me.btnPreparerClear23.Name = "btnPreparerClear23"
        Me.btnPreparerClear23.Size = New System.Drawing.Size(67, 23)
        Me.btnPreparerClear23.TabIndex = 28
        Me.btnPreparerClear23.Text = "&Clear"
        Me.btnPreparerClear23.UseVisualStyleBackColor = True
        '
        'btnPreparerBrowse23
        '
        Me.btnPreparerBrowse23.Location = New System.Drawing.Point(133, 80)
        Me.btnPreparerBrowse23.Name = "btnPreparerBrowse23"
        Me.btnPreparerBrowse23.Size = New System.Drawing.Size(67, 23)
        Me.btnPreparerBrowse23.TabIndex = 6
        Me.btnPreparerBrowse23.Text = "&Browse"
        Me.btnPreparerBrowse23.UseVisualStyleBackColor = True
        '
        'imgPreparerSignature23
        '
        Me.imgPreparerSignature23.InitialImage = Nothing
        Me.imgPreparerSignature23.Location = New System.Drawing.Point(8, 13)
        Me.imgPreparerSignature23.Name = "imgPreparerSignature23"
        Me.imgPreparerSignature23.Size = New System.Drawing.Size(113, 90)
        Me.imgPreparerSignature23.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgPreparerSignature23.TabIndex = 27
        Me.imgPreparerSignature23.TabStop = False
        '
        'Label203
        '
        Me.Label203.AutoSize = True
        Me.Label203.Location = New System.Drawing.Point(34, 193)
        Me.Label203.Name = "Label203"
        Me.Label203.Size = New System.Drawing.Size(50, 13)
        Me.Label203.TabIndex = 172
        Me.Label203.Text = "Zip Code"
        '
        'txtPreparerZipCode23
        '
        Me.txtPreparerZipCode23.Location = New System.Drawing.Point(143, 190)
        Me.txtPreparerZipCode23.Name = "txtPreparerZipCode23"
        Me.txtPreparerZipCode23.Size = New System.Drawing.Size(156, 20)
        Me.txtPreparerZipCode23.TabIndex = 167
        '
        'cmbPreparerState23
        '
        Me.cmbPreparerState23.FormattingEnabled = True
        Me.cmbPreparerState23.Location = New System.Drawing.Point(143, 163)
        Me.cmbPreparerState23.Name = "cmbPreparerState23"
        Me.cmbPreparerState23.Size = New System.Drawing.Size(156, 21)
        Me.cmbPreparerState23.TabIndex = 166
        '
        'Label204
        '
        Me.Label204.AutoSize = True
        Me.Label204.Location = New System.Drawing.Point(34, 166)
        Me.Label204.Name = "Label204"
        Me.Label204.Size = New System.Drawing.Size(32, 13)
        Me.Label204.TabIndex = 171
        Me.Label204.Text = "State"
        '
        'Label205
        '
        Me.Label205.AutoSize = True
        Me.Label205.Location = New System.Drawing.Point(34, 140)
        Me.Label205.Name = "Label205"
        Me.Label205.Size = New System.Drawing.Size(24, 13)
        Me.Label205.TabIndex = 170
        Me.Label205.Text = "City"
        '
        'txtPreparerCity23
        '
        Me.txtPreparerCity23.Location = New System.Drawing.Point(143, 137)
        Me.txtPreparerCity23.Name = "txtPreparerCity23"
        Me.txtPreparerCity23.Size = New System.Drawing.Size(156, 20)
        Me.txtPreparerCity23.TabIndex = 165
        '
        'Label206
        '
        Me.Label206.AutoSize = True
        Me.Label206.Location = New System.Drawing.Point(34, 100)
        Me.Label206.Name = "Label206"
        Me.Label206.Size = New System.Drawing.Size(85, 13)
        Me.Label206.TabIndex = 169
        Me.Label206.Text = "Street Name && #"
        '
        'txtPreparerStreetNameAndNo23
        '
        Me.txtPreparerStreetNameAndNo23.Location = New System.Drawing.Point(143, 97)
        Me.txtPreparerStreetNameAndNo23.Multiline = True
        Me.txtPreparerStreetNameAndNo23.Name = "txtPreparerStreetNameAndNo23"
        Me.txtPreparerStreetNameAndNo23.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtPreparerStreetNameAndNo23.Size = New System.Drawing.Size(469, 34)
        Me.txtPreparerStreetNameAndNo23.TabIndex = 164
        '
        'Label207
        '
        Me.Label207.AutoSize = True
        Me.Label207.Location = New System.Drawing.Point(34, 24)
        Me.Label207.Name = "Label207"
        Me.Label207.Size = New System.Drawing.Size(81, 13)
        Me.Label207.TabIndex = 168
        Me.Label207.Text = "Print First Name"
        '
        'txtPreparerPrintName23
        '
        Me.txtPreparerPrintName23.Location = New System.Drawing.Point(143, 46)
        Me.txtPreparerPrintName23.Name = "txtPreparerPrintName23"
        Me.txtPreparerPrintName23.Size = New System.Drawing.Size(228, 20)
        Me.txtPreparerPrintName23.TabIndex = 162
        '
        'tabPreparer24
        '
        Me.tabPreparer24.Controls.Add(Me.Label208)
        Me.tabPreparer24.Controls.Add(Me.txtPreparerPrintTitle24)
        Me.tabPreparer24.Controls.Add(Me.Label209)
        Me.tabPreparer24.Controls.Add(Me.txtPreparerPrintNameFirst24)
        Me.tabPreparer24.Controls.Add(Me.Label210)
        Me.tabPreparer24.Controls.Add(Me.GroupBox24)
        Me.tabPreparer24.Controls.Add(Me.Label211)
        Me.tabPreparer24.Controls.Add(Me.txtPreparerZipCode24)
        Me.tabPreparer24.Controls.Add(Me.cmbPreparerState24)
        Me.tabPreparer24.Controls.Add(Me.Label212)
        Me.tabPreparer24.Controls.Add(Me.Label213)
        Me.tabPreparer24.Controls.Add(Me.txtPreparerCity24)
        Me.tabPreparer24.Controls.Add(Me.Label214)
        Me.tabPreparer24.Controls.Add(Me.txtPreparerStreetNameAndNo24)
        Me.tabPreparer24.Controls.Add(Me.Label215)
        Me.tabPreparer24.Controls.Add(Me.txtPreparerPrintName24)
        Me.tabPreparer24.Location = New System.Drawing.Point(4, 22)
        Me.tabPreparer24.Name = "tabPreparer24"
        Me.tabPreparer24.Size = New System.Drawing.Size(647, 267)
        Me.tabPreparer24.TabIndex = 23
        Me.tabPreparer24.Text = "Preparer24"
        Me.tabPreparer24.UseVisualStyleBackColor = True
        '
        'Label208
        '
        Me.Label208.AutoSize = True
        Me.Label208.Location = New System.Drawing.Point(34, 74)
        Me.Label208.Name = "Label208"
        Me.Label208.Size = New System.Drawing.Size(51, 13)
        Me.Label208.TabIndex = 176
        Me.Label208.Text = "Print Title"
        '
        'txtPreparerPrintTitle24
        '
        Me.txtPreparerPrintTitle24.Location = New System.Drawing.Point(143, 71)
        Me.txtPreparerPrintTitle24.Name = "txtPreparerPrintTitle24"
        Me.txtPreparerPrintTitle24.Size = New System.Drawing.Size(228, 20)
        Me.txtPreparerPrintTitle24.TabIndex = 163
        '
        'Label209
        '
        Me.Label209.AutoSize = True
        Me.Label209.Location = New System.Drawing.Point(34, 49)
        Me.Label209.Name = "Label209"
        Me.Label209.Size = New System.Drawing.Size(82, 13)
        Me.Label209.TabIndex = 175
        Me.Label209.Text = "Print Last Name"
        '
        'txtPreparerPrintNameFirst24
        '
        Me.txtPreparerPrintNameFirst24.Location = New System.Drawing.Point(143, 21)
        Me.txtPreparerPrintNameFirst24.Name = "txtPreparerPrintNameFirst24"
        Me.txtPreparerPrintNameFirst24.Size = New System.Drawing.Size(228, 20)
        Me.txtPreparerPrintNameFirst24.TabIndex = 161
        '
        'Label210
        '
        Me.Label210.AutoSize = True
        Me.Label210.Location = New System.Drawing.Point(273, 233)
        Me.Label210.Name = "Label210"
        Me.Label210.Size = New System.Drawing.Size(52, 13)
        Me.Label210.TabIndex = 174
        Me.Label210.Text = "Signature"
        '
        'GroupBox24
        '
        Me.GroupBox24.Controls.Add(Me.btnPreparerClear24)
        Me.GroupBox24.Controls.Add(Me.btnPreparerBrowse24)
        Me.GroupBox24.Controls.Add(Me.imgPreparerSignature24)
        Me.GroupBox24.Location = New System.Drawing.Point(331, 137)
        Me.GroupBox24.Name = "GroupBox24"
        Me.GroupBox24.Size = New System.Drawing.Size(281, 109)
        Me.GroupBox24.TabIndex = 173
        Me.GroupBox24.TabStop = False
        '
        'btnPreparerClear24
        '
        Me.btnPreparerClear24.Location = New System.Drawing.Point(206, 80)
        Me.btnPreparerClear24.Name = "btnPreparerClear24"
        Me.btnPreparerClear24.Size = New System.Drawing.Size(67, 23)
        Me.btnPreparerClear24.TabIndex = 28
        Me.btnPreparerClear24.Text = "&Clear"
        Me.btnPreparerClear24.UseVisualStyleBackColor = True
        '
        'btnPreparerBrowse24
        '
        Me.btnPreparerBrowse24.Location = New System.Drawing.Point(133, 80)
        Me.btnPreparerBrowse24.Name = "btnPreparerBrowse24"
        Me.btnPreparerBrowse24.Size = New System.Drawing.Size(67, 23)
        Me.btnPreparerBrowse24.TabIndex = 6
        Me.btnPreparerBrowse24.Text = "&Browse"
        Me.btnPreparerBrowse24.UseVisualStyleBackColor = True
        '
        'imgPreparerSignature24
        '
        Me.imgPreparerSignature24.InitialImage = Nothing
        Me.imgPreparerSignature24.Location = New System.Drawing.Point(8, 13)
        Me.imgPreparerSignature24.Name = "imgPreparerSignature24"
        Me.imgPreparerSignature24.Size = New System.Drawing.Size(113, 90)
        Me.imgPreparerSignature24.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgPreparerSignature24.TabIndex = 27
        Me.imgPreparerSignature24.TabStop = False
        '
        'Label211
        '
        Me.Label211.AutoSize = True
        Me.Label211.Location = New System.Drawing.Point(34, 193)
        Me.Label211.Name = "Label211"
        Me.Label211.Size = New System.Drawing.Size(50, 13)
        Me.Label211.TabIndex = 172
        Me.Label211.Text = "Zip Code"
        '
        'txtPreparerZipCode24
        '
        Me.txtPreparerZipCode24.Location = New System.Drawing.Point(143, 190)
        Me.txtPreparerZipCode24.Name = "txtPreparerZipCode24"
        Me.txtPreparerZipCode24.Size = New System.Drawing.Size(156, 20)
        Me.txtPreparerZipCode24.TabIndex = 167
        '
        'cmbPreparerState24
        '
        Me.cmbPreparerState24.FormattingEnabled = True
        Me.cmbPreparerState24.Location = New System.Drawing.Point(143, 163)
        Me.cmbPreparerState24.Name = "cmbPreparerState24"
        Me.cmbPreparerState24.Size = New System.Drawing.Size(156, 21)
        Me.cmbPreparerState24.TabIndex = 166
        '
        'Label212
        '
        Me.Label212.AutoSize = True
        Me.Label212.Location = New System.Drawing.Point(34, 166)
        Me.Label212.Name = "Label212"
        Me.Label212.Size = New System.Drawing.Size(32, 13)
        Me.Label212.TabIndex = 171
        Me.Label212.Text = "State"
        '
        'Label213
        '
        Me.Label213.AutoSize = True
        Me.Label213.Location = New System.Drawing.Point(34, 140)
        Me.Label213.Name = "Label213"
        Me.Label213.Size = New System.Drawing.Size(24, 13)
        Me.Label213.TabIndex = 170
        Me.Label213.Text = "City"
        '
        'txtPreparerCity24
        '
        Me.txtPreparerCity24.Location = New System.Drawing.Point(143, 137)
        Me.txtPreparerCity24.Name = "txtPreparerCity24"
        Me.txtPreparerCity24.Size = New System.Drawing.Size(156, 20)
        Me.txtPreparerCity24.TabIndex = 165
        '
        'Label214
        '
        Me.Label214.AutoSize = True
        Me.Label214.Location = New System.Drawing.Point(34, 100)
        Me.Label214.Name = "Label214"
        Me.Label214.Size = New System.Drawing.Size(85, 13)
        Me.Label214.TabIndex = 169
        Me.Label214.Text = "Street Name && #"
        '
        'txtPreparerStreetNameAndNo24
        '
        Me.txtPreparerStreetNameAndNo24.Location = New System.Drawing.Point(143, 97)
        Me.txtPreparerStreetNameAndNo24.Multiline = True
        Me.txtPreparerStreetNameAndNo24.Name = "txtPreparerStreetNameAndNo24"
        Me.txtPreparerStreetNameAndNo24.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtPreparerStreetNameAndNo24.Size = New System.Drawing.Size(469, 34)
        Me.txtPreparerStreetNameAndNo24.TabIndex = 164
        '
        'Label215
        '
        Me.Label215.AutoSize = True
        Me.Label215.Location = New System.Drawing.Point(34, 24)
        Me.Label215.Name = "Label215"
        Me.Label215.Size = New System.Drawing.Size(81, 13)
        Me.Label215.TabIndex = 168
        Me.Label215.Text = "Print First Name"
        '
        'txtPreparerPrintName24
        '
        Me.txtPreparerPrintName24.Location = New System.Drawing.Point(143, 46)
        Me.txtPreparerPrintName24.Name = "txtPreparerPrintName24"
        Me.txtPreparerPrintName24.Size = New System.Drawing.Size(228, 20)
        Me.txtPreparerPrintName24.TabIndex = 162
        '
        'tabPreparer25
        '
        Me.tabPreparer25.Controls.Add(Me.Label216)
        Me.tabPreparer25.Controls.Add(Me.txtPreparerPrintTitle25)
        Me.tabPreparer25.Controls.Add(Me.Label217)
        Me.tabPreparer25.Controls.Add(Me.txtPreparerPrintNameFirst25)
        Me.tabPreparer25.Controls.Add(Me.Label218)
        Me.tabPreparer25.Controls.Add(Me.GroupBox25)
        Me.tabPreparer25.Controls.Add(Me.Label219)
        Me.tabPreparer25.Controls.Add(Me.txtPreparerZipCode25)
        Me.tabPreparer25.Controls.Add(Me.cmbPreparerState25)
        Me.tabPreparer25.Controls.Add(Me.Label220)
        Me.tabPreparer25.Controls.Add(Me.Label221)
        Me.tabPreparer25.Controls.Add(Me.txtPreparerCity25)
        Me.tabPreparer25.Controls.Add(Me.Label222)
        Me.tabPreparer25.Controls.Add(Me.txtPreparerStreetNameAndNo25)
        Me.tabPreparer25.Controls.Add(Me.Label223)
        Me.tabPreparer25.Controls.Add(Me.txtPreparerPrintName25)
        Me.tabPreparer25.Location = New System.Drawing.Point(4, 22)
        Me.tabPreparer25.Name = "tabPreparer25"
        Me.tabPreparer25.Size = New System.Drawing.Size(647, 267)
        Me.tabPreparer25.TabIndex = 24
        Me.tabPreparer25.Text = "Preparer25"
        Me.tabPreparer25.UseVisualStyleBackColor = True
        '
        'Label216
        '
        Me.Label216.AutoSize = True
        Me.Label216.Location = New System.Drawing.Point(34, 74)
        Me.Label216.Name = "Label216"
        Me.Label216.Size = New System.Drawing.Size(51, 13)
        Me.Label216.TabIndex = 176
        Me.Label216.Text = "Print Title"
        '
        'txtPreparerPrintTitle25
        '
        Me.txtPreparerPrintTitle25.Location = New System.Drawing.Point(143, 71)
        Me.txtPreparerPrintTitle25.Name = "txtPreparerPrintTitle25"
        Me.txtPreparerPrintTitle25.Size = New System.Drawing.Size(228, 20)
        Me.txtPreparerPrintTitle25.TabIndex = 163
        '
        'Label217
        '
        Me.Label217.AutoSize = True
        Me.Label217.Location = New System.Drawing.Point(34, 49)
        Me.Label217.Name = "Label217"
        Me.Label217.Size = New System.Drawing.Size(82, 13)
        Me.Label217.TabIndex = 175
        Me.Label217.Text = "Print Last Name"
        '
        'txtPreparerPrintNameFirst25
        '
        Me.txtPreparerPrintNameFirst25.Location = New System.Drawing.Point(143, 21)
        Me.txtPreparerPrintNameFirst25.Name = "txtPreparerPrintNameFirst25"
        Me.txtPreparerPrintNameFirst25.Size = New System.Drawing.Size(228, 20)
        Me.txtPreparerPrintNameFirst25.TabIndex = 161
        '
        'Label218
        '
        Me.Label218.AutoSize = True
        Me.Label218.Location = New System.Drawing.Point(273, 233)
        Me.Label218.Name = "Label218"
        Me.Label218.Size = New System.Drawing.Size(52, 13)
        Me.Label218.TabIndex = 174
        Me.Label218.Text = "Signature"
        '
        'GroupBox25
        '
        Me.GroupBox25.Controls.Add(Me.btnPreparerClear25)
        Me.GroupBox25.Controls.Add(Me.btnPreparerBrowse25)
        Me.GroupBox25.Controls.Add(Me.imgPreparerSignature25)
        Me.GroupBox25.Location = New System.Drawing.Point(331, 137)
        Me.GroupBox25.Name = "GroupBox25"
        Me.GroupBox25.Size = New System.Drawing.Size(281, 109)
        Me.GroupBox25.TabIndex = 173
        Me.GroupBox25.TabStop = False
        '
        'btnPreparerClear25
        '
        Me.btnPreparerClear25.Location = New System.Drawing.Point(206, 80)
        Me.btnPreparerClear25.Name = "btnPreparerClear25"
        Me.btnPreparerClear25.Size = New System.Drawing.Size(67, 23)
        Me.btnPreparerClear25.TabIndex = 28
        Me.btnPreparerClear25.Text = "&Clear"
        Me.btnPreparerClear25.UseVisualStyleBackColor = True
        '
        'btnPreparerBrowse25
        '
        Me.btnPreparerBrowse25.Location = New System.Drawing.Point(133, 80)
        Me.btnPreparerBrowse25.Name = "btnPreparerBrowse25"
        Me.btnPreparerBrowse25.Size = New System.Drawing.Size(67, 23)
        Me.btnPreparerBrowse25.TabIndex = 6
        Me.btnPreparerBrowse25.Text = "&Browse"
        Me.btnPreparerBrowse25.UseVisualStyleBackColor = True
        '
        'imgPreparerSignature25
        '
        Me.imgPreparerSignature25.InitialImage = Nothing
        Me.imgPreparerSignature25.Location = New System.Drawing.Point(8, 13)
        Me.imgPreparerSignature25.Name = "imgPreparerSignature25"
        Me.imgPreparerSignature25.Size = New System.Drawing.Size(113, 90)
        Me.imgPreparerSignature25.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgPreparerSignature25.TabIndex = 27
        Me.imgPreparerSignature25.TabStop = False
        '
        'Label219
        '
        Me.Label219.AutoSize = True
        Me.Label219.Location = New System.Drawing.Point(34, 193)
        Me.Label219.Name = "Label219"
        Me.Label219.Size = New System.Drawing.Size(50, 13)
        Me.Label219.TabIndex = 172
        Me.Label219.Text = "Zip Code"
        '
        'txtPreparerZipCode25
        '
        Me.txtPreparerZipCode25.Location = New System.Drawing.Point(143, 190)
        Me.txtPreparerZipCode25.Name = "txtPreparerZipCode25"
        Me.txtPreparerZipCode25.Size = New System.Drawing.Size(156, 20)
        Me.txtPreparerZipCode25.TabIndex = 167
        '
        'cmbPreparerState25
        '
        Me.cmbPreparerState25.FormattingEnabled = True
        Me.cmbPreparerState25.Location = New System.Drawing.Point(143, 163)
        Me.cmbPreparerState25.Name = "cmbPreparerState25"
        Me.cmbPreparerState25.Size = New System.Drawing.Size(156, 21)
        Me.cmbPreparerState25.TabIndex = 166
        '
        'Label220
        '
        Me.Label220.AutoSize = True
        Me.Label220.Location = New System.Drawing.Point(34, 166)
        Me.Label220.Name = "Label220"
        Me.Label220.Size = New System.Drawing.Size(32, 13)
        Me.Label220.TabIndex = 171
        Me.Label220.Text = "State"
        '
        'Label221
        '
        Me.Label221.AutoSize = True
        Me.Label221.Location = New System.Drawing.Point(34, 140)
        Me.Label221.Name = "Label221"
        Me.Label221.Size = New System.Drawing.Size(24, 13)
        Me.Label221.TabIndex = 170
        Me.Label221.Text = "City"
        '
        'txtPreparerCity25
        '
        Me.txtPreparerCity25.Location = New System.Drawing.Point(143, 137)
        Me.txtPreparerCity25.Name = "txtPreparerCity25"
        Me.txtPreparerCity25.Size = New System.Drawing.Size(156, 20)
        Me.txtPreparerCity25.TabIndex = 165
        '
        'Label222
        '
        Me.Label222.AutoSize = True
        Me.Label222.Location = New System.Drawing.Point(34, 100)
        Me.Label222.Name = "Label222"
        Me.Label222.Size = New System.Drawing.Size(85, 13)
        Me.Label222.TabIndex = 169
        Me.Label222.Text = "Street Name && #"
        '
        'txtPreparerStreetNameAndNo25
        '
        Me.txtPreparerStreetNameAndNo25.Location = New System.Drawing.Point(143, 97)
        Me.txtPreparerStreetNameAndNo25.Multiline = True
        Me.txtPreparerStreetNameAndNo25.Name = "txtPreparerStreetNameAndNo25"
        Me.txtPreparerStreetNameAndNo25.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtPreparerStreetNameAndNo25.Size = New System.Drawing.Size(469, 34)
        Me.txtPreparerStreetNameAndNo25.TabIndex = 164
        '
        'Label223
        '
        Me.Label223.AutoSize = True
        Me.Label223.Location = New System.Drawing.Point(34, 24)
        Me.Label223.Name = "Label223"
        Me.Label223.Size = New System.Drawing.Size(81, 13)
        Me.Label223.TabIndex = 168
        Me.Label223.Text = "Print First Name"
        '
        'txtPreparerPrintName25
        '
        Me.txtPreparerPrintName25.Location = New System.Drawing.Point(143, 46)
        Me.txtPreparerPrintName25.Name = "txtPreparerPrintName25"
        Me.txtPreparerPrintName25.Size = New System.Drawing.Size(228, 20)
        Me.txtPreparerPrintName25.TabIndex = 162
        '
        'chkPreparerUseInReport
        '
        Me.chkPreparerUseInReport.AutoSize = True
        Me.chkPreparerUseInReport.Location = New System.Drawing.Point(483, 11)
        Me.chkPreparerUseInReport.Name = "chkPreparerUseInReport"
        Me.chkPreparerUseInReport.Size = New System.Drawing.Size(139, 17)
        Me.chkPreparerUseInReport.TabIndex = 64
        Me.chkPreparerUseInReport.Text = "Use this setting in report"
        Me.chkPreparerUseInReport.UseVisualStyleBackColor = True
        '
        'tabEmployer
        '
        Me.tabEmployer.Controls.Add(Me.Label21)
        Me.tabEmployer.Controls.Add(Me.txtEmployerPrintNameFirst)
        Me.tabEmployer.Controls.Add(Me.chkEmployerUseInReport)
        Me.tabEmployer.Controls.Add(Me.Label15)
        Me.tabEmployer.Controls.Add(Me.txtEmployerIdentificationNumber)
        Me.tabEmployer.Controls.Add(Me.Label14)
        Me.tabEmployer.Controls.Add(Me.txtEmployerOfficeCode)
        Me.tabEmployer.Controls.Add(Me.Label13)
        Me.tabEmployer.Controls.Add(Me.txtEmployerBusinessName)
        Me.tabEmployer.Controls.Add(Me.Label12)
        Me.tabEmployer.Controls.Add(Me.txtEmployerPrintTitle)
        Me.tabEmployer.Controls.Add(Me.Label6)
        Me.tabEmployer.Controls.Add(Me.GroupBox2)
        Me.tabEmployer.Controls.Add(Me.Label7)
        Me.tabEmployer.Controls.Add(Me.txtEmployerZipCode)
        Me.tabEmployer.Controls.Add(Me.cmbEmployerState)
        Me.tabEmployer.Controls.Add(Me.Label8)
        Me.tabEmployer.Controls.Add(Me.Label9)
        Me.tabEmployer.Controls.Add(Me.txtEmployerCity)
        Me.tabEmployer.Controls.Add(Me.Label10)
        Me.tabEmployer.Controls.Add(Me.txtEmployerStreetNameNo)
        Me.tabEmployer.Controls.Add(Me.Label11)
        Me.tabEmployer.Controls.Add(Me.txtEmployerPrintName)
        Me.tabEmployer.Location = New System.Drawing.Point(4, 22)
        Me.tabEmployer.Name = "tabEmployer"
        Me.tabEmployer.Padding = New System.Windows.Forms.Padding(3)
        Me.tabEmployer.Size = New System.Drawing.Size(664, 327)
        Me.tabEmployer.TabIndex = 1
        Me.tabEmployer.Text = "Setting Employer"
        Me.tabEmployer.UseVisualStyleBackColor = True
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(16, 40)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(82, 13)
        Me.Label21.TabIndex = 86
        Me.Label21.Text = "Print Last Name"
        '
        'txtEmployerPrintNameFirst
        '
        Me.txtEmployerPrintNameFirst.Location = New System.Drawing.Point(172, 12)
        Me.txtEmployerPrintNameFirst.Name = "txtEmployerPrintNameFirst"
        Me.txtEmployerPrintNameFirst.Size = New System.Drawing.Size(228, 20)
        Me.txtEmployerPrintNameFirst.TabIndex = 1
        '
        'chkEmployerUseInReport
        '
        Me.chkEmployerUseInReport.AutoSize = True
        Me.chkEmployerUseInReport.Location = New System.Drawing.Point(172, 284)
        Me.chkEmployerUseInReport.Name = "chkEmployerUseInReport"
        Me.chkEmployerUseInReport.Size = New System.Drawing.Size(139, 17)
        Me.chkEmployerUseInReport.TabIndex = 11
        Me.chkEmployerUseInReport.Text = "Use this setting in report"
        Me.chkEmployerUseInReport.UseVisualStyleBackColor = True
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(16, 261)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(153, 13)
        Me.Label15.TabIndex = 83
        Me.Label15.Text = "Employer Identification Number"
        '
        'txtEmployerIdentificationNumber
        '
        Me.txtEmployerIdentificationNumber.Location = New System.Drawing.Point(172, 258)
        Me.txtEmployerIdentificationNumber.Name = "txtEmployerIdentificationNumber"
        Me.txtEmployerIdentificationNumber.Size = New System.Drawing.Size(156, 20)
        Me.txtEmployerIdentificationNumber.TabIndex = 10
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(16, 235)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(63, 13)
        Me.Label14.TabIndex = 81
        Me.Label14.Text = "Office Code"
        '
        'txtEmployerOfficeCode
        '
        Me.txtEmployerOfficeCode.Location = New System.Drawing.Point(172, 232)
        Me.txtEmployerOfficeCode.Name = "txtEmployerOfficeCode"
        Me.txtEmployerOfficeCode.Size = New System.Drawing.Size(156, 20)
        Me.txtEmployerOfficeCode.TabIndex = 9
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(16, 91)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(150, 13)
        Me.Label13.TabIndex = 79
        Me.Label13.Text = "Business / Organization Name"
        '
        'txtEmployerBusinessName
        '
        Me.txtEmployerBusinessName.Location = New System.Drawing.Point(172, 88)
        Me.txtEmployerBusinessName.Name = "txtEmployerBusinessName"
        Me.txtEmployerBusinessName.Size = New System.Drawing.Size(358, 20)
        Me.txtEmployerBusinessName.TabIndex = 4
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(16, 65)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(51, 13)
        Me.Label12.TabIndex = 77
        Me.Label12.Text = "Print Title"
        '
        'txtEmployerPrintTitle
        '
        Me.txtEmployerPrintTitle.Location = New System.Drawing.Point(172, 62)
        Me.txtEmployerPrintTitle.Name = "txtEmployerPrintTitle"
        Me.txtEmployerPrintTitle.Size = New System.Drawing.Size(228, 20)
        Me.txtEmployerPrintTitle.TabIndex = 3
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(385, 157)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(52, 13)
        Me.Label6.TabIndex = 75
        Me.Label6.Text = "Signature"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.btnEmployerClear)
        Me.GroupBox2.Controls.Add(Me.btnEmployerBrowse)
        Me.GroupBox2.Controls.Add(Me.imgEmployerSignature)
        Me.GroupBox2.Location = New System.Drawing.Point(388, 173)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(253, 109)
        Me.GroupBox2.TabIndex = 74
        Me.GroupBox2.TabStop = False
        '
        'btnEmployerClear
        '
        Me.btnEmployerClear.Location = New System.Drawing.Point(194, 80)
        Me.btnEmployerClear.Name = "btnEmployerClear"
        Me.btnEmployerClear.Size = New System.Drawing.Size(53, 23)
        Me.btnEmployerClear.TabIndex = 13
        Me.btnEmployerClear.Text = "&Clear"
        Me.btnEmployerClear.UseVisualStyleBackColor = True
        '
        'btnEmployerBrowse
        '
        Me.btnEmployerBrowse.Location = New System.Drawing.Point(133, 80)
        Me.btnEmployerBrowse.Name = "btnEmployerBrowse"
        Me.btnEmployerBrowse.Size = New System.Drawing.Size(55, 23)
        Me.btnEmployerBrowse.TabIndex = 12
        Me.btnEmployerBrowse.Text = "&Browse"
        Me.btnEmployerBrowse.UseVisualStyleBackColor = True
        '
        'imgEmployerSignature
        '
        Me.imgEmployerSignature.InitialImage = Nothing
        Me.imgEmployerSignature.Location = New System.Drawing.Point(8, 13)
        Me.imgEmployerSignature.Name = "imgEmployerSignature"
        Me.imgEmployerSignature.Size = New System.Drawing.Size(113, 90)
        Me.imgEmployerSignature.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgEmployerSignature.TabIndex = 27
        Me.imgEmployerSignature.TabStop = False
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(16, 210)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(50, 13)
        Me.Label7.TabIndex = 73
        Me.Label7.Text = "Zip Code"
        '
        'txtEmployerZipCode
        '
        Me.txtEmployerZipCode.Location = New System.Drawing.Point(172, 207)
        Me.txtEmployerZipCode.Name = "txtEmployerZipCode"
        Me.txtEmployerZipCode.Size = New System.Drawing.Size(156, 20)
        Me.txtEmployerZipCode.TabIndex = 8
        '
        'cmbEmployerState
        '
        Me.cmbEmployerState.FormattingEnabled = True
        Me.cmbEmployerState.Location = New System.Drawing.Point(172, 180)
        Me.cmbEmployerState.Name = "cmbEmployerState"
        Me.cmbEmployerState.Size = New System.Drawing.Size(156, 21)
        Me.cmbEmployerState.TabIndex = 7
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(15, 183)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(32, 13)
        Me.Label8.TabIndex = 70
        Me.Label8.Text = "State"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(16, 154)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(24, 13)
        Me.Label9.TabIndex = 69
        Me.Label9.Text = "City"
        '
        'txtEmployerCity
        '
        Me.txtEmployerCity.Location = New System.Drawing.Point(172, 154)
        Me.txtEmployerCity.Name = "txtEmployerCity"
        Me.txtEmployerCity.Size = New System.Drawing.Size(156, 20)
        Me.txtEmployerCity.TabIndex = 6
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(15, 117)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(85, 13)
        Me.Label10.TabIndex = 67
        Me.Label10.Text = "Street Name && #"
        '
        'txtEmployerStreetNameNo
        '
        Me.txtEmployerStreetNameNo.Location = New System.Drawing.Point(172, 114)
        Me.txtEmployerStreetNameNo.Multiline = True
        Me.txtEmployerStreetNameNo.Name = "txtEmployerStreetNameNo"
        Me.txtEmployerStreetNameNo.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtEmployerStreetNameNo.Size = New System.Drawing.Size(469, 34)
        Me.txtEmployerStreetNameNo.TabIndex = 5
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(16, 15)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(81, 13)
        Me.Label11.TabIndex = 65
        Me.Label11.Text = "Print First Name"
        '
        'txtEmployerPrintName
        '
        Me.txtEmployerPrintName.Location = New System.Drawing.Point(172, 37)
        Me.txtEmployerPrintName.Name = "txtEmployerPrintName"
        Me.txtEmployerPrintName.Size = New System.Drawing.Size(228, 20)
        Me.txtEmployerPrintName.TabIndex = 2
        '
        'tabOther
        '
        Me.tabOther.Controls.Add(Me.chkTempWorker)
        Me.tabOther.Controls.Add(Me.chkSupervisor)
        Me.tabOther.Controls.Add(Me.chkRemoveStateCode)
        Me.tabOther.Controls.Add(Me.chkUseFarm)
        Me.tabOther.Controls.Add(Me.chkBlankForSection3)
        Me.tabOther.Controls.Add(Me.chkNotUseNAForSection2)
        Me.tabOther.Controls.Add(Me.chkCreateMrgOnSave)
        Me.tabOther.Controls.Add(Me.chkDontAutoCreateMrg)
        Me.tabOther.Controls.Add(Me.chkEmployeeNoOnForms)
        Me.tabOther.Controls.Add(Me.chkHidePrintMultiBadge)
        Me.tabOther.Controls.Add(Me.chkUsePadding)
        Me.tabOther.Controls.Add(Me.chkExportCrew)
        Me.tabOther.Controls.Add(Me.Label227)
        Me.tabOther.Controls.Add(Me.txtDefaultWorkingState)
        Me.tabOther.Controls.Add(Me.Label226)
        Me.tabOther.Controls.Add(Me.txtDefaultFamousFilename)
        Me.tabOther.Controls.Add(Me.Label225)
        Me.tabOther.Controls.Add(Me.txtPrinterDocument)
        Me.tabOther.Controls.Add(Me.Label224)
        Me.tabOther.Controls.Add(Me.txtPrinterBadge)
        Me.tabOther.Controls.Add(Me.chkNaForSection3)
        Me.tabOther.Controls.Add(Me.chkDefaultTranslator)
        Me.tabOther.Controls.Add(Me.chkShowDataFromAllCompany)
        Me.tabOther.Controls.Add(Me.chkBadgeTabLast)
        Me.tabOther.Controls.Add(Me.Label27)
        Me.tabOther.Controls.Add(Me.txtReportQuestionaireTitle)
        Me.tabOther.Controls.Add(Me.Label23)
        Me.tabOther.Controls.Add(Me.txtDirectoryArchieveOnServer)
        Me.tabOther.Controls.Add(Me.Label22)
        Me.tabOther.Controls.Add(Me.txtDirectoryOnServer)
        Me.tabOther.Controls.Add(Me.Label19)
        Me.tabOther.Controls.Add(Me.chkUseSession)
        Me.tabOther.Controls.Add(Me.txtSessionLimit)
        Me.tabOther.Location = New System.Drawing.Point(4, 22)
        Me.tabOther.Name = "tabOther"
        Me.tabOther.Padding = New System.Windows.Forms.Padding(3)
        Me.tabOther.Size = New System.Drawing.Size(664, 327)
        Me.tabOther.TabIndex = 2
        Me.tabOther.Text = "Others"
        Me.tabOther.UseVisualStyleBackColor = True
        '
        'chkTempWorker
        '
        Me.chkTempWorker.AutoSize = True
        Me.chkTempWorker.Location = New System.Drawing.Point(212, 294)
        Me.chkTempWorker.Name = "chkTempWorker"
        Me.chkTempWorker.Size = New System.Drawing.Size(91, 17)
        Me.chkTempWorker.TabIndex = 127
        Me.chkTempWorker.Text = "Temp Worker"
        Me.chkTempWorker.UseVisualStyleBackColor = True
        '
        'chkSupervisor
        '
        Me.chkSupervisor.AutoSize = True
        Me.chkSupervisor.Location = New System.Drawing.Point(212, 271)
        Me.chkSupervisor.Name = "chkSupervisor"
        Me.chkSupervisor.Size = New System.Drawing.Size(76, 17)
        Me.chkSupervisor.TabIndex = 126
        Me.chkSupervisor.Text = "Supervisor"
        Me.chkSupervisor.UseVisualStyleBackColor = True
        '
        'chkRemoveStateCode
        '
        Me.chkRemoveStateCode.AutoSize = True
        Me.chkRemoveStateCode.Location = New System.Drawing.Point(18, 271)
        Me.chkRemoveStateCode.Name = "chkRemoveStateCode"
        Me.chkRemoveStateCode.Size = New System.Drawing.Size(162, 17)
        Me.chkRemoveStateCode.TabIndex = 125
        Me.chkRemoveStateCode.Text = "Remove State Code Famous"
        Me.chkRemoveStateCode.UseVisualStyleBackColor = True
        '
        'chkUseFarm
        '
        Me.chkUseFarm.AutoSize = True
        Me.chkUseFarm.Location = New System.Drawing.Point(278, 68)
        Me.chkUseFarm.Name = "chkUseFarm"
        Me.chkUseFarm.Size = New System.Drawing.Size(157, 17)
        Me.chkUseFarm.TabIndex = 124
    End Sub

End Class 
