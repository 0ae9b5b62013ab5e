Imports DevExpress.XtraReports.UI
''' <summary>
''' The page is 200 x 318 with zero margins, the same as Detail1's height, so each dtBadge row
''' prints as one badge per page.
''' </summary>
Public Class xrBadgeTemplate2
    Inherits DevExpress.XtraReports.UI.XtraReport


    'strUseCompanyName = 0 mean hide company name
    'strUseCompanyName = 1 mean hide company logo
    Public Sub New(ByVal strUseCompanyName As String)

        ' This call is required by the designer.
        InitializeComponent()
        ' Only "1" shows the name label; "0", Nothing or any other value shows the logo. Both
        ' controls sit over the same strip (y 17.08, height 41.5), so exactly one must stay
        ' visible or they overlap.
        If strUseCompanyName = "1" Then
            lblCompanyLogo.Visible = True
            xrPictureBoxCompanyLogo.Visible = False
        Else
            lblCompanyLogo.Visible = False
            xrPictureBoxCompanyLogo.Visible = True
        End If

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    ''' <summary>
    ''' DetailReport binds to dsBadge1 at level 0 and prints Detail1 once per dtBadge row, so every
    ''' control below is laid out inside Detail1's 318-unit height.
    ''' </summary>
    Private WithEvents DetailReport As DevExpress.XtraReports.UI.DetailReportBand
    Private WithEvents Detail1 As DevExpress.XtraReports.UI.DetailBand
    Private WithEvents xrLabel3 As DevExpress.XtraReports.UI.XRLabel
    ''' <summary>
    ''' xrBarCode1 renders BadgeNo as Code 39 with no checksum, a wide/narrow ratio of 3 and
    ''' AutoModule on, in a 180 x 60 box at the badge bottom.
    ''' </summary>
    Private WithEvents xrBarCode1 As DevExpress.XtraReports.UI.XRBarCode
    Private WithEvents xrPictureBoxCompanyLogo As DevExpress.XtraReports.UI.XRPictureBox
    ''' <summary>
    ''' xrPictureBox2 zooms EmployeeImage into the gap between the LastName label and the EmployeeNo
    ''' label.
    ''' </summary>
    Private WithEvents xrPictureBox2 As DevExpress.XtraReports.UI.XRPictureBox
    Private WithEvents xrLabel1 As DevExpress.XtraReports.UI.XRLabel
    Private WithEvents xrLabel2 As DevExpress.XtraReports.UI.XRLabel
    Private WithEvents xrLabel5 As DevExpress.XtraReports.UI.XRLabel
    Private WithEvents xrLabel4 As DevExpress.XtraReports.UI.XRLabel
    ''' <summary>
    ''' Every binding names "dtBadge.&lt;column&gt;" with a Nothing source, so it resolves against
    ''' this dataset, which is also the report's own DataSource.
    ''' </summary>
    Private WithEvents dsBadge1 As dsBadge
    Private WithEvents lblCompanyLogo As XRLabel

    'NOTE: The following procedure is required by the Report Designer
    'It can be modified using the Report Designer.
    'Do not modify it using the code editor.
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' The designer container is disposed only when disposing is True; the base Dispose always
    ''' runs.
    ''' </summary>
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso Not components Is Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim code39Generator1 As DevExpress.XtraPrinting.BarCode.Code39Generator = New DevExpress.XtraPrinting.BarCode.Code39Generator()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(xrBadgeTemplate2))
        Me.Detail = New DevExpress.XtraReports.UI.DetailBand()
        Me.TopMargin = New DevExpress.XtraReports.UI.TopMarginBand()
        Me.BottomMargin = New DevExpress.XtraReports.UI.BottomMarginBand()
        Me.DetailReport = New DevExpress.XtraReports.UI.DetailReportBand()
        Me.Detail1 = New DevExpress.XtraReports.UI.DetailBand()
        Me.lblCompanyLogo = New DevExpress.XtraReports.UI.XRLabel()
        Me.xrLabel4 = New DevExpress.XtraReports.UI.XRLabel()
        Me.xrLabel5 = New DevExpress.XtraReports.UI.XRLabel()
        Me.xrLabel2 = New DevExpress.XtraReports.UI.XRLabel()
        Me.xrLabel1 = New DevExpress.XtraReports.UI.XRLabel()
        Me.xrLabel3 = New DevExpress.XtraReports.UI.XRLabel()
        Me.xrBarCode1 = New DevExpress.XtraReports.UI.XRBarCode()
        Me.xrPictureBoxCompanyLogo = New DevExpress.XtraReports.UI.XRPictureBox()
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
        Me.Detail1.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.lblCompanyLogo, Me.xrLabel4, Me.xrLabel5, Me.xrLabel2, Me.xrLabel1, Me.xrLabel3, Me.xrBarCode1, Me.xrPictureBoxCompanyLogo, Me.xrPictureBox2})
        Me.Detail1.HeightF = 318.0!
        Me.Detail1.Name = "Detail1"
        '
        'lblCompanyLogo
        '
        Me.lblCompanyLogo.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Nothing, "dtBadge.CompanyName")})
        Me.lblCompanyLogo.Font = New System.Drawing.Font("QuickType", 12.0!, System.Drawing.FontStyle.Bold)
        Me.lblCompanyLogo.LocationFloat = New DevExpress.Utils.PointFloat(10.00001!, 17.08331!)
        Me.lblCompanyLogo.Name = "lblCompanyLogo"
        Me.lblCompanyLogo.Padding = New DevExpress.XtraPrinting.PaddingInfo(0, 0, 0, 0, 100.0!)
        Me.lblCompanyLogo.SizeF = New System.Drawing.SizeF(180.0!, 41.49998!)
        Me.lblCompanyLogo.StylePriority.UseFont = False
        Me.lblCompanyLogo.StylePriority.UsePadding = False
        Me.lblCompanyLogo.StylePriority.UseTextAlignment = False
        Me.lblCompanyLogo.Text = "xrLabel4"
        Me.lblCompanyLogo.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopCenter
        Me.lblCompanyLogo.Visible = False
        '
        'xrLabel4
        '
        Me.xrLabel4.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Nothing, "dtBadge.strCrew")})
        Me.xrLabel4.Font = New System.Drawing.Font("QuickType", 9.75!, System.Drawing.FontStyle.Bold)
        Me.xrLabel4.LocationFloat = New DevExpress.Utils.PointFloat(0.0!, 58.58329!)
        Me.xrLabel4.Name = "xrLabel4"
        Me.xrLabel4.Padding = New DevExpress.XtraPrinting.PaddingInfo(0, 0, 0, 0, 100.0!)
        Me.xrLabel4.SizeF = New System.Drawing.SizeF(200.0!, 22.99999!)
        Me.xrLabel4.StylePriority.UseFont = False
        Me.xrLabel4.StylePriority.UsePadding = False
        Me.xrLabel4.StylePriority.UseTextAlignment = False
        Me.xrLabel4.Text = "xrLabel4"
        Me.xrLabel4.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        '
        'xrLabel5
        '
        Me.xrLabel5.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Nothing, "dtBadge.strYear")})
        Me.xrLabel5.Font = New System.Drawing.Font("QuickType", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.xrLabel5.LocationFloat = New DevExpress.Utils.PointFloat(24.29166!, 2.083315!)
        Me.xrLabel5.Name = "xrLabel5"
        Me.xrLabel5.Padding = New DevExpress.XtraPrinting.PaddingInfo(0, 0, 0, 0, 100.0!)
        Me.xrLabel5.SizeF = New System.Drawing.SizeF(145.8333!, 15.0!)
        Me.xrLabel5.StylePriority.UseFont = False
        Me.xrLabel5.StylePriority.UsePadding = False
        Me.xrLabel5.StylePriority.UseTextAlignment = False
        Me.xrLabel5.Text = "xrLabel5"
        Me.xrLabel5.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        '
        'xrLabel2
        '
        Me.xrLabel2.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Nothing, "dtBadge.EmployeeNo")})
        Me.xrLabel2.Font = New System.Drawing.Font("QuickType", 9.75!, System.Drawing.FontStyle.Bold)
        Me.xrLabel2.LocationFloat = New DevExpress.Utils.PointFloat(24.29166!, 229.6249!)
        Me.xrLabel2.Name = "xrLabel2"
        Me.xrLabel2.Padding = New DevExpress.XtraPrinting.PaddingInfo(0, 0, 0, 0, 100.0!)
        Me.xrLabel2.SizeF = New System.Drawing.SizeF(154.5833!, 22.99997!)
        Me.xrLabel2.StylePriority.UseFont = False
        Me.xrLabel2.StylePriority.UsePadding = False
        Me.xrLabel2.StylePriority.UseTextAlignment = False
        Me.xrLabel2.Text = "xrLabel2"
        Me.xrLabel2.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        '
        'xrLabel1
        '
        Me.xrLabel1.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Nothing, "dtBadge.FirstNameMiddleName")})
        Me.xrLabel1.Font = New System.Drawing.Font("QuickType", 9.75!, System.Drawing.FontStyle.Bold)
        Me.xrLabel1.LocationFloat = New DevExpress.Utils.PointFloat(0.0!, 81.58329!)
        Me.xrLabel1.Name = "xrLabel1"
        Me.xrLabel1.Padding = New DevExpress.XtraPrinting.PaddingInfo(0, 0, 0, 0, 100.0!)
        Me.xrLabel1.SizeF = New System.Drawing.SizeF(200.0!, 23.0!)
        Me.xrLabel1.StylePriority.UseFont = False
        Me.xrLabel1.StylePriority.UsePadding = False
        Me.xrLabel1.StylePriority.UseTextAlignment = False
        Me.xrLabel1.Text = "xrLabel1"
        Me.xrLabel1.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        '
        'xrLabel3
        '
        Me.xrLabel3.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Nothing, "dtBadge.LastName")})
        Me.xrLabel3.Font = New System.Drawing.Font("QuickType", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.xrLabel3.LocationFloat = New DevExpress.Utils.PointFloat(0.0!, 104.5833!)
        Me.xrLabel3.Name = "xrLabel3"
        Me.xrLabel3.Padding = New DevExpress.XtraPrinting.PaddingInfo(0, 0, 0, 0, 100.0!)
        Me.xrLabel3.SizeF = New System.Drawing.SizeF(200.0!, 22.99999!)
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
        Me.xrBarCode1.Font = New System.Drawing.Font("QuickType", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.xrBarCode1.LocationFloat = New DevExpress.Utils.PointFloat(10.00001!, 252.6249!)
        Me.xrBarCode1.Module = 1.0!
        Me.xrBarCode1.Name = "xrBarCode1"
        Me.xrBarCode1.Padding = New DevExpress.XtraPrinting.PaddingInfo(0, 0, 0, 0, 100.0!)
        Me.xrBarCode1.SizeF = New System.Drawing.SizeF(180.0!, 60.0!)
        Me.xrBarCode1.StylePriority.UseFont = False
        Me.xrBarCode1.StylePriority.UsePadding = False
        Me.xrBarCode1.StylePriority.UseTextAlignment = False
        code39Generator1.CalcCheckSum = False
        code39Generator1.WideNarrowRatio = 3.0!
        Me.xrBarCode1.Symbology = code39Generator1
        Me.xrBarCode1.TextAlignment = DevExpress.XtraPrinting.TextAlignment.BottomCenter
        '
        'xrPictureBoxCompanyLogo
        '
        Me.xrPictureBoxCompanyLogo.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("ImageUrl", Nothing, "dtBadge.CompanyLogoImage")})
        Me.xrPictureBoxCompanyLogo.LocationFloat = New DevExpress.Utils.PointFloat(43.04168!, 17.08331!)
        Me.xrPictureBoxCompanyLogo.Name = "xrPictureBoxCompanyLogo"
        Me.xrPictureBoxCompanyLogo.SizeF = New System.Drawing.SizeF(113.5416!, 41.49998!)
        Me.xrPictureBoxCompanyLogo.Sizing = DevExpress.XtraPrinting.ImageSizeMode.ZoomImage
        '
        'xrPictureBox2
        '
        Me.xrPictureBox2.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("ImageUrl", Nothing, "dtBadge.EmployeeImage")})
        Me.xrPictureBox2.LocationFloat = New DevExpress.Utils.PointFloat(56.41667!, 127.5832!)
        Me.xrPictureBox2.Name = "xrPictureBox2"
        Me.xrPictureBox2.SizeF = New System.Drawing.SizeF(86.79167!, 102.0417!)
        Me.xrPictureBox2.Sizing = DevExpress.XtraPrinting.ImageSizeMode.ZoomImage
        '
        'dsBadge1
        '
        Me.dsBadge1.DataSetName = "dsBadge"
        Me.dsBadge1.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'xrBadgeTemplate2
        '
        Me.Bands.AddRange(New DevExpress.XtraReports.UI.Band() {Me.Detail, Me.TopMargin, Me.BottomMargin, Me.DetailReport})
        Me.DataMember = "dtBadge"
        Me.DataSource = Me.dsBadge1
        Me.Margins = New System.Drawing.Printing.Margins(0, 0, 0, 0)
        Me.PageHeight = 318
        Me.PageWidth = 200
        Me.PaperKind = System.Drawing.Printing.PaperKind.Custom
        Me.Version = "10.1"
        CType(Me.dsBadge1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()


    End Sub
    ''' <summary>
    ''' All three bands have zero height, leaving the whole page to DetailReport.
    ''' </summary>
    Friend WithEvents Detail As DevExpress.XtraReports.UI.DetailBand
    Friend WithEvents TopMargin As DevExpress.XtraReports.UI.TopMarginBand
    Friend WithEvents BottomMargin As DevExpress.XtraReports.UI.BottomMarginBand

End Class
