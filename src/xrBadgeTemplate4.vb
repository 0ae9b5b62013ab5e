Public Class xrBadgeTemplate4

    Public Sub New(ByVal strUseCompanyName As String, ByVal strCrew As String)

        ' This call is required by the designer.
        InitializeComponent()

        'Show company info as text if not exist company logo...
        If strUseCompanyName = "1" Then
            ' Only the exact value "1" shows the company name text instead of the logo.
            lblCompanyLogo.Visible = True
            xrPictureBoxCompanyLogo.Visible = False
        Else
            lblCompanyLogo.Visible = False
            xrPictureBoxCompanyLogo.Visible = True
        End If

        ' strCrew must not be Nothing; a blank crew shifts the header down 10, so the logo top
        ' goes from 34 to 44.
        If strCrew.Trim() = "" Then
            xrLabel6.Visible = False
            xrLabel5.LocationF = New System.Drawing.PointF(xrLabel5.LocationF.X, 29)
            lblCompanyLogo.LocationF = New System.Drawing.PointF(lblCompanyLogo.LocationF.X, 44)
            xrPictureBoxCompanyLogo.LocationF = New System.Drawing.PointF(lblCompanyLogo.LocationF.X, 44)
        Else
            xrLabel6.Visible = True
        End If

    End Sub

End Class
