' Stand-in for Microsoft ReportViewer (Microsoft.Reporting.WinForms): the local report, its data
' sources and parameters, and rendering to PDF bytes or to page images.
Imports System.Collections.ObjectModel
Imports System.Drawing
Imports System.IO
Imports System.Reflection
Imports System.Xml.Linq

Namespace Microsoft.Reporting.WinForms

    Public Enum ProcessingMode
        Local
    End Enum

    ''' <summary>Called once per rendered page image; the page is written to the stream it returns.</summary>
    Public Delegate Function CreateStreamCallback(ByVal name As String, ByVal extension As String, ByVal encoding As System.Text.Encoding, ByVal mimeType As String, ByVal willSeek As Boolean) As Stream

    ''' <summary>Binds a report data set (by name) to a DataTable, DataView or BindingSource.</summary>
    Public Class ReportDataSource
        Public Property Name As String
        Public Property Value As Object

        Public Sub New()
        End Sub

        Public Sub New(ByVal name As String, ByVal dataSourceValue As Object)
            Me.Name = name
            Me.Value = dataSourceValue
        End Sub
    End Class

    Public Class ReportParameter
        Public Property Name As String
        Public ReadOnly Property Values As New List(Of String)

        Public Sub New(ByVal name As String, ByVal value As String)
            Me.Name = name
            Values.Add(value)
        End Sub
    End Class

    ''' <summary>Something the report could not show (an image that was not found, ...).</summary>
    Public Class Warning
        Public ReadOnly Property Message As String

        Friend Sub New(ByVal strMessage As String)
            Message = strMessage
        End Sub
    End Class

    Public Class LocalReport
        ''' <summary>The .rdlc file; a relative path is looked up in the current directory, then beside the program.</summary>
        Public Property ReportPath As String
        ''' <summary>Used when ReportPath is empty: a resource of the program, else the file "X.rdlc" of "Namespace.X.rdlc".</summary>
        Public Property ReportEmbeddedResource As String
        Public Property EnableExternalImages As Boolean
        Public ReadOnly Property DataSources As New Collection(Of ReportDataSource)
        Friend ReadOnly Parameters As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)

        Public Sub SetParameters(ByVal parameters As IEnumerable(Of ReportParameter))
            ' A caller that never filled its parameter array passes Nothing: no parameters then.
            If parameters Is Nothing Then Return
            For Each p As ReportParameter In parameters
                If p IsNot Nothing Then Me.Parameters(p.Name) = If(p.Values.Count > 0, p.Values(0), Nothing)
            Next
        End Sub

        ''' <summary>Nothing is cached: every render reads the layout and the data again.</summary>
        Public Sub Refresh()
        End Sub

        ''' <summary>Renders the whole report as one PDF document (format "PDF" only).</summary>
        Public Function Render(ByVal format As String, ByVal deviceInfo As String, ByRef mimeType As String, ByRef encoding As String, ByRef fileNameExtension As String, ByRef streams As String(), ByRef warnings As Warning()) As Byte()
            If Not String.Equals(format, "PDF", StringComparison.OrdinalIgnoreCase) Then
                Throw New NotSupportedException("Rendering format '" & format & "' is not supported here; use PDF.")
            End If
            Dim objLayout As New RdlLayout(Me)
            Dim bytPdf As Byte() = PdfWriter.Write(objLayout.Build(deviceInfo))
            mimeType = "application/pdf"
            encoding = Nothing
            fileNameExtension = "pdf"
            streams = New String() {}
            warnings = objLayout.Warnings.ToArray()
            Return bytPdf
        End Function

        ''' <summary>
        ''' Format "Image": one picture per page, each written to a stream from the callback.
        ''' DeviceInfo may give OutputFormat (PNG, JPEG, BMP; EMF is written as PNG because Mono
        ''' can't record metafiles), DpiX, PageWidth, PageHeight and the margins.
        ''' </summary>
        Public Sub Render(ByVal format As String, ByVal deviceInfo As String, ByVal createStream As CreateStreamCallback, ByRef warnings As Warning())
            If Not String.Equals(format, "Image", StringComparison.OrdinalIgnoreCase) Then
                Throw New NotSupportedException("Rendering format '" & format & "' is not supported here; use Image.")
            End If
            Dim objLayout As New RdlLayout(Me)
            Dim lstPages As List(Of RdlPage) = objLayout.Build(deviceInfo)
            Dim strOutput As String = objLayout.DeviceSetting("OutputFormat")
            Dim sngDpi As Single = 96
            Single.TryParse(objLayout.DeviceSetting("DpiX"), sngDpi)
            Dim objFormat As Imaging.ImageFormat = Imaging.ImageFormat.Png
            Dim strExt As String = "png"
            Select Case If(strOutput, "").ToUpperInvariant()
                Case "JPEG", "JPG" : objFormat = Imaging.ImageFormat.Jpeg : strExt = "jpg"
                Case "BMP" : objFormat = Imaging.ImageFormat.Bmp : strExt = "bmp"
            End Select
            Dim strName As String = Path.GetFileNameWithoutExtension(If(ReportPath, If(ReportEmbeddedResource, "Report")))
            For i As Integer = 0 To lstPages.Count - 1
                Dim objStream As Stream = createStream(strName & "_" & (i + 1), strExt, Nothing, "image/" & strExt, True)
                Using bmp As Bitmap = RdlLayout.Draw(lstPages(i), If(sngDpi > 0, sngDpi, 96))
                    bmp.Save(objStream, objFormat)
                End Using
            Next
            warnings = objLayout.Warnings.ToArray()
        End Sub

        Friend Function LoadDefinition() As XDocument
            If Not String.IsNullOrEmpty(ReportPath) Then
                Dim strFile As String = ReportPath
                Dim strBeside As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, strFile)
                If Not File.Exists(strFile) AndAlso File.Exists(strBeside) Then strFile = strBeside
                Return XDocument.Load(strFile)
            End If
            If String.IsNullOrEmpty(ReportEmbeddedResource) Then
                Throw New InvalidOperationException("The report definition for report 'Report' has not been specified.")
            End If
            Dim objEntry As Assembly = Assembly.GetEntryAssembly()
            If objEntry IsNot Nothing Then
                Dim objRes As Stream = objEntry.GetManifestResourceStream(ReportEmbeddedResource)
                If objRes IsNot Nothing Then
                    Using objRes
                        Return XDocument.Load(objRes)
                    End Using
                End If
            End If
            Dim arrParts As String() = ReportEmbeddedResource.Split("."c)
            Dim strName As String = ReportEmbeddedResource
            If arrParts.Length > 2 Then strName = arrParts(arrParts.Length - 2) & "." & arrParts(arrParts.Length - 1)
            For Each strDir As String In {Directory.GetCurrentDirectory(), AppDomain.CurrentDomain.BaseDirectory}
                If File.Exists(Path.Combine(strDir, strName)) Then Return XDocument.Load(Path.Combine(strDir, strName))
            Next
            Throw New FileNotFoundException("The report definition '" & ReportEmbeddedResource & "' was not found.", strName)
        End Function
    End Class

End Namespace
