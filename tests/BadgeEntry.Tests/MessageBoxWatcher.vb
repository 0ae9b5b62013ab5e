Imports System.Reflection
Imports System.Windows.Forms

''' <summary>
''' Closes the message boxes that the program shows while a test runs, and keeps their texts.
''' Mono's message box draws its text itself, in the field msgbox_text.
''' </summary>
Public Class MessageBoxWatcher
    Implements IDisposable

    Public ReadOnly Messages As New List(Of String)
    Private WithEvents m_objTimer As New Timer With {.Interval = 50, .Enabled = True}

    Private Sub m_objTimer_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles m_objTimer.Tick
        For Each objForm As Form In Application.OpenForms
            Dim objField As FieldInfo = objForm.GetType().GetField("msgbox_text", BindingFlags.Instance Or BindingFlags.NonPublic)
            If objField IsNot Nothing Then
                Messages.Add(CStr(objField.GetValue(objForm)))
                objForm.Close()
                Exit For
            End If
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        m_objTimer.Dispose()
    End Sub
End Class
