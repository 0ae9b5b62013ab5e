Option Explicit On
Option Strict On

''' <summary>
''' Badge printed on a custom 318 x 200 landscape page with zero margins. Its rows come from the
''' dtBadge table of dsBadge.
''' </summary>
Public Class xrBadgeTemplate22
    Inherits DevExpress.XtraReports.UI.XtraReport

    ''' <summary>
    ''' The main Detail band and both margin bands have zero height, so they print nothing, and all
    ''' badge content sits in Detail1.
    ''' </summary>
    Friend WithEvents Detail As DevExpress.XtraReports.UI.DetailBand
    Friend WithEvents TopMargin As DevExpress.XtraReports.UI.TopMarginBand
    Friend WithEvents BottomMargin As DevExpress.XtraReports.UI.BottomMarginBand
    ''' <summary>
    ''' Its ImageUrl is bound to dtBadge.CompanyLogoImage, so that column supplies an image location
    ''' rather than image data.
    ''' </summary>
    Private WithEvents xrPictureBoxCompanyLogo As DevExpress.XtraReports.UI.XRPictureBox
    Private WithEvents XrLabel2 As DevExpress.XtraReports.UI.XRLabel
    Private WithEvents lblCompanyLogo As DevExpress.XtraReports.UI.XRLabel
    Private strUseCompanyName As String

    'Required by the Visual Basic Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' The visibility choice is made once per report instance and applies to every badge row it
    ''' prints.
    ''' </summary>
    Public Sub New(ByVal strUseCompanyName As String)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Only the exact string "1" shows the company name. Any other value, including Nothing or
        ' an empty string, shows the logo image. Both controls cover the same top area, so exactly
        ' one stays visible. This must run after InitializeComponent creates them.
        If strUseCompanyName = "1" Then
            lblCompanyLogo.Visible = True
            xrPictureBoxCompanyLogo.Visible = False
        Else
            lblCompanyLogo.Visible = False
            xrPictureBoxCompanyLogo.Visible = True
        End If

    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Owned components are released only on an explicit Dispose, not from finalization.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'NOTE: The following procedure is required by the Visual Basic Designer
    'It can be modified using the Visual Basic Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim QrCodeGenerator3 As DevExpress.XtraPrinting.BarCode.QRCodeGenerator = New DevExpress.XtraPrinting.BarCode.QRCodeGenerator()
        Me.Detail = New DevExpress.XtraReports.UI.DetailBand()
        Me.TopMargin = New DevExpress.XtraReports.UI.TopMarginBand()
        Me.BottomMargin = New DevExpress.XtraReports.UI.BottomMarginBand()
        Me.DetailReport = New DevExpress.XtraReports.UI.DetailReportBand()
        Me.Detail1 = New DevExpress.XtraReports.UI.DetailBand()
        Me.lblCompanyLogo = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrLabel2 = New DevExpress.XtraReports.UI.XRLabel()
        Me.xrPictureBoxCompanyLogo = New DevExpress.XtraReports.UI.XRPictureBox()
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
        Me.Detail.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopCenter
        '
        'TopMargin
        '
        Me.TopMargin.HeightF = 0.0!
        Me.TopMargin.Name = "TopMargin"
        Me.TopMargin.Padding = New DevExpress.XtraPrinting.PaddingInfo(0, 0, 0, 0, 100.0!)
        Me.TopMargin.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopCenter
        '
        'BottomMargin
        '
        Me.BottomMargin.HeightF = 0.0!
        Me.BottomMargin.Name = "BottomMargin"
        Me.BottomMargin.Padding = New DevExpress.XtraPrinting.PaddingInfo(0, 0, 0, 0, 100.0!)
        Me.BottomMargin.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopCenter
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
        Me.Detail1.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.lblCompanyLogo, Me.XrLabel2, Me.xrPictureBoxCompanyLogo, Me.xrLabel4, Me.xrLabel1, Me.xrLabel3, Me.xrBarCode1, Me.xrPictureBox2})
        Me.Detail1.HeightF = 200.0!
        Me.Detail1.Name = "Detail1"
        '
        'lblCompanyLogo
        '
        Me.lblCompanyLogo.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Nothing, "dtBadge.CompanyName")})
        Me.lblCompanyLogo.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold)
        Me.lblCompanyLogo.LocationFloat = New DevExpress.Utils.PointFloat(102.6667!, 3.999996!)
        Me.lblCompanyLogo.Name = "lblCompanyLogo"
        Me.lblCompanyLogo.Padding = New DevExpress.XtraPrinting.PaddingInfo(0, 0, 2, 0, 100.0!)
        Me.lblCompanyLogo.SizeF = New System.Drawing.SizeF(112.7083!, 59.04341!)
        Me.lblCompanyLogo.StylePriority.UseFont = False
        Me.lblCompanyLogo.StylePriority.UsePadding = False
        Me.lblCompanyLogo.StylePriority.UseTextAlignment = False
        Me.lblCompanyLogo.Text = "xrLabel4"
        Me.lblCompanyLogo.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleRight
        Me.lblCompanyLogo.Visible = False
        '
        'XrLabel2
        '
        Me.XrLabel2.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Nothing, "dtBadge.EmpNo")})
        Me.XrLabel2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.5!, System.Drawing.FontStyle.Bold)
        Me.XrLabel2.LocationFloat = New DevExpress.Utils.PointFloat(219.7917!, 32.08333!)
        Me.XrLabel2.Name = "XrLabel2"
        Me.XrLabel2.Padding = New DevExpress.XtraPrinting.PaddingInfo(0, 0, 0, 0, 100.0!)
        Me.XrLabel2.SizeF = New System.Drawing.SizeF(92.37505!, 17.08333!)
        Me.XrLabel2.StylePriority.UseFont = False
        Me.XrLabel2.StylePriority.UsePadding = False
        Me.XrLabel2.StylePriority.UseTextAlignment = False
        Me.XrLabel2.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        '
        'xrPictureBoxCompanyLogo
        '
        Me.xrPictureBoxCompanyLogo.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("ImageUrl", Nothing, "dtBadge.CompanyLogoImage")})
        Me.xrPictureBoxCompanyLogo.LocationFloat = New DevExpress.Utils.PointFloat(102.6666!, 3.416634!)
        Me.xrPictureBoxCompanyLogo.Name = "xrPictureBoxCompanyLogo"
        Me.xrPictureBoxCompanyLogo.SizeF = New System.Drawing.SizeF(112.7084!, 59.62675!)
        Me.xrPictureBoxCompanyLogo.Sizing = DevExpress.XtraPrinting.ImageSizeMode.StretchImage
        '
        'xrLabel4
        '
        Me.xrLabel4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.5!)
        Me.xrLabel4.LocationFloat = New DevExpress.Utils.PointFloat(219.7917!, 14.0!)
        Me.xrLabel4.Name = "xrLabel4"
        Me.xrLabel4.Padding = New DevExpress.XtraPrinting.PaddingInfo(0, 0, 0, 0, 100.0!)
        Me.xrLabel4.SizeF = New System.Drawing.SizeF(92.37505!, 17.08333!)
        Me.xrLabel4.StylePriority.UseFont = False
        Me.xrLabel4.StylePriority.UsePadding = False
        Me.xrLabel4.StylePriority.UseTextAlignment = False
        Me.xrLabel4.Text = "No. EMPLEADO"
        Me.xrLabel4.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        '
        'xrLabel1
        '
        Me.xrLabel1.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Nothing, "dtBadge.FirstNameMiddleName")})
        Me.xrLabel1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.xrLabel1.LocationFloat = New DevExpress.Utils.PointFloat(114.125!, 67.0434!)
        Me.xrLabel1.Name = "xrLabel1"
        Me.xrLabel1.Padding = New DevExpress.XtraPrinting.PaddingInfo(0, 0, 0, 0, 100.0!)
        Me.xrLabel1.SizeF = New System.Drawing.SizeF(198.0416!, 17.79!)
        Me.xrLabel1.StylePriority.UseFont = False
        Me.xrLabel1.StylePriority.UsePadding = False
        Me.xrLabel1.StylePriority.UseTextAlignment = False
        Me.xrLabel1.Text = "xrLabel1"
        Me.xrLabel1.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        '
        'xrLabel3
        '
        Me.xrLabel3.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Nothing, "dtBadge.LastName")})
        Me.xrLabel3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.xrLabel3.LocationFloat = New DevExpress.Utils.PointFloat(114.125!, 84.8334!)
        Me.xrLabel3.Name = "xrLabel3"
        Me.xrLabel3.Padding = New DevExpress.XtraPrinting.PaddingInfo(0, 0, 0, 0, 100.0!)
        Me.xrLabel3.SizeF = New System.Drawing.SizeF(198.0417!, 17.79165!)
        Me.xrLabel3.StylePriority.UseFont = False
        Me.xrLabel3.StylePriority.UsePadding = False
        Me.xrLabel3.StylePriority.UseTextAlignment = False
        Me.xrLabel3.Text = "xrLabel3"
        Me.xrLabel3.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        '
        'xrBarCode1
        '
        Me.xrBarCode1.Alignment = DevExpress.XtraPrinting.TextAlignment.TopCenter
        Me.xrBarCode1.AutoModule = True
        Me.xrBarCode1.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Nothing, "dtBadge.BadgeNo")})
        Me.xrBarCode1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold)
        Me.xrBarCode1.LocationFloat = New DevExpress.Utils.PointFloat(98.6666!, 107.625!)
        Me.xrBarCode1.Module = 3.0!
        Me.xrBarCode1.Name = "xrBarCode1"
        Me.xrBarCode1.Padding = New DevExpress.XtraPrinting.PaddingInfo(0, 0, 0, 0, 100.0!)
        Me.xrBarCode1.SizeF = New System.Drawing.SizeF(124.0416!, 85.87501!)
        Me.xrBarCode1.StylePriority.UseFont = False
        Me.xrBarCode1.StylePriority.UsePadding = False
        Me.xrBarCode1.StylePriority.UseTextAlignment = False
        Me.xrBarCode1.Symbology = QrCodeGenerator3
        Me.xrBarCode1.TextAlignment = DevExpress.XtraPrinting.TextAlignment.BottomCenter
        '
        'xrPictureBox2
        '
        Me.xrPictureBox2.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("ImageUrl", Nothing, "dtBadge.EmployeeImage")})
        Me.xrPictureBox2.LocationFloat = New DevExpress.Utils.PointFloat(9.999987!, 47.08333!)
        Me.xrPictureBox2.Name = "xrPictureBox2"
        Me.xrPictureBox2.SizeF = New System.Drawing.SizeF(82.20834!, 110.8334!)
        Me.xrPictureBox2.Sizing = DevExpress.XtraPrinting.ImageSizeMode.StretchImage
        '
        'dsBadge1
        '
        Me.dsBadge1.DataSetName = "dsBadge"
        Me.dsBadge1.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'xrBadgeTemplate22
        '
        Me.Bands.AddRange(New DevExpress.XtraReports.UI.Band() {Me.Detail, Me.TopMargin, Me.BottomMargin, Me.DetailReport})
        Me.DataMember = "dtBadge"
        Me.DataSource = Me.dsBadge1
        Me.Landscape = True
        Me.Margins = New System.Drawing.Printing.Margins(0, 0, 0, 0)
        Me.PageHeight = 200
        Me.PageWidth = 318
        Me.PaperKind = System.Drawing.Printing.PaperKind.Custom
        Me.Version = "17.1"
        CType(Me.dsBadge1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub
    ''' <summary>
    ''' Detail1 is 200 units tall, which matches the 200-unit page height with zero margins, so one
    ''' dtBadge row fills one page.
    ''' </summary>
    Private WithEvents DetailReport As DevExpress.XtraReports.UI.DetailReportBand
    Private WithEvents Detail1 As DevExpress.XtraReports.UI.DetailBand
    Private WithEvents xrLabel1 As DevExpress.XtraReports.UI.XRLabel
    Private WithEvents xrLabel3 As DevExpress.XtraReports.UI.XRLabel
    ''' <summary>
    ''' Encodes dtBadge.BadgeNo as a QR code; AutoModule lets the module width adjust to fit the 124
    ''' x 86 area.
    ''' </summary>
    Private WithEvents xrBarCode1 As DevExpress.XtraReports.UI.XRBarCode
    Private WithEvents xrPictureBox2 As DevExpress.XtraReports.UI.XRPictureBox
    Private WithEvents xrLabel4 As DevExpress.XtraReports.UI.XRLabel
    Private WithEvents dsBadge1 As BadgeEntry.dsBadge
End Class
