Imports GARVOVAN.ComponentLib

''' <summary>
''' Crews (MsCrew), keyed by their code; a code can be changed, Update finds the row by the old one.
''' </summary>
Public Class frmCrew
    Inherits frmMasterData

    Private objCrew As New MsCrew.Crew

    Public Sub New()
        MyBase.New()
        Me.Text = "Crew"
        strFormName = "Crew"
        strAuditForm = "Crew"
        ' The crew code is the key, so strOldKey and strKey below hold crew codes.
        strKeyField = "strCrew"
        AddColumn("strCrew", "Crew", bolRequired:=True, intWidth:=80)
        AddColumn("strDescription", "Description", intWidth:=220)
    End Sub

    Protected Overrides Function GetDataTable() As DataTable
        Return objCrew.GetDataTable()
    End Function

    Protected Overrides Function NewData() As Object
        Return New MsCrew.CrewData
    End Function

    Protected Overrides Function InsertData(ByVal objData As Object) As Boolean
        ' A code that already exists is refused before inserting.
        If objCrew.isDataExist(objData.strCrew, "Crew") Then
            Notification.ShowMessage("Crew already exist")
            Return False
        End If
        objCrew.Insert(objData)
        Return True
    End Function

    Protected Overrides Function UpdateData(ByVal objData As Object, ByVal strOldKey As String) As Boolean
        ' The check is skipped when the code is unchanged. Renaming "A1" to "B2" checks "B2",
        ' while saving "A1" with a new description does not check.
        If objData.strCrew <> strOldKey AndAlso objCrew.isDataExist(objData.strCrew, "Crew") Then
            Notification.ShowMessage("Crew already exist")
            Return False
        End If
        ' strOldKey locates the row, because objData may carry a new code.
        objCrew.Update(objData, strOldKey)
        Return True
    End Function

    Protected Overrides Function DeleteData(ByVal strKey As String) As Boolean
        ' Unlike companies, crews are deleted without checking whether anything still uses them.
        objCrew.Delete(strKey)
        Return True
    End Function
End Class
