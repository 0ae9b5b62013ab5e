''' <summary>
''' The W-4 of one employee (FormW4, one row per employee made with the employee): pick the
''' employee in the list, fill the W-4 values, Save. Name, address and SSN are the employee's and
''' are only shown.
''' </summary>
Public Class frmFormW4
    Inherits frmMasterData

    ''' <summary>
    ''' objEmployee supplies the list of employees shown in the grid, and objFormW4 reads and writes
    ''' the W-4 row of the employee picked there.
    ''' </summary>
    Private objEmployee As New MsEmployees.Employees
    Private objFormW4 As New MsFormW4.FormW4
    ''' <summary>
    ''' The column is kept in a field so that p_FillCombo can fill its choices after the constructor
    ''' has created it.
    ''' </summary>
    Private colMaritalStatus As MasterColumn

    Public Sub New()
        MyBase.New()
        Me.Text = "Form W4"
        strFormName = "FormW4"
        strAuditForm = "Form W4"
        strKeyField = "ID"
        ' New and Delete are switched off, so this form overrides neither InsertData nor
        ' DeleteData and only edits existing W-4 rows.
        bolAllowNew = False
        bolAllowDelete = False
        ' These five grid columns come from the employee list of GetDataTable. Every column added
        ' with bolInGrid False below is left out of the grid.
        AddGridColumn("EmployeeNo", "Employee No", 80)
        AddGridColumn("BadgeNo", "Badge No", 70)
        AddGridColumn("FirstName", "First Name", 100)
        AddGridColumn("MiddleName", "Middle Name", 80)
        AddGridColumn("LastName", "Last Name", 100)
        AddColumn("FirstName", "First Name", bolReadOnly:=True, bolInGrid:=False)
        AddColumn("LastName", "Last Name", bolReadOnly:=True, bolInGrid:=False)
        AddColumn("SocialSecurityNo", "Social Security No", bolReadOnly:=True, bolInGrid:=False)
        colMaritalStatus = AddColumn("MaritalStatus", "Marital Status", ColumnKind.Combo, bolInGrid:=False)
        AddColumn("LastNameDifferent", "Last Name Different", bolInGrid:=False)
        AddColumn("TotalNumberAllowance", "Total Allowances", bolInGrid:=False)
        AddColumn("AdditionalAmount", "Additional Amount", bolInGrid:=False)
        AddColumn("Exemption", "Exempt", bolInGrid:=False)
        AddColumn("strDependentsNumberChildren", "Dependents: Children", bolInGrid:=False)
        AddColumn("strDependentsOther", "Dependents: Other", bolInGrid:=False)
        AddColumn("strOtherIncome", "Other Income", bolInGrid:=False)
        AddColumn("strDeduction", "Deductions", bolInGrid:=False)
        AddColumn("strExtraWithholding", "Extra Withholding", bolInGrid:=False)
        AddColumn("WorkingState", "Working State", bolInGrid:=False)
        AddColumn("EmployeeSignatureDate", "Signature Date", ColumnKind.DateValue, bolInGrid:=False)
        AddColumn("EmployeeNameAndAddress", "Employer Name and Address", bolInGrid:=False)
        AddColumn("EmployeeOfficeCode", "Office Code", bolInGrid:=False)
        AddColumn("EIN", "Employer EIN", bolInGrid:=False)
    End Sub

    Protected Overrides Sub p_FillCombo()
        ' The three marital status choices are fixed here in code and are not read from a table.
        SetComboList(colMaritalStatus, "1|Single", "2|Married", "3|Married, withhold at Single rate")
    End Sub

    Protected Overrides Function GetDataTable() As DataTable
        Return objEmployee.GetEmployeeTableForCombo()
    End Function

    Protected Overrides Function GetData(ByVal strKey As String) As Object
        ' The key of the employee picked in the grid is also the lookup for the W-4 row, so the
        ' form relies on both sharing one ID.
        Return objFormW4.getDatByID(strKey)
    End Function

    Protected Overrides Function UpdateData(ByVal objData As Object, ByVal strOldKey As String) As Boolean
        ' The result of Update is not checked. The save counts as done whenever Update returns
        ' without throwing.
        objFormW4.Update(objData)
        Return True
    End Function
End Class
