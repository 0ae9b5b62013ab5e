' Carries one employee's Employee columns and FormW4 columns between the database and the screens.
' getDatByID creates one, and Update writes back only the FormW4 part. Strings start as
' String.Empty, EmployeeSignatureDate as 1 January 1900 and EmployeeID as 0.
Namespace MsFormW4
Public Class FormW4Data
    Public FirstName As String = String.Empty
    Public MiddleName As String = String.Empty
    Public LastName As String = String.Empty
    Public Address As String = String.Empty
    Public City As String = String.Empty
    Public State As String = String.Empty
    Public PostalCode As String = String.Empty
    Public SocialSecurityNo As String = String.Empty
    Public EmployeeSignature As String = String.Empty
    Public EmployeeID As Integer = 0
    Public EmployeeNo As String = String.Empty

    ''' <summary>
    ''' Counts and amounts such as TotalNumberAllowance and AdditionalAmount are held as Strings, so
    ''' no numeric check happens here.
    ''' </summary>
    Public MaritalStatus As String = String.Empty
    Public LastNameDifferent As String = String.Empty
    Public TotalNumberAllowance As String = String.Empty
    Public AdditionalAmount As String = String.Empty
    Public Exemption As String = String.Empty
    Public EmployeeNameAndAddress As String = String.Empty
    Public EmployeeSignatureDate As Date = Convert.ToDateTime("01/01/1900")
    Public EmployeeOfficeCode As String = String.Empty
    Public EIN As String = String.Empty

    Public WorkingState As String = String.Empty
    Public strDependentsNumberChildren As String = String.Empty
    Public strDependentsOther As String = String.Empty
    Public strOtherIncome As String = String.Empty
    Public strDeduction As String = String.Empty
    Public strExtraWithholding As String = String.Empty


End Class
End Namespace
