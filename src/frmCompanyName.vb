Imports GARVOVAN.ComponentLib

''' <summary>
''' Companies / locations (MsCompanyName): the company's Datatrack path, state, code, badge layout,
''' name in reports and employer. Rows are found by name; the ID is given by the database. A
''' company that employees still have is not deleted.
''' </summary>
Public Class frmCompanyName
    Inherits frmMasterData

    Private objCompanyName As New MsCompanyName.CompanyName
    Private objReportTemplate As New MsReportTemplate.ReportTemplate
    ''' <summary>
    ''' Kept so that p_FillCombo can fill this column's list after the constructor has created it.
    ''' </summary>
    Private colTemplate As MasterColumn

    Public Sub New()
        MyBase.New()
        Me.Text = "Company / Location"
        strFormName = "CompanyName"
        strAuditForm = "Company Name"
        ' The name, not the ID, is the key, so UpdateData and DeleteData receive company names as
        ' strOldKey and strKey.
        strKeyField = "strCompanyName"
        ' Read-only and hidden from the grid because the database assigns the ID on insert.
        AddColumn("ID", "ID", bolReadOnly:=True, bolInGrid:=False)
        AddColumn("strCompanyName", "Company Name", bolRequired:=True, intWidth:=180)
        AddColumn("Code", "Code", intWidth:=60)
        AddColumn("strState", "State", intWidth:=50)
        AddColumn("strExportToDatatrackPath", "Export to Datatrack Path")
        colTemplate = AddColumn("strReportTemplateID", "Badge Template", ColumnKind.Combo, intWidth:=60)
        AddColumn("strCompanyNameInReport", "Company Name in Report")
        AddColumn("strEmployerName", "Employer Name", bolInGrid:=False)
        AddColumn("strEmployerNameAddress", "Employer Name and Address", bolInGrid:=False)
        AddColumn("strEmployerEIN", "Employer EIN", bolInGrid:=False)
        AddColumn("strEmployerCity", "Employer City", bolInGrid:=False)
        AddColumn("strEmployerState", "Employer State", bolInGrid:=False)
        AddColumn("strEmployerZipCode", "Employer Zip Code", bolInGrid:=False)
    End Sub

    Protected Overrides Sub p_FillCombo()
        ' The combo lists each template's strDescription and stores its strID in
        ' strReportTemplateID.
        SetComboSource(colTemplate, objReportTemplate.getData(), "strDescription", "strID")
    End Sub

    Protected Overrides Function GetDataTable() As DataTable
        Return objCompanyName.GetDataTable()
    End Function

    Protected Overrides Function NewData() As Object
        Return New MsCompanyName.CompanyNameData
    End Function

    Protected Overrides Function InsertData(ByVal objData As Object) As Boolean
        ' A duplicate name is refused and nothing is inserted; returning False reports that the
        ' save did not happen.
        If objCompanyName.isDataExist(objData.strCompanyName, "CompanyName") Then
            Notification.ShowMessage("Company name already exist")
            Return False
        End If
        objCompanyName.Insert(objData)
        Return True
    End Function

    Protected Overrides Function UpdateData(ByVal objData As Object, ByVal strOldKey As String) As Boolean
        ' The duplicate check runs only when the name changes. Editing only the state of "North"
        ' keeps the name equal to strOldKey, so the row is not matched against itself.
        If objData.strCompanyName <> strOldKey AndAlso objCompanyName.isDataExist(objData.strCompanyName, "CompanyName") Then
            Notification.ShowMessage("Company name already exist")
            Return False
        End If
        ' The old name is passed so that the row can still be found after a rename.
        objCompanyName.Update(objData, strOldKey)
        Return True
    End Function

    Protected Overrides Function DeleteData(ByVal strKey As String) As Boolean
        ' Deletion is refused while any employee still refers to this company name, so no employee
        ' is left pointing at a removed company.
        If objCompanyName.isDataExistInEmployee(strKey) Then
            Notification.ShowMessage("Company name is still used by an employee")
            Return False
        End If
        objCompanyName.Delete(strKey)
        Return True
    End Function
End Class
