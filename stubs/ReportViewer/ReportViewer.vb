' Stand-in for Microsoft ReportViewer (Microsoft.Reporting.WinForms): the viewer control. It shows
' the local report's pages as pictures, one under the other, in a scrolling panel.
Imports System.Drawing
Imports System.Windows.Forms

Namespace Microsoft.Reporting.WinForms

    Public Enum DisplayMode
        Normal
        PrintLayout
    End Enum

    Public Class ReportViewer
        Inherits Panel

        Private m_mode As DisplayMode = DisplayMode.Normal

        Public Property ProcessingMode As ProcessingMode = ProcessingMode.Local
        Public ReadOnly Property LocalReport As New LocalReport()

        Public Sub New()
            AutoScroll = True
            BackColor = SystemColors.ControlDark
        End Sub

        ''' <summary>Lays the report out again and shows its pages; a failure shows its message instead.</summary>
        Public Sub RefreshReport()
            SuspendLayout()
            For Each c As Control In Controls.Cast(Of Control)().ToList()
                Controls.Remove(c)
                If TypeOf c Is PictureBox AndAlso CType(c, PictureBox).Image IsNot Nothing Then CType(c, PictureBox).Image.Dispose()
                c.Dispose()
            Next
            AutoScrollPosition = Point.Empty
            Try
                For Each objPage As RdlPage In New RdlLayout(LocalReport).Build(Nothing)
                    Controls.Add(New PictureBox With {.Image = RdlLayout.Draw(objPage, 96), .SizeMode = PictureBoxSizeMode.AutoSize})
                Next
                Arrange()
            Catch ex As Exception
                Controls.Add(New Label With {.Text = ex.Message, .Dock = DockStyle.Fill, .BackColor = Color.White, .ForeColor = Color.DarkRed})
            End Try
            ResumeLayout()
        End Sub

        ''' <summary>PrintLayout shows the pages apart, framed, on a grey ground; Normal shows them edge to edge.</summary>
        Public Sub SetDisplayMode(ByVal mode As DisplayMode)
            m_mode = mode
            Arrange()
        End Sub

        Private Sub Arrange()
            Dim intGap As Integer = If(m_mode = DisplayMode.PrintLayout, 12, 0)
            BackColor = If(m_mode = DisplayMode.PrintLayout, SystemColors.ControlDark, Color.White)
            Dim y As Integer = intGap
            For Each objBox As PictureBox In Controls.OfType(Of PictureBox)()
                objBox.BorderStyle = If(m_mode = DisplayMode.PrintLayout, BorderStyle.FixedSingle, BorderStyle.None)
                objBox.Location = New Point(AutoScrollPosition.X + intGap, AutoScrollPosition.Y + y)
                y += objBox.Height + intGap
            Next
        End Sub
    End Class

End Namespace
