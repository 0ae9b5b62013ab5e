Imports GARVOVAN.ComponentLib

''' <summary>
''' Farms (MsFarm): site, location, phone, badge range, new-hire PDF names and address. The ID is
''' given by the database.
''' </summary>
Public Class frmFarm
    Inherits frmMasterData

    ''' <summary>
    ''' Sets up the farm master data screen on top of frmMasterData. The constructor names the form,
    ''' the audit label and the key field, and it registers the columns. The overrides pass every
    ''' read, insert, update and delete to the one objFarm instance. Only inserts check for an
    ''' existing farm name first.
    ''' </summary>
    Private objFarm As New MsFarm.Farm

    Public Sub New()
        MyBase.New()
        Me.Text = "Farm"
        strFormName = "Farm"
        strAuditForm = "Farm"
        strKeyField = "ID"
        AddColumn("ID", "ID", bolReadOnly:=True, intWidth:=50)
        AddColumn("strFarm", "Farm", bolRequired:=True, intWidth:=160)
        AddColumn("strLocation", "Location")
        AddColumn("strPhoneNo", "Phone No")
        AddColumn("strBadgeRange", "Badge Range")
        ' The two PDF filename columns are left out of the grid, but they are still part of the
        ' column list.
        AddColumn("strNewHireEnglishFilename", "New Hire PDF (English)", bolInGrid:=False)
        AddColumn("strNewHireSpanishFilename", "New Hire PDF (Spanish)", bolInGrid:=False)
        AddColumn("strCity", "City")
        AddColumn("strState", "State", intWidth:=50)
        AddColumn("strZipCode", "Zip Code", intWidth:=70)
    End Sub

    Protected Overrides Function GetDataTable() As DataTable
        Return objFarm.GetDataTable()
    End Function

    Protected Overrides Function NewData() As Object
        Return New MsFarm.FarmData
    End Function

    Protected Overrides Function InsertData(ByVal objData As Object) As Boolean
        ' A duplicate farm name shows a message and returns False, so Insert is never reached.
        If objFarm.isDataExist(objData.strFarm, "Farm") Then
            Notification.ShowMessage("Farm already exist")
            Return False
        End If
        objFarm.Insert(objData)
        Return True
    End Function

    Protected Overrides Function UpdateData(ByVal objData As Object, ByVal strOldKey As String) As Boolean
        objFarm.Update(objData)
        Return True
    End Function

    Protected Overrides Function DeleteData(ByVal strKey As String) As Boolean
        objFarm.Delete(strKey)
        Return True
    End Function
End Class
