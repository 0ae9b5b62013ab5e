Partial Class frmEmployeeEvdaTor
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart6()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmEmployeeEvdaTor))
        Dim GridLevelNode1 As DevExpress.XtraGrid.GridLevelNode = New DevExpress.XtraGrid.GridLevelNode()
        Dim GridLevelNode2 As DevExpress.XtraGrid.GridLevelNode = New DevExpress.XtraGrid.GridLevelNode()
        Me.txtFirstNameW4.Location = New System.Drawing.Point(48, 27)
        Me.txtFirstNameW4.Name = "txtFirstNameW4"
        Me.txtFirstNameW4.ReadOnly = True
        Me.txtFirstNameW4.Size = New System.Drawing.Size(300, 21)
        Me.txtFirstNameW4.TabIndex = 1
        Me.dtpSignatureDateW4.CustomFormat = "MM/dd/yyyy"
        Me.dtpSignatureDateW4.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpSignatureDateW4.Location = New System.Drawing.Point(784, 401)
        Me.dtpSignatureDateW4.Name = "dtpSignatureDateW4"
        Me.dtpSignatureDateW4.Size = New System.Drawing.Size(117, 21)
        Me.dtpSignatureDateW4.TabIndex = 14
        '
        'chkMarriedWithholdSingleRateW4
        '
        Me.chkMarriedWithholdSingleRateW4.AutoSize = True
        Me.chkMarriedWithholdSingleRateW4.Location = New System.Drawing.Point(813, 71)
        Me.chkMarriedWithholdSingleRateW4.Name = "chkMarriedWithholdSingleRateW4"
        Me.chkMarriedWithholdSingleRateW4.Size = New System.Drawing.Size(116, 17)
        Me.chkMarriedWithholdSingleRateW4.TabIndex = 7
        Me.chkMarriedWithholdSingleRateW4.Text = "Head of household"
        Me.chkMarriedWithholdSingleRateW4.UseVisualStyleBackColor = True
        '
        'chkMarriedW4
        '
        Me.chkMarriedW4.AutoSize = True
        Me.chkMarriedW4.Location = New System.Drawing.Point(684, 71)
        Me.chkMarriedW4.Name = "chkMarriedW4"
        Me.chkMarriedW4.Size = New System.Drawing.Size(119, 17)
        Me.chkMarriedW4.TabIndex = 6
        Me.chkMarriedW4.Text = "Married filing jointly"
        Me.chkMarriedW4.UseVisualStyleBackColor = True
        '
        'chkSingleW4
        '
        Me.chkSingleW4.AutoSize = True
        Me.chkSingleW4.Location = New System.Drawing.Point(489, 71)
        Me.chkSingleW4.Name = "chkSingleW4"
        Me.chkSingleW4.Size = New System.Drawing.Size(185, 17)
        Me.chkSingleW4.TabIndex = 5
        Me.chkSingleW4.Text = "Single or Married filing separately"
        Me.chkSingleW4.UseVisualStyleBackColor = True
        '
        'Label163
        '
        Me.Label163.AutoSize = True
        Me.Label163.Location = New System.Drawing.Point(45, 53)
        Me.Label163.Name = "Label163"
        Me.Label163.Size = New System.Drawing.Size(242, 13)
        Me.Label163.TabIndex = 10
        Me.Label163.Text = "Home address (number and street or rural route)"
        '
        'Label164
        '
        Me.Label164.AutoSize = True
        Me.Label164.Location = New System.Drawing.Point(789, 11)
        Me.Label164.Name = "Label164"
        Me.Label164.Size = New System.Drawing.Size(141, 13)
        Me.Label164.TabIndex = 8
        Me.Label164.Text = "Your Social Security Number"
        '
        'Label165
        '
        Me.Label165.AutoSize = True
        Me.Label165.Location = New System.Drawing.Point(45, 11)
        Me.Label165.Name = "Label165"
        Me.Label165.Size = New System.Drawing.Size(166, 13)
        Me.Label165.TabIndex = 1
        Me.Label165.Text = "Your First Name and Middle Initial"
        '
        'Panel6
        '
        Me.Panel6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel6.Controls.Add(Me.Label168)
        Me.Panel6.Controls.Add(Me.cmbDate2)
        Me.Panel6.Controls.Add(Me.btnPrintW4)
        Me.Panel6.Location = New System.Drawing.Point(11, 8)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(944, 54)
        Me.Panel6.TabIndex = 7
        '
        'Label168
        '
        Me.Label168.AutoSize = True
        Me.Label168.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label168.Location = New System.Drawing.Point(8, 9)
        Me.Label168.Name = "Label168"
        Me.Label168.Size = New System.Drawing.Size(36, 13)
        Me.Label168.TabIndex = 97
        Me.Label168.Text = "Date :"
        '
        'cmbDate2
        '
        Me.cmbDate2.FormattingEnabled = True
        Me.cmbDate2.ItemHeight = 13
        Me.cmbDate2.Items.AddRange(New Object() {"Today Date", "Creation Date", "Date Hire"})
        Me.cmbDate2.Location = New System.Drawing.Point(50, 5)
        Me.cmbDate2.Name = "cmbDate2"
        Me.cmbDate2.Size = New System.Drawing.Size(160, 21)
        Me.cmbDate2.TabIndex = 96
        '
        'btnPrintW4
        '
        Me.btnPrintW4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPrintW4.Location = New System.Drawing.Point(855, 5)
        Me.btnPrintW4.Name = "btnPrintW4"
        Me.btnPrintW4.Size = New System.Drawing.Size(75, 42)
        Me.btnPrintW4.TabIndex = 14
        Me.btnPrintW4.Text = "Print W4"
        Me.btnPrintW4.UseVisualStyleBackColor = True
        '
        'tabComments
        '
        Me.tabComments.Appearance.Header.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold)
        Me.tabComments.Appearance.Header.Options.UseFont = True
        Me.tabComments.Appearance.PageClient.BackColor = System.Drawing.Color.Transparent
        Me.tabComments.Appearance.PageClient.Options.UseBackColor = True
        Me.tabComments.Controls.Add(Me.btnCommentDelete)
        Me.tabComments.Controls.Add(Me.btnCommentAddNew)
        Me.tabComments.Controls.Add(Me.dtgEmployeeComment)
        Me.tabComments.Name = "tabComments"
        Me.tabComments.Padding = New System.Windows.Forms.Padding(3)
        Me.tabComments.Size = New System.Drawing.Size(1022, 656)
        Me.tabComments.Text = "Comments"
        '
        'btnCommentDelete
        '
        Me.btnCommentDelete.Location = New System.Drawing.Point(116, 6)
        Me.btnCommentDelete.Name = "btnCommentDelete"
        Me.btnCommentDelete.Size = New System.Drawing.Size(104, 42)
        Me.btnCommentDelete.TabIndex = 2
        Me.btnCommentDelete.Text = "Delete Comment"
        '
        'btnCommentAddNew
        '
        Me.btnCommentAddNew.Location = New System.Drawing.Point(6, 6)
        Me.btnCommentAddNew.Name = "btnCommentAddNew"
        Me.btnCommentAddNew.Size = New System.Drawing.Size(104, 42)
        Me.btnCommentAddNew.TabIndex = 1
        Me.btnCommentAddNew.Text = "Add Comment"
        '
        'dtgEmployeeComment
        '
        GridLevelNode1.RelationName = "Level1"
        Me.dtgEmployeeComment.LevelTree.Nodes.AddRange(New DevExpress.XtraGrid.GridLevelNode() {GridLevelNode1})
        Me.dtgEmployeeComment.Location = New System.Drawing.Point(3, 54)
        Me.dtgEmployeeComment.MainView = Me.gridViewEmployeeComment
        Me.dtgEmployeeComment.Name = "dtgEmployeeComment"
        Me.dtgEmployeeComment.Size = New System.Drawing.Size(972, 588)
        Me.dtgEmployeeComment.TabIndex = 0
        Me.dtgEmployeeComment.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.gridViewEmployeeComment})
        '
        'gridViewEmployeeComment
        '
        Me.gridViewEmployeeComment.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.dtmDate, Me.Comments, Me.ID})
        Me.gridViewEmployeeComment.GridControl = Me.dtgEmployeeComment
        Me.gridViewEmployeeComment.Name = "gridViewEmployeeComment"
        Me.gridViewEmployeeComment.OptionsBehavior.EditingMode = DevExpress.XtraGrid.Views.Grid.GridEditingMode.EditForm
        Me.gridViewEmployeeComment.OptionsView.NewItemRowPosition = DevExpress.XtraGrid.Views.Grid.NewItemRowPosition.Top
        '
        'dtmDate
        '
        Me.dtmDate.Caption = "Date"
        Me.dtmDate.FieldName = "dtmDate"
        Me.dtmDate.Name = "dtmDate"
        Me.dtmDate.OptionsColumn.AllowEdit = False
        Me.dtmDate.OptionsColumn.ReadOnly = True
        Me.dtmDate.OptionsEditForm.Visible = DevExpress.Utils.DefaultBoolean.[False]
        Me.dtmDate.Visible = True
        Me.dtmDate.VisibleIndex = 0
        Me.dtmDate.Width = 86
        '
        'Comments
        '
        Me.Comments.Caption = "Comments"
        Me.Comments.FieldName = "Comments"
        Me.Comments.Name = "Comments"
        Me.Comments.Visible = True
        Me.Comments.VisibleIndex = 1
        Me.Comments.Width = 785
        '
        'ID
        '
        Me.ID.Caption = "ID"
        Me.ID.FieldName = "ID"
        Me.ID.Name = "ID"
        '
        'tabTraining
        '
        Me.tabTraining.Appearance.Header.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold)
        Me.tabTraining.Appearance.Header.Options.UseFont = True
        Me.tabTraining.Appearance.PageClient.BackColor = System.Drawing.Color.Transparent
        Me.tabTraining.Appearance.PageClient.Options.UseBackColor = True
        Me.tabTraining.Controls.Add(Me.btnTrainingDelete)
        Me.tabTraining.Controls.Add(Me.btnTrainingAdd)
        Me.tabTraining.Controls.Add(Me.dtgEmployeeTraining)
        Me.tabTraining.Name = "tabTraining"
        Me.tabTraining.Padding = New System.Windows.Forms.Padding(3)
        Me.tabTraining.Size = New System.Drawing.Size(1022, 656)
        Me.tabTraining.Text = "Training"
        '
        'btnTrainingDelete
        '
        Me.btnTrainingDelete.Location = New System.Drawing.Point(117, 6)
        Me.btnTrainingDelete.Name = "btnTrainingDelete"
        Me.btnTrainingDelete.Size = New System.Drawing.Size(104, 42)
        Me.btnTrainingDelete.TabIndex = 4
        Me.btnTrainingDelete.Text = "Delete Training"
        '
        'btnTrainingAdd
        '
        Me.btnTrainingAdd.Location = New System.Drawing.Point(7, 6)
        Me.btnTrainingAdd.Name = "btnTrainingAdd"
        Me.btnTrainingAdd.Size = New System.Drawing.Size(104, 42)
        Me.btnTrainingAdd.TabIndex = 3
        Me.btnTrainingAdd.Text = "Add Training"
        '
        'dtgEmployeeTraining
        '
        Me.dtgEmployeeTraining.Location = New System.Drawing.Point(3, 54)
        Me.dtgEmployeeTraining.MainView = Me.gridViewEmployeeTraining
        Me.dtgEmployeeTraining.Name = "dtgEmployeeTraining"
        Me.dtgEmployeeTraining.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.repETdtmBeginDate, Me.repETdtmExpiredDate, Me.repETTaskGroup, Me.repETTrainer})
        Me.dtgEmployeeTraining.Size = New System.Drawing.Size(969, 588)
        Me.dtgEmployeeTraining.TabIndex = 1
        Me.dtgEmployeeTraining.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.gridViewEmployeeTraining})
        '
        'gridViewEmployeeTraining
        '
        Me.gridViewEmployeeTraining.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.ETTaskGroupID, Me.ETBeginDate, Me.ETExpiredDate, Me.ETTrainerID, Me.ETID})
        Me.gridViewEmployeeTraining.GridControl = Me.dtgEmployeeTraining
        Me.gridViewEmployeeTraining.Name = "gridViewEmployeeTraining"
        Me.gridViewEmployeeTraining.OptionsBehavior.EditingMode = DevExpress.XtraGrid.Views.Grid.GridEditingMode.EditForm
        Me.gridViewEmployeeTraining.OptionsView.NewItemRowPosition = DevExpress.XtraGrid.Views.Grid.NewItemRowPosition.Top
        '
        'ETTaskGroupID
        '
        Me.ETTaskGroupID.Caption = "Task Group"
        Me.ETTaskGroupID.ColumnEdit = Me.repETTaskGroup
        Me.ETTaskGroupID.FieldName = "TaskGroupID"
        Me.ETTaskGroupID.Name = "ETTaskGroupID"
        Me.ETTaskGroupID.Visible = True
        Me.ETTaskGroupID.VisibleIndex = 0
        Me.ETTaskGroupID.Width = 328
        '
        'repETTaskGroup
        '
        Me.repETTaskGroup.AutoHeight = False
        Me.repETTaskGroup.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.repETTaskGroup.Columns.AddRange(New DevExpress.XtraEditors.Controls.LookUpColumnInfo() {New DevExpress.XtraEditors.Controls.LookUpColumnInfo("ID", "ID", 20, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Default), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("strTaskGroup", 120, "Task Group")})
        Me.repETTaskGroup.Name = "repETTaskGroup"
        '
        'ETBeginDate
        '
        Me.ETBeginDate.Caption = "Begin Date"
        Me.ETBeginDate.ColumnEdit = Me.repETdtmBeginDate
        Me.ETBeginDate.FieldName = "dtmBeginDate"
        Me.ETBeginDate.Name = "ETBeginDate"
        Me.ETBeginDate.Visible = True
        Me.ETBeginDate.VisibleIndex = 1
        Me.ETBeginDate.Width = 144
        '
        'repETdtmBeginDate
        '
        Me.repETdtmBeginDate.AutoHeight = False
        Me.repETdtmBeginDate.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.repETdtmBeginDate.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.repETdtmBeginDate.Name = "repETdtmBeginDate"
        '
        'ETExpiredDate
        '
        Me.ETExpiredDate.Caption = "Expired Date"
        Me.ETExpiredDate.ColumnEdit = Me.repETdtmExpiredDate
        Me.ETExpiredDate.FieldName = "dtmExpiredDate"
        Me.ETExpiredDate.Name = "ETExpiredDate"
        Me.ETExpiredDate.Visible = True
        Me.ETExpiredDate.VisibleIndex = 2
        Me.ETExpiredDate.Width = 151
        '
        'repETdtmExpiredDate
        '
        Me.repETdtmExpiredDate.AutoHeight = False
        Me.repETdtmExpiredDate.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.repETdtmExpiredDate.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.repETdtmExpiredDate.Name = "repETdtmExpiredDate"
        '
        'ETTrainerID
        '
        Me.ETTrainerID.Caption = "Trainer"
        Me.ETTrainerID.ColumnEdit = Me.repETTrainer
        Me.ETTrainerID.FieldName = "TrainerID"
        Me.ETTrainerID.Name = "ETTrainerID"
        Me.ETTrainerID.Visible = True
        Me.ETTrainerID.VisibleIndex = 3
        Me.ETTrainerID.Width = 328
        '
        'repETTrainer
        '
        Me.repETTrainer.AutoHeight = False
        Me.repETTrainer.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.repETTrainer.Columns.AddRange(New DevExpress.XtraEditors.Controls.LookUpColumnInfo() {New DevExpress.XtraEditors.Controls.LookUpColumnInfo("ID", "ID", 20, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Default), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("strTrainer", 120, "Trainer")})
        Me.repETTrainer.Name = "repETTrainer"
        '
        'ETID
        '
        Me.ETID.Caption = "ID"
        Me.ETID.FieldName = "ID"
        Me.ETID.Name = "ETID"
        '
        'tabPrintBadgeHistory
        '
        Me.tabPrintBadgeHistory.Appearance.Header.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold)
        Me.tabPrintBadgeHistory.Appearance.Header.Options.UseFont = True
        Me.tabPrintBadgeHistory.Controls.Add(Me.dtgEmployeePrintBadgeHistory)
        Me.tabPrintBadgeHistory.Name = "tabPrintBadgeHistory"
        Me.tabPrintBadgeHistory.Size = New System.Drawing.Size(1022, 656)
        Me.tabPrintBadgeHistory.Text = "Print Badge History"
        '
        'dtgEmployeePrintBadgeHistory
        '
        Me.dtgEmployeePrintBadgeHistory.Dock = System.Windows.Forms.DockStyle.Fill
        GridLevelNode2.RelationName = "Level1"
        Me.dtgEmployeePrintBadgeHistory.LevelTree.Nodes.AddRange(New DevExpress.XtraGrid.GridLevelNode() {GridLevelNode2})
        Me.dtgEmployeePrintBadgeHistory.Location = New System.Drawing.Point(0, 0)
        Me.dtgEmployeePrintBadgeHistory.MainView = Me.gridViewEmployeePrintBadgeHistory
        Me.dtgEmployeePrintBadgeHistory.Name = "dtgEmployeePrintBadgeHistory"
        Me.dtgEmployeePrintBadgeHistory.Size = New System.Drawing.Size(1022, 656)
        Me.dtgEmployeePrintBadgeHistory.TabIndex = 1
        Me.dtgEmployeePrintBadgeHistory.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.gridViewEmployeePrintBadgeHistory})
        '
        'gridViewEmployeePrintBadgeHistory
        '
        Me.gridViewEmployeePrintBadgeHistory.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.PrintBadgeHistoryUsername, Me.PrintBadgeHistoryDate, Me.PrintBadgeHistoryBadgeNo, Me.PrintBadgeHistoryEmployeeNo, Me.PrintBadgeHistoryEmployeeName, Me.GridColumn3})
        Me.gridViewEmployeePrintBadgeHistory.GridControl = Me.dtgEmployeePrintBadgeHistory
        Me.gridViewEmployeePrintBadgeHistory.Name = "gridViewEmployeePrintBadgeHistory"
        Me.gridViewEmployeePrintBadgeHistory.OptionsBehavior.AllowAddRows = DevExpress.Utils.DefaultBoolean.[False]
        Me.gridViewEmployeePrintBadgeHistory.OptionsBehavior.AllowDeleteRows = DevExpress.Utils.DefaultBoolean.[False]
        Me.gridViewEmployeePrintBadgeHistory.OptionsBehavior.Editable = False
        Me.gridViewEmployeePrintBadgeHistory.OptionsBehavior.ReadOnly = True
        '
        'PrintBadgeHistoryUsername
        '
        Me.PrintBadgeHistoryUsername.Caption = "User"
        Me.PrintBadgeHistoryUsername.FieldName = "Username"
        Me.PrintBadgeHistoryUsername.Name = "PrintBadgeHistoryUsername"
        Me.PrintBadgeHistoryUsername.Visible = True
        Me.PrintBadgeHistoryUsername.VisibleIndex = 0
        Me.PrintBadgeHistoryUsername.Width = 153
        '
        'PrintBadgeHistoryDate
        '
        Me.PrintBadgeHistoryDate.Caption = "Date"
        Me.PrintBadgeHistoryDate.DisplayFormat.FormatString = "MM/dd/yyyy HH:mm:ss"
        Me.PrintBadgeHistoryDate.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.PrintBadgeHistoryDate.FieldName = "dtmDate"
        Me.PrintBadgeHistoryDate.Name = "PrintBadgeHistoryDate"
        Me.PrintBadgeHistoryDate.OptionsColumn.AllowEdit = False
        Me.PrintBadgeHistoryDate.OptionsColumn.ReadOnly = True
        Me.PrintBadgeHistoryDate.OptionsEditForm.Visible = DevExpress.Utils.DefaultBoolean.[False]
        Me.PrintBadgeHistoryDate.Visible = True
        Me.PrintBadgeHistoryDate.VisibleIndex = 1
        Me.PrintBadgeHistoryDate.Width = 125
        '
        'PrintBadgeHistoryBadgeNo
        '
        Me.PrintBadgeHistoryBadgeNo.Caption = "Badge No"
        Me.PrintBadgeHistoryBadgeNo.FieldName = "BadgeNo"
        Me.PrintBadgeHistoryBadgeNo.Name = "PrintBadgeHistoryBadgeNo"
        Me.PrintBadgeHistoryBadgeNo.Visible = True
        Me.PrintBadgeHistoryBadgeNo.VisibleIndex = 2
        Me.PrintBadgeHistoryBadgeNo.Width = 95
        '
        'PrintBadgeHistoryEmployeeNo
        '
        Me.PrintBadgeHistoryEmployeeNo.Caption = "Employee No"
        Me.PrintBadgeHistoryEmployeeNo.FieldName = "EmployeeNo"
        Me.PrintBadgeHistoryEmployeeNo.Name = "PrintBadgeHistoryEmployeeNo"
        Me.PrintBadgeHistoryEmployeeNo.Visible = True
        Me.PrintBadgeHistoryEmployeeNo.VisibleIndex = 3
        Me.PrintBadgeHistoryEmployeeNo.Width = 100
        '
        'PrintBadgeHistoryEmployeeName
        '
        Me.PrintBadgeHistoryEmployeeName.Caption = "Employee Name"
        Me.PrintBadgeHistoryEmployeeName.FieldName = "EmployeeName"
        Me.PrintBadgeHistoryEmployeeName.Name = "PrintBadgeHistoryEmployeeName"
        Me.PrintBadgeHistoryEmployeeName.Visible = True
        Me.PrintBadgeHistoryEmployeeName.VisibleIndex = 4
        Me.PrintBadgeHistoryEmployeeName.Width = 484
        '
        'GridColumn3
        '
        Me.GridColumn3.Caption = "ID"
        Me.GridColumn3.FieldName = "ID"
        Me.GridColumn3.Name = "GridColumn3"
        '
        'panelButton
        '
        Me.panelButton.Controls.Add(Me.Toolbar)
        Me.panelButton.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panelButton.Location = New System.Drawing.Point(3, 3)
        Me.panelButton.Name = "panelButton"
        Me.panelButton.Size = New System.Drawing.Size(1028, 39)
        Me.panelButton.TabIndex = 0
        '
        'Toolbar
        '
        Me.Toolbar.Buttons.AddRange(New System.Windows.Forms.ToolBarButton() {Me.btnNew, Me.btnUpdate, Me.btnDelete, Me.ToolBarButton1, Me.btnPrint, Me.btnPrintMulti, Me.btnNext, Me.btnPrev, Me.btnFirst, Me.btnLast, Me.btnSaveAndNew, Me.btnSave, Me.btnCancel})
        Me.Toolbar.DropDownArrows = True
        Me.Toolbar.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Toolbar.ImageList = Me.imgListToolbox
        Me.Toolbar.Location = New System.Drawing.Point(0, 0)
        Me.Toolbar.Name = "Toolbar"
        Me.Toolbar.ShowToolTips = True
        Me.Toolbar.Size = New System.Drawing.Size(1028, 45)
        Me.Toolbar.TabIndex = 3
        '
        'btnNew
        '
        Me.btnNew.ImageIndex = 0
        Me.btnNew.Name = "btnNew"
        Me.btnNew.Text = "New"
        '
        'btnUpdate
        '
        Me.btnUpdate.ImageIndex = 6
        Me.btnUpdate.Name = "btnUpdate"
        Me.btnUpdate.Text = "Update"
        '
        'btnDelete
        '
        Me.btnDelete.ImageIndex = 3
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Text = "Delete"
        '
        'ToolBarButton1
        '
        Me.ToolBarButton1.ImageIndex = 16
        Me.ToolBarButton1.Name = "ToolBarButton1"
        Me.ToolBarButton1.Text = "Clear Data"
        Me.ToolBarButton1.ToolTipText = "Clear Data"
        '
        'btnPrint
        '
        Me.btnPrint.ImageIndex = 14
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Text = "Print Badge"
        '
        'btnPrintMulti
        '
        Me.btnPrintMulti.ImageIndex = 15
        Me.btnPrintMulti.Name = "btnPrintMulti"
        Me.btnPrintMulti.Text = "Print Multi Badge"
        Me.btnPrintMulti.Visible = False
        '
        'btnNext
        '
        Me.btnNext.ImageIndex = 9
        Me.btnNext.Name = "btnNext"
        Me.btnNext.Text = "Next"
        '
        'btnPrev
        '
        Me.btnPrev.ImageIndex = 12
        Me.btnPrev.Name = "btnPrev"
        Me.btnPrev.Text = "Prev"
        '
        'btnFirst
        '
        Me.btnFirst.ImageIndex = 10
        Me.btnFirst.Name = "btnFirst"
        Me.btnFirst.Text = "First"
        '
        'btnLast
        '
        Me.btnLast.ImageIndex = 11
        Me.btnLast.Name = "btnLast"
        Me.btnLast.Text = "Last"
        '
        'btnSaveAndNew
        '
        Me.btnSaveAndNew.ImageIndex = 8
        Me.btnSaveAndNew.Name = "btnSaveAndNew"
        Me.btnSaveAndNew.Text = "Save + New"
        Me.btnSaveAndNew.Visible = False
        '
        'btnSave
        '
        Me.btnSave.ImageIndex = 7
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Text = "Save"
        Me.btnSave.Visible = False
        '
        'btnCancel
        '
        Me.btnCancel.ImageIndex = 1
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.Visible = False
        '
        'imgListToolbox
        '
        Me.imgListToolbox.ImageStream = CType(resources.GetObject("imgListToolbox.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imgListToolbox.TransparentColor = System.Drawing.Color.FromArgb(CType(CType(207, Byte), Integer), CType(CType(221, Byte), Integer), CType(CType(238, Byte), Integer))
        For intBlank As Integer = 0 To 16 : Me.imgListToolbox.Images.Add(New System.Drawing.Bitmap(16, 16)) : Next ' blank images: the image stream is not in the .resx on Mono
        Me.imgListToolbox.Images.SetKeyName(0, "icon_Tambah.gif")
        Me.imgListToolbox.Images.SetKeyName(1, "Icon_Cancel.bmp")
        Me.imgListToolbox.Images.SetKeyName(2, "Icon_GO02.bmp")
        Me.imgListToolbox.Images.SetKeyName(3, "icon_Hapus.gif")
        Me.imgListToolbox.Images.SetKeyName(4, "icon_keluar.bmp")
        Me.imgListToolbox.Images.SetKeyName(5, "icon_LookupTanpaTangan.gif")
        Me.imgListToolbox.Images.SetKeyName(6, "icon_Rubah.gif")
        Me.imgListToolbox.Images.SetKeyName(7, "Icon_Simpan.bmp")
        Me.imgListToolbox.Images.SetKeyName(8, "icon_simpanTambah.bmp")
        Me.imgListToolbox.Images.SetKeyName(9, "button_blue_ffw.ico")
        Me.imgListToolbox.Images.SetKeyName(10, "button_blue_first.ico")
        Me.imgListToolbox.Images.SetKeyName(11, "button_blue_last.ico")
        Me.imgListToolbox.Images.SetKeyName(12, "button_blue_rew.ico")
        Me.imgListToolbox.Images.SetKeyName(13, "Button Refresh.ico")
        Me.imgListToolbox.Images.SetKeyName(14, "PRINTER2.ICO")
        Me.imgListToolbox.Images.SetKeyName(15, "printer.png")
        Me.imgListToolbox.Images.SetKeyName(16, "eraser2.png")
        '
        'mnuRecord
        '
        Me.MainMenu.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuRecord})
        Me.mnuRecord.Index = 0
        Me.mnuRecord.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuRecNew, Me.mnuRecUpdate, Me.mnuRecSaveNew, Me.mnuRecSave, Me.MenuItem5, Me.mnuRecDelete, Me.mnuRecCancel, Me.MenuItem8, Me.MenuItem9, Me.MenuItem10, Me.MenuItem11, Me.mnuRecRefresh, Me.MenuItem13, Me.mnuRecFirst, Me.mnuRecPrev, Me.mnuRecNext, Me.mnuRecLast})
        Me.mnuRecord.Text = "&Record"
        Me.mnuRecord.Visible = False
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
        Me.MenuItem8.Text = "-"
        Me.MenuItem8.Visible = False
        '
        'MenuItem9
        '
        Me.MenuItem9.Index = 8
        Me.MenuItem9.Text = "&Print"
        Me.MenuItem9.Visible = False
        '
        'MenuItem10
        '
        Me.MenuItem10.Index = 9
        Me.MenuItem10.Text = "&Filter"
        Me.MenuItem10.Visible = False
        '
        'MenuItem11
        '
        Me.MenuItem11.Index = 10
        Me.MenuItem11.Text = "-"
        Me.MenuItem11.Visible = False
        '
        'mnuRecRefresh
        '
        Me.mnuRecRefresh.Index = 11
        Me.mnuRecRefresh.Shortcut = System.Windows.Forms.Shortcut.F5
        Me.mnuRecRefresh.Text = "&Refresh"
        Me.mnuRecRefresh.Visible = False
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
        'mnuFunction
        '
        Me.mnuFunction.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuItemShowDuplicate, Me.mnuItemShowAllData})
        Me.mnuFunction.Name = "mnuFunction"
        Me.mnuFunction.Size = New System.Drawing.Size(184, 48)
        '
        'mnuItemShowDuplicate
        '
        Me.mnuItemShowDuplicate.Name = "mnuItemShowDuplicate"
        Me.mnuItemShowDuplicate.Size = New System.Drawing.Size(183, 22)
        Me.mnuItemShowDuplicate.Text = "Show &Duplicate Data"
        '
        'mnuItemShowAllData
        '
        Me.mnuItemShowAllData.Name = "mnuItemShowAllData"
        Me.mnuItemShowAllData.Size = New System.Drawing.Size(183, 22)
        Me.mnuItemShowAllData.Text = "Show &All Data"
        '
        'frmEmployeeEvdaTor
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(1034, 741)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmEmployeeEvdaTor"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = Me.strFormName
        Me.TableLayoutPanel1.ResumeLayout(False)
        CType(Me.tabMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabMain.ResumeLayout(False)
        Me.tabData.ResumeLayout(False)
        Me.TableLayoutPanel3.ResumeLayout(False)
        Me.panelSearching.ResumeLayout(False)
        Me.panelSearching.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.panelDtg.ResumeLayout(False)
        CType(Me.dtgHeader, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabDetail.ResumeLayout(False)
        Me.tabDetail.PerformLayout()
        Me.panelWebcam.ResumeLayout(False)
        Me.panelWebcam.PerformLayout()
        CType(Me.pictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgEmployee, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabInformationDetail.ResumeLayout(False)
        Me.panelInformationDetailData.ResumeLayout(False)
        Me.panelInformationDetailData.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.gbListAEI.ResumeLayout(False)
        Me.gbListAEI.PerformLayout()
        Me.gbListBCEI.ResumeLayout(False)
        Me.gbListBCEI.PerformLayout()
        Me.gbMaritalStatus.ResumeLayout(False)
        Me.gbMaritalStatus.PerformLayout()
        Me.gbStatus.ResumeLayout(False)
        Me.gbStatus.PerformLayout()
        Me.pnlImage.ResumeLayout(False)
        Me.pnlImage.PerformLayout()
        CType(Me.imgEmployee2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.imgSignature, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel8.ResumeLayout(False)
        Me.Panel8.PerformLayout()
        Me.panelLoadData.ResumeLayout(False)
        Me.panelLoadData.PerformLayout()
        Me.panelInformationDetailLogin.ResumeLayout(False)
        Me.panelInformationDetailLogin.PerformLayout()
        Me.tabI9.ResumeLayout(False)
        Me.pnlI9Main.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        CType(Me.tabMainI9, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabMainI9.ResumeLayout(False)
        Me.tabSection1.ResumeLayout(False)
        Me.tabSection1.PerformLayout()
        Me.pnlAlien2.ResumeLayout(False)
        Me.pnlAlien2.PerformLayout()
        CType(Me.imgSignatureI9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgPreparerSignature, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabSection2.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        CType(Me.imgEmployerSignatureSection2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbListBC.ResumeLayout(False)
        Me.gbListBC.PerformLayout()
        Me.gbListA.ResumeLayout(False)
        Me.gbListA.PerformLayout()
        Me.tabSection3.ResumeLayout(False)
        Me.tabSection3.PerformLayout()
        CType(Me.imgEmployerSignatureSection3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabListA.ResumeLayout(False)
        Me.panelListAAttachment.ResumeLayout(False)
        Me.gbDocA.ResumeLayout(False)
        CType(Me.imgDocA5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgDocA4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgDocA3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgDocA2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgDocA1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        CType(Me.pictureBox1A, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabListBC.ResumeLayout(False)
        Me.panelListBCAttachment.ResumeLayout(False)
        Me.gbDocBC.ResumeLayout(False)
        CType(Me.imgDocBC5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgDocBC4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgDocBC3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgDocBC2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgDocBC1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel7.ResumeLayout(False)
        Me.Panel7.PerformLayout()
        CType(Me.PictureBox1BC, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.tabW4.ResumeLayout(False)
        Me.pnlW4Main.ResumeLayout(False)
        CType(Me.tabMainW4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabMainW4.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        CType(Me.imgSignatureW4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel6.ResumeLayout(False)
        Me.Panel6.PerformLayout()
        Me.tabComments.ResumeLayout(False)
        CType(Me.dtgEmployeeComment, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gridViewEmployeeComment, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabTraining.ResumeLayout(False)
        CType(Me.dtgEmployeeTraining, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gridViewEmployeeTraining, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.repETTaskGroup, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.repETdtmBeginDate.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.repETdtmBeginDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.repETdtmExpiredDate.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.repETdtmExpiredDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.repETTrainer, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabPrintBadgeHistory.ResumeLayout(False)
        CType(Me.dtgEmployeePrintBadgeHistory, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gridViewEmployeePrintBadgeHistory, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panelButton.ResumeLayout(False)
        Me.panelButton.PerformLayout()
        Me.mnuFunction.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
