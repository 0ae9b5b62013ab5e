''' <summary>
''' A pad to sign with the mouse (or pen). Save writes the drawing as a JPG to UseFileName, which
''' the caller sets before ShowDialog and reads back when the dialog returns OK.
''' </summary>
Public Class frmShowSignature

    ''' <summary>
    ''' The JPG to write; a relative path is taken from the current folder, as the caller's
    ''' PictureBox reads it.
    ''' </summary>
    Public Property UseFileName As String = String.Empty

    Private m_bmpSignature As Bitmap
    Private m_ptLast As Point
    Private m_bolDrawing As Boolean = False

    Private Sub frmShowSignature_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        p_ClearPad()
    End Sub

    Private Sub p_ClearPad()
        If m_bmpSignature IsNot Nothing Then m_bmpSignature.Dispose()
        m_bmpSignature = New Bitmap(picSignature.ClientSize.Width, picSignature.ClientSize.Height)
        Using g As Graphics = Graphics.FromImage(m_bmpSignature)
            g.Clear(Color.White)
        End Using
        picSignature.Image = m_bmpSignature
    End Sub

    Private Sub picSignature_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles picSignature.MouseDown
        If e.Button <> MouseButtons.Left Then Exit Sub
        m_bolDrawing = True
        m_ptLast = e.Location
    End Sub

    Private Sub picSignature_MouseMove(ByVal sender As Object, ByVal e As MouseEventArgs) Handles picSignature.MouseMove
        If Not m_bolDrawing Then Exit Sub
        Using g As Graphics = Graphics.FromImage(m_bmpSignature)
            g.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias
            Using objPen As New Pen(Color.Black, 2.5F)
                objPen.StartCap = Drawing2D.LineCap.Round
                objPen.EndCap = Drawing2D.LineCap.Round
                g.DrawLine(objPen, m_ptLast, e.Location)
            End Using
        End Using
        m_ptLast = e.Location
        picSignature.Invalidate()
    End Sub

    Private Sub picSignature_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs) Handles picSignature.MouseUp
        m_bolDrawing = False
    End Sub

    Private Sub btnClear_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnClear.Click
        p_ClearPad()
    End Sub

    Private Sub btnSave_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnSave.Click
        Try
            Dim strFolder As String = System.IO.Path.GetDirectoryName(UseFileName)
            If strFolder <> String.Empty Then System.IO.Directory.CreateDirectory(strFolder)
            ' The caller's picture boxes may hold the old file; write over it.
            If System.IO.File.Exists(UseFileName) Then System.IO.File.Delete(UseFileName)
            m_bmpSignature.Save(UseFileName, System.Drawing.Imaging.ImageFormat.Jpeg)
            Me.DialogResult = DialogResult.OK
            Me.Close()
        Catch ex As Exception
            frmMasterData.p_ShowEx(ex)
        End Try
    End Sub

    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnCancel.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub
End Class
