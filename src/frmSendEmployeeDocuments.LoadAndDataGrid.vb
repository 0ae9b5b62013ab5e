Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Base
Imports System.Net.Mail
Imports EASendMail

Partial Public Class frmSendEmployeeDocuments
    Inherits System.Windows.Forms.Form

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If CheckAuthorize() = False Then
            GARVOVAN.ComponentLib.Notification.ShowMessage("You do not have authorize to access this form!")
            Me.BeginInvoke(New MethodInvoker(AddressOf Me.Close))
            Exit Sub
        End If
        IO.File.SetLastWriteTime(GetType(EASendMail.SmtpClient).Assembly.Location, DateTime.Now)

        Dim intUserDefaultPreparer As Integer

        ' When an ID is passed in, only that employee is loaded. The matching form type is ticked
        ' and every row is preselected. A strTypePDF other than "I9" or "W4" ticks neither box.
        If strID.Trim <> "" Then
            If strTypePDF.Trim = "I9" Then
                chkI9.Checked = True
            ElseIf strTypePDF.Trim = "W4" Then
                chkW4.Checked = True
            End If

            p_RefreshDataGridByID(strID)
            ' Runs btnSelectAll_Click, so this must come after the grid has its DataTable.
            btnSelectAll.PerformClick()
        Else
            'Panggil fungsi untuk refresh atau menampilkan data pada Datagrid
            p_RefreshDataGrid()
        End If

        'Panggil fungsi untuk menampilkan header data pada Datagrid
        p_DGridCustomize()

        objCompanyInformationData = objCompanyInformation.getData()
        strPathPDF = objCompanyInformationData.ExportToPDF.Trim

        ' Guarantees a trailing backslash so file names can be appended directly, e.g. "C:\PDF"
        ' becomes "C:\PDF\". An empty path stays empty.
        If strPathPDF.Length > 0 Then
            If strPathPDF.Substring(strPathPDF.Length - 1, 1) <> "\" Then
                strPathPDF = strPathPDF & "\"
            End If
        End If


        ' Sets a wide default search range that ends today.
        dtmStartDate.Text = "01/01/1990"
        dtmEndDate.Text = Today.Date

        cmbDate.SelectedIndex = 0

        ' Must run before the preparer default is applied below, because the count check there
        ' needs the bound items.
        LoadPreparer()

        objSettingData = objSetting.getData()

        objUserData = objUser.getDatByID(frmMainMenu.GetUserID())

        objSettingParameterData = objSettingParameter.getData()

        ' A non-numeric preparer default makes CInt throw. The exception is swallowed, so the
        ' combo keeps the selection it got from its data binding.
        Try
            If objUserData.strPreparerDefault <> String.Empty Then
                intUserDefaultPreparer = CInt(objUserData.strPreparerDefault)
                ' The stored preparer default is 1-based, so "3" selects index 2. It is applied
                ' only when the list holds at least that many entries. A value of 0 gives index
                ' -1, which leaves the combo with no selection.
                If cmbPreparer.Items.Count >= intUserDefaultPreparer Then
                    cmbPreparer.SelectedIndex = intUserDefaultPreparer - 1
                End If
            End If
        Catch ex As Exception
        End Try

        chkUseTranslator.Checked = objSettingParameterData.bolDefaultTranslator


        InsertToAuditTrail("View", "Export to PDF", "", "", "", "", "")
        ' The user's saved default date option overrides the index-0 choice made earlier.
        cmbDate.Text = objUserData.strDefaultDate


        ' Seeds both the employer name and the name-address string, which the employer record
        ' below may then override.
        If objUserData.strCompanyName.Trim <> String.Empty Then
            Dim objDataCompanyName As MsCompanyName.CompanyNameData
            objDataCompanyName = objCompanyName.getDatByID(objUserData.strCompanyName)
            If objDataCompanyName.strEmployerName <> String.Empty Then
                strCompanyEmployerNameAddress = objDataCompanyName.strEmployerName
                strCompanyEmployerName = objDataCompanyName.strEmployerName
            End If
        End If

        ' Each non-empty employer field overrides the value taken from the company name record
        ' above. Empty fields leave the earlier values in place.
        strEmployerID = frmMainMenu.GetEmployerID()
        If strEmployerID <> "" Then
            Dim objDataEmployer As MsEmployer.EmployerData
            objDataEmployer = objEmployer.getDatByID(strEmployerID)
            If objDataEmployer.EmployerPrintTitle <> String.Empty Then
                strCompanyEmployerPrintTitle = objDataEmployer.EmployerPrintTitle
            End If
            If objDataEmployer.EmployerBusinessOrganizationName <> String.Empty Then
                strCompanyEmployerName = objDataEmployer.EmployerBusinessOrganizationName
            End If
            If objDataEmployer.EmployerPrintName <> String.Empty Then
                strCompanyEmployerNameAddress = objDataEmployer.EmployerPrintName
                strCompanyEmployerLastName = objDataEmployer.EmployerPrintName
            End If
            If objDataEmployer.EmployerPrintNameFirst <> String.Empty Then
                ' This appends the first name to the combined string, which holds the print name
                ' from the step above when one is set. With print name "N", first name "F",
                ' street "S" and city "C", the result is "N, F, S, C".
                strCompanyEmployerNameAddress = strCompanyEmployerNameAddress & ", " & objDataEmployer.EmployerPrintNameFirst
                strCompanyEmployerFirstName = objDataEmployer.EmployerPrintNameFirst
            End If
            ' Street, city, state and zip are appended in this fixed order with ", " separators.
            ' An empty field is skipped, so no blank segments appear.
            If objDataEmployer.EmployerStreetNameAndNo <> String.Empty Then
                strCompanyEmployerNameAddress = strCompanyEmployerNameAddress & ", " & objDataEmployer.EmployerStreetNameAndNo
                strCompanyEmployerAddress = objDataEmployer.EmployerStreetNameAndNo
            End If
            If objDataEmployer.EmployerCity <> String.Empty Then
                strCompanyEmployerNameAddress = strCompanyEmployerNameAddress & ", " & objDataEmployer.EmployerCity
                strCompanyEmployerCity = objDataEmployer.EmployerCity
            End If
            If objDataEmployer.EmployerState <> String.Empty Then
                strCompanyEmployerNameAddress = strCompanyEmployerNameAddress & ", " & objDataEmployer.EmployerState
                strCompanyEmployerState = objDataEmployer.EmployerState
            End If
            If objDataEmployer.EmployerZipCode <> String.Empty Then
                strCompanyEmployerNameAddress = strCompanyEmployerNameAddress & ", " & objDataEmployer.EmployerZipCode
                strCompanyEmployerZipCode = objDataEmployer.EmployerZipCode
            End If
            If objDataEmployer.EmployerIdentificationNumber <> String.Empty Then
                strCompanyEmployerEIN = objDataEmployer.EmployerIdentificationNumber
            End If
            If objDataEmployer.EmployerSignature <> String.Empty Then
                strCompanyEmployerSignature = objDataEmployer.EmployerSignature
            End If
            ' Unlike the string fields, this flag is always copied from the employer record.
            bolCompanyEmployerUseFarmInI9Page1 = objDataEmployer.bolUseFarmInI9Page1
        End If
    End Sub

    ''' <summary>
    ''' Writes one audit row stamped with the current time and the logged-in user. Sub-form and
    ''' field are always stored empty, and strKey goes into strID.
    ''' </summary>
    Private Sub InsertToAuditTrail(ByVal strAction As String, ByVal strForm As String, ByVal strField As String, ByVal strOldValue As String, ByVal strNewValue As String, ByVal strKey As String, ByVal strDescription As String)
        objAuditTrailData = New MsAuditTrailHistory.AuditTrailHistoryData()
        With objAuditTrailData
            .dtmDate = Now
            .Username = frmMainMenu.m_strUserID
            .strAction = strAction
            .strForm = strForm
            .strSubForm = ""
            .strField = ""
            .strID = strKey
            .strOldValue = strOldValue
            .strNewValue = strNewValue
            .strDescription = strDescription
        End With
        objAuditTrail.Insert(objAuditTrailData)
    End Sub

    Private Sub LoadPreparer()
        cmbPreparer.DataSource = objFormI9.GetPreparerForCombo()
        cmbPreparer.DisplayMember = "strDescription"
        cmbPreparer.ValueMember = "strID"
    End Sub

    ''' <summary>
    ''' Profile "1" passes without a group check. Every other user needs view rights for this form
    ''' in their group and module.
    ''' </summary>
    Private Function CheckAuthorize() As Boolean
        If frmMainMenu.GetProfileID = "1" Then Return True

        objGroupAccessData = objGroupAccess.getDatByID(frmMainMenu.GetUserGroupID, strFormName, frmMainMenu.GetUserModuleID)

        If objGroupAccessData.strView = False Then
            Return False
        End If

        Return True
    End Function

    Private Sub p_RefreshDataGrid()
        Dim dt As New DataTable

        dt = objEmployee.GetDataTableForSendDocuments

        ' Adds the unbound selection column and sets it to False on every row, so the checkbox
        ' column starts unticked rather than DBNull. The query result must not already contain a
        ' column named bolSelect, or Add throws.
        dt.Columns.Add(New DataColumn("bolSelect", GetType(Boolean)))

        For Each row As DataRow In dt.Rows
            row("bolSelect") = False
        Next

        dtgHeader.DataSource = dt
    End Sub

    Private Sub p_RefreshDataGridByID(ByVal strID As String)
        Dim dt As New DataTable

        dt = objEmployee.GetDataTableByID(strID)
        ' Same selection column setup as in p_RefreshDataGrid, applied to the single-ID result.
        dt.Columns.Add(New DataColumn("bolSelect", GetType(Boolean)))

        For Each row As DataRow In dt.Rows
            row("bolSelect") = False
        Next

        dtgHeader.DataSource = dt
    End Sub

    Private Sub p_DGridCustomize()
        Dim arrColumnStyle As ArrayList = dtgHeader.DataGridColumnStyles

        arrColumnStyle.Add(dtgHeader.DataGridColumnStyle("BadgeNo", "Badge #", 80, "", True, HorizontalAlignment.Left, GARVOVAN.ComponentLib.EnhancedDataGrid.GridFieldType.TextBox, Nothing, Nothing, "", Nothing))
        arrColumnStyle.Add(dtgHeader.DataGridColumnStyle("EmployeeNo", "Employee #", 80, "", True, HorizontalAlignment.Left, GARVOVAN.ComponentLib.EnhancedDataGrid.GridFieldType.TextBox, Nothing, Nothing, "", Nothing))
        arrColumnStyle.Add(dtgHeader.DataGridColumnStyle("FirstName", "First Name", 100, "", True, HorizontalAlignment.Left, GARVOVAN.ComponentLib.EnhancedDataGrid.GridFieldType.TextBox, Nothing, Nothing, "", Nothing))
        arrColumnStyle.Add(dtgHeader.DataGridColumnStyle("MiddleName", "Middle Name", 100, "", True, HorizontalAlignment.Left, GARVOVAN.ComponentLib.EnhancedDataGrid.GridFieldType.TextBox, Nothing, Nothing, "", Nothing))
        arrColumnStyle.Add(dtgHeader.DataGridColumnStyle("LastName", "Last Name", 100, "", True, HorizontalAlignment.Left, GARVOVAN.ComponentLib.EnhancedDataGrid.GridFieldType.TextBox, Nothing, Nothing, "", Nothing))
        arrColumnStyle.Add(dtgHeader.DataGridColumnStyle("ID", "ID", 80, "", True, HorizontalAlignment.Left, GARVOVAN.ComponentLib.EnhancedDataGrid.GridFieldType.TextBox, Nothing, Nothing, "", Nothing))
        arrColumnStyle.Add(dtgHeader.DataGridColumnStyle("dtmCreatedDate", "Created Date", 120, "", True, HorizontalAlignment.Left, GARVOVAN.ComponentLib.EnhancedDataGrid.GridFieldType.TextBox, Nothing, Nothing, "", Nothing))
        arrColumnStyle.Add(dtgHeader.DataGridColumnStyle("dtmLastUpdateTime", "Last Update", 120, "", True, HorizontalAlignment.Left, GARVOVAN.ComponentLib.EnhancedDataGrid.GridFieldType.TextBox, Nothing, Nothing, "", Nothing))

        arrColumnStyle.Add(dtgHeader.DataGridColumnStyle("bolSelect", "Select", 50, "", False, HorizontalAlignment.Left, GARVOVAN.ComponentLib.EnhancedDataGrid.GridFieldType.CheckBox, Nothing, Nothing, "", Nothing))

        dtgHeader.ApplyColumnStyleSetting(arrColumnStyle)
    End Sub

    Private Sub p_ShowEx(ByVal objEx As Exception)
        Dim objFormEx As New GARVOVAN.ComponentLib.frmExceptionHandlerMsgBox(objEx)

        objFormEx.ShowDialog()
        objFormEx.Dispose()
    End Sub

    Private Sub btnSelectAll_Click(sender As Object, e As EventArgs) Handles btnSelectAll.Click
        Dim dt As New DataTable

        ' Relies on the grid's source being the DataTable built by the refresh methods. Any other
        ' source fails this conversion.
        dt = dtgHeader.DataSource

        For Each row As DataRow In dt.Rows
            row("bolSelect") = True
        Next

        ' Reassigning the same table makes the grid show the changed selection values.
        dtgHeader.DataSource = dt
    End Sub
End Class
