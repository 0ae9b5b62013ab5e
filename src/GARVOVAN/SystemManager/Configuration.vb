Imports System.Configuration

Namespace Global.GARVOVAN.SystemManager

''' <summary>
''' Reads and writes the program's settings: the keys of a section (appSettings) of its config file.
''' </summary>
Public Class Configuration

    ''' <summary>
    ''' The current AppDomain's config file is loaded through a file map on each call, so every read
    ''' and write works on a newly opened copy of the file.
    ''' </summary>
    Private Function OpenConfig() As System.Configuration.Configuration
        Dim objMap As New ExeConfigurationFileMap
        objMap.ExeConfigFilename = AppDomain.CurrentDomain.SetupInformation.ConfigurationFile
        Return ConfigurationManager.OpenMappedExeConfiguration(objMap, ConfigurationUserLevel.None)
    End Function

    Public Function GetValue(ByVal strSection As String, ByVal strKey As String) As String
        ' strSection must name an appSettings-type section; another section type fails the CType
        ' cast, and a missing section leaves objSection Nothing.
        Dim objSection As AppSettingsSection = CType(OpenConfig().GetSection(strSection), AppSettingsSection)
        Dim objElement As KeyValueConfigurationElement = objSection.Settings(strKey)
        ' A missing key reads as an empty string, just like a key stored with an empty value.
        If objElement Is Nothing Then Return String.Empty
        Return objElement.Value
    End Function

    Public Sub SetValue(ByVal strSection As String, ByVal strKey As String, ByVal strValue As String)
        Dim objConfig As System.Configuration.Configuration = OpenConfig()
        Dim objSection As AppSettingsSection = CType(objConfig.GetSection(strSection), AppSettingsSection)
        ' An absent key is added and a present one is overwritten, so repeated calls never create
        ' a duplicate key.
        If objSection.Settings(strKey) Is Nothing Then
            objSection.Settings.Add(strKey, strValue)
        Else
            objSection.Settings(strKey).Value = strValue
        End If
        ' Only changed items are written. RefreshSection then makes ConfigurationManager reload
        ' that section from disk on its next read.
        objConfig.Save(ConfigurationSaveMode.Modified)
        ConfigurationManager.RefreshSection(strSection)
    End Sub

End Class

Public Class ConfigurationData
    Public strProvider As String = String.Empty
    Public strPersistSecurityInfo As String = String.Empty
    Public strUserID As String = String.Empty
    Public strPassword As String = String.Empty
    Public strInitialCatalog As String = String.Empty
    Public strDataSource As String = String.Empty
    Public strLogPath As String = String.Empty
    Public strCompany As String = String.Empty
    Public strCopyright As String = String.Empty
End Class

''' <summary>
''' The printers for labels and documents, kept in the same settings.
''' </summary>
Public Class ConfigurationPrinter
    Inherits Configuration
End Class

Public Class ConfigurationPrinterData
    Public strPrinterLabel As String = String.Empty
    Public strPrinterDocument As String = String.Empty
End Class

''' <summary>
''' Builds the connection string of the main database from the settings that frmConfiguration writes.
''' </summary>
Public Class DataAccess

    Public Function GetConnectionString() As String
        Dim objConfiguration As New Configuration
        Dim strResult As String = String.Empty
        ' The string follows this key order, each pair ending in ";", as "Persist Security
        ' Info=x;User ID=x;Password=x;Initial Catalog=x;Data Source=x;". A missing key still
        ' appears, as "Key=;".
        For Each strKey As String In New String() {"Persist Security Info", "User ID", "Password", "Initial Catalog", "Data Source"}
            strResult &= strKey & "=" & objConfiguration.GetValue("appSettings", strKey) & ";"
        Next
        Return strResult
    End Function

End Class

End Namespace
