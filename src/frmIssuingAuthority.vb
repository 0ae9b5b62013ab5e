Imports GARVOVAN.ComponentLib

''' <summary>
''' Issuing authorities of I-9 documents (MsIssuingAuthority). The name is the whole row, and the
''' data class writes no update, so a changed name replaces the old row.
''' </summary>
Public Class frmIssuingAuthority
    Inherits frmMasterData

    Private objIssuingAuthority As New MsIssuingAuthority.IssuingAuthority

    Public Sub New()
        MyBase.New()
        Me.Text = "Issuing Authority"
        strFormName = "IssuingAuthority"
        strAuditForm = "Issuing Authority"
        ' The key is the name itself, so the strOldKey passed to UpdateData is the name as it was
        ' before the edit.
        strKeyField = "strIssuingAuthority"
        AddColumn("strIssuingAuthority", "Issuing Authority", bolRequired:=True, intWidth:=250)
    End Sub

    Protected Overrides Function GetDataTable() As DataTable
        Return objIssuingAuthority.GetDataTable()
    End Function

    Protected Overrides Function NewData() As Object
        Return New MsIssuingAuthority.IssuingAuthorityData
    End Function

    Protected Overrides Function InsertData(ByVal objData As Object) As Boolean
        ' objData is typed As Object, so strIssuingAuthority is resolved late, at run time. A name
        ' that already exists is refused and returns False.
        If objIssuingAuthority.isDatExist(objData.strIssuingAuthority) Then
            Notification.ShowMessage("Issuing authority already exist")
            Return False
        End If
        objIssuingAuthority.Insert(objData)
        Return True
    End Function

    Protected Overrides Function UpdateData(ByVal objData As Object, ByVal strOldKey As String) As Boolean
        ' When the name is unchanged, there is nothing to write.
        If objData.strIssuingAuthority = strOldKey Then Return True
        ' The new row is inserted before the old one is deleted. For example, renaming "A" to "B"
        ' when "B" already exists shows the message, returns False and keeps row "A".
        If Not InsertData(objData) Then Return False
        objIssuingAuthority.Delete(strOldKey)
        Return True
    End Function

    Protected Overrides Function DeleteData(ByVal strKey As String) As Boolean
        ' True is returned whenever Delete returns without throwing.
        objIssuingAuthority.Delete(strKey)
        Return True
    End Function
End Class
