' Declares the fields of a Windows form: the controls, set per instance, and the data-access
' objects and employer values that its other code reads. The controls include employee search
' boxes, a start/end date range, a grid with select-all and deselect-all buttons, form-type and
' output option check boxes, two combo boxes, a progress bar, and export and print buttons. The
' constructor runs InitializeComponent after the field initializers have run. Dispose releases the
' component container only on an explicit dispose, and the Finally block always reaches the base
' form's cleanup.
Imports System.Data.SqlServerCe
Imports System.Runtime.InteropServices
Imports eo = Microsoft.Office.Interop.Excel
Imports BarcodeLib
Imports GARVOVAN.DataAccessManager
Imports GARVOVAN.ComponentLib
Imports iTextSharp.text
Imports iTextSharp.text.pdf



<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmExportToPDF
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' These fields are declared WithEvents, so any method that names one of them in a Handles
    ''' clause is attached to its events. Each field is Nothing until it is assigned.
    ''' </summary>
    Friend WithEvents tabMain As System.Windows.Forms.TabControl
    Friend WithEvents tabData As System.Windows.Forms.TabPage
    Friend WithEvents TableLayoutPanel3 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents panelSearching As System.Windows.Forms.Panel
    Friend WithEvents btnDeselectAll As System.Windows.Forms.Button
    Friend WithEvents btnSelectAll As System.Windows.Forms.Button
    Friend WithEvents panelDtg As System.Windows.Forms.Panel
    Friend WithEvents dtgHeader As GARVOVAN.ComponentLib.EnhancedDataGrid
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents dtmEndDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtmStartDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents btnSearch As System.Windows.Forms.Button
    Friend WithEvents txtSearchLastName As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtSearchMiddleName As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtSearchFirstName As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtSearchEmployeeNo As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtSearchBadgeNo As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents btnClear As System.Windows.Forms.Button
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents btnExport As System.Windows.Forms.Button
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents chkI9 As System.Windows.Forms.CheckBox
    Friend WithEvents chkQASpanish As System.Windows.Forms.CheckBox
    Friend WithEvents chkQAEnglish As System.Windows.Forms.CheckBox
    Friend WithEvents chkW4 As System.Windows.Forms.CheckBox
    Friend WithEvents chkCombine As System.Windows.Forms.CheckBox
    Friend WithEvents cmbPreparer As System.Windows.Forms.ComboBox
    Friend WithEvents Label101 As System.Windows.Forms.Label
    Friend WithEvents chkPreparer As System.Windows.Forms.CheckBox
    Friend WithEvents chkPDF As System.Windows.Forms.CheckBox
    Friend WithEvents chkEWAC As System.Windows.Forms.CheckBox
    Friend WithEvents chkNewHire As System.Windows.Forms.CheckBox
    Friend WithEvents chkOverwriteSignaturePDF As System.Windows.Forms.CheckBox
    Friend WithEvents btnCustomField As System.Windows.Forms.Button
    Friend WithEvents chkUseTranslator As System.Windows.Forms.CheckBox
    Friend WithEvents chkEmptyLastLine As System.Windows.Forms.CheckBox
    Friend WithEvents cmbDate As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnPrint As System.Windows.Forms.Button
    Friend WithEvents chkMailingAddress As System.Windows.Forms.CheckBox
    Friend WithEvents chkRemoveI9Dates As System.Windows.Forms.CheckBox

    ''' <summary>
    ''' Each form instance creates its own copies of these objects when the field initializers run.
    ''' That happens after the implicit base constructor and before the constructor body calls
    ''' InitializeComponent.
    ''' </summary>
    Dim objEmployee As New MsEmployees.Employees
    Dim objEmployeeData As New MsEmployees.EmployeesData
    Dim objFormI9 As New MsFormI9.FormI9
    Dim objFormW4 As New MsFormW4.FormW4
    Dim objFormQuestionaire As New MsQuestionaire.Questionaire
    Dim objGroupAccess As New MsGroupAccess.GroupAccess
    Dim objGroupAccessData As New MsGroupAccess.GroupAccessData
    Dim objCompanyInformation As New MsCompanyInformation.CompanyInformation
    Dim objCompanyInformationData As New MsCompanyInformation.CompanyInformationData
    ''' <summary>
    ''' The constant is fixed at compile time and shared by every instance, unlike the per-instance
    ''' fields around it.
    ''' </summary>
    Private Const strFormName As String = "ExportToPDF"
    Dim strPathPDF As String
    ''' <summary>
    ''' The bound 3 is the upper index, not a count, so the array holds four slots, 0 through 3.
    ''' Each slot starts as Nothing.
    ''' </summary>
    Dim strCombineFilesPath(3) As String
    Dim strW4Combine As String
    Dim objSetting As New MsSettingPreparerAndEmployer.SettingPreparerAndEmployer
    ''' <summary>
    ''' Unlike its neighbours, this field is declared without New, so it stays Nothing until some
    ''' code assigns it.
    ''' </summary>
    Dim objSettingData As MsSettingPreparerAndEmployer.SettingPreparerAndEmployerData
    Dim objSetupField As New MsSetupField.SetupField
    Dim objAuditTrail As New MsAuditTrailHistory.AuditTrailHistory
    Dim objAuditTrailData As New MsAuditTrailHistory.AuditTrailHistoryData
    ''' <summary>
    ''' strID and strTypePDF are Public and start as empty strings, so code outside the form can set
    ''' them before using it.
    ''' </summary>
    Public strID As String = ""
    Public strTypePDF As String = ""
    Dim objUser As New MsUser.User
    Dim objUserData As New MsUser.UserData
    Dim objCompanyName As New MsCompanyName.CompanyName
    Dim objCompanyNameData As New MsCompanyName.CompanyNameData
    Dim objSettingParameter As New MsSettingParameter.SettingParameter
    Dim objSettingParameterData As New MsSettingParameter.SettingParameterData


    ''' <summary>
    ''' The employer values start as empty strings rather than Nothing, so reading one before it is
    ''' assigned gives a zero-length string.
    ''' </summary>
    Dim strCompanyEmployerFirstName As String = ""
    Dim strCompanyEmployerLastName As String = ""
    Dim strCompanyEmployerPrintTitle As String = ""
    Dim strCompanyEmployerSignature As String = ""
    Dim strCompanyEmployerNameAddress As String = ""
    Dim strCompanyEmployerName As String = ""
    Dim strCompanyEmployerAddress As String = ""
    Dim strCompanyEmployerCity As String = ""
    Dim strCompanyEmployerState As String = ""
    Dim strCompanyEmployerZipCode As String = ""
    Dim strCompanyEmployerEIN As String = ""
    ''' <summary>
    ''' This flag starts as False, which is also the default value of an unset Boolean field.
    ''' </summary>
    Dim bolCompanyEmployerUseFarmInI9Page1 As Boolean = False
    Dim strEmployerID As String = ""
    Dim objEmployer As New MsEmployer.Employer
    Dim objFarm As New MsFarm.Farm

    ''' <summary>
    ''' Field initializers have already run by the time InitializeComponent is called here.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Try/Finally makes sure the base form's Dispose runs even if releasing the components
        ' throws.
        Try
            ' The disposing flag is True only for an explicit Dispose call. In that case the
            ' container is released, and only if it was ever created, since components may still
            ' be Nothing.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' This passes the same disposing flag on, so the base Form applies the same
            ' explicit-or-finalizer distinction.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
