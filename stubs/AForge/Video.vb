' Stand-in for AForge.NET's AForge.Video namespace: the frame event that video sources raise.

Namespace AForge.Video

    Public Delegate Sub NewFrameEventHandler(sender As Object, eventArgs As NewFrameEventArgs)

    ''' <summary>
    ''' One frame of a video source. The bitmap belongs to the source and is disposed after the
    ''' handlers return, so a handler that keeps it must clone it.
    ''' </summary>
    Public Class NewFrameEventArgs
        Inherits EventArgs

        Private ReadOnly m_bmpFrame As Bitmap

        Public Sub New(frame As Bitmap)
            m_bmpFrame = frame
        End Sub

        Public ReadOnly Property Frame As Bitmap
            Get
                Return m_bmpFrame
            End Get
        End Property
    End Class

End Namespace
