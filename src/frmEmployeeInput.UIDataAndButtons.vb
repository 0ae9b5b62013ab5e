' Loads one employee row into the input boxes of this form, lets the user page through its tabs,
' and writes the boxes back as a new or changed row. InitData picks blank insert mode or edit mode
' from strStatus, reads the setup row whose flags hide pages and controls, and fills the combo
' lists. SetUI copies objEmployeeData into the controls, and uiToData copies them back.
' btnSave_Click calls uiToData, checks the SS# for duplicates, then inserts or updates and writes
' an audit entry. bolIsEdit marks unsaved camera or signature work so that Back asks before
' closing, and each closing path refreshes frmEmployeeTablet first.
Imports System.Data.SqlServerCe
Imports DevExpress.XtraEditors
Imports EnhancedTextBox
Imports DataAccessManager
Imports WinFunction = ComponentLibConstant.WinFunction
Imports Microsoft.Win32
Imports DevExpress.XtraReports.UI

Partial Public Class frmEmployeeInput
    Inherits DevExpress.XtraEditors.XtraForm

#Region "Function"

    Private Sub InitData()

        tabControlData.SelectedTabPage = tabEmployeeDetail

        ' The setup row is read before anything else because BlanksUI takes the default crew from
        ' objSetupData.str4, and the I-9 and H2A checks below read it too.
        objSetupData = objSetup.getDatByID()

        ' Insert mode hides Delete, Other Forms and PDF, because they all work on
        ' objEmployeeData.RowID and no row has been saved yet.
        If strStatus.Trim() = "Insert" Then
            BlanksUI()
            btnDelete.Visible = False
            btnOtherForms.Visible = False
            btnPDFForm.Visible = False
            txtBadgeID.Focus()
        Else
            ' If no row matches strID in the "ID" column, nothing is loaded and the boxes keep
            ' whatever they already show.
            If objEmployee.isDatExist(strID, "ID") Then
                objEmployeeData = objEmployee.getDatByID(strID)
                SetUI()
            End If
            btnPDFForm.Visible = True
        End If

        ' A single setup flag shows or hides the I-9, I-9 info and W-4 pages together, along with
        ' the header Next/Prev pair that steps through them.
        If Not objSetupData.bolIncludeI9 Then
            btnNext2.Visible = False
            btnPrev2.Visible = False
            tabFormI9.PageVisible = False
            tabFormI9Info.PageVisible = False
            tabFormW4.PageVisible = False
        Else
            btnNext2.Visible = True
            btnPrev2.Visible = True
            tabFormI9.PageVisible = True
            tabFormI9Info.PageVisible = True
            tabFormW4.PageVisible = True
        End If

        ' Only the value "1" hides the H2A box; any other value leaves its visibility as it is.
        If objSetupData.strHideH2A = "1" Then
            chkH2A.Visible = False
        End If

        LoadCombo()

        Me.WindowState = FormWindowState.Maximized

        ' The flag is cleared after loading, so Back closes without asking until a camera or
        ' signature action sets it again.
        bolIsEdit = False

        Dim intSupportVk As Integer
        ' IIf evaluates both branches and converts str1 to Integer implicitly: empty text gives 0,
        ' while non-numeric text throws an InvalidCastException out of InitData.
        intSupportVk = IIf(objSetupData.str1 = String.Empty, 0, objSetupData.str1)

        ' Registry.SetValue creates the key under the current user if it is missing and stores the
        ' number as a DWORD.
        Microsoft.Win32.Registry.SetValue("HKEY_CURRENT_USER\Software\Microsoft\TabletTip\1.7", "KeyboardLayoutPreference", intSupportVk, RegistryValueKind.DWord)

    End Sub

    Private Sub SetDefaultValue()
        ' The crew name is both the value and the display text, so EditValue holds the plain name
        ' that BlanksUI and SetUI assign and uiToData stores.
        cmbCrew.Properties.DataSource = objCrew.GetDataTable
        cmbCrew.Properties.ValueMember = "strCrew"
        cmbCrew.Properties.DisplayMember = "strCrew"
    End Sub

    Private Function FormatBadge(UseBadgeID As String) As String

        ' Pads to exactly six characters by prefixing six zeros and keeping the last six: "123"
        ' becomes "000000123" and then "000123". Longer input loses its leading characters, so
        ' "1234567" gives "234567", and six characters pass through unchanged.
        If UseBadgeID.Length < 6 Then
            UseBadgeID = "000000" & UseBadgeID
        End If
        If UseBadgeID.Length > 6 Then

            Return UseBadgeID.Substring(UseBadgeID.Length - 6)
        Else
            Return UseBadgeID
        End If

    End Function

    Private Sub LoadCombo()

        'STATE
        Dim arrState = {"AL", "AK", "AZ", "AR", "CA", "CO", "CT", "DE", "FL", "GA", "HI", "ID", "IL", "IN", "IA", "KS", "KY", "LA", "ME", "MD", "MA", "MI", "MN", "MS", "MO",
                        "MT", "NE", "NV", "NH", "NJ", "NM", "NY", "NC", "ND", "OH", "OK", "OR", "PA", "RI", "SC", "SD", "TN", "TX", "UT", "VT", "VA", "WA", "WV", "WI", "WY"}
        ' The lists are fixed arrays, so a stored value missing from a list can still be assigned
        ' as EditValue by SetUI.
        cmbState.Properties.DataSource = arrState

        'GENDER
        Dim arrGender = {"Male", "Female"}
        cmbGender.Properties.DataSource = arrGender

        'RESIDENT STATUS
        Dim arrStatus = {"US Citizen", "Noncitizen National", "Lawful Permanent Resident", "Alien Authorized to Work"}
        cmbResidentStatus.Properties.DataSource = arrStatus

        'WORK DOCUMENT
        Dim arrDocType = {"<LIST A>", "-US Passport", "-Permanent Resident Card", "-Foreign Passport with I-551 stamp", "-Employment Authorization Doc", "-Foreign Passport with I-94", "-Passport from FSM or RMI with I-94",
                          "<LIST B>", "-State issued Drivers License or ID Card", "-Federal ID Card", "-School ID Card with Photograph", "-Voter Registration Card", "-US Military Card or Draft record", "-US Military dependent's ID Card", "-US Coast Guard Merchant Mariner Card", "-Native American Tribal Document", "-Canadian Drivers License",
                          "<UNDER 18 AND UNABLE TO PROVIDE ABOVE>", "-School record or report card", "-Clinic, doctor, or hospital record", "-Day-care or nursery school record",
                          "<LIST C>", "Social Security Account Number Card", "Certification of Birth", "Certification of Report of Birth (DS-1350)", "Original or certified copy of Birth Certificate", "Native American Tribal Document", "US Citizen ID Card (I-197)", "ID Card for use of resident citizen in the US (I-179)", "Employment Authorization Document"}

        ' Both document combos share one array. The entries in angle brackets are group headings,
        ' and they are ordinary items that can be selected and saved like the others.
        cmbDocType1.Properties.DataSource = arrDocType
        cmbDocType2.Properties.DataSource = arrDocType

        'MARITAL STATUS
        Dim arrMarital = {"None", "Single", "Married", "Married (Withold Single)"}
        ' "None" here is the same value BlanksUI sets as the default marital status.
        cmbMaritalStatus.Properties.DataSource = arrMarital
    End Sub

    Private Sub btnBack_Click(sender As Object, e As EventArgs) Handles btnBack.Click
        ' StartKeyboard runs before the question, so it runs even when the user answers No and
        ' stays on the form.
        WinFunction.StartKeyboard(1)
        If bolIsEdit Then
            ' DefaultButton2 makes No the default answer, so pressing Enter keeps the form open.
            If MsgBox("You will lose your setting if exit, continue?", MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "Confirmation") = MsgBoxResult.Yes Then
                frmEmployeeTablet.RefreshData()
                Me.Close()
            End If
        Else
            frmEmployeeTablet.RefreshData()
            Me.Close()
        End If
    End Sub

    Private Sub tabControlData_SelectedPageChanged(sender As Object, e As DevExpress.XtraTab.TabPageChangedEventArgs) Handles tabControlData.SelectedPageChanged
        ' The page title follows the selected tab.
        lblFormTitle.Text = tabControlData.SelectedTabPage.Text

        ' The name labels on the later pages are rebuilt from the current name boxes on every page
        ' change, so name edits show without saving.
        Dim strName As String = ComponentLibConstant.WinFunction.GenerateName(txtFirstName.Text.Trim, txtLastName.Text.Trim, txtMiddleName.Text.Trim)

        lblShowName1.Text = strName
        lblShowName2.Text = strName
        lblShowName3.Text = strName
    End Sub

    Private Sub btnWebcam_Click(sender As Object, e As EventArgs) Handles btnWebcam.Click
        ' The camera form needs a badge ID, and an empty box is refused here.
        If txtBadgeID.Text.Trim = String.Empty Then
            MsgBox("Fill Badge ID first", vbOKOnly, "Warning")
            Return
        End If
        frmShowCamera.Show()
        frmShowCamera.Focus()

        ' The edit flag is set as soon as the camera opens, whether or not a picture is taken.
        bolIsEdit = True
    End Sub

    ''' <summary>
    ''' The NEXT and PREV buttons of each page and of the header step through the pages of
    ''' tabControlData.
    ''' </summary>
    Private Sub btnNext_Click(sender As Object, e As EventArgs) Handles btnNext.Click, btnNext2.Click, btnNext3.Click
        ' Next stops at the last page and Prev stops at the first, so extra clicks do nothing.
        If tabControlData.SelectedTabPageIndex < tabControlData.TabPages.Count - 1 Then tabControlData.SelectedTabPageIndex += 1
    End Sub

    Private Sub btnPrev_Click(sender As Object, e As EventArgs) Handles btnPrev2.Click, btnPrev3.Click, btnPrev4.Click
        If tabControlData.SelectedTabPageIndex > 0 Then tabControlData.SelectedTabPageIndex -= 1
    End Sub

    Private Sub btnSignatureCamera_Click(sender As Object, e As EventArgs) Handles btnSignatureCamera.Click
        ' The photographed signature is named after the badge ID, as the photo is.
        If txtBadgeID.Text.Trim = String.Empty Then
            MsgBox("Fill Badge ID first", vbOKOnly, "Warning")
            Return
        End If
        frmShowCameraSignature.Show()
        frmShowCameraSignature.Focus()
        bolIsEdit = True
    End Sub

    Private Sub btnSignature_Click(sender As Object, e As EventArgs) Handles btnSignature.Click
        ' A fresh signature form is created on each click and gets its file name before it is
        ' shown.
        Dim frm As frmShowSignature = New frmShowSignature
        ' A new signature gets a name from the current time; an existing one is drawn over.
        If imgSignature.ImageLocation Is Nothing OrElse imgSignature.ImageLocation.Trim = "" Then
            ' The relative path puts new signatures in the "Employee Image" folder, stamped to the
            ' second, so two signatures started in the same second would share a name.
            frm.UseFileName = IO.Path.Combine("Employee Image", String.Format("EmpSig_{0}.JPG", Now.ToString("yyyyMMddHHmmss")))
        Else
            frm.UseFileName = imgSignature.ImageLocation.Trim
        End If
        ' Only OK copies the file name back and marks the form as edited; Cancel leaves the shown
        ' signature as it was.
        If frm.ShowDialog() = Windows.Forms.DialogResult.OK Then
            imgSignature.ImageLocation = frm.UseFileName
            bolIsEdit = True
        End If
    End Sub

    Private Sub btnDelete_Click(sender As Object, e As EventArgs) Handles btnDelete.Click
        Try
            If MsgBox("Do you want to delete this data ?", MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "Confirmation") = MsgBoxResult.Yes Then
                ' The delete works on the RowID of the loaded record, not on the badge shown in
                ' the box.
                objEmployee.Delete(objEmployeeData.RowID)
                InsertToAuditTrail("Delete", "New Hire", "", "", "", "", "", "")
                bolIsEdit = False
                frmEmployeeTablet.RefreshData()
                Me.Close()
            End If
        Catch ex As Exception
            ' On any exception the message is shown, and the form stays open with the flag
            ' unchanged.
            MsgBox(ex.Message, vbOKOnly, "Error")
        End Try
    End Sub

    ''' <summary>
    ''' The other forms are the custom documents of this badge, answered on frmCustomDoc.
    ''' </summary>
    Private Sub btnOtherForms_Click(sender As Object, e As EventArgs) Handles btnOtherForms.Click
        ' The dialog gets the trimmed badge and the RowID of the loaded record, and it is shown
        ' modally so this form waits until it closes.
        Dim frm As frmCustomDoc = New frmCustomDoc
        frm.StartBadgeID = txtBadgeID.Text.Trim
        frm.HoldRowID = objEmployeeData.RowID
        frm.ShowDialog()
    End Sub

    ''' <summary>
    ''' Opens the PDF form stored for this row, from the CustomPDF folder beside the program.
    ''' </summary>
    Private Sub btnPDFForm_Click(sender As Object, e As EventArgs) Handles btnPDFForm.Click
        Try
            ' The stored file name is looked up by RowID and resolved under the CustomPDF folder
            ' beside the executable.
            Dim strPDFFileName As String = objEmployee.getPDFFileName(objEmployeeData.RowID)
            Dim strPath As String = IO.Path.Combine(Application.StartupPath, "CustomPDF", strPDFFileName)
            ' An empty name is tested first, so the folder path that Combine returns for an empty
            ' name never reaches File.Exists.
            If strPDFFileName = String.Empty OrElse Not IO.File.Exists(strPath) Then
                MsgBox("PDF Form isn't exist!", vbOKOnly, "Warning")
                Return
            End If
            WinFunction.OpenFile(strPath)
            ' The audit entry records strID and the file name. After a GO lookup, strID holds the
            ' badge rather than the row ID.
            InsertToAuditTrail("Open PDF", "New Hire", "", "", "", "", strID, strPDFFileName)
        Catch ex As Exception
            MsgBox(ex.Message, vbOKOnly, "Error")
        End Try
    End Sub

    Private Sub txtBadgeID_Validated(sender As Object, e As EventArgs) Handles txtBadgeID.Validated
        ' An empty box stays empty, so the "Fill Badge ID first" checks still see it.
        If txtBadgeID.Text.Trim <> String.Empty Then txtBadgeID.Text = FormatBadge(txtBadgeID.Text.Trim)
    End Sub

    ''' <summary>
    ''' Both boxes hide what is typed, so the confirmation box of the W-4 page must repeat the SS#.
    ''' </summary>
    Private Sub txtSSNo_Validated(sender As Object, e As EventArgs) Handles txtSSNo.Validated, txtConfirmationSSNo.Validated
        ' The check runs when either box is left, but only once the confirmation box has text. It
        ' only warns: save stores txtSSNo alone and does not repeat this check.
        If txtConfirmationSSNo.Text.Trim <> String.Empty AndAlso txtConfirmationSSNo.Text.Trim <> txtSSNo.Text.Trim Then
            MsgBox("SS# and Confirmation SS# are not the same", vbOKOnly, "Warning")
        End If
    End Sub

    Private Sub BlanksUI()
        ' Combos are cleared to "" rather than Nothing, and uiToData reads "" as no selection.
        txtBadgeID.Text = String.Empty
        txtEmployeeID.Text = String.Empty
        txtFirstName.Text = String.Empty
        txtMiddleName.Text = String.Empty
        txtLastName.Text = String.Empty
        chkH2A.Checked = False
        chkNewHire.Checked = False
        chkTraining.Checked = False
        imgEmployee.ImageLocation = String.Empty
        txtAddress.Text = String.Empty
        txtCity.Text = String.Empty
        txtZipCode.Text = String.Empty
        cmbState.EditValue = ""
        txtSSNo.Text = String.Empty
        txtConfirmationSSNo.Text = String.Empty
        txtMaidenName.Text = String.Empty
        cmbGender.EditValue = ""
        txtEmail.Text = String.Empty
        txtPhoneNo.Text = String.Empty
        cmbResidentStatus.EditValue = ""
        txtAlienID.Text = String.Empty
        cmbDocType1.EditValue = ""
        cmbDocType2.EditValue = ""
        txtDocAuthority1.Text = String.Empty
        txtDocAuthority2.Text = String.Empty
        txtDocID1.Text = String.Empty
        txtDocID2.Text = String.Empty
        cmbMaritalStatus.EditValue = "None"
        ' Assigning 0 to Text puts the string "0" in the allowance and withholding boxes.
        txtAllowance.Text = 0
        txtWithold.Text = 0
        imgSignature.ImageLocation = String.Empty

        dtmBirthday.Text = ""
        dtmAlienExpirationDate.Text = ""
        dtmDocExpiry1.Text = ""
        dtmDocExpiry2.Text = ""
        ' The default crew comes from the setup row, so objSetupData must be loaded before this
        ' runs.
        cmbCrew.EditValue = objSetupData.str4
        txtAptNo.Text = ""
        ' A new hire starts with today's date.
        dtmDateHire.EditValue = Today.Date
    End Sub

    Private Sub SetUI()
        txtBadgeID.Text = objEmployeeData.BadgeID.Trim
        txtEmployeeID.Text = objEmployeeData.EmpID.Trim
        txtFirstName.Text = objEmployeeData.FirstName.Trim
        txtMiddleName.Text = objEmployeeData.MiddleName.Trim
        txtLastName.Text = objEmployeeData.LastName.Trim
        ' Only the value 1 checks a flag box; any other stored number leaves it unchecked.
        chkH2A.Checked = IIf(objEmployeeData.H2A = 1, True, False)
        chkNewHire.Checked = IIf(objEmployeeData.NewHire = 1, True, False)
        chkTraining.Checked = IIf(objEmployeeData.Training = 1, True, False)
        imgEmployee.ImageLocation = objEmployeeData.Picture.Trim
        txtAddress.Text = objEmployeeData.Address.Trim
        txtCity.Text = objEmployeeData.City.Trim
        txtZipCode.Text = objEmployeeData.Zip.Trim
        ' The placeholder texts "State", "M/F", "Status", "Work Document" and "mm/dd/yyyy" are
        ' treated as empty. Only State is cleared in that case; the other combos and date boxes
        ' keep their current value.
        If objEmployeeData.State.Trim() <> "State" And objEmployeeData.State.Trim() <> "" Then
            cmbState.EditValue = objEmployeeData.State.Trim
        Else
            cmbState.EditValue = ""
        End If
        txtSSNo.Text = objEmployeeData.SS.Trim
        ' The confirmation box is filled with the same number, so loading a row never triggers the
        ' mismatch warning.
        txtConfirmationSSNo.Text = objEmployeeData.SS.Trim
        txtMaidenName.Text = objEmployeeData.Maiden.Trim
        If objEmployeeData.Gender.Trim() <> "M/F" And objEmployeeData.Gender.Trim() <> "" Then
            cmbGender.EditValue = objEmployeeData.Gender.Trim
        End If
        ' The date fields are stored as text and assigned as text to EditValue, which is the same
        ' display text that uiToData reads back.
        If objEmployeeData.DOB <> "" And objEmployeeData.DOB.ToLower() <> "mm/dd/yyyy" Then
            dtmBirthday.EditValue = objEmployeeData.DOB.Trim()
        End If
        txtEmail.Text = objEmployeeData.Email.Trim
        txtPhoneNo.Text = objEmployeeData.Phone.Trim
        If objEmployeeData.Status.Trim() <> "Status" And objEmployeeData.Status.Trim() <> "" Then
            cmbResidentStatus.EditValue = objEmployeeData.Status.Trim
        End If
        txtAlienID.Text = objEmployeeData.AlienID.Trim
        If objEmployeeData.AlienExpire <> "" And objEmployeeData.AlienExpire.ToLower() <> "mm/dd/yyyy" Then
            dtmAlienExpirationDate.EditValue = objEmployeeData.AlienExpire.Trim()
        End If
        If objEmployeeData.Document1.Trim() <> "Work Document" And objEmployeeData.Document1.Trim() <> "" Then
            cmbDocType1.EditValue = objEmployeeData.Document1.Trim
        End If
        If objEmployeeData.Document2.Trim() <> "Work Document" And objEmployeeData.Document2.Trim() <> "" Then
            cmbDocType2.EditValue = objEmployeeData.Document2.Trim
        End If
        txtDocAuthority1.Text = objEmployeeData.Authority1.Trim
        txtDocAuthority2.Text = objEmployeeData.Authority2.Trim
        txtDocID1.Text = objEmployeeData.DocID1.Trim
        txtDocID2.Text = objEmployeeData.DocID2.Trim
        If objEmployeeData.Expire1 <> "" And objEmployeeData.Expire1.ToLower() <> "mm/dd/yyyy" Then
            dtmDocExpiry1.EditValue = objEmployeeData.Expire1.Trim()
        End If
        If objEmployeeData.Expire2 <> "" And objEmployeeData.Expire2.ToLower() <> "mm/dd/yyyy" Then
            dtmDocExpiry2.EditValue = objEmployeeData.Expire2.Trim()
        End If
        If objEmployeeData.MStatus.Trim() <> "Status" And objEmployeeData.MStatus.Trim() <> "" Then
            cmbMaritalStatus.EditValue = objEmployeeData.MStatus.Trim
        End If
        txtAllowance.Text = objEmployeeData.Allowances.Trim
        txtWithold.Text = objEmployeeData.Deductions.Trim
        imgSignature.ImageLocation = objEmployeeData.Signature.Trim

        cmbCrew.EditValue = objEmployeeData.strCrew.Trim
        txtAptNo.Text = objEmployeeData.strAptNo.Trim


        ' A missing hire date falls back to a fixed default date, parsed by Convert.ToDateTime
        ' under the current culture.
        If objEmployeeData.DateHire <> "" And objEmployeeData.DateHire.ToLower() <> "mm/dd/yyyy" Then
            dtmDateHire.EditValue = objEmployeeData.DateHire.Trim
            dtmDateHire.Text = objEmployeeData.DateHire.Trim
        Else
            dtmDateHire.EditValue = Convert.ToDateTime("1/1/2000")
            dtmDateHire.Text = Convert.ToDateTime("1/1/2000")
        End If
    End Sub

    Private Sub uiToData()
        objEmployeeData.BadgeID = txtBadgeID.Text.Trim
        objEmployeeData.EmpID = txtEmployeeID.Text.Trim
        objEmployeeData.FirstName = txtFirstName.Text.Trim
        objEmployeeData.MiddleName = txtMiddleName.Text.Trim
        objEmployeeData.LastName = txtLastName.Text.Trim

        ' An empty image location is stored as String.Empty.
        If imgEmployee.ImageLocation <> "" Then
            objEmployeeData.Picture = imgEmployee.ImageLocation.Trim
        Else
            objEmployeeData.Picture = String.Empty
        End If

        objEmployeeData.H2A = IIf(chkH2A.Checked, 1, 0)
        objEmployeeData.NewHire = IIf(chkNewHire.Checked, 1, 0)
        objEmployeeData.Training = IIf(chkTraining.Checked, 1, 0)
        objEmployeeData.Address = txtAddress.Text.Trim
        objEmployeeData.City = txtCity.Text.Trim
        objEmployeeData.Zip = txtZipCode.Text.Trim
        ' Convert.ToString turns a Nothing EditValue into an empty string, so State is never null.
        objEmployeeData.State = Convert.ToString(cmbState.EditValue).Trim
        objEmployeeData.SS = txtSSNo.Text.Trim
        objEmployeeData.Maiden = txtMaidenName.Text.Trim
        ' "M/F", Nothing, DBNull and "" all store an empty gender.
        If cmbGender.Text.Trim() = "M/F" OrElse cmbGender.EditValue Is Nothing OrElse IsDBNull(cmbGender.EditValue) OrElse cmbGender.EditValue = "" Then
            objEmployeeData.Gender = ""
        Else
            objEmployeeData.Gender = cmbGender.EditValue.Trim
        End If
        objEmployeeData.DOB = dtmBirthday.Text.Trim
        objEmployeeData.Email = txtEmail.Text.Trim
        objEmployeeData.Phone = txtPhoneNo.Text.Trim
        ' Status, both document types and marital status are assigned only when a value is chosen.
        ' When the combo is empty, an edited row keeps its previous value and a new row keeps the
        ' data object's default.
        If Not cmbResidentStatus.EditValue Is Nothing AndAlso Not IsDBNull(cmbResidentStatus.EditValue) AndAlso cmbResidentStatus.EditValue <> "" Then
            objEmployeeData.Status = cmbResidentStatus.EditValue.Trim
        End If
        objEmployeeData.AlienID = txtAlienID.Text.Trim
        objEmployeeData.AlienExpire = dtmAlienExpirationDate.Text.Trim
        If Not cmbDocType1.EditValue Is Nothing AndAlso Not IsDBNull(cmbDocType1.EditValue) AndAlso cmbDocType1.EditValue <> "" Then
            objEmployeeData.Document1 = cmbDocType1.EditValue.Trim()
        End If
        If Not cmbDocType2.EditValue Is Nothing AndAlso Not IsDBNull(cmbDocType2.EditValue) AndAlso cmbDocType2.EditValue <> "" Then
            objEmployeeData.Document2 = cmbDocType2.EditValue.Trim()
        End If
        objEmployeeData.Authority1 = txtDocAuthority1.Text.Trim
        objEmployeeData.Authority2 = txtDocAuthority2.Text.Trim
        objEmployeeData.DocID1 = txtDocID1.Text.Trim
        objEmployeeData.DocID2 = txtDocID2.Text.Trim
        objEmployeeData.Expire1 = dtmDocExpiry1.Text.Trim
        objEmployeeData.Expire2 = dtmDocExpiry2.Text.Trim
        If Not cmbMaritalStatus.EditValue Is Nothing AndAlso Not IsDBNull(cmbMaritalStatus.EditValue) AndAlso (cmbMaritalStatus.EditValue.ToString().Trim() <> "") Then
            objEmployeeData.MStatus = cmbMaritalStatus.EditValue.Trim()
        End If
        objEmployeeData.Allowances = txtAllowance.Text.Trim
        objEmployeeData.Deductions = txtWithold.Text.Trim
        If imgSignature.ImageLocation <> "" Then
            objEmployeeData.Signature = imgSignature.ImageLocation.Trim
        Else
            objEmployeeData.Signature = String.Empty
        End If

        ' Both stamps are rewritten on every save, updates included. The numbers are zero-padded,
        ' so month 3 and day 7 give "03" and "07", and the sort string orders the same way as the
        ' time it records.
        Dim strDate As String = String.Format("{0:00}/{1:00}/{2}", DateTime.Now.Month, DateTime.Now.Day, DateTime.Now.Year)
        Dim strDateSort As String = String.Format("{0:0000}{1:00}{2:00}{3:00}{4:00}{5:00}", DateTime.Now.Year, DateTime.Now.Month, DateTime.Now.Day, DateTime.Now.Hour, DateTime.Now.Minute, DateTime.Now.Second)

        objEmployeeData.CreatedOn = strDate
        objEmployeeData.DateSort = strDateSort

        If Not cmbCrew.EditValue Is Nothing AndAlso Not IsDBNull(cmbCrew.EditValue) AndAlso (cmbCrew.EditValue.ToString().Trim() <> "") Then
            objEmployeeData.strCrew = cmbCrew.EditValue.Trim()
        Else
            objEmployeeData.strCrew = ""
        End If
        objEmployeeData.strAptNo = txtAptNo.Text.Trim()
        ' The hire date is stored as the editor's text, in the same way as the other dates.
        objEmployeeData.DateHire = dtmDateHire.Text.Trim

    End Sub

    Private Sub btnGO_Click(sender As Object, e As EventArgs) Handles btnGO.Click
        ' The lookup uses the badge as typed and trimmed, and strID keeps that badge even when no
        ' row matches.
        strID = txtBadgeID.Text.Trim()

        If objEmployee.isDatExist(strID, "BadgeID") Then
            ' Only the data and the boxes change, not strStatus. In insert mode, save still builds
            ' a new object from the boxes, so a row loaded here is saved as a new row.
            objEmployeeData = objEmployee.getDatByBadgeID(strID)
            SetUI()
        End If
    End Sub

    ''' <summary>
    ''' Writes the boxes as a new tablet row ("Insert") or over the row being edited, then goes
    ''' back to the tablet list. A social security number that another row already has is refused
    ''' unless the setup allows duplicates.
    ''' </summary>
    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        Try
            Dim bolInsert As Boolean = strStatus.Trim() = "Insert"
            Dim strOldSS As String = String.Empty
            If bolInsert Then
                ' A new record starts from an empty data object, so fields that uiToData skips
                ' keep that object's defaults.
                objEmployeeData = New MsEmployeesTablet.EmployeesTabletData
            Else
                ' The old SS# is captured before uiToData overwrites it, so an unchanged number is
                ' not counted as a duplicate of its own row.
                strOldSS = objEmployeeData.SS.Trim
            End If
            uiToData()
            ' The setup value "1" allows duplicates. Otherwise a non-empty, changed SS# that
            ' already exists in the SSNo column stops the save: nothing is written and the form
            ' stays open.
            If objSetupData.strAllowDuplicateSSNo <> "1" AndAlso objEmployeeData.SS <> String.Empty AndAlso _
               objEmployeeData.SS <> strOldSS AndAlso objEmployee.isDatExist(objEmployeeData.SS, "SSNo") Then
                MsgBox("Social Security No already exist", vbOKOnly, "Warning")
                Exit Sub
            End If

            If bolInsert Then
                objEmployee.Insert(objEmployeeData)
                InsertToAuditTrail("Insert", "New Hire", "", "", "", "", "", "")
            Else
                objEmployee.Update(objEmployeeData)
                InsertToAuditTrail("Update", "New Hire", "", "", "", "", "", "")
            End If
            ' The flag is cleared and the list refreshed before the alert is raised on the tablet
            ' form and this form closes.
            bolIsEdit = False
            WinFunction.StartKeyboard(1)
            frmEmployeeTablet.RefreshData()
            SetAlertControl(frmEmployeeTablet, frmEmployeeTablet.alert, frmEmployeeTablet.Text, "Data has been saved successfully")
            Me.Close()
        Catch ex As Exception
            ' A failed insert or update leaves the form open with the user's input still in place.
            MsgBox(ex.Message, vbOKOnly, "Error")
        End Try
    End Sub

#End Region


End Class
