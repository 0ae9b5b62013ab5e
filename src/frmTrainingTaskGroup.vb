Imports GARVOVAN.ComponentLib

''' <summary>
''' Training task groups (MsTrainingTaskGroup). The ID is given by the database.
''' </summary>
Public Class frmTrainingTaskGroup
    Inherits frmMasterData

    ''' <summary>
    ''' One data object serves all four operations: read, insert, update and delete.
    ''' </summary>
    Private objTaskGroup As New MsTrainingTaskGroup.TrainingTaskGroup

    Public Sub New()
        MyBase.New()
        Me.Text = "Task Group"
        strFormName = "TrainingTaskGroup"
        strAuditForm = "Task Group"
        ' Rows are keyed by ID, so DeleteData receives the ID as text in strKey.
        strKeyField = "ID"
        AddColumn("ID", "ID", bolReadOnly:=True, intWidth:=50)
        AddColumn("strTaskGroup", "Task Group", bolRequired:=True, intWidth:=220)
    End Sub

    Protected Overrides Function GetDataTable() As DataTable
        Return objTaskGroup.GetDataTable()
    End Function

    Protected Overrides Function NewData() As Object
        Return New MsTrainingTaskGroup.TrainingTaskGroupData
    End Function

    Protected Overrides Function InsertData(ByVal objData As Object) As Boolean
        ' A task group whose name already exists is refused with a message, and False is returned
        ' before anything is written. Only inserts are checked this way.
        If objTaskGroup.isDataExist(objData.strTaskGroup, "TaskGroup") Then
            Notification.ShowMessage("Task group already exist")
            Return False
        End If
        objTaskGroup.Insert(objData)
        Return True
    End Function

    Protected Overrides Function UpdateData(ByVal objData As Object, ByVal strOldKey As String) As Boolean
        ' The ID column is read-only, so the key does not change on edit. Update is given only the
        ' row.
        objTaskGroup.Update(objData)
        Return True
    End Function

    Protected Overrides Function DeleteData(ByVal strKey As String) As Boolean
        objTaskGroup.Delete(strKey)
        Return True
    End Function
End Class
