Imports GARVOVAN.ComponentLib

''' <summary>
''' Jobs (MsPosition): the ID typed by the user, the name, a code and the Tandem code that the
''' Datatrack export sends.
''' </summary>
Public Class frmPosition
    Inherits frmMasterData

    ''' <summary>
    ''' One data-access object serves the grid load and every insert, update and delete override
    ''' below.
    ''' </summary>
    Private objPosition As New MsPosition.Position

    Public Sub New()
        MyBase.New()
        Me.Text = "Job"
        strFormName = "Position"
        strAuditForm = "Position"
        strKeyField = "ID"
        ' ID is the key field and, with Positions, must be filled; Code and Tandem are optional
        ' columns.
        AddColumn("ID", "ID", bolKey:=True, bolRequired:=True, intWidth:=80)
        AddColumn("Positions", "Job", bolRequired:=True, intWidth:=180)
        AddColumn("Code", "Code")
        AddColumn("Tandem", "Tandem")
    End Sub

    Protected Overrides Function GetDataTable() As DataTable
        Return objPosition.GetDataTable()
    End Function

    Protected Overrides Function NewData() As Object
        Return New MsPosition.PositionData
    End Function

    Protected Overrides Function InsertData(ByVal objData As Object) As Boolean
        ' A duplicate ID shows a message and returns False before anything is inserted.
        If objPosition.isDataExist(objData.ID, "ID") Then
            Notification.ShowMessage("ID already exist")
            Return False
        End If
        objPosition.Insert(objData)
        Return True
    End Function

    Protected Overrides Function UpdateData(ByVal objData As Object, ByVal strOldKey As String) As Boolean
        ' strOldKey is not passed on, so only the values in objData reach Update.
        objPosition.Update(objData)
        Return True
    End Function

    Protected Overrides Function DeleteData(ByVal strKey As String) As Boolean
        ' True is returned whenever Delete does not throw.
        objPosition.Delete(strKey)
        Return True
    End Function
End Class
