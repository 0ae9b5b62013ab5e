' Holds one employee's form record as plain public fields, with no methods or checks of its own.
' Every string starts as String.Empty, every Date as 1 January 1900 and EmployeeID as 0, so a new
' instance never holds Nothing in a string field. Callers read and write the fields directly, and
' nothing links related fields, so each one has to be set on its own.
Namespace MsFormI9
Public Class FormI9Data
    Public FirstName As String = String.Empty
    Public MiddleName As String = String.Empty
    Public LastName As String = String.Empty
    Public MaidenName As String = String.Empty
    ''' <summary>
    ''' The literal reads as 1 January 1900 whether the current culture puts the month or the day
    ''' first, because both parts are 01, so this default does not shift with regional settings.
    ''' </summary>
    Public dtmBOD As Date = Convert.ToDateTime("01/01/1900")
    Public Address As String = String.Empty
    Public City As String = String.Empty
    Public State As String = String.Empty
    Public PostalCode As String = String.Empty
    Public SocialSecurityNo As String = String.Empty
    Public ImigrationStatus As String = String.Empty
    Public EmployeeSignature As String = String.Empty
    Public Email As String = String.Empty
    Public PhoneNo As String = String.Empty
    ''' <summary>
    ''' These R_ title fields are separate from the S2ListADocTitle, S2ListBDocTitle and
    ''' S2ListCDocTitle fields further down, so assigning one leaves the other unchanged.
    ''' </summary>
    Public R_S2ListADocTitle As String = String.Empty
    Public R_S2ListBDocTitle As String = String.Empty
    Public R_S2ListCDocTitle As String = String.Empty
    Public R_S2ListADocTitle2 As String = String.Empty
    Public R_S2ListADocTitle3 As String = String.Empty
    ''' <summary>
    ''' EmployeeID is the only Integer field and stays 0 until a caller sets it.
    ''' </summary>
    Public EmployeeID As Integer = 0
    Public S1AptNo As String = String.Empty
    Public S1AlienNo As String = String.Empty
    Public S1dtmAlienExpDate As Date = Convert.ToDateTime("01/01/1900")
    Public S1EmployeeSignature As String = String.Empty
    Public S1EmployeeSignatureDate As Date = Convert.ToDateTime("01/01/1900")
    Public S1PreparerSignature As String = String.Empty
    Public S1PreparerPrintName As String = String.Empty
    Public S1PreparerAddress As String = String.Empty
    Public S1dtmPreparerSignatureDate As Date = Convert.ToDateTime("01/01/1900")
    ''' <summary>
    ''' List A has three document slots spread over this block and the later ones: a title, title
    ''' ID, issuing authority, number and expiration date. The first slot uses S2ListADocNo1 and
    ''' S2ListADocExpirationDate1, while its title and authority fields carry no number.
    ''' </summary>
    Public S2ListADocTitle As String = String.Empty
    Public S2ListAIssuingAuthority As String = String.Empty
    Public S2ListADocNo1 As String = String.Empty
    Public S2ListADocExpirationDate1 As Date = Convert.ToDateTime("01/01/1900")
    Public S2ListADocNo2 As String = String.Empty
    Public S2ListADocExpirationDate2 As Date = Convert.ToDateTime("01/01/1900")
    Public S2ListBDocTitle As String = String.Empty
    Public S2ListBIssuingAuthority As String = String.Empty
    Public S2ListBDocNo As String = String.Empty
    Public S2ListBDocExpirationDate As Date = Convert.ToDateTime("01/01/1900")
    Public S2ListCDocTitle As String = String.Empty
    Public S2ListCIssuingAuthority As String = String.Empty
    Public S2ListCDocNo As String = String.Empty
    Public S2ListCDocExpirationDate As Date = Convert.ToDateTime("01/01/1900")
    Public S2dtmCertificationBeganEmploymentDate As Date = Convert.ToDateTime("01/01/1900")
    Public S2CertificationSignature As String = String.Empty
    Public S2CertificationPrintName As String = String.Empty
    Public S2CertificationTitle As String = String.Empty
    Public S2CertificationAddress As String = String.Empty
    Public S2CertificationDate As Date = Convert.ToDateTime("01/01/1900")
    Public S3NewName As String = String.Empty
    Public S3dtmDateOfRehire As Date = Convert.ToDateTime("01/01/1900")
    Public S3DocTitle As String = String.Empty
    Public S3DocNo As String = String.Empty
    Public S3dtmExpirationDate As Date = Convert.ToDateTime("01/01/1900")
    Public S3Signature As String = String.Empty
    Public S3SignatureDate As Date = Convert.ToDateTime("01/01/1900")

    ''' <summary>
    ''' These are two sets of five strings, numbered 1 to 5, and nothing here limits or checks what
    ''' they contain.
    ''' </summary>
    Public strDocumentType As String = String.Empty
    Public imgDocLocation1 As String = String.Empty
    Public imgDocLocation2 As String = String.Empty
    Public imgDocLocation3 As String = String.Empty
    Public imgDocLocation4 As String = String.Empty
    Public imgDocLocation5 As String = String.Empty
    Public imgDocReport1 As String = String.Empty
    Public imgDocReport2 As String = String.Empty
    Public imgDocReport3 As String = String.Empty
    Public imgDocReport4 As String = String.Empty
    Public imgDocReport5 As String = String.Empty

    ''' <summary>
    ''' The split address parts below sit beside the single S1PreparerAddress and
    ''' S2CertificationAddress strings. Writing the parts does not rebuild the whole address, and
    ''' writing the whole address does not fill the parts.
    ''' </summary>
    Public S1PreparerAddressStreetNameNo As String = String.Empty
    Public S1PreparerAddressCity As String = String.Empty
    Public S1PreparerAddressState As String = String.Empty
    Public S1PreparerAddressZipCode As String = String.Empty
    Public S2CertificationAddressName As String = String.Empty
    Public S2CertificationAddressStreetNameNo As String = String.Empty
    Public S2CertificationAddressCity As String = String.Empty
    Public S2CertificationAddressState As String = String.Empty
    Public S2CertificationAddressZipCode As String = String.Empty

    Public S2ListADocTitleID As String = String.Empty
    Public S2ListBDocTitleID As String = String.Empty
    Public S2ListCDocTitleID As String = String.Empty

    ''' <summary>
    ''' chkCitizen and chkAlienAuthorizedToWork are Strings, not Booleans, so any text can be stored
    ''' and callers decide what counts as checked.
    ''' </summary>
    Public chkCitizen As String = String.Empty
    Public EmployeeNo As String = String.Empty

    Public S1ForeignPassportNo As String = String.Empty
    Public S1CountryOfIssuance As String = String.Empty

    Public S2ListADocTitle2 As String = String.Empty
    Public S2ListADocTitle3 As String = String.Empty

    Public S2ListAIssuingAuthority2 As String = String.Empty
    Public S2ListAIssuingAuthority3 As String = String.Empty
    Public S2ListADocNo3 As String = String.Empty
    Public S2ListADocExpirationDate3 As Date = Convert.ToDateTime("01/01/1900")

    Public S3NewNameFirst As String = String.Empty
    Public S3NewNameMiddle As String = String.Empty
    Public chkAlienAuthorizedToWork As String = String.Empty

    Public S2ListADocTitleID2 As String = String.Empty
    Public S2ListADocTitleID3 As String = String.Empty

    ''' <summary>
    ''' S1ResidentAlienDate is a String rather than a Date, so unlike the other date fields it
    ''' starts empty instead of at 1 January 1900 and accepts any text.
    ''' </summary>
    Public S1ResidentAlienDate As String = String.Empty
    Public S1I94AdmissionNumber As String = String.Empty

End Class
End Namespace
