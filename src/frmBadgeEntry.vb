' Keeps employee badge records: on load it checks the user's group access, shows the buttons that
' access allows, fills the employee grid and offers a quick filter and a field search. It also
' runs a DirectShow camera through AForge. Devices are listed at load, picking one lists its frame
' sizes, connect starts the player, and Disconnect runs from the button, on form closing and on
' leaving the detail tab. A separate oWebCam object previews into pictureBox, and the trigger
' saves that preview as a JPG named by employee number. Key filters limit the number and name
' boxes, and the badge number is zero-padded.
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

    ''' <summary>
    ''' Plays videoDevice once connect is clicked; Disconnect tests and clears its VideoSource,
    ''' which is how the form tells whether the camera is running.
    ''' </summary>
    Private WithEvents videoSourcePlayer As AForge.Controls.VideoSourcePlayer
    ''' <summary>
    ''' Container of oWebCam; SaveImage reads its Image as the snapshot.
    ''' </summary>
    Private WithEvents pictureBox As System.Windows.Forms.PictureBox
    ''' <summary>
    ''' triggerButton and disconnectButton are enabled exactly when connectButton is not;
    ''' EnableConnectionControls keeps the three in step.
    ''' </summary>
    Private WithEvents triggerButton As System.Windows.Forms.Button
    Private WithEvents disconnectButton As System.Windows.Forms.Button
    Private WithEvents connectButton As System.Windows.Forms.Button
    Private WithEvents Label33 As System.Windows.Forms.Label
    Private WithEvents snapshotResolutionsCombo As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' The selected index picks the entry of videoCapabilities used at connect, since the items are
    ''' added in that array's order.
    ''' </summary>
    Private WithEvents videoResolutionsCombo As System.Windows.Forms.ComboBox
    Private WithEvents Label34 As System.Windows.Forms.Label
    ''' <summary>
    ''' Items are added in the order of videoDevices, so SelectedIndex doubles as an index into that
    ''' collection.
    ''' </summary>
    Private WithEvents devicesCombo As System.Windows.Forms.ComboBox
    Private WithEvents Label35 As System.Windows.Forms.Label
    ''' <summary>
    ''' Bound to oWebCam.ListOfDevices, a list kept apart from devicesCombo and the AForge objects.
    ''' </summary>
    Private WithEvents cmbDevice As System.Windows.Forms.ComboBox

    Private Sub FormEmployee_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Call CheckAuthorize/Check Authorize Form
        If Not CheckAuthorize() Then
            Notification.ShowMessage("You do not have authorize to access this form!")
            ' BeginInvoke posts Close to run after Load returns, and Exit Sub skips the rest of
            ' the set-up.
            Me.BeginInvoke(New MethodInvoker(AddressOf Me.Close))
            Exit Sub
        End If

        objSettingParameterData = objSettingParameter.getData

        'Initilization Function
        p_ActiveEditButton()
        ' Must follow CheckAuthorize, which fills objGroupAccessData; for profile "1" neither
        ' method touches that field.
        SetAuthorizeButton()
        p_RefreshDataGrid()
        p_DGridCustomize()
        p_FillCombo()
        ' Setting devicesCombo.SelectedIndex inside LoadWebCam raises SelectedIndexChanged, which
        ' creates videoDevice and fills the resolution lists.
        LoadWebCam()


        ' The same start and end dates btnClear_Click puts back.
        dtmStartDate.Text = "01/01/1990"
        dtmEndDate.Text = Today.Date


        oWebCam = New WebCamera.WebCam

        oWebCam.Container = pictureBox
        oWebCam.ContainerResult = imgEmployee

        ' Container and ContainerResult are both assigned before Load is called, and its device
        ' list is bound afterwards.
        oWebCam.Load()
        cmbDevice.DataSource = oWebCam.ListOfDevices

    End Sub

#Region "WebCam Video"


    Private Sub LoadWebCam()
        ' enumerate video devices
        videoDevices = New FilterInfoCollection(FilterCategory.VideoInputDevice)

        If (videoDevices.Count <> 0) Then
            For Each device As FilterInfo In videoDevices
                devicesCombo.Items.Add(device.Name)
            Next
        Else
            ' The placeholder means the combo always has at least one item, so index 0 below is
            ' valid.
            devicesCombo.Items.Add("No DirectShow devices found")
        End If

        devicesCombo.SelectedIndex = 0

        ' Starting state: selection controls on, disconnect and trigger off.
        EnableConnectionControls(True)
    End Sub

    Private Sub EnableConnectionControls(ByVal enable As Boolean)
        devicesCombo.Enabled = enable
        videoResolutionsCombo.Enabled = enable
        snapshotResolutionsCombo.Enabled = enable

        connectButton.Enabled = enable
        disconnectButton.Enabled = Not enable
        triggerButton.Enabled = Not enable
    End Sub

    Private Sub devicesCombo_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles devicesCombo.SelectedIndexChanged
        ' The placeholder entry of an empty device list has no device behind it.
        If videoDevices.Count <> 0 Then
            ' A new VideoCaptureDevice is made on each selection change, replacing the previous
            ' one.
            videoDevice = New VideoCaptureDevice(videoDevices(devicesCombo.SelectedIndex).MonikerString)
            EnumeratedSupportedFrameSizes(videoDevice)
        End If
    End Sub

    ''' <summary>
    ''' Lists the device's frame sizes in the order of its capability arrays, so a combo index is
    ''' also an array index.
    ''' </summary>
    Private Sub EnumeratedSupportedFrameSizes(ByVal videoDevice As VideoCaptureDevice)
        videoResolutionsCombo.Items.Clear()
        snapshotResolutionsCombo.Items.Clear()
        videoCapabilities = videoDevice.VideoCapabilities
        snapshotCapabilities = videoDevice.SnapshotCapabilities

        For Each capabilty As VideoCapabilities In videoCapabilities
            videoResolutionsCombo.Items.Add(String.Format("{0} x {1}", capabilty.FrameSize.Width, capabilty.FrameSize.Height))
        Next
        For Each capabilty As VideoCapabilities In snapshotCapabilities
            snapshotResolutionsCombo.Items.Add(String.Format("{0} x {1}", capabilty.FrameSize.Width, capabilty.FrameSize.Height))
        Next
        ' The placeholder keeps index 0 valid; connectButton_Click checks the array length, so
        ' this text is never used as an index.
        If videoCapabilities.Length = 0 Then videoResolutionsCombo.Items.Add("Not supported")
        If snapshotCapabilities.Length = 0 Then snapshotResolutionsCombo.Items.Add("Not supported")

        videoResolutionsCombo.SelectedIndex = 0
        snapshotResolutionsCombo.SelectedIndex = 0
    End Sub

    Private Sub connectButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles connectButton.Click
        If videoDevice IsNot Nothing Then
            If videoCapabilities IsNot Nothing AndAlso videoCapabilities.Length <> 0 Then
                ' With no capabilities, VideoResolution is left unset.
                videoDevice.VideoResolution = videoCapabilities(videoResolutionsCombo.SelectedIndex)
            End If
            ' Controls are disabled before starting, so the device and resolution cannot be
            ' changed while the player runs.
            EnableConnectionControls(False)
            videoSourcePlayer.VideoSource = videoDevice
            videoSourcePlayer.Start()
        End If
    End Sub

    ''' <summary>
    ''' Does nothing when no source is attached, so it serves the button and the form closing.
    ''' </summary>
    Private Sub Disconnect()
        If videoSourcePlayer.VideoSource IsNot Nothing Then
            videoSourcePlayer.SignalToStop()
            ' WaitForStop blocks until the capture has ended; clearing VideoSource afterwards
            ' makes a second call a no-op.
            videoSourcePlayer.WaitForStop()
            videoSourcePlayer.VideoSource = Nothing
            EnableConnectionControls(True)
        End If
    End Sub

    Private Sub disconnectButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles disconnectButton.Click
        Disconnect()
    End Sub

    Private Sub frmBadgeEntry_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Disconnect()
    End Sub

    ''' <summary>
    ''' Keeps the frame shown in pictureBox (oWebCam's preview) as the employee's photo.
    ''' </summary>
    Private Sub triggerButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles triggerButton.Click
        SaveImage()
    End Sub

    ''' <summary>
    ''' Saves the frame as "Employee Image/[employee no].JPG", relative to the current directory;
    ''' p_UIToData copies the file from there into the program's Employee Image folder.
    ''' </summary>
    Public Sub SaveImage()
        ' Employee number "123" gives "Employee Image/123.JPG"; an empty number gives "Employee
        ' Image/.JPG".
        Dim fileName = "Employee Image/" + txtEmployeeNo.Text + ".JPG"
        Try
            ' If no frame is shown, Image is Nothing and Save fails into the Catch.
            Dim btmp As Bitmap = pictureBox.Image
            btmp.Save(fileName, System.Drawing.Imaging.ImageFormat.Jpeg)
        Catch ex As Exception
            MessageBox.Show("Failed saving the snapshot." + vbLf + ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.[Error])
        End Try

        ' Runs after the Try whether or not the save succeeded.
        imgEmployee.ImageLocation = fileName
    End Sub

    Private Sub btnShowPicture_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShowPicture.Click
        ' The caption records whether the webcam panel is open.
        lblMessageWebcam.Text = String.Empty
        ' Caption "Show Webcam" opens the panel and becomes "Close Webcam"; any other caption
        ' hides it and resets to "Show Webcam".
        panelWebcam.Visible = (btnShowPicture.Text = "Show Webcam")
        btnShowPicture.Text = If(panelWebcam.Visible, "Close Webcam", "Show Webcam")
    End Sub

    Private Sub btnBrowseImageEmployee_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnBrowseImageEmployee.Click
        Try
            Dim openFileDialog As New OpenFileDialog
            openFileDialog.RestoreDirectory = True
            openFileDialog.InitialDirectory = Application.StartupPath + "\Employee Image"
            openFileDialog.Filter = "BMP Files(*.bmp)|*.bmp|GIF Files(*.gif)|*.gif|JPG Files(*.jpg)|*.jpg"
            ' FilterIndex is 1-based, so 3 selects the JPG filter.
            openFileDialog.FilterIndex = 3
            openFileDialog.ShowDialog(Me)
            ' Cancelling leaves FileName empty, so the current image stays.
            If openFileDialog.FileName <> String.Empty Then
                imgEmployee.ImageLocation = openFileDialog.FileName
            End If
        Catch ex As Exception
            p_ShowEx(ex)
        End Try
    End Sub

    Private Sub btnImageClear_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnImageClear.Click
        ' Both the path and the loaded image are cleared, so nothing of the old photo remains.
        imgEmployee.ImageLocation = String.Empty
        imgEmployee.Image = Nothing
    End Sub
#End Region

    Private Function CheckAuthorize() As Boolean
        'Validate if Group Access is Administrator, allow to view Form
        If frmMainMenu.GetProfileID = "1" Then
            Return True
        End If

        ' Kept in the field so SetAuthorizeButton can read the other rights.
        objGroupAccessData = objGroupAccess.getDatByID(frmMainMenu.GetUserGroupID, strFormName, frmMainMenu.GetUserModuleID)

        If Not objGroupAccessData.strView Then
            Return False
        Else
            Return True
        End If
    End Function

    Private Sub SetAuthorizeButton()
        'Set Button Authorize as Visible/Invisible During Execute
        If frmMainMenu.GetProfileID <> "1" Then

            ' Only for profiles other than "1"; for profile "1" the buttons keep their designer
            ' visibility. Both print buttons follow strPrint.
            btnNew.Visible = objGroupAccessData.strInsert
            btnUpdate.Visible = objGroupAccessData.strUpdate
            btnDelete.Visible = objGroupAccessData.strDelete
            btnPrint.Visible = objGroupAccessData.strPrint
            btnPrintMulti.Visible = objGroupAccessData.strPrint

        End If
    End Sub

    ''' <summary>
    ''' The form's lists are the camera lists (filled by LoadWebCam and oWebCam); its crew, custom
    ''' fields and numbers are typed, so no list is filled from the database.
    ''' </summary>
    Private Sub p_FillCombo()
    End Sub

    Private Sub p_RefreshDataGrid()
        'Set Data Source Grid and set Total Record
        dtgHeader.DataSource = objEmployee.GetDataTable
        lblTotalEmployee.Text = "Total Data : " + dtgHeader.GetRecordCount.ToString

    End Sub

#Region "Search"
    ''' <summary>
    ''' Handles typing and the button alike, so every keystroke re-filters the current grid.
    ''' </summary>
    Private Sub txtFilter_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFilter.TextChanged, btnFilter.Click
        Try
            frmEmployeeEvdaTor.ApplyQuickSearch(dtgHeader, m_strColNameField, txtFilter, lblTotalEmployee)
        Catch ex As Exception
            p_ShowEx(ex)
        End Try
    End Sub

    Private Sub btnSearch_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        Try
            ' Text fields are trimmed and only the date parts are passed; the last argument is
            ' always an empty string.
            dtgHeader.DataSource = objEmployee.GetDataTableSearch(txtSearchBadgeNo.Text.Trim, txtSearchEmployeeNo.Text.Trim, txtSearchFirstName.Text.Trim,
                                                                  txtSearchMiddleName.Text.Trim, txtSearchLastName.Text.Trim, dtmStartDate.Value.Date, dtmEndDate.Value.Date, "")
            lblTotalEmployee.Text = "Total Data : " + dtgHeader.GetRecordCount.ToString
        Catch ex As Exception
            p_ShowEx(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Empties the search boxes, puts the dates back to the Load values and lists every employee.
    ''' </summary>
    Private Sub btnClear_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClear.Click
        ' Clearing txtFilter raises its TextChanged when it held text, re-filtering the grid
        ' before p_RefreshDataGrid reloads it.
        For Each txt As TextBox In New TextBox() {txtSearchBadgeNo, txtSearchEmployeeNo, txtSearchFirstName, txtSearchMiddleName, txtSearchLastName, txtFilter}
            txt.Text = String.Empty
        Next
        dtmStartDate.Text = "01/01/1990"
        dtmEndDate.Text = Today.Date
        p_RefreshDataGrid()
    End Sub

    ''' <summary>
    ''' Opens the import of the employee data files (import log and employee history).
    ''' </summary>
    Private Sub btnImport_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnImport.Click
        frmImportEmployeeData.Show()
        ' Focus brings the form to the front when it is already open.
        frmImportEmployeeData.Focus()
    End Sub
#End Region

    ''' <summary>
    ''' The camera stops when its tab is left.
    ''' </summary>
    Private Sub tabMain_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tabMain.SelectedIndexChanged
        ' Any tab other than tabDetail stops the camera; Disconnect does nothing if none is
        ' connected.
        If tabMain.SelectedTab IsNot tabDetail Then Disconnect()
    End Sub

    Private Sub txtBadgeNo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtBadgeNo.KeyPress, txtEmployeeNo.KeyPress
        ' Enter (13), backspace (8) and characters IsNumeric accepts, such as digits, get through;
        ' anything else is swallowed.
        If Not (Asc(e.KeyChar) = 13 OrElse Asc(e.KeyChar) = 8 OrElse IsNumeric(e.KeyChar)) Then
            e.Handled = True
        End If
    End Sub

    Private Sub txtFirstName_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFirstName.KeyPress, txtMiddleName.KeyPress, txtLastName.KeyPress, txtSecondLastName.KeyPress
        ' Allows only backspace and the letters a-z, A-Z.
        Select Case Asc(e.KeyChar)
            ' Space, hyphen and Enter fall to Case Else, so a name such as "Ann Marie" cannot be
            ' typed.
            Case 8, Asc("a") To Asc("z"), Asc("A") To Asc("Z")
            Case Else
                e.Handled = True
        End Select
    End Sub

    ''' <summary>
    ''' Runs once focus has left the box and validation passed.
    ''' </summary>
    Private Sub txtBadgeNo_Validated(ByVal sender As Object, ByVal e As EventArgs) Handles txtBadgeNo.Validated
        ' "42" becomes "000042"; six or more characters are left as they are.
        txtBadgeNo.Text = txtBadgeNo.Text.PadLeft(6, "0"c)
    End Sub

End Class
