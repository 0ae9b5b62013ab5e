' Declares the controls and working state for an employee-editing Windows Form. It holds employee,
' position, state, history, import-log, group-access and company-information objects alongside
' AForge DirectShow capture fields. Each instance gets its own copies, created when the form is
' constructed.
Imports System.Data.OleDb
Imports System.Data.SqlServerCe
Imports System.IO.File
Imports System.Drawing
Imports System.Runtime.Serialization.Formatters.Binary
Imports AForge.Video
Imports AForge.Video.DirectShow
Imports ConfigurationManager.clsConfig
Imports GARVOVAN.DataAccess.DtbOperation
Imports GARVOVAN.ExceptionHandler.ExceptionManager
Imports GARVOVAN.ComponentLib.ComponentLib.clsConstant
Imports GARVOVAN.ComponentLib.ComponentLib
Imports GARVOVAN.Localization
Imports Microsoft.Office.Interop
Imports BadgeEntry.MsEmployees
Imports BadgeEntry.MsPosition
Imports BadgeEntry.MsState
Imports BadgeEntry.MsEmployeeHistory
Imports BadgeEntry.MsLogImportEmployee
Imports BadgeEntry.MsGroupAccess
Imports BadgeEntry.MsCompanyInformation

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmEmployee
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Friend WithEvents lets any Handles clause bound to a control fire once the field is
    ''' assigned, and lets other code in the same assembly reach the control.
    ''' </summary>
    Friend WithEvents btnBrowseImageEmployee As Button
    Friend WithEvents txtLastUpdateTime As TextBox
    Friend WithEvents lblTotalEmployee As Label
    Friend WithEvents dtgHeader As GARVOVAN.ComponentLib.EnhancedDataGrid
    Friend WithEvents btnFunction As Button
    Friend WithEvents mnuFunction As ContextMenuStrip
    Friend WithEvents mnuItemShowDuplicate As ToolStripMenuItem
    Friend WithEvents mnuItemShowAllData As ToolStripMenuItem
    Friend WithEvents panelWebcam As Panel
    Friend WithEvents txtWidth As TextBox
    Friend WithEvents Label33 As Label
    Friend WithEvents txtHeight As TextBox
    Friend WithEvents Label34 As Label
    Friend WithEvents lblMessageWebcam As Label
    Friend WithEvents gbCustomFields As GroupBox
    ''' <summary>
    ''' Five custom field name and value text box pairs, numbered 1 to 5, sit together in
    ''' gbCustomFields.
    ''' </summary>
    Friend WithEvents txtCustomField5 As TextBox
    Friend WithEvents txtCustomFieldValue5 As TextBox
    Friend WithEvents txtCustomField4 As TextBox
    Friend WithEvents txtCustomFieldValue4 As TextBox
    Friend WithEvents txtCustomField3 As TextBox
    Friend WithEvents txtCustomFieldValue3 As TextBox
    Friend WithEvents txtCustomField2 As TextBox
    Friend WithEvents txtCustomFieldValue2 As TextBox
    Friend WithEvents txtCustomField1 As TextBox
    Friend WithEvents txtCustomFieldValue1 As TextBox
    Friend WithEvents Label38 As Label
    Friend WithEvents TextBox1 As TextBox
    Friend WithEvents Label39 As Label
    Friend WithEvents Label40 As Label
    Friend WithEvents txtSecondLastName As TextBox
    Friend WithEvents txtCrew As TextBox
    Friend WithEvents Label41 As Label
    Friend WithEvents txtS1AptNo As TextBox
    Friend WithEvents Label42 As Label
    Friend WithEvents btnImageClear As Button
    Friend WithEvents dtmDateHire As DateTimePicker
    Friend WithEvents Label43 As Label
    Friend WithEvents txtPDFFileName As TextBox
    Friend WithEvents Label44 As Label
    Friend WithEvents txtCompanyName As TextBox
    Friend WithEvents Label45 As Label

#Region "Variable"
    ''' <summary>
    ''' Fields declared with New are built during form construction, before the constructor body
    ''' runs, so each form instance owns separate data objects.
    ''' </summary>
    Dim objEmployee As New Employees
    Dim objEmployeeData As New EmployeesData
    Dim objPosition As New Position
    Dim objPositionData As New PositionData
    ''' <summary>
    ''' A Boolean field starts as False until code sets it.
    ''' </summary>
    Dim bolEdit As Boolean
    Dim winGenFunc As New WinGenFunction
    Dim objState As New State
    ''' <summary>
    ''' VB array bounds are inclusive, so (11) gives 12 elements, indexed 0 through 11.
    ''' </summary>
    Public m_strColNameField(11) As String
    Dim objEmployeeHistory As New EmployeeHistory
    Dim objEmployeeHistoryData As New EmployeeHistoryData
    Dim objLogImportEmployee As New LogImportEmployee
    Dim objLogImportEmployeeData As New LogImportEmployeeData
    ''' <summary>
    ''' The AForge capture fields stay Nothing until assigned, so code must set them before reading
    ''' device or capability information.
    ''' </summary>
    Dim videoDevices As FilterInfoCollection
    Dim videoDevice As VideoCaptureDevice
    Dim videoCapabilities As VideoCapabilities()
    Dim snapshotCapabilities As VideoCapabilities()
    Dim objGroupAccess As New GroupAccess
    Dim objGroupAccessData As New GroupAccessData
    ''' <summary>
    ''' Const makes this a compile-time value shared by every instance, not a per-form field.
    ''' </summary>
    Private Const strFormName As String = "Employee"
    Dim objCompanyInformation As New CompanyInformation
    ''' <summary>
    ''' Unlike its neighbours this field has no New, so it is Nothing until assigned, and using it
    ''' earlier raises a NullReferenceException.
    ''' </summary>
    Dim objCompanyInformationData As CompanyInformationData
#End Region

    ''' <summary>
    ''' WinForms needs InitializeComponent to run before any control field is touched.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub
End Class
