Imports AForge
Imports AForge.Controls
Imports AForge.Video
Imports AForge.Video.DirectShow
Imports GARVOVAN.DataAccess
Imports GARVOVAN.ComponentLib
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports Microsoft.VisualBasic.ApplicationServices
Imports System.Text.RegularExpressions
Imports GARVOVAN.GARVOVANReporting

Partial Public Class frmBadgeEntry
    Inherits System.Windows.Forms.Form

    Private WithEvents videoSourcePlayer As AForge.Controls.VideoSourcePlayer
    Private WithEvents pictureBox As System.Windows.Forms.PictureBox
    Private WithEvents triggerButton As System.Windows.Forms.Button
    Private WithEvents disconnectButton As System.Windows.Forms.Button
    Private WithEvents connectButton As System.Windows.Forms.Button
    Private WithEvents Label33 As System.Windows.Forms.Label
    Private WithEvents snapshotResolutionsCombo As System.Windows.Forms.ComboBox
    Private WithEvents videoResolutionsCombo As System.Windows.Forms.ComboBox
    Private WithEvents Label34 As System.Windows.Forms.Label
    Private WithEvents devicesCombo As System.Windows.Forms.ComboBox
    Private WithEvents Label35 As System.Windows.Forms.Label
    Private WithEvents cmbDevice As System.Windows.Forms.ComboBox

    Private Sub FormEmployee_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Call CheckAuthorize/Check Authorize Form
        If Not CheckAuthorize() Then
            ' Exit Sub is needed because Close does not stop this handler; without it the grid,
            ' combos and webcam would still load for a user who was denied.
            Notification.ShowMessage("You do not have authorize to access this form!")
            Me.Close()
            Exit Sub
        End If

        objSettingParameterData = objSettingParameter.getData

        'Initilization Function
        p_ActiveEditButton()
        ' This must run after CheckAuthorize, which fills objGroupAccessData for
        ' non-administrators.
        SetAuthorizeButton()
        p_RefreshDataGrid()
        p_DGridCustomize()
        p_FillCombo()
        LoadWebCam()


        ' Day and month are both 01, so this date reads the same in day-first and month-first
        ' cultures.
        dtmStartDate.Text = "01/01/1990"
        dtmEndDate.Text = Today.Date


        ' This second camera object is separate from the AForge list in LoadWebCam. Its devices
        ' fill cmbDevice, not devicesCombo.
        oWebCam = New WebCamera.WebCam

        oWebCam.Container = pictureBox
        oWebCam.ContainerResult = imgEmployee

        oWebCam.Load()
        cmbDevice.DataSource = oWebCam.ListOfDevices

    End Sub

#Region "WebCam Video"


    ''' <summary>
    ''' Lists the DirectShow video input devices by name in devicesCombo and enables the connection
    ''' controls.
    ''' </summary>
    Private Sub LoadWebCam()
        ' enumerate video devices
        videoDevices = New FilterInfoCollection(FilterCategory.VideoInputDevice)

        If (videoDevices.Count <> 0) Then
            For Each device As FilterInfo In videoDevices
                devicesCombo.Items.Add(device.Name)
            Next
        Else
            devicesCombo.Items.Add("No DirectShow devices found")
        End If

        ' The combo always has at least one entry here, so index 0 exists. When no camera is
        ' found, that entry is the placeholder text and not a device.
        devicesCombo.SelectedIndex = 0

        EnableConnectionControls(True)
    End Sub
#End Region

    ''' <summary>
    ''' Profile "1" is allowed without querying group access, so objGroupAccessData is only loaded
    ''' for other profiles. Access is looked up by user group, form name and module.
    ''' </summary>
    Private Function CheckAuthorize() As Boolean
        'Validate if Group Access is Administrator, allow to view Form
        If frmMainMenu.GetProfileID = "1" Then
            Return True
        End If

        objGroupAccessData = objGroupAccess.getDatByID(frmMainMenu.GetUserGroupID, strFormName, frmMainMenu.GetUserModuleID)

        If Not objGroupAccessData.strView Then
            Return False
        Else
            Return True
        End If
    End Function

    ''' <summary>
    ''' Administrators are skipped, so their buttons keep their design-time visibility. This also
    ''' avoids reading objGroupAccessData, which is not loaded for them.
    ''' </summary>
    Private Sub SetAuthorizeButton()
        'Set Button Authorize as Visible/Invisible During Execute
        If frmMainMenu.GetProfileID <> "1" Then

            btnNew.Visible = objGroupAccessData.strInsert
            btnUpdate.Visible = objGroupAccessData.strUpdate
            btnDelete.Visible = objGroupAccessData.strDelete
            btnPrint.Visible = objGroupAccessData.strPrint
            ' Multi-print is shown or hidden together with the single print button.
            btnPrintMulti.Visible = objGroupAccessData.strPrint

        End If
    End Sub

    Private Sub p_RefreshDataGrid()
        'Set Data Source Grid and set Total Record
        dtgHeader.DataSource = objEmployee.GetDataTable
        ' The total comes from the grid after it is rebound, so it matches the rows that were just
        ' loaded.
        lblTotalEmployee.Text = "Total Data : " + dtgHeader.GetRecordCount.ToString

    End Sub

End Class
