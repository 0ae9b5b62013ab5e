''' <summary>
''' Lays out one 318 by 200 borderless landscape page per dtBadge row.
''' </summary>
Public Class xrBadgeTemplateFensavanCustom2
    Private strUseCompanyName As String

    Public Sub New(ByVal strUseCompanyName As String)

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

End Class
