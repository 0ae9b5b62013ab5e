' Loads the I-9 form after an authorization check and runs two independent webcam panels, one for
' List A documents and one for List B/C, through AForge DirectShow capture. Both device combos are
' filled from one FilterInfoCollection. Choosing a device builds a VideoCaptureDevice and fills
' its resolution combos, and connect applies the chosen sizes and starts the player. Trigger
' records the target list and asks the device for a still, which comes back on the capture thread,
' is marshalled to the UI thread, shown, and saved as a JPEG whose path goes to the matching
' document picture box. Disconnect stops one camera, and closing the form stops both.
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

    ''' <summary>
    ''' Controls of the List A camera panel; the next group repeats them with the suffix I92 or BC
    ''' for the List B/C camera.
    ''' </summary>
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
    ''' <summary>
    ''' Controls of the List B/C camera panel, matching the List A group one for one.
    ''' </summary>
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
    ''' The authorization check comes first so that no data is read and no camera is opened for a
    ''' user who is refused; the remaining steps set up data and UI before the webcam and preparer
    ''' lists are loaded.
    ''' </summary>
    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If CheckAuthorize() = False Then
            Notification.ShowMessage("You do not have authorize to access this form!")
            Me.BeginInvoke(New MethodInvoker(AddressOf Me.Close))
            ' The close runs once Load has returned: Mono raises Load while Show is still creating
            ' the window, and a form closed there ends Show in error. Without this exit the rest of
            ' the load would still run.
            Exit Sub
        End If

        ' The export path is made to end in a backslash, so "C:\Export" becomes "C:\Export\" and
        ' "C:\Export\" is left as it is; the length test keeps Substring from being called with
        ' index -1 on an empty path.
        objCompanyInformationData = objCompanyInformation.getData()
        strPathPDF = objCompanyInformationData.ExportToPDF.Trim
        If strPathPDF.Length > 0 Then
            If strPathPDF.Substring(strPathPDF.Length - 1, 1) <> "\" Then
                strPathPDF = strPathPDF & "\"
            End If
        End If

        AddComboBoxItem()
        p_BlanksToUI()
        p_ActiveEditButton()
        SetAuthorizeButton()

        ' The main panel is shown only when sessions are used and the password flag is set; in
        ' every other case the login detail panel is shown instead.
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
        ' The combo shows strDescription and returns strID as SelectedValue for each row of the
        ' preparer list.
        cmbPreparer.DataSource = objFormI9.GetPreparerForCombo
        cmbPreparer.DisplayMember = "strDescription"
        cmbPreparer.ValueMember = "strID"

    End Sub
#Region "Webcam"

    Private Sub LoadWebCam()


        ' Devices are enumerated once, and both combos get them in the same order, so a combo
        ' index is also an index into videoDevices.
        videoDevices = New FilterInfoCollection(FilterCategory.VideoInputDevice)
        If (Not (videoDevices.Count = 0)) Then
            For Each device As FilterInfo In videoDevices
                Me.devicesComboI9.Items.Add(device.Name)
                Me.devicesComboI92.Items.Add(device.Name)
            Next
        Else
            ' The placeholder keeps each combo non-empty so SelectedIndex = 0 below does not
            ' throw; the SelectedIndexChanged handlers skip device creation when the count is
            ' zero.
            Me.devicesComboI9.Items.Add("No DirectShow devices found")
            Me.devicesComboI92.Items.Add("No DirectShow devices found")
        End If

        ' Moving the selection from -1 to 0 raises SelectedIndexChanged, which creates the device
        ' and fills its resolution combos.
        Me.devicesComboI9.SelectedIndex = 0
        Me.devicesComboI92.SelectedIndex = 0


        ' Both panels start disconnected; with True the AndAlso in EnableConnectionControls
        ' short-circuits, so the snapshot array is not read.
        EnableConnectionControls(True, "A")
        EnableConnectionControls(True, "BC")

    End Sub

    ''' <summary>
    ''' Passing True means disconnected: selection and connect are enabled, disconnect and trigger
    ''' are disabled. "A" is the List A camera, "BC" the List B/C camera.
    ''' </summary>
    Private Sub EnableConnectionControls(ByVal enable As Boolean, ByVal strTipe As String)
        If strTipe = "A" Then
            devicesComboI9.Enabled = enable
            videoResolutionsComboI9.Enabled = enable
            snapshotResolutionsComboI9.Enabled = enable
            connectButtonI9.Enabled = enable
            disconnectButtonI9.Enabled = Not enable
            ' Trigger is enabled only while connected and only if the most recently enumerated
            ' device reports at least one snapshot size.
            triggerButtonI9.Enabled = (Not enable) AndAlso (snapshotCapabilities.Length <> 0)
        ElseIf strTipe = "BC" Then
            devicesComboI92.Enabled = enable
            videoResolutionsComboI92.Enabled = enable
            snapshotResolutionsComboI92.Enabled = enable
            connectButtonI92.Enabled = enable
            disconnectButtonI92.Enabled = Not enable
            triggerButtonI92.Enabled = (Not enable) AndAlso (snapshotCapabilities.Length <> 0)
        End If
    End Sub

    ''' <summary>
    ''' Fills the resolution combos in the order of the capability arrays, so a combo index is an
    ''' index into videoCapabilities / snapshotCapabilities (shared by both cameras).
    ''' </summary>
    Private Sub EnumeratedSupportedFrameSizes(ByVal objDevice As VideoCaptureDevice, ByVal cmbVideo As ComboBox, ByVal cmbSnapshot As ComboBox)
        ' The Finally block restores the cursor even if querying the device's capabilities throws.
        Me.Cursor = Cursors.WaitCursor
        cmbVideo.Items.Clear()
        cmbSnapshot.Items.Clear()
        Try
            videoCapabilities = objDevice.VideoCapabilities
            snapshotCapabilities = objDevice.SnapshotCapabilities
            For Each capabilty As VideoCapabilities In videoCapabilities
                cmbVideo.Items.Add(String.Format("{0} x {1}", capabilty.FrameSize.Width, capabilty.FrameSize.Height))
            Next
            For Each capabilty As VideoCapabilities In snapshotCapabilities
                cmbSnapshot.Items.Add(String.Format("{0} x {1}", capabilty.FrameSize.Width, capabilty.FrameSize.Height))
            Next
            ' The "Not supported" entry keeps the combo non-empty so SelectedIndex = 0 is valid; a
            ' device with three video sizes gets items 0 to 2 and no placeholder.
            If videoCapabilities.Length = 0 Then cmbVideo.Items.Add("Not supported")
            If snapshotCapabilities.Length = 0 Then cmbSnapshot.Items.Add("Not supported")
            cmbVideo.SelectedIndex = 0
            cmbSnapshot.SelectedIndex = 0
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Runs for the initial selection from LoadWebCam as well as for user changes, and replaces
    ''' videoDevice with a new device built from the moniker at the same index.
    ''' </summary>
    Private Sub devicesComboI9_SelectedIndexChanged(sender As Object, e As EventArgs) Handles devicesComboI9.SelectedIndexChanged
        If videoDevices.Count <> 0 Then
            videoDevice = New VideoCaptureDevice(videoDevices(devicesComboI9.SelectedIndex).MonikerString)
            EnumeratedSupportedFrameSizes(videoDevice, videoResolutionsComboI9, snapshotResolutionsComboI9)
        End If
    End Sub

    Private Sub devicesComboI92_SelectedIndexChanged(sender As Object, e As EventArgs) Handles devicesComboI92.SelectedIndexChanged
        If videoDevices.Count <> 0 Then
            videoDevice2 = New VideoCaptureDevice(videoDevices(devicesComboI92.SelectedIndex).MonikerString)
            EnumeratedSupportedFrameSizes(videoDevice2, videoResolutionsComboI92, snapshotResolutionsComboI92)
        End If
    End Sub

    ''' <summary>
    ''' The selected combo indexes are read as positions in the shared capability arrays; snapshots
    ''' are turned on only when snapshot sizes exist.
    ''' </summary>
    Private Sub connectButtonI9_Click(sender As Object, e As EventArgs) Handles connectButtonI9.Click
        If videoDevice IsNot Nothing Then
            If videoCapabilities IsNot Nothing AndAlso videoCapabilities.Length <> 0 Then
                videoDevice.VideoResolution = videoCapabilities(videoResolutionsComboI9.SelectedIndex)
            End If
            If snapshotCapabilities IsNot Nothing AndAlso snapshotCapabilities.Length <> 0 Then
                videoDevice.ProvideSnapshots = True
                videoDevice.SnapshotResolution = snapshotCapabilities(snapshotResolutionsComboI9.SelectedIndex)
                ' Disconnect removes this handler under the same ProvideSnapshots condition, so
                ' one connect-disconnect cycle leaves no subscription behind.
                AddHandler videoDevice.SnapshotFrame, AddressOf videoDeviceI9_SnapshotFrame
            End If
            EnableConnectionControls(False, "A")
            ' The player takes the device as its source, and Start begins streaming live frames
            ' into the control.
            videoSourceA.VideoSource = videoDevice
            videoSourceA.Start()
        End If
    End Sub

    Private Sub connectButtonI92_Click(sender As Object, e As EventArgs) Handles connectButtonI92.Click
        If videoDevice2 IsNot Nothing Then
            If videoCapabilities IsNot Nothing AndAlso videoCapabilities.Length <> 0 Then
                videoDevice2.VideoResolution = videoCapabilities(videoResolutionsComboI92.SelectedIndex)
            End If
            If snapshotCapabilities IsNot Nothing AndAlso snapshotCapabilities.Length <> 0 Then
                videoDevice2.ProvideSnapshots = True
                videoDevice2.SnapshotResolution = snapshotCapabilities(snapshotResolutionsComboI92.SelectedIndex)
                ' Both devices share one snapshot handler; srcTakePicture, not the sender, decides
                ' which picture box receives the frame.
                AddHandler videoDevice2.SnapshotFrame, AddressOf videoDeviceI9_SnapshotFrame
            End If
            EnableConnectionControls(False, "BC")
            videoSourceBC.VideoSource = videoDevice2
            videoSourceBC.Start()
        End If
    End Sub

    ''' <summary>
    ''' Stops the camera of list "A" or "BC" (any other value is taken as "BC"); does nothing when
    ''' that camera is not running.
    ''' </summary>
    Private Sub Disconnect(ByVal strTipe As String)
        If strTipe.Trim = "A" Then
            If videoSourceA.VideoSource IsNot Nothing Then
                ' WaitForStop blocks until the capture thread has ended, so the source is fully
                ' stopped before it is detached and the preview cleared.
                videoSourceA.SignalToStop()
                videoSourceA.WaitForStop()
                videoSourceA.VideoSource = Nothing
                pictureBox1A.Image = Nothing
                ' The handler is removed only when snapshots were enabled, the same condition
                ' under which connect added it.
                If videoDevice.ProvideSnapshots Then
                    RemoveHandler videoDevice.SnapshotFrame, AddressOf videoDeviceI9_SnapshotFrame
                End If
                EnableConnectionControls(True, "A")
            End If
        Else
            If videoSourceBC.VideoSource IsNot Nothing Then
                videoSourceBC.SignalToStop()
                videoSourceBC.WaitForStop()
                videoSourceBC.VideoSource = Nothing
                PictureBox1BC.Image = Nothing
                If videoDevice2.ProvideSnapshots Then
                    RemoveHandler videoDevice2.SnapshotFrame, AddressOf videoDeviceI9_SnapshotFrame
                End If
                EnableConnectionControls(True, "BC")
            End If
        End If
    End Sub

    Private Sub disconnectButtonI9_Click(sender As Object, e As EventArgs) Handles disconnectButtonI9.Click
        Disconnect("A")
    End Sub

    Private Sub disconnectButtonI92_Click(sender As Object, e As EventArgs) Handles disconnectButtonI92.Click
        Disconnect("BC")
    End Sub

    ''' <summary>
    ''' Each Disconnect call returns without action when its camera is not running, so closing with
    ''' an idle camera does nothing for that camera.
    ''' </summary>
    Private Sub frmFormI9New_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Disconnect("A")
        Disconnect("BC")
    End Sub

    ''' <summary>
    ''' The target list is recorded before the trigger, because the snapshot arrives later through
    ''' the SnapshotFrame event.
    ''' </summary>
    Private Sub triggerButtonI9_Click(sender As Object, e As EventArgs) Handles triggerButtonI9.Click
        ' The target is recorded even when no trigger fires, so it stays set until the next
        ' trigger click.
        srcTakePicture = "A"
        If videoDevice IsNot Nothing AndAlso videoDevice.ProvideSnapshots Then
            ' SimulateTrigger requests a still frame at the snapshot resolution; the image arrives
            ' later through SnapshotFrame.
            videoDevice.SimulateTrigger()
        End If
    End Sub

    Private Sub triggerButtonI92_Click(sender As Object, e As EventArgs) Handles triggerButtonI92.Click
        srcTakePicture = "BC"
        If videoDevice2 IsNot Nothing AndAlso videoDevice2.ProvideSnapshots Then
            videoDevice2.SimulateTrigger()
        End If
    End Sub

    ''' <summary>
    ''' Raised on the capture thread; the frame is cloned because it is only valid during the event.
    ''' </summary>
    Private Sub videoDeviceI9_SnapshotFrame(ByVal sender As Object, ByVal eventArgs As NewFrameEventArgs)
        ShowSnapshotI9(CType(eventArgs.Frame.Clone(), Bitmap))
    End Sub

    Private Sub ShowSnapshotI9(ByVal snapshot As Bitmap)
        ' On the capture thread InvokeRequired is True, and Invoke calls this method again on the
        ' UI thread with the same bitmap, waiting until it finishes.
        If Me.InvokeRequired Then
            Me.Invoke(New Action(Of Bitmap)(AddressOf ShowSnapshotI9), snapshot)
        Else
            ' Any target other than "A" or "BC" drops the snapshot without showing or saving it.
            If srcTakePicture = "A" Then
                pictureBox1A.Image = snapshot
                ' The picture number is the combo text, so "2" saves I9DocA_<employee>_2.JPG and
                ' updates imgDocA2.
                SaveDocument("A", cmbPictNoAI9.Text)
            ElseIf srcTakePicture = "BC" Then
                PictureBox1BC.Image = snapshot
                SaveDocument("BC", cmbPictNoBCI9.Text)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Saves the snapshot of list "A" or "BC" as picture strPictNo (1 to 5) of the employee under
    ''' "Employee Image/" and shows it in the matching imgDocA*/imgDocBC* box, whose location
    ''' p_UIToData stores.
    ''' </summary>
    Private Sub SaveDocument(ByVal strList As String, ByVal strPictNo As String)
        ' The path is relative to the current working directory; list "BC", employee " 1001 " and
        ' picture "3" give "Employee Image/I9DocBC_1001_3.JPG", and a later save with the same
        ' values overwrites it.
        Dim fileName As String = "Employee Image/I9Doc" & strList & "_" & txtEmployeeID.Text.Trim & "_" & strPictNo & ".JPG"
        ' IIf evaluates both branches and returns Object, converted here to the declared type;
        ' both branches are plain fields, so evaluating both has no side effect.
        Dim imgSnapshot As PictureBox = IIf(strList = "A", pictureBox1A, PictureBox1BC)
        Dim gbDoc As GroupBox = IIf(strList = "A", gbDocA, gbDocBC)
        Try
            ' CreateDirectory does nothing when the folder already exists, so it runs on every
            ' save.
            IO.Directory.CreateDirectory("Employee Image")
            imgSnapshot.Image.Save(fileName, System.Drawing.Imaging.ImageFormat.Jpeg)
            ' The box is found by name, such as "imgDocA3"; if no control has that name the lookup
            ' yields Nothing and the resulting exception is caught and shown like any save error,
            ' without being rethrown.
            CType(gbDoc.Controls("imgDoc" & strList & strPictNo), PictureBox).ImageLocation = fileName
        Catch ex As Exception
            p_ShowEx(ex)
        End Try
    End Sub


#End Region

End Class
