Imports GARVOVAN.MsgBox
Imports GARVOVAN.ExceptionHandler
Imports GARVOVAN.ComponentLib.ComponentLibConstant
Partial Public Class frmEmployeeEvdaTor
    Inherits System.Windows.Forms.Form

#Region "Declaration"
#End Region

#Region "Audit Trail"
    ''' <summary>
    ''' Audit Trail insert
    ''' </summary>
    Private Sub AuditTrailInsertEmployee(ByVal objData As MsEmployees.EmployeesData)
        ''insert activity in audit trail
        InsertToAuditTrail("Insert", strFormName, "Employee Information", "Badge No", "", objData.BadgeNo, objData.EmployeeNo, "")
        ' Every field is logged whether or not it has a value, always with an empty old value, so
        ' each insert writes the same fixed set of entries, all keyed by the employee's
        ' EmployeeNo.
        InsertToAuditTrail("Insert", strFormName, "Employee Information", "Employee No", "", objData.EmployeeNo, objData.EmployeeNo, "")
        ' The label strings identify each field in the log, and AuditTrailUpdateEmployee uses the
        ' same 33 labels. Renaming one here without matching it there would make insert and update
        ' entries for that field carry different labels.
        InsertToAuditTrail("Insert", strFormName, "Employee Information", "First Name", "", objData.FirstName, objData.EmployeeNo, "")
        InsertToAuditTrail("Insert", strFormName, "Employee Information", "Middle Name", "", objData.MiddleName, objData.EmployeeNo, "")
        InsertToAuditTrail("Insert", strFormName, "Employee Information", "Last Name", "", objData.LastName, objData.EmployeeNo, "")
        ' Crew, Supervisor, Temp Worker, Food Eligible and, further down, Company Name are read
        ' from the str-prefixed members of objData. The update routine compares those same
        ' members, so both routines log the same values for these fields.
        InsertToAuditTrail("Insert", strFormName, "Employee Information", "Crew", "", objData.strCrew, objData.EmployeeNo, "")
        ' New Hire and Active are passed without CStr, unlike Date Of Birth below. Any conversion
        ' to text happens in the call itself rather than here.
        InsertToAuditTrail("Insert", strFormName, "Employee Information", "New Hire", "", objData.NewHire, objData.EmployeeNo, "")
        ' The old-value argument stays "" for every call in this routine, so an insert entry can
        ' only be read as a field's first recorded value.
        InsertToAuditTrail("Insert", strFormName, "Employee Information", "Supervisor", "", objData.strSupervisor, objData.EmployeeNo, "")
        InsertToAuditTrail("Insert", strFormName, "Employee Information", "Temp Worker", "", objData.strTempWorker, objData.EmployeeNo, "")
        InsertToAuditTrail("Insert", strFormName, "Employee Information", "Food Eligible", "", objData.strFoodEligible, objData.EmployeeNo, "")
        InsertToAuditTrail("Insert", strFormName, "Employee Information", "Active", "", objData.Active, objData.EmployeeNo, "")
        ' Image Employee is passed exactly as objData holds it, the same way as Signature and PDF
        ' Filename near the end. Nothing here shortens or checks these values before they are
        ' logged.
        InsertToAuditTrail("Insert", strFormName, "Employee Information", "Image Employee", "", objData.EmployeeImage, objData.EmployeeNo, "")
        ' Social Security No goes in as stored in objData, with no formatting or trimming applied
        ' here.
        InsertToAuditTrail("Insert", strFormName, "Employee Information", "Social Security No", "", objData.SocialSecurityNo, objData.EmployeeNo, "")
        InsertToAuditTrail("Insert", strFormName, "Employee Information", "Gender", "", objData.Gender, objData.EmployeeNo, "")
        ' CStr formats the date with the current culture, so the logged text depends on the
        ' machine's regional settings.
        InsertToAuditTrail("Insert", strFormName, "Employee Information", "Date Of Birth", "", CStr(objData.dtmBOD), objData.EmployeeNo, "")
        InsertToAuditTrail("Insert", strFormName, "Employee Information", "Maiden Name", "", objData.MaidenName, objData.EmployeeNo, "")
        ' Address is taken from objData, but the Apt No entry that follows reads from the form, so
        ' these two neighbouring fields come from different places.
        InsertToAuditTrail("Insert", strFormName, "Employee Information", "Address", "", objData.Address, objData.EmployeeNo, "")
        ' Apt No is taken from the text box, not from objData, so the form has to still show the
        ' employee being saved when this runs.
        InsertToAuditTrail("Insert", strFormName, "Employee Information", "Apt No", "", txtAptNo.Text, objData.EmployeeNo, "")
        ' City, State, Postal Code, Phone No and Email are passed straight from objData, each
        ' keyed to the same EmployeeNo as every other entry.
        InsertToAuditTrail("Insert", strFormName, "Employee Information", "City", "", objData.City, objData.EmployeeNo, "")
        InsertToAuditTrail("Insert", strFormName, "Employee Information", "State", "", objData.State, objData.EmployeeNo, "")
        InsertToAuditTrail("Insert", strFormName, "Employee Information", "Postal Code", "", objData.PostalCode, objData.EmployeeNo, "")
        InsertToAuditTrail("Insert", strFormName, "Employee Information", "Phone No", "", objData.PhoneNo, objData.EmployeeNo, "")
        InsertToAuditTrail("Insert", strFormName, "Employee Information", "Email", "", objData.Email, objData.EmployeeNo, "")
        InsertToAuditTrail("Insert", strFormName, "Employee Information", "H2A", "", objData.H2A, objData.EmployeeNo, "")
        ' Date Of Hire is passed without CStr, while Date Of Birth above is converted explicitly.
        ' The two dates can therefore reach the log by different conversions.
        InsertToAuditTrail("Insert", strFormName, "Employee Information", "Date Of Hire", "", objData.DateHire, objData.EmployeeNo, "")
        InsertToAuditTrail("Insert", strFormName, "Employee Information", "Over the age of 18", "", objData.OverTheAge18, objData.EmployeeNo, "")
        InsertToAuditTrail("Insert", strFormName, "Employee Information", "Company Name", "", objData.strCompanyName, objData.EmployeeNo, "")
        InsertToAuditTrail("Insert", strFormName, "Employee Information", "Imigration Status", "", objData.ImigrationStatus, objData.EmployeeNo, "")
        InsertToAuditTrail("Insert", strFormName, "Employee Information", "Position", "", objData.Position, objData.EmployeeNo, "")
        ' Note is logged whole as a single entry, however long it is.
        InsertToAuditTrail("Insert", strFormName, "Employee Information", "Note", "", objData.Note, objData.EmployeeNo, "")
        InsertToAuditTrail("Insert", strFormName, "Employee Information", "Tandem Element", "", objData.TandemElement, objData.EmployeeNo, "")
        InsertToAuditTrail("Insert", strFormName, "Employee Information", "Signature", "", objData.EmployeeSignature, objData.EmployeeNo, "")
        ' This is the last of the 33 calls. The trailing empty argument is the same in every call
        ' in this file.
        InsertToAuditTrail("Insert", strFormName, "Employee Information", "PDF Filename", "", objData.strPDFFileName, objData.EmployeeNo, "")
    End Sub

    ''' <summary>
    ''' Audit Trail update
    ''' </summary>
    Private Sub AuditTrailUpdateEmployee(ByVal objData As MsEmployees.EmployeesData)
        ' Old values are looked up by the ID in txtID, so this has to run while the stored record
        ' still holds the pre-edit values; once those equal the new ones, no entry is written.
        Dim objOldData As MsFormI9.FormI9Data = objFormI9.getDatByID(txtID.Text)
        ' The form I-9 record is fetched only to supply the old Apt No value. No other comparison
        ' in this routine reads objOldData.
        Dim objOldEmployeeData As MsEmployees.EmployeesData
        ' Both lookups use txtID.Text rather than anything in objData, so txtID must hold the ID
        ' of the record being saved. If it held another record's ID, every comparison would run
        ' against that other record.
        objOldEmployeeData = objEmployee.getDatByID(txtID.Text)
        ' For string fields, VB's <> treats Nothing and "" as equal, so a change between those two
        ' is not logged.
        If objOldEmployeeData.BadgeNo <> objData.BadgeNo Then InsertToAuditTrail("Update", strFormName, "Employee Information", "Badge No", objOldEmployeeData.BadgeNo, objData.BadgeNo, objData.EmployeeNo, "")
        ' When Employee No itself changes, the entry is keyed by the new number, like every other
        ' entry in this update.
        If objOldEmployeeData.EmployeeNo <> objData.EmployeeNo Then InsertToAuditTrail("Update", strFormName, "Employee Information", "Employee No", objOldEmployeeData.EmployeeNo, objData.EmployeeNo, objData.EmployeeNo, "")
        ' Each field is compared on its own and logged only when it differs, with the stored value
        ' as old and objData's value as new. Saving with no edits writes nothing.
        If objOldEmployeeData.FirstName <> objData.FirstName Then InsertToAuditTrail("Update", strFormName, "Employee Information", "First Name", objOldEmployeeData.FirstName, objData.FirstName, objData.EmployeeNo, "")
        If objOldEmployeeData.MiddleName <> objData.MiddleName Then InsertToAuditTrail("Update", strFormName, "Employee Information", "Middle Name", objOldEmployeeData.MiddleName, objData.MiddleName, objData.EmployeeNo, "")
        If objOldEmployeeData.LastName <> objData.LastName Then InsertToAuditTrail("Update", strFormName, "Employee Information", "Last Name", objOldEmployeeData.LastName, objData.LastName, objData.EmployeeNo, "")
        ' Crew uses a block If, unlike most fields here, because it has to set the flag as well as
        ' log the change.
        If objOldEmployeeData.strCrew <> objData.strCrew Then
            InsertToAuditTrail("Update", strFormName, "Employee Information", "Crew", objOldEmployeeData.strCrew, objData.strCrew, objData.EmployeeNo, "")
            ' A crew change raises the same flag as Active and Position changes.
            bolEditActiveFlag = True
        End If
        ' New Hire is compared directly; Nothing and "" count as equal only if these members are
        ' strings.
        If objOldEmployeeData.NewHire <> objData.NewHire Then InsertToAuditTrail("Update", strFormName, "Employee Information", "New Hire", objOldEmployeeData.NewHire, objData.NewHire, objData.EmployeeNo, "")
        If objOldEmployeeData.strSupervisor <> objData.strSupervisor Then InsertToAuditTrail("Update", strFormName, "Employee Information", "Supervisor", objOldEmployeeData.strSupervisor, objData.strSupervisor, objData.EmployeeNo, "")
        If objOldEmployeeData.strTempWorker <> objData.strTempWorker Then InsertToAuditTrail("Update", strFormName, "Employee Information", "Temp Worker", objOldEmployeeData.strTempWorker, objData.strTempWorker, objData.EmployeeNo, "")
        If objOldEmployeeData.strFoodEligible <> objData.strFoodEligible Then InsertToAuditTrail("Update", strFormName, "Employee Information", "Food Eligible", objOldEmployeeData.strFoodEligible, objData.strFoodEligible, objData.EmployeeNo, "")
        ' Image Employee is compared with <> like the text fields, so an entry is written only
        ' when the two values differ under that comparison.
        If objOldEmployeeData.EmployeeImage <> objData.EmployeeImage Then InsertToAuditTrail("Update", strFormName, "Employee Information", "Image Employee", objOldEmployeeData.EmployeeImage, objData.EmployeeImage, objData.EmployeeNo, "")
        ' Active is checked after Image Employee here, while the insert routine logs it before.
        ' The set of labels is the same in both routines; only the order differs.
        If objOldEmployeeData.Active <> objData.Active Then
            InsertToAuditTrail("Update", strFormName, "Employee Information", "Active", objOldEmployeeData.Active, objData.Active, objData.EmployeeNo, "")
            ' The flag is only ever set to True in this routine, never back to False, so a True
            ' left over from an earlier call stays True.
            bolEditActiveFlag = True
        End If
        ' Social Security No is logged with both old and new values when it changes, exactly as
        ' stored in each record.
        If objOldEmployeeData.SocialSecurityNo <> objData.SocialSecurityNo Then InsertToAuditTrail("Update", strFormName, "Employee Information", "Social Security No", objOldEmployeeData.SocialSecurityNo, objData.SocialSecurityNo, objData.EmployeeNo, "")
        If objOldEmployeeData.Gender <> objData.Gender Then InsertToAuditTrail("Update", strFormName, "Employee Information", "Gender", objOldEmployeeData.Gender, objData.Gender, objData.EmployeeNo, "")
        ' Compared as dates, then turned into culture-formatted text only for the log.
        If objOldEmployeeData.dtmBOD <> objData.dtmBOD Then InsertToAuditTrail("Update", strFormName, "Employee Information", "Date Of Birth", CStr(objOldEmployeeData.dtmBOD), CStr(objData.dtmBOD), objData.EmployeeNo, "")
        ' Maiden Name follows the plain pattern. When the stored and new values are both Nothing
        ' or both "", nothing is logged.
        If objOldEmployeeData.MaidenName <> objData.MaidenName Then InsertToAuditTrail("Update", strFormName, "Employee Information", "Maiden Name", objOldEmployeeData.MaidenName, objData.MaidenName, objData.EmployeeNo, "")
        If objOldEmployeeData.Address <> objData.Address Then InsertToAuditTrail("Update", strFormName, "Employee Information", "Address", objOldEmployeeData.Address, objData.Address, objData.EmployeeNo, "")
        ' Unlike the other fields, the old value comes from the form I-9 record and the new one
        ' straight from txtAptNo.
        If objOldData.S1AptNo <> txtAptNo.Text Then InsertToAuditTrail("Update", strFormName, "Employee Information", "Apt No", objOldData.S1AptNo, txtAptNo.Text, objData.EmployeeNo, "")
        ' From City onward each field is again read from objOldEmployeeData and objData, and the
        ' I-9 record plays no further part.
        If objOldEmployeeData.City <> objData.City Then InsertToAuditTrail("Update", strFormName, "Employee Information", "City", objOldEmployeeData.City, objData.City, objData.EmployeeNo, "")
        If objOldEmployeeData.State <> objData.State Then InsertToAuditTrail("Update", strFormName, "Employee Information", "State", objOldEmployeeData.State, objData.State, objData.EmployeeNo, "")
        If objOldEmployeeData.PostalCode <> objData.PostalCode Then InsertToAuditTrail("Update", strFormName, "Employee Information", "Postal Code", objOldEmployeeData.PostalCode, objData.PostalCode, objData.EmployeeNo, "")
        If objOldEmployeeData.PhoneNo <> objData.PhoneNo Then InsertToAuditTrail("Update", strFormName, "Employee Information", "Phone No", objOldEmployeeData.PhoneNo, objData.PhoneNo, objData.EmployeeNo, "")
        If objOldEmployeeData.Email <> objData.Email Then InsertToAuditTrail("Update", strFormName, "Employee Information", "Email", objOldEmployeeData.Email, objData.Email, objData.EmployeeNo, "")
        If objOldEmployeeData.H2A <> objData.H2A Then InsertToAuditTrail("Update", strFormName, "Employee Information", "H2A", objOldEmployeeData.H2A, objData.H2A, objData.EmployeeNo, "")
        ' Date Of Hire is compared and logged without CStr, unlike Date Of Birth. For example, an
        ' unchanged date writes no entry, while a changed one logs both values as passed.
        If objOldEmployeeData.DateHire <> objData.DateHire Then InsertToAuditTrail("Update", strFormName, "Employee Information", "Date Of Hire", objOldEmployeeData.DateHire, objData.DateHire, objData.EmployeeNo, "")
        If objOldEmployeeData.OverTheAge18 <> objData.OverTheAge18 Then InsertToAuditTrail("Update", strFormName, "Employee Information", "Over the age of 18", objOldEmployeeData.OverTheAge18, objData.OverTheAge18, objData.EmployeeNo, "")
        If objOldEmployeeData.strCompanyName <> objData.strCompanyName Then InsertToAuditTrail("Update", strFormName, "Employee Information", "Company Name", objOldEmployeeData.strCompanyName, objData.strCompanyName, objData.EmployeeNo, "")
        ' The Imigration Status label keeps the same spelling as in the insert routine, so entries
        ' for this field match across both routines.
        If objOldEmployeeData.ImigrationStatus <> objData.ImigrationStatus Then InsertToAuditTrail("Update", strFormName, "Employee Information", "Imigration Status", objOldEmployeeData.ImigrationStatus, objData.ImigrationStatus, objData.EmployeeNo, "")
        'ActiveFlag
        If objOldEmployeeData.Position <> objData.Position Then
            ' The change is logged before the flag is set, but neither step depends on the other.
            InsertToAuditTrail("Update", strFormName, "Employee Information", "Position", objOldEmployeeData.Position, objData.Position, objData.EmployeeNo, "")
            bolEditActiveFlag = True
        End If
        ' The remaining four fields use the single-line pattern and do not touch
        ' bolEditActiveFlag.
        If objOldEmployeeData.Note <> objData.Note Then InsertToAuditTrail("Update", strFormName, "Employee Information", "Note", objOldEmployeeData.Note, objData.Note, objData.EmployeeNo, "")
        If objOldEmployeeData.TandemElement <> objData.TandemElement Then InsertToAuditTrail("Update", strFormName, "Employee Information", "Tandem Element", objOldEmployeeData.TandemElement, objData.TandemElement, objData.EmployeeNo, "")
        If objOldEmployeeData.EmployeeSignature <> objData.EmployeeSignature Then InsertToAuditTrail("Update", strFormName, "Employee Information", "Signature", objOldEmployeeData.EmployeeSignature, objData.EmployeeSignature, objData.EmployeeNo, "")
        ' PDF Filename is the last check. Since the routine returns nothing, callers cannot tell
        ' from it whether any entry was written.
        If objOldEmployeeData.strPDFFileName <> objData.strPDFFileName Then InsertToAuditTrail("Update", strFormName, "Employee Information", "PDF Filename", objOldEmployeeData.strPDFFileName, objData.strPDFFileName, objData.EmployeeNo, "")
    End Sub
#End Region

#Region "Header Navigation"
    ''' <summary>
    ''' Each navigation button moves the grid's current row first and only then refreshes the fields
    ''' from it; in the other order the fields would show the row just left.
    ''' </summary>
    Private Sub p_BtnPrevClick()
        ' If GoToPrevious leaves the grid on the same row, for example at the first record, the
        ' refresh that follows just reloads that row.
        dtgHeader.GoToPrevious()
        p_SetUIValuesFromDataGrid()
    End Sub

    ''' <summary>
    ''' This works like p_BtnPrevClick in the other direction. At the last row, the fields are
    ''' reloaded from the row already shown.
    ''' </summary>
    Private Sub p_BtnNextClick()
        dtgHeader.GoToNext()
        p_SetUIValuesFromDataGrid()
    End Sub

    ''' <summary>
    ''' GoToFirst is followed by the same refresh as the other buttons, so the fields always come
    ''' from the grid's current row and not from any cached copy.
    ''' </summary>
    Private Sub p_BtnFirstClick()
        dtgHeader.GoToFirst()
        p_SetUIValuesFromDataGrid()
    End Sub

    ''' <summary>
    ''' GoToLast and the refresh run in the same order as the other three buttons. A new navigation
    ''' button needs the same two steps in the same order.
    ''' </summary>
    Private Sub p_BtnLastClick()
        dtgHeader.GoToLast()
        p_SetUIValuesFromDataGrid()
    End Sub
#End Region

End Class
