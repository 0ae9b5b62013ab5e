''' <summary>
''' Incomplete-data list (frmReportEmployeeDataIncomplete): one line per missing field of an
''' employee (dtEmployeeDataIncomplete) under the date range the caller sets in prmDate.
''' </summary>
Public Class xrEmployeeIncompleteData
    Inherits xrListReport

    Public Sub New()
        MyBase.New("Employee Incomplete Data", False, 20.0!)
        Me.DataMember = "dtEmployeeDataIncomplete"
        AddParameterLine("prmDate")
        AddColumn("Employee No", "EmployeeNo", 90)
        AddColumn("Badge No", "BadgeNo", 80)
        AddColumn("Name", "FullName", 200)
        AddColumn("Company", "CompanyName", 170)
        AddColumn("Missing Data", "FieldName", 210)
    End Sub

End Class
