' Stand-in for AForge.NET's AForge.Video.DirectShow namespace: DirectShow can't be had here, so the
' device list holds one stand-in camera whose frames are drawn with System.Drawing (moving bars, a
' bouncing ball and the time), on a background thread as a real capture device delivers them.

Imports System.Collections.ObjectModel
Imports System.Drawing.Drawing2D
Imports System.Threading
Imports AForge.Video

Namespace AForge.Video.DirectShow

    ''' <summary>
    ''' An enumeration in this stub; in AForge.NET, FilterCategory is a class of Guid fields, and
    ''' FilterInfoCollection takes one of those Guids.
    ''' </summary>
    Public Enum FilterCategory
        VideoInputDevice
    End Enum

    ''' <summary>A device found by FilterInfoCollection.</summary>
    Public Class FilterInfo
        Private ReadOnly m_strName As String
        Private ReadOnly m_strMoniker As String

        Friend Sub New(strName As String, strMoniker As String)
            m_strName = strName
            m_strMoniker = strMoniker
        End Sub

        Public ReadOnly Property Name As String
            Get
                Return m_strName
            End Get
        End Property

        Public ReadOnly Property MonikerString As String
            Get
                Return m_strMoniker
            End Get
        End Property
    End Class

    ''' <summary>The devices of a category: one stand-in camera for video input.</summary>
    Public Class FilterInfoCollection
        Inherits ReadOnlyCollection(Of FilterInfo)

        Friend Const STANDIN_NAME As String = "Stand-in camera"
        Friend Const STANDIN_MONIKER As String = "@device:standin:camera0"

        Public Sub New(category As FilterCategory)
            MyBase.New(New List(Of FilterInfo))
            If category = FilterCategory.VideoInputDevice Then
                Items.Add(New FilterInfo(STANDIN_NAME, STANDIN_MONIKER))
            End If
        End Sub
    End Class

    ''' <summary>A frame size the device can deliver.</summary>
    Public Class VideoCapabilities
        Private ReadOnly m_szFrame As Size

        Friend Sub New(szFrame As Size)
            m_szFrame = szFrame
        End Sub

        Public ReadOnly Property FrameSize As Size
            Get
                Return m_szFrame
            End Get
        End Property

        Friend Shared Function StandardSizes() As VideoCapabilities()
            Return {New VideoCapabilities(New Size(640, 480)), New VideoCapabilities(New Size(320, 240))}
        End Function
    End Class

    ''' <summary>
    ''' The stand-in camera. Start runs a thread that raises NewFrame about 15 times a second at
    ''' VideoResolution; with ProvideSnapshots on, SimulateTrigger makes the next round also raise
    ''' SnapshotFrame at SnapshotResolution.
    ''' </summary>
    Public Class VideoCaptureDevice
        Private ReadOnly m_strMoniker As String
        ''' <summary>
        ''' Fixed sizes, the same for video and snapshots, where AForge's device reads its
        ''' capabilities from the hardware.
        ''' </summary>
        Private ReadOnly m_acapVideo As VideoCapabilities() = Global.AForge.Video.DirectShow.VideoCapabilities.StandardSizes()
        Private ReadOnly m_acapSnapshot As VideoCapabilities() = Global.AForge.Video.DirectShow.VideoCapabilities.StandardSizes()
        Private ReadOnly m_evtStop As New ManualResetEvent(False)
        Private m_thrWorker As Thread
        Private m_iTrigger As Integer

        Public Event NewFrame As NewFrameEventHandler
        Public Event SnapshotFrame As NewFrameEventHandler

        Public Sub New(monikerString As String)
            m_strMoniker = monikerString
            ' AForge's VideoResolution and SnapshotResolution stay null until set, so the device
            ' uses its own default; here both start at 640 x 480, the first entry.
            VideoResolution = m_acapVideo(0)
            SnapshotResolution = m_acapSnapshot(0)
        End Sub

        Public ReadOnly Property VideoCapabilities As VideoCapabilities()
            Get
                Return m_acapVideo
            End Get
        End Property

        Public ReadOnly Property SnapshotCapabilities As VideoCapabilities()
            Get
                Return m_acapSnapshot
            End Get
        End Property

        Public Property VideoResolution As VideoCapabilities
        Public Property SnapshotResolution As VideoCapabilities
        Public Property ProvideSnapshots As Boolean

        ''' <summary>Asks for a snapshot; it arrives through SnapshotFrame while the device runs.</summary>
        Public Sub SimulateTrigger()
            Interlocked.Exchange(m_iTrigger, 1)
        End Sub

        Public Sub Start()
            If m_thrWorker IsNot Nothing AndAlso m_thrWorker.IsAlive Then Return
            m_evtStop.Reset()
            m_thrWorker = New Thread(AddressOf CaptureLoop)
            m_thrWorker.IsBackground = True
            m_thrWorker.Name = "Stand-in camera"
            m_thrWorker.Start()
        End Sub

        Public Sub SignalToStop()
            m_evtStop.Set()
        End Sub

        Public Sub WaitForStop()
            If m_thrWorker Is Nothing Then Return
            m_evtStop.Set()
            m_thrWorker.Join()
            m_thrWorker = Nothing
        End Sub

        Private Sub CaptureLoop()
            Dim iFrame As Integer = 0
            Do
                Using bmpFrame As Bitmap = DrawFrame(SizeOf(VideoResolution), iFrame)
                    RaiseFrame(False, bmpFrame)
                End Using
                If ProvideSnapshots AndAlso Interlocked.Exchange(m_iTrigger, 0) = 1 Then
                    Using bmpSnapshot As Bitmap = DrawFrame(SizeOf(SnapshotResolution), iFrame)
                        RaiseFrame(True, bmpSnapshot)
                    End Using
                End If
                iFrame += 1
            Loop Until m_evtStop.WaitOne(66)
        End Sub

        ' A handler that throws must not end the capture thread (and with it the program).
        Private Sub RaiseFrame(bSnapshot As Boolean, bmpFrame As Bitmap)
            Try
                If bSnapshot Then
                    RaiseEvent SnapshotFrame(Me, New NewFrameEventArgs(bmpFrame))
                Else
                    RaiseEvent NewFrame(Me, New NewFrameEventArgs(bmpFrame))
                End If
            Catch ex As Exception
                Console.Error.WriteLine("Stand-in camera: frame handler failed: " & ex.Message)
            End Try
        End Sub

        Private Function SizeOf(cap As VideoCapabilities) As Size
            If cap Is Nothing Then Return m_acapVideo(0).FrameSize
            Return cap.FrameSize
        End Function

        ''' <summary>Draws frame number iFrame: sliding colour bars, a bouncing ball, the time.</summary>
        Private Shared Function DrawFrame(szFrame As Size, iFrame As Integer) As Bitmap
            Dim bmp As New Bitmap(szFrame.Width, szFrame.Height, Imaging.PixelFormat.Format24bppRgb)
            Dim w As Integer = szFrame.Width, h As Integer = szFrame.Height
            Dim aclrBars As Color() = {Color.White, Color.Yellow, Color.Cyan, Color.Lime, Color.Magenta, Color.Red, Color.Blue, Color.DimGray}
            Using g As Graphics = Graphics.FromImage(bmp)
                g.SmoothingMode = SmoothingMode.AntiAlias
                Dim iBarWidth As Integer = Math.Max(1, w \ aclrBars.Length)
                Dim iPos As Integer = iFrame * 4
                For i As Integer = -1 To aclrBars.Length
                    Dim iColour As Integer = ((i - iPos \ iBarWidth) Mod aclrBars.Length + aclrBars.Length) Mod aclrBars.Length
                    Using br As New SolidBrush(aclrBars(iColour))
                        g.FillRectangle(br, i * iBarWidth + iPos Mod iBarWidth, 0, iBarWidth, h * 2 \ 3)
                    End Using
                Next
                Using brGrad As New LinearGradientBrush(New Rectangle(0, h * 2 \ 3, w, h - h * 2 \ 3 + 1), Color.Black, Color.SteelBlue, LinearGradientMode.Horizontal)
                    g.FillRectangle(brGrad, 0, h * 2 \ 3, w, h - h * 2 \ 3)
                End Using

                ' The ball bounces inside the frame.
                Dim iBall As Integer = Math.Max(8, h \ 6)
                Dim iRangeX As Integer = Math.Max(1, w - iBall), iRangeY As Integer = Math.Max(1, h - iBall)
                Dim bx As Integer = Math.Abs(((iFrame * 7) Mod (2 * iRangeX)) - iRangeX)
                Dim by As Integer = Math.Abs(((iFrame * 5) Mod (2 * iRangeY)) - iRangeY)
                Using brBall As New SolidBrush(Color.OrangeRed)
                    g.FillEllipse(brBall, bx, by, iBall, iBall)
                End Using

                ' The clock is drawn as segment digits: libgdiplus text drawing is not safe off the UI thread.
                Dim iDigit As Integer = Math.Max(6, h \ 16)
                Dim strClock As String = DateTime.Now.ToString("HH:mm:ss") & ":" & (iFrame Mod 100).ToString("00")
                Using brBack As New SolidBrush(Color.Black), brDigit As New SolidBrush(Color.White)
                    g.FillRectangle(brBack, 4, h - iDigit * 2 - 12, strClock.Length * iDigit + 8, iDigit * 2 + 8)
                    For i As Integer = 0 To strClock.Length - 1
                        DrawDigit(g, brDigit, strClock(i), 8 + i * iDigit, h - iDigit * 2 - 8, iDigit * 2 \ 3)
                    Next
                End Using
            End Using
            Return bmp
        End Function

        ' Segments a to g (top, top right, bottom right, bottom, bottom left, top left, middle) of 0-9.
        Private Shared ReadOnly s_astrSegments As String() = {"abcdef", "bc", "abdeg", "abcdg", "bcfg", "acdfg", "acdefg", "abc", "abcdefg", "abcdfg"}

        Private Shared Sub DrawDigit(g As Graphics, br As Brush, chDigit As Char, x As Integer, y As Integer, w As Integer)
            Dim t As Integer = Math.Max(2, w \ 5)
            If chDigit = ":"c Then
                g.FillRectangle(br, x + w \ 2 - t \ 2, y + w \ 2, t, t)
                g.FillRectangle(br, x + w \ 2 - t \ 2, y + w * 3 \ 2, t, t)
                Return
            End If
            For Each chSeg As Char In s_astrSegments(AscW(chDigit) - AscW("0"c))
                Select Case chSeg
                    Case "a"c : g.FillRectangle(br, x, y, w, t)
                    Case "b"c : g.FillRectangle(br, x + w - t, y, t, w)
                    Case "c"c : g.FillRectangle(br, x + w - t, y + w, t, w)
                    Case "d"c : g.FillRectangle(br, x, y + 2 * w - t, w, t)
                    Case "e"c : g.FillRectangle(br, x, y + w, t, w)
                    Case "f"c : g.FillRectangle(br, x, y, t, w)
                    Case "g"c : g.FillRectangle(br, x, y + w - t \ 2, w, t)
                End Select
            Next
        End Sub
    End Class

End Namespace
