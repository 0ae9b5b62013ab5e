''' <summary>
''' New-hire list (frmReportNewHire): one line per employee of dtDailyNewHire under the date range
''' (prmDate) and the new-hire choice (prmNewHire) the caller sets.
''' </summary>
Public Class xrNewHire
    Inherits xrListReport

    Public Sub New()
        MyBase.New("New Hire Report", True, 20.0!)
        Me.DataMember = "dtDailyNewHire"
        AddParameterLine("prmDate")
        AddParameterLine("prmNewHire")
        AddColumn("Employee No", "EmployeeNo", 80)
        AddColumn("Name", "strEmployeeName", 170)
        AddColumn("Hired", "strHire", 60)
        AddColumn("Born", "strBOD", 60)
        AddColumn("Gender", "strGender", 60)
        AddColumn("Marital Status", "strMaritalStatus", 100)
        AddColumn("Address", "strAddress", 230)
        AddColumn("Job", "strJob", 100)
        AddColumn("Dependents", "strDependents", 70)
        AddColumn("H-2A", "strH2A", 50)
    End Sub

End Class
