Partial Class frmSendEmployeeDocuments
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSendEmployeeDocuments))
        Me.tabMain = New System.Windows.Forms.TabControl()
        Me.tabData = New System.Windows.Forms.TabPage()
        Me.TableLayoutPanel3 = New System.Windows.Forms.TableLayoutPanel()
        Me.panelSearching = New System.Windows.Forms.Panel()
        Me.chkRemoveI9Dates = New System.Windows.Forms.CheckBox()
        Me.chkMailingAddress = New System.Windows.Forms.CheckBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cmbDate = New System.Windows.Forms.ComboBox()
        Me.chkEmptyLastLine = New System.Windows.Forms.CheckBox()
        Me.chkUseTranslator = New System.Windows.Forms.CheckBox()
        Me.chkPreparer = New System.Windows.Forms.CheckBox()
        Me.Label101 = New System.Windows.Forms.Label()
        Me.cmbPreparer = New System.Windows.Forms.ComboBox()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.chkOverwriteSignaturePDF = New System.Windows.Forms.CheckBox()
        Me.chkPDF = New System.Windows.Forms.CheckBox()
        Me.btnExport = New System.Windows.Forms.Button()
        Me.chkW4 = New System.Windows.Forms.CheckBox()
        Me.chkI9 = New System.Windows.Forms.CheckBox()
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.chkNewHire = New System.Windows.Forms.CheckBox()
        Me.btnClear = New System.Windows.Forms.Button()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.dtmEndDate = New System.Windows.Forms.DateTimePicker()
        Me.dtmStartDate = New System.Windows.Forms.DateTimePicker()
        Me.btnSearch = New System.Windows.Forms.Button()
        Me.txtSearchLastName = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txtSearchMiddleName = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtSearchFirstName = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtSearchEmployeeNo = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtSearchBadgeNo = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.btnSelectAll = New System.Windows.Forms.Button()
        Me.btnDeselectAll = New System.Windows.Forms.Button()
        Me.panelDtg = New System.Windows.Forms.Panel()
        Me.dtgHeader = New GARVOVAN.ComponentLib.EnhancedDataGrid()
        Me.tabMain.SuspendLayout()
        Me.tabData.SuspendLayout()
        Me.TableLayoutPanel3.SuspendLayout()
        Me.panelSearching.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.panelDtg.SuspendLayout()
        CType(Me.dtgHeader, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'tabMain
        '
        Me.tabMain.Controls.Add(Me.tabData)
        Me.tabMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabMain.Location = New System.Drawing.Point(0, 0)
        Me.tabMain.Name = "tabMain"
        Me.tabMain.SelectedIndex = 0
        Me.tabMain.Size = New System.Drawing.Size(929, 430)
        Me.tabMain.TabIndex = 4
        '
        'tabData
        '
        Me.tabData.Controls.Add(Me.TableLayoutPanel3)
        Me.tabData.Location = New System.Drawing.Point(4, 22)
        Me.tabData.Name = "tabData"
        Me.tabData.Padding = New System.Windows.Forms.Padding(3)
        Me.tabData.Size = New System.Drawing.Size(921, 404)
        Me.tabData.TabIndex = 0
        Me.tabData.Text = "Data"
        Me.tabData.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel3
        '
        Me.TableLayoutPanel3.ColumnCount = 1
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel3.Controls.Add(Me.panelSearching, 0, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.panelDtg, 0, 1)
        Me.TableLayoutPanel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel3.Location = New System.Drawing.Point(3, 3)
        Me.TableLayoutPanel3.Name = "TableLayoutPanel3"
        Me.TableLayoutPanel3.RowCount = 2
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 161.0!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel3.Size = New System.Drawing.Size(915, 398)
        Me.TableLayoutPanel3.TabIndex = 0
        '
        'panelSearching
        '
        Me.panelSearching.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panelSearching.Controls.Add(Me.chkRemoveI9Dates)
        Me.panelSearching.Controls.Add(Me.chkMailingAddress)
        Me.panelSearching.Controls.Add(Me.Label1)
        Me.panelSearching.Controls.Add(Me.cmbDate)
        Me.panelSearching.Controls.Add(Me.chkEmptyLastLine)
        Me.panelSearching.Controls.Add(Me.chkUseTranslator)
        Me.panelSearching.Controls.Add(Me.chkPreparer)
        Me.panelSearching.Controls.Add(Me.Label101)
        Me.panelSearching.Controls.Add(Me.cmbPreparer)
        Me.panelSearching.Controls.Add(Me.Panel3)
        Me.panelSearching.Controls.Add(Me.ProgressBar1)
        Me.panelSearching.Controls.Add(Me.Panel2)
        Me.panelSearching.Controls.Add(Me.Panel1)
        Me.panelSearching.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panelSearching.Location = New System.Drawing.Point(3, 3)
        Me.panelSearching.Name = "panelSearching"
        Me.panelSearching.Size = New System.Drawing.Size(909, 155)
        Me.panelSearching.TabIndex = 0
        '
        'chkRemoveI9Dates
        '
        Me.chkRemoveI9Dates.AutoSize = True
        Me.chkRemoveI9Dates.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkRemoveI9Dates.Location = New System.Drawing.Point(516, 129)
        Me.chkRemoveI9Dates.Name = "chkRemoveI9Dates"
        Me.chkRemoveI9Dates.Size = New System.Drawing.Size(107, 17)
        Me.chkRemoveI9Dates.TabIndex = 99
        Me.chkRemoveI9Dates.Text = "Remove i9 Dates"
        Me.chkRemoveI9Dates.UseVisualStyleBackColor = True
        '
        'chkMailingAddress
        '
        Me.chkMailingAddress.AutoSize = True
        Me.chkMailingAddress.Location = New System.Drawing.Point(382, 129)
        Me.chkMailingAddress.Name = "chkMailingAddress"
        Me.chkMailingAddress.Size = New System.Drawing.Size(128, 17)
        Me.chkMailingAddress.TabIndex = 97
        Me.chkMailingAddress.Text = "Same mailing address"
        Me.chkMailingAddress.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(162, 133)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(36, 13)
        Me.Label1.TabIndex = 95
        Me.Label1.Text = "Date :"
        '
        'cmbDate
        '
        Me.cmbDate.FormattingEnabled = True
        Me.cmbDate.ItemHeight = 13
        Me.cmbDate.Items.AddRange(New Object() {"Today Date", "Creation Date", "Date Hire"})
        Me.cmbDate.Location = New System.Drawing.Point(204, 129)
        Me.cmbDate.Name = "cmbDate"
        Me.cmbDate.Size = New System.Drawing.Size(160, 21)
        Me.cmbDate.TabIndex = 16
        '
        'chkEmptyLastLine
        '
        Me.chkEmptyLastLine.AutoSize = True
        Me.chkEmptyLastLine.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkEmptyLastLine.Location = New System.Drawing.Point(263, 107)
        Me.chkEmptyLastLine.Name = "chkEmptyLastLine"
        Me.chkEmptyLastLine.Size = New System.Drawing.Size(101, 17)
        Me.chkEmptyLastLine.TabIndex = 15
        Me.chkEmptyLastLine.Text = "Empty Last Line"
        Me.chkEmptyLastLine.UseVisualStyleBackColor = True
        '
        'chkUseTranslator
        '
        Me.chkUseTranslator.AutoSize = True
        Me.chkUseTranslator.Checked = True
        Me.chkUseTranslator.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkUseTranslator.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkUseTranslator.Location = New System.Drawing.Point(165, 107)
        Me.chkUseTranslator.Name = "chkUseTranslator"
        Me.chkUseTranslator.Size = New System.Drawing.Size(92, 17)
        Me.chkUseTranslator.TabIndex = 14
        Me.chkUseTranslator.Text = "Use Translator"
        Me.chkUseTranslator.UseVisualStyleBackColor = True
        '
        'chkPreparer
        '
        Me.chkPreparer.AutoSize = True
        Me.chkPreparer.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkPreparer.Location = New System.Drawing.Point(238, 66)
        Me.chkPreparer.Name = "chkPreparer"
        Me.chkPreparer.Size = New System.Drawing.Size(126, 17)
        Me.chkPreparer.TabIndex = 12
        Me.chkPreparer.Text = "Preparer as Employer"
        Me.chkPreparer.UseVisualStyleBackColor = True
        '
        'Label101
        '
        Me.Label101.AutoSize = True
        Me.Label101.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label101.Location = New System.Drawing.Point(184, 67)
        Me.Label101.Name = "Label101"
        Me.Label101.Size = New System.Drawing.Size(53, 13)
        Me.Label101.TabIndex = 90
        Me.Label101.Text = "Preparer :"
        '
        'cmbPreparer
        '
        Me.cmbPreparer.FormattingEnabled = True
        Me.cmbPreparer.ItemHeight = 13
        Me.cmbPreparer.Location = New System.Drawing.Point(184, 83)
        Me.cmbPreparer.Name = "cmbPreparer"
        Me.cmbPreparer.Size = New System.Drawing.Size(180, 21)
        Me.cmbPreparer.TabIndex = 13
        '
        'Panel3
        '
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel3.Controls.Add(Me.chkOverwriteSignaturePDF)
        Me.Panel3.Controls.Add(Me.chkPDF)
        Me.Panel3.Controls.Add(Me.btnExport)
        Me.Panel3.Controls.Add(Me.chkW4)
        Me.Panel3.Controls.Add(Me.chkI9)
        Me.Panel3.Location = New System.Drawing.Point(370, 67)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(528, 56)
        Me.Panel3.TabIndex = 53
        '
        'chkOverwriteSignaturePDF
        '
        Me.chkOverwriteSignaturePDF.AutoSize = True
        Me.chkOverwriteSignaturePDF.Location = New System.Drawing.Point(11, 27)
        Me.chkOverwriteSignaturePDF.Name = "chkOverwriteSignaturePDF"
        Me.chkOverwriteSignaturePDF.Size = New System.Drawing.Size(143, 17)
        Me.chkOverwriteSignaturePDF.TabIndex = 27
        Me.chkOverwriteSignaturePDF.Text = "Overwrite Signature PDF"
        Me.chkOverwriteSignaturePDF.UseVisualStyleBackColor = True
        '
        'chkPDF
        '
        Me.chkPDF.AutoSize = True
        Me.chkPDF.Checked = True
        Me.chkPDF.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkPDF.Location = New System.Drawing.Point(104, 4)
        Me.chkPDF.Name = "chkPDF"
        Me.chkPDF.Size = New System.Drawing.Size(47, 17)
        Me.chkPDF.TabIndex = 24
        Me.chkPDF.Text = "PDF"
        Me.chkPDF.UseVisualStyleBackColor = True
        '
        'btnExport
        '
        Me.btnExport.Location = New System.Drawing.Point(368, 3)
        Me.btnExport.Name = "btnExport"
        Me.btnExport.Size = New System.Drawing.Size(145, 48)
        Me.btnExport.TabIndex = 28
        Me.btnExport.Text = "&Send Documents"
        Me.btnExport.UseVisualStyleBackColor = True
        '
        'chkW4
        '
        Me.chkW4.AutoSize = True
        Me.chkW4.Checked = True
        Me.chkW4.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkW4.Location = New System.Drawing.Point(52, 4)
        Me.chkW4.Name = "chkW4"
        Me.chkW4.Size = New System.Drawing.Size(43, 17)
        Me.chkW4.TabIndex = 21
        Me.chkW4.Text = "W4"
        Me.chkW4.UseVisualStyleBackColor = True
        '
        'chkI9
        '
        Me.chkI9.AutoSize = True
        Me.chkI9.Checked = True
        Me.chkI9.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkI9.Location = New System.Drawing.Point(11, 4)
        Me.chkI9.Name = "chkI9"
        Me.chkI9.Size = New System.Drawing.Size(35, 17)
        Me.chkI9.TabIndex = 20
        Me.chkI9.Text = "I9"
        Me.chkI9.UseVisualStyleBackColor = True
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(629, 125)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(255, 25)
        Me.ProgressBar1.TabIndex = 52
        Me.ProgressBar1.Visible = False
        '
        'Panel2
        '
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.chkNewHire)
        Me.Panel2.Controls.Add(Me.btnClear)
        Me.Panel2.Controls.Add(Me.Label27)
        Me.Panel2.Controls.Add(Me.Label26)
        Me.Panel2.Controls.Add(Me.dtmEndDate)
        Me.Panel2.Controls.Add(Me.dtmStartDate)
        Me.Panel2.Controls.Add(Me.btnSearch)
        Me.Panel2.Controls.Add(Me.txtSearchLastName)
        Me.Panel2.Controls.Add(Me.Label11)
        Me.Panel2.Controls.Add(Me.txtSearchMiddleName)
        Me.Panel2.Controls.Add(Me.Label10)
        Me.Panel2.Controls.Add(Me.txtSearchFirstName)
        Me.Panel2.Controls.Add(Me.Label9)
        Me.Panel2.Controls.Add(Me.txtSearchEmployeeNo)
        Me.Panel2.Controls.Add(Me.Label8)
        Me.Panel2.Controls.Add(Me.txtSearchBadgeNo)
        Me.Panel2.Controls.Add(Me.Label7)
        Me.Panel2.Location = New System.Drawing.Point(8, 7)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(890, 55)
        Me.Panel2.TabIndex = 51
        '
        'chkNewHire
        '
        Me.chkNewHire.AutoSize = True
        Me.chkNewHire.Location = New System.Drawing.Point(584, 23)
        Me.chkNewHire.Name = "chkNewHire"
        Me.chkNewHire.Size = New System.Drawing.Size(70, 17)
        Me.chkNewHire.TabIndex = 8
        Me.chkNewHire.Text = "New Hire"
        Me.chkNewHire.UseVisualStyleBackColor = True
        '
        'btnClear
        '
        Me.btnClear.Location = New System.Drawing.Point(743, 13)
        Me.btnClear.Name = "btnClear"
        Me.btnClear.Size = New System.Drawing.Size(62, 35)
        Me.btnClear.TabIndex = 10
        Me.btnClear.Text = "Clear"
        Me.btnClear.UseVisualStyleBackColor = True
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(432, 5)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(76, 13)
        Me.Label27.TabIndex = 16
        Me.Label27.Text = "Date Created :"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(464, 24)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(16, 13)
        Me.Label26.TabIndex = 15
        Me.Label26.Text = "to"
        '
        'dtmEndDate
        '
        Me.dtmEndDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtmEndDate.Location = New System.Drawing.Point(490, 21)
        Me.dtmEndDate.Name = "dtmEndDate"
        Me.dtmEndDate.Size = New System.Drawing.Size(88, 20)
        Me.dtmEndDate.TabIndex = 7
        '
        'dtmStartDate
        '
        Me.dtmStartDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtmStartDate.Location = New System.Drawing.Point(374, 21)
        Me.dtmStartDate.Name = "dtmStartDate"
        Me.dtmStartDate.Size = New System.Drawing.Size(88, 20)
        Me.dtmStartDate.TabIndex = 6
        '
        'btnSearch
        '
        Me.btnSearch.Location = New System.Drawing.Point(675, 13)
        Me.btnSearch.Name = "btnSearch"
        Me.btnSearch.Size = New System.Drawing.Size(62, 35)
        Me.btnSearch.TabIndex = 9
        Me.btnSearch.Text = "Search"
        Me.btnSearch.UseVisualStyleBackColor = True
        '
        'txtSearchLastName
        '
        Me.txtSearchLastName.Location = New System.Drawing.Point(289, 21)
        Me.txtSearchLastName.Name = "txtSearchLastName"
        Me.txtSearchLastName.Size = New System.Drawing.Size(79, 20)
        Me.txtSearchLastName.TabIndex = 5
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(286, 5)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(58, 13)
        Me.Label11.TabIndex = 12
        Me.Label11.Text = "Last Name"
        '
        'txtSearchMiddleName
        '
        Me.txtSearchMiddleName.Location = New System.Drawing.Point(215, 21)
        Me.txtSearchMiddleName.Name = "txtSearchMiddleName"
        Me.txtSearchMiddleName.Size = New System.Drawing.Size(66, 20)
        Me.txtSearchMiddleName.TabIndex = 4
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(212, 5)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(69, 13)
        Me.Label10.TabIndex = 10
        Me.Label10.Text = "Middle Name"
        '
        'txtSearchFirstName
        '
        Me.txtSearchFirstName.Location = New System.Drawing.Point(127, 21)
        Me.txtSearchFirstName.Name = "txtSearchFirstName"
        Me.txtSearchFirstName.Size = New System.Drawing.Size(82, 20)
        Me.txtSearchFirstName.TabIndex = 3
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(124, 5)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(57, 13)
        Me.Label9.TabIndex = 8
        Me.Label9.Text = "First Name"
        '
        'txtSearchEmployeeNo
        '
        Me.txtSearchEmployeeNo.Location = New System.Drawing.Point(69, 21)
        Me.txtSearchEmployeeNo.Name = "txtSearchEmployeeNo"
        Me.txtSearchEmployeeNo.Size = New System.Drawing.Size(52, 20)
        Me.txtSearchEmployeeNo.TabIndex = 2
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(66, 5)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(38, 13)
        Me.Label8.TabIndex = 6
        Me.Label8.Text = "Emp #"
        '
        'txtSearchBadgeNo
        '
        Me.txtSearchBadgeNo.Location = New System.Drawing.Point(8, 21)
        Me.txtSearchBadgeNo.Name = "txtSearchBadgeNo"
        Me.txtSearchBadgeNo.Size = New System.Drawing.Size(52, 20)
        Me.txtSearchBadgeNo.TabIndex = 1
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(5, 5)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(48, 13)
        Me.Label7.TabIndex = 4
        Me.Label7.Text = "Badge #"
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.btnSelectAll)
        Me.Panel1.Controls.Add(Me.btnDeselectAll)
        Me.Panel1.Location = New System.Drawing.Point(8, 68)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(172, 36)
        Me.Panel1.TabIndex = 50
        '
        'btnSelectAll
        '
        Me.btnSelectAll.Location = New System.Drawing.Point(8, 4)
        Me.btnSelectAll.Name = "btnSelectAll"
        Me.btnSelectAll.Size = New System.Drawing.Size(75, 27)
        Me.btnSelectAll.TabIndex = 47
        Me.btnSelectAll.Text = "Select All"
        Me.btnSelectAll.UseVisualStyleBackColor = True
        '
        'btnDeselectAll
        '
        Me.btnDeselectAll.Location = New System.Drawing.Point(89, 4)
        Me.btnDeselectAll.Name = "btnDeselectAll"
        Me.btnDeselectAll.Size = New System.Drawing.Size(75, 27)
        Me.btnDeselectAll.TabIndex = 48
        Me.btnDeselectAll.Text = "Deselect All"
        Me.btnDeselectAll.UseVisualStyleBackColor = True
        '
        'panelDtg
        '
        Me.panelDtg.Controls.Add(Me.dtgHeader)
        Me.panelDtg.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panelDtg.Location = New System.Drawing.Point(3, 164)
        Me.panelDtg.Name = "panelDtg"
        Me.panelDtg.Size = New System.Drawing.Size(909, 231)
        Me.panelDtg.TabIndex = 1
        '
        'dtgHeader
        '
        Me.dtgHeader.CaptionVisible = False
        Me.dtgHeader.DataMember = ""
        Me.dtgHeader.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dtgHeader.EnterForTab = False
        Me.dtgHeader.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.dtgHeader.Location = New System.Drawing.Point(0, 0)
        Me.dtgHeader.Name = "dtgHeader"
        Me.dtgHeader.SingleClickForBooleanColumn = True
        Me.dtgHeader.Size = New System.Drawing.Size(909, 231)
        Me.dtgHeader.TabIndex = 3
        '
        'frmSendEmployeeDocuments
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(929, 430)
        Me.Controls.Add(Me.tabMain)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmSendEmployeeDocuments"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Send Employee Documents"
        Me.tabMain.ResumeLayout(False)
        Me.tabData.ResumeLayout(False)
        Me.TableLayoutPanel3.ResumeLayout(False)
        Me.panelSearching.ResumeLayout(False)
        Me.panelSearching.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.panelDtg.ResumeLayout(False)
        CType(Me.dtgHeader, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents tabMain As System.Windows.Forms.TabControl
    Friend WithEvents tabData As System.Windows.Forms.TabPage
End Class
