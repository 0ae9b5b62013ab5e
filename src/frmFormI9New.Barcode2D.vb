' Builds the two QR codes for an I-9 report, one per page, each returned as an iTextSharp image
' that can be placed in a PDF. Both shared functions fetch the same DataTable through
' MsFormI9.FormI9.GetReportByEmployeeID. Each then joins row columns into one comma-separated
' string in a fixed field order, hands it to BarcodeLib's QRCode, and wraps the rendered bytes
' with iTextSharp.text.Image.GetInstance. Blank text values and dates equal to 1900-01-01 are
' written as N/A, so their positions stay filled. The two functions share no state and can be
' called in either order.
Imports System.Windows.Forms
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraReports.UI
Imports MsgBox
Imports System.Drawing.Printing

Partial Public Class frmFormI9New
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns the page 1 code, which holds employee identity, contact and status fields, the
    ''' additional immigration numbers, preparer data and padding. msg is never cleared inside the
    ''' loop, so with two rows the second row's fields are appended directly after the first row's
    ''' trailing commas, all in one string.
    ''' </summary>
    Friend Shared Function getBarcode2D_Page1(strID As String, strPreparer As Object) As iTextSharp.text.Image
        Dim objFormI9 As New MsFormI9.FormI9
        Dim barcode As New BarcodeLib.Barcode.QRCode.QRCode
        Dim objdt As DataTable
        Dim barcodeInBytes As IO.MemoryStream
        Dim msg As String
        msg = ""
        ' The record is looked up by both the trimmed employee ID and the given preparer, so
        ' strID must not be Nothing.
        objdt = objFormI9.GetReportByEmployeeID(strID.Trim(), strPreparer)
        'EMPLOYEE INFORMATION
        Dim strState, strZipCode, strLastName, strFirstName, strMiddleName, strMaidenName, strStreetAddress, strCity, strAptNo As String
        Dim strPhoneNo, strEmailAddress, strAlienNo, strExpirationDate, strDOB, strI94AdmissionNo, strForeignPassportNo, strCountryofIssuance As String
        For Each row As DataRow In objdt.Rows
            strAlienNo = row("S1AlienNo")
            If strAlienNo.Trim() = String.Empty Then strAlienNo = "N/A"
            ' Each date is first formatted as yyyy-MM-dd, so a stored 1900-01-01 becomes that
            ' exact text and is then replaced by N/A. Any other date keeps its formatted text.
            strExpirationDate = CType(row("S1dtmAlienExpDate"), Date).ToString("yyyy-MM-dd")
            If strExpirationDate.Trim() = String.Empty Or strExpirationDate.Trim() = "1900-01-01" Then strExpirationDate = "N/A"
            strDOB = CType(row("dtmBOD"), Date).ToString("yyyy-MM-dd")
            If strDOB.Trim() = String.Empty Or strDOB.Trim() = "1900-01-01" Then strDOB = "N/A"
            strI94AdmissionNo = row("S1I94AdmissionNumber")
            If strI94AdmissionNo.Trim() = String.Empty Then strI94AdmissionNo = "N/A"
            strForeignPassportNo = row("S1ForeignPassportNo")
            If strForeignPassportNo.Trim() = String.Empty Then strForeignPassportNo = "N/A"
            strCountryofIssuance = row("S1CountryOfIssuance")
            If strCountryofIssuance.Trim() = String.Empty Then strCountryofIssuance = "N/A"

            ' Fields 1 to 9 are raw column values joined with +. Unlike the values prepared above,
            ' they are not mapped to N/A when blank.
            msg = msg + (row("LastName") + "," +
                        row("FirstName") + "," +
                        row("MiddleName") + "," +
                        row("MaidenName") + "," +
                        row("Address") + "," +
                        row("S1AptNo") + "," +
                        row("City") + "," +
                        row("State") + "," +
                        row("PostalCode"))

            ' Fields 10 to 13 follow the leading comma. strDOB lands at position 12, after phone
            ' and email. After this come the five additional numbers (14 to 18), the fixed 3 and 1
            ' (19 and 20), the six preparer fields (21 to 26) and the name in last, middle, first
            ' order (27 to 29).
            msg = msg + ("," +
                        row("PhoneNo") + "," +
                        row("Email") + "," +
                        strDOB + "," +
                        row("ImigrationStatus"))
            'ADDITIONAL INFORMATION
            msg = msg + "," + strAlienNo +
                    "," + strExpirationDate +
                    "," + strI94AdmissionNo +
                    "," + strForeignPassportNo +
                    "," + strCountryofIssuance
            'BARCODE VERSION
            'PATTERN NO
            msg = msg + ",3,1"
            'PREPARER INFORMATION
            msg = msg + ("," + row("PreparerPrintNameNew") +
                        "," + row("PreparerPrintNameFirstNew") +
                        "," + row("PreparerCityNew") +
                        "," + row("PreparerZipCodeNew") +
                        "," + row("PreparerStateNew") +
                        "," + row("PreparerStreetNameAndNoNew"))

            'EMPLOYEE FULLNAME
            msg = msg + ("," + row("LastName") + "," +
                        row("MiddleName") + "," +
                        row("FirstName"))

            'OTHERS
            msg = msg + ",,,,,,"
            ' Together with the appends on either side, these four groups of six commas add 24
            ' empty fields. One row therefore yields 53 fields: 29 filled, then 24 blank.
            msg = msg + ",,,,,,"
            msg = msg + ",,,,,,"
            msg = msg + ",,,,,,"
        Next

        ' The string accumulated from every row is the only data given to the code image.
        barcode.Data = msg
        ' The rendered bytes are wrapped in a MemoryStream so that GetInstance can read them as an
        ' image.
        barcodeInBytes = New IO.MemoryStream(barcode.drawBarcodeAsBytes())
        Return iTextSharp.text.Image.GetInstance(barcodeInBytes)
    End Function

    ''' <summary>
    ''' Returns the page 2 code, which holds the List A, B and C documents, the employer
    ''' certification, and the rehire and new-name fields. Unlike page 1, msg is cleared for each
    ''' row, so only the last row of the table ends up in the code.
    ''' </summary>
    Friend Shared Function getBarcode2D_Page2(strID As String, strPreparer As Object) As iTextSharp.text.Image
        Dim objFormI9 As New MsFormI9.FormI9
        Dim barcode As New BarcodeLib.Barcode.QRCode.QRCode
        Dim objdt As DataTable
        Dim barcodeInBytes As IO.MemoryStream
        Dim msg As String
        msg = ""
        ' Uses the same lookup as page 1, so both codes depend on the preparer passed in.
        objdt = objFormI9.GetReportByEmployeeID(strID.Trim(), strPreparer)
        'EMPLOYEE INFORMATION
        Dim strExpDate, strExpDate3, strDOB, strCreatedDate As String
        Dim strDocTitle, strDocNo, strIssueAuth As String
        Dim strExpDate2, strExpDate1 As String
        Dim strDocTitleA, strDocNoA, strIssueAuthA As String
        For Each row As DataRow In objdt.Rows
            strExpDate3 = String.Empty
            ' Every date here follows the page 1 rule: it is formatted as yyyy-MM-dd, and
            ' 1900-01-01 becomes N/A. The String.Empty assignment just before each one is
            ' overwritten at once.
            strExpDate3 = CType(row("S2ListCDocExpirationDate"), Date).ToString("yyyy-MM-dd")
            If strExpDate3.Trim() = String.Empty Or strExpDate3.Trim() = "1900-01-01" Then strExpDate3 = "N/A"

            strCreatedDate = String.Empty
            strCreatedDate = CType(row("dtmCreatedDate"), Date).ToString("yyyy-MM-dd")
            If strCreatedDate.Trim() = String.Empty Or strCreatedDate.Trim() = "1900-01-01" Then strCreatedDate = "N/A"

            strDocTitle = String.Empty
            strDocTitle = row("S3DocTitle")
            If strDocTitle.Trim() = String.Empty Then strDocTitle = "N/A"

            strDocNo = String.Empty
            strDocNo = row("S3DocNo")
            If strDocNo.Trim() = String.Empty Then strDocNo = "N/A"

            strExpDate = String.Empty
            strExpDate = CType(row("S3dtmExpirationDate"), Date).ToString("yyyy-MM-dd")
            If strExpDate.Trim() = String.Empty Or strExpDate.Trim() = "1900-01-01" Then strExpDate = "N/A"

            strDOB = String.Empty
            ' strDOB holds the List B document expiration date, not a birth date. It is written
            ' after the List B title, issuing authority and number.
            strDOB = CType(row("S2ListBDocExpirationDate"), Date).ToString("yyyy-MM-dd")
            If strDOB.Trim() = String.Empty Or strDOB.Trim() = "1900-01-01" Then strDOB = "N/A"

            strExpDate2 = String.Empty
            strExpDate2 = CType(row("S2ListADocExpirationDate2"), Date).ToString("yyyy-MM-dd")
            If strExpDate2.Trim() = String.Empty Or strExpDate2.Trim() = "1900-01-01" Then strExpDate2 = "N/A"

            strExpDate1 = String.Empty
            strExpDate1 = CType(row("S2ListADocExpirationDate1"), Date).ToString("yyyy-MM-dd")
            If strExpDate1.Trim() = String.Empty Or strExpDate1.Trim() = "1900-01-01" Then strExpDate1 = "N/A"

            strDocTitleA = String.Empty
            strDocTitleA = row("R_S2ListADocTitle")
            If strDocTitleA.Trim() = String.Empty Then strDocTitleA = "N/A"

            strDocNoA = String.Empty
            strDocNoA = row("S2ListADocNo1")
            If strDocNoA.Trim() = String.Empty Then strDocNoA = "N/A"

            msg = String.Empty
            ' Fields 1 to 5 are last, middle and first name, the second List A expiration date,
            ' then a fixed N/A placeholder.
            msg = msg + (row("LastName") + "," +
                    row("MiddleName") + "," +
                    row("FirstName") + "," +
                    strExpDate2 + "," +
                    "N/A")

            ' Fields 6 to 12 are the List C expiration, the first List A expiration, the created
            ' date, the S3 document title, number and expiration, and the immigration status.
            msg = msg + "," +
                strExpDate3 + "," +
                strExpDate1 + "," +
                strCreatedDate +
                ("," + strDocTitle + "," +
                strDocNo + "," +
                strExpDate + "," +
                row("ImigrationStatus"))

            ' Fields 13 to 20 are employer columns taken raw, so a blank value leaves an empty
            ' field rather than N/A.
            msg = msg + ("," + row("EmployerPrintTitle") + "," +
                        row("EmployerPrintName") + "," +
                        row("EmployerPrintNameFirst")) + ("," +
                        row("EmployerBusinessOrganizationName") + "," +
                        row("EmployerCity") + "," +
                        row("EmployerZipCode") + "," +
                        row("EmployerState") + "," +
                        row("EmployerStreetNameAndNo"))

            ' Fields 21 to 23 repeat the name in last, middle, first order.
            msg = msg + ("," + row("LastName") + "," +
                        row("MiddleName") + "," +
                        row("FirstName"))

            ' The rehire date is concatenated as stored; it is not formatted to yyyy-MM-dd or
            ' mapped to N/A like the other dates. Fields 24 to 34 end with three fixed N/A values.
            msg = msg + ("," + row("S3dtmDateOfRehire") + "," +
                        row("S3NewNameMiddle") + "," +
                        row("S3NewNameFirst") + "," +
                        row("S3NewName")) + ("," + row("S2ListAIssuingAuthority") + "," +
                        row("R_S2ListADocTitle2") + "," +
                        row("S2ListAIssuingAuthority2") + "," +
                        row("S2ListADocNo2") + "," +
                        "N/A" + "," + "N/A" + "," + "N/A")

            ' Fields 35 to 38 are the List B title, issuing authority, number and the formatted
            ' expiration held in strDOB.
            msg = msg + ("," + row("R_S2ListBDocTitle") + "," +
                        row("S2ListBIssuingAuthority") + "," +
                        row("S2ListBDocNo") + "," +
                        strDOB)
            ' Fields 39 to 41 are the List C title, issuing authority and number, all taken raw.
            msg = msg + ("," + row("R_S2ListCDocTitle") + "," +
                        row("S2ListCIssuingAuthority") + "," +
                        row("S2ListCDocNo"))
            ' Fields 42 and 43 reuse the List A title and first document number, this time with
            ' the N/A mapping applied.
            msg = msg + "," + strDocTitleA + "," + strDocNoA
            ' Two trailing commas add empty fields 44 and 45, giving 45 fields per code.
            msg = msg + ",,"
        Next
        ' Because msg is rebuilt on each pass, only the string from the final row is encoded.
        barcode.Data = msg
        barcodeInBytes = New IO.MemoryStream(barcode.drawBarcodeAsBytes())
        Return iTextSharp.text.Image.GetInstance(barcodeInBytes)
    End Function
End Class
