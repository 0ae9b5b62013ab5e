Partial Class frmFormI9New
    Inherits System.Windows.Forms.Form

    Friend WithEvents imgListToolbox As System.Windows.Forms.ImageList
    Friend WithEvents MainMenu As System.Windows.Forms.MainMenu
    Friend WithEvents mnuRecord As System.Windows.Forms.MenuItem
    Friend WithEvents mnuRecNew As System.Windows.Forms.MenuItem
    Friend WithEvents mnuRecUpdate As System.Windows.Forms.MenuItem
    Friend WithEvents mnuRecSave As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem5 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuRecDelete As System.Windows.Forms.MenuItem
    Friend WithEvents mnuRecCancel As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem8 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem9 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem10 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem11 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuRecRefresh As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem13 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuRecPrev As System.Windows.Forms.MenuItem
    Friend WithEvents mnuRecNext As System.Windows.Forms.MenuItem
    Friend WithEvents mnuRecLast As System.Windows.Forms.MenuItem
    Friend WithEvents mnuRecSaveNew As System.Windows.Forms.MenuItem
    Friend WithEvents mnuRecFirst As System.Windows.Forms.MenuItem
    Friend WithEvents TextBox9 As System.Windows.Forms.TextBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents TextBox10 As System.Windows.Forms.TextBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents DateTimePicker2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents TextBox11 As System.Windows.Forms.TextBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents TextBox12 As System.Windows.Forms.TextBox
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents TextBox13 As System.Windows.Forms.TextBox
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents TextBox14 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox15 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox16 As System.Windows.Forms.TextBox
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents btnAccessLogin As System.Windows.Forms.Button
    Friend WithEvents panelMain As System.Windows.Forms.Panel
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents panelButton As System.Windows.Forms.Panel
    Friend WithEvents Toolbar As System.Windows.Forms.ToolBar
    Friend WithEvents btnNew As System.Windows.Forms.ToolBarButton
    Friend WithEvents btnUpdate As System.Windows.Forms.ToolBarButton
    Friend WithEvents btnDelete As System.Windows.Forms.ToolBarButton
    Friend WithEvents btnPrint As System.Windows.Forms.ToolBarButton
    Friend WithEvents btnFirst As System.Windows.Forms.ToolBarButton
    Friend WithEvents btnPrev As System.Windows.Forms.ToolBarButton
    Friend WithEvents btnNext As System.Windows.Forms.ToolBarButton
    Friend WithEvents btnLast As System.Windows.Forms.ToolBarButton
    Friend WithEvents btnSaveAndNew As System.Windows.Forms.ToolBarButton
    Friend WithEvents btnSave As System.Windows.Forms.ToolBarButton
    Friend WithEvents btnCancel As System.Windows.Forms.ToolBarButton
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents btnClear As System.Windows.Forms.Button
    Friend WithEvents Label69 As System.Windows.Forms.Label
    Friend WithEvents Label68 As System.Windows.Forms.Label
    Friend WithEvents txtBadgeNo As System.Windows.Forms.TextBox
    Friend WithEvents txtEmployeeNo As System.Windows.Forms.TextBox
    Friend WithEvents ddBtnEmployeeID As GARVOVAN.ComponentLib.DropDownTableButton
    Friend WithEvents txtEmployeeID As GARVOVAN.ComponentLib.EnhancedTextBox
    Friend WithEvents Label67 As System.Windows.Forms.Label
    Friend WithEvents btnLoadData As System.Windows.Forms.Button
    Friend WithEvents tabMainI9 As System.Windows.Forms.TabControl
    Friend WithEvents tabSection1 As System.Windows.Forms.TabPage
    Friend WithEvents txtS1PrintNameLast As System.Windows.Forms.TextBox
    Friend WithEvents txtS1PreparerAddressStreetNameNo As System.Windows.Forms.TextBox
    Friend WithEvents txtS1AlienRegistrationNumber As System.Windows.Forms.TextBox

    'NOTE: The following procedure is required by the Windows Form Designer
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.imgListToolbox = New System.Windows.Forms.ImageList(Me.components)
        Me.MainMenu = New System.Windows.Forms.MainMenu()
        Me.mnuRecord = New System.Windows.Forms.MenuItem()
        Me.mnuRecNew = New System.Windows.Forms.MenuItem()
        Me.mnuRecUpdate = New System.Windows.Forms.MenuItem()
        Me.mnuRecSave = New System.Windows.Forms.MenuItem()
        Me.mnuRecSaveNew = New System.Windows.Forms.MenuItem()
        Me.MenuItem5 = New System.Windows.Forms.MenuItem()
        Me.mnuRecDelete = New System.Windows.Forms.MenuItem()
        Me.mnuRecCancel = New System.Windows.Forms.MenuItem()
        Me.MenuItem8 = New System.Windows.Forms.MenuItem()
        Me.mnuRecRefresh = New System.Windows.Forms.MenuItem()
        Me.MenuItem9 = New System.Windows.Forms.MenuItem()
        Me.mnuRecFirst = New System.Windows.Forms.MenuItem()
        Me.mnuRecPrev = New System.Windows.Forms.MenuItem()
        Me.mnuRecNext = New System.Windows.Forms.MenuItem()
        Me.mnuRecLast = New System.Windows.Forms.MenuItem()
        Me.panelMain = New System.Windows.Forms.Panel()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.panelButton = New System.Windows.Forms.Panel()
        Me.Toolbar = New System.Windows.Forms.ToolBar()
        Me.btnNew = New System.Windows.Forms.ToolBarButton()
        Me.btnUpdate = New System.Windows.Forms.ToolBarButton()
        Me.btnDelete = New System.Windows.Forms.ToolBarButton()
        Me.btnSave = New System.Windows.Forms.ToolBarButton()
        Me.btnSaveAndNew = New System.Windows.Forms.ToolBarButton()
        Me.btnCancel = New System.Windows.Forms.ToolBarButton()
        Me.btnPrint = New System.Windows.Forms.ToolBarButton()
        Me.btnPrintMulti = New System.Windows.Forms.ToolBarButton()
        Me.btnGeneratePDF = New System.Windows.Forms.ToolBarButton()
        Me.btnGenerateMultiPDF = New System.Windows.Forms.ToolBarButton()
        Me.btnFirst = New System.Windows.Forms.ToolBarButton()
        Me.btnPrev = New System.Windows.Forms.ToolBarButton()
        Me.btnNext = New System.Windows.Forms.ToolBarButton()
        Me.btnLast = New System.Windows.Forms.ToolBarButton()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label67 = New System.Windows.Forms.Label()
        Me.txtEmployeeID = New GARVOVAN.ComponentLib.EnhancedTextBox()
        Me.ddBtnEmployeeID = New GARVOVAN.ComponentLib.DropDownTableButton()
        Me.btnLoadData = New System.Windows.Forms.Button()
        Me.Label68 = New System.Windows.Forms.Label()
        Me.txtEmployeeNo = New System.Windows.Forms.TextBox()
        Me.Label69 = New System.Windows.Forms.Label()
        Me.txtBadgeNo = New System.Windows.Forms.TextBox()
        Me.btnClear = New System.Windows.Forms.Button()
        Me.Label101 = New System.Windows.Forms.Label()
        Me.cmbPreparer = New System.Windows.Forms.ComboBox()
        Me.chkPreparer = New System.Windows.Forms.CheckBox()
        Me.chkUseTranslator = New System.Windows.Forms.CheckBox()
        Me.chkEmptyLastLine = New System.Windows.Forms.CheckBox()
        Me.tabMainI9 = New System.Windows.Forms.TabControl()
        Me.tabSection1 = New System.Windows.Forms.TabPage()
        Me.tabSection2 = New System.Windows.Forms.TabPage()
        Me.tabSection3 = New System.Windows.Forms.TabPage()
        Me.tabListA = New System.Windows.Forms.TabPage()
        Me.tabListBC = New System.Windows.Forms.TabPage()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtS1LastName = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtS1FirstName = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtS1MiddleName = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtS1MaidenName = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtS1Address = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtS1AptNo = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtS1City = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtS1State = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtS1ZipCode = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.dtpS1Bod = New System.Windows.Forms.DateTimePicker()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.txtS1SocialSecurityNo = New System.Windows.Forms.TextBox()
        Me.Label78 = New System.Windows.Forms.Label()
        Me.txtS1EmailAddress = New System.Windows.Forms.TextBox()
        Me.Label79 = New System.Windows.Forms.Label()
        Me.txtS1TelephoneNumber = New System.Windows.Forms.TextBox()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.chkS1USCitizen = New System.Windows.Forms.CheckBox()
        Me.chkS1NonUSCitizen = New System.Windows.Forms.CheckBox()
        Me.chkS1LawfullPermanentResident = New System.Windows.Forms.CheckBox()
        Me.txtS1PermanentResidentALienNo = New System.Windows.Forms.TextBox()
        Me.chkS1AlienAuthorizedToWork = New System.Windows.Forms.CheckBox()
        Me.dtpS1ResidentAlien = New System.Windows.Forms.DateTimePicker()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.txtS1ResidentAlienDate = New System.Windows.Forms.TextBox()
        Me.chkAlien1 = New System.Windows.Forms.CheckBox()
        Me.txtS1AlienRegistrationNumber = New System.Windows.Forms.TextBox()
        Me.chkAlien2 = New System.Windows.Forms.CheckBox()
        Me.pnlAlien2 = New System.Windows.Forms.Panel()
        Me.Label72 = New System.Windows.Forms.Label()
        Me.txtS1I94AdmissionNumber = New System.Windows.Forms.TextBox()
        Me.Label70 = New System.Windows.Forms.Label()
        Me.txtS1ForeignPassportNumber = New System.Windows.Forms.TextBox()
        Me.Label80 = New System.Windows.Forms.Label()
        Me.cmbS1CountryOfIssuance = New System.Windows.Forms.ComboBox()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.imgSignatureI9 = New System.Windows.Forms.PictureBox()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.dtpS1SignatureDate = New System.Windows.Forms.DateTimePicker()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.txtS1PrintNameLast = New System.Windows.Forms.TextBox()
        Me.Label83 = New System.Windows.Forms.Label()
        Me.txtS1PrintNameFirst = New System.Windows.Forms.TextBox()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.dtpS1PreparerDate = New System.Windows.Forms.DateTimePicker()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.txtS1PreparerAddressStreetNameNo = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.txtS1PreparerAddressCity = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.cmbS1PreparerAddressState = New System.Windows.Forms.ComboBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.txtS1PreparerAddressZipCode = New System.Windows.Forms.TextBox()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.imgPreparerSignature = New System.Windows.Forms.PictureBox()
        Me.panelInformationDetailData = New System.Windows.Forms.Panel()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.chkListA = New System.Windows.Forms.CheckBox()
        Me.btnClickListA = New System.Windows.Forms.Button()
        Me.chkListBC = New System.Windows.Forms.CheckBox()
        Me.btnClickListBC = New System.Windows.Forms.Button()
        Me.gbListA = New System.Windows.Forms.GroupBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.cmbs2ADocumentTitle1 = New System.Windows.Forms.ComboBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.txts2AIssuingAuth1 = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.txts2ADocumentNo1 = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.dtps2AExpirationDate1 = New System.Windows.Forms.DateTimePicker()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.cmbs2ADocumentTitle2 = New System.Windows.Forms.ComboBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.txts2AIssuingAuth2 = New System.Windows.Forms.TextBox()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.txts2ADocumentNo2 = New System.Windows.Forms.TextBox()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.dtps2AExpirationDate2 = New System.Windows.Forms.DateTimePicker()
        Me.Label87 = New System.Windows.Forms.Label()
        Me.cmbs2ADocumentTitle3 = New System.Windows.Forms.ComboBox()
        Me.Label88 = New System.Windows.Forms.Label()
        Me.txts2AIssuingAuth3 = New System.Windows.Forms.TextBox()
        Me.Label89 = New System.Windows.Forms.Label()
        Me.txts2ADocumentNo3 = New System.Windows.Forms.TextBox()
        Me.Label90 = New System.Windows.Forms.Label()
        Me.dtps2AExpirationDate3 = New System.Windows.Forms.DateTimePicker()
        Me.gbListBC = New System.Windows.Forms.GroupBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.cmbs2BDocumentTitle = New System.Windows.Forms.ComboBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.txts2BIssuingAuth = New System.Windows.Forms.TextBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.txts2BDocumentNo = New System.Windows.Forms.TextBox()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.dtps2BExpirationDate = New System.Windows.Forms.DateTimePicker()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.cmbs2CDocumentTitle = New System.Windows.Forms.ComboBox()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.txts2CIssuingAuth = New System.Windows.Forms.TextBox()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.txts2CDocumentNo = New System.Windows.Forms.TextBox()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.dtps2CExpirationDate = New System.Windows.Forms.DateTimePicker()
        Me.Label73 = New System.Windows.Forms.Label()
        Me.Label56 = New System.Windows.Forms.Label()
        Me.dtps2CertificationDate = New System.Windows.Forms.DateTimePicker()
        Me.Label74 = New System.Windows.Forms.Label()
        Me.txtS2SignaturePrintNameLast = New System.Windows.Forms.TextBox()
        Me.Label75 = New System.Windows.Forms.Label()
        Me.txtS2SignaturePrintNameFirst = New System.Windows.Forms.TextBox()
        Me.Label76 = New System.Windows.Forms.Label()
        Me.txtS2SignatureTitle = New System.Windows.Forms.TextBox()
        Me.Label77 = New System.Windows.Forms.Label()
        Me.txtS2SignatureAddressName = New System.Windows.Forms.TextBox()
        Me.Label84 = New System.Windows.Forms.Label()
        Me.txtS2SignatureAddressStreetNameNo = New System.Windows.Forms.TextBox()
        Me.Label85 = New System.Windows.Forms.Label()
        Me.txtS2SignatureAddressCity = New System.Windows.Forms.TextBox()
        Me.Label86 = New System.Windows.Forms.Label()
        Me.cmbS2SignatureAddressState = New System.Windows.Forms.ComboBox()
        Me.Label91 = New System.Windows.Forms.Label()
        Me.txtS2SignatureAddressZipCode = New System.Windows.Forms.TextBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.imgEmployerSignatureSection2 = New System.Windows.Forms.PictureBox()
        Me.Label81 = New System.Windows.Forms.Label()
        Me.dtpS2SignatureDate = New System.Windows.Forms.DateTimePicker()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.txtS3NewNameLast = New System.Windows.Forms.TextBox()
        Me.Label92 = New System.Windows.Forms.Label()
        Me.txtS3NewNameFirst = New System.Windows.Forms.TextBox()
        Me.Label93 = New System.Windows.Forms.Label()
        Me.txtS3NewNameMiddle = New System.Windows.Forms.TextBox()
        Me.Label59 = New System.Windows.Forms.Label()
        Me.dtpS3DateOfRehire = New System.Windows.Forms.DateTimePicker()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.txtS3DocumentTitle = New System.Windows.Forms.TextBox()
        Me.Label61 = New System.Windows.Forms.Label()
        Me.txtS3DocumentNo = New System.Windows.Forms.TextBox()
        Me.Label62 = New System.Windows.Forms.Label()
        Me.dtpS3ExpirationDate = New System.Windows.Forms.DateTimePicker()
        Me.Label94 = New System.Windows.Forms.Label()
        Me.txtS3PrintNameOfEmployer = New System.Windows.Forms.TextBox()
        Me.Label63 = New System.Windows.Forms.Label()
        Me.dtpS3SignatureDate = New System.Windows.Forms.DateTimePicker()
        Me.Label64 = New System.Windows.Forms.Label()
        Me.imgEmployerSignatureSection3 = New System.Windows.Forms.PictureBox()
        Me.panelListAAttachment = New System.Windows.Forms.Panel()
        Me.panelWebcam = New System.Windows.Forms.Panel()
        Me.videoSourceA = New AForge.Controls.VideoSourcePlayer()
        Me.pictureBox1A = New System.Windows.Forms.PictureBox()
        Me.Label97 = New System.Windows.Forms.Label()
        Me.devicesComboI9 = New System.Windows.Forms.ComboBox()
        Me.Label96 = New System.Windows.Forms.Label()
        Me.videoResolutionsComboI9 = New System.Windows.Forms.ComboBox()
        Me.Label95 = New System.Windows.Forms.Label()
        Me.snapshotResolutionsComboI9 = New System.Windows.Forms.ComboBox()
        Me.connectButtonI9 = New System.Windows.Forms.Button()
        Me.disconnectButtonI9 = New System.Windows.Forms.Button()
        Me.Label65 = New System.Windows.Forms.Label()
        Me.cmbPictNoAI9 = New System.Windows.Forms.ComboBox()
        Me.triggerButtonI9 = New System.Windows.Forms.Button()
        Me.lblMessageWebcam = New System.Windows.Forms.Label()
        Me.gbDocA = New System.Windows.Forms.GroupBox()
        Me.imgDocA1 = New System.Windows.Forms.PictureBox()
        Me.imgDocA2 = New System.Windows.Forms.PictureBox()
        Me.imgDocA3 = New System.Windows.Forms.PictureBox()
        Me.imgDocA4 = New System.Windows.Forms.PictureBox()
        Me.imgDocA5 = New System.Windows.Forms.PictureBox()
        Me.btnBackToSection2A = New System.Windows.Forms.Button()
        Me.panelListBCAttachment = New System.Windows.Forms.Panel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.videoSourceBC = New AForge.Controls.VideoSourcePlayer()
        Me.PictureBox1BC = New System.Windows.Forms.PictureBox()
        Me.Label100 = New System.Windows.Forms.Label()
        Me.devicesComboI92 = New System.Windows.Forms.ComboBox()
        Me.Label99 = New System.Windows.Forms.Label()
        Me.videoResolutionsComboI92 = New System.Windows.Forms.ComboBox()
        Me.Label98 = New System.Windows.Forms.Label()
        Me.snapshotResolutionsComboI92 = New System.Windows.Forms.ComboBox()
        Me.connectButtonI92 = New System.Windows.Forms.Button()
        Me.disconnectButtonI92 = New System.Windows.Forms.Button()
        Me.Label66 = New System.Windows.Forms.Label()
        Me.cmbPictNoBCI9 = New System.Windows.Forms.ComboBox()
        Me.triggerButtonI92 = New System.Windows.Forms.Button()
        Me.gbDocBC = New System.Windows.Forms.GroupBox()
        Me.imgDocBC1 = New System.Windows.Forms.PictureBox()
        Me.imgDocBC2 = New System.Windows.Forms.PictureBox()
        Me.imgDocBC3 = New System.Windows.Forms.PictureBox()
        Me.imgDocBC4 = New System.Windows.Forms.PictureBox()
        Me.imgDocBC5 = New System.Windows.Forms.PictureBox()
        Me.btnBackToSection2BC = New System.Windows.Forms.Button()
        Me.panelInformationDetailLogin = New System.Windows.Forms.Panel()
        Me.Label71 = New System.Windows.Forms.Label()
        Me.txtPassword = New System.Windows.Forms.TextBox()
        Me.btnLogin = New System.Windows.Forms.Button()
        Me.lblMessage = New System.Windows.Forms.Label()
        Me.panelMain.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.panelButton.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.tabMainI9.SuspendLayout()
        Me.tabSection1.SuspendLayout()
        Me.tabSection2.SuspendLayout()
        Me.tabSection3.SuspendLayout()
        Me.tabListA.SuspendLayout()
        Me.tabListBC.SuspendLayout()
        Me.pnlAlien2.SuspendLayout()
        Me.panelInformationDetailData.SuspendLayout()
        Me.gbListA.SuspendLayout()
        Me.gbListBC.SuspendLayout()
        Me.panelListAAttachment.SuspendLayout()
        Me.panelWebcam.SuspendLayout()
        Me.gbDocA.SuspendLayout()
        Me.panelListBCAttachment.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.gbDocBC.SuspendLayout()
        Me.panelInformationDetailLogin.SuspendLayout()
        Me.SuspendLayout()
        Me.MainMenu.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuRecord})
        Me.mnuRecord.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuRecNew, Me.mnuRecUpdate, Me.mnuRecSave, Me.mnuRecSaveNew, Me.MenuItem5, Me.mnuRecDelete, Me.mnuRecCancel, Me.MenuItem8, Me.mnuRecRefresh, Me.MenuItem9, Me.mnuRecFirst, Me.mnuRecPrev, Me.mnuRecNext, Me.mnuRecLast})
        Me.mnuRecord.Index = 0
        Me.mnuRecord.Text = "&Record"
        Me.mnuRecNew.Index = 0
        Me.mnuRecNew.Text = "&New"
        Me.mnuRecUpdate.Index = 1
        Me.mnuRecUpdate.Text = "&Update"
        Me.mnuRecSave.Index = 2
        Me.mnuRecSave.Text = "&Save"
        Me.mnuRecSaveNew.Index = 3
        Me.mnuRecSaveNew.Text = "Save + Ne&w"
        Me.MenuItem5.Index = 4
        Me.MenuItem5.Text = "-"
        Me.mnuRecDelete.Index = 5
        Me.mnuRecDelete.Text = "&Delete"
        Me.mnuRecCancel.Index = 6
        Me.mnuRecCancel.Text = "&Cancel"
        Me.MenuItem8.Index = 7
        Me.MenuItem8.Text = "-"
        Me.mnuRecRefresh.Index = 8
        Me.mnuRecRefresh.Text = "&Refresh"
        Me.MenuItem9.Index = 9
        Me.MenuItem9.Text = "-"
        Me.mnuRecFirst.Index = 10
        Me.mnuRecFirst.Text = "&First"
        Me.mnuRecPrev.Index = 11
        Me.mnuRecPrev.Text = "&Prev"
        Me.mnuRecNext.Index = 12
        Me.mnuRecNext.Text = "Ne&xt"
        Me.mnuRecLast.Index = 13
        Me.mnuRecLast.Text = "&Last"
        Me.panelMain.Controls.Add(Me.TableLayoutPanel1)
        Me.panelMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panelMain.Location = New System.Drawing.Point(0, 0)
        Me.panelMain.Name = "panelMain"
        Me.panelMain.Size = New System.Drawing.Size(1010, 720)
        Me.TableLayoutPanel1.Controls.Add(Me.panelButton, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel1, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.tabMainI9, 0, 2)
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 62.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.ColumnCount = 1
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 3
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(1010, 720)
        Me.panelButton.Controls.Add(Me.Toolbar)
        Me.panelButton.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panelButton.Location = New System.Drawing.Point(0, 0)
        Me.panelButton.Margin = New System.Windows.Forms.Padding(0)
        Me.panelButton.Name = "panelButton"
        Me.panelButton.Size = New System.Drawing.Size(1010, 32)
        Me.Toolbar.Buttons.AddRange(New System.Windows.Forms.ToolBarButton() {Me.btnNew, Me.btnUpdate, Me.btnDelete, Me.btnSave, Me.btnSaveAndNew, Me.btnCancel, Me.btnPrint, Me.btnPrintMulti, Me.btnGeneratePDF, Me.btnGenerateMultiPDF, Me.btnFirst, Me.btnPrev, Me.btnNext, Me.btnLast})
        Me.Toolbar.Appearance = System.Windows.Forms.ToolBarAppearance.Flat
        Me.Toolbar.Divider = False
        Me.Toolbar.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Toolbar.ImageList = Me.imgListToolbox
        Me.Toolbar.Name = "Toolbar"
        Me.Toolbar.ShowToolTips = True
        Me.Toolbar.TextAlign = System.Windows.Forms.ToolBarTextAlign.Right
        Me.Toolbar.Wrappable = False
        Me.btnNew.Name = "btnNew"
        Me.btnNew.Text = "New"
        Me.btnUpdate.Name = "btnUpdate"
        Me.btnUpdate.Text = "Update"
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Text = "Delete"
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Text = "Save"
        Me.btnSaveAndNew.Name = "btnSaveAndNew"
        Me.btnSaveAndNew.Text = "Save + New"
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Text = "Cancel"
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Text = "Print"
        Me.btnPrintMulti.Name = "btnPrintMulti"
        Me.btnPrintMulti.Text = "Print Multi I9"
        Me.btnGeneratePDF.Name = "btnGeneratePDF"
        Me.btnGeneratePDF.Text = "Generate PDF"
        Me.btnGenerateMultiPDF.Name = "btnGenerateMultiPDF"
        Me.btnGenerateMultiPDF.Text = "Generate PDF Multi Employee"
        Me.btnFirst.Name = "btnFirst"
        Me.btnFirst.Text = "First"
        Me.btnPrev.Name = "btnPrev"
        Me.btnPrev.Text = "Prev"
        Me.btnNext.Name = "btnNext"
        Me.btnNext.Text = "Next"
        Me.btnLast.Name = "btnLast"
        Me.btnLast.Text = "Last"
        Me.Panel1.Controls.Add(Me.Label67)
        Me.Panel1.Controls.Add(Me.txtEmployeeID)
        Me.Panel1.Controls.Add(Me.ddBtnEmployeeID)
        Me.Panel1.Controls.Add(Me.btnLoadData)
        Me.Panel1.Controls.Add(Me.Label68)
        Me.Panel1.Controls.Add(Me.txtEmployeeNo)
        Me.Panel1.Controls.Add(Me.Label69)
        Me.Panel1.Controls.Add(Me.txtBadgeNo)
        Me.Panel1.Controls.Add(Me.btnClear)
        Me.Panel1.Controls.Add(Me.Label101)
        Me.Panel1.Controls.Add(Me.cmbPreparer)
        Me.Panel1.Controls.Add(Me.chkPreparer)
        Me.Panel1.Controls.Add(Me.chkUseTranslator)
        Me.Panel1.Controls.Add(Me.chkEmptyLastLine)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 32)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1010, 62)
        Me.Label67.AutoSize = True
        Me.Label67.Location = New System.Drawing.Point(10, 9)
        Me.Label67.Name = "Label67"
        Me.Label67.Text = "Employee ID :"
        Me.txtEmployeeID.Location = New System.Drawing.Point(95, 6)
        Me.txtEmployeeID.Name = "txtEmployeeID"
        Me.txtEmployeeID.Size = New System.Drawing.Size(80, 20)
        Me.ddBtnEmployeeID.Location = New System.Drawing.Point(177, 5)
        Me.ddBtnEmployeeID.Name = "ddBtnEmployeeID"
        Me.ddBtnEmployeeID.RelatedControl = Me.txtEmployeeID
        Me.ddBtnEmployeeID.Size = New System.Drawing.Size(26, 22)
        Me.ddBtnEmployeeID.Text = "..."
        Me.btnLoadData.Location = New System.Drawing.Point(208, 4)
        Me.btnLoadData.Name = "btnLoadData"
        Me.btnLoadData.Size = New System.Drawing.Size(70, 23)
        Me.btnLoadData.Text = "Load"
        Me.Label68.AutoSize = True
        Me.Label68.Location = New System.Drawing.Point(300, 9)
        Me.Label68.Name = "Label68"
        Me.Label68.Text = "Employee # :"
        Me.txtEmployeeNo.Location = New System.Drawing.Point(380, 6)
        Me.txtEmployeeNo.Name = "txtEmployeeNo"
        Me.txtEmployeeNo.Size = New System.Drawing.Size(110, 20)
        Me.Label69.AutoSize = True
        Me.Label69.Location = New System.Drawing.Point(510, 9)
        Me.Label69.Name = "Label69"
        Me.Label69.Text = "Badge # :"
        Me.txtBadgeNo.Location = New System.Drawing.Point(570, 6)
        Me.txtBadgeNo.Name = "txtBadgeNo"
        Me.txtBadgeNo.ReadOnly = True
        Me.txtBadgeNo.Size = New System.Drawing.Size(110, 20)
        Me.btnClear.Location = New System.Drawing.Point(700, 4)
        Me.btnClear.Name = "btnClear"
        Me.btnClear.Size = New System.Drawing.Size(70, 23)
        Me.btnClear.Text = "Clear"
        Me.Label101.AutoSize = True
        Me.Label101.Location = New System.Drawing.Point(10, 38)
        Me.Label101.Name = "Label101"
        Me.Label101.Text = "Preparer :"
        Me.cmbPreparer.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPreparer.Location = New System.Drawing.Point(95, 35)
        Me.cmbPreparer.Name = "cmbPreparer"
        Me.cmbPreparer.Size = New System.Drawing.Size(200, 21)
        Me.chkPreparer.AutoSize = True
        Me.chkPreparer.Location = New System.Drawing.Point(310, 37)
        Me.chkPreparer.Name = "chkPreparer"
        Me.chkPreparer.Text = "Preparer as Employer"
        Me.chkUseTranslator.AutoSize = True
        Me.chkUseTranslator.Location = New System.Drawing.Point(460, 37)
        Me.chkUseTranslator.Name = "chkUseTranslator"
        Me.chkUseTranslator.Text = "Use Translator"
        Me.chkEmptyLastLine.AutoSize = True
        Me.chkEmptyLastLine.Location = New System.Drawing.Point(580, 37)
        Me.chkEmptyLastLine.Name = "chkEmptyLastLine"
        Me.chkEmptyLastLine.Text = "Empty Last Line"
        Me.tabMainI9.Controls.Add(Me.tabSection1)
        Me.tabMainI9.Controls.Add(Me.tabSection2)
        Me.tabMainI9.Controls.Add(Me.tabSection3)
        Me.tabMainI9.Controls.Add(Me.tabListA)
        Me.tabMainI9.Controls.Add(Me.tabListBC)
        Me.tabMainI9.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabMainI9.Location = New System.Drawing.Point(3, 97)
        Me.tabMainI9.Name = "tabMainI9"
        Me.tabMainI9.Size = New System.Drawing.Size(1004, 620)
        Me.tabSection1.Controls.Add(Me.Label47)
        Me.tabSection1.Controls.Add(Me.Label1)
        Me.tabSection1.Controls.Add(Me.txtS1LastName)
        Me.tabSection1.Controls.Add(Me.Label2)
        Me.tabSection1.Controls.Add(Me.txtS1FirstName)
        Me.tabSection1.Controls.Add(Me.Label3)
        Me.tabSection1.Controls.Add(Me.txtS1MiddleName)
        Me.tabSection1.Controls.Add(Me.Label4)
        Me.tabSection1.Controls.Add(Me.txtS1MaidenName)
        Me.tabSection1.Controls.Add(Me.Label6)
        Me.tabSection1.Controls.Add(Me.txtS1Address)
        Me.tabSection1.Controls.Add(Me.Label7)
        Me.tabSection1.Controls.Add(Me.txtS1AptNo)
        Me.tabSection1.Controls.Add(Me.Label8)
        Me.tabSection1.Controls.Add(Me.txtS1City)
        Me.tabSection1.Controls.Add(Me.Label9)
        Me.tabSection1.Controls.Add(Me.txtS1State)
        Me.tabSection1.Controls.Add(Me.Label10)
        Me.tabSection1.Controls.Add(Me.txtS1ZipCode)
        Me.tabSection1.Controls.Add(Me.Label11)
        Me.tabSection1.Controls.Add(Me.dtpS1Bod)
        Me.tabSection1.Controls.Add(Me.Label25)
        Me.tabSection1.Controls.Add(Me.txtS1SocialSecurityNo)
        Me.tabSection1.Controls.Add(Me.Label78)
        Me.tabSection1.Controls.Add(Me.txtS1EmailAddress)
        Me.tabSection1.Controls.Add(Me.Label79)
        Me.tabSection1.Controls.Add(Me.txtS1TelephoneNumber)
        Me.tabSection1.Controls.Add(Me.Label37)
        Me.tabSection1.Controls.Add(Me.chkS1USCitizen)
        Me.tabSection1.Controls.Add(Me.chkS1NonUSCitizen)
        Me.tabSection1.Controls.Add(Me.chkS1LawfullPermanentResident)
        Me.tabSection1.Controls.Add(Me.txtS1PermanentResidentALienNo)
        Me.tabSection1.Controls.Add(Me.chkS1AlienAuthorizedToWork)
        Me.tabSection1.Controls.Add(Me.dtpS1ResidentAlien)
        Me.tabSection1.Controls.Add(Me.Label38)
        Me.tabSection1.Controls.Add(Me.txtS1ResidentAlienDate)
        Me.tabSection1.Controls.Add(Me.chkAlien1)
        Me.tabSection1.Controls.Add(Me.txtS1AlienRegistrationNumber)
        Me.tabSection1.Controls.Add(Me.chkAlien2)
        Me.tabSection1.Controls.Add(Me.pnlAlien2)
        Me.tabSection1.Controls.Add(Me.Label40)
        Me.tabSection1.Controls.Add(Me.imgSignatureI9)
        Me.tabSection1.Controls.Add(Me.Label41)
        Me.tabSection1.Controls.Add(Me.dtpS1SignatureDate)
        Me.tabSection1.Controls.Add(Me.Label42)
        Me.tabSection1.Controls.Add(Me.Label43)
        Me.tabSection1.Controls.Add(Me.txtS1PrintNameLast)
        Me.tabSection1.Controls.Add(Me.Label83)
        Me.tabSection1.Controls.Add(Me.txtS1PrintNameFirst)
        Me.tabSection1.Controls.Add(Me.Label46)
        Me.tabSection1.Controls.Add(Me.dtpS1PreparerDate)
        Me.tabSection1.Controls.Add(Me.Label44)
        Me.tabSection1.Controls.Add(Me.txtS1PreparerAddressStreetNameNo)
        Me.tabSection1.Controls.Add(Me.Label19)
        Me.tabSection1.Controls.Add(Me.txtS1PreparerAddressCity)
        Me.tabSection1.Controls.Add(Me.Label21)
        Me.tabSection1.Controls.Add(Me.cmbS1PreparerAddressState)
        Me.tabSection1.Controls.Add(Me.Label22)
        Me.tabSection1.Controls.Add(Me.txtS1PreparerAddressZipCode)
        Me.tabSection1.Controls.Add(Me.Label45)
        Me.tabSection1.Controls.Add(Me.imgPreparerSignature)
        Me.tabSection1.AutoScroll = True
        Me.tabSection1.Name = "tabSection1"
        Me.tabSection1.Padding = New System.Windows.Forms.Padding(3)
        Me.tabSection1.Text = "Section 1"
        Me.tabSection1.UseVisualStyleBackColor = True
        Me.tabSection2.Controls.Add(Me.panelInformationDetailData)
        Me.tabSection2.AutoScroll = True
        Me.tabSection2.Name = "tabSection2"
        Me.tabSection2.Padding = New System.Windows.Forms.Padding(3)
        Me.tabSection2.Text = "Section 2"
        Me.tabSection2.UseVisualStyleBackColor = True
        Me.tabSection3.Controls.Add(Me.Label57)
        Me.tabSection3.Controls.Add(Me.Label58)
        Me.tabSection3.Controls.Add(Me.txtS3NewNameLast)
        Me.tabSection3.Controls.Add(Me.Label92)
        Me.tabSection3.Controls.Add(Me.txtS3NewNameFirst)
        Me.tabSection3.Controls.Add(Me.Label93)
        Me.tabSection3.Controls.Add(Me.txtS3NewNameMiddle)
        Me.tabSection3.Controls.Add(Me.Label59)
        Me.tabSection3.Controls.Add(Me.dtpS3DateOfRehire)
        Me.tabSection3.Controls.Add(Me.Label60)
        Me.tabSection3.Controls.Add(Me.txtS3DocumentTitle)
        Me.tabSection3.Controls.Add(Me.Label61)
        Me.tabSection3.Controls.Add(Me.txtS3DocumentNo)
        Me.tabSection3.Controls.Add(Me.Label62)
        Me.tabSection3.Controls.Add(Me.dtpS3ExpirationDate)
        Me.tabSection3.Controls.Add(Me.Label94)
        Me.tabSection3.Controls.Add(Me.txtS3PrintNameOfEmployer)
        Me.tabSection3.Controls.Add(Me.Label63)
        Me.tabSection3.Controls.Add(Me.dtpS3SignatureDate)
        Me.tabSection3.Controls.Add(Me.Label64)
        Me.tabSection3.Controls.Add(Me.imgEmployerSignatureSection3)
        Me.tabSection3.AutoScroll = True
        Me.tabSection3.Name = "tabSection3"
        Me.tabSection3.Padding = New System.Windows.Forms.Padding(3)
        Me.tabSection3.Text = "Section 3"
        Me.tabSection3.UseVisualStyleBackColor = True
        Me.tabListA.Controls.Add(Me.panelListAAttachment)
        Me.tabListA.AutoScroll = True
        Me.tabListA.Name = "tabListA"
        Me.tabListA.Padding = New System.Windows.Forms.Padding(3)
        Me.tabListA.Text = "List A Attachment"
        Me.tabListA.UseVisualStyleBackColor = True
        Me.tabListBC.Controls.Add(Me.panelListBCAttachment)
        Me.tabListBC.AutoScroll = True
        Me.tabListBC.Name = "tabListBC"
        Me.tabListBC.Padding = New System.Windows.Forms.Padding(3)
        Me.tabListBC.Text = "List B/C Attachment"
        Me.tabListBC.UseVisualStyleBackColor = True
        Me.Label47.AutoSize = True
        Me.Label47.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label47.Location = New System.Drawing.Point(10, 10)
        Me.Label47.Name = "Label47"
        Me.Label47.Text = "Section 1. Employee Information and Attestation"
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(10, 35)
        Me.Label1.Name = "Label1"
        Me.Label1.Text = "Last Name :"
        Me.txtS1LastName.Location = New System.Drawing.Point(135, 32)
        Me.txtS1LastName.Name = "txtS1LastName"
        Me.txtS1LastName.Size = New System.Drawing.Size(170, 20)
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(325, 35)
        Me.Label2.Name = "Label2"
        Me.Label2.Text = "First Name :"
        Me.txtS1FirstName.Location = New System.Drawing.Point(450, 32)
        Me.txtS1FirstName.Name = "txtS1FirstName"
        Me.txtS1FirstName.Size = New System.Drawing.Size(170, 20)
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(640, 35)
        Me.Label3.Name = "Label3"
        Me.Label3.Text = "Middle Name :"
        Me.txtS1MiddleName.Location = New System.Drawing.Point(765, 32)
        Me.txtS1MiddleName.Name = "txtS1MiddleName"
        Me.txtS1MiddleName.Size = New System.Drawing.Size(170, 20)
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(10, 61)
        Me.Label4.Name = "Label4"
        Me.Label4.Text = "Other Last Names :"
        Me.txtS1MaidenName.Location = New System.Drawing.Point(135, 58)
        Me.txtS1MaidenName.Name = "txtS1MaidenName"
        Me.txtS1MaidenName.Size = New System.Drawing.Size(170, 20)
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(325, 61)
        Me.Label6.Name = "Label6"
        Me.Label6.Text = "Address :"
        Me.txtS1Address.Location = New System.Drawing.Point(450, 58)
        Me.txtS1Address.Name = "txtS1Address"
        Me.txtS1Address.Size = New System.Drawing.Size(170, 20)
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(640, 61)
        Me.Label7.Name = "Label7"
        Me.Label7.Text = "Apt. Number :"
        Me.txtS1AptNo.Location = New System.Drawing.Point(765, 58)
        Me.txtS1AptNo.Name = "txtS1AptNo"
        Me.txtS1AptNo.Size = New System.Drawing.Size(170, 20)
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(10, 87)
        Me.Label8.Name = "Label8"
        Me.Label8.Text = "City or Town :"
        Me.txtS1City.Location = New System.Drawing.Point(135, 84)
        Me.txtS1City.Name = "txtS1City"
        Me.txtS1City.Size = New System.Drawing.Size(170, 20)
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(325, 87)
        Me.Label9.Name = "Label9"
        Me.Label9.Text = "State :"
        Me.txtS1State.Location = New System.Drawing.Point(450, 84)
        Me.txtS1State.Name = "txtS1State"
        Me.txtS1State.Size = New System.Drawing.Size(170, 20)
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(640, 87)
        Me.Label10.Name = "Label10"
        Me.Label10.Text = "Zip Code :"
        Me.txtS1ZipCode.Location = New System.Drawing.Point(765, 84)
        Me.txtS1ZipCode.Name = "txtS1ZipCode"
        Me.txtS1ZipCode.Size = New System.Drawing.Size(170, 20)
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(10, 113)
        Me.Label11.Name = "Label11"
        Me.Label11.Text = "Date of Birth :"
        Me.dtpS1Bod.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.dtpS1Bod.Location = New System.Drawing.Point(135, 110)
        Me.dtpS1Bod.Name = "dtpS1Bod"
        Me.dtpS1Bod.Size = New System.Drawing.Size(170, 20)
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(325, 113)
        Me.Label25.Name = "Label25"
        Me.Label25.Text = "Social Security # :"
        Me.txtS1SocialSecurityNo.Location = New System.Drawing.Point(450, 110)
        Me.txtS1SocialSecurityNo.Name = "txtS1SocialSecurityNo"
        Me.txtS1SocialSecurityNo.Size = New System.Drawing.Size(170, 20)
        Me.Label78.AutoSize = True
        Me.Label78.Location = New System.Drawing.Point(640, 113)
        Me.Label78.Name = "Label78"
        Me.Label78.Text = "Email Address :"
        Me.txtS1EmailAddress.Location = New System.Drawing.Point(765, 110)
        Me.txtS1EmailAddress.Name = "txtS1EmailAddress"
        Me.txtS1EmailAddress.Size = New System.Drawing.Size(170, 20)
        Me.Label79.AutoSize = True
        Me.Label79.Location = New System.Drawing.Point(10, 139)
        Me.Label79.Name = "Label79"
        Me.Label79.Text = "Telephone # :"
        Me.txtS1TelephoneNumber.Location = New System.Drawing.Point(135, 136)
        Me.txtS1TelephoneNumber.Name = "txtS1TelephoneNumber"
        Me.txtS1TelephoneNumber.Size = New System.Drawing.Size(170, 20)
        Me.Label37.AutoSize = True
        Me.Label37.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label37.Location = New System.Drawing.Point(10, 166)
        Me.Label37.Name = "Label37"
        Me.Label37.Text = "Citizenship / Immigration Status"
        Me.chkS1USCitizen.Location = New System.Drawing.Point(10, 188)
        Me.chkS1USCitizen.Name = "chkS1USCitizen"
        Me.chkS1USCitizen.Size = New System.Drawing.Size(330, 17)
        Me.chkS1USCitizen.Text = "1. A citizen of the United States"
        Me.chkS1NonUSCitizen.Location = New System.Drawing.Point(360, 188)
        Me.chkS1NonUSCitizen.Name = "chkS1NonUSCitizen"
        Me.chkS1NonUSCitizen.Size = New System.Drawing.Size(330, 17)
        Me.chkS1NonUSCitizen.Text = "2. A noncitizen national of the United States"
        Me.chkS1LawfullPermanentResident.Location = New System.Drawing.Point(10, 214)
        Me.chkS1LawfullPermanentResident.Name = "chkS1LawfullPermanentResident"
        Me.chkS1LawfullPermanentResident.Size = New System.Drawing.Size(330, 17)
        Me.chkS1LawfullPermanentResident.Text = "3. A lawful permanent resident (Alien Registration No.) :"
        Me.txtS1PermanentResidentALienNo.Location = New System.Drawing.Point(360, 214)
        Me.txtS1PermanentResidentALienNo.Name = "txtS1PermanentResidentALienNo"
        Me.txtS1PermanentResidentALienNo.Size = New System.Drawing.Size(170, 20)
        Me.chkS1AlienAuthorizedToWork.Location = New System.Drawing.Point(10, 240)
        Me.chkS1AlienAuthorizedToWork.Name = "chkS1AlienAuthorizedToWork"
        Me.chkS1AlienAuthorizedToWork.Size = New System.Drawing.Size(330, 17)
        Me.chkS1AlienAuthorizedToWork.Text = "4. An alien authorized to work until (expiration date) :"
        Me.dtpS1ResidentAlien.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.dtpS1ResidentAlien.Location = New System.Drawing.Point(355, 240)
        Me.dtpS1ResidentAlien.Name = "dtpS1ResidentAlien"
        Me.dtpS1ResidentAlien.Size = New System.Drawing.Size(110, 20)
        Me.Label38.AutoSize = True
        Me.Label38.Location = New System.Drawing.Point(480, 243)
        Me.Label38.Name = "Label38"
        Me.Label38.Text = "Expiration date (text) :"
        Me.txtS1ResidentAlienDate.Location = New System.Drawing.Point(605, 240)
        Me.txtS1ResidentAlienDate.Name = "txtS1ResidentAlienDate"
        Me.txtS1ResidentAlienDate.Size = New System.Drawing.Size(110, 20)
        Me.chkAlien1.Location = New System.Drawing.Point(30, 266)
        Me.chkAlien1.Name = "chkAlien1"
        Me.chkAlien1.Size = New System.Drawing.Size(330, 17)
        Me.chkAlien1.Text = "Alien Registration Number / USCIS Number :"
        Me.txtS1AlienRegistrationNumber.Location = New System.Drawing.Point(380, 266)
        Me.txtS1AlienRegistrationNumber.Name = "txtS1AlienRegistrationNumber"
        Me.txtS1AlienRegistrationNumber.Size = New System.Drawing.Size(170, 20)
        Me.chkAlien2.Location = New System.Drawing.Point(30, 292)
        Me.chkAlien2.Name = "chkAlien2"
        Me.chkAlien2.Size = New System.Drawing.Size(330, 17)
        Me.chkAlien2.Text = "Form I-94 Admission Number / Foreign Passport :"
        Me.pnlAlien2.Controls.Add(Me.Label72)
        Me.pnlAlien2.Controls.Add(Me.txtS1I94AdmissionNumber)
        Me.pnlAlien2.Controls.Add(Me.Label70)
        Me.pnlAlien2.Controls.Add(Me.txtS1ForeignPassportNumber)
        Me.pnlAlien2.Controls.Add(Me.Label80)
        Me.pnlAlien2.Controls.Add(Me.cmbS1CountryOfIssuance)
        Me.pnlAlien2.Location = New System.Drawing.Point(30, 318)
        Me.pnlAlien2.Name = "pnlAlien2"
        Me.pnlAlien2.Size = New System.Drawing.Size(900, 28)
        Me.Label72.AutoSize = True
        Me.Label72.Location = New System.Drawing.Point(20, 6)
        Me.Label72.Name = "Label72"
        Me.Label72.Text = "I-94 Admission # :"
        Me.txtS1I94AdmissionNumber.Location = New System.Drawing.Point(135, 3)
        Me.txtS1I94AdmissionNumber.Name = "txtS1I94AdmissionNumber"
        Me.txtS1I94AdmissionNumber.Size = New System.Drawing.Size(140, 20)
        Me.Label70.AutoSize = True
        Me.Label70.Location = New System.Drawing.Point(295, 6)
        Me.Label70.Name = "Label70"
        Me.Label70.Text = "Foreign Passport # :"
        Me.txtS1ForeignPassportNumber.Location = New System.Drawing.Point(410, 3)
        Me.txtS1ForeignPassportNumber.Name = "txtS1ForeignPassportNumber"
        Me.txtS1ForeignPassportNumber.Size = New System.Drawing.Size(140, 20)
        Me.Label80.AutoSize = True
        Me.Label80.Location = New System.Drawing.Point(570, 6)
        Me.Label80.Name = "Label80"
        Me.Label80.Text = "Country of Issuance :"
        Me.cmbS1CountryOfIssuance.Location = New System.Drawing.Point(685, 3)
        Me.cmbS1CountryOfIssuance.Name = "cmbS1CountryOfIssuance"
        Me.cmbS1CountryOfIssuance.Size = New System.Drawing.Size(150, 21)
        Me.Label40.AutoSize = True
        Me.Label40.Location = New System.Drawing.Point(10, 357)
        Me.Label40.Name = "Label40"
        Me.Label40.Text = "Employee Signature :"
        Me.imgSignatureI9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.imgSignatureI9.Location = New System.Drawing.Point(135, 354)
        Me.imgSignatureI9.Name = "imgSignatureI9"
        Me.imgSignatureI9.Size = New System.Drawing.Size(200, 44)
        Me.imgSignatureI9.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.Label41.AutoSize = True
        Me.Label41.Location = New System.Drawing.Point(355, 357)
        Me.Label41.Name = "Label41"
        Me.Label41.Text = "Date :"
        Me.dtpS1SignatureDate.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.dtpS1SignatureDate.Location = New System.Drawing.Point(480, 354)
        Me.dtpS1SignatureDate.Name = "dtpS1SignatureDate"
        Me.dtpS1SignatureDate.Size = New System.Drawing.Size(110, 20)
        Me.Label42.AutoSize = True
        Me.Label42.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label42.Location = New System.Drawing.Point(10, 408)
        Me.Label42.Name = "Label42"
        Me.Label42.Text = "Preparer and/or Translator Certification"
        Me.Label43.AutoSize = True
        Me.Label43.Location = New System.Drawing.Point(10, 433)
        Me.Label43.Name = "Label43"
        Me.Label43.Text = "Last Name :"
        Me.txtS1PrintNameLast.Location = New System.Drawing.Point(135, 430)
        Me.txtS1PrintNameLast.Name = "txtS1PrintNameLast"
        Me.txtS1PrintNameLast.Size = New System.Drawing.Size(170, 20)
        Me.Label83.AutoSize = True
        Me.Label83.Location = New System.Drawing.Point(325, 433)
        Me.Label83.Name = "Label83"
        Me.Label83.Text = "First Name :"
        Me.txtS1PrintNameFirst.Location = New System.Drawing.Point(450, 430)
        Me.txtS1PrintNameFirst.Name = "txtS1PrintNameFirst"
        Me.txtS1PrintNameFirst.Size = New System.Drawing.Size(170, 20)
        Me.Label46.AutoSize = True
        Me.Label46.Location = New System.Drawing.Point(640, 433)
        Me.Label46.Name = "Label46"
        Me.Label46.Text = "Date :"
        Me.dtpS1PreparerDate.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.dtpS1PreparerDate.Location = New System.Drawing.Point(765, 430)
        Me.dtpS1PreparerDate.Name = "dtpS1PreparerDate"
        Me.dtpS1PreparerDate.Size = New System.Drawing.Size(110, 20)
        Me.Label44.AutoSize = True
        Me.Label44.Location = New System.Drawing.Point(10, 459)
        Me.Label44.Name = "Label44"
        Me.Label44.Text = "Address :"
        Me.txtS1PreparerAddressStreetNameNo.Location = New System.Drawing.Point(135, 456)
        Me.txtS1PreparerAddressStreetNameNo.Name = "txtS1PreparerAddressStreetNameNo"
        Me.txtS1PreparerAddressStreetNameNo.Size = New System.Drawing.Size(170, 20)
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(325, 459)
        Me.Label19.Name = "Label19"
        Me.Label19.Text = "City or Town :"
        Me.txtS1PreparerAddressCity.Location = New System.Drawing.Point(450, 456)
        Me.txtS1PreparerAddressCity.Name = "txtS1PreparerAddressCity"
        Me.txtS1PreparerAddressCity.Size = New System.Drawing.Size(170, 20)
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(640, 459)
        Me.Label21.Name = "Label21"
        Me.Label21.Text = "State :"
        Me.cmbS1PreparerAddressState.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbS1PreparerAddressState.Location = New System.Drawing.Point(765, 456)
        Me.cmbS1PreparerAddressState.Name = "cmbS1PreparerAddressState"
        Me.cmbS1PreparerAddressState.Size = New System.Drawing.Size(170, 21)
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(10, 486)
        Me.Label22.Name = "Label22"
        Me.Label22.Text = "Zip Code :"
        Me.txtS1PreparerAddressZipCode.Location = New System.Drawing.Point(135, 483)
        Me.txtS1PreparerAddressZipCode.Name = "txtS1PreparerAddressZipCode"
        Me.txtS1PreparerAddressZipCode.Size = New System.Drawing.Size(170, 20)
        Me.Label45.AutoSize = True
        Me.Label45.Location = New System.Drawing.Point(325, 486)
        Me.Label45.Name = "Label45"
        Me.Label45.Text = "Preparer Signature :"
        Me.imgPreparerSignature.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.imgPreparerSignature.Location = New System.Drawing.Point(450, 483)
        Me.imgPreparerSignature.Name = "imgPreparerSignature"
        Me.imgPreparerSignature.Size = New System.Drawing.Size(200, 44)
        Me.imgPreparerSignature.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.panelInformationDetailData.Controls.Add(Me.Label48)
        Me.panelInformationDetailData.Controls.Add(Me.chkListA)
        Me.panelInformationDetailData.Controls.Add(Me.btnClickListA)
        Me.panelInformationDetailData.Controls.Add(Me.chkListBC)
        Me.panelInformationDetailData.Controls.Add(Me.btnClickListBC)
        Me.panelInformationDetailData.Controls.Add(Me.gbListA)
        Me.panelInformationDetailData.Controls.Add(Me.gbListBC)
        Me.panelInformationDetailData.Controls.Add(Me.Label73)
        Me.panelInformationDetailData.Controls.Add(Me.Label56)
        Me.panelInformationDetailData.Controls.Add(Me.dtps2CertificationDate)
        Me.panelInformationDetailData.Controls.Add(Me.Label74)
        Me.panelInformationDetailData.Controls.Add(Me.txtS2SignaturePrintNameLast)
        Me.panelInformationDetailData.Controls.Add(Me.Label75)
        Me.panelInformationDetailData.Controls.Add(Me.txtS2SignaturePrintNameFirst)
        Me.panelInformationDetailData.Controls.Add(Me.Label76)
        Me.panelInformationDetailData.Controls.Add(Me.txtS2SignatureTitle)
        Me.panelInformationDetailData.Controls.Add(Me.Label77)
        Me.panelInformationDetailData.Controls.Add(Me.txtS2SignatureAddressName)
        Me.panelInformationDetailData.Controls.Add(Me.Label84)
        Me.panelInformationDetailData.Controls.Add(Me.txtS2SignatureAddressStreetNameNo)
        Me.panelInformationDetailData.Controls.Add(Me.Label85)
        Me.panelInformationDetailData.Controls.Add(Me.txtS2SignatureAddressCity)
        Me.panelInformationDetailData.Controls.Add(Me.Label86)
        Me.panelInformationDetailData.Controls.Add(Me.cmbS2SignatureAddressState)
        Me.panelInformationDetailData.Controls.Add(Me.Label91)
        Me.panelInformationDetailData.Controls.Add(Me.txtS2SignatureAddressZipCode)
        Me.panelInformationDetailData.Controls.Add(Me.Label23)
        Me.panelInformationDetailData.Controls.Add(Me.imgEmployerSignatureSection2)
        Me.panelInformationDetailData.Controls.Add(Me.Label81)
        Me.panelInformationDetailData.Controls.Add(Me.dtpS2SignatureDate)
        Me.panelInformationDetailData.AutoScroll = True
        Me.panelInformationDetailData.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panelInformationDetailData.Name = "panelInformationDetailData"
        Me.Label48.AutoSize = True
        Me.Label48.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label48.Location = New System.Drawing.Point(10, 10)
        Me.Label48.Name = "Label48"
        Me.Label48.Text = "Section 2. Employer or Authorized Representative Review and Verification"
        Me.chkListA.Location = New System.Drawing.Point(10, 32)
        Me.chkListA.Name = "chkListA"
        Me.chkListA.Size = New System.Drawing.Size(80, 17)
        Me.chkListA.Text = "List A"
        Me.btnClickListA.Location = New System.Drawing.Point(110, 32)
        Me.btnClickListA.Name = "btnClickListA"
        Me.btnClickListA.Size = New System.Drawing.Size(150, 23)
        Me.btnClickListA.Text = "List A Attachment"
        Me.chkListBC.Location = New System.Drawing.Point(280, 32)
        Me.chkListBC.Name = "chkListBC"
        Me.chkListBC.Size = New System.Drawing.Size(100, 17)
        Me.chkListBC.Text = "List B and C"
        Me.btnClickListBC.Location = New System.Drawing.Point(400, 32)
        Me.btnClickListBC.Name = "btnClickListBC"
        Me.btnClickListBC.Size = New System.Drawing.Size(150, 23)
        Me.btnClickListBC.Text = "List B/C Attachment"
        Me.gbListA.Controls.Add(Me.Label13)
        Me.gbListA.Controls.Add(Me.cmbs2ADocumentTitle1)
        Me.gbListA.Controls.Add(Me.Label14)
        Me.gbListA.Controls.Add(Me.txts2AIssuingAuth1)
        Me.gbListA.Controls.Add(Me.Label15)
        Me.gbListA.Controls.Add(Me.txts2ADocumentNo1)
        Me.gbListA.Controls.Add(Me.Label16)
        Me.gbListA.Controls.Add(Me.dtps2AExpirationDate1)
        Me.gbListA.Controls.Add(Me.Label17)
        Me.gbListA.Controls.Add(Me.cmbs2ADocumentTitle2)
        Me.gbListA.Controls.Add(Me.Label18)
        Me.gbListA.Controls.Add(Me.txts2AIssuingAuth2)
        Me.gbListA.Controls.Add(Me.Label50)
        Me.gbListA.Controls.Add(Me.txts2ADocumentNo2)
        Me.gbListA.Controls.Add(Me.Label51)
        Me.gbListA.Controls.Add(Me.dtps2AExpirationDate2)
        Me.gbListA.Controls.Add(Me.Label87)
        Me.gbListA.Controls.Add(Me.cmbs2ADocumentTitle3)
        Me.gbListA.Controls.Add(Me.Label88)
        Me.gbListA.Controls.Add(Me.txts2AIssuingAuth3)
        Me.gbListA.Controls.Add(Me.Label89)
        Me.gbListA.Controls.Add(Me.txts2ADocumentNo3)
        Me.gbListA.Controls.Add(Me.Label90)
        Me.gbListA.Controls.Add(Me.dtps2AExpirationDate3)
        Me.gbListA.Location = New System.Drawing.Point(10, 61)
        Me.gbListA.Name = "gbListA"
        Me.gbListA.Size = New System.Drawing.Size(960, 112)
        Me.gbListA.Text = "List A"
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(10, 23)
        Me.Label13.Name = "Label13"
        Me.Label13.Text = "Document Title :"
        Me.cmbs2ADocumentTitle1.Location = New System.Drawing.Point(115, 20)
        Me.cmbs2ADocumentTitle1.Name = "cmbs2ADocumentTitle1"
        Me.cmbs2ADocumentTitle1.Size = New System.Drawing.Size(170, 21)
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(297, 23)
        Me.Label14.Name = "Label14"
        Me.Label14.Text = "Issuing Authority :"
        Me.txts2AIssuingAuth1.Location = New System.Drawing.Point(402, 20)
        Me.txts2AIssuingAuth1.Name = "txts2AIssuingAuth1"
        Me.txts2AIssuingAuth1.Size = New System.Drawing.Size(110, 20)
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(524, 23)
        Me.Label15.Name = "Label15"
        Me.Label15.Text = "Document # :"
        Me.txts2ADocumentNo1.Location = New System.Drawing.Point(629, 20)
        Me.txts2ADocumentNo1.Name = "txts2ADocumentNo1"
        Me.txts2ADocumentNo1.Size = New System.Drawing.Size(110, 20)
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(751, 23)
        Me.Label16.Name = "Label16"
        Me.Label16.Text = "Expiration Date :"
        Me.dtps2AExpirationDate1.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.dtps2AExpirationDate1.Location = New System.Drawing.Point(856, 20)
        Me.dtps2AExpirationDate1.Name = "dtps2AExpirationDate1"
        Me.dtps2AExpirationDate1.Size = New System.Drawing.Size(100, 20)
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(10, 50)
        Me.Label17.Name = "Label17"
        Me.Label17.Text = "Document Title :"
        Me.cmbs2ADocumentTitle2.Location = New System.Drawing.Point(115, 47)
        Me.cmbs2ADocumentTitle2.Name = "cmbs2ADocumentTitle2"
        Me.cmbs2ADocumentTitle2.Size = New System.Drawing.Size(170, 21)
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(297, 50)
        Me.Label18.Name = "Label18"
        Me.Label18.Text = "Issuing Authority :"
        Me.txts2AIssuingAuth2.Location = New System.Drawing.Point(402, 47)
        Me.txts2AIssuingAuth2.Name = "txts2AIssuingAuth2"
        Me.txts2AIssuingAuth2.Size = New System.Drawing.Size(110, 20)
        Me.Label50.AutoSize = True
        Me.Label50.Location = New System.Drawing.Point(524, 50)
        Me.Label50.Name = "Label50"
        Me.Label50.Text = "Document # :"
        Me.txts2ADocumentNo2.Location = New System.Drawing.Point(629, 47)
        Me.txts2ADocumentNo2.Name = "txts2ADocumentNo2"
        Me.txts2ADocumentNo2.Size = New System.Drawing.Size(110, 20)
        Me.Label51.AutoSize = True
        Me.Label51.Location = New System.Drawing.Point(751, 50)
        Me.Label51.Name = "Label51"
        Me.Label51.Text = "Expiration Date :"
        Me.dtps2AExpirationDate2.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.dtps2AExpirationDate2.Location = New System.Drawing.Point(856, 47)
        Me.dtps2AExpirationDate2.Name = "dtps2AExpirationDate2"
        Me.dtps2AExpirationDate2.Size = New System.Drawing.Size(100, 20)
        Me.Label87.AutoSize = True
        Me.Label87.Location = New System.Drawing.Point(10, 77)
        Me.Label87.Name = "Label87"
        Me.Label87.Text = "Document Title :"
        Me.cmbs2ADocumentTitle3.Location = New System.Drawing.Point(115, 74)
        Me.cmbs2ADocumentTitle3.Name = "cmbs2ADocumentTitle3"
        Me.cmbs2ADocumentTitle3.Size = New System.Drawing.Size(170, 21)
        Me.Label88.AutoSize = True
        Me.Label88.Location = New System.Drawing.Point(297, 77)
        Me.Label88.Name = "Label88"
        Me.Label88.Text = "Issuing Authority :"
        Me.txts2AIssuingAuth3.Location = New System.Drawing.Point(402, 74)
        Me.txts2AIssuingAuth3.Name = "txts2AIssuingAuth3"
        Me.txts2AIssuingAuth3.Size = New System.Drawing.Size(110, 20)
        Me.Label89.AutoSize = True
        Me.Label89.Location = New System.Drawing.Point(524, 77)
        Me.Label89.Name = "Label89"
        Me.Label89.Text = "Document # :"
        Me.txts2ADocumentNo3.Location = New System.Drawing.Point(629, 74)
        Me.txts2ADocumentNo3.Name = "txts2ADocumentNo3"
        Me.txts2ADocumentNo3.Size = New System.Drawing.Size(110, 20)
        Me.Label90.AutoSize = True
        Me.Label90.Location = New System.Drawing.Point(751, 77)
        Me.Label90.Name = "Label90"
        Me.Label90.Text = "Expiration Date :"
        Me.dtps2AExpirationDate3.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.dtps2AExpirationDate3.Location = New System.Drawing.Point(856, 74)
        Me.dtps2AExpirationDate3.Name = "dtps2AExpirationDate3"
        Me.dtps2AExpirationDate3.Size = New System.Drawing.Size(100, 20)
        Me.gbListBC.Controls.Add(Me.Label12)
        Me.gbListBC.Controls.Add(Me.cmbs2BDocumentTitle)
        Me.gbListBC.Controls.Add(Me.Label20)
        Me.gbListBC.Controls.Add(Me.txts2BIssuingAuth)
        Me.gbListBC.Controls.Add(Me.Label24)
        Me.gbListBC.Controls.Add(Me.txts2BDocumentNo)
        Me.gbListBC.Controls.Add(Me.Label49)
        Me.gbListBC.Controls.Add(Me.dtps2BExpirationDate)
        Me.gbListBC.Controls.Add(Me.Label52)
        Me.gbListBC.Controls.Add(Me.cmbs2CDocumentTitle)
        Me.gbListBC.Controls.Add(Me.Label53)
        Me.gbListBC.Controls.Add(Me.txts2CIssuingAuth)
        Me.gbListBC.Controls.Add(Me.Label54)
        Me.gbListBC.Controls.Add(Me.txts2CDocumentNo)
        Me.gbListBC.Controls.Add(Me.Label55)
        Me.gbListBC.Controls.Add(Me.dtps2CExpirationDate)
        Me.gbListBC.Location = New System.Drawing.Point(10, 181)
        Me.gbListBC.Name = "gbListBC"
        Me.gbListBC.Size = New System.Drawing.Size(960, 84)
        Me.gbListBC.Text = "List B and List C"
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(10, 23)
        Me.Label12.Name = "Label12"
        Me.Label12.Text = "List B Title :"
        Me.cmbs2BDocumentTitle.Location = New System.Drawing.Point(115, 20)
        Me.cmbs2BDocumentTitle.Name = "cmbs2BDocumentTitle"
        Me.cmbs2BDocumentTitle.Size = New System.Drawing.Size(170, 21)
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(297, 23)
        Me.Label20.Name = "Label20"
        Me.Label20.Text = "Issuing Authority :"
        Me.txts2BIssuingAuth.Location = New System.Drawing.Point(402, 20)
        Me.txts2BIssuingAuth.Name = "txts2BIssuingAuth"
        Me.txts2BIssuingAuth.Size = New System.Drawing.Size(110, 20)
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(524, 23)
        Me.Label24.Name = "Label24"
        Me.Label24.Text = "Document # :"
        Me.txts2BDocumentNo.Location = New System.Drawing.Point(629, 20)
        Me.txts2BDocumentNo.Name = "txts2BDocumentNo"
        Me.txts2BDocumentNo.Size = New System.Drawing.Size(110, 20)
        Me.Label49.AutoSize = True
        Me.Label49.Location = New System.Drawing.Point(751, 23)
        Me.Label49.Name = "Label49"
        Me.Label49.Text = "Expiration Date :"
        Me.dtps2BExpirationDate.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.dtps2BExpirationDate.Location = New System.Drawing.Point(856, 20)
        Me.dtps2BExpirationDate.Name = "dtps2BExpirationDate"
        Me.dtps2BExpirationDate.Size = New System.Drawing.Size(100, 20)
        Me.Label52.AutoSize = True
        Me.Label52.Location = New System.Drawing.Point(10, 50)
        Me.Label52.Name = "Label52"
        Me.Label52.Text = "List C Title :"
        Me.cmbs2CDocumentTitle.Location = New System.Drawing.Point(115, 47)
        Me.cmbs2CDocumentTitle.Name = "cmbs2CDocumentTitle"
        Me.cmbs2CDocumentTitle.Size = New System.Drawing.Size(170, 21)
        Me.Label53.AutoSize = True
        Me.Label53.Location = New System.Drawing.Point(297, 50)
        Me.Label53.Name = "Label53"
        Me.Label53.Text = "Issuing Authority :"
        Me.txts2CIssuingAuth.Location = New System.Drawing.Point(402, 47)
        Me.txts2CIssuingAuth.Name = "txts2CIssuingAuth"
        Me.txts2CIssuingAuth.Size = New System.Drawing.Size(110, 20)
        Me.Label54.AutoSize = True
        Me.Label54.Location = New System.Drawing.Point(524, 50)
        Me.Label54.Name = "Label54"
        Me.Label54.Text = "Document # :"
        Me.txts2CDocumentNo.Location = New System.Drawing.Point(629, 47)
        Me.txts2CDocumentNo.Name = "txts2CDocumentNo"
        Me.txts2CDocumentNo.Size = New System.Drawing.Size(110, 20)
        Me.Label55.AutoSize = True
        Me.Label55.Location = New System.Drawing.Point(751, 50)
        Me.Label55.Name = "Label55"
        Me.Label55.Text = "Expiration Date :"
        Me.dtps2CExpirationDate.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.dtps2CExpirationDate.Location = New System.Drawing.Point(856, 47)
        Me.dtps2CExpirationDate.Name = "dtps2CExpirationDate"
        Me.dtps2CExpirationDate.Size = New System.Drawing.Size(100, 20)
        Me.Label73.AutoSize = True
        Me.Label73.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label73.Location = New System.Drawing.Point(10, 277)
        Me.Label73.Name = "Label73"
        Me.Label73.Text = "Certification"
        Me.Label56.AutoSize = True
        Me.Label56.Location = New System.Drawing.Point(10, 302)
        Me.Label56.Name = "Label56"
        Me.Label56.Text = "Employment Start :"
        Me.dtps2CertificationDate.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.dtps2CertificationDate.Location = New System.Drawing.Point(135, 299)
        Me.dtps2CertificationDate.Name = "dtps2CertificationDate"
        Me.dtps2CertificationDate.Size = New System.Drawing.Size(170, 20)
        Me.Label74.AutoSize = True
        Me.Label74.Location = New System.Drawing.Point(325, 302)
        Me.Label74.Name = "Label74"
        Me.Label74.Text = "Last Name :"
        Me.txtS2SignaturePrintNameLast.Location = New System.Drawing.Point(450, 299)
        Me.txtS2SignaturePrintNameLast.Name = "txtS2SignaturePrintNameLast"
        Me.txtS2SignaturePrintNameLast.Size = New System.Drawing.Size(170, 20)
        Me.Label75.AutoSize = True
        Me.Label75.Location = New System.Drawing.Point(640, 302)
        Me.Label75.Name = "Label75"
        Me.Label75.Text = "First Name :"
        Me.txtS2SignaturePrintNameFirst.Location = New System.Drawing.Point(765, 299)
        Me.txtS2SignaturePrintNameFirst.Name = "txtS2SignaturePrintNameFirst"
        Me.txtS2SignaturePrintNameFirst.Size = New System.Drawing.Size(170, 20)
        Me.Label76.AutoSize = True
        Me.Label76.Location = New System.Drawing.Point(10, 328)
        Me.Label76.Name = "Label76"
        Me.Label76.Text = "Title :"
        Me.txtS2SignatureTitle.Location = New System.Drawing.Point(135, 325)
        Me.txtS2SignatureTitle.Name = "txtS2SignatureTitle"
        Me.txtS2SignatureTitle.Size = New System.Drawing.Size(170, 20)
        Me.Label77.AutoSize = True
        Me.Label77.Location = New System.Drawing.Point(325, 328)
        Me.Label77.Name = "Label77"
        Me.Label77.Text = "Business Name :"
        Me.txtS2SignatureAddressName.Location = New System.Drawing.Point(450, 325)
        Me.txtS2SignatureAddressName.Name = "txtS2SignatureAddressName"
        Me.txtS2SignatureAddressName.Size = New System.Drawing.Size(170, 20)
        Me.Label84.AutoSize = True
        Me.Label84.Location = New System.Drawing.Point(640, 328)
        Me.Label84.Name = "Label84"
        Me.Label84.Text = "Address :"
        Me.txtS2SignatureAddressStreetNameNo.Location = New System.Drawing.Point(765, 325)
        Me.txtS2SignatureAddressStreetNameNo.Name = "txtS2SignatureAddressStreetNameNo"
        Me.txtS2SignatureAddressStreetNameNo.Size = New System.Drawing.Size(170, 20)
        Me.Label85.AutoSize = True
        Me.Label85.Location = New System.Drawing.Point(10, 354)
        Me.Label85.Name = "Label85"
        Me.Label85.Text = "City or Town :"
        Me.txtS2SignatureAddressCity.Location = New System.Drawing.Point(135, 351)
        Me.txtS2SignatureAddressCity.Name = "txtS2SignatureAddressCity"
        Me.txtS2SignatureAddressCity.Size = New System.Drawing.Size(170, 20)
        Me.Label86.AutoSize = True
        Me.Label86.Location = New System.Drawing.Point(325, 354)
        Me.Label86.Name = "Label86"
        Me.Label86.Text = "State :"
        Me.cmbS2SignatureAddressState.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbS2SignatureAddressState.Location = New System.Drawing.Point(450, 351)
        Me.cmbS2SignatureAddressState.Name = "cmbS2SignatureAddressState"
        Me.cmbS2SignatureAddressState.Size = New System.Drawing.Size(170, 21)
        Me.Label91.AutoSize = True
        Me.Label91.Location = New System.Drawing.Point(640, 354)
        Me.Label91.Name = "Label91"
        Me.Label91.Text = "Zip Code :"
        Me.txtS2SignatureAddressZipCode.Location = New System.Drawing.Point(765, 351)
        Me.txtS2SignatureAddressZipCode.Name = "txtS2SignatureAddressZipCode"
        Me.txtS2SignatureAddressZipCode.Size = New System.Drawing.Size(170, 20)
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(10, 381)
        Me.Label23.Name = "Label23"
        Me.Label23.Text = "Employer Signature :"
        Me.imgEmployerSignatureSection2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.imgEmployerSignatureSection2.Location = New System.Drawing.Point(135, 378)
        Me.imgEmployerSignatureSection2.Name = "imgEmployerSignatureSection2"
        Me.imgEmployerSignatureSection2.Size = New System.Drawing.Size(200, 44)
        Me.imgEmployerSignatureSection2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.Label81.AutoSize = True
        Me.Label81.Location = New System.Drawing.Point(355, 381)
        Me.Label81.Name = "Label81"
        Me.Label81.Text = "Date :"
        Me.dtpS2SignatureDate.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.dtpS2SignatureDate.Location = New System.Drawing.Point(480, 378)
        Me.dtpS2SignatureDate.Name = "dtpS2SignatureDate"
        Me.dtpS2SignatureDate.Size = New System.Drawing.Size(110, 20)
        Me.Label57.AutoSize = True
        Me.Label57.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label57.Location = New System.Drawing.Point(10, 10)
        Me.Label57.Name = "Label57"
        Me.Label57.Text = "Section 3. Reverification and Rehires"
        Me.Label58.AutoSize = True
        Me.Label58.Location = New System.Drawing.Point(10, 35)
        Me.Label58.Name = "Label58"
        Me.Label58.Text = "New Last Name :"
        Me.txtS3NewNameLast.Location = New System.Drawing.Point(135, 32)
        Me.txtS3NewNameLast.Name = "txtS3NewNameLast"
        Me.txtS3NewNameLast.Size = New System.Drawing.Size(170, 20)
        Me.Label92.AutoSize = True
        Me.Label92.Location = New System.Drawing.Point(325, 35)
        Me.Label92.Name = "Label92"
        Me.Label92.Text = "New First Name :"
        Me.txtS3NewNameFirst.Location = New System.Drawing.Point(450, 32)
        Me.txtS3NewNameFirst.Name = "txtS3NewNameFirst"
        Me.txtS3NewNameFirst.Size = New System.Drawing.Size(170, 20)
        Me.Label93.AutoSize = True
        Me.Label93.Location = New System.Drawing.Point(640, 35)
        Me.Label93.Name = "Label93"
        Me.Label93.Text = "Middle Initial :"
        Me.txtS3NewNameMiddle.Location = New System.Drawing.Point(765, 32)
        Me.txtS3NewNameMiddle.Name = "txtS3NewNameMiddle"
        Me.txtS3NewNameMiddle.Size = New System.Drawing.Size(170, 20)
        Me.Label59.AutoSize = True
        Me.Label59.Location = New System.Drawing.Point(10, 61)
        Me.Label59.Name = "Label59"
        Me.Label59.Text = "Date of Rehire :"
        Me.dtpS3DateOfRehire.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.dtpS3DateOfRehire.Location = New System.Drawing.Point(135, 58)
        Me.dtpS3DateOfRehire.Name = "dtpS3DateOfRehire"
        Me.dtpS3DateOfRehire.Size = New System.Drawing.Size(110, 20)
        Me.Label60.AutoSize = True
        Me.Label60.Location = New System.Drawing.Point(10, 87)
        Me.Label60.Name = "Label60"
        Me.Label60.Text = "Document Title :"
        Me.txtS3DocumentTitle.Location = New System.Drawing.Point(135, 84)
        Me.txtS3DocumentTitle.Name = "txtS3DocumentTitle"
        Me.txtS3DocumentTitle.Size = New System.Drawing.Size(170, 20)
        Me.Label61.AutoSize = True
        Me.Label61.Location = New System.Drawing.Point(325, 87)
        Me.Label61.Name = "Label61"
        Me.Label61.Text = "Document # :"
        Me.txtS3DocumentNo.Location = New System.Drawing.Point(450, 84)
        Me.txtS3DocumentNo.Name = "txtS3DocumentNo"
        Me.txtS3DocumentNo.Size = New System.Drawing.Size(170, 20)
        Me.Label62.AutoSize = True
        Me.Label62.Location = New System.Drawing.Point(640, 87)
        Me.Label62.Name = "Label62"
        Me.Label62.Text = "Expiration Date :"
        Me.dtpS3ExpirationDate.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.dtpS3ExpirationDate.Location = New System.Drawing.Point(765, 84)
        Me.dtpS3ExpirationDate.Name = "dtpS3ExpirationDate"
        Me.dtpS3ExpirationDate.Size = New System.Drawing.Size(110, 20)
        Me.Label94.AutoSize = True
        Me.Label94.Location = New System.Drawing.Point(10, 113)
        Me.Label94.Name = "Label94"
        Me.Label94.Text = "Name of Employer :"
        Me.txtS3PrintNameOfEmployer.Location = New System.Drawing.Point(135, 110)
        Me.txtS3PrintNameOfEmployer.Name = "txtS3PrintNameOfEmployer"
        Me.txtS3PrintNameOfEmployer.Size = New System.Drawing.Size(170, 20)
        Me.Label63.AutoSize = True
        Me.Label63.Location = New System.Drawing.Point(325, 113)
        Me.Label63.Name = "Label63"
        Me.Label63.Text = "Date :"
        Me.dtpS3SignatureDate.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.dtpS3SignatureDate.Location = New System.Drawing.Point(450, 110)
        Me.dtpS3SignatureDate.Name = "dtpS3SignatureDate"
        Me.dtpS3SignatureDate.Size = New System.Drawing.Size(110, 20)
        Me.Label64.AutoSize = True
        Me.Label64.Location = New System.Drawing.Point(10, 139)
        Me.Label64.Name = "Label64"
        Me.Label64.Text = "Employer Signature :"
        Me.imgEmployerSignatureSection3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.imgEmployerSignatureSection3.Location = New System.Drawing.Point(135, 136)
        Me.imgEmployerSignatureSection3.Name = "imgEmployerSignatureSection3"
        Me.imgEmployerSignatureSection3.Size = New System.Drawing.Size(200, 44)
        Me.imgEmployerSignatureSection3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.panelListAAttachment.Controls.Add(Me.panelWebcam)
        Me.panelListAAttachment.Controls.Add(Me.gbDocA)
        Me.panelListAAttachment.Controls.Add(Me.btnBackToSection2A)
        Me.panelListAAttachment.AutoScroll = True
        Me.panelListAAttachment.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panelListAAttachment.Name = "panelListAAttachment"
        Me.panelWebcam.Controls.Add(Me.videoSourceA)
        Me.panelWebcam.Controls.Add(Me.pictureBox1A)
        Me.panelWebcam.Controls.Add(Me.Label97)
        Me.panelWebcam.Controls.Add(Me.devicesComboI9)
        Me.panelWebcam.Controls.Add(Me.Label96)
        Me.panelWebcam.Controls.Add(Me.videoResolutionsComboI9)
        Me.panelWebcam.Controls.Add(Me.Label95)
        Me.panelWebcam.Controls.Add(Me.snapshotResolutionsComboI9)
        Me.panelWebcam.Controls.Add(Me.connectButtonI9)
        Me.panelWebcam.Controls.Add(Me.disconnectButtonI9)
        Me.panelWebcam.Controls.Add(Me.Label65)
        Me.panelWebcam.Controls.Add(Me.cmbPictNoAI9)
        Me.panelWebcam.Controls.Add(Me.triggerButtonI9)
        Me.panelWebcam.Controls.Add(Me.lblMessageWebcam)
        Me.panelWebcam.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panelWebcam.Location = New System.Drawing.Point(10, 10)
        Me.panelWebcam.Name = "panelWebcam"
        Me.panelWebcam.Size = New System.Drawing.Size(960, 262)
        Me.videoSourceA.BackColor = System.Drawing.SystemColors.ControlDark
        Me.videoSourceA.Location = New System.Drawing.Point(10, 10)
        Me.videoSourceA.Name = "videoSourceA"
        Me.videoSourceA.Size = New System.Drawing.Size(320, 240)
        Me.pictureBox1A.BackColor = System.Drawing.SystemColors.ControlDark
        Me.pictureBox1A.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pictureBox1A.Location = New System.Drawing.Point(340, 10)
        Me.pictureBox1A.Name = "pictureBox1A"
        Me.pictureBox1A.Size = New System.Drawing.Size(320, 240)
        Me.pictureBox1A.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.Label97.AutoSize = True
        Me.Label97.Location = New System.Drawing.Point(675, 13)
        Me.Label97.Name = "Label97"
        Me.Label97.Text = "Video Device :"
        Me.devicesComboI9.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.devicesComboI9.Location = New System.Drawing.Point(790, 10)
        Me.devicesComboI9.Name = "devicesComboI9"
        Me.devicesComboI9.Size = New System.Drawing.Size(160, 21)
        Me.Label96.AutoSize = True
        Me.Label96.Location = New System.Drawing.Point(675, 40)
        Me.Label96.Name = "Label96"
        Me.Label96.Text = "Video Resolution :"
        Me.videoResolutionsComboI9.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.videoResolutionsComboI9.Location = New System.Drawing.Point(790, 37)
        Me.videoResolutionsComboI9.Name = "videoResolutionsComboI9"
        Me.videoResolutionsComboI9.Size = New System.Drawing.Size(160, 21)
        Me.Label95.AutoSize = True
        Me.Label95.Location = New System.Drawing.Point(675, 67)
        Me.Label95.Name = "Label95"
        Me.Label95.Text = "Snapshot Resolution :"
        Me.snapshotResolutionsComboI9.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.snapshotResolutionsComboI9.Location = New System.Drawing.Point(790, 64)
        Me.snapshotResolutionsComboI9.Name = "snapshotResolutionsComboI9"
        Me.snapshotResolutionsComboI9.Size = New System.Drawing.Size(160, 21)
        Me.connectButtonI9.Location = New System.Drawing.Point(675, 91)
        Me.connectButtonI9.Name = "connectButtonI9"
        Me.connectButtonI9.Size = New System.Drawing.Size(130, 23)
        Me.connectButtonI9.Text = "Connect"
        Me.disconnectButtonI9.Location = New System.Drawing.Point(820, 91)
        Me.disconnectButtonI9.Name = "disconnectButtonI9"
        Me.disconnectButtonI9.Size = New System.Drawing.Size(130, 23)
        Me.disconnectButtonI9.Text = "Disconnect"
        Me.Label65.AutoSize = True
        Me.Label65.Location = New System.Drawing.Point(675, 123)
        Me.Label65.Name = "Label65"
        Me.Label65.Text = "Picture # :"
        Me.cmbPictNoAI9.Items.AddRange(New Object() {"1", "2", "3", "4", "5"})
        Me.cmbPictNoAI9.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPictNoAI9.Location = New System.Drawing.Point(750, 120)
        Me.cmbPictNoAI9.Name = "cmbPictNoAI9"
        Me.cmbPictNoAI9.Size = New System.Drawing.Size(55, 21)
        Me.triggerButtonI9.Location = New System.Drawing.Point(815, 120)
        Me.triggerButtonI9.Name = "triggerButtonI9"
        Me.triggerButtonI9.Size = New System.Drawing.Size(110, 23)
        Me.triggerButtonI9.Text = "Take Picture"
        Me.lblMessageWebcam.AutoSize = True
        Me.lblMessageWebcam.ForeColor = System.Drawing.Color.Red
        Me.lblMessageWebcam.Location = New System.Drawing.Point(675, 152)
        Me.lblMessageWebcam.Name = "lblMessageWebcam"
        Me.gbDocA.Controls.Add(Me.imgDocA1)
        Me.gbDocA.Controls.Add(Me.imgDocA2)
        Me.gbDocA.Controls.Add(Me.imgDocA3)
        Me.gbDocA.Controls.Add(Me.imgDocA4)
        Me.gbDocA.Controls.Add(Me.imgDocA5)
        Me.gbDocA.Location = New System.Drawing.Point(10, 280)
        Me.gbDocA.Name = "gbDocA"
        Me.gbDocA.Size = New System.Drawing.Size(960, 150)
        Me.gbDocA.Text = "Document Image :"
        Me.imgDocA1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.imgDocA1.Location = New System.Drawing.Point(10, 20)
        Me.imgDocA1.Name = "imgDocA1"
        Me.imgDocA1.Size = New System.Drawing.Size(175, 120)
        Me.imgDocA1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.imgDocA2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.imgDocA2.Location = New System.Drawing.Point(195, 20)
        Me.imgDocA2.Name = "imgDocA2"
        Me.imgDocA2.Size = New System.Drawing.Size(175, 120)
        Me.imgDocA2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.imgDocA3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.imgDocA3.Location = New System.Drawing.Point(380, 20)
        Me.imgDocA3.Name = "imgDocA3"
        Me.imgDocA3.Size = New System.Drawing.Size(175, 120)
        Me.imgDocA3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.imgDocA4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.imgDocA4.Location = New System.Drawing.Point(565, 20)
        Me.imgDocA4.Name = "imgDocA4"
        Me.imgDocA4.Size = New System.Drawing.Size(175, 120)
        Me.imgDocA4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.imgDocA5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.imgDocA5.Location = New System.Drawing.Point(750, 20)
        Me.imgDocA5.Name = "imgDocA5"
        Me.imgDocA5.Size = New System.Drawing.Size(175, 120)
        Me.imgDocA5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.btnBackToSection2A.Location = New System.Drawing.Point(10, 440)
        Me.btnBackToSection2A.Name = "btnBackToSection2A"
        Me.btnBackToSection2A.Size = New System.Drawing.Size(150, 23)
        Me.btnBackToSection2A.Text = "Back to Section 2"
        Me.panelListBCAttachment.Controls.Add(Me.Panel2)
        Me.panelListBCAttachment.Controls.Add(Me.gbDocBC)
        Me.panelListBCAttachment.Controls.Add(Me.btnBackToSection2BC)
        Me.panelListBCAttachment.AutoScroll = True
        Me.panelListBCAttachment.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panelListBCAttachment.Name = "panelListBCAttachment"
        Me.Panel2.Controls.Add(Me.videoSourceBC)
        Me.Panel2.Controls.Add(Me.PictureBox1BC)
        Me.Panel2.Controls.Add(Me.Label100)
        Me.Panel2.Controls.Add(Me.devicesComboI92)
        Me.Panel2.Controls.Add(Me.Label99)
        Me.Panel2.Controls.Add(Me.videoResolutionsComboI92)
        Me.Panel2.Controls.Add(Me.Label98)
        Me.Panel2.Controls.Add(Me.snapshotResolutionsComboI92)
        Me.Panel2.Controls.Add(Me.connectButtonI92)
        Me.Panel2.Controls.Add(Me.disconnectButtonI92)
        Me.Panel2.Controls.Add(Me.Label66)
        Me.Panel2.Controls.Add(Me.cmbPictNoBCI9)
        Me.Panel2.Controls.Add(Me.triggerButtonI92)
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Location = New System.Drawing.Point(10, 10)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(960, 262)
        Me.videoSourceBC.BackColor = System.Drawing.SystemColors.ControlDark
        Me.videoSourceBC.Location = New System.Drawing.Point(10, 10)
        Me.videoSourceBC.Name = "videoSourceBC"
        Me.videoSourceBC.Size = New System.Drawing.Size(320, 240)
        Me.PictureBox1BC.BackColor = System.Drawing.SystemColors.ControlDark
        Me.PictureBox1BC.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox1BC.Location = New System.Drawing.Point(340, 10)
        Me.PictureBox1BC.Name = "PictureBox1BC"
        Me.PictureBox1BC.Size = New System.Drawing.Size(320, 240)
        Me.PictureBox1BC.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.Label100.AutoSize = True
        Me.Label100.Location = New System.Drawing.Point(675, 13)
        Me.Label100.Name = "Label100"
        Me.Label100.Text = "Video Device :"
        Me.devicesComboI92.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.devicesComboI92.Location = New System.Drawing.Point(790, 10)
        Me.devicesComboI92.Name = "devicesComboI92"
        Me.devicesComboI92.Size = New System.Drawing.Size(160, 21)
        Me.Label99.AutoSize = True
        Me.Label99.Location = New System.Drawing.Point(675, 40)
        Me.Label99.Name = "Label99"
        Me.Label99.Text = "Video Resolution :"
        Me.videoResolutionsComboI92.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.videoResolutionsComboI92.Location = New System.Drawing.Point(790, 37)
        Me.videoResolutionsComboI92.Name = "videoResolutionsComboI92"
        Me.videoResolutionsComboI92.Size = New System.Drawing.Size(160, 21)
        Me.Label98.AutoSize = True
        Me.Label98.Location = New System.Drawing.Point(675, 67)
        Me.Label98.Name = "Label98"
        Me.Label98.Text = "Snapshot Resolution :"
        Me.snapshotResolutionsComboI92.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.snapshotResolutionsComboI92.Location = New System.Drawing.Point(790, 64)
        Me.snapshotResolutionsComboI92.Name = "snapshotResolutionsComboI92"
        Me.snapshotResolutionsComboI92.Size = New System.Drawing.Size(160, 21)
        Me.connectButtonI92.Location = New System.Drawing.Point(675, 91)
        Me.connectButtonI92.Name = "connectButtonI92"
        Me.connectButtonI92.Size = New System.Drawing.Size(130, 23)
        Me.connectButtonI92.Text = "Connect"
        Me.disconnectButtonI92.Location = New System.Drawing.Point(820, 91)
        Me.disconnectButtonI92.Name = "disconnectButtonI92"
        Me.disconnectButtonI92.Size = New System.Drawing.Size(130, 23)
        Me.disconnectButtonI92.Text = "Disconnect"
        Me.Label66.AutoSize = True
        Me.Label66.Location = New System.Drawing.Point(675, 123)
        Me.Label66.Name = "Label66"
        Me.Label66.Text = "Picture # :"
        Me.cmbPictNoBCI9.Items.AddRange(New Object() {"1", "2", "3", "4", "5"})
        Me.cmbPictNoBCI9.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPictNoBCI9.Location = New System.Drawing.Point(750, 120)
        Me.cmbPictNoBCI9.Name = "cmbPictNoBCI9"
        Me.cmbPictNoBCI9.Size = New System.Drawing.Size(55, 21)
        Me.triggerButtonI92.Location = New System.Drawing.Point(815, 120)
        Me.triggerButtonI92.Name = "triggerButtonI92"
        Me.triggerButtonI92.Size = New System.Drawing.Size(110, 23)
        Me.triggerButtonI92.Text = "Take Picture"
        Me.gbDocBC.Controls.Add(Me.imgDocBC1)
        Me.gbDocBC.Controls.Add(Me.imgDocBC2)
        Me.gbDocBC.Controls.Add(Me.imgDocBC3)
        Me.gbDocBC.Controls.Add(Me.imgDocBC4)
        Me.gbDocBC.Controls.Add(Me.imgDocBC5)
        Me.gbDocBC.Location = New System.Drawing.Point(10, 280)
        Me.gbDocBC.Name = "gbDocBC"
        Me.gbDocBC.Size = New System.Drawing.Size(960, 150)
        Me.gbDocBC.Text = "Document Image :"
        Me.imgDocBC1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.imgDocBC1.Location = New System.Drawing.Point(10, 20)
        Me.imgDocBC1.Name = "imgDocBC1"
        Me.imgDocBC1.Size = New System.Drawing.Size(175, 120)
        Me.imgDocBC1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.imgDocBC2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.imgDocBC2.Location = New System.Drawing.Point(195, 20)
        Me.imgDocBC2.Name = "imgDocBC2"
        Me.imgDocBC2.Size = New System.Drawing.Size(175, 120)
        Me.imgDocBC2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.imgDocBC3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.imgDocBC3.Location = New System.Drawing.Point(380, 20)
        Me.imgDocBC3.Name = "imgDocBC3"
        Me.imgDocBC3.Size = New System.Drawing.Size(175, 120)
        Me.imgDocBC3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.imgDocBC4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.imgDocBC4.Location = New System.Drawing.Point(565, 20)
        Me.imgDocBC4.Name = "imgDocBC4"
        Me.imgDocBC4.Size = New System.Drawing.Size(175, 120)
        Me.imgDocBC4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.imgDocBC5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.imgDocBC5.Location = New System.Drawing.Point(750, 20)
        Me.imgDocBC5.Name = "imgDocBC5"
        Me.imgDocBC5.Size = New System.Drawing.Size(175, 120)
        Me.imgDocBC5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.btnBackToSection2BC.Location = New System.Drawing.Point(10, 440)
        Me.btnBackToSection2BC.Name = "btnBackToSection2BC"
        Me.btnBackToSection2BC.Size = New System.Drawing.Size(150, 23)
        Me.btnBackToSection2BC.Text = "Back to Section 2"
        Me.panelInformationDetailLogin.Controls.Add(Me.Label71)
        Me.panelInformationDetailLogin.Controls.Add(Me.txtPassword)
        Me.panelInformationDetailLogin.Controls.Add(Me.btnLogin)
        Me.panelInformationDetailLogin.Controls.Add(Me.lblMessage)
        Me.panelInformationDetailLogin.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panelInformationDetailLogin.Location = New System.Drawing.Point(0, 0)
        Me.panelInformationDetailLogin.Name = "panelInformationDetailLogin"
        Me.panelInformationDetailLogin.Size = New System.Drawing.Size(1010, 720)
        Me.Label71.AutoSize = True
        Me.Label71.Location = New System.Drawing.Point(330, 203)
        Me.Label71.Name = "Label71"
        Me.Label71.Text = "Access Password :"
        Me.txtPassword.Location = New System.Drawing.Point(440, 200)
        Me.txtPassword.Name = "txtPassword"
        Me.txtPassword.PasswordChar = "*"c
        Me.txtPassword.Size = New System.Drawing.Size(150, 20)
        Me.btnLogin.Location = New System.Drawing.Point(600, 198)
        Me.btnLogin.Name = "btnLogin"
        Me.btnLogin.Size = New System.Drawing.Size(75, 23)
        Me.btnLogin.Text = "Login"
        Me.lblMessage.AutoSize = True
        Me.lblMessage.ForeColor = System.Drawing.Color.Red
        Me.lblMessage.Location = New System.Drawing.Point(440, 228)
        Me.lblMessage.Name = "lblMessage"
        Me.lblMessage.Text = "Wrong password!"
        Me.lblMessage.Visible = False
        '
        'frmFormI9New
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1010, 720)
        Me.Controls.Add(Me.panelMain)
        Me.Controls.Add(Me.panelInformationDetailLogin)
        Me.Menu = Me.MainMenu
        Me.Name = "frmFormI9New"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Form I-9"
        Me.panelInformationDetailLogin.ResumeLayout(False)
        Me.panelInformationDetailLogin.PerformLayout()
        Me.gbDocBC.ResumeLayout(False)
        Me.gbDocBC.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.panelListBCAttachment.ResumeLayout(False)
        Me.panelListBCAttachment.PerformLayout()
        Me.gbDocA.ResumeLayout(False)
        Me.gbDocA.PerformLayout()
        Me.panelWebcam.ResumeLayout(False)
        Me.panelWebcam.PerformLayout()
        Me.panelListAAttachment.ResumeLayout(False)
        Me.panelListAAttachment.PerformLayout()
        Me.gbListBC.ResumeLayout(False)
        Me.gbListBC.PerformLayout()
        Me.gbListA.ResumeLayout(False)
        Me.gbListA.PerformLayout()
        Me.panelInformationDetailData.ResumeLayout(False)
        Me.panelInformationDetailData.PerformLayout()
        Me.pnlAlien2.ResumeLayout(False)
        Me.pnlAlien2.PerformLayout()
        Me.tabListBC.ResumeLayout(False)
        Me.tabListBC.PerformLayout()
        Me.tabListA.ResumeLayout(False)
        Me.tabListA.PerformLayout()
        Me.tabSection3.ResumeLayout(False)
        Me.tabSection3.PerformLayout()
        Me.tabSection2.ResumeLayout(False)
        Me.tabSection2.PerformLayout()
        Me.tabSection1.ResumeLayout(False)
        Me.tabSection1.PerformLayout()
        Me.tabMainI9.ResumeLayout(False)
        Me.tabMainI9.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.panelButton.ResumeLayout(False)
        Me.panelButton.PerformLayout()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.panelMain.ResumeLayout(False)
        Me.panelMain.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class
