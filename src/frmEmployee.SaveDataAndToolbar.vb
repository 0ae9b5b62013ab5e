' Moves employee details between the form's edit controls and objEmployeeData, checks the required
' and duplicate badge and employee numbers, and runs the record commands from both the toolbar and
' the menu. Toolbar buttons are routed by their text, and the menu items call the same p_Btn
' handlers. p_ActiveEditButton switches to browse mode and p_NonActiveEditButton to edit mode,
' while bolEdit tells Save whether to update or insert. A save validates, fills objEmployeeData,
' stores it, writes it into the grid's current row, reloads the controls from that row and returns
' to browse mode. The photo and signature files are copied into an "Employee Image" folder beside
' the running assembly, and only that relative path is stored.
Imports GARVOVAN.ComponentLib

Partial Public Class frmEmployee
    Inherits System.Windows.Forms.Form

#Region "Privat Method"
    ''' <summary>
    ''' Copies every edit control into the shared objEmployeeData. ID is reset to 0 here;
    ''' p_BtnSaveClick sets it from txtID only for an update and afterwards reads objEmployeeData.ID
    ''' back into txtID.
    ''' </summary>
    Private Sub p_UIToData()
        objEmployeeData.ID = 0
        objEmployeeData.BadgeNo = txtBadgeNo.Text
        objEmployeeData.EmployeeNo = txtEmployeeNo.Text
        objEmployeeData.FirstName = txtFirstName.Text
        objEmployeeData.MiddleName = txtMiddleName.Text
        objEmployeeData.LastName = txtLastName.Text
        objEmployeeData.SecondLastName = txtSecondLastName.Text

        objEmployeeData.strCustomField1 = txtCustomField1.Text.Trim
        objEmployeeData.strCustomField2 = txtCustomField2.Text.Trim
        objEmployeeData.strCustomField3 = txtCustomField3.Text.Trim
        objEmployeeData.strCustomField4 = txtCustomField4.Text.Trim
        objEmployeeData.strCustomField5 = txtCustomField5.Text.Trim

        objEmployeeData.strCustomFieldValue1 = txtCustomFieldValue1.Text.Trim
        objEmployeeData.strCustomFieldValue2 = txtCustomFieldValue2.Text.Trim
        objEmployeeData.strCustomFieldValue3 = txtCustomFieldValue3.Text.Trim
        objEmployeeData.strCustomFieldValue4 = txtCustomFieldValue4.Text.Trim
        objEmployeeData.strCustomFieldValue5 = txtCustomFieldValue5.Text.Trim
        objEmployeeData.strCrew = txtCrew.Text.Trim

        If imgEmployee.ImageLocation <> "" Then
            ' CodeBase is a file URI, so the folder name comes back with a "file:" prefix. That
            ' prefix is stripped below for the copy target.
            Dim strReportPath As String = System.IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly().CodeBase)
            Dim strFilePath As String = imgEmployee.ImageLocation.Trim
            Dim intLastIndex As Integer = strFilePath.LastIndexOfAny({"\"c, "/"c})
            Dim intLengthPath As Integer = strFilePath.Length
            ' Keeps only the text after the last backslash or slash, e.g. "C:\Pics\ann.jpg" gives
            ' "ann.jpg". With neither the index is -1, so the whole string is kept.
            Dim strImgFileName As String = strFilePath.Substring(intLastIndex + 1, intLengthPath - intLastIndex - 1)
            strImgFileName = strImgFileName.Replace("Employee Image/", "")
            ' The relative path "Employee Image\name" is what gets stored, so it can be resolved
            ' against the program folder wherever it runs.
            Dim strImgLoc As String = "Employee Image" & "\" & strImgFileName

            Dim strRptPathValidation As String = strReportPath.Replace("file:\", "").Replace("file:", "")

            ' A folder with no drive colon that doesn't start with "/" gets "\\" put in front so
            ' it is used as a network share, e.g. "server\share\app" becomes "\\server\share\app".
            If strRptPathValidation.Contains(":") = False And Not strRptPathValidation.StartsWith("/") Then
                strRptPathValidation = "\\" & strRptPathValidation
            End If

            Dim strCopyImgLocation As String = strRptPathValidation & "\" & strImgLoc

            ' The copy only happens when no file of that name is there yet. A new picture that has
            ' the same file name as an earlier one leaves the earlier file in place.
            If System.IO.File.Exists(strCopyImgLocation) = False Then
                System.IO.File.Copy(imgEmployee.ImageLocation, strCopyImgLocation, True)
            End If

            objEmployeeData.EmployeeImage = strImgLoc
            ' The report path joins the unstripped CodeBase folder, so it still carries the
            ' "file:" prefix, unlike the copy target.
            objEmployeeData.EmployeeImageReport = strReportPath & "\" & strImgLoc
        Else
            objEmployeeData.EmployeeImage = String.Empty
            objEmployeeData.EmployeeImageReport = String.Empty
        End If

        ' Dashes are dropped before storing, e.g. "123-45-6789" is stored as "123456789".
        objEmployeeData.SocialSecurityNo = txtSocialSecurityNo.Text.Trim.Replace("-", "")
        objEmployeeData.Address = txtAddress.Text
        objEmployeeData.City = txtCity.Text

        ' The "-Select-" placeholder or a blank box stores an empty state. Otherwise the combo's
        ' bound SelectedValue is stored, not its shown text.
        If cmbState.Text.Trim = "-Select-" Or cmbState.Text.Trim = "" Then
            objEmployeeData.State = String.Empty
        Else
            objEmployeeData.State = cmbState.SelectedValue
        End If

        objEmployeeData.PostalCode = txtPostalCode.Text

        ' Dashes are stripped as for the social security number, e.g. "555-123-4567" becomes
        ' "5551234567".
        objEmployeeData.PhoneNo = txtPhoneNo.Text.Trim.Replace("-", "")
        objEmployeeData.Email = txtEmail.Text

        ' The placeholder "-Select-" is stored as an empty string and any other text is stored as
        ' shown.
        objEmployeeData.OverTheAge18 = IIf(cmbOverTheAge.Text = "-Select-", "", cmbOverTheAge.Text)
        objEmployeeData.ImigrationStatus = IIf(cmbImigrationStatus.Text = "-Select-", "", cmbImigrationStatus.Text)

        ' Replaces the text just assigned with a code: "US Citizen" gives "1" and "Alien
        ' Authorized to Work" gives "4". The placeholder and any unlisted text give "0".
        Select Case cmbImigrationStatus.Text.Trim
            Case "US Citizen"
                objEmployeeData.ImigrationStatus = "1"

            Case "Non US Citizen"
                objEmployeeData.ImigrationStatus = "2"

            Case "A Lawful Permanent Resident"
                objEmployeeData.ImigrationStatus = "3"

            Case "Alien Authorized to Work"
                objEmployeeData.ImigrationStatus = "4"

            Case Else
                objEmployeeData.ImigrationStatus = "0"

        End Select


        ' Position takes the combo's bound value, with no placeholder check as done for State.
        objEmployeeData.Position = cmbPosition.SelectedValue
        objEmployeeData.Note = txtNote.Text
        ' "F" is stored whenever the M button is not checked, including when neither button is
        ' checked.
        objEmployeeData.Gender = IIf(rbGenderM.Checked = True, "M", "F")
        objEmployeeData.MaidenName = txtMaidenName.Text.Trim
        objEmployeeData.dtmBOD = dtmBOD.Value.Date
        ' This picker value is kept only for updates, because an insert overwrites it with today's
        ' date in p_BtnSaveClick.
        objEmployeeData.dtmCreatedDate = dtmCreatedDate.Value.Date
        objEmployeeData.LastUpdateTime = txtLastUpdateTime.Text.Trim

        ' Follows the same path handling as the employee photo above. The difference is that the
        ' copy here also needs the source file to exist, while the stored paths are set either
        ' way.
        If imgSignature.ImageLocation <> "" Then
            Dim strReportPath As String = System.IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly().CodeBase)
            Dim strFilePath As String = imgSignature.ImageLocation.Trim
            Dim intLastIndex As Integer = strFilePath.LastIndexOfAny({"\"c, "/"c})
            Dim intLengthPath As Integer = strFilePath.Length
            Dim strImgFileName As String = strFilePath.Substring(intLastIndex + 1, intLengthPath - intLastIndex - 1)
            strImgFileName = strImgFileName.Replace("Employee Image/", "")
            Dim strImgLoc As String = "Employee Image" & "\" & strImgFileName

            Dim strRptPathValidation As String = strReportPath.Replace("file:\", "").Replace("file:", "")

            If strRptPathValidation.Contains(":") = False And Not strRptPathValidation.StartsWith("/") Then
                strRptPathValidation = "\\" & strRptPathValidation
            End If

            Dim strCopyImgLocation As String = strRptPathValidation & "\" & strImgLoc

            If System.IO.File.Exists(strCopyImgLocation) = False Then
                If System.IO.File.Exists(imgSignature.ImageLocation) Then
                    System.IO.File.Copy(imgSignature.ImageLocation, strCopyImgLocation, True)
                End If
            End If

            objEmployeeData.EmployeeSignature = strImgLoc
            objEmployeeData.EmployeeSignatureReport = strReportPath & "\" & strImgLoc
        Else
            objEmployeeData.EmployeeSignature = String.Empty
            objEmployeeData.EmployeeSignatureReport = String.Empty
        End If


        objEmployeeData.TandemElement = txtTandemElement.Text.Trim

        ' Only the exact text "Yes" stores "1". A blank or any other choice stores "0".
        If cmbH2A.Text = "Yes" Then
            objEmployeeData.H2A = "1"
        Else
            objEmployeeData.H2A = "0"
        End If

        objEmployeeData.DateHire = dtmDateHire.Value.Date
        objEmployeeData.strPDFFileName = txtPDFFileName.Text.Trim
        objEmployeeData.strCompanyName = txtCompanyName.Text.Trim

    End Sub

    ''' <summary>
    ''' Reads the whole file into one array. The Long length is converted to Integer, so a file
    ''' larger than Integer.MaxValue bytes makes CType throw an OverflowException before anything is
    ''' read.
    ''' </summary>
    Private Function ReadFile(ByVal sPath As String) As Byte()
        'Initialize byte array with a null value initially.
        Dim data As Byte() = Nothing
        'Use FileInfo object to get file size.
        Dim fInfo As New System.IO.FileInfo(sPath)
        Dim numBytes As Long = fInfo.Length
        'Open FileStream to read file
        Using fStream As New System.IO.FileStream(sPath, System.IO.FileMode.Open, System.IO.FileAccess.Read)
            'Use BinaryReader to read file stream into byte array.
            Using br As New System.IO.BinaryReader(fStream)
                'When you use BinaryReader, you need to supply number of bytes to read from file.
                'In this case we want to read entire file. So supplying total number of bytes.
                data = br.ReadBytes(CType(numBytes, Integer))
            End Using
        End Using
        Return data
    End Function

    ''' <summary>
    ''' Shows a stored image in both picture boxes, and a Nothing or empty array clears both.
    ''' </summary>
    Private Sub p_ImageDataToUI(ByVal m_byte() As Byte)
        If Not m_byte Is Nothing AndAlso m_byte.Length > 0 Then
            Dim streamImage As Image

            Using mstream As New System.IO.MemoryStream(m_byte, 0, m_byte.Length)
                mstream.Write(m_byte, 0, m_byte.Length)
                mstream.Position = 0
                ' The decoded image is copied into a new Bitmap so it no longer depends on the
                ' stream disposed at End Using, which a GDI+ image from FromStream needs kept
                ' open. Both boxes then share that single Bitmap.
                Using img As Image = Image.FromStream(mstream, True)
                    streamImage = New Bitmap(img)
                End Using
            End Using
            imgEmployee.Image = streamImage
            imgEmployee2.Image = streamImage
        Else
            imgEmployee.Image = Nothing
            imgEmployee2.Image = Nothing
        End If

    End Sub

    ''' <summary>
    ''' Checks run in order: empty badge number, then empty employee number, then duplicates. The
    ''' first failure switches to the detail tab, focuses the field and returns False. For a
    ''' duplicate the user is asked, with No as the default button; answering Yes lets the save go
    ''' ahead with the duplicate.
    ''' </summary>
    Private Function p_ValidateAllMandatoryField() As Boolean
        If txtBadgeNo.Text = String.Empty Then
            tabMain.SelectedTab = tabDetail
            txtBadgeNo.Focus()
            Notification.FillRequired()
            Return False
        End If

        If txtEmployeeNo.Text = String.Empty Then
            tabMain.SelectedTab = tabDetail
            txtEmployeeNo.Focus()
            Notification.FillRequired()
            Return False
        End If

        ' For a new record, any existing match in the database counts as a duplicate.
        If Not bolEdit Then
            If objEmployee.isDatExist(txtBadgeNo.Text, "BadgeNo") AndAlso (MsgBox("Badge # is already exist in database,  Do you still want to continue?", MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "Confirmation") = MsgBoxResult.No) Then
                tabMain.SelectedTab = tabDetail
                txtBadgeNo.Focus()
                Return False
            End If
            If objEmployee.isDatExist(txtEmployeeNo.Text, "EmployeeNo") AndAlso (MsgBox("Employee # is already exist in database,  Do you still want to continue?", MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "Confirmation") = MsgBoxResult.No) Then
                tabMain.SelectedTab = tabDetail
                txtEmployeeNo.Focus()
                Return False
            End If
        Else
            Dim objData As New MsEmployees.EmployeesData
            ' Loads the stored copy of the record being edited, so its own unchanged numbers are
            ' not reported as duplicates.
            objData = objEmployee.getDatByID(txtID.Text)

            ' The question is asked only when the badge number differs from the stored one and
            ' that new value already exists.
            If Not txtBadgeNo.Text = objData.BadgeNo And objEmployee.isDatExist(txtBadgeNo.Text, "BadgeNo") AndAlso (MsgBox("Badge # is already exist in database,  Do you still want to continue?", MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "Confirmation") = MsgBoxResult.No) Then
                tabMain.SelectedTab = tabDetail
                txtBadgeNo.Focus()
                Return False

            End If
            If Not txtEmployeeNo.Text = objData.EmployeeNo And objEmployee.isDatExist(txtEmployeeNo.Text, "EmployeeNo") AndAlso (MsgBox("Employee # is already exist in database,  Do you still want to continue?", MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "Confirmation") = MsgBoxResult.No) Then
                tabMain.SelectedTab = tabDetail
                txtEmployeeNo.Focus()
                Return False

            End If

        End If

        Return True
    End Function
#End Region

#Region "Toolbar Button Event"

    ''' <summary>
    ''' Commands are chosen by the button's Text, so renaming a button in the designer changes which
    ''' case it reaches. "Search" does nothing.
    ''' </summary>
    Private Sub Toolbar_ButtonClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles Toolbar.ButtonClick
        Dim strButtonName As String
        ' Mode switching hides toolbar buttons rather than disabling them, so a click on a hidden
        ' button is ignored here.
        If Not e.Button.Visible Then Exit Sub
        strButtonName = e.Button.Text
        Try
            Select Case strButtonName

                Case "New"
                    p_BtnNewClick()

                Case "Update"
                    p_BtnUpdateClick()

                Case "Delete"
                    p_BtnDeleteClick()

                Case "Search"

                Case "Refresh"
                    p_BtnRefreshClick()

                Case "Print Badge"
                    p_BtnPrintClick()
                Case "Print Multi Badge"
                    p_BtnPrintMultiEmployeeClick()
                Case "First"
                    p_BtnFirstClick()

                Case "Prev"
                    p_BtnPrevClick()

                Case "Next"
                    p_BtnNextClick()

                Case "Last"
                    p_BtnLastClick()

                Case "Cancel"
                    p_BtnCancelClick()

                Case "Save"
                    p_BtnSaveClick()

                Case "Save + New"
                    p_BtnSaveNewClick()

                Case "Clear Data"
                    p_btnClearEmployeeClick()

            End Select
        Catch err As Exception
            ' The print-multi and navigation handlers have no Try of their own, so their errors
            ' reach this Catch and are passed on to the caller.
            Throw err
        End Try
    End Sub


#End Region

#Region "Menu Button Event"
    Private Sub mnuRecNew_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuRecNew.Click
        p_BtnNewClick()
    End Sub

    Private Sub mnuRecUpdate_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuRecUpdate.Click
        p_BtnUpdateClick()
    End Sub

    Private Sub mnuRecSaveNew_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuRecSaveNew.Click
        p_BtnSaveNewClick()
    End Sub

    Private Sub mnuRecSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuRecSave.Click
        p_BtnSaveClick()
    End Sub

    Private Sub mnuRecDelete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuRecDelete.Click
        p_BtnDeleteClick()
    End Sub

    Private Sub mnuRecCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuRecCancel.Click
        p_BtnCancelClick()
    End Sub

    Private Sub mnuRecRefresh_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuRecRefresh.Click
        p_BtnRefreshClick()
    End Sub

    Private Sub mnuRecFirst_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuRecFirst.Click
        p_BtnFirstClick()
    End Sub

    Private Sub mnuRecPrev_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuRecPrev.Click
        p_BtnPrevClick()
    End Sub

    Private Sub mnuRecNext_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuRecNext.Click
        p_BtnNextClick()
    End Sub

    Private Sub mnuRecLast_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuRecLast.Click
        p_BtnLastClick()
    End Sub
#End Region

#Region "Button Method"

    ''' <summary>
    ''' Browse mode: record, print and navigation commands are shown, Save, Save + New and Cancel
    ''' are hidden, the grid is usable and the detail controls are turned off. p_BtnSaveNewClick
    ''' reads btnSave.Visible to tell which mode the form is in.
    ''' </summary>
    Private Sub p_ActiveEditButton()
        btnNew.Visible = True
        mnuRecNew.Enabled = True
        btnUpdate.Visible = True
        mnuRecUpdate.Enabled = True
        btnDelete.Visible = True
        mnuRecDelete.Enabled = True
        ToolBarButton1.Visible = True

        btnPrint.Visible = True
        btnPrintMulti.Visible = True

        btnFirst.Visible = True
        mnuRecFirst.Enabled = True
        btnPrev.Visible = True
        mnuRecPrev.Enabled = True
        btnNext.Visible = True
        mnuRecNext.Enabled = True
        btnLast.Visible = True
        mnuRecLast.Enabled = True

        btnSave.Visible = False
        mnuRecSave.Enabled = False
        btnSaveAndNew.Visible = False
        mnuRecSaveNew.Enabled = False
        btnCancel.Visible = False
        mnuRecCancel.Enabled = False

        dtgHeader.Enabled = True
        winGenFunc.procEnableOrDisableControl(tabDetail, False)
        winGenFunc.procEnableOrDisableControl(panelInformationDetailData, False)
        winGenFunc.procEnableOrDisableControl(ddBtnEmployeeID, True)

        txtEmployeeIDLoad.ReadOnly = False
        txtEmployeeNoLoad.ReadOnly = True
        txtBadgeNoLoad.ReadOnly = True
        txtEmployeeNameLoad.ReadOnly = True
        btnGoToFormI9.Enabled = True

    End Sub

    ''' <summary>
    ''' Edit mode is the mirror of p_ActiveEditButton. The grid is turned off so the current row
    ''' can't change under an unsaved entry, and the detail tab and panel are turned on.
    ''' </summary>
    Private Sub p_NonActiveEditButton()
        btnNew.Visible = False
        mnuRecNew.Enabled = False
        btnUpdate.Visible = False
        mnuRecUpdate.Enabled = False
        btnDelete.Visible = False
        mnuRecDelete.Enabled = False
        ToolBarButton1.Visible = False
        btnPrint.Visible = False
        btnPrintMulti.Visible = False

        btnFirst.Visible = False
        mnuRecFirst.Enabled = False
        btnPrev.Visible = False
        mnuRecPrev.Enabled = False
        btnNext.Visible = False
        mnuRecNext.Enabled = False
        btnLast.Visible = False
        mnuRecLast.Enabled = False

        btnSave.Visible = True
        mnuRecSave.Enabled = True
        btnSaveAndNew.Visible = True
        mnuRecSaveNew.Enabled = True
        btnCancel.Visible = True
        mnuRecCancel.Enabled = True

        dtgHeader.Enabled = False
        winGenFunc.procEnableOrDisableControl(tabDetail, True)
        winGenFunc.procEnableOrDisableControl(panelInformationDetailData, True)
        winGenFunc.procEnableOrDisableControl(ddBtnEmployeeID, True)
        txtEmployeeIDLoad.ReadOnly = False
        txtEmployeeNoLoad.ReadOnly = True
        txtBadgeNoLoad.ReadOnly = True
        txtEmployeeNameLoad.ReadOnly = True
        btnGoToFormI9.Enabled = True

    End Sub

    ''' <summary>
    ''' Starts a new entry. bolEdit False makes Save insert, and txtID is made editable after the
    ''' controls are blanked.
    ''' </summary>
    Private Sub p_BtnNewClick()
        Try
            p_NonActiveEditButton()

            bolEdit = False

            p_BlanksToUI()

            tabMain.SelectedTab = tabDetail
            txtID.ReadOnly = False

            txtID.Focus()

        Catch ex As Exception
            p_ShowEx(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Keeps the shown values for editing. bolEdit True makes Save update the record whose ID is in
    ''' txtID.
    ''' </summary>
    Private Sub p_BtnUpdateClick()
        Try
            p_NonActiveEditButton()

            bolEdit = True

            If tabMain.SelectedTab Is tabData Then
                tabMain.SelectedTab = tabDetail
            End If

            'Set Focus to txtEmployeeNo
            txtEmployeeNo.Focus()
        Catch ex As Exception
            p_ShowEx(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Discards edits by reloading every control from the grid's current row and returning to
    ''' browse mode.
    ''' </summary>
    Private Sub p_BtnCancelClick()
        Try
            p_ActiveEditButton()

            ' Set All UI To the Current Data in The Grid
            p_SetUIValuesFromDataGrid()
        Catch ex As Exception
            p_ShowEx(ex)
        End Try
    End Sub

    Private Sub p_BtnDeleteClick()
        Try
            ' CStr turns the DialogResult into its number as text, e.g. Yes gives "6", which
            ' compares equal to vbYes (6).
            Dim msg As String = CStr(MessageBox.Show("Do You Want To Delete Badge # " & Me.txtBadgeNo.Text & " ?", "GARVOVAN", System.Windows.Forms.MessageBoxButtons.YesNo))
            If msg = vbYes Then
                ' The database delete runs first. If it throws, the Catch is reached before the
                ' grid row is removed, so grid and database stay in step.
                objEmployee.Delete(txtID.Text)

                'Remove the current row from the dataview
                dtgHeader.DeleteCurrentRowView()

                'Give Information to User
                frmMainMenu.ShowTooltip("Data has been deleted successfully")
            End If
        Catch ex As Exception
            p_ShowEx(ex)
        End Try
    End Sub

    Private Sub p_btnClearEmployeeClick()
        Try

            ' Whether an ID is present decides between blanking a new entry and p_BlanksToUIUpdate
            ' for an existing one.
            If txtID.Text.Trim = String.Empty Then
                p_BlanksToUI()
            Else
                p_BlanksToUIUpdate()
            End If

        Catch ex As Exception
            p_ShowEx(ex)
        End Try
    End Sub

    Private Sub p_BtnRefreshClick()
        Try
            p_ActiveEditButton()

            p_RefreshDataGrid()
        Catch ex As Exception
            p_ShowEx(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Edit mode is set first, so a failed check or an error leaves the entry on screen in edit
    ''' mode. Only a save that finishes calls p_ActiveEditButton.
    ''' </summary>
    Private Sub p_BtnSaveClick()
        Try
            p_NonActiveEditButton()

            If Not p_ValidateAllMandatoryField() Then
                Exit Sub
            End If

            ' Set All UI To DataClass
            p_UIToData()

            ' An update writes the row at the grid's current position, so that position must still
            ' be the record being edited. The grid being turned off in edit mode keeps it there.
            If bolEdit = True Then
                objEmployeeData.ID = CInt(txtID.Text)

                objEmployee.Update(objEmployeeData)

                p_SetCurrentRowViewFromData()

            Else

                ' New records are always stamped with today's date, whatever the created-date
                ' picker shows.
                objEmployeeData.dtmCreatedDate = Today.Date

                objEmployee.Insert(objEmployeeData)

                'Insert into DataView 
                dtgHeader.AddNewToCurrentRowView()

                ' Setup new DataRow with current data from UI
                p_SetCurrentRowViewFromData()

                ' Force the DataGrid to update
                dtgHeader.EndCurrentRowViewEdit()

                ' The total changes only on insert, so only that path refreshes the label.
                lblTotalEmployee.Text = "Total Data : " & dtgHeader.GetRecordCount.ToString

            End If
            ' The ID goes back into txtID before UpdateAptNo, which stores txtS1AptNo against that
            ' ID as its own call for both inserts and updates.
            txtID.Text = objEmployeeData.ID
            objEmployee.UpdateAptNo(txtID.Text.Trim, txtS1AptNo.Text.Trim)
            ' Set All UI to the current data in the grid
            p_SetUIValuesFromDataGrid()

            ' Select the row on this grid
            dtgHeader.Select(dtgHeader.CurrentCell.RowNumber)

            ' Set Edit Buttons to active
            p_ActiveEditButton()

            frmMainMenu.ShowTooltip("data has been saved successfully")

        Catch ex As Exception
            p_ShowEx(ex)
        End Try
    End Sub

    ''' <summary>
    ''' A save that stopped (a failed check or an error) leaves the form in edit mode, so the entry
    ''' is kept for correction instead of being blanked for the next one.
    ''' </summary>
    Private Sub p_BtnSaveNewClick()
        ' A successful save ends in browse mode with btnSave hidden, so the test below then opens
        ' a blank new entry.
        p_BtnSaveClick()
        If Not btnSave.Visible Then p_BtnNewClick()
    End Sub

    ''' <summary>
    ''' Prints the badge of the employee shown, through the badge print of frmBadgeEntry.
    ''' </summary>
    Private Sub p_BtnPrintClick()
        Try
            ' An empty txtID means no stored record is shown, so there is nothing to print.
            If txtID.Text = String.Empty Then
                Notification.ShowMessage("Employee data cant be empty")
                Exit Sub
            End If

            If MessageBox.Show("Do You Want To Print Badge # " & txtBadgeNo.Text & " ?", "GARVOVAN", MessageBoxButtons.YesNo) = DialogResult.Yes Then
                ' Setting parameters are read fresh for each print.
                frmBadgeEntry.PrintBadge(txtID.Text.Trim, New MsSettingParameter.SettingParameter().getData())
            End If
        Catch ex As Exception
            p_ShowEx(ex)
        End Try
    End Sub

    Private Sub p_BtnPrintMultiEmployeeClick()
        ' Has no Try of its own, so an error from the toolbar path reaches Toolbar_ButtonClick's
        ' Catch.
        frmPrintMultiBadge.ShowList("")
    End Sub

    Private Sub p_BtnPrevClick()
        ' Reachable only in browse mode, because this button is hidden and its menu item turned
        ' off in edit mode. The grid moves first, then every control is reloaded from the new
        ' current row.
        dtgHeader.GoToPrevious()
        p_SetUIValuesFromDataGrid()
    End Sub

    Private Sub p_BtnNextClick()
        dtgHeader.GoToNext()
        p_SetUIValuesFromDataGrid()
    End Sub

    Private Sub p_BtnFirstClick()
        dtgHeader.GoToFirst()
        p_SetUIValuesFromDataGrid()
    End Sub

    Private Sub p_BtnLastClick()
        dtgHeader.GoToLast()
        p_SetUIValuesFromDataGrid()
    End Sub

#End Region

End Class
