Option Strict Off
Option Explicit On

' The parts of the typed dataset dsReport that its other slices lack: the dataset's constructor and
' tables, the table constructors, column properties and row events, the row classes and the tables
' the RDLC reports and the list reports bind (dtBadge, dtDailyReport, dtDailyNewHire,
' dtEmployeeDataIncomplete, dtTemplateReport; columns as their layouts name them). The forms hand the
' reports plain DataTables at run time, so the dataset carries the schema only.
Partial Public Class dsReport

    Private tabledtFormI9 As dtFormI9DataTable
    Private tabledtFormW4 As dtFormW4DataTable
    Private tabledtQuestionaire As dtQuestionaireDataTable
    Private tabledtBadge As dtBadgeDataTable
    Private tabledtDailyReport As dtDailyReportDataTable
    Private tabledtDailyNewHire As dtDailyNewHireDataTable
    Private tabledtEmployeeDataIncomplete As dtEmployeeDataIncompleteDataTable
    Private tabledtTemplateReport As dtTemplateReportDataTable

    Public Sub New()
        MyBase.New()
        Me.BeginInit()
        Me.InitClass()
        Me.EndInit()
    End Sub

    Public ReadOnly Property dtFormI9() As dtFormI9DataTable
        Get
            Return Me.tabledtFormI9
        End Get
    End Property

    Public ReadOnly Property dtFormW4() As dtFormW4DataTable
        Get
            Return Me.tabledtFormW4
        End Get
    End Property

    Public ReadOnly Property dtQuestionaire() As dtQuestionaireDataTable
        Get
            Return Me.tabledtQuestionaire
        End Get
    End Property

    Public ReadOnly Property dtBadge() As dtBadgeDataTable
        Get
            Return Me.tabledtBadge
        End Get
    End Property

    Public ReadOnly Property dtDailyReport() As dtDailyReportDataTable
        Get
            Return Me.tabledtDailyReport
        End Get
    End Property

    Public ReadOnly Property dtDailyNewHire() As dtDailyNewHireDataTable
        Get
            Return Me.tabledtDailyNewHire
        End Get
    End Property

    Public ReadOnly Property dtEmployeeDataIncomplete() As dtEmployeeDataIncompleteDataTable
        Get
            Return Me.tabledtEmployeeDataIncomplete
        End Get
    End Property

    Public ReadOnly Property dtTemplateReport() As dtTemplateReportDataTable
        Get
            Return Me.tabledtTemplateReport
        End Get
    End Property

    Private Sub InitClass()
        Me.DataSetName = "dsReport"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/dsReport.xsd"
        Me.EnforceConstraints = True
        Me.SchemaSerializationMode = SchemaSerializationMode.IncludeSchema
        Me.tabledtFormI9 = New dtFormI9DataTable()
        MyBase.Tables.Add(Me.tabledtFormI9)
        Me.tabledtFormW4 = New dtFormW4DataTable()
        MyBase.Tables.Add(Me.tabledtFormW4)
        Me.tabledtQuestionaire = New dtQuestionaireDataTable()
        MyBase.Tables.Add(Me.tabledtQuestionaire)
        Me.tabledtBadge = New dtBadgeDataTable()
        MyBase.Tables.Add(Me.tabledtBadge)
        Me.tabledtDailyReport = New dtDailyReportDataTable()
        MyBase.Tables.Add(Me.tabledtDailyReport)
        Me.tabledtDailyNewHire = New dtDailyNewHireDataTable()
        MyBase.Tables.Add(Me.tabledtDailyNewHire)
        Me.tabledtEmployeeDataIncomplete = New dtEmployeeDataIncompleteDataTable()
        MyBase.Tables.Add(Me.tabledtEmployeeDataIncomplete)
        Me.tabledtTemplateReport = New dtTemplateReportDataTable()
        MyBase.Tables.Add(Me.tabledtTemplateReport)
    End Sub

    ''' <summary>The dataset's schema, for the tables' GetTypedTableSchema.</summary>
    Protected Overrides Function GetSchemaSerializable() As Global.System.Xml.Schema.XmlSchema
        Dim stream As New Global.System.IO.MemoryStream()
        Me.WriteXmlSchema(New Global.System.Xml.XmlTextWriter(stream, Nothing))
        stream.Position = 0
        Return Global.System.Xml.Schema.XmlSchema.Read(New Global.System.Xml.XmlTextReader(stream), Nothing)
    End Function

    Private Shared Sub AddColumns(ByVal table As DataTable, ByVal columnType As Type, ByVal strNames As String)
        For Each strName As String In strNames.Split(","c)
            table.Columns.Add(strName.Trim(), columnType)
        Next
    End Sub

    Partial Public Class dtFormI9DataTable

        Public Sub New()
            MyBase.New()
            Me.TableName = "dtFormI9"
            Me.BeginInit()
            Me.InitClass()
            Me.EndInit()
        End Sub

        Public ReadOnly Property S2ListBDocExpirationDateColumn() As DataColumn
            Get
                Return Me.columnS2ListBDocExpirationDate
            End Get
        End Property

        Public ReadOnly Property S2ListCDocTitleColumn() As DataColumn
            Get
                Return Me.columnS2ListCDocTitle
            End Get
        End Property

        Public ReadOnly Property S2ListCIssuingAuthorityColumn() As DataColumn
            Get
                Return Me.columnS2ListCIssuingAuthority
            End Get
        End Property

        Public ReadOnly Property S2ListCDocNoColumn() As DataColumn
            Get
                Return Me.columnS2ListCDocNo
            End Get
        End Property

        Public ReadOnly Property S2ListCDocExpirationDateColumn() As DataColumn
            Get
                Return Me.columnS2ListCDocExpirationDate
            End Get
        End Property

        Public ReadOnly Property S2dtmCertificationBeganEmploymentDateColumn() As DataColumn
            Get
                Return Me.columnS2dtmCertificationBeganEmploymentDate
            End Get
        End Property

        Public ReadOnly Property S2CertificationSignatureColumn() As DataColumn
            Get
                Return Me.columnS2CertificationSignature
            End Get
        End Property

        Public ReadOnly Property S2CertificationPrintNameColumn() As DataColumn
            Get
                Return Me.columnS2CertificationPrintName
            End Get
        End Property

        Public ReadOnly Property S2CertificationTitleColumn() As DataColumn
            Get
                Return Me.columnS2CertificationTitle
            End Get
        End Property

        Public ReadOnly Property S2CertificationAddressColumn() As DataColumn
            Get
                Return Me.columnS2CertificationAddress
            End Get
        End Property

        Public ReadOnly Property S2dtmCertificationDateColumn() As DataColumn
            Get
                Return Me.columnS2dtmCertificationDate
            End Get
        End Property

        Public ReadOnly Property S3NewNameColumn() As DataColumn
            Get
                Return Me.columnS3NewName
            End Get
        End Property

        Public ReadOnly Property S3dtmDateOfRehireColumn() As DataColumn
            Get
                Return Me.columnS3dtmDateOfRehire
            End Get
        End Property

        Public ReadOnly Property S3DocTitleColumn() As DataColumn
            Get
                Return Me.columnS3DocTitle
            End Get
        End Property

        Public ReadOnly Property S3DocNoColumn() As DataColumn
            Get
                Return Me.columnS3DocNo
            End Get
        End Property

        Public ReadOnly Property S3dtmExpirationDateColumn() As DataColumn
            Get
                Return Me.columnS3dtmExpirationDate
            End Get
        End Property

        Public ReadOnly Property S3SignatureColumn() As DataColumn
            Get
                Return Me.columnS3Signature
            End Get
        End Property

        Public ReadOnly Property S3SignatureDateColumn() As DataColumn
            Get
                Return Me.columnS3SignatureDate
            End Get
        End Property

        Public ReadOnly Property R_S2ListADocTitleColumn() As DataColumn
            Get
                Return Me.columnR_S2ListADocTitle
            End Get
        End Property

        Public ReadOnly Property R_S2ListBDocTitleColumn() As DataColumn
            Get
                Return Me.columnR_S2ListBDocTitle
            End Get
        End Property

        Public ReadOnly Property R_S2ListCDocTitleColumn() As DataColumn
            Get
                Return Me.columnR_S2ListCDocTitle
            End Get
        End Property

        Public ReadOnly Property EmployeeSignatureReportColumn() As DataColumn
            Get
                Return Me.columnEmployeeSignatureReport
            End Get
        End Property

        Public ReadOnly Property PreparerPrintNameColumn() As DataColumn
            Get
                Return Me.columnPreparerPrintName
            End Get
        End Property

        Public ReadOnly Property PreparerSignatureColumn() As DataColumn
            Get
                Return Me.columnPreparerSignature
            End Get
        End Property

        Public ReadOnly Property PreparerSignatureReportColumn() As DataColumn
            Get
                Return Me.columnPreparerSignatureReport
            End Get
        End Property

        Public ReadOnly Property PreparerStreetNameAndNoColumn() As DataColumn
            Get
                Return Me.columnPreparerStreetNameAndNo
            End Get
        End Property

        Public ReadOnly Property PreparerCityColumn() As DataColumn
            Get
                Return Me.columnPreparerCity
            End Get
        End Property

        Public ReadOnly Property PreparerStateColumn() As DataColumn
            Get
                Return Me.columnPreparerState
            End Get
        End Property

        Public ReadOnly Property PreparerZipCodeColumn() As DataColumn
            Get
                Return Me.columnPreparerZipCode
            End Get
        End Property

        Public ReadOnly Property EmployerPrintNameColumn() As DataColumn
            Get
                Return Me.columnEmployerPrintName
            End Get
        End Property

        Public ReadOnly Property EmployerPrintTitleColumn() As DataColumn
            Get
                Return Me.columnEmployerPrintTitle
            End Get
        End Property

        Public ReadOnly Property EmployerSignatureColumn() As DataColumn
            Get
                Return Me.columnEmployerSignature
            End Get
        End Property

        Public ReadOnly Property EmployerSignatureReportColumn() As DataColumn
            Get
                Return Me.columnEmployerSignatureReport
            End Get
        End Property

        Public ReadOnly Property EmployerBusinessOrganizationNameColumn() As DataColumn
            Get
                Return Me.columnEmployerBusinessOrganizationName
            End Get
        End Property

        Public ReadOnly Property EmployerStreetNameAndNoColumn() As DataColumn
            Get
                Return Me.columnEmployerStreetNameAndNo
            End Get
        End Property

        Public ReadOnly Property EmployerCityColumn() As DataColumn
            Get
                Return Me.columnEmployerCity
            End Get
        End Property

        Public ReadOnly Property EmployerStateColumn() As DataColumn
            Get
                Return Me.columnEmployerState
            End Get
        End Property

        Public ReadOnly Property EmployerZipCodeColumn() As DataColumn
            Get
                Return Me.columnEmployerZipCode
            End Get
        End Property

        Public ReadOnly Property EmployerOfficeCodeColumn() As DataColumn
            Get
                Return Me.columnEmployerOfficeCode
            End Get
        End Property

        Public ReadOnly Property EmployerIdentificationNumberColumn() As DataColumn
            Get
                Return Me.columnEmployerIdentificationNumber
            End Get
        End Property

        Public ReadOnly Property EmployerBusinessNameCompleteColumn() As DataColumn
            Get
                Return Me.columnEmployerBusinessNameComplete
            End Get
        End Property

        Public ReadOnly Property PreparerAddressNameCompleteColumn() As DataColumn
            Get
                Return Me.columnPreparerAddressNameComplete
            End Get
        End Property

        Public ReadOnly Property PreparerUseInReportColumn() As DataColumn
            Get
                Return Me.columnPreparerUseInReport
            End Get
        End Property

        Public ReadOnly Property EmployerUseInReportColumn() As DataColumn
            Get
                Return Me.columnEmployerUseInReport
            End Get
        End Property

        Public ReadOnly Property EmployeeSignatureReportNewColumn() As DataColumn
            Get
                Return Me.columnEmployeeSignatureReportNew
            End Get
        End Property

        Public ReadOnly Property EmployerSignatureReportNewColumn() As DataColumn
            Get
                Return Me.columnEmployerSignatureReportNew
            End Get
        End Property

        Public ReadOnly Property PreparerSignatureReportNewColumn() As DataColumn
            Get
                Return Me.columnPreparerSignatureReportNew
            End Get
        End Property

        Public ReadOnly Property PreparerPrintNameFirstColumn() As DataColumn
            Get
                Return Me.columnPreparerPrintNameFirst
            End Get
        End Property

        Public ReadOnly Property EmployerPrintNameFirstColumn() As DataColumn
            Get
                Return Me.columnEmployerPrintNameFirst
            End Get
        End Property

        Public ReadOnly Property chkCitizenColumn() As DataColumn
            Get
                Return Me.columnchkCitizen
            End Get
        End Property

        Public ReadOnly Property S1ForeignPassportNoColumn() As DataColumn
            Get
                Return Me.columnS1ForeignPassportNo
            End Get
        End Property

        Public ReadOnly Property S1CountryOfIssuanceColumn() As DataColumn
            Get
                Return Me.columnS1CountryOfIssuance
            End Get
        End Property

        Public ReadOnly Property R_S2ListADocTitle2Column() As DataColumn
            Get
                Return Me.columnR_S2ListADocTitle2
            End Get
        End Property

        Public ReadOnly Property R_S2ListADocTitle3Column() As DataColumn
            Get
                Return Me.columnR_S2ListADocTitle3
            End Get
        End Property

        Public ReadOnly Property S2ListAIssuingAuthority2Column() As DataColumn
            Get
                Return Me.columnS2ListAIssuingAuthority2
            End Get
        End Property

        Public ReadOnly Property S2ListAIssuingAuthority3Column() As DataColumn
            Get
                Return Me.columnS2ListAIssuingAuthority3
            End Get
        End Property

        Public ReadOnly Property S2ListADocNo3Column() As DataColumn
            Get
                Return Me.columnS2ListADocNo3
            End Get
        End Property

        Public ReadOnly Property S2ListADocExpirationDate3Column() As DataColumn
            Get
                Return Me.columnS2ListADocExpirationDate3
            End Get
        End Property

        Public ReadOnly Property S3NewNameFirstColumn() As DataColumn
            Get
                Return Me.columnS3NewNameFirst
            End Get
        End Property

        Public ReadOnly Property S3NewNameMiddleColumn() As DataColumn
            Get
                Return Me.columnS3NewNameMiddle
            End Get
        End Property

        Public ReadOnly Property chkAlienAuthorizedToWorkColumn() As DataColumn
            Get
                Return Me.columnchkAlienAuthorizedToWork
            End Get
        End Property

        Public ReadOnly Property S1ResidentAlienDateColumn() As DataColumn
            Get
                Return Me.columnS1ResidentAlienDate
            End Get
        End Property

        Public ReadOnly Property S1I94AdmissionNumberColumn() As DataColumn
            Get
                Return Me.columnS1I94AdmissionNumber
            End Get
        End Property

        Public ReadOnly Property strUSLogoColumn() As DataColumn
            Get
                Return Me.columnstrUSLogo
            End Get
        End Property

        Public ReadOnly Property strStopLogoColumn() As DataColumn
            Get
                Return Me.columnstrStopLogo
            End Get
        End Property

        Public ReadOnly Property EmailColumn() As DataColumn
            Get
                Return Me.columnEmail
            End Get
        End Property

        Public ReadOnly Property PhoneNoColumn() As DataColumn
            Get
                Return Me.columnPhoneNo
            End Get
        End Property

        Public ReadOnly Property dtmCreatedDateColumn() As DataColumn
            Get
                Return Me.columndtmCreatedDate
            End Get
        End Property

        Public ReadOnly Property PreparerPrintNameCompleteColumn() As DataColumn
            Get
                Return Me.columnPreparerPrintNameComplete
            End Get
        End Property

        Public ReadOnly Property PreparerPrintNameNewColumn() As DataColumn
            Get
                Return Me.columnPreparerPrintNameNew
            End Get
        End Property

        Public ReadOnly Property PreparerPrintNameFirstNewColumn() As DataColumn
            Get
                Return Me.columnPreparerPrintNameFirstNew
            End Get
        End Property

        Public ReadOnly Property PreparerStreetNameAndNoNewColumn() As DataColumn
            Get
                Return Me.columnPreparerStreetNameAndNoNew
            End Get
        End Property

        Public Event dtFormI9RowChanging As dtFormI9RowChangeEventHandler
        Public Event dtFormI9RowChanged As dtFormI9RowChangeEventHandler
        Public Event dtFormI9RowDeleting As dtFormI9RowChangeEventHandler
        Public Event dtFormI9RowDeleted As dtFormI9RowChangeEventHandler
    End Class

    Partial Public Class dtFormI9Row
        Inherits DataRow

        Friend Sub New(ByVal rb As DataRowBuilder)
            MyBase.New(rb)
            Me.tabledtFormI9 = CType(Me.Table, dtFormI9DataTable)
        End Sub
    End Class

    Public Delegate Sub dtFormI9RowChangeEventHandler(ByVal sender As Object, ByVal e As dtFormI9RowChangeEvent)

    Public Class dtFormI9RowChangeEvent
        Inherits EventArgs

        Private ReadOnly eventRow As dtFormI9Row
        Private ReadOnly eventAction As DataRowAction

        Public Sub New(ByVal row As dtFormI9Row, ByVal action As DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As dtFormI9Row
            Get
                Return Me.eventRow
            End Get
        End Property

        Public ReadOnly Property Action() As DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class

    Partial Public Class dtFormW4DataTable

        Private columnEmployeeID As DataColumn
        Private columnEmployeeNo As DataColumn
        Private columnFirstName As DataColumn
        Private columnLastName As DataColumn
        Private columnAddress As DataColumn
        Private columnCity As DataColumn
        Private columnSocialSecurityNo As DataColumn
        Private columnEmployeeSignatureDate As DataColumn
        Private columnMaritalStatus As DataColumn
        Private columnLastNameDifferent As DataColumn
        Private columnTotalNumberAllowance As DataColumn
        Private columnAdditionalAmount As DataColumn
        Private columnExemption As DataColumn
        Private columnEmployeeNameAndAddress As DataColumn
        Private columnEmployerIdentificationNumber As DataColumn
        Private columnEmployeeOfficeCode As DataColumn
        Private columnEmployeeSignatureReport As DataColumn
        Private columnPreparerPrintName As DataColumn
        Private columnPreparerSignature As DataColumn
        Private columnPreparerSignatureReport As DataColumn
        Private columnPreparerStreetNameAndNo As DataColumn
        Private columnPreparerCity As DataColumn
        Private columnPreparerState As DataColumn
        Private columnPreparerZipCode As DataColumn
        Private columnEmployerPrintName As DataColumn
        Private columnEmployerPrintTitle As DataColumn
        Private columnEmployerSignature As DataColumn
        Private columnEmployerSignatureReport As DataColumn
        Private columnEmployerBusinessOrganizationName As DataColumn
        Private columnEmployerStreetNameAndNo As DataColumn
        Private columnEmployerCity As DataColumn
        Private columnEmployerState As DataColumn
        Private columnEmployerZipCode As DataColumn
        Private columnEmployerOfficeCode As DataColumn
        Private columnEmployerNameAndAddress As DataColumn
        Private columnEmployerUseInReport As DataColumn
        Private columnEmployeeSignatureReportNew As DataColumn
        Private columnEmployeeSignature As DataColumn
        Private columndtmCreatedDate As DataColumn
        Private columnPreparerPrintNameComplete As DataColumn

        Public Sub New()
            MyBase.New()
            Me.TableName = "dtFormW4"
            Me.BeginInit()
            Me.InitClass()
            Me.EndInit()
        End Sub

        Public Event dtFormW4RowChanging As dtFormW4RowChangeEventHandler
        Public Event dtFormW4RowChanged As dtFormW4RowChangeEventHandler
        Public Event dtFormW4RowDeleting As dtFormW4RowChangeEventHandler
        Public Event dtFormW4RowDeleted As dtFormW4RowChangeEventHandler
    End Class

    Partial Public Class dtFormW4Row
        Inherits DataRow

        Private tabledtFormW4 As dtFormW4DataTable

        Friend Sub New(ByVal rb As DataRowBuilder)
            MyBase.New(rb)
            Me.tabledtFormW4 = CType(Me.Table, dtFormW4DataTable)
        End Sub
    End Class

    Public Delegate Sub dtFormW4RowChangeEventHandler(ByVal sender As Object, ByVal e As dtFormW4RowChangeEvent)

    Public Class dtFormW4RowChangeEvent
        Inherits EventArgs

        Private ReadOnly eventRow As dtFormW4Row
        Private ReadOnly eventAction As DataRowAction

        Public Sub New(ByVal row As dtFormW4Row, ByVal action As DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As dtFormW4Row
            Get
                Return Me.eventRow
            End Get
        End Property

        Public ReadOnly Property Action() As DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class

    Partial Public Class dtQuestionaireDataTable

        Public Event dtQuestionaireRowDeleted As dtQuestionaireRowChangeEventHandler

        Friend Sub InitVars()
            Me.columnItemID = MyBase.Columns("ItemID")
            Me.columnEnglishText = MyBase.Columns("EnglishText")
            Me.columnSpanishText = MyBase.Columns("SpanishText")
            Me.columnDataType = MyBase.Columns("DataType")
            Me.columnOrderNo = MyBase.Columns("OrderNo")
            Me.columnBadgeID = MyBase.Columns("BadgeID")
            Me.columnAnswer = MyBase.Columns("Answer")
            Me.columnEmployeeNo = MyBase.Columns("EmployeeNo")
            Me.columnEmployeeName = MyBase.Columns("EmployeeName")
            Me.columnEmployeeSignatureReport = MyBase.Columns("EmployeeSignatureReport")
            Me.columnReportTitle = MyBase.Columns("ReportTitle")
            Me.columnstrGroup = MyBase.Columns("strGroup")
        End Sub

        Private Sub InitClass()
            Me.columnItemID = New DataColumn("ItemID", GetType(String), Nothing, MappingType.Element)
            MyBase.Columns.Add(Me.columnItemID)
            Me.columnEnglishText = New DataColumn("EnglishText", GetType(String), Nothing, MappingType.Element)
            MyBase.Columns.Add(Me.columnEnglishText)
            Me.columnSpanishText = New DataColumn("SpanishText", GetType(String), Nothing, MappingType.Element)
            MyBase.Columns.Add(Me.columnSpanishText)
            Me.columnDataType = New DataColumn("DataType", GetType(String), Nothing, MappingType.Element)
            MyBase.Columns.Add(Me.columnDataType)
            Me.columnOrderNo = New DataColumn("OrderNo", GetType(String), Nothing, MappingType.Element)
            MyBase.Columns.Add(Me.columnOrderNo)
            Me.columnBadgeID = New DataColumn("BadgeID", GetType(String), Nothing, MappingType.Element)
            MyBase.Columns.Add(Me.columnBadgeID)
            Me.columnAnswer = New DataColumn("Answer", GetType(String), Nothing, MappingType.Element)
            MyBase.Columns.Add(Me.columnAnswer)
            Me.columnEmployeeNo = New DataColumn("EmployeeNo", GetType(String), Nothing, MappingType.Element)
            MyBase.Columns.Add(Me.columnEmployeeNo)
            Me.columnEmployeeName = New DataColumn("EmployeeName", GetType(String), Nothing, MappingType.Element)
            MyBase.Columns.Add(Me.columnEmployeeName)
            Me.columnEmployeeSignatureReport = New DataColumn("EmployeeSignatureReport", GetType(String), Nothing, MappingType.Element)
            MyBase.Columns.Add(Me.columnEmployeeSignatureReport)
            Me.columnReportTitle = New DataColumn("ReportTitle", GetType(String), Nothing, MappingType.Element)
            MyBase.Columns.Add(Me.columnReportTitle)
            Me.columnstrGroup = New DataColumn("strGroup", GetType(String), Nothing, MappingType.Element)
            MyBase.Columns.Add(Me.columnstrGroup)
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
            Return New dtQuestionaireRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Type
            Return GetType(dtQuestionaireRow)
        End Function

        Protected Overrides Sub OnRowChanged(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent dtQuestionaireRowChanged(Me, New dtQuestionaireRowChangeEvent(CType(e.Row, dtQuestionaireRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowChanging(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent dtQuestionaireRowChanging(Me, New dtQuestionaireRowChangeEvent(CType(e.Row, dtQuestionaireRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowDeleted(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent dtQuestionaireRowDeleted(Me, New dtQuestionaireRowChangeEvent(CType(e.Row, dtQuestionaireRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowDeleting(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent dtQuestionaireRowDeleting(Me, New dtQuestionaireRowChangeEvent(CType(e.Row, dtQuestionaireRow), e.Action))
        End Sub
    End Class

    Partial Public Class dtQuestionaireRow
        Inherits DataRow

        Private tabledtQuestionaire As dtQuestionaireDataTable

        Friend Sub New(ByVal rb As DataRowBuilder)
            MyBase.New(rb)
            Me.tabledtQuestionaire = CType(Me.Table, dtQuestionaireDataTable)
        End Sub
    End Class

    Public Delegate Sub dtQuestionaireRowChangeEventHandler(ByVal sender As Object, ByVal e As dtQuestionaireRowChangeEvent)

    Public Class dtQuestionaireRowChangeEvent
        Inherits EventArgs

        Private ReadOnly eventRow As dtQuestionaireRow
        Private ReadOnly eventAction As DataRowAction

        Public Sub New(ByVal row As dtQuestionaireRow, ByVal action As DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As dtQuestionaireRow
            Get
                Return Me.eventRow
            End Get
        End Property

        Public ReadOnly Property Action() As DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class

    Public Class dtBadgeDataTable
        Inherits DataTable

        Public Sub New()
            MyBase.New("dtBadge")
            AddColumns(Me, GetType(String), "FirstName, MiddleName, LastName, strCustomFieldValue1, EmployeeNo, BadgeNo, EmployeeImageReport")
            AddColumns(Me, GetType(Date), "dtmCreatedDate")
            AddColumns(Me, GetType(String), "CompanyName, EmployeeImageReportNew")
        End Sub
    End Class

    Public Class dtDailyReportDataTable
        Inherits DataTable

        Public Sub New()
            MyBase.New("dtDailyReport")
            AddColumns(Me, GetType(String), "FirstName, MiddleName, LastName, EmployeeNo, BadgeNo, EmployeeImageReport")
            AddColumns(Me, GetType(Date), "dtmCreatedDate")
            AddColumns(Me, GetType(String), "CompanyName")
        End Sub
    End Class

    Public Class dtDailyNewHireDataTable
        Inherits DataTable

        Public Sub New()
            MyBase.New("dtDailyNewHire")
            AddColumns(Me, GetType(String), "EmployeeNo, BadgeNo, CompanyName, strEmployeeName, strHire, strBOD, strMaritalStatus, strGender, strAddress, strCompanyName, strJob, strDependents, strH2A")
        End Sub
    End Class

    Public Class dtEmployeeDataIncompleteDataTable
        Inherits DataTable

        Public Sub New()
            MyBase.New("dtEmployeeDataIncomplete")
            AddColumns(Me, GetType(String), "ID, EmployeeNo, BadgeNo, FullName, CompanyName, FieldName")
        End Sub
    End Class

    Public Class dtTemplateReportDataTable
        Inherits DataTable

        Public Sub New()
            MyBase.New("dtTemplateReport")
            AddColumns(Me, GetType(String), "strID, strName, strDescription, strUrlImage")
        End Sub
    End Class

End Class
