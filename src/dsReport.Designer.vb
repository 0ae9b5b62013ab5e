Option Strict Off
Option Explicit On

Partial Public Class dsReport
    Inherits Global.System.Data.DataSet
    
    Partial Public Class dtFormI9DataTable
        Inherits Global.System.Data.TypedTableBase(Of dtFormI9Row)
        
        Private columnEmployeeID As Global.System.Data.DataColumn
        
        Private columnEmployeeNo As Global.System.Data.DataColumn
        
        Private columnFirstName As Global.System.Data.DataColumn
        
        Private columnMiddleName As Global.System.Data.DataColumn
        
        Private columnLastName As Global.System.Data.DataColumn
        
        Private columnMaidenName As Global.System.Data.DataColumn
        
        Private columnAddress As Global.System.Data.DataColumn
        
        Private columnCity As Global.System.Data.DataColumn
        
        Private columnState As Global.System.Data.DataColumn
        
        Private columnPostalCode As Global.System.Data.DataColumn
        
        Private columnImigrationStatus As Global.System.Data.DataColumn
        
        Private columnSocialSecurityNo As Global.System.Data.DataColumn
        
        Private columndtmBOD As Global.System.Data.DataColumn
        
        Private columnS1AptNo As Global.System.Data.DataColumn
        
        Private columnS1AlienNo As Global.System.Data.DataColumn
        
        Private columnS1dtmAlienExpDate As Global.System.Data.DataColumn
        
        Private columnS1EmployeeSignature As Global.System.Data.DataColumn
        
        Private columnS1EmployeeSignatureDate As Global.System.Data.DataColumn
        
        Private columnS1PreparerSignature As Global.System.Data.DataColumn
        
        Private columnS1PreparerPrintName As Global.System.Data.DataColumn
        
        Private columnS1PreparerAddress As Global.System.Data.DataColumn
        
        Private columnS1dtmPreparerSignatureDate As Global.System.Data.DataColumn
        
        Private columnS2ListADocTitle As Global.System.Data.DataColumn
        
        Private columnS2ListAIssuingAuthority As Global.System.Data.DataColumn
        
        Private columnS2ListADocNo1 As Global.System.Data.DataColumn
        
        Private columnS2ListADocExpirationDate1 As Global.System.Data.DataColumn
        
        Private columnS2ListADocNo2 As Global.System.Data.DataColumn
        
        Private columnS2ListADocExpirationDate2 As Global.System.Data.DataColumn
        
        Private columnS2ListBDocTitle As Global.System.Data.DataColumn
        
        Private columnS2ListBIssuingAuthority As Global.System.Data.DataColumn
        
        Private columnS2ListBDocNo As Global.System.Data.DataColumn
        
        Private columnS2ListBDocExpirationDate As Global.System.Data.DataColumn
        
        Private columnS2ListCDocTitle As Global.System.Data.DataColumn
        
        Private columnS2ListCIssuingAuthority As Global.System.Data.DataColumn
        
        Private columnS2ListCDocNo As Global.System.Data.DataColumn
        
        Private columnS2ListCDocExpirationDate As Global.System.Data.DataColumn
        
        Private columnS2dtmCertificationBeganEmploymentDate As Global.System.Data.DataColumn
        
        Private columnS2CertificationSignature As Global.System.Data.DataColumn
        
        Private columnS2CertificationPrintName As Global.System.Data.DataColumn
        
        Private columnS2CertificationTitle As Global.System.Data.DataColumn
        
        Private columnS2CertificationAddress As Global.System.Data.DataColumn
        
        Private columnS2dtmCertificationDate As Global.System.Data.DataColumn
        
        Private columnS3NewName As Global.System.Data.DataColumn
        
        Private columnS3dtmDateOfRehire As Global.System.Data.DataColumn
        
        Private columnS3DocTitle As Global.System.Data.DataColumn
        
        Private columnS3DocNo As Global.System.Data.DataColumn
        
        Private columnS3dtmExpirationDate As Global.System.Data.DataColumn
        
        Private columnS3Signature As Global.System.Data.DataColumn
        
        Private columnS3SignatureDate As Global.System.Data.DataColumn
        
        Private columnR_S2ListADocTitle As Global.System.Data.DataColumn
        
        Private columnR_S2ListBDocTitle As Global.System.Data.DataColumn
        
        Private columnR_S2ListCDocTitle As Global.System.Data.DataColumn
        
        Private columnEmployeeSignatureReport As Global.System.Data.DataColumn
        
        Private columnPreparerPrintName As Global.System.Data.DataColumn
        
        Private columnPreparerSignature As Global.System.Data.DataColumn
        
        Private columnPreparerSignatureReport As Global.System.Data.DataColumn
        
        Private columnPreparerStreetNameAndNo As Global.System.Data.DataColumn
        
        Private columnPreparerCity As Global.System.Data.DataColumn
        
        Private columnPreparerState As Global.System.Data.DataColumn
        
        Private columnPreparerZipCode As Global.System.Data.DataColumn
        
        Private columnEmployerPrintName As Global.System.Data.DataColumn
        
        Private columnEmployerPrintTitle As Global.System.Data.DataColumn
        
        Private columnEmployerSignature As Global.System.Data.DataColumn
        
        Private columnEmployerSignatureReport As Global.System.Data.DataColumn
        
        Private columnEmployerBusinessOrganizationName As Global.System.Data.DataColumn
        
        Private columnEmployerStreetNameAndNo As Global.System.Data.DataColumn
        
        Private columnEmployerCity As Global.System.Data.DataColumn
        
        Private columnEmployerState As Global.System.Data.DataColumn
        
        Private columnEmployerZipCode As Global.System.Data.DataColumn
        
        Private columnEmployerOfficeCode As Global.System.Data.DataColumn
        
        Private columnEmployerIdentificationNumber As Global.System.Data.DataColumn
        
        Private columnEmployerBusinessNameComplete As Global.System.Data.DataColumn
        
        Private columnPreparerAddressNameComplete As Global.System.Data.DataColumn
        
        Private columnPreparerUseInReport As Global.System.Data.DataColumn
        
        Private columnEmployerUseInReport As Global.System.Data.DataColumn
        
        Private columnEmployeeSignatureReportNew As Global.System.Data.DataColumn
        
        Private columnEmployerSignatureReportNew As Global.System.Data.DataColumn
        
        Private columnPreparerSignatureReportNew As Global.System.Data.DataColumn
        
        Private columnPreparerPrintNameFirst As Global.System.Data.DataColumn
        
        Private columnEmployerPrintNameFirst As Global.System.Data.DataColumn
        
        Private columnchkCitizen As Global.System.Data.DataColumn
        
        Private columnS1ForeignPassportNo As Global.System.Data.DataColumn
        
        Private columnS1CountryOfIssuance As Global.System.Data.DataColumn
        
        Private columnR_S2ListADocTitle2 As Global.System.Data.DataColumn
        
        Private columnR_S2ListADocTitle3 As Global.System.Data.DataColumn
        
        Private columnS2ListAIssuingAuthority2 As Global.System.Data.DataColumn
        
        Private columnS2ListAIssuingAuthority3 As Global.System.Data.DataColumn
        
        Private columnS2ListADocNo3 As Global.System.Data.DataColumn
        
        Private columnS2ListADocExpirationDate3 As Global.System.Data.DataColumn
        
        Private columnS3NewNameFirst As Global.System.Data.DataColumn
        
        Private columnS3NewNameMiddle As Global.System.Data.DataColumn
        
        Private columnchkAlienAuthorizedToWork As Global.System.Data.DataColumn
        
        Private columnS1ResidentAlienDate As Global.System.Data.DataColumn
        
        Private columnS1I94AdmissionNumber As Global.System.Data.DataColumn
        
        Private columnstrUSLogo As Global.System.Data.DataColumn
        
        Private columnstrStopLogo As Global.System.Data.DataColumn
        
        Private columnEmail As Global.System.Data.DataColumn
        
        Private columnPhoneNo As Global.System.Data.DataColumn
        
        Private columndtmCreatedDate As Global.System.Data.DataColumn
        
        Private columnPreparerPrintNameComplete As Global.System.Data.DataColumn
        
        Private columnPreparerPrintNameNew As Global.System.Data.DataColumn
        
        Private columnPreparerPrintNameFirstNew As Global.System.Data.DataColumn
        
        Private columnPreparerStreetNameAndNoNew As Global.System.Data.DataColumn
        
        Private columnPreparerCityNew As Global.System.Data.DataColumn
        
        Private columnPreparerStateNew As Global.System.Data.DataColumn
        
        Private columnPreparerZipCodeNew As Global.System.Data.DataColumn
        
        Private columnPreparerPrintTitleNew As Global.System.Data.DataColumn
        
        Private columnimgBarcode As Global.System.Data.DataColumn
        
        Private columnimgBarcode2 As Global.System.Data.DataColumn
        
        Private columnPreparerSignatureNew As Global.System.Data.DataColumn
        
        Private columnEmployerSignatureNew As Global.System.Data.DataColumn
        
        Private columnEmployeeSignatureNew As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnEmployeeID = MyBase.Columns("EmployeeID")
            Me.columnEmployeeNo = MyBase.Columns("EmployeeNo")
            Me.columnFirstName = MyBase.Columns("FirstName")
            Me.columnMiddleName = MyBase.Columns("MiddleName")
            Me.columnLastName = MyBase.Columns("LastName")
            Me.columnMaidenName = MyBase.Columns("MaidenName")
            Me.columnAddress = MyBase.Columns("Address")
            Me.columnCity = MyBase.Columns("City")
            Me.columnState = MyBase.Columns("State")
            Me.columnPostalCode = MyBase.Columns("PostalCode")
            Me.columnImigrationStatus = MyBase.Columns("ImigrationStatus")
            Me.columnSocialSecurityNo = MyBase.Columns("SocialSecurityNo")
            Me.columndtmBOD = MyBase.Columns("dtmBOD")
            Me.columnS1AptNo = MyBase.Columns("S1AptNo")
            Me.columnS1AlienNo = MyBase.Columns("S1AlienNo")
            Me.columnS1dtmAlienExpDate = MyBase.Columns("S1dtmAlienExpDate")
            Me.columnS1EmployeeSignature = MyBase.Columns("S1EmployeeSignature")
            Me.columnS1EmployeeSignatureDate = MyBase.Columns("S1EmployeeSignatureDate")
            Me.columnS1PreparerSignature = MyBase.Columns("S1PreparerSignature")
            Me.columnS1PreparerPrintName = MyBase.Columns("S1PreparerPrintName")
            Me.columnS1PreparerAddress = MyBase.Columns("S1PreparerAddress")
            Me.columnS1dtmPreparerSignatureDate = MyBase.Columns("S1dtmPreparerSignatureDate")
            Me.columnS2ListADocTitle = MyBase.Columns("S2ListADocTitle")
            Me.columnS2ListAIssuingAuthority = MyBase.Columns("S2ListAIssuingAuthority")
            Me.columnS2ListADocNo1 = MyBase.Columns("S2ListADocNo1")
            Me.columnS2ListADocExpirationDate1 = MyBase.Columns("S2ListADocExpirationDate1")
            Me.columnS2ListADocNo2 = MyBase.Columns("S2ListADocNo2")
            Me.columnS2ListADocExpirationDate2 = MyBase.Columns("S2ListADocExpirationDate2")
            Me.columnS2ListBDocTitle = MyBase.Columns("S2ListBDocTitle")
            Me.columnS2ListBIssuingAuthority = MyBase.Columns("S2ListBIssuingAuthority")
            Me.columnS2ListBDocNo = MyBase.Columns("S2ListBDocNo")
            Me.columnS2ListBDocExpirationDate = MyBase.Columns("S2ListBDocExpirationDate")
            Me.columnS2ListCDocTitle = MyBase.Columns("S2ListCDocTitle")
            Me.columnS2ListCIssuingAuthority = MyBase.Columns("S2ListCIssuingAuthority")
            Me.columnS2ListCDocNo = MyBase.Columns("S2ListCDocNo")
            Me.columnS2ListCDocExpirationDate = MyBase.Columns("S2ListCDocExpirationDate")
            Me.columnS2dtmCertificationBeganEmploymentDate = MyBase.Columns("S2dtmCertificationBeganEmploymentDate")
            Me.columnS2CertificationSignature = MyBase.Columns("S2CertificationSignature")
            Me.columnS2CertificationPrintName = MyBase.Columns("S2CertificationPrintName")
            Me.columnS2CertificationTitle = MyBase.Columns("S2CertificationTitle")
            Me.columnS2CertificationAddress = MyBase.Columns("S2CertificationAddress")
            Me.columnS2dtmCertificationDate = MyBase.Columns("S2dtmCertificationDate")
            Me.columnS3NewName = MyBase.Columns("S3NewName")
            Me.columnS3dtmDateOfRehire = MyBase.Columns("S3dtmDateOfRehire")
            Me.columnS3DocTitle = MyBase.Columns("S3DocTitle")
            Me.columnS3DocNo = MyBase.Columns("S3DocNo")
            Me.columnS3dtmExpirationDate = MyBase.Columns("S3dtmExpirationDate")
            Me.columnS3Signature = MyBase.Columns("S3Signature")
            Me.columnS3SignatureDate = MyBase.Columns("S3SignatureDate")
            Me.columnR_S2ListADocTitle = MyBase.Columns("R_S2ListADocTitle")
            Me.columnR_S2ListBDocTitle = MyBase.Columns("R_S2ListBDocTitle")
            Me.columnR_S2ListCDocTitle = MyBase.Columns("R_S2ListCDocTitle")
            Me.columnEmployeeSignatureReport = MyBase.Columns("EmployeeSignatureReport")
            Me.columnPreparerPrintName = MyBase.Columns("PreparerPrintName")
            Me.columnPreparerSignature = MyBase.Columns("PreparerSignature")
            Me.columnPreparerSignatureReport = MyBase.Columns("PreparerSignatureReport")
            Me.columnPreparerStreetNameAndNo = MyBase.Columns("PreparerStreetNameAndNo")
            Me.columnPreparerCity = MyBase.Columns("PreparerCity")
            Me.columnPreparerState = MyBase.Columns("PreparerState")
            Me.columnPreparerZipCode = MyBase.Columns("PreparerZipCode")
            Me.columnEmployerPrintName = MyBase.Columns("EmployerPrintName")
            Me.columnEmployerPrintTitle = MyBase.Columns("EmployerPrintTitle")
            Me.columnEmployerSignature = MyBase.Columns("EmployerSignature")
            Me.columnEmployerSignatureReport = MyBase.Columns("EmployerSignatureReport")
            Me.columnEmployerBusinessOrganizationName = MyBase.Columns("EmployerBusinessOrganizationName")
            Me.columnEmployerStreetNameAndNo = MyBase.Columns("EmployerStreetNameAndNo")
            Me.columnEmployerCity = MyBase.Columns("EmployerCity")
            Me.columnEmployerState = MyBase.Columns("EmployerState")
            Me.columnEmployerZipCode = MyBase.Columns("EmployerZipCode")
            Me.columnEmployerOfficeCode = MyBase.Columns("EmployerOfficeCode")
            Me.columnEmployerIdentificationNumber = MyBase.Columns("EmployerIdentificationNumber")
            Me.columnEmployerBusinessNameComplete = MyBase.Columns("EmployerBusinessNameComplete")
            Me.columnPreparerAddressNameComplete = MyBase.Columns("PreparerAddressNameComplete")
            Me.columnPreparerUseInReport = MyBase.Columns("PreparerUseInReport")
            Me.columnEmployerUseInReport = MyBase.Columns("EmployerUseInReport")
            Me.columnEmployeeSignatureReportNew = MyBase.Columns("EmployeeSignatureReportNew")
            Me.columnEmployerSignatureReportNew = MyBase.Columns("EmployerSignatureReportNew")
            Me.columnPreparerSignatureReportNew = MyBase.Columns("PreparerSignatureReportNew")
            Me.columnPreparerPrintNameFirst = MyBase.Columns("PreparerPrintNameFirst")
            Me.columnEmployerPrintNameFirst = MyBase.Columns("EmployerPrintNameFirst")
            Me.columnchkCitizen = MyBase.Columns("chkCitizen")
            Me.columnS1ForeignPassportNo = MyBase.Columns("S1ForeignPassportNo")
            Me.columnS1CountryOfIssuance = MyBase.Columns("S1CountryOfIssuance")
            Me.columnR_S2ListADocTitle2 = MyBase.Columns("R_S2ListADocTitle2")
            Me.columnR_S2ListADocTitle3 = MyBase.Columns("R_S2ListADocTitle3")
            Me.columnS2ListAIssuingAuthority2 = MyBase.Columns("S2ListAIssuingAuthority2")
            Me.columnS2ListAIssuingAuthority3 = MyBase.Columns("S2ListAIssuingAuthority3")
            Me.columnS2ListADocNo3 = MyBase.Columns("S2ListADocNo3")
            Me.columnS2ListADocExpirationDate3 = MyBase.Columns("S2ListADocExpirationDate3")
            Me.columnS3NewNameFirst = MyBase.Columns("S3NewNameFirst")
            Me.columnS3NewNameMiddle = MyBase.Columns("S3NewNameMiddle")
            Me.columnchkAlienAuthorizedToWork = MyBase.Columns("chkAlienAuthorizedToWork")
            Me.columnS1ResidentAlienDate = MyBase.Columns("S1ResidentAlienDate")
            Me.columnS1I94AdmissionNumber = MyBase.Columns("S1I94AdmissionNumber")
            Me.columnstrUSLogo = MyBase.Columns("strUSLogo")
            Me.columnstrStopLogo = MyBase.Columns("strStopLogo")
            Me.columnEmail = MyBase.Columns("Email")
            Me.columnPhoneNo = MyBase.Columns("PhoneNo")
            Me.columndtmCreatedDate = MyBase.Columns("dtmCreatedDate")
            Me.columnPreparerPrintNameComplete = MyBase.Columns("PreparerPrintNameComplete")
            Me.columnPreparerPrintNameNew = MyBase.Columns("PreparerPrintNameNew")
            Me.columnPreparerPrintNameFirstNew = MyBase.Columns("PreparerPrintNameFirstNew")
            Me.columnPreparerStreetNameAndNoNew = MyBase.Columns("PreparerStreetNameAndNoNew")
            Me.columnPreparerCityNew = MyBase.Columns("PreparerCityNew")
            Me.columnPreparerStateNew = MyBase.Columns("PreparerStateNew")
            Me.columnPreparerZipCodeNew = MyBase.Columns("PreparerZipCodeNew")
            Me.columnPreparerPrintTitleNew = MyBase.Columns("PreparerPrintTitleNew")
            Me.columnimgBarcode = MyBase.Columns("imgBarcode")
            Me.columnimgBarcode2 = MyBase.Columns("imgBarcode2")
            Me.columnPreparerSignatureNew = MyBase.Columns("PreparerSignatureNew")
            Me.columnEmployerSignatureNew = MyBase.Columns("EmployerSignatureNew")
            Me.columnEmployeeSignatureNew = MyBase.Columns("EmployeeSignatureNew")
        End Sub
        
    End Class
    
End Class
