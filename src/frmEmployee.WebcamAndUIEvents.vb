' Drives the employee form's picking, search, input filtering, access-password and webcam-photo
' controls. Picking an employee from the drop-down narrows dtgHeader to that ID and fills the
' fields from it. For the webcam, choosing a device in devicesCombo creates videoDevice and lists
' its resolutions. Connecting then streams frames through NewFrame_Function, which crops each one
' into pictureBox. SaveImage writes that preview to the Employee Image folder and shows it in
' imgEmployee. A device must be chosen before Connect does anything, since videoDevice and
' videoCapabilities are set only by that selection.
Imports System.Drawing.Imaging
Imports AForge
Imports AForge.Video
Imports AForge.Video.DirectShow

Imports System.Data.SqlClient
Imports GARVOVAN.DataAccessManager

Imports GARVOVAN.ConfigurationManager
Imports GARVOVAN.ConfigurationConstant
Imports GARVOVAN.MsgBox
Imports GARVOVAN.ComponentLib
Imports GARVOVAN.ExceptionHandler

Partial Public Class frmEmployee
    Inherits System.Windows.Forms.Form

#Region " Variables declaration "

#End Region

#Region " UI events handling "
    ''' <summary>
    ''' The first cell of the picked row is the employee ID. An unknown ID clears the load boxes and
    ''' stops; otherwise the grid's view is narrowed before p_SetUIValuesFromDataGrid runs.
    ''' </summary>
    Private Sub ddBtnEmployeeID_OnSelected(ByVal sender As GARVOVAN.ComponentLib.DropDownTableButton, ByVal e As GARVOVAN.ComponentLib.DropDownTableEventArgs) Handles ddBtnEmployeeID.OnSelected
        Dim structID As String = e.DataRow(0).ToString.Trim
        If Not objEmployee.isDatExist(structID, "EmployeeID") Then
            txtEmployeeNoLoad.Text = String.Empty
            txtBadgeNoLoad.Text = String.Empty
            Notification.ShowMessage("Employee not found")
            Exit Sub
        End If

        Dim dtGroupList As DataTable = dtgHeader.DataSource
        ' The ID is placed unquoted into the filter expression, so a picked first cell of " 42 "
        ' gives the filter "ID=42".
        dtGroupList.DefaultView.RowFilter = "ID=" & structID
        p_SetUIValuesFromDataGrid()
    End Sub

    Private Sub btnBrowseImageEmployee_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnBrowseImageEmployee.Click
        Try
            Dim openFileDialog As New OpenFileDialog
            openFileDialog.RestoreDirectory = True 'restore directory
            openFileDialog.InitialDirectory = Application.StartupPath + "\Employee Image" 'initial folder
            openFileDialog.Filter = "BMP Files(*.bmp)|*.bmp|GIF Files(*.gif)|*.gif|JPG Files(*.jpg)|*.jpg"
            ' FilterIndex counts from 1, so 3 preselects the JPG entry.
            openFileDialog.FilterIndex = 3
            openFileDialog.ShowDialog(Me)

            ' The dialog's result is not checked; a fresh dialog keeps an empty FileName when
            ' cancelled, so Cancel leaves the picture unchanged.
            If openFileDialog.FileName <> String.Empty Then
                imgEmployee.ImageLocation = openFileDialog.FileName
            End If
        Catch ex As Exception
            p_ShowEx(ex)
        End Try
    End Sub

    ''' <summary>
    ''' The two groups are opposites: when idle, the device and resolution choices and Connect are
    ''' usable; while streaming, only Disconnect and the snapshot trigger are.
    ''' </summary>
    Private Sub EnableConnectionControls(ByVal enable As Boolean)
        devicesCombo.Enabled = enable
        videoResolutionsCombo.Enabled = enable
        snapshotResolutionsCombo.Enabled = enable

        connectButton.Enabled = enable
        disconnectButton.Enabled = Not enable
        triggerButton.Enabled = Not enable
    End Sub

    ''' <summary>
    ''' Both combos are filled in the same order as the capability arrays, so a combo index is also
    ''' an index into videoCapabilities for connectButton_Click. The Finally block restores the
    ''' cursor even when reading the capabilities throws.
    ''' </summary>
    Private Sub EnumeratedSupportedFrameSizes(ByVal videoDevice As VideoCaptureDevice)
        Me.Cursor = Cursors.WaitCursor
        videoResolutionsCombo.Items.Clear()
        snapshotResolutionsCombo.Items.Clear()

        Try
            ' retrieve resolutions of video device
            videoCapabilities = videoDevice.VideoCapabilities

            snapshotCapabilities = videoDevice.SnapshotCapabilities

            For Each capabilty As VideoCapabilities In videoCapabilities
                videoResolutionsCombo.Items.Add(String.Format("{0} x {1}", capabilty.FrameSize.Width, capabilty.FrameSize.Height))
            Next capabilty

            For Each capabilty As VideoCapabilities In snapshotCapabilities
                snapshotResolutionsCombo.Items.Add(String.Format("{0} x {1}", capabilty.FrameSize.Width, capabilty.FrameSize.Height))
            Next capabilty

            ' An empty capability list still gets one entry, so that setting SelectedIndex to 0
            ' below has an item to select.
            If videoCapabilities.Length = 0 Then
                videoResolutionsCombo.Items.Add("Not supported")
            End If

            If snapshotCapabilities.Length = 0 Then
                snapshotResolutionsCombo.Items.Add("Not supported")
            End If

            ' For capabilities 640x480 and 1280x720 the items are "640 x 480" and "1280 x 720",
            ' and index 0 picks the first.
            videoResolutionsCombo.SelectedIndex = 0
            snapshotResolutionsCombo.SelectedIndex = 0
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub MainForm_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Stops and waits for capture before the form closes, so no frame handler runs against a
        ' closing form.
        Disconnect()
    End Sub

    Private Sub connectButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles connectButton.Click
        ' Does nothing until devicesCombo has created videoDevice. The resolution is set only when
        ' capabilities exist, using the combo index directly as the array index.
        If videoDevice IsNot Nothing Then
            If videoCapabilities IsNot Nothing AndAlso videoCapabilities.Length <> 0 Then
                videoDevice.VideoResolution = videoCapabilities(videoResolutionsCombo.SelectedIndex)
            End If
            ' The handler is added on every connect and removed in Disconnect, so alternating
            ' Connect and Disconnect keeps a single subscription.
            AddHandler videoDevice.NewFrame, New NewFrameEventHandler(AddressOf NewFrame_Function)
            EnableConnectionControls(False)
            videoSourcePlayer.VideoSource = videoDevice
            videoSourcePlayer.Start()
        End If
    End Sub

    ''' <summary>
    ''' Runs only while a source is attached. WaitForStop blocks until the capture thread has ended,
    ''' so removing the frame handler and clearing the preview afterwards cannot race a late frame.
    ''' </summary>
    Private Sub Disconnect()
        If videoSourcePlayer.VideoSource IsNot Nothing Then
            videoSourcePlayer.SignalToStop()
            videoSourcePlayer.WaitForStop()
            videoSourcePlayer.VideoSource = Nothing
            RemoveHandler videoDevice.NewFrame, AddressOf NewFrame_Function
            pictureBox.Image = Nothing

            If videoDevice.ProvideSnapshots Then
                AddHandler videoDevice.SnapshotFrame, AddressOf videoDevice_SnapshotFrame
            End If

            EnableConnectionControls(True)
        End If
    End Sub

    Private Sub videoDevice_SnapshotFrame(ByVal sender As Object, ByVal eventArgs As NewFrameEventArgs)
        Console.WriteLine(eventArgs.Frame.Size)
        ' The clone is kept because the event's frame belongs to the video source.
        ShowSnapshot(DirectCast(eventArgs.Frame.Clone(), Bitmap))
    End Sub

    Private Sub ShowSnapshot(ByVal snapshot As Bitmap)
        ' Snapshot events arrive off the UI thread; Invoke re-enters this method on the UI thread
        ' and waits, and only that call touches pictureBox and saves.
        If Me.InvokeRequired Then
            Me.Invoke(New Action(Of Bitmap)(AddressOf ShowSnapshot), snapshot)
        Else
            pictureBox.Image = snapshot
            SaveImage()
        End If
    End Sub

    Private Sub disconnectButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles disconnectButton.Click
        Disconnect()
    End Sub

    Private Sub triggerButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles triggerButton.Click
        SaveImage()
    End Sub


    Private Sub devicesCombo_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles devicesCombo.SelectedIndexChanged
        ' With no cameras listed, the guard leaves videoDevice untouched. Otherwise the device is
        ' rebuilt from the moniker string of the entry at the combo's index.
        If videoDevices.Count <> 0 Then
            videoDevice = New VideoCaptureDevice(videoDevices(devicesCombo.SelectedIndex).MonikerString)
            EnumeratedSupportedFrameSizes(videoDevice)
        End If
    End Sub

    Private Sub btnShowPicture_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShowPicture.Click
        ' The button caption doubles as the toggle state. Both branches clear the message and the
        ' preview so that a reopened panel starts empty.
        If btnShowPicture.Text = "Show Webcam" Then
            lblMessageWebcam.Text = String.Empty
            pictureBox.Image = Nothing
            panelWebcam.Visible = True
            btnShowPicture.Text = "Close Webcam"
        Else
            lblMessageWebcam.Text = String.Empty
            pictureBox.Image = Nothing
            panelWebcam.Visible = False
            btnShowPicture.Text = "Show Webcam"
        End If
    End Sub

    Private Sub NewFrame_Function(ByVal sender As Object, ByVal eventArgs As NewFrameEventArgs)
        ' The event's frame is cloned, and the clone is disposed as soon as the crop has been
        ' taken from it.
        Dim bmFrame As Bitmap = DirectCast(eventArgs.Frame.Clone(), Bitmap)

        ' Crops a 384 x 477 region starting at x = 128, i.e. columns 128 to 511. A smaller frame
        ' keeps the part of that region that lies inside it.
        Dim rctCrop As New Rectangle(128, 0, 384, 477)
        ' For a 640x480 frame the full 384x477 region remains; for a 320x240 frame the
        ' intersection is (128, 0, 192, 240).
        rctCrop.Intersect(New Rectangle(Point.Empty, bmFrame.Size))
        Dim imBmp As Bitmap = CType(cropImage(bmFrame, rctCrop), Bitmap)
        bmFrame.Dispose()

        ' Frames arrive on the capture thread, so the preview is set on the UI thread. The image
        ' it replaces is released.
        pictureBox.BeginInvoke(New Action(Sub()
                                              Dim imOld As Image = pictureBox.Image
                                              pictureBox.Image = imBmp
                                              If imOld IsNot Nothing Then imOld.Dispose()
                                          End Sub))
    End Sub

    ''' <summary>
    ''' The input is first copied into a new Bitmap, which Using disposes on return; the caller
    ''' receives only the cropped clone of that copy.
    ''' </summary>
    Private Shared Function cropImage(ByVal img As Image, ByVal cropArea As Rectangle) As Image

        Using bmpImage As New Bitmap(img)
            Return bmpImage.Clone(cropArea, bmpImage.PixelFormat)
        End Using

    End Function

    Public Sub SaveImage()
        ' The path is relative to the current directory; employee number 1234 gives "Employee
        ' Image/1234.JPG".
        Dim fileName = "Employee Image/" + txtEmployeeNo.Text + ".JPG"
        Try
            Dim btmp As Bitmap = pictureBox.Image
            btmp.Save(fileName)
        Catch ex As Exception
            MessageBox.Show("Failed saving the snapshot." + vbLf + ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.[Error])
        End Try

        ' imgEmployee then loads the picture from the same path the snapshot was written to.
        imgEmployee.ImageLocation = fileName
    End Sub

    Private Sub txtBadgeNo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtBadgeNo.KeyPress, txtEmployeeNo.KeyPress, txtPostalCode.KeyPress
        ' Enter (13) and Backspace (8) pass, as do characters IsNumeric accepts. Anything else is
        ' marked handled so that it never reaches the badge, employee number or postal code box.
        If Not (Asc(e.KeyChar) = 13 OrElse Asc(e.KeyChar) = 8 OrElse IsNumeric(e.KeyChar)) Then
            e.Handled = True
        End If
    End Sub

    Private Sub txtFirstName_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFirstName.KeyPress, txtMiddleName.KeyPress, txtLastName.KeyPress, txtMaidenName.KeyPress, txtSecondLastName.KeyPress, txtCity.KeyPress
        ' Allow only a-z A-Z and the backspace keys.
        Select Case Asc(e.KeyChar)
            ' The allowed cases have empty bodies, so these keys fall through unchanged and only
            ' Case Else rejects.
            Case 8 ' backspace
            Case Asc("a") To Asc("z"), Asc("A") To Asc("Z")
            Case Else ' unacceptable key
                e.KeyChar = Chr(0)
                e.Handled = True
        End Select
    End Sub

    Private Sub btnFunction_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFunction.Click
        ' The menu opens at the button's top-right corner, beside it rather than over it.
        mnuFunction.Show(btnFunction, New Point(btnFunction.Width, 0))
    End Sub

    Private Sub mnuItemShowDuplicate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuItemShowDuplicate.Click
        p_ShowDuplicate()
    End Sub

    Private Sub mnuItemShowAllData_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuItemShowAllData.Click
        p_RefreshDataGrid()
    End Sub
#End Region

    ''' <summary>
    ''' Unlocks the employee information with the access password (CompanyInformation.PasswordAccess),
    ''' as the login panel of frmFormI9New does.
    ''' </summary>
    Private Sub btnAccessLogin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAccessLogin.Click
        ' One CheckPassword result decides which panel shows. A success is recorded in frmMainMenu
        ' so that tabMain_SelectedIndexChanged stops asking while the session keeps it.
        Dim bolValid As Boolean = objEmployee.CheckPassword(txtPassword.Text)
        lblMessage.Visible = Not bolValid
        panelInformationDetailData.Visible = bolValid
        panelInformationDetailLogin.Visible = Not bolValid
        If bolValid Then frmMainMenu.SetBolInputPassword(True)
    End Sub

    ''' <summary>
    ''' Opens the Form I-9 of the employee shown (frmFormI9New.ActivateFormFromEmpID).
    ''' </summary>
    Private Sub btnGoToFormI9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGoToFormI9.Click
        frmFormI9New.ActivateFormFromEmpID(txtID.Text)
    End Sub

    Private Sub txtBadgeNo_Validated(sender As Object, e As EventArgs) Handles txtBadgeNo.Validated
        ' Badge numbers are zero-filled to six characters, so "123" becomes "000123"; longer text
        ' is left as it is.
        txtBadgeNo.Text = txtBadgeNo.Text.PadLeft(6, "0"c)
    End Sub

    Private Sub btnImageClear_Click(sender As Object, e As EventArgs) Handles btnImageClear.Click
        imgEmployee.ImageLocation = String.Empty
    End Sub

#Region " Search "
    ''' <summary>
    ''' Typing and the filter button share this handler, so both re-run the quick search and refresh
    ''' the count label.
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
            ' All search boxes are trimmed and only the date part of each picker is passed. The
            ' total label is recomputed from the grid's new source.
            dtgHeader.DataSource = objEmployee.GetDataTableSearch(txtSearchBadgeNo.Text.Trim, txtSearchEmployeeNo.Text.Trim, txtSearchFirstName.Text.Trim,
                                                                  txtSearchMiddleName.Text.Trim, txtSearchLastName.Text.Trim, dtmStartDate.Value.Date, dtmEndDate.Value.Date, "")
            lblTotalEmployee.Text = "Total Data : " & dtgHeader.GetRecordCount.ToString()
        Catch ex As Exception
            p_ShowEx(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Empties the search boxes, puts the dates back to the Load values and lists every employee.
    ''' </summary>
    Private Sub btnClear_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClear.Click
        For Each txt As TextBox In New TextBox() {txtSearchBadgeNo, txtSearchEmployeeNo, txtSearchFirstName, txtSearchMiddleName, txtSearchLastName, txtFilter}
            txt.Text = String.Empty
        Next
        ' Puts the date range back to 01/01/1990 through today before every employee is reloaded.
        dtmStartDate.Text = "01/01/1990"
        dtmEndDate.Text = Today.Date
        p_RefreshDataGrid()
    End Sub
#End Region

    ''' <summary>
    ''' Chooses the signature picture; Save copies it into the Employee Image folder (p_UIToData).
    ''' </summary>
    Private Sub btnBrowse_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnBrowse.Click
        Try
            Dim openFileDialog As New OpenFileDialog
            openFileDialog.Filter = "BMP Files(*.bmp)|*.bmp|GIF Files(*.gif)|*.gif|JPG Files(*.jpg)|*.jpg|PNG Files(*.png)|*.png"
            openFileDialog.FilterIndex = 3
            If openFileDialog.ShowDialog(Me) = DialogResult.OK Then imgSignature.ImageLocation = openFileDialog.FileName
        Catch ex As Exception
            p_ShowEx(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Opens the import of the employee data files (import log and employee history).
    ''' </summary>
    Private Sub btnImport_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnImport.Click
        frmImportEmployeeData.Show()
        frmImportEmployeeData.Focus()
    End Sub

    ''' <summary>
    ''' The pick list is read again each time, so employees added since the form opened are in it.
    ''' </summary>
    Private Sub ddBtnEmployeeID_BeforeClick(ByVal sender As GARVOVAN.ComponentLib.DropDownTableButton, ByVal e As System.EventArgs) Handles ddBtnEmployeeID.BeforeClick
        p_FillCombo()
    End Sub

    ''' <summary>
    ''' Once the session timer has cleared the access password, the information tab asks for it
    ''' again.
    ''' </summary>
    Private Sub tabMain_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tabMain.SelectedIndexChanged
        ' The login panel returns only when all three hold: the information tab is selected,
        ' sessions are in use, and no password has been entered yet.
        If tabMain.SelectedTab Is tabInformationDetail AndAlso frmMainMenu.GetBolUseSession AndAlso Not frmMainMenu.GetBolInputPassword Then
            panelInformationDetailData.Visible = False
            panelInformationDetailLogin.Visible = True
        End If
    End Sub

    Private Sub txtPassword_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles txtPassword.KeyDown
        ' Enter in the password box runs the same check as the login button.
        If e.KeyCode = Keys.Enter Then btnAccessLogin_Click(sender, e)
    End Sub
End Class
