' Declares a designer-generated Windows Forms class with the controls for three numbered entry
' sections, alien-status choices, a login panel and preparer and translator options. It also holds
' private state for edit mode, webcam capture and preparer and employer settings. Every control is
' declared WithEvents, so event handlers can attach to it through Handles clauses. The Imports
' bring in data classes, AForge video capture, zip, reporting, barcode, Office interop and mail
' libraries for the class's code.
#Region "Imports Classes"
Imports GARVOVAN.Utilities
Imports BadgeEntry.MsFormI9
Imports BadgeEntry.MsEmployees
Imports BadgeEntry.MsState
Imports BadgeEntry.MsDocumentTitle
Imports BadgeEntry.MsSettingPreparerAndEmployer
Imports BadgeEntry.MsGroupAccess
Imports GARVOVAN.ComponentLib
Imports AForge.Video
Imports AForge.Video.DirectShow
Imports BadgeEntry.MsCountry
Imports BadgeEntry.MsPosition
Imports BadgeEntry.MsCompanyInformation
Imports GARVOVAN.DataAccessManager
Imports System.Data.SqlServerCe
Imports GARVOVAN.Data
Imports GARVOVAN.ConstantData
Imports Ionic.Zip
Imports System.Drawing.Imaging
Imports System.Drawing.Printing
Imports DevExpress.XtraReports.UI
Imports BarcodeLib.Barcode
Imports Microsoft.Office.Interop
Imports System.Net.Mail
Imports System.Drawing
Imports System.Windows.Forms
Imports EnhancedTextBoxConstanta

#End Region

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmFormI9New
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Holds the designer's component container and stays Nothing until something assigns it.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

    Friend WithEvents txtS1PrintNameFirst As System.Windows.Forms.TextBox
    Friend WithEvents Label83 As System.Windows.Forms.Label
    Friend WithEvents Label85 As System.Windows.Forms.Label
    Friend WithEvents txtS1ResidentAlienDate As System.Windows.Forms.TextBox
    Friend WithEvents txtS2SignaturePrintNameFirst As System.Windows.Forms.TextBox
    Friend WithEvents Label86 As System.Windows.Forms.Label
    ''' <summary>
    ''' The document title combo and issuing-authority box form entry row 2. Row 3 below repeats the
    ''' same pair and adds an expiration DateTimePicker and a document-number box.
    ''' </summary>
    Friend WithEvents cmbs2ADocumentTitle2 As System.Windows.Forms.ComboBox
    Friend WithEvents txts2AIssuingAuth2 As System.Windows.Forms.TextBox
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents cmbs2ADocumentTitle3 As System.Windows.Forms.ComboBox
    Friend WithEvents txts2AIssuingAuth3 As System.Windows.Forms.TextBox
    Friend WithEvents dtps2AExpirationDate3 As System.Windows.Forms.DateTimePicker
    Friend WithEvents txts2ADocumentNo3 As System.Windows.Forms.TextBox
    Friend WithEvents Label87 As System.Windows.Forms.Label
    Friend WithEvents Label88 As System.Windows.Forms.Label
    Friend WithEvents Label89 As System.Windows.Forms.Label
    Friend WithEvents Label90 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label51 As System.Windows.Forms.Label
    Friend WithEvents Label76 As System.Windows.Forms.Label
    Friend WithEvents Label91 As System.Windows.Forms.Label
    Friend WithEvents txtS3NewNameMiddle As System.Windows.Forms.TextBox
    Friend WithEvents Label93 As System.Windows.Forms.Label
    Friend WithEvents txtS3NewNameFirst As System.Windows.Forms.TextBox
    Friend WithEvents Label92 As System.Windows.Forms.Label
    Friend WithEvents txtS3PrintNameOfEmployer As System.Windows.Forms.TextBox
    Friend WithEvents Label94 As System.Windows.Forms.Label
    ''' <summary>
    ''' The panel and the two alien checkboxes are declared together as one group of status choices.
    ''' </summary>
    Friend WithEvents pnlAlien2 As System.Windows.Forms.Panel
    Friend WithEvents chkAlien1 As System.Windows.Forms.CheckBox
    Friend WithEvents chkAlien2 As System.Windows.Forms.CheckBox
    Friend WithEvents lblMessageWebcam As System.Windows.Forms.Label
    ''' <summary>
    ''' The login panel groups the button, password box and message label declared just below it.
    ''' </summary>
    Friend WithEvents panelInformationDetailLogin As System.Windows.Forms.Panel
    Friend WithEvents btnLogin As System.Windows.Forms.Button
    Friend WithEvents lblMessage As System.Windows.Forms.Label
    Friend WithEvents Label71 As System.Windows.Forms.Label
    Friend WithEvents txtPassword As System.Windows.Forms.TextBox
    Friend WithEvents Label101 As System.Windows.Forms.Label
    ''' <summary>
    ''' The preparer combo sits beside the checkbox that turns preparer use on or off.
    ''' </summary>
    Friend WithEvents cmbPreparer As System.Windows.Forms.ComboBox
    Friend WithEvents chkPreparer As System.Windows.Forms.CheckBox
    Friend WithEvents chkUseTranslator As System.Windows.Forms.CheckBox
    Friend WithEvents chkEmptyLastLine As System.Windows.Forms.CheckBox

#Region "PRIVATE VARIABLES"

    ''' <summary>
    ''' Starts as False because a Boolean field defaults to False, so the form is not in edit mode
    ''' until code sets this flag.
    ''' </summary>
    Private bolEdit As Boolean

    Const strFormName As String = "FormI9"

    'untuk webcam
    Private videoDevices As FilterInfoCollection
    ''' <summary>
    ''' Two capture-device fields let two video sources be held at once. Both start as Nothing, so
    ''' code must check them before use.
    ''' </summary>
    Private videoDevice As VideoCaptureDevice
    Private videoDevice2 As VideoCaptureDevice
    ''' <summary>
    ''' The AForge capability arrays list the sizes and frame rates a device offers. They stay
    ''' Nothing until they are filled from a device.
    ''' </summary>
    Private videoCapabilities As VideoCapabilities()
    Private snapshotCapabilities As VideoCapabilities()

    ''' <summary>
    ''' Holds the preparer and employer settings record. It is Nothing until it is loaded.
    ''' </summary>
    Private m_objSettingData As SettingPreparerAndEmployerData

#End Region
End Class
