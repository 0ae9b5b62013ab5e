' Stand-in for DevExpress.XtraReports.UI.XtraReport, ReportPrintTool and DevExpress.XtraReports.IReport:
' CreateDocument lays the bands out on pages (hundredths of an inch, PageWidth x PageHeight inside
' Margins, a new page when a band no longer fits) with the values of each data row; the pages are
' then shown in a modal preview, printed through System.Drawing.Printing or written to a PDF file.
Imports System.ComponentModel
Imports System.Data
Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports System.Drawing.Imaging
Imports System.Drawing.Printing
Imports System.Drawing.Text
Imports System.Linq

Namespace DevExpress.XtraReports

    Public Interface IReport
        Sub ShowRibbonPreviewDialog()
        Sub ShowPreviewDialog()
    End Interface

End Namespace

Namespace DevExpress.XtraReports.UI

    Friend Class PrintedPage
        Public ReadOnly Items As New List(Of PrintedItem)
    End Class

    Public Class XtraReport
        Inherits XtraReportBase
        Implements ISupportInitialize, Global.DevExpress.XtraReports.IReport

        Private m_pageWidth As Integer = 850
        Private m_pageHeight As Integer = 1100
        Private m_landscape As Boolean
        Private m_paperKind As PaperKind = PaperKind.Letter
        Private m_pages As List(Of PrintedPage)
        Private m_curPage As PrintedPage
        Private m_curY As Single
        Private m_pageTop As Single

        Public Property Margins As New Margins(100, 100, 100, 100)
        Public Property ShowPrintMarginsWarning As Boolean = True
        Public Property Version As String = ""
        Public ReadOnly Property ExportOptions As New Global.DevExpress.XtraPrinting.ExportOptions()
        Public ReadOnly Property Parameters As New Global.DevExpress.XtraReports.Parameters.ParameterCollection()

        Public Sub New()
            HeightF = 0.0F
        End Sub

        Public Property PageWidth As Integer
            Get
                Return m_pageWidth
            End Get
            Set(ByVal value As Integer)
                m_pageWidth = value
            End Set
        End Property

        Public Property PageHeight As Integer
            Get
                Return m_pageHeight
            End Get
            Set(ByVal value As Integer)
                m_pageHeight = value
            End Set
        End Property

        ''' <summary>Changing the orientation swaps PageWidth and PageHeight.</summary>
        Public Property Landscape As Boolean
            Get
                Return m_landscape
            End Get
            Set(ByVal value As Boolean)
                If value <> m_landscape Then
                    Dim intWidth As Integer = m_pageWidth
                    m_pageWidth = m_pageHeight
                    m_pageHeight = intWidth
                    m_landscape = value
                End If
            End Set
        End Property

        ''' <summary>A standard paper takes its size (hundredths of an inch); Custom keeps PageWidth/PageHeight.</summary>
        Public Property PaperKind As PaperKind
            Get
                Return m_paperKind
            End Get
            Set(ByVal value As PaperKind)
                m_paperKind = value
                Dim size As Size = Size.Empty
                Select Case value
                    Case PaperKind.Letter : size = New Size(850, 1100)
                    Case PaperKind.Legal : size = New Size(850, 1400)
                    Case PaperKind.A4 : size = New Size(827, 1169)
                End Select
                If Not size.IsEmpty Then
                    m_pageWidth = If(m_landscape, size.Height, size.Width)
                    m_pageHeight = If(m_landscape, size.Width, size.Height)
                End If
            End Set
        End Property

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub

        Friend ReadOnly Property PageCount As Integer
            Get
                EnsureDocument()
                Return m_pages.Count
            End Get
        End Property

        ' ---- Layout ----

        ''' <summary>Lays out the pages from the current data, parameters and control settings.</summary>
        Public Sub CreateDocument()
            m_pages = New List(Of PrintedPage)()
            Dim rows As List(Of DataRow) = GetRows(DataSource, DataMember)
            Dim firstRow As DataRow = If(rows IsNot Nothing AndAlso rows.Count > 0, rows(0), Nothing)
            StartPage(firstRow, True)
            If rows Is Nothing Then
                PrintRecord(Me, Nothing)
            Else
                For Each row As DataRow In rows
                    PrintRecord(Me, row)
                Next
            End If
        End Sub

        Private Sub EnsureDocument()
            If m_pages Is Nothing Then CreateDocument()
        End Sub

        Private ReadOnly Property ContentBottom As Single
            Get
                Return PageHeight - Margins.Bottom
            End Get
        End Property

        Private Sub PrintRecord(ByVal owner As XtraReportBase, ByVal row As DataRow)
            PrintBand(owner.Bands.Find(Of DetailBand)(), row)
            For Each detail As DetailReportBand In owner.Bands.OfType(Of DetailReportBand)().OrderBy(Function(b) b.Level)
                If Not detail.Visible Then Continue For
                For Each childRow As DataRow In detail.RowsFor(row)
                    PrintRecord(detail, childRow)
                Next
            Next
        End Sub

        ''' <summary>A new page with its margin bands, the report header (first page only) and the page header.</summary>
        Private Sub StartPage(ByVal row As DataRow, Optional ByVal blnFirst As Boolean = False)
            m_curPage = New PrintedPage()
            m_pages.Add(m_curPage)
            PlaceControls(Bands.Find(Of TopMarginBand)(), row, 0)
            PlaceControls(Bands.Find(Of BottomMarginBand)(), row, ContentBottom)
            m_curY = Margins.Top
            Dim headers As New List(Of Band)()
            If blnFirst Then headers.Add(Bands.Find(Of ReportHeaderBand)())
            headers.Add(Bands.Find(Of PageHeaderBand)())
            For Each header As Band In headers
                If header IsNot Nothing AndAlso header.Visible Then
                    PlaceControls(header, row, m_curY)
                    m_curY += header.HeightF
                End If
            Next
            m_pageTop = m_curY
        End Sub

        ''' <summary>Puts a band below the previous one, on a new page when it does not fit.</summary>
        Private Sub PrintBand(ByVal band As Band, ByVal row As DataRow)
            If band Is Nothing OrElse Not band.Visible Then Return
            If band.HeightF <= 0 AndAlso band.Controls.Count = 0 Then Return
            If m_curY + band.HeightF > ContentBottom + 0.01F AndAlso m_curY > m_pageTop + 0.01F Then StartPage(row)
            PlaceControls(band, row, m_curY)
            m_curY += band.HeightF
        End Sub

        Private Sub PlaceControls(ByVal band As Band, ByVal row As DataRow, ByVal sngTop As Single)
            If band Is Nothing OrElse Not band.Visible Then Return
            For Each c As XRControl In band.Controls
                If Not c.Visible Then Continue For
                Dim bounds As New RectangleF(Margins.Left + c.LocationF.X, sngTop + c.LocationF.Y, c.SizeF.Width, c.SizeF.Height)
                m_curPage.Items.Add(c.MakeItem(row, bounds))
            Next
        End Sub

        ' ---- Output ----

        ''' <summary>Draws a page; the graphics' world unit must be a hundredth of an inch.</summary>
        Friend Sub DrawPage(ByVal g As Graphics, ByVal intPage As Integer)
            EnsureDocument()
            For Each item As PrintedItem In m_pages(intPage).Items
                Dim state As GraphicsState = g.Save()
                Dim clip As RectangleF = item.Bounds
                clip.Inflate(1.0F, 1.0F)
                g.SetClip(clip, CombineMode.Intersect)
                item.Control.DrawItem(g, item)
                g.Restore(state)
            Next
        End Sub

        ''' <summary>A page drawn on a white bitmap of the given resolution.</summary>
        Friend Function RenderPage(ByVal intPage As Integer, ByVal sngDpi As Single) As Bitmap
            Dim bmp As New Bitmap(Math.Max(1, CInt(Math.Ceiling(PageWidth * sngDpi / 100.0F))),
                                  Math.Max(1, CInt(Math.Ceiling(PageHeight * sngDpi / 100.0F))), PixelFormat.Format24bppRgb)
            bmp.SetResolution(sngDpi, sngDpi)
            Using g As Graphics = Graphics.FromImage(bmp)
                g.Clear(Color.White)
                g.PageUnit = GraphicsUnit.Pixel
                g.ScaleTransform(sngDpi / 100.0F, sngDpi / 100.0F)
                g.TextRenderingHint = TextRenderingHint.AntiAliasGridFit
                g.InterpolationMode = InterpolationMode.HighQualityBicubic
                DrawPage(g, intPage)
            End Using
            Return bmp
        End Function

        ''' <summary>The texts of a page with their boxes, for the PDF's searchable text layer.</summary>
        Friend Function PageTexts(ByVal intPage As Integer) As List(Of PrintedItem)
            EnsureDocument()
            Return m_pages(intPage).Items.Where(Function(i) TypeOf i.Control Is XRLabel AndAlso Not String.IsNullOrEmpty(i.Text)).ToList()
        End Function

        ''' <summary>Writes the laid-out pages to a PDF file (each page a 300 dpi picture with its texts).</summary>
        Public Sub ExportToPdf(ByVal path As String)
            EnsureDocument()
            PdfPageWriter.Write(Me, path)
        End Sub

        ''' <summary>Prints every page on the named printer, or the default printer when none is named.</summary>
        Public Sub Print(Optional ByVal printerName As String = "")
            EnsureDocument()
            Using doc As New PrintDocument()
                If Not String.IsNullOrEmpty(printerName) Then
                    If Not PrinterSettings.InstalledPrinters.Cast(Of String)().Contains(printerName) Then
                        Throw New InvalidPrinterException(doc.PrinterSettings)
                    End If
                    doc.PrinterSettings.PrinterName = printerName
                End If
                doc.DocumentName = If(String.IsNullOrEmpty(Name), "Report", Name)
                doc.PrintController = New StandardPrintController()
                ' A landscape report is portrait paper turned.
                Dim blnTurned As Boolean = Landscape AndAlso PageWidth > PageHeight
                doc.DefaultPageSettings.PaperSize = If(blnTurned, New PaperSize("Custom", PageHeight, PageWidth), New PaperSize("Custom", PageWidth, PageHeight))
                doc.DefaultPageSettings.Landscape = blnTurned
                doc.DefaultPageSettings.Margins = New Margins(0, 0, 0, 0)
                Dim intPage As Integer = 0
                AddHandler doc.PrintPage,
                    Sub(sender As Object, e As PrintPageEventArgs)
                        ' The page goes out as a 300 dpi picture (Mono misplaces text drawn straight on printer
                        ' graphics); printer graphics measure in Display units, hundredths of an inch.
                        e.Graphics.PageUnit = GraphicsUnit.Display
                        e.Graphics.TranslateTransform(-e.PageSettings.HardMarginX, -e.PageSettings.HardMarginY)
                        Using bmp As Bitmap = RenderPage(intPage, 300.0F)
                            e.Graphics.DrawImage(bmp, New RectangleF(0, 0, PageWidth, PageHeight))
                        End Using
                        intPage += 1
                        e.HasMorePages = intPage < m_pages.Count
                    End Sub
                doc.Print()
            End Using
        End Sub

        Public Sub ShowPreviewDialog() Implements Global.DevExpress.XtraReports.IReport.ShowPreviewDialog
            EnsureDocument()
            Using frm As New ReportPreviewForm(Me)
                frm.ShowDialog()
            End Using
        End Sub

        Public Sub ShowRibbonPreviewDialog() Implements Global.DevExpress.XtraReports.IReport.ShowRibbonPreviewDialog
            ShowPreviewDialog()
        End Sub
    End Class

    ''' <summary>Shows, prints or exports a report.</summary>
    Public Class ReportPrintTool
        Implements IDisposable

        Private ReadOnly m_report As Global.DevExpress.XtraReports.IReport

        Public Sub New(ByVal report As Global.DevExpress.XtraReports.IReport)
            m_report = report
        End Sub

        Public Sub ShowRibbonPreviewDialog()
            m_report.ShowRibbonPreviewDialog()
        End Sub

        Public Sub ShowPreviewDialog()
            m_report.ShowPreviewDialog()
        End Sub

        Public Sub Print(Optional ByVal printerName As String = "")
            DirectCast(m_report, XtraReport).Print(printerName)
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub
    End Class

End Namespace
