' Sets up a badge report whose constructor shows either a company name label or a logo picture,
' and shows the food eligibility picture only when asked.
Imports DevExpress.XtraReports.UI

Partial Public Class xrBadgeTemplate15
    Public Sub New(ByVal strUseCompanyName As String, ByVal strFoodEligible As String)
        MyBase.New()
        InitializeComponent()

        ' Only the exact string "1" selects the label; any other value, including Nothing, shows
        ' the logo picture.
        If strUseCompanyName = "1" Then
            Me.lblCompanyLogo.Visible = True
            Me.xrPictureBoxCompanyLogo.Visible = False
        Else
            Me.lblCompanyLogo.Visible = False
            Me.xrPictureBoxCompanyLogo.Visible = True
        End If

        ' As above, only "1" shows this picture.
        If strFoodEligible = "1" Then
            Me.xrPictureFoodEligible.Visible = True
        Else
            Me.xrPictureFoodEligible.Visible = False
        End If

    End Sub
    Private WithEvents xrPictureBoxCompanyLogo As XRPictureBox
    Friend WithEvents XrLabel7 As XRLabel
    Private WithEvents XrLabel5 As XRLabel
    Private WithEvents XrLabel2 As XRLabel
    Private WithEvents xrLabel6 As XRLabel
    Private WithEvents XrLabel8 As XRLabel
    Private WithEvents lblCompanyLogo As XRLabel
    Private WithEvents xrPictureFoodEligible As XRPictureBox
    Dim strUseCompanyName As String
End Class
