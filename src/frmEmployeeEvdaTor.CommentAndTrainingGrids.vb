' Handles the employee form's alien work-authorization checkbox, its training and comment grids,
' and W-4 printing. Training edits are checked by ValidateRow before RowUpdated saves them. A row
' with no list-source index is inserted; any other row is updated by ID after its stored values
' are read, so only changed fields reach the audit trail. The grid then reloads. The add buttons
' open a new row in the grid's inline edit form. The delete buttons ask for confirmation, delete
' the database record by ID, then drop the grid row. W-4 printing works out a working state and
' renders two reports with the same arguments.
Imports System.Data.SqlClient
Imports Microsoft.Reporting.WinForms
Imports Microsoft.Office.Interop

Imports BadgeEntry.ConfigurationConstant
Imports BadgeEntry.ComponentLibConstant
Imports BadgeEntry.GlobalFunction

Partial Public Class frmEmployeeEvdaTor
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Only the checked state does anything; unchecking leaves the other boxes and fields as they
    ''' are. The registration number box is set editable and later read-only, so it ends read-only,
    ''' while the permanent-resident number box also ends read-only. The resident-alien date box and
    ''' picker stay editable, and the other alien checkboxes are cleared but enabled.
    ''' </summary>
    Private Sub chkS1AlienAuthorizedToWork_CheckedChanged(sender As Object, e As EventArgs) Handles chkS1AlienAuthorizedToWork.CheckedChanged
        If chkS1AlienAuthorizedToWork.Checked = True Then
            chkS1USCitizen.Checked = False
            chkS1NonUSCitizen.Checked = False
            chkS1LawfullPermanentResident.Checked = False

            txtS1PermanentResidentALienNo.Text = String.Empty
            txtS1AlienRegistrationNumber.Text = String.Empty

            txtS1PermanentResidentALienNo.ReadOnly = True
            txtS1AlienRegistrationNumber.ReadOnly = False
            dtpS1ResidentAlien.Enabled = True

            dtpS1ResidentAlien.Text = String.Empty
            txtS1AlienRegistrationNumber.Text = String.Empty
            txtS1ResidentAlienDate.Text = String.Empty

            chkAlien1.Checked = False
            chkAlien2.Checked = False


            txtS1I94AdmissionNumber.Text = String.Empty
            txtS1ForeignPassportNumber.Text = String.Empty
            cmbS1CountryOfIssuance.Text = String.Empty

            txtS1AlienRegistrationNumber.ReadOnly = True
            txtS1ResidentAlienDate.ReadOnly = False
            dtpS1ResidentAlien.Enabled = True
            chkAlien1.Enabled = True
            chkAlien2.Enabled = True

            pnlAlien2.Enabled = False

            ' Selects the immigration status by a fixed position, so reordering the combo's items
            ' changes which status is chosen.
            cmbImigrationStatus.SelectedIndex = 4
        End If
    End Sub

    Private Sub gridViewEmployeeTraining_RowUpdated(sender As Object, e As DevExpress.XtraGrid.Views.Base.RowObjectEventArgs) Handles gridViewEmployeeTraining.RowUpdated
        ' Turns the row handle into a visible index and back into a controller row handle, which
        ' is then used for the list-source lookup below.
        Dim intRow As Integer = gridViewEmployeeTraining.GetVisibleIndex(e.RowHandle)
        Dim intControllerRow As Integer = gridViewEmployeeTraining.DataController.GetControllerRowHandle(intRow)

        Dim drvEmployeeTraining As DataRowView = TryCast(e.Row, DataRowView)
        Dim drEmployeeTraining As DataRow = drvEmployeeTraining.Row

        ' Nothing is saved while the form has no employee ID.
        If txtID.Text.Trim <> "" Then
            ' The code treats Integer.MinValue as a row that is not yet in the list source, so it
            ' inserts; any real index means an existing row, which is updated by its ID.
            If gridViewEmployeeTraining.DataController.GetListSourceRowIndex(intControllerRow) = Integer.MinValue _
            Then
                Dim objEmployeeTrainingNew As New MsEmployeeTraining.EmployeeTrainingData
                objEmployeeTrainingNew.EmployeeID = txtID.Text
                objEmployeeTrainingNew.dtmBeginDate = Convert.ToDateTime(drEmployeeTraining("dtmBeginDate"))
                objEmployeeTrainingNew.dtmExpiredDate = Convert.ToDateTime(drEmployeeTraining("dtmExpiredDate"))
                objEmployeeTrainingNew.TaskGroupID = drEmployeeTraining("TaskGroupID").ToString.Trim
                objEmployeeTrainingNew.TrainerID = drEmployeeTraining("TrainerID").ToString.Trim

                objEmployeeTraining.Insert(objEmployeeTrainingNew)

                Dim strTaskGroup As String = ""
                ' The task group and trainer names are looked up only so the audit entries can
                ' show a readable name next to the stored ID.
                strTaskGroup = objTrainingTaskGroup.getDatByID(objEmployeeTrainingNew.TaskGroupID).strTaskGroup

                Dim strTrainer As String = ""
                strTrainer = objTrainingTrainer.getDatByID(objEmployeeTrainingNew.TrainerID).strTrainer

                ' An insert writes one audit entry per field, each with an empty old value.
                InsertToAuditTrail("Insert", strFormName, "Employee Training", "Begin Date", "", objEmployeeTrainingNew.dtmBeginDate, txtEmployeeNo.Text, "")
                InsertToAuditTrail("Insert", strFormName, "Employee Training", "Expired Date", "", objEmployeeTrainingNew.dtmExpiredDate, txtEmployeeNo.Text, "")
                InsertToAuditTrail("Insert", strFormName, "Employee Training", "Task Group", "", objEmployeeTrainingNew.TaskGroupID, txtEmployeeNo.Text, strTaskGroup)
                InsertToAuditTrail("Insert", strFormName, "Employee Training", "Trainer", "", objEmployeeTrainingNew.TrainerID, txtEmployeeNo.Text, strTrainer)
            Else
                Dim objEmployeeTrainingNew As New MsEmployeeTraining.EmployeeTrainingData
                objEmployeeTrainingNew.ID = drEmployeeTraining("ID")
                Dim objEmployeeTrainingBefore As New MsEmployeeTraining.EmployeeTrainingData
                ' The stored record is read before Update runs, so the comparisons below see the
                ' old values.
                objEmployeeTrainingBefore = objEmployeeTraining.getDatByID(objEmployeeTrainingNew.ID)

                objEmployeeTrainingNew.EmployeeID = txtID.Text
                objEmployeeTrainingNew.dtmBeginDate = Convert.ToDateTime(drEmployeeTraining("dtmBeginDate"))
                objEmployeeTrainingNew.dtmExpiredDate = Convert.ToDateTime(drEmployeeTraining("dtmExpiredDate"))
                objEmployeeTrainingNew.TaskGroupID = drEmployeeTraining("TaskGroupID").ToString.Trim
                objEmployeeTrainingNew.TrainerID = drEmployeeTraining("TrainerID").ToString.Trim

                objEmployeeTraining.Update(objEmployeeTrainingNew)

                Dim strTaskGroup As String = ""
                strTaskGroup = objTrainingTaskGroup.getDatByID(objEmployeeTrainingNew.TaskGroupID).strTaskGroup

                Dim strTrainer As String = ""
                strTrainer = objTrainingTrainer.getDatByID(objEmployeeTrainingNew.TrainerID).strTrainer

                ' A field is logged only when it differs. For example, if only the trainer
                ' changes, exactly one "Update" entry is written, holding the old and new trainer
                ' IDs and the new trainer's name.
                If objEmployeeTrainingBefore.dtmBeginDate <> objEmployeeTrainingNew.dtmBeginDate Then InsertToAuditTrail("Update", strFormName, "Employee Training", "Begin Date", objEmployeeTrainingBefore.dtmBeginDate, objEmployeeTrainingNew.dtmBeginDate, txtEmployeeNo.Text, "")
                If objEmployeeTrainingBefore.dtmExpiredDate <> objEmployeeTrainingNew.dtmExpiredDate Then InsertToAuditTrail("Update", strFormName, "Employee Training", "Expired Date", objEmployeeTrainingBefore.dtmExpiredDate, objEmployeeTrainingNew.dtmExpiredDate, txtEmployeeNo.Text, "")
                If objEmployeeTrainingBefore.TaskGroupID <> objEmployeeTrainingNew.TaskGroupID Then InsertToAuditTrail("Update", strFormName, "Employee Training", "Task Group", objEmployeeTrainingBefore.TaskGroupID, objEmployeeTrainingNew.TaskGroupID, txtEmployeeNo.Text, strTaskGroup)
                If objEmployeeTrainingBefore.TrainerID <> objEmployeeTrainingNew.TrainerID Then InsertToAuditTrail("Update", strFormName, "Employee Training", "Trainer", objEmployeeTrainingBefore.TrainerID, objEmployeeTrainingNew.TrainerID, txtEmployeeNo.Text, strTrainer)
            End If

            ' Reloads the training grid from the data layer after either branch, so the grid shows
            ' the saved rows rather than the edited copies.
            LoadDataEmployeeTraining()
        End If
    End Sub

    Private Sub btnCommentAddNew_Click(sender As Object, e As EventArgs) Handles btnCommentAddNew.Click
        ' Starts a blank row and opens the inline edit form on it at once.
        gridViewEmployeeComment.AddNewRow()
        gridViewEmployeeComment.ShowInplaceEditForm()
    End Sub

    Private Sub btnCommentDelete_Click(sender As Object, e As EventArgs) Handles btnCommentDelete.Click
        ' The cast yields Nothing when no row is focused, and the method then exits without
        ' asking.
        Dim drvComment As DataRowView = CType(gridViewEmployeeComment.GetFocusedRow(), DataRowView)
        If drvComment Is Nothing Then Exit Sub

        Dim answer As String
        answer = MessageBox.Show("Do you want to delete this comment ?", "ADS", MessageBoxButtons.YesNo)

        If answer = vbYes Then
            ' The database record is deleted before the grid row. Unlike the training delete, this
            ' one also refreshes the grid afterwards.
            objEmployeeComment.Delete(drvComment("ID"))
            gridViewEmployeeComment.DeleteRow(gridViewEmployeeComment.FocusedRowHandle)

            frmMainMenu.ShowTooltip("Data has been deleted successfully")
            p_RefreshDataGrid()
        End If
    End Sub

    Private Sub btnTrainingAddNew_Click(sender As Object, e As EventArgs) Handles btnTrainingAdd.Click
        gridViewEmployeeTraining.AddNewRow()
        gridViewEmployeeTraining.ShowInplaceEditForm()
    End Sub

    Private Sub btnTrainingDelete_Click(sender As Object, e As EventArgs) Handles btnTrainingDelete.Click
        Dim drvTraining As DataRowView = CType(gridViewEmployeeTraining.GetFocusedRow(), DataRowView)
        If drvTraining Is Nothing Then Exit Sub

        Dim answer As String
        answer = MessageBox.Show("Do you want to delete this training ?", "ADS", MessageBoxButtons.YesNo)

        If answer = vbYes Then
            ' Deletes by the row's ID and then removes the focused grid row; the grid is not
            ' reloaded here.
            objEmployeeTraining.Delete(drvTraining("ID"))
            gridViewEmployeeTraining.DeleteRow(gridViewEmployeeTraining.FocusedRowHandle)

            frmMainMenu.ShowTooltip("Data has been deleted successfully")
        End If
    End Sub

    ''' <summary>
    ''' All four required fields are checked, not just the first missing one, so every empty field
    ''' is flagged at once. Any empty one marks the row invalid, and the row is then not committed.
    ''' </summary>
    Private Sub gridViewEmployeeTraining_ValidateRow(sender As Object, e As DevExpress.XtraGrid.Views.Base.ValidateRowEventArgs) Handles gridViewEmployeeTraining.ValidateRow
        Dim view As DevExpress.XtraGrid.Views.Grid.GridView = CType(sender, DevExpress.XtraGrid.Views.Grid.GridView)
        Dim column1 As DevExpress.XtraGrid.Columns.GridColumn = view.Columns("TaskGroupID")
        Dim column2 As DevExpress.XtraGrid.Columns.GridColumn = view.Columns("TrainerID")
        Dim column3 As DevExpress.XtraGrid.Columns.GridColumn = view.Columns("dtmBeginDate")
        Dim column4 As DevExpress.XtraGrid.Columns.GridColumn = view.Columns("dtmExpiredDate")

        If IsDBNull(view.GetRowCellValue(e.RowHandle, column1)) Then
            e.Valid = False
            view.SetColumnError(column1, "You should select the task group!")
        End If

        If IsDBNull(view.GetRowCellValue(e.RowHandle, column2)) Then
            e.Valid = False
            view.SetColumnError(column2, "You should select the trainer!")
        End If

        If IsDBNull(view.GetRowCellValue(e.RowHandle, column3)) Then
            e.Valid = False
            view.SetColumnError(column3, "You should select the begin date!")
        End If

        If IsDBNull(view.GetRowCellValue(e.RowHandle, column4)) Then
            e.Valid = False
            view.SetColumnError(column4, "You should select the expired date!")
        End If
    End Sub

    Private Sub gridViewEmployeeTraining_InvalidRowException(sender As Object, e As DevExpress.XtraGrid.Views.Base.InvalidRowExceptionEventArgs) Handles gridViewEmployeeTraining.InvalidRowException
        ' NoAction stops the grid's default error dialog, so the column error markers set in
        ' ValidateRow are the user's only feedback.
        e.ExceptionMode = DevExpress.XtraEditors.Controls.ExceptionMode.NoAction
    End Sub

    Private Sub btnPrintW4_Click(sender As Object, e As EventArgs) Handles btnPrintW4.Click
        Dim objDataCompany As MsEmployees.EmployeesData
        objDataCompany = objEmployee.getDatByID(txtID.Text)

        ' Builds the name as "Last, First Middle". With an empty middle name, a trailing space is
        ' left in.
        Dim strEmployeeName As String = objDataCompany.LastName & ", " & objDataCompany.FirstName & " " & objDataCompany.MiddleName
        Dim strWorkingState As String = String.Empty
        strWorkingState = objFormW4.getDatByID(txtID.Text).WorkingState

        ' The company's state replaces the W-4 working state unless it is blank or the "-Select-"
        ' placeholder. For example, if the W-4 holds state A and the company holds state B, B is
        ' used; if the company shows "-Select-", A is kept. If no company record is found, A is
        ' kept too.
        objCompanyNameData = objCompanyName.getDatByID(objDataCompany.strCompanyName)
        If objCompanyNameData IsNot Nothing Then
            If objCompanyNameData.strState <> "" And objCompanyNameData.strState <> "-Select-" Then
                strWorkingState = objCompanyNameData.strState
            End If
        End If

        ' Both reports get the same employee ID, number, name and resolved state.
        RenderReportW4New(objDataCompany.ID, objDataCompany.EmployeeNo, strEmployeeName, strWorkingState)
        RenderReportW4State(objDataCompany.ID, objDataCompany.EmployeeNo, strEmployeeName, strWorkingState)
    End Sub
End Class
