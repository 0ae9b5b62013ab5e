' Declares a Windows Forms dialog: its search, selection, export and document-option controls,
' plus the business objects and state fields its other code works with. Dispose releases the
' designer's component container before the base form, and the constructor builds the controls
' before any of this state is used. Every object field marked New is created together with the
' form, while the data, path and mail fields start as Nothing or empty strings until other code
' assigns them.
Imports BadgeEntry.ComUtils
Imports BadgeEntry.ComComponentLibConstant
Imports BadgeEntry.ComConstant
Imports System.ComponentModel
Imports Ionic.Zip

Imports Microsoft.Office
Imports Microsoft.Office.Interop


Imports System.Net.Mail

Imports EASendMail
Imports System.IO.Compression

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmSendEmployeeDocuments
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes sure the base form is still disposed even if releasing the component
        ' container throws.
        Try
            ' When disposing is False, the call comes from finalization, so managed components are
            ' left alone. The Nothing check covers a form whose designer never created the
            ' container.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets event handlers attach to these controls through Handles clauses. Reassigning
    ''' a field moves those handlers to the new control.
    ''' </summary>
    Friend WithEvents TableLayoutPanel3 As TableLayoutPanel
    Friend WithEvents panelSearching As Panel
    Friend WithEvents btnDeselectAll As Button
    Friend WithEvents btnSelectAll As Button
    Friend WithEvents panelDtg As Panel
    Friend WithEvents dtgHeader As GARVOVAN.ComponentLib.EnhancedDataGrid
    Friend WithEvents Panel1 As Panel
    Friend WithEvents Panel2 As Panel
    Friend WithEvents Label27 As Label
    Friend WithEvents Label26 As Label
    Friend WithEvents dtmEndDate As DateTimePicker
    Friend WithEvents dtmStartDate As DateTimePicker
    Friend WithEvents btnSearch As Button
    Friend WithEvents txtSearchLastName As TextBox
    Friend WithEvents Label11 As Label
    Friend WithEvents txtSearchMiddleName As TextBox
    Friend WithEvents Label10 As Label
    Friend WithEvents txtSearchFirstName As TextBox
    Friend WithEvents Label9 As Label
    Friend WithEvents txtSearchEmployeeNo As TextBox
    Friend WithEvents Label8 As Label
    Friend WithEvents txtSearchBadgeNo As TextBox
    Friend WithEvents Label7 As Label
    Friend WithEvents btnClear As Button
    Friend WithEvents ProgressBar1 As ProgressBar
    Friend WithEvents btnExport As Button
    Friend WithEvents Panel3 As Panel
    Friend WithEvents chkI9 As CheckBox
    Friend WithEvents chkW4 As CheckBox
    Friend WithEvents cmbPreparer As ComboBox
    Friend WithEvents Label101 As Label
    Friend WithEvents chkPreparer As CheckBox
    Friend WithEvents chkPDF As CheckBox
    Friend WithEvents chkNewHire As CheckBox
    Friend WithEvents chkOverwriteSignaturePDF As CheckBox
    Friend WithEvents chkUseTranslator As CheckBox
    Friend WithEvents chkEmptyLastLine As CheckBox
    Friend WithEvents cmbDate As ComboBox
    Friend WithEvents Label1 As Label
    Friend WithEvents chkMailingAddress As CheckBox
    Friend WithEvents chkRemoveI9Dates As CheckBox

#Region "DECLARE OBJECT"
    ''' <summary>
    ''' Each business object marked New is built when the form is constructed, so it exists before
    ''' any event handler runs.
    ''' </summary>
    Private objEmployee As New MsEmployees.Employees
    Private objEmployeeData As New MsEmployees.EmployeesData

    Private objFormI9 As New MsFormI9.FormI9
    Private objFormW4 As New MsFormW4.FormW4
    Private objFormQuestionaire As New MsQuestionaire.Questionaire

    Private objGroupAccess As New MsGroupAccess.GroupAccess
    Private objGroupAccessData As New MsGroupAccess.GroupAccessData

    Private objCompanyInformation As New MsCompanyInformation.CompanyInformation
    Private objCompanyInformationData As New MsCompanyInformation.CompanyInformationData

    ''' <summary>
    ''' A fixed form name that the rest of the class can use wherever this form must be identified.
    ''' </summary>
    Private Const strFormName As String = "ExportToPDF"

    Private strPathPDF As String
    ''' <summary>
    ''' New String(3) {} holds four slots, at indices 0 through 3, and each one starts as Nothing
    ''' until a path is stored in it.
    ''' </summary>
    Private strCombineFilesPath() As String = New String(3) {}

    Private strW4Combine As String

    Private objSetting As New MsSettingPreparerAndEmployer.SettingPreparerAndEmployer
    ''' <summary>
    ''' Unlike its neighbours, this has no New, so it stays Nothing until a value is assigned.
    ''' Reading its members before then throws NullReferenceException.
    ''' </summary>
    Private objSettingData As MsSettingPreparerAndEmployer.SettingPreparerAndEmployerData

    Private objSetupField As New MsSetupField.SetupField

    Private objAuditTrail As New MsAuditTrailHistory.AuditTrailHistory
    Private objAuditTrailData As New MsAuditTrailHistory.AuditTrailHistoryData

    ''' <summary>
    ''' These Public fields can be set by the caller after construction and before the form is
    ''' shown. Otherwise they keep the empty-string default.
    ''' </summary>
    Public strID As String = ""
    Public strTypePDF As String = ""

    Private objUser As New MsUser.User
    Private objUserData As New MsUser.UserData

    Private objCompanyName As New MsCompanyName.CompanyName
    Private objCompanyNameData As New MsCompanyName.CompanyNameData

    Private objSettingParameter As New MsSettingParameter.SettingParameter
    Private objSettingParameterData As New MsSettingParameter.SettingParameterData

    ''' <summary>
    ''' The employer fields start empty, so code that reads them before they are filled gets empty
    ''' strings, not Nothing.
    ''' </summary>
    Private strCompanyEmployerFirstName As String = ""
    Private strCompanyEmployerLastName As String = ""
    Private strCompanyEmployerPrintTitle As String = ""
    Private strCompanyEmployerSignature As String = ""
    Private strCompanyEmployerNameAddress As String = ""
    Private strCompanyEmployerName As String = ""
    Private strCompanyEmployerAddress As String = ""
    Private strCompanyEmployerCity As String = ""
    Private strCompanyEmployerState As String = ""
    Private strCompanyEmployerZipCode As String = ""
    Private strCompanyEmployerEIN As String = ""
    ''' <summary>
    ''' Defaults to False until employer settings are loaded.
    ''' </summary>
    Private bolCompanyEmployerUseFarmInI9Page1 As Boolean = False


    Private strEmployerID As String = ""
    Private objEmployer As New MsEmployer.Employer

    Private objFarm As New MsFarm.Farm

    Private strFileI9 As String
    Private strFileW4 As String
    Private strFileW4State As String
    Private strFilePDF As String

    ''' <summary>
    ''' The mail client and server are only declared, so both stay Nothing until they are explicitly
    ''' created.
    ''' </summary>
    Private oSmtp As EASendMail.SmtpClient
    Private oServer As EASendMail.SmtpServer


#End Region

    ''' <summary>
    ''' InitializeComponent has to run first, because it creates the WithEvents controls that the
    ''' rest of the form depends on.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

End Class
