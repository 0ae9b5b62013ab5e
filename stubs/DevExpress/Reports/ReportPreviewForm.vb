' Part of the DevExpress reporting stand-in: the modal print preview (ShowPreviewDialog /
' ShowRibbonPreviewDialog) with the rendered pages and Print / Export to PDF / Close buttons.
Imports System.Drawing
Imports System.Windows.Forms

Namespace DevExpress.XtraReports.UI

    Friend Class ReportPreviewForm
        Inherits Form

        Private ReadOnly m_report As XtraReport
        Private ReadOnly m_bitmaps As New List(Of Bitmap)()

        Public Sub New(ByVal report As XtraReport)
            m_report = report
            Text = "Print Preview"
            Size = New Size(900, 700)
            StartPosition = FormStartPosition.CenterScreen
            ShowInTaskbar = False

            Dim pnlPages As New Panel With {.Dock = DockStyle.Fill, .AutoScroll = True, .BackColor = Color.DimGray}
            ' Small pages (badges) are shown twice as large; pages stand one under the other.
            Dim sngDpi As Single = If(report.PageWidth <= 400, 192.0F, 96.0F)
            Dim intTop As Integer = 20
            For i As Integer = 0 To report.PageCount - 1
                Dim bmp As Bitmap   ' a 32-bit copy: Mono's PictureBox shows no 24-bit bitmaps
                Using page As Bitmap = report.RenderPage(i, sngDpi)
                    bmp = New Bitmap(page)
                End Using
                m_bitmaps.Add(bmp)
                pnlPages.Controls.Add(New PictureBox With {
                    .Image = bmp, .Location = New Point(20, intTop), .Size = bmp.Size,
                    .SizeMode = PictureBoxSizeMode.Normal, .Name = "picPage" & (i + 1)})
                intTop += bmp.Height + 20
            Next

            Dim tlsBar As New ToolStrip With {.Dock = DockStyle.Top, .GripStyle = ToolStripGripStyle.Hidden}
            tlsBar.Items.Add(New ToolStripButton("Print", Nothing, AddressOf btnPrint_Click))
            tlsBar.Items.Add(New ToolStripButton("Export to PDF", Nothing, AddressOf btnExport_Click))
            tlsBar.Items.Add(New ToolStripButton("Close", Nothing, Sub() Close()))
            tlsBar.Items.Add(New ToolStripLabel(report.PageCount & If(report.PageCount = 1, " page", " pages")))

            Controls.Add(pnlPages)
            Controls.Add(tlsBar)
        End Sub

        Private Sub btnPrint_Click(ByVal sender As Object, ByVal e As EventArgs)
            Try
                m_report.Print()
            Catch ex As Exception
                MessageBox.Show(Me, ex.Message, "Print", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End Sub

        Private Sub btnExport_Click(ByVal sender As Object, ByVal e As EventArgs)
            Using dlg As New SaveFileDialog With {.Filter = "PDF files (*.pdf)|*.pdf", .DefaultExt = "pdf", .FileName = "Report.pdf"}
                If dlg.ShowDialog(Me) <> DialogResult.OK Then Return
                Try
                    m_report.ExportToPdf(dlg.FileName)
                Catch ex As Exception
                    MessageBox.Show(Me, ex.Message, "Export", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
            End Using
        End Sub

        Protected Overrides Sub Dispose(ByVal disposing As Boolean)
            If disposing Then
                For Each bmp As Bitmap In m_bitmaps
                    bmp.Dispose()
                Next
                m_bitmaps.Clear()
            End If
            MyBase.Dispose(disposing)
        End Sub
    End Class

End Namespace
