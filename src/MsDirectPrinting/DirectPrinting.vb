' Prints a local report straight to a named printer without a preview. Run loads the report
' definition, binds one DataTable and optional parameters, and then Export renders the report as
' EMF pages. During rendering, CreateStream supplies one file stream per page into m_streams.
' Print then drives a PrintDocument whose PrintPage handler draws the page at m_currentPageIndex
' and moves on until every stream is drawn. Results come back as status strings, with failures
' starting "99 Error", rather than as exceptions.
Imports Microsoft.Reporting.WinForms
Imports System.IO
Imports System.Drawing.Imaging
Imports System.Drawing.Printing

Namespace MsDirectPrinting
    Public Class DirectPrinting
        Implements IDisposable

        ''' <summary>
        ''' Index of the next stream PrintPage draws; Run resets it to 0 before each print.
        ''' </summary>
        Private m_currentPageIndex As Integer

        ''' <summary>
        ''' Rendered pages in page order, added by CreateStream and closed by Dispose.
        ''' </summary>
        Private m_streams As IList(Of Stream)


        ''' <summary>
        ''' Render calls this once per page. The file goes two directory levels above the current
        ''' directory, and FileMode.Create overwrites any file already there.
        ''' </summary>
        Private Function CreateStream(ByVal name As String, ByVal fileNameExtension As String, ByVal encoding As System.Text.Encoding, ByVal mimeType As String, ByVal willSeek As Boolean) As Stream
            Dim stream As Stream = New FileStream("..\..\" + name + "." + fileNameExtension, FileMode.Create)
            m_streams.Add(stream)

            Return stream
        End Function

        ''' <summary>
        ''' Both branches request EMF pages of 8.5 by 11 inches with zero margins.
        ''' </summary>
        Private Sub Export(ByVal report As LocalReport, ByVal strReportType As String)
            Dim deviceInfo As String = ""


            If strReportType = "BillOfLoading" Then
                deviceInfo = "<DeviceInfo>" + _
                             "  <OutputFormat>EMF</OutputFormat>" + _
             "  <PageWidth>8.5in</PageWidth>" + _
             "  <PageHeight>11in</PageHeight>" + _
                       "  <MarginTop>0.0in</MarginTop>" + _
                       "  <MarginLeft>0.0in</MarginLeft>" + _
                       "  <MarginRight>0.0in</MarginRight>" + _
                       "  <MarginBottom>0.0in</MarginBottom>" + _
                       "</DeviceInfo>"

            Else

                deviceInfo = "<DeviceInfo>" + _
                             "  <OutputFormat>EMF</OutputFormat>" + _
             "  <PageWidth>8.5in</PageWidth>" + _
             "  <PageHeight>11in</PageHeight>" + _
                       "  <MarginTop>0.0in</MarginTop>" + _
                       "  <MarginLeft>0.0in</MarginLeft>" + _
                       "  <MarginRight>0.0in</MarginRight>" + _
                       "  <MarginBottom>0.0in</MarginBottom>" + _
                       "</DeviceInfo>"
            End If


            ' Closes the streams left from an earlier run before a new list is started.
            Dispose()
            m_streams = New List(Of Stream)()
            Dim warnings() As Warning
            report.Render("Image", deviceInfo, AddressOf CreateStream, warnings)

            ' Rendering leaves each stream at its end, so each one is rewound for Metafile to read
            ' from the start.
            For Each stream As Stream In m_streams
                stream.Position = 0
            Next

        End Sub

        Private Sub PrintPage(ByVal sender As Object, ByVal ev As PrintPageEventArgs)
            Using pageImage As New Metafile(m_streams(m_currentPageIndex))

                ' Scales each page to the full PageBounds of the printed sheet.
                ev.Graphics.DrawImage(pageImage, ev.PageBounds)
            End Using

            m_currentPageIndex += 1
            ' For example, with 3 streams the third call raises the index to 3, and 3 < 3 is
            ' False, which ends the job.
            ev.HasMorePages = (m_currentPageIndex < m_streams.Count)
        End Sub

        Private Function Print(ByVal strPrinterName As String, ByVal LandscapeOrientation As Boolean) As String
            Try

                Dim msgError As String = strPrinterName

                ' Returns an error string when nothing was rendered, before any printer is
                ' touched.
                If m_streams Is Nothing OrElse m_streams.Count = 0 Then
                    Return "99 Error : No Data;"
                End If

                Dim printDoc As New PrintDocument()
                printDoc.PrinterSettings.PrinterName = strPrinterName
                printDoc.DefaultPageSettings.Landscape = LandscapeOrientation

                ' IsValid is False when the name does not match an installed printer.
                If Not printDoc.PrinterSettings.IsValid Then
                    Dim msgErrMsg As String = String.Format("99 Error : Can't find printer \""{0}\"".", msgError)
                    Return msgErrMsg
                End If

                AddHandler printDoc.PrintPage, AddressOf PrintPage

                printDoc.Print()

                Return "Report has been printed successfully"
            Catch ex As Exception
                Return "99 Error: " + ex.ToString() + ";"
            End Try
        End Function

        Public Function Run(ByVal strReportPath As String, ByVal Param() As ReportParameter, ByVal strPrinterName As String, ByVal LandscapeOrientation As Boolean, ByVal dtReportSource As DataTable, ByVal strReportType As String) As String
            Try
                Dim report As New LocalReport()
                report.ReportPath = strReportPath

                If strReportType = "BillOfLoading" Then
                    ' The data source name must match the dataset name in the report definition,
                    ' or rendering fails.
                    report.DataSources.Add(New ReportDataSource("dsBillOfLoading_dtBillOfLoading", dtReportSource))

                Else
                    report.DataSources.Add(New ReportDataSource("dsPrintLabel_dtPrintLabel", dtReportSource))
                End If

                If Not Param Is Nothing Then
                    report.SetParameters(Param)
                End If

                Export(report, strReportType)

                ' Reset here so that a second Run starts again from the first page.
                m_currentPageIndex = 0

                Return Print(strPrinterName, LandscapeOrientation)
            Catch ex As Exception
                Return "99 Error: " + ex.ToString() + ";"
            End Try
        End Function

        ''' <summary>
        ''' Closes every page stream and clears the list. Export also calls it, so the streams of a
        ''' printed report stay open until the next Run or an explicit Dispose.
        ''' </summary>
        Public Sub Dispose() Implements IDisposable.Dispose
            If Not m_streams Is Nothing Then

                For Each stream As Stream In m_streams

                    stream.Close()

                Next stream

                m_streams = Nothing

            End If

        End Sub

    End Class
End Namespace
