Namespace MsTrainingTaskGroup
Public Class TrainingTaskGroupData
    Public ID As String
    Public strTaskGroup As String

    ''' <summary>
    ''' Both fields start empty; Delete fills only ID.
    ''' </summary>
    Sub New()
        ID = String.Empty
        strTaskGroup = String.Empty
    End Sub
End Class
End Namespace
