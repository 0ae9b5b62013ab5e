' Stand-in for Microsoft ReportViewer (Microsoft.Reporting.WinForms): lays out an RDLC report
' definition with its bound data into pages of simple drawing steps (text, boxes, lines, images).
' Only what plain layouts use: Textbox, Image, Line, Rectangle and a flat Tablix (header rows,
' detail rows, footer rows) in the Body; expressions made of Fields!X.Value, Parameters!X.Value,
' First(...), "literals" and "&". A body without a Tablix that shows fields repeats once per data
' row, each time on a new page. Sizes are kept in points.
Imports System.Drawing
Imports System.Globalization
Imports System.IO
Imports System.Xml.Linq

Namespace Microsoft.Reporting.WinForms

    Friend Class RdlOp
        Public Kind As String ' Text, Rect, Line, Image
        Public X, Y, W, H As Single
        Public Text As String
        Public FontName As String
        Public FontSize As Single
        Public Bold, Italic As Boolean
        Public Color As Color = Color.Black
        Public Fill As Color = Color.Empty
        Public LineWidth As Single
        Public Picture As Image

        Public Function Moved(ByVal dx As Single, ByVal dy As Single) As RdlOp
            Dim op As RdlOp = CType(MemberwiseClone(), RdlOp)
            op.X += dx
            op.Y += dy
            Return op
        End Function
    End Class

    Friend Class RdlPage
        Public Width, Height As Single
        Public ReadOnly Ops As New List(Of RdlOp)
    End Class

    ''' <summary>One report item or table row: kept whole on one page.</summary>
    Friend Class RdlBlock
        Public Y, H As Single
        Public ReadOnly Ops As New List(Of RdlOp)
        ''' <summary>Table header rows, repeated when this detail row starts a new page.</summary>
        Public Headers As List(Of RdlBlock)
    End Class

    Friend Class RdlSet
        Public ReadOnly Fields As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
        Public ReadOnly Rows As New List(Of DataRow)
    End Class

    Friend Class RdlLayout
        Private ReadOnly m_report As LocalReport
        Private ReadOnly m_sets As New Dictionary(Of String, RdlSet)(StringComparer.OrdinalIgnoreCase)
        Private ReadOnly m_params As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
        Private m_set As RdlSet
        Private m_row As DataRow
        Private m_device As XElement
        Private m_root As XElement
        Public ReadOnly Warnings As New List(Of Warning)
        Private Shared ReadOnly s_measure As Graphics = MakeMeasure()

        Public Sub New(ByVal report As LocalReport)
            m_report = report
        End Sub

        Private Shared Function MakeMeasure() As Graphics
            Return Graphics.FromImage(New Bitmap(1, 1))
        End Function

        ''' <summary>A DeviceInfo setting (Nothing when not given).</summary>
        Public Function DeviceSetting(ByVal strName As String) As String
            Dim el As XElement = Child(m_device, strName)
            Return If(el Is Nothing, Nothing, el.Value)
        End Function

        Public Function Build(ByVal deviceInfo As String) As List(Of RdlPage)
            If Not String.IsNullOrWhiteSpace(deviceInfo) Then m_device = XElement.Parse(deviceInfo)
            m_root = m_report.LoadDefinition().Root
            LoadData()
            Dim elPage As XElement = m_root.Descendants().FirstOrDefault(Function(e) e.Name.LocalName = "Page")
            Dim sngW As Single = Setting(elPage, "PageWidth", 612)
            Dim sngH As Single = Setting(elPage, "PageHeight", 792)
            Dim arrMargin As Single() = {Setting(elPage, "LeftMargin", 0), Setting(elPage, "TopMargin", 0), Setting(elPage, "BottomMargin", 0)}
            ' Only the Body is laid out in this stub, so PageHeader and PageFooter contents never
            ' reach the pages, unlike ReportViewer, which draws them on every page.
            Dim elBody As XElement = m_root.Descendants().First(Function(e) e.Name.LocalName = "Body")
            Dim elItems As XElement = Child(elBody, "ReportItems")
            m_set = m_sets.Values.FirstOrDefault()
            Dim lstPages As New List(Of RdlPage)
            ' ReportViewer renders such a body once and reads a bare field outside a data region
            ' from the first row of the only data set; this stub repeats the whole body once per
            ' row, each time starting on a new page.
            Dim bolPerRow As Boolean = elItems IsNot Nothing AndAlso m_set IsNot Nothing AndAlso m_set.Rows.Count > 0 AndAlso
                Not elItems.Descendants().Any(Function(e) e.Name.LocalName = "Tablix") AndAlso elItems.ToString().Contains("Fields!")
            Dim lstRows As New List(Of DataRow)
            If bolPerRow Then lstRows.AddRange(m_set.Rows) Else lstRows.Add(If(m_set IsNot Nothing AndAlso m_set.Rows.Count > 0, m_set.Rows(0), Nothing))
            For Each row As DataRow In lstRows
                m_row = row
                Dim lstBlocks As New List(Of RdlBlock)
                LayItems(elItems, 0, 0, lstBlocks)
                Paginate(lstBlocks, lstPages, sngW, sngH, arrMargin)
            Next
            Return lstPages
        End Function

        Private Function Setting(ByVal elPage As XElement, ByVal strName As String, ByVal sngDefault As Single) As Single
            For Each el As XElement In {m_device, elPage, m_root}
                If Child(el, strName) IsNot Nothing Then Return ToPoints(Child(el, strName).Value)
            Next
            Return sngDefault
        End Function

        Private Sub LoadData()
            Dim elParams As XElement = Child(m_root, "ReportParameters")
            If elParams IsNot Nothing Then
                For Each el As XElement In elParams.Elements()
                    Dim elValue As XElement = el.Descendants().FirstOrDefault(Function(e) e.Name.LocalName = "Value" AndAlso e.Parent.Name.LocalName = "Values" AndAlso e.Ancestors().Any(Function(a) a.Name.LocalName = "DefaultValue"))
                    ' A parameter with no default and no value passed in stays Nothing in this
                    ' stub, whereas ReportViewer stops rendering with an error that the parameter
                    ' is missing a value.
                    m_params(el.@Name) = If(elValue Is Nothing, Nothing, elValue.Value)
                Next
            End If
            For Each kv As KeyValuePair(Of String, String) In m_report.Parameters
                m_params(kv.Key) = kv.Value
            Next
            Dim elSets As XElement = Child(m_root, "DataSets")
            If elSets Is Nothing Then Return
            For Each elSet As XElement In elSets.Elements()
                Dim strName As String = elSet.@Name
                Dim objSource As ReportDataSource = m_report.DataSources.FirstOrDefault(Function(d) String.Equals(d.Name, strName, StringComparison.OrdinalIgnoreCase))
                If objSource Is Nothing Then
                    Throw New InvalidOperationException("A data source instance has not been supplied for the data source '" & strName & "'.")
                End If
                Dim objSet As New RdlSet()
                If Child(elSet, "Fields") IsNot Nothing Then
                    For Each elField As XElement In Child(elSet, "Fields").Elements()
                        objSet.Fields(elField.@Name) = If(Child(elField, "DataField") Is Nothing, elField.@Name, Child(elField, "DataField").Value)
                    Next
                End If
                If TypeOf objSource.Value Is DataTable Then
                    For Each row As DataRow In CType(objSource.Value, DataTable).Rows
                        If row.RowState <> DataRowState.Deleted Then objSet.Rows.Add(row)
                    Next
                ElseIf TypeOf objSource.Value Is IEnumerable Then
                    ' BindingSource and DataView give DataRowView items.
                    For Each o As Object In CType(objSource.Value, IEnumerable)
                        ' Items that are neither DataRowView nor DataRow are skipped in this stub,
                        ' so a list of plain objects gives no rows; ReportViewer reads such
                        ' objects' public properties as fields.
                        If TypeOf o Is DataRowView Then objSet.Rows.Add(CType(o, DataRowView).Row)
                        If TypeOf o Is DataRow Then objSet.Rows.Add(CType(o, DataRow))
                    Next
                End If
                m_sets(strName) = objSet
            Next
        End Sub

        ''' <summary>Puts blocks on pages; a block crossing the page end moves to the next page with what follows.</summary>
        Private Shared Sub Paginate(ByVal lstBlocks As List(Of RdlBlock), ByVal lstPages As List(Of RdlPage), ByVal sngW As Single, ByVal sngH As Single, ByVal arrMargin As Single())
            Dim sngUsable As Single = sngH - arrMargin(1) - arrMargin(2)
            If sngUsable <= 0 Then sngUsable = sngH
            Dim intFirst As Integer = lstPages.Count
            Dim sngShift As Single = 0
            Dim place = Sub(b As RdlBlock, y As Single)
                            Dim p As Integer = CInt(Math.Floor((y + 0.01) / sngUsable))
                            While lstPages.Count <= intFirst + p
                                lstPages.Add(New RdlPage With {.Width = sngW, .Height = sngH})
                            End While
                            For Each op As RdlOp In b.Ops
                                lstPages(intFirst + p).Ops.Add(op.Moved(arrMargin(0), arrMargin(1) + y - p * sngUsable - b.Y))
                            Next
                        End Sub
            place(New RdlBlock(), 0)
            For Each b As RdlBlock In lstBlocks.OrderBy(Function(x) x.Y)
                Dim y As Single = b.Y + sngShift
                Dim p As Integer = CInt(Math.Floor((y + 0.01) / sngUsable))
                If y + b.H > (p + 1) * sngUsable + 0.5 AndAlso b.H <= sngUsable AndAlso y > p * sngUsable + 0.5 Then
                    Dim sngTop As Single = (p + 1) * sngUsable
                    If b.Headers IsNot Nothing Then
                        For Each hb As RdlBlock In b.Headers
                            place(hb, sngTop)
                            sngTop += hb.H
                        Next
                    End If
                    sngShift += sngTop - y
                    y = sngTop
                End If
                place(b, y)
            Next
        End Sub

        ''' <summary>Lays out a ReportItems list at (ox, oy); returns how much taller tables made it.</summary>
        Private Function LayItems(ByVal elItems As XElement, ByVal ox As Single, ByVal oy As Single, ByVal lstBlocks As List(Of RdlBlock)) As Single
            If elItems Is Nothing Then Return 0
            Dim lstGrown As New List(Of Single())
            Dim sngTotal As Single = 0
            For Each it As XElement In elItems.Elements().OrderBy(Function(e) Size(e, "Top"))
                Dim sngTop As Single = Size(it, "Top"), sngH As Single = Size(it, "Height"), sngW As Single = Size(it, "Width")
                Dim x As Single = ox + Size(it, "Left")
                Dim y As Single = oy + sngTop + lstGrown.Where(Function(g) g(0) <= sngTop + 0.5).Sum(Function(g) g(1))
                Dim b As New RdlBlock With {.Y = y, .H = sngH}
                Dim sngGrowth As Single = 0
                Select Case it.Name.LocalName
                    Case "Textbox"
                        Dim sngNeed As Single = AddText(it, x, y, sngW, sngH, New List(Of RdlOp))
                        If sngNeed > sngH Then sngGrowth = sngNeed - sngH
                        AddText(it, x, y, sngW, sngH + sngGrowth, b.Ops)
                        b.H = sngH + sngGrowth
                    Case "Image" : AddImage(it, x, y, sngW, sngH, b.Ops)
                    Case "Line"
                        Dim elBorder As XElement = Child(Child(it, "Style"), "Border")
                        b.Ops.Add(New RdlOp With {.Kind = "Line", .X = x, .Y = y, .W = sngW, .H = sngH,
                            .Color = ToColor(Text(elBorder, "Color"), Color.Black), .LineWidth = If(Child(elBorder, "Width") Is Nothing, 1, Size(elBorder, "Width"))})
                        b.H = 0
                    Case "Rectangle"
                        ' The frame goes before its contents (drawn under them) and never moves them to another page.
                        Dim intAt As Integer = lstBlocks.Count
                        sngGrowth = LayItems(Child(it, "ReportItems"), x, y, lstBlocks)
                        AddBox(Child(it, "Style"), x, y, sngW, sngH + sngGrowth, b.Ops)
                        b.H = 0
                        lstBlocks.Insert(intAt, b)
                        b = New RdlBlock()
                    Case "Tablix" : sngGrowth = LayTablix(it, x, y, sngH, lstBlocks)
                End Select
                If b.Ops.Count > 0 Then lstBlocks.Add(b)
                If sngGrowth <> 0 Then lstGrown.Add({sngTop + sngH, sngGrowth})
                sngTotal += sngGrowth
            Next
            Return sngTotal
        End Function

        ''' <summary>Header rows once, detail rows once per data row, footer rows once.</summary>
        Private Function LayTablix(ByVal elTab As XElement, ByVal x As Single, ByVal y As Single, ByVal sngH As Single, ByVal lstBlocks As List(Of RdlBlock)) As Single
            Dim elBody As XElement = Child(elTab, "TablixBody")
            Dim lstWidths As List(Of Single) = Child(elBody, "TablixColumns").Elements().Select(Function(c) Size(c, "Width")).ToList()
            Dim lstRows As List(Of XElement) = Child(elBody, "TablixRows").Elements().ToList()
            Dim lstLeaves As List(Of XElement) = Child(elTab, "TablixRowHierarchy").Descendants().Where(
                Function(m) m.Name.LocalName = "TablixMember" AndAlso Child(m, "TablixMembers") Is Nothing).ToList()
            Dim arrDetail(lstRows.Count - 1) As Boolean
            For i As Integer = 0 To Math.Min(lstRows.Count, lstLeaves.Count) - 1
                ' Any leaf under a Group counts as a detail row and is repeated once per data row,
                ' whatever the group expression says; ReportViewer makes one instance per distinct
                ' group value. Column groups in TablixColumnHierarchy are not expanded here
                ' either: only the static TablixColumns widths are used.
                arrDetail(i) = lstLeaves(i).AncestorsAndSelf().TakeWhile(Function(a) a.Name.LocalName <> "TablixRowHierarchy").Any(
                    Function(a) a.Name.LocalName = "TablixMember" AndAlso Child(a, "Group") IsNot Nothing)
            Next
            Dim objSaveSet As RdlSet = m_set, objSaveRow As DataRow = m_row
            Dim strSet As String = Text(elTab, "DataSetName")
            If strSet IsNot Nothing AndAlso m_sets.ContainsKey(strSet) Then m_set = m_sets(strSet)
            Dim objFirst As DataRow = If(m_set IsNot Nothing AndAlso m_set.Rows.Count > 0, m_set.Rows(0), Nothing)
            Dim lstHeaders As New List(Of RdlBlock)
            Dim sngY As Single = y
            Dim intFirstDetail As Integer = Array.IndexOf(arrDetail, True)
            Dim intLastDetail As Integer = Array.LastIndexOf(arrDetail, True)
            m_row = objFirst
            For i As Integer = 0 To If(intFirstDetail < 0, lstRows.Count, intFirstDetail) - 1
                Dim b As RdlBlock = RowBlock(lstRows(i), lstWidths, x, sngY)
                lstHeaders.Add(b)
                lstBlocks.Add(b)
                sngY += b.H
            Next
            If intFirstDetail >= 0 AndAlso m_set IsNot Nothing Then
                For Each row As DataRow In m_set.Rows
                    m_row = row
                    For i As Integer = intFirstDetail To intLastDetail
                        If Not arrDetail(i) Then Continue For
                        Dim b As RdlBlock = RowBlock(lstRows(i), lstWidths, x, sngY)
                        ' Header rows are repeated above every detail row that moves to a new
                        ' page, with no look at RepeatOnNewPage, which ReportViewer needs set
                        ' before it repeats them.
                        b.Headers = lstHeaders
                        lstBlocks.Add(b)
                        sngY += b.H
                    Next
                Next
                m_row = objFirst
                For i As Integer = intLastDetail + 1 To lstRows.Count - 1
                    Dim b As RdlBlock = RowBlock(lstRows(i), lstWidths, x, sngY)
                    lstBlocks.Add(b)
                    sngY += b.H
                Next
            End If
            m_set = objSaveSet
            m_row = objSaveRow
            Return (sngY - y) - sngH
        End Function

        Private Function RowBlock(ByVal elRow As XElement, ByVal lstWidths As List(Of Single), ByVal x As Single, ByVal y As Single) As RdlBlock
            Dim b As New RdlBlock With {.Y = y, .H = Size(elRow, "Height")}
            ' First pass measures the text of growing cells, the second draws at the row's height.
            For intPass As Integer = 1 To 2
                b.Ops.Clear()
                Dim sngX As Single = x
                Dim sngNeed As Single = b.H
                Dim intCol As Integer = 0
                For Each elCell As XElement In Child(elRow, "TablixCells").Elements()
                    ' Cells covered by a ColSpan come as empty TablixCell elements.
                    Dim elContents As XElement = Child(elCell, "CellContents")
                    If elContents Is Nothing Then Continue For
                    Dim intSpan As Integer = If(Child(elContents, "ColSpan") Is Nothing, 1, CInt(Child(elContents, "ColSpan").Value))
                    Dim sngW As Single = lstWidths.Skip(intCol).Take(intSpan).Sum()
                    Dim elItem As XElement = elContents.Elements().FirstOrDefault(Function(e) e.Name.LocalName = "Textbox" OrElse e.Name.LocalName = "Image")
                    If elItem IsNot Nothing AndAlso elItem.Name.LocalName = "Textbox" Then sngNeed = Math.Max(sngNeed, AddText(elItem, sngX, y, sngW, b.H, b.Ops))
                    If elItem IsNot Nothing AndAlso elItem.Name.LocalName = "Image" Then AddImage(elItem, sngX, y, sngW, b.H, b.Ops)
                    sngX += sngW
                    intCol += intSpan
                Next
                If sngNeed <= b.H Then Exit For
                b.H = sngNeed
            Next
            Return b
        End Function

        ''' <summary>Background and border of a Style.</summary>
        Private Shared Sub AddBox(ByVal elStyle As XElement, ByVal x As Single, ByVal y As Single, ByVal w As Single, ByVal h As Single, ByVal lstOps As List(Of RdlOp))
            Dim elBorder As XElement = Child(elStyle, "Border")
            Dim strStyle As String = If(Text(elBorder, "Style"), "None")
            Dim objFill As Color = ToColor(Text(elStyle, "BackgroundColor"), Color.Empty)
            Dim sngLine As Single = If(strStyle.Equals("None", StringComparison.OrdinalIgnoreCase), 0, If(Child(elBorder, "Width") Is Nothing, 1, Size(elBorder, "Width")))
            If objFill.IsEmpty AndAlso sngLine = 0 Then Return
            lstOps.Add(New RdlOp With {.Kind = "Rect", .X = x, .Y = y, .W = w, .H = h, .Fill = objFill, .LineWidth = sngLine, .Color = ToColor(Text(elBorder, "Color"), Color.Black)})
        End Sub

        ''' <summary>Draws a textbox; returns the height it needs (more than h only when it CanGrow).</summary>
        Private Function AddText(ByVal elBox As XElement, ByVal x As Single, ByVal y As Single, ByVal w As Single, ByVal h As Single, ByVal lstOps As List(Of RdlOp)) As Single
            Dim elStyle As XElement = Child(elBox, "Style")
            AddBox(elStyle, x, y, w, h, lstOps)
            Dim lstRuns As List(Of XElement) = elBox.Descendants().Where(Function(e) e.Name.LocalName = "TextRun").ToList()
            Dim elFont As XElement = If(lstRuns.Count > 0 AndAlso Child(lstRuns(0), "Style") IsNot Nothing, Child(lstRuns(0), "Style"), elStyle)
            Dim strValue As String
            If lstRuns.Count = 0 Then
                strValue = ToText(Eval(Text(elBox, "Value")), Text(elStyle, "Format"))
            Else
                strValue = String.Join(vbLf, elBox.Descendants().Where(Function(e) e.Name.LocalName = "Paragraph").Select(
                    Function(p) String.Concat(p.Descendants().Where(Function(e) e.Name.LocalName = "TextRun").Select(
                        Function(r) ToText(Eval(Text(r, "Value")), If(Text(Child(r, "Style"), "Format"), Text(elStyle, "Format")))))))
            End If
            Dim op As New RdlOp With {.Kind = "Text", .FontName = If(Text(elFont, "FontFamily"), "Arial"),
                .FontSize = If(Child(elFont, "FontSize") Is Nothing, 10, Size(elFont, "FontSize")),
                .Bold = If(Text(elFont, "FontWeight"), "").Contains("Bold"), .Italic = Text(elFont, "FontStyle") = "Italic",
                .Color = ToColor(Text(elFont, "Color"), Color.Black)}
            Dim elPara As XElement = elBox.Descendants().FirstOrDefault(Function(e) e.Name.LocalName = "Paragraph")
            Dim strAlign As String = If(Text(Child(elPara, "Style"), "TextAlign"), If(Text(elStyle, "TextAlign"), "Left"))
            Dim sngPadL As Single = Size(elStyle, "PaddingLeft"), sngPadR As Single = Size(elStyle, "PaddingRight")
            Dim sngPadT As Single = Size(elStyle, "PaddingTop"), sngPadB As Single = Size(elStyle, "PaddingBottom")
            Dim sngLineH As Single = op.FontSize * 1.15F
            Dim lstLines As List(Of String)
            ' Measured at ten times the size: libgdiplus gives small sizes too narrow widths.
            Using objFont As Font = MakeFont(op, 10)
                lstLines = Wrap(strValue, objFont, w - sngPadL - sngPadR)
                Dim sngTextH As Single = lstLines.Count * sngLineH
                Dim sngY As Single = y + sngPadT
                Select Case Text(elStyle, "VerticalAlign")
                    Case "Middle" : sngY = y + (h - sngTextH) / 2
                    Case "Bottom" : sngY = y + h - sngPadB - sngTextH
                End Select
                For i As Integer = 0 To lstLines.Count - 1
                    Dim strLine As String = lstLines(i)
                    If i > 0 AndAlso sngY + sngLineH > y + h + 0.5 Then Exit For
                    Dim sngWidth As Single = Measure(strLine, objFont)
                    Dim sngX As Single = x + sngPadL
                    If strAlign = "Center" Then sngX = x + (w - sngWidth) / 2
                    If strAlign = "Right" Then sngX = x + w - sngPadR - sngWidth
                    Dim opLine As RdlOp = op.Moved(0, 0)
                    opLine.X = sngX
                    opLine.Y = sngY
                    opLine.Text = strLine
                    lstOps.Add(opLine)
                    sngY += sngLineH
                Next
                If Text(elBox, "CanGrow") <> "true" Then Return h
                Return Math.Max(h, sngPadT + sngTextH + sngPadB)
            End Using
        End Function

        Private Sub AddImage(ByVal elImage As XElement, ByVal x As Single, ByVal y As Single, ByVal w As Single, ByVal h As Single, ByVal lstOps As List(Of RdlOp))
            Dim objValue As Object = Eval(Text(elImage, "Value"))
            Dim objPicture As Image = Nothing
            Try
                ' Only Database and External sources load a picture; a Source of Embedded draws
                ' nothing here, while ReportViewer takes the bytes from the report's
                ' EmbeddedImages.
                Select Case Text(elImage, "Source")
                    Case "Database"
                        If TypeOf objValue Is Byte() Then objPicture = LoadImage(New MemoryStream(CType(objValue, Byte())))
                    Case "External"
                        Dim strPath As String = ToText(objValue, Nothing)
                        If strPath = "" Then
                        ElseIf Not m_report.EnableExternalImages Then
                            Warnings.Add(New Warning("External images are not enabled: " & strPath))
                        Else
                            ' The program builds paths as "file:<folder>\images\x.jpg" with Windows separators.
                            If strPath.StartsWith("file:", StringComparison.OrdinalIgnoreCase) Then strPath = strPath.Substring(5)
                            If Path.DirectorySeparatorChar = "/"c Then strPath = strPath.Replace("\"c, "/"c)
                            While strPath.StartsWith("//")
                                strPath = strPath.Substring(1)
                            End While
                            If File.Exists(strPath) Then
                                objPicture = LoadImage(File.OpenRead(strPath))
                            Else
                                Warnings.Add(New Warning("Image file not found: " & strPath))
                            End If
                        End If
                End Select
            Catch ex As Exception
                Warnings.Add(New Warning("Image could not be read: " & ex.Message))
            End Try
            AddBox(Child(elImage, "Style"), x, y, w, h, lstOps)
            If objPicture Is Nothing Then Return
            Dim sngW As Single = w, sngH As Single = h
            ' Every Sizing other than Fit (AutoSize, Clip and a missing value included) is drawn
            ' as FitProportional here, scaled to fit inside the box with its aspect ratio kept;
            ' ReportViewer draws AutoSize at the picture's own size and crops Clip to the box
            ' without scaling.
            If Text(elImage, "Sizing") <> "Fit" Then
                Dim sngScale As Single = Math.Min(w / objPicture.Width, h / objPicture.Height)
                sngW = objPicture.Width * sngScale
                sngH = objPicture.Height * sngScale
            End If
            lstOps.Add(New RdlOp With {.Kind = "Image", .X = x, .Y = y, .W = sngW, .H = sngH, .Picture = objPicture})
        End Sub

        Private Shared Function LoadImage(ByVal objStream As Stream) As Image
            Using objStream
                Using objImage As Image = Image.FromStream(objStream)
                    Return New Bitmap(objImage)
                End Using
            End Using
        End Function

        ' ---- expressions ----

        Private Function Eval(ByVal strExpr As String) As Object
            If strExpr Is Nothing Then Return Nothing
            If Not strExpr.StartsWith("=") Then Return strExpr
            Dim lstParts As List(Of String) = SplitTop(strExpr.Substring(1), "&"c)
            If lstParts.Count = 1 Then Return Term(lstParts(0))
            Return String.Concat(lstParts.Select(Function(p) ToText(Term(p), Nothing)))
        End Function

        Private Function Term(ByVal strTerm As String) As Object
            Dim t As String = strTerm.Trim()
            If t.Length >= 2 AndAlso t.StartsWith("""") AndAlso t.EndsWith("""") Then Return t.Substring(1, t.Length - 2).Replace("""""", """")
            If t.StartsWith("First(", StringComparison.OrdinalIgnoreCase) AndAlso t.EndsWith(")") Then
                Dim lstArgs As List(Of String) = SplitTop(t.Substring(6, t.Length - 7), ","c)
                Dim objSaveSet As RdlSet = m_set, objSaveRow As DataRow = m_row
                If lstArgs.Count > 1 Then
                    Dim strSet As String = ToText(Term(lstArgs(1)), Nothing)
                    If m_sets.ContainsKey(strSet) Then m_set = m_sets(strSet)
                End If
                m_row = If(m_set IsNot Nothing AndAlso m_set.Rows.Count > 0, m_set.Rows(0), Nothing)
                Try
                    Return Term(lstArgs(0))
                Finally
                    m_set = objSaveSet
                    m_row = objSaveRow
                End Try
            End If
            Dim strName As String = If(t.Contains("!"), t.Substring(t.IndexOf("!"c) + 1).Split("."c)(0), "")
            If t.StartsWith("Fields!", StringComparison.OrdinalIgnoreCase) Then
                If m_row Is Nothing Then Return Nothing
                Dim strColumn As String = strName
                If m_set IsNot Nothing AndAlso m_set.Fields.ContainsKey(strName) Then strColumn = m_set.Fields(strName)
                If Not m_row.Table.Columns.Contains(strColumn) OrElse IsDBNull(m_row(strColumn)) Then Return Nothing
                Return m_row(strColumn)
            End If
            If t.StartsWith("Parameters!", StringComparison.OrdinalIgnoreCase) Then
                Return If(m_params.ContainsKey(strName), m_params(strName), Nothing)
            End If
            Dim dblValue As Double
            If Double.TryParse(t, NumberStyles.Float, CultureInfo.InvariantCulture, dblValue) Then Return dblValue
            ' Any expression outside the supported set falls through to here and comes back as its
            ' own text: =Sum(Fields!Qty.Value) prints as Sum(Fields!Qty.Value), where ReportViewer
            ' would evaluate it.
            Return t
        End Function

        ''' <summary>Splits at sep outside quotes and brackets.</summary>
        Private Shared Function SplitTop(ByVal s As String, ByVal sep As Char) As List(Of String)
            Dim lstParts As New List(Of String)
            Dim intDepth As Integer = 0, bolQuote As Boolean = False, intStart As Integer = 0
            For i As Integer = 0 To s.Length - 1
                Dim c As Char = s(i)
                If c = """"c Then
                    bolQuote = Not bolQuote
                ElseIf Not bolQuote AndAlso c = "("c Then
                    intDepth += 1
                ElseIf Not bolQuote AndAlso c = ")"c Then
                    intDepth -= 1
                ElseIf Not bolQuote AndAlso intDepth = 0 AndAlso c = sep Then
                    lstParts.Add(s.Substring(intStart, i - intStart))
                    intStart = i + 1
                End If
            Next
            lstParts.Add(s.Substring(intStart))
            Return lstParts
        End Function

        Private Shared Function ToText(ByVal objValue As Object, ByVal strFormat As String) As String
            If objValue Is Nothing OrElse IsDBNull(objValue) OrElse TypeOf objValue Is Byte() Then Return ""
            If Not String.IsNullOrEmpty(strFormat) AndAlso TypeOf objValue Is IFormattable Then
                Return CType(objValue, IFormattable).ToString(strFormat, CultureInfo.CurrentCulture)
            End If
            Return Convert.ToString(objValue, CultureInfo.CurrentCulture)
        End Function

        ' ---- text, sizes, colours ----

        Friend Shared Function MakeFont(ByVal op As RdlOp, Optional ByVal sngScale As Single = 1) As Font
            Dim objStyle As FontStyle = If(op.Bold, FontStyle.Bold, FontStyle.Regular) Or If(op.Italic, FontStyle.Italic, FontStyle.Regular)
            ' Pixel units with drawings scaled from points: libgdiplus misplaces text under PageUnit Point.
            Return New Font(op.FontName, Math.Max(op.FontSize, 1) * sngScale, objStyle, GraphicsUnit.Pixel)
        End Function

        Private Shared Function Measure(ByVal s As String, ByVal objFont As Font) As Single
            SyncLock s_measure
                Return s_measure.MeasureString(s, objFont, PointF.Empty, StringFormat.GenericTypographic).Width / 10
            End SyncLock
        End Function

        ''' <summary>Breaks text into lines at spaces so each fits the width.</summary>
        Private Shared Function Wrap(ByVal strText As String, ByVal objFont As Font, ByVal sngWidth As Single) As List(Of String)
            Dim lstLines As New List(Of String)
            For Each strPara As String In strText.Replace(vbCrLf, vbLf).Replace(vbCr, vbLf).Split(ChrW(10))
                Dim strLine As String = ""
                For Each strWord As String In strPara.Split(" "c)
                    Dim strTry As String = If(strLine = "", strWord, strLine & " " & strWord)
                    If strLine <> "" AndAlso Measure(strTry, objFont) > sngWidth Then
                        lstLines.Add(strLine)
                        strLine = strWord
                    Else
                        strLine = strTry
                    End If
                Next
                lstLines.Add(strLine)
            Next
            Return lstLines
        End Function

        Friend Shared Function Child(ByVal el As XElement, ByVal strName As String) As XElement
            If el Is Nothing Then Return Nothing
            Return el.Elements().FirstOrDefault(Function(e) e.Name.LocalName = strName)
        End Function

        Private Shared Function Text(ByVal el As XElement, ByVal strName As String) As String
            Dim elChild As XElement = Child(el, strName)
            Return If(elChild Is Nothing, Nothing, elChild.Value)
        End Function

        Private Shared Function Size(ByVal el As XElement, ByVal strName As String) As Single
            Return ToPoints(Text(el, strName))
        End Function

        ''' <summary>"1.5in", "2cm", "10mm", "12pt", "1pc" in points.</summary>
        Private Shared Function ToPoints(ByVal strSize As String) As Single
            If String.IsNullOrWhiteSpace(strSize) Then Return 0
            Dim s As String = strSize.Trim().ToLowerInvariant()
            Dim dblFactor As Double = 1
            Select Case If(s.Length > 2, s.Substring(s.Length - 2), "")
                Case "in" : dblFactor = 72
                Case "cm" : dblFactor = 72 / 2.54
                Case "mm" : dblFactor = 72 / 25.4
                Case "pc" : dblFactor = 12
            End Select
            Dim dblValue As Double
            Double.TryParse(s.TrimEnd("i"c, "n"c, "c"c, "m"c, "p"c, "t"c), NumberStyles.Float, CultureInfo.InvariantCulture, dblValue)
            Return CSng(dblValue * dblFactor)
        End Function

        Private Shared Function ToColor(ByVal strColor As String, ByVal objDefault As Color) As Color
            ' A colour given as an expression is not evaluated in this stub and always takes the
            ' default, unlike ReportViewer, which computes it for each instance.
            If String.IsNullOrEmpty(strColor) OrElse strColor.StartsWith("=") Then Return objDefault
            If strColor = "Transparent" OrElse strColor = "No Color" Then Return Color.Empty
            Try
                Return ColorTranslator.FromHtml(strColor)
            Catch
                Return objDefault
            End Try
        End Function

        ''' <summary>Draws one page on a white picture at the given resolution.</summary>
        Public Shared Function Draw(ByVal objPage As RdlPage, ByVal sngDpi As Single) As Bitmap
            Dim bmp As New Bitmap(Math.Max(1, CInt(objPage.Width * sngDpi / 72)), Math.Max(1, CInt(objPage.Height * sngDpi / 72)))
            bmp.SetResolution(sngDpi, sngDpi)
            Using g As Graphics = Graphics.FromImage(bmp)
                g.Clear(Color.White)
                g.ScaleTransform(sngDpi / 72, sngDpi / 72)
                g.TextRenderingHint = System.Drawing.Text.TextRenderingHint.AntiAlias
                For Each op As RdlOp In objPage.Ops
                    Select Case op.Kind
                        Case "Text"
                            Using objFont As Font = MakeFont(op), objBrush As New SolidBrush(op.Color)
                                g.DrawString(op.Text, objFont, objBrush, op.X, op.Y, StringFormat.GenericTypographic)
                            End Using
                        Case "Rect"
                            If Not op.Fill.IsEmpty Then
                                Using objBrush As New SolidBrush(op.Fill)
                                    g.FillRectangle(objBrush, op.X, op.Y, op.W, op.H)
                                End Using
                            End If
                            If op.LineWidth > 0 Then
                                Using objPen As New Pen(op.Color, op.LineWidth)
                                    g.DrawRectangle(objPen, op.X, op.Y, op.W, op.H)
                                End Using
                            End If
                        Case "Line"
                            Using objPen As New Pen(op.Color, op.LineWidth)
                                g.DrawLine(objPen, op.X, op.Y, op.X + op.W, op.Y + op.H)
                            End Using
                        Case "Image"
                            g.DrawImage(op.Picture, New RectangleF(op.X, op.Y, op.W, op.H))
                    End Select
                Next
            End Using
            Return bmp
        End Function
    End Class

End Namespace
