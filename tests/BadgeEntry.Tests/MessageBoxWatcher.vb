Imports System.Reflection
Imports System.Windows.Forms

''' <summary>
''' Closes the message boxes that the program shows while a test runs, and keeps their texts
''' (Mono's message box draws its text itself, from the field msgbox_text); other modal windows
''' are closed too and their names kept.
''' </summary>
Public Class MessageBoxWatcher
    Implements IDisposable

    Public ReadOnly Messages As New List(Of String)
    Public ReadOnly Dialogs As New List(Of String)
    Private WithEvents m_objTimer As New Timer With {.Interval = 50, .Enabled = True}

    ''' <summary>
    ''' An error that a form's event lets through is kept too (without a handler it would end the run).
    ''' </summary>
    Public Sub New()
        AddHandler Application.ThreadException, AddressOf p_ThreadException
    End Sub

    Private Sub p_ThreadException(ByVal sender As Object, ByVal e As Threading.ThreadExceptionEventArgs)
        Messages.Add(e.Exception.ToString())
    End Sub

    Private Sub m_objTimer_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles m_objTimer.Tick
        For Each objForm As Form In Application.OpenForms
            Dim objField As FieldInfo = objForm.GetType().GetField("msgbox_text", BindingFlags.Instance Or BindingFlags.NonPublic)
            If objField IsNot Nothing Then
                Messages.Add(CStr(objField.GetValue(objForm)))
                objForm.Close()
                Exit For
            ElseIf objForm.Modal Then
                Dialogs.Add(objForm.Name)
                objForm.Close()
                Exit For
            End If
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        RemoveHandler Application.ThreadException, AddressOf p_ThreadException
        m_objTimer.Dispose()
    End Sub
End Class
