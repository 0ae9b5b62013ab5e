Namespace MsSetupField
Public Class SetupFieldData
    Public strID As String
    Public strDescription As String
    Public strValue As String

    ''' <summary>
    ''' Every field starts as an empty string instead of Nothing.
    ''' </summary>
    Sub New()
        strID = String.Empty
        strDescription = String.Empty
        strValue = String.Empty
    End Sub
End Class
End Namespace
