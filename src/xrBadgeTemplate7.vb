Public Class xrBadgeTemplate7

    ''' <summary>
    ''' Only exactly "1" shows the name as text; any other value, Nothing included, shows the logo
    ''' image.
    ''' </summary>
    Public Sub New(ByVal strUseCompanyName As String)
        ' This call is required by the designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.

        If strUseCompanyName = "1" Then
            'Handle Text Company Name
            Me.lblCompanyLogo.Visible = True
            ' Label and picture share one spot, so only one may be visible.
            Me.xrPictureBoxCompanyLogo.Visible = False
        Else
            'Handle Image Company Logo
            Me.lblCompanyLogo.Visible = False
            Me.xrPictureBoxCompanyLogo.Visible = True
        End If

    End Sub

End Class
