' Holds one EmployeePrintBadgeHistory row as public fields named after the columns that
' EmployeePrintBadgeHistory reads and writes, defaulting to empty strings and 1 January 1900.
Namespace MsEmployeePrintBadgeHistory
Public Class EmployeePrintBadgeHistoryData

    Public ID As String = String.Empty
    Public Username As String = String.Empty
    Public EmployeeID As String = String.Empty
    Public EmployeeNo As String = String.Empty
    Public BadgeNo As String = String.Empty
    Public EmployeeName As String = String.Empty
    Public dtmDate As Date = Convert.ToDateTime("01/01/1900")

End Class
End Namespace
