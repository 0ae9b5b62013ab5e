' Declares one part of a Windows Forms main-menu class that holds the signed-in session context
' and the menu's buttons, panel and menu items. Public string and Boolean fields carry user,
' profile, company, farm and employer values that other code can read or set on the form instance.
' Helper objects for users, settings, import scripts, options, audit trail and employees are
' created with each form instance. The constructor builds the designer controls, and Dispose
' releases the component container before the base form cleans up.
Imports System
Imports System.Uri
Imports System.Object
Imports System.Data.SqlClient
Imports Excel = Microsoft.Office.Interop.Excel
Imports System.Runtime.InteropServices
Imports BadgeEntry.MsUser
Imports BadgeEntry.MsSettingParameter
Imports BadgeEntry.MsEmployees
Imports BadgeEntry.MsImportScript
Imports BadgeEntry.MsOptions
Imports BadgeEntry.MsAuditTrailHistory


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmMainMenu
    Inherits System.Windows.Forms.Form

#Region "Global Variables - Public Data Members"
    ''' <summary>
    ''' Each public string starts as an empty string rather than Nothing, so reading a value that
    ''' was never assigned gives empty text.
    ''' </summary>
    Public m_strUserID As String = ""
    Public m_strProfileID As String = ""
    Public m_strUserGroupID As String = ""
    Public m_strUserModuleID As String = ""
    Public m_strCompanyName As String = ""
    Public m_strCompanyNameInReport As String = ""
    Public m_strLocationFarm As String = ""
    Public m_strEmployerID As String = ""
    Public m_strEmployerName As String = ""
    Public m_strFarmID As String = ""
    ''' <summary>
    ''' Both flags start False until other code sets them.
    ''' </summary>
    Public m_bolInputPassword As Boolean = False
    Public m_bolUseSession As Boolean = False

    ''' <summary>
    ''' These objects are created when the form is constructed, so each menu form has its own
    ''' instances that outside code can reach through these public fields.
    ''' </summary>
    Public objUser As New User
    Public objSettingParameter As New SettingParameter
    Public objSettingParameterData As New SettingParameterData

#End Region

#Region "Global Variable - Other Data Members"

    ''' <summary>
    ''' These private helpers are also created per form instance and are visible only inside this
    ''' class.
    ''' </summary>
    Dim m_BalTip As New BalloonTip
    Dim objImportScript As New ImportScript
    Dim objOptions As New Options

    ' Audit Trail
    Dim objAuditTrail As New AuditTrailHistory
    Dim objAuditTrailData As New AuditTrailHistoryData

    ' Employees
    Dim objEmployee As New Employees
#End Region

    ''' <summary>
    ''' By the designer convention, InitializeComponent creates the controls declared below. Without
    ''' this call, those WithEvents fields stay Nothing.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes the base form's Dispose run even if disposing the component
        ' container throws.
        Try
            ' When disposing is False, the call comes from finalization, so managed components are
            ' left alone. The Nothing check covers a form with no container.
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
    ''' WithEvents lets Handles clauses attach event handlers automatically whenever a control is
    ''' assigned to one of these fields.
    ''' </summary>
    Friend WithEvents btnGarvovanFRBadgeEntry As System.Windows.Forms.Button
    Friend WithEvents btnGarvovanFRExportToFamous As System.Windows.Forms.Button
    Friend WithEvents btnGarvovanFRFormI9 As System.Windows.Forms.Button
    Friend WithEvents btnGarvovanFRExport As System.Windows.Forms.Button
    Friend WithEvents btnGarvovanFRSetting As System.Windows.Forms.Button
    Friend WithEvents btnGarvovanFRFormW4 As System.Windows.Forms.Button
    Friend WithEvents btnGarvovanFRExportPDF As System.Windows.Forms.Button
    Friend WithEvents btnGarvovanFRExportToDatatech As System.Windows.Forms.Button
    Friend WithEvents pnlGarvovanFR As DevExpress.XtraEditors.PanelControl
    Friend WithEvents btnGarvovanFRSettingBadge As System.Windows.Forms.Button
    Friend WithEvents btnGarvovanFRReportTemplate As System.Windows.Forms.Button
    Friend WithEvents mnuGarvovanFRBadge As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuGarvovanFrSettingBadge As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuGarvovanFrReportTemplate As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnGarvovanFRNewHire As Button
    Friend WithEvents btnGarvovanFRTrainer As Button
    Friend WithEvents btnGarvovanFRTaskGroup As Button
    Friend WithEvents btnGarvovanFRPosition As Button
    Friend WithEvents btnGarvovanFRCrew As Button
    Friend WithEvents btnGarvovanFRCompanyName As Button
    Friend WithEvents btnGarvovanFRFarm As Button
    Friend WithEvents btnGarvovanFREmployer As Button
    Friend WithEvents mnuRptSupervisorCard As ToolStripMenuItem
    Friend WithEvents btnSendEmployeeDocuments As Button
    Friend WithEvents mnuAuditTrail As ToolStripMenuItem
    Friend WithEvents mnuListI9Documents As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuIssuingAuthority As ToolStripMenuItem

End Class
