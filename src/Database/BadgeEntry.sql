-- BadgeEntry main database: every table the program's code reads and writes, then the rows
-- the program needs to start and log in. Plain T-SQL, run once on an empty database.
-- Log in as admin / admin (MsUser.Password is the lowercase hex MD5 of the trimmed, upper-cased
-- password, as frmLogin checks it).

-- One row per employee. UploadStatus defaults to 0: Employees.Insert does not set it and the lists
-- filter on UploadStatus = 0. LastUpdateTime (yyyyMMddhhmmss) and DateHire are dates kept as text.
CREATE TABLE Employee (
    ID int IDENTITY(1,1) NOT NULL,
    BadgeNo nvarchar(50) NULL,
    EmployeeNo nvarchar(50) NULL,
    FirstName nvarchar(255) NULL,
    MiddleName nvarchar(255) NULL,
    LastName nvarchar(255) NULL,
    SecondLastName nvarchar(255) NULL,
    MaidenName nvarchar(255) NULL,
    Address nvarchar(255) NULL,
    City nvarchar(255) NULL,
    State nvarchar(50) NULL,
    PostalCode nvarchar(50) NULL,
    PhoneNo nvarchar(50) NULL,
    Email nvarchar(255) NULL,
    OverTheAge18 nvarchar(50) NULL,
    ImigrationStatus nvarchar(50) NULL,
    Position nvarchar(100) NULL,
    Note nvarchar(max) NULL,
    Gender nvarchar(50) NULL,
    SocialSecurityNo nvarchar(50) NULL,
    UploadStatus int NULL DEFAULT 0,
    dtmBOD datetime NULL,
    dtmCreatedDate datetime NULL,
    EmployeeImage nvarchar(255) NULL,
    EmployeeImageReport nvarchar(255) NULL,
    EmployeeSignature nvarchar(255) NULL,
    EmployeeSignatureReport nvarchar(255) NULL,
    TandemElement nvarchar(50) NULL,
    H2A nvarchar(50) NULL,
    LastUpdateTime nvarchar(50) NULL,
    strCustomField1 nvarchar(255) NULL,
    strCustomField2 nvarchar(255) NULL,
    strCustomField3 nvarchar(255) NULL,
    strCustomField4 nvarchar(255) NULL,
    strCustomField5 nvarchar(255) NULL,
    strCustomFieldValue1 nvarchar(255) NULL,
    strCustomFieldValue2 nvarchar(255) NULL,
    strCustomFieldValue3 nvarchar(255) NULL,
    strCustomFieldValue4 nvarchar(255) NULL,
    strCustomFieldValue5 nvarchar(255) NULL,
    strCrew nvarchar(100) NULL,
    NewHire nvarchar(50) NULL,
    strPDFFileName nvarchar(255) NULL,
    DateHire nvarchar(50) NULL,
    Training nvarchar(50) NULL,
    strCompanyName nvarchar(255) NULL,
    Active nvarchar(50) NULL,
    strSequence nvarchar(50) NULL,
    strInsertedBy nvarchar(100) NULL,
    dtmInsertedDate datetime NULL,
    strUpdatedBy nvarchar(100) NULL,
    dtmUpdatedDate datetime NULL,
    dtmDateHire datetime NULL,
    strSupervisor nvarchar(255) NULL,
    strTempWorker nvarchar(50) NULL,
    strRFC nvarchar(50) NULL,
    strIMSS nvarchar(50) NULL,
    strNSS nvarchar(50) NULL,
    strCountry nvarchar(50) NULL,
    strFoodEligible nvarchar(50) NULL,
    CONSTRAINT PK_Employee PRIMARY KEY (ID)
)
GO

-- One row per employee (Employee.ID), added by Employees.Insert. The S2List...DocTitleID columns hold
-- what the title combos show, so they are text. The row added with only its EmployeeID reads as
-- the code stores an empty form: empty text, and 1900-01-01 for a date.
CREATE TABLE FormI9 (
    EmployeeID int NOT NULL,
    S1AptNo nvarchar(255) NULL DEFAULT '',
    S1AlienNo nvarchar(255) NULL DEFAULT '',
    S1I94AdmissionNumber nvarchar(255) NULL DEFAULT '',
    S1ForeignPassportNo nvarchar(255) NULL DEFAULT '',
    S1CountryOfIssuance nvarchar(255) NULL DEFAULT '',
    S1ResidentAlienDate nvarchar(255) NULL DEFAULT '',
    chkCitizen nvarchar(255) NULL DEFAULT '',
    chkAlienAuthorizedToWork nvarchar(255) NULL DEFAULT '',
    S1EmployeeSignature nvarchar(255) NULL DEFAULT '',
    S1PreparerSignature nvarchar(255) NULL DEFAULT '',
    S1PreparerPrintName nvarchar(255) NULL DEFAULT '',
    S1PreparerAddress nvarchar(255) NULL DEFAULT '',
    S1PreparerAddressStreetNameNo nvarchar(255) NULL DEFAULT '',
    S1PreparerAddressCity nvarchar(255) NULL DEFAULT '',
    S1PreparerAddressState nvarchar(255) NULL DEFAULT '',
    S1PreparerAddressZipCode nvarchar(255) NULL DEFAULT '',
    strDocumentType nvarchar(255) NULL DEFAULT '',
    S2ListADocTitleID nvarchar(255) NULL DEFAULT '',
    S2ListADocTitle nvarchar(255) NULL DEFAULT '',
    S2ListAIssuingAuthority nvarchar(255) NULL DEFAULT '',
    S2ListADocNo1 nvarchar(255) NULL DEFAULT '',
    S2ListADocTitleID2 nvarchar(255) NULL DEFAULT '',
    S2ListADocTitle2 nvarchar(255) NULL DEFAULT '',
    S2ListAIssuingAuthority2 nvarchar(255) NULL DEFAULT '',
    S2ListADocNo2 nvarchar(255) NULL DEFAULT '',
    S2ListADocTitleID3 nvarchar(255) NULL DEFAULT '',
    S2ListADocTitle3 nvarchar(255) NULL DEFAULT '',
    S2ListAIssuingAuthority3 nvarchar(255) NULL DEFAULT '',
    S2ListADocNo3 nvarchar(255) NULL DEFAULT '',
    S2ListBDocTitleID nvarchar(255) NULL DEFAULT '',
    S2ListBDocTitle nvarchar(255) NULL DEFAULT '',
    S2ListBIssuingAuthority nvarchar(255) NULL DEFAULT '',
    S2ListBDocNo nvarchar(255) NULL DEFAULT '',
    S2ListCDocTitleID nvarchar(255) NULL DEFAULT '',
    S2ListCDocTitle nvarchar(255) NULL DEFAULT '',
    S2ListCIssuingAuthority nvarchar(255) NULL DEFAULT '',
    S2ListCDocNo nvarchar(255) NULL DEFAULT '',
    S2CertificationSignature nvarchar(255) NULL DEFAULT '',
    S2CertificationPrintName nvarchar(255) NULL DEFAULT '',
    S2CertificationTitle nvarchar(255) NULL DEFAULT '',
    S2CertificationAddress nvarchar(255) NULL DEFAULT '',
    S2CertificationAddressName nvarchar(255) NULL DEFAULT '',
    S2CertificationAddressStreetNameNo nvarchar(255) NULL DEFAULT '',
    S2CertificationAddressCity nvarchar(255) NULL DEFAULT '',
    S2CertificationAddressState nvarchar(255) NULL DEFAULT '',
    S2CertificationAddressZipCode nvarchar(255) NULL DEFAULT '',
    S3NewName nvarchar(255) NULL DEFAULT '',
    S3NewNameFirst nvarchar(255) NULL DEFAULT '',
    S3NewNameMiddle nvarchar(255) NULL DEFAULT '',
    S3DocTitle nvarchar(255) NULL DEFAULT '',
    S3DocNo nvarchar(255) NULL DEFAULT '',
    S3Signature nvarchar(255) NULL DEFAULT '',
    imgDocLocation1 nvarchar(255) NULL DEFAULT '',
    imgDocLocation2 nvarchar(255) NULL DEFAULT '',
    imgDocLocation3 nvarchar(255) NULL DEFAULT '',
    imgDocLocation4 nvarchar(255) NULL DEFAULT '',
    imgDocLocation5 nvarchar(255) NULL DEFAULT '',
    imgDocReport1 nvarchar(255) NULL DEFAULT '',
    imgDocReport2 nvarchar(255) NULL DEFAULT '',
    imgDocReport3 nvarchar(255) NULL DEFAULT '',
    imgDocReport4 nvarchar(255) NULL DEFAULT '',
    imgDocReport5 nvarchar(255) NULL DEFAULT '',
    S1dtmAlienExpDate datetime NULL DEFAULT '1900-01-01',
    S1EmployeeSignatureDate datetime NULL DEFAULT '1900-01-01',
    S1dtmPreparerSignatureDate datetime NULL DEFAULT '1900-01-01',
    S2ListADocExpirationDate1 datetime NULL DEFAULT '1900-01-01',
    S2ListADocExpirationDate2 datetime NULL DEFAULT '1900-01-01',
    S2ListADocExpirationDate3 datetime NULL DEFAULT '1900-01-01',
    S2ListBDocExpirationDate datetime NULL DEFAULT '1900-01-01',
    S2ListCDocExpirationDate datetime NULL DEFAULT '1900-01-01',
    S2dtmCertificationBeganEmploymentDate datetime NULL DEFAULT '1900-01-01',
    S2dtmCertificationDate datetime NULL DEFAULT '1900-01-01',
    S3dtmDateOfRehire datetime NULL DEFAULT '1900-01-01',
    S3dtmExpirationDate datetime NULL DEFAULT '1900-01-01',
    S3SignatureDate datetime NULL DEFAULT '1900-01-01',
    CONSTRAINT PK_FormI9 PRIMARY KEY (EmployeeID)
)
GO

-- One row per employee. TotalNumberAllowance and AdditionalAmount are bound as text by FormW4.Update
-- (empty when not entered), so they are text here. Defaults as for FormI9.
CREATE TABLE FormW4 (
    EmployeeID int NOT NULL,
    MaritalStatus nvarchar(50) NULL DEFAULT '',
    LastNameDifferent nvarchar(50) NULL DEFAULT '',
    TotalNumberAllowance nvarchar(50) NULL DEFAULT '',
    AdditionalAmount nvarchar(50) NULL DEFAULT '',
    Exemption nvarchar(50) NULL DEFAULT '',
    EmployeeNameAndAddress nvarchar(255) NULL DEFAULT '',
    EmployeeOfficeCode nvarchar(255) NULL DEFAULT '',
    EIN nvarchar(255) NULL DEFAULT '',
    WorkingState nvarchar(255) NULL DEFAULT '',
    EmployeeSignatureDate datetime NULL DEFAULT '1900-01-01',
    strDependentsNumberChildren nvarchar(50) NULL DEFAULT '',
    strDependentsOther nvarchar(50) NULL DEFAULT '',
    strOtherIncome nvarchar(50) NULL DEFAULT '',
    strDeduction nvarchar(50) NULL DEFAULT '',
    strExtraWithholding nvarchar(50) NULL DEFAULT '',
    CONSTRAINT PK_FormW4 PRIMARY KEY (EmployeeID)
)
GO

-- Copy of the employee, I-9 and W-4 fields per tablet import.
CREATE TABLE EmployeeHistory (
    ID int IDENTITY(1,1) NOT NULL,
    BadgeNo nvarchar(50) NULL,
    EmployeeNo nvarchar(50) NULL,
    FirstName nvarchar(255) NULL,
    MiddleName nvarchar(255) NULL,
    LastName nvarchar(255) NULL,
    MaidenName nvarchar(255) NULL,
    Address nvarchar(255) NULL,
    City nvarchar(255) NULL,
    State nvarchar(50) NULL,
    PostalCode nvarchar(50) NULL,
    ImigrationStatus nvarchar(50) NULL,
    Gender nvarchar(50) NULL,
    SocialSecurityNo nvarchar(50) NULL,
    dtmBOD datetime NULL,
    dtmCreatedDate datetime NULL,
    EmployeeImage nvarchar(255) NULL,
    EmployeeImageReport nvarchar(255) NULL,
    EmployeeSignature nvarchar(255) NULL,
    EmployeeSignatureReport nvarchar(255) NULL,
    TandemElement nvarchar(50) NULL,
    H2A nvarchar(50) NULL,
    S1AlienNo nvarchar(50) NULL,
    S1dtmAlienExpDate datetime NULL,
    strDocumentType nvarchar(255) NULL,
    S2ListADocTitleID nvarchar(255) NULL,
    S2ListAIssuingAuthority nvarchar(255) NULL,
    S2ListADocNo1 nvarchar(255) NULL,
    S2ListADocExpirationDate1 datetime NULL,
    S2ListADocNo2 nvarchar(255) NULL,
    S2ListADocExpirationDate2 datetime NULL,
    S2ListBDocTitleID nvarchar(255) NULL,
    S2ListBIssuingAuthority nvarchar(255) NULL,
    S2ListBDocNo nvarchar(255) NULL,
    S2ListBDocExpirationDate datetime NULL,
    S2ListCDocTitleID nvarchar(255) NULL,
    S2ListCIssuingAuthority nvarchar(255) NULL,
    S2ListCDocNo nvarchar(255) NULL,
    S2ListCDocExpirationDate datetime NULL,
    imgDocLocation1 nvarchar(255) NULL,
    imgDocReport1 nvarchar(255) NULL,
    imgDocLocation2 nvarchar(255) NULL,
    imgDocReport2 nvarchar(255) NULL,
    MaritalStatus nvarchar(50) NULL,
    TotalNumberAllowance decimal(18,2) NULL,
    AdditionalAmount decimal(18,2) NULL,
    ImportID nvarchar(50) NULL,
    ImportDate datetime NULL,
    CONSTRAINT PK_EmployeeHistory PRIMARY KEY (ID)
)
GO

-- Tablet registrations. Dates are text here (as on the tablet). Exported and UploadedToBO default
-- to 0 because the lists filter on them.
CREATE TABLE EmployeesTablet (
    RowID int IDENTITY(1,1) NOT NULL,
    CreatedOn nvarchar(255) NULL,
    Exported int NULL DEFAULT 0,
    LastName nvarchar(255) NULL,
    FirstName nvarchar(255) NULL,
    MiddleName nvarchar(255) NULL,
    SS nvarchar(255) NULL,
    BadgeID nvarchar(255) NULL,
    EmpID nvarchar(255) NULL,
    Picture nvarchar(255) NULL,
    AcquireID int NULL,
    TempBadge int NULL,
    Status nvarchar(255) NULL,
    AlienID nvarchar(255) NULL,
    AlienExpire nvarchar(255) NULL,
    Gender nvarchar(255) NULL,
    Address nvarchar(255) NULL,
    City nvarchar(255) NULL,
    State nvarchar(255) NULL,
    Zip nvarchar(255) NULL,
    Document1 nvarchar(255) NULL,
    DocList1 int NULL,
    Document2 nvarchar(255) NULL,
    DocList2 int NULL,
    DocImage1 nvarchar(255) NULL,
    DocImage2 nvarchar(255) NULL,
    Maiden nvarchar(255) NULL,
    DOB nvarchar(255) NULL,
    Authority1 nvarchar(255) NULL,
    Authority2 nvarchar(255) NULL,
    DocID1 nvarchar(255) NULL,
    DocID2 nvarchar(255) NULL,
    Expire1 nvarchar(255) NULL,
    Expire2 nvarchar(255) NULL,
    H2A int NULL,
    Tandem1 nvarchar(255) NULL,
    Tandem2 nvarchar(255) NULL,
    MStatus nvarchar(255) NULL,
    Allowances nvarchar(255) NULL,
    Deductions nvarchar(255) NULL,
    Email nvarchar(255) NULL,
    Phone nvarchar(255) NULL,
    DateSort nvarchar(255) NULL,
    Signature nvarchar(255) NULL,
    strCrew nvarchar(255) NULL,
    strAptNo nvarchar(255) NULL,
    UploadedToBO int NULL DEFAULT 0,
    NewHire int NULL,
    strPDFFileName nvarchar(255) NULL,
    DateHire nvarchar(255) NULL,
    Training nvarchar(255) NULL,
    CONSTRAINT PK_EmployeesTablet PRIMARY KEY (RowID)
)
GO

-- Archived tablet rows, copied with INSERT ... SELECT without RowID; RowID numbers them anew so
-- UndoArchieveEmployee can find them.
CREATE TABLE EmployeeArchiveTablet (
    RowID int IDENTITY(1,1) NOT NULL,
    CreatedOn nvarchar(255) NULL,
    Exported int NULL DEFAULT 0,
    LastName nvarchar(255) NULL,
    FirstName nvarchar(255) NULL,
    MiddleName nvarchar(255) NULL,
    SS nvarchar(255) NULL,
    BadgeID nvarchar(255) NULL,
    EmpID nvarchar(255) NULL,
    Picture nvarchar(255) NULL,
    AcquireID int NULL,
    TempBadge int NULL,
    Status nvarchar(255) NULL,
    AlienID nvarchar(255) NULL,
    AlienExpire nvarchar(255) NULL,
    Gender nvarchar(255) NULL,
    Address nvarchar(255) NULL,
    City nvarchar(255) NULL,
    State nvarchar(255) NULL,
    Zip nvarchar(255) NULL,
    Document1 nvarchar(255) NULL,
    DocList1 int NULL,
    Document2 nvarchar(255) NULL,
    DocList2 int NULL,
    DocImage1 nvarchar(255) NULL,
    DocImage2 nvarchar(255) NULL,
    Maiden nvarchar(255) NULL,
    DOB nvarchar(255) NULL,
    Authority1 nvarchar(255) NULL,
    Authority2 nvarchar(255) NULL,
    DocID1 nvarchar(255) NULL,
    DocID2 nvarchar(255) NULL,
    Expire1 nvarchar(255) NULL,
    Expire2 nvarchar(255) NULL,
    H2A int NULL,
    Tandem1 nvarchar(255) NULL,
    Tandem2 nvarchar(255) NULL,
    MStatus nvarchar(255) NULL,
    Allowances nvarchar(255) NULL,
    Deductions nvarchar(255) NULL,
    Email nvarchar(255) NULL,
    Phone nvarchar(255) NULL,
    DateSort nvarchar(255) NULL,
    Signature nvarchar(255) NULL,
    strCrew nvarchar(255) NULL,
    strAptNo nvarchar(255) NULL,
    UploadedToBO int NULL DEFAULT 0,
    NewHire int NULL,
    strPDFFileName nvarchar(255) NULL,
    DateHire nvarchar(255) NULL,
    Training nvarchar(255) NULL,
    CONSTRAINT PK_EmployeeArchiveTablet PRIMARY KEY (RowID)
)
GO

CREATE TABLE EmployeeComments (
    ID int IDENTITY(1,1) NOT NULL,
    EmployeeID int NULL,
    Comments nvarchar(max) NULL,
    dtmDate datetime NULL,
    CONSTRAINT PK_EmployeeComments PRIMARY KEY (ID)
)
GO

CREATE TABLE EmployeeTraining (
    ID int IDENTITY(1,1) NOT NULL,
    EmployeeID int NULL,
    TaskGroupID nvarchar(50) NULL,
    TrainerID nvarchar(50) NULL,
    dtmBeginDate datetime NULL,
    dtmExpiredDate datetime NULL,
    CONSTRAINT PK_EmployeeTraining PRIMARY KEY (ID)
)
GO

CREATE TABLE EmployeePrintBadgeHistory (
    ID int IDENTITY(1,1) NOT NULL,
    EmployeeID int NULL,
    Username nvarchar(100) NULL,
    EmployeeNo nvarchar(50) NULL,
    BadgeNo nvarchar(50) NULL,
    EmployeeName nvarchar(255) NULL,
    dtmDate datetime NULL,
    CONSTRAINT PK_EmployeePrintBadgeHistory PRIMARY KEY (ID)
)
GO

-- Keyed by the employee number that frmEmployeeEvdaTor.RunBiometric passes.
CREATE TABLE EmployeeFaceTemplates (
    EmployeeID nvarchar(100) NOT NULL,
    TemplateData varbinary(max) NULL,
    CONSTRAINT PK_EmployeeFaceTemplates PRIMARY KEY (EmployeeID)
)
GO

CREATE TABLE AuditTrailHistory (
    ID int IDENTITY(1,1) NOT NULL,
    dtmDate datetime NULL,
    Username nvarchar(100) NULL,
    strForm nvarchar(255) NULL,
    strSubForm nvarchar(255) NULL,
    strAction nvarchar(255) NULL,
    strField nvarchar(255) NULL,
    strID nvarchar(255) NULL,
    strOldValue nvarchar(max) NULL,
    strNewValue nvarchar(max) NULL,
    strDescription nvarchar(max) NULL,
    CONSTRAINT PK_AuditTrailHistory PRIMARY KEY (ID)
)
GO

-- Per-user list of the employees picked for printing.
CREATE TABLE RptBadge (
    ID int NOT NULL,
    Username nvarchar(100) NOT NULL,
    CONSTRAINT PK_RptBadge PRIMARY KEY (ID, Username)
)
GO

CREATE TABLE RptFormI9 (
    ID int NOT NULL,
    Username nvarchar(100) NOT NULL,
    CONSTRAINT PK_RptFormI9 PRIMARY KEY (ID, Username)
)
GO

CREATE TABLE RptFormW4 (
    ID int NOT NULL,
    Username nvarchar(100) NOT NULL,
    CONSTRAINT PK_RptFormW4 PRIMARY KEY (ID, Username)
)
GO

-- Single row, updated without WHERE, never inserted by the program.
CREATE TABLE CompanyInformation (
    CompanyName nvarchar(255) NULL,
    ExportToDatatrackPath nvarchar(255) NULL,
    ExportToPDF nvarchar(255) NULL,
    ExportToBadgeOnline nvarchar(255) NULL,
    ExportToDatatech nvarchar(255) NULL,
    ExportToFamousPath nvarchar(255) NULL,
    ExportToExcel nvarchar(255) NULL,
    ImportEmployeePath nvarchar(255) NULL,
    CompanyLogo nvarchar(255) NULL,
    CompanyLogoImage nvarchar(255) NULL,
    UseCompanyNameInReport nvarchar(255) NULL,
    strYear nvarchar(255) NULL,
    strTopLeftColumnType nvarchar(255) NULL,
    strCrew nvarchar(255) NULL,
    strPhoneNo nvarchar(255) NULL,
    strDescription nvarchar(255) NULL,
    strJob nvarchar(255) NULL,
    ReportID nvarchar(255) NULL,
    PasswordAccess nvarchar(255) NULL,
    LogImportCount int NULL
)
GO

-- Single row, updated without WHERE, never inserted by the program.
CREATE TABLE SettingParameter (
    bolUseSession bit NULL,
    bitParam1 bit NULL,
    bitParam2 bit NULL,
    bitParam3 bit NULL,
    bolBadgeTabLast bit NULL,
    bolShowDataFromAllCompany bit NULL,
    bolDefaultTranslator bit NULL,
    bolNaForSection3 bit NULL,
    bolHidePrintMultiBadge bit NULL,
    bolEmployeeNoOnForms bit NULL,
    bolDontAutoCreateMrg bit NULL,
    bolCreateMrgOnSave bit NULL,
    bolInactiveSSNValidation bit NULL,
    bolNotUseNAForSection2 bit NULL,
    bolInactiveMaritalStatusValidation bit NULL,
    bolUseBlankForSection3 bit NULL,
    bolUseFarm bit NULL,
    bolRemoveStateCode bit NULL,
    bolSupervisor bit NULL,
    bolTempWorker bit NULL,
    bolDisableEnglishPacket bit NULL,
    bolDisableSpanishPacket bit NULL,
    bolNotUseNAForSection1 bit NULL,
    bolUsePreparerAsDefault bit NULL,
    bolBlankOnSection1No3 bit NULL,
    bolBlankOnSection1No1No2 bit NULL,
    intSessionLimit int NULL,
    intParam1 int NULL,
    intParam2 int NULL,
    intParam3 int NULL,
    monParam1 decimal(18,2) NULL,
    monParam2 decimal(18,2) NULL,
    monParam3 decimal(18,2) NULL,
    dtmParam1 datetime NULL,
    dtmParam2 datetime NULL,
    dtmParam3 datetime NULL,
    dtmParam4 datetime NULL,
    strParam1 nvarchar(255) NULL,
    strParam2 nvarchar(255) NULL,
    strParam3 nvarchar(255) NULL,
    strParam4 nvarchar(255) NULL,
    strParam5 nvarchar(255) NULL,
    strDirectoryOnServer nvarchar(255) NULL,
    strDirectoryArchieveOnServer nvarchar(255) NULL,
    strPrinterBadge nvarchar(255) NULL,
    strPrinterDocument nvarchar(255) NULL,
    strFTPServer nvarchar(255) NULL,
    strFTPLogin nvarchar(255) NULL,
    strFTPPassword nvarchar(255) NULL,
    strDefaultWebcamResolution nvarchar(255) NULL
)
GO

-- Single row: the employer and 25 preparer slots (first slot without a number, then 2 to 25).
CREATE TABLE SettingPreparerAndEmployer (
    PreparerUseInReport bit NULL,
    EmployerUseInReport bit NULL,
    EmployerPrintName nvarchar(255) NULL,
    EmployerPrintNameFirst nvarchar(255) NULL,
    EmployerPrintTitle nvarchar(255) NULL,
    EmployerSignature nvarchar(255) NULL,
    EmployerSignatureReport nvarchar(255) NULL,
    EmployerBusinessOrganizationName nvarchar(255) NULL,
    EmployerStreetNameAndNo nvarchar(255) NULL,
    EmployerCity nvarchar(255) NULL,
    EmployerState nvarchar(255) NULL,
    EmployerZipCode nvarchar(255) NULL,
    EmployerOfficeCode nvarchar(255) NULL,
    EmployerIdentificationNumber nvarchar(255) NULL,
    PreparerPrintTitle nvarchar(255) NULL,
    PreparerPrintName nvarchar(255) NULL,
    PreparerPrintNameFirst nvarchar(255) NULL,
    PreparerStreetNameAndNo nvarchar(255) NULL,
    PreparerCity nvarchar(255) NULL,
    PreparerState nvarchar(255) NULL,
    PreparerZipCode nvarchar(255) NULL,
    PreparerSignature nvarchar(255) NULL,
    PreparerSignatureReport nvarchar(255) NULL,
    PreparerPrintTitle2 nvarchar(255) NULL,
    PreparerPrintName2 nvarchar(255) NULL,
    PreparerPrintNameFirst2 nvarchar(255) NULL,
    PreparerStreetNameAndNo2 nvarchar(255) NULL,
    PreparerCity2 nvarchar(255) NULL,
    PreparerState2 nvarchar(255) NULL,
    PreparerZipCode2 nvarchar(255) NULL,
    PreparerSignature2 nvarchar(255) NULL,
    PreparerSignatureReport2 nvarchar(255) NULL,
    PreparerPrintTitle3 nvarchar(255) NULL,
    PreparerPrintName3 nvarchar(255) NULL,
    PreparerPrintNameFirst3 nvarchar(255) NULL,
    PreparerStreetNameAndNo3 nvarchar(255) NULL,
    PreparerCity3 nvarchar(255) NULL,
    PreparerState3 nvarchar(255) NULL,
    PreparerZipCode3 nvarchar(255) NULL,
    PreparerSignature3 nvarchar(255) NULL,
    PreparerSignatureReport3 nvarchar(255) NULL,
    PreparerPrintTitle4 nvarchar(255) NULL,
    PreparerPrintName4 nvarchar(255) NULL,
    PreparerPrintNameFirst4 nvarchar(255) NULL,
    PreparerStreetNameAndNo4 nvarchar(255) NULL,
    PreparerCity4 nvarchar(255) NULL,
    PreparerState4 nvarchar(255) NULL,
    PreparerZipCode4 nvarchar(255) NULL,
    PreparerSignature4 nvarchar(255) NULL,
    PreparerSignatureReport4 nvarchar(255) NULL,
    PreparerPrintTitle5 nvarchar(255) NULL,
    PreparerPrintName5 nvarchar(255) NULL,
    PreparerPrintNameFirst5 nvarchar(255) NULL,
    PreparerStreetNameAndNo5 nvarchar(255) NULL,
    PreparerCity5 nvarchar(255) NULL,
    PreparerState5 nvarchar(255) NULL,
    PreparerZipCode5 nvarchar(255) NULL,
    PreparerSignature5 nvarchar(255) NULL,
    PreparerSignatureReport5 nvarchar(255) NULL,
    PreparerPrintTitle6 nvarchar(255) NULL,
    PreparerPrintName6 nvarchar(255) NULL,
    PreparerPrintNameFirst6 nvarchar(255) NULL,
    PreparerStreetNameAndNo6 nvarchar(255) NULL,
    PreparerCity6 nvarchar(255) NULL,
    PreparerState6 nvarchar(255) NULL,
    PreparerZipCode6 nvarchar(255) NULL,
    PreparerSignature6 nvarchar(255) NULL,
    PreparerSignatureReport6 nvarchar(255) NULL,
    PreparerPrintTitle7 nvarchar(255) NULL,
    PreparerPrintName7 nvarchar(255) NULL,
    PreparerPrintNameFirst7 nvarchar(255) NULL,
    PreparerStreetNameAndNo7 nvarchar(255) NULL,
    PreparerCity7 nvarchar(255) NULL,
    PreparerState7 nvarchar(255) NULL,
    PreparerZipCode7 nvarchar(255) NULL,
    PreparerSignature7 nvarchar(255) NULL,
    PreparerSignatureReport7 nvarchar(255) NULL,
    PreparerPrintTitle8 nvarchar(255) NULL,
    PreparerPrintName8 nvarchar(255) NULL,
    PreparerPrintNameFirst8 nvarchar(255) NULL,
    PreparerStreetNameAndNo8 nvarchar(255) NULL,
    PreparerCity8 nvarchar(255) NULL,
    PreparerState8 nvarchar(255) NULL,
    PreparerZipCode8 nvarchar(255) NULL,
    PreparerSignature8 nvarchar(255) NULL,
    PreparerSignatureReport8 nvarchar(255) NULL,
    PreparerPrintTitle9 nvarchar(255) NULL,
    PreparerPrintName9 nvarchar(255) NULL,
    PreparerPrintNameFirst9 nvarchar(255) NULL,
    PreparerStreetNameAndNo9 nvarchar(255) NULL,
    PreparerCity9 nvarchar(255) NULL,
    PreparerState9 nvarchar(255) NULL,
    PreparerZipCode9 nvarchar(255) NULL,
    PreparerSignature9 nvarchar(255) NULL,
    PreparerSignatureReport9 nvarchar(255) NULL,
    PreparerPrintTitle10 nvarchar(255) NULL,
    PreparerPrintName10 nvarchar(255) NULL,
    PreparerPrintNameFirst10 nvarchar(255) NULL,
    PreparerStreetNameAndNo10 nvarchar(255) NULL,
    PreparerCity10 nvarchar(255) NULL,
    PreparerState10 nvarchar(255) NULL,
    PreparerZipCode10 nvarchar(255) NULL,
    PreparerSignature10 nvarchar(255) NULL,
    PreparerSignatureReport10 nvarchar(255) NULL,
    PreparerPrintTitle11 nvarchar(255) NULL,
    PreparerPrintName11 nvarchar(255) NULL,
    PreparerPrintNameFirst11 nvarchar(255) NULL,
    PreparerStreetNameAndNo11 nvarchar(255) NULL,
    PreparerCity11 nvarchar(255) NULL,
    PreparerState11 nvarchar(255) NULL,
    PreparerZipCode11 nvarchar(255) NULL,
    PreparerSignature11 nvarchar(255) NULL,
    PreparerSignatureReport11 nvarchar(255) NULL,
    PreparerPrintTitle12 nvarchar(255) NULL,
    PreparerPrintName12 nvarchar(255) NULL,
    PreparerPrintNameFirst12 nvarchar(255) NULL,
    PreparerStreetNameAndNo12 nvarchar(255) NULL,
    PreparerCity12 nvarchar(255) NULL,
    PreparerState12 nvarchar(255) NULL,
    PreparerZipCode12 nvarchar(255) NULL,
    PreparerSignature12 nvarchar(255) NULL,
    PreparerSignatureReport12 nvarchar(255) NULL,
    PreparerPrintTitle13 nvarchar(255) NULL,
    PreparerPrintName13 nvarchar(255) NULL,
    PreparerPrintNameFirst13 nvarchar(255) NULL,
    PreparerStreetNameAndNo13 nvarchar(255) NULL,
    PreparerCity13 nvarchar(255) NULL,
    PreparerState13 nvarchar(255) NULL,
    PreparerZipCode13 nvarchar(255) NULL,
    PreparerSignature13 nvarchar(255) NULL,
    PreparerSignatureReport13 nvarchar(255) NULL,
    PreparerPrintTitle14 nvarchar(255) NULL,
    PreparerPrintName14 nvarchar(255) NULL,
    PreparerPrintNameFirst14 nvarchar(255) NULL,
    PreparerStreetNameAndNo14 nvarchar(255) NULL,
    PreparerCity14 nvarchar(255) NULL,
    PreparerState14 nvarchar(255) NULL,
    PreparerZipCode14 nvarchar(255) NULL,
    PreparerSignature14 nvarchar(255) NULL,
    PreparerSignatureReport14 nvarchar(255) NULL,
    PreparerPrintTitle15 nvarchar(255) NULL,
    PreparerPrintName15 nvarchar(255) NULL,
    PreparerPrintNameFirst15 nvarchar(255) NULL,
    PreparerStreetNameAndNo15 nvarchar(255) NULL,
    PreparerCity15 nvarchar(255) NULL,
    PreparerState15 nvarchar(255) NULL,
    PreparerZipCode15 nvarchar(255) NULL,
    PreparerSignature15 nvarchar(255) NULL,
    PreparerSignatureReport15 nvarchar(255) NULL,
    PreparerPrintTitle16 nvarchar(255) NULL,
    PreparerPrintName16 nvarchar(255) NULL,
    PreparerPrintNameFirst16 nvarchar(255) NULL,
    PreparerStreetNameAndNo16 nvarchar(255) NULL,
    PreparerCity16 nvarchar(255) NULL,
    PreparerState16 nvarchar(255) NULL,
    PreparerZipCode16 nvarchar(255) NULL,
    PreparerSignature16 nvarchar(255) NULL,
    PreparerSignatureReport16 nvarchar(255) NULL,
    PreparerPrintTitle17 nvarchar(255) NULL,
    PreparerPrintName17 nvarchar(255) NULL,
    PreparerPrintNameFirst17 nvarchar(255) NULL,
    PreparerStreetNameAndNo17 nvarchar(255) NULL,
    PreparerCity17 nvarchar(255) NULL,
    PreparerState17 nvarchar(255) NULL,
    PreparerZipCode17 nvarchar(255) NULL,
    PreparerSignature17 nvarchar(255) NULL,
    PreparerSignatureReport17 nvarchar(255) NULL,
    PreparerPrintTitle18 nvarchar(255) NULL,
    PreparerPrintName18 nvarchar(255) NULL,
    PreparerPrintNameFirst18 nvarchar(255) NULL,
    PreparerStreetNameAndNo18 nvarchar(255) NULL,
    PreparerCity18 nvarchar(255) NULL,
    PreparerState18 nvarchar(255) NULL,
    PreparerZipCode18 nvarchar(255) NULL,
    PreparerSignature18 nvarchar(255) NULL,
    PreparerSignatureReport18 nvarchar(255) NULL,
    PreparerPrintTitle19 nvarchar(255) NULL,
    PreparerPrintName19 nvarchar(255) NULL,
    PreparerPrintNameFirst19 nvarchar(255) NULL,
    PreparerStreetNameAndNo19 nvarchar(255) NULL,
    PreparerCity19 nvarchar(255) NULL,
    PreparerState19 nvarchar(255) NULL,
    PreparerZipCode19 nvarchar(255) NULL,
    PreparerSignature19 nvarchar(255) NULL,
    PreparerSignatureReport19 nvarchar(255) NULL,
    PreparerPrintTitle20 nvarchar(255) NULL,
    PreparerPrintName20 nvarchar(255) NULL,
    PreparerPrintNameFirst20 nvarchar(255) NULL,
    PreparerStreetNameAndNo20 nvarchar(255) NULL,
    PreparerCity20 nvarchar(255) NULL,
    PreparerState20 nvarchar(255) NULL,
    PreparerZipCode20 nvarchar(255) NULL,
    PreparerSignature20 nvarchar(255) NULL,
    PreparerSignatureReport20 nvarchar(255) NULL,
    PreparerPrintTitle21 nvarchar(255) NULL,
    PreparerPrintName21 nvarchar(255) NULL,
    PreparerPrintNameFirst21 nvarchar(255) NULL,
    PreparerStreetNameAndNo21 nvarchar(255) NULL,
    PreparerCity21 nvarchar(255) NULL,
    PreparerState21 nvarchar(255) NULL,
    PreparerZipCode21 nvarchar(255) NULL,
    PreparerSignature21 nvarchar(255) NULL,
    PreparerSignatureReport21 nvarchar(255) NULL,
    PreparerPrintTitle22 nvarchar(255) NULL,
    PreparerPrintName22 nvarchar(255) NULL,
    PreparerPrintNameFirst22 nvarchar(255) NULL,
    PreparerStreetNameAndNo22 nvarchar(255) NULL,
    PreparerCity22 nvarchar(255) NULL,
    PreparerState22 nvarchar(255) NULL,
    PreparerZipCode22 nvarchar(255) NULL,
    PreparerSignature22 nvarchar(255) NULL,
    PreparerSignatureReport22 nvarchar(255) NULL,
    PreparerPrintTitle23 nvarchar(255) NULL,
    PreparerPrintName23 nvarchar(255) NULL,
    PreparerPrintNameFirst23 nvarchar(255) NULL,
    PreparerStreetNameAndNo23 nvarchar(255) NULL,
    PreparerCity23 nvarchar(255) NULL,
    PreparerState23 nvarchar(255) NULL,
    PreparerZipCode23 nvarchar(255) NULL,
    PreparerSignature23 nvarchar(255) NULL,
    PreparerSignatureReport23 nvarchar(255) NULL,
    PreparerPrintTitle24 nvarchar(255) NULL,
    PreparerPrintName24 nvarchar(255) NULL,
    PreparerPrintNameFirst24 nvarchar(255) NULL,
    PreparerStreetNameAndNo24 nvarchar(255) NULL,
    PreparerCity24 nvarchar(255) NULL,
    PreparerState24 nvarchar(255) NULL,
    PreparerZipCode24 nvarchar(255) NULL,
    PreparerSignature24 nvarchar(255) NULL,
    PreparerSignatureReport24 nvarchar(255) NULL,
    PreparerPrintTitle25 nvarchar(255) NULL,
    PreparerPrintName25 nvarchar(255) NULL,
    PreparerPrintNameFirst25 nvarchar(255) NULL,
    PreparerStreetNameAndNo25 nvarchar(255) NULL,
    PreparerCity25 nvarchar(255) NULL,
    PreparerState25 nvarchar(255) NULL,
    PreparerZipCode25 nvarchar(255) NULL,
    PreparerSignature25 nvarchar(255) NULL,
    PreparerSignatureReport25 nvarchar(255) NULL
)
GO

-- Single row, updated without WHERE, never inserted by the program.
CREATE TABLE Setup (
    intArchiveDays int NULL,
    bolIncludeI9 bit NULL,
    strOnlineFolder nvarchar(255) NULL,
    str1 nvarchar(255) NULL,
    str2 nvarchar(255) NULL,
    str3 nvarchar(255) NULL,
    str4 nvarchar(255) NULL,
    str5 nvarchar(255) NULL,
    strCompanyNameOnline nvarchar(255) NULL,
    strOpenPDFAfterSave nvarchar(255) NULL,
    strDefaultPDFDoc nvarchar(255) NULL,
    strHideH2A nvarchar(255) NULL,
    strAllowDuplicateSSNo nvarchar(255) NULL,
    strServer nvarchar(255) NULL,
    strUsername nvarchar(255) NULL,
    strPassword nvarchar(255) NULL
)
GO

-- Single row of update stamps (yyyy-MM-dd HH:mm:ss as text); MsOptions.Options adds it when missing.
CREATE TABLE MsOptions (
    dtmLastUpdate nvarchar(50) NULL,
    dtmLastUpdateExe nvarchar(50) NULL
)
GO

-- Exactly two columns in this order: Setup.InsertOverrideList inserts without a column list.
CREATE TABLE OverrideList (
    LinkCode nvarchar(100) NULL,
    OverrideValue nvarchar(255) NULL
)
GO

CREATE TABLE SetupField (
    strID nvarchar(100) NOT NULL,
    strDescription nvarchar(255) NULL,
    strValue nvarchar(255) NULL,
    CONSTRAINT PK_SetupField PRIMARY KEY (strID)
)
GO

CREATE TABLE SettingExport (
    intID int NOT NULL,
    strDesc nvarchar(255) NULL,
    intOrder int NULL,
    visible int NULL,
    CONSTRAINT PK_SettingExport PRIMARY KEY (intID)
)
GO

-- Password = lowercase hex MD5 of the trimmed, upper-cased password. Profile "1" = administrator.
CREATE TABLE MsUser (
    Username nvarchar(100) NOT NULL,
    Password nvarchar(50) NULL,
    Profile nvarchar(50) NULL,
    UserGroup nvarchar(100) NULL,
    strModuleID nvarchar(50) NULL,
    strCompanyName nvarchar(255) NULL,
    strPreparerDefault nvarchar(50) NULL,
    strState nvarchar(50) NULL,
    strDefaultDate nvarchar(50) NULL,
    bolUseFarm bit NULL,
    bolUseTranslator bit NULL,
    CONSTRAINT PK_MsUser PRIMARY KEY (Username)
)
GO

CREATE TABLE MsUserAccess (
    Username nvarchar(100) NOT NULL,
    bolInsert bit NULL,
    bolUpdate bit NULL,
    bolDelete bit NULL,
    bolPrintBadge bit NULL,
    bolReprintBadge bit NULL,
    bolMakeActive bit NULL,
    bolTabBadgeEntry bit NULL,
    bolTabEmployeeInformation bit NULL,
    bolTabI9 bit NULL,
    bolTabW4 bit NULL,
    bolTabComments bit NULL,
    bolTabTraining bit NULL,
    bolTabPrintBadgeHistory bit NULL,
    CONSTRAINT PK_MsUserAccess PRIMARY KEY (Username)
)
GO

CREATE TABLE MsUserGroup (
    UserGroup nvarchar(100) NOT NULL,
    CONSTRAINT PK_MsUserGroup PRIMARY KEY (UserGroup)
)
GO

CREATE TABLE MsUserModule (
    strModuleID nvarchar(50) NOT NULL,
    strModuleName nvarchar(255) NULL,
    CONSTRAINT PK_MsUserModule PRIMARY KEY (strModuleID)
)
GO

CREATE TABLE GroupAccess (
    GroupAccess nvarchar(100) NOT NULL,
    FormID nvarchar(100) NOT NULL,
    strModuleID nvarchar(50) NOT NULL,
    strView bit NULL,
    strInsert bit NULL,
    strUpdate bit NULL,
    strDelete bit NULL,
    strPrint bit NULL,
    CONSTRAINT PK_GroupAccess PRIMARY KEY (GroupAccess, FormID, strModuleID)
)
GO

-- The form keys frmGroupAccess lists; strModuleID may list several modules (matched with LIKE).
CREATE TABLE ListForm (
    FormName nvarchar(100) NOT NULL,
    FormAction nvarchar(255) NULL,
    strModuleID nvarchar(50) NOT NULL,
    CONSTRAINT PK_ListForm PRIMARY KEY (FormName, strModuleID)
)
GO

CREATE TABLE MainMenuAccess (
    strModuleID nvarchar(50) NOT NULL,
    bolBadgeEntry bit NULL,
    bolFormI9 bit NULL,
    bolFormW4 bit NULL,
    bolSetting bit NULL,
    bolDelimitedExport bit NULL,
    bolSettingBadge bit NULL,
    bolExportToDT bit NULL,
    bolExportToFamousSoftware bit NULL,
    bolExportToPDF bit NULL,
    bolExportToBadgeOnline bit NULL,
    bolReportTemplate bit NULL,
    bolNewHire bit NULL,
    bolCrew bit NULL,
    bolTaskGroup bit NULL,
    bolTrainer bit NULL,
    bolPosition bit NULL,
    bolAuditTrail bit NULL,
    bolCompanyName bit NULL,
    CONSTRAINT PK_MainMenuAccess PRIMARY KEY (strModuleID)
)
GO

CREATE TABLE MsCompanyName (
    ID int IDENTITY(1,1) NOT NULL,
    strCompanyName nvarchar(255) NULL,
    strExportToDatatrackPath nvarchar(255) NULL,
    strState nvarchar(255) NULL,
    Code nvarchar(255) NULL,
    strReportTemplateID nvarchar(255) NULL,
    strCompanyNameInReport nvarchar(255) NULL,
    strEmployerNameAddress nvarchar(255) NULL,
    strEmployerEIN nvarchar(255) NULL,
    strEmployerName nvarchar(255) NULL,
    strEmployerCity nvarchar(255) NULL,
    strEmployerState nvarchar(255) NULL,
    strEmployerZipCode nvarchar(255) NULL,
    CONSTRAINT PK_MsCompanyName PRIMARY KEY (ID)
)
GO

CREATE TABLE MsCrew (
    strCrew nvarchar(100) NOT NULL,
    strDescription nvarchar(255) NULL,
    CONSTRAINT PK_MsCrew PRIMARY KEY (strCrew)
)
GO

CREATE TABLE MsEmployer (
    ID int IDENTITY(1,1) NOT NULL,
    strDescription nvarchar(255) NULL,
    EmployerPrintName nvarchar(255) NULL,
    EmployerPrintNameFirst nvarchar(255) NULL,
    EmployerPrintTitle nvarchar(255) NULL,
    EmployerSignature nvarchar(255) NULL,
    EmployerSignatureReport nvarchar(255) NULL,
    EmployerBusinessOrganizationName nvarchar(255) NULL,
    EmployerStreetNameAndNo nvarchar(255) NULL,
    EmployerCity nvarchar(255) NULL,
    EmployerState nvarchar(255) NULL,
    EmployerZipCode nvarchar(255) NULL,
    EmployerOfficeCode nvarchar(255) NULL,
    EmployerIdentificationNumber nvarchar(255) NULL,
    strBadgeRange nvarchar(255) NULL,
    bolUseFarmInI9Page1 bit NULL,
    strNewHireEnglishFilename nvarchar(255) NULL,
    strNewHireSpanishFilename nvarchar(255) NULL,
    CONSTRAINT PK_MsEmployer PRIMARY KEY (ID)
)
GO

CREATE TABLE MsFarm (
    ID int IDENTITY(1,1) NOT NULL,
    strFarm nvarchar(255) NULL,
    strLocation nvarchar(255) NULL,
    strPhoneNo nvarchar(255) NULL,
    strBadgeRange nvarchar(255) NULL,
    strNewHireEnglishFilename nvarchar(255) NULL,
    strNewHireSpanishFilename nvarchar(255) NULL,
    strCity nvarchar(255) NULL,
    strState nvarchar(255) NULL,
    strZipCode nvarchar(255) NULL,
    CONSTRAINT PK_MsFarm PRIMARY KEY (ID)
)
GO

CREATE TABLE MsTrainingTaskGroup (
    ID int IDENTITY(1,1) NOT NULL,
    strTaskGroup nvarchar(255) NULL,
    CONSTRAINT PK_MsTrainingTaskGroup PRIMARY KEY (ID)
)
GO

CREATE TABLE MsTrainingTrainer (
    ID int IDENTITY(1,1) NOT NULL,
    strTrainer nvarchar(255) NULL,
    CONSTRAINT PK_MsTrainingTrainer PRIMARY KEY (ID)
)
GO

-- intNo is text: the code binds it as text, compares it with '' and with the title columns of FormI9.
CREATE TABLE MsDocumentTitle (
    intNo nvarchar(50) NOT NULL,
    strType nvarchar(50) NULL,
    strTitle nvarchar(255) NULL,
    CONSTRAINT PK_MsDocumentTitle PRIMARY KEY (intNo)
)
GO

-- Exactly one column: GetDataTableForCombo unions it with a one-column row.
CREATE TABLE MsIssuingAuthority (
    strIssuingAuthority nvarchar(100) NOT NULL,
    CONSTRAINT PK_MsIssuingAuthority PRIMARY KEY (strIssuingAuthority)
)
GO

CREATE TABLE MsState (
    strState nvarchar(255) NULL,
    strAbbreviation nvarchar(50) NOT NULL,
    strCountry nvarchar(50) NULL,
    CONSTRAINT PK_MsState PRIMARY KEY (strAbbreviation)
)
GO

-- Exactly these two columns in this order: GetDataTableForCombo unions SELECT * with a two-column row.
CREATE TABLE MsCountry (
    CountryCode nvarchar(50) NOT NULL,
    CountryName nvarchar(255) NULL,
    CONSTRAINT PK_MsCountry PRIMARY KEY (CountryCode)
)
GO

CREATE TABLE MsPosition (
    ID nvarchar(100) NOT NULL,
    Positions nvarchar(255) NULL,
    Code nvarchar(50) NULL,
    Tandem nvarchar(50) NULL,
    CONSTRAINT PK_MsPosition PRIMARY KEY (ID)
)
GO

CREATE TABLE MsTemplateReport (
    strID nvarchar(50) NOT NULL,
    strName nvarchar(255) NULL,
    strDescription nvarchar(255) NULL,
    strUrlImage nvarchar(255) NULL,
    CONSTRAINT PK_MsTemplateReport PRIMARY KEY (strID)
)
GO

-- One row per executed script line; the lines of one run share ImportScriptID.
CREATE TABLE ImportScriptHistory (
    ImportScriptID int NULL,
    ImportScriptDate datetime NULL,
    UserID nvarchar(100) NULL,
    Query nvarchar(max) NULL
)
GO

CREATE TABLE LogImport (
    ImportID nvarchar(50) NULL,
    BadgeNo nvarchar(50) NULL,
    ErrorMessage nvarchar(max) NULL,
    dtmDate datetime NULL
)
GO

CREATE TABLE ErrorMessage (
    BadgeNo nvarchar(50) NULL,
    EmployeeNo nvarchar(50) NULL,
    FirstName nvarchar(255) NULL,
    MiddleName nvarchar(255) NULL,
    LastName nvarchar(255) NULL,
    Message nvarchar(max) NULL
)
GO

CREATE TABLE SuccessMessage (
    BadgeNo nvarchar(50) NULL,
    EmployeeNo nvarchar(50) NULL,
    FirstName nvarchar(255) NULL,
    MiddleName nvarchar(255) NULL,
    LastName nvarchar(255) NULL,
    Message nvarchar(max) NULL
)
GO

CREATE TABLE QuestionaireQuestion (
    ItemID nvarchar(100) NOT NULL,
    EnglishText nvarchar(max) NULL,
    SpanishText nvarchar(max) NULL,
    OrderNo int NULL,
    DataType int NULL,
    strGroup int NULL,
    CONSTRAINT PK_QuestionaireQuestion PRIMARY KEY (ItemID)
)
GO

CREATE TABLE QuestionaireAnswer (
    BadgeID nvarchar(100) NOT NULL,
    ItemID nvarchar(100) NOT NULL,
    Answer nvarchar(max) NULL,
    CONSTRAINT PK_QuestionaireAnswer PRIMARY KEY (BadgeID, ItemID)
)
GO

-- The custom-document tables of the tablet; on this server only EmployeesTablet.DeleteAllData
-- clears them.
CREATE TABLE DocDetails (
    ItemCode nvarchar(100) NOT NULL,
    ItemOrder int NULL,
    ItemTextEn nvarchar(max) NULL,
    ItemTextSp nvarchar(max) NULL,
    ItemType int NULL,
    DocLink nvarchar(255) NULL,
    ListID nvarchar(50) NULL,
    DocField nvarchar(255) NULL,
    DocCode nvarchar(50) NULL,
    CONSTRAINT PK_DocDetails PRIMARY KEY (ItemCode)
)
GO

CREATE TABLE EmpDocAnswers (
    BadgeID nvarchar(100) NOT NULL,
    ItemCode nvarchar(100) NOT NULL,
    Answer nvarchar(max) NULL,
    CONSTRAINT PK_EmpDocAnswers PRIMARY KEY (BadgeID, ItemCode)
)
GO

CREATE TABLE EmpDocAnswersArchive (
    BadgeID nvarchar(100) NULL,
    ItemCode nvarchar(100) NULL,
    Answer nvarchar(max) NULL
)
GO

-- ---------------------------------------------------------------------------------------------
-- Rows the program needs to start and log in
-- ---------------------------------------------------------------------------------------------

-- ReportID 2 = badge layout xrBadgeTemplate2. PasswordAccess (unlocks employee data) = admin.
-- Export/import folders relative to the current directory ("./" so Mono resolves them).
INSERT INTO CompanyInformation (CompanyName, ExportToDatatrackPath, ExportToPDF, ExportToBadgeOnline, ExportToDatatech, ExportToFamousPath, ExportToExcel, ImportEmployeePath, CompanyLogo, CompanyLogoImage, UseCompanyNameInReport, strYear, strTopLeftColumnType, strCrew, strPhoneNo, strDescription, strJob, ReportID, PasswordAccess, LogImportCount)
VALUES ('Company', './Export/Datatrack', './Export/PDF', './Export/BadgeOnline', './Export/Datatech', './Export/Famous', './Export/Excel', './Import', '', '', '1', '', '1', '', '', '', '', '2', 'admin', 0)
GO

-- No session timeout (bolUseSession 0; intSessionLimit 30 minutes when it is turned on).
INSERT INTO SettingParameter (bolUseSession, bitParam1, bitParam2, bitParam3, bolBadgeTabLast, bolShowDataFromAllCompany, bolDefaultTranslator, bolNaForSection3, bolHidePrintMultiBadge, bolEmployeeNoOnForms, bolDontAutoCreateMrg, bolCreateMrgOnSave, bolInactiveSSNValidation, bolNotUseNAForSection2, bolInactiveMaritalStatusValidation, bolUseBlankForSection3, bolUseFarm, bolRemoveStateCode, bolSupervisor, bolTempWorker, bolDisableEnglishPacket, bolDisableSpanishPacket, bolNotUseNAForSection1, bolUsePreparerAsDefault, bolBlankOnSection1No3, bolBlankOnSection1No1No2, intSessionLimit, intParam1, intParam2, intParam3, monParam1, monParam2, monParam3, strParam1, strParam2, strParam3, strParam4, strParam5, strDirectoryOnServer, strDirectoryArchieveOnServer, strPrinterBadge, strPrinterDocument, strFTPServer, strFTPLogin, strFTPPassword, strDefaultWebcamResolution)
VALUES (0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 30, 0, 0, 0, 0, 0, 0, '', 'importemp.dat', '', '', '', '', '', '', '', '', '', '', '')
GO

INSERT INTO SettingPreparerAndEmployer (
    PreparerUseInReport, EmployerUseInReport, EmployerPrintName, EmployerPrintNameFirst, EmployerPrintTitle, EmployerSignature,
    EmployerSignatureReport, EmployerBusinessOrganizationName, EmployerStreetNameAndNo, EmployerCity, EmployerState, EmployerZipCode,
    EmployerOfficeCode, EmployerIdentificationNumber, PreparerPrintTitle, PreparerPrintName, PreparerPrintNameFirst, PreparerStreetNameAndNo,
    PreparerCity, PreparerState, PreparerZipCode, PreparerSignature, PreparerSignatureReport, PreparerPrintTitle2,
    PreparerPrintName2, PreparerPrintNameFirst2, PreparerStreetNameAndNo2, PreparerCity2, PreparerState2, PreparerZipCode2,
    PreparerSignature2, PreparerSignatureReport2, PreparerPrintTitle3, PreparerPrintName3, PreparerPrintNameFirst3, PreparerStreetNameAndNo3,
    PreparerCity3, PreparerState3, PreparerZipCode3, PreparerSignature3, PreparerSignatureReport3, PreparerPrintTitle4,
    PreparerPrintName4, PreparerPrintNameFirst4, PreparerStreetNameAndNo4, PreparerCity4, PreparerState4, PreparerZipCode4,
    PreparerSignature4, PreparerSignatureReport4, PreparerPrintTitle5, PreparerPrintName5, PreparerPrintNameFirst5, PreparerStreetNameAndNo5,
    PreparerCity5, PreparerState5, PreparerZipCode5, PreparerSignature5, PreparerSignatureReport5, PreparerPrintTitle6,
    PreparerPrintName6, PreparerPrintNameFirst6, PreparerStreetNameAndNo6, PreparerCity6, PreparerState6, PreparerZipCode6,
    PreparerSignature6, PreparerSignatureReport6, PreparerPrintTitle7, PreparerPrintName7, PreparerPrintNameFirst7, PreparerStreetNameAndNo7,
    PreparerCity7, PreparerState7, PreparerZipCode7, PreparerSignature7, PreparerSignatureReport7, PreparerPrintTitle8,
    PreparerPrintName8, PreparerPrintNameFirst8, PreparerStreetNameAndNo8, PreparerCity8, PreparerState8, PreparerZipCode8,
    PreparerSignature8, PreparerSignatureReport8, PreparerPrintTitle9, PreparerPrintName9, PreparerPrintNameFirst9, PreparerStreetNameAndNo9,
    PreparerCity9, PreparerState9, PreparerZipCode9, PreparerSignature9, PreparerSignatureReport9, PreparerPrintTitle10,
    PreparerPrintName10, PreparerPrintNameFirst10, PreparerStreetNameAndNo10, PreparerCity10, PreparerState10, PreparerZipCode10,
    PreparerSignature10, PreparerSignatureReport10, PreparerPrintTitle11, PreparerPrintName11, PreparerPrintNameFirst11, PreparerStreetNameAndNo11,
    PreparerCity11, PreparerState11, PreparerZipCode11, PreparerSignature11, PreparerSignatureReport11, PreparerPrintTitle12,
    PreparerPrintName12, PreparerPrintNameFirst12, PreparerStreetNameAndNo12, PreparerCity12, PreparerState12, PreparerZipCode12,
    PreparerSignature12, PreparerSignatureReport12, PreparerPrintTitle13, PreparerPrintName13, PreparerPrintNameFirst13, PreparerStreetNameAndNo13,
    PreparerCity13, PreparerState13, PreparerZipCode13, PreparerSignature13, PreparerSignatureReport13, PreparerPrintTitle14,
    PreparerPrintName14, PreparerPrintNameFirst14, PreparerStreetNameAndNo14, PreparerCity14, PreparerState14, PreparerZipCode14,
    PreparerSignature14, PreparerSignatureReport14, PreparerPrintTitle15, PreparerPrintName15, PreparerPrintNameFirst15, PreparerStreetNameAndNo15,
    PreparerCity15, PreparerState15, PreparerZipCode15, PreparerSignature15, PreparerSignatureReport15, PreparerPrintTitle16,
    PreparerPrintName16, PreparerPrintNameFirst16, PreparerStreetNameAndNo16, PreparerCity16, PreparerState16, PreparerZipCode16,
    PreparerSignature16, PreparerSignatureReport16, PreparerPrintTitle17, PreparerPrintName17, PreparerPrintNameFirst17, PreparerStreetNameAndNo17,
    PreparerCity17, PreparerState17, PreparerZipCode17, PreparerSignature17, PreparerSignatureReport17, PreparerPrintTitle18,
    PreparerPrintName18, PreparerPrintNameFirst18, PreparerStreetNameAndNo18, PreparerCity18, PreparerState18, PreparerZipCode18,
    PreparerSignature18, PreparerSignatureReport18, PreparerPrintTitle19, PreparerPrintName19, PreparerPrintNameFirst19, PreparerStreetNameAndNo19,
    PreparerCity19, PreparerState19, PreparerZipCode19, PreparerSignature19, PreparerSignatureReport19, PreparerPrintTitle20,
    PreparerPrintName20, PreparerPrintNameFirst20, PreparerStreetNameAndNo20, PreparerCity20, PreparerState20, PreparerZipCode20,
    PreparerSignature20, PreparerSignatureReport20, PreparerPrintTitle21, PreparerPrintName21, PreparerPrintNameFirst21, PreparerStreetNameAndNo21,
    PreparerCity21, PreparerState21, PreparerZipCode21, PreparerSignature21, PreparerSignatureReport21, PreparerPrintTitle22,
    PreparerPrintName22, PreparerPrintNameFirst22, PreparerStreetNameAndNo22, PreparerCity22, PreparerState22, PreparerZipCode22,
    PreparerSignature22, PreparerSignatureReport22, PreparerPrintTitle23, PreparerPrintName23, PreparerPrintNameFirst23, PreparerStreetNameAndNo23,
    PreparerCity23, PreparerState23, PreparerZipCode23, PreparerSignature23, PreparerSignatureReport23, PreparerPrintTitle24,
    PreparerPrintName24, PreparerPrintNameFirst24, PreparerStreetNameAndNo24, PreparerCity24, PreparerState24, PreparerZipCode24,
    PreparerSignature24, PreparerSignatureReport24, PreparerPrintTitle25, PreparerPrintName25, PreparerPrintNameFirst25, PreparerStreetNameAndNo25,
    PreparerCity25, PreparerState25, PreparerZipCode25, PreparerSignature25, PreparerSignatureReport25)
VALUES (
    0, 0, '', '', '', '', '', '', '', '', '', '', '', '', '', '', '', '', '', '',
    '', '', '', '', '', '', '', '', '', '', '', '', '', '', '', '', '', '', '', '',
    '', '', '', '', '', '', '', '', '', '', '', '', '', '', '', '', '', '', '', '',
    '', '', '', '', '', '', '', '', '', '', '', '', '', '', '', '', '', '', '', '',
    '', '', '', '', '', '', '', '', '', '', '', '', '', '', '', '', '', '', '', '',
    '', '', '', '', '', '', '', '', '', '', '', '', '', '', '', '', '', '', '', '',
    '', '', '', '', '', '', '', '', '', '', '', '', '', '', '', '', '', '', '', '',
    '', '', '', '', '', '', '', '', '', '', '', '', '', '', '', '', '', '', '', '',
    '', '', '', '', '', '', '', '', '', '', '', '', '', '', '', '', '', '', '', '',
    '', '', '', '', '', '', '', '', '', '', '', '', '', '', '', '', '', '', '', '',
    '', '', '', '', '', '', '', '', '', '', '', '', '', '', '', '', '', '', '', '',
    '', '', '', '', '', '', '', '', '', '', '', '', '', '', '', '', '', '', '')
GO

INSERT INTO Setup (intArchiveDays, bolIncludeI9, strOnlineFolder, str1, str2, str3, str4, str5, strCompanyNameOnline, strOpenPDFAfterSave, strDefaultPDFDoc, strHideH2A, strAllowDuplicateSSNo, strServer, strUsername, strPassword)
VALUES (30, 0, '', '', '', '', '', '', '', '0', '1', '0', '0', '', '', '')
GO

-- Modules, as frmMainMenu.ActivateMenu dispatches on MsUser.strModuleID.
INSERT INTO MsUserModule (strModuleID, strModuleName) VALUES ('1', 'EvdaTor')
INSERT INTO MsUserModule (strModuleID, strModuleName) VALUES ('2', 'I9')
INSERT INTO MsUserModule (strModuleID, strModuleName) VALUES ('3', 'Badge Offline')
GO

INSERT INTO MsUserGroup (UserGroup) VALUES ('Administrator')
GO

-- admin / admin: Password = MD5("ADMIN") in lowercase hex.
INSERT INTO MsUser (Username, Password, Profile, UserGroup, strModuleID, strCompanyName, strPreparerDefault, strState, strDefaultDate, bolUseFarm, bolUseTranslator)
VALUES ('admin', '73acd9a5972130b75066c82595a1fae3', '1', 'Administrator', '1', '', '', '', '', 0, 0)
INSERT INTO MsUserAccess (Username, bolInsert, bolUpdate, bolDelete, bolPrintBadge, bolReprintBadge, bolMakeActive, bolTabBadgeEntry, bolTabEmployeeInformation, bolTabI9, bolTabW4, bolTabComments, bolTabTraining, bolTabPrintBadgeHistory)
VALUES ('admin', 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1)
GO

-- Main-menu buttons per module: everything shown.
INSERT INTO MainMenuAccess (strModuleID, bolBadgeEntry, bolFormI9, bolFormW4, bolSetting, bolDelimitedExport, bolSettingBadge, bolExportToDT, bolExportToFamousSoftware, bolExportToPDF, bolExportToBadgeOnline, bolReportTemplate, bolNewHire, bolCrew, bolTaskGroup, bolTrainer, bolPosition, bolAuditTrail, bolCompanyName)
VALUES ('1', 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1)
INSERT INTO MainMenuAccess (strModuleID, bolBadgeEntry, bolFormI9, bolFormW4, bolSetting, bolDelimitedExport, bolSettingBadge, bolExportToDT, bolExportToFamousSoftware, bolExportToPDF, bolExportToBadgeOnline, bolReportTemplate, bolNewHire, bolCrew, bolTaskGroup, bolTrainer, bolPosition, bolAuditTrail, bolCompanyName)
VALUES ('2', 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1)
INSERT INTO MainMenuAccess (strModuleID, bolBadgeEntry, bolFormI9, bolFormW4, bolSetting, bolDelimitedExport, bolSettingBadge, bolExportToDT, bolExportToFamousSoftware, bolExportToPDF, bolExportToBadgeOnline, bolReportTemplate, bolNewHire, bolCrew, bolTaskGroup, bolTrainer, bolPosition, bolAuditTrail, bolCompanyName)
VALUES ('3', 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1)
GO

-- One row per form key (the strFormName each form passes to GroupAccess), in every module.
INSERT INTO ListForm (FormName, FormAction, strModuleID) VALUES ('AuditTrail', 'Audit trail history', '1,2,3')
INSERT INTO ListForm (FormName, FormAction, strModuleID) VALUES ('Configuration', 'Database configuration', '1,2,3')
INSERT INTO ListForm (FormName, FormAction, strModuleID) VALUES ('ConfigurationPrinter', 'Printer configuration', '1,2,3')
INSERT INTO ListForm (FormName, FormAction, strModuleID) VALUES ('DelimitedExport', 'Setting of the export to Excel', '1,2,3')
INSERT INTO ListForm (FormName, FormAction, strModuleID) VALUES ('Download Employee Pictures', 'Download employee pictures', '1,2,3')
INSERT INTO ListForm (FormName, FormAction, strModuleID) VALUES ('Download List Employee', 'Download the list of employees', '1,2,3')
INSERT INTO ListForm (FormName, FormAction, strModuleID) VALUES ('Employee', 'Employee entry', '1,2,3')
INSERT INTO ListForm (FormName, FormAction, strModuleID) VALUES ('ExportToBadgeOnline', 'Export to Badge Online', '1,2,3')
INSERT INTO ListForm (FormName, FormAction, strModuleID) VALUES ('ExportToDatatech', 'Export to Datatech and to Excel', '1,2,3')
INSERT INTO ListForm (FormName, FormAction, strModuleID) VALUES ('ExportToDT', 'Export to Datatrack', '1,2,3')
INSERT INTO ListForm (FormName, FormAction, strModuleID) VALUES ('ExportToFamous', 'Export to Famous Software, fixed questionnaire answers', '1,2,3')
INSERT INTO ListForm (FormName, FormAction, strModuleID) VALUES ('ExportToPDF', 'Export to PDF, send employee documents', '1,2,3')
INSERT INTO ListForm (FormName, FormAction, strModuleID) VALUES ('FormI9', 'Form I-9', '1,2,3')
INSERT INTO ListForm (FormName, FormAction, strModuleID) VALUES ('Import From Excel', 'Import from Excel', '1,2,3')
INSERT INTO ListForm (FormName, FormAction, strModuleID) VALUES ('ImportScript', 'Import script', '1,2,3')
INSERT INTO ListForm (FormName, FormAction, strModuleID) VALUES ('LogImportEmployee', 'Log of employee imports', '1,2,3')
INSERT INTO ListForm (FormName, FormAction, strModuleID) VALUES ('Merge Data', 'Merge data', '1,2,3')
INSERT INTO ListForm (FormName, FormAction, strModuleID) VALUES ('NewHire', 'New hire (tablet)', '1,2,3')
INSERT INTO ListForm (FormName, FormAction, strModuleID) VALUES ('ReportEmployeeIncompleteData', 'Report of employees with incomplete data', '1,2,3')
INSERT INTO ListForm (FormName, FormAction, strModuleID) VALUES ('ReportNewHire', 'New hire report', '1,2,3')
INSERT INTO ListForm (FormName, FormAction, strModuleID) VALUES ('ReportQuestionaire', 'Questionnaire report', '1,2,3')
INSERT INTO ListForm (FormName, FormAction, strModuleID) VALUES ('ReportTemplate', 'Badge report template', '1,2,3')
INSERT INTO ListForm (FormName, FormAction, strModuleID) VALUES ('Setting', 'Setting', '1,2,3')
INSERT INTO ListForm (FormName, FormAction, strModuleID) VALUES ('SettingFTP', 'FTP setting', '1,2,3')
INSERT INTO ListForm (FormName, FormAction, strModuleID) VALUES ('Upload', 'Upload', '1,2,3')
INSERT INTO ListForm (FormName, FormAction, strModuleID) VALUES ('Position', 'Job / position', '1,2,3')
INSERT INTO ListForm (FormName, FormAction, strModuleID) VALUES ('Farm', 'Farm', '1,2,3')
INSERT INTO ListForm (FormName, FormAction, strModuleID) VALUES ('Employer', 'Employer', '1,2,3')
INSERT INTO ListForm (FormName, FormAction, strModuleID) VALUES ('Crew', 'Crew', '1,2,3')
INSERT INTO ListForm (FormName, FormAction, strModuleID) VALUES ('CompanyName', 'Company / location', '1,2,3')
INSERT INTO ListForm (FormName, FormAction, strModuleID) VALUES ('DocumentTitle', 'I-9 document titles', '1,2,3')
INSERT INTO ListForm (FormName, FormAction, strModuleID) VALUES ('IssuingAuthority', 'Issuing authorities', '1,2,3')
INSERT INTO ListForm (FormName, FormAction, strModuleID) VALUES ('TrainingTrainer', 'Trainers', '1,2,3')
INSERT INTO ListForm (FormName, FormAction, strModuleID) VALUES ('TrainingTaskGroup', 'Training task groups', '1,2,3')
INSERT INTO ListForm (FormName, FormAction, strModuleID) VALUES ('User', 'Users', '1,2,3')
INSERT INTO ListForm (FormName, FormAction, strModuleID) VALUES ('UserGroup', 'User groups', '1,2,3')
INSERT INTO ListForm (FormName, FormAction, strModuleID) VALUES ('ChangePassword', 'Change password', '1,2,3')
INSERT INTO ListForm (FormName, FormAction, strModuleID) VALUES ('SettingBadge', 'Setting badge', '1,2,3')
INSERT INTO ListForm (FormName, FormAction, strModuleID) VALUES ('FormW4', 'Form W-4', '1,2,3')
INSERT INTO ListForm (FormName, FormAction, strModuleID) VALUES ('EmployeeHistory', 'Employee import history', '1,2,3')
INSERT INTO ListForm (FormName, FormAction, strModuleID) VALUES ('ReportDaily', 'Daily report', '1,2,3')
INSERT INTO ListForm (FormName, FormAction, strModuleID) VALUES ('ImportEmployeeData', 'Import employee data', '1,2,3')
INSERT INTO ListForm (FormName, FormAction, strModuleID) VALUES ('DownloadData', 'Download data from the server', '1,2,3')
GO

-- The badge layouts in the program (xrBadgeTemplate<strID>).
INSERT INTO MsTemplateReport (strID, strName, strDescription, strUrlImage) VALUES ('2', 'Template 2', 'Badge layout 2: Portrait', '')
INSERT INTO MsTemplateReport (strID, strName, strDescription, strUrlImage) VALUES ('4', 'Template 4', 'Badge layout 4: Portrait', '')
INSERT INTO MsTemplateReport (strID, strName, strDescription, strUrlImage) VALUES ('5', 'Template 5', 'Badge layout 5: Landscape', '')
INSERT INTO MsTemplateReport (strID, strName, strDescription, strUrlImage) VALUES ('6', 'Template 6', 'Badge layout 6: Landscape', '')
INSERT INTO MsTemplateReport (strID, strName, strDescription, strUrlImage) VALUES ('7', 'Template 7', 'Badge layout 7: Landscape', '')
INSERT INTO MsTemplateReport (strID, strName, strDescription, strUrlImage) VALUES ('10', 'Template 10', 'Badge layout 10: Landscape', '')
INSERT INTO MsTemplateReport (strID, strName, strDescription, strUrlImage) VALUES ('15', 'Template 15', 'Badge layout 15: Landscape, meal icon for food-eligible employees', '')
INSERT INTO MsTemplateReport (strID, strName, strDescription, strUrlImage) VALUES ('19', 'Template 19', 'Badge layout 19: Landscape', '')
INSERT INTO MsTemplateReport (strID, strName, strDescription, strUrlImage) VALUES ('20', 'Template 20', 'Badge layout 20: Landscape, meal icon for food-eligible employees', '')
INSERT INTO MsTemplateReport (strID, strName, strDescription, strUrlImage) VALUES ('22', 'Template 22', 'Badge layout 22: Landscape', '')
INSERT INTO MsTemplateReport (strID, strName, strDescription, strUrlImage) VALUES ('23', 'Template 23', 'Badge layout 23: Portrait', '')
INSERT INTO MsTemplateReport (strID, strName, strDescription, strUrlImage) VALUES ('24', 'Template 24', 'Badge layout 24: Portrait', '')
GO

-- Columns of the export to Excel (intID = slot filled by frmExportToExcel); frmSettingExport
-- only reorders and hides them.
INSERT INTO SettingExport (intID, strDesc, intOrder, visible) VALUES (1, 'Employee No', 1, 1)
INSERT INTO SettingExport (intID, strDesc, intOrder, visible) VALUES (2, 'Social Security No', 2, 1)
INSERT INTO SettingExport (intID, strDesc, intOrder, visible) VALUES (3, 'First Name', 3, 1)
INSERT INTO SettingExport (intID, strDesc, intOrder, visible) VALUES (4, 'Middle Name', 4, 1)
INSERT INTO SettingExport (intID, strDesc, intOrder, visible) VALUES (5, 'Last Name', 5, 1)
INSERT INTO SettingExport (intID, strDesc, intOrder, visible) VALUES (6, 'Address', 6, 1)
INSERT INTO SettingExport (intID, strDesc, intOrder, visible) VALUES (7, 'City', 7, 1)
INSERT INTO SettingExport (intID, strDesc, intOrder, visible) VALUES (8, 'State', 8, 1)
INSERT INTO SettingExport (intID, strDesc, intOrder, visible) VALUES (9, 'Zip', 9, 1)
INSERT INTO SettingExport (intID, strDesc, intOrder, visible) VALUES (10, 'Area Code', 10, 1)
INSERT INTO SettingExport (intID, strDesc, intOrder, visible) VALUES (11, 'Phone', 11, 1)
INSERT INTO SettingExport (intID, strDesc, intOrder, visible) VALUES (12, 'Gender', 12, 1)
INSERT INTO SettingExport (intID, strDesc, intOrder, visible) VALUES (13, 'Crew', 13, 1)
INSERT INTO SettingExport (intID, strDesc, intOrder, visible) VALUES (14, 'Working State', 14, 1)
INSERT INTO SettingExport (intID, strDesc, intOrder, visible) VALUES (15, 'COBRA Deducted', 15, 1)
INSERT INTO SettingExport (intID, strDesc, intOrder, visible) VALUES (16, 'H2A', 16, 1)
INSERT INTO SettingExport (intID, strDesc, intOrder, visible) VALUES (17, 'List A/B Issue', 17, 1)
INSERT INTO SettingExport (intID, strDesc, intOrder, visible) VALUES (18, 'List A/B Expiration', 18, 1)
INSERT INTO SettingExport (intID, strDesc, intOrder, visible) VALUES (19, 'Alien Number', 19, 1)
INSERT INTO SettingExport (intID, strDesc, intOrder, visible) VALUES (20, 'Allowance Claimed', 20, 1)
INSERT INTO SettingExport (intID, strDesc, intOrder, visible) VALUES (21, 'Filing State', 21, 1)
INSERT INTO SettingExport (intID, strDesc, intOrder, visible) VALUES (22, 'Filing Status', 22, 1)
INSERT INTO SettingExport (intID, strDesc, intOrder, visible) VALUES (23, 'All Voluntary Allowance', 23, 1)
INSERT INTO SettingExport (intID, strDesc, intOrder, visible) VALUES (24, 'Birth Country', 24, 1)
INSERT INTO SettingExport (intID, strDesc, intOrder, visible) VALUES (25, 'Birth State', 25, 1)
INSERT INTO SettingExport (intID, strDesc, intOrder, visible) VALUES (26, 'Standard Allowance', 26, 1)
INSERT INTO SettingExport (intID, strDesc, intOrder, visible) VALUES (27, 'Badge No', 27, 1)
INSERT INTO SettingExport (intID, strDesc, intOrder, visible) VALUES (28, 'Full Name', 28, 1)
INSERT INTO SettingExport (intID, strDesc, intOrder, visible) VALUES (29, 'Additional Allowance', 29, 1)
GO

-- The 50 states and the District of Columbia.
INSERT INTO MsState (strState, strAbbreviation, strCountry) VALUES ('Alabama', 'AL', 'USA')
INSERT INTO MsState (strState, strAbbreviation, strCountry) VALUES ('Alaska', 'AK', 'USA')
INSERT INTO MsState (strState, strAbbreviation, strCountry) VALUES ('Arizona', 'AZ', 'USA')
INSERT INTO MsState (strState, strAbbreviation, strCountry) VALUES ('Arkansas', 'AR', 'USA')
INSERT INTO MsState (strState, strAbbreviation, strCountry) VALUES ('California', 'CA', 'USA')
INSERT INTO MsState (strState, strAbbreviation, strCountry) VALUES ('Colorado', 'CO', 'USA')
INSERT INTO MsState (strState, strAbbreviation, strCountry) VALUES ('Connecticut', 'CT', 'USA')
INSERT INTO MsState (strState, strAbbreviation, strCountry) VALUES ('Delaware', 'DE', 'USA')
INSERT INTO MsState (strState, strAbbreviation, strCountry) VALUES ('District of Columbia', 'DC', 'USA')
INSERT INTO MsState (strState, strAbbreviation, strCountry) VALUES ('Florida', 'FL', 'USA')
INSERT INTO MsState (strState, strAbbreviation, strCountry) VALUES ('Georgia', 'GA', 'USA')
INSERT INTO MsState (strState, strAbbreviation, strCountry) VALUES ('Hawaii', 'HI', 'USA')
INSERT INTO MsState (strState, strAbbreviation, strCountry) VALUES ('Idaho', 'ID', 'USA')
INSERT INTO MsState (strState, strAbbreviation, strCountry) VALUES ('Illinois', 'IL', 'USA')
INSERT INTO MsState (strState, strAbbreviation, strCountry) VALUES ('Indiana', 'IN', 'USA')
INSERT INTO MsState (strState, strAbbreviation, strCountry) VALUES ('Iowa', 'IA', 'USA')
INSERT INTO MsState (strState, strAbbreviation, strCountry) VALUES ('Kansas', 'KS', 'USA')
INSERT INTO MsState (strState, strAbbreviation, strCountry) VALUES ('Kentucky', 'KY', 'USA')
INSERT INTO MsState (strState, strAbbreviation, strCountry) VALUES ('Louisiana', 'LA', 'USA')
INSERT INTO MsState (strState, strAbbreviation, strCountry) VALUES ('Maine', 'ME', 'USA')
INSERT INTO MsState (strState, strAbbreviation, strCountry) VALUES ('Maryland', 'MD', 'USA')
INSERT INTO MsState (strState, strAbbreviation, strCountry) VALUES ('Massachusetts', 'MA', 'USA')
INSERT INTO MsState (strState, strAbbreviation, strCountry) VALUES ('Michigan', 'MI', 'USA')
INSERT INTO MsState (strState, strAbbreviation, strCountry) VALUES ('Minnesota', 'MN', 'USA')
INSERT INTO MsState (strState, strAbbreviation, strCountry) VALUES ('Mississippi', 'MS', 'USA')
INSERT INTO MsState (strState, strAbbreviation, strCountry) VALUES ('Missouri', 'MO', 'USA')
INSERT INTO MsState (strState, strAbbreviation, strCountry) VALUES ('Montana', 'MT', 'USA')
INSERT INTO MsState (strState, strAbbreviation, strCountry) VALUES ('Nebraska', 'NE', 'USA')
INSERT INTO MsState (strState, strAbbreviation, strCountry) VALUES ('Nevada', 'NV', 'USA')
INSERT INTO MsState (strState, strAbbreviation, strCountry) VALUES ('New Hampshire', 'NH', 'USA')
INSERT INTO MsState (strState, strAbbreviation, strCountry) VALUES ('New Jersey', 'NJ', 'USA')
INSERT INTO MsState (strState, strAbbreviation, strCountry) VALUES ('New Mexico', 'NM', 'USA')
INSERT INTO MsState (strState, strAbbreviation, strCountry) VALUES ('New York', 'NY', 'USA')
INSERT INTO MsState (strState, strAbbreviation, strCountry) VALUES ('North Carolina', 'NC', 'USA')
INSERT INTO MsState (strState, strAbbreviation, strCountry) VALUES ('North Dakota', 'ND', 'USA')
INSERT INTO MsState (strState, strAbbreviation, strCountry) VALUES ('Ohio', 'OH', 'USA')
INSERT INTO MsState (strState, strAbbreviation, strCountry) VALUES ('Oklahoma', 'OK', 'USA')
INSERT INTO MsState (strState, strAbbreviation, strCountry) VALUES ('Oregon', 'OR', 'USA')
INSERT INTO MsState (strState, strAbbreviation, strCountry) VALUES ('Pennsylvania', 'PA', 'USA')
INSERT INTO MsState (strState, strAbbreviation, strCountry) VALUES ('Rhode Island', 'RI', 'USA')
INSERT INTO MsState (strState, strAbbreviation, strCountry) VALUES ('South Carolina', 'SC', 'USA')
INSERT INTO MsState (strState, strAbbreviation, strCountry) VALUES ('South Dakota', 'SD', 'USA')
INSERT INTO MsState (strState, strAbbreviation, strCountry) VALUES ('Tennessee', 'TN', 'USA')
INSERT INTO MsState (strState, strAbbreviation, strCountry) VALUES ('Texas', 'TX', 'USA')
INSERT INTO MsState (strState, strAbbreviation, strCountry) VALUES ('Utah', 'UT', 'USA')
INSERT INTO MsState (strState, strAbbreviation, strCountry) VALUES ('Vermont', 'VT', 'USA')
INSERT INTO MsState (strState, strAbbreviation, strCountry) VALUES ('Virginia', 'VA', 'USA')
INSERT INTO MsState (strState, strAbbreviation, strCountry) VALUES ('Washington', 'WA', 'USA')
INSERT INTO MsState (strState, strAbbreviation, strCountry) VALUES ('West Virginia', 'WV', 'USA')
INSERT INTO MsState (strState, strAbbreviation, strCountry) VALUES ('Wisconsin', 'WI', 'USA')
INSERT INTO MsState (strState, strAbbreviation, strCountry) VALUES ('Wyoming', 'WY', 'USA')
GO
