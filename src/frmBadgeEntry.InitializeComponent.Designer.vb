Partial Class frmBadgeEntry
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.panelButton = New System.Windows.Forms.Panel()
        Me.tabMain = New System.Windows.Forms.TabControl()
        Me.Toolbar = New System.Windows.Forms.ToolBar()
        Me.btnNew = New System.Windows.Forms.ToolBarButton()
        Me.btnUpdate = New System.Windows.Forms.ToolBarButton()
        Me.btnDelete = New System.Windows.Forms.ToolBarButton()
        Me.ToolBarButton1 = New System.Windows.Forms.ToolBarButton()
        Me.btnPrint = New System.Windows.Forms.ToolBarButton()
        Me.btnPrintMulti = New System.Windows.Forms.ToolBarButton()
        Me.btnNext = New System.Windows.Forms.ToolBarButton()
        Me.btnPrev = New System.Windows.Forms.ToolBarButton()
        Me.btnFirst = New System.Windows.Forms.ToolBarButton()
        Me.btnLast = New System.Windows.Forms.ToolBarButton()
        Me.btnSaveAndNew = New System.Windows.Forms.ToolBarButton()
        Me.btnSave = New System.Windows.Forms.ToolBarButton()
        Me.btnCancel = New System.Windows.Forms.ToolBarButton()
        Me.btnEmpty = New System.Windows.Forms.ToolBarButton()
        Me.btnClearData = New System.Windows.Forms.ToolBarButton()
        Me.btnClearEmployee = New System.Windows.Forms.ToolBarButton()
        Me.imgListToolbox = New System.Windows.Forms.ImageList(Me.components)
        Me.MainMenu = New System.Windows.Forms.MainMenu()
        Me.mnuRecord = New System.Windows.Forms.MenuItem()
        Me.mnuRecNew = New System.Windows.Forms.MenuItem()
        Me.mnuRecUpdate = New System.Windows.Forms.MenuItem()
        Me.mnuRecSaveNew = New System.Windows.Forms.MenuItem()
        Me.mnuRecSave = New System.Windows.Forms.MenuItem()
        Me.MenuItem5 = New System.Windows.Forms.MenuItem()
        Me.mnuRecDelete = New System.Windows.Forms.MenuItem()
        Me.mnuRecCancel = New System.Windows.Forms.MenuItem()
        Me.MenuItem8 = New System.Windows.Forms.MenuItem()
        Me.MenuItem9 = New System.Windows.Forms.MenuItem()
        Me.MenuItem10 = New System.Windows.Forms.MenuItem()
        Me.MenuItem11 = New System.Windows.Forms.MenuItem()
        Me.mnuRecRefresh = New System.Windows.Forms.MenuItem()
        Me.MenuItem13 = New System.Windows.Forms.MenuItem()
        Me.mnuRecFirst = New System.Windows.Forms.MenuItem()
        Me.mnuRecPrev = New System.Windows.Forms.MenuItem()
        Me.mnuRecNext = New System.Windows.Forms.MenuItem()
        Me.mnuRecLast = New System.Windows.Forms.MenuItem()
        Me.tabData = New System.Windows.Forms.TabPage()
        Me.TableLayoutPanel3 = New System.Windows.Forms.TableLayoutPanel()
        Me.panelSearching = New System.Windows.Forms.Panel()
        Me.panelDtg = New System.Windows.Forms.Panel()
        Me.dtgHeader = New GARVOVAN.ComponentLib.EnhancedDataGrid()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtSearchBadgeNo = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtSearchEmployeeNo = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtSearchFirstName = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtSearchMiddleName = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txtSearchLastName = New System.Windows.Forms.TextBox()
        Me.btnSearch = New System.Windows.Forms.Button()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.dtmStartDate = New System.Windows.Forms.DateTimePicker()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.dtmEndDate = New System.Windows.Forms.DateTimePicker()
        Me.btnClear = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.txtFilter = New System.Windows.Forms.TextBox()
        Me.btnFilter = New System.Windows.Forms.Button()
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.btnImport = New System.Windows.Forms.Button()
        Me.lblTotalEmployee = New System.Windows.Forms.Label()
        Me.tabDetail = New System.Windows.Forms.TabPage()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtBadgeNo = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtID = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtEmployeeNo = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtFirstName = New System.Windows.Forms.TextBox()
        Me.txtMiddleName = New System.Windows.Forms.TextBox()
        Me.txtLastName = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.txtSecondLastName = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.txtCrew = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txtTandemElement = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.txtRFC = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.txtIMSS = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.txtNSS = New System.Windows.Forms.TextBox()
        Me.btnShowPicture = New System.Windows.Forms.Button()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.imgEmployee = New System.Windows.Forms.PictureBox()
        Me.btnBrowseImageEmployee = New System.Windows.Forms.Button()
        Me.btnImageClear = New System.Windows.Forms.Button()
        Me.gbCustomFields = New System.Windows.Forms.GroupBox()
        Me.txtCustomField1 = New System.Windows.Forms.TextBox()
        Me.txtCustomFieldValue1 = New System.Windows.Forms.TextBox()
        Me.txtCustomField2 = New System.Windows.Forms.TextBox()
        Me.txtCustomFieldValue2 = New System.Windows.Forms.TextBox()
        Me.txtCustomField3 = New System.Windows.Forms.TextBox()
        Me.txtCustomFieldValue3 = New System.Windows.Forms.TextBox()
        Me.txtCustomField4 = New System.Windows.Forms.TextBox()
        Me.txtCustomFieldValue4 = New System.Windows.Forms.TextBox()
        Me.txtCustomField5 = New System.Windows.Forms.TextBox()
        Me.txtCustomFieldValue5 = New System.Windows.Forms.TextBox()
        Me.panelWebcam = New System.Windows.Forms.Panel()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.devicesCombo = New System.Windows.Forms.ComboBox()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.videoResolutionsCombo = New System.Windows.Forms.ComboBox()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.snapshotResolutionsCombo = New System.Windows.Forms.ComboBox()
        Me.connectButton = New System.Windows.Forms.Button()
        Me.disconnectButton = New System.Windows.Forms.Button()
        Me.triggerButton = New System.Windows.Forms.Button()
        Me.videoSourcePlayer = New AForge.Controls.VideoSourcePlayer()
        Me.pictureBox = New System.Windows.Forms.PictureBox()
        Me.cmbDevice = New System.Windows.Forms.ComboBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.txtHeight = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.txtWidth = New System.Windows.Forms.TextBox()
        Me.lblMessageWebcam = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Controls.Add(Me.panelButton, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.tabMain, 0, 1)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.ColumnCount = 1
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.RowCount = 2
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        '
        'panelButton
        '
        Me.panelButton.Controls.Add(Me.Toolbar)
        Me.panelButton.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panelButton.Name = "panelButton"
        '
        'tabMain
        '
        Me.tabMain.Controls.Add(Me.tabData)
        Me.tabMain.Controls.Add(Me.tabDetail)
        Me.tabMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabMain.Name = "tabMain"
        '
        'Toolbar
        '
        Me.Toolbar.Buttons.AddRange(New System.Windows.Forms.ToolBarButton() {Me.btnNew, Me.btnUpdate, Me.btnDelete, Me.ToolBarButton1, Me.btnPrint, Me.btnPrintMulti, Me.btnNext, Me.btnPrev, Me.btnFirst, Me.btnLast, Me.btnSaveAndNew, Me.btnSave, Me.btnCancel, Me.btnEmpty, Me.btnClearData, Me.btnClearEmployee})
        Me.Toolbar.Appearance = System.Windows.Forms.ToolBarAppearance.Flat
        Me.Toolbar.TextAlign = System.Windows.Forms.ToolBarTextAlign.Right
        Me.Toolbar.ShowToolTips = True
        Me.Toolbar.Wrappable = False
        Me.Toolbar.Name = "Toolbar"
        '
        'btnNew
        '
        Me.btnNew.Name = "btnNew"
        Me.btnNew.Text = "New"
        '
        'btnUpdate
        '
        Me.btnUpdate.Name = "btnUpdate"
        Me.btnUpdate.Text = "Update"
        '
        'btnDelete
        '
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Text = "Delete"
        '
        'ToolBarButton1
        '
        Me.ToolBarButton1.Name = "ToolBarButton1"
        Me.ToolBarButton1.Text = "Clear Data"
        '
        'btnPrint
        '
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Text = "Print Badge"
        '
        'btnPrintMulti
        '
        Me.btnPrintMulti.Name = "btnPrintMulti"
        Me.btnPrintMulti.Text = "Print Multi Badge"
        '
        'btnNext
        '
        Me.btnNext.Name = "btnNext"
        Me.btnNext.Text = "Next"
        '
        'btnPrev
        '
        Me.btnPrev.Name = "btnPrev"
        Me.btnPrev.Text = "Prev"
        '
        'btnFirst
        '
        Me.btnFirst.Name = "btnFirst"
        Me.btnFirst.Text = "First"
        '
        'btnLast
        '
        Me.btnLast.Name = "btnLast"
        Me.btnLast.Text = "Last"
        '
        'btnSaveAndNew
        '
        Me.btnSaveAndNew.Visible = False
        Me.btnSaveAndNew.Name = "btnSaveAndNew"
        Me.btnSaveAndNew.Text = "Save + New"
        '
        'btnSave
        '
        Me.btnSave.Visible = False
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Text = "Save"
        '
        'btnCancel
        '
        Me.btnCancel.Visible = False
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Text = "Cancel"
        '
        'btnEmpty
        '
        Me.btnEmpty.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        Me.btnEmpty.Visible = False
        Me.btnEmpty.Name = "btnEmpty"
        '
        'btnClearData
        '
        Me.btnClearData.Visible = False
        Me.btnClearData.Name = "btnClearData"
        '
        'btnClearEmployee
        '
        Me.btnClearEmployee.Visible = False
        Me.btnClearEmployee.Name = "btnClearEmployee"
        '
        'imgListToolbox
        '
        Me.imgListToolbox.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        '
        'MainMenu
        '
        Me.MainMenu.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuRecord})
        '
        'mnuRecord
        '
        Me.mnuRecord.Index = 0
        Me.mnuRecord.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuRecNew, Me.mnuRecUpdate, Me.mnuRecSaveNew, Me.mnuRecSave, Me.MenuItem5, Me.mnuRecDelete, Me.mnuRecCancel, Me.MenuItem8, Me.MenuItem9, Me.MenuItem10, Me.MenuItem11, Me.mnuRecRefresh, Me.MenuItem13, Me.mnuRecFirst, Me.mnuRecPrev, Me.mnuRecNext, Me.mnuRecLast})
        Me.mnuRecord.Text = "&Record"
        '
        'mnuRecNew
        '
        Me.mnuRecNew.Index = 0
        Me.mnuRecNew.Shortcut = System.Windows.Forms.Shortcut.F2
        Me.mnuRecNew.Text = "&New"
        '
        'mnuRecUpdate
        '
        Me.mnuRecUpdate.Index = 1
        Me.mnuRecUpdate.Shortcut = System.Windows.Forms.Shortcut.F3
        Me.mnuRecUpdate.Text = "&Edit"
        '
        'mnuRecSaveNew
        '
        Me.mnuRecSaveNew.Index = 2
        Me.mnuRecSaveNew.Shortcut = System.Windows.Forms.Shortcut.F6
        Me.mnuRecSaveNew.Text = "Save + New"
        '
        'mnuRecSave
        '
        Me.mnuRecSave.Index = 3
        Me.mnuRecSave.Shortcut = System.Windows.Forms.Shortcut.F7
        Me.mnuRecSave.Text = "&Save"
        '
        'MenuItem5
        '
        Me.MenuItem5.Index = 4
        Me.MenuItem5.Text = "-"
        '
        'mnuRecDelete
        '
        Me.mnuRecDelete.Index = 5
        Me.mnuRecDelete.Shortcut = System.Windows.Forms.Shortcut.F4
        Me.mnuRecDelete.Text = "&Delete"
        '
        'mnuRecCancel
        '
        Me.mnuRecCancel.Index = 6
        Me.mnuRecCancel.Shortcut = System.Windows.Forms.Shortcut.F8
        Me.mnuRecCancel.Text = "&Cancel"
        '
        'MenuItem8
        '
        Me.MenuItem8.Index = 7
        Me.MenuItem8.Visible = False
        Me.MenuItem8.Text = "-"
        '
        'MenuItem9
        '
        Me.MenuItem9.Index = 8
        Me.MenuItem9.Visible = False
        Me.MenuItem9.Text = "&Print"
        '
        'MenuItem10
        '
        Me.MenuItem10.Index = 9
        Me.MenuItem10.Visible = False
        Me.MenuItem10.Text = "&Filter"
        '
        'MenuItem11
        '
        Me.MenuItem11.Index = 10
        Me.MenuItem11.Visible = False
        Me.MenuItem11.Text = "-"
        '
        'mnuRecRefresh
        '
        Me.mnuRecRefresh.Index = 11
        Me.mnuRecRefresh.Shortcut = System.Windows.Forms.Shortcut.F5
        Me.mnuRecRefresh.Text = "&Refresh"
        '
        'MenuItem13
        '
        Me.MenuItem13.Index = 12
        Me.MenuItem13.Text = "-"
        '
        'mnuRecFirst
        '
        Me.mnuRecFirst.Index = 13
        Me.mnuRecFirst.Shortcut = System.Windows.Forms.Shortcut.F9
        Me.mnuRecFirst.Text = "First"
        '
        'mnuRecPrev
        '
        Me.mnuRecPrev.Index = 14
        Me.mnuRecPrev.Shortcut = System.Windows.Forms.Shortcut.F10
        Me.mnuRecPrev.Text = "Previous"
        '
        'mnuRecNext
        '
        Me.mnuRecNext.Index = 15
        Me.mnuRecNext.Shortcut = System.Windows.Forms.Shortcut.F11
        Me.mnuRecNext.Text = "Next"
        '
        'mnuRecLast
        '
        Me.mnuRecLast.Index = 16
        Me.mnuRecLast.Shortcut = System.Windows.Forms.Shortcut.F12
        Me.mnuRecLast.Text = "Last"
        '
        'tabData
        '
        Me.tabData.Controls.Add(Me.TableLayoutPanel3)
        Me.tabData.Name = "tabData"
        Me.tabData.Text = "Data"
        '
        'TableLayoutPanel3
        '
        Me.TableLayoutPanel3.Controls.Add(Me.panelSearching, 0, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.panelDtg, 0, 1)
        Me.TableLayoutPanel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel3.ColumnCount = 1
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel3.RowCount = 2
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 100.0!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel3.Name = "TableLayoutPanel3"
        '
        'panelSearching
        '
        Me.panelSearching.Controls.Add(Me.Label6)
        Me.panelSearching.Controls.Add(Me.Label7)
        Me.panelSearching.Controls.Add(Me.txtSearchBadgeNo)
        Me.panelSearching.Controls.Add(Me.Label8)
        Me.panelSearching.Controls.Add(Me.txtSearchEmployeeNo)
        Me.panelSearching.Controls.Add(Me.Label9)
        Me.panelSearching.Controls.Add(Me.txtSearchFirstName)
        Me.panelSearching.Controls.Add(Me.Label10)
        Me.panelSearching.Controls.Add(Me.txtSearchMiddleName)
        Me.panelSearching.Controls.Add(Me.Label11)
        Me.panelSearching.Controls.Add(Me.txtSearchLastName)
        Me.panelSearching.Controls.Add(Me.btnSearch)
        Me.panelSearching.Controls.Add(Me.Label27)
        Me.panelSearching.Controls.Add(Me.dtmStartDate)
        Me.panelSearching.Controls.Add(Me.Label26)
        Me.panelSearching.Controls.Add(Me.dtmEndDate)
        Me.panelSearching.Controls.Add(Me.btnClear)
        Me.panelSearching.Controls.Add(Me.Panel1)
        Me.panelSearching.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panelSearching.Name = "panelSearching"
        '
        'panelDtg
        '
        Me.panelDtg.Controls.Add(Me.dtgHeader)
        Me.panelDtg.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panelDtg.Name = "panelDtg"
        '
        'dtgHeader
        '
        Me.dtgHeader.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dtgHeader.CaptionVisible = False
        Me.dtgHeader.DataMember = ""
        Me.dtgHeader.ReadOnly = True
        Me.dtgHeader.Name = "dtgHeader"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(6, 9)
        Me.Label6.Name = "Label6"
        Me.Label6.Text = "Searching :"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(90, 9)
        Me.Label7.Name = "Label7"
        Me.Label7.Text = "Badge #"
        '
        'txtSearchBadgeNo
        '
        Me.txtSearchBadgeNo.Location = New System.Drawing.Point(145, 6)
        Me.txtSearchBadgeNo.Name = "txtSearchBadgeNo"
        Me.txtSearchBadgeNo.Size = New System.Drawing.Size(70, 20)
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(225, 9)
        Me.Label8.Name = "Label8"
        Me.Label8.Text = "Employee #"
        '
        'txtSearchEmployeeNo
        '
        Me.txtSearchEmployeeNo.Location = New System.Drawing.Point(301, 6)
        Me.txtSearchEmployeeNo.Name = "txtSearchEmployeeNo"
        Me.txtSearchEmployeeNo.Size = New System.Drawing.Size(70, 20)
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(381, 9)
        Me.Label9.Name = "Label9"
        Me.Label9.Text = "First Name"
        '
        'txtSearchFirstName
        '
        Me.txtSearchFirstName.Location = New System.Drawing.Point(457, 6)
        Me.txtSearchFirstName.Name = "txtSearchFirstName"
        Me.txtSearchFirstName.Size = New System.Drawing.Size(90, 20)
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(557, 9)
        Me.Label10.Name = "Label10"
        Me.Label10.Text = "Middle Name"
        '
        'txtSearchMiddleName
        '
        Me.txtSearchMiddleName.Location = New System.Drawing.Point(640, 6)
        Me.txtSearchMiddleName.Name = "txtSearchMiddleName"
        Me.txtSearchMiddleName.Size = New System.Drawing.Size(90, 20)
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(740, 9)
        Me.Label11.Name = "Label11"
        Me.Label11.Text = "Last Name"
        '
        'txtSearchLastName
        '
        Me.txtSearchLastName.Location = New System.Drawing.Point(809, 6)
        Me.txtSearchLastName.Name = "txtSearchLastName"
        Me.txtSearchLastName.Size = New System.Drawing.Size(90, 20)
        '
        'btnSearch
        '
        Me.btnSearch.Location = New System.Drawing.Point(909, 4)
        Me.btnSearch.Name = "btnSearch"
        Me.btnSearch.Size = New System.Drawing.Size(70, 25)
        Me.btnSearch.Text = "Search"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(6, 40)
        Me.Label27.Name = "Label27"
        Me.Label27.Text = "Date Created :"
        '
        'dtmStartDate
        '
        Me.dtmStartDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtmStartDate.Location = New System.Drawing.Point(100, 37)
        Me.dtmStartDate.Name = "dtmStartDate"
        Me.dtmStartDate.Size = New System.Drawing.Size(110, 20)
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(216, 40)
        Me.Label26.Name = "Label26"
        Me.Label26.Text = "to"
        '
        'dtmEndDate
        '
        Me.dtmEndDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtmEndDate.Location = New System.Drawing.Point(240, 37)
        Me.dtmEndDate.Name = "dtmEndDate"
        Me.dtmEndDate.Size = New System.Drawing.Size(110, 20)
        '
        'btnClear
        '
        Me.btnClear.Location = New System.Drawing.Point(360, 35)
        Me.btnClear.Name = "btnClear"
        Me.btnClear.Size = New System.Drawing.Size(80, 25)
        Me.btnClear.Text = "Clear"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Label29)
        Me.Panel1.Controls.Add(Me.txtFilter)
        Me.Panel1.Controls.Add(Me.btnFilter)
        Me.Panel1.Controls.Add(Me.ProgressBar1)
        Me.Panel1.Controls.Add(Me.btnImport)
        Me.Panel1.Controls.Add(Me.lblTotalEmployee)
        Me.Panel1.Location = New System.Drawing.Point(0, 64)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1000, 34)
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(6, 9)
        Me.Label29.Name = "Label29"
        Me.Label29.Text = "Quick Search :"
        '
        'txtFilter
        '
        Me.txtFilter.Location = New System.Drawing.Point(100, 6)
        Me.txtFilter.Name = "txtFilter"
        Me.txtFilter.Size = New System.Drawing.Size(260, 20)
        '
        'btnFilter
        '
        Me.btnFilter.Location = New System.Drawing.Point(366, 4)
        Me.btnFilter.Name = "btnFilter"
        Me.btnFilter.Size = New System.Drawing.Size(40, 25)
        Me.btnFilter.Text = "Go"
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(415, 6)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(80, 20)
        '
        'btnImport
        '
        Me.btnImport.Location = New System.Drawing.Point(500, 4)
        Me.btnImport.Name = "btnImport"
        Me.btnImport.Size = New System.Drawing.Size(70, 25)
        Me.btnImport.Text = "Import.."
        '
        'lblTotalEmployee
        '
        Me.lblTotalEmployee.Location = New System.Drawing.Point(580, 9)
        Me.lblTotalEmployee.Name = "lblTotalEmployee"
        Me.lblTotalEmployee.Size = New System.Drawing.Size(200, 20)
        Me.lblTotalEmployee.Text = "Total Data :"
        '
        'tabDetail
        '
        Me.tabDetail.Controls.Add(Me.Label2)
        Me.tabDetail.Controls.Add(Me.txtBadgeNo)
        Me.tabDetail.Controls.Add(Me.Label1)
        Me.tabDetail.Controls.Add(Me.txtID)
        Me.tabDetail.Controls.Add(Me.Label3)
        Me.tabDetail.Controls.Add(Me.txtEmployeeNo)
        Me.tabDetail.Controls.Add(Me.Label4)
        Me.tabDetail.Controls.Add(Me.txtFirstName)
        Me.tabDetail.Controls.Add(Me.txtMiddleName)
        Me.tabDetail.Controls.Add(Me.txtLastName)
        Me.tabDetail.Controls.Add(Me.Label15)
        Me.tabDetail.Controls.Add(Me.txtSecondLastName)
        Me.tabDetail.Controls.Add(Me.Label16)
        Me.tabDetail.Controls.Add(Me.txtCrew)
        Me.tabDetail.Controls.Add(Me.Label12)
        Me.tabDetail.Controls.Add(Me.txtTandemElement)
        Me.tabDetail.Controls.Add(Me.Label17)
        Me.tabDetail.Controls.Add(Me.txtRFC)
        Me.tabDetail.Controls.Add(Me.Label18)
        Me.tabDetail.Controls.Add(Me.txtIMSS)
        Me.tabDetail.Controls.Add(Me.Label19)
        Me.tabDetail.Controls.Add(Me.txtNSS)
        Me.tabDetail.Controls.Add(Me.btnShowPicture)
        Me.tabDetail.Controls.Add(Me.Label5)
        Me.tabDetail.Controls.Add(Me.imgEmployee)
        Me.tabDetail.Controls.Add(Me.btnBrowseImageEmployee)
        Me.tabDetail.Controls.Add(Me.btnImageClear)
        Me.tabDetail.Controls.Add(Me.gbCustomFields)
        Me.tabDetail.Controls.Add(Me.panelWebcam)
        Me.tabDetail.AutoScroll = True
        Me.tabDetail.Name = "tabDetail"
        Me.tabDetail.Text = "Badge Entry"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(20, 18)
        Me.Label2.Name = "Label2"
        Me.Label2.Text = "Badge #"
        '
        'txtBadgeNo
        '
        Me.txtBadgeNo.MaxLength = 10
        Me.txtBadgeNo.Location = New System.Drawing.Point(180, 15)
        Me.txtBadgeNo.Name = "txtBadgeNo"
        Me.txtBadgeNo.Size = New System.Drawing.Size(140, 20)
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(340, 18)
        Me.Label1.Name = "Label1"
        Me.Label1.Text = "ID"
        '
        'txtID
        '
        Me.txtID.ReadOnly = True
        Me.txtID.Location = New System.Drawing.Point(365, 15)
        Me.txtID.Name = "txtID"
        Me.txtID.Size = New System.Drawing.Size(80, 20)
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(20, 48)
        Me.Label3.Name = "Label3"
        Me.Label3.Text = "Employee #"
        '
        'txtEmployeeNo
        '
        Me.txtEmployeeNo.Location = New System.Drawing.Point(180, 45)
        Me.txtEmployeeNo.Name = "txtEmployeeNo"
        Me.txtEmployeeNo.Size = New System.Drawing.Size(140, 20)
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(20, 78)
        Me.Label4.Name = "Label4"
        Me.Label4.Text = "Name (First, Middle, Last)"
        '
        'txtFirstName
        '
        Me.txtFirstName.Location = New System.Drawing.Point(180, 75)
        Me.txtFirstName.Name = "txtFirstName"
        Me.txtFirstName.Size = New System.Drawing.Size(140, 20)
        '
        'txtMiddleName
        '
        Me.txtMiddleName.Location = New System.Drawing.Point(325, 75)
        Me.txtMiddleName.Name = "txtMiddleName"
        Me.txtMiddleName.Size = New System.Drawing.Size(80, 20)
        '
        'txtLastName
        '
        Me.txtLastName.Location = New System.Drawing.Point(410, 75)
        Me.txtLastName.Name = "txtLastName"
        Me.txtLastName.Size = New System.Drawing.Size(140, 20)
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(20, 108)
        Me.Label15.Name = "Label15"
        Me.Label15.Text = "Second Last Name"
        '
        'txtSecondLastName
        '
        Me.txtSecondLastName.Location = New System.Drawing.Point(180, 105)
        Me.txtSecondLastName.Name = "txtSecondLastName"
        Me.txtSecondLastName.Size = New System.Drawing.Size(140, 20)
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(20, 138)
        Me.Label16.Name = "Label16"
        Me.Label16.Text = "Crew"
        '
        'txtCrew
        '
        Me.txtCrew.Location = New System.Drawing.Point(180, 135)
        Me.txtCrew.Name = "txtCrew"
        Me.txtCrew.Size = New System.Drawing.Size(140, 20)
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(20, 168)
        Me.Label12.Name = "Label12"
        Me.Label12.Text = "Tandem Element"
        '
        'txtTandemElement
        '
        Me.txtTandemElement.Location = New System.Drawing.Point(180, 165)
        Me.txtTandemElement.Name = "txtTandemElement"
        Me.txtTandemElement.Size = New System.Drawing.Size(280, 20)
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(20, 198)
        Me.Label17.Name = "Label17"
        Me.Label17.Text = "RFC"
        '
        'txtRFC
        '
        Me.txtRFC.Location = New System.Drawing.Point(180, 195)
        Me.txtRFC.Name = "txtRFC"
        Me.txtRFC.Size = New System.Drawing.Size(140, 20)
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(20, 228)
        Me.Label18.Name = "Label18"
        Me.Label18.Text = "IMSS"
        '
        'txtIMSS
        '
        Me.txtIMSS.Location = New System.Drawing.Point(180, 225)
        Me.txtIMSS.Name = "txtIMSS"
        Me.txtIMSS.Size = New System.Drawing.Size(140, 20)
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(20, 258)
        Me.Label19.Name = "Label19"
        Me.Label19.Text = "NSS"
        '
        'txtNSS
        '
        Me.txtNSS.Location = New System.Drawing.Point(180, 255)
        Me.txtNSS.Name = "txtNSS"
        Me.txtNSS.Size = New System.Drawing.Size(140, 20)
        '
        'btnShowPicture
        '
        Me.btnShowPicture.Location = New System.Drawing.Point(180, 285)
        Me.btnShowPicture.Name = "btnShowPicture"
        Me.btnShowPicture.Size = New System.Drawing.Size(110, 25)
        Me.btnShowPicture.Text = "Show Webcam"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(600, 10)
        Me.Label5.Name = "Label5"
        Me.Label5.Text = "Picture"
        '
        'imgEmployee
        '
        Me.imgEmployee.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.imgEmployee.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.imgEmployee.Location = New System.Drawing.Point(600, 28)
        Me.imgEmployee.Name = "imgEmployee"
        Me.imgEmployee.Size = New System.Drawing.Size(120, 150)
        '
        'btnBrowseImageEmployee
        '
        Me.btnBrowseImageEmployee.Location = New System.Drawing.Point(730, 28)
        Me.btnBrowseImageEmployee.Name = "btnBrowseImageEmployee"
        Me.btnBrowseImageEmployee.Size = New System.Drawing.Size(90, 28)
        Me.btnBrowseImageEmployee.Text = "Browse.."
        '
        'btnImageClear
        '
        Me.btnImageClear.Location = New System.Drawing.Point(730, 62)
        Me.btnImageClear.Name = "btnImageClear"
        Me.btnImageClear.Size = New System.Drawing.Size(90, 28)
        Me.btnImageClear.Text = "&Clear"
        '
        'gbCustomFields
        '
        Me.gbCustomFields.Controls.Add(Me.txtCustomField1)
        Me.gbCustomFields.Controls.Add(Me.txtCustomFieldValue1)
        Me.gbCustomFields.Controls.Add(Me.txtCustomField2)
        Me.gbCustomFields.Controls.Add(Me.txtCustomFieldValue2)
        Me.gbCustomFields.Controls.Add(Me.txtCustomField3)
        Me.gbCustomFields.Controls.Add(Me.txtCustomFieldValue3)
        Me.gbCustomFields.Controls.Add(Me.txtCustomField4)
        Me.gbCustomFields.Controls.Add(Me.txtCustomFieldValue4)
        Me.gbCustomFields.Controls.Add(Me.txtCustomField5)
        Me.gbCustomFields.Controls.Add(Me.txtCustomFieldValue5)
        Me.gbCustomFields.Location = New System.Drawing.Point(500, 190)
        Me.gbCustomFields.Name = "gbCustomFields"
        Me.gbCustomFields.Size = New System.Drawing.Size(460, 180)
        Me.gbCustomFields.Text = "Custom Fields"
        '
        'txtCustomField1
        '
        Me.txtCustomField1.Location = New System.Drawing.Point(10, 45)
        Me.txtCustomField1.Name = "txtCustomField1"
        Me.txtCustomField1.Size = New System.Drawing.Size(170, 20)
        '
        'txtCustomFieldValue1
        '
        Me.txtCustomFieldValue1.Location = New System.Drawing.Point(185, 45)
        Me.txtCustomFieldValue1.Name = "txtCustomFieldValue1"
        Me.txtCustomFieldValue1.Size = New System.Drawing.Size(260, 20)
        '
        'txtCustomField2
        '
        Me.txtCustomField2.Location = New System.Drawing.Point(10, 70)
        Me.txtCustomField2.Name = "txtCustomField2"
        Me.txtCustomField2.Size = New System.Drawing.Size(170, 20)
        '
        'txtCustomFieldValue2
        '
        Me.txtCustomFieldValue2.Location = New System.Drawing.Point(185, 70)
        Me.txtCustomFieldValue2.Name = "txtCustomFieldValue2"
        Me.txtCustomFieldValue2.Size = New System.Drawing.Size(260, 20)
        '
        'txtCustomField3
        '
        Me.txtCustomField3.Location = New System.Drawing.Point(10, 95)
        Me.txtCustomField3.Name = "txtCustomField3"
        Me.txtCustomField3.Size = New System.Drawing.Size(170, 20)
        '
        'txtCustomFieldValue3
        '
        Me.txtCustomFieldValue3.Location = New System.Drawing.Point(185, 95)
        Me.txtCustomFieldValue3.Name = "txtCustomFieldValue3"
        Me.txtCustomFieldValue3.Size = New System.Drawing.Size(260, 20)
        '
        'txtCustomField4
        '
        Me.txtCustomField4.Location = New System.Drawing.Point(10, 120)
        Me.txtCustomField4.Name = "txtCustomField4"
        Me.txtCustomField4.Size = New System.Drawing.Size(170, 20)
        '
        'txtCustomFieldValue4
        '
        Me.txtCustomFieldValue4.Location = New System.Drawing.Point(185, 120)
        Me.txtCustomFieldValue4.Name = "txtCustomFieldValue4"
        Me.txtCustomFieldValue4.Size = New System.Drawing.Size(260, 20)
        '
        'txtCustomField5
        '
        Me.txtCustomField5.Location = New System.Drawing.Point(10, 145)
        Me.txtCustomField5.Name = "txtCustomField5"
        Me.txtCustomField5.Size = New System.Drawing.Size(170, 20)
        '
        'txtCustomFieldValue5
        '
        Me.txtCustomFieldValue5.Location = New System.Drawing.Point(185, 145)
        Me.txtCustomFieldValue5.Name = "txtCustomFieldValue5"
        Me.txtCustomFieldValue5.Size = New System.Drawing.Size(260, 20)
        '
        'panelWebcam
        '
        Me.panelWebcam.Controls.Add(Me.Label33)
        Me.panelWebcam.Controls.Add(Me.devicesCombo)
        Me.panelWebcam.Controls.Add(Me.Label34)
        Me.panelWebcam.Controls.Add(Me.videoResolutionsCombo)
        Me.panelWebcam.Controls.Add(Me.Label35)
        Me.panelWebcam.Controls.Add(Me.snapshotResolutionsCombo)
        Me.panelWebcam.Controls.Add(Me.connectButton)
        Me.panelWebcam.Controls.Add(Me.disconnectButton)
        Me.panelWebcam.Controls.Add(Me.triggerButton)
        Me.panelWebcam.Controls.Add(Me.videoSourcePlayer)
        Me.panelWebcam.Controls.Add(Me.pictureBox)
        Me.panelWebcam.Controls.Add(Me.cmbDevice)
        Me.panelWebcam.Controls.Add(Me.Label13)
        Me.panelWebcam.Controls.Add(Me.txtHeight)
        Me.panelWebcam.Controls.Add(Me.Label14)
        Me.panelWebcam.Controls.Add(Me.txtWidth)
        Me.panelWebcam.Controls.Add(Me.lblMessageWebcam)
        Me.panelWebcam.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panelWebcam.Visible = False
        Me.panelWebcam.Location = New System.Drawing.Point(20, 385)
        Me.panelWebcam.Name = "panelWebcam"
        Me.panelWebcam.Size = New System.Drawing.Size(700, 205)
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(10, 12)
        Me.Label33.Name = "Label33"
        Me.Label33.Text = "Video devices:"
        '
        'devicesCombo
        '
        Me.devicesCombo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.devicesCombo.Location = New System.Drawing.Point(120, 9)
        Me.devicesCombo.Name = "devicesCombo"
        Me.devicesCombo.Size = New System.Drawing.Size(300, 21)
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(10, 40)
        Me.Label34.Name = "Label34"
        Me.Label34.Text = "Video resolution:"
        '
        'videoResolutionsCombo
        '
        Me.videoResolutionsCombo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.videoResolutionsCombo.Location = New System.Drawing.Point(120, 37)
        Me.videoResolutionsCombo.Name = "videoResolutionsCombo"
        Me.videoResolutionsCombo.Size = New System.Drawing.Size(100, 21)
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Location = New System.Drawing.Point(230, 40)
        Me.Label35.Name = "Label35"
        Me.Label35.Text = "Snapshot resolution:"
        '
        'snapshotResolutionsCombo
        '
        Me.snapshotResolutionsCombo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.snapshotResolutionsCombo.Location = New System.Drawing.Point(340, 37)
        Me.snapshotResolutionsCombo.Name = "snapshotResolutionsCombo"
        Me.snapshotResolutionsCombo.Size = New System.Drawing.Size(80, 21)
        '
        'connectButton
        '
        Me.connectButton.Location = New System.Drawing.Point(430, 8)
        Me.connectButton.Name = "connectButton"
        Me.connectButton.Size = New System.Drawing.Size(85, 25)
        Me.connectButton.Text = "&Connect"
        '
        'disconnectButton
        '
        Me.disconnectButton.Location = New System.Drawing.Point(430, 36)
        Me.disconnectButton.Name = "disconnectButton"
        Me.disconnectButton.Size = New System.Drawing.Size(85, 25)
        Me.disconnectButton.Text = "&Disconnect"
        '
        'triggerButton
        '
        Me.triggerButton.Location = New System.Drawing.Point(525, 8)
        Me.triggerButton.Name = "triggerButton"
        Me.triggerButton.Size = New System.Drawing.Size(100, 53)
        Me.triggerButton.Text = "&Take Picture"
        '
        'videoSourcePlayer
        '
        Me.videoSourcePlayer.BackColor = System.Drawing.Color.Black
        Me.videoSourcePlayer.ForeColor = System.Drawing.Color.White
        Me.videoSourcePlayer.Location = New System.Drawing.Point(10, 68)
        Me.videoSourcePlayer.Name = "videoSourcePlayer"
        Me.videoSourcePlayer.Size = New System.Drawing.Size(160, 120)
        '
        'pictureBox
        '
        Me.pictureBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.pictureBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pictureBox.Location = New System.Drawing.Point(180, 68)
        Me.pictureBox.Name = "pictureBox"
        Me.pictureBox.Size = New System.Drawing.Size(100, 125)
        '
        'cmbDevice
        '
        Me.cmbDevice.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDevice.Location = New System.Drawing.Point(300, 68)
        Me.cmbDevice.Name = "cmbDevice"
        Me.cmbDevice.Size = New System.Drawing.Size(200, 21)
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(300, 100)
        Me.Label13.Name = "Label13"
        Me.Label13.Text = "Height"
        '
        'txtHeight
        '
        Me.txtHeight.Location = New System.Drawing.Point(350, 97)
        Me.txtHeight.Name = "txtHeight"
        Me.txtHeight.Size = New System.Drawing.Size(60, 20)
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(300, 126)
        Me.Label14.Name = "Label14"
        Me.Label14.Text = "Width"
        '
        'txtWidth
        '
        Me.txtWidth.Location = New System.Drawing.Point(350, 123)
        Me.txtWidth.Name = "txtWidth"
        Me.txtWidth.Size = New System.Drawing.Size(60, 20)
        '
        'lblMessageWebcam
        '
        Me.lblMessageWebcam.Location = New System.Drawing.Point(300, 155)
        Me.lblMessageWebcam.Name = "lblMessageWebcam"
        Me.lblMessageWebcam.Size = New System.Drawing.Size(300, 20)
        Me.lblMessageWebcam.Text = ""
        '
        'frmBadgeEntry
        '
        Me.ClientSize = New System.Drawing.Size(1000, 680)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Menu = Me.MainMenu
        Me.Name = "frmBadgeEntry"
        Me.Text = "Badge Entry"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub



End Class
