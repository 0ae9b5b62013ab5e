Imports GARVOVAN.ComponentLib

''' <summary>
''' Titles of the I-9 documents of lists A, B and C (MsDocumentTitle). A new title takes the next
''' number after the highest one.
''' </summary>
Public Class frmDocumentTitle
    Inherits frmMasterData

    Private objDocumentTitle As New MsDocumentTitle.DocumentTitle
    ''' <summary>
    ''' Kept so p_FillCombo can give the List column its fixed A, B and C choices.
    ''' </summary>
    Private colType As MasterColumn

    Public Sub New()
        MyBase.New()
        Me.Text = "List I9 Documents"
        strFormName = "DocumentTitle"
        strAuditForm = "Document Title"
        strKeyField = "intNo"
        ' Read-only because InsertData assigns the number itself.
        AddColumn("intNo", "No", bolReadOnly:=True, intWidth:=50)
        colType = AddColumn("strType", "List", ColumnKind.Combo, bolRequired:=True, intWidth:=50)
        AddColumn("strTitle", "Title", bolRequired:=True, intWidth:=300)
    End Sub

    Protected Overrides Sub p_FillCombo()
        SetComboList(colType, "A|List A", "B|List B", "C|List C")
    End Sub

    Protected Overrides Function GetDataTable() As DataTable
        Return objDocumentTitle.GetDataTable()
    End Function

    Protected Overrides Function NewData() As Object
        Return New MsDocumentTitle.DocumentTitleData
    End Function

    Protected Overrides Function InsertData(ByVal objData As Object) As Boolean
        ' objData is late bound, so it must expose strType, strTitle and intNo; a title already
        ' stored under the same list is rejected with False before any number is taken.
        If objDocumentTitle.isDatExist(objData.strType, objData.strTitle) Then
            Notification.ShowMessage("Document title already exist")
            Return False
        End If
        ' getLastID gives 0 on an empty table, so the first title gets number 1.
        Dim intNo As Integer = 1
        Try
            ' If getLastID's result cannot be cast, the exception is swallowed and numbering
            ' starts again from 1.
            intNo = objDocumentTitle.getLastID() + 1
        Catch ex As InvalidCastException
        End Try
        ' Skips numbers already in use: with a highest number of 7, 8 is tried first, then 9 if 8
        ' exists.
        Do While objDocumentTitle.isDatExist(CStr(intNo))
            intNo += 1
        Loop
        objData.intNo = CStr(intNo)
        objDocumentTitle.Insert(objData)
        Return True
    End Function

    Protected Overrides Function UpdateData(ByVal objData As Object, ByVal strOldKey As String) As Boolean
        ' strOldKey identifies the row as it was before the edit.
        objDocumentTitle.Update(objData, strOldKey)
        Return True
    End Function

    Protected Overrides Function DeleteData(ByVal strKey As String) As Boolean
        ' strKey is the intNo value, the form's key field.
        objDocumentTitle.Delete(strKey)
        Return True
    End Function
End Class
