' Exports employees created within a chosen date range to a semicolon-delimited .mrg text file,
' after checking that the user may open the form. Load checks access, fills the defaults and the
' company list, and loads setting parameters that the export reads later. The export button
' requires the barcode or button option, then ExportToDatatrack writes the file to the first
' folder configured for the selected company and copies it to any further folders. Each record
' carries a check number from Equation, which is computed from the badge, the barcode, the type
' and one random seed that is written near the top of the file. The two radio handlers keep the
' options mutually exclusive.
Imports GARVOVAN.ComponentLib
Imports BadgeEntry.MsCompanyInformation
Imports BadgeEntry.MsEmployees
Imports BadgeEntry.MsGroupAccess
Imports BadgeEntry.MsAuditTrailHistory
Imports BadgeEntry.MsUser
Imports BadgeEntry.MsCompanyName
Imports BadgeEntry.MsPosition
Imports BadgeEntry.MsSettingParameter
Imports System.IO

Public Class frmExportToDatatrack2

    Private objEmployee As New Employees
    Private objEmployeeData As New EmployeesData
    Private objGroupAccess As New MsGroupAccess.GroupAccess
    Private objGroupAccessData As New MsGroupAccess.GroupAccessData
    Private objCompanyInformation As New MsCompanyInformation.CompanyInformation
    Private objCompanyInformationData As New MsCompanyInformation.CompanyInformationData
    ''' <summary>
    ''' Key for this form in the group access table, used by CheckAuthorize.
    ''' </summary>
    Private Const strFormName As String = "ExportToDT"
    Private objAuditTrail As New AuditTrailHistory
    Private objAuditTrailData As New AuditTrailHistoryData
    Private objUser As New User
    Private objUserData As New UserData
    Private objCompanyName As New CompanyName
    Private objCompanyNameData As New CompanyNameData
    Private objPosition As New Position
    Private objSettingParameter As New SettingParameter
    Private objSettingParameterData As New SettingParameterData

    ''' <summary>
    ''' For unauthorized users, BeginInvoke queues Close to run after this handler returns, and Exit
    ''' Sub skips the rest of the setup.
    ''' </summary>
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If CheckAuthorize() = False Then
            GARVOVAN.ComponentLib.Notification.ShowMessage("You do not have authorize to access this form!")
            Me.BeginInvoke(New MethodInvoker(AddressOf Me.Close))
            Exit Sub
        End If

        ' The default range runs from 01/01/1990 to today, and the picker text goes to
        ' GetDataTableByDateCreated unchanged.
        dtmStartDate.Text = "01/01/1990"
        dtmEndDate.Text = Today.Date

        ' objUserData must be loaded before addComboBox, which preselects the user's company from
        ' it.
        objUserData = objUser.getDatByID(frmMainMenu.GetUserID())
        addComboBox()
        InsertToAuditTrail("View", "Export to Datatrack with Large Data", "", "", "", "")


        ' Loaded only here; ExportToDatatrack reads strParam4 from it for every row, so the export
        ' depends on Load having run.
        objSettingParameterData = objSettingParameter.getData()
    End Sub

    ''' <summary>
    ''' Display and value are both the company name, and ExportToDatatrack looks the company up by
    ''' cmbCompanyName.Text.
    ''' </summary>
    Private Sub addComboBox()
        cmbCompanyName.DataSource = objCompanyName.GetDataTableForCombo()
        cmbCompanyName.DisplayMember = "strCompanyName"
        cmbCompanyName.ValueMember = "strCompanyName"
        cmbCompanyName.Text = objUserData.strCompanyName
    End Sub

    Private Sub InsertToAuditTrail(ByVal strAction As String, ByVal strForm As String, ByVal strField As String, ByVal strOldValue As String, ByVal strNewValue As String, ByVal strKey As String)
        ' A fresh record on each call keeps values from an earlier insert from carrying over.
        objAuditTrailData = New AuditTrailHistoryData

        objAuditTrailData.dtmDate = Now()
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
    ''' Profile "1" skips the group check. Any other user needs a group access row for their group,
    ''' this form's key and their module whose strView is true.
    ''' </summary>
    Private Function CheckAuthorize() As Boolean
        If frmMainMenu.GetProfileID = "1" Then
            Return True
        End If

        objGroupAccessData = objGroupAccess.getDatByID(frmMainMenu.GetUserGroupID, strFormName, frmMainMenu.GetUserModuleID)

        If objGroupAccessData.strView = False Then
            Return False
        End If

        Return True
    End Function

    ''' <summary>
    ''' Shows the exception in a modal dialog and disposes the dialog once it closes.
    ''' </summary>
    Private Sub p_ShowEx(ByVal objEx As Exception)
        Dim frmHandler As New GARVOVAN.ComponentLib.frmExceptionHandlerMsgBox(objEx)
        frmHandler.ShowDialog()
        frmHandler.Dispose()
    End Sub

    ''' <summary>
    ''' The export runs before the audit insert, so an audit entry is written only when
    ''' ExportToDatatrack returns without throwing; otherwise p_ShowEx displays the error.
    ''' </summary>
    Private Sub btnExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExport.Click
        Try
            If rdBarcode.Checked = False And rdButton.Checked = False Then
                GARVOVAN.ComponentLib.Notification.ShowMessage("You should choose options (barcode or button) for export to datatrack!")
                Exit Sub
            End If

            ExportToDatatrack()
            If rdBarcode.Checked = True Then
                InsertToAuditTrail("Export Barcode System", "Export to Datatrack with Large Data", "", "", "", "")
            Else
                InsertToAuditTrail("Export Button System", "Export to Datatrack with Large Data", "", "", "", "")
            End If

        Catch ex As Exception
            p_ShowEx(ex)
        End Try
    End Sub

    Private Sub ExportToDatatrack()
        objCompanyInformationData = objCompanyInformation.getData()

        Dim strFilename As String = String.Empty
        Dim mystring As String = String.Empty
        Dim strBC As String = String.Empty
        Dim NewfileName As String
        Dim strRecordName As String

        Dim strTandem As String
        Dim Seed As Long
        mystring = "Badge Entry.mrg"
        NewfileName = InputBox("Enter file name", "Badge Entry Offline Application", mystring)
        ' A cancelled or emptied InputBox returns "", so the default name is used.
        If NewfileName = "" Then
            NewfileName = mystring
        End If
        Dim tempDate As Date = Now()
        ' The timestamp prefix keeps repeated exports from overwriting each other. HH is the
        ' 24-hour field.
        strFilename = tempDate.ToString("yyyyMMdd_HHmmss_") + NewfileName
        ' If no company matches the combo text, the company-wide path is used. A company path with
        ' no ";" gets one appended, so "C:\Exp" becomes "C:\Exp;" and splits into {"C:\Exp", ""}.
        objCompanyNameData = objCompanyName.getDatByID(cmbCompanyName.Text)

        Dim strPath As String = String.Empty
        If objCompanyNameData Is Nothing Then
            strPath = objCompanyInformationData.ExportToDatatrackPath
        Else
            strPath = objCompanyNameData.strExportToDatatrackPath
            If strPath.Contains(";") = False Then
                strPath = objCompanyNameData.strExportToDatatrackPath & ";"
            End If
        End If

        ' The first entry is the folder the file is written to; the later entries receive copies.
        Dim arrPath() As String = strPath.Split(";")

        If Not Directory.Exists(arrPath(0)) Then
            Directory.CreateDirectory(arrPath(0))
        End If

        Dim strPathComplete As String = arrPath(0) & "/" & strFilename

        If System.IO.File.Exists(strPathComplete) Then
            Kill(strPathComplete)
            System.IO.File.Delete(strPathComplete)
        End If

        Dim str As New System.IO.StreamWriter(strPathComplete)

        ' The header is a fixed notice line followed by the seed line; every later line is one
        ' employee record.
        str.WriteLine("This file is encoded and must not be edited!")
        Dim dSeed As Single
        Randomize()
        ' Rnd is in [0,1), so after CLng rounding the seed falls between 0 and 30000; for example,
        ' 0.5 gives 15000. Every row uses this same seed in Equation.
        dSeed = Rnd() * 30000
        Seed = CLng(dSeed)
        str.WriteLine(Seed.ToString())

        Dim dtDataTable As DataTable
        Dim dtr As DataRow
        Dim Names As String = String.Empty
        Dim employeeID As String = String.Empty

        Try
            Dim jumlahData As Integer = 0


            dtDataTable = objEmployee.GetDataTableByDateCreated(dtmStartDate.Text, dtmEndDate.Text)

            jumlahData = 0
            jumlahData = dtDataTable.Rows.Count
            ' With zero rows the file holds only the two header lines.
            If jumlahData > 0 Then
                ProgressBar1.Maximum = jumlahData
                ProgressBar1.Value = 0
                ProgressBar1.Visible = True
                For Each dtr In dtDataTable.Rows
                    ProgressBar1.Increment(1)

                    ' The name takes the form "Last [Second], First [Middle]". With Second and
                    ' Middle empty it becomes "Last, First".
                    If dtr("SecondLastName") <> String.Empty Then
                        Names = dtr("LastName") & " " & dtr("SecondLastName")
                    Else
                        Names = dtr("LastName")
                    End If

                    Names = Names & ", " & dtr("FirstName")
                    If dtr("MiddleName") <> String.Empty Then
                        Names = Names & " " & dtr("MiddleName")
                    End If
                    ' The badge is zero-padded to six characters, so "42" becomes "000042". Longer
                    ' badges are kept whole.
                    employeeID = dtr("BadgeNo").PadLeft(6, "0")

                    strTandem = String.Empty
                    Dim objPositionData As PositionData
                    ' Tandem comes from the employee's position. A missing position or a null
                    ' Tandem leaves it empty.
                    objPositionData = objPosition.getDatByID(dtr("Position").ToString)
                    If Not objPositionData Is Nothing Then
                        strTandem = objPositionData.Tandem
                    End If

                    If strTandem Is Nothing Then
                        strTandem = String.Empty
                    End If

                    strBC = String.Empty
                    ' In barcode mode the badge is widened to 12 digits ("000042" becomes
                    ' "000000000042"); button mode uses twelve zeros. The record's barcode field
                    ' holds the same value.
                    If Me.rdBarcode.Checked = True Then
                        strBC = employeeID.PadLeft(12, "0")
                    Else
                        strBC = "000000000000"
                    End If


                    Dim strButton As Long = Equation(employeeID, strBC, "Employee", Seed)
                    Dim intActive As String = "0"
                    ' The active flag is "1" only when the trimmed column equals "1"; anything
                    ' else writes "0".
                    If dtr("Active").ToString.Trim = "1" Then
                        intActive = "1"
                    End If

                    ' Field order: export date (today, not an employee date), check number, type,
                    ' an empty field, badge, company fixed at 1, barcode, name, employee number,
                    ' crew/tandem, five custom name/value pairs, nine empty fields, active flag,
                    ' sequence.
                    Dim strdata As String = String.Empty

                    'EmployeeCode
                    strdata = strdata & Format(Now, "yyyyMMdd") & ";"

                    'strIDEmployeeButton
                    strdata = strdata & strButton & ";"

                    'strType
                    strdata = strdata & "Employee" & ";" & ";"

                    'Badge
                    strdata = strdata & employeeID & ";"

                    'Company
                    strdata = strdata & "1" & ";"

                    If Me.rdBarcode.Checked = True Then
                        strdata = strdata & employeeID.PadLeft(12, "0") & ";"
                    Else
                        strdata = strdata & "0".PadLeft(12, "0") & ";"
                    End If

                    strdata = strdata & Names & ";"

                    'Employee No
                    strdata = strdata & dtr("EmployeeNo") & ";"

                    'Crews & Tandem
                    If objSettingParameterData.strParam4 = "1" Then
                        ' When strParam4 is "1", crew and tandem share one field, separated by a
                        ' comma.
                        strdata = strdata & dtr("strCrew") & "," & strTandem & ";"
                    Else
                        strdata = strdata & strTandem & ";"
                    End If

                    'Add Custom Data Field
                    strdata = strdata & dtr("strCustomField1") & ";" & dtr("strCustomFieldValue1") & ";"
                    strdata = strdata & dtr("strCustomField2") & ";" & dtr("strCustomFieldValue2") & ";"
                    strdata = strdata & dtr("strCustomField3") & ";" & dtr("strCustomFieldValue3") & ";"
                    strdata = strdata & dtr("strCustomField4") & ";" & dtr("strCustomFieldValue4") & ";"
                    strdata = strdata & dtr("strCustomField5") & ";" & dtr("strCustomFieldValue5") & ";"

                    ' Nine separators add nine empty fields. The sequence ends the line with no
                    ' trailing separator.
                    strdata = strdata & ";" & ";" & ";" & ";" & ";" & ";" & ";" & ";" & ";" & intActive & ";" & dtr("strSequence")


                    str.WriteLine(strdata)
                Next
            End If


        Catch ex As Exception
            ' The partial file is closed and deleted so no truncated export remains, then the
            ' error is rethrown so btnExport_Click shows it and skips the audit entry.
            str.Close()
            System.IO.File.Delete(strPathComplete)
            ProgressBar1.Visible = False
            Throw
        End Try

        str.Close()

        Try
            ' A failed copy only shows the error. The primary file and any copies already made
            ' stay, and the finish message still appears.
            If arrPath.Length > 1 Then
                ProgressBar1.Maximum = arrPath.Length
                ProgressBar1.Value = 0
                For i As Integer = 1 To (arrPath.Length - 1)
                    ' Blank entries are skipped, such as the trailing one left by an appended ";".
                    If Not arrPath(i).Trim = String.Empty Then
                        If Not Directory.Exists(arrPath(i)) Then
                            Directory.CreateDirectory(arrPath(i))
                        End If

                        Dim strPathComplete1 As String = arrPath(i) & "/" & strFilename

                        ' Overwrite is on, so an existing file with the same name in a target
                        ' folder is replaced.
                        System.IO.File.Copy(strPathComplete, strPathComplete1, True)
                        ProgressBar1.Increment(1)
                    End If
                Next
            End If
        Catch ex As Exception
            GARVOVAN.ComponentLib.Notification.ShowMessage(ex.ToString())
        End Try

        GARVOVAN.ComponentLib.Notification.ShowMessage("Export to File Mrg Finish!")
        ProgressBar1.Visible = False
    End Sub

    Private Function Equation(ByVal Badge As String, ByVal Button As String, ByVal strType As String, ByVal Seed As Long) As String
        Dim I As Integer
        Dim D As Double
        Dim lSeed As Long
        Dim sum As Double
        sum = 0

        'start with the badge number
        Badge = "000000" + Badge
        Badge = Microsoft.VisualBasic.Right(Badge, 6)

        For I = 1 To 6 Step 3
            D = CDbl(Asc(Mid(Badge, I, 1)) + Asc(Mid(Badge, I + 1, 1)) + Asc(Mid(Badge, I + 2, 1)))
            D = 2 * Math.Cos(D + CDbl(Seed Mod I))
            sum = sum + D
        Next

        'now the employee button number
        Button = "000000000000" + Button
        Button = Microsoft.VisualBasic.Right(Button, 12)

        ' The twelve-character barcode gives four triplets (I = 1, 4, 7, 10), each passed through
        ' sine and added to the sum.
        For I = 1 To 12 Step 3
            D = CDbl(Asc(Mid(Button, I, 1)) + Asc(Mid(Button, I + 1, 1)) + Asc(Mid(Button, I + 2, 1)))
            D = Math.Sin(D + CDbl(Seed Mod I))
            sum = sum + D
        Next

        'employee or admin
        strType = strType + "12"
        ' Keeps the first two characters, so "Employee" gives "Em". The "12" only matters when the
        ' type is shorter than two characters.
        strType = Microsoft.VisualBasic.Left(strType, 2)

        For I = 1 To 2
            ' Seed Mod 1 is 0, and Seed Mod 2 is 0 or 1 depending on whether the seed is even or
            ' odd.
            D = CDbl(Asc(Mid(strType, I, 1)) + CDbl(Seed Mod I))
            D = 3 * Math.Sin(D)
            sum = sum + D
        Next

        ' The sum is scaled by 2000, rounded and reduced with Mod, which keeps the sign. A sum of
        ' 7.5 gives 15000 and then 5000; -3.25 gives -6500 and stays -6500. Results range from
        ' -9999 to 9999.
        lSeed = CInt(sum * 2000)
        lSeed = lSeed Mod 10000

        Return CStr(lSeed)

    End Function

    Private Sub rdBarcode_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdBarcode.CheckedChanged
        ' Checking one option unchecks the other. The nested event then sets this option to the
        ' value it already has, so the events stop there.
        rdButton.Checked = Not rdBarcode.Checked
    End Sub

    Private Sub rdButton_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdButton.CheckedChanged
        rdBarcode.Checked = Not rdButton.Checked
    End Sub
End Class
