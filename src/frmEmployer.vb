Imports GARVOVAN.ComponentLib

''' <summary>
''' Employers (MsEmployer): the names, title, EIN and address printed on the forms, the signature,
''' the badge range and the new-hire PDF names. The ID is given by the database.
''' </summary>
Public Class frmEmployer
    Inherits frmMasterData

    Private objEmployer As New MsEmployer.Employer

    Public Sub New()
        MyBase.New()
        Me.Text = "Setup Employer"
        strFormName = "Employer"
        strAuditForm = "Employer"
        strKeyField = "ID"
        AddColumn("ID", "ID", bolReadOnly:=True, intWidth:=50)
        AddColumn("strDescription", "Employer", bolRequired:=True, intWidth:=160)
        AddColumn("EmployerPrintName", "Print Name (Last)", bolRequired:=True)
        AddColumn("EmployerPrintNameFirst", "Print Name (First)")
        AddColumn("EmployerPrintTitle", "Title")
        AddColumn("EmployerBusinessOrganizationName", "Business Name", bolInGrid:=False)
        AddColumn("EmployerStreetNameAndNo", "Street Name And No", bolInGrid:=False)
        AddColumn("EmployerCity", "City")
        AddColumn("EmployerState", "State", intWidth:=50)
        AddColumn("EmployerZipCode", "Zip Code", intWidth:=70)
        AddColumn("EmployerOfficeCode", "Office Code", bolInGrid:=False)
        AddColumn("EmployerIdentificationNumber", "EIN")
        AddColumn("EmployerSignature", "Signature File", bolInGrid:=False)
        AddColumn("EmployerSignatureReport", "Signature File (Report)", bolInGrid:=False)
        AddColumn("strBadgeRange", "Badge Range")
        AddColumn("bolUseFarmInI9Page1", "Use Farm In I9 Page 1", ColumnKind.Check, bolInGrid:=False)
        AddColumn("strNewHireEnglishFilename", "New Hire PDF (English)", bolInGrid:=False)
        AddColumn("strNewHireSpanishFilename", "New Hire PDF (Spanish)", bolInGrid:=False)
    End Sub

    Protected Overrides Function GetDataTable() As DataTable
        Return objEmployer.GetDataTable()
    End Function

    Protected Overrides Function NewData() As Object
        Return New MsEmployer.EmployerData
    End Function

    Protected Overrides Function GetData(ByVal strKey As String) As Object
        Return objEmployer.getDatByID(strKey)
    End Function

    ''' <summary>
    ''' The database gives the ID, so the new row's ID is looked up by its print name and the
    ''' whole row written once more.
    ''' </summary>
    Protected Overrides Function InsertData(ByVal objData As Object) As Boolean
        objEmployer.Insert(objData)
        objData.ID = objEmployer.getLastID(objData.EmployerPrintName)
        objEmployer.Update(objData)
        Return True
    End Function

    Protected Overrides Function UpdateData(ByVal objData As Object, ByVal strOldKey As String) As Boolean
        objData.ID = CInt(strOldKey)
        objEmployer.Update(objData)
        Return True
    End Function

    Protected Overrides Function DeleteData(ByVal strKey As String) As Boolean
        objEmployer.Delete(strKey)
        Return True
    End Function
End Class
