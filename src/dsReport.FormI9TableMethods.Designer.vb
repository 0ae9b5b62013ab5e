Option Strict Off
Option Explicit On

Partial Public Class dsReport
    Inherits Global.System.Data.DataSet
    
    Partial Public Class dtFormI9DataTable
        Inherits Global.System.Data.TypedTableBase(Of dtFormI9Row)
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Private Sub InitClass()
            Me.columnEmployeeID = New Global.System.Data.DataColumn("EmployeeID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEmployeeID)
            Me.columnEmployeeNo = New Global.System.Data.DataColumn("EmployeeNo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEmployeeNo)
            Me.columnFirstName = New Global.System.Data.DataColumn("FirstName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFirstName)
            Me.columnMiddleName = New Global.System.Data.DataColumn("MiddleName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMiddleName)
            Me.columnLastName = New Global.System.Data.DataColumn("LastName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLastName)
            Me.columnMaidenName = New Global.System.Data.DataColumn("MaidenName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMaidenName)
            Me.columnAddress = New Global.System.Data.DataColumn("Address", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAddress)
            Me.columnCity = New Global.System.Data.DataColumn("City", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCity)
            Me.columnState = New Global.System.Data.DataColumn("State", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnState)
            Me.columnPostalCode = New Global.System.Data.DataColumn("PostalCode", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPostalCode)
            Me.columnImigrationStatus = New Global.System.Data.DataColumn("ImigrationStatus", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnImigrationStatus)
            Me.columnSocialSecurityNo = New Global.System.Data.DataColumn("SocialSecurityNo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSocialSecurityNo)
            Me.columndtmBOD = New Global.System.Data.DataColumn("dtmBOD", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndtmBOD)
            Me.columnS1AptNo = New Global.System.Data.DataColumn("S1AptNo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnS1AptNo)
            Me.columnS1AlienNo = New Global.System.Data.DataColumn("S1AlienNo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnS1AlienNo)
            Me.columnS1dtmAlienExpDate = New Global.System.Data.DataColumn("S1dtmAlienExpDate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnS1dtmAlienExpDate)
            Me.columnS1EmployeeSignature = New Global.System.Data.DataColumn("S1EmployeeSignature", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnS1EmployeeSignature)
            Me.columnS1EmployeeSignatureDate = New Global.System.Data.DataColumn("S1EmployeeSignatureDate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnS1EmployeeSignatureDate)
            Me.columnS1PreparerSignature = New Global.System.Data.DataColumn("S1PreparerSignature", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnS1PreparerSignature)
            Me.columnS1PreparerPrintName = New Global.System.Data.DataColumn("S1PreparerPrintName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnS1PreparerPrintName)
            Me.columnS1PreparerAddress = New Global.System.Data.DataColumn("S1PreparerAddress", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnS1PreparerAddress)
            Me.columnS1dtmPreparerSignatureDate = New Global.System.Data.DataColumn("S1dtmPreparerSignatureDate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnS1dtmPreparerSignatureDate)
            Me.columnS2ListADocTitle = New Global.System.Data.DataColumn("S2ListADocTitle", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnS2ListADocTitle)
            Me.columnS2ListAIssuingAuthority = New Global.System.Data.DataColumn("S2ListAIssuingAuthority", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnS2ListAIssuingAuthority)
            Me.columnS2ListADocNo1 = New Global.System.Data.DataColumn("S2ListADocNo1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnS2ListADocNo1)
            Me.columnS2ListADocExpirationDate1 = New Global.System.Data.DataColumn("S2ListADocExpirationDate1", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnS2ListADocExpirationDate1)
            Me.columnS2ListADocNo2 = New Global.System.Data.DataColumn("S2ListADocNo2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnS2ListADocNo2)
            Me.columnS2ListADocExpirationDate2 = New Global.System.Data.DataColumn("S2ListADocExpirationDate2", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnS2ListADocExpirationDate2)
            Me.columnS2ListBDocTitle = New Global.System.Data.DataColumn("S2ListBDocTitle", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnS2ListBDocTitle)
            Me.columnS2ListBIssuingAuthority = New Global.System.Data.DataColumn("S2ListBIssuingAuthority", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnS2ListBIssuingAuthority)
            Me.columnS2ListBDocNo = New Global.System.Data.DataColumn("S2ListBDocNo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnS2ListBDocNo)
            Me.columnS2ListBDocExpirationDate = New Global.System.Data.DataColumn("S2ListBDocExpirationDate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnS2ListBDocExpirationDate)
            Me.columnS2ListCDocTitle = New Global.System.Data.DataColumn("S2ListCDocTitle", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnS2ListCDocTitle)
            Me.columnS2ListCIssuingAuthority = New Global.System.Data.DataColumn("S2ListCIssuingAuthority", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnS2ListCIssuingAuthority)
            Me.columnS2ListCDocNo = New Global.System.Data.DataColumn("S2ListCDocNo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnS2ListCDocNo)
            Me.columnS2ListCDocExpirationDate = New Global.System.Data.DataColumn("S2ListCDocExpirationDate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnS2ListCDocExpirationDate)
            Me.columnS2dtmCertificationBeganEmploymentDate = New Global.System.Data.DataColumn("S2dtmCertificationBeganEmploymentDate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnS2dtmCertificationBeganEmploymentDate)
            Me.columnS2CertificationSignature = New Global.System.Data.DataColumn("S2CertificationSignature", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnS2CertificationSignature)
            Me.columnS2CertificationPrintName = New Global.System.Data.DataColumn("S2CertificationPrintName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnS2CertificationPrintName)
            Me.columnS2CertificationTitle = New Global.System.Data.DataColumn("S2CertificationTitle", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnS2CertificationTitle)
            Me.columnS2CertificationAddress = New Global.System.Data.DataColumn("S2CertificationAddress", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnS2CertificationAddress)
            Me.columnS2dtmCertificationDate = New Global.System.Data.DataColumn("S2dtmCertificationDate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnS2dtmCertificationDate)
            Me.columnS3NewName = New Global.System.Data.DataColumn("S3NewName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnS3NewName)
            Me.columnS3dtmDateOfRehire = New Global.System.Data.DataColumn("S3dtmDateOfRehire", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnS3dtmDateOfRehire)
            Me.columnS3DocTitle = New Global.System.Data.DataColumn("S3DocTitle", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnS3DocTitle)
            Me.columnS3DocNo = New Global.System.Data.DataColumn("S3DocNo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnS3DocNo)
            Me.columnS3dtmExpirationDate = New Global.System.Data.DataColumn("S3dtmExpirationDate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnS3dtmExpirationDate)
            Me.columnS3Signature = New Global.System.Data.DataColumn("S3Signature", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnS3Signature)
            Me.columnS3SignatureDate = New Global.System.Data.DataColumn("S3SignatureDate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnS3SignatureDate)
            Me.columnR_S2ListADocTitle = New Global.System.Data.DataColumn("R_S2ListADocTitle", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnR_S2ListADocTitle)
            Me.columnR_S2ListBDocTitle = New Global.System.Data.DataColumn("R_S2ListBDocTitle", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnR_S2ListBDocTitle)
            Me.columnR_S2ListCDocTitle = New Global.System.Data.DataColumn("R_S2ListCDocTitle", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnR_S2ListCDocTitle)
            Me.columnEmployeeSignatureReport = New Global.System.Data.DataColumn("EmployeeSignatureReport", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEmployeeSignatureReport)
            Me.columnPreparerPrintName = New Global.System.Data.DataColumn("PreparerPrintName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPreparerPrintName)
            Me.columnPreparerSignature = New Global.System.Data.DataColumn("PreparerSignature", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPreparerSignature)
            Me.columnPreparerSignatureReport = New Global.System.Data.DataColumn("PreparerSignatureReport", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPreparerSignatureReport)
            Me.columnPreparerStreetNameAndNo = New Global.System.Data.DataColumn("PreparerStreetNameAndNo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPreparerStreetNameAndNo)
            Me.columnPreparerCity = New Global.System.Data.DataColumn("PreparerCity", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPreparerCity)
            Me.columnPreparerState = New Global.System.Data.DataColumn("PreparerState", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPreparerState)
            Me.columnPreparerZipCode = New Global.System.Data.DataColumn("PreparerZipCode", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPreparerZipCode)
            Me.columnEmployerPrintName = New Global.System.Data.DataColumn("EmployerPrintName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEmployerPrintName)
            Me.columnEmployerPrintTitle = New Global.System.Data.DataColumn("EmployerPrintTitle", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEmployerPrintTitle)
            Me.columnEmployerSignature = New Global.System.Data.DataColumn("EmployerSignature", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEmployerSignature)
            Me.columnEmployerSignatureReport = New Global.System.Data.DataColumn("EmployerSignatureReport", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEmployerSignatureReport)
            Me.columnEmployerBusinessOrganizationName = New Global.System.Data.DataColumn("EmployerBusinessOrganizationName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEmployerBusinessOrganizationName)
            Me.columnEmployerStreetNameAndNo = New Global.System.Data.DataColumn("EmployerStreetNameAndNo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEmployerStreetNameAndNo)
            Me.columnEmployerCity = New Global.System.Data.DataColumn("EmployerCity", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEmployerCity)
            Me.columnEmployerState = New Global.System.Data.DataColumn("EmployerState", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEmployerState)
            Me.columnEmployerZipCode = New Global.System.Data.DataColumn("EmployerZipCode", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEmployerZipCode)
            Me.columnEmployerOfficeCode = New Global.System.Data.DataColumn("EmployerOfficeCode", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEmployerOfficeCode)
            Me.columnEmployerIdentificationNumber = New Global.System.Data.DataColumn("EmployerIdentificationNumber", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEmployerIdentificationNumber)
            Me.columnEmployerBusinessNameComplete = New Global.System.Data.DataColumn("EmployerBusinessNameComplete", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEmployerBusinessNameComplete)
            Me.columnPreparerAddressNameComplete = New Global.System.Data.DataColumn("PreparerAddressNameComplete", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPreparerAddressNameComplete)
            Me.columnPreparerUseInReport = New Global.System.Data.DataColumn("PreparerUseInReport", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPreparerUseInReport)
            Me.columnEmployerUseInReport = New Global.System.Data.DataColumn("EmployerUseInReport", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEmployerUseInReport)
            Me.columnEmployeeSignatureReportNew = New Global.System.Data.DataColumn("EmployeeSignatureReportNew", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEmployeeSignatureReportNew)
            Me.columnEmployerSignatureReportNew = New Global.System.Data.DataColumn("EmployerSignatureReportNew", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEmployerSignatureReportNew)
            Me.columnPreparerSignatureReportNew = New Global.System.Data.DataColumn("PreparerSignatureReportNew", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPreparerSignatureReportNew)
            Me.columnPreparerPrintNameFirst = New Global.System.Data.DataColumn("PreparerPrintNameFirst", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPreparerPrintNameFirst)
            Me.columnEmployerPrintNameFirst = New Global.System.Data.DataColumn("EmployerPrintNameFirst", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEmployerPrintNameFirst)
            Me.columnchkCitizen = New Global.System.Data.DataColumn("chkCitizen", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnchkCitizen)
            Me.columnS1ForeignPassportNo = New Global.System.Data.DataColumn("S1ForeignPassportNo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnS1ForeignPassportNo)
            Me.columnS1CountryOfIssuance = New Global.System.Data.DataColumn("S1CountryOfIssuance", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnS1CountryOfIssuance)
            Me.columnR_S2ListADocTitle2 = New Global.System.Data.DataColumn("R_S2ListADocTitle2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnR_S2ListADocTitle2)
            Me.columnR_S2ListADocTitle3 = New Global.System.Data.DataColumn("R_S2ListADocTitle3", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnR_S2ListADocTitle3)
            Me.columnS2ListAIssuingAuthority2 = New Global.System.Data.DataColumn("S2ListAIssuingAuthority2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnS2ListAIssuingAuthority2)
            Me.columnS2ListAIssuingAuthority3 = New Global.System.Data.DataColumn("S2ListAIssuingAuthority3", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnS2ListAIssuingAuthority3)
            Me.columnS2ListADocNo3 = New Global.System.Data.DataColumn("S2ListADocNo3", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnS2ListADocNo3)
            Me.columnS2ListADocExpirationDate3 = New Global.System.Data.DataColumn("S2ListADocExpirationDate3", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnS2ListADocExpirationDate3)
            Me.columnS3NewNameFirst = New Global.System.Data.DataColumn("S3NewNameFirst", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnS3NewNameFirst)
            Me.columnS3NewNameMiddle = New Global.System.Data.DataColumn("S3NewNameMiddle", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnS3NewNameMiddle)
            Me.columnchkAlienAuthorizedToWork = New Global.System.Data.DataColumn("chkAlienAuthorizedToWork", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnchkAlienAuthorizedToWork)
            Me.columnS1ResidentAlienDate = New Global.System.Data.DataColumn("S1ResidentAlienDate", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnS1ResidentAlienDate)
            Me.columnS1I94AdmissionNumber = New Global.System.Data.DataColumn("S1I94AdmissionNumber", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnS1I94AdmissionNumber)
            Me.columnstrUSLogo = New Global.System.Data.DataColumn("strUSLogo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnstrUSLogo)
            Me.columnstrStopLogo = New Global.System.Data.DataColumn("strStopLogo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnstrStopLogo)
            Me.columnEmail = New Global.System.Data.DataColumn("Email", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEmail)
            Me.columnPhoneNo = New Global.System.Data.DataColumn("PhoneNo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPhoneNo)
            Me.columndtmCreatedDate = New Global.System.Data.DataColumn("dtmCreatedDate", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndtmCreatedDate)
            Me.columnPreparerPrintNameComplete = New Global.System.Data.DataColumn("PreparerPrintNameComplete", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPreparerPrintNameComplete)
            Me.columnPreparerPrintNameNew = New Global.System.Data.DataColumn("PreparerPrintNameNew", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPreparerPrintNameNew)
            Me.columnPreparerPrintNameFirstNew = New Global.System.Data.DataColumn("PreparerPrintNameFirstNew", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPreparerPrintNameFirstNew)
            Me.columnPreparerStreetNameAndNoNew = New Global.System.Data.DataColumn("PreparerStreetNameAndNoNew", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPreparerStreetNameAndNoNew)
            Me.columnPreparerCityNew = New Global.System.Data.DataColumn("PreparerCityNew", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPreparerCityNew)
            Me.columnPreparerStateNew = New Global.System.Data.DataColumn("PreparerStateNew", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPreparerStateNew)
            Me.columnPreparerZipCodeNew = New Global.System.Data.DataColumn("PreparerZipCodeNew", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPreparerZipCodeNew)
            Me.columnPreparerPrintTitleNew = New Global.System.Data.DataColumn("PreparerPrintTitleNew", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPreparerPrintTitleNew)
            Me.columnimgBarcode = New Global.System.Data.DataColumn("imgBarcode", GetType(Byte()), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnimgBarcode)
            Me.columnimgBarcode2 = New Global.System.Data.DataColumn("imgBarcode2", GetType(Byte()), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnimgBarcode2)
            Me.columnPreparerSignatureNew = New Global.System.Data.DataColumn("PreparerSignatureNew", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPreparerSignatureNew)
            Me.columnEmployerSignatureNew = New Global.System.Data.DataColumn("EmployerSignatureNew", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEmployerSignatureNew)
            Me.columnEmployeeSignatureNew = New Global.System.Data.DataColumn("EmployeeSignatureNew", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEmployeeSignatureNew)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Function NewdtFormI9Row() As dtFormI9Row
            Return CType(Me.NewRow,dtFormI9Row)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New dtFormI9Row(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(dtFormI9Row)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.dtFormI9RowChangedEvent) Is Nothing) Then
                RaiseEvent dtFormI9RowChanged(Me, New dtFormI9RowChangeEvent(CType(e.Row,dtFormI9Row), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.dtFormI9RowChangingEvent) Is Nothing) Then
                RaiseEvent dtFormI9RowChanging(Me, New dtFormI9RowChangeEvent(CType(e.Row,dtFormI9Row), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.dtFormI9RowDeletedEvent) Is Nothing) Then
                RaiseEvent dtFormI9RowDeleted(Me, New dtFormI9RowChangeEvent(CType(e.Row,dtFormI9Row), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.dtFormI9RowDeletingEvent) Is Nothing) Then
                RaiseEvent dtFormI9RowDeleting(Me, New dtFormI9RowChangeEvent(CType(e.Row,dtFormI9Row), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Sub RemovedtFormI9Row(ByVal row As dtFormI9Row)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As dsReport = New dsReport()
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute1.Name = "namespace"
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "dtFormI9DataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
            If xs.Contains(dsSchema.TargetNamespace) Then
                Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Try 
                    Dim schema As Global.System.Xml.Schema.XmlSchema = Nothing
                    dsSchema.Write(s1)
                    Dim schemas As Global.System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                    Do While schemas.MoveNext
                        schema = CType(schemas.Current,Global.System.Xml.Schema.XmlSchema)
                        s2.SetLength(0)
                        schema.Write(s2)
                        If (s1.Length = s2.Length) Then
                            s1.Position = 0
                            s2.Position = 0
                            
                            Do While ((s1.Position <> s1.Length)  _
                                        AndAlso (s1.ReadByte = s2.ReadByte))
                                
                                
                            Loop
                            If (s1.Position = s1.Length) Then
                                Return type
                            End If
                        End If
                        
                    Loop
                Finally
                    If (Not (s1) Is Nothing) Then
                        s1.Close
                    End If
                    If (Not (s2) Is Nothing) Then
                        s2.Close
                    End If
                End Try
            End If
            xs.Add(dsSchema)
            Return type
        End Function
    End Class
    
End Class
