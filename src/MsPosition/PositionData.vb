' Plain record of four public text fields with no behavior of its own.
Imports Microsoft.Office.Interop
Namespace MsPosition

Public Class PositionData
    ''' <summary>
    ''' Every field starts as an empty string, so unset values are never Nothing; this ID is text,
    ''' unlike the integer ID in PreparerData.
    ''' </summary>
    Public ID As String = String.Empty
    Public Positions As String = String.Empty
    Public Code As String = String.Empty
    Public Tandem As String = String.Empty

End Class

End Namespace
