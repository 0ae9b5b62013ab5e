' Partial definition of a Windows Form that declares the state the rest of the class works on, and
' its construction and disposal. Most business objects come in pairs, an object and a matching
' Data object from the same Ms namespace. A series of company and employer strings and flags are
' also declared here. Every field is created by its initializer, and because the class is partial,
' each field is shared with every other part of the class.
Imports System.Drawing.Imaging
Imports ExceptionHandler
Imports ConfigurationManager
Imports DataAccessManager
Imports System.ComponentModel
Imports EASendMail
Imports System.Collections.Generic
Imports System.Data.SqlClient
Partial Public Class frmEmployeeEvdaTor
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer

#Region "Data member declaration"
    ''' <summary>
    ''' Field initializers run before the constructor body, so all these objects already exist when
    ''' InitializeComponent is called and when any handler fires afterwards.
    ''' </summary>
    Private objEmployee As New MsEmployees.Employees
    Private objEmployeeData As New MsEmployees.EmployeesData
    Private objPosition As New MsPosition.Position
    Private objPositionData As New MsPosition.PositionData
    Private winGenFunc As WinGenFunction = New WinGenFunction()
    Private objState As New MsState.State
    ''' <summary>
    ''' VB array bounds are upper indexes, so this holds 14 elements, 0 through 13; it is Public, so
    ''' code outside the form can read or replace it.
    ''' </summary>
    Public m_strColNameField(13) As String
    Private objEmployeeHistory As New MsEmployeeHistory.EmployeeHistory
    Private objEmployeeHistoryData As New MsEmployeeHistory.EmployeeHistoryData
    Private objLogImportEmployee As New MsLogImportEmployee.LogImportEmployee
    Private objLogImportEmployeeData As New MsLogImportEmployee.LogImportEmployeeData
    Private objGroupAccess As New MsGroupAccess.GroupAccess
    Private objGroupAccessData As New MsGroupAccess.GroupAccessData
    Private objFormI9 As New MsFormI9.FormI9
    Private objFormI9Data As New MsFormI9.FormI9Data
    Private objDocumentTitle As New MsDocumentTitle.DocumentTitle
    Private objSetting As New MsSettingPreparerAndEmployer.SettingPreparerAndEmployer
    Private objSettingData As New MsSettingPreparerAndEmployer.SettingPreparerAndEmployerData
    ''' <summary>
    ''' Dim at class level makes this field Private, like its neighbours.
    ''' </summary>
    Dim srcTakePicture As String = ""
    ''' <summary>
    ''' This is a separate instance from objSetting even though the type is the same, so values set
    ''' on one do not appear on the other.
    ''' </summary>
    Private m_objSetting As MsSettingPreparerAndEmployer.SettingPreparerAndEmployer = New MsSettingPreparerAndEmployer.SettingPreparerAndEmployer
    Private objCountry As New MsCountry.Country
    Private objCompanyInformation As New MsCompanyInformation.CompanyInformation
    Private objCompanyInformationData As New MsCompanyInformation.CompanyInformationData
    Private strPathPDF As String = ""
    Private objFormW4 As New MsFormW4.FormW4
    Private objFormW4Data As New MsFormW4.FormW4Data
    Private objEmployeeComment As New MsEmployeeComment.EmployeeComment
    Private objEmployeeTraining As New MsEmployeeTraining.EmployeeTraining
    Private objTrainingTaskGroup As New MsTrainingTaskGroup.TrainingTaskGroup
    Private objTrainingTrainer As New MsTrainingTrainer.TrainingTrainer
    Private objPrintBadgeHistory As New MsEmployeePrintBadgeHistory.EmployeePrintBadgeHistory
    Private objPrintBadgeHistoryData As New MsEmployeePrintBadgeHistory.EmployeePrintBadgeHistoryData
    Private objAuditTrail As New MsAuditTrailHistory.AuditTrailHistory
    Private objAuditTrailData As New MsAuditTrailHistory.AuditTrailHistoryData
    Private objCrew As New MsCrew.Crew
    ''' <summary>
    ''' Starts False for each new form instance.
    ''' </summary>
    Private bolEditActiveFlag As Boolean = False
    Private objSettingParameter As New MsSettingParameter.SettingParameter
    Private objSettingParameterData As New MsSettingParameter.SettingParameterData
    Private objUser As New MsUser.User
    Private objUserData As New MsUser.UserData
    Private objUserAccess As New MsUserAccess.UserAccess
    Private objUserAccessData As New MsUserAccess.UserAccessData
    Private objCompanyName As New MsCompanyName.CompanyName
    Private objCompanyNameData As New MsCompanyName.CompanyNameData
    Private objEmployeeFaceTemplate As New MsEmployeeFaceTemplates.EmployeeFaceTemplates
    Private objEmployeeFaceTemplateData As New MsEmployeeFaceTemplates.EmployeeFaceTemplatesData
    ''' <summary>
    ''' These strings start as "" rather than Nothing, so string operations on them do not throw
    ''' before they are assigned.
    ''' </summary>
    Private strEditBirthday As String = ""
    Private strCompanyReportID As String = ""
    Private strCompanyCompanyNameInReport As String = ""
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
    Private strCompanyPhoneNo As String = ""
    Private bolCompanyEmployerUseFarmInI9Page1 As Boolean = False
    Private strEmployerID As String = ""
    Private objFarm As New MsFarm.Farm
    Private objEmployer As New MsEmployer.Employer
    Private objIssuingAuthority As New MsIssuingAuthority.IssuingAuthority
#End Region

    ''' <summary>
    ''' The constructor does only designer setup; the state above is already built by the field
    ''' initializers.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes sure the base Dispose still runs if disposing the component container
        ' throws.
        Try
            ' disposing is False when called from the finalizer, and managed objects must not be
            ' touched then; components stays Nothing when the designer created no components.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' The base Form releases its own window handle and controls here, so this call must
            ' come last.
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
