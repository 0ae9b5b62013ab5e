' Part of the employee input form, a DevExpress XtraForm. It holds the form's editors, buttons,
' pictures and labels as WithEvents fields, along with one instance per form of each business
' object used for employees-tablet, setup, import log, employee history, position, audit trail and
' crew records. Most of these objects are paired with a matching data holder. Three public fields,
' strStatus, strID and bolIsEdit, can be set by other code before the form is shown. The
' constructor builds the controls, and Dispose releases the component container before passing
' disposal on to the base form.
Imports BadgeEntry.MsEmployeesTablet
Imports BadgeEntry.ComboLib
Imports DataAccessManager.DBExactConnection
Imports BadgeEntry.CrystalLib
Imports BadgeEntry.MsSetup
Imports BadgeEntry.MsLogImportEmployee
Imports BadgeEntry.MsAuditTrailHistory
Imports BadgeEntry.MsEmployeeHistory
Imports BadgeEntry.MsPosition
Imports BadgeEntry.MsEmployee
Imports BadgeEntry.MsCrew
Imports DevExpress.XtraEditors.TileControlPainter
Imports DevExpress.XtraEditors
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmEmployeeInput
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Container for non-control components that need disposing with the form; it stays Nothing if
    ''' none were created, which is why Dispose checks it.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses attach event handlers to these controls, and Visual Basic
    ''' moves those handlers to the new object whenever a field is reassigned.
    ''' </summary>
    Friend WithEvents txtDocAuthority1 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtDocID2 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents dtmDocExpiry2 As DevExpress.XtraEditors.DateEdit
    Friend WithEvents cmbDocType2 As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents txtDocAuthority2 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtTemp1 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtTemp2 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents btnPrev3 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnNext3 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents txtTemp3 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents tabFormW4 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents pnlW4 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents lblShowName3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents pnlW4_1 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents cmbMaritalStatus As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents txtAllowance As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl15 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents PanelControl2 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents LabelControl16 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents PanelControl3 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents LabelControl17 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtWithold As DevExpress.XtraEditors.TextEdit
    Friend WithEvents btnPrev4 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnSignature As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents imgSignature As System.Windows.Forms.PictureBox
    Friend WithEvents txtTemp4 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents chkH2A As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents btnOtherForms As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LabelControl21 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl20 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl19 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl18 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents SplitContainerControl2 As DevExpress.XtraEditors.SplitContainerControl
    Friend WithEvents cmbResidentStatus As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents LabelControl12 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents dtmAlienExpirationDate As DevExpress.XtraEditors.DateEdit
    Friend WithEvents LabelControl14 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtAlienID As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl13 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents PictureEdit1 As DevExpress.XtraEditors.PictureEdit
    Friend WithEvents cmbCrew As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents LabelControl22 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl24 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtAptNo As DevExpress.XtraEditors.TextEdit
    Friend WithEvents chkNewHire As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents btnPDFForm As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LabelControl23 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents dtmDateHire As DevExpress.XtraEditors.DateEdit
    Friend WithEvents LabelControl31 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl29 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl27 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl25 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl32 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl30 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl28 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl26 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl33 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtConfirmationSSNo As DevExpress.XtraEditors.TextEdit
    Friend WithEvents btnSignatureCamera As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents chkTraining As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents btnAddNew As DevExpress.XtraEditors.SimpleButton

    ''' <summary>
    ''' Each business object is created once per form instance when the form is constructed, so
    ''' separate forms never share these objects.
    ''' </summary>
    Dim objEmployee As New EmployeesTablet
    Dim objEmployeeData As New EmployeesTabletData
    Dim objSetup As New Setup
    Dim objSetupData As New SetupData
    ''' <summary>
    ''' Public mode flag that other code can set; it starts as "Insert" unless a caller changes it
    ''' before use.
    ''' </summary>
    Public strStatus As String = "Insert"
    ''' <summary>
    ''' Public record identifier set from outside; it is Nothing until a caller assigns it.
    ''' </summary>
    Public strID As String
    ''' <summary>
    ''' Public edit flag that starts False, so a new form is not in edit mode unless a caller sets
    ''' it.
    ''' </summary>
    Public bolIsEdit As Boolean = False
    Dim objLogImportEmployee As New LogImportEmployee
    Dim objLogImportEmployeeData As New LogImportEmployeeData
    Dim objEmployeeHistory As New EmployeeHistory
    Dim objEmployeeHistoryData As New EmployeeHistoryData
    Dim objPosition As New Position
    Dim objPositionData As New PositionData
    Dim objAuditTrail As New AuditTrailHistory
    Dim objAuditTrailData As New AuditTrailHistoryData
    ''' <summary>
    ''' The crew object is the only business object here without a paired data holder field.
    ''' </summary>
    Dim objCrew As New Crew

    ''' <summary>
    ''' InitializeComponent must run before anything touches the control fields, because until it
    ''' runs they are all Nothing.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Managed components are released only on an explicit Dispose; on the finalizer path,
        ' disposing is False and they must not be touched.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call runs in every case so the form's window handle and child controls are
        ' released even when there is no component container.
        MyBase.Dispose(disposing)
    End Sub

End Class
