' Shows a live webcam preview and saves a cropped still as the employee's picture. Loading the
' form lists the DirectShow video devices. Selecting a device lists its frame sizes and picks one,
' and connecting starts the player. Each frame is cloned into imgVideo under frameLock on the
' capture thread, then cropped and handed to the UI thread for display. Taking a picture crops a
' copy of imgVideo, saves it as a JPEG, points the employee form's picture boxes at the file and
' closes with OK.
Imports AForge.Video
Imports AForge.Video.DirectShow

Public Class frmShowCameraEmployee

    ''' <summary>
    ''' Settings store: EnumeratedSupportedFrameSizes reads the saved default resolution index from
    ''' it, and connectButton_Click writes the current index back.
    ''' </summary>
    Dim objSettingParameter As New MsSettingParameter.SettingParameter
    Dim objSettingParameterData As New MsSettingParameter.SettingParameterData

    ' Collection of video devices
    Private videoDevices As FilterInfoCollection

    ' Open video device
    Private videoDevice As VideoCaptureDevice

    ' Collection of video capabilities
    Private videoCapabilities As VideoCapabilities()

    ' Collection of snapshot capabilities
    Private snapshotCapabilities As VideoCapabilities()

    ''' <summary>
    ''' Latest full-size frame. It is replaced on the capture thread and read on the UI thread, so
    ''' every access goes through frameLock.
    ''' </summary>
    Private imgVideo As Bitmap
    Private ReadOnly frameLock As New Object
    Dim resolutionWidth As Integer
    Dim resolutionHeight As Integer

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Disconnect()
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub frmEmployee_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Stays disabled until ShowFrame has shown a first frame, so imgVideo is already set when
        ' the picture button is clicked.
        btnTakePicture.Enabled = False

        Disconnect()
        InitData()
    End Sub

    Private Sub InitData()
        ' recenter the form when the display settings change
        AddHandler Microsoft.Win32.SystemEvents.DisplaySettingsChanged, AddressOf Me.DetectScreenRotation

        ' enumerate video devices
        videoDevices = New FilterInfoCollection(FilterCategory.VideoInputDevice)

        If videoDevices.Count = 0 Then
            devicesCombo.Items.Add("No DirectShow devices found")
        Else
            For Each device As FilterInfo In videoDevices
                devicesCombo.Items.Add(device.Name)
            Next
        End If

        ' With two or more devices the second one is chosen. Otherwise index 0 is either the only
        ' device or the placeholder text. Setting SelectedIndex raises
        ' devicesCombo_SelectedIndexChanged, which creates videoDevice and fills the resolutions.
        If devicesCombo.Items.Count > 1 Then
            devicesCombo.SelectedIndex = 1
        Else
            devicesCombo.SelectedIndex = 0
        End If

        EnableConnectionControls(True)
        ' Runs the connect handler so the preview starts without user input.
        connectButton.PerformClick()

    End Sub


    Public Sub DetectScreenRotation(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim ScreenSize As Rectangle = Screen.GetBounds(Screen.PrimaryScreen.Bounds)
        Dim MainTop As Integer = 0
        Dim MainLeft As Integer = 0

        ' "/" gives a Double that CInt rounds. For a 1920x1080 screen and an 800x600 form, Top =
        ' 240 and Left = 560.
        MainTop = CInt((ScreenSize.Height - Me.Height) / 2)
        MainLeft = CInt((ScreenSize.Width - Me.Width) / 2)
        Me.Top = MainTop
        Me.Left = MainLeft
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    ''' <summary>
    ''' The selection controls and the connect button are enabled only while disconnected, and the
    ''' disconnect button only while connected.
    ''' </summary>
    Private Sub EnableConnectionControls(ByVal enable As Boolean)
        devicesCombo.Enabled = enable
        videoResolutionsCombo.Enabled = enable
        connectButton.Enabled = enable
        disconnectButton.Enabled = Not enable
    End Sub


    Private Sub btnTakePicture_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTakePicture.Click

        ' The path is relative, so it resolves against the process working directory (Path.Combine
        ' puts the separator of the platform, which the picture save needs under Mono).
        Dim sSourceImagePath As String = IO.Path.Combine("Employee Image", String.Format("Emp_{0}.JPG", frmEmployeeEvdaTor.txtEmployeeNo.Text.Trim()))
        ' An existing picture for the same employee number is deleted before the new one is
        ' written.
        Dim objFileInfo As New IO.FileInfo(sSourceImagePath)

        If objFileInfo.Exists Then
            objFileInfo.Delete()
        End If

        Dim srcImage As Bitmap
        ' The frame is cloned under the lock so the capture thread cannot dispose or replace it
        ' while it is being read.
        SyncLock frameLock
            srcImage = CType(imgVideo.Clone(), Bitmap)
        End SyncLock

        ' The same portrait crop as videoDevice_NewFrame, so the saved picture matches the
        ' preview.
        Dim cropAreaX As Integer = (srcImage.Width - (srcImage.Height - (srcImage.Width - srcImage.Height) / 2)) / 2
        Dim maxHeight As Integer = srcImage.Height - (((srcImage.Width - srcImage.Height) / 2))
        Dim maxWidth As Integer = srcImage.Width - (srcImage.Width - srcImage.Height)
        Dim cropArea As New Rectangle(cropAreaX, 0, maxHeight, maxWidth)

        Dim croppedImage As New Bitmap(cropArea.Width, cropArea.Height)
        Dim g As Graphics = Graphics.FromImage(croppedImage)
        Try
            g.DrawImage(srcImage, New Rectangle(0, 0, croppedImage.Width, croppedImage.Height), cropArea, GraphicsUnit.Pixel)

        Finally
            If (Not g Is Nothing) Then
                CType(g, IDisposable).Dispose()

            End If
        End Try

        Dim src As Bitmap = croppedImage


        Dim target As New Bitmap(src.Width, src.Height)
        Dim contents As Graphics = Graphics.FromImage(target)

        Try
            Dim gp As New Drawing2D.GraphicsPath()
            gp.AddEllipse(0, 0, target.Width, target.Height)
            Dim r As New Region(gp)
            contents.Clip = r
            contents.DrawImage(src, Point.Empty)
            r.Dispose()
            gp.Dispose()

        Finally
            If (Not contents Is Nothing) Then
                CType(contents, IDisposable).Dispose()
            End If

        End Try

        croppedImage = src

        '--- save to path
        croppedImage.Save(sSourceImagePath, System.Drawing.Imaging.ImageFormat.Jpeg)
        croppedImage.Dispose()
        target.Dispose()
        SyncLock frameLock
            imgVideo.Dispose()
        End SyncLock
        srcImage.Dispose()


        ' Stops the capture before the form closes.
        Disconnect()
        '-- store image path to picturebox
        frmEmployeeEvdaTor.imgEmployee.ImageLocation = sSourceImagePath
        frmEmployeeEvdaTor.imgEmployee2.ImageLocation = sSourceImagePath

        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
        frmEmployeeEvdaTor.Focus()
    End Sub

    ''' <summary>
    ''' Function to crop the image
    ''' </summary>
    Private Shared Function cropImage(ByVal img As Image, ByVal cropArea As Rectangle) As Image
        Dim bmpImage As Bitmap = New Bitmap(img)
        ' Copies the image first, then clones only cropArea in the copy's pixel format.
        Return bmpImage.Clone(cropArea, bmpImage.PixelFormat)
    End Function

    Private Sub devicesCombo_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles devicesCombo.SelectedIndexChanged
        ' videoDevices(...) is indexed by the combo position, which matches only when real devices
        ' were listed. With no devices the placeholder entry is skipped here.
        If videoDevices.Count <> 0 Then
            videoDevice = New VideoCaptureDevice(videoDevices(devicesCombo.SelectedIndex).MonikerString)

            ' get resolution for taking pictures
            EnumeratedSupportedFrameSizes(videoDevice)
        End If
    End Sub


    Private Sub EnumeratedSupportedFrameSizes(ByVal videoDevice As VideoCaptureDevice)
        Me.Cursor = Cursors.WaitCursor

        videoResolutionsCombo.Items.Clear()

        Try
            videoCapabilities = videoDevice.VideoCapabilities
            snapshotCapabilities = videoDevice.SnapshotCapabilities

            Dim maximumResolutionArea As Integer = 0
            Dim bestIndex As Decimal = 0
            Dim i As Integer = -1

            ' The combo items are added in the same order as videoCapabilities, so a combo index
            ' also indexes the capability array. The largest area wins, and ties keep the first.
            ' For 640x480, 1280x720 and 320x240 the areas are 307200, 921600 and 76800, so index 1
            ' is chosen.
            For Each capabilty As VideoCapabilities In videoCapabilities
                i = i + 1
                videoResolutionsCombo.Items.Add(String.Format("{0} x {1}", capabilty.FrameSize.Width, capabilty.FrameSize.Height))

                If (capabilty.FrameSize.Width * capabilty.FrameSize.Height > bestIndex) Then
                    bestIndex = capabilty.FrameSize.Width * capabilty.FrameSize.Height
                    maximumResolutionArea = i
                End If
            Next

            If videoCapabilities.Length = 0 Then
                videoResolutionsCombo.Items.Add("Not supported")
            End If

            objSettingParameterData = objSettingParameter.getData
            ' "-1" or empty means no saved choice. A saved index is used only if it is below the
            ' item count; otherwise the largest size is selected. A non-numeric value makes
            ' Integer.Parse throw, and the Finally still restores the cursor.
            If (objSettingParameterData.strDefaultWebcamResolution <> String.Empty) And (objSettingParameterData.strDefaultWebcamResolution <> "-1") Then
                Dim iDefaultResolution As Integer = Integer.Parse(objSettingParameterData.strDefaultWebcamResolution)
                If iDefaultResolution + 1 <= videoResolutionsCombo.Items.Count Then
                    videoResolutionsCombo.SelectedIndex = iDefaultResolution
                Else
                    videoResolutionsCombo.SelectedIndex = maximumResolutionArea
                End If
            Else
                videoResolutionsCombo.SelectedIndex = maximumResolutionArea
            End If
        Finally
            Me.Cursor = Cursors.[Default]
        End Try

    End Sub

    Private Sub connectButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles connectButton.Click
        ' Any running source is stopped before the resolution is changed and the player restarted.
        Disconnect()

        If Not (videoDevice Is Nothing) Then
            If (videoCapabilities IsNot Nothing) AndAlso (videoCapabilities.Length <> 0) Then
                ' Indexes the capability array with the combo position, relying on the parallel
                ' order set up in EnumeratedSupportedFrameSizes.
                videoDevice.VideoResolution = videoCapabilities(videoResolutionsCombo.SelectedIndex)
            End If

            ' Removing before adding keeps a single subscription when connect is clicked more than
            ' once on the same device.
            RemoveHandler videoDevice.NewFrame, AddressOf videoDevice_NewFrame
            AddHandler videoDevice.NewFrame, AddressOf videoDevice_NewFrame
            videoSourcePlayer.VideoSource = videoDevice

            videoSourcePlayer.Start()
            EnableConnectionControls(False)
        End If

        ' Runs even when no device exists, storing the current combo index as the default for the
        ' next time the form loads.
        objSettingParameter.updateDefaultWebcamResolution(videoResolutionsCombo.SelectedIndex.ToString)
    End Sub


    Private Sub disconnectButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles disconnectButton.Click
        Disconnect()

    End Sub

    ' Close video source if it is running
    Private Sub Disconnect()

        ' SignalToStop only requests the stop, and WaitForStop blocks until the player's source
        ' has stopped. The source is then detached.
        videoSourcePlayer.SignalToStop()
        videoSourcePlayer.WaitForStop()
        videoSourcePlayer.VideoSource = Nothing

        EnableConnectionControls(True)

    End Sub

    ' New frame received by the player
    Private Sub videoDevice_NewFrame(ByVal sender As Object, ByVal eventArgs As NewFrameEventArgs)

        ' The event's bitmap belongs to the video source, so a clone is kept and the previous kept
        ' frame is disposed.
        Dim frame As Bitmap = CType(eventArgs.Frame.Clone(), Bitmap)
        Dim croppedImage As Bitmap
        SyncLock frameLock
        If imgVideo IsNot Nothing Then imgVideo.Dispose()
        imgVideo = frame

        ' The frame is cropped to a portrait region. For 640x480, x = 120 and the region is 400
        ' wide (maxHeight) and 480 high (maxWidth). "/" yields a Double that is rounded when
        ' stored in an Integer.
        Dim cropAreaX As Integer = (imgVideo.Width - (imgVideo.Height - (imgVideo.Width - imgVideo.Height) / 2)) / 2
        Dim maxHeight As Integer = imgVideo.Height - (((imgVideo.Width - imgVideo.Height) / 2))
        Dim maxWidth As Integer = imgVideo.Width - (imgVideo.Width - imgVideo.Height)
        Dim cropArea As New Rectangle(cropAreaX, 0, maxHeight, maxWidth)

        croppedImage = New Bitmap(cropArea.Width, cropArea.Height)
        Using g As Graphics = Graphics.FromImage(croppedImage)
            g.DrawImage(imgVideo, New Rectangle(0, 0, croppedImage.Width, croppedImage.Height), cropArea, GraphicsUnit.Pixel)
        End Using
        End SyncLock

        ' BeginInvoke posts the cropped bitmap to the UI thread without blocking the capture
        ' thread. ShowFrame then owns that bitmap.
        Me.BeginInvoke(New Action(Of Bitmap)(AddressOf ShowFrame), croppedImage)
    End Sub

    Private Sub ShowFrame(ByVal frame As Bitmap)
        ' The old image is disposed only after the PictureBox has been given the new one, so it
        ' never paints a disposed bitmap.
        Dim oldImage As Image = imgEmployee.Image
        imgEmployee.Image = frame
        If oldImage IsNot Nothing Then oldImage.Dispose()

        btnTakePicture.Enabled = True
    End Sub


    Private Sub frmShowCamera_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        ' SystemEvents is static and holds this handler, so it is removed to stop callbacks to a
        ' closed form.
        RemoveHandler Microsoft.Win32.SystemEvents.DisplaySettingsChanged, AddressOf Me.DetectScreenRotation
        Disconnect()
    End Sub

End Class
