Imports GARVOVAN.ComponentLib

''' <summary>
''' Trainers (MsTrainingTrainer). The ID is given by the database.
''' </summary>
Public Class frmTrainingTrainer
    Inherits frmMasterData

    ''' <summary>
    ''' One data object serves reading, inserting, updating and deleting trainers.
    ''' </summary>
    Private objTrainer As New MsTrainingTrainer.TrainingTrainer

    Public Sub New()
        MyBase.New()
        Me.Text = "Trainer"
        strFormName = "TrainingTrainer"
        strAuditForm = "Trainer"
        ' The key field is the read-only ID, so the ID is what reaches DeleteData as strKey.
        strKeyField = "ID"
        AddColumn("ID", "ID", bolReadOnly:=True, intWidth:=50)
        AddColumn("strTrainer", "Trainer", bolRequired:=True, intWidth:=220)
    End Sub

    Protected Overrides Function GetDataTable() As DataTable
        Return objTrainer.GetDataTable()
    End Function

    Protected Overrides Function NewData() As Object
        Return New MsTrainingTrainer.TrainingTrainerData
    End Function

    Protected Overrides Function InsertData(ByVal objData As Object) As Boolean
        ' An existing trainer name stops the insert: a message is shown and False is returned
        ' without calling Insert. Edits get no such check.
        If objTrainer.isDataExist(objData.strTrainer, "Trainer") Then
            Notification.ShowMessage("Trainer already exist")
            Return False
        End If
        objTrainer.Insert(objData)
        Return True
    End Function

    Protected Overrides Function UpdateData(ByVal objData As Object, ByVal strOldKey As String) As Boolean
        ' The key cannot change on edit, so the row alone is enough for Update.
        objTrainer.Update(objData)
        Return True
    End Function

    Protected Overrides Function DeleteData(ByVal strKey As String) As Boolean
        objTrainer.Delete(strKey)
        Return True
    End Function
End Class
