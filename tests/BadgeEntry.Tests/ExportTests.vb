Imports System.IO
Imports System.Windows.Forms
Imports Xunit
Imports BadgeEntry

''' <summary>
''' The exports (Datatrack .mrg, Famous Software, Datatech, Excel CSV, Badge Online, employee list,
''' PDF, e-mail of documents) through the program's own forms, with the export folders of
''' CompanyInformation pointed at a temporary folder.
''' </summary>
<Collection("Database")>
Public Class ExportTests

    ''' <summary>
    ''' Logs in as admin only when the main menu is not already logged in, so an earlier test's
    ''' session is reused.
    ''' </summary>
    Private Shared Sub LogIn()
        Dim frmMain As frmMainMenu = Global.BadgeEntry.My.MyProject.Forms.frmMainMenu
        frmMain.Show()
        If frmMain.btnLogin.Text = "Logout" Then Return
        frmMain.btnLogin.PerformClick()
        Dim frmLogin As frmLogin = Global.BadgeEntry.My.MyProject.Forms.frmLogin
        frmLogin.txtUsername.Text = "admin"
        frmLogin.txtPassword.Text = "admin"
        Using objWatcher As New MessageBoxWatcher
            frmLogin.btnLogin.PerformClick()
            Application.DoEvents()
        End Using
    End Sub

    ''' <summary>Points every export folder of CompanyInformation at a new temporary folder.</summary>
    Private Shared Function SetExportFolder() As String
        ' Each test gets a new empty folder, so the Single() calls and exact file lists below see
        ' only that test's output; the setting is saved under "MainSetting" and stays in the
        ' shared database.
        Dim strFolder As String = Path.Combine(Path.GetTempPath(), "export-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(strFolder)
        Dim objCompany As New MsCompanyInformation.CompanyInformation
        Dim objData As MsCompanyInformation.CompanyInformationData = objCompany.getData()
        objData.ExportToDatatrackPath = strFolder
        objData.ExportToPDF = strFolder
        objData.ExportToBadgeOnline = strFolder
        objData.ExportToDatatech = strFolder
        objData.ExportToFamousPath = strFolder
        objData.ExportToExcel = strFolder
        objCompany.Update(objData, "MainSetting")
        Return strFolder
    End Function

    ''' <summary>
    ''' Inserts through the data layer with fixed values the export assertions expect; Active "1"
    ''' and strSequence "7" are the last two fields of a .mrg record, and Position holds an ID from
    ''' AddPosition.
    ''' </summary>
    Private Shared Function AddEmployee(ByVal strEmployeeNo As String, ByVal strBadgeNo As String, Optional ByVal strPosition As String = "") As String
        Dim objEmployees As New MsEmployees.Employees
        Dim objData As New MsEmployees.EmployeesData
        objData.EmployeeNo = strEmployeeNo
        objData.BadgeNo = strBadgeNo
        objData.FirstName = "Ana"
        objData.MiddleName = "Maria"
        objData.LastName = "Lopez"
        objData.SocialSecurityNo = "123-45-6789"
        objData.Position = strPosition
        objData.Active = "1"
        objData.strSequence = "7"
        objData.DateHire = "01/15/2026"
        objData.LastUpdateTime = "20260115120000"
        ' Created today, so employees added by other tests on the same day also fall inside
        ' today-based date ranges.
        objData.dtmCreatedDate = Today
        objEmployees.Insert(objData)
        ' The ID is looked up by employee number, so each test uses its own employee numbers in
        ' the shared database.
        Return objEmployees.getEmployeeIDByEmployeeNo(strEmployeeNo).ToString
    End Function

    ''' <summary>Ticks only the given employee in a form's grid of employees.</summary>
    Private Shared Sub SelectOnly(ByVal dtgGrid As Object, ByVal strEmployeeNo As String)
        ' The grid is late-bound as Object; every other row is unticked, since the grids also list
        ' employees of earlier tests.
        For Each drRow As DataRow In CType(dtgGrid.DataSource, DataTable).Rows
            drRow("bolSelect") = (drRow("EmployeeNo").ToString = strEmployeeNo)
        Next
    End Sub

    ''' <summary>
    ''' Clicks a button; message boxes and dialogs (the file-name prompt) are closed, the texts of
    ''' message boxes and of the program's error box returned.
    ''' </summary>
    Private Shared Function Click(ByVal btnButton As Button) As List(Of String)
        ' lstSeen keeps an exception dialog from being read again on later ticks while it stays
        ' open.
        Dim lstSeen As New List(Of Form)
        Dim lstErrors As New List(Of String)
        ' Enabled by its initializer, the timer fires every 10 ms while PerformClick blocks in a
        ' modal box, collecting the details text of each exception dialog.
        Using tmrErrors As New Timer With {.Interval = 10, .Enabled = True}
            AddHandler tmrErrors.Tick, Sub()
                                           For Each frmOpen As Form In Application.OpenForms
                                               If TypeOf frmOpen Is GARVOVAN.ComponentLib.frmExceptionHandlerMsgBox AndAlso Not lstSeen.Contains(frmOpen) Then
                                                   lstSeen.Add(frmOpen)
                                                   lstErrors.Add(CType(frmOpen.GetType().GetField("txtDetails", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).GetValue(frmOpen), TextBox).Text)
                                               End If
                                           Next
                                       End Sub
            Using objWatcher As New MessageBoxWatcher
                btnButton.PerformClick()
                Application.DoEvents()
                ' Message-box texts come first, then exception details, whatever order they
                ' appeared in; both Using blocks are disposed after the list is built.
                Return objWatcher.Messages.Concat(lstErrors).ToList
            End Using
        End Using
    End Function

    ''' <summary>The button number of a Datatrack record, as the Datatrack system checks it.</summary>
    Private Shared Function DatatrackButton(ByVal strBadge As String, ByVal strBarcode As String, ByVal lngSeed As Long) As Long
        ' Badge "4242" is padded to "004242"; the loop with i = 1 and 4 adds twice the cosine of
        ' the summed character codes of "004", then of "242".
        Dim dblSum As Double = 0
        Dim strB As String = Strings.Right("000000" & strBadge, 6)
        For i As Integer = 1 To 4 Step 3
            ' Mod binds tighter than +, so only the seed is reduced: with i = 1 the seed adds
            ' nothing, with i = 4 it adds seed Mod 4.
            dblSum += 2 * Math.Cos(AscW(strB(i - 1)) + AscW(strB(i)) + AscW(strB(i + 1)) + lngSeed Mod i)
        Next
        ' i = 1, 4, 7 and 10 take four groups of three characters, so the barcode needs at least
        ' 12, as "000000004242" has.
        For i As Integer = 1 To 10 Step 3
            dblSum += Math.Sin(AscW(strBarcode(i - 1)) + AscW(strBarcode(i)) + AscW(strBarcode(i + 1)) + lngSeed Mod i)
        Next
        dblSum += 3 * Math.Sin(AscW("E"c)) + 3 * Math.Sin(AscW("m"c) + lngSeed Mod 2)
        ' CInt rounds 2000 times the sum to an integer, Mod 10000 keeps at most four digits, and
        ' the result keeps the sign of the sum.
        Return CInt(2000 * dblSum) Mod 10000
    End Function

    ''' <summary>
    ''' Expects exactly one *_Badge Entry.mrg file: a fixed first line, the seed on the second, then
    ''' records; the employee's record is the one line holding ";EmployeeNo;".
    ''' </summary>
    Private Shared Sub AssertDatatrackFile(ByVal strFolder As String, ByVal strEmployeeNo As String, ByVal strTandem As String)
        Dim strLines() As String = File.ReadAllLines(Directory.GetFiles(strFolder, "*_Badge Entry.mrg").Single())
        Assert.Equal("This file is encoded and must not be edited!", strLines(0))
        Dim lngSeed As Long = CLng(strLines(1))
        Dim strFields() As String = strLines.Single(Function(s) s.Contains(";" & strEmployeeNo & ";")).Split(";"c)
        Assert.Equal(Today.ToString("yyyyMMdd"), strFields(0))
        ' Recomputed from the file's own seed, so the check holds whatever seed the export chose.
        Assert.Equal(DatatrackButton("004242", "000000004242", lngSeed).ToString, strFields(1))
        ' Fields 2 to 9: the badge padded to 6, the badge padded to 12 as barcode, the name as
        ' "Last, First Middle", and last the tandem of the employee's position.
        Assert.Equal({"Employee", "", "004242", "1", "000000004242", "Lopez, Ana Maria", strEmployeeNo, strTandem}, strFields.Skip(2).Take(8).ToArray)
        Assert.Equal({"1", "7"}, strFields.Skip(strFields.Length - 2).ToArray)
    End Sub

    ''' <summary>
    ''' The position ID is "P" plus the tandem; AddEmployee stores that ID in Position, which is how
    ''' the tandem reaches the record.
    ''' </summary>
    Private Shared Function AddPosition(ByVal strTandem As String) As String
        Dim objPosition As New MsPosition.PositionData
        objPosition.ID = "P" & strTandem
        objPosition.Positions = "Picker " & strTandem
        objPosition.Tandem = strTandem
        Call New MsPosition.Position().Insert(objPosition)
        Return objPosition.ID
    End Function

    <Fact>
    Public Sub SelectedEmployeeIsExportedToDatatrackWithItsButtonNumber()
        LogIn()
        Dim strFolder As String = SetExportFolder()
        AddEmployee("DT51", "4242", AddPosition("T51"))
        Dim frmExport As frmExportToDatatrack = Global.BadgeEntry.My.MyProject.Forms.frmExportToDatatrack
        frmExport.Show()
        SelectOnly(frmExport.dtgHeader, "DT51")
        ' rdBarcode makes the record carry the padded barcode, unlike the button mode of the later
        ' test, which writes twelve zeros.
        frmExport.rdBarcode.Checked = True
        Dim lstMessages As List(Of String) = Click(frmExport.btnExport)
        frmExport.Close()

        Assert.True(lstMessages.SequenceEqual({"Export to File Mrg Finish!"}), String.Join(Environment.NewLine, lstMessages))
        AssertDatatrackFile(strFolder, "DT51", "T51")
        ' Three lines, header, seed and one record, show that only the ticked employee was
        ' written.
        Assert.Equal(3, File.ReadAllLines(Directory.GetFiles(strFolder).Single()).Length)
    End Sub

    <Fact>
    Public Sub EmployeesCreatedInTheDateRangeAreExportedToDatatrack()
        LogIn()
        Dim strFolder As String = SetExportFolder()
        AddEmployee("DT52", "4242", AddPosition("T52"))
        Dim frmExport As frmExportToDatatrack2 = Global.BadgeEntry.My.MyProject.Forms.frmExportToDatatrack2
        frmExport.Show()
        ' Yesterday to tomorrow takes every employee created today, this test's and others', so
        ' only this employee's record is checked, not the line count.
        frmExport.dtmStartDate.Value = Today.AddDays(-1)
        frmExport.dtmEndDate.Value = Today.AddDays(1)
        frmExport.rdBarcode.Checked = True
        Dim lstMessages As List(Of String) = Click(frmExport.btnExport)
        frmExport.Close()

        Assert.True(lstMessages.SequenceEqual({"Export to File Mrg Finish!"}), String.Join(Environment.NewLine, lstMessages))
        AssertDatatrackFile(strFolder, "DT52", "T52")
    End Sub

    <Fact>
    Public Sub SelectedEmployeeIsWrittenToTheFamousSoftwareFile()
        LogIn()
        Dim strFolder As String = SetExportFolder()
        AddEmployee("FS53", "53")
        Dim objSetting As New MsSettingParameter.SettingParameter
        Dim objSettingData As MsSettingParameter.SettingParameterData = objSetting.getData()
        ' strParam2 names the output file; the setting stays for the later test of this export.
        objSettingData.strParam2 = "importemp.dat"
        objSetting.Update(objSettingData)
        Dim frmExport As frmExportToFamousSoftware = Global.BadgeEntry.My.MyProject.Forms.frmExportToFamousSoftware
        frmExport.Show()
        SelectOnly(frmExport.dtgHeader, "FS53")
        Dim lstMessages As List(Of String) = Click(frmExport.btnExport)
        frmExport.Close()

        Assert.True(lstMessages.SequenceEqual({"Export to Famous Software Finish!"}), String.Join(Environment.NewLine, lstMessages))
        ' Fixed width: "FS53" padded to 6, the number without its dashes and three spaces, a
        ' letter, "Ana" padded to 40, another letter, then the surname.
        Assert.StartsWith("FS53  123456789   NAna" & Space(37) & "MLopez", File.ReadAllLines(Path.Combine(strFolder, "importemp.dat")).Single())
    End Sub

    <Fact>
    Public Sub SelectedEmployeeIsWrittenToTheDatatechCsvUnderItsHeader()
        LogIn()
        Dim strFolder As String = SetExportFolder()
        AddEmployee("DX54", "54")
        Dim frmExport As frmExportToDatatech2 = Global.BadgeEntry.My.MyProject.Forms.frmExportToDatatech2
        frmExport.Show()
        SelectOnly(frmExport.dtgHeader, "DX54")
        Dim lstMessages As List(Of String) = Click(frmExport.btnExport)
        frmExport.Close()

        Assert.True(lstMessages.SequenceEqual({"Export to Datatech Finish!"}), String.Join(Environment.NewLine, lstMessages))
        Dim strLines() As String = File.ReadAllLines(Path.Combine(strFolder, "importToDatatech.csv"))
        ' A header and one data line, so only the ticked employee is written, and both lines must
        ' have 45 comma-separated fields.
        Assert.Equal(2, strLines.Length)
        Assert.StartsWith("ACCT_NUM,", strLines(0))
        Assert.Equal(45, strLines(0).Split(","c).Length)
        Dim strFields() As String = strLines(1).Split(","c)
        Assert.Contains("Lopez", strFields)
        ' one field under each caption, and the hire date written whole
        Assert.Equal(45, strFields.Length)
        Assert.Contains("01/15/2026", strFields)
    End Sub

    <Fact>
    Public Sub ExcelCsvFollowsTheOrderOfTheExportSetting()
        LogIn()
        Dim strFolder As String = SetExportFolder()
        AddEmployee("EX55", "55")
        Dim objSetting As New MsSettingExport.SettingExport
        Dim dtbBefore As DataTable = objSetting.GetDataTable()
        Try
            ' The four rows below replace the export settings, and the Finally puts back the
            ' snapshot taken above, since the table is shared.
            objSetting.DeleteAll()
            ' intOrder sets the column order Last Name, Badge No, Employee No, and visible = 0
            ' leaves First Name out.
            objSetting.Insert(New MsSettingExport.SettingExportData With {.intID = 5, .strDesc = "Last Name", .intOrder = 1, .visible = 1})
            objSetting.Insert(New MsSettingExport.SettingExportData With {.intID = 27, .strDesc = "Badge No", .intOrder = 2, .visible = 1})
            objSetting.Insert(New MsSettingExport.SettingExportData With {.intID = 1, .strDesc = "Employee No", .intOrder = 3, .visible = 1})
            objSetting.Insert(New MsSettingExport.SettingExportData With {.intID = 3, .strDesc = "First Name", .intOrder = 4, .visible = 0})
            Dim frmExport As frmExportToExcel = Global.BadgeEntry.My.MyProject.Forms.frmExportToExcel
            frmExport.Show()
            SelectOnly(frmExport.dtgHeader, "EX55")
            Dim lstMessages As List(Of String) = Click(frmExport.btnExport)
            frmExport.Close()

            Assert.True(lstMessages.SequenceEqual({"Export Finish!"}), String.Join(Environment.NewLine, lstMessages))
            ' One line, no header: the employee number comes last, followed by two spaces.
            Assert.Equal({"Lopez,55,EX55  "}, File.ReadAllLines(Path.Combine(strFolder, "exporttoexcel.csv")))
        Finally
            objSetting.DeleteAll()
            For Each drRow As DataRow In dtbBefore.Rows
                ' Each saved row is inserted again with its own ID, description, order and
                ' visibility.
                objSetting.Insert(New MsSettingExport.SettingExportData With {.intID = CInt(drRow("intID")), .strDesc = drRow("strDesc").ToString, .intOrder = CInt(drRow("intOrder")), .visible = CInt(drRow("visible"))})
            Next
        End Try
    End Sub
    ''' <summary>Gives an employee a photo file, as the employee screen stores it (name and full path).</summary>
    Private Shared Function AddPhoto(ByVal strID As String, ByVal strFolder As String) As String
        ' Writes an 8 x 8 JPEG into the export folder and stores it on the employee both as an
        ' "Employee Image\" relative path and as the full path; the bare file name is returned, as
        ' sheets and zip entries carry it.
        Dim strImage As String = Path.Combine(strFolder, "photo" & strID & ".JPG")
        Using bmpPhoto As New Drawing.Bitmap(8, 8)
            bmpPhoto.Save(strImage, Drawing.Imaging.ImageFormat.Jpeg)
        End Using
        Dim objEmployees As New MsEmployees.Employees
        Dim objData As MsEmployees.EmployeesData = objEmployees.getDatByID(strID)
        objData.EmployeeImage = "Employee Image\photo" & strID & ".JPG"
        objData.EmployeeImageReport = strImage
        objEmployees.Update(objData)
        Return "photo" & strID & ".JPG"
    End Function

    ''' <summary>
    ''' Joins columns 1 to 6 of each row of the first sheet with "|"; CStr turns an empty cell into
    ''' "", so a row without an image ends with "|".
    ''' </summary>
    Private Shared Function ReadSheet(ByVal strFile As String) As List(Of String)
        Using objPackage As New OfficeOpenXml.ExcelPackage(New FileInfo(strFile))
            Dim objSheet As OfficeOpenXml.ExcelWorksheet = objPackage.Workbook.Worksheets(1)
            Dim lstRows As New List(Of String)
            For intRow As Integer = 1 To objSheet.Dimension.End.Row
                lstRows.Add(String.Join("|", Enumerable.Range(1, 6).Select(Function(c) CStr(objSheet.Cells(intRow, c).Value))))
            Next
            Return lstRows
        End Using
    End Function

    ''' <summary>
    ''' The zip must hold exactly two entries under strZipFolder, the sheet and the photo; the sheet
    ''' is read after extraction into an unzip subfolder.
    ''' </summary>
    Private Shared Function AssertBadgeOnlineZip(ByVal strFolder As String, ByVal strZipFolder As String, ByVal strPhoto As String) As List(Of String)
        Dim strUnzip As String = Path.Combine(strFolder, "unzip")
        Using objZip As Ionic.Zip.ZipFile = Ionic.Zip.ZipFile.Read(Path.Combine(strFolder, "BadgeEntryOnline.zip"))
            Assert.Equal({strZipFolder & "/BadgeOnline.xlsx", strZipFolder & "/" & strPhoto}, objZip.EntryFileNames.OrderBy(Function(s) s).ToArray)
            objZip.ExtractAll(strUnzip)
        End Using
        Return ReadSheet(Path.Combine(strUnzip, strZipFolder, "BadgeOnline.xlsx"))
    End Function

    <Fact>
    Public Sub SelectedEmployeeGoesToBadgeOnlineWithItsPhoto()
        LogIn()
        Dim strFolder As String = SetExportFolder()
        Dim strPhoto As String = AddPhoto(AddEmployee("BO56", "56"), strFolder)
        Dim frmExport As frmExportToBadgeOnline = Global.BadgeEntry.My.MyProject.Forms.frmExportToBadgeOnline
        frmExport.Show()
        SelectOnly(frmExport.dtgHeader, "BO56")
        Dim lstMessages As List(Of String) = Click(frmExport.btnExport)
        frmExport.Close()

        Assert.True(lstMessages.SequenceEqual({"Export to Badge Online Finish!"}), String.Join(Environment.NewLine, lstMessages))
        ' A header and one data row, so the ticked employee alone went out, with the photo's file
        ' name in the last column.
        Assert.Equal({"Badge #|Employee #|First Name|Middle Name|Last Name|Image Name", "56|BO56|Ana|Maria|Lopez|" & strPhoto},
                     AssertBadgeOnlineZip(strFolder, "GarvovanFR", strPhoto))
    End Sub

    <Fact>
    Public Sub EmployeesInTheDateAndIdRangeGoToBadgeOnline()
        LogIn()
        Dim strFolder As String = SetExportFolder()
        Dim strID As String = AddEmployee("BO57", "57")
        Dim strPhoto As String = AddPhoto(strID, strFolder)
        Dim frmExport As frmExportToBadgeOnline2 = Global.BadgeEntry.My.MyProject.Forms.frmExportToBadgeOnline2
        frmExport.Show()
        frmExport.dtmStartDate.Value = Today.AddDays(-1)
        frmExport.dtmEndDate.Value = Today.AddDays(1)
        ' Start and end ID are both this employee's, which keeps other employees created today out
        ' of the range.
        frmExport.txtStartID.Text = strID
        frmExport.txtEndID.Text = strID
        Dim lstMessages As List(Of String) = Click(frmExport.btnExport)
        frmExport.Close()

        Assert.True(lstMessages.SequenceEqual({"Export to Badge Online Finish!"}), String.Join(Environment.NewLine, lstMessages))
        Assert.Equal({"Badge #|Employee #|First Name|Middle Name|Last Name|Image Name", "57|BO57|Ana|Maria|Lopez|" & strPhoto},
                     AssertBadgeOnlineZip(strFolder, "BadgeEntryOfflineApp", strPhoto))
        ' Only the zip is left in the export folder, not the sheet it was built from.
        Assert.False(File.Exists(Path.Combine(strFolder, "BadgeOnline.xlsx")))
    End Sub

    <Fact>
    Public Sub EmployeeListIsWrittenWithAndWithoutImages()
        LogIn()
        Dim strFolder As String = SetExportFolder()
        ' Only LW58 gets a photo.
        Dim strPhoto As String = AddPhoto(AddEmployee("LW58", "581"), strFolder)
        AddEmployee("LO58", "582")
        Dim frmList As frmDownloadListEmployee = Global.BadgeEntry.My.MyProject.Forms.frmDownloadListEmployee
        frmList.Show()
        frmList.txtPathDirectory.Text = strFolder
        ' The first click uses the form's starting option, the second the without-images option;
        ' each must show "Finish!".
        Dim lstMessages As List(Of String) = Click(frmList.btnImportEmployeeData)
        frmList.rdWithoutImages.Checked = True
        lstMessages.AddRange(Click(frmList.btnImportEmployeeData))
        frmList.Close()

        Assert.True(lstMessages.SequenceEqual({"Finish!", "Finish!"}), String.Join(Environment.NewLine, lstMessages))
        Dim lstWith As List(Of String) = ReadSheet(Path.Combine(strFolder, "ListEmployeeWithImages.xlsx"))
        Dim lstWithout As List(Of String) = ReadSheet(Path.Combine(strFolder, "ListEmployeeWithoutImages.xlsx"))
        ' The with-images list holds the employee with a photo and not the one without, and the
        ' without-images list the reverse.
        Assert.Contains("581|LW58|Ana|Maria|Lopez|" & strPhoto, lstWith)
        Assert.DoesNotContain("582|LO58|Ana|Maria|Lopez|", lstWith)
        Assert.Contains("582|LO58|Ana|Maria|Lopez|", lstWithout)
        Assert.DoesNotContain("581|LW58|Ana|Maria|Lopez|" & strPhoto, lstWithout)
    End Sub

    <Fact>
    Public Sub EveryChosenFormIsExportedToPdfAndMerged()
        LogIn()
        Dim strFolder As String = SetExportFolder()
        Dim strID As String = AddEmployee("PD59", "59")
        Dim objFormW4 As New MsFormW4.FormW4
        Dim objW4Data As MsFormW4.FormW4Data = objFormW4.getDatByID(strID)
        ' A working state on the W-4 adds a state W-4 file whose name ends in " - AZ".
        objW4Data.WorkingState = "AZ"
        objFormW4.Update(objW4Data)
        Dim objFormI9 As New MsFormI9.FormI9
        objFormI9.Update(objFormI9.getDatByID(strID))
        ' A copy of the English custom template, recorded as this employee's PDF file name, is the
        ' custom document to export; the Finally deletes it.
        Dim strCustom As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "CustomPDF", "Custom59.pdf")
        File.Copy(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "TemplatePDF", "CustomDocumentEng.pdf"), strCustom, True)
        Call New MsEmployees.Employees().UpdatePDFFileName(strID, "Custom59.pdf")
        Dim objSetting As New MsSettingPreparerAndEmployer.SettingPreparerAndEmployer
        Dim objSettingData As MsSettingPreparerAndEmployer.SettingPreparerAndEmployerData = objSetting.getData()
        objSettingData.EmployerCity = "Yuma"
        objSettingData.PreparerCity = "Salinas"
        objSetting.Update(objSettingData)

        Dim frmExport As frmExportToPDF = Global.BadgeEntry.My.MyProject.Forms.frmExportToPDF
        Try
            frmExport.Show()
            SelectOnly(frmExport.dtgHeader, "PD59")
            ' Every form box is ticked; chkCombine adds the merged file in the W4 folder.
            For Each chkForm As CheckBox In {frmExport.chkI9, frmExport.chkW4, frmExport.chkQAEnglish, frmExport.chkQASpanish, frmExport.chkPDF, frmExport.chkEWAC, frmExport.chkCombine}
                chkForm.Checked = True
            Next
            Dim lstMessages As List(Of String) = Click(frmExport.btnExport)
            Assert.True(lstMessages.SequenceEqual({"Export to PDF Finish!"}), String.Join(Environment.NewLine, lstMessages))
        Finally
            frmExport.Close()
            File.Delete(strCustom)
        End Try

        Dim strDate As String = Today.ToString("dd_MM_yyyy")
        Dim strName As String = "PD59 - Lopez, Ana Maria - "
        ' Paths relative to the export folder use "/" and are sorted ordinally: digits sort before
        ' "C" and a space before ".", which gives the three W-4 files the expected order.
        Dim lstFiles As List(Of String) = Directory.GetFiles(strFolder, "*", SearchOption.AllDirectories).Select(Function(s) s.Substring(strFolder.Length + 1)).OrderBy(Function(s) s, StringComparer.Ordinal).ToList
        Assert.Equal({"CustomPDF/PD59 - Lopez, Maria Ana.PDF", "EWAC/" & strName & strDate & ".PDF", "I9/" & strName & strDate & ".PDF",
                      "Q&A - English/" & strName & strDate & ".PDF", "Q&A - Spanish/" & strName & strDate & ".PDF",
                      "W4/" & strName & strDate & " - AZ.PDF", "W4/" & strName & strDate & ".PDF", "W4/" & strName & "COMBINE - " & strDate & ".PDF"}, lstFiles)
        ' Page counts by index: 0 custom PDF, 1 EWAC, 2 I-9, 3 and 4 the English and Spanish
        ' questionnaires, 5 the AZ W-4, 6 the W-4, 7 the merge.
        Dim lstPages As List(Of Integer) = lstFiles.Select(Function(s)
                                                               Using objReader As New iTextSharp.text.pdf.PdfReader(Path.Combine(strFolder, s))
                                                                   Return objReader.NumberOfPages
                                                               End Using
                                                           End Function).ToList
        Assert.DoesNotContain(0, lstPages)
        Using objReader As New iTextSharp.text.pdf.PdfReader(Path.Combine(strFolder, lstFiles(2)))
            Assert.Equal("Lopez", objReader.AcroFields.GetField("txtLastName"))
            ' the number is stored with its dashes
            Assert.Equal("123-45-6789", objReader.AcroFields.GetField("txtSocialSecurityNo"))
        End Using
        ' the EWAC employer address carries the employer's city
        Using objReader As New iTextSharp.text.pdf.PdfReader(Path.Combine(strFolder, lstFiles(1)))
            Assert.Contains(", Yuma, ", objReader.AcroFields.GetField("txtEmployerNameAddress"))
        End Using
        ' The merge holds the state W-4, both questionnaires and the custom PDF.
        Assert.Equal(lstPages(5) + lstPages(3) + lstPages(4) + lstPages(0), lstPages(7))
    End Sub

    <Fact>
    Public Sub AnEmployeeWhoseFormsWereNeverFilledIsExportedToPdf()
        LogIn()
        Dim strFolder As String = SetExportFolder()
        Dim objEmployees As New MsEmployees.Employees
        ' The hire date is emptied after the insert, so the export finds none when "Date Hire" is
        ' chosen.
        Dim objEmployeeData As MsEmployees.EmployeesData = objEmployees.getDatByID(AddEmployee("PD59E", "591"))
        objEmployeeData.DateHire = ""
        objEmployees.Update(objEmployeeData)
        Dim frmExport As frmExportToPDF = Global.BadgeEntry.My.MyProject.Forms.frmExportToPDF
        Try
            frmExport.Show()
            SelectOnly(frmExport.dtgHeader, "PD59E")
            ' the hire date is chosen, and none was entered
            frmExport.cmbDate.Text = "Date Hire"
            frmExport.chkI9.Checked = True
            frmExport.chkW4.Checked = True
            Dim lstMessages As List(Of String) = Click(frmExport.btnExport)
            Assert.True(lstMessages.SequenceEqual({"Export to PDF Finish!"}), String.Join(Environment.NewLine, lstMessages))
        Finally
            frmExport.Close()
        End Try
        ' The files are still named with today's date.
        Dim strName As String = "PD59E - Lopez, Ana Maria - " & Today.ToString("dd_MM_yyyy") & ".PDF"
        Assert.True(File.Exists(Path.Combine(strFolder, "I9", strName)))
        Assert.True(File.Exists(Path.Combine(strFolder, "W4", strName)))
    End Sub

    ''' <summary>
    ''' A plain SMTP receiver on 127.0.0.1:465 (the port the screen sends to) that keeps the data
    ''' of each mail; a connection that opens with TLS is dropped, as a plain server would.
    ''' </summary>
    Private Class SmtpReceiver
        Implements IDisposable
        ''' <summary>
        ''' Filled on the receiver's thread and read by the test thread, hence a concurrent queue;
        ''' each entry is the data of one mail.
        ''' </summary>
        Public ReadOnly Mails As New Concurrent.ConcurrentQueue(Of String)
        ''' <summary>
        ''' Bound in the constructor, before the form sends, so no connection arrives ahead of the
        ''' listener.
        ''' </summary>
        Private ReadOnly m_objListener As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 465)
        Private ReadOnly m_objThread As Threading.Thread

        Public Sub New()
            m_objListener.Start()
            ' A background thread, so a thread still blocked in Accept doesn't keep the test
            ' process alive.
            m_objThread = New Threading.Thread(AddressOf p_Serve) With {.IsBackground = True}
            m_objThread.Start()
        End Sub

        Private Sub p_Serve()
            Do
                Try
                    ' Clients are served one at a time; Using closes each connection, also when
                    ' Continue Do or an exception leaves early.
                    Using objClient As Net.Sockets.TcpClient = m_objListener.AcceptTcpClient()
                        ' A client silent for 5 seconds makes a read throw; the general Catch
                        ' below drops that connection and the loop accepts the next.
                        objClient.ReceiveTimeout = 5000
                        Dim objStream As Net.Sockets.NetworkStream = objClient.GetStream()
                        ' Checked before the 220 greeting: a plain client waits for the greeting,
                        ' so only a client that speaks first, as one opening with TLS does, has
                        ' data waiting.
                        If objClient.Available > 0 OrElse objStream.DataAvailable Then Continue Do
                        Dim objReader As New StreamReader(objStream, Text.Encoding.ASCII)
                        Dim objWriter As New StreamWriter(objStream, Text.Encoding.ASCII) With {.AutoFlush = True, .NewLine = vbCrLf}
                        ' Every command other than DATA and QUIT, such as EHLO, MAIL or RCPT, is
                        ' answered "250 ok".
                        objWriter.WriteLine("220 localhost")
                        Do
                            Dim strLine As String = objReader.ReadLine()
                            If strLine Is Nothing Then Exit Do
                            Dim strCommand As String = strLine.Split(" "c)(0).ToUpperInvariant
                            If strCommand = "DATA" Then
                                objWriter.WriteLine("354 go on")
                                Dim objMail As New Text.StringBuilder
                                ' The mail text is collected line by line up to a line holding
                                ' only ".", which is not stored.
                                strLine = objReader.ReadLine()
                                Do Until strLine = "."
                                    objMail.AppendLine(strLine)
                                    strLine = objReader.ReadLine()
                                Loop
                                Mails.Enqueue(objMail.ToString)
                                objWriter.WriteLine("250 queued")
                            ElseIf strCommand = "QUIT" Then
                                objWriter.WriteLine("221 bye")
                                Exit Do
                            Else
                                objWriter.WriteLine("250 ok")
                            End If
                        Loop
                    End Using
                Catch ex As Net.Sockets.SocketException
                    ' Once Dispose stops the listener, AcceptTcpClient throws a SocketException,
                    ' which ends the thread; any other exception ends only the current connection.
                    Exit Do
                Catch ex As Exception
                End Try
            Loop
        End Sub

        ''' <summary>
        ''' Stopping the listener breaks the pending Accept; Join then waits up to 5 seconds for the
        ''' thread to end.
        ''' </summary>
        Public Sub Dispose() Implements IDisposable.Dispose
            m_objListener.Stop()
            m_objThread.Join(5000)
        End Sub
    End Class

    <Fact>
    Public Sub SelectedEmployeeIsMailedTheirDocuments()
        LogIn()
        Dim strFolder As String = SetExportFolder()
        Dim strID As String = AddEmployee("ML60", "60")
        AddEmployee("ML61", "61")
        Dim objEmployees As New MsEmployees.Employees
        Dim objEmployeeData As MsEmployees.EmployeesData = objEmployees.getDatByID(strID)
        ' Only ML60 gets an address; NJ as its W-4 working state adds the state W-4 attachment.
        objEmployeeData.Email = "ana.lopez@example.test"
        objEmployees.Update(objEmployeeData)
        Dim objFormW4 As New MsFormW4.FormW4
        Dim objW4Data As MsFormW4.FormW4Data = objFormW4.getDatByID(strID)
        objW4Data.WorkingState = "NJ"
        objFormW4.Update(objW4Data)
        Dim objFormI9 As New MsFormI9.FormI9
        objFormI9.Update(objFormI9.getDatByID(strID))
        ' The screen sends to appSettings SmtpServer (127.0.0.1 in the test project's App.config).
        Dim frmSend As frmSendEmployeeDocuments = Global.BadgeEntry.My.MyProject.Forms.frmSendEmployeeDocuments
        Dim objMail As MimeKit.MimeMessage
        Using objReceiver As New SmtpReceiver
            frmSend.Show()
            ' ML61 has no e-mail address: it is skipped, nothing is rendered or sent for it.
            For Each drRow As DataRow In CType(frmSend.dtgHeader.DataSource, DataTable).Rows
                drRow("bolSelect") = drRow("EmployeeNo").ToString.StartsWith("ML6")
            Next
            frmSend.chkI9.Checked = True
            frmSend.chkW4.Checked = True
            Dim lstMessages As List(Of String) = Click(frmSend.btnExport)
            frmSend.Close()
            Assert.True(lstMessages.SequenceEqual({"Send Employee Documents Finish!"}), String.Join(Environment.NewLine, lstMessages))
            ' Exactly one mail arrived, for ML60, and it is parsed from its queued ASCII text.
            Assert.Equal(1, objReceiver.Mails.Count)
            objMail = MimeKit.MimeMessage.Load(New MemoryStream(Text.Encoding.ASCII.GetBytes(objReceiver.Mails.Single())))

            ' sent again on the same day after an edit: each form is filled again with the new number
            objEmployeeData.SocialSecurityNo = "223456789"
            objEmployees.Update(objEmployeeData)
            ' Close disposed the form, so My.Forms hands back a new instance, which is shown and
            ' set up again.
            frmSend = Global.BadgeEntry.My.MyProject.Forms.frmSendEmployeeDocuments
            frmSend.Show()
            For Each drRow As DataRow In CType(frmSend.dtgHeader.DataSource, DataTable).Rows
                drRow("bolSelect") = drRow("EmployeeNo").ToString = "ML60"
            Next
            frmSend.chkI9.Checked = True
            frmSend.chkW4.Checked = True
            ' The second send must show the same single message; the receiver isn't checked again.
            Assert.Equal({"Send Employee Documents Finish!"}, Click(frmSend.btnExport))
            frmSend.Close()
        End Using

        Assert.Equal("ana.lopez@example.test", objMail.To.Mailboxes.Single().Address)
        Assert.Equal("GARVOVAN Field Pro Documents", objMail.Subject)
        Dim strName As String = "ML60 - Lopez, Ana Maria - " & Today.ToString("dd_MM_yyyy")
        ' Three attachments: two share the plain name, and the third carries " - NJ".
        Assert.Equal({strName & ".PDF", strName & ".PDF", strName & " - NJ.PDF"}, objMail.Attachments.Select(Function(a) CType(a, MimeKit.MimePart).FileName).ToArray)
        ' Three PDFs in all: the second send wrote the same three names again, each holding the
        ' new number, saved as "223456789" and filled in as "223-45-6789".
        Assert.Equal(3, Directory.GetFiles(strFolder, "*.PDF", SearchOption.AllDirectories).Length)
        For Each strFile As String In Directory.GetFiles(strFolder, "*.PDF", SearchOption.AllDirectories)
            Using objReader As New iTextSharp.text.pdf.PdfReader(strFile)
                Assert.Equal("223-45-6789", objReader.AcroFields.GetField("txtSocialSecurityNo"))
            End Using
        Next
    End Sub

    <Fact>
    Public Sub DatatrackButtonSystemJoinsCrewToTandemAndCopiesToEveryFolderOfTheList()
        LogIn()
        Dim strFolder As String = SetExportFolder()
        Dim strCopy As String = Path.Combine(strFolder, "copy")
        Dim objCompany As New MsCompanyInformation.CompanyInformation
        Dim objCompanyData As MsCompanyInformation.CompanyInformationData = objCompany.getData()
        ' Two folders joined by ";"; the file must also reach the copy folder, which did not exist
        ' before the export, with the same lines.
        objCompanyData.ExportToDatatrackPath = strFolder & ";" & strCopy
        objCompany.Update(objCompanyData, "MainSetting")
        Dim objSetting As New MsSettingParameter.SettingParameter
        Dim objSettingData As MsSettingParameter.SettingParameterData = objSetting.getData()
        ' The Finally clears strParam4, since the database is shared.
        objSettingData.strParam4 = "1"
        objSetting.Update(objSettingData)
        Dim objEmployees As New MsEmployees.Employees
        Dim objEmployeeData As MsEmployees.EmployeesData = objEmployees.getDatByID(AddEmployee("DTB1", "4242", AddPosition("TB1")))
        objEmployeeData.strCrew = "C9"
        objEmployees.Update(objEmployeeData)
        Dim frmExport As frmExportToDatatrack = Global.BadgeEntry.My.MyProject.Forms.frmExportToDatatrack
        Try
            frmExport.Show()
            SelectOnly(frmExport.dtgHeader, "DTB1")
            ' rdButton writes a barcode of twelve zeros, and the button number is computed from
            ' that.
            frmExport.rdButton.Checked = True
            Dim lstMessages As List(Of String) = Click(frmExport.btnExport)
            Assert.True(lstMessages.SequenceEqual({"Export to File Mrg Finish!"}), String.Join(Environment.NewLine, lstMessages))
        Finally
            frmExport.Close()
            objSettingData.strParam4 = ""
            objSetting.Update(objSettingData)
        End Try

        Dim strFile As String = Directory.GetFiles(strFolder, "*.mrg").Single()
        Assert.Equal(File.ReadAllLines(strFile), File.ReadAllLines(Path.Combine(strCopy, Path.GetFileName(strFile))))
        Dim strLines() As String = File.ReadAllLines(strFile)
        ' The first record is the third line, after the fixed line and the seed.
        Dim strFields() As String = strLines(2).Split(";"c)
        Assert.Equal(DatatrackButton("004242", "000000000000", CLng(strLines(1))).ToString, strFields(1))
        ' Fields 4 to 9: the crew C9 comes before the position's tandem TB1, joined by a comma.
        Assert.Equal({"004242", "1", "000000000000", "Lopez, Ana Maria", "DTB1", "C9,TB1"}, strFields.Skip(4).Take(6).ToArray)
    End Sub

    <Fact>
    Public Sub FamousSoftwareLineEndsWithTheWeightedW4Dependents()
        LogIn()
        Dim strFolder As String = SetExportFolder()
        Dim strID As String = AddEmployee("FSD1", "71")
        AddEmployee("FSD2", "72")
        Dim objFormW4 As New MsFormW4.FormW4
        Dim objW4Data As MsFormW4.FormW4Data = objFormW4.getDatByID(strID)
        ' Only FSD1 gets W-4 dependents; FSD2, also ticked by prefix, has none.
        objW4Data.strDependentsNumberChildren = "2"
        objW4Data.strDependentsOther = "1"
        objFormW4.Update(objW4Data)
        Dim objSetting As New MsSettingParameter.SettingParameter
        Dim objSettingData As MsSettingParameter.SettingParameterData = objSetting.getData()
        objSettingData.strParam2 = "importemp.dat"
        objSetting.Update(objSettingData)
        Dim frmExport As frmExportToFamousSoftware = Global.BadgeEntry.My.MyProject.Forms.frmExportToFamousSoftware
        frmExport.Show()
        For Each drRow As DataRow In CType(frmExport.dtgHeader.DataSource, DataTable).Rows
            drRow("bolSelect") = drRow("EmployeeNo").ToString.StartsWith("FSD")
        Next
        Dim lstMessages As List(Of String) = Click(frmExport.btnExport)
        frmExport.Close()

        Assert.True(lstMessages.SequenceEqual({"Export to Famous Software Finish!"}), String.Join(Environment.NewLine, lstMessages))
        Dim strLines() As String = File.ReadAllLines(Path.Combine(strFolder, "importemp.dat"))
        Dim strWith As String = strLines.Single(Function(s) s.StartsWith("FSD1"))
        Dim strWithout As String = strLines.Single(Function(s) s.StartsWith("FSD2"))
        ' Both employees are in one file; only FSD1's line ends with "450000" and three spaces.
        Assert.EndsWith("450000   ", strWith)
        Assert.DoesNotContain("450000", strWithout)
        ' fixed width: only the weighted dependents at the end are left empty without dependents
        Assert.Equal(strWith.Length - 9, strWithout.Length)
    End Sub
End Class
