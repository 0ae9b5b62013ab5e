<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmExportToDatatech2
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmExportToDatatech2))
        Me.tabMain = New System.Windows.Forms.TabControl()
        Me.tabData = New System.Windows.Forms.TabPage()
        Me.TableLayoutPanel3 = New System.Windows.Forms.TableLayoutPanel()
        Me.panelSearching = New System.Windows.Forms.Panel()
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
        Me.btnExport = New System.Windows.Forms.Button()
        Me.btnSelectAll = New System.Windows.Forms.Button()
        Me.btnDeselectAll = New System.Windows.Forms.Button()
        Me.panelDtg = New System.Windows.Forms.Panel()
        Me.dtgHeader = New GARVOVAN.ComponentLib.EnhancedDataGrid()
        Me.tabMain.SuspendLayout()
        Me.tabData.SuspendLayout()
        Me.TableLayoutPanel3.SuspendLayout()
        Me.panelSearching.SuspendLayout()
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
        Me.tabMain.Size = New System.Drawing.Size(817, 430)
        Me.tabMain.TabIndex = 4
        '
        'tabData
        '
        Me.tabData.Controls.Add(Me.TableLayoutPanel3)
        Me.tabData.Location = New System.Drawing.Point(4, 22)
        Me.tabData.Name = "tabData"
        Me.tabData.Padding = New System.Windows.Forms.Padding(3)
        Me.tabData.Size = New System.Drawing.Size(809, 404)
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
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 130.0!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel3.Size = New System.Drawing.Size(803, 398)
        Me.TableLayoutPanel3.TabIndex = 0
        '
        'panelSearching
        '
        Me.panelSearching.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panelSearching.Controls.Add(Me.ProgressBar1)
        Me.panelSearching.Controls.Add(Me.Panel2)
        Me.panelSearching.Controls.Add(Me.Panel1)
        Me.panelSearching.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panelSearching.Location = New System.Drawing.Point(3, 3)
        Me.panelSearching.Name = "panelSearching"
        Me.panelSearching.Size = New System.Drawing.Size(797, 124)
        Me.panelSearching.TabIndex = 0
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(270, 79)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(516, 21)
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
        Me.Panel2.Location = New System.Drawing.Point(8, 8)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(778, 55)
        Me.Panel2.TabIndex = 51
        '
        'chkNewHire
        '
        Me.chkNewHire.AutoSize = True
        Me.chkNewHire.Location = New System.Drawing.Point(561, 23)
        Me.chkNewHire.Name = "chkNewHire"
        Me.chkNewHire.Size = New System.Drawing.Size(70, 17)
        Me.chkNewHire.TabIndex = 8
        Me.chkNewHire.Text = "New Hire"
        Me.chkNewHire.UseVisualStyleBackColor = True
        '
        'btnClear
        '
        Me.btnClear.Location = New System.Drawing.Point(709, 13)
        Me.btnClear.Name = "btnClear"
        Me.btnClear.Size = New System.Drawing.Size(62, 35)
        Me.btnClear.TabIndex = 10
        Me.btnClear.Text = "Clear"
        Me.btnClear.UseVisualStyleBackColor = True
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(417, 5)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(76, 13)
        Me.Label27.TabIndex = 16
        Me.Label27.Text = "Date Created :"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(449, 24)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(16, 13)
        Me.Label26.TabIndex = 15
        Me.Label26.Text = "to"
        '
        'dtmEndDate
        '
        Me.dtmEndDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtmEndDate.Location = New System.Drawing.Point(466, 21)
        Me.dtmEndDate.Name = "dtmEndDate"
        Me.dtmEndDate.Size = New System.Drawing.Size(88, 20)
        Me.dtmEndDate.TabIndex = 7
        '
        'dtmStartDate
        '
        Me.dtmStartDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtmStartDate.Location = New System.Drawing.Point(359, 21)
        Me.dtmStartDate.Name = "dtmStartDate"
        Me.dtmStartDate.Size = New System.Drawing.Size(88, 20)
        Me.dtmStartDate.TabIndex = 6
        '
        'btnSearch
        '
        Me.btnSearch.Location = New System.Drawing.Point(641, 13)
        Me.btnSearch.Name = "btnSearch"
        Me.btnSearch.Size = New System.Drawing.Size(62, 35)
        Me.btnSearch.TabIndex = 9
        Me.btnSearch.Text = "Search"
        Me.btnSearch.UseVisualStyleBackColor = True
        '
        'txtSearchLastName
        '
        Me.txtSearchLastName.Location = New System.Drawing.Point(276, 21)
        Me.txtSearchLastName.Name = "txtSearchLastName"
        Me.txtSearchLastName.Size = New System.Drawing.Size(79, 20)
        Me.txtSearchLastName.TabIndex = 5
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(273, 5)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(58, 13)
        Me.Label11.TabIndex = 12
        Me.Label11.Text = "Last Name"
        '
        'txtSearchMiddleName
        '
        Me.txtSearchMiddleName.Location = New System.Drawing.Point(206, 21)
        Me.txtSearchMiddleName.Name = "txtSearchMiddleName"
        Me.txtSearchMiddleName.Size = New System.Drawing.Size(66, 20)
        Me.txtSearchMiddleName.TabIndex = 4
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(203, 5)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(69, 13)
        Me.Label10.TabIndex = 10
        Me.Label10.Text = "Middle Name"
        '
        'txtSearchFirstName
        '
        Me.txtSearchFirstName.Location = New System.Drawing.Point(120, 21)
        Me.txtSearchFirstName.Name = "txtSearchFirstName"
        Me.txtSearchFirstName.Size = New System.Drawing.Size(82, 20)
        Me.txtSearchFirstName.TabIndex = 3
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(117, 5)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(57, 13)
        Me.Label9.TabIndex = 8
        Me.Label9.Text = "First Name"
        '
        'txtSearchEmployeeNo
        '
        Me.txtSearchEmployeeNo.Location = New System.Drawing.Point(64, 21)
        Me.txtSearchEmployeeNo.Name = "txtSearchEmployeeNo"
        Me.txtSearchEmployeeNo.Size = New System.Drawing.Size(52, 20)
        Me.txtSearchEmployeeNo.TabIndex = 2
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(61, 5)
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
        Me.Panel1.Controls.Add(Me.btnExport)
        Me.Panel1.Controls.Add(Me.btnSelectAll)
        Me.Panel1.Controls.Add(Me.btnDeselectAll)
        Me.Panel1.Location = New System.Drawing.Point(8, 69)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(256, 46)
        Me.Panel1.TabIndex = 50
        '
        'btnExport
        '
        Me.btnExport.Location = New System.Drawing.Point(170, 7)
        Me.btnExport.Name = "btnExport"
        Me.btnExport.Size = New System.Drawing.Size(75, 27)
        Me.btnExport.TabIndex = 51
        Me.btnExport.Text = "&Export"
        Me.btnExport.UseVisualStyleBackColor = True
        '
        'btnSelectAll
        '
        Me.btnSelectAll.Location = New System.Drawing.Point(8, 7)
        Me.btnSelectAll.Name = "btnSelectAll"
        Me.btnSelectAll.Size = New System.Drawing.Size(75, 27)
        Me.btnSelectAll.TabIndex = 47
        Me.btnSelectAll.Text = "Select All"
        Me.btnSelectAll.UseVisualStyleBackColor = True
        '
        'btnDeselectAll
        '
        Me.btnDeselectAll.Location = New System.Drawing.Point(89, 7)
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
        Me.panelDtg.Location = New System.Drawing.Point(3, 133)
        Me.panelDtg.Name = "panelDtg"
        Me.panelDtg.Size = New System.Drawing.Size(797, 262)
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
        Me.dtgHeader.Size = New System.Drawing.Size(797, 262)
        Me.dtgHeader.TabIndex = 3
        '
        'frmExportToDatatech2
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(817, 430)
        Me.Controls.Add(Me.tabMain)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmExportToDatatech2"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Delimited Export"
        Me.tabMain.ResumeLayout(False)
        Me.tabData.ResumeLayout(False)
        Me.TableLayoutPanel3.ResumeLayout(False)
        Me.panelSearching.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.panelDtg.ResumeLayout(False)
        CType(Me.dtgHeader, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents tabMain As System.Windows.Forms.TabControl
    Friend WithEvents tabData As System.Windows.Forms.TabPage
    Friend WithEvents TableLayoutPanel3 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents panelSearching As System.Windows.Forms.Panel
    Friend WithEvents btnDeselectAll As System.Windows.Forms.Button
    Friend WithEvents btnSelectAll As System.Windows.Forms.Button
    Friend WithEvents panelDtg As System.Windows.Forms.Panel
    Friend WithEvents dtgHeader As GARVOVAN.ComponentLib.EnhancedDataGrid
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents dtmEndDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtmStartDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents btnSearch As System.Windows.Forms.Button
    Friend WithEvents txtSearchLastName As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtSearchMiddleName As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtSearchFirstName As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtSearchEmployeeNo As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtSearchBadgeNo As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents btnClear As System.Windows.Forms.Button
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents btnExport As System.Windows.Forms.Button
    Friend WithEvents chkNewHire As System.Windows.Forms.CheckBox
End Class
