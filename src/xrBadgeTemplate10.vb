''' <summary>
''' Defines a badge report layout whose constructor chooses how the company is shown: as a text
''' label or as a logo picture. The two logo controls are toggled so that exactly one is visible.
''' The remaining fields hold the report's detail band, labels, barcode, picture and badge dataset.
''' </summary>
Public Class xrBadgeTemplate10
    Private WithEvents xrPictureBoxCompanyLogo As DevExpress.XtraReports.UI.XRPictureBox
    Private WithEvents lblCompanyLogo As DevExpress.XtraReports.UI.XRLabel
    Private WithEvents xrLabel6 As DevExpress.XtraReports.UI.XRLabel
    Private strUseCompanyName As String
    Public Sub New(strUseCompanyName As String)
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        If strUseCompanyName = "1" Then
            Me.lblCompanyLogo.Visible = True
            Me.xrPictureBoxCompanyLogo.Visible = False
        Else
            Me.lblCompanyLogo.Visible = False
            Me.xrPictureBoxCompanyLogo.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' The component container is disposed only on explicit disposal, not during finalization,
    ''' before the base report releases its own resources.
    ''' </summary>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Required for Designer support.
        If disposing AndAlso (components IsNot Nothing) Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private WithEvents DetailReport As DevExpress.XtraReports.UI.DetailReportBand
    Private WithEvents Detail1 As DevExpress.XtraReports.UI.DetailBand
    Private WithEvents xrLabel1 As DevExpress.XtraReports.UI.XRLabel
    Private WithEvents xrLabel3 As DevExpress.XtraReports.UI.XRLabel
    Private WithEvents xrBarCode1 As DevExpress.XtraReports.UI.XRBarCode
    Private WithEvents xrPictureBox2 As DevExpress.XtraReports.UI.XRPictureBox
    Private WithEvents xrLabel4 As DevExpress.XtraReports.UI.XRLabel
    Private WithEvents xrLabel5 As DevExpress.XtraReports.UI.XRLabel
    Private WithEvents dsBadge1 As BadgeEntry.dsBadge
End Class
