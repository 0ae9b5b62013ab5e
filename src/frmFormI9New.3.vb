Imports System.Data.SqlClient
Imports System.Data.SqlTypes
Imports AForge
Imports AForge.Controls
Imports AForge.Video
Imports AForge.Video.DirectShow

Imports DevExpress.XtraBars
Imports DevExpress.Utils
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid

Imports Microsoft.Office.Interop.Excel

Imports BaseObject

Imports System.IO.File
Imports System.IO.Directory

Imports DataAccessManager
Imports ExceptionHandler
Imports MsgBox
Imports iTextSharp.text
Imports iTextSharp.text.pdf
Imports GARVOVAN.ComponentLib
Partial Public Class frmFormI9New
    Inherits System.Windows.Forms.Form

    Private WithEvents videoSourceA As AForge.Controls.VideoSourcePlayer
    Private WithEvents pictureBox1A As System.Windows.Forms.PictureBox
    Private WithEvents triggerButtonI9 As System.Windows.Forms.Button
    Private WithEvents disconnectButtonI9 As System.Windows.Forms.Button
    Private WithEvents connectButtonI9 As System.Windows.Forms.Button
    Private WithEvents Label95 As System.Windows.Forms.Label
    Private WithEvents snapshotResolutionsComboI9 As System.Windows.Forms.ComboBox
    Private WithEvents videoResolutionsComboI9 As System.Windows.Forms.ComboBox
    Private WithEvents Label96 As System.Windows.Forms.Label
    Private WithEvents devicesComboI9 As System.Windows.Forms.ComboBox
    Private WithEvents Label97 As System.Windows.Forms.Label
    Private WithEvents videoSourceBC As AForge.Controls.VideoSourcePlayer
    Private WithEvents PictureBox1BC As System.Windows.Forms.PictureBox
    Private WithEvents triggerButtonI92 As System.Windows.Forms.Button
    Private WithEvents disconnectButtonI92 As System.Windows.Forms.Button
    Private WithEvents connectButtonI92 As System.Windows.Forms.Button
    Private WithEvents Label98 As System.Windows.Forms.Label
    Private WithEvents snapshotResolutionsComboI92 As System.Windows.Forms.ComboBox
    Private WithEvents videoResolutionsComboI92 As System.Windows.Forms.ComboBox
    Private WithEvents Label99 As System.Windows.Forms.Label
    Private WithEvents devicesComboI92 As System.Windows.Forms.ComboBox
    Private WithEvents Label100 As System.Windows.Forms.Label

    ''' <summary>
    ''' Runs the access check before any company data, combo items or webcam enumeration is loaded,
    ''' so an unauthorised user triggers none of it.
    ''' </summary>
    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If CheckAuthorize() = False Then
            Notification.ShowMessage("You do not have authorize to access this form!")
            Me.Close()
            ' Close does not end this handler, so without this exit the rest of the load would
            ' still run on a closing form.
            Exit Sub
        End If

        objCompanyInformationData = objCompanyInformation.getData()
        ' The export folder is normalised to end in a backslash so that a file name can be
        ' appended directly, e.g. "C:\Export" becomes "C:\Export\".
        strPathPDF = objCompanyInformationData.ExportToPDF.Trim
        ' An empty setting stays empty; this guard is needed because Substring at Length - 1 would
        ' throw on an empty string.
        If strPathPDF.Length > 0 Then
            If strPathPDF.Substring(strPathPDF.Length - 1, 1) <> "\" Then
                strPathPDF = strPathPDF & "\"
            End If
        End If

        AddComboBoxItem()
        p_BlanksToUI()
        p_ActiveEditButton()
        SetAuthorizeButton()

        ' The form body is shown only when a session is in use and a password has already been
        ' entered; in every other case the login panel is shown instead.
        If frmMainMenu.GetBolUseSession() = True Then
            If frmMainMenu.GetBolInputPassword = True Then
                panelMain.Visible = True
                panelInformationDetailLogin.Visible = False
            Else
                panelMain.Visible = False
                panelInformationDetailLogin.Visible = True
            End If
        Else
            panelMain.Visible = False
            panelInformationDetailLogin.Visible = True
        End If

        LoadWebCam()

        LoadPreparer()
    End Sub
    Private Sub LoadPreparer()
        ' The column names given as display and value members must match the fields returned by
        ' GetPreparerForCombo, or the combo cannot bind them.
        cmbPreparer.DataSource = objFormI9.GetPreparerForCombo
        cmbPreparer.DisplayMember = "strDescription"
        cmbPreparer.ValueMember = "strID"

    End Sub
#Region "Webcam"

    Private Sub LoadWebCam()


        ' Both device combos are filled from the same enumeration, so a given index names the same
        ' camera in each list.
        videoDevices = New FilterInfoCollection(FilterCategory.VideoInputDevice)
        If (Not (videoDevices.Count = 0)) Then
            For Each device As FilterInfo In videoDevices
                Me.devicesComboI9.Items.Add(device.Name)
                Me.devicesComboI92.Items.Add(device.Name)
            Next
        Else
            ' A placeholder entry keeps both lists non-empty, so selecting index 0 below cannot
            ' throw when no camera is attached.
            Me.devicesComboI9.Items.Add("No DirectShow devices found")
            Me.devicesComboI92.Items.Add("No DirectShow devices found")
        End If

        Me.devicesComboI9.SelectedIndex = 0
        Me.devicesComboI92.SelectedIndex = 0


        ' Both capture panels start with their connection controls enabled, whether or not a real
        ' device was found.
        EnableConnectionControls(True, "A")
        EnableConnectionControls(True, "BC")

    End Sub


#End Region

End Class
