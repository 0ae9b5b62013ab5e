Imports System.Data.SqlClient
Imports System.Collections.Generic
Imports System.Data.SqlServerCe
Imports Microsoft.VisualBasic

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmBadgeEntry
    Inherits System.Windows.Forms.Form

    Private objEmployee As MsEmployees.Employees = New MsEmployees.Employees()
    Private objEmployeeData As MsEmployees.EmployeesData = New MsEmployees.EmployeesData()
    Private objPosition As MsPosition.Position = New MsPosition.Position()
    Private objPositionData As MsPosition.PositionData = New MsPosition.PositionData()
    Private bolEdit As Boolean
    Private winGenFunc As WinGenFunction = New WinGenFunction()
    Private objState As MsState.State = New MsState.State()
    Public m_strColNameField(9) As String
    Private objLogImportEmployee As MsLogImportEmployee.LogImportEmployee = New MsLogImportEmployee.LogImportEmployee()
    Private objLogImportEmployeeData As MsLogImportEmployee.LogImportEmployeeData = New MsLogImportEmployee.LogImportEmployeeData()
    Private videoDevices As AForge.Video.DirectShow.FilterInfoCollection
    Private videoDevice As AForge.Video.DirectShow.VideoCaptureDevice
    Private videoCapabilities As AForge.Video.DirectShow.VideoCapabilities()
    Private snapshotCapabilities As AForge.Video.DirectShow.VideoCapabilities()
    Private objGroupAccess As MsGroupAccess.GroupAccess = New MsGroupAccess.GroupAccess()
    Private objGroupAccessData As MsGroupAccess.GroupAccessData = New MsGroupAccess.GroupAccessData()
    Private Const strFormName As String = "Employee"
    Private objCompanyInformation As MsCompanyInformation.CompanyInformation = New MsCompanyInformation.CompanyInformation()
    Private objCompanyInformationData As MsCompanyInformation.CompanyInformationData
    Private oWebCam As WebCamera.WebCam
    Private objSettingParameter As MsSettingParameter.SettingParameter = New MsSettingParameter.SettingParameter()
    Private objSettingParameterData As MsSettingParameter.SettingParameterData = New MsSettingParameter.SettingParameterData()

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents panelButton As System.Windows.Forms.Panel
    Friend WithEvents tabMain As System.Windows.Forms.TabControl
    Friend WithEvents tabData As System.Windows.Forms.TabPage
    Friend WithEvents TableLayoutPanel3 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents panelSearching As System.Windows.Forms.Panel
    Friend WithEvents panelDtg As System.Windows.Forms.Panel
    Friend WithEvents dtgHeader As GARVOVAN.ComponentLib.EnhancedDataGrid
    Friend WithEvents tabDetail As System.Windows.Forms.TabPage
    Friend WithEvents txtLastName As System.Windows.Forms.TextBox
    Friend WithEvents txtMiddleName As System.Windows.Forms.TextBox
    Friend WithEvents txtFirstName As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtEmployeeNo As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtBadgeNo As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtID As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtSearchBadgeNo As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtSearchMiddleName As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtSearchFirstName As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtSearchEmployeeNo As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtSearchLastName As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents btnSearch As System.Windows.Forms.Button
    Friend WithEvents Toolbar As System.Windows.Forms.ToolBar
    Friend WithEvents btnNew As System.Windows.Forms.ToolBarButton
    Friend WithEvents btnUpdate As System.Windows.Forms.ToolBarButton
    Friend WithEvents btnDelete As System.Windows.Forms.ToolBarButton
    Friend WithEvents btnPrint As System.Windows.Forms.ToolBarButton
    Friend WithEvents btnFirst As System.Windows.Forms.ToolBarButton
    Friend WithEvents btnPrev As System.Windows.Forms.ToolBarButton
    Friend WithEvents btnNext As System.Windows.Forms.ToolBarButton
    Friend WithEvents btnLast As System.Windows.Forms.ToolBarButton
    Friend WithEvents btnSaveAndNew As System.Windows.Forms.ToolBarButton
    Friend WithEvents btnSave As System.Windows.Forms.ToolBarButton
    Friend WithEvents btnCancel As System.Windows.Forms.ToolBarButton
    Friend WithEvents imgListToolbox As System.Windows.Forms.ImageList
    Friend WithEvents btnShowPicture As System.Windows.Forms.Button
    Friend WithEvents imgEmployee As System.Windows.Forms.PictureBox
    Friend WithEvents MainMenu As System.Windows.Forms.MainMenu
    Friend WithEvents mnuRecord As System.Windows.Forms.MenuItem
    Friend WithEvents mnuRecNew As System.Windows.Forms.MenuItem
    Friend WithEvents mnuRecUpdate As System.Windows.Forms.MenuItem
    Friend WithEvents mnuRecSave As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem5 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuRecDelete As System.Windows.Forms.MenuItem
    Friend WithEvents mnuRecCancel As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem8 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem9 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem10 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem11 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuRecRefresh As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem13 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuRecPrev As System.Windows.Forms.MenuItem
    Friend WithEvents mnuRecNext As System.Windows.Forms.MenuItem
    Friend WithEvents mnuRecLast As System.Windows.Forms.MenuItem
    Friend WithEvents mnuRecSaveNew As System.Windows.Forms.MenuItem
    Friend WithEvents mnuRecFirst As System.Windows.Forms.MenuItem
    Friend WithEvents panelWebcam As System.Windows.Forms.Panel
    Friend WithEvents lblMessageWebcam As System.Windows.Forms.Label
    Friend WithEvents dtmStartDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents dtmEndDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents btnClear As System.Windows.Forms.Button
    Friend WithEvents btnPrintMulti As System.Windows.Forms.ToolBarButton
    Friend WithEvents btnClearData As System.Windows.Forms.ToolBarButton
    Friend WithEvents btnClearEmployee As System.Windows.Forms.ToolBarButton
    Friend WithEvents btnEmpty As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton1 As System.Windows.Forms.ToolBarButton
    Friend WithEvents txtFilter As System.Windows.Forms.TextBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents btnFilter As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents btnImport As System.Windows.Forms.Button
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents btnBrowseImageEmployee As System.Windows.Forms.Button
    Friend WithEvents gbCustomFields As System.Windows.Forms.GroupBox
    Friend WithEvents txtCustomField5 As System.Windows.Forms.TextBox
    Friend WithEvents txtCustomFieldValue5 As System.Windows.Forms.TextBox
    Friend WithEvents txtCustomField4 As System.Windows.Forms.TextBox
    Friend WithEvents txtCustomFieldValue4 As System.Windows.Forms.TextBox
    Friend WithEvents txtCustomField3 As System.Windows.Forms.TextBox
    Friend WithEvents txtCustomFieldValue3 As System.Windows.Forms.TextBox
    Friend WithEvents txtCustomField2 As System.Windows.Forms.TextBox
    Friend WithEvents txtCustomFieldValue2 As System.Windows.Forms.TextBox
    Friend WithEvents txtCustomField1 As System.Windows.Forms.TextBox
    Friend WithEvents txtCustomFieldValue1 As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtTandemElement As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtWidth As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents txtHeight As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents txtSecondLastName As System.Windows.Forms.TextBox
    Friend WithEvents lblTotalEmployee As System.Windows.Forms.Label
    Friend WithEvents txtCrew As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents btnImageClear As System.Windows.Forms.Button
    Friend WithEvents txtRFC As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents txtIMSS As System.Windows.Forms.TextBox
    Friend WithEvents txtNSS As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
End Class
