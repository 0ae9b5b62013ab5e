<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSetup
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSetup))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.pnlTop = New DevExpress.XtraEditors.PanelControl()
        Me.btnImportScript = New DevExpress.XtraEditors.SimpleButton()
        Me.btnImport = New DevExpress.XtraEditors.SimpleButton()
        Me.lblFormTitle = New DevExpress.XtraEditors.LabelControl()
        Me.btnSave = New DevExpress.XtraEditors.SimpleButton()
        Me.btnClose = New DevExpress.XtraEditors.SimpleButton()
        Me.pnlHeader = New DevExpress.XtraEditors.PanelControl()
        Me.PictureEdit1 = New DevExpress.XtraEditors.PictureEdit()
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl()
        Me.chkAllowDuplicateSSNo = New DevExpress.XtraEditors.CheckEdit()
        Me.chkHideH2A = New DevExpress.XtraEditors.CheckEdit()
        Me.LabelControl7 = New DevExpress.XtraEditors.LabelControl()
        Me.cmbDefaultPDF = New DevExpress.XtraEditors.LookUpEdit()
        Me.chkOpenPDF = New DevExpress.XtraEditors.CheckEdit()
        Me.txtCompanyNameOnline = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl()
        Me.txtDefaultCrew = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl()
        Me.cmbDefaultLanguage = New DevExpress.XtraEditors.LookUpEdit()
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl()
        Me.chkGenerateZ = New DevExpress.XtraEditors.CheckEdit()
        Me.cmbKeyboardPreference = New DevExpress.XtraEditors.LookUpEdit()
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl()
        Me.dgOverrideList = New System.Windows.Forms.DataGridView()
        Me.LinkCode = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.OverrideValue = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.txtArchiveDays = New DevExpress.XtraEditors.TextEdit()
        Me.chkIncludeI9 = New DevExpress.XtraEditors.CheckEdit()
        Me.txtOnlineFolder = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.alertControl = New DevExpress.XtraBars.Alerter.AlertControl(Me.components)
        CType(Me.pnlTop, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlTop.SuspendLayout()
        CType(Me.pnlHeader, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlHeader.SuspendLayout()
        CType(Me.PictureEdit1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl1.SuspendLayout()
        CType(Me.chkAllowDuplicateSSNo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkHideH2A.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbDefaultPDF.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkOpenPDF.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCompanyNameOnline.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDefaultCrew.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbDefaultLanguage.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkGenerateZ.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbKeyboardPreference.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgOverrideList, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtArchiveDays.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkIncludeI9.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtOnlineFolder.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pnlTop
        '
        Me.pnlTop.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlTop.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.pnlTop.Controls.Add(Me.btnImportScript)
        Me.pnlTop.Controls.Add(Me.btnImport)
        Me.pnlTop.Controls.Add(Me.lblFormTitle)
        Me.pnlTop.Controls.Add(Me.btnSave)
        Me.pnlTop.Controls.Add(Me.btnClose)
        Me.pnlTop.Location = New System.Drawing.Point(10, 71)
        Me.pnlTop.Name = "pnlTop"
        Me.pnlTop.Size = New System.Drawing.Size(580, 57)
        Me.pnlTop.TabIndex = 0
        '
        'btnImportScript
        '
        Me.btnImportScript.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnImportScript.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.btnImportScript.Appearance.Options.UseFont = True
        Me.btnImportScript.ImageOptions.Image = CType(resources.GetObject("btnImportScript.ImageOptions.Image"), System.Drawing.Image)
        Me.btnImportScript.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleLeft
        Me.btnImportScript.Location = New System.Drawing.Point(176, 5)
        Me.btnImportScript.Name = "btnImportScript"
        Me.btnImportScript.Size = New System.Drawing.Size(85, 47)
        Me.btnImportScript.TabIndex = 38
        Me.btnImportScript.Text = "Import Script"
        Me.btnImportScript.Visible = False
        '
        'btnImport
        '
        Me.btnImport.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnImport.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.btnImport.Appearance.Options.UseFont = True
        Me.btnImport.ImageOptions.Image = CType(resources.GetObject("btnImport.ImageOptions.Image"), System.Drawing.Image)
        Me.btnImport.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleLeft
        Me.btnImport.Location = New System.Drawing.Point(267, 5)
        Me.btnImport.Name = "btnImport"
        Me.btnImport.Size = New System.Drawing.Size(123, 47)
        Me.btnImport.TabIndex = 37
        Me.btnImport.Text = "Import Custom Doc"
        Me.btnImport.Visible = False
        '
        'lblFormTitle
        '
        Me.lblFormTitle.Appearance.Font = New System.Drawing.Font("Tahoma", 20.0!, System.Drawing.FontStyle.Bold)
        Me.lblFormTitle.Appearance.Options.UseFont = True
        Me.lblFormTitle.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblFormTitle.Location = New System.Drawing.Point(9, 3)
        Me.lblFormTitle.Name = "lblFormTitle"
        Me.lblFormTitle.Size = New System.Drawing.Size(161, 49)
        Me.lblFormTitle.TabIndex = 3
        Me.lblFormTitle.Text = "Setup"
        '
        'btnSave
        '
        Me.btnSave.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.btnSave.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.btnSave.Appearance.Options.UseFont = True
        Me.btnSave.ImageOptions.Image = CType(resources.GetObject("btnSave.ImageOptions.Image"), System.Drawing.Image)
        Me.btnSave.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleLeft
        Me.btnSave.Location = New System.Drawing.Point(487, 5)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(85, 47)
        Me.btnSave.TabIndex = 2
        Me.btnSave.Text = "Save"
        '
        'btnClose
        '
        Me.btnClose.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.btnClose.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.btnClose.Appearance.Options.UseFont = True
        Me.btnClose.ImageOptions.Image = CType(resources.GetObject("btnClose.ImageOptions.Image"), System.Drawing.Image)
        Me.btnClose.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleLeft
        Me.btnClose.Location = New System.Drawing.Point(396, 5)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(85, 47)
        Me.btnClose.TabIndex = 1
        Me.btnClose.Text = "Close"
        '
        'pnlHeader
        '
        Me.pnlHeader.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlHeader.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.pnlHeader.Controls.Add(Me.PictureEdit1)
        Me.pnlHeader.Location = New System.Drawing.Point(10, 12)
        Me.pnlHeader.Name = "pnlHeader"
        Me.pnlHeader.Size = New System.Drawing.Size(580, 55)
        Me.pnlHeader.TabIndex = 2
        '
        'PictureEdit1
        '
        Me.PictureEdit1.EditValue = CType(resources.GetObject("PictureEdit1.EditValue"), Object)
        Me.PictureEdit1.Location = New System.Drawing.Point(7, 2)
        Me.PictureEdit1.Name = "PictureEdit1"
        Me.PictureEdit1.Properties.AllowScrollOnMouseWheel = DevExpress.Utils.DefaultBoolean.[False]
        Me.PictureEdit1.Properties.AllowZoomOnMouseWheel = DevExpress.Utils.DefaultBoolean.[False]
        Me.PictureEdit1.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.PictureEdit1.Properties.Appearance.Options.UseBackColor = True
        Me.PictureEdit1.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PictureEdit1.Properties.SizeMode = DevExpress.XtraEditors.Controls.PictureSizeMode.Stretch
        Me.PictureEdit1.Size = New System.Drawing.Size(464, 50)
        Me.PictureEdit1.TabIndex = 4
        '
        'PanelControl1
        '
        Me.PanelControl1.Controls.Add(Me.chkAllowDuplicateSSNo)
        Me.PanelControl1.Controls.Add(Me.chkHideH2A)
        Me.PanelControl1.Controls.Add(Me.LabelControl7)
        Me.PanelControl1.Controls.Add(Me.cmbDefaultPDF)
        Me.PanelControl1.Controls.Add(Me.chkOpenPDF)
        Me.PanelControl1.Controls.Add(Me.txtCompanyNameOnline)
        Me.PanelControl1.Controls.Add(Me.LabelControl6)
        Me.PanelControl1.Controls.Add(Me.txtDefaultCrew)
        Me.PanelControl1.Controls.Add(Me.LabelControl5)
        Me.PanelControl1.Controls.Add(Me.cmbDefaultLanguage)
        Me.PanelControl1.Controls.Add(Me.LabelControl4)
        Me.PanelControl1.Controls.Add(Me.chkGenerateZ)
        Me.PanelControl1.Controls.Add(Me.cmbKeyboardPreference)
        Me.PanelControl1.Controls.Add(Me.LabelControl3)
        Me.PanelControl1.Controls.Add(Me.dgOverrideList)
        Me.PanelControl1.Controls.Add(Me.txtArchiveDays)
        Me.PanelControl1.Controls.Add(Me.chkIncludeI9)
        Me.PanelControl1.Controls.Add(Me.txtOnlineFolder)
        Me.PanelControl1.Controls.Add(Me.LabelControl2)
        Me.PanelControl1.Controls.Add(Me.LabelControl1)
        Me.PanelControl1.Location = New System.Drawing.Point(10, 134)
        Me.PanelControl1.Name = "PanelControl1"
        Me.PanelControl1.Size = New System.Drawing.Size(580, 477)
        Me.PanelControl1.TabIndex = 3
        '
        'chkAllowDuplicateSSNo
        '
        Me.chkAllowDuplicateSSNo.Location = New System.Drawing.Point(288, 327)
        Me.chkAllowDuplicateSSNo.Name = "chkAllowDuplicateSSNo"
        Me.chkAllowDuplicateSSNo.Properties.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkAllowDuplicateSSNo.Properties.Appearance.Options.UseFont = True
        Me.chkAllowDuplicateSSNo.Properties.Caption = "Allow duplicate SS#"
        Me.chkAllowDuplicateSSNo.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Standard
        Me.chkAllowDuplicateSSNo.Properties.GlyphAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.chkAllowDuplicateSSNo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkAllowDuplicateSSNo.Size = New System.Drawing.Size(261, 33)
        Me.chkAllowDuplicateSSNo.TabIndex = 49
        '
        'chkHideH2A
        '
        Me.chkHideH2A.Location = New System.Drawing.Point(11, 327)
        Me.chkHideH2A.Name = "chkHideH2A"
        Me.chkHideH2A.Properties.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkHideH2A.Properties.Appearance.Options.UseFont = True
        Me.chkHideH2A.Properties.Caption = "Hide H2A"
        Me.chkHideH2A.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Standard
        Me.chkHideH2A.Properties.GlyphAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.chkHideH2A.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkHideH2A.Size = New System.Drawing.Size(149, 33)
        Me.chkHideH2A.TabIndex = 48
        '
        'LabelControl7
        '
        Me.LabelControl7.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!)
        Me.LabelControl7.Appearance.Options.UseFont = True
        Me.LabelControl7.Location = New System.Drawing.Point(356, 253)
        Me.LabelControl7.Name = "LabelControl7"
        Me.LabelControl7.Size = New System.Drawing.Size(129, 29)
        Me.LabelControl7.TabIndex = 47
        Me.LabelControl7.Text = "Default PDF"
        '
        'cmbDefaultPDF
        '
        Me.cmbDefaultPDF.Location = New System.Drawing.Point(356, 287)
        Me.cmbDefaultPDF.Name = "cmbDefaultPDF"
        Me.cmbDefaultPDF.Properties.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!)
        Me.cmbDefaultPDF.Properties.Appearance.Options.UseFont = True
        Me.cmbDefaultPDF.Properties.Appearance.Options.UseTextOptions = True
        Me.cmbDefaultPDF.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.cmbDefaultPDF.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!)
        Me.cmbDefaultPDF.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbDefaultPDF.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbDefaultPDF.Properties.DropDownRows = 50
        Me.cmbDefaultPDF.Properties.NullText = ""
        Me.cmbDefaultPDF.Size = New System.Drawing.Size(193, 36)
        Me.cmbDefaultPDF.TabIndex = 46
        '
        'chkOpenPDF
        '
        Me.chkOpenPDF.Location = New System.Drawing.Point(9, 288)
        Me.chkOpenPDF.Name = "chkOpenPDF"
        Me.chkOpenPDF.Properties.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkOpenPDF.Properties.Appearance.Options.UseFont = True
        Me.chkOpenPDF.Properties.Caption = "Open PDF after Save Data"
        Me.chkOpenPDF.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Standard
        Me.chkOpenPDF.Properties.GlyphAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.chkOpenPDF.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkOpenPDF.Size = New System.Drawing.Size(331, 33)
        Me.chkOpenPDF.TabIndex = 45
        '
        'txtCompanyNameOnline
        '
        Me.txtCompanyNameOnline.Location = New System.Drawing.Point(267, 116)
        Me.txtCompanyNameOnline.Name = "txtCompanyNameOnline"
        Me.txtCompanyNameOnline.Properties.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 24.0!)
        Me.txtCompanyNameOnline.Properties.Appearance.Options.UseFont = True
        Me.txtCompanyNameOnline.Properties.Appearance.Options.UseTextOptions = True
        Me.txtCompanyNameOnline.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.txtCompanyNameOnline.Size = New System.Drawing.Size(282, 44)
        Me.txtCompanyNameOnline.TabIndex = 7
        '
        'LabelControl6
        '
        Me.LabelControl6.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!)
        Me.LabelControl6.Appearance.Options.UseFont = True
        Me.LabelControl6.Location = New System.Drawing.Point(256, 81)
        Me.LabelControl6.Name = "LabelControl6"
        Me.LabelControl6.Size = New System.Drawing.Size(257, 29)
        Me.LabelControl6.TabIndex = 44
        Me.LabelControl6.Text = "Badge Online Company"
        '
        'txtDefaultCrew
        '
        Me.txtDefaultCrew.Location = New System.Drawing.Point(162, 238)
        Me.txtDefaultCrew.Name = "txtDefaultCrew"
        Me.txtDefaultCrew.Properties.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 24.0!)
        Me.txtDefaultCrew.Properties.Appearance.Options.UseFont = True
        Me.txtDefaultCrew.Properties.Appearance.Options.UseTextOptions = True
        Me.txtDefaultCrew.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.txtDefaultCrew.Size = New System.Drawing.Size(178, 44)
        Me.txtDefaultCrew.TabIndex = 43
        '
        'LabelControl5
        '
        Me.LabelControl5.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!)
        Me.LabelControl5.Appearance.Options.UseFont = True
        Me.LabelControl5.Location = New System.Drawing.Point(9, 241)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(138, 29)
        Me.LabelControl5.TabIndex = 42
        Me.LabelControl5.Text = "Default Crew"
        '
        'cmbDefaultLanguage
        '
        Me.cmbDefaultLanguage.Location = New System.Drawing.Point(356, 196)
        Me.cmbDefaultLanguage.Name = "cmbDefaultLanguage"
        Me.cmbDefaultLanguage.Properties.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!)
        Me.cmbDefaultLanguage.Properties.Appearance.Options.UseFont = True
        Me.cmbDefaultLanguage.Properties.Appearance.Options.UseTextOptions = True
        Me.cmbDefaultLanguage.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.cmbDefaultLanguage.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!)
        Me.cmbDefaultLanguage.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbDefaultLanguage.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbDefaultLanguage.Properties.DropDownRows = 50
        Me.cmbDefaultLanguage.Properties.NullText = ""
        Me.cmbDefaultLanguage.Size = New System.Drawing.Size(193, 36)
        Me.cmbDefaultLanguage.TabIndex = 41
        '
        'LabelControl4
        '
        Me.LabelControl4.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.0!)
        Me.LabelControl4.Appearance.Options.UseFont = True
        Me.LabelControl4.Location = New System.Drawing.Point(9, 199)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(331, 25)
        Me.LabelControl4.TabIndex = 40
        Me.LabelControl4.Text = "Default Language For Custom Doc"
        '
        'chkGenerateZ
        '
        Me.chkGenerateZ.Location = New System.Drawing.Point(218, 160)
        Me.chkGenerateZ.Name = "chkGenerateZ"
        Me.chkGenerateZ.Properties.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkGenerateZ.Properties.Appearance.Options.UseFont = True
        Me.chkGenerateZ.Properties.Caption = "Generate Z in front of Emp#"
        Me.chkGenerateZ.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Standard
        Me.chkGenerateZ.Properties.GlyphAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.chkGenerateZ.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkGenerateZ.Size = New System.Drawing.Size(331, 33)
        Me.chkGenerateZ.TabIndex = 39
        '
        'cmbKeyboardPreference
        '
        Me.cmbKeyboardPreference.Location = New System.Drawing.Point(288, 37)
        Me.cmbKeyboardPreference.Name = "cmbKeyboardPreference"
        Me.cmbKeyboardPreference.Properties.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!)
        Me.cmbKeyboardPreference.Properties.Appearance.Options.UseFont = True
        Me.cmbKeyboardPreference.Properties.Appearance.Options.UseTextOptions = True
        Me.cmbKeyboardPreference.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.cmbKeyboardPreference.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!)
        Me.cmbKeyboardPreference.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbKeyboardPreference.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbKeyboardPreference.Properties.DropDownRows = 50
        Me.cmbKeyboardPreference.Properties.NullText = ""
        Me.cmbKeyboardPreference.Size = New System.Drawing.Size(193, 36)
        Me.cmbKeyboardPreference.TabIndex = 38
        '
        'LabelControl3
        '
        Me.LabelControl3.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!)
        Me.LabelControl3.Appearance.Options.UseFont = True
        Me.LabelControl3.Location = New System.Drawing.Point(280, 6)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(229, 29)
        Me.LabelControl3.TabIndex = 37
        Me.LabelControl3.Text = "Keyboard Preference"
        '
        'dgOverrideList
        '
        Me.dgOverrideList.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgOverrideList.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.LinkCode, Me.OverrideValue})
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Tahoma", 8.25!)
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(31, Byte), Integer), CType(CType(53, Byte), Integer))
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgOverrideList.DefaultCellStyle = DataGridViewCellStyle1
        Me.dgOverrideList.Location = New System.Drawing.Point(9, 408)
        Me.dgOverrideList.Name = "dgOverrideList"
        Me.dgOverrideList.Size = New System.Drawing.Size(563, 61)
        Me.dgOverrideList.TabIndex = 36
        '
        'LinkCode
        '
        Me.LinkCode.DataPropertyName = "LinkCode"
        Me.LinkCode.HeaderText = "Link Value"
        Me.LinkCode.Name = "LinkCode"
        Me.LinkCode.Width = 200
        '
        'OverrideValue
        '
        Me.OverrideValue.DataPropertyName = "OverrideValue"
        Me.OverrideValue.HeaderText = "Override"
        Me.OverrideValue.Name = "OverrideValue"
        Me.OverrideValue.Width = 200
        '
        'txtArchiveDays
        '
        Me.txtArchiveDays.Location = New System.Drawing.Point(19, 35)
        Me.txtArchiveDays.Name = "txtArchiveDays"
        Me.txtArchiveDays.Properties.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 22.0!)
        Me.txtArchiveDays.Properties.Appearance.Options.UseFont = True
        Me.txtArchiveDays.Properties.Appearance.Options.UseTextOptions = True
        Me.txtArchiveDays.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.txtArchiveDays.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.txtArchiveDays.Size = New System.Drawing.Size(118, 40)
        Me.txtArchiveDays.TabIndex = 35
        '
        'chkIncludeI9
        '
        Me.chkIncludeI9.Location = New System.Drawing.Point(7, 160)
        Me.chkIncludeI9.Name = "chkIncludeI9"
        Me.chkIncludeI9.Properties.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkIncludeI9.Properties.Appearance.Options.UseFont = True
        Me.chkIncludeI9.Properties.Caption = "Include I9"
        Me.chkIncludeI9.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Standard
        Me.chkIncludeI9.Properties.GlyphAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.chkIncludeI9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkIncludeI9.Size = New System.Drawing.Size(149, 33)
        Me.chkIncludeI9.TabIndex = 19
        '
        'txtOnlineFolder
        '
        Me.txtOnlineFolder.Location = New System.Drawing.Point(19, 116)
        Me.txtOnlineFolder.Name = "txtOnlineFolder"
        Me.txtOnlineFolder.Properties.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 24.0!)
        Me.txtOnlineFolder.Properties.Appearance.Options.UseFont = True
        Me.txtOnlineFolder.Properties.Appearance.Options.UseTextOptions = True
        Me.txtOnlineFolder.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.txtOnlineFolder.Size = New System.Drawing.Size(235, 44)
        Me.txtOnlineFolder.TabIndex = 6
        '
        'LabelControl2
        '
        Me.LabelControl2.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!)
        Me.LabelControl2.Appearance.Options.UseFont = True
        Me.LabelControl2.Location = New System.Drawing.Point(8, 81)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(148, 29)
        Me.LabelControl2.TabIndex = 5
        Me.LabelControl2.Text = "Online Folder"
        '
        'LabelControl1
        '
        Me.LabelControl1.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!)
        Me.LabelControl1.Appearance.Options.UseFont = True
        Me.LabelControl1.Location = New System.Drawing.Point(8, 6)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(138, 29)
        Me.LabelControl1.TabIndex = 3
        Me.LabelControl1.Text = "Archive Days"
        '
        'frmSetup
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(600, 623)
        Me.ControlBox = False
        Me.Controls.Add(Me.PanelControl1)
        Me.Controls.Add(Me.pnlHeader)
        Me.Controls.Add(Me.pnlTop)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.LookAndFeel.SkinName = "Office 2010 Blue"
        Me.LookAndFeel.UseDefaultLookAndFeel = False
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSetup"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        CType(Me.pnlTop, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlTop.ResumeLayout(False)
        CType(Me.pnlHeader, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlHeader.ResumeLayout(False)
        CType(Me.PictureEdit1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl1.ResumeLayout(False)
        Me.PanelControl1.PerformLayout()
        CType(Me.chkAllowDuplicateSSNo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkHideH2A.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbDefaultPDF.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkOpenPDF.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCompanyNameOnline.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDefaultCrew.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbDefaultLanguage.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkGenerateZ.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbKeyboardPreference.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgOverrideList, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtArchiveDays.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkIncludeI9.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtOnlineFolder.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pnlTop As DevExpress.XtraEditors.PanelControl
    Friend WithEvents btnClose As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnSave As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents pnlHeader As DevExpress.XtraEditors.PanelControl
    Friend WithEvents lblFormTitle As DevExpress.XtraEditors.LabelControl
    Friend WithEvents PanelControl1 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents txtOnlineFolder As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents chkIncludeI9 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents txtArchiveDays As DevExpress.XtraEditors.TextEdit
    Friend WithEvents alertControl As DevExpress.XtraBars.Alerter.AlertControl
    Friend WithEvents dgOverrideList As System.Windows.Forms.DataGridView
    Friend WithEvents LinkCode As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents OverrideValue As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PictureEdit1 As DevExpress.XtraEditors.PictureEdit
    Friend WithEvents btnImport As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cmbKeyboardPreference As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents chkGenerateZ As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents cmbDefaultLanguage As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtDefaultCrew As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl5 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btnImportScript As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents txtCompanyNameOnline As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl6 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl7 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cmbDefaultPDF As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents chkOpenPDF As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkHideH2A As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkAllowDuplicateSSNo As DevExpress.XtraEditors.CheckEdit
End Class
