Namespace Global.GARVOVAN.ComponentLib

''' <summary>
''' The program's message boxes, titled with the application's title.
''' </summary>
Public Class Notification

    Public Shared Sub ShowMessage(ByVal strMessage As String)
        ShowMessage(strMessage, MessageBoxIcon.Information)
    End Sub

    Public Shared Sub ShowMessage(ByVal strMessage As String, ByVal enmIcon As MessageBoxIcon)
        MessageBox.Show(strMessage, Application.ProductName, MessageBoxButtons.OK, enmIcon)
    End Sub

    ''' <summary>
    ''' Shown by a validation before it returns False for an empty mandatory field.
    ''' </summary>
    Public Shared Sub FillRequired()
        ShowMessage("Please fill in all required fields.", MessageBoxIcon.Warning)
    End Sub

End Class

End Namespace
