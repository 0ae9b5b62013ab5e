Imports DevExpress.XtraReports.UI
Public Class xrBadgeTemplate24

    ''' <summary>
    ''' Only "1" shows the name label; anything else, even Nothing, shows the overlapping logo.
    ''' </summary>
    Public Sub New(ByVal strUseCompanyName As String)
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()
        'Add any initialization after the InitializeComponent() call.
        If strUseCompanyName = "1" Then
            Me.lblCompanyLogo.Visible = True
            Me.xrPictureBoxCompanyLogo.Visible = False
        Else
            Me.lblCompanyLogo.Visible = False
            Me.xrPictureBoxCompanyLogo.Visible = True
        End If
    End Sub
End Class
