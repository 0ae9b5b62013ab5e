Imports GARVOVAN.ComponentLib

''' <summary>
''' User groups (MsUserGroup). A group is only its name, so an existing one is not renamed; deleting
''' it also clears its group access, and a group still given to a user is not deleted.
''' </summary>
Public Class frmUserGroup
    Inherits frmMasterData

    Private objUserGroup As New MsUserGroup.UserGroup

    Public Sub New()
        MyBase.New()
        Me.Text = "User Group"
        strFormName = "UserGroup"
        strAuditForm = "User Group"
        strKeyField = "UserGroup"
        AddColumn("UserGroup", "User Group", bolKey:=True, bolRequired:=True, intWidth:=220)
    End Sub

    Protected Overrides Function GetDataTable() As DataTable
        Return objUserGroup.GetDataTable()
    End Function

    Protected Overrides Function NewData() As Object
        Return New MsUserGroup.UserGroupData
    End Function

    Protected Overrides Function InsertData(ByVal objData As Object) As Boolean
        If objUserGroup.isDataExist(objData.UserGroup) Then
            Notification.ShowMessage("User group already exist")
            Return False
        End If
        objUserGroup.Insert(objData)
        Return True
    End Function

    Protected Overrides Function UpdateData(ByVal objData As Object, ByVal strOldKey As String) As Boolean
        objUserGroup.Update(objData)
        Return True
    End Function

    Protected Overrides Function DeleteData(ByVal strKey As String) As Boolean
        If objUserGroup.isDataExistInUser(strKey) Then
            Notification.ShowMessage("User group is still used by a user")
            Return False
        End If
        objUserGroup.Delete(strKey)
        Return True
    End Function
End Class
