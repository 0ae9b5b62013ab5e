' Shows questionnaire answers in a grid with an added checkbox column and writes each checked row
' back as an answer record. On load the user's access is checked first; without it the form
' closes, otherwise the grid is filled with a default item and column and then styled. Search
' replaces the grid's table with rows for the typed item and column, all checked, while the
' default load and Clear leave every row unchecked. Select, deselect and export all work on the
' DataTable bound to the grid, so they expect a search or refresh to have run.
Imports GARVOVAN.ComponentLib

Public Class frmFixedQuestionaireAnswer
    Dim objQuestionaire As New MsQuestionaire.Questionaire
    Dim objQuestionaire2 As New MsQuestionaire.Questionaire
    Dim objQuestionaireData As New MsQuestionaire.QuestionaireAnswerData
    Dim objGroupAccess As New MsGroupAccess.GroupAccess
    Dim objGroupAccessData As New MsGroupAccess.GroupAccessData
    ''' <summary>
    ''' Used as the form key when group access rights are looked up.
    ''' </summary>
    Private Const strFormName As String = "ExportToFamous"
    Dim objCompanyInformation As New MsCompanyInformation.CompanyInformation
    Dim objCompanyInformationData As New MsCompanyInformation.CompanyInformationData
#Region "Event"
    Private Sub Form1_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        If Not CheckAuthorize() Then
            Notification.ShowMessage("You do not have authorize to access this form!")
            ' Close is posted to run after Load returns, so the form is not closed while its own
            ' load event is still running.
            BeginInvoke(New MethodInvoker(AddressOf Close))
            Exit Sub
        Else
            p_RefreshDataGrid()
            p_DGridCustomize()
        End If
    End Sub

    Private Sub p_ShowEx(ByVal objEx As Exception)
        Dim objMsgBox As New frmExceptionHandlerMsgBox(objEx)
        objMsgBox.ShowDialog()
        objMsgBox.Dispose()
    End Sub

    Private Sub btnSelectAll_Click(sender As Object, e As System.EventArgs) Handles btnSelectAll.Click
        Dim dtbData As New DataTable
        dtbData = DirectCast(dtgHeader.DataSource, DataTable)
        For Each row As DataRow In dtbData.Rows
            row("bolSelect") = True
        Next
        dtgHeader.DataSource = dtbData
    End Sub

    Private Sub btnDeselectAll_Click(sender As Object, e As System.EventArgs) Handles btnDeselectAll.Click
        Dim dtbData As New DataTable
        dtbData = DirectCast(dtgHeader.DataSource, DataTable)
        For Each row As DataRow In dtbData.Rows
            row("bolSelect") = False
        Next
        dtgHeader.DataSource = dtbData
    End Sub

    Private Sub btnExport_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnExport.Click
        Try
            ExportToFamousSoftware()
        Catch ex As Exception
            p_ShowEx(ex)
        End Try
    End Sub

    Private Sub btnSearch_Click(sender As Object, e As EventArgs) Handles btnSearch.Click
        Dim dtbData As New DataTable
        ' GetAnswer must return a table without a bolSelect column, because adding a column whose
        ' name already exists throws a DuplicateNameException.
        dtbData = objQuestionaire.GetAnswer(txtSearchItemID.Text.Trim(), txtSearchColumn.Text.Trim())
        dtbData.Columns.Add(New DataColumn("bolSelect", GetType(Boolean)))
        For Each row As DataRow In dtbData.Rows
            row("bolSelect") = True
        Next
        dtgHeader.DataSource = dtbData
    End Sub

    Private Sub btnClear_Click(sender As Object, e As EventArgs) Handles btnClear.Click
        txtSearchColumn.Text = String.Empty
        txtSearchItemID.Text = String.Empty
        ' Clearing the boxes reloads the default item and column rather than leaving the grid
        ' empty, and resets every selection to unchecked.
        p_RefreshDataGrid()
    End Sub
#End Region

#Region "Methods"
    Private Sub p_RefreshDataGrid()
        Dim dtbData As New DataTable
        dtbData = objQuestionaire.GetAnswer("ITEM001", "BadgeNo")
        dtbData.Columns.Add(New DataColumn("bolSelect", GetType(Boolean)))
        For Each row As DataRow In dtbData.Rows
            row("bolSelect") = False
        Next
        dtgHeader.DataSource = dtbData
    End Sub

    Private Sub p_DGridCustomize()
        Dim CS As ArrayList = dtgHeader.DataGridColumnStyles
        ' The first argument names the DataTable column each style binds to; bolSelect gets a
        ' checkbox style so rows can be ticked.
        CS.Add(dtgHeader.DataGridColumnStyle("BadgeID", "Badge #", 100, "", True, HorizontalAlignment.Left, EnhancedDataGrid.GridFieldType.TextBox, Nothing, Nothing, "", Nothing))
        CS.Add(dtgHeader.DataGridColumnStyle("ItemID", "Item ID", 80, "", True, HorizontalAlignment.Left, EnhancedDataGrid.GridFieldType.TextBox, Nothing, Nothing, "", Nothing))
        CS.Add(dtgHeader.DataGridColumnStyle("Answer", "Answer", 100, "", True, HorizontalAlignment.Left, EnhancedDataGrid.GridFieldType.TextBox, Nothing, Nothing, "", Nothing))
        CS.Add(dtgHeader.DataGridColumnStyle("strColumn", "Column", 100, "", True, HorizontalAlignment.Left, EnhancedDataGrid.GridFieldType.TextBox, Nothing, Nothing, "", Nothing))
        CS.Add(dtgHeader.DataGridColumnStyle("bolSelect", "Select", 50, "", False, HorizontalAlignment.Left, EnhancedDataGrid.GridFieldType.CheckBox, Nothing, Nothing, "", Nothing))

        dtgHeader.ApplyColumnStyleSetting(CS)
    End Sub

    Private Function CheckAuthorize() As Boolean
        ' Profile ID "1" skips the group lookup and is always allowed in.
        If frmMainMenu.GetProfileID = "1" Then
            Return True
        End If
        ' Rights are found by user group, this form's key and module; only the view flag decides
        ' access.
        objGroupAccessData = objGroupAccess.getDatByID(frmMainMenu.GetUserGroupID, strFormName, frmMainMenu.GetUserModuleID)
        If Not objGroupAccessData.strView Then
            Return False
        Else
            Return True
        End If
    End Function

    Private Sub ExportToFamousSoftware()
        Try
            Dim Dtbl As DataTable = DirectCast(dtgHeader.DataSource, DataTable)
            Dim intRow As Integer = 0

            Dim dtView As New DataView(Dtbl)
            ' Counting the checked rows first lets the progress bar's maximum match the loop
            ' below: with 5 rows of which 2 are checked, Maximum is 2 and the bar is incremented
            ' twice, once per update.
            dtView.RowFilter = "bolSelect='True'"
            intRow = dtView.Count

            ' With no checked rows nothing is updated and no message is shown.
            If intRow > 0 Then
                ProgressBar1.Maximum = intRow
                ProgressBar1.Value = 0
                ProgressBar1.Visible = True
                For Each row As DataRow In Dtbl.Rows
                    If row("bolSelect") = True Then
                        ProgressBar1.Increment(1)
                        ' A new data object per row keeps one row's values from carrying into the
                        ' next update; each value is trimmed before it is sent.
                        Dim objQuestionaireAnswer As New MsQuestionaire.QuestionaireAnswerData
                        objQuestionaireAnswer.BadgeID = row("BadgeID").ToString.Trim
                        objQuestionaireAnswer.ItemID = row("ItemID").ToString.Trim
                        objQuestionaireAnswer.Answer = row("strColumn").ToString.Trim
                        objQuestionaire2.UpdateQuestionaireAnswer(objQuestionaireAnswer)
                    End If
                Next
                ProgressBar1.Visible = False
                Notification.ShowMessage("DONE!")
            End If
        Catch ex As Exception
            ' Errors are handled here, so the catch in the export button handler is reached only
            ' if this handler itself throws.
            p_ShowEx(ex)
        End Try
    End Sub
#End Region

End Class
