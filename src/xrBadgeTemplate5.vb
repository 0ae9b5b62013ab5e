' Sets up a DevExpress badge report whose constructor shows exactly one of the label
' lblCompanyLogo or the picture box xrPictureBoxCompanyLogo.
Option Explicit On
Imports DevExpress.XtraReports.UI

Public Class xrBadgeTemplate5

    Public Sub New(ByVal strUseCompanyName As String)
        InitializeComponent()

        ' Only the exact string "1" shows the label; any other value, including Nothing or an
        ' empty string, shows the picture box.
        If strUseCompanyName = "1" Then
            lblCompanyLogo.Visible = True
            xrPictureBoxCompanyLogo.Visible = False
        Else
            lblCompanyLogo.Visible = False
            xrPictureBoxCompanyLogo.Visible = True
        End If

    End Sub

End Class
