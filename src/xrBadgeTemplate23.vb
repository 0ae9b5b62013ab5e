Partial Public Class xrBadgeTemplate23
    Public Sub New(ByVal strUseCompanyName As String)

        ' This call is required by the designer.
        InitializeComponent()
        ' Only the exact string "1" shows the name text; anything else, including Nothing, shows
        ' the logo image.
        If strUseCompanyName = "1" Then
            ' The label and logo image occupy the same top area, so only one is shown.
            lblCompanyLogo.Visible = True
            xrPictureBoxCompanyLogo.Visible = False
        Else
            lblCompanyLogo.Visible = False
            xrPictureBoxCompanyLogo.Visible = True
        End If

        ' Add any initialization after the InitializeComponent() call.

    End Sub

End Class
