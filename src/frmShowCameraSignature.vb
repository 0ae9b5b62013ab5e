' Shows a live DirectShow camera feed and saves a 477 by 384 crop of the newest frame as a
' signature image for the employee form. On load, InitData fills the device list and picks a
' device, which creates the capture device and lists its resolutions; it then clicks Connect. Each
' frame arrives on the capture thread, is cropped there, and is handed to the UI thread through
' BeginInvoke so that ShowFrame can swap the preview. Disconnect stops the player and turns the
' selection controls back on; Take Picture, the close button and FormClosed all call it.
Imports System.IO
Imports System.Drawing.Imaging
Imports AForge.Video.DirectShow
Imports System.Drawing.Bitmap
Imports ComponentLibConstant
Public Class frmShowCameraSignature
    ' private device
    Private videoDevices As FilterInfoCollection
    Private videoDevice As VideoCaptureDevice
    Private videoCapabilities As VideoCapabilities()
    Private snapshotCapabilities As VideoCapabilities()
    ''' <summary>
    ''' Holds the latest uncropped frame. Only ShowFrame on the UI thread replaces it, and it
    ''' disposes the previous frame; Take Picture crops from it again.
    ''' </summary>
    Private imgVideo As Bitmap

    Private Sub btnClose_Click(ByVal sender As Object, ByVal e As EventArgs)
        Disconnect()
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()

    End Sub
    Private Sub frmEmployee_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        ' check all supported video inputs
        InitData()

    End Sub

    Private Sub InitData()
        ' The handler recentres the form when display settings change. FormClosed removes it so
        ' the static SystemEvents does not keep this form referenced.
        AddHandler Microsoft.Win32.SystemEvents.DisplaySettingsChanged, New EventHandler(AddressOf DetectScreenRotation)
        videoDevices = New FilterInfoCollection(FilterCategory.VideoInputDevice)
        Dim device As FilterInfo
        If videoDevices.Count <> 0 Then
            ' add all devices to combo
            For Each device In videoDevices
                devicesCombo.Items.Add(device.Name)
            Next
        Else
            devicesCombo.Items.Add("No DirectShow devices found")
        End If
        ' Picks the second entry when there is more than one, and otherwise the first. Setting
        ' SelectedIndex raises SelectedIndexChanged, so videoDevice and its resolutions are ready
        ' before Connect is clicked. With no devices the placeholder is chosen, videoDevice stays
        ' Nothing, and Connect does nothing.
        If devicesCombo.Items.Count > 1 Then
            devicesCombo.SelectedIndex = 1
        Else
            devicesCombo.SelectedIndex = 0
        End If
        Me.EnableConnectionControls(True)
        ' PerformClick only clicks a button that is enabled, which the preceding call ensures.
        connectButton.PerformClick()
    End Sub


    Sub DetectScreenRotation(ByVal sender As Object, ByVal e As EventArgs)
        ' Centres the form on the primary screen. For example, a 1080 by 1920 screen after
        ' rotation and a form 600 high give a top of (1920 - 600) / 2 = 660.
        Dim resolution As Rectangle = System.Windows.Forms.Screen.GetBounds((System.Windows.Forms.Screen.PrimaryScreen.Bounds))
        Dim topPos As Integer = 0
        Dim leftPos As Integer = 0
        topPos = CInt((resolution.Height - Me.Height) / 2)
        leftPos = CInt((resolution.Width - Me.Width) / 2)

        Me.Top = topPos
        Me.Left = leftPos
    End Sub


    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnCancel.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub


    Private Sub EnableConnectionControls(ByVal enable As Boolean)
        Me.devicesCombo.Enabled = enable
        Me.videoResolutionsCombo.Enabled = enable

        Me.connectButton.Enabled = enable
        Me.disconnectButton.Enabled = Not enable
    End Sub
    Private Sub btnTakePicture_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnTakePicture.Click
        If imgVideo Is Nothing Then Return

        ' The path is relative to the working directory and named from the trimmed badge ID. Any
        ' existing file is deleted first, so the save replaces it.
        Dim strPath As String = IO.Path.Combine("Employee Image", String.Format("EmpSig_{0}.JPG", frmEmployeeInput.txtBadgeID.Text.Trim))
        Dim fi As System.IO.FileInfo = New System.IO.FileInfo(strPath)
        If fi.Exists Then fi.Delete()
        ' Centres the crop horizontally and takes it from the top edge. For a 640 wide frame, (640
        ' - 477) / 2 = 81.5, and CInt rounds to the even value, 82.
        Dim x1 As Integer = CInt((imgVideo.Width() - 477) / 2)
        Dim width As Integer = 477
        Dim height As Integer = 384
        Dim cropImageArea As New Rectangle(x1, 0, width, height)

        Dim bmp As New Bitmap(cropImageArea.Width, cropImageArea.Height)
        Using g As Graphics = Graphics.FromImage(bmp)
            g.DrawImage(imgVideo, New Rectangle(0, 0, bmp.Width, bmp.Height), cropImageArea, GraphicsUnit.Pixel)
        End Using
        bmp.Save(strPath, System.Drawing.Imaging.ImageFormat.Jpeg)

        bmp.Dispose()

        ' Capture stops before the stored frame is disposed. The employee form then loads the
        ' image from the saved file.
        Disconnect()
        imgVideo.Dispose()
        frmEmployeeInput.imgSignature.ImageLocation = strPath

        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
        frmEmployeeInput.Focus()


    End Sub

    ''' <summary>
    ''' Copies the image, then clones the region; Clone requires cropArea to lie within the image
    ''' bounds.
    ''' </summary>
    Private Shared Function cropImage(ByVal img As Image, ByVal cropArea As Rectangle) As Image
        Dim bmpImage As Bitmap = New Bitmap(img)
        Return bmpImage.Clone(cropArea, bmpImage.PixelFormat)
    End Function

    Private Sub devicesCombo_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles devicesCombo.SelectedIndexChanged
        If videoDevices.Count <> 0 Then
            ' The combo was filled in the same order as videoDevices, so the selected index maps
            ' directly to a device moniker.
            videoDevice = New VideoCaptureDevice(videoDevices(devicesCombo.SelectedIndex).MonikerString)
            ' get resolution for selected video source
            EnumeratedSupportedFrameSizes(videoDevice)
        End If

    End Sub

#Region "DirectShow property pages"

    Private Sub EnumeratedSupportedFrameSizes(ByVal videoDevice As VideoCaptureDevice)
        Me.Cursor = Cursors.WaitCursor
        Me.videoResolutionsCombo.Items.Clear()
        Try
            ' get resolution for selected video source
            Me.videoCapabilities = videoDevice.VideoCapabilities
            Me.snapshotCapabilities = videoDevice.SnapshotCapabilities
            For Each capabilty As VideoCapabilities In videoCapabilities

                videoResolutionsCombo.Items.Add(String.Format("{0} x {1}", capabilty.FrameSize.Width, capabilty.FrameSize.Height))
            Next
            If videoCapabilities.Length = 0 Then
                videoResolutionsCombo.Items.Add("Not supported")
            End If
            If Me.videoResolutionsCombo.Items.Count > 1 Then
                Me.videoResolutionsCombo.SelectedIndex = 1
            Else
                Me.videoResolutionsCombo.SelectedIndex = 0
            End If
        Finally
            Me.Cursor = Cursors.[Default]
        End Try
    End Sub

#End Region
    Private Sub connectButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles connectButton.Click
        If Not (videoDevice Is Nothing) Then
            If Not (Me.videoCapabilities Is Nothing) AndAlso Not (Me.videoCapabilities.Length = 0) Then
                ' check if video resolution is configurable
                videoDevice.VideoResolution = Me.videoCapabilities(videoResolutionsCombo.SelectedIndex)
            End If
            ' Removing the handler before adding it keeps it registered once across reconnects.
            ' Otherwise each frame would be processed and posted twice.
            RemoveHandler videoDevice.NewFrame, AddressOf videoDevice_NewFrame
            AddHandler videoDevice.NewFrame, AddressOf videoDevice_NewFrame
            Me.EnableConnectionControls(False)
            videoSourcePlayer.VideoSource = videoDevice
            videoSourcePlayer.Start()
        End If
    End Sub


    Private Sub disconnectButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles disconnectButton.Click
        Disconnect()
    End Sub
    Private Sub Disconnect()
        ' A non-null VideoSource means the player is running. WaitForStop blocks until the capture
        ' thread ends, and only then is the source cleared.
        If Not (videoSourcePlayer.VideoSource Is Nothing) Then
            videoSourcePlayer.SignalToStop()
            videoSourcePlayer.WaitForStop()
            videoSourcePlayer.VideoSource = Nothing
            Me.EnableConnectionControls(True)
        End If
    End Sub

    Private Sub videoDevice_NewFrame(ByVal sender As Object, ByVal eventArgs As AForge.Video.NewFrameEventArgs)
        ' Runs on the capture thread. The frame is cloned so it can outlive the event, and the
        ' crop is built here so the UI thread only swaps bitmaps.
        Dim frame As Bitmap = DirectCast(eventArgs.Frame.Clone(), Bitmap)

        Dim x1 As Integer = CInt((frame.Width() - 477) / 2)
        Dim width As Integer = 477
        Dim height As Integer = 384
        Dim cropImageArea As New Rectangle(x1, 0, width, height)

        Dim bmp As New Bitmap(cropImageArea.Width, cropImageArea.Height)
        Using g As Graphics = Graphics.FromImage(bmp)
            g.DrawImage(frame, New Rectangle(0, 0, bmp.Width, bmp.Height), cropImageArea, GraphicsUnit.Pixel)
        End Using

        Me.BeginInvoke(New Action(Of Bitmap, Bitmap)(AddressOf ShowFrame), frame, bmp)
    End Sub

    ''' <summary>
    ''' Runs on the UI thread. The new bitmaps are assigned before the old ones are disposed, so the
    ''' picture box never shows a disposed image.
    ''' </summary>
    Private Sub ShowFrame(ByVal frame As Bitmap, ByVal bmp As Bitmap)
        Dim oldVideo As Bitmap = imgVideo
        Dim oldImage As Image = imgEmployee.Image
        imgVideo = frame
        imgEmployee.Image = bmp
        If oldVideo IsNot Nothing Then oldVideo.Dispose()
        If oldImage IsNot Nothing Then oldImage.Dispose()
    End Sub

    Private Sub frmShowCamera_FormClosed(ByVal sender As Object, ByVal e As FormClosedEventArgs) Handles Me.FormClosed
        ' Removing a new delegate for the same method works because delegate equality compares the
        ' target and the method.
        RemoveHandler Microsoft.Win32.SystemEvents.DisplaySettingsChanged, New EventHandler(AddressOf DetectScreenRotation)
        Disconnect()
    End Sub

End Class
