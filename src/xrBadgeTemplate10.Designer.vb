Partial Class xrBadgeTemplate10
    Inherits DevExpress.XtraReports.UI.XtraReport

    'Required by the Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Designer
    'It can be modified using the Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim CodeMarkup15 As DevExpress.XtraPrinting.BarCode.Code39Generator = New DevExpress.XtraPrinting.BarCode.Code39Generator()
        Me.Detail = New DevExpress.XtraReports.UI.DetailBand()
        Me.TopMargin = New DevExpress.XtraReports.UI.TopMarginBand()
        Me.BottomMargin = New DevExpress.XtraReports.UI.BottomMarginBand()
        Me.DetailReport = New DevExpress.XtraReports.UI.DetailReportBand()
        Me.Detail1 = New DevExpress.XtraReports.UI.DetailBand()
        Me.xrLabel6 = New DevExpress.XtraReports.UI.XRLabel()
        Me.xrPictureBoxCompanyLogo = New DevExpress.XtraReports.UI.XRPictureBox()
        Me.lblCompanyLogo = New DevExpress.XtraReports.UI.XRLabel()
        Me.xrLabel5 = New DevExpress.XtraReports.UI.XRLabel()
        Me.xrLabel4 = New DevExpress.XtraReports.UI.XRLabel()
        Me.xrLabel1 = New DevExpress.XtraReports.UI.XRLabel()
        Me.xrLabel3 = New DevExpress.XtraReports.UI.XRLabel()
        Me.xrBarCode1 = New DevExpress.XtraReports.UI.XRBarCode()
        Me.xrPictureBox2 = New DevExpress.XtraReports.UI.XRPictureBox()
        Me.dsBadge1 = New BadgeEntry.dsBadge()
        CType(Me.dsBadge1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail
        '
        Me.Detail.HeightF = 0.0!
        Me.Detail.Name = "Detail"
        Me.Detail.Padding = New DevExpress.XtraPrinting.PaddingInfo(0, 0, 0, 0, 100.0!)
        Me.Detail.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft
        '
        'TopMargin
        '
        Me.TopMargin.HeightF = 0.0!
        Me.TopMargin.Name = "TopMargin"
        Me.TopMargin.Padding = New DevExpress.XtraPrinting.PaddingInfo(0, 0, 0, 0, 100.0!)
        Me.TopMargin.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft
        '
        'BottomMargin
        '
        Me.BottomMargin.HeightF = 0.0!
        Me.BottomMargin.Name = "BottomMargin"
        Me.BottomMargin.Padding = New DevExpress.XtraPrinting.PaddingInfo(0, 0, 0, 0, 100.0!)
        Me.BottomMargin.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft
        '
        'DetailReport
        '
        Me.DetailReport.Bands.AddRange(New DevExpress.XtraReports.UI.Band() {Me.Detail1})
        Me.DetailReport.DataSource = Me.dsBadge1
        Me.DetailReport.Level = 0
        Me.DetailReport.Name = "DetailReport"
        '
        'Detail1
        '
        Me.Detail1.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.xrLabel6, Me.xrPictureBoxCompanyLogo, Me.lblCompanyLogo, Me.xrLabel5, Me.xrLabel4, Me.xrLabel1, Me.xrLabel3, Me.xrBarCode1, Me.xrPictureBox2})
        Me.Detail1.HeightF = 200.0!
        Me.Detail1.Name = "Detail1"
        '
        'xrLabel6
        '
        Me.xrLabel6.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Nothing, "dtBadge.strDescription")})
        Me.xrLabel6.Font = New System.Drawing.Font("QuickType", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.xrLabel6.LocationFloat = New DevExpress.Utils.PointFloat(98.20837!, 49.41671!)
        Me.xrLabel6.Name = "xrLabel6"
        Me.xrLabel6.Padding = New DevExpress.XtraPrinting.PaddingInfo(0, 0, 0, 0, 100.0!)
        Me.xrLabel6.SizeF = New System.Drawing.SizeF(213.9583!, 28.20832!)
        Me.xrLabel6.StylePriority.UseFont = False
        Me.xrLabel6.StylePriority.UsePadding = False
        Me.xrLabel6.StylePriority.UseTextAlignment = False
        Me.xrLabel6.Text = "xrLabel6"
        Me.xrLabel6.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        '
        'xrPictureBoxCompanyLogo
        '
        Me.xrPictureBoxCompanyLogo.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("ImageUrl", Nothing, "dtBadge.CompanyLogoImage")})
        Me.xrPictureBoxCompanyLogo.LocationFloat = New DevExpress.Utils.PointFloat(125.0!, 6.416653!)
        Me.xrPictureBoxCompanyLogo.Name = "xrPictureBoxCompanyLogo"
        Me.xrPictureBoxCompanyLogo.SizeF = New System.Drawing.SizeF(73.33337!, 41.41671!)
        Me.xrPictureBoxCompanyLogo.Sizing = DevExpress.XtraPrinting.ImageSizeMode.ZoomImage
        '
        'lblCompanyLogo
        '
        Me.lblCompanyLogo.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Nothing, "dtBadge.CompanyName")})
        Me.lblCompanyLogo.Font = New System.Drawing.Font("QuickType", 12.0!, System.Drawing.FontStyle.Bold)
        Me.lblCompanyLogo.LocationFloat = New DevExpress.Utils.PointFloat(98.20837!, 21.0!)
        Me.lblCompanyLogo.Name = "lblCompanyLogo"
        Me.lblCompanyLogo.Padding = New DevExpress.XtraPrinting.PaddingInfo(0, 0, 2, 0, 100.0!)
        Me.lblCompanyLogo.SizeF = New System.Drawing.SizeF(215.7916!, 26.83336!)
        Me.lblCompanyLogo.StylePriority.UseFont = False
        Me.lblCompanyLogo.StylePriority.UsePadding = False
        Me.lblCompanyLogo.StylePriority.UseTextAlignment = False
        Me.lblCompanyLogo.Text = "xrLabel4"
        Me.lblCompanyLogo.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopCenter
        Me.lblCompanyLogo.Visible = False
        '
        'xrLabel5
        '
        Me.xrLabel5.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Nothing, "dtBadge.strYear")})
        Me.xrLabel5.Font = New System.Drawing.Font("QuickType", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.xrLabel5.LocationFloat = New DevExpress.Utils.PointFloat(10.00002!, 3.999996!)
        Me.xrLabel5.Name = "xrLabel5"
        Me.xrLabel5.Padding = New DevExpress.XtraPrinting.PaddingInfo(0, 0, 0, 0, 100.0!)
        Me.xrLabel5.SizeF = New System.Drawing.SizeF(102.0833!, 15.0!)
        Me.xrLabel5.StylePriority.UseFont = False
        Me.xrLabel5.StylePriority.UsePadding = False
        Me.xrLabel5.StylePriority.UseTextAlignment = False
        Me.xrLabel5.Text = "xrLabel5"
        Me.xrLabel5.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        '
        'xrLabel4
        '
        Me.xrLabel4.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Nothing, "dtBadge.EmployeeNo")})
        Me.xrLabel4.Font = New System.Drawing.Font("QuickType", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.xrLabel4.LocationFloat = New DevExpress.Utils.PointFloat(209.375!, 3.999996!)
        Me.xrLabel4.Name = "xrLabel4"
        Me.xrLabel4.Padding = New DevExpress.XtraPrinting.PaddingInfo(0, 0, 0, 0, 100.0!)
        Me.xrLabel4.SizeF = New System.Drawing.SizeF(102.7917!, 15.0!)
        Me.xrLabel4.StylePriority.UseFont = False
        Me.xrLabel4.StylePriority.UsePadding = False
        Me.xrLabel4.StylePriority.UseTextAlignment = False
        Me.xrLabel4.Text = "xrLabel4"
        Me.xrLabel4.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        '
        'xrLabel1
        '
        Me.xrLabel1.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Nothing, "dtBadge.FirstNameMiddleName")})
        Me.xrLabel1.Font = New System.Drawing.Font("QuickType", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.xrLabel1.LocationFloat = New DevExpress.Utils.PointFloat(98.20835!, 80.62503!)
        Me.xrLabel1.Name = "xrLabel1"
        Me.xrLabel1.Padding = New DevExpress.XtraPrinting.PaddingInfo(0, 0, 0, 0, 100.0!)
        Me.xrLabel1.SizeF = New System.Drawing.SizeF(213.9583!, 23.00001!)
        Me.xrLabel1.StylePriority.UseFont = False
        Me.xrLabel1.StylePriority.UsePadding = False
        Me.xrLabel1.StylePriority.UseTextAlignment = False
        Me.xrLabel1.Text = "xrLabel1"
        Me.xrLabel1.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        '
        'xrLabel3
        '
        Me.xrLabel3.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Nothing, "dtBadge.LastName")})
        Me.xrLabel3.Font = New System.Drawing.Font("QuickType", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.xrLabel3.LocationFloat = New DevExpress.Utils.PointFloat(98.20835!, 103.625!)
        Me.xrLabel3.Name = "xrLabel3"
        Me.xrLabel3.Padding = New DevExpress.XtraPrinting.PaddingInfo(0, 0, 0, 0, 100.0!)
        Me.xrLabel3.SizeF = New System.Drawing.SizeF(213.9583!, 22.99998!)
        Me.xrLabel3.StylePriority.UseFont = False
        Me.xrLabel3.StylePriority.UsePadding = False
        Me.xrLabel3.StylePriority.UseTextAlignment = False
        Me.xrLabel3.Text = "xrLabel3"
        Me.xrLabel3.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        '
        'xrBarCode1
        '
        Me.xrBarCode1.Alignment = DevExpress.XtraPrinting.TextAlignment.TopCenter
        Me.xrBarCode1.AutoModule = True
        Me.xrBarCode1.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Nothing, "dtBadge.BadgeNo")})
        Me.xrBarCode1.Font = New System.Drawing.Font("QuickType", 9.75!, System.Drawing.FontStyle.Bold)
        Me.xrBarCode1.LocationFloat = New DevExpress.Utils.PointFloat(20.41667!, 128.625!)
        Me.xrBarCode1.Module = 1.0!
        Me.xrBarCode1.Name = "xrBarCode1"
        Me.xrBarCode1.Padding = New DevExpress.XtraPrinting.PaddingInfo(0, 0, 0, 0, 100.0!)
        Me.xrBarCode1.SizeF = New System.Drawing.SizeF(276.0417!, 65.29169!)
        Me.xrBarCode1.StylePriority.UseFont = False
        Me.xrBarCode1.StylePriority.UsePadding = False
        Me.xrBarCode1.StylePriority.UseTextAlignment = False
        CodeMarkup15.CalcCheckSum = False
        CodeMarkup15.WideNarrowRatio = 3.0!
        Me.xrBarCode1.Symbology = CodeMarkup15
        Me.xrBarCode1.TextAlignment = DevExpress.XtraPrinting.TextAlignment.BottomCenter
        '
        'xrPictureBox2
        '
        Me.xrPictureBox2.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("ImageUrl", Nothing, "dtBadge.EmployeeImage")})
        Me.xrPictureBox2.LocationFloat = New DevExpress.Utils.PointFloat(10.00001!, 32.83339!)
        Me.xrPictureBox2.Name = "xrPictureBox2"
        Me.xrPictureBox2.SizeF = New System.Drawing.SizeF(82.20834!, 89.1666!)
        Me.xrPictureBox2.Sizing = DevExpress.XtraPrinting.ImageSizeMode.ZoomImage
        '
        'dsBadge1
        '
        Me.dsBadge1.DataSetName = "dsBadge"
        Me.dsBadge1.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'xrBadgeTemplate10
        '
        Me.Bands.AddRange(New DevExpress.XtraReports.UI.Band() {Me.Detail, Me.TopMargin, Me.BottomMargin, Me.DetailReport})
        Me.DataMember = "dtBadge"
        Me.DataSource = Me.dsBadge1
        Me.Landscape = True
        Me.Margins = New System.Drawing.Printing.Margins(0, 0, 0, 0)
        Me.PageHeight = 200
        Me.PageWidth = 318
        Me.PaperKind = System.Drawing.Printing.PaperKind.Custom
        Me.Version = "10.1"
        CType(Me.dsBadge1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub
    Friend WithEvents Detail As DevExpress.XtraReports.UI.DetailBand
    Friend WithEvents TopMargin As DevExpress.XtraReports.UI.TopMarginBand
    Friend WithEvents BottomMargin As DevExpress.XtraReports.UI.BottomMarginBand

End Class
