' Imports one semicolon-separated employee record per call and stores it as an employee, its I-9
' and W-4 rows and a history snapshot. The form-level log and history data objects are shared
' across calls: each validation problem overwrites ErrorMessage and writes another log row, and
' only a failed employee insert stops the line. The employee must be inserted first, because the
' I-9 and W-4 rows take its new ID. getDocumentType sorts the two identity document titles into
' the I-9 lists A, B or C. The two event handlers reset the form for a new entry and mark it as
' edited.
Imports System.IO
Imports System.Linq
Imports ExceptionHandler.ExceptionHandler
Imports BadgeEntry.ConstantClass
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors
Imports BadgeEntry.MsEmployees
Imports DataAccessManager.DAMConstant.Constant
Imports BadgeEntry.MsStates
Imports BadgeEntry.MsLogImportEmployee
Imports BadgeEntry.MsEmployeeHistory
Imports BadgeEntry.MsPosition
Imports BadgeEntry.MsYesNo

Partial Public Class frmEmployeeInput
    Inherits XtraForm

    ''' <summary>
    ''' Field layout by index: 0 employee no, 1 badge, 2-4 names, 5-8 address, 9 birth date, 10 SSN,
    ''' 11 maiden name, 12 immigration status, 13-14 alien no and expiry, 15-19 first document and
    ''' image, 20-24 second document and image, 25 H2A, 26-28 W-4 values, 29 gender, 30-31 tandem,
    ''' 32-33 phone and email, 34-35 photo and signature, 36-43 dates, crew, apt, hire and training.
    ''' </summary>
    Friend Sub p_Import(ByVal strLine As String)

        Dim sTemp As String
        ' The import ID is one more than the stored log count, so a count of 5 gives ID "6". The
        ' count is only written back at the end, so a line that exits early leaves it unchanged
        ' and the next line gets the same ID.
        sTemp = objLogImportEmployee.GetLastImportLogCount + 1
        objLogImportEmployeeData.ImportID = sTemp
        objLogImportEmployeeData.dtmDate = Today.Date
        Dim strImportID As String = sTemp.ToString
        ' appPath keeps the "file:" prefix from CodeBase and is the base for every *Report path
        ' built below.
        Dim appPath As String = Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly.CodeBase)
        Dim appPath2 As String = Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly.CodeBase)
        ' CodeBase is a URI, so GetDirectoryName returns something like "file:\C:\App"; stripping
        ' the prefix leaves "C:\App".
        appPath2 = appPath2.Replace("file:\", "").Replace("file:", "")
        ' A result with no drive colon that doesn't start with "/" is treated as a network
        ' location and gets a leading "\\".
        If Not appPath2.Contains(":") And Not appPath2.StartsWith("/") Then
            appPath2 = "\\" & appPath2
        End If
        Dim appPathImage As String = appPath2 & "\Employee Image\"
        Dim appPathImageSign As String = appPath2 & "\Employee Image\"
        Dim appPathImageEmployee As String = appPath2 & "\Employee Image\"


        Dim objEMployee As New Employees
        Dim objFormI9 As New MsFormI9.FormI9
        Dim objFormW4 As New MsFormW4.FormW4

        ' From here on any runtime error skips only the failing statement and execution continues,
        ' so a field that fails to convert is simply left at its default. A line with fewer than
        ' 44 fields raises errors on the missing indexes, and those statements are skipped as
        ' well.
        On Error Resume Next

        Dim dataEmployee As New EmployeesData
        Dim dataFormI9 As New MsFormI9.FormI9Data
        Dim dataFormW4 As New MsFormW4.FormW4Data


        ' An empty or missing line, or one without a single ";" separator, is ignored without
        ' writing a log row.
        If strLine Is Nothing Or strLine = "" Then Exit Sub

        Dim arrSplit() As String = strLine.Split(";")
        If arrSplit.Length <= 1 Then Exit Sub

        Dim strIDGenerated As String = String.Empty
        Dim strEmployeeNo As String = String.Empty

        'EMPLOYEE INFORMATION
        If Not arrSplit(1).Trim = String.Empty Then
            ' BadgeNo on the log data acts as the row's label for every log entry this line
            ' writes.
            objLogImportEmployeeData.BadgeNo = "Badge# : " & arrSplit(1)
        Else
            objLogImportEmployeeData.BadgeNo = String.Empty
            objLogImportEmployeeData.ErrorMessage = "Badge No is empty"
            objLogImportEmployee.Insert(objLogImportEmployeeData)
        End If

        'IF EMPLOYEE NO IS EMPTY, USE SOCIALSECURITYNO AS EMPLOYEENO
        If arrSplit(0).Trim <> String.Empty Then
            ' With badge "A12" and employee no "E7" the label becomes "Badge# : A12 - Emp# : E7".
            objLogImportEmployeeData.BadgeNo = objLogImportEmployeeData.BadgeNo & " - Emp# : " & arrSplit(0)
        Else
            objLogImportEmployeeData.ErrorMessage = "Employee No is empty"
            objLogImportEmployee.Insert(objLogImportEmployeeData)
        End If

        ' Dashes and the "[SS#]" marker are stripped, so "123-45-6789" becomes "123456789". A
        ' length other than 9 is only logged and the value is still used.
        If arrSplit(10).Trim <> String.Empty Then
            dataEmployee.SocialSecurityNo = arrSplit(10).Trim.Replace("-", "").Replace("[SS#]", "")
            'CHECK IF SOCIAL SECURITY NO is 9 characters
            If Not dataEmployee.SocialSecurityNo.Trim.Length = 9 Then
                objLogImportEmployeeData.ErrorMessage = "Social Security No Length must be 9 characters"
                objLogImportEmployee.Insert(objLogImportEmployeeData)
            End If
        Else
            dataEmployee.SocialSecurityNo = String.Empty
            strEmployeeNo = String.Empty
            objLogImportEmployeeData.ErrorMessage = "Social Security No is Empty"
            objLogImportEmployee.Insert(objLogImportEmployeeData)
        End If
        ' objEmployeeHistoryData is form-level, and each field is copied into it as soon as the
        ' employee value is known.
        objEmployeeHistoryData.SocialSecurityNo = dataEmployee.SocialSecurityNo


        ' When column 0 is empty, the employee number comes from the SSN. With SSN 123456789 the
        ' candidates are "456789", then "123456" if that exists, then "345678"; the last one is
        ' taken without another check.
        If arrSplit(0).Trim = String.Empty Then
            If dataEmployee.SocialSecurityNo.Trim.Length = 9 Then
                strEmployeeNo = dataEmployee.SocialSecurityNo.Trim.Substring(3, 6)
                If objEMployee.isDatExist(strEmployeeNo, "EmployeeNo") = True Then
                    strEmployeeNo = dataEmployee.SocialSecurityNo.Trim.Substring(0, 6)
                    If objEMployee.isDatExist(strEmployeeNo, "EmployeeNo") = True Then
                        strEmployeeNo = dataEmployee.SocialSecurityNo.Trim.Substring(2, 6)
                    End If
                End If
            Else
                ' With no SSN of 9 characters, the alien number becomes the employee number.
                If arrSplit(13).Trim <> String.Empty Then
                    ' The alien number is used as it is. If it is empty too, strEmployeeNo stays
                    ' empty and the record carries no employee number.
                    strEmployeeNo = arrSplit(13).Trim
                Else
                    objLogImportEmployeeData.ErrorMessage = "Social security no and alien no are empty. Generate employee no failed"
                    objLogImportEmployee.Insert(objLogImportEmployeeData)
                End If

            End If
            strIDGenerated = strEmployeeNo.Trim
        Else
            strIDGenerated = arrSplit(0).Trim
        End If

        '=================================================================================
        'employeeno
        If strIDGenerated <> String.Empty AndAlso objEMployee.isDatExist(strIDGenerated, "EmployeeNo") = True Then
            objLogImportEmployeeData.ErrorMessage = "Employee # already exist in database"
            objLogImportEmployee.Insert(objLogImportEmployeeData)
            'DELETE EXISTING EMPLOYEE
            Dim strEmployeeID As Integer

            strEmployeeID = objEMployee.getEmployeeIDByEmployeeNo(strIDGenerated)

            If Not strEmployeeID = 0 Then
                objEMployee.Delete(strEmployeeID)
            End If
        End If
        '=================================================================================
        '=================================================================================
        If dataEmployee.SocialSecurityNo <> String.Empty AndAlso objEMployee.isDatExist(dataEmployee.SocialSecurityNo, "SocialSecurityNo") = True Then
            objLogImportEmployeeData.ErrorMessage = "SS # already exist in database"
            objLogImportEmployee.Insert(objLogImportEmployeeData)
            'DELETE EXISTING
            Dim strEmployeeID As Integer

            strEmployeeID = objEMployee.getEmployeeIDBySocialSecurityNo(dataEmployee.SocialSecurityNo)

            If Not strEmployeeID = 0 Then
                objEMployee.Delete(strEmployeeID)
            End If
        End If
        '=================================================================================

        '=================================================================================
        If objEMployee.isDatExist(arrSplit(1).Trim, "BadgeNo") Then
            objLogImportEmployeeData.ErrorMessage = "Badge # already exist in database"
            objLogImportEmployee.Insert(objLogImportEmployeeData)
        End If
        '=================================================================================


        dataEmployee.EmployeeNo = strIDGenerated


        objEmployeeHistoryData.EmployeeNo = dataEmployee.EmployeeNo


        ' Name, address and the other plain text fields are copied after trimming. An empty first
        ' or last name is logged but not rejected.
        dataEmployee.BadgeNo = arrSplit(1).Trim
        objEmployeeHistoryData.BadgeNo = dataEmployee.BadgeNo

        dataEmployee.FirstName = arrSplit(2).Trim
        objEmployeeHistoryData.FirstName = dataEmployee.FirstName
        If dataEmployee.FirstName = String.Empty Then
            objLogImportEmployeeData.ErrorMessage = "Employee first name is Empty"
            objLogImportEmployee.Insert(objLogImportEmployeeData)
        End If


        dataEmployee.MiddleName = arrSplit(3).Trim
        objEmployeeHistoryData.MiddleName = dataEmployee.MiddleName

        dataEmployee.LastName = arrSplit(4).Trim
        objEmployeeHistoryData.LastName = dataEmployee.LastName
        If dataEmployee.LastName = String.Empty Then
            objLogImportEmployeeData.ErrorMessage = "Employee last name is Empty"
            objLogImportEmployee.Insert(objLogImportEmployeeData)
        End If

        dataEmployee.Address = arrSplit(5).Trim
        objEmployeeHistoryData.Address = dataEmployee.Address

        dataEmployee.City = arrSplit(6).Trim
        objEmployeeHistoryData.City = dataEmployee.City

        dataEmployee.State = arrSplit(7).Trim
        objEmployeeHistoryData.State = dataEmployee.State

        dataEmployee.PostalCode = arrSplit(8).Trim
        objEmployeeHistoryData.PostalCode = dataEmployee.PostalCode

        ' An empty birth date is stored as 01/01/1900. A valid date before 1900 and a value that
        ' is not a date are both logged, and dtmBOD then keeps its default.
        If arrSplit(9).Trim = "" Then
            dataEmployee.dtmBOD = Convert.ToDateTime("01/01/1900")
        Else
            If IsDate(arrSplit(9).Trim) Then
                If Convert.ToDateTime("01/01/1900") > CDate(arrSplit(9).Trim) Then
                    objLogImportEmployeeData.ErrorMessage = "Birth of date value is not in right format"
                    objLogImportEmployee.Insert(objLogImportEmployeeData)
                Else
                    dataEmployee.dtmBOD = arrSplit(9).Trim
                End If
            Else
                objLogImportEmployeeData.ErrorMessage = "Birth of date value is not in right format"
                objLogImportEmployee.Insert(objLogImportEmployeeData)
            End If
        End If
        objEmployeeHistoryData.dtmBOD = dataEmployee.dtmBOD


        dataEmployee.MaidenName = arrSplit(11).Trim
        objEmployeeHistoryData.MaidenName = dataEmployee.MaidenName

        ' Status text maps to codes "1" to "4" by exact match, and anything else gives "". Only
        ' "Alien Authorized to Work" also ticks the matching I-9 checkbox.
        If arrSplit(12).Trim = "US Citizen" Then
            dataEmployee.ImigrationStatus = "1"
        ElseIf arrSplit(12).Trim = "Noncitizen National" Then
            dataEmployee.ImigrationStatus = "2"
        ElseIf arrSplit(12).Trim = "Lawful Permanent Resident" Then
            dataEmployee.ImigrationStatus = "3"
        ElseIf arrSplit(12).Trim = "Alien Authorized to Work" Then
            dataEmployee.ImigrationStatus = "4"
            dataFormI9.chkAlienAuthorizedToWork = "1"
        Else
            dataEmployee.ImigrationStatus = ""
        End If
        objEmployeeHistoryData.ImigrationStatus = dataEmployee.ImigrationStatus

        ' "null.jpg" counts as no image. The stored path is relative ("Employee Image\x.jpg"), and
        ' the report path prefixes it with appPath.
        If Not arrSplit(34).Trim = String.Empty And Not arrSplit(34).Trim = "null.jpg" Then
            dataEmployee.EmployeeImage = "Employee Image\" & arrSplit(34).Trim
            dataEmployee.EmployeeImageReport = appPath & "\" & dataEmployee.EmployeeImage
        End If

        objEmployeeHistoryData.EmployeeImage = dataEmployee.EmployeeImage
        objEmployeeHistoryData.EmployeeImageReport = dataEmployee.EmployeeImageReport

        ' The two tandem columns are joined with a comma, so two empty columns still store ",".
        dataEmployee.TandemElement = arrSplit(30).Trim & "," & arrSplit(31).Trim
        objEmployeeHistoryData.TandemElement = dataEmployee.TandemElement

        dataEmployee.H2A = arrSplit(25).Trim
        objEmployeeHistoryData.H2A = dataEmployee.H2A

        dataEmployee.PhoneNo = arrSplit(32).Trim
        dataEmployee.Email = arrSplit(33).Trim

        If Not arrSplit(35).Trim = String.Empty And Not arrSplit(35).Trim = "null.jpg" Then
            dataEmployee.EmployeeSignature = "Employee Image\" & arrSplit(35).Trim
            dataEmployee.EmployeeSignatureReport = appPath & "\" & dataEmployee.EmployeeSignature
        End If

        objEmployeeHistoryData.EmployeeSignature = dataEmployee.EmployeeSignature
        objEmployeeHistoryData.EmployeeSignatureReport = dataEmployee.EmployeeSignatureReport

        ' Only the first character of the untrimmed field is kept, so "Male" gives "M" and "F"
        ' stays "F".
        If arrSplit(29).Length > 0 Then
            dataEmployee.Gender = arrSplit(29).Substring(0, 1)
        End If
        objEmployeeHistoryData.Gender = dataEmployee.Gender

        ' An empty created date becomes 01/01/1900, and an unparseable one leaves the default.
        ' This date later fills every I-9 signature date and the W-4 signature date.
        If arrSplit(36).Trim = "" Then
            dataEmployee.dtmCreatedDate = Convert.ToDateTime("01/01/1900")
        Else
            If IsDate(arrSplit(36).Trim) Then
                dataEmployee.dtmCreatedDate = arrSplit(36).Trim
            End If
        End If

        ' The remaining columns are assigned as they stand. Any that fail implicit conversion are
        ' skipped under the error mode set above.
        dataEmployee.LastUpdateTime = arrSplit(37).Trim

        dataEmployee.strCrew = arrSplit(38).Trim
        dataEmployee.NewHire = arrSplit(40).Trim
        dataEmployee.strPDFFileName = arrSplit(41).Trim
        dataEmployee.DateHire = arrSplit(42).Trim
        dataEmployee.Training = arrSplit(43).Trim
        ' Imported employees are always active, start at sequence "00" and take the company name
        ' currently shown on the main menu.
        dataEmployee.Active = "1"
        dataEmployee.strSequence = "00"
        dataEmployee.strCompanyName = frmMainMenu.GetCompanyName.Trim
        objEmployeeHistoryData.dtmCreatedDate = dataEmployee.dtmCreatedDate

        Dim strPositionID As String = String.Empty

        If Not objPosition.isDataExist(strPositionID, "ID") Then
            objPositionData.ID = strPositionID
            objPositionData.Positions = strPositionID
            objPosition.Insert(objPositionData)
        End If

        dataEmployee.Position = strPositionID
        ' The I-9 and W-4 rows below take dataEmployee.ID, so the employee is inserted before
        ' them. A failed insert is logged and ends the line, so nothing is written without it.
        Err.Clear()
        objEMployee.Insert(dataEmployee)
        If Err.Number <> 0 Then
            objLogImportEmployeeData.ErrorMessage = "Employee insert failed: " & Err.Description
            objLogImportEmployee.Insert(objLogImportEmployeeData)
            Exit Sub
        End If

        ' Gender is checked only after the insert, so an unknown gender is logged while the
        ' employee stays stored.
        If Not dataEmployee.Gender = "M" And Not dataEmployee.Gender = "F" Then
            objLogImportEmployeeData.ErrorMessage = "Gender not defined"
            objLogImportEmployee.Insert(objLogImportEmployeeData)
        End If
        '=================================
        'WRITE FORMI9
        dataFormI9.EmployeeID = dataEmployee.ID

        dataFormI9.S1AlienNo = arrSplit(13).Trim
        objEmployeeHistoryData.S1AlienNo = dataFormI9.S1AlienNo

        ' The literal "Expiration Date" is treated the same as an empty field and gets the
        ' 01/01/1900 placeholder.
        If arrSplit(14).Trim = "" Or arrSplit(14).Trim = "Expiration Date" Then
            dataFormI9.S1dtmAlienExpDate = Convert.ToDateTime("01/01/1900")
        Else
            If IsDate(arrSplit(14).Trim) Then
                dataFormI9.S1dtmAlienExpDate = arrSplit(14).Trim
                ' A valid alien expiry is also kept as MM/dd/yyyy text for the resident alien
                ' date.
                dataFormI9.S1ResidentAlienDate = Convert.ToDateTime(arrSplit(14).Trim).ToString("MM/dd/yyyy")
            End If
        End If
        objEmployeeHistoryData.S1dtmAlienExpDate = dataFormI9.S1dtmAlienExpDate

        Dim strDocType As String = ""
        ' The first document (columns 15-18) sets the document type. List A fills slot 1 of the
        ' List A fields, while List B and List C both give type "BC" and fill their own fields.
        If Not arrSplit(15) = String.Empty Then
            strDocType = getDocumentType(arrSplit(15).Trim)
            If strDocType = "A" Then
                dataFormI9.strDocumentType = "A"
                dataFormI9.S2ListADocTitleID = arrSplit(15).Trim
                dataFormI9.S2ListAIssuingAuthority = arrSplit(16).Trim
                dataFormI9.S2ListADocNo1 = arrSplit(17).Trim
                If arrSplit(18).Trim = "" Or arrSplit(18).Trim = "Expiration Date" Then
                    dataFormI9.S2ListADocExpirationDate1 = Convert.ToDateTime("01/01/1900")
                Else
                    If IsDate(arrSplit(18).Trim) Then
                        dataFormI9.S2ListADocExpirationDate1 = arrSplit(18).Trim
                    End If
                End If
            ElseIf strDocType = "B" Then
                dataFormI9.strDocumentType = "BC"
                dataFormI9.S2ListBDocTitleID = arrSplit(15).Trim
                dataFormI9.S2ListBIssuingAuthority = arrSplit(16).Trim
                dataFormI9.S2ListBDocNo = arrSplit(17).Trim
                If arrSplit(18).Trim = "" Or arrSplit(18).Trim = "Expiration Date" Then
                    dataFormI9.S2ListBDocExpirationDate = Convert.ToDateTime("01/01/1900")
                Else
                    If IsDate(arrSplit(18).Trim) Then
                        dataFormI9.S2ListBDocExpirationDate = arrSplit(18).Trim
                    End If
                End If

            ElseIf strDocType = "C" Then
                dataFormI9.strDocumentType = "BC"
                dataFormI9.S2ListCDocTitleID = arrSplit(15).Trim
                dataFormI9.S2ListCIssuingAuthority = arrSplit(16).Trim
                dataFormI9.S2ListCDocNo = arrSplit(17).Trim
                If arrSplit(18).Trim = "" Or arrSplit(18).Trim = "Expiration Date" Then
                    dataFormI9.S2ListCDocExpirationDate = Convert.ToDateTime("01/01/1900")
                Else
                    If IsDate(arrSplit(18).Trim) Then
                        dataFormI9.S2ListCDocExpirationDate = arrSplit(18).Trim
                    End If
                End If
            Else
                dataFormI9.strDocumentType = ""
            End If
        End If
        ' The second document (columns 20-23) keeps the type from the first one unless that type
        ' was empty. For list A it fills only the A fields that are still empty, and the document
        ' number moves to slot 2 when slot 1 is already taken.
        If Not arrSplit(20) = String.Empty Then
            Dim strDocTypeBC As String = ""
            strDocTypeBC = getDocumentType(arrSplit(20).Trim)
            If strDocTypeBC = "A" Then
                If strDocType = String.Empty Or strDocType = "D" Then
                    dataFormI9.strDocumentType = "A"
                End If
                ' With a first "-US Passport" numbered P1 and a second "-Permanent Resident Card"
                ' numbered R2, the title stays the passport, DocNo1 is P1 and DocNo2 is R2.
                If dataFormI9.S2ListADocTitleID = String.Empty Then
                    dataFormI9.S2ListADocTitleID = arrSplit(20).Trim
                End If
                If dataFormI9.S2ListAIssuingAuthority = String.Empty Then
                    dataFormI9.S2ListAIssuingAuthority = arrSplit(21).Trim
                End If
                If dataFormI9.S2ListADocNo1 = String.Empty Then
                    dataFormI9.S2ListADocNo1 = arrSplit(22).Trim
                Else
                    dataFormI9.S2ListADocNo2 = arrSplit(22).Trim
                End If
                ' The expiry goes into slot 1 while slot 1 still holds the 1900 placeholder, and
                ' into slot 2 otherwise.
                If dataFormI9.S2ListADocExpirationDate1 = Convert.ToDateTime("01/01/1900") Then
                    If arrSplit(23).Trim = "" Or arrSplit(23).Trim = "Expiration Date" Then
                        dataFormI9.S2ListADocExpirationDate1 = Convert.ToDateTime("01/01/1900")
                    Else
                        If IsDate(arrSplit(23).Trim) Then
                            dataFormI9.S2ListADocExpirationDate1 = arrSplit(23).Trim
                        End If
                    End If
                Else
                    If arrSplit(23).Trim = "" Or arrSplit(23).Trim = "Expiration Date" Then
                        dataFormI9.S2ListADocExpirationDate2 = Convert.ToDateTime("01/01/1900")
                    Else
                        If IsDate(arrSplit(23).Trim) Then
                            dataFormI9.S2ListADocExpirationDate2 = arrSplit(23).Trim
                        End If
                    End If
                End If
            ElseIf strDocTypeBC = "B" Then
                If strDocType = String.Empty Or strDocType = "D" Then
                    dataFormI9.strDocumentType = "BC"
                End If
                ' For lists B and C the second document overwrites that list's fields, including
                ' any the first document set.
                dataFormI9.S2ListBDocTitleID = arrSplit(20).Trim
                dataFormI9.S2ListBIssuingAuthority = arrSplit(21).Trim
                dataFormI9.S2ListBDocNo = arrSplit(22).Trim
                If arrSplit(23).Trim = "" Or arrSplit(23).Trim = "Expiration Date" Then
                    dataFormI9.S2ListBDocExpirationDate = Convert.ToDateTime("01/01/1900")
                Else
                    If IsDate(arrSplit(23).Trim) Then
                        dataFormI9.S2ListBDocExpirationDate = arrSplit(23).Trim
                    End If
                End If
            ElseIf strDocTypeBC = "C" Then
                If strDocType = String.Empty Or strDocType = "D" Then
                    dataFormI9.strDocumentType = "BC"
                End If
                dataFormI9.S2ListCDocTitleID = arrSplit(20).Trim
                dataFormI9.S2ListCIssuingAuthority = arrSplit(21).Trim
                dataFormI9.S2ListCDocNo = arrSplit(22).Trim
                If arrSplit(23).Trim = "" Or arrSplit(23).Trim = "Expiration Date" Then
                    dataFormI9.S2ListCDocExpirationDate = Convert.ToDateTime("01/01/1900")
                Else
                    If IsDate(arrSplit(23).Trim) Then
                        dataFormI9.S2ListCDocExpirationDate = arrSplit(23).Trim
                    End If
                End If
            Else
                If strDocType = String.Empty Or strDocType = "D" Then
                    dataFormI9.strDocumentType = ""
                End If
            End If

        End If

        ' All I-9 signature and certification dates take the employee's created date.
        dataFormI9.S1dtmPreparerSignatureDate = dataEmployee.dtmCreatedDate
        dataFormI9.S1EmployeeSignatureDate = dataEmployee.dtmCreatedDate
        dataFormI9.S2CertificationDate = dataEmployee.dtmCreatedDate
        dataFormI9.S2dtmCertificationBeganEmploymentDate = dataEmployee.dtmCreatedDate
        dataFormI9.S3SignatureDate = dataEmployee.dtmCreatedDate

        ' The history row copies the final I-9 values, after both documents have been merged.
        objEmployeeHistoryData.S2ListADocTitleID = dataFormI9.S2ListADocTitleID
        objEmployeeHistoryData.S2ListAIssuingAuthority = dataFormI9.S2ListAIssuingAuthority
        objEmployeeHistoryData.S2ListADocNo1 = dataFormI9.S2ListADocNo1
        objEmployeeHistoryData.S2ListADocNo2 = dataFormI9.S2ListADocNo2
        objEmployeeHistoryData.S2ListADocExpirationDate1 = dataFormI9.S2ListADocExpirationDate1
        objEmployeeHistoryData.S2ListADocExpirationDate2 = dataFormI9.S2ListADocExpirationDate2

        objEmployeeHistoryData.S2ListBDocTitleID = dataFormI9.S2ListBDocTitleID
        objEmployeeHistoryData.S2ListBIssuingAuthority = dataFormI9.S2ListBIssuingAuthority
        objEmployeeHistoryData.S2ListBDocNo = dataFormI9.S2ListBDocNo
        objEmployeeHistoryData.S2ListBDocExpirationDate = dataFormI9.S2ListBDocExpirationDate

        objEmployeeHistoryData.S2ListCDocTitleID = dataFormI9.S2ListCDocTitleID
        objEmployeeHistoryData.S2ListCIssuingAuthority = dataFormI9.S2ListCIssuingAuthority
        objEmployeeHistoryData.S2ListCDocNo = dataFormI9.S2ListCDocNo
        objEmployeeHistoryData.S2ListCDocExpirationDate = dataFormI9.S2ListCDocExpirationDate
        objEmployeeHistoryData.strDocumentType = dataFormI9.strDocumentType

        If Not arrSplit(19).Trim = String.Empty And Not arrSplit(19).Trim = "null.jpg" Then
            dataFormI9.imgDocLocation1 = "Employee Image\" & arrSplit(19).Trim
            dataFormI9.imgDocReport1 = appPath & "\" & dataFormI9.imgDocLocation1
        End If
        objEmployeeHistoryData.imgDocLocation1 = dataFormI9.imgDocLocation1
        objEmployeeHistoryData.imgDocReport1 = dataFormI9.imgDocReport1

        If Not arrSplit(24).Trim = String.Empty And Not arrSplit(24).Trim = "null.jpg" Then
            dataFormI9.imgDocLocation2 = "Employee Image\" & arrSplit(24).Trim
            dataFormI9.imgDocReport2 = appPath & "\" & dataFormI9.imgDocLocation2
        End If
        objEmployeeHistoryData.imgDocLocation2 = dataFormI9.imgDocLocation2
        objEmployeeHistoryData.imgDocReport2 = dataFormI9.imgDocReport2
        dataFormI9.S1AptNo = arrSplit(39).Trim
        ' The I-9 is written through Update with the new employee's ID as EmployeeID.
        objFormI9.Update(dataFormI9)

        '=================================
        'WRITE FORMW4
        dataFormW4.EmployeeID = dataEmployee.ID
        ' Marital text maps to "1" Single, "2" Married, "3" Hd Hsld, and anything else gives "0".
        If arrSplit(26).Trim = "Single" Then
            dataFormW4.MaritalStatus = "1"
        ElseIf arrSplit(26).Trim = "Married" Then
            dataFormW4.MaritalStatus = "2"
        ElseIf arrSplit(26).Trim = "Hd Hsld" Then
            dataFormW4.MaritalStatus = "3"
        Else
            dataFormW4.MaritalStatus = "0"
        End If
        If Not arrSplit(27).Trim = String.Empty Then
            ' Convert.ToDecimal throws on text that is not numeric. The skipped assignment then
            ' leaves the allowance at its default rather than 0.
            dataFormW4.TotalNumberAllowance = Convert.ToDecimal(arrSplit(27).Trim)
        Else
            dataFormW4.TotalNumberAllowance = 0
        End If
        If Not arrSplit(28).Trim = String.Empty Then
            dataFormW4.AdditionalAmount = Convert.ToDecimal(arrSplit(28).Trim)
        Else
            dataFormW4.AdditionalAmount = 0
        End If
        dataFormW4.EmployeeSignatureDate = dataEmployee.dtmCreatedDate
        objFormW4.Update(dataFormW4)

        objEmployeeHistoryData.MaritalStatus = dataFormW4.MaritalStatus
        objEmployeeHistoryData.TotalNumberAllowance = dataFormW4.TotalNumberAllowance
        objEmployeeHistoryData.AdditionalAmount = dataFormW4.AdditionalAmount

        ' The history snapshot is tagged with this line's import ID and today's date before it is
        ' inserted.
        objEmployeeHistoryData.ImportID = strImportID
        objEmployeeHistoryData.ImportDate = Microsoft.VisualBasic.Today.Date
        objEmployeeHistory.Insert(objEmployeeHistoryData)

        ' Writing the count back last means only lines that reach this point advance the import
        ' ID.
        objLogImportEmployee.UpdateDataImportLogCount(sTemp)

    End Sub

    ''' <summary>
    ''' Each list is searched for an entry that contains the given title, and the lists are checked
    ''' in the order A, B, C. A later match overrides an earlier one, so the result is "" when
    ''' nothing matches.
    ''' </summary>
    Private Function getDocumentType(strDocumentTitle As String)
        Dim strImigrationStatus As String = String.Empty
        Dim srtListA As New List(Of String) From {
            "-US Passport",
            "-Permanent Resident Card",
            "-Foreign Passport with I-551 stamp",
            "-Employment Authorization Doc",
            "-Foreign Passport with I-94",
            "-Passport from FSM or RMI with I-94"
        }
        Dim srtListB As New List(Of String) From {
            "-State issued Drivers License or ID Card",
            "-Federal ID Card",
            "-School ID Card with Photograph",
            "-Voter Registration Card",
            "-US Military Card or Draft record",
            "-US Military dependent's ID Card",
            "-US Coast Guard Merchant Mariner Card",
            "-Native American Tribal Document",
            "-Canadian Drivers License",
            "-School record or report card",
            "-Clinic, doctor, or hospital record",
            "-Day-care or nursery school record"
        }
        Dim srtListC As New List(Of String) From {
            "Social Security Account Number Card",
            "Certification of Birth",
            "Certification of Report of Birth (DS-1350)",
            "Original or certified copy of Birth Certificate",
            "Native American Tribal Document",
            "US Citizen ID Card (I-197)",
            "ID Card for use of resident citizen in the US (I-179)",
            "Employment Authorization Document"
        }

        ' Because Contains checks substrings, a partial title also matches. "Native American
        ' Tribal Document" without the dash matches B and then C, so the result is "C". An empty
        ' title matches every entry and also gives "C".
        For Each val As String In srtListA
            If val.Contains(strDocumentTitle) Then
                strImigrationStatus = "A"
                Exit For
            End If
        Next
        For Each val As String In srtListB
            If val.Contains(strDocumentTitle) Then
                strImigrationStatus = "B"
                Exit For
            End If
        Next
        For Each val As String In srtListC
            If val.Contains(strDocumentTitle) Then
                strImigrationStatus = "C"
                Exit For
            End If
        Next
        Return strImigrationStatus

    End Function

    ''' <summary>
    ''' The same handler serves both new buttons and puts the form into insert mode before InitData
    ''' resets it.
    ''' </summary>
    Private Sub btnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNew.Click, btnAddNew.Click
        strStatus = "Insert"
        InitData()
    End Sub

    ''' <summary>
    ''' Entering any of the listed text fields calls WinFunction.StartKeyboard(0) and sets bolIsEdit
    ''' to mark the form as edited.
    ''' </summary>
    Private Sub textbox_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLastName.Enter, txtMiddleName.Enter, txtFirstName.Enter, txtEmployeeID.Enter, txtBadgeID.Enter, txtZipCode.Enter, txtCity.Enter, txtAddress.Enter, txtMaidenName.Enter, txtPhoneNo.Enter, txtEmail.Enter, txtDocID1.Enter, txtDocAuthority1.Enter, txtDocID2.Enter, txtDocAuthority2.Enter, txtAllowance.Enter, txtWithold.Enter, txtAlienID.Enter, txtAptNo.Enter, txtSSNo.Enter, txtConfirmationSSNo.Enter
        WinFunction.StartKeyboard(0)
        bolIsEdit = True
    End Sub

End Class
