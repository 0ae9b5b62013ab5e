Namespace MsTrainingTrainer
Public Class TrainingTrainerData
    Public ID As String
    Public strTrainer As String

    ''' <summary>
    ''' Both fields start as empty strings rather than Nothing.
    ''' </summary>
    Sub New()
        ID = String.Empty
        strTrainer = String.Empty
    End Sub
End Class
End Namespace
