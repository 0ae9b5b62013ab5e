' Stand-in for AForge.NET's AForge.Controls.VideoSourcePlayer: a control that starts and stops a
' video source and paints its latest frame.

Imports AForge.Video
Imports AForge.Video.DirectShow

Namespace AForge.Controls

    Public Class VideoSourcePlayer
        Inherits Control

        Private m_objSource As VideoCaptureDevice
        Private m_bmpLast As Bitmap
        Private ReadOnly m_objLock As New Object

        Public Sub New()
            SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.UserPaint Or ControlStyles.ResizeRedraw, True)
        End Sub

        ''' <summary>When on (and the control isn't docked), the control takes the frame's size, centred in its parent.</summary>
        Public Property AutoSizeControl As Boolean

        ''' <summary>
        ''' Typed as VideoCaptureDevice here, whereas AForge's VideoSourcePlayer takes any
        ''' IVideoSource; setting it moves the frame handler to the new source and drops the last
        ''' kept frame.
        ''' </summary>
        Public Property VideoSource As VideoCaptureDevice
            Get
                Return m_objSource
            End Get
            Set(value As VideoCaptureDevice)
                If m_objSource IsNot Nothing Then RemoveHandler m_objSource.NewFrame, AddressOf Source_NewFrame
                m_objSource = value
                If m_objSource IsNot Nothing Then AddHandler m_objSource.NewFrame, AddressOf Source_NewFrame
                SyncLock m_objLock
                    If m_bmpLast IsNot Nothing Then m_bmpLast.Dispose()
                    m_bmpLast = Nothing
                End SyncLock
                Invalidate()
            End Set
        End Property

        Public Sub Start()
            If m_objSource IsNot Nothing Then m_objSource.Start()
        End Sub

        Public Sub SignalToStop()
            If m_objSource IsNot Nothing Then m_objSource.SignalToStop()
        End Sub

        Public Sub WaitForStop()
            If m_objSource IsNot Nothing Then m_objSource.WaitForStop()
        End Sub

        ' Runs on the capture thread: keep a copy of the frame and repaint on the UI thread.
        Private Sub Source_NewFrame(sender As Object, eventArgs As NewFrameEventArgs)
            Dim bmpCopy As Bitmap = DirectCast(eventArgs.Frame.Clone(), Bitmap)
            SyncLock m_objLock
                If m_bmpLast IsNot Nothing Then m_bmpLast.Dispose()
                m_bmpLast = bmpCopy
            End SyncLock
            If Not IsHandleCreated OrElse IsDisposed Then Return
            Try
                BeginInvoke(New MethodInvoker(AddressOf FrameArrived))
            Catch ex As InvalidOperationException
                ' The window went away between the check and the call.
            End Try
        End Sub

        Private Sub FrameArrived()
            If AutoSizeControl AndAlso Dock = DockStyle.None AndAlso Parent IsNot Nothing Then
                Dim szFrame As Size
                SyncLock m_objLock
                    If m_bmpLast Is Nothing Then Return
                    szFrame = m_bmpLast.Size
                End SyncLock
                Size = szFrame
                Location = New Point((Parent.ClientSize.Width - szFrame.Width) \ 2, (Parent.ClientSize.Height - szFrame.Height) \ 2)
            End If
            Invalidate()
        End Sub

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            Dim g As Graphics = e.Graphics
            Dim rcClient As Rectangle = ClientRectangle
            g.Clear(BackColor)
            SyncLock m_objLock
                If m_bmpLast IsNot Nothing Then
                    ' The frame is scaled down to fit, keeping its shape, and centred.
                    Dim dScale As Double = Math.Min(1.0, Math.Min(rcClient.Width / m_bmpLast.Width, rcClient.Height / m_bmpLast.Height))
                    Dim w As Integer = CInt(m_bmpLast.Width * dScale), h As Integer = CInt(m_bmpLast.Height * dScale)
                    ' AForge's player instead stretches the frame over its whole client area
                    ' inside its border, so a frame smaller than the control is enlarged there but
                    ' not here.
                    g.DrawImage(m_bmpLast, (rcClient.Width - w) \ 2, (rcClient.Height - h) \ 2, w, h)
                    Return
                End If
            End SyncLock
            Dim strText As String = If(m_objSource Is Nothing, "Not connected", "Connecting ...")
            Using br As New SolidBrush(ForeColor)
                Dim szText As SizeF = g.MeasureString(strText, Font)
                g.DrawString(strText, Font, br, (rcClient.Width - szText.Width) / 2, (rcClient.Height - szText.Height) / 2)
            End Using
            MyBase.OnPaint(e)
        End Sub

        Protected Overrides Sub Dispose(disposing As Boolean)
            If disposing Then
                SignalToStop()
                SyncLock m_objLock
                    If m_bmpLast IsNot Nothing Then m_bmpLast.Dispose()
                    m_bmpLast = Nothing
                End SyncLock
            End If
            MyBase.Dispose(disposing)
        End Sub
    End Class

End Namespace
