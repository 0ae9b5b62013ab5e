' Lists the DirectShow video input devices, fills a resolution list for the chosen one, and
' streams it into a player while each incoming frame is cropped to a centred portrait and shown in
' imgEmployee. Load picks a device index, which builds the device and its resolution list, then
' clicks connect itself. Taking a picture crops the latest frame, saves it as a JPEG named from
' the badge ID on frmEmployeeInput, points that form's picture at the file and closes with OK. The
' frame event and the UI share imgVideo under frameLock, and Disconnect stops capture before the
' form closes.
Imports BadgeEntry.MsSettingParameter


Public Class frmShowCamera

    ''' <summary>
    ''' objSettingParameter reads and stores the saved default resolution index;
    ''' objSettingParameterData holds the last values read.
    ''' </summary>
    Dim objSettingParameter As New SettingParameter
    Dim objSettingParameterData As New SettingParameterData

    Private videoDevices As AForge.Video.DirectShow.FilterInfoCollection
    Private videoDevice As AForge.Video.DirectShow.VideoCaptureDevice
    Private videoCapabilities As AForge.Video.DirectShow.VideoCapabilities()
    Private snapshotCapabilities As AForge.Video.DirectShow.VideoCapabilities()
    Private resolutionWidth As Integer
    Private resolutionHeight As Integer

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Disconnect()
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub frmEmployee_Load(ByVal sender As System.Object, ByVal e As EventArgs) Handles MyBase.Load
        InitData()
    End Sub

    Private Sub InitData()
        ' Recentres the form when display settings change, such as a rotation; SystemEvents is
        ' static, so FormClosed removes the handler to stop it keeping the form referenced.
        AddHandler Microsoft.Win32.SystemEvents.DisplaySettingsChanged, AddressOf DetectScreenRotation
        ' enumerate video devices 
        videoDevices = New AForge.Video.DirectShow.FilterInfoCollection(AForge.Video.DirectShow.FilterCategory.VideoInputDevice)

        ' check 
        If (videoDevices.Count = 0) Then
            ' The placeholder gives the combo an index 0 to select;
            ' devicesCombo_SelectedIndexChanged then creates no device, since videoDevices is
            ' empty.
            devicesCombo.Items.Add("No DirectShow devices found")
        Else
            Dim device As AForge.Video.DirectShow.FilterInfo

            For Each device In videoDevices
                devicesCombo.Items.Add(device.Name)
            Next
        End If

        ' With two or more entries the second device is picked, otherwise the first; changing
        ' SelectedIndex from -1 raises SelectedIndexChanged, which creates the device and fills
        ' the resolutions before connecting.
        If devicesCombo.Items.Count > 1 Then
            devicesCombo.SelectedIndex = 1
        Else
            devicesCombo.SelectedIndex = 0
        End If

        EnableConnectionControls(True)

        ' EnableConnectionControls(True) above leaves connectButton enabled, so the click connects
        ' with the selected device and resolution.
        Me.connectButton.PerformClick()

    End Sub

    ''' <summary>
    ''' Centres on the primary screen bounds; for a 1920 x 1080 screen and an 800 x 600 form, X =
    ''' 560 and Y = 240. The "/" result is a Double rounded to even on assignment, so 239.5 becomes
    ''' 240.
    ''' </summary>
    Public Sub DetectScreenRotation(ByVal sender As Object, ByVal e As EventArgs)
        'Find the center of the screen 

        Dim workingRectangle = System.Windows.Forms.Screen.GetBounds(System.Windows.Forms.Screen.PrimaryScreen.Bounds)
        Dim X As Integer = 0
        Dim Y As Integer = 0

        ' Find the center of the screen 
        Y = ((workingRectangle.Height - Me.Height) / 2)
        X = ((workingRectangle.Width - Me.Width) / 2)


        'Set for when orientation changes 
        Me.Top = Y
        Me.Left = X
    End Sub
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    ' Enable/disable connection related controls
    Private Sub EnableConnectionControls(ByVal enable As Boolean)
        devicesCombo.Enabled = enable

        videoResolutionsCombo.Enabled = enable
        connectButton.Enabled = enable
        disconnectButton.Enabled = Not enable
    End Sub

    Private Sub btnTakePicture_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTakePicture.Click
        ' imgVideo is Nothing until the first frame arrives after connecting.
        If imgVideo Is Nothing Then Return
        Dim objFile As IO.FileInfo
        ' The relative folder is resolved against the current working directory; an older picture
        ' for the same badge is deleted first so Save writes a fresh file.
        Dim strFileName As String = IO.Path.Combine("Employee Image", String.Format("Emp_{0}.JPG", frmEmployeeInput.txtBadgeID.Text.Trim))

        objFile = New IO.FileInfo(strFileName)
        If objFile.Exists Then
            objFile.Delete()
        End If

        Dim yend As Integer
        Dim xend As Integer
        ' For a 640 x 480 frame this gives x = 120, a width of 480 - 80 = 400 and a height of 480,
        ' so the portrait is 400 x 480 in the middle of the frame. The names yend and xend
        ' hold the width and height, in that order.
        SyncLock frameLock
        ' The lock keeps the frame handler from disposing or replacing imgVideo while it is being
        ' cropped.
        Dim x As Integer = (imgVideo.Width - (imgVideo.Height - (imgVideo.Width - imgVideo.Height) / 2)) / 2
        yend = imgVideo.Height - (imgVideo.Width - imgVideo.Height) / 2

        xend = imgVideo.Width - (imgVideo.Width - imgVideo.Height)

        Dim objRectangle As New Rectangle(x, 0, yend, xend)

        Dim objbitmap As New Bitmap(objRectangle.Width, objRectangle.Height)
        Using g As Graphics = Graphics.FromImage(objbitmap)

            g.DrawImage(imgVideo, New Rectangle(0, 0, objbitmap.Width, objbitmap.Height), objRectangle, GraphicsUnit.Pixel)
        End Using

        objbitmap.Save(strFileName, Imaging.ImageFormat.Jpeg)

        objbitmap.Dispose()
        imgVideo.Dispose()
        End SyncLock
        ' Disconnect runs after the lock is released because it waits for the capture thread,
        ' which may itself be waiting on frameLock in videoDevice_NewFrame.
        Disconnect()
        ' The employee form loads the saved file by path.
        frmEmployeeInput.imgEmployee.ImageLocation = strFileName
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
        frmEmployeeInput.Focus()

    End Sub
    ''' <summary>
    ''' cropArea must lie inside img's bounds for Clone to succeed.
    ''' </summary>
    Private Shared Function cropImage(img As Image, cropArea As Rectangle) As Image
        Dim bmpImage As Bitmap = New Bitmap(img)

        Dim bmpCrop As Bitmap = bmpImage.Clone(cropArea, bmpImage.PixelFormat)
        Return (bmpCrop)
    End Function

    ' Select different video device
    Private Sub devicesCombo_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles devicesCombo.SelectedIndexChanged
        If videoDevices.Count <> 0 Then
            ' Combo positions match videoDevices because the combo was filled in the same order.
            videoDevice = New AForge.Video.DirectShow.VideoCaptureDevice(videoDevices(devicesCombo.SelectedIndex).MonikerString)
            EnumeratedSupportedFrameSizes(videoDevice)
        End If
    End Sub

    Private Sub EnumeratedSupportedFrameSizes(ByVal videoDevice As AForge.Video.DirectShow.VideoCaptureDevice)
        Me.Cursor = Cursors.WaitCursor
        videoResolutionsCombo.Items.Clear()

        Try
            videoCapabilities = videoDevice.VideoCapabilities
            snapshotCapabilities = videoDevice.SnapshotCapabilities

            ' maxFrameSize keeps the index of the largest pixel area; the strict ">" keeps the
            ' first of equal sizes. For 640 x 480 (307200) then 1280 x 720 (921600), the index is
            ' 1.
            Dim maxFrameSize = 0
            Dim maxSize As Decimal = 0
            Dim indexCb = -1
            For Each capabilty As AForge.Video.DirectShow.VideoCapabilities In videoCapabilities

                indexCb += 1

                videoResolutionsCombo.Items.Add(String.Format("{0} x {1}", capabilty.FrameSize.Width, capabilty.FrameSize.Height))
                If (capabilty.FrameSize.Width * capabilty.FrameSize.Height) > maxSize Then
                    maxSize = capabilty.FrameSize.Width * capabilty.FrameSize.Height
                    maxFrameSize = indexCb
                End If

            Next

            ' With no capabilities maxFrameSize stays 0, so the placeholder is what gets selected.
            If videoCapabilities.Length = 0 Then
                videoResolutionsCombo.Items.Add("Not supported")
            End If

            objSettingParameterData = objSettingParameter.getData
            ' A saved resolution index that is in the list takes priority. Otherwise the largest
            ' frame size is selected.
            If objSettingParameterData.strDefaultWebcamResolution <> String.Empty Then
                Dim savedIndex As Integer
                If Not Integer.TryParse(objSettingParameterData.strDefaultWebcamResolution, savedIndex) Then savedIndex = -1
                videoResolutionsCombo.SelectedIndex = If(savedIndex >= 0 AndAlso savedIndex < videoResolutionsCombo.Items.Count, savedIndex, maxFrameSize)
            Else
                videoResolutionsCombo.SelectedIndex = maxFrameSize
            End If

        Finally
            ' Restores the cursor even when reading the device capabilities throws.
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ' Connect to selected video device
    Private Sub connectButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles connectButton.Click
        ' Stops any running source before the device is reconfigured.
        Disconnect()

        If Not videoDevice Is Nothing Then

            If Not videoCapabilities Is Nothing AndAlso videoCapabilities.Length <> 0 Then
                ' Combo positions match videoCapabilities because the list was filled from it in
                ' order; when it is empty the combo holds only the placeholder, so nothing is set.
                videoDevice.VideoResolution = videoCapabilities(videoResolutionsCombo.SelectedIndex)
            End If

            'Add event handler
            RemoveHandler videoDevice.NewFrame, AddressOf videoDevice_NewFrame
            ' Removing first stops a second subscription when the same device is connected again,
            ' which would run the frame handler twice per frame.
            AddHandler videoDevice.NewFrame, New AForge.Video.NewFrameEventHandler(AddressOf videoDevice_NewFrame)

            EnableConnectionControls(False)
            ' start "video source" and make it show on the picture box
            videoSourcePlayer.VideoSource = videoDevice
            ' Frames now reach both the player and videoDevice_NewFrame.
            videoSourcePlayer.Start()

        End If

        ' The selected index is stored even when no device was connected, as the other camera
        ' screens store it.
        objSettingParameter.updateDefaultWebcamResolution(videoResolutionsCombo.SelectedIndex.ToString)
    End Sub


    Private Sub disconnectButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles disconnectButton.Click
        Disconnect()
    End Sub

    ' Disconnect from video device
    Private Sub Disconnect()
        ' A non-Nothing VideoSource means capture is running; WaitForStop blocks until the capture
        ' thread ends, so frames stop before the source is cleared.
        If Not videoSourcePlayer.VideoSource Is Nothing Then
            ' signal to stop
            videoSourcePlayer.SignalToStop()

            videoSourcePlayer.WaitForStop()
            videoSourcePlayer.VideoSource = Nothing
            EnableConnectionControls(True)
        End If
    End Sub
    ''' <summary>
    ''' Holds this form's copy of the latest frame; the frame handler replaces and disposes it and
    ''' btnTakePicture_Click reads it, both under frameLock.
    ''' </summary>
    Private imgVideo As Bitmap
    Private ReadOnly frameLock As New Object


    ' New frame received by the player
    Private Sub videoDevice_NewFrame(ByVal sender As Object, ByVal eventArgs As AForge.Video.NewFrameEventArgs)
        SyncLock frameLock
        If imgVideo IsNot Nothing Then imgVideo.Dispose()
        ' The frame is cloned because the event's bitmap belongs to the video source and is reused
        ' or disposed once handlers return.
        imgVideo = DirectCast(eventArgs.Frame.Clone(), Bitmap)
        Dim x As Integer = (imgVideo.Width - (imgVideo.Height - (imgVideo.Width - imgVideo.Height) / 2)) / 2
        Dim yend As Integer = imgVideo.Height - (imgVideo.Width - imgVideo.Height) / 2

        Dim xend As Integer = imgVideo.Width - (imgVideo.Width - imgVideo.Height)

        Dim objRectangle As New Rectangle(x, 0, yend, xend)

        Dim objbitmap As New Bitmap(objRectangle.Width, objRectangle.Height)
        Using g As Graphics = Graphics.FromImage(objbitmap)

            g.DrawImage(imgVideo, New Rectangle(0, 0, objbitmap.Width, objbitmap.Height), objRectangle, GraphicsUnit.Pixel)
        End Using

        ' BeginInvoke moves the update to the UI thread without blocking capture; the old image is
        ' disposed only after it is replaced, so the picture box never draws a disposed bitmap.
        imgEmployee.BeginInvoke(New Action(Sub()
                                               Dim oldImage As Image = imgEmployee.Image
                                               imgEmployee.Image = objbitmap
                                               If oldImage IsNot Nothing Then oldImage.Dispose()
                                           End Sub))
        End SyncLock

    End Sub

    Private Sub frmShowCamera_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        RemoveHandler Microsoft.Win32.SystemEvents.DisplaySettingsChanged, AddressOf DetectScreenRotation
        Disconnect()
    End Sub
End Class
