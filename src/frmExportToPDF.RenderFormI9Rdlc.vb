' Renders one employee's Form I-9 report to a dated PDF file. RenderReportI9 loads the report rows
' for an employee and the preparer picked in cmbPreparer. For each row it builds two comma-joined
' text payloads and stores their QR-code images in two added byte-array columns. It then binds the
' table to a local RDLC report, picking the layout from chkPreparer, and writes the rendered PDF
' bytes to a folder under strPathPDF.
Imports Microsoft.Reporting.WinForms
Imports BarcodeLib.Barcode.QRCode
Imports System.IO


Partial Public Class frmExportToPDF
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' strID is trimmed and used to query the rows; strEmployeeNo and strName only shape the output
    ''' file name.
    ''' </summary>
    Private Sub RenderReportI9(ByVal strID As String, ByVal strEmployeeNo As String, ByVal strName As String)
        ' Plain concatenation, so strPathPDF must already end with a backslash; for example
        ' "C:\Out\" becomes "C:\Out\I9\".
        Dim strPathPDF_I9 As String = strPathPDF & "I9\"
        If Not Directory.Exists(strPathPDF_I9) Then Directory.CreateDirectory(strPathPDF_I9)

        ' The name follows the pattern "E01 - Ann Lee - dd_MM_yyyy.PDF", with underscores as date
        ' separators, so each employee gets one file per day.
        Dim strFilePDF As String = strPathPDF_I9 & strEmployeeNo & " - " & strName & " - " & Today.Date.ToString("dd_MM_yyyy") & ".PDF"
        ' An earlier file from the same day is removed, so a rerun replaces it.
        If File.Exists(strFilePDF) Then File.Delete(strFilePDF)

        Dim dtTimeSheet As DataTable
        dtTimeSheet = objFormI9.GetReportByEmployeeID(strID.Trim, cmbPreparer.SelectedValue)
        ' Both image columns are added after loading, so they hold DBNull until the loop below
        ' fills them for every row.
        dtTimeSheet.Columns.Add(New DataColumn("imgBarcode", GetType(Byte())))
        dtTimeSheet.Columns.Add(New DataColumn("imgBarcode2", GetType(Byte())))
        For Each row As DataRow In dtTimeSheet.Rows
            Dim qrCode As New QRCode()
            Dim strStringToBarcode As String = ""

            Dim strS1AlienNo As String
            ' DBNull first becomes an empty string; a blank value then becomes "N/A", so the
            ' payload never has an empty slot for this field.
            strS1AlienNo = IIf(IsDBNull(row("S1AlienNo")), "", row("S1AlienNo"))
            If strS1AlienNo.Trim = String.Empty Then strS1AlienNo = "N/A"

            Dim strS1dtmAlienExpDate As String
            ' If short-circuits, so CDate runs only on non-null values. Null maps to the
            ' 1900-01-01 sentinel, and that sentinel, stored or substituted, prints as "N/A".
            strS1dtmAlienExpDate = If(IsDBNull(row("S1dtmAlienExpDate")), "1900-01-01", CDate(row("S1dtmAlienExpDate")).ToString("yyyy-MM-dd"))
            If strS1dtmAlienExpDate.Trim = String.Empty Or strS1dtmAlienExpDate.Trim = "1900-01-01" Then strS1dtmAlienExpDate = "N/A"

            Dim strS1DOB As String
            strS1DOB = If(IsDBNull(row("dtmBOD")), "1900-01-01", CDate(row("dtmBOD")).ToString("yyyy-MM-dd"))
            If strS1DOB.Trim = String.Empty Or strS1DOB.Trim = "1900-01-01" Then strS1DOB = "N/A"

            Dim strS1I94AdmissionNumber As String
            strS1I94AdmissionNumber = IIf(IsDBNull(row("S1I94AdmissionNumber")), "", row("S1I94AdmissionNumber"))
            If strS1I94AdmissionNumber.Trim = String.Empty Then strS1I94AdmissionNumber = "N/A"

            Dim strS1ForeignPassportNo As String
            ' Unlike the fields around it, this one is read without a DBNull check, so the query
            ' has to return a string value here.
            strS1ForeignPassportNo = row("S1ForeignPassportNo")
            If strS1ForeignPassportNo.Trim = String.Empty Then strS1ForeignPassportNo = "N/A"

            Dim strS1CountryOfIssuance As String
            strS1CountryOfIssuance = IIf(IsDBNull(row("S1CountryOfIssuance")), "", row("S1CountryOfIssuance"))
            If strS1CountryOfIssuance.Trim = String.Empty Then strS1CountryOfIssuance = "N/A"

            Dim strLastName As String
            strLastName = IIf(IsDBNull(row("LastName")), "", row("LastName"))
            ' The fields are joined by position with no keys, so inserting, removing or reordering
            ' any field shifts every later field in the payload.
            strStringToBarcode += strLastName + "," + row("FirstName") + "," + row("MiddleName") + "," + _
                row("MaidenName") + "," + row("Address") + "," + row("S1AptNo") + "," + row("City") + "," + _
                row("State") + "," + row("PostalCode")

            strStringToBarcode += "," + row("PhoneNo") + "," + row("Email") + "," + _
                strS1DOB + "," + row("ImigrationStatus")

            strStringToBarcode = strStringToBarcode & "," & strS1AlienNo & _
                                "," & strS1dtmAlienExpDate & "," & strS1I94AdmissionNumber & _
                                "," & strS1ForeignPassportNo & "," & strS1CountryOfIssuance
            ' Two constant fields follow the document fields in every first payload.
            strStringToBarcode = strStringToBarcode + ",3,1"

            ''Preparer
            strStringToBarcode += "," + row("PreparerPrintNameNew") + _
                                  "," + row("PreparerPrintNameFirstNew") + _
                                  "," + row("PreparerCityNew") + _
                                  "," + row("PreparerZipCodeNew") + _
                                  "," + row("PreparerStateNew") + _
                                  "," + row("PreparerStreetNameAndNoNew")

            ' The name is repeated after the preparer block, in last, middle, first order.
            strStringToBarcode += "," + row("LastName") + "," + row("MiddleName") + "," + row("FirstName")
            ' Each ",,,,,," adds six empty fields, so these four lines reserve 24 empty positions
            ' at the end of the first payload.
            strStringToBarcode = strStringToBarcode & ",,,,,," 'Lưu trước section 2
            strStringToBarcode = strStringToBarcode & ",,,,,," 'Lưu trước section 3
            strStringToBarcode = strStringToBarcode & ",,,,,," 'Lưu trước field "List A Document 2"
            strStringToBarcode = strStringToBarcode & ",,,,,," 'Lưu trước field "List A Document 3"

            ' The same QRCode instance is reused for the second image by assigning Data again
            ' further down.
            qrCode.Data = strStringToBarcode
            row("imgBarcode") = qrCode.drawBarcodeAsBytes()


            'Section 3
            'Reverification and rehire

            Dim strS2ListCDocExpirationDate As String = String.Empty
            ' These dates go through CDate with no DBNull check, and a stored 1900-01-01 counts as
            ' "no date" and becomes "N/A".
            strS2ListCDocExpirationDate = CDate(row("S2ListCDocExpirationDate")).ToString("yyyy-MM-dd")
            If strS2ListCDocExpirationDate.Trim = String.Empty Or strS2ListCDocExpirationDate.Trim = "1900-01-01" Then strS2ListCDocExpirationDate = "N/A"

            Dim strS3DateOfRehire As String = String.Empty
            ' The rehire slot in this payload is filled from dtmCreatedDate, not from
            ' S3dtmDateOfRehire.
            strS3DateOfRehire = CDate(row("dtmCreatedDate")).ToString("yyyy-MM-dd")
            If strS3DateOfRehire.Trim = String.Empty Or strS3DateOfRehire.Trim = "1900-01-01" Then strS3DateOfRehire = "N/A"

            Dim strS3DocTitle As String = String.Empty
            strS3DocTitle = row("S3DocTitle")
            If strS3DocTitle.Trim = String.Empty Then strS3DocTitle = "N/A"

            Dim strS3DocNo As String = String.Empty
            strS3DocNo = row("S3DocNo")
            If strS3DocNo.Trim = String.Empty Then strS3DocNo = "N/A"

            Dim strS3dtmExpirationDate As String = String.Empty
            strS3dtmExpirationDate = CDate(row("S3dtmExpirationDate")).ToString("yyyy-MM-dd")
            If strS3dtmExpirationDate.Trim = String.Empty Or strS3dtmExpirationDate.Trim = "1900-01-01" Then strS3dtmExpirationDate = "N/A"

            Dim strlistB As String = String.Empty
            strlistB = CDate(row("S2ListBDocExpirationDate")).ToString("yyyy-MM-dd")
            If strlistB.Trim = String.Empty Or strlistB.Trim = "1900-01-01" Then strlistB = "N/A"

            Dim strstrListA2 As String = String.Empty
            strstrListA2 = CDate(row("S2ListADocExpirationDate2")).ToString("yyyy-MM-dd")
            If strstrListA2.Trim = String.Empty Or strstrListA2.Trim = "1900-01-01" Then strstrListA2 = "N/A"

            Dim strstrListA1 As String = String.Empty
            strstrListA1 = CDate(row("S2ListADocExpirationDate1")).ToString("yyyy-MM-dd")
            If strstrListA1.Trim = String.Empty Or strstrListA1.Trim = "1900-01-01" Then strstrListA1 = "N/A"

            Dim strS2ListADocTitle As String = String.Empty
            strS2ListADocTitle = row("R_S2ListADocTitle")
            If strS2ListADocTitle.Trim = String.Empty Then strS2ListADocTitle = "N/A"

            Dim strS2ListADocNo1 As String = String.Empty
            strS2ListADocNo1 = row("S2ListADocNo1")
            If strS2ListADocNo1.Trim = String.Empty Then strS2ListADocNo1 = "N/A"

            ' The builder is cleared so the second payload starts fresh with the employee name.
            strStringToBarcode = String.Empty
            strStringToBarcode += row("LastName") + "," + row("MiddleName") + "," + row("FirstName") + _
                                  "," + strstrListA2 + _
                                  "," + "N/A"
            strStringToBarcode = strStringToBarcode & "," & strS2ListCDocExpirationDate & "," & strstrListA1 & "," & strS3DateOfRehire
            strStringToBarcode += "," + strS3DocTitle + "," + strS3DocNo + "," + strS3dtmExpirationDate + "," + row("ImigrationStatus")

            'Employer
            strStringToBarcode += "," + row("EmployerPrintTitle") + _
                                  "," + row("EmployerPrintName") + _
                                  "," + row("EmployerPrintNameFirst")
            strStringToBarcode += "," + row("EmployerBusinessOrganizationName") + _
                                  "," + row("EmployerCity") + _
                                  "," + row("EmployerZipCode") + _
                                  "," + row("EmployerState") + _
                                  "," + row("EmployerStreetNameAndNo")
            strStringToBarcode += "," + row("LastName") + _
                                  "," + row("MiddleName") + _
                                  "," + row("FirstName")
            ' S3dtmDateOfRehire is appended as the raw column value, so its text follows the
            ' default conversion rather than the yyyy-MM-dd format used for the other dates.
            strStringToBarcode += "," + row("S3dtmDateOfRehire") + _
                                  "," + row("S3NewNameMiddle") + _
                                  "," + row("S3NewNameFirst") + _
                                  "," + row("S3NewName")

            ' Three literal "N/A" values hold the positions after the second List A document.
            strStringToBarcode += "," + row("S2ListAIssuingAuthority") + _
                                  "," + row("R_S2ListADocTitle2") + _
                                  "," + row("S2ListAIssuingAuthority2") + _
                                  "," + row("S2ListADocNo2") + _
                                  "," + "N/A" + _
                                  "," + "N/A" + _
                                  "," + "N/A"

            strStringToBarcode += "," + row("R_S2ListBDocTitle") + _
                                  "," + row("S2ListBIssuingAuthority") + _
                                  "," + row("S2ListBDocNo") + _
                                  "," + strlistB

            strStringToBarcode += "," + row("R_S2ListCDocTitle") + _
                                  "," + row("S2ListCIssuingAuthority") + _
                                  "," + row("S2ListCDocNo")


            ' The first List A title and number come last and use the "N/A" fallbacks computed
            ' above.
            strStringToBarcode = strStringToBarcode & "," & strS2ListADocTitle & _
                                                        "," & strS2ListADocNo1
            ' Two empty fields close the second payload.
            strStringToBarcode = strStringToBarcode & ",,"


            qrCode.Data = strStringToBarcode
            row("imgBarcode2") = qrCode.drawBarcodeAsBytes()
        Next
        ' Commits the filled image values so the rows carry no pending changes when the report
        ' reads them.
        dtTimeSheet.AcceptChanges()

        ' The viewer is never shown; it is created only to reach its LocalReport for rendering.
        Dim oReportView As New ReportViewer()
        oReportView.LocalReport.Refresh()
        ' The checkbox picks one of two relative .rdlc file names; both layouts use the same data
        ' source below.
        If chkPreparer.Checked Then
            oReportView.LocalReport.ReportPath = "NewFormI9Preparer.rdlc"
        Else
            oReportView.LocalReport.ReportPath = "NewFormI9.rdlc"
        End If
        ' Lets the report layout use images from external sources in addition to the byte columns.
        oReportView.LocalReport.EnableExternalImages = True

        ' The name "dsReport_dtFormI9" must match the dataset name defined in the chosen .rdlc, or
        ' rendering fails.
        oReportView.LocalReport.DataSources.Add(New ReportDataSource("dsReport_dtFormI9", dtTimeSheet))

        Dim strchoosedExport As String = String.Empty
        Dim strmimeType As String = String.Empty
        Dim strencoding As String = String.Empty
        Dim strStream() As String
        Dim oWarning() As Warning

        ' Rendering to "PDF" with no device info returns the whole document as a byte array; the
        ' output arguments are filled by the call and not used afterwards.
        Dim data() As Byte = oReportView.LocalReport.Render("PDF", Nothing, strchoosedExport, strmimeType, strencoding, strStream, oWarning)

        ' FileMode.Create creates the file or truncates an existing one before the bytes are
        ' written.
        Dim fs As FileStream = New FileStream(strFilePDF, FileMode.Create)
        fs.Write(data, 0, data.Length)
        fs.Close()

    End Sub

End Class
