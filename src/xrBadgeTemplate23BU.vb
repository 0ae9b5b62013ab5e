Imports DevExpress.XtraReports.UI
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraPrinting.BarCode

Public Class xrBadgeTemplate23BU

    ''' <summary>
    ''' Only exactly "1" shows the name label; any other value, Nothing included, shows the logo.
    ''' </summary>
    Sub New(ByVal strUseCompanyName As String)

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        If strUseCompanyName = "1" Then
            lblCompanyLogo.Visible = True
            xrPictureBoxCompanyLogo.Visible = False
        Else
            lblCompanyLogo.Visible = False
            xrPictureBoxCompanyLogo.Visible = True
        End If

    End Sub

End Class
