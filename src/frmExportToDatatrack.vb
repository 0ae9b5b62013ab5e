' Lets a user pick employees in a grid and writes them as semicolon-separated records to a
' timestamped .mrg file, then copies that file to further folders. Load checks access, fills the
' grid from the employee store with an added bolSelect column, and loads the user, the company
' list and the setting parameters that the export reads later. Search, clear and the select
' buttons replace or edit that same grid table. The export walks the table's selected rows and
' looks each employee and position up again by ID. Each row's button number comes from Equation
' using one random seed written into the file's header, and views and exports are logged to the
' audit trail.
Imports System.Data.DataTable
Imports DropDownTableButtonV2
Imports GARVOVAN.ComponentLib

Public Class frmExportToDatatrack
    Private objEmployee As New MsEmployees.Employees
    Private objEmployeeData As New MsEmployees.EmployeesData
    Private objFormI9 As New MsFormI9.FormI9
    Private objGroupAccess As New MsGroupAccess.GroupAccess
    Private objGroupAccessData As New MsGroupAccess.GroupAccessData
    Private objCompanyInformation As New MsCompanyInformation.CompanyInformation
    Private objCompanyInformationData As New MsCompanyInformation.CompanyInformationData
    ''' <summary>
    ''' Form key passed to the group access lookup in CheckAuthorize.
    ''' </summary>
    Private Const strFormName = "ExportToDT"
    Private objAuditTrail As New MsAuditTrailHistory.AuditTrailHistory
    Private objAuditTrailData As New MsAuditTrailHistory.AuditTrailHistoryData
    Private objUser As New MsUser.User
    ''' <summary>
    ''' Filled on Load from the current user ID; addComboBox reads its company name, so it must be
    ''' loaded before that call.
    ''' </summary>
    Private objUserData As New MsUser.UserData
    Private objCompanyName As New MsCompanyName.CompanyName
    Private objCompanyNameData As New MsCompanyName.CompanyNameData
    Private objPosition As New MsPosition.Position
    Private objSettingParameter As New MsSettingParameter.SettingParameter
    ''' <summary>
    ''' Loaded on Load; the export reads strParam4 from it to choose the layout of the position
    ''' field.
    ''' </summary>
    Private objSettingParameterData As New MsSettingParameter.SettingParameterData

    ''' <summary>
    ''' Closing is queued with BeginInvoke so it runs after Load returns rather than inside it. When
    ''' access is granted, the grid is filled and styled, the date range is reset to 01/01/1990
    ''' through today, and the view is logged.
    ''' </summary>
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load


        'cek otorisasi
        If Not CheckAuthorize() Then
            Notification.ShowMessage("You do not have authorize to access this form!")
            Me.BeginInvoke(New MethodInvoker(AddressOf Me.Close))
        Else
            p_RefreshDataGrid()
            p_DGridCustomize()
            dtmStartDate.Text = "01/01/1990"
            dtmEndDate.Text = Today.Date

            ' Must come before addComboBox, which preselects this user's company in the combo.
            objUserData = objUser.getDatByID(frmMainMenu.GetUserID)
            addComboBox()

            InsertToAuditTrail("View", "Export to Datatrack", "", "", "", "")
            objSettingParameterData = objSettingParameter.getData
        End If

    End Sub

    ''' <summary>
    ''' Binds company names as both display text and value, so cmbCompanyName.Text is the key the
    ''' export later passes to the company lookup.
    ''' </summary>
    Private Sub addComboBox()

        cmbCompanyName.DataSource = objCompanyName.GetDataTableForCombo
        cmbCompanyName.DisplayMember = "strCompanyName"
        cmbCompanyName.ValueMember = "strCompanyName"

        cmbCompanyName.Text = objUserData.strCompanyName

    End Sub

    ''' <summary>
    ''' Writes one audit row stamped with the current time and user. The strField argument is not
    ''' stored, and sub-form, field and description are always written empty.
    ''' </summary>
    Private Sub InsertToAuditTrail(ByVal strAction As String, ByVal strForm As String, ByVal strField As String, ByVal strOldValue As String, ByVal strNewValue As String, ByVal strKey As String)

        objAuditTrailData = New MsAuditTrailHistory.AuditTrailHistoryData

        objAuditTrailData.dtmDate = Now
        objAuditTrailData.Username = frmMainMenu.m_strUserID
        objAuditTrailData.strAction = strAction
        objAuditTrailData.strForm = strForm
        objAuditTrailData.strSubForm = ""
        objAuditTrailData.strField = ""
        objAuditTrailData.strID = strKey
        objAuditTrailData.strOldValue = strOldValue
        objAuditTrailData.strNewValue = strNewValue
        objAuditTrailData.strDescription = ""

        objAuditTrail.Insert(objAuditTrailData)

    End Sub

    ''' <summary>
    ''' Profile "1" passes without a group lookup; any other user needs the strView flag of their
    ''' group's access record for this form and module.
    ''' </summary>
    Private Function CheckAuthorize() As Boolean

        If frmMainMenu.GetProfileID = "1" Then
            Return True
        End If

        objGroupAccessData = objGroupAccess.getDatByID(frmMainMenu.GetUserGroupID, strFormName, frmMainMenu.GetUserModuleID)

        If Not objGroupAccessData.strView Then
            Return False
        End If

        Return True

    End Function

    ''' <summary>
    ''' Loads all employees and appends the bolSelect column that the select buttons, the counter
    ''' and the export read; every row starts unselected.
    ''' </summary>
    Private Sub p_RefreshDataGrid()

        Dim dt As New DataTable

        dt = objEmployee.GetDataTable()

        dt.Columns.Add(New DataColumn("bolSelect", GetType(Boolean)))

        For Each dr As DataRow In dt.Rows
            dr("bolSelect") = False
        Next

        dtgHeader.DataSource = dt

    End Sub

    ''' <summary>
    ''' Column styles are keyed by data column name. The bolSelect style differs from the rest in
    ''' its fifth argument and its boolean field type, which makes it the tick column.
    ''' </summary>
    Private Sub p_DGridCustomize()
        Dim tempColStyles As ArrayList

        tempColStyles = dtgHeader.DataGridColumnStyles

        tempColStyles.Add(dtgHeader.DataGridColumnStyle("BadgeNo", "Badge #", 80, "", True, HorizontalAlignment.Left, EnhancedDataGrid.GridFieldType.GridFieldTypeNotSet, Nothing, Nothing, "", Nothing))
        tempColStyles.Add(dtgHeader.DataGridColumnStyle("EmployeeNo", "Employee #", 80, "", True, HorizontalAlignment.Left, EnhancedDataGrid.GridFieldType.GridFieldTypeNotSet, Nothing, Nothing, "", Nothing))
        tempColStyles.Add(dtgHeader.DataGridColumnStyle("FirstName", "First Name", 100, "", True, HorizontalAlignment.Left, EnhancedDataGrid.GridFieldType.GridFieldTypeNotSet, Nothing, Nothing, "", Nothing))
        tempColStyles.Add(dtgHeader.DataGridColumnStyle("MiddleName", "Middle Name", 100, "", True, HorizontalAlignment.Left, EnhancedDataGrid.GridFieldType.GridFieldTypeNotSet, Nothing, Nothing, "", Nothing))
        tempColStyles.Add(dtgHeader.DataGridColumnStyle("LastName", "Last Name", 100, "", True, HorizontalAlignment.Left, EnhancedDataGrid.GridFieldType.GridFieldTypeNotSet, Nothing, Nothing, "", Nothing))
        tempColStyles.Add(dtgHeader.DataGridColumnStyle("ID", "ID", 80, "", True, HorizontalAlignment.Left, EnhancedDataGrid.GridFieldType.GridFieldTypeNotSet, Nothing, Nothing, "", Nothing))
        tempColStyles.Add(dtgHeader.DataGridColumnStyle("dtmCreatedDate", "Created Date", 120, "", True, HorizontalAlignment.Left, EnhancedDataGrid.GridFieldType.GridFieldTypeNotSet, Nothing, Nothing, "", Nothing))
        tempColStyles.Add(dtgHeader.DataGridColumnStyle("dtmLastUpdateTime", "Last Update", 120, "", True, HorizontalAlignment.Left, EnhancedDataGrid.GridFieldType.GridFieldTypeNotSet, Nothing, Nothing, "", Nothing))
        tempColStyles.Add(dtgHeader.DataGridColumnStyle("bolSelect", "Select", 50, "", False, HorizontalAlignment.Left, EnhancedDataGrid.GridFieldType.GridFieldTypeBoolean, Nothing, Nothing, "", Nothing))

        dtgHeader.ApplyColumnStyleSetting(tempColStyles)

    End Sub

    ''' <summary>
    ''' Shows the exception in a modal dialog and disposes the dialog once it is closed.
    ''' </summary>
    Private Sub p_ShowEx(ByVal objEx As Exception)
        Dim frmMsgBox As New frmExceptionHandlerMsgBox(objEx)
        frmMsgBox.ShowDialog()
        frmMsgBox.Dispose()
    End Sub

    ''' <summary>
    ''' Marks every row of the bound table as selected, rebinds the table and refreshes the selected
    ''' count.
    ''' </summary>
    Private Sub btnSelectAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelectAll.Click

        Dim dt As New DataTable

        dt = dtgHeader.DataSource

        For Each dr As DataRow In dt.Rows
            dr("bolSelect") = True
        Next

        dtgHeader.DataSource = dt

        checkingCountSelected()

    End Sub

    Private Sub btnDeselectAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeselectAll.Click
        Dim dt As New DataTable

        dt = dtgHeader.DataSource

        For Each dr As DataRow In dt.Rows
            dr("bolSelect") = False
        Next

        dtgHeader.DataSource = dt

        checkingCountSelected()
    End Sub

    ''' <summary>
    ''' Counts rows whose bolSelect is True. Each loader sets that column on all rows, so no row is
    ''' null here. Example: 3 ticked rows out of 10 shows 3.
    ''' </summary>
    Private Sub checkingCountSelected()
        Dim dt As New DataTable
        Dim countSelected As Integer = 0

        dt = dtgHeader.DataSource

        For Each dr As DataRow In dt.Rows
            If dr("bolSelect") = True Then
                countSelected = countSelected + 1
            End If
        Next

        lblCountSelected.Text = countSelected

    End Sub

    ''' <summary>
    ''' Requires one of the two options. The audit entry is written only if the export returns
    ''' without an exception, and its action names the chosen mode.
    ''' </summary>
    Private Sub btnExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExport.Click

        Try

            If Not rdBarcode.Checked And Not rdButton.Checked Then
                Notification.ShowMessage("You should choose options (barcode or button) for export to datatrack!")
                Exit Sub
            End If

            ExportToDatatrack()

            If rdBarcode.Checked Then
                InsertToAuditTrail("Export Barcode System", "Export to Datatrack", "", "", "", "")
            Else
                InsertToAuditTrail("Export Button System", "Export to Datatrack", "", "", "", "")
            End If

        Catch ex As Exception
            p_ShowEx(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Searches with the trimmed text fields and the date parts of the range; unlike the full
    ''' refresh, the results start with every row selected.
    ''' </summary>
    Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click

        Dim dt As New DataTable

        dt = objEmployee.GetDataTableSearch(txtSearchBadgeNo.Text.Trim, txtSearchEmployeeNo.Text.Trim, txtSearchFirstName.Text.Trim, txtSearchMiddleName.Text.Trim, txtSearchLastName.Text.Trim, dtmStartDate.Value.Date, dtmEndDate.Value.Date, "")

        dt.Columns.Add(New DataColumn("bolSelect", GetType(Boolean)))

        For Each dr As DataRow In dt.Rows
            dr("bolSelect") = True
        Next

        dtgHeader.DataSource = dt

    End Sub

    ''' <summary>
    ''' Resets the filters to the Load defaults and reloads the full list with nothing selected.
    ''' </summary>
    Private Sub btnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear.Click

        txtSearchBadgeNo.Text = String.Empty
        txtSearchEmployeeNo.Text = String.Empty
        txtSearchFirstName.Text = String.Empty
        txtSearchLastName.Text = String.Empty
        txtSearchMiddleName.Text = String.Empty
        dtmStartDate.Text = "01/01/1990"
        dtmEndDate.Text = Today.Date

        p_RefreshDataGrid()

    End Sub

    ''' <summary>
    ''' Asks for a file name and resolves target folders from the chosen company. It writes the
    ''' header and one record per selected row to the first folder, then copies that file to the
    ''' remaining folders. Errors while writing rows delete the file and rethrow, while copy errors
    ''' are only shown.
    ''' </summary>
    Private Sub ExportToDatatrack()

        objCompanyInformationData = objCompanyInformation.getData

        Dim objline As String
        Dim strFolder As String = String.Empty
        Dim objFileStream As IO.StreamWriter
        Dim strFileName As String = String.Empty
        Dim strDefaultFileName As String

        strDefaultFileName = "Badge Entry.mrg"

        Dim sDescr As String = "Enter file name"
        Dim sTitle As String = "GARVOVAN Field Registration"
        Dim sDefault As String = strDefaultFileName
        Dim xLoc As Integer = -1    ' -1 if dialog is to be positioned automatically
        Dim yLoc As Integer = -1
        Dim sInput As Object = InputBox(sDescr, sTitle, sDefault, xLoc, yLoc)

        ' An empty answer, which includes pressing Cancel, falls back to the default name.
        If sInput = "" Then
            sInput = sDefault
        End If

        ' "HH" is the 24-hour clock. At 2:05:09 PM the name is the date followed by
        ' "_140509_Badge Entry.mrg".
        strFileName = DateTime.Now.ToString("yyyyMMdd_HHmmss_") & sInput.ToString

        ' When no company record matches the combo text, the company information path is used as
        ' it is. Otherwise a trailing ';' is ensured, so the split below yields at least two
        ' items.
        objCompanyNameData = objCompanyName.getDatByID(cmbCompanyName.Text)
        Dim strFolderItems() As String
        Dim strFolder1 As String = String.Empty

        If objCompanyNameData Is Nothing Then
            strFolder1 = objCompanyInformationData.ExportToDatatrackPath
        Else
            strFolder1 = objCompanyNameData.strExportToDatatrackPath
            If Not strFolder1.Contains(";") Then
                strFolder1 = objCompanyNameData.strExportToDatatrackPath + ";"
            End If
        End If

        ' Example: "C:\Exp;D:\Bak" gives C:\Exp as the write target and D:\Bak as a copy target.
        ' "C:\Exp" becomes "C:\Exp;", and its empty second item is skipped by the copy loop.
        strFolderItems = strFolder1.Split(CChar(";"))

        'cek directory

        If Not System.IO.Directory.Exists(strFolderItems(0)) Then
            System.IO.Directory.CreateDirectory(strFolderItems(0))
        End If

        'end cek directory

        Dim strFile As String
        ' Paths are joined with '/', which Windows file APIs accept as a separator.
        strFile = strFolderItems(0) & "/" & strFileName

        ' A file with the same second-stamped name is removed before writing.
        If IO.File.Exists(strFile) Then
            FileSystem.Kill(strFile)
            IO.File.Delete(strFile)
        End If

        objFileStream = New IO.StreamWriter(strFile)

        ' Header line one is fixed text and line two is the seed. The seed ranges from 0 to 30000,
        ' and the same value is passed to Equation for every row of this file.
        objFileStream.WriteLine("This file is encoded and must not be edited!")

        Dim SeedInt As Long

        Randomize()
        SeedInt = CLng(Rnd() * 30000)
        objFileStream.WriteLine(SeedInt.ToString)

        Try

            Dim dt As DataTable = dtgHeader.DataSource
            Dim jmlDTW As Integer = 0
            Dim dv As New DataView(dt)

            ' Counts the selected rows only to size the progress bar; the loop below tests each
            ' row itself.
            dv.RowFilter = "bolSelect='True'"

            jmlDTW = dv.Count


            If jmlDTW > 0 Then
                ProgressBar1.Maximum = jmlDTW
                ProgressBar1.Value = 0
                ProgressBar1.Visible = True
                For Each dr As DataRow In dt.Rows
                    If dr("bolSelect") = True Then

                        ProgressBar1.Increment(1)

                        Dim objEmployeeData As New MsEmployees.EmployeesData

                        objEmployeeData = objEmployee.getDatByID(dr("ID").ToString.Trim)

                        'push to data table
                        Dim sFullName As String = String.Empty
                        Dim sBadgeID As String = String.Empty
                        sFullName = objEmployeeData.LastName & ", " & objEmployeeData.FirstName & " " & objEmployeeData.MiddleName

                        sBadgeID = objEmployeeData.BadgeNo

                        ' Badge numbers are zero-padded to six characters, so 123 becomes 000123;
                        ' longer values stay as they are.
                        sBadgeID = sBadgeID.PadLeft(6, "0")

                        Dim BadgeString As String = sBadgeID

                        Dim posTandem As String = String.Empty

                        Dim objPositionData As MsPosition.PositionData
                        objPositionData = objPosition.getDatByID(objEmployeeData.Position)
                        If Not objPositionData Is Nothing Then
                            posTandem = objPositionData.Tandem
                        End If
                        ' Covers a position record whose Tandem is null, so the field below is
                        ' written empty.
                        If posTandem Is Nothing Then posTandem = String.Empty

                        Dim ButtonString As String = String.Empty

                        ' Barcode mode pads the badge further to twelve characters, 000000000123,
                        ' while button mode uses twelve zeros. This value only feeds Equation; the
                        ' barcode field is built the same way again below.
                        If rdBarcode.Checked = True Then
                            ButtonString = sBadgeID.PadLeft(12, "0")
                        Else
                            ButtonString = "000000000000"
                        End If

                        Dim EmployeeButton As Long
                        EmployeeButton = Equation(sBadgeID, ButtonString, "Employee", CLng(SeedInt))

                        Dim Enabled As String = "0"
                        ' Only Active = "1" enables the row; any other value, including empty,
                        ' writes 0.
                        If objEmployeeData.Active = "1" Then Enabled = "1"

                        'Here, PersonType for Equation Calc we assume as Employee
                        objline = String.Empty
                        ' Field 1 is the current date as eight digits: year, month, day.
                        objline = objline & Format(Now, "yyyyMMdd") & ";" ' Badge Valid Since, field 1, probably need to input something... like TODAY
                        objline = objline & EmployeeButton & ";"  ' Button #, field 2

                        ' The doubled ';' leaves an empty field after the type.
                        objline = objline & "Employee" & ";;" ' Button Type, field 3
                        objline = objline & sBadgeID & ";"   'Badge #, field 4  (6 digit padded w/zeros)
                        ' Written as 1 for every row; the employee's own active state goes in the
                        ' Enabled field near the end.
                        objline = objline & "1;"   ' Active Badge
                        If rdBarcode.Checked = True Then
                            objline = objline & sBadgeID.PadLeft(12, "0") & ";"  ' Barcode Number (12 digit padded w/zeros)
                        Else
                            objline = objline & "0".PadLeft(12, "0") & ";"
                        End If

                        objline = objline & sFullName & ";"     ' Full Name
                        objline = objline & objEmployeeData.EmployeeNo & ";"  ' Badge Label
                        ' When parameter 4 is "1", crew and tandem share one field joined by a
                        ' comma, for example A,T1. Otherwise the field holds the tandem alone.
                        If objSettingParameterData.strParam4 = "1" Then
                            objline = objline & objEmployeeData.strCrew & "," & posTandem & ";"
                        Else
                            objline = objline & posTandem & ";"
                        End If

                        ' Five name/value pairs of custom fields follow, ten fields in all.
                        objline = objline & objEmployeeData.strCustomField1 & ";" & objEmployeeData.strCustomFieldValue1 & ";"
                        objline = objline & objEmployeeData.strCustomField2 & ";" & objEmployeeData.strCustomFieldValue2 & ";"
                        objline = objline & objEmployeeData.strCustomField3 & ";" & objEmployeeData.strCustomFieldValue3 & ";"
                        objline = objline & objEmployeeData.strCustomField4 & ";" & objEmployeeData.strCustomFieldValue4 & ";"
                        objline = objline & objEmployeeData.strCustomField5 & ";" & objEmployeeData.strCustomFieldValue5

                        ' Nine semicolons leave eight empty fields before Enabled, and the
                        ' sequence closes the line with no trailing separator.
                        objline = objline & ";;;;;;;;;" & Enabled & ";" & objEmployeeData.strSequence
                        objFileStream.WriteLine(objline)
                    End If
                Next
            End If

        Catch ex As Exception
            ' A failure while writing rows closes and removes the partial file and passes the
            ' error to the caller, so nothing is copied or logged.
            objFileStream.Close()
            IO.File.Delete(strFile)
            ProgressBar1.Visible = False
            Throw
        End Try

        ' The file is closed before copying so the copies get its complete content.
        objFileStream.Close()

        Try
            ' Copy errors are shown, but the finish message still follows and the first file is
            ' kept.
            If strFolderItems.Length > 1 Then
                Dim idxFolder As Integer
                ProgressBar1.Maximum = strFolderItems.Length
                ProgressBar1.Value = 0

                For idxFolder = 1 To strFolderItems.Length - 1
                    If strFolderItems(idxFolder).Trim <> String.Empty Then

                        'cek directory

                        If Not System.IO.Directory.Exists(strFolderItems(idxFolder)) Then
                            System.IO.Directory.CreateDirectory(strFolderItems(idxFolder))
                        End If

                        'end cek directory

                        Dim strFile1 As String
                        strFile1 = strFolderItems(idxFolder) & "/" & strFileName
                        ' Overwrites any file of the same name in the target folder.
                        System.IO.File.Copy(strFile, strFile1, True)

                        ProgressBar1.Increment(1)
                    End If
                Next
            End If

        Catch ex As Exception
            Notification.ShowMessage(ex.ToString)

        End Try

        Notification.ShowMessage("Export to File Mrg Finish!")

        ProgressBar1.Visible = False
    End Sub

    ''' <summary>
    ''' Hashes badge, button and type with the seed through sine and cosine into a signed number of
    ''' at most four digits. Each loop sums character codes, three at a time for badge and button
    ''' and one at a time for type, plus Seed Mod i. Seed Mod 1 is always 0.
    ''' </summary>
    Private Function Equation(ByVal Badge As String, ByVal Button As String, ByVal strType As String, ByVal Seed As Long) As String
        Dim TempDbl As Double
        Dim ButtonInt As Long
        Dim i As Integer


        TempDbl = 0

        ' Pads or cuts to six characters; the six-digit badge passed by the export stays
        ' unchanged.
        Badge = "000000" & Badge
        Badge = Microsoft.VisualBasic.Right(Badge, 6)

        ' i takes the values 1 and 4. Each of the two groups adds 2·cos, so this part lies between
        ' -4 and 4.
        For i = 1 To 6 Step 3
            TempDbl += (2 * System.Math.Cos(Asc(Mid(Badge, i, 1)) + Asc(Mid(Badge, i + 1, 1)) + Asc(Mid(Badge, i + 2, 1)) + (Seed Mod i)))
        Next

        Button = "000000000000" & Button
        Button = Microsoft.VisualBasic.Right(Button, 12)

        ' i takes the values 1, 4, 7 and 10. The four groups of three digits add between -4 and 4
        ' in total.
        For i = 1 To 12 Step 3
            TempDbl += System.Math.Sin(Asc(Mid(Button, i, 1)) + Asc(Mid(Button, i + 1, 1)) + Asc(Mid(Button, i + 2, 1)) + (Seed Mod i))
        Next

        ' "Employee" becomes "Em"; a one-letter type would be paired with "1".
        strType = strType & "12"
        strType = Microsoft.VisualBasic.Left(strType, 2)

        For i = 1 To 2
            TempDbl += (3 * System.Math.Sin(Asc(Mid(strType, i, 1)) + (Seed Mod i)))
        Next

        ' The sum lies within -14 to 14. Example: 3.2106 gives CInt(6421.2) = 6421, and -5.5 gives
        ' -11000 Mod 10000 = -1000, because Mod keeps the sign of the dividend.
        ButtonInt = CInt(2000 * TempDbl) Mod 10000

        Return ButtonInt

    End Function

    ''' <summary>
    ''' Keeps the two options opposite. Setting the other option runs its handler, which assigns a
    ''' value this one already has, so no further event fires.
    ''' </summary>
    Private Sub rdBarcode_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdBarcode.CheckedChanged
        rdButton.Checked = Not rdBarcode.Checked
    End Sub

    Private Sub rdButton_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdButton.CheckedChanged
        rdBarcode.Checked = Not rdButton.Checked
    End Sub

    ''' <summary>
    ''' Recounts the selected rows on every click in the grid.
    ''' </summary>
    Private Sub dtgHeader_MouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles dtgHeader.MouseClick
        checkingCountSelected()
    End Sub

End Class
