Partial Public Class frmSetting
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()

        Me.tabPreparer9.Controls.Add(Me.Label90)
        Me.tabPreparer9.Controls.Add(Me.Label91)
        Me.tabPreparer9.Controls.Add(Me.txtPreparerCity9)
        Me.tabPreparer9.Controls.Add(Me.Label92)
        Me.tabPreparer9.Controls.Add(Me.txtPreparerStreetNameAndNo9)
        Me.tabPreparer9.Controls.Add(Me.Label93)
        Me.tabPreparer9.Controls.Add(Me.txtPreparerPrintName9)
        Me.tabPreparer9.Location = New System.Drawing.Point(4, 22)
        Me.tabPreparer9.Name = "tabPreparer9"
        Me.tabPreparer9.Size = New System.Drawing.Size(647, 267)
        Me.tabPreparer9.TabIndex = 8
        Me.tabPreparer9.Text = "Preparer 9"
        Me.tabPreparer9.UseVisualStyleBackColor = True
        '
        'Label86
        '
        Me.Label86.AutoSize = True
        Me.Label86.Location = New System.Drawing.Point(34, 74)
        Me.Label86.Name = "Label86"
        Me.Label86.Size = New System.Drawing.Size(51, 13)
        Me.Label86.TabIndex = 144
        Me.Label86.Text = "Print Title"
        '
        'txtPreparerPrintTitle9
        '
        Me.txtPreparerPrintTitle9.Location = New System.Drawing.Point(143, 71)
        Me.txtPreparerPrintTitle9.Name = "txtPreparerPrintTitle9"
        Me.txtPreparerPrintTitle9.Size = New System.Drawing.Size(228, 20)
        Me.txtPreparerPrintTitle9.TabIndex = 131
        '
        'Label87
        '
        Me.Label87.AutoSize = True
        Me.Label87.Location = New System.Drawing.Point(34, 49)
        Me.Label87.Name = "Label87"
        Me.Label87.Size = New System.Drawing.Size(82, 13)
        Me.Label87.TabIndex = 143
        Me.Label87.Text = "Print Last Name"
        '
        'txtPreparerPrintNameFirst9
        '
        Me.txtPreparerPrintNameFirst9.Location = New System.Drawing.Point(143, 21)
        Me.txtPreparerPrintNameFirst9.Name = "txtPreparerPrintNameFirst9"
        Me.txtPreparerPrintNameFirst9.Size = New System.Drawing.Size(228, 20)
        Me.txtPreparerPrintNameFirst9.TabIndex = 129
        '
        'Label88
        '
        Me.Label88.AutoSize = True
        Me.Label88.Location = New System.Drawing.Point(273, 233)
        Me.Label88.Name = "Label88"
        Me.Label88.Size = New System.Drawing.Size(52, 13)
        Me.Label88.TabIndex = 142
        Me.Label88.Text = "Signature"
        '
        'GroupBox9
        '
        Me.GroupBox9.Controls.Add(Me.btnPreparerClear9)
        Me.GroupBox9.Controls.Add(Me.btnPreparerBrowse9)
        Me.GroupBox9.Controls.Add(Me.imgPreparerSignature9)
        Me.GroupBox9.Location = New System.Drawing.Point(331, 137)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(281, 109)
        Me.GroupBox9.TabIndex = 141
        Me.GroupBox9.TabStop = False
        '
        'btnPreparerClear9
        '
        Me.btnPreparerClear9.Location = New System.Drawing.Point(206, 80)
        Me.btnPreparerClear9.Name = "btnPreparerClear9"
        Me.btnPreparerClear9.Size = New System.Drawing.Size(67, 23)
        Me.btnPreparerClear9.TabIndex = 28
        Me.btnPreparerClear9.Text = "&Clear"
        Me.btnPreparerClear9.UseVisualStyleBackColor = True
        '
        'btnPreparerBrowse9
        '
        Me.btnPreparerBrowse9.Location = New System.Drawing.Point(133, 80)
        Me.btnPreparerBrowse9.Name = "btnPreparerBrowse9"
        Me.btnPreparerBrowse9.Size = New System.Drawing.Size(67, 23)
        Me.btnPreparerBrowse9.TabIndex = 6
        Me.btnPreparerBrowse9.Text = "&Browse"
        Me.btnPreparerBrowse9.UseVisualStyleBackColor = True
        '
        'imgPreparerSignature9
        '
        Me.imgPreparerSignature9.InitialImage = Nothing
        Me.imgPreparerSignature9.Location = New System.Drawing.Point(8, 13)
        Me.imgPreparerSignature9.Name = "imgPreparerSignature9"
        Me.imgPreparerSignature9.Size = New System.Drawing.Size(113, 90)
        Me.imgPreparerSignature9.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgPreparerSignature9.TabIndex = 27
        Me.imgPreparerSignature9.TabStop = False
        '
        'Label89
        '
        Me.Label89.AutoSize = True
        Me.Label89.Location = New System.Drawing.Point(34, 193)
        Me.Label89.Name = "Label89"
        Me.Label89.Size = New System.Drawing.Size(50, 13)
        Me.Label89.TabIndex = 140
        Me.Label89.Text = "Zip Code"
        '
        'txtPreparerZipCode9
        '
        Me.txtPreparerZipCode9.Location = New System.Drawing.Point(143, 190)
        Me.txtPreparerZipCode9.Name = "txtPreparerZipCode9"
        Me.txtPreparerZipCode9.Size = New System.Drawing.Size(156, 20)
        Me.txtPreparerZipCode9.TabIndex = 135
        '
        'cmbPreparerState9
        '
        Me.cmbPreparerState9.FormattingEnabled = True
        Me.cmbPreparerState9.Location = New System.Drawing.Point(143, 163)
        Me.cmbPreparerState9.Name = "cmbPreparerState9"
        Me.cmbPreparerState9.Size = New System.Drawing.Size(156, 21)
        Me.cmbPreparerState9.TabIndex = 134
        '
        'Label90
        '
        Me.Label90.AutoSize = True
        Me.Label90.Location = New System.Drawing.Point(34, 166)
        Me.Label90.Name = "Label90"
        Me.Label90.Size = New System.Drawing.Size(32, 13)
        Me.Label90.TabIndex = 139
        Me.Label90.Text = "State"
        '
        'Label91
        '
        Me.Label91.AutoSize = True
        Me.Label91.Location = New System.Drawing.Point(34, 140)
        Me.Label91.Name = "Label91"
        Me.Label91.Size = New System.Drawing.Size(24, 13)
        Me.Label91.TabIndex = 138
        Me.Label91.Text = "City"
        '
        'txtPreparerCity9
        '
        Me.txtPreparerCity9.Location = New System.Drawing.Point(143, 137)
        Me.txtPreparerCity9.Name = "txtPreparerCity9"
        Me.txtPreparerCity9.Size = New System.Drawing.Size(156, 20)
        Me.txtPreparerCity9.TabIndex = 133
        '
        'Label92
        '
        Me.Label92.AutoSize = True
        Me.Label92.Location = New System.Drawing.Point(34, 100)
        Me.Label92.Name = "Label92"
        Me.Label92.Size = New System.Drawing.Size(85, 13)
        Me.Label92.TabIndex = 137
        Me.Label92.Text = "Street Name && #"
        '
        'txtPreparerStreetNameAndNo9
        '
        Me.txtPreparerStreetNameAndNo9.Location = New System.Drawing.Point(143, 97)
        Me.txtPreparerStreetNameAndNo9.Multiline = True
        Me.txtPreparerStreetNameAndNo9.Name = "txtPreparerStreetNameAndNo9"
        Me.txtPreparerStreetNameAndNo9.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtPreparerStreetNameAndNo9.Size = New System.Drawing.Size(469, 34)
        Me.txtPreparerStreetNameAndNo9.TabIndex = 132
        '
        'Label93
        '
        Me.Label93.AutoSize = True
        Me.Label93.Location = New System.Drawing.Point(34, 24)
        Me.Label93.Name = "Label93"
        Me.Label93.Size = New System.Drawing.Size(81, 13)
        Me.Label93.TabIndex = 136
        Me.Label93.Text = "Print First Name"
        '
        'txtPreparerPrintName9
        '
        Me.txtPreparerPrintName9.Location = New System.Drawing.Point(143, 46)
        Me.txtPreparerPrintName9.Name = "txtPreparerPrintName9"
        Me.txtPreparerPrintName9.Size = New System.Drawing.Size(228, 20)
        Me.txtPreparerPrintName9.TabIndex = 130
        '
        'tabPreparer10
        '
        Me.tabPreparer10.Controls.Add(Me.Label94)
        Me.tabPreparer10.Controls.Add(Me.txtPreparerPrintTitle10)
        Me.tabPreparer10.Controls.Add(Me.Label95)
        Me.tabPreparer10.Controls.Add(Me.txtPreparerPrintNameFirst10)
        Me.tabPreparer10.Controls.Add(Me.Label96)
        Me.tabPreparer10.Controls.Add(Me.GroupBox10)
        Me.tabPreparer10.Controls.Add(Me.Label97)
        Me.tabPreparer10.Controls.Add(Me.txtPreparerZipCode10)
        Me.tabPreparer10.Controls.Add(Me.cmbPreparerState10)
        Me.tabPreparer10.Controls.Add(Me.Label98)
        Me.tabPreparer10.Controls.Add(Me.Label99)
        Me.tabPreparer10.Controls.Add(Me.txtPreparerCity10)
        Me.tabPreparer10.Controls.Add(Me.Label100)
        Me.tabPreparer10.Controls.Add(Me.txtPreparerStreetNameAndNo10)
        Me.tabPreparer10.Controls.Add(Me.Label101)
        Me.tabPreparer10.Controls.Add(Me.txtPreparerPrintName10)
        Me.tabPreparer10.Location = New System.Drawing.Point(4, 22)
        Me.tabPreparer10.Name = "tabPreparer10"
        Me.tabPreparer10.Size = New System.Drawing.Size(647, 267)
        Me.tabPreparer10.TabIndex = 9
        Me.tabPreparer10.Text = "Preparer 10"
        Me.tabPreparer10.UseVisualStyleBackColor = True
        '
        'Label94
        '
        Me.Label94.AutoSize = True
        Me.Label94.Location = New System.Drawing.Point(34, 74)
        Me.Label94.Name = "Label94"
        Me.Label94.Size = New System.Drawing.Size(51, 13)
        Me.Label94.TabIndex = 144
        Me.Label94.Text = "Print Title"
        '
        'txtPreparerPrintTitle10
        '
        Me.txtPreparerPrintTitle10.Location = New System.Drawing.Point(143, 71)
        Me.txtPreparerPrintTitle10.Name = "txtPreparerPrintTitle10"
        Me.txtPreparerPrintTitle10.Size = New System.Drawing.Size(228, 20)
        Me.txtPreparerPrintTitle10.TabIndex = 131
        '
        'Label95
        '
        Me.Label95.AutoSize = True
        Me.Label95.Location = New System.Drawing.Point(34, 49)
        Me.Label95.Name = "Label95"
        Me.Label95.Size = New System.Drawing.Size(82, 13)
        Me.Label95.TabIndex = 143
        Me.Label95.Text = "Print Last Name"
        '
        'txtPreparerPrintNameFirst10
        '
        Me.txtPreparerPrintNameFirst10.Location = New System.Drawing.Point(143, 21)
        Me.txtPreparerPrintNameFirst10.Name = "txtPreparerPrintNameFirst10"
        Me.txtPreparerPrintNameFirst10.Size = New System.Drawing.Size(228, 20)
        Me.txtPreparerPrintNameFirst10.TabIndex = 129
        '
        'Label96
        '
        Me.Label96.AutoSize = True
        Me.Label96.Location = New System.Drawing.Point(273, 233)
        Me.Label96.Name = "Label96"
        Me.Label96.Size = New System.Drawing.Size(52, 13)
        Me.Label96.TabIndex = 142
        Me.Label96.Text = "Signature"
        '
        'GroupBox10
        '
        Me.GroupBox10.Controls.Add(Me.btnPreparerClear10)
        Me.GroupBox10.Controls.Add(Me.btnPreparerBrowse10)
        Me.GroupBox10.Controls.Add(Me.imgPreparerSignature10)
        Me.GroupBox10.Location = New System.Drawing.Point(331, 137)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.Size = New System.Drawing.Size(281, 109)
        Me.GroupBox10.TabIndex = 141
        Me.GroupBox10.TabStop = False
        '
        'btnPreparerClear10
        '
        Me.btnPreparerClear10.Location = New System.Drawing.Point(206, 80)
        Me.btnPreparerClear10.Name = "btnPreparerClear10"
        Me.btnPreparerClear10.Size = New System.Drawing.Size(67, 23)
        Me.btnPreparerClear10.TabIndex = 28
        Me.btnPreparerClear10.Text = "&Clear"
        Me.btnPreparerClear10.UseVisualStyleBackColor = True
        '
        'btnPreparerBrowse10
        '
        Me.btnPreparerBrowse10.Location = New System.Drawing.Point(133, 80)
        Me.btnPreparerBrowse10.Name = "btnPreparerBrowse10"
        Me.btnPreparerBrowse10.Size = New System.Drawing.Size(67, 23)
        Me.btnPreparerBrowse10.TabIndex = 6
        Me.btnPreparerBrowse10.Text = "&Browse"
        Me.btnPreparerBrowse10.UseVisualStyleBackColor = True
        '
        'imgPreparerSignature10
        '
        Me.imgPreparerSignature10.InitialImage = Nothing
        Me.imgPreparerSignature10.Location = New System.Drawing.Point(8, 13)
        Me.imgPreparerSignature10.Name = "imgPreparerSignature10"
        Me.imgPreparerSignature10.Size = New System.Drawing.Size(113, 90)
        Me.imgPreparerSignature10.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgPreparerSignature10.TabIndex = 27
        Me.imgPreparerSignature10.TabStop = False
        '
        'Label97
        '
        Me.Label97.AutoSize = True
        Me.Label97.Location = New System.Drawing.Point(34, 193)
        Me.Label97.Name = "Label97"
        Me.Label97.Size = New System.Drawing.Size(50, 13)
        Me.Label97.TabIndex = 140
        Me.Label97.Text = "Zip Code"
        '
        'txtPreparerZipCode10
        '
        Me.txtPreparerZipCode10.Location = New System.Drawing.Point(143, 190)
        Me.txtPreparerZipCode10.Name = "txtPreparerZipCode10"
        Me.txtPreparerZipCode10.Size = New System.Drawing.Size(156, 20)
        Me.txtPreparerZipCode10.TabIndex = 135
        '
        'cmbPreparerState10
        '
        Me.cmbPreparerState10.FormattingEnabled = True
        Me.cmbPreparerState10.Location = New System.Drawing.Point(143, 163)
        Me.cmbPreparerState10.Name = "cmbPreparerState10"
        Me.cmbPreparerState10.Size = New System.Drawing.Size(156, 21)
        Me.cmbPreparerState10.TabIndex = 134
        '
        'Label98
        '
        Me.Label98.AutoSize = True
        Me.Label98.Location = New System.Drawing.Point(34, 166)
        Me.Label98.Name = "Label98"
        Me.Label98.Size = New System.Drawing.Size(32, 13)
        Me.Label98.TabIndex = 139
        Me.Label98.Text = "State"
        '
        'Label99
        '
        Me.Label99.AutoSize = True
        Me.Label99.Location = New System.Drawing.Point(34, 140)
        Me.Label99.Name = "Label99"
        Me.Label99.Size = New System.Drawing.Size(24, 13)
        Me.Label99.TabIndex = 138
        Me.Label99.Text = "City"
        '
        'txtPreparerCity10
        '
        Me.txtPreparerCity10.Location = New System.Drawing.Point(143, 137)
        Me.txtPreparerCity10.Name = "txtPreparerCity10"
        Me.txtPreparerCity10.Size = New System.Drawing.Size(156, 20)
        Me.txtPreparerCity10.TabIndex = 133
        '
        'Label100
        '
        Me.Label100.AutoSize = True
        Me.Label100.Location = New System.Drawing.Point(34, 100)
        Me.Label100.Name = "Label100"
        Me.Label100.Size = New System.Drawing.Size(85, 13)
        Me.Label100.TabIndex = 137
        Me.Label100.Text = "Street Name && #"
        '
        'txtPreparerStreetNameAndNo10
        '
        Me.txtPreparerStreetNameAndNo10.Location = New System.Drawing.Point(143, 97)
        Me.txtPreparerStreetNameAndNo10.Multiline = True
        Me.txtPreparerStreetNameAndNo10.Name = "txtPreparerStreetNameAndNo10"
        Me.txtPreparerStreetNameAndNo10.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtPreparerStreetNameAndNo10.Size = New System.Drawing.Size(469, 34)
        Me.txtPreparerStreetNameAndNo10.TabIndex = 132
        '
        'Label101
        '
        Me.Label101.AutoSize = True
        Me.Label101.Location = New System.Drawing.Point(34, 24)
        Me.Label101.Name = "Label101"
        Me.Label101.Size = New System.Drawing.Size(81, 13)
        Me.Label101.TabIndex = 136
        Me.Label101.Text = "Print First Name"
        '
        'txtPreparerPrintName10
        '
        Me.txtPreparerPrintName10.Location = New System.Drawing.Point(143, 46)
        Me.txtPreparerPrintName10.Name = "txtPreparerPrintName10"
        Me.txtPreparerPrintName10.Size = New System.Drawing.Size(228, 20)
        Me.txtPreparerPrintName10.TabIndex = 130
        '
        'tabPreparer11
        '
        Me.tabPreparer11.Controls.Add(Me.Label102)
        Me.tabPreparer11.Controls.Add(Me.txtPreparerPrintTitle11)
        Me.tabPreparer11.Controls.Add(Me.Label103)
        Me.tabPreparer11.Controls.Add(Me.txtPreparerPrintNameFirst11)
        Me.tabPreparer11.Controls.Add(Me.Label104)
        Me.tabPreparer11.Controls.Add(Me.GroupBox11)
        Me.tabPreparer11.Controls.Add(Me.Label105)
        Me.tabPreparer11.Controls.Add(Me.txtPreparerZipCode11)
        Me.tabPreparer11.Controls.Add(Me.cmbPreparerState11)
        Me.tabPreparer11.Controls.Add(Me.Label106)
        Me.tabPreparer11.Controls.Add(Me.Label107)
        Me.tabPreparer11.Controls.Add(Me.txtPreparerCity11)
        Me.tabPreparer11.Controls.Add(Me.Label108)
        Me.tabPreparer11.Controls.Add(Me.txtPreparerStreetNameAndNo11)
        Me.tabPreparer11.Controls.Add(Me.Label109)
        Me.tabPreparer11.Controls.Add(Me.txtPreparerPrintName11)
        Me.tabPreparer11.Location = New System.Drawing.Point(4, 22)
        Me.tabPreparer11.Name = "tabPreparer11"
        Me.tabPreparer11.Size = New System.Drawing.Size(647, 267)
        Me.tabPreparer11.TabIndex = 10
        Me.tabPreparer11.Text = "Preparer 11"
        Me.tabPreparer11.UseVisualStyleBackColor = True
        '
        'Label102
        '
        Me.Label102.AutoSize = True
        Me.Label102.Location = New System.Drawing.Point(34, 74)
        Me.Label102.Name = "Label102"
        Me.Label102.Size = New System.Drawing.Size(51, 13)
        Me.Label102.TabIndex = 144
        Me.Label102.Text = "Print Title"
        '
        'txtPreparerPrintTitle11
        '
        Me.txtPreparerPrintTitle11.Location = New System.Drawing.Point(143, 71)
        Me.txtPreparerPrintTitle11.Name = "txtPreparerPrintTitle11"
        Me.txtPreparerPrintTitle11.Size = New System.Drawing.Size(228, 20)
        Me.txtPreparerPrintTitle11.TabIndex = 131
        '
        'Label103
        '
        Me.Label103.AutoSize = True
        Me.Label103.Location = New System.Drawing.Point(34, 49)
        Me.Label103.Name = "Label103"
        Me.Label103.Size = New System.Drawing.Size(82, 13)
        Me.Label103.TabIndex = 143
        Me.Label103.Text = "Print Last Name"
        '
        'txtPreparerPrintNameFirst11
        '
        Me.txtPreparerPrintNameFirst11.Location = New System.Drawing.Point(143, 21)
        Me.txtPreparerPrintNameFirst11.Name = "txtPreparerPrintNameFirst11"
        Me.txtPreparerPrintNameFirst11.Size = New System.Drawing.Size(228, 20)
        Me.txtPreparerPrintNameFirst11.TabIndex = 129
        '
        'Label104
        '
        Me.Label104.AutoSize = True
        Me.Label104.Location = New System.Drawing.Point(273, 233)
        Me.Label104.Name = "Label104"
        Me.Label104.Size = New System.Drawing.Size(52, 13)
        Me.Label104.TabIndex = 142
        Me.Label104.Text = "Signature"
        '
        'GroupBox11
        '
        Me.GroupBox11.Controls.Add(Me.btnPreparerClear11)
        Me.GroupBox11.Controls.Add(Me.btnPreparerBrowse11)
        Me.GroupBox11.Controls.Add(Me.imgPreparerSignature11)
        Me.GroupBox11.Location = New System.Drawing.Point(331, 137)
        Me.GroupBox11.Name = "GroupBox11"
        Me.GroupBox11.Size = New System.Drawing.Size(281, 109)
        Me.GroupBox11.TabIndex = 141
        Me.GroupBox11.TabStop = False
        '
        'btnPreparerClear11
        '
        Me.btnPreparerClear11.Location = New System.Drawing.Point(206, 80)
        Me.btnPreparerClear11.Name = "btnPreparerClear11"
        Me.btnPreparerClear11.Size = New System.Drawing.Size(67, 23)
        Me.btnPreparerClear11.TabIndex = 28
        Me.btnPreparerClear11.Text = "&Clear"
        Me.btnPreparerClear11.UseVisualStyleBackColor = True
        '
        'btnPreparerBrowse11
        '
        Me.btnPreparerBrowse11.Location = New System.Drawing.Point(133, 80)
        Me.btnPreparerBrowse11.Name = "btnPreparerBrowse11"
        Me.btnPreparerBrowse11.Size = New System.Drawing.Size(67, 23)
        Me.btnPreparerBrowse11.TabIndex = 6
        Me.btnPreparerBrowse11.Text = "&Browse"
        Me.btnPreparerBrowse11.UseVisualStyleBackColor = True
        '
        'imgPreparerSignature11
        '
        Me.imgPreparerSignature11.InitialImage = Nothing
        Me.imgPreparerSignature11.Location = New System.Drawing.Point(8, 13)
        Me.imgPreparerSignature11.Name = "imgPreparerSignature11"
        Me.imgPreparerSignature11.Size = New System.Drawing.Size(113, 90)
        Me.imgPreparerSignature11.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgPreparerSignature11.TabIndex = 27
        Me.imgPreparerSignature11.TabStop = False
        '
        'Label105
        '
        Me.Label105.AutoSize = True
        Me.Label105.Location = New System.Drawing.Point(34, 193)
        Me.Label105.Name = "Label105"
        Me.Label105.Size = New System.Drawing.Size(50, 13)
        Me.Label105.TabIndex = 140
        Me.Label105.Text = "Zip Code"
        '
        'txtPreparerZipCode11
        '
        Me.txtPreparerZipCode11.Location = New System.Drawing.Point(143, 190)
        Me.txtPreparerZipCode11.Name = "txtPreparerZipCode11"
        Me.txtPreparerZipCode11.Size = New System.Drawing.Size(156, 20)
        Me.txtPreparerZipCode11.TabIndex = 135
        '
        'cmbPreparerState11
        '
        Me.cmbPreparerState11.FormattingEnabled = True
        Me.cmbPreparerState11.Location = New System.Drawing.Point(143, 163)
        Me.cmbPreparerState11.Name = "cmbPreparerState11"
        Me.cmbPreparerState11.Size = New System.Drawing.Size(156, 21)
        Me.cmbPreparerState11.TabIndex = 134
        '
        'Label106
        '
        Me.Label106.AutoSize = True
        Me.Label106.Location = New System.Drawing.Point(34, 166)
        Me.Label106.Name = "Label106"
        Me.Label106.Size = New System.Drawing.Size(32, 13)
        Me.Label106.TabIndex = 139
        Me.Label106.Text = "State"
        '
        'Label107
        '
        Me.Label107.AutoSize = True
        Me.Label107.Location = New System.Drawing.Point(34, 140)
        Me.Label107.Name = "Label107"
        Me.Label107.Size = New System.Drawing.Size(24, 13)
        Me.Label107.TabIndex = 138
        Me.Label107.Text = "City"
        '
        'txtPreparerCity11
        '
        Me.txtPreparerCity11.Location = New System.Drawing.Point(143, 137)
        Me.txtPreparerCity11.Name = "txtPreparerCity11"
        Me.txtPreparerCity11.Size = New System.Drawing.Size(156, 20)
        Me.txtPreparerCity11.TabIndex = 133
        '
        'Label108
        '
        Me.Label108.AutoSize = True
        Me.Label108.Location = New System.Drawing.Point(34, 100)
        Me.Label108.Name = "Label108"
        Me.Label108.Size = New System.Drawing.Size(85, 13)
        Me.Label108.TabIndex = 137
        Me.Label108.Text = "Street Name && #"
        '
        'txtPreparerStreetNameAndNo11
        '
        Me.txtPreparerStreetNameAndNo11.Location = New System.Drawing.Point(143, 97)
        Me.txtPreparerStreetNameAndNo11.Multiline = True
        Me.txtPreparerStreetNameAndNo11.Name = "txtPreparerStreetNameAndNo11"
        Me.txtPreparerStreetNameAndNo11.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtPreparerStreetNameAndNo11.Size = New System.Drawing.Size(469, 34)
        Me.txtPreparerStreetNameAndNo11.TabIndex = 132
        '
        'Label109
        '
        Me.Label109.AutoSize = True
        Me.Label109.Location = New System.Drawing.Point(34, 24)
        Me.Label109.Name = "Label109"
        Me.Label109.Size = New System.Drawing.Size(81, 13)
        Me.Label109.TabIndex = 136
        Me.Label109.Text = "Print First Name"
        '
        'txtPreparerPrintName11
        '
        Me.txtPreparerPrintName11.Location = New System.Drawing.Point(143, 46)
        Me.txtPreparerPrintName11.Name = "txtPreparerPrintName11"
        Me.txtPreparerPrintName11.Size = New System.Drawing.Size(228, 20)
        Me.txtPreparerPrintName11.TabIndex = 130
        '
        'tabPreparer12
        '
        Me.tabPreparer12.Controls.Add(Me.Label110)
        Me.tabPreparer12.Controls.Add(Me.txtPreparerPrintTitle12)
        Me.tabPreparer12.Controls.Add(Me.Label111)
        Me.tabPreparer12.Controls.Add(Me.txtPreparerPrintNameFirst12)
        Me.tabPreparer12.Controls.Add(Me.Label112)
        Me.tabPreparer12.Controls.Add(Me.GroupBox12)
        Me.tabPreparer12.Controls.Add(Me.Label113)
        Me.tabPreparer12.Controls.Add(Me.txtPreparerZipCode12)
        Me.tabPreparer12.Controls.Add(Me.cmbPreparerState12)
        Me.tabPreparer12.Controls.Add(Me.Label114)
        Me.tabPreparer12.Controls.Add(Me.Label115)
        Me.tabPreparer12.Controls.Add(Me.txtPreparerCity12)
        Me.tabPreparer12.Controls.Add(Me.Label116)
        Me.tabPreparer12.Controls.Add(Me.txtPreparerStreetNameAndNo12)
        Me.tabPreparer12.Controls.Add(Me.Label117)
        Me.tabPreparer12.Controls.Add(Me.txtPreparerPrintName12)
        Me.tabPreparer12.Location = New System.Drawing.Point(4, 22)
        Me.tabPreparer12.Name = "tabPreparer12"
        Me.tabPreparer12.Size = New System.Drawing.Size(647, 267)
        Me.tabPreparer12.TabIndex = 11
        Me.tabPreparer12.Text = "Preparer 12"
        Me.tabPreparer12.UseVisualStyleBackColor = True
        '
        'Label110
        '
        Me.Label110.AutoSize = True
        Me.Label110.Location = New System.Drawing.Point(34, 74)
        Me.Label110.Name = "Label110"
        Me.Label110.Size = New System.Drawing.Size(51, 13)
        Me.Label110.TabIndex = 144
        Me.Label110.Text = "Print Title"
        '
        'txtPreparerPrintTitle12
        '
        Me.txtPreparerPrintTitle12.Location = New System.Drawing.Point(143, 71)
        Me.txtPreparerPrintTitle12.Name = "txtPreparerPrintTitle12"
        Me.txtPreparerPrintTitle12.Size = New System.Drawing.Size(228, 20)
        Me.txtPreparerPrintTitle12.TabIndex = 131
        '
        'Label111
        '
        Me.Label111.AutoSize = True
        Me.Label111.Location = New System.Drawing.Point(34, 49)
        Me.Label111.Name = "Label111"
        Me.Label111.Size = New System.Drawing.Size(82, 13)
        Me.Label111.TabIndex = 143
        Me.Label111.Text = "Print Last Name"
        '
        'txtPreparerPrintNameFirst12
        '
        Me.txtPreparerPrintNameFirst12.Location = New System.Drawing.Point(143, 21)
        Me.txtPreparerPrintNameFirst12.Name = "txtPreparerPrintNameFirst12"
        Me.txtPreparerPrintNameFirst12.Size = New System.Drawing.Size(228, 20)
        Me.txtPreparerPrintNameFirst12.TabIndex = 129
        '
        'Label112
        '
        Me.Label112.AutoSize = True
        Me.Label112.Location = New System.Drawing.Point(273, 233)
        Me.Label112.Name = "Label112"
        Me.Label112.Size = New System.Drawing.Size(52, 13)
        Me.Label112.TabIndex = 142
        Me.Label112.Text = "Signature"
        '
        'GroupBox12
        '
        Me.GroupBox12.Controls.Add(Me.btnPreparerClear12)
        Me.GroupBox12.Controls.Add(Me.btnPreparerBrowse12)
        Me.GroupBox12.Controls.Add(Me.imgPreparerSignature12)
        Me.GroupBox12.Location = New System.Drawing.Point(331, 137)
        Me.GroupBox12.Name = "GroupBox12"
        Me.GroupBox12.Size = New System.Drawing.Size(281, 109)
        Me.GroupBox12.TabIndex = 141
        Me.GroupBox12.TabStop = False
        '
        'btnPreparerClear12
        '
        Me.btnPreparerClear12.Location = New System.Drawing.Point(206, 80)
        Me.btnPreparerClear12.Name = "btnPreparerClear12"
        Me.btnPreparerClear12.Size = New System.Drawing.Size(67, 23)
        Me.btnPreparerClear12.TabIndex = 28
        Me.btnPreparerClear12.Text = "&Clear"
        Me.btnPreparerClear12.UseVisualStyleBackColor = True
        '
        'btnPreparerBrowse12
        '
        Me.btnPreparerBrowse12.Location = New System.Drawing.Point(133, 80)
        Me.btnPreparerBrowse12.Name = "btnPreparerBrowse12"
        Me.btnPreparerBrowse12.Size = New System.Drawing.Size(67, 23)
        Me.btnPreparerBrowse12.TabIndex = 6
        Me.btnPreparerBrowse12.Text = "&Browse"
        Me.btnPreparerBrowse12.UseVisualStyleBackColor = True
        '
        'imgPreparerSignature12
        '
        Me.imgPreparerSignature12.InitialImage = Nothing
        Me.imgPreparerSignature12.Location = New System.Drawing.Point(8, 13)
        Me.imgPreparerSignature12.Name = "imgPreparerSignature12"
        Me.imgPreparerSignature12.Size = New System.Drawing.Size(113, 90)
        Me.imgPreparerSignature12.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgPreparerSignature12.TabIndex = 27
        Me.imgPreparerSignature12.TabStop = False
        '
        'Label113
        '
        Me.Label113.AutoSize = True
        Me.Label113.Location = New System.Drawing.Point(34, 193)
        Me.Label113.Name = "Label113"
        Me.Label113.Size = New System.Drawing.Size(50, 13)
        Me.Label113.TabIndex = 140
        Me.Label113.Text = "Zip Code"
        '
        'txtPreparerZipCode12
        '
        Me.txtPreparerZipCode12.Location = New System.Drawing.Point(143, 190)
        Me.txtPreparerZipCode12.Name = "txtPreparerZipCode12"
        Me.txtPreparerZipCode12.Size = New System.Drawing.Size(156, 20)
        Me.txtPreparerZipCode12.TabIndex = 135
        '
        'cmbPreparerState12
        '
        Me.cmbPreparerState12.FormattingEnabled = True
        Me.cmbPreparerState12.Location = New System.Drawing.Point(143, 163)
        Me.cmbPreparerState12.Name = "cmbPreparerState12"
        Me.cmbPreparerState12.Size = New System.Drawing.Size(156, 21)
        Me.cmbPreparerState12.TabIndex = 134
        '
        'Label114
        '
        Me.Label114.AutoSize = True
        Me.Label114.Location = New System.Drawing.Point(34, 166)
        Me.Label114.Name = "Label114"
        Me.Label114.Size = New System.Drawing.Size(32, 13)
        Me.Label114.TabIndex = 139
        Me.Label114.Text = "State"
        '
        'Label115
        '
        Me.Label115.AutoSize = True
        Me.Label115.Location = New System.Drawing.Point(34, 140)
        Me.Label115.Name = "Label115"
        Me.Label115.Size = New System.Drawing.Size(24, 13)
        Me.Label115.TabIndex = 138
        Me.Label115.Text = "City"
        '
        'txtPreparerCity12
        '
        Me.txtPreparerCity12.Location = New System.Drawing.Point(143, 137)
        Me.txtPreparerCity12.Name = "txtPreparerCity12"
        Me.txtPreparerCity12.Size = New System.Drawing.Size(156, 20)
        Me.txtPreparerCity12.TabIndex = 133
        '
        'Label116
        '
        Me.Label116.AutoSize = True
        Me.Label116.Location = New System.Drawing.Point(34, 100)
        Me.Label116.Name = "Label116"
        Me.Label116.Size = New System.Drawing.Size(85, 13)
        Me.Label116.TabIndex = 137
        Me.Label116.Text = "Street Name && #"
        '
        'txtPreparerStreetNameAndNo12
        '
        Me.txtPreparerStreetNameAndNo12.Location = New System.Drawing.Point(143, 97)
        Me.txtPreparerStreetNameAndNo12.Multiline = True
        Me.txtPreparerStreetNameAndNo12.Name = "txtPreparerStreetNameAndNo12"
        Me.txtPreparerStreetNameAndNo12.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtPreparerStreetNameAndNo12.Size = New System.Drawing.Size(469, 34)
        Me.txtPreparerStreetNameAndNo12.TabIndex = 132
        '
        'Label117
        '
        Me.Label117.AutoSize = True
        Me.Label117.Location = New System.Drawing.Point(34, 24)
        Me.Label117.Name = "Label117"
        Me.Label117.Size = New System.Drawing.Size(81, 13)
        Me.Label117.TabIndex = 136
        Me.Label117.Text = "Print First Name"
        '
        'txtPreparerPrintName12
        '
        Me.txtPreparerPrintName12.Location = New System.Drawing.Point(143, 46)
        Me.txtPreparerPrintName12.Name = "txtPreparerPrintName12"
        Me.txtPreparerPrintName12.Size = New System.Drawing.Size(228, 20)
        Me.txtPreparerPrintName12.TabIndex = 130
        '
        'tabPreparer13
        '
        Me.tabPreparer13.Controls.Add(Me.Label118)
        Me.tabPreparer13.Controls.Add(Me.txtPreparerPrintTitle13)
        Me.tabPreparer13.Controls.Add(Me.Label119)
        Me.tabPreparer13.Controls.Add(Me.txtPreparerPrintNameFirst13)
        Me.tabPreparer13.Controls.Add(Me.Label120)
        Me.tabPreparer13.Controls.Add(Me.GroupBox13)
        Me.tabPreparer13.Controls.Add(Me.Label121)
        Me.tabPreparer13.Controls.Add(Me.txtPreparerZipCode13)
        Me.tabPreparer13.Controls.Add(Me.cmbPreparerState13)
        Me.tabPreparer13.Controls.Add(Me.Label122)
        Me.tabPreparer13.Controls.Add(Me.Label123)
        Me.tabPreparer13.Controls.Add(Me.txtPreparerCity13)
        Me.tabPreparer13.Controls.Add(Me.Label124)
        Me.tabPreparer13.Controls.Add(Me.txtPreparerStreetNameAndNo13)
        Me.tabPreparer13.Controls.Add(Me.Label125)
        Me.tabPreparer13.Controls.Add(Me.txtPreparerPrintName13)
        Me.tabPreparer13.Location = New System.Drawing.Point(4, 22)
        Me.tabPreparer13.Name = "tabPreparer13"
        Me.tabPreparer13.Size = New System.Drawing.Size(647, 267)
        Me.tabPreparer13.TabIndex = 12
        Me.tabPreparer13.Text = "Preparer 13"
        Me.tabPreparer13.UseVisualStyleBackColor = True
        '
        'Label118
        '
        Me.Label118.AutoSize = True
        Me.Label118.Location = New System.Drawing.Point(34, 74)
        Me.Label118.Name = "Label118"
        Me.Label118.Size = New System.Drawing.Size(51, 13)
        Me.Label118.TabIndex = 144
        Me.Label118.Text = "Print Title"
        '
        'txtPreparerPrintTitle13
        '
        Me.txtPreparerPrintTitle13.Location = New System.Drawing.Point(143, 71)
        Me.txtPreparerPrintTitle13.Name = "txtPreparerPrintTitle13"
        Me.txtPreparerPrintTitle13.Size = New System.Drawing.Size(228, 20)
        Me.txtPreparerPrintTitle13.TabIndex = 131
        '
        'Label119
        '
        Me.Label119.AutoSize = True
        Me.Label119.Location = New System.Drawing.Point(34, 49)
        Me.Label119.Name = "Label119"
        Me.Label119.Size = New System.Drawing.Size(82, 13)
        Me.Label119.TabIndex = 143
        Me.Label119.Text = "Print Last Name"
        '
        'txtPreparerPrintNameFirst13
        '
        Me.txtPreparerPrintNameFirst13.Location = New System.Drawing.Point(143, 21)
        Me.txtPreparerPrintNameFirst13.Name = "txtPreparerPrintNameFirst13"
        Me.txtPreparerPrintNameFirst13.Size = New System.Drawing.Size(228, 20)
        Me.txtPreparerPrintNameFirst13.TabIndex = 129
        '
        'Label120
        '
        Me.Label120.AutoSize = True
        Me.Label120.Location = New System.Drawing.Point(273, 233)
        Me.Label120.Name = "Label120"
        Me.Label120.Size = New System.Drawing.Size(52, 13)
        Me.Label120.TabIndex = 142
        Me.Label120.Text = "Signature"
        '
        'GroupBox13
        '
        Me.GroupBox13.Controls.Add(Me.btnPreparerClear13)
        Me.GroupBox13.Controls.Add(Me.btnPreparerBrowse13)
        Me.GroupBox13.Controls.Add(Me.imgPreparerSignature13)
        Me.GroupBox13.Location = New System.Drawing.Point(331, 137)
        Me.GroupBox13.Name = "GroupBox13"
        Me.GroupBox13.Size = New System.Drawing.Size(281, 109)
        Me.GroupBox13.TabIndex = 141
        Me.GroupBox13.TabStop = False
        '
        'btnPreparerClear13
        '
        Me.btnPreparerClear13.Location = New System.Drawing.Point(206, 80)
        Me.btnPreparerClear13.Name = "btnPreparerClear13"
        Me.btnPreparerClear13.Size = New System.Drawing.Size(67, 23)
        Me.btnPreparerClear13.TabIndex = 28
        Me.btnPreparerClear13.Text = "&Clear"
        Me.btnPreparerClear13.UseVisualStyleBackColor = True
        '
        'btnPreparerBrowse13
        '
        Me.btnPreparerBrowse13.Location = New System.Drawing.Point(133, 80)
        Me.btnPreparerBrowse13.Name = "btnPreparerBrowse13"
        Me.btnPreparerBrowse13.Size = New System.Drawing.Size(67, 23)
        Me.btnPreparerBrowse13.TabIndex = 6
        Me.btnPreparerBrowse13.Text = "&Browse"
        Me.btnPreparerBrowse13.UseVisualStyleBackColor = True
        '
        'imgPreparerSignature13
        '
        Me.imgPreparerSignature13.InitialImage = Nothing
        Me.imgPreparerSignature13.Location = New System.Drawing.Point(8, 13)
        Me.imgPreparerSignature13.Name = "imgPreparerSignature13"
        Me.imgPreparerSignature13.Size = New System.Drawing.Size(113, 90)
        Me.imgPreparerSignature13.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgPreparerSignature13.TabIndex = 27
        Me.imgPreparerSignature13.TabStop = False
        '
        'Label121
        '
        Me.Label121.AutoSize = True
        Me.Label121.Location = New System.Drawing.Point(34, 193)
        Me.Label121.Name = "Label121"
        Me.Label121.Size = New System.Drawing.Size(50, 13)
        Me.Label121.TabIndex = 140
        Me.Label121.Text = "Zip Code"
        '
        'txtPreparerZipCode13
        '
        Me.txtPreparerZipCode13.Location = New System.Drawing.Point(143, 190)
        Me.txtPreparerZipCode13.Name = "txtPreparerZipCode13"
        Me.txtPreparerZipCode13.Size = New System.Drawing.Size(156, 20)
        Me.txtPreparerZipCode13.TabIndex = 135
        '
        'cmbPreparerState13
        '
        Me.cmbPreparerState13.FormattingEnabled = True
        Me.cmbPreparerState13.Location = New System.Drawing.Point(143, 163)
        Me.cmbPreparerState13.Name = "cmbPreparerState13"
        Me.cmbPreparerState13.Size = New System.Drawing.Size(156, 21)
        Me.cmbPreparerState13.TabIndex = 134
        '
        'Label122
        '
        Me.Label122.AutoSize = True
        Me.Label122.Location = New System.Drawing.Point(34, 166)
        Me.Label122.Name = "Label122"
        Me.Label122.Size = New System.Drawing.Size(32, 13)
        Me.Label122.TabIndex = 139
        Me.Label122.Text = "State"
        '
        'Label123
        '
        Me.Label123.AutoSize = True
        Me.Label123.Location = New System.Drawing.Point(34, 140)
        Me.Label123.Name = "Label123"
        Me.Label123.Size = New System.Drawing.Size(24, 13)
        Me.Label123.TabIndex = 138
        Me.Label123.Text = "City"
        '
        'txtPreparerCity13
        '
        Me.txtPreparerCity13.Location = New System.Drawing.Point(143, 137)
        Me.txtPreparerCity13.Name = "txtPreparerCity13"
        Me.txtPreparerCity13.Size = New System.Drawing.Size(156, 20)
        Me.txtPreparerCity13.TabIndex = 133
        '
        'Label124
        '
        Me.Label124.AutoSize = True
        Me.Label124.Location = New System.Drawing.Point(34, 100)
        Me.Label124.Name = "Label124"
        Me.Label124.Size = New System.Drawing.Size(85, 13)
        Me.Label124.TabIndex = 137
        Me.Label124.Text = "Street Name && #"
        '
        'txtPreparerStreetNameAndNo13
        '
        Me.txtPreparerStreetNameAndNo13.Location = New System.Drawing.Point(143, 97)
        Me.txtPreparerStreetNameAndNo13.Multiline = True
        Me.txtPreparerStreetNameAndNo13.Name = "txtPreparerStreetNameAndNo13"
        Me.txtPreparerStreetNameAndNo13.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtPreparerStreetNameAndNo13.Size = New System.Drawing.Size(469, 34)
        Me.txtPreparerStreetNameAndNo13.TabIndex = 132
        '
        'Label125
        '
        Me.Label125.AutoSize = True
        Me.Label125.Location = New System.Drawing.Point(34, 24)
        Me.Label125.Name = "Label125"
        Me.Label125.Size = New System.Drawing.Size(81, 13)
        Me.Label125.TabIndex = 136
        Me.Label125.Text = "Print First Name"
        '
        'txtPreparerPrintName13
        '
        Me.txtPreparerPrintName13.Location = New System.Drawing.Point(143, 46)
        Me.txtPreparerPrintName13.Name = "txtPreparerPrintName13"
        Me.txtPreparerPrintName13.Size = New System.Drawing.Size(228, 20)
        Me.txtPreparerPrintName13.TabIndex = 130
        '
        'tabPreparer14
        '
        Me.tabPreparer14.Controls.Add(Me.Label126)
        Me.tabPreparer14.Controls.Add(Me.txtPreparerPrintTitle14)
        Me.tabPreparer14.Controls.Add(Me.Label127)
        Me.tabPreparer14.Controls.Add(Me.txtPreparerPrintNameFirst14)
        Me.tabPreparer14.Controls.Add(Me.Label128)
        Me.tabPreparer14.Controls.Add(Me.GroupBox14)
        Me.tabPreparer14.Controls.Add(Me.Label129)
        Me.tabPreparer14.Controls.Add(Me.txtPreparerZipCode14)
        Me.tabPreparer14.Controls.Add(Me.cmbPreparerState14)
        Me.tabPreparer14.Controls.Add(Me.Label130)
        Me.tabPreparer14.Controls.Add(Me.Label131)
        Me.tabPreparer14.Controls.Add(Me.txtPreparerCity14)
        Me.tabPreparer14.Controls.Add(Me.Label132)
        Me.tabPreparer14.Controls.Add(Me.txtPreparerStreetNameAndNo14)
        Me.tabPreparer14.Controls.Add(Me.Label133)
        Me.tabPreparer14.Controls.Add(Me.txtPreparerPrintName14)
        Me.tabPreparer14.Location = New System.Drawing.Point(4, 22)
        Me.tabPreparer14.Name = "tabPreparer14"
        Me.tabPreparer14.Size = New System.Drawing.Size(647, 267)
        Me.tabPreparer14.TabIndex = 13
        Me.tabPreparer14.Text = "Preparer 14"
        Me.tabPreparer14.UseVisualStyleBackColor = True
        '
        'Label126
        '
        Me.Label126.AutoSize = True
        Me.Label126.Location = New System.Drawing.Point(34, 74)
        Me.Label126.Name = "Label126"
        Me.Label126.Size = New System.Drawing.Size(51, 13)
        Me.Label126.TabIndex = 144
        Me.Label126.Text = "Print Title"
        '
        'txtPreparerPrintTitle14
        '
        Me.txtPreparerPrintTitle14.Location = New System.Drawing.Point(143, 71)
        Me.txtPreparerPrintTitle14.Name = "txtPreparerPrintTitle14"
        Me.txtPreparerPrintTitle14.Size = New System.Drawing.Size(228, 20)
        Me.txtPreparerPrintTitle14.TabIndex = 131
        '
        'Label127
        '
        Me.Label127.AutoSize = True
        Me.Label127.Location = New System.Drawing.Point(34, 49)
        Me.Label127.Name = "Label127"
        Me.Label127.Size = New System.Drawing.Size(82, 13)
        Me.Label127.TabIndex = 143
        Me.Label127.Text = "Print Last Name"
        '
        'txtPreparerPrintNameFirst14
        '
        Me.txtPreparerPrintNameFirst14.Location = New System.Drawing.Point(143, 21)
        Me.txtPreparerPrintNameFirst14.Name = "txtPreparerPrintNameFirst14"
        Me.txtPreparerPrintNameFirst14.Size = New System.Drawing.Size(228, 20)
        Me.txtPreparerPrintNameFirst14.TabIndex = 129
        '
        'Label128
        '
        Me.Label128.AutoSize = True
        Me.Label128.Location = New System.Drawing.Point(273, 233)
        Me.Label128.Name = "Label128"
        Me.Label128.Size = New System.Drawing.Size(52, 13)
        Me.Label128.TabIndex = 142
        Me.Label128.Text = "Signature"
        '
        'GroupBox14
        '
        Me.GroupBox14.Controls.Add(Me.btnPreparerClear14)
        Me.GroupBox14.Controls.Add(Me.btnPreparerBrowse14)
        Me.GroupBox14.Controls.Add(Me.imgPreparerSignature14)
        Me.GroupBox14.Location = New System.Drawing.Point(331, 137)
        Me.GroupBox14.Name = "GroupBox14"
        Me.GroupBox14.Size = New System.Drawing.Size(281, 109)
        Me.GroupBox14.TabIndex = 141
        Me.GroupBox14.TabStop = False
        '
        'btnPreparerClear14
        '
        Me.btnPreparerClear14.Location = New System.Drawing.Point(206, 80)
        Me.btnPreparerClear14.Name = "btnPreparerClear14"
        Me.btnPreparerClear14.Size = New System.Drawing.Size(67, 23)
        Me.btnPreparerClear14.TabIndex = 28
        Me.btnPreparerClear14.Text = "&Clear"
        Me.btnPreparerClear14.UseVisualStyleBackColor = True
        '
        'btnPreparerBrowse14
        '
        Me.btnPreparerBrowse14.Location = New System.Drawing.Point(133, 80)
        Me.btnPreparerBrowse14.Name = "btnPreparerBrowse14"
        Me.btnPreparerBrowse14.Size = New System.Drawing.Size(67, 23)
        Me.btnPreparerBrowse14.TabIndex = 6
        Me.btnPreparerBrowse14.Text = "&Browse"
        Me.btnPreparerBrowse14.UseVisualStyleBackColor = True
        '
        'imgPreparerSignature14
        '
        Me.imgPreparerSignature14.InitialImage = Nothing
        Me.imgPreparerSignature14.Location = New System.Drawing.Point(8, 13)
        Me.imgPreparerSignature14.Name = "imgPreparerSignature14"
        Me.imgPreparerSignature14.Size = New System.Drawing.Size(113, 90)
        Me.imgPreparerSignature14.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgPreparerSignature14.TabIndex = 27
        Me.imgPreparerSignature14.TabStop = False
        '
        'Label129
        '
        Me.Label129.AutoSize = True
        Me.Label129.Location = New System.Drawing.Point(34, 193)
        Me.Label129.Name = "Label129"
        Me.Label129.Size = New System.Drawing.Size(50, 13)
        Me.Label129.TabIndex = 140
        Me.Label129.Text = "Zip Code"
        '
        'txtPreparerZipCode14
        '
        Me.txtPreparerZipCode14.Location = New System.Drawing.Point(143, 190)
        Me.txtPreparerZipCode14.Name = "txtPreparerZipCode14"
        Me.txtPreparerZipCode14.Size = New System.Drawing.Size(156, 20)
        Me.txtPreparerZipCode14.TabIndex = 135
        '
        'cmbPreparerState14
        '
        Me.cmbPreparerState14.FormattingEnabled = True
        Me.cmbPreparerState14.Location = New System.Drawing.Point(143, 163)
        Me.cmbPreparerState14.Name = "cmbPreparerState14"
        Me.cmbPreparerState14.Size = New System.Drawing.Size(156, 21)
        Me.cmbPreparerState14.TabIndex = 134
        '
        'Label130
        '
        Me.Label130.AutoSize = True
        Me.Label130.Location = New System.Drawing.Point(34, 166)
        Me.Label130.Name = "Label130"
        Me.Label130.Size = New System.Drawing.Size(32, 13)
        Me.Label130.TabIndex = 139
        Me.Label130.Text = "State"
        '
        'Label131
        '
        Me.Label131.AutoSize = True
        Me.Label131.Location = New System.Drawing.Point(34, 140)
        Me.Label131.Name = "Label131"
        Me.Label131.Size = New System.Drawing.Size(24, 13)
        Me.Label131.TabIndex = 138
        Me.Label131.Text = "City"
        '
        'txtPreparerCity14
        '
        Me.txtPreparerCity14.Location = New System.Drawing.Point(143, 137)
        Me.txtPreparerCity14.Name = "txtPreparerCity14"
        Me.txtPreparerCity14.Size = New System.Drawing.Size(156, 20)
        Me.txtPreparerCity14.TabIndex = 133
        '
        'Label132
        '
        Me.Label132.AutoSize = True
        Me.Label132.Location = New System.Drawing.Point(34, 100)
        Me.Label132.Name = "Label132"
        Me.Label132.Size = New System.Drawing.Size(85, 13)
        Me.Label132.TabIndex = 137
        Me.Label132.Text = "Street Name && #"
        '
        'txtPreparerStreetNameAndNo14
        '
        Me.txtPreparerStreetNameAndNo14.Location = New System.Drawing.Point(143, 97)
        Me.txtPreparerStreetNameAndNo14.Multiline = True
        Me.txtPreparerStreetNameAndNo14.Name = "txtPreparerStreetNameAndNo14"
        Me.txtPreparerStreetNameAndNo14.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtPreparerStreetNameAndNo14.Size = New System.Drawing.Size(469, 34)
        Me.txtPreparerStreetNameAndNo14.TabIndex = 132
        '
        'Label133
        '
        Me.Label133.AutoSize = True
        Me.Label133.Location = New System.Drawing.Point(34, 24)
        Me.Label133.Name = "Label133"
        Me.Label133.Size = New System.Drawing.Size(81, 13)
        Me.Label133.TabIndex = 136
        Me.Label133.Text = "Print First Name"
        '
        'txtPreparerPrintName14
        '
        Me.txtPreparerPrintName14.Location = New System.Drawing.Point(143, 46)
        Me.txtPreparerPrintName14.Name = "txtPreparerPrintName14"
        Me.txtPreparerPrintName14.Size = New System.Drawing.Size(228, 20)
        Me.txtPreparerPrintName14.TabIndex = 130
        '
        'tabPreparer15
        '
        Me.tabPreparer15.Controls.Add(Me.Label134)
        Me.tabPreparer15.Controls.Add(Me.txtPreparerPrintTitle15)
        Me.tabPreparer15.Controls.Add(Me.Label135)
        Me.tabPreparer15.Controls.Add(Me.txtPreparerPrintNameFirst15)
        Me.tabPreparer15.Controls.Add(Me.Label136)
        Me.tabPreparer15.Controls.Add(Me.GroupBox15)
        Me.tabPreparer15.Controls.Add(Me.Label137)
        Me.tabPreparer15.Controls.Add(Me.txtPreparerZipCode15)
        Me.tabPreparer15.Controls.Add(Me.cmbPreparerState15)
        Me.tabPreparer15.Controls.Add(Me.Label138)
        Me.tabPreparer15.Controls.Add(Me.Label139)
        Me.tabPreparer15.Controls.Add(Me.txtPreparerCity15)
        Me.tabPreparer15.Controls.Add(Me.Label140)
        Me.tabPreparer15.Controls.Add(Me.txtPreparerStreetNameAndNo15)
        Me.tabPreparer15.Controls.Add(Me.Label141)
        Me.tabPreparer15.Controls.Add(Me.txtPreparerPrintName15)
        Me.tabPreparer15.Location = New System.Drawing.Point(4, 22)
        Me.tabPreparer15.Name = "tabPreparer15"
        Me.tabPreparer15.Size = New System.Drawing.Size(647, 267)
        Me.tabPreparer15.TabIndex = 14
        Me.tabPreparer15.Text = "Preparer15"
        Me.tabPreparer15.UseVisualStyleBackColor = True
        '
        'Label134
        '
        Me.Label134.AutoSize = True
        Me.Label134.Location = New System.Drawing.Point(34, 74)
        Me.Label134.Name = "Label134"
        Me.Label134.Size = New System.Drawing.Size(51, 13)
        Me.Label134.TabIndex = 144
        Me.Label134.Text = "Print Title"
        '
        'txtPreparerPrintTitle15
        '
        Me.txtPreparerPrintTitle15.Location = New System.Drawing.Point(143, 71)
        Me.txtPreparerPrintTitle15.Name = "txtPreparerPrintTitle15"
        Me.txtPreparerPrintTitle15.Size = New System.Drawing.Size(228, 20)
        Me.txtPreparerPrintTitle15.TabIndex = 131
        '
        'Label135
        '
        Me.Label135.AutoSize = True
        Me.Label135.Location = New System.Drawing.Point(34, 49)
        Me.Label135.Name = "Label135"
        Me.Label135.Size = New System.Drawing.Size(82, 13)
        Me.Label135.TabIndex = 143
        Me.Label135.Text = "Print Last Name"
        '
        'txtPreparerPrintNameFirst15
        '
        Me.txtPreparerPrintNameFirst15.Location = New System.Drawing.Point(143, 21)
        Me.txtPreparerPrintNameFirst15.Name = "txtPreparerPrintNameFirst15"
        Me.txtPreparerPrintNameFirst15.Size = New System.Drawing.Size(228, 20)
        Me.txtPreparerPrintNameFirst15.TabIndex = 129
        '
        'Label136
        '
        Me.Label136.AutoSize = True
        Me.Label136.Location = New System.Drawing.Point(273, 233)
        Me.Label136.Name = "Label136"
        Me.Label136.Size = New System.Drawing.Size(52, 13)
        Me.Label136.TabIndex = 142
        Me.Label136.Text = "Signature"
        '
        'GroupBox15
        '
        Me.GroupBox15.Controls.Add(Me.btnPreparerClear15)
    End Sub

End Class
