' Runs when the export form opens: it checks access, fills the employee grid and loads the
' company, setting, user and employer values that later PDF output relies on. Form1_Load drives
' the rest, calling CheckAuthorize first and closing the form if it fails. It then binds the grid
' through one of the two refresh methods and fills the preparer list before applying the user's
' default preparer. It ends by logging the view through InsertToAuditTrail and copying employer
' details into form-level fields.
Imports System.Data.SqlClient
Imports System.Drawing
Imports iTextSharp.text
Imports iTextSharp.text.pdf
Imports iTextSharp.text.html
Imports System.Net.WebRequestMethods
Imports GARVOVAN.ComponentLib

Partial Public Class frmExportToPDF
    Inherits System.Windows.Forms.Form

#Region "[Declaration]"

#End Region

#Region "[Main Program]"

    ''' <summary>
    ''' The order here matters: access is checked before any data is read, and LoadPreparer must
    ''' fill the preparer list before the user's default index is applied.
    ''' </summary>
    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If CheckAuthorize() = False Then
            GARVOVAN.ComponentLib.Notification.ShowMessage("You do not have authorize to access this form!")
            ' BeginInvoke queues the close to run after this Load handler returns, and Exit Sub
            ' stops the rest of the setup from running for an unauthorized user.
            Me.BeginInvoke(New MethodInvoker(AddressOf Me.Close))
            Exit Sub
        End If
        ' A non-blank strID limits the grid to that ID's rows, and strTypePDF ticks the matching
        ' form box; any value other than I9 or W4 ticks neither.
        If strID.Trim <> "" Then
            If strTypePDF.Trim = "I9" Then
                chkI9.Checked = True
            ElseIf strTypePDF.Trim = "W4" Then
                chkW4.Checked = True
            End If
            p_RefreshDataGridByID(strID)
            ' Select All is clicked only after the grid is bound, so it marks the rows just
            ' loaded.
            btnSelectAll.PerformClick()
        Else
            p_RefreshDataGrid()
        End If
        p_DGridCustomize()
        objCompanyInformationData = objCompanyInformation.getData()
        strPathPDF = objCompanyInformationData.ExportToPDF.Trim

        ' A trailing backslash is added so file names can be appended directly; "Exports" becomes
        ' "Exports\", and an empty path stays empty.
        If strPathPDF.Length > 0 Then
            If strPathPDF.Substring(strPathPDF.Length - 1, 1) <> "\" Then
                strPathPDF += "\"
            End If
        End If

        dtmStartDate.Text = "01/01/1990"
        dtmEndDate.Text = Today.Date

        ' The selection set here is replaced at once if the user's default date text matches an
        ' item.
        cmbDate.SelectedIndex = 0

        Call LoadPreparer()

        objSettingData = objSetting.getData()
        objUserData = objUser.getDatByID(My.Forms.frmMainMenu.GetUserID)

        objSettingParameterData = objSettingParameter.getData()

        Try
            ' strPreparerDefault is a 1-based position held as text; "3" with three items selects
            ' index 2. A non-numeric value fails the conversion and the empty Catch leaves the
            ' selection unchanged.
            If objUserData.strPreparerDefault <> String.Empty Then
                Dim iIndex As Integer = objUserData.strPreparerDefault
                If cmbPreparer.Items.Count >= iIndex Then
                    cmbPreparer.SelectedIndex = iIndex - 1
                End If
            End If
        Catch ex As Exception

        End Try

        chkUseTranslator.Checked = objSettingParameterData.bolDefaultTranslator

        Call InsertToAuditTrail("View", "Export to PDF", "", "", "", "", "")

        cmbDate.Text = objUserData.strDefaultDate

        ' The company name record gives the first employer-name values; any non-empty employer
        ' field below replaces them.
        If objUserData.strCompanyName.Trim <> String.Empty Then
            Dim objCompanyNameData As MsCompanyName.CompanyNameData
            objCompanyNameData = objCompanyName.getDatByID(objUserData.strCompanyName)

            If objCompanyNameData.strEmployerName <> String.Empty Then
                strCompanyEmployerNameAddress = objCompanyNameData.strEmployerName
                strCompanyEmployerName = objCompanyNameData.strEmployerName
            End If
        End If

        strEmployerID = My.Forms.frmMainMenu.GetEmployerID

        ' Each non-empty employer field overwrites its own variable, while
        ' strCompanyEmployerNameAddress collects the fields in a comma-separated chain. If the
        ' print name is empty, that chain starts from the company name value set earlier.
        If strEmployerID <> "" Then
            Dim objEmployerData As MsEmployer.EmployerData
            objEmployerData = objEmployer.getDatByID(strEmployerID)

            If objEmployerData.EmployerPrintTitle <> String.Empty Then
                strCompanyEmployerPrintTitle = objEmployerData.EmployerPrintTitle
            End If

            If objEmployerData.EmployerBusinessOrganizationName <> String.Empty Then
                strCompanyEmployerName = objEmployerData.EmployerBusinessOrganizationName
            End If

            If objEmployerData.EmployerPrintName <> String.Empty Then
                strCompanyEmployerNameAddress = objEmployerData.EmployerPrintName
                strCompanyEmployerLastName = objEmployerData.EmployerPrintName
            End If

            If objEmployerData.EmployerPrintNameFirst <> String.Empty Then
                ' This appends the first name to the combined string, which holds the print name
                ' from the step above when one is set. For example, print name "N", first "F",
                ' street "S" and city "C" give "N, F, S, C".
                strCompanyEmployerNameAddress = strCompanyEmployerNameAddress & ", " & objEmployerData.EmployerPrintNameFirst
                strCompanyEmployerFirstName = objEmployerData.EmployerPrintNameFirst
            End If

            If objEmployerData.EmployerStreetNameAndNo <> String.Empty Then
                strCompanyEmployerNameAddress = strCompanyEmployerNameAddress & ", " & objEmployerData.EmployerStreetNameAndNo
                strCompanyEmployerAddress = objEmployerData.EmployerStreetNameAndNo
            End If

            If objEmployerData.EmployerCity <> String.Empty Then
                strCompanyEmployerNameAddress = strCompanyEmployerNameAddress & ", " & objEmployerData.EmployerCity
                strCompanyEmployerCity = objEmployerData.EmployerCity
            End If

            If objEmployerData.EmployerState <> String.Empty Then
                strCompanyEmployerNameAddress = strCompanyEmployerNameAddress & ", " & objEmployerData.EmployerState
                strCompanyEmployerState = objEmployerData.EmployerState
            End If

            If objEmployerData.EmployerZipCode <> String.Empty Then
                strCompanyEmployerNameAddress = strCompanyEmployerNameAddress & ", " & objEmployerData.EmployerZipCode
                strCompanyEmployerZipCode = objEmployerData.EmployerZipCode
            End If

            If objEmployerData.EmployerIdentificationNumber <> String.Empty Then
                strCompanyEmployerEIN = objEmployerData.EmployerIdentificationNumber
            End If

            If objEmployerData.EmployerSignature <> String.Empty Then
                strCompanyEmployerSignature = objEmployerData.EmployerSignature
            End If

            ' Unlike the text fields, this flag is copied whether or not it is set.
            bolCompanyEmployerUseFarmInI9Page1 = objEmployerData.bolUseFarmInI9Page1
        End If
    End Sub

#End Region

#Region "[Procedure]"

    ''' <summary>
    ''' Builds one history record stamped with the current time and the logged-in user ID, then
    ''' inserts it. The strKey argument is stored as the record ID.
    ''' </summary>
    Private Sub InsertToAuditTrail(strAction As String, strForm As String, strField As String, strOldValue As String, strNewValue As String, strKey As String, strDescription As String)
        objAuditTrailData = New MsAuditTrailHistory.AuditTrailHistoryData
        objAuditTrailData.dtmDate = Now
        objAuditTrailData.Username = My.Forms.frmMainMenu.m_strUserID
        objAuditTrailData.strAction = strAction
        objAuditTrailData.strForm = strForm
        objAuditTrailData.strSubForm = ""
        objAuditTrailData.strField = ""
        objAuditTrailData.strID = strKey
        objAuditTrailData.strOldValue = strOldValue
        objAuditTrailData.strNewValue = strNewValue
        objAuditTrailData.strDescription = strDescription

        objAuditTrail.Insert(objAuditTrailData)
    End Sub

    ''' <summary>
    ''' The display and value members name fields of the items that GetPreparerForCombo returns.
    ''' </summary>
    Private Sub LoadPreparer()
        cmbPreparer.DataSource = objFormI9.GetPreparerForCombo()
        cmbPreparer.DisplayMember = "strDescription"
        cmbPreparer.ValueMember = "strID"
    End Sub

#End Region

#Region "[Module]"

    ''' <summary>
    ''' Profile "1" is allowed without a lookup; any other user needs the view right that their
    ''' group has on this form within their module.
    ''' </summary>
    Private Function CheckAuthorize() As Boolean
        If My.Forms.frmMainMenu.GetProfileID = "1" Then
            Return True
        End If

        objGroupAccessData = objGroupAccess.getDatByID(My.Forms.frmMainMenu.GetUserGroupID, strFormName, My.Forms.frmMainMenu.GetUserModuleID)

        If objGroupAccessData.strView = False Then
            Return False
        Else
            Return True
        End If
    End Function

#End Region

#Region "[Refresh Data Grid]"

    ''' <summary>
    ''' The grid shows every employee row plus a Boolean bolSelect column used as the selection
    ''' flag. Each row is set to False because a newly added column holds DBNull, not False.
    ''' </summary>
    Private Sub p_RefreshDataGrid()
        Dim dtRecord As New DataTable
        dtRecord = objEmployee.GetDataTable()
        dtRecord.Columns.Add(New DataColumn("bolSelect", GetType(Boolean)))

        For Each drRow As DataRow In dtRecord.Rows
            drRow("bolSelect") = False
        Next

        dtgHeader.DataSource = dtRecord
    End Sub

    ''' <summary>
    ''' Matches p_RefreshDataGrid, but only the rows returned for strID are loaded.
    ''' </summary>
    Private Sub p_RefreshDataGridByID(ByVal strID As String)
        Dim dtRecord As New DataTable
        dtRecord = objEmployee.GetDataTableByID(strID)
        dtRecord.Columns.Add(New DataColumn("bolSelect", GetType(Boolean)))

        For Each drRow As DataRow In dtRecord.Rows
            drRow("bolSelect") = False
        Next

        dtgHeader.DataSource = dtRecord
    End Sub

#End Region

End Class
