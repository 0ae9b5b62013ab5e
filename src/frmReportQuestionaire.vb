' Windows form that prints an employee questionnaire report in English or Spanish. On Load,
' CheckAuthorize decides whether the form stays open. The employee drop-down fills its grid with
' the employee table; picking a row fills the employee and badge number boxes. Print loads the
' report table for the trimmed employee ID text into the report form for the chosen language and
' shows it. Errors in print and the drop-down go to a modal exception dialog.
Imports GARVOVAN
Imports GARVOVAN.ComponentLib
Imports BadgeEntry.MsGroupAccess
Public Class frmReportQuestionaire

    Dim objEmployee As New MsEmployees.Employees
    Dim objQuestionaire As New MsQuestionaire.Questionaire
    Dim objGroupAccess As New GroupAccess
    Dim objGroupAccessData As New GroupAccessData
    Const strFormName As String = "ReportQuestionaire"

    Private Sub frmReportQuestionaire_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        If CheckAuthorize() = False Then
            Notification.ShowMessage("You do not have authorize to access this form!")
            ' The close is queued with BeginInvoke so it runs after Load has returned.
            Me.BeginInvoke(New MethodInvoker(AddressOf Me.Close))
            Exit Sub
        End If

    End Sub

    Private Function CheckAuthorize() As Boolean
        If frmMainMenu.GetProfileID = "1" Then 'Super User
            Return True
        End If
        ' Looks up the rights of the user's group for this form name within the user's module.
        objGroupAccessData = objGroupAccess.getDatByID(frmMainMenu.GetUserGroupID, strFormName, frmMainMenu.GetUserModuleID)
        ' A group row without view rights denies access; any other group row allows it.
        If objGroupAccessData.strView = False Then
            Return False
        End If

        Return True
    End Function

    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        Try
            If rdBtnEnglish.Checked Then
                ' The report's data table is set before Show, so the report form has its data when
                ' it opens.
                frmRptQuestionaireEnglish.dtReport = objQuestionaire.GetDataTableForReport(txtEmployeeID.Text.Trim)
                frmRptQuestionaireEnglish.Show()
            Else
                frmRptQuestionaireSpanish.dtReport = objQuestionaire.GetDataTableForReport(txtEmployeeID.Text.Trim)
                frmRptQuestionaireSpanish.Show()
            End If

        Catch ex As Exception
            p_ShowEx(ex)
            Exit Sub
        End Try
    End Sub

    Private Sub p_ShowEx(ByVal objEx As Exception)
        ' The dialog is modal, so Dispose runs only after the user closes it.
        Dim sForm As New ComponentLib.frmExceptionHandlerMsgBox(objEx)
        sForm.ShowDialog()
        sForm.Dispose()
    End Sub

    Private Sub ddBtnBadgeID_BeforeClick(ByVal sender As ComponentLib.DropDownTableButton, ByVal e As System.EventArgs)
        Try
            sender.ParentForm = Me
            sender.MainForm = "frmReportQuestionaire"
            sender.ColumnName = "Badge #,Emp #, Badge #,First Name, Middle Name, Last Name, Address, Email, Phone No"
            sender.ColumnName = "Emp ID,Emp #,Badge #, First Name, Middle Name, Last Name, Address, Email, Phone No"
            ' There are nine widths, one for each column name, in the same order.
            sender.ColumnSize = "70,100,100,100,100,100,250,100,100"
            sender.DataSource = objEmployee.GetEmployeeTableForCombo
        Catch ex As Exception
        End Try
    End Sub

    Private Sub rdBtnEnglish_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdBtnEnglish.CheckedChanged
        ' Checking English unchecks Spanish. Spanish's handler then sets English to True, which it
        ' already is, so the pair stops there.
        rdBtnSpanish.Checked = Not rdBtnEnglish.Checked
    End Sub

    Private Sub rdBtnSpanish_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdBtnSpanish.CheckedChanged
        rdBtnEnglish.Checked = Not rdBtnSpanish.Checked
    End Sub

    Private Sub ddBtnEmployeeID_BeforeClick(ByVal sender As ComponentLib.DropDownTableButton, ByVal e As System.EventArgs) Handles ddBtnEmployeeID.BeforeClick
        Try
            sender.ParentForm = Me
            sender.MainForm = "frmReportQuestionaire"
            sender.ColumnName = "Emp ID,Emp #,Badge #, First Name, Middle Name, Last Name, Address, Email, Phone No"
            sender.ColumnSize = "70,100,100,100,100,100,250,100,100"
            sender.DataGridSize = New System.Drawing.Size(350, 200)
            sender.DataSource = objEmployee.GetEmployeeTableForCombo
        Catch ex As Exception
            p_ShowEx(ex)
        End Try
    End Sub

    Private Sub ddBtnEmployeeID_OnSelected(ByVal sender As ComponentLib.DropDownTableButton, ByVal e As ComponentLib.DropDownTableEventArgs) Handles ddBtnEmployeeID.OnSelected
        ' Column 0 holds the Emp ID, the first name in ColumnName.
        Dim sID As String = e.DataRow.Item(0).ToString.Trim

        ' An ID not found in the EmployeeID column clears both boxes and returns without loading
        ' any data.
        If objEmployee.isDatExist(sID, "EmployeeID") = False Then
            txtEmployeeNo.Text = String.Empty
            txtBadgeNo.Text = String.Empty
            Exit Sub
        End If

        Dim objData As New MsEmployees.EmployeesData
        objData = objEmployee.getDatByID(sID)

        txtEmployeeNo.Text = objData.EmployeeNo
        txtBadgeNo.Text = objData.BadgeNo
    End Sub
End Class
