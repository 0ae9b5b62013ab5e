Namespace Global.GARVOVAN.ComponentLib

''' <summary>
''' Shows an exception's message; the Details button shows the full exception with its stack trace.
''' </summary>
Public Class frmExceptionHandlerMsgBox
    Inherits Form

    ''' <summary>
    ''' Extra client height added while details are open; the details box uses this less 14, leaving
    ''' a margin below it.
    ''' </summary>
    Private Const m_intDetailHeight As Integer = 220

    Private picIcon As New PictureBox
    Private lblMessage As New Label
    Private btnOK As New Button
    Private btnDetails As New Button
    Private txtDetails As New TextBox

    Public Sub New(ByVal objEx As Exception)
        Me.Text = Application.ProductName
        Me.FormBorderStyle = FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.ShowInTaskbar = False
        Me.StartPosition = FormStartPosition.CenterParent
        ' 130 is the collapsed height, and btnDetails_Click uses the same 130 as its base, so the
        ' two must change together.
        Me.ClientSize = New Size(460, 130)

        picIcon.Image = SystemIcons.Error.ToBitmap()
        picIcon.SizeMode = PictureBoxSizeMode.AutoSize
        picIcon.Location = New Point(14, 14)

        lblMessage.Location = New Point(60, 14)
        lblMessage.Size = New Size(386, 66)
        ' A Nothing exception gives an empty dialog instead of throwing.
        lblMessage.Text = If(objEx Is Nothing, String.Empty, objEx.Message)

        btnOK.Text = "OK"
        btnOK.DialogResult = DialogResult.OK
        btnOK.Location = New Point(371, 92)
        btnOK.Size = New Size(75, 25)

        btnDetails.Text = "Details >>"
        btnDetails.Location = New Point(290, 92)
        btnDetails.Size = New Size(75, 25)
        AddHandler btnDetails.Click, AddressOf btnDetails_Click

        txtDetails.Multiline = True
        txtDetails.ReadOnly = True
        txtDetails.ScrollBars = ScrollBars.Both
        txtDetails.WordWrap = False
        ' At y 128 the box starts below the buttons (92 + 25 = 117) and ends at 334, inside the
        ' 350-high expanded form (130 + 220).
        txtDetails.Location = New Point(14, 128)
        txtDetails.Size = New Size(432, m_intDetailHeight - 14)
        txtDetails.Text = If(objEx Is Nothing, String.Empty, objEx.ToString())
        txtDetails.Visible = False

        Me.Controls.AddRange(New Control() {picIcon, lblMessage, btnOK, btnDetails, txtDetails})
        Me.AcceptButton = btnOK
        ' OK is both accept and cancel button, so Enter and Esc both close the dialog with
        ' DialogResult.OK.
        Me.CancelButton = btnOK
    End Sub

    Private Sub btnDetails_Click(ByVal sender As Object, ByVal e As EventArgs)
        ' The first click shows the details and grows the form to 350; the next click hides them
        ' and returns it to 130.
        txtDetails.Visible = Not txtDetails.Visible
        If txtDetails.Visible Then
            Me.ClientSize = New Size(Me.ClientSize.Width, 130 + m_intDetailHeight)
            btnDetails.Text = "Details <<"
        Else
            Me.ClientSize = New Size(Me.ClientSize.Width, 130)
            btnDetails.Text = "Details >>"
        End If
    End Sub

End Class

End Namespace
