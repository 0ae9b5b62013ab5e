' Part of a Windows Forms form class that declares its controls and its capture and settings
' fields. Citizenship checkboxes and a birth date picker carry an S1 prefix, while signer address
' fields, document title combos, issuing authority combos, document numbers and expiration pickers
' carry S2 prefixes and sit under a DevExpress tab page. Because the controls are declared
' WithEvents, methods of this class can attach to their events through Handles clauses. The AForge
' video fields hold capture device state, and the settings field holds one preparer and employer
' data object shared by the class.
Imports System.Data.SqlClient
Imports DataAccessManager
Imports Microsoft.Win32
Imports BadgeEntry.SystemConstant
Imports BadgeEntry.ApplicationConstant
Imports ComponentLibConstant
Imports AForge.Video.DirectShow
Imports AForge.Video
Imports EASendMail45
Imports System.Drawing.Imaging
Imports Microsoft.Office
Imports MySpire.Doc
Imports MySpire.Doc.Documents
Imports Ionic.Zip
Imports System.ComponentModel

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmEmployeeEvdaTor
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' The four status checkboxes share the S1 prefix with dtpS1Bod. As Friend fields, any code in
    ''' the same assembly can read or change them, not only this form.
    ''' </summary>
    Friend WithEvents chkS1AlienAuthorizedToWork As System.Windows.Forms.CheckBox
    Friend WithEvents chkS1LawfullPermanentResident As System.Windows.Forms.CheckBox
    Friend WithEvents chkS1NonUSCitizen As System.Windows.Forms.CheckBox
    Friend WithEvents chkS1USCitizen As System.Windows.Forms.CheckBox
    Friend WithEvents Label55 As System.Windows.Forms.Label
    Friend WithEvents Label56 As System.Windows.Forms.Label
    Friend WithEvents Label57 As System.Windows.Forms.Label
    Friend WithEvents Label58 As System.Windows.Forms.Label
    Friend WithEvents Label59 As System.Windows.Forms.Label
    Friend WithEvents Label60 As System.Windows.Forms.Label
    Friend WithEvents dtpS1Bod As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label61 As System.Windows.Forms.Label
    Friend WithEvents Label62 As System.Windows.Forms.Label
    Friend WithEvents Label63 As System.Windows.Forms.Label
    Friend WithEvents Label64 As System.Windows.Forms.Label
    Friend WithEvents Label65 As System.Windows.Forms.Label
    Friend WithEvents Label66 As System.Windows.Forms.Label
    Friend WithEvents Label71 As System.Windows.Forms.Label
    Friend WithEvents Label73 As System.Windows.Forms.Label
    Friend WithEvents Label74 As System.Windows.Forms.Label
    ''' <summary>
    ''' tabSection2 is a DevExpress XtraTabPage, not a Windows Forms TabPage, so it needs the
    ''' DevExpress tab library at run time. Panel4 and the S2 controls that follow belong with it by
    ''' name.
    ''' </summary>
    Friend WithEvents tabSection2 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents Label87 As System.Windows.Forms.Label
    Friend WithEvents Label88 As System.Windows.Forms.Label
    Friend WithEvents Label89 As System.Windows.Forms.Label
    Friend WithEvents Label90 As System.Windows.Forms.Label
    Friend WithEvents Label75 As System.Windows.Forms.Label
    Friend WithEvents Label76 As System.Windows.Forms.Label
    Friend WithEvents Label77 As System.Windows.Forms.Label
    Friend WithEvents Label86 As System.Windows.Forms.Label
    Friend WithEvents Label91 As System.Windows.Forms.Label
    Friend WithEvents txtS2SignaturePrintNameFirst As System.Windows.Forms.TextBox
    Friend WithEvents Label92 As System.Windows.Forms.Label
    ''' <summary>
    ''' The PictureBox holds a signature image as a bitmap. It is not a text field, so copying or
    ''' saving it takes image handling, not string handling.
    ''' </summary>
    Friend WithEvents imgEmployerSignatureSection2 As System.Windows.Forms.PictureBox
    Friend WithEvents cmbS2SignatureAddressState As System.Windows.Forms.ComboBox
    Friend WithEvents Label93 As System.Windows.Forms.Label
    Friend WithEvents Label94 As System.Windows.Forms.Label
    Friend WithEvents Label95 As System.Windows.Forms.Label
    Friend WithEvents txtS2SignatureAddressZipCode As System.Windows.Forms.TextBox
    Friend WithEvents txtS2SignatureAddressCity As System.Windows.Forms.TextBox
    Friend WithEvents txtS2SignatureAddressStreetNameNo As System.Windows.Forms.TextBox
    Friend WithEvents Label96 As System.Windows.Forms.Label
    Friend WithEvents Label97 As System.Windows.Forms.Label
    Friend WithEvents Label98 As System.Windows.Forms.Label
    Friend WithEvents Label99 As System.Windows.Forms.Label
    Friend WithEvents Label100 As System.Windows.Forms.Label
    ''' <summary>
    ''' Each checkbox is paired by name with a group box: chkListBC with gbListBC and chkListA with
    ''' gbListA. The B and C controls have one title, issuing authority and expiration slot each.
    ''' </summary>
    Friend WithEvents chkListBC As System.Windows.Forms.CheckBox
    Friend WithEvents gbListBC As System.Windows.Forms.GroupBox
    Friend WithEvents cmbs2CDocumentTitle As System.Windows.Forms.ComboBox
    Friend WithEvents cmbs2BDocumentTitle As System.Windows.Forms.ComboBox
    Friend WithEvents btnClickListBC As System.Windows.Forms.Button
    Friend WithEvents dtps2CExpirationDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtps2BExpirationDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents txts2BDocumentNo As System.Windows.Forms.TextBox
    Friend WithEvents chkListA As System.Windows.Forms.CheckBox
    Friend WithEvents gbListA As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' List A title and issuing authority combos are numbered 1 to 3, so a change to one slot
    ''' usually has to be repeated across all three to keep them consistent.
    ''' </summary>
    Friend WithEvents cmbs2ADocumentTitle3 As System.Windows.Forms.ComboBox
    Friend WithEvents btnClickListA As System.Windows.Forms.Button
    Friend WithEvents dtps2AExpirationDate3 As System.Windows.Forms.DateTimePicker
    Friend WithEvents txts2ADocumentNo3 As System.Windows.Forms.TextBox
    Friend WithEvents cmbs2ADocumentTitle2 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbs2ADocumentTitle1 As System.Windows.Forms.ComboBox
    Friend WithEvents dtps2AExpirationDate2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents btnSign As System.Windows.Forms.Button
    Friend WithEvents chkSupervisor As System.Windows.Forms.CheckBox
    Friend WithEvents chkTempWorker As System.Windows.Forms.CheckBox
    Friend WithEvents cmbCountry As System.Windows.Forms.ComboBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents chkFoodEligible As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' The EI-suffixed controls form a parallel set beside the plain ones: title, number and
    ''' expiration for A slot 2, plus issuing authority for A slots 1 and 2, B and C.
    ''' </summary>
    Friend WithEvents cmbs2ADocumentTitle2EI As System.Windows.Forms.ComboBox
    Friend WithEvents dtps2AExpirationDate2EI As System.Windows.Forms.DateTimePicker
    Friend WithEvents txts2ADocumentNo2EI As System.Windows.Forms.TextBox
    Friend WithEvents cmbs2AIssuingAuth2EI As System.Windows.Forms.ComboBox
    Friend WithEvents cmbs2AIssuingAuth1EI As System.Windows.Forms.ComboBox
    Friend WithEvents cmbs2CIssuingAuthEI As System.Windows.Forms.ComboBox
    Friend WithEvents cmbs2BIssuingAuthEI As System.Windows.Forms.ComboBox
    Friend WithEvents cmbs2CIssuingAuth As System.Windows.Forms.ComboBox
    Friend WithEvents cmbs2BIssuingAuth As System.Windows.Forms.ComboBox
    Friend WithEvents cmbs2AIssuingAuth3 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbs2AIssuingAuth2 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbs2AIssuingAuth1 As System.Windows.Forms.ComboBox

    'Form Object
    ''' <summary>
    ''' Reads False until it is set, so any check on it before assignment sees "not editing".
    ''' </summary>
    Private bolEdit As Boolean

    ''' <summary>
    ''' videoDevices is AForge's FilterInfoCollection of DirectShow video inputs, so its entries
    ''' come from the devices present when it is built. Each of the three VideoCaptureDevice fields
    ''' keeps its own running state, so a capture started through one field has to be stopped
    ''' through that same field.
    ''' </summary>
    Private videoDevices As FilterInfoCollection
    Private videoDevice As VideoCaptureDevice
    ''' <summary>
    ''' These arrays take the shape of AForge's VideoCapabilities and SnapshotCapabilities lists.
    ''' Both stay Nothing until they are assigned, so code that reads them must check for Nothing
    ''' first.
    ''' </summary>
    Private videoCapabilities As VideoCapabilities()
    Private snapshotCapabilities As VideoCapabilities()
    Private videoDeviceI9 As VideoCaptureDevice
    Private videoDeviceI92 As VideoCaptureDevice

    ''' <summary>
    ''' strFormName is a fixed string that is compiled into every use.
    ''' </summary>
    Private Const strFormName As String = "Employee"

    ''' <summary>
    ''' m_objSettingData is typed as the nested SettingPreparerAndEmployerData and stays Nothing
    ''' until it is assigned, so any read before assignment needs a Nothing check.
    ''' </summary>
    Private m_objSettingData As MsSettingPreparerAndEmployer.SettingPreparerAndEmployerData

End Class
