Partial Class frmEmployeeInput
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmEmployeeInput))
        Dim EditorButtonImageOptions1 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject1 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject2 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject3 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject4 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim EditorButtonImageOptions2 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject5 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject6 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject7 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject8 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim EditorButtonImageOptions3 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject9 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject10 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject11 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject12 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim EditorButtonImageOptions4 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject13 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject14 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject15 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject16 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim EditorButtonImageOptions5 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject17 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject18 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject19 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject20 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Me.pnlTop = New DevExpress.XtraEditors.PanelControl()
        Me.btnAddNew = New DevExpress.XtraEditors.SimpleButton()
        Me.btnPDFForm = New DevExpress.XtraEditors.SimpleButton()
        Me.btnOtherForms = New DevExpress.XtraEditors.SimpleButton()
        Me.btnDelete = New DevExpress.XtraEditors.SimpleButton()
        Me.btnBack = New DevExpress.XtraEditors.SimpleButton()
        Me.lblFormTitle = New DevExpress.XtraEditors.LabelControl()
        Me.btnSave = New DevExpress.XtraEditors.SimpleButton()
        Me.pnlHeader = New DevExpress.XtraEditors.PanelControl()
        Me.PictureEdit1 = New DevExpress.XtraEditors.PictureEdit()
        Me.btnPrev2 = New DevExpress.XtraEditors.SimpleButton()
        Me.btnNext2 = New DevExpress.XtraEditors.SimpleButton()
        Me.pnlMain = New DevExpress.XtraEditors.PanelControl()
        Me.tabControlData = New DevExpress.XtraTab.XtraTabControl()
        Me.tabEmployeeDetail = New DevExpress.XtraTab.XtraTabPage()
        Me.pnlEmployeeDetail = New DevExpress.XtraEditors.PanelControl()
        Me.chkTraining = New DevExpress.XtraEditors.CheckEdit()
        Me.LabelControl23 = New DevExpress.XtraEditors.LabelControl()
        Me.dtmDateHire = New DevExpress.XtraEditors.DateEdit()
        Me.chkNewHire = New DevExpress.XtraEditors.CheckEdit()
        Me.cmbCrew = New DevExpress.XtraEditors.LookUpEdit()
        Me.LabelControl22 = New DevExpress.XtraEditors.LabelControl()
        Me.chkH2A = New DevExpress.XtraEditors.CheckEdit()
        Me.txtTemp1 = New DevExpress.XtraEditors.TextEdit()
        Me.btnNew = New DevExpress.XtraEditors.SimpleButton()
        Me.txtID = New DevExpress.XtraEditors.TextEdit()
        Me.pnlImage = New DevExpress.XtraEditors.PanelControl()
        Me.imgEmployee = New System.Windows.Forms.PictureBox()
        Me.btnWebcam = New DevExpress.XtraEditors.SimpleButton()
        Me.btnGO = New DevExpress.XtraEditors.SimpleButton()
        Me.btnNext = New DevExpress.XtraEditors.SimpleButton()
        Me.txtLastName = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl()
        Me.txtMiddleName = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl()
        Me.txtFirstName = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl()
        Me.txtEmployeeID = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl()
        Me.txtBadgeID = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.tabFormI9 = New DevExpress.XtraTab.XtraTabPage()
        Me.pnlFormI9 = New DevExpress.XtraEditors.PanelControl()
        Me.txtTemp2 = New DevExpress.XtraEditors.TextEdit()
        Me.gbPersonalInfo = New DevExpress.XtraEditors.GroupControl()
        Me.SplitContainerControl2 = New DevExpress.XtraEditors.SplitContainerControl()
        Me.cmbResidentStatus = New DevExpress.XtraEditors.LookUpEdit()
        Me.LabelControl12 = New DevExpress.XtraEditors.LabelControl()
        Me.dtmAlienExpirationDate = New DevExpress.XtraEditors.DateEdit()
        Me.LabelControl14 = New DevExpress.XtraEditors.LabelControl()
        Me.txtAlienID = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl13 = New DevExpress.XtraEditors.LabelControl()
        Me.cmbGender = New DevExpress.XtraEditors.LookUpEdit()
        Me.LabelControl11 = New DevExpress.XtraEditors.LabelControl()
        Me.txtEmail = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl10 = New DevExpress.XtraEditors.LabelControl()
        Me.txtPhoneNo = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl9 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl8 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl7 = New DevExpress.XtraEditors.LabelControl()
        Me.txtMaidenName = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl()
        Me.dtmBirthday = New DevExpress.XtraEditors.DateEdit()
        Me.txtSSNo = New DevExpress.XtraEditors.TextEdit()
        Me.gbAddress = New DevExpress.XtraEditors.GroupControl()
        Me.LabelControl24 = New DevExpress.XtraEditors.LabelControl()
        Me.txtAptNo = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl21 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl20 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl19 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl18 = New DevExpress.XtraEditors.LabelControl()
        Me.cmbState = New DevExpress.XtraEditors.LookUpEdit()
        Me.txtZipCode = New DevExpress.XtraEditors.TextEdit()
        Me.txtCity = New DevExpress.XtraEditors.TextEdit()
        Me.txtAddress = New DevExpress.XtraEditors.TextEdit()
        Me.lblShowName1 = New DevExpress.XtraEditors.LabelControl()
        Me.tabFormI9Info = New DevExpress.XtraTab.XtraTabPage()
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl()
        Me.btnPrev3 = New DevExpress.XtraEditors.SimpleButton()
        Me.btnNext3 = New DevExpress.XtraEditors.SimpleButton()
        Me.SplitContainerControl1 = New DevExpress.XtraEditors.SplitContainerControl()
        Me.LabelControl31 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl29 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl27 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl25 = New DevExpress.XtraEditors.LabelControl()
        Me.txtDocID1 = New DevExpress.XtraEditors.TextEdit()
        Me.dtmDocExpiry1 = New DevExpress.XtraEditors.DateEdit()
        Me.cmbDocType1 = New DevExpress.XtraEditors.LookUpEdit()
        Me.txtDocAuthority1 = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl32 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl30 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl28 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl26 = New DevExpress.XtraEditors.LabelControl()
        Me.txtTemp3 = New DevExpress.XtraEditors.TextEdit()
        Me.txtDocID2 = New DevExpress.XtraEditors.TextEdit()
        Me.dtmDocExpiry2 = New DevExpress.XtraEditors.DateEdit()
        Me.cmbDocType2 = New DevExpress.XtraEditors.LookUpEdit()
        Me.txtDocAuthority2 = New DevExpress.XtraEditors.TextEdit()
        Me.lblShowName2 = New DevExpress.XtraEditors.LabelControl()
        Me.tabFormW4 = New DevExpress.XtraTab.XtraTabPage()
        Me.pnlW4 = New DevExpress.XtraEditors.PanelControl()
        Me.btnSignatureCamera = New DevExpress.XtraEditors.SimpleButton()
        Me.LabelControl33 = New DevExpress.XtraEditors.LabelControl()
        Me.txtConfirmationSSNo = New DevExpress.XtraEditors.TextEdit()
        Me.txtTemp4 = New DevExpress.XtraEditors.TextEdit()
        Me.btnPrev4 = New DevExpress.XtraEditors.SimpleButton()
        Me.btnSignature = New DevExpress.XtraEditors.SimpleButton()
        Me.PanelControl3 = New DevExpress.XtraEditors.PanelControl()
        Me.LabelControl17 = New DevExpress.XtraEditors.LabelControl()
        Me.txtWithold = New DevExpress.XtraEditors.TextEdit()
        Me.PanelControl2 = New DevExpress.XtraEditors.PanelControl()
        Me.LabelControl16 = New DevExpress.XtraEditors.LabelControl()
        Me.txtAllowance = New DevExpress.XtraEditors.TextEdit()
        Me.pnlW4_1 = New DevExpress.XtraEditors.PanelControl()
        Me.LabelControl15 = New DevExpress.XtraEditors.LabelControl()
        Me.cmbMaritalStatus = New DevExpress.XtraEditors.LookUpEdit()
        Me.lblShowName3 = New DevExpress.XtraEditors.LabelControl()
        Me.imgSignature = New System.Windows.Forms.PictureBox()
        Me.alertControl = New DevExpress.XtraBars.Alerter.AlertControl(Me.components)
        CType(Me.pnlTop, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlTop.SuspendLayout()
        CType(Me.pnlHeader, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlHeader.SuspendLayout()
        CType(Me.PictureEdit1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pnlMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlMain.SuspendLayout()
        CType(Me.tabControlData, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabControlData.SuspendLayout()
        Me.tabEmployeeDetail.SuspendLayout()
        CType(Me.pnlEmployeeDetail, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlEmployeeDetail.SuspendLayout()
        CType(Me.chkTraining.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtmDateHire.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtmDateHire.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkNewHire.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbCrew.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkH2A.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTemp1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtID.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pnlImage, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlImage.SuspendLayout()
        CType(Me.imgEmployee, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtLastName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtMiddleName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFirstName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtEmployeeID.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBadgeID.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabFormI9.SuspendLayout()
        CType(Me.pnlFormI9, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlFormI9.SuspendLayout()
        CType(Me.txtTemp2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gbPersonalInfo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbPersonalInfo.SuspendLayout()
        CType(Me.SplitContainerControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerControl2.SuspendLayout()
        CType(Me.cmbResidentStatus.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtmAlienExpirationDate.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtmAlienExpirationDate.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAlienID.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbGender.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtEmail.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPhoneNo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtMaidenName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtmBirthday.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtmBirthday.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSSNo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gbAddress, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbAddress.SuspendLayout()
        CType(Me.txtAptNo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbState.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtZipCode.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCity.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAddress.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabFormI9Info.SuspendLayout()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl1.SuspendLayout()
        CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerControl1.SuspendLayout()
        CType(Me.txtDocID1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtmDocExpiry1.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtmDocExpiry1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbDocType1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDocAuthority1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTemp3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDocID2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtmDocExpiry2.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtmDocExpiry2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbDocType2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDocAuthority2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabFormW4.SuspendLayout()
        CType(Me.pnlW4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlW4.SuspendLayout()
        CType(Me.txtConfirmationSSNo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTemp4.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl3.SuspendLayout()
        CType(Me.txtWithold.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl2.SuspendLayout()
        CType(Me.txtAllowance.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pnlW4_1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlW4_1.SuspendLayout()
        CType(Me.cmbMaritalStatus.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgSignature, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pnlTop
        '
        Me.pnlTop.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlTop.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.pnlTop.Controls.Add(Me.btnAddNew)
        Me.pnlTop.Controls.Add(Me.btnPDFForm)
        Me.pnlTop.Controls.Add(Me.btnOtherForms)
        Me.pnlTop.Controls.Add(Me.btnDelete)
        Me.pnlTop.Controls.Add(Me.btnBack)
        Me.pnlTop.Controls.Add(Me.lblFormTitle)
        Me.pnlTop.Location = New System.Drawing.Point(12, 114)
        Me.pnlTop.Name = "pnlTop"
        Me.pnlTop.Size = New System.Drawing.Size(837, 88)
        Me.pnlTop.TabIndex = 0
        '
        'btnAddNew
        '
        Me.btnAddNew.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.btnAddNew.Appearance.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold)
        Me.btnAddNew.Appearance.Options.UseFont = True
        Me.btnAddNew.ImageOptions.Image = CType(resources.GetObject("btnAddNew.ImageOptions.Image"), System.Drawing.Image)
        Me.btnAddNew.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.btnAddNew.Location = New System.Drawing.Point(514, 4)
        Me.btnAddNew.Name = "btnAddNew"
        Me.btnAddNew.Size = New System.Drawing.Size(100, 80)
        Me.btnAddNew.TabIndex = 7
        Me.btnAddNew.Text = "Add New"
        '
        'btnPDFForm
        '
        Me.btnPDFForm.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.btnPDFForm.Appearance.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPDFForm.Appearance.Options.UseFont = True
        Me.btnPDFForm.ImageOptions.Image = CType(resources.GetObject("btnPDFForm.ImageOptions.Image"), System.Drawing.Image)
        Me.btnPDFForm.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.btnPDFForm.Location = New System.Drawing.Point(620, 4)
        Me.btnPDFForm.Name = "btnPDFForm"
        Me.btnPDFForm.Size = New System.Drawing.Size(100, 80)
        Me.btnPDFForm.TabIndex = 6
        Me.btnPDFForm.Text = "PDF"
        Me.btnPDFForm.Visible = False
        '
        'btnOtherForms
        '
        Me.btnOtherForms.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.btnOtherForms.Appearance.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOtherForms.Appearance.Options.UseFont = True
        Me.btnOtherForms.ImageOptions.Image = CType(resources.GetObject("btnOtherForms.ImageOptions.Image"), System.Drawing.Image)
        Me.btnOtherForms.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.btnOtherForms.Location = New System.Drawing.Point(241, 5)
        Me.btnOtherForms.Name = "btnOtherForms"
        Me.btnOtherForms.Size = New System.Drawing.Size(134, 80)
        Me.btnOtherForms.TabIndex = 5
        Me.btnOtherForms.Text = "Other Forms"
        Me.btnOtherForms.Visible = False
        '
        'btnDelete
        '
        Me.btnDelete.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.btnDelete.Appearance.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold)
        Me.btnDelete.Appearance.Options.UseFont = True
        Me.btnDelete.ImageOptions.Image = CType(resources.GetObject("btnDelete.ImageOptions.Image"), System.Drawing.Image)
        Me.btnDelete.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.btnDelete.Location = New System.Drawing.Point(381, 5)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(100, 80)
        Me.btnDelete.TabIndex = 4
        Me.btnDelete.Text = "DELETE"
        Me.btnDelete.Visible = False
        '
        'btnBack
        '
        Me.btnBack.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.btnBack.Appearance.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold)
        Me.btnBack.Appearance.Options.UseFont = True
        Me.btnBack.ImageOptions.Image = CType(resources.GetObject("btnBack.ImageOptions.Image"), System.Drawing.Image)
        Me.btnBack.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.btnBack.Location = New System.Drawing.Point(725, 4)
        Me.btnBack.Name = "btnBack"
        Me.btnBack.Size = New System.Drawing.Size(100, 80)
        Me.btnBack.TabIndex = 1
        Me.btnBack.Text = "CLOSE"
        '
        'lblFormTitle
        '
        Me.lblFormTitle.Appearance.Font = New System.Drawing.Font("Tahoma", 20.0!, System.Drawing.FontStyle.Bold)
        Me.lblFormTitle.Appearance.Options.UseFont = True
        Me.lblFormTitle.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblFormTitle.Location = New System.Drawing.Point(9, 3)
        Me.lblFormTitle.Name = "lblFormTitle"
        Me.lblFormTitle.Size = New System.Drawing.Size(228, 82)
        Me.lblFormTitle.TabIndex = 3
        Me.lblFormTitle.Text = "Employee Detail"
        '
        'btnSave
        '
        Me.btnSave.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.btnSave.Appearance.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold)
        Me.btnSave.Appearance.Options.UseFont = True
        Me.btnSave.ImageOptions.Image = CType(resources.GetObject("btnSave.ImageOptions.Image"), System.Drawing.Image)
        Me.btnSave.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.btnSave.Location = New System.Drawing.Point(725, 7)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(100, 80)
        Me.btnSave.TabIndex = 2
        Me.btnSave.Text = "SAVE"
        '
        'pnlHeader
        '
        Me.pnlHeader.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlHeader.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.pnlHeader.Controls.Add(Me.PictureEdit1)
        Me.pnlHeader.Controls.Add(Me.btnPrev2)
        Me.pnlHeader.Controls.Add(Me.btnNext2)
        Me.pnlHeader.Controls.Add(Me.btnSave)
        Me.pnlHeader.Location = New System.Drawing.Point(12, 20)
        Me.pnlHeader.Name = "pnlHeader"
        Me.pnlHeader.Size = New System.Drawing.Size(837, 93)
        Me.pnlHeader.TabIndex = 2
        '
        'PictureEdit1
        '
        Me.PictureEdit1.Cursor = System.Windows.Forms.Cursors.Default
        Me.PictureEdit1.EditValue = resources.GetObject("PictureEdit1.EditValue")
        Me.PictureEdit1.Location = New System.Drawing.Point(11, 7)
        Me.PictureEdit1.Name = "PictureEdit1"
        Me.PictureEdit1.Properties.AllowScrollOnMouseWheel = DevExpress.Utils.DefaultBoolean.[False]
        Me.PictureEdit1.Properties.AllowZoomOnMouseWheel = DevExpress.Utils.DefaultBoolean.[False]
        Me.PictureEdit1.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.PictureEdit1.Properties.Appearance.Options.UseBackColor = True
        Me.PictureEdit1.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PictureEdit1.Properties.SizeMode = DevExpress.XtraEditors.Controls.PictureSizeMode.Stretch
        Me.PictureEdit1.Size = New System.Drawing.Size(484, 80)
        Me.PictureEdit1.TabIndex = 2
        '
        'btnPrev2
        '
        Me.btnPrev2.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.btnPrev2.Appearance.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold)
        Me.btnPrev2.Appearance.Options.UseFont = True
        Me.btnPrev2.ImageOptions.Image = CType(resources.GetObject("btnPrev2.ImageOptions.Image"), System.Drawing.Image)
        Me.btnPrev2.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.btnPrev2.Location = New System.Drawing.Point(514, 7)
        Me.btnPrev2.Name = "btnPrev2"
        Me.btnPrev2.Size = New System.Drawing.Size(100, 80)
        Me.btnPrev2.TabIndex = 14
        Me.btnPrev2.Text = "PREV"
        '
        'btnNext2
        '
        Me.btnNext2.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.btnNext2.Appearance.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold)
        Me.btnNext2.Appearance.Options.UseFont = True
        Me.btnNext2.ImageOptions.Image = CType(resources.GetObject("btnNext2.ImageOptions.Image"), System.Drawing.Image)
        Me.btnNext2.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.btnNext2.Location = New System.Drawing.Point(620, 7)
        Me.btnNext2.Name = "btnNext2"
        Me.btnNext2.Size = New System.Drawing.Size(100, 80)
        Me.btnNext2.TabIndex = 13
        Me.btnNext2.Text = "NEXT "
        '
        'pnlMain
        '
        Me.pnlMain.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlMain.Controls.Add(Me.tabControlData)
        Me.pnlMain.Location = New System.Drawing.Point(12, 208)
        Me.pnlMain.Name = "pnlMain"
        Me.pnlMain.Size = New System.Drawing.Size(837, 550)
        Me.pnlMain.TabIndex = 3
        '
        'tabControlData
        '
        Me.tabControlData.Appearance.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.tabControlData.Appearance.Options.UseFont = True
        Me.tabControlData.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabControlData.Location = New System.Drawing.Point(2, 2)
        Me.tabControlData.Name = "tabControlData"
        Me.tabControlData.SelectedTabPage = Me.tabEmployeeDetail
        Me.tabControlData.Size = New System.Drawing.Size(833, 546)
        Me.tabControlData.TabIndex = 0
        Me.tabControlData.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.tabEmployeeDetail, Me.tabFormI9, Me.tabFormI9Info, Me.tabFormW4})
        '
        'tabEmployeeDetail
        '
        Me.tabEmployeeDetail.AllowGlyphSkinning = DevExpress.Utils.DefaultBoolean.[True]
        Me.tabEmployeeDetail.Appearance.Header.Font = New System.Drawing.Font("Tahoma", 16.0!, System.Drawing.FontStyle.Bold)
        Me.tabEmployeeDetail.Appearance.Header.Options.UseFont = True
        Me.tabEmployeeDetail.Controls.Add(Me.pnlEmployeeDetail)
        Me.tabEmployeeDetail.Name = "tabEmployeeDetail"
        Me.tabEmployeeDetail.Size = New System.Drawing.Size(827, 506)
        Me.tabEmployeeDetail.Text = "Employee Detail"
        '
        'pnlEmployeeDetail
        '
        Me.pnlEmployeeDetail.Controls.Add(Me.chkTraining)
        Me.pnlEmployeeDetail.Controls.Add(Me.LabelControl23)
        Me.pnlEmployeeDetail.Controls.Add(Me.dtmDateHire)
        Me.pnlEmployeeDetail.Controls.Add(Me.chkNewHire)
        Me.pnlEmployeeDetail.Controls.Add(Me.cmbCrew)
        Me.pnlEmployeeDetail.Controls.Add(Me.LabelControl22)
        Me.pnlEmployeeDetail.Controls.Add(Me.chkH2A)
        Me.pnlEmployeeDetail.Controls.Add(Me.txtTemp1)
        Me.pnlEmployeeDetail.Controls.Add(Me.btnNew)
        Me.pnlEmployeeDetail.Controls.Add(Me.txtID)
        Me.pnlEmployeeDetail.Controls.Add(Me.pnlImage)
        Me.pnlEmployeeDetail.Controls.Add(Me.btnGO)
        Me.pnlEmployeeDetail.Controls.Add(Me.btnNext)
        Me.pnlEmployeeDetail.Controls.Add(Me.txtLastName)
        Me.pnlEmployeeDetail.Controls.Add(Me.LabelControl5)
        Me.pnlEmployeeDetail.Controls.Add(Me.txtMiddleName)
        Me.pnlEmployeeDetail.Controls.Add(Me.LabelControl4)
        Me.pnlEmployeeDetail.Controls.Add(Me.txtFirstName)
        Me.pnlEmployeeDetail.Controls.Add(Me.LabelControl3)
        Me.pnlEmployeeDetail.Controls.Add(Me.txtEmployeeID)
        Me.pnlEmployeeDetail.Controls.Add(Me.LabelControl2)
        Me.pnlEmployeeDetail.Controls.Add(Me.txtBadgeID)
        Me.pnlEmployeeDetail.Controls.Add(Me.LabelControl1)
        Me.pnlEmployeeDetail.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlEmployeeDetail.Location = New System.Drawing.Point(0, 0)
        Me.pnlEmployeeDetail.Name = "pnlEmployeeDetail"
        Me.pnlEmployeeDetail.Size = New System.Drawing.Size(827, 506)
        Me.pnlEmployeeDetail.TabIndex = 0
        '
        'chkTraining
        '
        Me.chkTraining.Location = New System.Drawing.Point(400, 413)
        Me.chkTraining.Name = "chkTraining"
        Me.chkTraining.Properties.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkTraining.Properties.Appearance.Options.UseFont = True
        Me.chkTraining.Properties.Caption = "Training"
        Me.chkTraining.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Standard
        Me.chkTraining.Properties.GlyphAlignment = DevExpress.Utils.HorzAlignment.[Default]
        Me.chkTraining.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkTraining.Size = New System.Drawing.Size(123, 33)
        Me.chkTraining.TabIndex = 1004
        '
        'LabelControl23
        '
        Me.LabelControl23.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!)
        Me.LabelControl23.Appearance.Options.UseFont = True
        Me.LabelControl23.Location = New System.Drawing.Point(242, 460)
        Me.LabelControl23.Name = "LabelControl23"
        Me.LabelControl23.Size = New System.Drawing.Size(101, 29)
        Me.LabelControl23.TabIndex = 1003
        Me.LabelControl23.Text = "Date Hire"
        '
        'dtmDateHire
        '
        Me.dtmDateHire.EditValue = New Date(CType(0, Long))
        Me.dtmDateHire.Location = New System.Drawing.Point(355, 453)
        Me.dtmDateHire.Name = "dtmDateHire"
        Me.dtmDateHire.Properties.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 22.0!)
        Me.dtmDateHire.Properties.Appearance.Options.UseFont = True
        SerializableAppearanceObject1.Font = New System.Drawing.Font("Tahoma", 15.0!)
        SerializableAppearanceObject1.Options.UseFont = True
        SerializableAppearanceObject2.Font = New System.Drawing.Font("Tahoma", 15.0!)
        SerializableAppearanceObject2.Options.UseFont = True
        SerializableAppearanceObject3.Font = New System.Drawing.Font("Tahoma", 15.0!)
        SerializableAppearanceObject3.Options.UseFont = True
        SerializableAppearanceObject4.Font = New System.Drawing.Font("Tahoma", 15.0!)
        SerializableAppearanceObject4.Options.UseFont = True
        Me.dtmDateHire.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo, "", -1, True, True, False, EditorButtonImageOptions1, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject1, SerializableAppearanceObject2, SerializableAppearanceObject3, SerializableAppearanceObject4, "", Nothing, Nothing)})
        Me.dtmDateHire.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtmDateHire.Properties.CalendarView = DevExpress.XtraEditors.Repository.CalendarView.TouchUI
        Me.dtmDateHire.Properties.NullDate = New System.DateTime(2017, 1, 1, 14, 40, 36, 0)
        Me.dtmDateHire.Properties.NullDateCalendarValue = New System.DateTime(2017, 1, 1, 14, 40, 0, 0)
        Me.dtmDateHire.Properties.VistaDisplayMode = DevExpress.Utils.DefaultBoolean.[False]
        Me.dtmDateHire.Size = New System.Drawing.Size(169, 40)
        Me.dtmDateHire.TabIndex = 7
        '
        'chkNewHire
        '
        Me.chkNewHire.Location = New System.Drawing.Point(400, 369)
        Me.chkNewHire.Name = "chkNewHire"
        Me.chkNewHire.Properties.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkNewHire.Properties.Appearance.Options.UseFont = True
        Me.chkNewHire.Properties.Caption = "New Hire"
        Me.chkNewHire.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Standard
        Me.chkNewHire.Properties.GlyphAlignment = DevExpress.Utils.HorzAlignment.[Default]
        Me.chkNewHire.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkNewHire.Size = New System.Drawing.Size(123, 33)
        Me.chkNewHire.TabIndex = 6
        '
        'cmbCrew
        '
        Me.cmbCrew.Location = New System.Drawing.Point(88, 453)
        Me.cmbCrew.Name = "cmbCrew"
        Me.cmbCrew.Properties.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 22.0!)
        Me.cmbCrew.Properties.Appearance.Options.UseFont = True
        Me.cmbCrew.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Microsoft Sans Serif", 22.0!)
        Me.cmbCrew.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbCrew.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbCrew.Properties.DropDownRows = 50
        Me.cmbCrew.Properties.NullText = ""
        Me.cmbCrew.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard
        Me.cmbCrew.Size = New System.Drawing.Size(139, 40)
        Me.cmbCrew.TabIndex = 7
        '
        'LabelControl22
        '
        Me.LabelControl22.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!)
        Me.LabelControl22.Appearance.Options.UseFont = True
        Me.LabelControl22.Location = New System.Drawing.Point(20, 460)
        Me.LabelControl22.Name = "LabelControl22"
        Me.LabelControl22.Size = New System.Drawing.Size(57, 29)
        Me.LabelControl22.TabIndex = 1001
        Me.LabelControl22.Text = "Crew"
        '
        'chkH2A
        '
        Me.chkH2A.Location = New System.Drawing.Point(18, 413)
        Me.chkH2A.Name = "chkH2A"
        Me.chkH2A.Properties.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkH2A.Properties.Appearance.Options.UseFont = True
        Me.chkH2A.Properties.Caption = "H2A Worker"
        Me.chkH2A.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Standard
        Me.chkH2A.Properties.GlyphAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.chkH2A.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkH2A.Size = New System.Drawing.Size(176, 33)
        Me.chkH2A.TabIndex = 6
        '
        'txtTemp1
        '
        Me.txtTemp1.Location = New System.Drawing.Point(372, 336)
        Me.txtTemp1.Name = "txtTemp1"
        Me.txtTemp1.Properties.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 24.0!)
        Me.txtTemp1.Properties.Appearance.Options.UseFont = True
        Me.txtTemp1.Properties.Appearance.Options.UseTextOptions = True
        Me.txtTemp1.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.txtTemp1.Size = New System.Drawing.Size(0, 44)
        Me.txtTemp1.TabIndex = 1
        '
        'btnNew
        '
        Me.btnNew.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.btnNew.Appearance.Options.UseFont = True
        Me.btnNew.ImageOptions.Image = CType(resources.GetObject("btnNew.ImageOptions.Image"), System.Drawing.Image)
        Me.btnNew.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.btnNew.Location = New System.Drawing.Point(282, 41)
        Me.btnNew.Name = "btnNew"
        Me.btnNew.Size = New System.Drawing.Size(54, 47)
        Me.btnNew.TabIndex = 17
        Me.btnNew.Text = "NEW"
        '
        'txtID
        '
        Me.txtID.Location = New System.Drawing.Point(372, 284)
        Me.txtID.Name = "txtID"
        Me.txtID.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 24.0!)
        Me.txtID.Properties.Appearance.Options.UseFont = True
        Me.txtID.Size = New System.Drawing.Size(129, 46)
        Me.txtID.TabIndex = 16
        Me.txtID.Visible = False
        '
        'pnlImage
        '
        Me.pnlImage.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlImage.Controls.Add(Me.imgEmployee)
        Me.pnlImage.Controls.Add(Me.btnWebcam)
        Me.pnlImage.Location = New System.Drawing.Point(595, 41)
        Me.pnlImage.Name = "pnlImage"
        Me.pnlImage.Size = New System.Drawing.Size(213, 271)
        Me.pnlImage.TabIndex = 15
        '
        'imgEmployee
        '
        Me.imgEmployee.InitialImage = Nothing
        Me.imgEmployee.Location = New System.Drawing.Point(25, 6)
        Me.imgEmployee.Name = "imgEmployee"
        Me.imgEmployee.Size = New System.Drawing.Size(159, 212)
        Me.imgEmployee.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.imgEmployee.TabIndex = 16
        Me.imgEmployee.TabStop = False
        '
        'btnWebcam
        '
        Me.btnWebcam.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.btnWebcam.Appearance.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.btnWebcam.Appearance.Options.UseFont = True
        Me.btnWebcam.ImageOptions.Image = CType(resources.GetObject("btnWebcam.ImageOptions.Image"), System.Drawing.Image)
        Me.btnWebcam.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleLeft
        Me.btnWebcam.Location = New System.Drawing.Point(22, 224)
        Me.btnWebcam.Name = "btnWebcam"
        Me.btnWebcam.Size = New System.Drawing.Size(168, 42)
        Me.btnWebcam.TabIndex = 15
        Me.btnWebcam.Text = "Tap to take picture"
        '
        'btnGO
        '
        Me.btnGO.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.btnGO.Appearance.Options.UseFont = True
        Me.btnGO.ImageOptions.Image = CType(resources.GetObject("btnGO.ImageOptions.Image"), System.Drawing.Image)
        Me.btnGO.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.btnGO.Location = New System.Drawing.Point(222, 41)
        Me.btnGO.Name = "btnGO"
        Me.btnGO.Size = New System.Drawing.Size(54, 47)
        Me.btnGO.TabIndex = 13
        Me.btnGO.Text = "FIND"
        '
        'btnNext
        '
        Me.btnNext.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.btnNext.Appearance.Font = New System.Drawing.Font("Tahoma", 20.0!, System.Drawing.FontStyle.Bold)
        Me.btnNext.Appearance.Options.UseFont = True
        Me.btnNext.ImageOptions.Image = CType(resources.GetObject("btnNext.ImageOptions.Image"), System.Drawing.Image)
        Me.btnNext.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.btnNext.Location = New System.Drawing.Point(650, 353)
        Me.btnNext.Name = "btnNext"
        Me.btnNext.Size = New System.Drawing.Size(158, 95)
        Me.btnNext.TabIndex = 999
        Me.btnNext.Text = "NEXT "
        Me.btnNext.Visible = False
        '
        'txtLastName
        '
        Me.txtLastName.Location = New System.Drawing.Point(45, 363)
        Me.txtLastName.Name = "txtLastName"
        Me.txtLastName.Properties.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 24.0!)
        Me.txtLastName.Properties.Appearance.Options.UseFont = True
        Me.txtLastName.Properties.Appearance.Options.UseTextOptions = True
        Me.txtLastName.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.txtLastName.Size = New System.Drawing.Size(321, 44)
        Me.txtLastName.TabIndex = 5
        '
        'LabelControl5
        '
        Me.LabelControl5.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!)
        Me.LabelControl5.Appearance.Options.UseFont = True
        Me.LabelControl5.Location = New System.Drawing.Point(20, 331)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(115, 29)
        Me.LabelControl5.TabIndex = 9
        Me.LabelControl5.Text = "Last Name"
        '
        'txtMiddleName
        '
        Me.txtMiddleName.Location = New System.Drawing.Point(45, 284)
        Me.txtMiddleName.Name = "txtMiddleName"
        Me.txtMiddleName.Properties.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 24.0!)
        Me.txtMiddleName.Properties.Appearance.Options.UseFont = True
        Me.txtMiddleName.Properties.Appearance.Options.UseTextOptions = True
        Me.txtMiddleName.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.txtMiddleName.Size = New System.Drawing.Size(241, 44)
        Me.txtMiddleName.TabIndex = 4
        '
        'LabelControl4
        '
        Me.LabelControl4.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!)
        Me.LabelControl4.Appearance.Options.UseFont = True
        Me.LabelControl4.Location = New System.Drawing.Point(20, 252)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(145, 29)
        Me.LabelControl4.TabIndex = 7
        Me.LabelControl4.Text = "Middle Name"
        '
        'txtFirstName
        '
        Me.txtFirstName.Location = New System.Drawing.Point(45, 205)
        Me.txtFirstName.Name = "txtFirstName"
        Me.txtFirstName.Properties.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 24.0!)
        Me.txtFirstName.Properties.Appearance.Options.UseFont = True
        Me.txtFirstName.Properties.Appearance.Options.UseTextOptions = True
        Me.txtFirstName.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.txtFirstName.Size = New System.Drawing.Size(321, 44)
        Me.txtFirstName.TabIndex = 3
        '
        'LabelControl3
        '
        Me.LabelControl3.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!)
        Me.LabelControl3.Appearance.Options.UseFont = True
        Me.LabelControl3.Location = New System.Drawing.Point(20, 173)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(118, 29)
        Me.LabelControl3.TabIndex = 5
        Me.LabelControl3.Text = "First Name"
        '
        'txtEmployeeID
        '
        Me.txtEmployeeID.Location = New System.Drawing.Point(45, 123)
        Me.txtEmployeeID.Name = "txtEmployeeID"
        Me.txtEmployeeID.Properties.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 24.0!)
        Me.txtEmployeeID.Properties.Appearance.Options.UseFont = True
        Me.txtEmployeeID.Properties.Appearance.Options.UseTextOptions = True
        Me.txtEmployeeID.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.txtEmployeeID.Size = New System.Drawing.Size(171, 44)
        Me.txtEmployeeID.TabIndex = 2
        '
        'LabelControl2
        '
        Me.LabelControl2.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!)
        Me.LabelControl2.Appearance.Options.UseFont = True
        Me.LabelControl2.Location = New System.Drawing.Point(20, 92)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(144, 29)
        Me.LabelControl2.TabIndex = 3
        Me.LabelControl2.Text = "Employee  ID"
        '
        'txtBadgeID
        '
        Me.txtBadgeID.Location = New System.Drawing.Point(45, 42)
        Me.txtBadgeID.Name = "txtBadgeID"
        Me.txtBadgeID.Properties.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 24.0!)
        Me.txtBadgeID.Properties.Appearance.Options.UseFont = True
        Me.txtBadgeID.Properties.Appearance.Options.UseTextOptions = True
        Me.txtBadgeID.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.txtBadgeID.Size = New System.Drawing.Size(171, 44)
        Me.txtBadgeID.TabIndex = 1
        '
        'LabelControl1
        '
        Me.LabelControl1.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!)
        Me.LabelControl1.Appearance.Options.UseFont = True
        Me.LabelControl1.Location = New System.Drawing.Point(20, 11)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(100, 29)
        Me.LabelControl1.TabIndex = 1
        Me.LabelControl1.Text = "Badge ID"
        '
        'tabFormI9
        '
        Me.tabFormI9.Appearance.Header.Font = New System.Drawing.Font("Tahoma", 16.0!, System.Drawing.FontStyle.Bold)
        Me.tabFormI9.Appearance.Header.Options.UseFont = True
        Me.tabFormI9.Controls.Add(Me.pnlFormI9)
        Me.tabFormI9.Name = "tabFormI9"
        Me.tabFormI9.Size = New System.Drawing.Size(827, 506)
        Me.tabFormI9.Text = "Form I9"
        '
        'pnlFormI9
        '
        Me.pnlFormI9.Controls.Add(Me.txtTemp2)
        Me.pnlFormI9.Controls.Add(Me.gbPersonalInfo)
        Me.pnlFormI9.Controls.Add(Me.gbAddress)
        Me.pnlFormI9.Controls.Add(Me.lblShowName1)
        Me.pnlFormI9.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlFormI9.Location = New System.Drawing.Point(0, 0)
        Me.pnlFormI9.Name = "pnlFormI9"
        Me.pnlFormI9.Size = New System.Drawing.Size(827, 506)
        Me.pnlFormI9.TabIndex = 0
        '
        'txtTemp2
        '
        Me.txtTemp2.Location = New System.Drawing.Point(272, 432)
        Me.txtTemp2.Name = "txtTemp2"
        Me.txtTemp2.Properties.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 24.0!)
        Me.txtTemp2.Properties.Appearance.Options.UseFont = True
        Me.txtTemp2.Properties.Appearance.Options.UseTextOptions = True
        Me.txtTemp2.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.txtTemp2.Size = New System.Drawing.Size(0, 44)
        Me.txtTemp2.TabIndex = 1
        '
        'gbPersonalInfo
        '
        Me.gbPersonalInfo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gbPersonalInfo.Controls.Add(Me.SplitContainerControl2)
        Me.gbPersonalInfo.Controls.Add(Me.cmbGender)
        Me.gbPersonalInfo.Controls.Add(Me.LabelControl11)
        Me.gbPersonalInfo.Controls.Add(Me.txtEmail)
        Me.gbPersonalInfo.Controls.Add(Me.LabelControl10)
        Me.gbPersonalInfo.Controls.Add(Me.txtPhoneNo)
        Me.gbPersonalInfo.Controls.Add(Me.LabelControl9)
        Me.gbPersonalInfo.Controls.Add(Me.LabelControl8)
        Me.gbPersonalInfo.Controls.Add(Me.LabelControl7)
        Me.gbPersonalInfo.Controls.Add(Me.txtMaidenName)
        Me.gbPersonalInfo.Controls.Add(Me.LabelControl6)
        Me.gbPersonalInfo.Controls.Add(Me.dtmBirthday)
        Me.gbPersonalInfo.Controls.Add(Me.txtSSNo)
        Me.gbPersonalInfo.Location = New System.Drawing.Point(5, 158)
        Me.gbPersonalInfo.Name = "gbPersonalInfo"
        Me.gbPersonalInfo.Size = New System.Drawing.Size(816, 263)
        Me.gbPersonalInfo.TabIndex = 7
        Me.gbPersonalInfo.Text = "Employee Personal Info"
        '
        'SplitContainerControl2
        '
        Me.SplitContainerControl2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SplitContainerControl2.FixedPanel = DevExpress.XtraEditors.SplitFixedPanel.None
        Me.SplitContainerControl2.Location = New System.Drawing.Point(5, 197)
        Me.SplitContainerControl2.Name = "SplitContainerControl2"
        '
        'SplitContainerControl2.Panel1
        '
        Me.SplitContainerControl2.Panel1.Controls.Add(Me.cmbResidentStatus)
        Me.SplitContainerControl2.Panel1.Controls.Add(Me.LabelControl12)
        Me.SplitContainerControl2.Panel1.Text = "Panel1"
        '
        'SplitContainerControl2.Panel2
        '
        Me.SplitContainerControl2.Panel2.Controls.Add(Me.dtmAlienExpirationDate)
        Me.SplitContainerControl2.Panel2.Controls.Add(Me.LabelControl14)
        Me.SplitContainerControl2.Panel2.Controls.Add(Me.txtAlienID)
        Me.SplitContainerControl2.Panel2.Controls.Add(Me.LabelControl13)
        Me.SplitContainerControl2.Panel2.Text = "Panel2"
        Me.SplitContainerControl2.Size = New System.Drawing.Size(806, 62)
        Me.SplitContainerControl2.SplitterPosition = 354
        Me.SplitContainerControl2.TabIndex = 24
        Me.SplitContainerControl2.Text = "SplitContainerControl2"
        '
        'cmbResidentStatus
        '
        Me.cmbResidentStatus.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbResidentStatus.Location = New System.Drawing.Point(0, 22)
        Me.cmbResidentStatus.Name = "cmbResidentStatus"
        Me.cmbResidentStatus.Properties.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 22.0!)
        Me.cmbResidentStatus.Properties.Appearance.Options.UseFont = True
        Me.cmbResidentStatus.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Microsoft Sans Serif", 22.0!)
        Me.cmbResidentStatus.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbResidentStatus.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbResidentStatus.Properties.DropDownRows = 50
        Me.cmbResidentStatus.Properties.NullText = ""
        Me.cmbResidentStatus.Size = New System.Drawing.Size(354, 40)
        Me.cmbResidentStatus.TabIndex = 18
        '
        'LabelControl12
        '
        Me.LabelControl12.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelControl12.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold)
        Me.LabelControl12.Appearance.Options.UseFont = True
        Me.LabelControl12.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl12.Location = New System.Drawing.Point(0, 2)
        Me.LabelControl12.Name = "LabelControl12"
        Me.LabelControl12.Size = New System.Drawing.Size(354, 20)
        Me.LabelControl12.TabIndex = 17
        Me.LabelControl12.Text = "Resident Status"
        '
        'dtmAlienExpirationDate
        '
        Me.dtmAlienExpirationDate.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dtmAlienExpirationDate.EditValue = Nothing
        Me.dtmAlienExpirationDate.Location = New System.Drawing.Point(249, 22)
        Me.dtmAlienExpirationDate.Name = "dtmAlienExpirationDate"
        Me.dtmAlienExpirationDate.Properties.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 22.0!)
        Me.dtmAlienExpirationDate.Properties.Appearance.Options.UseFont = True
        SerializableAppearanceObject5.Font = New System.Drawing.Font("Tahoma", 15.0!)
        SerializableAppearanceObject5.Options.UseFont = True
        SerializableAppearanceObject6.Font = New System.Drawing.Font("Tahoma", 15.0!)
        SerializableAppearanceObject6.Options.UseFont = True
        SerializableAppearanceObject7.Font = New System.Drawing.Font("Tahoma", 15.0!)
        SerializableAppearanceObject7.Options.UseFont = True
        SerializableAppearanceObject8.Font = New System.Drawing.Font("Tahoma", 15.0!)
        SerializableAppearanceObject8.Options.UseFont = True
        Me.dtmAlienExpirationDate.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo, "", -1, True, True, False, EditorButtonImageOptions2, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject5, SerializableAppearanceObject6, SerializableAppearanceObject7, SerializableAppearanceObject8, "", Nothing, Nothing)})
        Me.dtmAlienExpirationDate.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtmAlienExpirationDate.Properties.CalendarView = DevExpress.XtraEditors.Repository.CalendarView.TouchUI
        Me.dtmAlienExpirationDate.Properties.NullDate = New System.DateTime(2016, 1, 1, 14, 41, 5, 0)
        Me.dtmAlienExpirationDate.Properties.NullDateCalendarValue = New System.DateTime(2016, 1, 1, 14, 41, 5, 0)
        Me.dtmAlienExpirationDate.Properties.VistaDisplayMode = DevExpress.Utils.DefaultBoolean.[False]
        Me.dtmAlienExpirationDate.Size = New System.Drawing.Size(187, 40)
        Me.dtmAlienExpirationDate.TabIndex = 20
        '
        'LabelControl14
        '
        Me.LabelControl14.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelControl14.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold)
        Me.LabelControl14.Appearance.Options.UseFont = True
        Me.LabelControl14.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl14.Location = New System.Drawing.Point(249, 2)
        Me.LabelControl14.Name = "LabelControl14"
        Me.LabelControl14.Size = New System.Drawing.Size(150, 20)
        Me.LabelControl14.TabIndex = 21
        Me.LabelControl14.Text = "Alien ID Expiration"
        '
        'txtAlienID
        '
        Me.txtAlienID.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtAlienID.Location = New System.Drawing.Point(0, 22)
        Me.txtAlienID.Name = "txtAlienID"
        Me.txtAlienID.Properties.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 22.0!)
        Me.txtAlienID.Properties.Appearance.Options.UseFont = True
        Me.txtAlienID.Properties.Appearance.Options.UseTextOptions = True
        Me.txtAlienID.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.txtAlienID.Size = New System.Drawing.Size(243, 40)
        Me.txtAlienID.TabIndex = 19
        '
        'LabelControl13
        '
        Me.LabelControl13.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelControl13.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold)
        Me.LabelControl13.Appearance.Options.UseFont = True
        Me.LabelControl13.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl13.Location = New System.Drawing.Point(0, 2)
        Me.LabelControl13.Name = "LabelControl13"
        Me.LabelControl13.Size = New System.Drawing.Size(155, 20)
        Me.LabelControl13.TabIndex = 20
        Me.LabelControl13.Text = "Alien ID"
        '
        'cmbGender
        '
        Me.cmbGender.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbGender.EditValue = ""
        Me.cmbGender.Location = New System.Drawing.Point(621, 89)
        Me.cmbGender.Name = "cmbGender"
        Me.cmbGender.Properties.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 22.0!)
        Me.cmbGender.Properties.Appearance.Options.UseFont = True
        Me.cmbGender.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Microsoft Sans Serif", 22.0!)
        Me.cmbGender.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbGender.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbGender.Properties.DropDownRows = 50
        Me.cmbGender.Properties.NullText = "M/F"
        Me.cmbGender.Size = New System.Drawing.Size(190, 40)
        Me.cmbGender.TabIndex = 15
        '
        'LabelControl11
        '
        Me.LabelControl11.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Bold)
        Me.LabelControl11.Appearance.Options.UseFont = True
        Me.LabelControl11.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl11.Location = New System.Drawing.Point(5, 134)
        Me.LabelControl11.Name = "LabelControl11"
        Me.LabelControl11.Size = New System.Drawing.Size(190, 20)
        Me.LabelControl11.TabIndex = 15
        Me.LabelControl11.Text = "Email Address"
        '
        'txtEmail
        '
        Me.txtEmail.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtEmail.Location = New System.Drawing.Point(5, 155)
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.Properties.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 22.0!)
        Me.txtEmail.Properties.Appearance.Options.UseFont = True
        Me.txtEmail.Properties.Appearance.Options.UseTextOptions = True
        Me.txtEmail.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.txtEmail.Size = New System.Drawing.Size(567, 40)
        Me.txtEmail.TabIndex = 16
        '
        'LabelControl10
        '
        Me.LabelControl10.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelControl10.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Bold)
        Me.LabelControl10.Appearance.Options.UseFont = True
        Me.LabelControl10.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl10.Location = New System.Drawing.Point(577, 134)
        Me.LabelControl10.Name = "LabelControl10"
        Me.LabelControl10.Size = New System.Drawing.Size(190, 20)
        Me.LabelControl10.TabIndex = 13
        Me.LabelControl10.Text = "Phone Number"
        '
        'txtPhoneNo
        '
        Me.txtPhoneNo.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtPhoneNo.Location = New System.Drawing.Point(577, 155)
        Me.txtPhoneNo.Name = "txtPhoneNo"
        Me.txtPhoneNo.Properties.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 22.0!)
        Me.txtPhoneNo.Properties.Appearance.Options.UseFont = True
        Me.txtPhoneNo.Properties.Appearance.Options.UseTextOptions = True
        Me.txtPhoneNo.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.txtPhoneNo.Properties.Mask.EditMask = "(\(\d\d\d\) )?\d{1,3}-\d\d\d-\d\d\d\d"
        Me.txtPhoneNo.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.RegEx
        Me.txtPhoneNo.Size = New System.Drawing.Size(234, 40)
        Me.txtPhoneNo.TabIndex = 17
        '
        'LabelControl9
        '
        Me.LabelControl9.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelControl9.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Bold)
        Me.LabelControl9.Appearance.Options.UseFont = True
        Me.LabelControl9.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl9.Location = New System.Drawing.Point(577, 99)
        Me.LabelControl9.Name = "LabelControl9"
        Me.LabelControl9.Size = New System.Drawing.Size(39, 20)
        Me.LabelControl9.TabIndex = 10
        Me.LabelControl9.Text = "M/F"
        '
        'LabelControl8
        '
        Me.LabelControl8.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelControl8.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Bold)
        Me.LabelControl8.Appearance.Options.UseFont = True
        Me.LabelControl8.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl8.Location = New System.Drawing.Point(396, 24)
        Me.LabelControl8.Name = "LabelControl8"
        Me.LabelControl8.Size = New System.Drawing.Size(415, 20)
        Me.LabelControl8.TabIndex = 9
        Me.LabelControl8.Text = "Maiden Name"
        '
        'LabelControl7
        '
        Me.LabelControl7.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelControl7.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Bold)
        Me.LabelControl7.Appearance.Options.UseFont = True
        Me.LabelControl7.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl7.Location = New System.Drawing.Point(201, 24)
        Me.LabelControl7.Name = "LabelControl7"
        Me.LabelControl7.Size = New System.Drawing.Size(415, 20)
        Me.LabelControl7.TabIndex = 8
        Me.LabelControl7.Text = "SS#"
        '
        'txtMaidenName
        '
        Me.txtMaidenName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtMaidenName.Location = New System.Drawing.Point(396, 45)
        Me.txtMaidenName.Name = "txtMaidenName"
        Me.txtMaidenName.Properties.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 22.0!)
        Me.txtMaidenName.Properties.Appearance.Options.UseFont = True
        Me.txtMaidenName.Properties.Appearance.Options.UseTextOptions = True
        Me.txtMaidenName.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.txtMaidenName.Size = New System.Drawing.Size(415, 40)
        Me.txtMaidenName.TabIndex = 14
        '
        'LabelControl6
        '
        Me.LabelControl6.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Bold)
        Me.LabelControl6.Appearance.Options.UseFont = True
        Me.LabelControl6.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl6.Location = New System.Drawing.Point(5, 24)
        Me.LabelControl6.Name = "LabelControl6"
        Me.LabelControl6.Size = New System.Drawing.Size(190, 20)
        Me.LabelControl6.TabIndex = 6
        Me.LabelControl6.Text = "Birthday"
        '
        'dtmBirthday
        '
        Me.dtmBirthday.EditValue = Nothing
        Me.dtmBirthday.Location = New System.Drawing.Point(5, 45)
        Me.dtmBirthday.Name = "dtmBirthday"
        Me.dtmBirthday.Properties.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 22.0!)
        Me.dtmBirthday.Properties.Appearance.Options.UseFont = True
        SerializableAppearanceObject9.Font = New System.Drawing.Font("Tahoma", 15.0!)
        SerializableAppearanceObject9.Options.UseFont = True
        SerializableAppearanceObject10.Font = New System.Drawing.Font("Tahoma", 15.0!)
        SerializableAppearanceObject10.Options.UseFont = True
        SerializableAppearanceObject11.Font = New System.Drawing.Font("Tahoma", 15.0!)
        SerializableAppearanceObject11.Options.UseFont = True
        SerializableAppearanceObject12.Font = New System.Drawing.Font("Tahoma", 15.0!)
        SerializableAppearanceObject12.Options.UseFont = True
        Me.dtmBirthday.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo, "", -1, True, True, False, EditorButtonImageOptions3, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject9, SerializableAppearanceObject10, SerializableAppearanceObject11, SerializableAppearanceObject12, "", Nothing, Nothing)})
        Me.dtmBirthday.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtmBirthday.Properties.CalendarView = DevExpress.XtraEditors.Repository.CalendarView.TouchUI
        Me.dtmBirthday.Properties.NullDate = New System.DateTime(1998, 1, 1, 14, 40, 36, 0)
        Me.dtmBirthday.Properties.NullDateCalendarValue = New System.DateTime(1998, 1, 1, 14, 40, 36, 0)
        Me.dtmBirthday.Properties.VistaDisplayMode = DevExpress.Utils.DefaultBoolean.[False]
        Me.dtmBirthday.Size = New System.Drawing.Size(190, 40)
        Me.dtmBirthday.TabIndex = 12
        '
        'txtSSNo
        '
        Me.txtSSNo.Location = New System.Drawing.Point(201, 45)
        Me.txtSSNo.Name = "txtSSNo"
        Me.txtSSNo.Properties.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 22.0!)
        Me.txtSSNo.Properties.Appearance.Options.UseFont = True
        Me.txtSSNo.Properties.Appearance.Options.UseTextOptions = True
        Me.txtSSNo.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.txtSSNo.Properties.Mask.EditMask = "\d\d\d-\d\d-\d\d\d\d"
        Me.txtSSNo.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.RegEx
        Me.txtSSNo.Properties.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtSSNo.Size = New System.Drawing.Size(190, 40)
        Me.txtSSNo.TabIndex = 13
        '
        'gbAddress
        '
        Me.gbAddress.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gbAddress.Controls.Add(Me.LabelControl24)
        Me.gbAddress.Controls.Add(Me.txtAptNo)
        Me.gbAddress.Controls.Add(Me.LabelControl21)
        Me.gbAddress.Controls.Add(Me.LabelControl20)
        Me.gbAddress.Controls.Add(Me.LabelControl19)
        Me.gbAddress.Controls.Add(Me.LabelControl18)
        Me.gbAddress.Controls.Add(Me.cmbState)
        Me.gbAddress.Controls.Add(Me.txtZipCode)
        Me.gbAddress.Controls.Add(Me.txtCity)
        Me.gbAddress.Controls.Add(Me.txtAddress)
        Me.gbAddress.Location = New System.Drawing.Point(6, 5)
        Me.gbAddress.Name = "gbAddress"
        Me.gbAddress.Size = New System.Drawing.Size(816, 149)
        Me.gbAddress.TabIndex = 5
        Me.gbAddress.Text = "Address"
        '
        'LabelControl24
        '
        Me.LabelControl24.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelControl24.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Bold)
        Me.LabelControl24.Appearance.Options.UseFont = True
        Me.LabelControl24.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl24.Location = New System.Drawing.Point(648, 21)
        Me.LabelControl24.Name = "LabelControl24"
        Me.LabelControl24.Size = New System.Drawing.Size(162, 20)
        Me.LabelControl24.TabIndex = 12
        Me.LabelControl24.Text = "Apt #"
        '
        'txtAptNo
        '
        Me.txtAptNo.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtAptNo.Location = New System.Drawing.Point(648, 42)
        Me.txtAptNo.Name = "txtAptNo"
        Me.txtAptNo.Properties.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 22.0!)
        Me.txtAptNo.Properties.Appearance.Options.UseFont = True
        Me.txtAptNo.Properties.Appearance.Options.UseTextOptions = True
        Me.txtAptNo.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.txtAptNo.Size = New System.Drawing.Size(162, 40)
        Me.txtAptNo.TabIndex = 9
        '
        'LabelControl21
        '
        Me.LabelControl21.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelControl21.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Bold)
        Me.LabelControl21.Appearance.Options.UseFont = True
        Me.LabelControl21.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl21.Location = New System.Drawing.Point(649, 84)
        Me.LabelControl21.Name = "LabelControl21"
        Me.LabelControl21.Size = New System.Drawing.Size(162, 20)
        Me.LabelControl21.TabIndex = 10
        Me.LabelControl21.Text = "Zip"
        '
        'LabelControl20
        '
        Me.LabelControl20.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelControl20.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Bold)
        Me.LabelControl20.Appearance.Options.UseFont = True
        Me.LabelControl20.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl20.Location = New System.Drawing.Point(503, 84)
        Me.LabelControl20.Name = "LabelControl20"
        Me.LabelControl20.Size = New System.Drawing.Size(140, 20)
        Me.LabelControl20.TabIndex = 9
        Me.LabelControl20.Text = "State"
        '
        'LabelControl19
        '
        Me.LabelControl19.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Bold)
        Me.LabelControl19.Appearance.Options.UseFont = True
        Me.LabelControl19.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl19.Location = New System.Drawing.Point(5, 84)
        Me.LabelControl19.Name = "LabelControl19"
        Me.LabelControl19.Size = New System.Drawing.Size(268, 20)
        Me.LabelControl19.TabIndex = 8
        Me.LabelControl19.Text = "City"
        '
        'LabelControl18
        '
        Me.LabelControl18.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Bold)
        Me.LabelControl18.Appearance.Options.UseFont = True
        Me.LabelControl18.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl18.Location = New System.Drawing.Point(5, 22)
        Me.LabelControl18.Name = "LabelControl18"
        Me.LabelControl18.Size = New System.Drawing.Size(190, 20)
        Me.LabelControl18.TabIndex = 7
        Me.LabelControl18.Text = "Address"
        '
        'cmbState
        '
        Me.cmbState.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbState.Location = New System.Drawing.Point(504, 105)
        Me.cmbState.Name = "cmbState"
        Me.cmbState.Properties.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 22.0!)
        Me.cmbState.Properties.Appearance.Options.UseFont = True
        Me.cmbState.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Microsoft Sans Serif", 22.0!)
        Me.cmbState.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbState.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbState.Properties.DropDownRows = 50
        Me.cmbState.Properties.NullText = "State"
        Me.cmbState.Size = New System.Drawing.Size(139, 40)
        Me.cmbState.TabIndex = 10
        '
        'txtZipCode
        '
        Me.txtZipCode.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtZipCode.Location = New System.Drawing.Point(649, 105)
        Me.txtZipCode.Name = "txtZipCode"
        Me.txtZipCode.Properties.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 22.0!)
        Me.txtZipCode.Properties.Appearance.Options.UseFont = True
        Me.txtZipCode.Properties.Appearance.Options.UseTextOptions = True
        Me.txtZipCode.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.txtZipCode.Size = New System.Drawing.Size(162, 40)
        Me.txtZipCode.TabIndex = 11
        '
        'txtCity
        '
        Me.txtCity.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCity.Location = New System.Drawing.Point(5, 105)
        Me.txtCity.Name = "txtCity"
        Me.txtCity.Properties.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 22.0!)
        Me.txtCity.Properties.Appearance.Options.UseFont = True
        Me.txtCity.Properties.Appearance.Options.UseTextOptions = True
        Me.txtCity.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.txtCity.Size = New System.Drawing.Size(493, 40)
        Me.txtCity.TabIndex = 9
        '
        'txtAddress
        '
        Me.txtAddress.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtAddress.Location = New System.Drawing.Point(5, 42)
        Me.txtAddress.Name = "txtAddress"
        Me.txtAddress.Properties.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 22.0!)
        Me.txtAddress.Properties.Appearance.Options.UseFont = True
        Me.txtAddress.Properties.Appearance.Options.UseTextOptions = True
        Me.txtAddress.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.txtAddress.Size = New System.Drawing.Size(638, 40)
        Me.txtAddress.TabIndex = 8
        '
        'lblShowName1
        '
        Me.lblShowName1.Appearance.Font = New System.Drawing.Font("Tahoma", 16.0!, System.Drawing.FontStyle.Bold)
        Me.lblShowName1.Appearance.Options.UseFont = True
        Me.lblShowName1.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblShowName1.Location = New System.Drawing.Point(6, 5)
        Me.lblShowName1.Name = "lblShowName1"
        Me.lblShowName1.Size = New System.Drawing.Size(247, 26)
        Me.lblShowName1.TabIndex = 1
        Me.lblShowName1.Text = "Employee Detail"
        '
        'tabFormI9Info
        '
        Me.tabFormI9Info.Appearance.Header.Font = New System.Drawing.Font("Tahoma", 16.0!, System.Drawing.FontStyle.Bold)
        Me.tabFormI9Info.Appearance.Header.Options.UseFont = True
        Me.tabFormI9Info.Controls.Add(Me.PanelControl1)
        Me.tabFormI9Info.Name = "tabFormI9Info"
        Me.tabFormI9Info.Size = New System.Drawing.Size(827, 506)
        Me.tabFormI9Info.Text = "Form I9 Info"
        '
        'PanelControl1
        '
        Me.PanelControl1.Controls.Add(Me.btnPrev3)
        Me.PanelControl1.Controls.Add(Me.btnNext3)
        Me.PanelControl1.Controls.Add(Me.SplitContainerControl1)
        Me.PanelControl1.Controls.Add(Me.lblShowName2)
        Me.PanelControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelControl1.Location = New System.Drawing.Point(0, 0)
        Me.PanelControl1.Name = "PanelControl1"
        Me.PanelControl1.Size = New System.Drawing.Size(827, 506)
        Me.PanelControl1.TabIndex = 1
        '
        'btnPrev3
        '
        Me.btnPrev3.Appearance.Font = New System.Drawing.Font("Tahoma", 20.0!, System.Drawing.FontStyle.Bold)
        Me.btnPrev3.Appearance.Options.UseFont = True
        Me.btnPrev3.ImageOptions.Image = CType(resources.GetObject("btnPrev3.ImageOptions.Image"), System.Drawing.Image)
        Me.btnPrev3.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.btnPrev3.Location = New System.Drawing.Point(17, 356)
        Me.btnPrev3.Name = "btnPrev3"
        Me.btnPrev3.Size = New System.Drawing.Size(158, 95)
        Me.btnPrev3.TabIndex = 16
        Me.btnPrev3.Text = "PREV"
        Me.btnPrev3.Visible = False
        '
        'btnNext3
        '
        Me.btnNext3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnNext3.Appearance.Font = New System.Drawing.Font("Tahoma", 20.0!, System.Drawing.FontStyle.Bold)
        Me.btnNext3.Appearance.Options.UseFont = True
        Me.btnNext3.ImageOptions.Image = CType(resources.GetObject("btnNext3.ImageOptions.Image"), System.Drawing.Image)
        Me.btnNext3.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.btnNext3.Location = New System.Drawing.Point(652, 356)
        Me.btnNext3.Name = "btnNext3"
        Me.btnNext3.Size = New System.Drawing.Size(158, 95)
        Me.btnNext3.TabIndex = 30
        Me.btnNext3.Text = "NEXT"
        Me.btnNext3.Visible = False
        '
        'SplitContainerControl1
        '
        Me.SplitContainerControl1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SplitContainerControl1.FixedPanel = DevExpress.XtraEditors.SplitFixedPanel.None
        Me.SplitContainerControl1.Location = New System.Drawing.Point(6, 33)
        Me.SplitContainerControl1.Name = "SplitContainerControl1"
        '
        'SplitContainerControl1.Panel1
        '
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.LabelControl31)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.LabelControl29)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.LabelControl27)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.LabelControl25)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.txtDocID1)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.dtmDocExpiry1)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.cmbDocType1)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.txtDocAuthority1)
        Me.SplitContainerControl1.Panel1.Text = "Panel1"
        '
        'SplitContainerControl1.Panel2
        '
        Me.SplitContainerControl1.Panel2.Controls.Add(Me.LabelControl32)
        Me.SplitContainerControl1.Panel2.Controls.Add(Me.LabelControl30)
        Me.SplitContainerControl1.Panel2.Controls.Add(Me.LabelControl28)
        Me.SplitContainerControl1.Panel2.Controls.Add(Me.LabelControl26)
        Me.SplitContainerControl1.Panel2.Controls.Add(Me.txtTemp3)
        Me.SplitContainerControl1.Panel2.Controls.Add(Me.txtDocID2)
        Me.SplitContainerControl1.Panel2.Controls.Add(Me.dtmDocExpiry2)
        Me.SplitContainerControl1.Panel2.Controls.Add(Me.cmbDocType2)
        Me.SplitContainerControl1.Panel2.Controls.Add(Me.txtDocAuthority2)
        Me.SplitContainerControl1.Panel2.Text = "Panel2"
        Me.SplitContainerControl1.Size = New System.Drawing.Size(816, 306)
        Me.SplitContainerControl1.SplitterPosition = 404
        Me.SplitContainerControl1.TabIndex = 6
        Me.SplitContainerControl1.Text = "SplitContainerControl1"
        '
        'LabelControl31
        '
        Me.LabelControl31.Appearance.Font = New System.Drawing.Font("Tahoma", 14.0!, System.Drawing.FontStyle.Bold)
        Me.LabelControl31.Appearance.Options.UseFont = True
        Me.LabelControl31.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl31.Location = New System.Drawing.Point(11, 227)
        Me.LabelControl31.Name = "LabelControl31"
        Me.LabelControl31.Size = New System.Drawing.Size(247, 26)
        Me.LabelControl31.TabIndex = 29
        Me.LabelControl31.Text = "Document Expiration"
        '
        'LabelControl29
        '
        Me.LabelControl29.Appearance.Font = New System.Drawing.Font("Tahoma", 14.0!, System.Drawing.FontStyle.Bold)
        Me.LabelControl29.Appearance.Options.UseFont = True
        Me.LabelControl29.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl29.Location = New System.Drawing.Point(11, 150)
        Me.LabelControl29.Name = "LabelControl29"
        Me.LabelControl29.Size = New System.Drawing.Size(247, 26)
        Me.LabelControl29.TabIndex = 28
        Me.LabelControl29.Text = "Document ID"
        '
        'LabelControl27
        '
        Me.LabelControl27.Appearance.Font = New System.Drawing.Font("Tahoma", 14.0!, System.Drawing.FontStyle.Bold)
        Me.LabelControl27.Appearance.Options.UseFont = True
        Me.LabelControl27.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl27.Location = New System.Drawing.Point(11, 76)
        Me.LabelControl27.Name = "LabelControl27"
        Me.LabelControl27.Size = New System.Drawing.Size(247, 26)
        Me.LabelControl27.TabIndex = 27
        Me.LabelControl27.Text = "Document Authority"
        '
        'LabelControl25
        '
        Me.LabelControl25.Appearance.Font = New System.Drawing.Font("Tahoma", 14.0!, System.Drawing.FontStyle.Bold)
        Me.LabelControl25.Appearance.Options.UseFont = True
        Me.LabelControl25.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl25.Location = New System.Drawing.Point(11, 4)
        Me.LabelControl25.Name = "LabelControl25"
        Me.LabelControl25.Size = New System.Drawing.Size(247, 26)
        Me.LabelControl25.TabIndex = 26
        Me.LabelControl25.Text = "Document Type"
        '
        'txtDocID1
        '
        Me.txtDocID1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDocID1.Location = New System.Drawing.Point(11, 178)
        Me.txtDocID1.Name = "txtDocID1"
        Me.txtDocID1.Properties.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 22.0!)
        Me.txtDocID1.Properties.Appearance.Options.UseFont = True
        Me.txtDocID1.Properties.Appearance.Options.UseTextOptions = True
        Me.txtDocID1.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.txtDocID1.Size = New System.Drawing.Size(388, 40)
        Me.txtDocID1.TabIndex = 24
        '
        'dtmDocExpiry1
        '
        Me.dtmDocExpiry1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dtmDocExpiry1.EditValue = Nothing
        Me.dtmDocExpiry1.Location = New System.Drawing.Point(11, 255)
        Me.dtmDocExpiry1.Name = "dtmDocExpiry1"
        Me.dtmDocExpiry1.Properties.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 22.0!)
        Me.dtmDocExpiry1.Properties.Appearance.Options.UseFont = True
        SerializableAppearanceObject13.Font = New System.Drawing.Font("Tahoma", 15.0!)
        SerializableAppearanceObject13.Options.UseFont = True
        SerializableAppearanceObject14.Font = New System.Drawing.Font("Tahoma", 15.0!)
        SerializableAppearanceObject14.Options.UseFont = True
        SerializableAppearanceObject15.Font = New System.Drawing.Font("Tahoma", 15.0!)
        SerializableAppearanceObject15.Options.UseFont = True
        SerializableAppearanceObject16.Font = New System.Drawing.Font("Tahoma", 15.0!)
        SerializableAppearanceObject16.Options.UseFont = True
        Me.dtmDocExpiry1.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo, "", -1, True, True, False, EditorButtonImageOptions4, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject13, SerializableAppearanceObject14, SerializableAppearanceObject15, SerializableAppearanceObject16, "", Nothing, Nothing)})
        Me.dtmDocExpiry1.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtmDocExpiry1.Properties.CalendarView = DevExpress.XtraEditors.Repository.CalendarView.TouchUI
        Me.dtmDocExpiry1.Properties.NullDate = New System.DateTime(2016, 1, 1, 13, 27, 29, 0)
        Me.dtmDocExpiry1.Properties.NullDateCalendarValue = New System.DateTime(2016, 1, 1, 13, 27, 29, 0)
        Me.dtmDocExpiry1.Properties.VistaDisplayMode = DevExpress.Utils.DefaultBoolean.[False]
        Me.dtmDocExpiry1.Size = New System.Drawing.Size(388, 40)
        Me.dtmDocExpiry1.TabIndex = 25
        '
        'cmbDocType1
        '
        Me.cmbDocType1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbDocType1.Location = New System.Drawing.Point(11, 32)
        Me.cmbDocType1.Name = "cmbDocType1"
        Me.cmbDocType1.Properties.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.0!)
        Me.cmbDocType1.Properties.Appearance.Options.UseFont = True
        Me.cmbDocType1.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Microsoft Sans Serif", 22.0!)
        Me.cmbDocType1.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbDocType1.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbDocType1.Properties.DropDownRows = 50
        Me.cmbDocType1.Properties.NullText = "Work Document"
        Me.cmbDocType1.Size = New System.Drawing.Size(388, 38)
        Me.cmbDocType1.TabIndex = 22
        '
        'txtDocAuthority1
        '
        Me.txtDocAuthority1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDocAuthority1.Location = New System.Drawing.Point(11, 104)
        Me.txtDocAuthority1.Name = "txtDocAuthority1"
        Me.txtDocAuthority1.Properties.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 22.0!)
        Me.txtDocAuthority1.Properties.Appearance.Options.UseFont = True
        Me.txtDocAuthority1.Properties.Appearance.Options.UseTextOptions = True
        Me.txtDocAuthority1.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.txtDocAuthority1.Size = New System.Drawing.Size(388, 40)
        Me.txtDocAuthority1.TabIndex = 23
        '
        'LabelControl32
        '
        Me.LabelControl32.Appearance.Font = New System.Drawing.Font("Tahoma", 14.0!, System.Drawing.FontStyle.Bold)
        Me.LabelControl32.Appearance.Options.UseFont = True
        Me.LabelControl32.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl32.Location = New System.Drawing.Point(8, 227)
        Me.LabelControl32.Name = "LabelControl32"
        Me.LabelControl32.Size = New System.Drawing.Size(247, 26)
        Me.LabelControl32.TabIndex = 33
        Me.LabelControl32.Text = "Document Expiration"
        '
        'LabelControl30
        '
        Me.LabelControl30.Appearance.Font = New System.Drawing.Font("Tahoma", 14.0!, System.Drawing.FontStyle.Bold)
        Me.LabelControl30.Appearance.Options.UseFont = True
        Me.LabelControl30.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl30.Location = New System.Drawing.Point(8, 150)
        Me.LabelControl30.Name = "LabelControl30"
        Me.LabelControl30.Size = New System.Drawing.Size(247, 26)
        Me.LabelControl30.TabIndex = 32
        Me.LabelControl30.Text = "Document ID"
        '
        'LabelControl28
        '
        Me.LabelControl28.Appearance.Font = New System.Drawing.Font("Tahoma", 14.0!, System.Drawing.FontStyle.Bold)
        Me.LabelControl28.Appearance.Options.UseFont = True
        Me.LabelControl28.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl28.Location = New System.Drawing.Point(8, 76)
        Me.LabelControl28.Name = "LabelControl28"
        Me.LabelControl28.Size = New System.Drawing.Size(247, 26)
        Me.LabelControl28.TabIndex = 31
        Me.LabelControl28.Text = "Document Authority"
        '
        'LabelControl26
        '
        Me.LabelControl26.Appearance.Font = New System.Drawing.Font("Tahoma", 14.0!, System.Drawing.FontStyle.Bold)
        Me.LabelControl26.Appearance.Options.UseFont = True
        Me.LabelControl26.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl26.Location = New System.Drawing.Point(8, 4)
        Me.LabelControl26.Name = "LabelControl26"
        Me.LabelControl26.Size = New System.Drawing.Size(247, 26)
        Me.LabelControl26.TabIndex = 30
        Me.LabelControl26.Text = "Document Type"
        '
        'txtTemp3
        '
        Me.txtTemp3.Location = New System.Drawing.Point(8, 209)
        Me.txtTemp3.Name = "txtTemp3"
        Me.txtTemp3.Properties.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 24.0!)
        Me.txtTemp3.Properties.Appearance.Options.UseFont = True
        Me.txtTemp3.Properties.Appearance.Options.UseTextOptions = True
        Me.txtTemp3.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.txtTemp3.Size = New System.Drawing.Size(0, 44)
        Me.txtTemp3.TabIndex = 1
        '
        'txtDocID2
        '
        Me.txtDocID2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDocID2.Location = New System.Drawing.Point(8, 178)
        Me.txtDocID2.Name = "txtDocID2"
        Me.txtDocID2.Properties.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 22.0!)
        Me.txtDocID2.Properties.Appearance.Options.UseFont = True
        Me.txtDocID2.Properties.Appearance.Options.UseTextOptions = True
        Me.txtDocID2.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.txtDocID2.Size = New System.Drawing.Size(353, 40)
        Me.txtDocID2.TabIndex = 28
        '
        'dtmDocExpiry2
        '
        Me.dtmDocExpiry2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dtmDocExpiry2.EditValue = Nothing
        Me.dtmDocExpiry2.Location = New System.Drawing.Point(8, 255)
        Me.dtmDocExpiry2.Name = "dtmDocExpiry2"
        Me.dtmDocExpiry2.Properties.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 22.0!)
        Me.dtmDocExpiry2.Properties.Appearance.Options.UseFont = True
        SerializableAppearanceObject17.Font = New System.Drawing.Font("Tahoma", 15.0!)
        SerializableAppearanceObject17.Options.UseFont = True
        SerializableAppearanceObject18.Font = New System.Drawing.Font("Tahoma", 15.0!)
        SerializableAppearanceObject18.Options.UseFont = True
        SerializableAppearanceObject19.Font = New System.Drawing.Font("Tahoma", 15.0!)
        SerializableAppearanceObject19.Options.UseFont = True
        SerializableAppearanceObject20.Font = New System.Drawing.Font("Tahoma", 15.0!)
        SerializableAppearanceObject20.Options.UseFont = True
        Me.dtmDocExpiry2.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo, "", -1, True, True, False, EditorButtonImageOptions5, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject17, SerializableAppearanceObject18, SerializableAppearanceObject19, SerializableAppearanceObject20, "", Nothing, Nothing)})
        Me.dtmDocExpiry2.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dtmDocExpiry2.Properties.CalendarView = DevExpress.XtraEditors.Repository.CalendarView.TouchUI
        Me.dtmDocExpiry2.Properties.NullDate = New System.DateTime(2016, 1, 1, 13, 27, 29, 0)
        Me.dtmDocExpiry2.Properties.NullDateCalendarValue = New System.DateTime(2016, 1, 1, 13, 27, 29, 0)
        Me.dtmDocExpiry2.Properties.VistaDisplayMode = DevExpress.Utils.DefaultBoolean.[False]
        Me.dtmDocExpiry2.Size = New System.Drawing.Size(353, 40)
        Me.dtmDocExpiry2.TabIndex = 29
        '
        'cmbDocType2
        '
        Me.cmbDocType2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbDocType2.Location = New System.Drawing.Point(8, 32)
        Me.cmbDocType2.Name = "cmbDocType2"
        Me.cmbDocType2.Properties.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.0!)
        Me.cmbDocType2.Properties.Appearance.Options.UseFont = True
        Me.cmbDocType2.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Microsoft Sans Serif", 22.0!)
        Me.cmbDocType2.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbDocType2.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbDocType2.Properties.DropDownRows = 50
        Me.cmbDocType2.Properties.NullText = "Work Document"
        Me.cmbDocType2.Size = New System.Drawing.Size(353, 38)
        Me.cmbDocType2.TabIndex = 26
        '
        'txtDocAuthority2
        '
        Me.txtDocAuthority2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDocAuthority2.Location = New System.Drawing.Point(8, 104)
        Me.txtDocAuthority2.Name = "txtDocAuthority2"
        Me.txtDocAuthority2.Properties.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 22.0!)
        Me.txtDocAuthority2.Properties.Appearance.Options.UseFont = True
        Me.txtDocAuthority2.Properties.Appearance.Options.UseTextOptions = True
        Me.txtDocAuthority2.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.txtDocAuthority2.Size = New System.Drawing.Size(353, 40)
        Me.txtDocAuthority2.TabIndex = 27
        '
        'lblShowName2
        '
        Me.lblShowName2.Appearance.Font = New System.Drawing.Font("Tahoma", 16.0!, System.Drawing.FontStyle.Bold)
        Me.lblShowName2.Appearance.Options.UseFont = True
        Me.lblShowName2.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblShowName2.Location = New System.Drawing.Point(6, 5)
        Me.lblShowName2.Name = "lblShowName2"
        Me.lblShowName2.Size = New System.Drawing.Size(247, 26)
        Me.lblShowName2.TabIndex = 1
        Me.lblShowName2.Text = "Employee Detail"
        '
        'tabFormW4
        '
        Me.tabFormW4.Appearance.Header.Font = New System.Drawing.Font("Tahoma", 16.0!, System.Drawing.FontStyle.Bold)
        Me.tabFormW4.Appearance.Header.Options.UseFont = True
        Me.tabFormW4.Controls.Add(Me.pnlW4)
        Me.tabFormW4.Name = "tabFormW4"
        Me.tabFormW4.Size = New System.Drawing.Size(827, 506)
        Me.tabFormW4.Text = "Form W4"
        '
        'pnlW4
        '
        Me.pnlW4.Controls.Add(Me.btnSignatureCamera)
        Me.pnlW4.Controls.Add(Me.LabelControl33)
        Me.pnlW4.Controls.Add(Me.txtConfirmationSSNo)
        Me.pnlW4.Controls.Add(Me.txtTemp4)
        Me.pnlW4.Controls.Add(Me.btnPrev4)
        Me.pnlW4.Controls.Add(Me.btnSignature)
        Me.pnlW4.Controls.Add(Me.PanelControl3)
        Me.pnlW4.Controls.Add(Me.PanelControl2)
        Me.pnlW4.Controls.Add(Me.pnlW4_1)
        Me.pnlW4.Controls.Add(Me.lblShowName3)
        Me.pnlW4.Controls.Add(Me.imgSignature)
        Me.pnlW4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlW4.Location = New System.Drawing.Point(0, 0)
        Me.pnlW4.Name = "pnlW4"
        Me.pnlW4.Size = New System.Drawing.Size(827, 506)
        Me.pnlW4.TabIndex = 0
        '
        'btnSignatureCamera
        '
        Me.btnSignatureCamera.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSignatureCamera.Appearance.Font = New System.Drawing.Font("Tahoma", 18.0!, System.Drawing.FontStyle.Bold)
        Me.btnSignatureCamera.Appearance.Options.UseFont = True
        Me.btnSignatureCamera.Appearance.Options.UseTextOptions = True
        Me.btnSignatureCamera.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.btnSignatureCamera.ImageOptions.Image = CType(resources.GetObject("btnSignatureCamera.ImageOptions.Image"), System.Drawing.Image)
        Me.btnSignatureCamera.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleLeft
        Me.btnSignatureCamera.Location = New System.Drawing.Point(635, 320)
        Me.btnSignatureCamera.Name = "btnSignatureCamera"
        Me.btnSignatureCamera.Size = New System.Drawing.Size(188, 75)
        Me.btnSignatureCamera.TabIndex = 47
        Me.btnSignatureCamera.Text = "Tap to take picture"
        '
        'LabelControl33
        '
        Me.LabelControl33.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelControl33.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!)
        Me.LabelControl33.Appearance.Options.UseFont = True
        Me.LabelControl33.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl33.Location = New System.Drawing.Point(316, 44)
        Me.LabelControl33.Name = "LabelControl33"
        Me.LabelControl33.Size = New System.Drawing.Size(197, 20)
        Me.LabelControl33.TabIndex = 45
        Me.LabelControl33.Text = "Confirmation SS#"
        '
        'txtConfirmationSSNo
        '
        Me.txtConfirmationSSNo.Location = New System.Drawing.Point(11, 33)
        Me.txtConfirmationSSNo.Name = "txtConfirmationSSNo"
        Me.txtConfirmationSSNo.Properties.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 22.0!)
        Me.txtConfirmationSSNo.Properties.Appearance.Options.UseFont = True
        Me.txtConfirmationSSNo.Properties.Appearance.Options.UseTextOptions = True
        Me.txtConfirmationSSNo.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.txtConfirmationSSNo.Properties.Mask.EditMask = "\d\d\d-\d\d-\d\d\d\d"
        Me.txtConfirmationSSNo.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.RegEx
        Me.txtConfirmationSSNo.Properties.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtConfirmationSSNo.Size = New System.Drawing.Size(299, 40)
        Me.txtConfirmationSSNo.TabIndex = 46
        '
        'txtTemp4
        '
        Me.txtTemp4.Location = New System.Drawing.Point(11, 214)
        Me.txtTemp4.Name = "txtTemp4"
        Me.txtTemp4.Properties.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 24.0!)
        Me.txtTemp4.Properties.Appearance.Options.UseFont = True
        Me.txtTemp4.Properties.Appearance.Options.UseTextOptions = True
        Me.txtTemp4.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.txtTemp4.Size = New System.Drawing.Size(0, 44)
        Me.txtTemp4.TabIndex = 42
        '
        'btnPrev4
        '
        Me.btnPrev4.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.btnPrev4.Appearance.Font = New System.Drawing.Font("Tahoma", 20.0!, System.Drawing.FontStyle.Bold)
        Me.btnPrev4.Appearance.Options.UseFont = True
        Me.btnPrev4.ImageOptions.Image = CType(resources.GetObject("btnPrev4.ImageOptions.Image"), System.Drawing.Image)
        Me.btnPrev4.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.btnPrev4.Location = New System.Drawing.Point(11, 400)
        Me.btnPrev4.Name = "btnPrev4"
        Me.btnPrev4.Size = New System.Drawing.Size(158, 95)
        Me.btnPrev4.TabIndex = 41
        Me.btnPrev4.Text = "PREV"
        Me.btnPrev4.Visible = False
        '
        'btnSignature
        '
        Me.btnSignature.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSignature.Appearance.Font = New System.Drawing.Font("Tahoma", 20.0!, System.Drawing.FontStyle.Bold)
        Me.btnSignature.Appearance.Options.UseFont = True
        Me.btnSignature.ImageOptions.Image = CType(resources.GetObject("btnSignature.ImageOptions.Image"), System.Drawing.Image)
        Me.btnSignature.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.btnSignature.Location = New System.Drawing.Point(635, 408)
        Me.btnSignature.Name = "btnSignature"
        Me.btnSignature.Size = New System.Drawing.Size(188, 75)
        Me.btnSignature.TabIndex = 34
        Me.btnSignature.Text = "SIGNATURE"
        '
        'PanelControl3
        '
        Me.PanelControl3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PanelControl3.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl3.Controls.Add(Me.LabelControl17)
        Me.PanelControl3.Controls.Add(Me.txtWithold)
        Me.PanelControl3.Location = New System.Drawing.Point(6, 216)
        Me.PanelControl3.Name = "PanelControl3"
        Me.PanelControl3.Size = New System.Drawing.Size(816, 65)
        Me.PanelControl3.TabIndex = 38
        '
        'LabelControl17
        '
        Me.LabelControl17.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelControl17.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!)
        Me.LabelControl17.Appearance.Options.UseFont = True
        Me.LabelControl17.Appearance.Options.UseTextOptions = True
        Me.LabelControl17.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.LabelControl17.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl17.Location = New System.Drawing.Point(310, 5)
        Me.LabelControl17.Name = "LabelControl17"
        Me.LabelControl17.Size = New System.Drawing.Size(501, 58)
        Me.LabelControl17.TabIndex = 37
        Me.LabelControl17.Text = "Additional amount, if any, you want withheld from each paycheck"
        '
        'txtWithold
        '
        Me.txtWithold.Location = New System.Drawing.Point(5, 9)
        Me.txtWithold.Name = "txtWithold"
        Me.txtWithold.Properties.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 22.0!)
        Me.txtWithold.Properties.Appearance.Options.UseFont = True
        Me.txtWithold.Properties.Appearance.Options.UseTextOptions = True
        Me.txtWithold.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.txtWithold.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.txtWithold.Size = New System.Drawing.Size(299, 40)
        Me.txtWithold.TabIndex = 33
        '
        'PanelControl2
        '
        Me.PanelControl2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PanelControl2.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl2.Controls.Add(Me.LabelControl16)
        Me.PanelControl2.Controls.Add(Me.txtAllowance)
        Me.PanelControl2.Location = New System.Drawing.Point(6, 148)
        Me.PanelControl2.Name = "PanelControl2"
        Me.PanelControl2.Size = New System.Drawing.Size(816, 66)
        Me.PanelControl2.TabIndex = 37
        '
        'LabelControl16
        '
        Me.LabelControl16.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelControl16.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!)
        Me.LabelControl16.Appearance.Options.UseFont = True
        Me.LabelControl16.Appearance.Options.UseTextOptions = True
        Me.LabelControl16.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.LabelControl16.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl16.Location = New System.Drawing.Point(310, 5)
        Me.LabelControl16.Name = "LabelControl16"
        Me.LabelControl16.Size = New System.Drawing.Size(501, 58)
        Me.LabelControl16.TabIndex = 37
        Me.LabelControl16.Text = "Total number of allowances you are claiming (Use worksheet if necessary)"
        '
        'txtAllowance
        '
        Me.txtAllowance.Location = New System.Drawing.Point(5, 9)
        Me.txtAllowance.Name = "txtAllowance"
        Me.txtAllowance.Properties.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 22.0!)
        Me.txtAllowance.Properties.Appearance.Options.UseFont = True
        Me.txtAllowance.Properties.Appearance.Options.UseTextOptions = True
        Me.txtAllowance.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.txtAllowance.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.txtAllowance.Size = New System.Drawing.Size(299, 40)
        Me.txtAllowance.TabIndex = 32
        '
        'pnlW4_1
        '
        Me.pnlW4_1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlW4_1.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.pnlW4_1.Controls.Add(Me.LabelControl15)
        Me.pnlW4_1.Controls.Add(Me.cmbMaritalStatus)
        Me.pnlW4_1.Location = New System.Drawing.Point(6, 83)
        Me.pnlW4_1.Name = "pnlW4_1"
        Me.pnlW4_1.Size = New System.Drawing.Size(816, 64)
        Me.pnlW4_1.TabIndex = 36
        '
        'LabelControl15
        '
        Me.LabelControl15.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelControl15.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!)
        Me.LabelControl15.Appearance.Options.UseFont = True
        Me.LabelControl15.Appearance.Options.UseTextOptions = True
        Me.LabelControl15.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.LabelControl15.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl15.Location = New System.Drawing.Point(310, 5)
        Me.LabelControl15.Name = "LabelControl15"
        Me.LabelControl15.Size = New System.Drawing.Size(501, 58)
        Me.LabelControl15.TabIndex = 37
        Me.LabelControl15.Text = "If married, but legally separated, or spouse is a nonresident alien, check the 'S" & _
    "ingle' box."
        '
        'cmbMaritalStatus
        '
        Me.cmbMaritalStatus.Location = New System.Drawing.Point(5, 9)
        Me.cmbMaritalStatus.Name = "cmbMaritalStatus"
        Me.cmbMaritalStatus.Properties.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!)
        Me.cmbMaritalStatus.Properties.Appearance.Options.UseFont = True
        Me.cmbMaritalStatus.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!)
        Me.cmbMaritalStatus.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbMaritalStatus.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbMaritalStatus.Properties.DropDownRows = 50
        Me.cmbMaritalStatus.Properties.NullText = ""
        Me.cmbMaritalStatus.Size = New System.Drawing.Size(299, 36)
        Me.cmbMaritalStatus.TabIndex = 31
        '
        'lblShowName3
        '
        Me.lblShowName3.Appearance.Font = New System.Drawing.Font("Tahoma", 16.0!, System.Drawing.FontStyle.Bold)
        Me.lblShowName3.Appearance.Options.UseFont = True
        Me.lblShowName3.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblShowName3.Location = New System.Drawing.Point(6, 5)
        Me.lblShowName3.Name = "lblShowName3"
        Me.lblShowName3.Size = New System.Drawing.Size(247, 26)
        Me.lblShowName3.TabIndex = 2
        Me.lblShowName3.Text = "Employee Detail"
        '
        'imgSignature
        '
        Me.imgSignature.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.imgSignature.InitialImage = Nothing
        Me.imgSignature.Location = New System.Drawing.Point(316, 292)
        Me.imgSignature.Name = "imgSignature"
        Me.imgSignature.Size = New System.Drawing.Size(313, 200)
        Me.imgSignature.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgSignature.TabIndex = 39
        Me.imgSignature.TabStop = False
        '
        'frmEmployeeInput
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(861, 772)
        Me.Controls.Add(Me.pnlMain)
        Me.Controls.Add(Me.pnlHeader)
        Me.Controls.Add(Me.pnlTop)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.LookAndFeel.SkinName = "Office 2010 Blue"
        Me.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Name = "frmEmployeeInput"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Employee"
        CType(Me.pnlTop, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlTop.ResumeLayout(False)
        CType(Me.pnlHeader, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlHeader.ResumeLayout(False)
        CType(Me.PictureEdit1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pnlMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlMain.ResumeLayout(False)
        CType(Me.tabControlData, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabControlData.ResumeLayout(False)
        Me.tabEmployeeDetail.ResumeLayout(False)
        CType(Me.pnlEmployeeDetail, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlEmployeeDetail.ResumeLayout(False)
        Me.pnlEmployeeDetail.PerformLayout()
        CType(Me.chkTraining.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtmDateHire.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtmDateHire.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkNewHire.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbCrew.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkH2A.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTemp1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtID.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pnlImage, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlImage.ResumeLayout(False)
        CType(Me.imgEmployee, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtLastName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtMiddleName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFirstName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtEmployeeID.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBadgeID.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabFormI9.ResumeLayout(False)
        CType(Me.pnlFormI9, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlFormI9.ResumeLayout(False)
        CType(Me.txtTemp2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gbPersonalInfo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbPersonalInfo.ResumeLayout(False)
        CType(Me.SplitContainerControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerControl2.ResumeLayout(False)
        CType(Me.cmbResidentStatus.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtmAlienExpirationDate.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtmAlienExpirationDate.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAlienID.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbGender.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtEmail.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPhoneNo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtMaidenName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtmBirthday.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtmBirthday.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSSNo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gbAddress, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbAddress.ResumeLayout(False)
        CType(Me.txtAptNo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbState.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtZipCode.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCity.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAddress.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabFormI9Info.ResumeLayout(False)
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl1.ResumeLayout(False)
        CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerControl1.ResumeLayout(False)
        CType(Me.txtDocID1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtmDocExpiry1.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtmDocExpiry1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbDocType1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDocAuthority1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTemp3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDocID2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtmDocExpiry2.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtmDocExpiry2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbDocType2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDocAuthority2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabFormW4.ResumeLayout(False)
        CType(Me.pnlW4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlW4.ResumeLayout(False)
        CType(Me.txtConfirmationSSNo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTemp4.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl3.ResumeLayout(False)
        CType(Me.txtWithold.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl2.ResumeLayout(False)
        CType(Me.txtAllowance.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pnlW4_1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlW4_1.ResumeLayout(False)
        CType(Me.cmbMaritalStatus.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgSignature, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
