' Holds two last-update values, kept as strings that start empty rather than as dates.
Imports Microsoft.Office.Interop
Namespace MsOptions
Public Class OptionsData
    Public dtmLastUpdate As String = String.Empty
    Public dtmLastUpdateExe As String = String.Empty
End Class
End Namespace
