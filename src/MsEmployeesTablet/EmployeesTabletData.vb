' Carries one employee record as plain public fields with no behavior. Every integer field starts
' at 0 and every string field starts empty, so a new instance has no field set to Nothing. Callers
' fill and read the fields directly.
Namespace MsEmployeesTablet
''' <summary>
''' Date-like values such as CreatedOn, DOB, AlienExpire and DateHire are kept as strings, and
''' nothing here enforces a format.
''' </summary>
Public Class EmployeesTabletData

    Public RowID As Integer = 0
    Public CreatedOn As String = String.Empty
    Public Exported As Integer = 0
    Public LastName As String = String.Empty
    Public FirstName As String = String.Empty
    Public MiddleName As String = String.Empty
    Public SS As String = String.Empty
    Public BadgeID As String = String.Empty
    Public EmpID As String = String.Empty
    Public Picture As String = String.Empty
    Public AcquireID As Integer = 0
    Public TempBadge As Integer = 0
    Public Status As String = String.Empty
    Public AlienID As String = String.Empty
    Public AlienExpire As String = String.Empty
    Public Gender As String = String.Empty
    Public Address As String = String.Empty
    Public City As String = String.Empty
    Public State As String = String.Empty
    Public Zip As String = String.Empty
    ''' <summary>
    ''' The fields ending in 1 and 2 form two parallel sets, one per document: document, list
    ''' number, image, authority, ID and expiry.
    ''' </summary>
    Public Document1 As String = String.Empty
    Public DocList1 As Integer = 0
    Public Document2 As String = String.Empty
    Public DocList2 As Integer = 0
    Public DocImage1 As String = String.Empty
    Public DocImage2 As String = String.Empty
    Public Maiden As String = String.Empty
    Public DOB As String = String.Empty
    Public Authority1 As String = String.Empty
    Public Authority2 As String = String.Empty
    Public DocID1 As String = String.Empty
    Public DocID2 As String = String.Empty
    Public Expire1 As String = String.Empty
    Public Expire2 As String = String.Empty
    Public H2A As Integer = 0
    Public Tandem1 As String = String.Empty
    Public Tandem2 As String = String.Empty
    Public MStatus As String = String.Empty
    Public Allowances As String = String.Empty
    Public Deductions As String = String.Empty
    Public Email As String = String.Empty
    Public Phone As String = String.Empty
    Public DateSort As String = String.Empty
    Public Signature As String = String.Empty
    Public strCrew As String = String.Empty
    Public strAptNo As String = String.Empty
    Public UploadedToBO As Integer = 0
    Public NewHire As Integer = 0
    Public strPDFFileName As String = String.Empty
    Public DateHire As String = String.Empty
    Public Training As String = String.Empty

End Class
End Namespace
