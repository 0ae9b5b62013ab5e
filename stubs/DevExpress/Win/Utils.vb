' Stand-in for DevExpress.Utils: the types and values the program uses (alignments, appearance
' objects that the stand-in controls apply to the real Windows Forms controls, the image
' collection that designers load from their resources, the point used by the report stand-in).
Imports System.ComponentModel
Imports System.Drawing
Imports System.Windows.Forms

Namespace DevExpress.Utils

    ''' <summary>A point with Single coordinates, as report controls place themselves.</summary>
    Public Structure PointFloat
        Public X As Single
        Public Y As Single

        Public Sub New(ByVal x As Single, ByVal y As Single)
            Me.X = x
            Me.Y = y
        End Sub
    End Structure

    Public Enum DefaultBoolean
        [True]
        [False]
        [Default]
    End Enum

    Public Enum FormatType
        None
        DateTime
    End Enum

    Public Enum HorzAlignment
        [Default]
        Near
        Center
        Far
    End Enum

    Public Enum VertAlignment
        [Default]
        Center
    End Enum

    Public Enum WordWrap
        [Default]
        Wrap
    End Enum

    ''' <summary>Display format of a grid column: a .NET format string.</summary>
    Public Class FormatInfo
        Public Property FormatString As String = ""
        Public Property FormatType As FormatType = FormatType.None
    End Class

    ''' <summary>Which appearance settings are in force.</summary>
    Public Class AppearanceOptions
        Private ReadOnly mobjOwner As AppearanceObject
        Private mblnUseFont As Boolean
        Private mblnUseBackColor As Boolean
        Private mblnUseTextOptions As Boolean

        Friend Sub New(ByVal objOwner As AppearanceObject)
            mobjOwner = objOwner
        End Sub

        Public Property UseFont As Boolean
            Get
                Return mblnUseFont
            End Get
            Set(ByVal value As Boolean)
                mblnUseFont = value
                mobjOwner.RaiseChanged()
            End Set
        End Property

        Public Property UseBackColor As Boolean
            Get
                Return mblnUseBackColor
            End Get
            Set(ByVal value As Boolean)
                mblnUseBackColor = value
                mobjOwner.RaiseChanged()
            End Set
        End Property

        Public Property UseTextOptions As Boolean
            Get
                Return mblnUseTextOptions
            End Get
            Set(ByVal value As Boolean)
                mblnUseTextOptions = value
                mobjOwner.RaiseChanged()
            End Set
        End Property
    End Class

    ''' <summary>Text alignment and wrapping of an appearance.</summary>
    Public Class TextOptions
        Private ReadOnly mobjOwner As AppearanceObject
        Private menmHAlignment As HorzAlignment = HorzAlignment.Default
        Private menmVAlignment As VertAlignment = VertAlignment.Default
        Private menmWordWrap As WordWrap = WordWrap.Default

        Friend Sub New(ByVal objOwner As AppearanceObject)
            mobjOwner = objOwner
        End Sub

        Public Property HAlignment As HorzAlignment
            Get
                Return menmHAlignment
            End Get
            Set(ByVal value As HorzAlignment)
                menmHAlignment = value
                mobjOwner.RaiseChanged()
            End Set
        End Property

        Public Property VAlignment As VertAlignment
            Get
                Return menmVAlignment
            End Get
            Set(ByVal value As VertAlignment)
                menmVAlignment = value
                mobjOwner.RaiseChanged()
            End Set
        End Property

        Public Property WordWrap As WordWrap
            Get
                Return menmWordWrap
            End Get
            Set(ByVal value As WordWrap)
                menmWordWrap = value
                mobjOwner.RaiseChanged()
            End Set
        End Property

        ''' <summary>The alignment as a Windows Forms content alignment (Near/left by default).</summary>
        Friend Function ToContentAlignment() As ContentAlignment
            Dim intCol As Integer = 0
            If menmHAlignment = HorzAlignment.Center Then intCol = 1
            If menmHAlignment = HorzAlignment.Far Then intCol = 2
            If menmVAlignment = VertAlignment.Center Then
                Return {ContentAlignment.MiddleLeft, ContentAlignment.MiddleCenter, ContentAlignment.MiddleRight}(intCol)
            End If
            Return {ContentAlignment.TopLeft, ContentAlignment.TopCenter, ContentAlignment.TopRight}(intCol)
        End Function

        Friend Function ToHorizontalAlignment() As HorizontalAlignment
            If menmHAlignment = HorzAlignment.Center Then Return HorizontalAlignment.Center
            If menmHAlignment = HorzAlignment.Far Then Return HorizontalAlignment.Right
            Return HorizontalAlignment.Left
        End Function
    End Class

    ''' <summary>Font and colours of a part of a control. Setting a value switches its Use option on,
    ''' and every change raises Changed so that the owning control applies it.</summary>
    Public Class AppearanceObject
        Private mobjFont As Font
        Private mclrBackColor As Color = Color.Empty
        Private ReadOnly mobjOptions As AppearanceOptions
        Private ReadOnly mobjTextOptions As TextOptions

        Friend Event Changed As EventHandler

        Public Sub New()
            mobjOptions = New AppearanceOptions(Me)
            mobjTextOptions = New TextOptions(Me)
        End Sub

        Public Property Font As Font
            Get
                Return mobjFont
            End Get
            Set(ByVal value As Font)
                mobjFont = value
                mobjOptions.UseFont = value IsNot Nothing
            End Set
        End Property

        Public Property BackColor As Color
            Get
                Return mclrBackColor
            End Get
            Set(ByVal value As Color)
                mclrBackColor = value
                mobjOptions.UseBackColor = Not value.IsEmpty
            End Set
        End Property

        Public ReadOnly Property Options As AppearanceOptions
            Get
                Return mobjOptions
            End Get
        End Property

        Public ReadOnly Property TextOptions As TextOptions
            Get
                Return mobjTextOptions
            End Get
        End Property

        Friend Sub RaiseChanged()
            RaiseEvent Changed(Me, EventArgs.Empty)
        End Sub

        ''' <summary>Puts the font and colours in force on a control.</summary>
        Friend Sub ApplyTo(ByVal ctl As Control)
            If mobjOptions.UseFont AndAlso mobjFont IsNot Nothing Then ctl.Font = mobjFont
            If mobjOptions.UseBackColor AndAlso Not mclrBackColor.IsEmpty Then
                Try
                    ctl.BackColor = mclrBackColor
                Catch ex As ArgumentException
                    ' The control does not take a transparent colour; it keeps its own.
                End Try
            End If
        End Sub
    End Class

    ''' <summary>Appearance of an editor button (font settings only are used).</summary>
    Public Class SerializableAppearanceObject
        Inherits AppearanceObject
    End Class

    ''' <summary>A keyboard shortcut of an editor button.</summary>
    Public Class KeyShortcut
        Private ReadOnly menmKey As Keys

        Public Sub New(ByVal key As Keys)
            menmKey = key
        End Sub
    End Class

    ''' <summary>The images of an ImageCollection as kept in a designer's resources.</summary>
    <Serializable()>
    Public Class ImageCollectionStreamer
        Friend ReadOnly Images As New List(Of Image)
    End Class

    ''' <summary>A list of images that buttons pick by index.</summary>
    Public Class ImageCollection
        Inherits Component
        Implements ISupportInitialize

        Private ReadOnly mlstImages As New List(Of Image)

        Public Sub New()
        End Sub

        Public Sub New(ByVal container As IContainer)
            If container IsNot Nothing Then container.Add(Me)
        End Sub

        Public ReadOnly Property Images As List(Of Image)
            Get
                Return mlstImages
            End Get
        End Property

        ''' <summary>The images as stored in resources; Nothing (a missing resource) leaves the list empty.</summary>
        Public Property ImageStream As ImageCollectionStreamer
            Get
                Dim objStreamer As New ImageCollectionStreamer()
                objStreamer.Images.AddRange(mlstImages)
                Return objStreamer
            End Get
            Set(ByVal value As ImageCollectionStreamer)
                mlstImages.Clear()
                If value IsNot Nothing Then mlstImages.AddRange(value.Images)
            End Set
        End Property

        Private Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Private Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

End Namespace

Namespace DevExpress.LookAndFeel

    ''' <summary>Skin settings of a form or control; skins are not drawn, the values are kept.</summary>
    Public Class UserLookAndFeel
        Public Property SkinName As String = ""
        Public Property UseDefaultLookAndFeel As Boolean = True
    End Class

End Namespace

Namespace DevExpress.Data

    Public Enum UnboundColumnType
        Bound
        [Boolean]
    End Enum

End Namespace
