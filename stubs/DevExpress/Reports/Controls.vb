' Stand-in for the DevExpress.XtraReports.UI report controls (XRLabel, XRPictureBox, XRBarCode) and
' their data bindings: each control places itself at LocationF/SizeF (hundredths of an inch inside its
' band), takes its bound values from the current data row and draws itself on a page.
Imports System.ComponentModel
Imports System.Data
Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports System.IO
Imports System.Text.RegularExpressions
Imports DevExpress.XtraPrinting

Namespace DevExpress.XtraReports.UI

    Public Enum VerticalAnchorStyles
        None = 0
        Top = 1
        Bottom = 2
        Both = 3
    End Enum

    ''' <summary>Which style values come from the control itself (layout bookkeeping only).</summary>
    Public Class StylePriority
        Public Property UseFont As Boolean = True
        Public Property UsePadding As Boolean = True
        Public Property UseTextAlignment As Boolean = True
    End Class

    ''' <summary>Binds a control property ("Text", "ImageUrl", "Image") to a data column or a report parameter.</summary>
    Public Class XRBinding
        Public ReadOnly Property PropertyName As String
        Public ReadOnly Property DataSource As Object
        Public ReadOnly Property DataMember As String
        Public ReadOnly Property FormatString As String
        Public ReadOnly Property Parameter As Global.DevExpress.XtraReports.Parameters.Parameter

        Public Sub New(ByVal propertyName As String, ByVal dataSource As Object, ByVal dataMember As String, Optional ByVal formatString As String = "")
            Me.PropertyName = propertyName
            Me.DataSource = dataSource
            Me.DataMember = If(dataMember, "")
            Me.FormatString = If(formatString, "")
        End Sub

        Public Sub New(ByVal parameter As Global.DevExpress.XtraReports.Parameters.Parameter, ByVal propertyName As String, ByVal formatString As String)
            Me.Parameter = parameter
            Me.PropertyName = propertyName
            Me.DataMember = ""
            Me.FormatString = If(formatString, "")
        End Sub

        ''' <summary>The bound value for the current row (Nothing for a missing column or DBNull).</summary>
        Friend Function GetValue(ByVal row As DataRow) As Object
            If Parameter IsNot Nothing Then Return Parameter.Value
            ' The binding's own DataSource argument is ignored in this stub: values come only from
            ' the row being printed, or from the parameter.
            Return XRControl.FieldValue(row, DataMember)
        End Function
    End Class

    Public Class XRBindingCollection
        Inherits System.Collections.ObjectModel.Collection(Of XRBinding)

        Public Sub AddRange(ByVal bindings As XRBinding())
            For Each b As XRBinding In bindings
                Add(b)
            Next
        End Sub

        Friend Function Find(ByVal propertyName As String) As XRBinding
            For Each b As XRBinding In Me
                If String.Equals(b.PropertyName, propertyName, StringComparison.OrdinalIgnoreCase) Then Return b
            Next
            Return Nothing
        End Function
    End Class

    Public Class XRControlCollection
        Inherits System.Collections.ObjectModel.Collection(Of XRControl)

        Private ReadOnly m_owner As XRControl

        Friend Sub New(ByVal owner As XRControl)
            m_owner = owner
        End Sub

        Public Sub AddRange(ByVal controls As XRControl())
            For Each c As XRControl In controls
                Add(c)
            Next
        End Sub

        Protected Overrides Sub InsertItem(ByVal index As Integer, ByVal item As XRControl)
            item.Parent = m_owner
            MyBase.InsertItem(index, item)
        End Sub
    End Class

    ''' <summary>What one control shows on one printed page.</summary>
    Friend Class PrintedItem
        Public Control As XRControl
        Public Bounds As RectangleF
        Public Text As String
        Public Picture As Image
    End Class

    Public Class XRControl
        Inherits Component

        Private m_location As PointF
        Private m_size As SizeF = New SizeF(100.0F, 23.0F)
        Private m_font As Font
        Private m_foreColor As Color = Color.Empty

        Public Property Name As String = ""
        Public Property Text As String = ""
        Public Property Visible As Boolean = True
        Public Property CanGrow As Boolean = True
        Public Property CanShrink As Boolean
        Public Property Padding As PaddingInfo
        Public Property TextAlignment As TextAlignment = TextAlignment.TopLeft
        Public Property BackColor As Color = Color.Empty
        Public Property Borders As BorderSide = BorderSide.None
        Public Property BorderColor As Color = Color.Black
        Public Property BorderWidth As Single = 1.0F
        Public ReadOnly Property StylePriority As New StylePriority()
        Public ReadOnly Property DataBindings As New XRBindingCollection()
        Friend Property Parent As XRControl
        Private Shared ReadOnly s_defaultFont As New Font("Times New Roman", 9.75F)

        Public Property LocationF As PointF
            Get
                Return m_location
            End Get
            Set(ByVal value As PointF)
                m_location = value
            End Set
        End Property

        Public Property LocationFloat As Global.DevExpress.Utils.PointFloat
            Get
                Return New Global.DevExpress.Utils.PointFloat(m_location.X, m_location.Y)
            End Get
            Set(ByVal value As Global.DevExpress.Utils.PointFloat)
                m_location = New PointF(value.X, value.Y)
            End Set
        End Property

        Public Property SizeF As SizeF
            Get
                Return m_size
            End Get
            Set(ByVal value As SizeF)
                m_size = value
            End Set
        End Property

        Public Property HeightF As Single
            Get
                Return m_size.Height
            End Get
            Set(ByVal value As Single)
                m_size = New SizeF(m_size.Width, value)
            End Set
        End Property

        ''' <summary>The control's own font, else its container's, else the report default.</summary>
        Public Property Font As Font
            Get
                If m_font IsNot Nothing Then Return m_font
                If Parent IsNot Nothing Then Return Parent.Font
                Return s_defaultFont
            End Get
            Set(ByVal value As Font)
                m_font = value
            End Set
        End Property

        Public Property ForeColor As Color
            Get
                If Not m_foreColor.IsEmpty Then Return m_foreColor
                If Parent IsNot Nothing Then Return Parent.ForeColor
                Return Color.Black
            End Get
            Set(ByVal value As Color)
                m_foreColor = value
            End Set
        End Property

        Friend Function RootReport() As XtraReport
            Dim c As XRControl = Me
            While c IsNot Nothing AndAlso Not TypeOf c Is XtraReport
                c = c.Parent
            End While
            Return DirectCast(c, XtraReport)
        End Function

        ''' <summary>A column of row named by a binding path such as "dtBadge.FirstName".</summary>
        Friend Shared Function FieldValue(ByVal row As DataRow, ByVal member As String) As Object
            If row Is Nothing OrElse String.IsNullOrEmpty(member) Then Return Nothing
            Dim strColumn As String = member
            If Not row.Table.Columns.Contains(strColumn) Then strColumn = member.Substring(member.LastIndexOf("."c) + 1)
            If Not row.Table.Columns.Contains(strColumn) Then Return Nothing
            Dim value As Object = row(strColumn)
            Return If(value Is DBNull.Value, Nothing, value)
        End Function

        Friend Shared Function FormatValue(ByVal value As Object, ByVal formatString As String) As String
            If value Is Nothing Then Return ""
            If Not String.IsNullOrEmpty(formatString) Then Return String.Format(formatString, value)
            Return Convert.ToString(value)
        End Function

        ''' <summary>The text shown for row: the bound value, else Text with [Field] and [Parameters.Name] filled in.</summary>
        Friend Function DisplayText(ByVal row As DataRow) As String
            Dim b As XRBinding = DataBindings.Find("Text")
            If b IsNot Nothing Then Return FormatValue(b.GetValue(row), b.FormatString)
            Dim strText As String = If(Text, "")
            If strText.IndexOf("["c) < 0 Then Return strText
            Dim report As XtraReport = RootReport()
            Return Regex.Replace(strText, "\[([^\[\]]+)\]",
                Function(m As Match) As String
                    Dim strName As String = m.Groups(1).Value
                    If strName.StartsWith("Parameters.", StringComparison.OrdinalIgnoreCase) Then
                        Dim p = If(report Is Nothing, Nothing, report.Parameters(strName.Substring(11)))
                        If p IsNot Nothing Then Return FormatValue(p.Value, "")
                    ElseIf row IsNot Nothing AndAlso (row.Table.Columns.Contains(strName) OrElse
                                                      row.Table.Columns.Contains(strName.Substring(strName.LastIndexOf("."c) + 1))) Then
                        Return FormatValue(FieldValue(row, strName), "")
                    End If
                    Return m.Value
                End Function)
        End Function

        ''' <summary>Takes the values this control shows for row, placed at bounds on the page.</summary>
        Friend Overridable Function MakeItem(ByVal row As DataRow, ByVal bounds As RectangleF) As PrintedItem
            Return New PrintedItem With {.Control = Me, .Bounds = bounds, .Text = DisplayText(row)}
        End Function

        Friend Sub DrawItem(ByVal g As Graphics, ByVal item As PrintedItem)
            If Not BackColor.IsEmpty AndAlso BackColor.A > 0 Then
                Using br As New SolidBrush(BackColor)
                    g.FillRectangle(br, item.Bounds)
                End Using
            End If
            DrawContent(g, item)
            If Borders <> BorderSide.None Then
                Dim r As RectangleF = item.Bounds
                Using pen As New Pen(BorderColor, BorderWidth * 100.0F / 96.0F)
                    If (Borders And BorderSide.Left) <> 0 Then g.DrawLine(pen, r.Left, r.Top, r.Left, r.Bottom)
                    If (Borders And BorderSide.Top) <> 0 Then g.DrawLine(pen, r.Left, r.Top, r.Right, r.Top)
                    If (Borders And BorderSide.Right) <> 0 Then g.DrawLine(pen, r.Right, r.Top, r.Right, r.Bottom)
                    If (Borders And BorderSide.Bottom) <> 0 Then g.DrawLine(pen, r.Left, r.Bottom, r.Right, r.Bottom)
                End Using
            End If
        End Sub

        Friend Overridable Sub DrawContent(ByVal g As Graphics, ByVal item As PrintedItem)
        End Sub

        ''' <summary>A font whose size is in world units (hundredths of an inch), as pages are drawn.</summary>
        Friend Shared Function PageFont(ByVal f As Font) As Font
            Return New Font(f.FontFamily, f.SizeInPoints * 100.0F / 72.0F, f.Style, GraphicsUnit.World)
        End Function

        Friend Shared Function MakeFormat(ByVal alignment As TextAlignment, ByVal blnWrap As Boolean) As StringFormat
            Dim sf As New StringFormat()
            If Not blnWrap Then sf.FormatFlags = StringFormatFlags.NoWrap
            sf.Trimming = StringTrimming.None
            Select Case alignment
                Case TextAlignment.TopCenter, TextAlignment.MiddleCenter, TextAlignment.BottomCenter
                    sf.Alignment = StringAlignment.Center
                Case TextAlignment.TopRight, TextAlignment.MiddleRight, TextAlignment.BottomRight
                    sf.Alignment = StringAlignment.Far
                Case Else
                    sf.Alignment = StringAlignment.Near
            End Select
            Select Case alignment
                Case TextAlignment.MiddleLeft, TextAlignment.MiddleCenter, TextAlignment.MiddleRight
                    sf.LineAlignment = StringAlignment.Center
                Case TextAlignment.BottomLeft, TextAlignment.BottomCenter, TextAlignment.BottomRight
                    sf.LineAlignment = StringAlignment.Far
                Case Else
                    sf.LineAlignment = StringAlignment.Near
            End Select
            Return sf
        End Function

        Friend Sub DrawText(ByVal g As Graphics, ByVal strText As String, ByVal rect As RectangleF, ByVal blnWrap As Boolean)
            If String.IsNullOrEmpty(strText) Then Return
            Using f As Font = PageFont(Font), br As New SolidBrush(ForeColor), sf As StringFormat = MakeFormat(TextAlignment, blnWrap)
                g.DrawString(strText, f, br, rect, sf)
            End Using
        End Sub
    End Class

    Public Class XRLabel
        Inherits XRControl

        Public Property Multiline As Boolean

        Friend Overrides Sub DrawContent(ByVal g As Graphics, ByVal item As PrintedItem)
            Dim strText As String = item.Text
            If Not Multiline AndAlso strText IsNot Nothing Then strText = strText.Replace(vbCrLf, " ").Replace(vbLf, " ")
            ' Text always wraps here; DevExpress's XRLabel has a WordWrap property that can turn
            ' wrapping off, and this stub has none.
            DrawText(g, strText, Padding.Deflate(item.Bounds), True)
        End Sub
    End Class

    Public Class XRPictureBox
        Inherits XRControl

        Public Property Image As Image
        Public Property ImageUrl As String = ""
        Public Property Sizing As ImageSizeMode = ImageSizeMode.Normal
        Public Property AnchorVertical As VerticalAnchorStyles = VerticalAnchorStyles.None

        Friend Overrides Function MakeItem(ByVal row As DataRow, ByVal bounds As RectangleF) As PrintedItem
            Dim item As New PrintedItem With {.Control = Me, .Bounds = bounds, .Picture = Image}
            Dim b As XRBinding = DataBindings.Find("Image")
            If b IsNot Nothing Then
                Dim value As Object = b.GetValue(row)
                If TypeOf value Is Image Then
                    item.Picture = DirectCast(value, Image)
                ElseIf TypeOf value Is Byte() Then
                    item.Picture = ImageFromBytes(DirectCast(value, Byte()))
                Else
                    item.Picture = Nothing
                End If
            Else
                b = DataBindings.Find("ImageUrl")
                Dim strUrl As String = If(b IsNot Nothing, FormatValue(b.GetValue(row), ""), ImageUrl)
                If b IsNot Nothing OrElse Not String.IsNullOrEmpty(strUrl) Then item.Picture = LoadImage(strUrl)
            End If
            Return item
        End Function

        Private Shared Function ImageFromBytes(ByVal bytes As Byte()) As Image
            If bytes Is Nothing OrElse bytes.Length = 0 Then Return Nothing
            Try
                Return Image.FromStream(New MemoryStream(bytes))
            Catch ex As ArgumentException
                Return Nothing
            End Try
        End Function

        ''' <summary>Reads a picture file; a relative path is tried from the current and the program folder.</summary>
        Friend Shared Function LoadImage(ByVal strPath As String) As Image
            If String.IsNullOrWhiteSpace(strPath) Then Return Nothing
            strPath = strPath.Trim()
            If strPath.StartsWith("file:", StringComparison.OrdinalIgnoreCase) Then strPath = New Uri(strPath).LocalPath
            Dim strUnix As String = strPath.Replace("\"c, "/"c)
            ' Only files on disk are tried, so an http address yields no picture in this stub,
            ' whereas DevExpress's XRPictureBox can load ImageUrl from the web.
            For Each strCandidate As String In {strPath, strUnix, Path.Combine(AppDomain.CurrentDomain.BaseDirectory, strUnix.TrimStart("/"c))}
                If File.Exists(strCandidate) Then Return ImageFromBytes(File.ReadAllBytes(strCandidate))
            Next
            Return Nothing
        End Function

        Friend Overrides Sub DrawContent(ByVal g As Graphics, ByVal item As PrintedItem)
            Dim img As Image = item.Picture
            If img Is Nothing Then Return
            Dim rect As RectangleF = Padding.Deflate(item.Bounds)
            ' The picture's own size in hundredths of an inch.
            Dim sngW As Single = img.Width * 100.0F / If(img.HorizontalResolution > 0, img.HorizontalResolution, 96.0F)
            Dim sngH As Single = img.Height * 100.0F / If(img.VerticalResolution > 0, img.VerticalResolution, 96.0F)
            Dim target As RectangleF
            Dim mode As ImageSizeMode = Sizing
            If mode = ImageSizeMode.Squeeze Then mode = If(sngW <= rect.Width AndAlso sngH <= rect.Height, ImageSizeMode.CenterImage, ImageSizeMode.ZoomImage)
            Select Case mode
                Case ImageSizeMode.StretchImage
                    target = rect
                Case ImageSizeMode.ZoomImage
                    Dim sngScale As Single = Math.Min(rect.Width / sngW, rect.Height / sngH)
                    target = New RectangleF(rect.X + (rect.Width - sngW * sngScale) / 2, rect.Y + (rect.Height - sngH * sngScale) / 2, sngW * sngScale, sngH * sngScale)
                Case ImageSizeMode.CenterImage
                    target = New RectangleF(rect.X + (rect.Width - sngW) / 2, rect.Y + (rect.Height - sngH) / 2, sngW, sngH)
                ' Sizing values not handled above, such as AutoSize, draw the picture at its own
                ' size from the top left, and the control is not resized as DevExpress does for
                ' AutoSize.
                Case Else
                    target = New RectangleF(rect.X, rect.Y, sngW, sngH)
            End Select
            g.DrawImage(img, target)
        End Sub
    End Class

    Public Class XRBarCode
        Inherits XRControl

        ''' <summary>
        ''' Nothing by default, and DrawContent draws nothing while it is Nothing; DevExpress's
        ''' XRBarCode starts with a Code 128 symbology.
        ''' </summary>
        Public Property Symbology As Global.DevExpress.XtraPrinting.BarCode.BarCodeGeneratorBase
        Public Property Alignment As TextAlignment = TextAlignment.TopLeft
        Public Property AutoModule As Boolean
        Public Property [Module] As Single = 2.0F
        Public Property ShowText As Boolean = True

        Friend Overrides Sub DrawContent(ByVal g As Graphics, ByVal item As PrintedItem)
            If Symbology Is Nothing OrElse String.IsNullOrEmpty(item.Text) Then Return
            Dim area As RectangleF = Padding.Deflate(item.Bounds)
            If ShowText Then
                Dim sngText As Single = Font.SizeInPoints * 100.0F / 72.0F * 1.25F
                Dim textRect As RectangleF
                Select Case TextAlignment
                    Case TextAlignment.TopLeft, TextAlignment.TopCenter, TextAlignment.TopRight
                        textRect = New RectangleF(area.X, area.Y, area.Width, sngText)
                        area = New RectangleF(area.X, area.Y + sngText, area.Width, Math.Max(0.0F, area.Height - sngText))
                    Case Else
                        textRect = New RectangleF(area.X, area.Bottom - sngText, area.Width, sngText)
                        area = New RectangleF(area.X, area.Y, area.Width, Math.Max(0.0F, area.Height - sngText))
                End Select
                DrawText(g, item.Text, textRect, False)
            End If
            Dim oldMode As SmoothingMode = g.SmoothingMode
            g.SmoothingMode = SmoothingMode.None
            Using br As New SolidBrush(ForeColor)
                Symbology.Draw(g, area, item.Text, br, AutoModule, [Module], Alignment)
            End Using
            g.SmoothingMode = oldMode
        End Sub
    End Class

End Namespace
