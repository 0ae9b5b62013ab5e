' Sets up the form's state and lifetime: field initializers create the business and data objects
' it works with, the constructor builds the designer controls, and Dispose frees designer
' components before the base form releases its own resources.
Imports iTextSharp
Imports iTextSharp.text
Imports iTextSharp.text.pdf
Imports DataAccessManager
Imports System.Data.SqlClient
Imports DevExpress.XtraEditors
Imports BarcodeLib.Barcode

Partial Public Class frmFormI9New
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer

	Dim objFormI9 As New MsFormI9.FormI9
	''' <summary>
	''' Field initializers run during construction, before InitializeComponent, so these objects
	''' already exist when the controls are built.
	''' </summary>
	Dim objFormI9Data As New MsFormI9.FormI9Data
	Dim objEmployee As New MsEmployees.Employees
	Dim objEmployeeData As New MsEmployees.EmployeesData
	Dim objPosition As New MsPosition.Position
	Private winGenFunc As New WinGenFunction
	Private objState As New MsState.State
	Dim objDocumentTitle As New MsDocumentTitle.DocumentTitle
	Dim objSetting As New MsSettingPreparerAndEmployer.SettingPreparerAndEmployer
	Dim objSettingData As New MsSettingPreparerAndEmployer.SettingPreparerAndEmployerData
	Dim objGroupAccess As New MsGroupAccess.GroupAccess
	Dim objGroupAccessData As New MsGroupAccess.GroupAccessData
	Private objCountry As New MsCountry.Country
	''' <summary>
	''' Starts as an empty string rather than Nothing.
	''' </summary>
	Private srcTakePicture As String = ""
	Dim m_objSetting As New MsSettingPreparerAndEmployer.SettingPreparerAndEmployer
	Dim objCompanyInformation As New MsCompanyInformation.CompanyInformation
	Dim objCompanyInformationData As New MsCompanyInformation.CompanyInformationData
	Dim strPathPDF As String = ""

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' The components container is disposed only on an explicit Dispose call, not during
            ' finalization, and only when the designer created one.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Placed in Finally so the base form still releases its resources even if disposing
            ' the components throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
