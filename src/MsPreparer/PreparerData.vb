' Holds a preparer's name, title, signature and address as public fields, with no logic.
Imports Microsoft.Office.Interop
Namespace MsPreparer

Public Class PreparerData
    ''' <summary>
    ''' The ID starts at zero, while each text field below starts as an empty string rather than
    ''' Nothing.
    ''' </summary>
    Public ID As Integer = 0
    Public PreparerPrintName As String = String.Empty
    Public PreparerPrintNameFirst As String = String.Empty
    Public PreparerPrintTitle As String = String.Empty
    Public PreparerSignature As String = String.Empty
    Public PreparerSignatureReport As String = String.Empty
    Public PreparerStreetNameAndNo As String = String.Empty
    Public PreparerCity As String = String.Empty
    Public PreparerState As String = String.Empty
    Public PreparerZipCode As String = String.Empty

End Class

End Namespace
