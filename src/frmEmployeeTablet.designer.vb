<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEmployeeTablet
    Inherits DevExpress.XtraEditors.XtraForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmEmployeeTablet))
        Me.pnlTop = New DevExpress.XtraEditors.PanelControl()
        Me.btnExportToBadgeOnline = New DevExpress.XtraEditors.SimpleButton()
        Me.btnArchive = New DevExpress.XtraEditors.SimpleButton()
        Me.btnNew = New DevExpress.XtraEditors.SimpleButton()
        Me.btnSync = New DevExpress.XtraEditors.SimpleButton()
        Me.btnSetup = New DevExpress.XtraEditors.SimpleButton()
        Me.pnlMain = New DevExpress.XtraEditors.PanelControl()
        Me.dtgOverview = New DevExpress.XtraGrid.GridControl()
        Me.gridView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.BadgeID = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.EmpID = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.FirstName = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.MiddleName = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.LastName = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.CreatedOn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Exported = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemCheckEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit()
        Me.pnlHeader = New DevExpress.XtraEditors.PanelControl()
        Me.btnClose = New DevExpress.XtraEditors.SimpleButton()
        Me.PictureEdit1 = New DevExpress.XtraEditors.PictureEdit()
        Me.alert = New DevExpress.XtraBars.Alerter.AlertControl(Me.components)
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.txtFilter = New DevExpress.XtraEditors.TextEdit()
        Me.rbNotSent = New System.Windows.Forms.RadioButton()
        Me.rbSent = New System.Windows.Forms.RadioButton()
        Me.rbAll = New System.Windows.Forms.RadioButton()
        Me.gbRadioButton = New System.Windows.Forms.GroupBox()
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl()
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl()
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.btnCheckUpdate = New DevExpress.XtraEditors.SimpleButton()
        Me.lblTotalData = New DevExpress.XtraEditors.LabelControl()
        CType(Me.pnlTop, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlTop.SuspendLayout()
        CType(Me.pnlMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlMain.SuspendLayout()
        CType(Me.dtgOverview, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gridView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCheckEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pnlHeader, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlHeader.SuspendLayout()
        CType(Me.PictureEdit1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFilter.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbRadioButton.SuspendLayout()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl1.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlTop
        '
        Me.pnlTop.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlTop.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.pnlTop.Controls.Add(Me.btnExportToBadgeOnline)
        Me.pnlTop.Controls.Add(Me.btnArchive)
        Me.pnlTop.Controls.Add(Me.btnNew)
        Me.pnlTop.Controls.Add(Me.btnSync)
        Me.pnlTop.Controls.Add(Me.btnSetup)
        Me.pnlTop.Location = New System.Drawing.Point(12, 114)
        Me.pnlTop.Name = "pnlTop"
        Me.pnlTop.Size = New System.Drawing.Size(612, 88)
        Me.pnlTop.TabIndex = 0
        '
        'btnExportToBadgeOnline
        '
        Me.btnExportToBadgeOnline.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.btnExportToBadgeOnline.Appearance.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold)
        Me.btnExportToBadgeOnline.Appearance.Options.UseFont = True
        Me.btnExportToBadgeOnline.Image = CType(resources.GetObject("btnExportToBadgeOnline.Image"), System.Drawing.Image)
        Me.btnExportToBadgeOnline.ImageLocation = DevExpress.XtraEditors.ImageLocation.TopCenter
        Me.btnExportToBadgeOnline.Location = New System.Drawing.Point(395, 4)
        Me.btnExportToBadgeOnline.Name = "btnExportToBadgeOnline"
        Me.btnExportToBadgeOnline.Size = New System.Drawing.Size(100, 80)
        Me.btnExportToBadgeOnline.TabIndex = 5
        Me.btnExportToBadgeOnline.Text = "Export"
        Me.btnExportToBadgeOnline.Visible = False
        '
        'btnArchive
        '
        Me.btnArchive.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.btnArchive.Appearance.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold)
        Me.btnArchive.Appearance.Options.UseFont = True
        Me.btnArchive.Image = CType(resources.GetObject("btnArchive.Image"), System.Drawing.Image)
        Me.btnArchive.ImageLocation = DevExpress.XtraEditors.ImageLocation.TopCenter
        Me.btnArchive.Location = New System.Drawing.Point(183, 3)
        Me.btnArchive.Name = "btnArchive"
        Me.btnArchive.Size = New System.Drawing.Size(100, 80)
        Me.btnArchive.TabIndex = 4
        Me.btnArchive.Text = "Archive"
        Me.btnArchive.Visible = False
        '
        'btnNew
        '
        Me.btnNew.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.btnNew.Appearance.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold)
        Me.btnNew.Appearance.Options.UseFont = True
        Me.btnNew.Image = CType(resources.GetObject("btnNew.Image"), System.Drawing.Image)
        Me.btnNew.ImageLocation = DevExpress.XtraEditors.ImageLocation.TopCenter
        Me.btnNew.Location = New System.Drawing.Point(11, 4)
        Me.btnNew.Name = "btnNew"
        Me.btnNew.Size = New System.Drawing.Size(100, 80)
        Me.btnNew.TabIndex = 3
        Me.btnNew.Text = "Add New"
        '
        'btnSync
        '
        Me.btnSync.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.btnSync.Appearance.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold)
        Me.btnSync.Appearance.Options.UseFont = True
        Me.btnSync.Image = CType(resources.GetObject("btnSync.Image"), System.Drawing.Image)
        Me.btnSync.ImageLocation = DevExpress.XtraEditors.ImageLocation.TopCenter
        Me.btnSync.Location = New System.Drawing.Point(289, 3)
        Me.btnSync.Name = "btnSync"
        Me.btnSync.Size = New System.Drawing.Size(100, 80)
        Me.btnSync.TabIndex = 2
        Me.btnSync.Text = "Sync"
        Me.btnSync.Visible = False
        '
        'btnSetup
        '
        Me.btnSetup.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.btnSetup.Appearance.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold)
        Me.btnSetup.Appearance.Options.UseFont = True
        Me.btnSetup.Image = CType(resources.GetObject("btnSetup.Image"), System.Drawing.Image)
        Me.btnSetup.ImageLocation = DevExpress.XtraEditors.ImageLocation.TopCenter
        Me.btnSetup.Location = New System.Drawing.Point(501, 4)
        Me.btnSetup.Name = "btnSetup"
        Me.btnSetup.Size = New System.Drawing.Size(100, 80)
        Me.btnSetup.TabIndex = 1
        Me.btnSetup.Text = "Setup"
        '
        'pnlMain
        '
        Me.pnlMain.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlMain.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.pnlMain.Controls.Add(Me.dtgOverview)
        Me.pnlMain.Location = New System.Drawing.Point(12, 247)
        Me.pnlMain.Name = "pnlMain"
        Me.pnlMain.Size = New System.Drawing.Size(612, 460)
        Me.pnlMain.TabIndex = 1
        '
        'dtgOverview
        '
        Me.dtgOverview.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dtgOverview.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.dtgOverview.Location = New System.Drawing.Point(2, 2)
        Me.dtgOverview.MainView = Me.gridView
        Me.dtgOverview.Name = "dtgOverview"
        Me.dtgOverview.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemCheckEdit1})
        Me.dtgOverview.Size = New System.Drawing.Size(608, 456)
        Me.dtgOverview.TabIndex = 0
        Me.dtgOverview.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.gridView})
        '
        'gridView
        '
        Me.gridView.ActiveFilterEnabled = False
        Me.gridView.Appearance.FilterCloseButton.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.gridView.Appearance.FilterCloseButton.Options.UseFont = True
        Me.gridView.Appearance.FilterPanel.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.gridView.Appearance.FilterPanel.Options.UseFont = True
        Me.gridView.Appearance.GroupPanel.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.gridView.Appearance.GroupPanel.Options.UseFont = True
        Me.gridView.Appearance.HeaderPanel.Font = New System.Drawing.Font("Tahoma", 17.0!)
        Me.gridView.Appearance.HeaderPanel.Options.UseFont = True
        Me.gridView.Appearance.Row.Font = New System.Drawing.Font("Tahoma", 20.0!)
        Me.gridView.Appearance.Row.Options.UseFont = True
        Me.gridView.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.BadgeID, Me.EmpID, Me.FirstName, Me.MiddleName, Me.LastName, Me.CreatedOn, Me.Exported})
        Me.gridView.GridControl = Me.dtgOverview
        Me.gridView.GroupPanelText = "Double click employee to edit"
        Me.gridView.Name = "gridView"
        Me.gridView.OptionsBehavior.AllowAddRows = DevExpress.Utils.DefaultBoolean.[False]
        Me.gridView.OptionsBehavior.AllowDeleteRows = DevExpress.Utils.DefaultBoolean.[False]
        Me.gridView.OptionsBehavior.Editable = False
        Me.gridView.OptionsFilter.AllowFilterEditor = False
        Me.gridView.OptionsView.ShowFilterPanelMode = DevExpress.XtraGrid.Views.Base.ShowFilterPanelMode.Never
        '
        'BadgeID
        '
        Me.BadgeID.Caption = "Badge ID"
        Me.BadgeID.FieldName = "BadgeID"
        Me.BadgeID.Name = "BadgeID"
        Me.BadgeID.OptionsColumn.ReadOnly = True
        Me.BadgeID.OptionsFilter.AutoFilterCondition = DevExpress.XtraGrid.Columns.AutoFilterCondition.Contains
        Me.BadgeID.Visible = True
        Me.BadgeID.VisibleIndex = 0
        '
        'EmpID
        '
        Me.EmpID.Caption = "Employee ID"
        Me.EmpID.FieldName = "EmpID"
        Me.EmpID.Name = "EmpID"
        Me.EmpID.OptionsColumn.ReadOnly = True
        Me.EmpID.OptionsFilter.AutoFilterCondition = DevExpress.XtraGrid.Columns.AutoFilterCondition.Contains
        Me.EmpID.Visible = True
        Me.EmpID.VisibleIndex = 1
        '
        'FirstName
        '
        Me.FirstName.Caption = "First Name"
        Me.FirstName.FieldName = "FirstName"
        Me.FirstName.Name = "FirstName"
        Me.FirstName.OptionsColumn.ReadOnly = True
        Me.FirstName.OptionsFilter.AutoFilterCondition = DevExpress.XtraGrid.Columns.AutoFilterCondition.Contains
        Me.FirstName.Visible = True
        Me.FirstName.VisibleIndex = 2
        '
        'MiddleName
        '
        Me.MiddleName.Caption = "Middle Name"
        Me.MiddleName.FieldName = "MiddleName"
        Me.MiddleName.Name = "MiddleName"
        Me.MiddleName.OptionsColumn.ReadOnly = True
        Me.MiddleName.OptionsFilter.AutoFilterCondition = DevExpress.XtraGrid.Columns.AutoFilterCondition.Contains
        Me.MiddleName.Visible = True
        Me.MiddleName.VisibleIndex = 3
        '
        'LastName
        '
        Me.LastName.Caption = "Last Name"
        Me.LastName.FieldName = "LastName"
        Me.LastName.Name = "LastName"
        Me.LastName.OptionsColumn.ReadOnly = True
        Me.LastName.OptionsFilter.AutoFilterCondition = DevExpress.XtraGrid.Columns.AutoFilterCondition.Contains
        Me.LastName.Visible = True
        Me.LastName.VisibleIndex = 4
        '
        'CreatedOn
        '
        Me.CreatedOn.Caption = "Created On"
        Me.CreatedOn.FieldName = "CreatedOn"
        Me.CreatedOn.Name = "CreatedOn"
        Me.CreatedOn.OptionsColumn.ReadOnly = True
        Me.CreatedOn.OptionsFilter.AutoFilterCondition = DevExpress.XtraGrid.Columns.AutoFilterCondition.Contains
        Me.CreatedOn.Visible = True
        Me.CreatedOn.VisibleIndex = 5
        '
        'Exported
        '
        Me.Exported.AppearanceHeader.Options.UseTextOptions = True
        Me.Exported.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.Exported.Caption = "Sent"
        Me.Exported.ColumnEdit = Me.RepositoryItemCheckEdit1
        Me.Exported.FieldName = "bolExported"
        Me.Exported.Name = "Exported"
        Me.Exported.OptionsColumn.ReadOnly = True
        Me.Exported.UnboundType = DevExpress.Data.UnboundColumnType.[Boolean]
        Me.Exported.Visible = True
        Me.Exported.VisibleIndex = 6
        '
        'RepositoryItemCheckEdit1
        '
        Me.RepositoryItemCheckEdit1.AutoHeight = False
        Me.RepositoryItemCheckEdit1.Name = "RepositoryItemCheckEdit1"
        '
        'pnlHeader
        '
        Me.pnlHeader.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlHeader.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.pnlHeader.Controls.Add(Me.btnClose)
        Me.pnlHeader.Controls.Add(Me.PictureEdit1)
        Me.pnlHeader.Location = New System.Drawing.Point(12, 20)
        Me.pnlHeader.Name = "pnlHeader"
        Me.pnlHeader.Size = New System.Drawing.Size(612, 93)
        Me.pnlHeader.TabIndex = 2
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClose.Appearance.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold)
        Me.btnClose.Appearance.Options.UseFont = True
        Me.btnClose.Image = CType(resources.GetObject("btnClose.Image"), System.Drawing.Image)
        Me.btnClose.ImageLocation = DevExpress.XtraEditors.ImageLocation.TopCenter
        Me.btnClose.Location = New System.Drawing.Point(501, 7)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(100, 80)
        Me.btnClose.TabIndex = 3
        Me.btnClose.Text = "CLOSE"
        '
        'PictureEdit1
        '
        Me.PictureEdit1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PictureEdit1.EditValue = resources.GetObject("PictureEdit1.EditValue")
        Me.PictureEdit1.Location = New System.Drawing.Point(11, 7)
        Me.PictureEdit1.Name = "PictureEdit1"
        Me.PictureEdit1.Properties.AllowScrollOnMouseWheel = DevExpress.Utils.DefaultBoolean.[False]
        Me.PictureEdit1.Properties.AllowScrollViaMouseDrag = False
        Me.PictureEdit1.Properties.AllowZoomOnMouseWheel = DevExpress.Utils.DefaultBoolean.[False]
        Me.PictureEdit1.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.PictureEdit1.Properties.Appearance.Options.UseBackColor = True
        Me.PictureEdit1.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PictureEdit1.Properties.ReadOnly = True
        Me.PictureEdit1.Properties.SizeMode = DevExpress.XtraEditors.Controls.PictureSizeMode.Stretch
        Me.PictureEdit1.Size = New System.Drawing.Size(484, 80)
        Me.PictureEdit1.TabIndex = 0
        '
        'LabelControl1
        '
        Me.LabelControl1.Appearance.Font = New System.Drawing.Font("Tahoma", 16.0!)
        Me.LabelControl1.Location = New System.Drawing.Point(13, 213)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(137, 25)
        Me.LabelControl1.TabIndex = 5
        Me.LabelControl1.Text = "Quick Search :"
        '
        'txtFilter
        '
        Me.txtFilter.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtFilter.Location = New System.Drawing.Point(156, 211)
        Me.txtFilter.Name = "txtFilter"
        Me.txtFilter.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 16.0!)
        Me.txtFilter.Properties.Appearance.Options.UseFont = True
        Me.txtFilter.Properties.Appearance.Options.UseTextOptions = True
        Me.txtFilter.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.txtFilter.Size = New System.Drawing.Size(170, 32)
        Me.txtFilter.TabIndex = 4
        '
        'rbNotSent
        '
        Me.rbNotSent.AutoSize = True
        Me.rbNotSent.Font = New System.Drawing.Font("Tahoma", 14.0!, System.Drawing.FontStyle.Bold)
        Me.rbNotSent.Location = New System.Drawing.Point(6, 5)
        Me.rbNotSent.Name = "rbNotSent"
        Me.rbNotSent.Size = New System.Drawing.Size(127, 27)
        Me.rbNotSent.TabIndex = 6
        Me.rbNotSent.Text = "NOT SENT"
        Me.rbNotSent.UseVisualStyleBackColor = True
        Me.rbNotSent.Visible = False
        '
        'rbSent
        '
        Me.rbSent.AutoSize = True
        Me.rbSent.Font = New System.Drawing.Font("Tahoma", 14.0!, System.Drawing.FontStyle.Bold)
        Me.rbSent.Location = New System.Drawing.Point(139, 5)
        Me.rbSent.Name = "rbSent"
        Me.rbSent.Size = New System.Drawing.Size(79, 27)
        Me.rbSent.TabIndex = 7
        Me.rbSent.Text = "SENT"
        Me.rbSent.UseVisualStyleBackColor = True
        Me.rbSent.Visible = False
        '
        'rbAll
        '
        Me.rbAll.AutoSize = True
        Me.rbAll.Checked = True
        Me.rbAll.Font = New System.Drawing.Font("Tahoma", 14.0!, System.Drawing.FontStyle.Bold)
        Me.rbAll.Location = New System.Drawing.Point(224, 5)
        Me.rbAll.Name = "rbAll"
        Me.rbAll.Size = New System.Drawing.Size(63, 27)
        Me.rbAll.TabIndex = 8
        Me.rbAll.TabStop = True
        Me.rbAll.Text = "ALL"
        Me.rbAll.UseVisualStyleBackColor = True
        '
        'gbRadioButton
        '
        Me.gbRadioButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gbRadioButton.Controls.Add(Me.rbAll)
        Me.gbRadioButton.Controls.Add(Me.rbNotSent)
        Me.gbRadioButton.Controls.Add(Me.rbSent)
        Me.gbRadioButton.Location = New System.Drawing.Point(332, 208)
        Me.gbRadioButton.Name = "gbRadioButton"
        Me.gbRadioButton.Size = New System.Drawing.Size(292, 35)
        Me.gbRadioButton.TabIndex = 4
        Me.gbRadioButton.TabStop = False
        '
        'PanelControl1
        '
        Me.PanelControl1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PanelControl1.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl1.Controls.Add(Me.LabelControl2)
        Me.PanelControl1.Controls.Add(Me.ProgressBar1)
        Me.PanelControl1.Controls.Add(Me.btnCheckUpdate)
        Me.PanelControl1.Controls.Add(Me.lblTotalData)
        Me.PanelControl1.Location = New System.Drawing.Point(12, 706)
        Me.PanelControl1.Name = "PanelControl1"
        Me.PanelControl1.Size = New System.Drawing.Size(612, 33)
        Me.PanelControl1.TabIndex = 7
        '
        'LabelControl2
        '
        Me.LabelControl2.Appearance.Font = New System.Drawing.Font("Tahoma", 16.0!, System.Drawing.FontStyle.Bold)
        Me.LabelControl2.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.[Far]
        Me.LabelControl2.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl2.Location = New System.Drawing.Point(153, 5)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(53, 21)
        Me.LabelControl2.TabIndex = 8
        Me.LabelControl2.Text = "v 2.1"
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(262, 5)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(207, 23)
        Me.ProgressBar1.TabIndex = 49
        Me.ProgressBar1.Visible = False
        '
        'btnCheckUpdate
        '
        Me.btnCheckUpdate.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.btnCheckUpdate.Appearance.Options.UseFont = True
        Me.btnCheckUpdate.Image = CType(resources.GetObject("btnCheckUpdate.Image"), System.Drawing.Image)
        Me.btnCheckUpdate.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleLeft
        Me.btnCheckUpdate.Location = New System.Drawing.Point(3, 3)
        Me.btnCheckUpdate.Name = "btnCheckUpdate"
        Me.btnCheckUpdate.Size = New System.Drawing.Size(144, 27)
        Me.btnCheckUpdate.TabIndex = 39
        Me.btnCheckUpdate.Text = "Check for Update"
        '
        'lblTotalData
        '
        Me.lblTotalData.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblTotalData.Appearance.Font = New System.Drawing.Font("Tahoma", 16.0!, System.Drawing.FontStyle.Bold)
        Me.lblTotalData.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.[Far]
        Me.lblTotalData.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblTotalData.Location = New System.Drawing.Point(325, 3)
        Me.lblTotalData.Name = "lblTotalData"
        Me.lblTotalData.Size = New System.Drawing.Size(285, 25)
        Me.lblTotalData.TabIndex = 7
        Me.lblTotalData.Text = "Total Data : "
        '
        'frmEmployeeTablet
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(636, 741)
        Me.Controls.Add(Me.PanelControl1)
        Me.Controls.Add(Me.gbRadioButton)
        Me.Controls.Add(Me.LabelControl1)
        Me.Controls.Add(Me.pnlHeader)
        Me.Controls.Add(Me.txtFilter)
        Me.Controls.Add(Me.pnlMain)
        Me.Controls.Add(Me.pnlTop)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.LookAndFeel.SkinName = "Office 2010 Blue"
        Me.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Name = "frmEmployeeTablet"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Employee"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.pnlTop, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlTop.ResumeLayout(False)
        CType(Me.pnlMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlMain.ResumeLayout(False)
        CType(Me.dtgOverview, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gridView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCheckEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pnlHeader, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlHeader.ResumeLayout(False)
        CType(Me.PictureEdit1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFilter.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbRadioButton.ResumeLayout(False)
        Me.gbRadioButton.PerformLayout()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents pnlTop As DevExpress.XtraEditors.PanelControl
    Friend WithEvents pnlMain As DevExpress.XtraEditors.PanelControl
    Friend WithEvents dtgOverview As DevExpress.XtraGrid.GridControl
    Friend WithEvents gridView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents btnSetup As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnSync As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnNew As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents pnlHeader As DevExpress.XtraEditors.PanelControl
    Friend WithEvents PictureEdit1 As DevExpress.XtraEditors.PictureEdit
    Friend WithEvents btnClose As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents alert As DevExpress.XtraBars.Alerter.AlertControl
    Friend WithEvents BadgeID As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents EmpID As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents FirstName As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents MiddleName As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents LastName As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents CreatedOn As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtFilter As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Exported As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RepositoryItemCheckEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit
    Friend WithEvents rbNotSent As System.Windows.Forms.RadioButton
    Friend WithEvents rbSent As System.Windows.Forms.RadioButton
    Friend WithEvents rbAll As System.Windows.Forms.RadioButton
    Friend WithEvents gbRadioButton As System.Windows.Forms.GroupBox
    Friend WithEvents PanelControl1 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents lblTotalData As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btnArchive As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnExportToBadgeOnline As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnCheckUpdate As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl

End Class
