' Records I-9 form edits for an employee in the audit trail, one InsertToAuditTrail call per
' field. Each row carries an action, the form name, an I-9 section label, a field label, the old
' and new values, the employee number and an extra text slot. AuditTrailInsertI9 logs every field
' of a newly saved I-9 with an empty old value. AuditTrailUpdateI9 logs only the fields whose
' stored value differs from the incoming one. Name, address, birth date and contact data come from
' the EmployeesData objects, the rest of Section 1 and all of Sections 2 and 3 come from
' FormI9Data, and both methods also read form state shared through the partial class: strFormName,
' txtID, cmbImigrationStatus and objFormI9.
Imports BadgeEntry.MsEmployees
Imports BadgeEntry.MsFormI9

Partial Public Class frmEmployeeEvdaTor
    Inherits System.Windows.Forms.Form

#Region "Save Form I9"

#Region "Audit Trail"

    ''' <summary>
    ''' Writes an unconditional "Insert" row for each of the 48 I-9 fields, in form order from
    ''' Section 1 through Section 3, so a new record leaves a full snapshot even where a field is
    ''' blank. The old-value argument is always the empty string because there is no prior value.
    ''' EmployeeNo from objEmployeeData keys every row, so objData and objEmployeeData must describe
    ''' the same person.
    ''' </summary>
    Private Sub AuditTrailInsertI9(ByVal objData As FormI9Data, ByVal objEmployeeData As EmployeesData)

        ' Name, address, birth date, SSN, email, phone and immigration status are read from the
        ' employee object rather than from objData, so these rows reflect the employee record
        ' being saved alongside the form.
        InsertToAuditTrail("Insert", strFormName, "I9 Section 1", "Last Name", "", objEmployeeData.LastName, objEmployeeData.EmployeeNo, "")
        InsertToAuditTrail("Insert", strFormName, "I9 Section 1", "First Name", "", objEmployeeData.FirstName, objEmployeeData.EmployeeNo, "")
        InsertToAuditTrail("Insert", strFormName, "I9 Section 1", "Middle Initial", "", objEmployeeData.MiddleName, objEmployeeData.EmployeeNo, "")
        InsertToAuditTrail("Insert", strFormName, "I9 Section 1", "Others Name", "", objEmployeeData.MaidenName, objEmployeeData.EmployeeNo, "")
        InsertToAuditTrail("Insert", strFormName, "I9 Section 1", "Address", "", objEmployeeData.Address, objEmployeeData.EmployeeNo, "")
        ' Apartment number is the first Section 1 value taken from the I-9 data instead of the
        ' employee data; the alien and passport fields further down also come from objData.
        InsertToAuditTrail("Insert", strFormName, "I9 Section 1", "Apt #", "", objData.S1AptNo, objEmployeeData.EmployeeNo, "")
        InsertToAuditTrail("Insert", strFormName, "I9 Section 1", "City", "", objEmployeeData.City, objEmployeeData.EmployeeNo, "")
        InsertToAuditTrail("Insert", strFormName, "I9 Section 1", "State", "", objEmployeeData.State, objEmployeeData.EmployeeNo, "")
        InsertToAuditTrail("Insert", strFormName, "I9 Section 1", "Zip Code", "", objEmployeeData.PostalCode, objEmployeeData.EmployeeNo, "")
        ' CStr turns the value into text before logging; for a Date this follows the current
        ' culture's format, and AuditTrailUpdateI9 converts the same field the same way, so insert
        ' and update rows for it read alike.
        InsertToAuditTrail("Insert", strFormName, "I9 Section 1", "Date Of Birth", "", CStr(objEmployeeData.dtmBOD), objEmployeeData.EmployeeNo, "")
        InsertToAuditTrail("Insert", strFormName, "I9 Section 1", "Social Security #", "", objEmployeeData.SocialSecurityNo, objEmployeeData.EmployeeNo, "")
        InsertToAuditTrail("Insert", strFormName, "I9 Section 1", "Email Address", "", objEmployeeData.Email, objEmployeeData.EmployeeNo, "")
        InsertToAuditTrail("Insert", strFormName, "I9 Section 1", "Telephone Number", "", objEmployeeData.PhoneNo, objEmployeeData.EmployeeNo, "")
        ' Only this row fills the last argument, passing the combo box's displayed text next to
        ' ImigrationStatus, so the trail holds both what the user saw in the list and the value
        ' stored on the employee.
        InsertToAuditTrail("Insert", strFormName, "I9 Section 1", "Imigration Status", "", objEmployeeData.ImigrationStatus, objEmployeeData.EmployeeNo, cmbImigrationStatus.Text)
        ' The remaining Section 1 fields are passed to InsertToAuditTrail without CStr, in
        ' whatever form FormI9Data holds them, unlike the dates in Sections 2 and 3.
        InsertToAuditTrail("Insert", strFormName, "I9 Section 1", "Alien Date", "", objData.S1ResidentAlienDate, objEmployeeData.EmployeeNo, "")
        ' chkAlienAuthorizedToWork is passed as is; its text in the trail is whatever
        ' InsertToAuditTrail makes of that value.
        InsertToAuditTrail("Insert", strFormName, "I9 Section 1", "Alien Authorized Work Option", "", objData.chkAlienAuthorizedToWork, objEmployeeData.EmployeeNo, "")
        InsertToAuditTrail("Insert", strFormName, "I9 Section 1", "Alien #", "", objData.S1AlienNo, objEmployeeData.EmployeeNo, "")
        InsertToAuditTrail("Insert", strFormName, "I9 Section 1", "Form I-94 Admission Number", "", objData.S1I94AdmissionNumber, objEmployeeData.EmployeeNo, "")
        InsertToAuditTrail("Insert", strFormName, "I9 Section 1", "Foreign Passport Number", "", objData.S1ForeignPassportNo, objEmployeeData.EmployeeNo, "")
        InsertToAuditTrail("Insert", strFormName, "I9 Section 1", "Country of Issuance", "", objData.S1CountryOfIssuance, objEmployeeData.EmployeeNo, "")

        ' Section 2 List A has three document slots, each logged as title, issuing authority,
        ' document number and expiration date; the title for each slot is read from the
        ' R_-prefixed property of objData.
        InsertToAuditTrail("Insert", strFormName, "I9 Section 2", "List A - Document Title 1", "", objData.R_S2ListADocTitle, objEmployeeData.EmployeeNo, "")
        InsertToAuditTrail("Insert", strFormName, "I9 Section 2", "List A - Issuing Authority 1", "", objData.S2ListAIssuingAuthority, objEmployeeData.EmployeeNo, "")
        InsertToAuditTrail("Insert", strFormName, "I9 Section 2", "List A - Document # 1", "", objData.S2ListADocNo1, objEmployeeData.EmployeeNo, "")
        ' Expiration dates go through CStr like the birth date, and an unset date still produces a
        ' row because nothing in this method skips empty values.
        InsertToAuditTrail("Insert", strFormName, "I9 Section 2", "List A - Expiration Date 1", "", CStr(objData.S2ListADocExpirationDate1), objEmployeeData.EmployeeNo, "")

        InsertToAuditTrail("Insert", strFormName, "I9 Section 2", "List A - Document Title 2", "", objData.R_S2ListADocTitle2, objEmployeeData.EmployeeNo, "")
        InsertToAuditTrail("Insert", strFormName, "I9 Section 2", "List A - Issuing Authority 2", "", objData.S2ListAIssuingAuthority2, objEmployeeData.EmployeeNo, "")
        InsertToAuditTrail("Insert", strFormName, "I9 Section 2", "List A - Document # 2", "", objData.S2ListADocNo2, objEmployeeData.EmployeeNo, "")
        InsertToAuditTrail("Insert", strFormName, "I9 Section 2", "List A - Expiration Date 2", "", CStr(objData.S2ListADocExpirationDate2), objEmployeeData.EmployeeNo, "")

        InsertToAuditTrail("Insert", strFormName, "I9 Section 2", "List A - Document Title 3", "", objData.R_S2ListADocTitle3, objEmployeeData.EmployeeNo, "")
        InsertToAuditTrail("Insert", strFormName, "I9 Section 2", "List A - Issuing Authority 3", "", objData.S2ListAIssuingAuthority3, objEmployeeData.EmployeeNo, "")
        InsertToAuditTrail("Insert", strFormName, "I9 Section 2", "List A - Document # 3", "", objData.S2ListADocNo3, objEmployeeData.EmployeeNo, "")
        InsertToAuditTrail("Insert", strFormName, "I9 Section 2", "List A - Expiration Date 3", "", CStr(objData.S2ListADocExpirationDate3), objEmployeeData.EmployeeNo, "")

        ' List B and List C each have a single slot with the same four fields as one List A slot,
        ' labeled without a slot number.
        InsertToAuditTrail("Insert", strFormName, "I9 Section 2", "List B - Document Title", "", objData.R_S2ListBDocTitle, objEmployeeData.EmployeeNo, "")
        InsertToAuditTrail("Insert", strFormName, "I9 Section 2", "List B - Issuing Authority", "", objData.S2ListBIssuingAuthority, objEmployeeData.EmployeeNo, "")
        InsertToAuditTrail("Insert", strFormName, "I9 Section 2", "List B - Document #", "", objData.S2ListBDocNo, objEmployeeData.EmployeeNo, "")
        InsertToAuditTrail("Insert", strFormName, "I9 Section 2", "List B - Expiration Date", "", CStr(objData.S2ListBDocExpirationDate), objEmployeeData.EmployeeNo, "")

        InsertToAuditTrail("Insert", strFormName, "I9 Section 2", "List C - Document Title", "", objData.R_S2ListCDocTitle, objEmployeeData.EmployeeNo, "")
        InsertToAuditTrail("Insert", strFormName, "I9 Section 2", "List C - Issuing Authority", "", objData.S2ListCIssuingAuthority, objEmployeeData.EmployeeNo, "")
        InsertToAuditTrail("Insert", strFormName, "I9 Section 2", "List C - Document #", "", objData.S2ListCDocNo, objEmployeeData.EmployeeNo, "")
        InsertToAuditTrail("Insert", strFormName, "I9 Section 2", "List C - Expiration Date", "", CStr(objData.S2ListCDocExpirationDate), objEmployeeData.EmployeeNo, "")

        ' The employment start date is the last Section 2 row and is written once, whichever
        ' document lists were filled.
        InsertToAuditTrail("Insert", strFormName, "I9 Section 2", "Employee First Day", "", CStr(objData.S2dtmCertificationBeganEmploymentDate), objEmployeeData.EmployeeNo, "")

        ' Section 3 rows cover a new name, a rehire date and one document with number and
        ' expiration; like every other row here, they are written even when the section is blank.
        InsertToAuditTrail("Insert", strFormName, "I9 Section 3", "New Name - Last Name", "", objData.S3NewName, objEmployeeData.EmployeeNo, "")
        InsertToAuditTrail("Insert", strFormName, "I9 Section 3", "New Name - First Name", "", objData.S3NewNameFirst, objEmployeeData.EmployeeNo, "")
        InsertToAuditTrail("Insert", strFormName, "I9 Section 3", "New Name - Middle Initial", "", objData.S3NewNameMiddle, objEmployeeData.EmployeeNo, "")
        InsertToAuditTrail("Insert", strFormName, "I9 Section 3", "Date Of Rehire", "", CStr(objData.S3dtmDateOfRehire), objEmployeeData.EmployeeNo, "")
        InsertToAuditTrail("Insert", strFormName, "I9 Section 3", "Document Title", "", objData.S3DocTitle, objEmployeeData.EmployeeNo, "")
        InsertToAuditTrail("Insert", strFormName, "I9 Section 3", "Document No", "", objData.S3DocNo, objEmployeeData.EmployeeNo, "")
        InsertToAuditTrail("Insert", strFormName, "I9 Section 3", "Expiration Date", "", CStr(objData.S3dtmExpirationDate), objEmployeeData.EmployeeNo, "")

    End Sub

    ''' <summary>
    ''' Compares the stored I-9 record and the caller's old employee data with the new values,
    ''' checking each of the 48 fields once. For each difference it writes one "Update" row with the
    ''' old and new values; fields that are equal write nothing. For example, if LastName goes from
    ''' "Lee" to "Li" and nothing else changes, exactly one row is logged, with old "Lee" and new
    ''' "Li". The old employee values come only from objOldDataEmployee, so the caller must capture
    ''' it before the employee record is overwritten.
    ''' </summary>
    Private Sub AuditTrailUpdateI9(ByVal objData As FormI9Data, ByVal objEmployeeData As EmployeesData, ByVal objOldDataEmployee As EmployeesData)

        ' The previous I-9 values are fetched here by the ID in txtID rather than passed in, so
        ' this method must run before the new I-9 data is stored. If the stored row already holds
        ' the new values, every comparison is equal and no I-9 row is logged. objOldData is read
        ' without a Nothing check, so a stored record for that ID is expected.
        Dim objOldData As FormI9Data = objFormI9.getDatByID(txtID.Text)

        ' Visual Basic's string <> treats Nothing and "" as equal, so a field going from Nothing
        ' to empty is not logged. Under the default Option Compare Binary, a change of case only,
        ' such as "lee" to "Lee", is logged.
        If objOldDataEmployee.LastName <> objEmployeeData.LastName Then
            InsertToAuditTrail("Update", strFormName, "I9 Section 1", "Last Name", objOldDataEmployee.LastName, objEmployeeData.LastName, objEmployeeData.EmployeeNo, "")
        End If

        If objOldDataEmployee.FirstName <> objEmployeeData.FirstName Then
            InsertToAuditTrail("Update", strFormName, "I9 Section 1", "First Name", objOldDataEmployee.FirstName, objEmployeeData.FirstName, objEmployeeData.EmployeeNo, "")
        End If

        If objOldDataEmployee.MiddleName <> objEmployeeData.MiddleName Then
            InsertToAuditTrail("Update", strFormName, "I9 Section 1", "Middle Initial", objOldDataEmployee.MiddleName, objEmployeeData.MiddleName, objEmployeeData.EmployeeNo, "")
        End If

        If objOldDataEmployee.MaidenName <> objEmployeeData.MaidenName Then
            InsertToAuditTrail("Update", strFormName, "I9 Section 1", "Others Name", objOldDataEmployee.MaidenName, objEmployeeData.MaidenName, objEmployeeData.EmployeeNo, "")
        End If

        If objOldDataEmployee.Address <> objEmployeeData.Address Then
            InsertToAuditTrail("Update", strFormName, "I9 Section 1", "Address", objOldDataEmployee.Address, objEmployeeData.Address, objEmployeeData.EmployeeNo, "")
        End If

        ' As in the insert method, apartment number is compared on the I-9 records while the
        ' address, city, state and zip around it are compared on the employee records.
        If objOldData.S1AptNo <> objData.S1AptNo Then
            InsertToAuditTrail("Update", strFormName, "I9 Section 1", "Apt #", objOldData.S1AptNo, objData.S1AptNo, objEmployeeData.EmployeeNo, "")
        End If

        If objOldDataEmployee.City <> objEmployeeData.City Then
            InsertToAuditTrail("Update", strFormName, "I9 Section 1", "City", objOldDataEmployee.City, objEmployeeData.City, objEmployeeData.EmployeeNo, "")
        End If

        If objOldDataEmployee.State <> objEmployeeData.State Then
            InsertToAuditTrail("Update", strFormName, "I9 Section 1", "State", objOldDataEmployee.State, objEmployeeData.State, objEmployeeData.EmployeeNo, "")
        End If

        If objOldDataEmployee.PostalCode <> objEmployeeData.PostalCode Then
            InsertToAuditTrail("Update", strFormName, "I9 Section 1", "Zip Code", objOldDataEmployee.PostalCode, objEmployeeData.PostalCode, objEmployeeData.EmployeeNo, "")
        End If

        ' The comparison runs on the values themselves and CStr is applied only to the logged
        ' text. Any difference the comparison sees therefore yields a row, even one whose two
        ' values format to the same text.
        If objOldDataEmployee.dtmBOD <> objEmployeeData.dtmBOD Then
            InsertToAuditTrail("Update", strFormName, "I9 Section 1", "Date Of Birth", CStr(objOldDataEmployee.dtmBOD), CStr(objEmployeeData.dtmBOD), objEmployeeData.EmployeeNo, "")
        End If

        If objOldDataEmployee.SocialSecurityNo <> objEmployeeData.SocialSecurityNo Then
            InsertToAuditTrail("Update", strFormName, "I9 Section 1", "Social Security #", objOldDataEmployee.SocialSecurityNo, objEmployeeData.SocialSecurityNo, objEmployeeData.EmployeeNo, "")
        End If

        If objOldDataEmployee.Email <> objEmployeeData.Email Then
            InsertToAuditTrail("Update", strFormName, "I9 Section 1", "Email Address", objOldDataEmployee.Email, objEmployeeData.Email, objEmployeeData.EmployeeNo, "")
        End If

        If objOldDataEmployee.PhoneNo <> objEmployeeData.PhoneNo Then
            InsertToAuditTrail("Update", strFormName, "I9 Section 1", "Telephone Number", objOldDataEmployee.PhoneNo, objEmployeeData.PhoneNo, objEmployeeData.EmployeeNo, "")
        End If

        ' The extra argument is the combo box's current text, which matches the new status only;
        ' the old status appears only in the old-value argument.
        If objOldDataEmployee.ImigrationStatus <> objEmployeeData.ImigrationStatus Then
            InsertToAuditTrail("Update", strFormName, "I9 Section 1", "Imigration Status", objOldDataEmployee.ImigrationStatus, objEmployeeData.ImigrationStatus, objEmployeeData.EmployeeNo, cmbImigrationStatus.Text)
        End If

        ' These Section 1 fields are compared and logged without conversion, the same way
        ' AuditTrailInsertI9 passes them.
        If objOldData.S1ResidentAlienDate <> objData.S1ResidentAlienDate Then
            InsertToAuditTrail("Update", strFormName, "I9 Section 1", "Alien Date", objOldData.S1ResidentAlienDate, objData.S1ResidentAlienDate, objEmployeeData.EmployeeNo, "")
        End If

        ' The checkbox value is compared with <> like the text fields, and both sides are passed
        ' straight through as the old and new values.
        If objOldData.chkAlienAuthorizedToWork <> objData.chkAlienAuthorizedToWork Then
            InsertToAuditTrail("Update", strFormName, "I9 Section 1", "Alien Authorized Work Option", objOldData.chkAlienAuthorizedToWork, objData.chkAlienAuthorizedToWork, objEmployeeData.EmployeeNo, "")
        End If

        If objOldData.S1AlienNo <> objData.S1AlienNo Then
            InsertToAuditTrail("Update", strFormName, "I9 Section 1", "Alien #", objOldData.S1AlienNo, objData.S1AlienNo, objEmployeeData.EmployeeNo, "")
        End If

        If objOldData.S1I94AdmissionNumber <> objData.S1I94AdmissionNumber Then
            InsertToAuditTrail("Update", strFormName, "I9 Section 1", "Form I-94 Admission Number", objOldData.S1I94AdmissionNumber, objData.S1I94AdmissionNumber, objEmployeeData.EmployeeNo, "")
        End If

        If objOldData.S1ForeignPassportNo <> objData.S1ForeignPassportNo Then
            InsertToAuditTrail("Update", strFormName, "I9 Section 1", "Foreign Passport Number", objOldData.S1ForeignPassportNo, objData.S1ForeignPassportNo, objEmployeeData.EmployeeNo, "")
        End If

        If objOldData.S1CountryOfIssuance <> objData.S1CountryOfIssuance Then
            InsertToAuditTrail("Update", strFormName, "I9 Section 1", "Country of Issuance", objOldData.S1CountryOfIssuance, objData.S1CountryOfIssuance, objEmployeeData.EmployeeNo, "")
        End If

        ' List A titles are compared on the S2ListADocTitle, S2ListADocTitle2 and S2ListADocTitle3
        ' properties. Each slot is checked in turn: title, authority, number, then expiration
        ' date.
        If objOldData.S2ListADocTitle <> objData.S2ListADocTitle Then
            InsertToAuditTrail("Update", strFormName, "I9 Section 2", "List A - Document Title 1", objOldData.S2ListADocTitle, objData.S2ListADocTitle, objEmployeeData.EmployeeNo, "")
        End If

        If objOldData.S2ListAIssuingAuthority <> objData.S2ListAIssuingAuthority Then
            InsertToAuditTrail("Update", strFormName, "I9 Section 2", "List A - Issuing Authority 1", objOldData.S2ListAIssuingAuthority, objData.S2ListAIssuingAuthority, objEmployeeData.EmployeeNo, "")
        End If

        If objOldData.S2ListADocNo1 <> objData.S2ListADocNo1 Then
            InsertToAuditTrail("Update", strFormName, "I9 Section 2", "List A - Document # 1", objOldData.S2ListADocNo1, objData.S2ListADocNo1, objEmployeeData.EmployeeNo, "")
        End If

        ' A change in one List A slot logs only that slot's row, and the slot number in the label
        ' tells the three slots apart in the trail.
        If objOldData.S2ListADocExpirationDate1 <> objData.S2ListADocExpirationDate1 Then
            InsertToAuditTrail("Update", strFormName, "I9 Section 2", "List A - Expiration Date 1", CStr(objOldData.S2ListADocExpirationDate1), CStr(objData.S2ListADocExpirationDate1), objEmployeeData.EmployeeNo, "")
        End If

        If objOldData.S2ListADocTitle2 <> objData.S2ListADocTitle2 Then
            InsertToAuditTrail("Update", strFormName, "I9 Section 2", "List A - Document Title 2", objOldData.S2ListADocTitle2, objData.S2ListADocTitle2, objEmployeeData.EmployeeNo, "")
        End If

        If objOldData.S2ListAIssuingAuthority2 <> objData.S2ListAIssuingAuthority2 Then
            InsertToAuditTrail("Update", strFormName, "I9 Section 2", "List A - Issuing Authority 2", objOldData.S2ListAIssuingAuthority2, objData.S2ListAIssuingAuthority2, objEmployeeData.EmployeeNo, "")
        End If

        If objOldData.S2ListADocNo2 <> objData.S2ListADocNo2 Then
            InsertToAuditTrail("Update", strFormName, "I9 Section 2", "List A - Document # 2", objOldData.S2ListADocNo2, objData.S2ListADocNo2, objEmployeeData.EmployeeNo, "")
        End If

        If objOldData.S2ListADocExpirationDate2 <> objData.S2ListADocExpirationDate2 Then
            InsertToAuditTrail("Update", strFormName, "I9 Section 2", "List A - Expiration Date 2", CStr(objOldData.S2ListADocExpirationDate2), CStr(objData.S2ListADocExpirationDate2), objEmployeeData.EmployeeNo, "")
        End If

        If objOldData.S2ListADocTitle3 <> objData.S2ListADocTitle3 Then
            InsertToAuditTrail("Update", strFormName, "I9 Section 2", "List A - Document Title 3", objOldData.S2ListADocTitle3, objData.S2ListADocTitle3, objEmployeeData.EmployeeNo, "")
        End If

        If objOldData.S2ListAIssuingAuthority3 <> objData.S2ListAIssuingAuthority3 Then
            InsertToAuditTrail("Update", strFormName, "I9 Section 2", "List A - Issuing Authority 3", objOldData.S2ListAIssuingAuthority3, objData.S2ListAIssuingAuthority3, objEmployeeData.EmployeeNo, "")
        End If

        If objOldData.S2ListADocNo3 <> objData.S2ListADocNo3 Then
            InsertToAuditTrail("Update", strFormName, "I9 Section 2", "List A - Document # 3", objOldData.S2ListADocNo3, objData.S2ListADocNo3, objEmployeeData.EmployeeNo, "")
        End If

        If objOldData.S2ListADocExpirationDate3 <> objData.S2ListADocExpirationDate3 Then
            InsertToAuditTrail("Update", strFormName, "I9 Section 2", "List A - Expiration Date 3", CStr(objOldData.S2ListADocExpirationDate3), CStr(objData.S2ListADocExpirationDate3), objEmployeeData.EmployeeNo, "")
        End If

        ' List B and List C follow the same four-field pattern, with one slot each.
        If objOldData.S2ListBDocTitle <> objData.S2ListBDocTitle Then
            InsertToAuditTrail("Update", strFormName, "I9 Section 2", "List B - Document Title", objOldData.S2ListBDocTitle, objData.S2ListBDocTitle, objEmployeeData.EmployeeNo, "")
        End If

        If objOldData.S2ListBIssuingAuthority <> objData.S2ListBIssuingAuthority Then
            InsertToAuditTrail("Update", strFormName, "I9 Section 2", "List B - Issuing Authority", objOldData.S2ListBIssuingAuthority, objData.S2ListBIssuingAuthority, objEmployeeData.EmployeeNo, "")
        End If

        If objOldData.S2ListBDocNo <> objData.S2ListBDocNo Then
            InsertToAuditTrail("Update", strFormName, "I9 Section 2", "List B - Document #", objOldData.S2ListBDocNo, objData.S2ListBDocNo, objEmployeeData.EmployeeNo, "")
        End If

        If objOldData.S2ListBDocExpirationDate <> objData.S2ListBDocExpirationDate Then
            InsertToAuditTrail("Update", strFormName, "I9 Section 2", "List B - Expiration Date", CStr(objOldData.S2ListBDocExpirationDate), CStr(objData.S2ListBDocExpirationDate), objEmployeeData.EmployeeNo, "")
        End If

        If objOldData.S2ListCDocTitle <> objData.S2ListCDocTitle Then
            InsertToAuditTrail("Update", strFormName, "I9 Section 2", "List C - Document Title", objOldData.S2ListCDocTitle, objData.S2ListCDocTitle, objEmployeeData.EmployeeNo, "")
        End If

        If objOldData.S2ListCIssuingAuthority <> objData.S2ListCIssuingAuthority Then
            InsertToAuditTrail("Update", strFormName, "I9 Section 2", "List C - Issuing Authority", objOldData.S2ListCIssuingAuthority, objData.S2ListCIssuingAuthority, objEmployeeData.EmployeeNo, "")
        End If

        If objOldData.S2ListCDocNo <> objData.S2ListCDocNo Then
            InsertToAuditTrail("Update", strFormName, "I9 Section 2", "List C - Document #", objOldData.S2ListCDocNo, objData.S2ListCDocNo, objEmployeeData.EmployeeNo, "")
        End If

        If objOldData.S2ListCDocExpirationDate <> objData.S2ListCDocExpirationDate Then
            InsertToAuditTrail("Update", strFormName, "I9 Section 2", "List C - Expiration Date", CStr(objOldData.S2ListCDocExpirationDate), CStr(objData.S2ListCDocExpirationDate), objEmployeeData.EmployeeNo, "")
        End If

        ' The employment start date is checked on its own, so editing it without touching any
        ' document field still logs a Section 2 row.
        If objOldData.S2dtmCertificationBeganEmploymentDate <> objData.S2dtmCertificationBeganEmploymentDate Then
            InsertToAuditTrail("Update", strFormName, "I9 Section 2", "Employee First Day", CStr(objOldData.S2dtmCertificationBeganEmploymentDate), CStr(objData.S2dtmCertificationBeganEmploymentDate), objEmployeeData.EmployeeNo, "")
        End If

        ' Section 3 checks come last, so the rows from one save are issued in form order from
        ' Section 1 to Section 3.
        If objOldData.S3NewName <> objData.S3NewName Then
            InsertToAuditTrail("Update", strFormName, "I9 Section 3", "New Name - Last Name", objOldData.S3NewName, objData.S3NewName, objEmployeeData.EmployeeNo, "")
        End If

        If objOldData.S3NewNameFirst <> objData.S3NewNameFirst Then
            InsertToAuditTrail("Update", strFormName, "I9 Section 3", "New Name - First Name", objOldData.S3NewNameFirst, objData.S3NewNameFirst, objEmployeeData.EmployeeNo, "")
        End If

        If objOldData.S3NewNameMiddle <> objData.S3NewNameMiddle Then
            InsertToAuditTrail("Update", strFormName, "I9 Section 3", "New Name - Middle Initial", objOldData.S3NewNameMiddle, objData.S3NewNameMiddle, objEmployeeData.EmployeeNo, "")
        End If

        ' Rehire date uses the same compare-then-CStr pattern as the other dates.
        If objOldData.S3dtmDateOfRehire <> objData.S3dtmDateOfRehire Then
            InsertToAuditTrail("Update", strFormName, "I9 Section 3", "Date Of Rehire", CStr(objOldData.S3dtmDateOfRehire), CStr(objData.S3dtmDateOfRehire), objEmployeeData.EmployeeNo, "")
        End If

        If objOldData.S3DocTitle <> objData.S3DocTitle Then
            InsertToAuditTrail("Update", strFormName, "I9 Section 3", "Document Title", objOldData.S3DocTitle, objData.S3DocTitle, objEmployeeData.EmployeeNo, "")
        End If

        If objOldData.S3DocNo <> objData.S3DocNo Then
            InsertToAuditTrail("Update", strFormName, "I9 Section 3", "Document No", objOldData.S3DocNo, objData.S3DocNo, objEmployeeData.EmployeeNo, "")
        End If

        ' This is the last check, so a save with no differences in any of the 48 fields writes no
        ' audit rows at all.
        If objOldData.S3dtmExpirationDate <> objData.S3dtmExpirationDate Then
            InsertToAuditTrail("Update", strFormName, "I9 Section 3", "Expiration Date", CStr(objOldData.S3dtmExpirationDate), CStr(objData.S3dtmExpirationDate), objEmployeeData.EmployeeNo, "")
        End If

    End Sub

#End Region

#End Region

End Class
