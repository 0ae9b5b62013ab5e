Namespace MsUser
''' <summary>
''' Every string starts empty and both flags start False, so fields that are never set are written
''' as empty strings and False instead of Nothing.
''' </summary>
Public Class UserData
    Public Username As String
    Public Password As String
    Public Profile As String
    Public UserGroup As String
    Public strModuleID As String
    Public strCompanyName As String
    Public strPreparerDefault As String
    Public strState As String
    Public strDefaultDate As String
    Public bolUseFarm As Boolean
    Public bolUseTranslator As Boolean

    ''' <summary>
    ''' Filled only from the MsUserModule join when reading; Insert and Update never write it.
    ''' </summary>
    Public strModuleName As String

    Sub New()
        Username = String.Empty
        Password = String.Empty
        Profile = String.Empty
        UserGroup = String.Empty
        strModuleID = String.Empty
        strCompanyName = String.Empty
        strPreparerDefault = String.Empty
        strState = String.Empty
        strDefaultDate = String.Empty
        bolUseFarm = False
        bolUseTranslator = False
        strModuleName = String.Empty
    End Sub
End Class
End Namespace
