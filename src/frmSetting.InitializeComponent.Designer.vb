Partial Class frmSetting
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.btnApply = New System.Windows.Forms.Button()
        Me.txtCompanyName = New System.Windows.Forms.TextBox()
        Me.fbd = New System.Windows.Forms.FolderBrowserDialog()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.tabSetting = New System.Windows.Forms.TabControl()
        Me.tabPreparer = New System.Windows.Forms.TabPage()
        Me.tabPreparerDetail = New System.Windows.Forms.TabControl()
        Me.tabPreparer1 = New System.Windows.Forms.TabPage()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.txtPreparerPrintTitle = New System.Windows.Forms.TextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.txtPreparerPrintNameFirst = New System.Windows.Forms.TextBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.btnPreparerClear = New System.Windows.Forms.Button()
        Me.btnPreparerBrowse = New System.Windows.Forms.Button()
        Me.imgPreparerSignature = New System.Windows.Forms.PictureBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtPreparerZipCode = New System.Windows.Forms.TextBox()
        Me.cmbPreparerState = New System.Windows.Forms.ComboBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtPreparerCity = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtPreparerStreetNameAndNo = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtPreparerPrintName = New System.Windows.Forms.TextBox()
        Me.tabPreparer2 = New System.Windows.Forms.TabPage()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.txtPreparerPrintTitle2 = New System.Windows.Forms.TextBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.txtPreparerPrintNameFirst2 = New System.Windows.Forms.TextBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.btnPreparerClear2 = New System.Windows.Forms.Button()
        Me.btnPreparerBrowse2 = New System.Windows.Forms.Button()
        Me.imgPreparerSignature2 = New System.Windows.Forms.PictureBox()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.txtPreparerZipCode2 = New System.Windows.Forms.TextBox()
        Me.cmbPreparerState2 = New System.Windows.Forms.ComboBox()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.txtPreparerCity2 = New System.Windows.Forms.TextBox()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.txtPreparerStreetNameAndNo2 = New System.Windows.Forms.TextBox()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.txtPreparerPrintName2 = New System.Windows.Forms.TextBox()
        Me.tabPreparer3 = New System.Windows.Forms.TabPage()
        Me.Label59 = New System.Windows.Forms.Label()
        Me.txtPreparerPrintTitle3 = New System.Windows.Forms.TextBox()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.txtPreparerPrintNameFirst3 = New System.Windows.Forms.TextBox()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.btnPreparerClear3 = New System.Windows.Forms.Button()
        Me.btnPreparerBrowse3 = New System.Windows.Forms.Button()
        Me.imgPreparerSignature3 = New System.Windows.Forms.PictureBox()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.txtPreparerZipCode3 = New System.Windows.Forms.TextBox()
        Me.cmbPreparerState3 = New System.Windows.Forms.ComboBox()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.txtPreparerCity3 = New System.Windows.Forms.TextBox()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.txtPreparerStreetNameAndNo3 = New System.Windows.Forms.TextBox()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.txtPreparerPrintName3 = New System.Windows.Forms.TextBox()
        Me.tabPreparer4 = New System.Windows.Forms.TabPage()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.txtPreparerPrintTitle4 = New System.Windows.Forms.TextBox()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.txtPreparerPrintNameFirst4 = New System.Windows.Forms.TextBox()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.btnPreparerClear4 = New System.Windows.Forms.Button()
        Me.btnPreparerBrowse4 = New System.Windows.Forms.Button()
        Me.imgPreparerSignature4 = New System.Windows.Forms.PictureBox()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.txtPreparerZipCode4 = New System.Windows.Forms.TextBox()
        Me.cmbPreparerState4 = New System.Windows.Forms.ComboBox()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.txtPreparerCity4 = New System.Windows.Forms.TextBox()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.txtPreparerStreetNameAndNo4 = New System.Windows.Forms.TextBox()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.txtPreparerPrintName4 = New System.Windows.Forms.TextBox()
        Me.tabPreparer5 = New System.Windows.Forms.TabPage()
        Me.Label61 = New System.Windows.Forms.Label()
        Me.txtPreparerPrintTitle5 = New System.Windows.Forms.TextBox()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.txtPreparerPrintNameFirst5 = New System.Windows.Forms.TextBox()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.btnPreparerClear5 = New System.Windows.Forms.Button()
        Me.btnPreparerBrowse5 = New System.Windows.Forms.Button()
        Me.imgPreparerSignature5 = New System.Windows.Forms.PictureBox()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.txtPreparerZipCode5 = New System.Windows.Forms.TextBox()
        Me.cmbPreparerState5 = New System.Windows.Forms.ComboBox()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.txtPreparerCity5 = New System.Windows.Forms.TextBox()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.txtPreparerStreetNameAndNo5 = New System.Windows.Forms.TextBox()
        Me.Label56 = New System.Windows.Forms.Label()
        Me.txtPreparerPrintName5 = New System.Windows.Forms.TextBox()
        Me.tabPreparer6 = New System.Windows.Forms.TabPage()
        Me.Label62 = New System.Windows.Forms.Label()
        Me.txtPreparerPrintTitle6 = New System.Windows.Forms.TextBox()
        Me.Label63 = New System.Windows.Forms.Label()
        Me.txtPreparerPrintNameFirst6 = New System.Windows.Forms.TextBox()
        Me.Label64 = New System.Windows.Forms.Label()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.btnPreparerClear6 = New System.Windows.Forms.Button()
        Me.btnPreparerBrowse6 = New System.Windows.Forms.Button()
        Me.imgPreparerSignature6 = New System.Windows.Forms.PictureBox()
        Me.Label65 = New System.Windows.Forms.Label()
        Me.txtPreparerZipCode6 = New System.Windows.Forms.TextBox()
        Me.cmbPreparerState6 = New System.Windows.Forms.ComboBox()
        Me.Label66 = New System.Windows.Forms.Label()
        Me.Label67 = New System.Windows.Forms.Label()
        Me.txtPreparerCity6 = New System.Windows.Forms.TextBox()
        Me.Label68 = New System.Windows.Forms.Label()
        Me.txtPreparerStreetNameAndNo6 = New System.Windows.Forms.TextBox()
        Me.Label69 = New System.Windows.Forms.Label()
        Me.txtPreparerPrintName6 = New System.Windows.Forms.TextBox()
        Me.tabPreparer7 = New System.Windows.Forms.TabPage()
        Me.Label70 = New System.Windows.Forms.Label()
        Me.txtPreparerPrintTitle7 = New System.Windows.Forms.TextBox()
        Me.Label71 = New System.Windows.Forms.Label()
        Me.txtPreparerPrintNameFirst7 = New System.Windows.Forms.TextBox()
        Me.Label72 = New System.Windows.Forms.Label()
        Me.GroupBox = New System.Windows.Forms.GroupBox()
        Me.btnPreparerClear7 = New System.Windows.Forms.Button()
        Me.btnPreparerBrowse7 = New System.Windows.Forms.Button()
        Me.imgPreparerSignature7 = New System.Windows.Forms.PictureBox()
        Me.Label73 = New System.Windows.Forms.Label()
        Me.txtPreparerZipCode7 = New System.Windows.Forms.TextBox()
        Me.cmbPreparerState7 = New System.Windows.Forms.ComboBox()
        Me.Label74 = New System.Windows.Forms.Label()
        Me.Label75 = New System.Windows.Forms.Label()
        Me.txtPreparerCity7 = New System.Windows.Forms.TextBox()
        Me.Label76 = New System.Windows.Forms.Label()
        Me.txtPreparerStreetNameAndNo7 = New System.Windows.Forms.TextBox()
        Me.Label77 = New System.Windows.Forms.Label()
        Me.txtPreparerPrintName7 = New System.Windows.Forms.TextBox()
        Me.tabPreparer8 = New System.Windows.Forms.TabPage()
        Me.Label78 = New System.Windows.Forms.Label()
        Me.txtPreparerPrintTitle8 = New System.Windows.Forms.TextBox()
        Me.Label79 = New System.Windows.Forms.Label()
        Me.txtPreparerPrintNameFirst8 = New System.Windows.Forms.TextBox()
        Me.Label80 = New System.Windows.Forms.Label()
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.btnPreparerClear8 = New System.Windows.Forms.Button()
        Me.btnPreparerBrowse8 = New System.Windows.Forms.Button()
        Me.imgPreparerSignature8 = New System.Windows.Forms.PictureBox()
        Me.Label81 = New System.Windows.Forms.Label()
        Me.txtPreparerZipCode8 = New System.Windows.Forms.TextBox()
        Me.cmbPreparerState8 = New System.Windows.Forms.ComboBox()
        Me.Label82 = New System.Windows.Forms.Label()
        Me.Label83 = New System.Windows.Forms.Label()
        Me.txtPreparerCity8 = New System.Windows.Forms.TextBox()
        Me.Label84 = New System.Windows.Forms.Label()
        Me.txtPreparerStreetNameAndNo8 = New System.Windows.Forms.TextBox()
        Me.Label85 = New System.Windows.Forms.Label()
        Me.txtPreparerPrintName8 = New System.Windows.Forms.TextBox()
        Me.tabPreparer9 = New System.Windows.Forms.TabPage()
        Me.Label86 = New System.Windows.Forms.Label()
        Me.txtPreparerPrintTitle9 = New System.Windows.Forms.TextBox()
        Me.Label87 = New System.Windows.Forms.Label()
        Me.txtPreparerPrintNameFirst9 = New System.Windows.Forms.TextBox()
        Me.Label88 = New System.Windows.Forms.Label()
        Me.GroupBox9 = New System.Windows.Forms.GroupBox()
        Me.btnPreparerClear9 = New System.Windows.Forms.Button()
        Me.btnPreparerBrowse9 = New System.Windows.Forms.Button()
        Me.imgPreparerSignature9 = New System.Windows.Forms.PictureBox()
        Me.Label89 = New System.Windows.Forms.Label()
        Me.txtPreparerZipCode9 = New System.Windows.Forms.TextBox()
        Me.cmbPreparerState9 = New System.Windows.Forms.ComboBox()
        Me.Label90 = New System.Windows.Forms.Label()
        Me.Label91 = New System.Windows.Forms.Label()
        Me.txtPreparerCity9 = New System.Windows.Forms.TextBox()
        Me.Label92 = New System.Windows.Forms.Label()
        Me.txtPreparerStreetNameAndNo9 = New System.Windows.Forms.TextBox()
        Me.Label93 = New System.Windows.Forms.Label()
        Me.txtPreparerPrintName9 = New System.Windows.Forms.TextBox()
        Me.tabPreparer10 = New System.Windows.Forms.TabPage()
        Me.Label94 = New System.Windows.Forms.Label()
        Me.txtPreparerPrintTitle10 = New System.Windows.Forms.TextBox()
        Me.Label95 = New System.Windows.Forms.Label()
        Me.txtPreparerPrintNameFirst10 = New System.Windows.Forms.TextBox()
        Me.Label96 = New System.Windows.Forms.Label()
        Me.GroupBox10 = New System.Windows.Forms.GroupBox()
        Me.btnPreparerClear10 = New System.Windows.Forms.Button()
        Me.btnPreparerBrowse10 = New System.Windows.Forms.Button()
        Me.imgPreparerSignature10 = New System.Windows.Forms.PictureBox()
        Me.Label97 = New System.Windows.Forms.Label()
        Me.txtPreparerZipCode10 = New System.Windows.Forms.TextBox()
        Me.cmbPreparerState10 = New System.Windows.Forms.ComboBox()
        Me.Label98 = New System.Windows.Forms.Label()
        Me.Label99 = New System.Windows.Forms.Label()
        Me.txtPreparerCity10 = New System.Windows.Forms.TextBox()
        Me.Label100 = New System.Windows.Forms.Label()
        Me.txtPreparerStreetNameAndNo10 = New System.Windows.Forms.TextBox()
        Me.Label101 = New System.Windows.Forms.Label()
        Me.txtPreparerPrintName10 = New System.Windows.Forms.TextBox()
        Me.tabPreparer11 = New System.Windows.Forms.TabPage()
        Me.Label102 = New System.Windows.Forms.Label()
        Me.txtPreparerPrintTitle11 = New System.Windows.Forms.TextBox()
        Me.Label103 = New System.Windows.Forms.Label()
        Me.txtPreparerPrintNameFirst11 = New System.Windows.Forms.TextBox()
        Me.Label104 = New System.Windows.Forms.Label()
        Me.GroupBox11 = New System.Windows.Forms.GroupBox()
        Me.btnPreparerClear11 = New System.Windows.Forms.Button()
        Me.btnPreparerBrowse11 = New System.Windows.Forms.Button()
        Me.imgPreparerSignature11 = New System.Windows.Forms.PictureBox()
        Me.Label105 = New System.Windows.Forms.Label()
        Me.txtPreparerZipCode11 = New System.Windows.Forms.TextBox()
        Me.cmbPreparerState11 = New System.Windows.Forms.ComboBox()
        Me.Label106 = New System.Windows.Forms.Label()
        Me.Label107 = New System.Windows.Forms.Label()
        Me.txtPreparerCity11 = New System.Windows.Forms.TextBox()
        Me.Label108 = New System.Windows.Forms.Label()
        Me.txtPreparerStreetNameAndNo11 = New System.Windows.Forms.TextBox()
        Me.Label109 = New System.Windows.Forms.Label()
        Me.txtPreparerPrintName11 = New System.Windows.Forms.TextBox()
        Me.tabPreparer12 = New System.Windows.Forms.TabPage()
        Me.Label110 = New System.Windows.Forms.Label()
        Me.txtPreparerPrintTitle12 = New System.Windows.Forms.TextBox()
        Me.Label111 = New System.Windows.Forms.Label()
        Me.txtPreparerPrintNameFirst12 = New System.Windows.Forms.TextBox()
        Me.Label112 = New System.Windows.Forms.Label()
        Me.GroupBox12 = New System.Windows.Forms.GroupBox()
        Me.btnPreparerClear12 = New System.Windows.Forms.Button()
        Me.btnPreparerBrowse12 = New System.Windows.Forms.Button()
        Me.imgPreparerSignature12 = New System.Windows.Forms.PictureBox()
        Me.Label113 = New System.Windows.Forms.Label()
        Me.txtPreparerZipCode12 = New System.Windows.Forms.TextBox()
        Me.cmbPreparerState12 = New System.Windows.Forms.ComboBox()
        Me.Label114 = New System.Windows.Forms.Label()
        Me.Label115 = New System.Windows.Forms.Label()
        Me.txtPreparerCity12 = New System.Windows.Forms.TextBox()
        Me.Label116 = New System.Windows.Forms.Label()
        Me.txtPreparerStreetNameAndNo12 = New System.Windows.Forms.TextBox()
        Me.Label117 = New System.Windows.Forms.Label()
        Me.txtPreparerPrintName12 = New System.Windows.Forms.TextBox()
        Me.tabPreparer13 = New System.Windows.Forms.TabPage()
        Me.Label118 = New System.Windows.Forms.Label()
        Me.txtPreparerPrintTitle13 = New System.Windows.Forms.TextBox()
        Me.Label119 = New System.Windows.Forms.Label()
        Me.txtPreparerPrintNameFirst13 = New System.Windows.Forms.TextBox()
        Me.Label120 = New System.Windows.Forms.Label()
        Me.GroupBox13 = New System.Windows.Forms.GroupBox()
        Me.btnPreparerClear13 = New System.Windows.Forms.Button()
        Me.btnPreparerBrowse13 = New System.Windows.Forms.Button()
        Me.imgPreparerSignature13 = New System.Windows.Forms.PictureBox()
        Me.Label121 = New System.Windows.Forms.Label()
        Me.txtPreparerZipCode13 = New System.Windows.Forms.TextBox()
        Me.cmbPreparerState13 = New System.Windows.Forms.ComboBox()
        Me.Label122 = New System.Windows.Forms.Label()
        Me.Label123 = New System.Windows.Forms.Label()
        Me.txtPreparerCity13 = New System.Windows.Forms.TextBox()
        Me.Label124 = New System.Windows.Forms.Label()
        Me.txtPreparerStreetNameAndNo13 = New System.Windows.Forms.TextBox()
        Me.Label125 = New System.Windows.Forms.Label()
        Me.txtPreparerPrintName13 = New System.Windows.Forms.TextBox()
        Me.tabPreparer14 = New System.Windows.Forms.TabPage()
        Me.Label126 = New System.Windows.Forms.Label()
        Me.txtPreparerPrintTitle14 = New System.Windows.Forms.TextBox()
        Me.Label127 = New System.Windows.Forms.Label()
        Me.txtPreparerPrintNameFirst14 = New System.Windows.Forms.TextBox()
        Me.Label128 = New System.Windows.Forms.Label()
        Me.GroupBox14 = New System.Windows.Forms.GroupBox()
        Me.btnPreparerClear14 = New System.Windows.Forms.Button()
        Me.btnPreparerBrowse14 = New System.Windows.Forms.Button()
        Me.imgPreparerSignature14 = New System.Windows.Forms.PictureBox()
        Me.Label129 = New System.Windows.Forms.Label()
        Me.txtPreparerZipCode14 = New System.Windows.Forms.TextBox()
        Me.cmbPreparerState14 = New System.Windows.Forms.ComboBox()
        Me.Label130 = New System.Windows.Forms.Label()
        Me.Label131 = New System.Windows.Forms.Label()
        Me.txtPreparerCity14 = New System.Windows.Forms.TextBox()
        Me.Label132 = New System.Windows.Forms.Label()
        Me.txtPreparerStreetNameAndNo14 = New System.Windows.Forms.TextBox()
        Me.Label133 = New System.Windows.Forms.Label()
        Me.txtPreparerPrintName14 = New System.Windows.Forms.TextBox()
        Me.tabPreparer15 = New System.Windows.Forms.TabPage()
        Me.Label134 = New System.Windows.Forms.Label()
        Me.txtPreparerPrintTitle15 = New System.Windows.Forms.TextBox()
        Me.Label135 = New System.Windows.Forms.Label()
        Me.txtPreparerPrintNameFirst15 = New System.Windows.Forms.TextBox()
        Me.Label136 = New System.Windows.Forms.Label()
        Me.GroupBox15 = New System.Windows.Forms.GroupBox()
        Me.btnPreparerClear15 = New System.Windows.Forms.Button()
        Me.btnPreparerBrowse15 = New System.Windows.Forms.Button()
        Me.imgPreparerSignature15 = New System.Windows.Forms.PictureBox()
        Me.Label137 = New System.Windows.Forms.Label()
        Me.txtPreparerZipCode15 = New System.Windows.Forms.TextBox()
        Me.cmbPreparerState15 = New System.Windows.Forms.ComboBox()
        Me.Label138 = New System.Windows.Forms.Label()
        Me.Label139 = New System.Windows.Forms.Label()
        Me.txtPreparerCity15 = New System.Windows.Forms.TextBox()
        Me.Label140 = New System.Windows.Forms.Label()
        Me.txtPreparerStreetNameAndNo15 = New System.Windows.Forms.TextBox()
        Me.Label141 = New System.Windows.Forms.Label()
        Me.txtPreparerPrintName15 = New System.Windows.Forms.TextBox()
        Me.tabPreparer16 = New System.Windows.Forms.TabPage()
        Me.Label144 = New System.Windows.Forms.Label()
        Me.txtPreparerPrintTitle16 = New System.Windows.Forms.TextBox()
        Me.Label145 = New System.Windows.Forms.Label()
        Me.txtPreparerPrintNameFirst16 = New System.Windows.Forms.TextBox()
        Me.Label146 = New System.Windows.Forms.Label()
        Me.GroupBox16 = New System.Windows.Forms.GroupBox()
        Me.btnPreparerClear16 = New System.Windows.Forms.Button()
        Me.btnPreparerBrowse16 = New System.Windows.Forms.Button()
        Me.imgPreparerSignature16 = New System.Windows.Forms.PictureBox()
        Me.Label147 = New System.Windows.Forms.Label()
        Me.txtPreparerZipCode16 = New System.Windows.Forms.TextBox()
        Me.cmbPreparerState16 = New System.Windows.Forms.ComboBox()
        Me.Label148 = New System.Windows.Forms.Label()
        Me.Label149 = New System.Windows.Forms.Label()
        Me.txtPreparerCity16 = New System.Windows.Forms.TextBox()
        Me.Label150 = New System.Windows.Forms.Label()
        Me.txtPreparerStreetNameAndNo16 = New System.Windows.Forms.TextBox()
        Me.Label151 = New System.Windows.Forms.Label()
        Me.txtPreparerPrintName16 = New System.Windows.Forms.TextBox()
        Me.tabPreparer17 = New System.Windows.Forms.TabPage()
        Me.Label152 = New System.Windows.Forms.Label()
        Me.txtPreparerPrintTitle17 = New System.Windows.Forms.TextBox()
        Me.Label153 = New System.Windows.Forms.Label()
        Me.txtPreparerPrintNameFirst17 = New System.Windows.Forms.TextBox()
        Me.Label154 = New System.Windows.Forms.Label()
        Me.GroupBox17 = New System.Windows.Forms.GroupBox()
        Me.btnPreparerClear17 = New System.Windows.Forms.Button()
        Me.btnPreparerBrowse17 = New System.Windows.Forms.Button()
        Me.imgPreparerSignature17 = New System.Windows.Forms.PictureBox()
        Me.Label155 = New System.Windows.Forms.Label()
        Me.txtPreparerZipCode17 = New System.Windows.Forms.TextBox()
        Me.cmbPreparerState17 = New System.Windows.Forms.ComboBox()
        Me.Label156 = New System.Windows.Forms.Label()
        Me.Label157 = New System.Windows.Forms.Label()
        Me.txtPreparerCity17 = New System.Windows.Forms.TextBox()
        Me.Label158 = New System.Windows.Forms.Label()
        Me.txtPreparerStreetNameAndNo17 = New System.Windows.Forms.TextBox()
        Me.Label159 = New System.Windows.Forms.Label()
        Me.txtPreparerPrintName17 = New System.Windows.Forms.TextBox()
        Me.tabPreparer18 = New System.Windows.Forms.TabPage()
        Me.Label160 = New System.Windows.Forms.Label()
        Me.txtPreparerPrintTitle18 = New System.Windows.Forms.TextBox()
        Me.Label161 = New System.Windows.Forms.Label()
        Me.txtPreparerPrintNameFirst18 = New System.Windows.Forms.TextBox()
        Me.Label162 = New System.Windows.Forms.Label()
        Me.GroupBox18 = New System.Windows.Forms.GroupBox()
        Me.btnPreparerClear18 = New System.Windows.Forms.Button()
        Me.btnPreparerBrowse18 = New System.Windows.Forms.Button()
        Me.imgPreparerSignature18 = New System.Windows.Forms.PictureBox()
        Me.Label163 = New System.Windows.Forms.Label()
        Me.txtPreparerZipCode18 = New System.Windows.Forms.TextBox()
        Me.cmbPreparerState18 = New System.Windows.Forms.ComboBox()
        Me.Label164 = New System.Windows.Forms.Label()
        Me.Label165 = New System.Windows.Forms.Label()
        Me.txtPreparerCity18 = New System.Windows.Forms.TextBox()
        Me.Label166 = New System.Windows.Forms.Label()
        Me.txtPreparerStreetNameAndNo18 = New System.Windows.Forms.TextBox()
        Me.Label167 = New System.Windows.Forms.Label()
        Me.txtPreparerPrintName18 = New System.Windows.Forms.TextBox()
        Me.tabPreparer19 = New System.Windows.Forms.TabPage()
        Me.Label168 = New System.Windows.Forms.Label()
        Me.txtPreparerPrintTitle19 = New System.Windows.Forms.TextBox()
        Me.Label169 = New System.Windows.Forms.Label()
        Me.txtPreparerPrintNameFirst19 = New System.Windows.Forms.TextBox()
        Me.Label170 = New System.Windows.Forms.Label()
        Me.GroupBox19 = New System.Windows.Forms.GroupBox()
        Me.btnPreparerClear19 = New System.Windows.Forms.Button()
        Me.btnPreparerBrowse19 = New System.Windows.Forms.Button()
        Me.imgPreparerSignature19 = New System.Windows.Forms.PictureBox()
        Me.Label171 = New System.Windows.Forms.Label()
        Me.txtPreparerZipCode19 = New System.Windows.Forms.TextBox()
        Me.cmbPreparerState19 = New System.Windows.Forms.ComboBox()
        Me.Label172 = New System.Windows.Forms.Label()
        Me.Label173 = New System.Windows.Forms.Label()
        Me.txtPreparerCity19 = New System.Windows.Forms.TextBox()
        Me.Label174 = New System.Windows.Forms.Label()
        Me.txtPreparerStreetNameAndNo19 = New System.Windows.Forms.TextBox()
        Me.Label175 = New System.Windows.Forms.Label()
        Me.txtPreparerPrintName19 = New System.Windows.Forms.TextBox()
        Me.tabPreparer20 = New System.Windows.Forms.TabPage()
        Me.Label176 = New System.Windows.Forms.Label()
        Me.txtPreparerPrintTitle20 = New System.Windows.Forms.TextBox()
        Me.Label177 = New System.Windows.Forms.Label()
        Me.txtPreparerPrintNameFirst20 = New System.Windows.Forms.TextBox()
        Me.Label178 = New System.Windows.Forms.Label()
        Me.GroupBox20 = New System.Windows.Forms.GroupBox()
        Me.btnPreparerClear20 = New System.Windows.Forms.Button()
        Me.btnPreparerBrowse20 = New System.Windows.Forms.Button()
        Me.imgPreparerSignature20 = New System.Windows.Forms.PictureBox()
        Me.Label179 = New System.Windows.Forms.Label()
        Me.txtPreparerZipCode20 = New System.Windows.Forms.TextBox()
        Me.cmbPreparerState20 = New System.Windows.Forms.ComboBox()
        Me.Label180 = New System.Windows.Forms.Label()
        Me.Label181 = New System.Windows.Forms.Label()
        Me.txtPreparerCity20 = New System.Windows.Forms.TextBox()
        Me.Label182 = New System.Windows.Forms.Label()
        Me.txtPreparerStreetNameAndNo20 = New System.Windows.Forms.TextBox()
        Me.Label183 = New System.Windows.Forms.Label()
        Me.txtPreparerPrintName20 = New System.Windows.Forms.TextBox()
        Me.tabPreparer21 = New System.Windows.Forms.TabPage()
        Me.Label184 = New System.Windows.Forms.Label()
        Me.txtPreparerPrintTitle21 = New System.Windows.Forms.TextBox()
        Me.Label185 = New System.Windows.Forms.Label()
        Me.txtPreparerPrintNameFirst21 = New System.Windows.Forms.TextBox()
        Me.Label186 = New System.Windows.Forms.Label()
        Me.GroupBox21 = New System.Windows.Forms.GroupBox()
        Me.btnPreparerClear21 = New System.Windows.Forms.Button()
        Me.btnPreparerBrowse21 = New System.Windows.Forms.Button()
        Me.imgPreparerSignature21 = New System.Windows.Forms.PictureBox()
        Me.Label187 = New System.Windows.Forms.Label()
        Me.txtPreparerZipCode21 = New System.Windows.Forms.TextBox()
        Me.cmbPreparerState21 = New System.Windows.Forms.ComboBox()
        Me.Label188 = New System.Windows.Forms.Label()
        Me.Label189 = New System.Windows.Forms.Label()
        Me.txtPreparerCity21 = New System.Windows.Forms.TextBox()
        Me.Label190 = New System.Windows.Forms.Label()
        Me.txtPreparerStreetNameAndNo21 = New System.Windows.Forms.TextBox()
        Me.Label191 = New System.Windows.Forms.Label()
        Me.txtPreparerPrintName21 = New System.Windows.Forms.TextBox()
        Me.tabPreparer22 = New System.Windows.Forms.TabPage()
        Me.Label192 = New System.Windows.Forms.Label()
        Me.txtPreparerPrintTitle22 = New System.Windows.Forms.TextBox()
        Me.Label193 = New System.Windows.Forms.Label()
        Me.txtPreparerPrintNameFirst22 = New System.Windows.Forms.TextBox()
        Me.Label194 = New System.Windows.Forms.Label()
        Me.GroupBox22 = New System.Windows.Forms.GroupBox()
        Me.btnPreparerClear22 = New System.Windows.Forms.Button()
        Me.btnPreparerBrowse22 = New System.Windows.Forms.Button()
        Me.imgPreparerSignature22 = New System.Windows.Forms.PictureBox()
        Me.Label195 = New System.Windows.Forms.Label()
        Me.txtPreparerZipCode22 = New System.Windows.Forms.TextBox()
        Me.cmbPreparerState22 = New System.Windows.Forms.ComboBox()
        Me.Label196 = New System.Windows.Forms.Label()
        Me.Label197 = New System.Windows.Forms.Label()
        Me.txtPreparerCity22 = New System.Windows.Forms.TextBox()
        Me.Label198 = New System.Windows.Forms.Label()
        Me.txtPreparerStreetNameAndNo22 = New System.Windows.Forms.TextBox()
        Me.Label199 = New System.Windows.Forms.Label()
        Me.txtPreparerPrintName22 = New System.Windows.Forms.TextBox()
        Me.tabPreparer23 = New System.Windows.Forms.TabPage()
        Me.Label200 = New System.Windows.Forms.Label()
        Me.txtPreparerPrintTitle23 = New System.Windows.Forms.TextBox()
        Me.Label201 = New System.Windows.Forms.Label()
        Me.txtPreparerPrintNameFirst23 = New System.Windows.Forms.TextBox()
        Me.Label202 = New System.Windows.Forms.Label()
        Me.GroupBox23 = New System.Windows.Forms.GroupBox()
        Me.btnPreparerClear23 = New System.Windows.Forms.Button()
        Me.btnPreparerBrowse23 = New System.Windows.Forms.Button()
        Me.imgPreparerSignature23 = New System.Windows.Forms.PictureBox()
        Me.Label203 = New System.Windows.Forms.Label()
        Me.txtPreparerZipCode23 = New System.Windows.Forms.TextBox()
        Me.cmbPreparerState23 = New System.Windows.Forms.ComboBox()
        Me.Label204 = New System.Windows.Forms.Label()
        Me.Label205 = New System.Windows.Forms.Label()
        Me.txtPreparerCity23 = New System.Windows.Forms.TextBox()
        Me.Label206 = New System.Windows.Forms.Label()
        Me.txtPreparerStreetNameAndNo23 = New System.Windows.Forms.TextBox()
        Me.Label207 = New System.Windows.Forms.Label()
        Me.txtPreparerPrintName23 = New System.Windows.Forms.TextBox()
        Me.tabPreparer24 = New System.Windows.Forms.TabPage()
        Me.Label208 = New System.Windows.Forms.Label()
        Me.txtPreparerPrintTitle24 = New System.Windows.Forms.TextBox()
        Me.Label209 = New System.Windows.Forms.Label()
        Me.txtPreparerPrintNameFirst24 = New System.Windows.Forms.TextBox()
        Me.Label210 = New System.Windows.Forms.Label()
        Me.GroupBox24 = New System.Windows.Forms.GroupBox()
        Me.btnPreparerClear24 = New System.Windows.Forms.Button()
        Me.btnPreparerBrowse24 = New System.Windows.Forms.Button()
        Me.imgPreparerSignature24 = New System.Windows.Forms.PictureBox()
        Me.Label211 = New System.Windows.Forms.Label()
        Me.txtPreparerZipCode24 = New System.Windows.Forms.TextBox()
        Me.cmbPreparerState24 = New System.Windows.Forms.ComboBox()
        Me.Label212 = New System.Windows.Forms.Label()
        Me.Label213 = New System.Windows.Forms.Label()
        Me.txtPreparerCity24 = New System.Windows.Forms.TextBox()
        Me.Label214 = New System.Windows.Forms.Label()
        Me.txtPreparerStreetNameAndNo24 = New System.Windows.Forms.TextBox()
        Me.Label215 = New System.Windows.Forms.Label()
        Me.txtPreparerPrintName24 = New System.Windows.Forms.TextBox()
        Me.tabPreparer25 = New System.Windows.Forms.TabPage()
        Me.Label216 = New System.Windows.Forms.Label()
        Me.txtPreparerPrintTitle25 = New System.Windows.Forms.TextBox()
        Me.Label217 = New System.Windows.Forms.Label()
        Me.txtPreparerPrintNameFirst25 = New System.Windows.Forms.TextBox()
        Me.Label218 = New System.Windows.Forms.Label()
        Me.GroupBox25 = New System.Windows.Forms.GroupBox()
        Me.btnPreparerClear25 = New System.Windows.Forms.Button()
        Me.btnPreparerBrowse25 = New System.Windows.Forms.Button()
        Me.imgPreparerSignature25 = New System.Windows.Forms.PictureBox()
        Me.Label219 = New System.Windows.Forms.Label()
        Me.txtPreparerZipCode25 = New System.Windows.Forms.TextBox()
        Me.cmbPreparerState25 = New System.Windows.Forms.ComboBox()
        Me.Label220 = New System.Windows.Forms.Label()
        Me.Label221 = New System.Windows.Forms.Label()
        Me.txtPreparerCity25 = New System.Windows.Forms.TextBox()
        Me.Label222 = New System.Windows.Forms.Label()
        Me.txtPreparerStreetNameAndNo25 = New System.Windows.Forms.TextBox()
        Me.Label223 = New System.Windows.Forms.Label()
        Me.txtPreparerPrintName25 = New System.Windows.Forms.TextBox()
        Me.chkPreparerUseInReport = New System.Windows.Forms.CheckBox()
        Me.tabEmployer = New System.Windows.Forms.TabPage()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.txtEmployerPrintNameFirst = New System.Windows.Forms.TextBox()
        Me.chkEmployerUseInReport = New System.Windows.Forms.CheckBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.txtEmployerIdentificationNumber = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.txtEmployerOfficeCode = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.txtEmployerBusinessName = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txtEmployerPrintTitle = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.btnEmployerClear = New System.Windows.Forms.Button()
        Me.btnEmployerBrowse = New System.Windows.Forms.Button()
        Me.imgEmployerSignature = New System.Windows.Forms.PictureBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtEmployerZipCode = New System.Windows.Forms.TextBox()
        Me.cmbEmployerState = New System.Windows.Forms.ComboBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtEmployerCity = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtEmployerStreetNameNo = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txtEmployerPrintName = New System.Windows.Forms.TextBox()
        Me.tabOther = New System.Windows.Forms.TabPage()
        Me.chkTempWorker = New System.Windows.Forms.CheckBox()
        Me.chkSupervisor = New System.Windows.Forms.CheckBox()
        Me.chkRemoveStateCode = New System.Windows.Forms.CheckBox()
        Me.chkUseFarm = New System.Windows.Forms.CheckBox()
        Me.chkBlankForSection3 = New System.Windows.Forms.CheckBox()
        Me.chkNotUseNAForSection2 = New System.Windows.Forms.CheckBox()
        Me.chkCreateMrgOnSave = New System.Windows.Forms.CheckBox()
        Me.chkDontAutoCreateMrg = New System.Windows.Forms.CheckBox()
        Me.chkEmployeeNoOnForms = New System.Windows.Forms.CheckBox()
        Me.chkHidePrintMultiBadge = New System.Windows.Forms.CheckBox()
        Me.chkUsePadding = New System.Windows.Forms.CheckBox()
        Me.chkExportCrew = New System.Windows.Forms.CheckBox()
        Me.Label227 = New System.Windows.Forms.Label()
        Me.txtDefaultWorkingState = New System.Windows.Forms.TextBox()
        Me.Label226 = New System.Windows.Forms.Label()
        Me.txtDefaultFamousFilename = New System.Windows.Forms.TextBox()
        Me.Label225 = New System.Windows.Forms.Label()
        Me.txtPrinterDocument = New System.Windows.Forms.TextBox()
        Me.Label224 = New System.Windows.Forms.Label()
        Me.txtPrinterBadge = New System.Windows.Forms.TextBox()
        Me.chkNaForSection3 = New System.Windows.Forms.CheckBox()
        Me.chkDefaultTranslator = New System.Windows.Forms.CheckBox()
        Me.chkShowDataFromAllCompany = New System.Windows.Forms.CheckBox()
        Me.chkBadgeTabLast = New System.Windows.Forms.CheckBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.txtReportQuestionaireTitle = New System.Windows.Forms.TextBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.txtDirectoryArchieveOnServer = New System.Windows.Forms.TextBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.txtDirectoryOnServer = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.chkUseSession = New System.Windows.Forms.CheckBox()
        Me.txtSessionLimit = New System.Windows.Forms.TextBox()
        Me.tabOption = New System.Windows.Forms.TabPage()
        Me.chkUsePreparerAsDefault = New System.Windows.Forms.CheckBox()
        Me.chkNotUseNAForSection1 = New System.Windows.Forms.CheckBox()
        Me.chkDisableSpanishPacket = New System.Windows.Forms.CheckBox()
        Me.chkDisableEnglishPacket = New System.Windows.Forms.CheckBox()
        Me.chkInactiveMaritalStatusValidation = New System.Windows.Forms.CheckBox()
        Me.chkInactiveSSNValidation = New System.Windows.Forms.CheckBox()
        Me.btnClear = New System.Windows.Forms.Button()
        Me.txtExportToDatatrackPath = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.txtExportToFamousPath = New System.Windows.Forms.TextBox()
        Me.btnBrowse2 = New System.Windows.Forms.Button()
        Me.btnBrowse3 = New System.Windows.Forms.Button()
        Me.txtExportToPDFPath = New System.Windows.Forms.TextBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.btnBrowse4 = New System.Windows.Forms.Button()
        Me.txtExportToBadgeOnline = New System.Windows.Forms.TextBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.btnBrowse5 = New System.Windows.Forms.Button()
        Me.txtExportToDatatech = New System.Windows.Forms.TextBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label142 = New System.Windows.Forms.Label()
        Me.btnBrowse6 = New System.Windows.Forms.Button()
        Me.txtExportToExcel = New System.Windows.Forms.TextBox()
        Me.Label143 = New System.Windows.Forms.Label()
        Me.chkBlankOnSection1No3 = New System.Windows.Forms.CheckBox()
        Me.chkBlankOnSection1No1No2 = New System.Windows.Forms.CheckBox()
        Me.tabSetting.SuspendLayout()
        Me.tabPreparer.SuspendLayout()
        Me.tabPreparerDetail.SuspendLayout()
        Me.tabPreparer1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.imgPreparerSignature, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabPreparer2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        CType(Me.imgPreparerSignature2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabPreparer3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        CType(Me.imgPreparerSignature3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabPreparer4.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        CType(Me.imgPreparerSignature4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabPreparer5.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        CType(Me.imgPreparerSignature5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabPreparer6.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        CType(Me.imgPreparerSignature6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabPreparer7.SuspendLayout()
        Me.GroupBox.SuspendLayout()
        CType(Me.imgPreparerSignature7, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabPreparer8.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        CType(Me.imgPreparerSignature8, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabPreparer9.SuspendLayout()
        Me.GroupBox9.SuspendLayout()
        CType(Me.imgPreparerSignature9, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabPreparer10.SuspendLayout()
        Me.GroupBox10.SuspendLayout()
        CType(Me.imgPreparerSignature10, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabPreparer11.SuspendLayout()
        Me.GroupBox11.SuspendLayout()
        CType(Me.imgPreparerSignature11, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabPreparer12.SuspendLayout()
        Me.GroupBox12.SuspendLayout()
        CType(Me.imgPreparerSignature12, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabPreparer13.SuspendLayout()
        Me.GroupBox13.SuspendLayout()
        CType(Me.imgPreparerSignature13, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabPreparer14.SuspendLayout()
        Me.GroupBox14.SuspendLayout()
        CType(Me.imgPreparerSignature14, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabPreparer15.SuspendLayout()
        Me.GroupBox15.SuspendLayout()
        CType(Me.imgPreparerSignature15, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabPreparer16.SuspendLayout()
        Me.GroupBox16.SuspendLayout()
        CType(Me.imgPreparerSignature16, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabPreparer17.SuspendLayout()
        Me.GroupBox17.SuspendLayout()
        CType(Me.imgPreparerSignature17, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabPreparer18.SuspendLayout()
        Me.GroupBox18.SuspendLayout()
        CType(Me.imgPreparerSignature18, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabPreparer19.SuspendLayout()
        Me.GroupBox19.SuspendLayout()
        CType(Me.imgPreparerSignature19, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabPreparer20.SuspendLayout()
        Me.GroupBox20.SuspendLayout()
        CType(Me.imgPreparerSignature20, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabPreparer21.SuspendLayout()
        Me.GroupBox21.SuspendLayout()
        CType(Me.imgPreparerSignature21, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabPreparer22.SuspendLayout()
        Me.GroupBox22.SuspendLayout()
        CType(Me.imgPreparerSignature22, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabPreparer23.SuspendLayout()
        Me.GroupBox23.SuspendLayout()
        CType(Me.imgPreparerSignature23, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabPreparer24.SuspendLayout()
        Me.GroupBox24.SuspendLayout()
        CType(Me.imgPreparerSignature24, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabPreparer25.SuspendLayout()
        Me.GroupBox25.SuspendLayout()
        CType(Me.imgPreparerSignature25, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabEmployer.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.imgEmployerSignature, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabOther.SuspendLayout()
        Me.tabOption.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnApply
        '
        Me.btnApply.CausesValidation = False
        Me.btnApply.Location = New System.Drawing.Point(19, 619)
        Me.btnApply.Name = "btnApply"
        Me.btnApply.Size = New System.Drawing.Size(64, 22)
        Me.btnApply.TabIndex = 19
        Me.btnApply.Text = "&Save"
        '
        'txtCompanyName
        '
        Me.txtCompanyName.Location = New System.Drawing.Point(148, 5)
        Me.txtCompanyName.Name = "txtCompanyName"
        Me.txtCompanyName.Size = New System.Drawing.Size(228, 20)
        Me.txtCompanyName.TabIndex = 0
        '
        'fbd
        '
        Me.fbd.Description = "Select the location on your drive where to put the LOG file."
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(16, 8)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(88, 13)
        Me.Label4.TabIndex = 28
        Me.Label4.Text = "Company Name :"
        '
        'tabSetting
        '
        Me.tabSetting.Controls.Add(Me.tabPreparer)
        Me.tabSetting.Controls.Add(Me.tabEmployer)
        Me.tabSetting.Controls.Add(Me.tabOther)
        Me.tabSetting.Controls.Add(Me.tabOption)
        Me.tabSetting.Location = New System.Drawing.Point(19, 257)
        Me.tabSetting.Name = "tabSetting"
        Me.tabSetting.SelectedIndex = 0
        Me.tabSetting.Size = New System.Drawing.Size(672, 353)
        Me.tabSetting.TabIndex = 29
        '
        'tabPreparer
        '
        Me.tabPreparer.Controls.Add(Me.tabPreparerDetail)
        Me.tabPreparer.Controls.Add(Me.chkPreparerUseInReport)
        Me.tabPreparer.Location = New System.Drawing.Point(4, 22)
        Me.tabPreparer.Name = "tabPreparer"
        Me.tabPreparer.Padding = New System.Windows.Forms.Padding(3)
        Me.tabPreparer.Size = New System.Drawing.Size(664, 327)
        Me.tabPreparer.TabIndex = 0
        Me.tabPreparer.Text = "Setting Preparer"
        Me.tabPreparer.UseVisualStyleBackColor = True
        '
        'tabPreparerDetail
        '
        Me.tabPreparerDetail.Controls.Add(Me.tabPreparer1)
        Me.tabPreparerDetail.Controls.Add(Me.tabPreparer2)
        Me.tabPreparerDetail.Controls.Add(Me.tabPreparer3)
        Me.tabPreparerDetail.Controls.Add(Me.tabPreparer4)
        Me.tabPreparerDetail.Controls.Add(Me.tabPreparer5)
        Me.tabPreparerDetail.Controls.Add(Me.tabPreparer6)
        Me.tabPreparerDetail.Controls.Add(Me.tabPreparer7)
        Me.tabPreparerDetail.Controls.Add(Me.tabPreparer8)
        Me.tabPreparerDetail.Controls.Add(Me.tabPreparer9)
        Me.tabPreparerDetail.Controls.Add(Me.tabPreparer10)
        Me.tabPreparerDetail.Controls.Add(Me.tabPreparer11)
        Me.tabPreparerDetail.Controls.Add(Me.tabPreparer12)
        Me.tabPreparerDetail.Controls.Add(Me.tabPreparer13)
        Me.tabPreparerDetail.Controls.Add(Me.tabPreparer14)
        Me.tabPreparerDetail.Controls.Add(Me.tabPreparer15)
        Me.tabPreparerDetail.Controls.Add(Me.tabPreparer16)
        Me.tabPreparerDetail.Controls.Add(Me.tabPreparer17)
        Me.tabPreparerDetail.Controls.Add(Me.tabPreparer18)
        Me.tabPreparerDetail.Controls.Add(Me.tabPreparer19)
        Me.tabPreparerDetail.Controls.Add(Me.tabPreparer20)
        Me.tabPreparerDetail.Controls.Add(Me.tabPreparer21)
        Me.tabPreparerDetail.Controls.Add(Me.tabPreparer22)
        Me.tabPreparerDetail.Controls.Add(Me.tabPreparer23)
        Me.tabPreparerDetail.Controls.Add(Me.tabPreparer24)
        Me.tabPreparerDetail.Controls.Add(Me.tabPreparer25)
        Me.tabPreparerDetail.Location = New System.Drawing.Point(6, 28)
        Me.tabPreparerDetail.Name = "tabPreparerDetail"
        Me.tabPreparerDetail.SelectedIndex = 0
        Me.tabPreparerDetail.Size = New System.Drawing.Size(655, 293)
        Me.tabPreparerDetail.TabIndex = 83
        '
        'tabPreparer1
        '
        Me.tabPreparer1.Controls.Add(Me.Label57)
        Me.tabPreparer1.Controls.Add(Me.txtPreparerPrintTitle)
        Me.tabPreparer1.Controls.Add(Me.Label20)
        Me.tabPreparer1.Controls.Add(Me.txtPreparerPrintNameFirst)
        Me.tabPreparer1.Controls.Add(Me.Label30)
        Me.tabPreparer1.Controls.Add(Me.GroupBox1)
        Me.tabPreparer1.Controls.Add(Me.Label5)
        Me.tabPreparer1.Controls.Add(Me.txtPreparerZipCode)
        Me.tabPreparer1.Controls.Add(Me.cmbPreparerState)
        Me.tabPreparer1.Controls.Add(Me.Label16)
        Me.tabPreparer1.Controls.Add(Me.Label3)
        Me.tabPreparer1.Controls.Add(Me.txtPreparerCity)
        Me.tabPreparer1.Controls.Add(Me.Label2)
        Me.tabPreparer1.Controls.Add(Me.txtPreparerStreetNameAndNo)
        Me.tabPreparer1.Controls.Add(Me.Label1)
        Me.tabPreparer1.Controls.Add(Me.txtPreparerPrintName)
        Me.tabPreparer1.Location = New System.Drawing.Point(4, 22)
        Me.tabPreparer1.Name = "tabPreparer1"
        Me.tabPreparer1.Padding = New System.Windows.Forms.Padding(3)
        Me.tabPreparer1.Size = New System.Drawing.Size(647, 267)
        Me.tabPreparer1.TabIndex = 0
        Me.tabPreparer1.Text = "Preparer 1"
        Me.tabPreparer1.UseVisualStyleBackColor = True
        '
        'Label57
        '
        Me.Label57.AutoSize = True
        Me.Label57.Location = New System.Drawing.Point(24, 73)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(51, 13)
        Me.Label57.TabIndex = 82
        Me.Label57.Text = "Print Title"
        '
        'txtPreparerPrintTitle
        '
        Me.txtPreparerPrintTitle.Location = New System.Drawing.Point(133, 70)
        Me.txtPreparerPrintTitle.Name = "txtPreparerPrintTitle"
        Me.txtPreparerPrintTitle.Size = New System.Drawing.Size(228, 20)
        Me.txtPreparerPrintTitle.TabIndex = 14
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(24, 48)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(82, 13)
        Me.Label20.TabIndex = 80
        Me.Label20.Text = "Print Last Name"
        '
        'txtPreparerPrintNameFirst
        '
        Me.txtPreparerPrintNameFirst.Location = New System.Drawing.Point(133, 20)
        Me.txtPreparerPrintNameFirst.Name = "txtPreparerPrintNameFirst"
        Me.txtPreparerPrintNameFirst.Size = New System.Drawing.Size(228, 20)
        Me.txtPreparerPrintNameFirst.TabIndex = 12
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(263, 232)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(52, 13)
        Me.Label30.TabIndex = 79
        Me.Label30.Text = "Signature"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.btnPreparerClear)
        Me.GroupBox1.Controls.Add(Me.btnPreparerBrowse)
        Me.GroupBox1.Controls.Add(Me.imgPreparerSignature)
        Me.GroupBox1.Location = New System.Drawing.Point(321, 136)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(281, 109)
        Me.GroupBox1.TabIndex = 78
        Me.GroupBox1.TabStop = False
        '
        'btnPreparerClear
        '
        Me.btnPreparerClear.Location = New System.Drawing.Point(206, 80)
        Me.btnPreparerClear.Name = "btnPreparerClear"
        Me.btnPreparerClear.Size = New System.Drawing.Size(67, 23)
        Me.btnPreparerClear.TabIndex = 20
        Me.btnPreparerClear.Text = "&Clear"
        Me.btnPreparerClear.UseVisualStyleBackColor = True
        '
        'btnPreparerBrowse
        '
        Me.btnPreparerBrowse.Location = New System.Drawing.Point(133, 80)
        Me.btnPreparerBrowse.Name = "btnPreparerBrowse"
        Me.btnPreparerBrowse.Size = New System.Drawing.Size(67, 23)
        Me.btnPreparerBrowse.TabIndex = 19
        Me.btnPreparerBrowse.Text = "&Browse"
        Me.btnPreparerBrowse.UseVisualStyleBackColor = True
        '
        'imgPreparerSignature
        '
        Me.imgPreparerSignature.InitialImage = Nothing
        Me.imgPreparerSignature.Location = New System.Drawing.Point(8, 13)
        Me.imgPreparerSignature.Name = "imgPreparerSignature"
        Me.imgPreparerSignature.Size = New System.Drawing.Size(113, 90)
        Me.imgPreparerSignature.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgPreparerSignature.TabIndex = 27
        Me.imgPreparerSignature.TabStop = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(24, 192)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(50, 13)
        Me.Label5.TabIndex = 77
        Me.Label5.Text = "Zip Code"
        '
        'txtPreparerZipCode
        '
        Me.txtPreparerZipCode.Location = New System.Drawing.Point(133, 189)
        Me.txtPreparerZipCode.Name = "txtPreparerZipCode"
        Me.txtPreparerZipCode.Size = New System.Drawing.Size(156, 20)
        Me.txtPreparerZipCode.TabIndex = 18
        '
        'cmbPreparerState
        '
        Me.cmbPreparerState.FormattingEnabled = True
        Me.cmbPreparerState.Location = New System.Drawing.Point(133, 162)
        Me.cmbPreparerState.Name = "cmbPreparerState"
        Me.cmbPreparerState.Size = New System.Drawing.Size(156, 21)
        Me.cmbPreparerState.TabIndex = 17
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(24, 165)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(32, 13)
        Me.Label16.TabIndex = 76
        Me.Label16.Text = "State"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(24, 139)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(24, 13)
        Me.Label3.TabIndex = 75
        Me.Label3.Text = "City"
        '
        'txtPreparerCity
        '
        Me.txtPreparerCity.Location = New System.Drawing.Point(133, 136)
        Me.txtPreparerCity.Name = "txtPreparerCity"
        Me.txtPreparerCity.Size = New System.Drawing.Size(156, 20)
        Me.txtPreparerCity.TabIndex = 16
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(24, 99)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(85, 13)
        Me.Label2.TabIndex = 74
        Me.Label2.Text = "Street Name && #"
        '
        'txtPreparerStreetNameAndNo
        '
        Me.txtPreparerStreetNameAndNo.Location = New System.Drawing.Point(133, 96)
        Me.txtPreparerStreetNameAndNo.Multiline = True
        Me.txtPreparerStreetNameAndNo.Name = "txtPreparerStreetNameAndNo"
        Me.txtPreparerStreetNameAndNo.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtPreparerStreetNameAndNo.Size = New System.Drawing.Size(469, 34)
        Me.txtPreparerStreetNameAndNo.TabIndex = 15
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(24, 23)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(81, 13)
        Me.Label1.TabIndex = 73
        Me.Label1.Text = "Print First Name"
        '
        'txtPreparerPrintName
        '
        Me.txtPreparerPrintName.Location = New System.Drawing.Point(133, 45)
        Me.txtPreparerPrintName.Name = "txtPreparerPrintName"
        Me.txtPreparerPrintName.Size = New System.Drawing.Size(228, 20)
        Me.txtPreparerPrintName.TabIndex = 13
        '
        'tabPreparer2
        '
        Me.tabPreparer2.Controls.Add(Me.Label58)
        Me.tabPreparer2.Controls.Add(Me.txtPreparerPrintTitle2)
        Me.tabPreparer2.Controls.Add(Me.Label28)
        Me.tabPreparer2.Controls.Add(Me.txtPreparerPrintNameFirst2)
        Me.tabPreparer2.Controls.Add(Me.Label29)
        Me.tabPreparer2.Controls.Add(Me.GroupBox3)
        Me.tabPreparer2.Controls.Add(Me.Label31)
        Me.tabPreparer2.Controls.Add(Me.txtPreparerZipCode2)
        Me.tabPreparer2.Controls.Add(Me.cmbPreparerState2)
        Me.tabPreparer2.Controls.Add(Me.Label32)
        Me.tabPreparer2.Controls.Add(Me.Label33)
        Me.tabPreparer2.Controls.Add(Me.txtPreparerCity2)
        Me.tabPreparer2.Controls.Add(Me.Label34)
        Me.tabPreparer2.Controls.Add(Me.txtPreparerStreetNameAndNo2)
        Me.tabPreparer2.Controls.Add(Me.Label35)
        Me.tabPreparer2.Controls.Add(Me.txtPreparerPrintName2)
        Me.tabPreparer2.Location = New System.Drawing.Point(4, 22)
        Me.tabPreparer2.Name = "tabPreparer2"
        Me.tabPreparer2.Padding = New System.Windows.Forms.Padding(3)
        Me.tabPreparer2.Size = New System.Drawing.Size(647, 267)
        Me.tabPreparer2.TabIndex = 1
        Me.tabPreparer2.Text = "Preparer 2"
        Me.tabPreparer2.UseVisualStyleBackColor = True
        '
        'Label58
        '
        Me.Label58.AutoSize = True
        Me.Label58.Location = New System.Drawing.Point(33, 75)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(51, 13)
        Me.Label58.TabIndex = 96
        Me.Label58.Text = "Print Title"
        '
        'txtPreparerPrintTitle2
        '
        Me.txtPreparerPrintTitle2.Location = New System.Drawing.Point(142, 72)
        Me.txtPreparerPrintTitle2.Name = "txtPreparerPrintTitle2"
        Me.txtPreparerPrintTitle2.Size = New System.Drawing.Size(228, 20)
        Me.txtPreparerPrintTitle2.TabIndex = 3
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(33, 50)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(82, 13)
        Me.Label28.TabIndex = 94
        Me.Label28.Text = "Print Last Name"
        '
        'txtPreparerPrintNameFirst2
        '
        Me.txtPreparerPrintNameFirst2.Location = New System.Drawing.Point(142, 22)
        Me.txtPreparerPrintNameFirst2.Name = "txtPreparerPrintNameFirst2"
        Me.txtPreparerPrintNameFirst2.Size = New System.Drawing.Size(228, 20)
        Me.txtPreparerPrintNameFirst2.TabIndex = 1
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(272, 233)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(52, 13)
        Me.Label29.TabIndex = 93
        Me.Label29.Text = "Signature"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.btnPreparerClear2)
        Me.GroupBox3.Controls.Add(Me.btnPreparerBrowse2)
        Me.GroupBox3.Controls.Add(Me.imgPreparerSignature2)
        Me.GroupBox3.Location = New System.Drawing.Point(330, 137)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(281, 109)
        Me.GroupBox3.TabIndex = 92
        Me.GroupBox3.TabStop = False
        '
        'btnPreparerClear2
        '
        Me.btnPreparerClear2.Location = New System.Drawing.Point(206, 80)
        Me.btnPreparerClear2.Name = "btnPreparerClear2"
        Me.btnPreparerClear2.Size = New System.Drawing.Size(67, 23)
        Me.btnPreparerClear2.TabIndex = 9
        Me.btnPreparerClear2.Text = "&Clear"
        Me.btnPreparerClear2.UseVisualStyleBackColor = True
        '
        'btnPreparerBrowse2
        '
        Me.btnPreparerBrowse2.Location = New System.Drawing.Point(133, 80)
        Me.btnPreparerBrowse2.Name = "btnPreparerBrowse2"
        Me.btnPreparerBrowse2.Size = New System.Drawing.Size(67, 23)
        Me.btnPreparerBrowse2.TabIndex = 8
        Me.btnPreparerBrowse2.Text = "&Browse"
        Me.btnPreparerBrowse2.UseVisualStyleBackColor = True
        '
        'imgPreparerSignature2
        '
        Me.imgPreparerSignature2.InitialImage = Nothing
        Me.imgPreparerSignature2.Location = New System.Drawing.Point(8, 13)
        Me.imgPreparerSignature2.Name = "imgPreparerSignature2"
        Me.imgPreparerSignature2.Size = New System.Drawing.Size(113, 90)
        Me.imgPreparerSignature2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgPreparerSignature2.TabIndex = 27
        Me.imgPreparerSignature2.TabStop = False
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(33, 193)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(50, 13)
        Me.Label31.TabIndex = 91
        Me.Label31.Text = "Zip Code"
        '
        'txtPreparerZipCode2
        '
        Me.txtPreparerZipCode2.Location = New System.Drawing.Point(142, 190)
        Me.txtPreparerZipCode2.Name = "txtPreparerZipCode2"
        Me.txtPreparerZipCode2.Size = New System.Drawing.Size(156, 20)
        Me.txtPreparerZipCode2.TabIndex = 7
        '
        'cmbPreparerState2
        '
        Me.cmbPreparerState2.FormattingEnabled = True
        Me.InitializeComponentPart2()
        Me.InitializeComponentPart3()
        Me.InitializeComponentPart4()
        Me.InitializeComponentPart5()
        Me.InitializeComponentPart6()
    End Sub

End Class
