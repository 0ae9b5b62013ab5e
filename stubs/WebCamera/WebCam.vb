' Stand-in for the WebCamera library's WebCam class: lists the video devices and shows a live
' preview of the first one in Container; a click on the preview copies the current frame into
' ContainerResult. The frames come from the AForge stand-in's camera.

Imports AForge.Video
Imports AForge.Video.DirectShow

Namespace WebCamera

    Public Class WebCam
        Private m_lstDevices As New List(Of String)
        Private m_objDevice As VideoCaptureDevice
        Private m_picContainer As PictureBox

        ''' <summary>The picture box that shows the live preview.</summary>
        Public Property Container As PictureBox
            Get
                Return m_picContainer
            End Get
            Set(value As PictureBox)
                If m_picContainer IsNot Nothing Then RemoveHandler m_picContainer.Click, AddressOf Container_Click
                m_picContainer = value
                If m_picContainer IsNot Nothing Then AddHandler m_picContainer.Click, AddressOf Container_Click
            End Set
        End Property

        ''' <summary>The picture box that receives a captured frame.</summary>
        Public Property ContainerResult As PictureBox

        ''' <summary>Names of the video input devices, filled by Load.</summary>
        Public ReadOnly Property ListOfDevices As List(Of String)
            Get
                Return m_lstDevices
            End Get
        End Property

        ''' <summary>
        ''' Lists the devices and, when there is a Container, starts the first device into it. The
        ''' device stops when the Container is disposed.
        ''' </summary>
        Public Sub Load()
            Dim colDevices As New FilterInfoCollection(FilterCategory.VideoInputDevice)
            m_lstDevices = New List(Of String)
            For Each objInfo As FilterInfo In colDevices
                m_lstDevices.Add(objInfo.Name)
            Next
            If colDevices.Count = 0 OrElse m_picContainer Is Nothing OrElse m_objDevice IsNot Nothing Then Return

            m_objDevice = New VideoCaptureDevice(colDevices(0).MonikerString)
            AddHandler m_objDevice.NewFrame, AddressOf Device_NewFrame
            AddHandler m_picContainer.Disposed, AddressOf Container_Disposed
            m_objDevice.Start()
        End Sub

        ' Runs on the capture thread.
        Private Sub Device_NewFrame(sender As Object, eventArgs As NewFrameEventArgs)
            Dim pic As PictureBox = m_picContainer
            If pic Is Nothing OrElse pic.IsDisposed OrElse Not pic.IsHandleCreated Then Return
            Dim bmpFrame As Bitmap = DirectCast(eventArgs.Frame.Clone(), Bitmap)
            Try
                pic.BeginInvoke(New Action(Of PictureBox, Bitmap)(AddressOf ShowFrame), pic, bmpFrame)
            Catch ex As InvalidOperationException
                bmpFrame.Dispose()
            End Try
        End Sub

        Private Shared Sub ShowFrame(pic As PictureBox, bmpFrame As Bitmap)
            Dim imgOld As Image = pic.Image
            pic.Image = bmpFrame
            If imgOld IsNot Nothing Then imgOld.Dispose()
        End Sub

        Private Sub Container_Click(sender As Object, e As EventArgs)
            If ContainerResult Is Nothing OrElse m_picContainer.Image Is Nothing Then Return
            ContainerResult.Image = DirectCast(m_picContainer.Image.Clone(), Image)
        End Sub

        Private Sub Container_Disposed(sender As Object, e As EventArgs)
            m_objDevice.SignalToStop()
            m_objDevice.WaitForStop()
            RemoveHandler m_objDevice.NewFrame, AddressOf Device_NewFrame
            m_objDevice = Nothing
        End Sub
    End Class

End Namespace
