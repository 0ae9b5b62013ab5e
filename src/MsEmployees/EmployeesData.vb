' Holds one employee's record as public fields, with no behaviour of its own. Every String field
' starts as an empty string except strSupervisor, strTempWorker and strFoodEligible, which start
' as "0"; every Date field starts at 1 January 1900, and UploadStatus starts at 0. A field the
' caller never set therefore holds its default rather than Nothing, and an unset value shows only
' by comparing with these defaults.
Namespace MsEmployees
    Public Class EmployeesData
        Public ID As String = String.Empty
        Public BadgeNo As String = String.Empty
        Public EmployeeNo As String = String.Empty
        Public FirstName As String = String.Empty
        Public MiddleName As String = String.Empty
        Public LastName As String = String.Empty
        Public EmployeeImage As String = String.Empty

        Public Address As String = String.Empty
        Public City As String = String.Empty
        Public State As String = String.Empty
        Public PostalCode As String = String.Empty
        Public PhoneNo As String = String.Empty
        Public Email As String = String.Empty
        Public OverTheAge18 As String = String.Empty
        Public ImigrationStatus As String = String.Empty
        Public Position As String = String.Empty
        Public Note As String = String.Empty
        Public Gender As String = String.Empty
        Public SocialSecurityNo As String = String.Empty
        Public UploadStatus As Integer = 0
        Public MaidenName As String = String.Empty
        ''' <summary>
        ''' Convert.ToDateTime parses with the current culture, yet "01/01/1900" reads as 1 January
        ''' 1900 under both month-first and day-first cultures.
        ''' </summary>
        Public dtmBOD As Date = Convert.ToDateTime("01/01/1900")
        Public dtmCreatedDate As Date = Convert.ToDateTime("01/01/1900")
        Public EmployeeImageReport As String = String.Empty
        Public EmployeeSignature As String = String.Empty
        Public EmployeeSignatureReport As String = String.Empty

        Public TandemElement As String = String.Empty
        Public H2A As String = String.Empty

        ''' <summary>
        ''' LastUpdateTime is kept as text, unlike the Date fields dtmInsertedDate and
        ''' dtmUpdatedDate below.
        ''' </summary>
        Public LastUpdateTime As String = String.Empty

        Public strCustomField1 As String = String.Empty
        Public strCustomField2 As String = String.Empty
        Public strCustomField3 As String = String.Empty
        Public strCustomField4 As String = String.Empty
        Public strCustomField5 As String = String.Empty
        Public strCustomFieldValue1 As String = String.Empty
        Public strCustomFieldValue2 As String = String.Empty
        Public strCustomFieldValue3 As String = String.Empty
        Public strCustomFieldValue4 As String = String.Empty
        Public strCustomFieldValue5 As String = String.Empty
        Public SecondLastName As String = String.Empty
        Public strCrew As String = String.Empty

        Public NewHire As String = String.Empty
        Public strPDFFileName As String = String.Empty
        ''' <summary>
        ''' DateHire is a String while dtmDateHire below is a Date; the class does nothing to keep
        ''' the two in step.
        ''' </summary>
        Public DateHire As String = String.Empty
        Public Training As String = String.Empty
        Public strCompanyName As String = String.Empty
        Public Active As String = String.Empty
        Public strSequence As String = String.Empty

        Public strInsertedBy As String = String.Empty
        Public dtmInsertedDate As Date = Convert.ToDateTime("01/01/1900")
        Public strUpdatedBy As String = String.Empty
        Public dtmUpdatedDate As Date = Convert.ToDateTime("01/01/1900")

        Public dtmDateHire As Date = Convert.ToDateTime("01/01/1900")
        Public strSupervisor As String = "0"
     
        Public strTempWorker As String = "0"

        Public strRFC As String = String.Empty
        Public strIMSS As String = String.Empty
        Public strNSS As String = String.Empty
        Public strCountry As String = String.Empty
        Public strFoodEligible As String = "0"
    End Class
End Namespace
