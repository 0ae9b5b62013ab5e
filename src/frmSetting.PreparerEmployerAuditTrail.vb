Imports Ionic.Zip
Imports BadgeEntry.Common
Imports BadgeEntry.MsSettingPreparerAndEmployer
Imports BadgeEntry.ComponentLibConstant
Imports System.Data.SqlServerCe
Imports ExceptionHandler.clsExceptionHandler
Imports Microsoft.Reporting.WinForms
Imports Utilities
Imports System.Drawing.Imaging
Imports System.Media

Partial Public Class frmSetting

    ''' <summary>
    ''' Writes one audit trail entry for each employer or preparer field whose stored value differs
    ''' from the value in objData. It relies on getData() still returning the values from before
    ''' this save. If it is called after the new values are stored, old and new would match and
    ''' nothing would be written. If objData is Nothing, the first property read throws before any
    ''' entry is written. Each check stands on its own with no early exit, so one save can write up
    ''' to 188 entries: 12 employer fields, the preparer use-in-report flag, and 7 fields for each
    ''' of 25 preparer slots (12 + 1 + 175). There is no Try block here. If one InsertToAuditTrail
    ''' call throws, the later fields of the same save are not logged.
    ''' </summary>
    Private Sub AuditTrailUpdateSetting(ByVal objData As SettingPreparerAndEmployerData)
        ' Despite its name, this local holds the old side of every comparison, and objData is
        ' always the new side.
        Dim _settingUpdateData As SettingPreparerAndEmployerData
        ' The stored data is read once, so every field is compared against the same snapshot. If
        ' getData returns Nothing, the first comparison throws.
        _settingUpdateData = m_objSetting.getData()

        ' employer tab
        If Not _settingUpdateData.EmployerPrintName = objData.EmployerPrintName Then _
            InsertToAuditTrail("Update", strFormName, "Employer Last Name", _settingUpdateData.EmployerPrintName, objData.EmployerPrintName, "")
        ' Every call passes its arguments in one fixed order: the action "Update", the form name,
        ' the field label, the old value, the new value and an empty last argument. Swapping the
        ' fourth and fifth would record the change backwards. EmployerPrintName, above, is logged
        ' as "Last Name", and EmployerPrintNameFirst, here, as "First Name".
        If Not _settingUpdateData.EmployerPrintNameFirst = objData.EmployerPrintNameFirst Then _
            InsertToAuditTrail("Update", strFormName, "Employer First Name", _settingUpdateData.EmployerPrintNameFirst, objData.EmployerPrintNameFirst, "")
        ' In VB, = binds tighter than Not, so each test reads as Not (old = new) and is true
        ' exactly when the two values differ. House number and street name sit in one property, so
        ' a change to either part writes a single entry that holds both whole strings. For
        ' example, old "12 Main St" and new "14 Main St" give one "Employer Street Name and No"
        ' entry.
        If Not _settingUpdateData.EmployerStreetNameAndNo = objData.EmployerStreetNameAndNo Then _
            InsertToAuditTrail("Update", strFormName, "Employer Street Name and No", _settingUpdateData.EmployerStreetNameAndNo, objData.EmployerStreetNameAndNo, "")
        ' For String fields, VB's = treats Nothing and an empty string as equal. A field that goes
        ' from never set to blank therefore writes no entry.
        If Not _settingUpdateData.EmployerCity = objData.EmployerCity Then _
            InsertToAuditTrail("Update", strFormName, "Employer City", _settingUpdateData.EmployerCity, objData.EmployerCity, "")
        ' Text values are compared exactly as held, so a zip code saved with an added space counts
        ' as a change and gets an entry.
        If Not _settingUpdateData.EmployerZipCode = objData.EmployerZipCode Then _
            InsertToAuditTrail("Update", strFormName, "Employer Zip Code", _settingUpdateData.EmployerZipCode, objData.EmployerZipCode, "")
        ' Entries are written in the order of these checks, so when several employer fields change
        ' in one save, the state entry comes after zip code and before signature. Changing only
        ' the state from "NY" to "NJ" writes exactly one entry, labeled "Employer State", with
        ' "NY" as old and "NJ" as new.
        If Not _settingUpdateData.EmployerState = objData.EmployerState Then _
            InsertToAuditTrail("Update", strFormName, "Employer State", _settingUpdateData.EmployerState, objData.EmployerState, "")
        ' The signature goes through the same = test as the text fields, and the old and new
        ' values are passed to the entry whole. The comparison shows only that they differ, not
        ' which part changed.
        If Not _settingUpdateData.EmployerSignature = objData.EmployerSignature Then _
            InsertToAuditTrail("Update", strFormName, "Employer Signature", _settingUpdateData.EmployerSignature, objData.EmployerSignature, "")
        ' Title, office code, identification number and business organization name are checked for
        ' the employer only. The preparer slots below have no matching checks, so those values are
        ' never audited for a preparer.
        If Not _settingUpdateData.EmployerPrintTitle = objData.EmployerPrintTitle Then _
            InsertToAuditTrail("Update", strFormName, "Employer Title", _settingUpdateData.EmployerPrintTitle, objData.EmployerPrintTitle, "")
        ' Under Option Compare Binary, which VB uses unless the project sets Text, a change that
        ' only alters letter case still counts as a difference. Office code "ab1" becoming "AB1"
        ' therefore writes an entry.
        If Not _settingUpdateData.EmployerOfficeCode = objData.EmployerOfficeCode Then _
            InsertToAuditTrail("Update", strFormName, "Employer Office Code", _settingUpdateData.EmployerOfficeCode, objData.EmployerOfficeCode, "")
        ' The full old and new identification numbers are passed to the entry as they stand.
        If Not _settingUpdateData.EmployerIdentificationNumber = objData.EmployerIdentificationNumber Then _
            InsertToAuditTrail("Update", strFormName, "Employer Identification Number", _settingUpdateData.EmployerIdentificationNumber, objData.EmployerIdentificationNumber, "")
        ' The label is the only argument that names the field. Each label here must stay distinct
        ' from every other label, or two fields' changes would read the same in the trail.
        If Not _settingUpdateData.EmployerBusinessOrganizationName = objData.EmployerBusinessOrganizationName Then _
            InsertToAuditTrail("Update", strFormName, "Employer Business Organization Name", _settingUpdateData.EmployerBusinessOrganizationName, objData.EmployerBusinessOrganizationName, "")
        ' If InsertToAuditTrail takes strings, this Boolean is converted implicitly and written as
        ' True or False.
        If Not _settingUpdateData.EmployerUseInReport = objData.EmployerUseInReport Then _
            InsertToAuditTrail("Update", strFormName, "Employer Use In Report", _settingUpdateData.EmployerUseInReport, objData.EmployerUseInReport, "")

        ' preparer tab
        m_objSettingData.PreparerUseInReport = chkPreparerUseInReport.Checked
        ' The preparer use-in-report flag is checked once, ahead of every slot. When it changes in
        ' the same save as slot fields, its entry is written before theirs.
        If Not _settingUpdateData.PreparerUseInReport = objData.PreparerUseInReport Then _
            InsertToAuditTrail("Update", strFormName, "Preparer Use In Report", _settingUpdateData.PreparerUseInReport, objData.PreparerUseInReport, "")
        ' Slot 1 reads the unsuffixed properties, such as PreparerPrintName and PreparerCity. From
        ' slot 2 on, the slot number is appended to each property and placed in the label, so
        ' PreparerCity2 is logged as "Preparer 2 City". Every slot is checked in the same order:
        ' last name, first name, street, city, zip code, state, signature. Slots are checked
        ' whether or not they are filled, and a slot that stays empty writes nothing.
        If Not _settingUpdateData.PreparerPrintName = objData.PreparerPrintName Then _
            InsertToAuditTrail("Update", strFormName, "Preparer 1 Last Name", _settingUpdateData.PreparerPrintName, objData.PreparerPrintName, "")
        ' The first name lives in PrintNameFirst, not PrintName. The two are easy to swap when a
        ' check is copied.
        If Not _settingUpdateData.PreparerPrintNameFirst = objData.PreparerPrintNameFirst Then _
            InsertToAuditTrail("Update", strFormName, "Preparer 1 First Name", _settingUpdateData.PreparerPrintNameFirst, objData.PreparerPrintNameFirst, "")
        ' Apart from the audit calls, the assignment to m_objSettingData.PreparerUseInReport above
        ' is the one statement in this method that writes to form state. It copies the checkbox
        ' into that field and leaves objData alone, so the preparer flag comparison still uses
        ' whatever the caller placed in objData.
        If Not _settingUpdateData.PreparerStreetNameAndNo = objData.PreparerStreetNameAndNo Then _
            InsertToAuditTrail("Update", strFormName, "Preparer 1 Street Name and No", _settingUpdateData.PreparerStreetNameAndNo, objData.PreparerStreetNameAndNo, "")
        ' Slot 1 has no suffix, so its city lives in PreparerCity, and a search for "City1" finds
        ' nothing. A change from "Springfield" to "Shelbyville" writes one entry labeled "Preparer
        ' 1 City".
        If Not _settingUpdateData.PreparerCity = objData.PreparerCity Then _
            InsertToAuditTrail("Update", strFormName, "Preparer 1 City", _settingUpdateData.PreparerCity, objData.PreparerCity, "")
        ' Within every slot the address is checked as street, city, zip code, then state. When
        ' several address fields of one slot change together, their entries appear in that order.
        If Not _settingUpdateData.PreparerZipCode = objData.PreparerZipCode Then _
            InsertToAuditTrail("Update", strFormName, "Preparer 1 Zip Code", _settingUpdateData.PreparerZipCode, objData.PreparerZipCode, "")
        ' Each check reads four properties: the same property on the snapshot and on objData, once
        ' in the test and again as the old and new arguments. With the label, that makes five
        ' places per check that must name the same field and slot.
        If Not _settingUpdateData.PreparerState = objData.PreparerState Then _
            InsertToAuditTrail("Update", strFormName, "Preparer 1 State", _settingUpdateData.PreparerState, objData.PreparerState, "")
        ' Slot 1 closes with its signature. Its seven checks run one after another with no shared
        ' condition, so clearing a fully filled slot 1 writes seven entries, one per field, in the
        ' order shown.
        If Not _settingUpdateData.PreparerSignature = objData.PreparerSignature Then _
            InsertToAuditTrail("Update", strFormName, "Preparer 1 Signature", _settingUpdateData.PreparerSignature, objData.PreparerSignature, "")
        ' Slot 2 is the first with a numeric suffix. The property suffix and the label number must
        ' match in every pair below, or a real change is logged under another preparer's slot.
        If Not _settingUpdateData.PreparerPrintName2 = objData.PreparerPrintName2 Then _
            InsertToAuditTrail("Update", strFormName, "Preparer 2 Last Name", _settingUpdateData.PreparerPrintName2, objData.PreparerPrintName2, "")
        ' A preparer moving between slots is logged per slot, not as a move. Copying a fully
        ' filled slot 2 into an empty slot 3 and blanking slot 2 writes up to 14 entries: seven
        ' from old to blank under slot 2 and seven from blank to new under slot 3.
        If Not _settingUpdateData.PreparerPrintNameFirst2 = objData.PreparerPrintNameFirst2 Then _
            InsertToAuditTrail("Update", strFormName, "Preparer 2 First Name", _settingUpdateData.PreparerPrintNameFirst2, objData.PreparerPrintNameFirst2, "")
        ' Five places per check across seven checks means 35 spots in each slot block that carry
        ' the slot's number. All of them must change when a block is copied to make another slot.
        If Not _settingUpdateData.PreparerStreetNameAndNo2 = objData.PreparerStreetNameAndNo2 Then _
            InsertToAuditTrail("Update", strFormName, "Preparer 2 Street Name and No", _settingUpdateData.PreparerStreetNameAndNo2, objData.PreparerStreetNameAndNo2, "")
        ' Only the final values are compared. If a user changes preparer 2's street and then types
        ' the old street back before saving, the snapshot and objData hold the same text and no
        ' entry is written.
        If Not _settingUpdateData.PreparerCity2 = objData.PreparerCity2 Then _
            InsertToAuditTrail("Update", strFormName, "Preparer 2 City", _settingUpdateData.PreparerCity2, objData.PreparerCity2, "")
        ' A save with no edits still runs all 188 comparisons, and none of them writes an entry,
        ' so the trail is left untouched.
        If Not _settingUpdateData.PreparerZipCode2 = objData.PreparerZipCode2 Then _
            InsertToAuditTrail("Update", strFormName, "Preparer 2 Zip Code", _settingUpdateData.PreparerZipCode2, objData.PreparerZipCode2, "")
        ' Swapping the preparers in slots 2 and 3 writes each differing field twice, once under
        ' each slot's label. Each slot is compared only with its own earlier values.
        If Not _settingUpdateData.PreparerState2 = objData.PreparerState2 Then _
            InsertToAuditTrail("Update", strFormName, "Preparer 2 State", _settingUpdateData.PreparerState2, objData.PreparerState2, "")
        ' The signature check does not depend on the name checks above it. A new signature with an
        ' unchanged name writes only the "Preparer 2 Signature" entry.
        If Not _settingUpdateData.PreparerSignature2 = objData.PreparerSignature2 Then _
            InsertToAuditTrail("Update", strFormName, "Preparer 2 Signature", _settingUpdateData.PreparerSignature2, objData.PreparerSignature2, "")
        ' Slot 3 begins here. Every slot block is seven two-line checks, each a single-line If
        ' joined by a line continuation with no End If. Adding a second statement to a check means
        ' turning it into a block If.
        If Not _settingUpdateData.PreparerPrintName3 = objData.PreparerPrintName3 Then _
            InsertToAuditTrail("Update", strFormName, "Preparer 3 Last Name", _settingUpdateData.PreparerPrintName3, objData.PreparerPrintName3, "")
        ' A first name changed from "Ann" to "Anne" writes "Preparer 3 First Name" with those two
        ' values. If the last name is unchanged, the last-name check above writes nothing.
        If Not _settingUpdateData.PreparerPrintNameFirst3 = objData.PreparerPrintNameFirst3 Then _
            InsertToAuditTrail("Update", strFormName, "Preparer 3 First Name", _settingUpdateData.PreparerPrintNameFirst3, objData.PreparerPrintNameFirst3, "")
        ' Street text is compared whole, so "5 Oak Ave" becoming "5 Oak Avenue" counts as a change
        ' even though only the spelling of the street differs.
        If Not _settingUpdateData.PreparerStreetNameAndNo3 = objData.PreparerStreetNameAndNo3 Then _
            InsertToAuditTrail("Update", strFormName, "Preparer 3 Street Name and No", _settingUpdateData.PreparerStreetNameAndNo3, objData.PreparerStreetNameAndNo3, "")
        ' A value going from text to Nothing also differs. If slot 3's city was "Dayton" and
        ' objData holds Nothing, the entry carries "Dayton" as old and Nothing as new.
        If Not _settingUpdateData.PreparerCity3 = objData.PreparerCity3 Then _
            InsertToAuditTrail("Update", strFormName, "Preparer 3 City", _settingUpdateData.PreparerCity3, objData.PreparerCity3, "")
        ' Counting from the first employer check, field k of slot N is check number 13 + 7 × (N −
        ' 1) + k. Zip code is field 5, so this check for slot 3 is number 13 + 14 + 5 = 32.
        If Not _settingUpdateData.PreparerZipCode3 = objData.PreparerZipCode3 Then _
            InsertToAuditTrail("Update", strFormName, "Preparer 3 Zip Code", _settingUpdateData.PreparerZipCode3, objData.PreparerZipCode3, "")
        ' State follows the same rule as every other field: one entry per differing value. Nothing
        ' here checks whether the new state is valid or agrees with the zip code.
        If Not _settingUpdateData.PreparerState3 = objData.PreparerState3 Then _
            InsertToAuditTrail("Update", strFormName, "Preparer 3 State", _settingUpdateData.PreparerState3, objData.PreparerState3, "")
        ' In a partly filled slot, only the fields that change write entries. Adding just a
        ' signature to an otherwise empty slot 3 writes one entry, because the six other fields
        ' stay Nothing or empty on both sides.
        If Not _settingUpdateData.PreparerSignature3 = objData.PreparerSignature3 Then _
            InsertToAuditTrail("Update", strFormName, "Preparer 3 Signature", _settingUpdateData.PreparerSignature3, objData.PreparerSignature3, "")
        ' Slot 4 starts here. By the count above, its last name is check 13 + 21 + 1 = 35 of the
        ' 188.
        If Not _settingUpdateData.PreparerPrintName4 = objData.PreparerPrintName4 Then _
            InsertToAuditTrail("Update", strFormName, "Preparer 4 Last Name", _settingUpdateData.PreparerPrintName4, objData.PreparerPrintName4, "")
        ' A full rename of preparer 4 writes two separate entries, last name first and then first
        ' name. The trail has to be read by label to piece the whole new name together.
        If Not _settingUpdateData.PreparerPrintNameFirst4 = objData.PreparerPrintNameFirst4 Then _
            InsertToAuditTrail("Update", strFormName, "Preparer 4 First Name", _settingUpdateData.PreparerPrintNameFirst4, objData.PreparerPrintNameFirst4, "")
        ' The street label reads "Street Name and No" in every slot and for the employer. Keeping
        ' that text identical lets the trail be filtered for one kind of field across all slots.
        If Not _settingUpdateData.PreparerStreetNameAndNo4 = objData.PreparerStreetNameAndNo4 Then _
            InsertToAuditTrail("Update", strFormName, "Preparer 4 Street Name and No", _settingUpdateData.PreparerStreetNameAndNo4, objData.PreparerStreetNameAndNo4, "")
        ' The fourth argument of every call starts with _settingUpdateData and the fifth with
        ' objData. A new check can be verified by that pattern before it is added.
        If Not _settingUpdateData.PreparerCity4 = objData.PreparerCity4 Then _
            InsertToAuditTrail("Update", strFormName, "Preparer 4 City", _settingUpdateData.PreparerCity4, objData.PreparerCity4, "")
        ' A zip code that was never set and is now "" writes nothing. One that is now "0" writes
        ' an entry with Nothing as old and "0" as new.
        If Not _settingUpdateData.PreparerZipCode4 = objData.PreparerZipCode4 Then _
            InsertToAuditTrail("Update", strFormName, "Preparer 4 Zip Code", _settingUpdateData.PreparerZipCode4, objData.PreparerZipCode4, "")
        If Not _settingUpdateData.PreparerState4 = objData.PreparerState4 Then _
            InsertToAuditTrail("Update", strFormName, "Preparer 4 State", _settingUpdateData.PreparerState4, objData.PreparerState4, "")
        If Not _settingUpdateData.PreparerSignature4 = objData.PreparerSignature4 Then _
            InsertToAuditTrail("Update", strFormName, "Preparer 4 Signature", _settingUpdateData.PreparerSignature4, objData.PreparerSignature4, "")
        ' Slot 5 starts here, at check 13 + 28 + 1 = 42.
        If Not _settingUpdateData.PreparerPrintName5 = objData.PreparerPrintName5 Then _
            InsertToAuditTrail("Update", strFormName, "Preparer 5 Last Name", _settingUpdateData.PreparerPrintName5, objData.PreparerPrintName5, "")
        If Not _settingUpdateData.PreparerPrintNameFirst5 = objData.PreparerPrintNameFirst5 Then _
            InsertToAuditTrail("Update", strFormName, "Preparer 5 First Name", _settingUpdateData.PreparerPrintNameFirst5, objData.PreparerPrintNameFirst5, "")
        ' The action argument stays "Update" even when a field goes from blank to filled or from
        ' filled to blank. Whether a value was added or cleared shows only in the old and new
        ' values, not in the action.
        If Not _settingUpdateData.PreparerStreetNameAndNo5 = objData.PreparerStreetNameAndNo5 Then _
            InsertToAuditTrail("Update", strFormName, "Preparer 5 Street Name and No", _settingUpdateData.PreparerStreetNameAndNo5, objData.PreparerStreetNameAndNo5, "")
        If Not _settingUpdateData.PreparerCity5 = objData.PreparerCity5 Then _
            InsertToAuditTrail("Update", strFormName, "Preparer 5 City", _settingUpdateData.PreparerCity5, objData.PreparerCity5, "")
        If Not _settingUpdateData.PreparerZipCode5 = objData.PreparerZipCode5 Then _
            InsertToAuditTrail("Update", strFormName, "Preparer 5 Zip Code", _settingUpdateData.PreparerZipCode5, objData.PreparerZipCode5, "")
        If Not _settingUpdateData.PreparerState5 = objData.PreparerState5 Then _
            InsertToAuditTrail("Update", strFormName, "Preparer 5 State", _settingUpdateData.PreparerState5, objData.PreparerState5, "")
        ' The signature closes slot 5 as check 13 + 28 + 7 = 48. The next check moves on to slot
        ' 6's last name.
        If Not _settingUpdateData.PreparerSignature5 = objData.PreparerSignature5 Then _
            InsertToAuditTrail("Update", strFormName, "Preparer 5 Signature", _settingUpdateData.PreparerSignature5, objData.PreparerSignature5, "")
        ' Slot 6 starts here. Entries follow slot order, not edit order, so a save that touched
        ' slot 6 before slot 2 still writes slot 2's entries first.
        If Not _settingUpdateData.PreparerPrintName6 = objData.PreparerPrintName6 Then _
            InsertToAuditTrail("Update", strFormName, "Preparer 6 Last Name", _settingUpdateData.PreparerPrintName6, objData.PreparerPrintName6, "")
        If Not _settingUpdateData.PreparerPrintNameFirst6 = objData.PreparerPrintNameFirst6 Then _
            InsertToAuditTrail("Update", strFormName, "Preparer 6 First Name", _settingUpdateData.PreparerPrintNameFirst6, objData.PreparerPrintNameFirst6, "")
        ' Every entry gets the same strFormName, so the form name cannot tell employer fields from
        ' preparer fields. The "Employer" or "Preparer N" at the start of the label does that.
        If Not _settingUpdateData.PreparerStreetNameAndNo6 = objData.PreparerStreetNameAndNo6 Then _
            InsertToAuditTrail("Update", strFormName, "Preparer 6 Street Name and No", _settingUpdateData.PreparerStreetNameAndNo6, objData.PreparerStreetNameAndNo6, "")
        If Not _settingUpdateData.PreparerCity6 = objData.PreparerCity6 Then _
            InsertToAuditTrail("Update", strFormName, "Preparer 6 City", _settingUpdateData.PreparerCity6, objData.PreparerCity6, "")
        If Not _settingUpdateData.PreparerZipCode6 = objData.PreparerZipCode6 Then _
            InsertToAuditTrail("Update", strFormName, "Preparer 6 Zip Code", _settingUpdateData.PreparerZipCode6, objData.PreparerZipCode6, "")
        If Not _settingUpdateData.PreparerState6 = objData.PreparerState6 Then _
            InsertToAuditTrail("Update", strFormName, "Preparer 6 State", _settingUpdateData.PreparerState6, objData.PreparerState6, "")
        If Not _settingUpdateData.PreparerSignature6 = objData.PreparerSignature6 Then _
            InsertToAuditTrail("Update", strFormName, "Preparer 6 Signature", _settingUpdateData.PreparerSignature6, objData.PreparerSignature6, "")
        ' Slot 7 starts here, at check 13 + 42 + 1 = 56.
        If Not _settingUpdateData.PreparerPrintName7 = objData.PreparerPrintName7 Then _
            InsertToAuditTrail("Update", strFormName, "Preparer 7 Last Name", _settingUpdateData.PreparerPrintName7, objData.PreparerPrintName7, "")
        If Not _settingUpdateData.PreparerPrintNameFirst7 = objData.PreparerPrintNameFirst7 Then _
            InsertToAuditTrail("Update", strFormName, "Preparer 7 First Name", _settingUpdateData.PreparerPrintNameFirst7, objData.PreparerPrintNameFirst7, "")
        If Not _settingUpdateData.PreparerStreetNameAndNo7 = objData.PreparerStreetNameAndNo7 Then _
            InsertToAuditTrail("Update", strFormName, "Preparer 7 Street Name and No", _settingUpdateData.PreparerStreetNameAndNo7, objData.PreparerStreetNameAndNo7, "")
        ' Changing only PreparerCity7 writes exactly one entry, labeled "Preparer 7 City", and the
        ' other 187 comparisons find no difference.
        If Not _settingUpdateData.PreparerCity7 = objData.PreparerCity7 Then _
            InsertToAuditTrail("Update", strFormName, "Preparer 7 City", _settingUpdateData.PreparerCity7, objData.PreparerCity7, "")
        If Not _settingUpdateData.PreparerZipCode7 = objData.PreparerZipCode7 Then _
            InsertToAuditTrail("Update", strFormName, "Preparer 7 Zip Code", _settingUpdateData.PreparerZipCode7, objData.PreparerZipCode7, "")
        If Not _settingUpdateData.PreparerState7 = objData.PreparerState7 Then _
            InsertToAuditTrail("Update", strFormName, "Preparer 7 State", _settingUpdateData.PreparerState7, objData.PreparerState7, "")
        If Not _settingUpdateData.PreparerSignature7 = objData.PreparerSignature7 Then _
            InsertToAuditTrail("Update", strFormName, "Preparer 7 Signature", _settingUpdateData.PreparerSignature7, objData.PreparerSignature7, "")
        ' Slot 8 starts here. Each slot can add at most seven entries to one save, however many of
        ' its fields the user edits.
        If Not _settingUpdateData.PreparerPrintName8 = objData.PreparerPrintName8 Then _
            InsertToAuditTrail("Update", strFormName, "Preparer 8 Last Name", _settingUpdateData.PreparerPrintName8, objData.PreparerPrintName8, "")
        If Not _settingUpdateData.PreparerPrintNameFirst8 = objData.PreparerPrintNameFirst8 Then _
            InsertToAuditTrail("Update", strFormName, "Preparer 8 First Name", _settingUpdateData.PreparerPrintNameFirst8, objData.PreparerPrintNameFirst8, "")
        If Not _settingUpdateData.PreparerStreetNameAndNo8 = objData.PreparerStreetNameAndNo8 Then _
            InsertToAuditTrail("Update", strFormName, "Preparer 8 Street Name and No", _settingUpdateData.PreparerStreetNameAndNo8, objData.PreparerStreetNameAndNo8, "")
        If Not _settingUpdateData.PreparerCity8 = objData.PreparerCity8 Then _
            InsertToAuditTrail("Update", strFormName, "Preparer 8 City", _settingUpdateData.PreparerCity8, objData.PreparerCity8, "")
        ' The last argument is the same empty string for every field, so no check attaches detail
        ' beyond the label and the two values.
        If Not _settingUpdateData.PreparerZipCode8 = objData.PreparerZipCode8 Then _
            InsertToAuditTrail("Update", strFormName, "Preparer 8 Zip Code", _settingUpdateData.PreparerZipCode8, objData.PreparerZipCode8, "")
        If Not _settingUpdateData.PreparerState8 = objData.PreparerState8 Then _
            InsertToAuditTrail("Update", strFormName, "Preparer 8 State", _settingUpdateData.PreparerState8, objData.PreparerState8, "")
        If Not _settingUpdateData.PreparerSignature8 = objData.PreparerSignature8 Then _
            InsertToAuditTrail("Update", strFormName, "Preparer 8 Signature", _settingUpdateData.PreparerSignature8, objData.PreparerSignature8, "")
        ' Slot 9 is the last slot with a one-digit suffix. Slots 1 to 9 together make 63 checks,
        ' running from check 14 to check 76.
        If Not _settingUpdateData.PreparerPrintName9 = objData.PreparerPrintName9 Then _
            InsertToAuditTrail("Update", strFormName, "Preparer 9 Last Name", _settingUpdateData.PreparerPrintName9, objData.PreparerPrintName9, "")
        If Not _settingUpdateData.PreparerPrintNameFirst9 = objData.PreparerPrintNameFirst9 Then _
            InsertToAuditTrail("Update", strFormName, "Preparer 9 First Name", _settingUpdateData.PreparerPrintNameFirst9, objData.PreparerPrintNameFirst9, "")
        If Not _settingUpdateData.PreparerStreetNameAndNo9 = objData.PreparerStreetNameAndNo9 Then _
            InsertToAuditTrail("Update", strFormName, "Preparer 9 Street Name and No", _settingUpdateData.PreparerStreetNameAndNo9, objData.PreparerStreetNameAndNo9, "")
        If Not _settingUpdateData.PreparerCity9 = objData.PreparerCity9 Then _
            InsertToAuditTrail("Update", strFormName, "Preparer 9 City", _settingUpdateData.PreparerCity9, objData.PreparerCity9, "")
        If Not _settingUpdateData.PreparerZipCode9 = objData.PreparerZipCode9 Then _
            InsertToAuditTrail("Update", strFormName, "Preparer 9 Zip Code", _settingUpdateData.PreparerZipCode9, objData.PreparerZipCode9, "")
        If Not _settingUpdateData.PreparerState9 = objData.PreparerState9 Then _
            InsertToAuditTrail("Update", strFormName, "Preparer 9 State", _settingUpdateData.PreparerState9, objData.PreparerState9, "")
        ' This is check 13 + 56 + 7 = 76, the end of the one-digit slots.
        If Not _settingUpdateData.PreparerSignature9 = objData.PreparerSignature9 Then _
            InsertToAuditTrail("Update", strFormName, "Preparer 9 Signature", _settingUpdateData.PreparerSignature9, objData.PreparerSignature9, "")
        ' From slot 10 the suffix has two digits, and the rule stays the same: PreparerPrintName10
        ' is logged as "Preparer 10 Last Name".
        If Not _settingUpdateData.PreparerPrintName10 = objData.PreparerPrintName10 Then _
            InsertToAuditTrail("Update", strFormName, "Preparer 10 Last Name", _settingUpdateData.PreparerPrintName10, objData.PreparerPrintName10, "")
        ' Label text "Preparer 1" is a prefix of the labels for slots 10 to 19, such as "Preparer
        ' 10 First Name". A text search for slot 1's entries needs the trailing space, as in
        ' "Preparer 1 ", to keep those slots out.
        If Not _settingUpdateData.PreparerPrintNameFirst10 = objData.PreparerPrintNameFirst10 Then _
            InsertToAuditTrail("Update", strFormName, "Preparer 10 First Name", _settingUpdateData.PreparerPrintNameFirst10, objData.PreparerPrintNameFirst10, "")
        If Not _settingUpdateData.PreparerStreetNameAndNo10 = objData.PreparerStreetNameAndNo10 Then _
            InsertToAuditTrail("Update", strFormName, "Preparer 10 Street Name and No", _settingUpdateData.PreparerStreetNameAndNo10, objData.PreparerStreetNameAndNo10, "")
        If Not _settingUpdateData.PreparerCity10 = objData.PreparerCity10 Then _
            InsertToAuditTrail("Update", strFormName, "Preparer 10 City", _settingUpdateData.PreparerCity10, objData.PreparerCity10, "")
        If Not _settingUpdateData.PreparerZipCode10 = objData.PreparerZipCode10 Then _
            InsertToAuditTrail("Update", strFormName, "Preparer 10 Zip Code", _settingUpdateData.PreparerZipCode10, objData.PreparerZipCode10, "")
        If Not _settingUpdateData.PreparerState10 = objData.PreparerState10 Then _
            InsertToAuditTrail("Update", strFormName, "Preparer 10 State", _settingUpdateData.PreparerState10, objData.PreparerState10, "")
        If Not _settingUpdateData.PreparerSignature10 = objData.PreparerSignature10 Then _
            InsertToAuditTrail("Update", strFormName, "Preparer 10 Signature", _settingUpdateData.PreparerSignature10, objData.PreparerSignature10, "")
        ' Slot 11 starts here, at check 13 + 70 + 1 = 84.
        If Not _settingUpdateData.PreparerPrintName11 = objData.PreparerPrintName11 Then _
            InsertToAuditTrail("Update", strFormName, "Preparer 11 Last Name", _settingUpdateData.PreparerPrintName11, objData.PreparerPrintName11, "")
        If Not _settingUpdateData.PreparerPrintNameFirst11 = objData.PreparerPrintNameFirst11 Then _
            InsertToAuditTrail("Update", strFormName, "Preparer 11 First Name", _settingUpdateData.PreparerPrintNameFirst11, objData.PreparerPrintNameFirst11, "")
        If Not _settingUpdateData.PreparerStreetNameAndNo11 = objData.PreparerStreetNameAndNo11 Then _
            InsertToAuditTrail("Update", strFormName, "Preparer 11 Street Name and No", _settingUpdateData.PreparerStreetNameAndNo11, objData.PreparerStreetNameAndNo11, "")
        If Not _settingUpdateData.PreparerCity11 = objData.PreparerCity11 Then _
            InsertToAuditTrail("Update", strFormName, "Preparer 11 City", _settingUpdateData.PreparerCity11, objData.PreparerCity11, "")
        If Not _settingUpdateData.PreparerZipCode11 = objData.PreparerZipCode11 Then _
            InsertToAuditTrail("Update", strFormName, "Preparer 11 Zip Code", _settingUpdateData.PreparerZipCode11, objData.PreparerZipCode11, "")
        If Not _settingUpdateData.PreparerState11 = objData.PreparerState11 Then _
            InsertToAuditTrail("Update", strFormName, "Preparer 11 State", _settingUpdateData.PreparerState11, objData.PreparerState11, "")
        If Not _settingUpdateData.PreparerSignature11 = objData.PreparerSignature11 Then _
            InsertToAuditTrail("Update", strFormName, "Preparer 11 Signature", _settingUpdateData.PreparerSignature11, objData.PreparerSignature11, "")
        ' Slot 12 starts here. Clearing slots 12 through 25 after all of them were fully filled
        ' would write 14 × 7 = 98 entries in one save.
        If Not _settingUpdateData.PreparerPrintName12 = objData.PreparerPrintName12 Then _
            InsertToAuditTrail("Update", strFormName, "Preparer 12 Last Name", _settingUpdateData.PreparerPrintName12, objData.PreparerPrintName12, "")
        If Not _settingUpdateData.PreparerPrintNameFirst12 = objData.PreparerPrintNameFirst12 Then _
            InsertToAuditTrail("Update", strFormName, "Preparer 12 First Name", _settingUpdateData.PreparerPrintNameFirst12, objData.PreparerPrintNameFirst12, "")
        If Not _settingUpdateData.PreparerStreetNameAndNo12 = objData.PreparerStreetNameAndNo12 Then _
            InsertToAuditTrail("Update", strFormName, "Preparer 12 Street Name and No", _settingUpdateData.PreparerStreetNameAndNo12, objData.PreparerStreetNameAndNo12, "")
        If Not _settingUpdateData.PreparerCity12 = objData.PreparerCity12 Then _
            InsertToAuditTrail("Update", strFormName, "Preparer 12 City", _settingUpdateData.PreparerCity12, objData.PreparerCity12, "")
        If Not _settingUpdateData.PreparerZipCode12 = objData.PreparerZipCode12 Then _
            InsertToAuditTrail("Update", strFormName, "Preparer 12 Zip Code", _settingUpdateData.PreparerZipCode12, objData.PreparerZipCode12, "")
        If Not _settingUpdateData.PreparerState12 = objData.PreparerState12 Then _
            InsertToAuditTrail("Update", strFormName, "Preparer 12 State", _settingUpdateData.PreparerState12, objData.PreparerState12, "")
        If Not _settingUpdateData.PreparerSignature12 = objData.PreparerSignature12 Then _
            InsertToAuditTrail("Update", strFormName, "Preparer 12 Signature", _settingUpdateData.PreparerSignature12, objData.PreparerSignature12, "")
        ' Slot 13 starts here. Its checks are no different from slot 2's apart from the number, so
        ' a difference between two slot blocks, other than the number, is worth a close look
        ' before copying either.
        If Not _settingUpdateData.PreparerPrintName13 = objData.PreparerPrintName13 Then _
            InsertToAuditTrail("Update", strFormName, "Preparer 13 Last Name", _settingUpdateData.PreparerPrintName13, objData.PreparerPrintName13, "")
        If Not _settingUpdateData.PreparerPrintNameFirst13 = objData.PreparerPrintNameFirst13 Then _
            InsertToAuditTrail("Update", strFormName, "Preparer 13 First Name", _settingUpdateData.PreparerPrintNameFirst13, objData.PreparerPrintNameFirst13, "")
        If Not _settingUpdateData.PreparerStreetNameAndNo13 = objData.PreparerStreetNameAndNo13 Then _
            InsertToAuditTrail("Update", strFormName, "Preparer 13 Street Name and No", _settingUpdateData.PreparerStreetNameAndNo13, objData.PreparerStreetNameAndNo13, "")
        If Not _settingUpdateData.PreparerCity13 = objData.PreparerCity13 Then _
            InsertToAuditTrail("Update", strFormName, "Preparer 13 City", _settingUpdateData.PreparerCity13, objData.PreparerCity13, "")
        If Not _settingUpdateData.PreparerZipCode13 = objData.PreparerZipCode13 Then _
            InsertToAuditTrail("Update", strFormName, "Preparer 13 Zip Code", _settingUpdateData.PreparerZipCode13, objData.PreparerZipCode13, "")
        If Not _settingUpdateData.PreparerState13 = objData.PreparerState13 Then _
            InsertToAuditTrail("Update", strFormName, "Preparer 13 State", _settingUpdateData.PreparerState13, objData.PreparerState13, "")
        If Not _settingUpdateData.PreparerSignature13 = objData.PreparerSignature13 Then _
            InsertToAuditTrail("Update", strFormName, "Preparer 13 Signature", _settingUpdateData.PreparerSignature13, objData.PreparerSignature13, "")
        If Not _settingUpdateData.PreparerPrintName14 = objData.PreparerPrintName14 Then _
            InsertToAuditTrail("Update", strFormName, "Preparer 14 Last Name", _settingUpdateData.PreparerPrintName14, objData.PreparerPrintName14, "")
        If Not _settingUpdateData.PreparerPrintNameFirst14 = objData.PreparerPrintNameFirst14 Then _
            InsertToAuditTrail("Update", strFormName, "Preparer 14 First Name", _settingUpdateData.PreparerPrintNameFirst14, objData.PreparerPrintNameFirst14, "")
        If Not _settingUpdateData.PreparerStreetNameAndNo14 = objData.PreparerStreetNameAndNo14 Then _
            InsertToAuditTrail("Update", strFormName, "Preparer 14 Street Name and No", _settingUpdateData.PreparerStreetNameAndNo14, objData.PreparerStreetNameAndNo14, "")
        If Not _settingUpdateData.PreparerCity14 = objData.PreparerCity14 Then _
            InsertToAuditTrail("Update", strFormName, "Preparer 14 City", _settingUpdateData.PreparerCity14, objData.PreparerCity14, "")
        If Not _settingUpdateData.PreparerZipCode14 = objData.PreparerZipCode14 Then _
            InsertToAuditTrail("Update", strFormName, "Preparer 14 Zip Code", _settingUpdateData.PreparerZipCode14, objData.PreparerZipCode14, "")
        If Not _settingUpdateData.PreparerState14 = objData.PreparerState14 Then _
            InsertToAuditTrail("Update", strFormName, "Preparer 14 State", _settingUpdateData.PreparerState14, objData.PreparerState14, "")
        If Not _settingUpdateData.PreparerSignature14 = objData.PreparerSignature14 Then _
            InsertToAuditTrail("Update", strFormName, "Preparer 14 Signature", _settingUpdateData.PreparerSignature14, objData.PreparerSignature14, "")
        ' Slot 15 starts here, at check 13 + 98 + 1 = 112.
        If Not _settingUpdateData.PreparerPrintName15 = objData.PreparerPrintName15 Then _
            InsertToAuditTrail("Update", strFormName, "Preparer 15 Last Name", _settingUpdateData.PreparerPrintName15, objData.PreparerPrintName15, "")
        If Not _settingUpdateData.PreparerPrintNameFirst15 = objData.PreparerPrintNameFirst15 Then _
            InsertToAuditTrail("Update", strFormName, "Preparer 15 First Name", _settingUpdateData.PreparerPrintNameFirst15, objData.PreparerPrintNameFirst15, "")
        If Not _settingUpdateData.PreparerStreetNameAndNo15 = objData.PreparerStreetNameAndNo15 Then _
            InsertToAuditTrail("Update", strFormName, "Preparer 15 Street Name and No", _settingUpdateData.PreparerStreetNameAndNo15, objData.PreparerStreetNameAndNo15, "")
        If Not _settingUpdateData.PreparerCity15 = objData.PreparerCity15 Then _
            InsertToAuditTrail("Update", strFormName, "Preparer 15 City", _settingUpdateData.PreparerCity15, objData.PreparerCity15, "")
        If Not _settingUpdateData.PreparerZipCode15 = objData.PreparerZipCode15 Then _
            InsertToAuditTrail("Update", strFormName, "Preparer 15 Zip Code", _settingUpdateData.PreparerZipCode15, objData.PreparerZipCode15, "")
        If Not _settingUpdateData.PreparerState15 = objData.PreparerState15 Then _
            InsertToAuditTrail("Update", strFormName, "Preparer 15 State", _settingUpdateData.PreparerState15, objData.PreparerState15, "")
        If Not _settingUpdateData.PreparerSignature15 = objData.PreparerSignature15 Then _
            InsertToAuditTrail("Update", strFormName, "Preparer 15 Signature", _settingUpdateData.PreparerSignature15, objData.PreparerSignature15, "")
        ' Slot 16 starts here. Only this slot's own earlier values are compared, so a preparer who
        ' already sits in another slot is not treated as a duplicate.
        If Not _settingUpdateData.PreparerPrintName16 = objData.PreparerPrintName16 Then _
            InsertToAuditTrail("Update", strFormName, "Preparer 16 Last Name", _settingUpdateData.PreparerPrintName16, objData.PreparerPrintName16, "")
        If Not _settingUpdateData.PreparerPrintNameFirst16 = objData.PreparerPrintNameFirst16 Then _
            InsertToAuditTrail("Update", strFormName, "Preparer 16 First Name", _settingUpdateData.PreparerPrintNameFirst16, objData.PreparerPrintNameFirst16, "")
        If Not _settingUpdateData.PreparerStreetNameAndNo16 = objData.PreparerStreetNameAndNo16 Then _
            InsertToAuditTrail("Update", strFormName, "Preparer 16 Street Name and No", _settingUpdateData.PreparerStreetNameAndNo16, objData.PreparerStreetNameAndNo16, "")
        If Not _settingUpdateData.PreparerCity16 = objData.PreparerCity16 Then _
            InsertToAuditTrail("Update", strFormName, "Preparer 16 City", _settingUpdateData.PreparerCity16, objData.PreparerCity16, "")
        If Not _settingUpdateData.PreparerZipCode16 = objData.PreparerZipCode16 Then _
            InsertToAuditTrail("Update", strFormName, "Preparer 16 Zip Code", _settingUpdateData.PreparerZipCode16, objData.PreparerZipCode16, "")
        If Not _settingUpdateData.PreparerState16 = objData.PreparerState16 Then _
            InsertToAuditTrail("Update", strFormName, "Preparer 16 State", _settingUpdateData.PreparerState16, objData.PreparerState16, "")
        If Not _settingUpdateData.PreparerSignature16 = objData.PreparerSignature16 Then _
            InsertToAuditTrail("Update", strFormName, "Preparer 16 Signature", _settingUpdateData.PreparerSignature16, objData.PreparerSignature16, "")
        If Not _settingUpdateData.PreparerPrintName17 = objData.PreparerPrintName17 Then _
            InsertToAuditTrail("Update", strFormName, "Preparer 17 Last Name", _settingUpdateData.PreparerPrintName17, objData.PreparerPrintName17, "")
        If Not _settingUpdateData.PreparerPrintNameFirst17 = objData.PreparerPrintNameFirst17 Then _
            InsertToAuditTrail("Update", strFormName, "Preparer 17 First Name", _settingUpdateData.PreparerPrintNameFirst17, objData.PreparerPrintNameFirst17, "")
        If Not _settingUpdateData.PreparerStreetNameAndNo17 = objData.PreparerStreetNameAndNo17 Then _
            InsertToAuditTrail("Update", strFormName, "Preparer 17 Street Name and No", _settingUpdateData.PreparerStreetNameAndNo17, objData.PreparerStreetNameAndNo17, "")
        If Not _settingUpdateData.PreparerCity17 = objData.PreparerCity17 Then _
            InsertToAuditTrail("Update", strFormName, "Preparer 17 City", _settingUpdateData.PreparerCity17, objData.PreparerCity17, "")
        If Not _settingUpdateData.PreparerZipCode17 = objData.PreparerZipCode17 Then _
            InsertToAuditTrail("Update", strFormName, "Preparer 17 Zip Code", _settingUpdateData.PreparerZipCode17, objData.PreparerZipCode17, "")
        If Not _settingUpdateData.PreparerState17 = objData.PreparerState17 Then _
            InsertToAuditTrail("Update", strFormName, "Preparer 17 State", _settingUpdateData.PreparerState17, objData.PreparerState17, "")
        If Not _settingUpdateData.PreparerSignature17 = objData.PreparerSignature17 Then _
            InsertToAuditTrail("Update", strFormName, "Preparer 17 Signature", _settingUpdateData.PreparerSignature17, objData.PreparerSignature17, "")
        ' Slot 18 starts here, at check 13 + 119 + 1 = 133.
        If Not _settingUpdateData.PreparerPrintName18 = objData.PreparerPrintName18 Then _
            InsertToAuditTrail("Update", strFormName, "Preparer 18 Last Name", _settingUpdateData.PreparerPrintName18, objData.PreparerPrintName18, "")
        If Not _settingUpdateData.PreparerPrintNameFirst18 = objData.PreparerPrintNameFirst18 Then _
            InsertToAuditTrail("Update", strFormName, "Preparer 18 First Name", _settingUpdateData.PreparerPrintNameFirst18, objData.PreparerPrintNameFirst18, "")
        If Not _settingUpdateData.PreparerStreetNameAndNo18 = objData.PreparerStreetNameAndNo18 Then _
            InsertToAuditTrail("Update", strFormName, "Preparer 18 Street Name and No", _settingUpdateData.PreparerStreetNameAndNo18, objData.PreparerStreetNameAndNo18, "")
        If Not _settingUpdateData.PreparerCity18 = objData.PreparerCity18 Then _
            InsertToAuditTrail("Update", strFormName, "Preparer 18 City", _settingUpdateData.PreparerCity18, objData.PreparerCity18, "")
        If Not _settingUpdateData.PreparerZipCode18 = objData.PreparerZipCode18 Then _
            InsertToAuditTrail("Update", strFormName, "Preparer 18 Zip Code", _settingUpdateData.PreparerZipCode18, objData.PreparerZipCode18, "")
        If Not _settingUpdateData.PreparerState18 = objData.PreparerState18 Then _
            InsertToAuditTrail("Update", strFormName, "Preparer 18 State", _settingUpdateData.PreparerState18, objData.PreparerState18, "")
        If Not _settingUpdateData.PreparerSignature18 = objData.PreparerSignature18 Then _
            InsertToAuditTrail("Update", strFormName, "Preparer 18 Signature", _settingUpdateData.PreparerSignature18, objData.PreparerSignature18, "")
        If Not _settingUpdateData.PreparerPrintName19 = objData.PreparerPrintName19 Then _
            InsertToAuditTrail("Update", strFormName, "Preparer 19 Last Name", _settingUpdateData.PreparerPrintName19, objData.PreparerPrintName19, "")
        If Not _settingUpdateData.PreparerPrintNameFirst19 = objData.PreparerPrintNameFirst19 Then _
            InsertToAuditTrail("Update", strFormName, "Preparer 19 First Name", _settingUpdateData.PreparerPrintNameFirst19, objData.PreparerPrintNameFirst19, "")
        If Not _settingUpdateData.PreparerStreetNameAndNo19 = objData.PreparerStreetNameAndNo19 Then _
            InsertToAuditTrail("Update", strFormName, "Preparer 19 Street Name and No", _settingUpdateData.PreparerStreetNameAndNo19, objData.PreparerStreetNameAndNo19, "")
        If Not _settingUpdateData.PreparerCity19 = objData.PreparerCity19 Then _
            InsertToAuditTrail("Update", strFormName, "Preparer 19 City", _settingUpdateData.PreparerCity19, objData.PreparerCity19, "")
        If Not _settingUpdateData.PreparerZipCode19 = objData.PreparerZipCode19 Then _
            InsertToAuditTrail("Update", strFormName, "Preparer 19 Zip Code", _settingUpdateData.PreparerZipCode19, objData.PreparerZipCode19, "")
        If Not _settingUpdateData.PreparerState19 = objData.PreparerState19 Then _
            InsertToAuditTrail("Update", strFormName, "Preparer 19 State", _settingUpdateData.PreparerState19, objData.PreparerState19, "")
        If Not _settingUpdateData.PreparerSignature19 = objData.PreparerSignature19 Then _
            InsertToAuditTrail("Update", strFormName, "Preparer 19 Signature", _settingUpdateData.PreparerSignature19, objData.PreparerSignature19, "")
        ' Label text "Preparer 2" is likewise a prefix of the labels for slots 20 to 25, so a
        ' search for slot 2's entries also needs the trailing space.
        If Not _settingUpdateData.PreparerPrintName20 = objData.PreparerPrintName20 Then _
            InsertToAuditTrail("Update", strFormName, "Preparer 20 Last Name", _settingUpdateData.PreparerPrintName20, objData.PreparerPrintName20, "")
        If Not _settingUpdateData.PreparerPrintNameFirst20 = objData.PreparerPrintNameFirst20 Then _
            InsertToAuditTrail("Update", strFormName, "Preparer 20 First Name", _settingUpdateData.PreparerPrintNameFirst20, objData.PreparerPrintNameFirst20, "")
        If Not _settingUpdateData.PreparerStreetNameAndNo20 = objData.PreparerStreetNameAndNo20 Then _
            InsertToAuditTrail("Update", strFormName, "Preparer 20 Street Name and No", _settingUpdateData.PreparerStreetNameAndNo20, objData.PreparerStreetNameAndNo20, "")
        If Not _settingUpdateData.PreparerCity20 = objData.PreparerCity20 Then _
            InsertToAuditTrail("Update", strFormName, "Preparer 20 City", _settingUpdateData.PreparerCity20, objData.PreparerCity20, "")
        If Not _settingUpdateData.PreparerZipCode20 = objData.PreparerZipCode20 Then _
            InsertToAuditTrail("Update", strFormName, "Preparer 20 Zip Code", _settingUpdateData.PreparerZipCode20, objData.PreparerZipCode20, "")
        If Not _settingUpdateData.PreparerState20 = objData.PreparerState20 Then _
            InsertToAuditTrail("Update", strFormName, "Preparer 20 State", _settingUpdateData.PreparerState20, objData.PreparerState20, "")
        If Not _settingUpdateData.PreparerSignature20 = objData.PreparerSignature20 Then _
            InsertToAuditTrail("Update", strFormName, "Preparer 20 Signature", _settingUpdateData.PreparerSignature20, objData.PreparerSignature20, "")
        ' Slot 21 starts here, at check 13 + 140 + 1 = 154.
        If Not _settingUpdateData.PreparerPrintName21 = objData.PreparerPrintName21 Then _
            InsertToAuditTrail("Update", strFormName, "Preparer 21 Last Name", _settingUpdateData.PreparerPrintName21, objData.PreparerPrintName21, "")
        If Not _settingUpdateData.PreparerPrintNameFirst21 = objData.PreparerPrintNameFirst21 Then _
            InsertToAuditTrail("Update", strFormName, "Preparer 21 First Name", _settingUpdateData.PreparerPrintNameFirst21, objData.PreparerPrintNameFirst21, "")
        If Not _settingUpdateData.PreparerStreetNameAndNo21 = objData.PreparerStreetNameAndNo21 Then _
            InsertToAuditTrail("Update", strFormName, "Preparer 21 Street Name and No", _settingUpdateData.PreparerStreetNameAndNo21, objData.PreparerStreetNameAndNo21, "")
        If Not _settingUpdateData.PreparerCity21 = objData.PreparerCity21 Then _
            InsertToAuditTrail("Update", strFormName, "Preparer 21 City", _settingUpdateData.PreparerCity21, objData.PreparerCity21, "")
        If Not _settingUpdateData.PreparerZipCode21 = objData.PreparerZipCode21 Then _
            InsertToAuditTrail("Update", strFormName, "Preparer 21 Zip Code", _settingUpdateData.PreparerZipCode21, objData.PreparerZipCode21, "")
        If Not _settingUpdateData.PreparerState21 = objData.PreparerState21 Then _
            InsertToAuditTrail("Update", strFormName, "Preparer 21 State", _settingUpdateData.PreparerState21, objData.PreparerState21, "")
        If Not _settingUpdateData.PreparerSignature21 = objData.PreparerSignature21 Then _
            InsertToAuditTrail("Update", strFormName, "Preparer 21 Signature", _settingUpdateData.PreparerSignature21, objData.PreparerSignature21, "")
        ' Slot 22 starts here. Seven checks per slot over slots 22 to 25 leave 28 checks before
        ' the method ends.
        If Not _settingUpdateData.PreparerPrintName22 = objData.PreparerPrintName22 Then _
            InsertToAuditTrail("Update", strFormName, "Preparer 22 Last Name", _settingUpdateData.PreparerPrintName22, objData.PreparerPrintName22, "")
        If Not _settingUpdateData.PreparerPrintNameFirst22 = objData.PreparerPrintNameFirst22 Then _
            InsertToAuditTrail("Update", strFormName, "Preparer 22 First Name", _settingUpdateData.PreparerPrintNameFirst22, objData.PreparerPrintNameFirst22, "")
        If Not _settingUpdateData.PreparerStreetNameAndNo22 = objData.PreparerStreetNameAndNo22 Then _
            InsertToAuditTrail("Update", strFormName, "Preparer 22 Street Name and No", _settingUpdateData.PreparerStreetNameAndNo22, objData.PreparerStreetNameAndNo22, "")
        If Not _settingUpdateData.PreparerCity22 = objData.PreparerCity22 Then _
            InsertToAuditTrail("Update", strFormName, "Preparer 22 City", _settingUpdateData.PreparerCity22, objData.PreparerCity22, "")
        If Not _settingUpdateData.PreparerZipCode22 = objData.PreparerZipCode22 Then _
            InsertToAuditTrail("Update", strFormName, "Preparer 22 Zip Code", _settingUpdateData.PreparerZipCode22, objData.PreparerZipCode22, "")
        If Not _settingUpdateData.PreparerState22 = objData.PreparerState22 Then _
            InsertToAuditTrail("Update", strFormName, "Preparer 22 State", _settingUpdateData.PreparerState22, objData.PreparerState22, "")
        If Not _settingUpdateData.PreparerSignature22 = objData.PreparerSignature22 Then _
            InsertToAuditTrail("Update", strFormName, "Preparer 22 Signature", _settingUpdateData.PreparerSignature22, objData.PreparerSignature22, "")
        ' Slot 23 starts here, at check 13 + 154 + 1 = 168.
        If Not _settingUpdateData.PreparerPrintName23 = objData.PreparerPrintName23 Then _
            InsertToAuditTrail("Update", strFormName, "Preparer 23 Last Name", _settingUpdateData.PreparerPrintName23, objData.PreparerPrintName23, "")
        If Not _settingUpdateData.PreparerPrintNameFirst23 = objData.PreparerPrintNameFirst23 Then _
            InsertToAuditTrail("Update", strFormName, "Preparer 23 First Name", _settingUpdateData.PreparerPrintNameFirst23, objData.PreparerPrintNameFirst23, "")
        If Not _settingUpdateData.PreparerStreetNameAndNo23 = objData.PreparerStreetNameAndNo23 Then _
            InsertToAuditTrail("Update", strFormName, "Preparer 23 Street Name and No", _settingUpdateData.PreparerStreetNameAndNo23, objData.PreparerStreetNameAndNo23, "")
        If Not _settingUpdateData.PreparerCity23 = objData.PreparerCity23 Then _
            InsertToAuditTrail("Update", strFormName, "Preparer 23 City", _settingUpdateData.PreparerCity23, objData.PreparerCity23, "")
        If Not _settingUpdateData.PreparerZipCode23 = objData.PreparerZipCode23 Then _
            InsertToAuditTrail("Update", strFormName, "Preparer 23 Zip Code", _settingUpdateData.PreparerZipCode23, objData.PreparerZipCode23, "")
        If Not _settingUpdateData.PreparerState23 = objData.PreparerState23 Then _
            InsertToAuditTrail("Update", strFormName, "Preparer 23 State", _settingUpdateData.PreparerState23, objData.PreparerState23, "")
        If Not _settingUpdateData.PreparerSignature23 = objData.PreparerSignature23 Then _
            InsertToAuditTrail("Update", strFormName, "Preparer 23 Signature", _settingUpdateData.PreparerSignature23, objData.PreparerSignature23, "")
        ' Slot 24 starts here. As in every slot, its last name is read from PreparerPrintName24
        ' and its first name from PreparerPrintNameFirst24.
        If Not _settingUpdateData.PreparerPrintName24 = objData.PreparerPrintName24 Then _
            InsertToAuditTrail("Update", strFormName, "Preparer 24 Last Name", _settingUpdateData.PreparerPrintName24, objData.PreparerPrintName24, "")
        If Not _settingUpdateData.PreparerPrintNameFirst24 = objData.PreparerPrintNameFirst24 Then _
            InsertToAuditTrail("Update", strFormName, "Preparer 24 First Name", _settingUpdateData.PreparerPrintNameFirst24, objData.PreparerPrintNameFirst24, "")
        If Not _settingUpdateData.PreparerStreetNameAndNo24 = objData.PreparerStreetNameAndNo24 Then _
            InsertToAuditTrail("Update", strFormName, "Preparer 24 Street Name and No", _settingUpdateData.PreparerStreetNameAndNo24, objData.PreparerStreetNameAndNo24, "")
        If Not _settingUpdateData.PreparerCity24 = objData.PreparerCity24 Then _
            InsertToAuditTrail("Update", strFormName, "Preparer 24 City", _settingUpdateData.PreparerCity24, objData.PreparerCity24, "")
        If Not _settingUpdateData.PreparerZipCode24 = objData.PreparerZipCode24 Then _
            InsertToAuditTrail("Update", strFormName, "Preparer 24 Zip Code", _settingUpdateData.PreparerZipCode24, objData.PreparerZipCode24, "")
        If Not _settingUpdateData.PreparerState24 = objData.PreparerState24 Then _
            InsertToAuditTrail("Update", strFormName, "Preparer 24 State", _settingUpdateData.PreparerState24, objData.PreparerState24, "")
        If Not _settingUpdateData.PreparerSignature24 = objData.PreparerSignature24 Then _
            InsertToAuditTrail("Update", strFormName, "Preparer 24 Signature", _settingUpdateData.PreparerSignature24, objData.PreparerSignature24, "")
        ' Slot 25 starts here, at check 13 + 168 + 1 = 182, and its seven checks bring the total
        ' to 188.
        If Not _settingUpdateData.PreparerPrintName25 = objData.PreparerPrintName25 Then _
            InsertToAuditTrail("Update", strFormName, "Preparer 25 Last Name", _settingUpdateData.PreparerPrintName25, objData.PreparerPrintName25, "")
        If Not _settingUpdateData.PreparerPrintNameFirst25 = objData.PreparerPrintNameFirst25 Then _
            InsertToAuditTrail("Update", strFormName, "Preparer 25 First Name", _settingUpdateData.PreparerPrintNameFirst25, objData.PreparerPrintNameFirst25, "")
        If Not _settingUpdateData.PreparerStreetNameAndNo25 = objData.PreparerStreetNameAndNo25 Then _
            InsertToAuditTrail("Update", strFormName, "Preparer 25 Street Name and No", _settingUpdateData.PreparerStreetNameAndNo25, objData.PreparerStreetNameAndNo25, "")
        If Not _settingUpdateData.PreparerCity25 = objData.PreparerCity25 Then _
            InsertToAuditTrail("Update", strFormName, "Preparer 25 City", _settingUpdateData.PreparerCity25, objData.PreparerCity25, "")
        If Not _settingUpdateData.PreparerZipCode25 = objData.PreparerZipCode25 Then _
            InsertToAuditTrail("Update", strFormName, "Preparer 25 Zip Code", _settingUpdateData.PreparerZipCode25, objData.PreparerZipCode25, "")
        ' This is check 13 + 168 + 6 = 187, one before the last. A state change for preparer 25
        ' writes "Preparer 25 State" with the snapshot value as old and objData's value as new.
        If Not _settingUpdateData.PreparerState25 = objData.PreparerState25 Then _
            InsertToAuditTrail("Update", strFormName, "Preparer 25 State", _settingUpdateData.PreparerState25, objData.PreparerState25, "")
        ' Slot 25 is the last slot checked. A field or slot added to
        ' SettingPreparerAndEmployerData gets no audit entry until a matching check is added here.
        If Not _settingUpdateData.PreparerSignature25 = objData.PreparerSignature25 Then _
            InsertToAuditTrail("Update", strFormName, "Preparer 25 Signature", _settingUpdateData.PreparerSignature25, objData.PreparerSignature25, "")
    End Sub

End Class
