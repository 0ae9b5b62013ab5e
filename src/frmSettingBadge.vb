''' <summary>
''' The badge layout of each company: MsCompanyName.strReportTemplateID, chosen from the layouts in
''' MsTemplateReport. Companies are added in frmCompanyName.
''' </summary>
Public Class frmSettingBadge
    Inherits frmMasterData

    ''' <summary>
    ''' A single data object supplies the grid rows and writes the chosen template back.
    ''' </summary>
    Private objCompanyName As New MsCompanyName.CompanyName
    Private objReportTemplate As New MsReportTemplate.ReportTemplate
    Private colTemplate As MasterColumn

    Public Sub New()
        MyBase.New()
        Me.Text = "Setting Badge"
        strFormName = "SettingBadge"
        strAuditForm = "Setting Badge"
        strKeyField = "strCompanyName"
        ' Rows come from the company list, so new and delete are turned off and this form
        ' overrides only the update path.
        bolAllowNew = False
        bolAllowDelete = False
        AddColumn("strCompanyName", "Company Name", bolReadOnly:=True, intWidth:=200)
        colTemplate = AddColumn("strReportTemplateID", "Badge Template", ColumnKind.Combo, intWidth:=100)
    End Sub

    Protected Overrides Sub p_FillCombo()
        ' The combo shows each template's strDescription and stores its strID, so
        ' strReportTemplateID holds a template strID.
        SetComboSource(colTemplate, objReportTemplate.getData(), "strDescription", "strID")
    End Sub

    Protected Overrides Function GetDataTable() As DataTable
        Return objCompanyName.GetDataTable()
    End Function

    Protected Overrides Function NewData() As Object
        Return New MsCompanyName.CompanyNameData
    End Function

    Protected Overrides Function UpdateData(ByVal objData As Object, ByVal strOldKey As String) As Boolean
        ' Only the template ID is written, keyed by strOldKey. The company name is read-only, so
        ' the old key is the current name. objData is typed Object, so its member is reached by
        ' late binding.
        objCompanyName.UpdateReportID(strOldKey, objData.strReportTemplateID)
        Return True
    End Function
End Class
