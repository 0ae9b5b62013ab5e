Imports AppConst.AppConstants
Public Class xrBadgeTemplate19

    Dim strUseCompanyName As String
    ''' <summary>
    ''' InitializeComponent builds the designer-defined layout and controls before the instance is
    ''' used.
    ''' </summary>
    Sub New(strUseCompanyName As String)
        InitializeComponent()
    End Sub


End Class
