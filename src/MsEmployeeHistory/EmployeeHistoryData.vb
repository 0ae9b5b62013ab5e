' A plain record of one employee's history: identity, address, immigration document, image path,
' withholding and import fields, with no methods. Each field starts at a non-null default, so a
' caller can read any field of a fresh instance without a null check. Strings start empty, dates
' start at 1 January 1900 and decimals start at zero.
Imports System.Data.SqlClient

Namespace MsEmployeeHistory
Public Class EmployeeHistoryData

    Public ID As String = String.Empty
    Public EmployeeNo As String = String.Empty
    Public BadgeNo As String = String.Empty
    Public FirstName As String = String.Empty
    Public MiddleName As String = String.Empty
    Public LastName As String = String.Empty
    Public Address As String = String.Empty
    Public City As String = String.Empty
    Public State As String = String.Empty
    Public PostalCode As String = String.Empty
    ''' <summary>
    ''' The literal "01/01/1900" parses to the same date whether the culture reads day or month
    ''' first, so this default does not depend on culture. Callers can test for this date to mean
    ''' "not set".
    ''' </summary>
    Public dtmBOD As Date = Convert.ToDateTime("01/01/1900")
    Public MaidenName As String = String.Empty
    Public ImigrationStatus As String = String.Empty
    Public EmployeeImage As String = String.Empty
    Public EmployeeImageReport As String = String.Empty
    Public TandemElement As String = String.Empty

    Public H2A As String = String.Empty
    Public EmployeeSignature As String = String.Empty
    Public EmployeeSignatureReport As String = String.Empty
    Public Gender As String = String.Empty
    Public dtmCreatedDate As Date = Convert.ToDateTime("01/01/1900")
    Public S1AlienNo As String = String.Empty
    Public S1dtmAlienExpDate As Date = Convert.ToDateTime("01/01/1900")
    Public strDocumentType As String = String.Empty

    ' Section 2
    Public S2ListADocTitleID As String = String.Empty
    ''' <summary>
    ''' List A has two document slots: slot 1 is declared here and slot 2 further down. Lists B and
    ''' C each have one slot.
    ''' </summary>
    Public S2ListAIssuingAuthority As String = String.Empty
    Public S2ListADocNo1 As String = String.Empty
    Public S2ListADocExpirationDate1 As Date = Convert.ToDateTime("01/01/1900")

    Public S2ListBDocTitleID As String = String.Empty
    Public S2ListBIssuingAuthority As String = String.Empty
    Public S2ListBDocNo As String = String.Empty
    Public S2ListBDocExpirationDate As Date = Convert.ToDateTime("01/01/1900")

    Public S2ListCDocTitleID As String = String.Empty
    Public S2ListCIssuingAuthority As String = String.Empty
    Public S2ListCDocNo As String = String.Empty
    Public S2ListCDocExpirationDate As Date = Convert.ToDateTime("01/01/1900")
    ''' <summary>
    ''' Second List A document number and expiry date, paired with S2ListADocNo1 and
    ''' S2ListADocExpirationDate1 above.
    ''' </summary>
    Public S2ListADocNo2 As String = String.Empty
    Public S2ListADocExpirationDate2 As Date = Convert.ToDateTime("01/01/1900")

    Public imgDocLocation1 As String = String.Empty
    Public imgDocReport1 As String = String.Empty
    Public imgDocLocation2 As String = String.Empty
    Public imgDocReport2 As String = String.Empty
    Public MaritalStatus As String = String.Empty
    ''' <summary>
    ''' Assigning Nothing to a Decimal gives 0, so an allowance or amount that was never set cannot
    ''' be told apart from an explicit zero.
    ''' </summary>
    Public TotalNumberAllowance As Decimal = Nothing
    Public AdditionalAmount As Decimal = Nothing

    Public SocialSecurityNo As String = String.Empty
    Public ImportID As String = String.Empty
    ''' <summary>
    ''' Uses the same 1900 default as the other dates until an import sets it.
    ''' </summary>
    Public ImportDate As Date = Convert.ToDateTime("01/01/1900")

End Class
End Namespace
