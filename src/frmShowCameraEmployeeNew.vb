' A webcam capture dialog that lists the DirectShow video input devices, previews a centre-cropped
' portrait strip of the live feed, and saves one cropped frame as a JPEG for the employee number
' typed on frmEmployeeEvdaTor. Loading fills the device combo, and selecting an entry there builds
' the capture device and its resolution list. The automatic connect then starts the player and
' stores the chosen resolution index. Each new frame is kept whole in imgVideo under imgVideoLock
' and marshalled to the UI as a cropped preview. Taking the picture crops the stored frame the
' same way, saves it, stops capture and hands the file path back to the employee form.
Imports System.Drawing.Imaging
Imports AForge.Video
Imports AForge.Video.DirectShow

Public Class frmShowCameraEmployeeNew


    ''' <summary>
    ''' Reads and writes the stored default resolution index that EnumeratedSupportedFrameSizes
    ''' applies and connectButton_Click saves.
    ''' </summary>
    Dim objSettingParameter As New MsSettingParameter.SettingParameter
    Dim objSettingParameterData As New MsSettingParameter.SettingParameterData

    Private Sub btnClose_Click(sender As Object, e As EventArgs)
        Disconnect()
        Me.DialogResult = Windows.Forms.DialogResult.Cancel


        Me.Close()
    End Sub

    Private Sub frmEmployee_Load(sender As Object, e As EventArgs) Handles Me.Load
        btnTakePicture.Enabled = False
        Disconnect()
        InitData()

    End Sub

    Private Sub InitData()
        ' SystemEvents is static, so this subscription outlives the form unless FormClosed removes
        ' it.
        AddHandler Microsoft.Win32.SystemEvents.DisplaySettingsChanged, New EventHandler(AddressOf DetectScreenRotation)


        ' enumerate video devices
        videoDevices = New FilterInfoCollection(FilterCategory.VideoInputDevice)

        If videoDevices.Count <> 0 Then
            ' add all devices to combo
            For Each device As FilterInfo In videoDevices
                devicesCombo.Items.Add(device.Name)
            Next
        Else
            devicesCombo.Items.Add("No DirectShow devices found")
        End If

        ' With two or more devices the second one is preselected, and with one device or the
        ' placeholder the first. Changing SelectedIndex from -1 raises SelectedIndexChanged, which
        ' builds videoDevice and the resolution list before the connect below.
        If devicesCombo.Items.Count > 1 Then
            devicesCombo.SelectedIndex = 1
        Else
            devicesCombo.SelectedIndex = 0
        End If

        EnableConnectionControls(True)
        connectButton.PerformClick()

    End Sub

    Public Sub DetectScreenRotation(sender As Object, e As EventArgs)

        Dim screenRectangle As Rectangle = Screen.GetBounds(Screen.PrimaryScreen.Bounds)
        Dim left As Integer = 0
        Dim top As Integer = 0
        ' `/` yields a Double that is rounded when stored in an Integer, which centres the form on
        ' the primary screen.
        top = (screenRectangle.Height - Me.Height) / 2
        left = (screenRectangle.Width - Me.Width) / 2
        Me.Top = top
        Me.Left = left

    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub EnableConnectionControls(ByVal enable As Boolean)
        devicesCombo.Enabled = enable
        videoResolutionsCombo.Enabled = enable
        connectButton.Enabled = enable
        disconnectButton.Enabled = Not enable
    End Sub


    Private Sub btnTakePicture_Click(sender As Object, e As EventArgs) Handles btnTakePicture.Click

        ' The path is relative to the process's current directory. Any earlier photo for the same
        ' employee number is deleted so the save below replaces it.
        Dim d As String = "Employee Image\" & String.Format("Emp_{0}.JPG", frmEmployeeEvdaTor.txtEmployeeNo.Text.Trim)
        Dim fleObj As New IO.FileInfo(d)



        If fleObj.Exists Then
            fleObj.Delete()
        End If


        'For Auto Crop Image

        Dim WebCamImage As Bitmap
        ' The capture thread disposes and replaces imgVideo, so it is cloned inside the same lock
        ' it is written under.
        SyncLock imgVideoLock
            WebCamImage = CType(imgVideo.Clone(), Bitmap)
        End SyncLock

        'Left
        Dim CropPosX As Integer = (WebCamImage.Width - (WebCamImage.Height - (WebCamImage.Width - WebCamImage.Height) / 2)) / 2

        'Width
        Dim CropWidth As Integer = WebCamImage.Height - (WebCamImage.Width - WebCamImage.Height) / 2

        'Height
        Dim CropHeight As Integer = WebCamImage.Width - (WebCamImage.Width - WebCamImage.Height)
        ' Same crop as the preview, so the saved image matches what was shown.
        Dim CropRect = New Rectangle(CropPosX, 0, CropWidth, CropHeight)

        Dim target As New Bitmap(CropRect.Width, CropRect.Height)

        Using g As Graphics = Graphics.FromImage(target)
            g.DrawImage(WebCamImage, New Rectangle(0, 0, target.Width, target.Height), CropRect, GraphicsUnit.Pixel)
        End Using

        target.Save(d, ImageFormat.Jpeg)
        target.Dispose()
        SyncLock imgVideoLock
            imgVideo.Dispose()
        End SyncLock
        WebCamImage.Dispose()
        ' Capture is stopped after the frame has been saved.
        Disconnect()


        ' Pointing ImageLocation at the saved file makes both picture boxes load the new photo.
        frmEmployeeEvdaTor.imgEmployee.ImageLocation = d
        frmEmployeeEvdaTor.imgEmployee2.ImageLocation = d

        Me.DialogResult = Windows.Forms.DialogResult.OK

        Me.Close()

        frmEmployeeEvdaTor.Focus()

    End Sub

    ''' <summary>
    ''' Copies the image into a new Bitmap and clones only cropArea from it, keeping that copy's
    ''' pixel format.
    ''' </summary>
    Private Shared Function cropImage(ByVal img As Image, ByVal cropArea As Rectangle) As Image

        Dim bmpImage As Bitmap = New Bitmap(img)
        Return bmpImage.Clone(cropArea, bmpImage.PixelFormat)
    End Function

    ' video device of videoSourcePlayer
    Private videoDevices As FilterInfoCollection
    Private videoDevice As VideoCaptureDevice
    Private videoCapabilities As VideoCapabilities()
    Private snapshotCapabilities As VideoCapabilities()

    ''' <summary>
    ''' The latest full, uncropped frame, written on the capture thread and read by
    ''' btnTakePicture_Click. Access goes through imgVideoLock.
    ''' </summary>
    Private imgVideo As Bitmap
    Private ReadOnly imgVideoLock As New Object
    Private resolutionWidth As Integer
    Private resolutionHeight As Integer

    Private Sub devicesCombo_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles devicesCombo.SelectedIndexChanged
        ' With no devices, the placeholder entry leaves videoDevice as Nothing, so connecting
        ' starts nothing.
        If videoDevices.Count = 0 Then
            Return
        End If

        ' A fresh capture device is created for every selection, taken from the moniker at the
        ' same index as the combo entry.
        Me.videoDevice = New VideoCaptureDevice(Me.videoDevices(Me.devicesCombo.SelectedIndex).MonikerString)

        EnumeratedSupportedFrameSizes(Me.videoDevice)
    End Sub


    Private Sub EnumeratedSupportedFrameSizes(ByVal videoDevice As VideoCaptureDevice)
        Me.Cursor = Cursors.WaitCursor
        Me.videoResolutionsCombo.Items.Clear()

        Try
            Me.videoCapabilities = videoDevice.VideoCapabilities
            Me.snapshotCapabilities = videoDevice.SnapshotCapabilities

            ' The largest frame area wins, and a strict `>` keeps the first of any equal-sized
            ' entries.
            Dim bestSizeIndex As Integer = 0
            Dim bestSize As Decimal = 0
            Dim index As Integer = -1

            ' check each video capability

            For Each capabilty As VideoCapabilities In Me.videoCapabilities
                index = index + 1

                ' add item to the sizes combo
                Me.videoResolutionsCombo.Items.Add(String.Format("{0} x {1}", capabilty.FrameSize.Width, capabilty.FrameSize.Height))
                ' see if it fits the best size
                If New Decimal(capabilty.FrameSize.Width * capabilty.FrameSize.Height) > bestSize Then
                    ' select the best resolution
                    bestSize = New Decimal(capabilty.FrameSize.Width * capabilty.FrameSize.Height)
                    bestSizeIndex = index
                End If
            Next

            ' With no capabilities, "Not supported" becomes item 0 and is what bestSizeIndex
            ' selects.
            If Me.videoCapabilities.Length = 0 Then
                videoResolutionsCombo.Items.Add("Not supported")
            End If

            ' declare video capabilities
            objSettingParameterData = objSettingParameter.getData()
            ' The stored value is a combo index saved by connectButton_Click, and "-1" means
            ' nothing was selected then. With three resolutions, a stored "2" passes 2+1 <= 3 and
            ' is used, while "3" falls back to the largest size.
            If objSettingParameterData.strDefaultWebcamResolution <> String.Empty And objSettingParameterData.strDefaultWebcamResolution <> "-1" Then
                Dim intDefaultWebcamResolution = Integer.Parse(objSettingParameterData.strDefaultWebcamResolution)
                If intDefaultWebcamResolution + 1 <= videoResolutionsCombo.Items.Count Then
                    Me.videoResolutionsCombo.SelectedIndex = intDefaultWebcamResolution
                Else
                    Me.videoResolutionsCombo.SelectedIndex = bestSizeIndex
                End If
            Else
                ' select last resolution by default
                Me.videoResolutionsCombo.SelectedIndex = bestSizeIndex
            End If
        Finally
            ' The cursor is restored even when reading capabilities or parsing the stored index
            ' throws.
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub connectButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles connectButton.Click

        Disconnect()

        If videoDevice IsNot Nothing Then

            ' Combo positions line up with videoCapabilities because both are filled in the same
            ' loop.
            If (Me.videoCapabilities IsNot Nothing) AndAlso (Me.videoCapabilities.Length <> 0) Then
                ' Set selected video resolution 
                videoDevice.VideoResolution = Me.videoCapabilities(videoResolutionsCombo.SelectedIndex)
            End If

            ' Starting video source
            RemoveHandler videoDevice.NewFrame, New NewFrameEventHandler(AddressOf videoDevice_NewFrame)
            ' Removing first stops repeated connects from attaching the frame handler more than
            ' once.
            AddHandler videoDevice.NewFrame, New NewFrameEventHandler(AddressOf videoDevice_NewFrame)
            videoSourcePlayer.VideoSource = videoDevice
            videoSourcePlayer.Start()
        End If


        ' Saved even when no device started, so the next load preselects this index.
        objSettingParameter.updateDefaultWebcamResolution(videoResolutionsCombo.SelectedIndex.ToString)

    End Sub

    Private Sub disconnectButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles disconnectButton.Click
        ' Stop video using disconnect function
        Disconnect()
    End Sub

    ''' <summary>
    ''' WaitForStop blocks until the capture thread ends, so no NewFrame call runs after VideoSource
    ''' is cleared.
    ''' </summary>
    Private Sub Disconnect()
        ' Stop video device 
        videoSourcePlayer.SignalToStop()
        ' wait few seconds and finally stop the video source player
        videoSourcePlayer.WaitForStop()
        videoSourcePlayer.VideoSource = Nothing
        ' Enabling buttons and combo boxes to configuration changes
        EnableConnectionControls(True)
    End Sub

    Private Sub videoDevice_NewFrame(ByVal sender As Object, ByVal eventArgs As NewFrameEventArgs)
        ' New frame arrived
        ' Cloning bitmap - storing in new variable
        Dim frame As Bitmap = CType(eventArgs.Frame.Clone(), Bitmap)


        'Left
        Dim CropPosX As Integer = (frame.Width - (frame.Height - (frame.Width - frame.Height) / 2)) / 2

        'Width
        Dim CropWidth As Integer = frame.Height - (frame.Width - frame.Height) / 2

        'Height
        Dim CropHeight As Integer = frame.Width - (frame.Width - frame.Height)
        ' Each frame is cropped for the preview. For 640 x 480 this gives X 120, width 400 and
        ' height 480, a centred 400 x 480 portrait strip.
        Dim CropRect = New Rectangle(CropPosX, 0, CropWidth, CropHeight)

        Dim target As New Bitmap(CropRect.Width, CropRect.Height)

        Using g As Graphics = Graphics.FromImage(target)
            g.DrawImage(frame, New Rectangle(0, 0, target.Width, target.Height), CropRect, GraphicsUnit.Pixel)
        End Using

        ' Ownership of frame passes to imgVideo, and the frame it replaces is disposed.
        SyncLock imgVideoLock
            If imgVideo IsNot Nothing Then imgVideo.Dispose()
            imgVideo = frame
        End SyncLock

        ' NewFrame runs on the capture thread, so the preview is posted to the UI thread.
        ' BeginInvoke does not wait, which stops the capture thread from blocking on a UI thread
        ' that is stuck in WaitForStop.
        Me.BeginInvoke(New MethodInvoker(Sub() ShowPreview(target)))


    End Sub

    ''' <summary>
    ''' Takes ownership of target and disposes the preview it replaces. The capture button is
    ''' enabled only once a frame exists, so imgVideo is set before it can be clicked.
    ''' </summary>
    Private Sub ShowPreview(ByVal target As Bitmap)
        Dim oldPreview As Image = imgEmployee.Image
        imgEmployee.Image = target
        If oldPreview IsNot Nothing Then oldPreview.Dispose()
        btnTakePicture.Enabled = True
    End Sub

    Private Sub frmShowCamera_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' RemoveHandler with a new delegate still matches, because delegates compare by target and
        ' method.
        RemoveHandler Microsoft.Win32.SystemEvents.DisplaySettingsChanged, New EventHandler(AddressOf DetectScreenRotation)
        Disconnect()
    End Sub
End Class
