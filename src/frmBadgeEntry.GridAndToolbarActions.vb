' Drives the badge entry form, with a grid of employee records on one tab and their detail fields
' on another; toolbar buttons and menu items route into the same p_Btn handlers. The form runs in
' two modes. p_ActiveEditButton sets browse mode, where navigation, print and delete are
' available, the grid is enabled and the details are locked. p_NonActiveEditButton sets edit mode,
' which offers only save and cancel and disables the grid. Other handlers read btnSave.Visible
' back as the mode flag. Data moves from the grid row into the text boxes through
' p_SetUIValuesFromDataGrid, from the boxes into the shared objEmployeeData through p_UIToData,
' then to the database through objEmployee, and back into the grid row through
' p_SetCurrentRowViewFromData. bolEdit is set by New or Update and decides whether a save inserts
' or updates, and how duplicate numbers are checked.
Imports GARVOVAN.ComponentLib.MsgBox
Imports GARVOVAN.ComponentLib.ExceptionHandler
Imports GARVOVAN.ComponentLib.EnhancedDataGrid
Imports GARVOVAN.ComponentLib.GenFunc
Imports GARVOVAN.ComponentLib.Notification
Imports GARVOVAN.ComponentLib.ButtonFunc
Imports GARVOVAN.ComponentLib
Imports System.IO
Imports System.Drawing.Imaging
Imports BarcodeLib.Barcode.QRCode
Imports System.Drawing.Printing

Partial Public Class frmBadgeEntry
    Inherits System.Windows.Forms.Form

#Region "Function & Procedure"

    ''' <summary>
    ''' Sets the ten grid columns (mapping name, header, width) and records their mapping names in
    ''' m_strColNameField by position, so each column style's index is also its slot in that array;
    ''' a column added here also lands there at the next index.
    ''' </summary>
    Private Sub p_DGridCustomize()
        Dim objArrColStyle As ArrayList

        objArrColStyle = dtgHeader.DataGridColumnStyles

        With dtgHeader
            objArrColStyle.Add(.DataGridColumnStyle("BadgeNo", "Badge No", 80))
            objArrColStyle.Add(.DataGridColumnStyle("EmployeeNo", "Employee No", 80))
            objArrColStyle.Add(.DataGridColumnStyle("FirstName", "First Name", 100))
            objArrColStyle.Add(.DataGridColumnStyle("MiddleName", "Middle Name", 100))
            objArrColStyle.Add(.DataGridColumnStyle("LastName", "Last Name", 100))
            objArrColStyle.Add(.DataGridColumnStyle("strAddress", "Address", 200))
            objArrColStyle.Add(.DataGridColumnStyle("PhoneNo", "Phone #", 100))
            objArrColStyle.Add(.DataGridColumnStyle("Email", "Email", 100))
            objArrColStyle.Add(.DataGridColumnStyle("dtmCreatedDate", "Created Date", 120))
            objArrColStyle.Add(.DataGridColumnStyle("dtmLastUpdateTime", "Last Update", 120))
            ' The styles are applied before the loop reads them back, so the search fields follow
            ' the exact order above: index 0 is "BadgeNo" and index 9 is "dtmLastUpdateTime".
            .ApplyColumnStyleSetting(objArrColStyle)
            ' Quick Search looks in the columns of the list.
            For intCol As Integer = 0 To objArrColStyle.Count - 1
                m_strColNameField(intCol) = CType(objArrColStyle(intCol), DataGridColumnStyle).MappingName
            Next

        End With
    End Sub

    ''' <summary>
    ''' Fires when the grid's current row moves. The detail fields follow it only in browse mode
    ''' (Save hidden), so a row change during New or Update can't overwrite what the user is typing.
    ''' </summary>
    Private Sub dtgHeader_CurrentRowViewChanged() Handles dtgHeader.CurrentRowViewChanged
        Try
            If btnSave.Visible = False Then
                p_SetUIValuesFromDataGrid()
            End If

        Catch ex As Exception
            ' Errors from filling the fields are shown in the exception dialog instead of leaving
            ' the grid event.
            p_ShowEx(ex)
        End Try

    End Sub

    ''' <summary>
    ''' Shows a caught exception in a modal dialog and disposes the dialog once the user closes it.
    ''' The grid event and the button handlers with a Try block report their errors here.
    ''' </summary>
    Private Sub p_ShowEx(ByVal objEx As Exception)
        Dim objfrmExceptionHandlerMsgBox As New frmExceptionHandlerMsgBox(objEx)
        objfrmExceptionHandlerMsgBox.ShowDialog()
        objfrmExceptionHandlerMsgBox.Dispose()
    End Sub

    ''' <summary>
    ''' Copies the grid's current row into the detail fields and locks txtID, so an existing
    ''' record's ID can't be typed over. With an empty grid it blanks the fields instead.
    ''' </summary>
    Private Sub p_SetUIValuesFromDataGrid()
        txtID.ReadOnly = True

        If dtgHeader.GetRecordCount() = 0 Then
            ' With no rows there is no current row view to read, so the fields are cleared rather
            ' than read.
            p_BlanksToUI()

        Else
            Dim objRowView As DataRowView = dtgHeader.GetCurrentRowView()
            ' These columns are assigned directly, while the optional ones from SecondLastName on
            ' go through IsDBNull, so a database NULL there shows as an empty box.
            txtID.Text = objRowView("ID")
            txtBadgeNo.Text = objRowView("BadgeNo")
            txtEmployeeNo.Text = objRowView("EmployeeNo")
            txtFirstName.Text = objRowView("FirstName")
            txtMiddleName.Text = objRowView("MiddleName")
            txtLastName.Text = objRowView("LastName")
            ' IIf evaluates both branches, which is harmless here because reading a NULL column
            ' just returns DBNull; the test then picks "" for the box.
            txtSecondLastName.Text = IIf(Not IsDBNull(objRowView("SecondLastName")), objRowView("SecondLastName"), "")
            txtTandemElement.Text = IIf(Not IsDBNull(objRowView("TandemElement")), objRowView("TandemElement"), "")
            txtCustomField1.Text = IIf(Not IsDBNull(objRowView("strCustomField1")), objRowView("strCustomField1"), "")
            txtCustomField2.Text = IIf(Not IsDBNull(objRowView("strCustomField2")), objRowView("strCustomField2"), "")
            txtCustomField3.Text = IIf(Not IsDBNull(objRowView("strCustomField3")), objRowView("strCustomField3"), "")
            txtCustomField4.Text = IIf(Not IsDBNull(objRowView("strCustomField4")), objRowView("strCustomField4"), "")
            txtCustomField5.Text = IIf(Not IsDBNull(objRowView("strCustomField5")), objRowView("strCustomField5"), "")
            txtCustomFieldValue1.Text = IIf(Not IsDBNull(objRowView("strCustomFieldValue1")), objRowView("strCustomFieldValue1"), "")
            txtCustomFieldValue2.Text = IIf(Not IsDBNull(objRowView("strCustomFieldValue2")), objRowView("strCustomFieldValue2"), "")
            txtCustomFieldValue3.Text = IIf(Not IsDBNull(objRowView("strCustomFieldValue3")), objRowView("strCustomFieldValue3"), "")
            txtCustomFieldValue4.Text = IIf(Not IsDBNull(objRowView("strCustomFieldValue4")), objRowView("strCustomFieldValue4"), "")
            txtCustomFieldValue5.Text = IIf(Not IsDBNull(objRowView("strCustomFieldValue5")), objRowView("strCustomFieldValue5"), "")
            txtRFC.Text = IIf(Not IsDBNull(objRowView("strRFC")), objRowView("strRFC"), "")
            txtIMSS.Text = IIf(Not IsDBNull(objRowView("strIMSS")), objRowView("strIMSS"), "")
            txtNSS.Text = IIf(Not IsDBNull(objRowView("strNSS")), objRowView("strNSS"), "")
            txtCrew.Text = IIf(Not IsDBNull(objRowView("strCrew")), objRowView("strCrew"), "")
            ' The stored image path becomes the PictureBox location, and Refresh repaints the form
            ' at once so the picture and the fields change together.
            imgEmployee.ImageLocation = objRowView("EmployeeImage")
            Me.Refresh()
        End If
    End Sub

    ''' <summary>
    ''' Writes objEmployeeData back into the grid's current row, so the grid shows the saved record
    ''' without a reload. p_BtnSaveClick calls it after Update on the edited row, and after Insert
    ''' on the row AddNewToCurrentRowView has just added. Each assignment is by column name, so
    ''' every name here must exist in the grid's data table.
    ''' </summary>
    Private Sub p_SetCurrentRowViewFromData()
        Dim objRowView As DataRowView = dtgHeader.GetCurrentRowView()

        objRowView("ID") = objEmployeeData.ID
        objRowView("BadgeNo") = objEmployeeData.BadgeNo
        objRowView("EmployeeNo") = objEmployeeData.EmployeeNo
        objRowView("FirstName") = objEmployeeData.FirstName
        objRowView("MiddleName") = objEmployeeData.MiddleName
        objRowView("LastName") = objEmployeeData.LastName
        objRowView("SecondLastName") = objEmployeeData.SecondLastName
        objRowView("EmployeeImage") = objEmployeeData.EmployeeImage
        objRowView("SocialSecurityNo") = objEmployeeData.SocialSecurityNo
        objRowView("Address") = objEmployeeData.Address
        objRowView("City") = objEmployeeData.City
        objRowView("State") = objEmployeeData.State
        objRowView("PostalCode") = objEmployeeData.PostalCode
        objRowView("PhoneNo") = objEmployeeData.PhoneNo
        objRowView("Email") = objEmployeeData.Email
        objRowView("OverTheAge18") = objEmployeeData.OverTheAge18
        objRowView("ImigrationStatus") = objEmployeeData.ImigrationStatus
        objRowView("Position") = objEmployeeData.Position
        objRowView("Note") = objEmployeeData.Note
        objRowView("Gender") = objEmployeeData.Gender
        objRowView("MaidenName") = objEmployeeData.MaidenName
        objRowView("dtmBOD") = objEmployeeData.dtmBOD
        objRowView("dtmCreatedDate") = objEmployeeData.dtmCreatedDate
        objRowView("LastUpdateTime") = objEmployeeData.LastUpdateTime
        objRowView("EmployeeSignature") = objEmployeeData.EmployeeSignature
        objRowView("TandemElement") = objEmployeeData.TandemElement
        objRowView("H2A") = objEmployeeData.H2A
        objRowView("strCustomField1") = objEmployeeData.strCustomField1
        objRowView("strCustomField2") = objEmployeeData.strCustomField2
        objRowView("strCustomField3") = objEmployeeData.strCustomField3
        objRowView("strCustomField4") = objEmployeeData.strCustomField4
        objRowView("strCustomField5") = objEmployeeData.strCustomField5
        objRowView("strCustomFieldValue1") = objEmployeeData.strCustomFieldValue1
        objRowView("strCustomFieldValue2") = objEmployeeData.strCustomFieldValue2
        objRowView("strCustomFieldValue3") = objEmployeeData.strCustomFieldValue3
        objRowView("strCustomFieldValue4") = objEmployeeData.strCustomFieldValue4
        objRowView("strCustomFieldValue5") = objEmployeeData.strCustomFieldValue5
        objRowView("strRFC") = objEmployeeData.strRFC
        objRowView("strIMSS") = objEmployeeData.strIMSS
        objRowView("strNSS") = objEmployeeData.strNSS
        objRowView("strCrew") = objEmployeeData.strCrew
    End Sub

    ''' <summary>
    ''' Clears every detail field, including txtID, the picture location and the loaded image. It is
    ''' used for a new record, an empty grid, and Clear Data on an unsaved record.
    ''' </summary>
    Private Sub p_BlanksToUI()
        txtID.Text = String.Empty
        txtBadgeNo.Text = String.Empty
        txtEmployeeNo.Text = String.Empty
        txtFirstName.Text = String.Empty
        txtMiddleName.Text = String.Empty
        txtLastName.Text = String.Empty
        txtSecondLastName.Text = String.Empty
        ' Both are cleared because a picture can be shown either from a path or as an Image set
        ' directly.
        imgEmployee.ImageLocation = ""
        imgEmployee.Image = Nothing
        txtTandemElement.Text = String.Empty
        txtCustomField1.Text = String.Empty
        txtCustomField2.Text = String.Empty
        txtCustomField3.Text = String.Empty
        txtCustomField4.Text = String.Empty
        txtCustomField5.Text = String.Empty
        txtCustomFieldValue1.Text = String.Empty
        txtCustomFieldValue2.Text = String.Empty
        txtCustomFieldValue3.Text = String.Empty
        txtCustomFieldValue4.Text = String.Empty
        txtCustomFieldValue5.Text = String.Empty
        txtCrew.Text = String.Empty
        txtRFC.Text = String.Empty
        txtIMSS.Text = String.Empty
        txtNSS.Text = String.Empty

    End Sub

    ''' <summary>
    ''' Same as p_BlanksToUI except that txtID keeps its value, so clearing a stored record's fields
    ''' still saves as an update of that ID.
    ''' </summary>
    Private Sub p_BlanksToUIUpdate()
        txtBadgeNo.Text = String.Empty
        txtEmployeeNo.Text = String.Empty
        txtFirstName.Text = String.Empty
        txtMiddleName.Text = String.Empty
        txtLastName.Text = String.Empty
        txtSecondLastName.Text = String.Empty
        imgEmployee.ImageLocation = ""
        imgEmployee.Image = Nothing
        txtTandemElement.Text = String.Empty
        txtCustomField1.Text = String.Empty
        txtCustomField2.Text = String.Empty
        txtCustomField3.Text = String.Empty
        txtCustomField4.Text = String.Empty
        txtCustomField5.Text = String.Empty
        txtCustomFieldValue1.Text = String.Empty
        txtCustomFieldValue2.Text = String.Empty
        txtCustomFieldValue3.Text = String.Empty
        txtCustomFieldValue4.Text = String.Empty
        txtCustomFieldValue5.Text = String.Empty
        txtCrew.Text = String.Empty
        txtRFC.Text = String.Empty
        txtIMSS.Text = String.Empty
        txtNSS.Text = String.Empty

    End Sub

    ''' <summary>
    ''' Fills the shared objEmployeeData from the text boxes before an insert or update. ID is reset
    ''' to 0 here, and p_BtnSaveClick sets the real ID afterwards for an update. Names and numbers
    ''' are taken as typed, the remaining text fields are trimmed, and Active is always "1".
    ''' </summary>
    Private Sub p_UIToData()
        objEmployeeData.ID = 0
        objEmployeeData.BadgeNo = txtBadgeNo.Text
        objEmployeeData.EmployeeNo = txtEmployeeNo.Text
        objEmployeeData.FirstName = txtFirstName.Text
        objEmployeeData.MiddleName = txtMiddleName.Text
        objEmployeeData.LastName = txtLastName.Text
        objEmployeeData.SecondLastName = txtSecondLastName.Text
        ' Trim turns " 12 " into "12" and a box of only spaces into "", so these fields never
        ' store surrounding spaces.
        objEmployeeData.TandemElement = txtTandemElement.Text.Trim()
        objEmployeeData.strCustomField1 = txtCustomField1.Text.Trim()
        objEmployeeData.strCustomField2 = txtCustomField2.Text.Trim()
        objEmployeeData.strCustomField3 = txtCustomField3.Text.Trim()
        objEmployeeData.strCustomField4 = txtCustomField4.Text.Trim()
        objEmployeeData.strCustomField5 = txtCustomField5.Text.Trim()
        objEmployeeData.strCustomFieldValue1 = txtCustomFieldValue1.Text.Trim()
        objEmployeeData.strCustomFieldValue2 = txtCustomFieldValue2.Text.Trim()
        objEmployeeData.strCustomFieldValue3 = txtCustomFieldValue3.Text.Trim()
        objEmployeeData.strCustomFieldValue4 = txtCustomFieldValue4.Text.Trim()
        objEmployeeData.strCustomFieldValue5 = txtCustomFieldValue5.Text.Trim()
        objEmployeeData.strCrew = txtCrew.Text.Trim()
        objEmployeeData.strRFC = txtRFC.Text.Trim()
        objEmployeeData.strNSS = txtNSS.Text.Trim()
        objEmployeeData.strIMSS = txtIMSS.Text.Trim()
        objEmployeeData.Active = "1"
        ' A blank location means no picture. Otherwise the chosen file is copied into a folder
        ' under the application folder, and the record keeps only the relative path.
        If imgEmployee.ImageLocation <> "" Then
            Dim currentPath As String = System.IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly().CodeBase)

            Dim filePath As String = imgEmployee.ImageLocation.Trim()
            ' This cuts off everything up to the last backslash or slash. For "C:\pics\a.jpg", index is 7
            ' and length is 13, so Substring(8, 5) gives "a.jpg". With neither, index is -1
            ' and the whole string is kept.
            Dim index As Integer = filePath.LastIndexOfAny({"\"c, "/"c})
            Dim length As Integer = filePath.Length
            Dim itemFilename As String = filePath.Substring(index + 1, length - index - 1)

            itemFilename = itemFilename.Replace("Employee Image/", "")

            ' The stored name is always relative to the application folder, e.g. "Employee
            ' Image\a.jpg".
            Dim FilenameDest As String = "Employee Image\" & itemFilename

            ' Removing the prefix turns "file:\C:\App" into "C:\App". A result with no drive colon
            ' and no leading "/" is taken as a network path and gets "\\" in front.
            Dim dest As String = currentPath.Replace("file:\", "").Replace("file:", "")
            If dest.Contains(":") = False And Not dest.StartsWith("/") Then
                dest = "\\" & dest
            End If
            Dim TotalFilePath As String = dest & "\" & FilenameDest

            ' If a file of that name is already in the folder, that file is kept and no copy is
            ' made.
            If System.IO.File.Exists(TotalFilePath) = False Then
                System.IO.File.Copy(imgEmployee.ImageLocation, TotalFilePath, True)
            End If

            ' EmployeeImage gets the relative path for storage, while EmployeeImageReport joins
            ' currentPath and that relative path.
            objEmployeeData.EmployeeImage = FilenameDest
            objEmployeeData.EmployeeImageReport = currentPath & "\" & FilenameDest
        Else
            ' Both image fields are emptied so a path from an earlier save doesn't remain in the
            ' shared object.
            objEmployeeData.EmployeeImage = String.Empty

            objEmployeeData.EmployeeImageReport = String.Empty
        End If

    End Sub

    ''' <summary>
    ''' Reads a whole file into a byte array by asking FileInfo for its length and reading that many
    ''' bytes. A missing file throws from FileInfo.Length, and a file longer than Int32.MaxValue
    ''' bytes overflows CInt.
    ''' </summary>
    Private Function ReadFile(sPath As String) As Byte()

        'Initialize byte array with a null value initially.
        Dim data As Byte() = Nothing

        'Use FileInfo object to get file size.
        Dim fInfo As New FileInfo(sPath)
        Dim numBytes As Long = fInfo.Length

        'Open FileStream to read file
        Dim fStream As New FileStream(sPath, FileMode.Open, FileAccess.Read)

        'Use BinaryReader to read file stream into byte array.
        Dim br As New BinaryReader(fStream)

        'When you use BinaryReader, you need to supply number of bytes to read from file.
        'In this case we want to read entire file. So supplying total number of bytes.
        data = br.ReadBytes(CInt(numBytes))
        br.Close()
        fStream.Close()

        Return data
    End Function

    ''' <summary>
    ''' Shows an image from bytes; Nothing or an empty array clears the picture. The bytes are
    ''' decoded from a MemoryStream and copied into a new Bitmap, because an Image read from a
    ''' stream needs that stream for its whole life, and this stream is disposed at End Using.
    ''' </summary>
    Private Sub p_ImageDataToUI(m_byte As Byte())
        If m_byte IsNot Nothing AndAlso m_byte.Length > 0 Then
            Using ms As New IO.MemoryStream(m_byte, 0, m_byte.Length)
                ms.Write(m_byte, 0, m_byte.Length)
                ' The write leaves the position at the end, so it is set back to 0 for
                ' Image.FromStream to read from the start.
                ms.Position = 0
                Using img As Image = Image.FromStream(ms, True)
                    imgEmployee.Image = New Bitmap(img)
                End Using
            End Using
        Else
            imgEmployee.Image = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Returns False at the first failed rule, after switching to the detail tab and focusing the
    ''' offending box. The rules run in order: Badge No filled, Employee No filled, then neither
    ''' number taken by another record. A new record fails on any existing match. An edited record
    ''' is checked against the database only for a number that differs from the value stored under
    ''' txtID.
    ''' </summary>
    Private Function p_ValidateAllMandatoryField() As Boolean

        Dim objPrevData As MsEmployees.EmployeesData

        ' Only an exact empty string fails, so a value made only of spaces passes this check.
        If txtBadgeNo.Text = String.Empty Then
            tabMain.SelectedTab = tabDetail
            txtBadgeNo.Focus()
            FillRequired()
            Return False
        End If

        If txtEmployeeNo.Text = String.Empty Then
            tabMain.SelectedTab = tabDetail
            txtEmployeeNo.Focus()
            FillRequired()
            Return False
        End If

        If bolEdit = False Then
            ' isDatExist gets the typed value and the name of the column to search.
            If objEmployee.isDatExist(txtBadgeNo.Text, "BadgeNo") = True Then
                tabMain.SelectedTab = tabDetail
                txtBadgeNo.Focus()
                ShowMessage("Badge no already exist")
                Return False
            End If


            If objEmployee.isDatExist(txtEmployeeNo.Text, "EmployeeNo") = True Then
                tabMain.SelectedTab = tabDetail
                txtEmployeeNo.Focus()
                ShowMessage("Employee no already exist")
                Return False
            End If
        Else
            objPrevData = New MsEmployees.EmployeesData
            ' The new instance is replaced by the record loaded for txtID, which holds the numbers
            ' as last saved.
            objPrevData = objEmployee.getDatByID(txtID.Text)
            ' VB's And evaluates both sides, so isDatExist runs even for an unchanged number and
            ' only the combined result counts. If the stored badge is "A1" and "A1" is typed, the
            ' check passes; if "B2" is typed and "B2" exists, it fails.
            If (txtBadgeNo.Text <> objPrevData.BadgeNo) And objEmployee.isDatExist(txtBadgeNo.Text, "BadgeNo") = True Then
                tabMain.SelectedTab = tabDetail
                txtBadgeNo.Focus()
                ShowMessage("Badge no already exist")
                Return False
            End If
            If (txtEmployeeNo.Text <> objPrevData.EmployeeNo) And objEmployee.isDatExist(txtEmployeeNo.Text, "EmployeeNo") = True Then
                tabMain.SelectedTab = tabDetail
                txtEmployeeNo.Focus()
                ShowMessage("Employee no already exist")
                Return False
            End If

        End If


        Return True

    End Function

#End Region

#Region "Command Button"

    ''' <summary>
    ''' Routes toolbar clicks by the button's Text, so a caption must match a Case exactly to do
    ''' anything. Clicks on hidden buttons are dropped, which keeps browse-only buttons inert in
    ''' edit mode and the reverse. An exception reaching the Catch is thrown on to the caller.
    ''' </summary>
    Private Sub Toolbar_ButtonClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles Toolbar.ButtonClick
        Dim strButtonText As String, objEx As Exception

        If e.Button.Visible = False Then Exit Sub
        strButtonText = e.Button.Text
        Try
            Select Case strButtonText
                Case "New"
                    p_BtnNewClick()
                Case "Update"
                    p_BtnUpdateClick()
                Case "Delete"
                    p_BtnDeleteClick()
                Case "Search"

                Case "Refresh"
                    p_BtnRefreshClick()
                Case "Print Badge"
                    p_BtnPrintClick()
                Case "Print Multi Badge"
                    p_BtnPrintMultiEmployeeClick()
                Case "First"
                    p_BtnFirstClick()
                Case "Prev"
                    p_BtnPrevClick()
                Case "Next"
                    p_BtnNextClick()
                Case "Last"
                    p_BtnLastClick()
                Case "Cancel"
                    p_BtnCancelClick()
                Case "Save"
                    p_BtnSaveClick()
                Case "Save + New"
                    p_BtnSaveNewClick()
                Case "Clear Data"
                    p_btnClearEmployeeClick()
            End Select

        Catch ex As Exception
            objEx = ex
            Throw objEx
        End Try

    End Sub

    ''' <summary>
    ''' Menu items call the same handlers as the toolbar, and the two mode methods below enable and
    ''' disable them together with the matching buttons.
    ''' </summary>
    Private Sub mnuRecNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuRecNew.Click
        p_BtnNewClick()

    End Sub

    Private Sub mnuRecUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuRecUpdate.Click
        p_BtnUpdateClick()

    End Sub

    Private Sub mnuRecSaveNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuRecSaveNew.Click
        p_BtnSaveNewClick()
    End Sub

    Private Sub mnuRecSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuRecSave.Click
        p_BtnSaveClick()
    End Sub

    Private Sub mnuRecDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuRecDelete.Click
        p_BtnDeleteClick()
    End Sub

    Private Sub mnuRecCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuRecCancel.Click
        p_BtnCancelClick()
    End Sub

    Private Sub mnuRecRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuRecRefresh.Click
        p_BtnRefreshClick()
    End Sub

    Private Sub mnuRecFirst_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuRecFirst.Click
        p_BtnFirstClick()
    End Sub

    Private Sub mnuRecPrev_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuRecPrev.Click
        p_BtnPrevClick()
    End Sub

    Private Sub mnuRecNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuRecNext.Click
        p_BtnNextClick()
    End Sub

    Private Sub mnuRecLast_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuRecLast.Click
        p_BtnLastClick()
    End Sub

    ''' <summary>
    ''' Browse mode shows the record, navigation and print buttons, hides Save, Save + New and
    ''' Cancel, enables the grid and disables the detail tab's controls. A hidden btnSave is what
    ''' other handlers read as not editing.
    ''' </summary>
    Private Sub p_ActiveEditButton()
        btnNew.Visible = True : mnuRecNew.Enabled = True
        btnUpdate.Visible = True : mnuRecUpdate.Enabled = True
        btnDelete.Visible = True : mnuRecDelete.Enabled = True
        ToolBarButton1.Visible = True
        btnPrint.Visible = True
        btnPrintMulti.Visible = True
        btnFirst.Visible = True : mnuRecFirst.Enabled = True
        btnPrev.Visible = True : mnuRecPrev.Enabled = True
        btnNext.Visible = True : mnuRecNext.Enabled = True
        btnLast.Visible = True : mnuRecLast.Enabled = True
        btnSave.Visible = False : mnuRecSave.Enabled = False
        btnSaveAndNew.Visible = False : mnuRecSaveNew.Enabled = False
        btnCancel.Visible = False : mnuRecCancel.Enabled = False
        dtgHeader.Enabled = True
        winGenFunc.procEnableOrDisableControl(tabDetail, False)
    End Sub

    ''' <summary>
    ''' Edit mode is the inverse of p_ActiveEditButton. Only Save, Save + New and Cancel remain, the
    ''' grid is disabled so the current row can't change mid-entry, and the detail controls become
    ''' editable.
    ''' </summary>
    Private Sub p_NonActiveEditButton()
        btnNew.Visible = False : mnuRecNew.Enabled = False
        btnUpdate.Visible = False : mnuRecUpdate.Enabled = False
        btnDelete.Visible = False : mnuRecDelete.Enabled = False
        ToolBarButton1.Visible = False
        btnPrint.Visible = False
        btnPrintMulti.Visible = False
        btnFirst.Visible = False : mnuRecFirst.Enabled = False
        btnPrev.Visible = False : mnuRecPrev.Enabled = False
        btnNext.Visible = False : mnuRecNext.Enabled = False
        btnLast.Visible = False : mnuRecLast.Enabled = False
        btnSave.Visible = True : mnuRecSave.Enabled = True
        btnSaveAndNew.Visible = True : mnuRecSaveNew.Enabled = True
        btnCancel.Visible = True : mnuRecCancel.Enabled = True
        dtgHeader.Enabled = False
        winGenFunc.procEnableOrDisableControl(tabDetail, True)
    End Sub

    ''' <summary>
    ''' Starts a new record. It sets edit mode, sets bolEdit False so the save inserts and checks
    ''' both numbers against all records, blanks the fields, and shows the detail tab with txtID
    ''' editable and focused.
    ''' </summary>
    Private Sub p_BtnNewClick()
        Try

            p_NonActiveEditButton()
            bolEdit = False
            p_BlanksToUI()
            tabMain.SelectedTab = tabDetail
            txtID.ReadOnly = False
            txtID.Focus()

        Catch ex As Exception
            p_ShowEx(ex)
        End Try

    End Sub


    ''' <summary>
    ''' Starts editing the shown record in place. The fields keep their values, and txtID stays
    ''' read-only as p_SetUIValuesFromDataGrid left it.
    ''' </summary>
    Private Sub p_BtnUpdateClick()
        Try
            p_NonActiveEditButton()
            ' bolEdit True makes save update by txtID and check only changed numbers.
            bolEdit = True
            If tabMain.SelectedTab Is tabData Then
                tabMain.SelectedTab = tabDetail
            End If
            txtEmployeeNo.Focus()

        Catch ex As Exception
            p_ShowEx(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Leaves edit mode and reloads the fields from the grid's current row, discarding whatever was
    ''' typed; after a cancelled New this brings back the row shown before.
    ''' </summary>
    Private Sub p_BtnCancelClick()
        Try
            p_ActiveEditButton()
            p_SetUIValuesFromDataGrid()

        Catch ex As Exception
            p_ShowEx(ex)
        End Try
    End Sub

    Private Sub p_BtnDeleteClick()
        Try
            ' Nothing is deleted unless the user answers Yes.
            If MessageBox.Show("Do You Want To Delete Badge # " & txtBadgeNo.Text & " ?", "GARVOVAN", MessageBoxButtons.YesNo) = DialogResult.Yes Then
                ' The grid row goes only after the database delete has returned.
                objEmployee.Delete(txtID.Text)
                dtgHeader.DeleteCurrentRowView()
                frmMainMenu.ShowTooltip("Data has been deleted successfully")
            End If

        Catch ex As Exception
            p_ShowEx(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Clear Data only blanks the fields on screen, and nothing is written until Save.
    ''' </summary>
    Private Sub p_btnClearEmployeeClick()
        Try
            ' A blank ID is an unsaved record; a stored one keeps its ID.
            If txtID.Text.Trim = String.Empty Then
                p_BlanksToUI()
            Else
                p_BlanksToUIUpdate()
            End If

        Catch ex As Exception
            p_ShowEx(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Returns to browse mode before calling p_RefreshDataGrid, so any open entry is dropped.
    ''' </summary>
    Private Sub p_BtnRefreshClick()
        Try
            p_ActiveEditButton()
            p_RefreshDataGrid()

        Catch ex As Exception
            p_ShowEx(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Edit mode is set before the checks, so a failed check leaves the entry open for correction.
    ''' </summary>
    Private Sub p_BtnSaveClick()
        Try
            p_NonActiveEditButton()
            ' On a failed check the handler returns here, with the message and focus already set
            ' by the validator.
            If Not p_ValidateAllMandatoryField() Then
                Exit Sub
            End If

            p_UIToData()
            If bolEdit Then
                ' For an update the ID comes from txtID. CInt throws on a non-numeric value, and
                ' that exception lands in the Catch with the form still in edit mode.
                objEmployeeData.ID = CInt(txtID.Text)
                objEmployee.Update(objEmployeeData)
                p_SetCurrentRowViewFromData()
            Else
                ' Only an insert sets the created date, to today's date without a time part.
                objEmployeeData.dtmCreatedDate = Today.Date
                objEmployee.Insert(objEmployeeData)
                ' A new grid row is added and made current, filled from objEmployeeData, then
                ' committed, so the grid gains the record without a reload and the total label
                ' counts it.
                dtgHeader.AddNewToCurrentRowView()
                p_SetCurrentRowViewFromData()
                dtgHeader.EndCurrentRowViewEdit()
                lblTotalEmployee.Text = "Total Data : " + dtgHeader.GetRecordCount.ToString
            End If
            ' Insert leaves the new row's ID in objEmployeeData.ID.
            txtID.Text = objEmployeeData.ID
            ' The fields are reloaded from the grid row, so they show the values written to the
            ' row (e.g. trimmed custom fields) rather than the typed text.
            p_SetUIValuesFromDataGrid()
            dtgHeader.Select(dtgHeader.CurrentCell.RowNumber)
            ' Reaching this point is what hides Save again. Any earlier exception leaves the form
            ' in edit mode, which p_BtnSaveNewClick relies on.
            p_ActiveEditButton()
            frmMainMenu.ShowTooltip("data has been saved successfully")

        Catch ex As Exception
            p_ShowEx(ex)
        End Try
    End Sub

    ''' <summary>
    ''' A save that stopped leaves the form in edit mode, so the entry is kept for correction.
    ''' </summary>
    Private Sub p_BtnSaveNewClick()
        p_BtnSaveClick()
        ' p_BtnNewClick then blanks the fields with bolEdit False, so Save + New after an update
        ' still starts an insert.
        If Not btnSave.Visible Then p_BtnNewClick()
    End Sub

    ''' <summary>
    ''' Prints the badge of the shown record. A record that hasn't been saved (blank txtID) is
    ''' refused, and printing waits for a Yes.
    ''' </summary>
    Private Sub p_BtnPrintClick()
        Try
            If txtID.Text = String.Empty Then
                ShowMessage("Employee data cant be empty")
                Exit Sub
            End If

            If MessageBox.Show("Do You Want To Print Badge # " & txtBadgeNo.Text & " ?", "GARVOVAN", MessageBoxButtons.YesNo) = DialogResult.Yes Then
                ' PrintBadge reloads the employee from the trimmed ID, so it prints the saved data
                ' rather than the fields on screen.
                PrintBadge(txtID.Text.Trim, objSettingParameterData)
            End If

        Catch ex As Exception
            p_ShowEx(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Prints the badge of employee strID (frmEmployee prints through this too): the print goes
    ''' into the badge print history, which also raises the employee's sequence; the badge printer
    ''' is the Windows default while the company's badge layout (CompanyInformation.ReportID) is
    ''' previewed, then the document printer is the default again. A blank or unknown layout
    ''' prints nothing.
    ''' </summary>
    Friend Shared Sub PrintBadge(ByVal strID As String, ByVal objSettingParameterData As MsSettingParameter.SettingParameterData)
        ' The method is Shared, so it builds its own Employees and data objects instead of using
        ' the form's fields.
        Dim objEmployee As New MsEmployees.Employees
        Dim objEmployeeData As MsEmployees.EmployeesData = objEmployee.getDatByID(strID)
        Dim objCompanyInformationData As MsCompanyInformation.CompanyInformationData = New MsCompanyInformation.CompanyInformation().getData()
        Dim objPrintBadgeHistory As New MsEmployeePrintBadgeHistory.EmployeePrintBadgeHistory
        Dim objPrintBadgeHistoryData As New MsEmployeePrintBadgeHistory.EmployeePrintBadgeHistoryData
        Dim strUseCompanyName As String = objCompanyInformationData.UseCompanyNameInReport
        ' The company name is upper-cased and searched for a fixed upper-case name. A match swaps
        ' in custom layouts for ReportID "15" and "16" only.
        Dim bolCustom As Boolean = objCompanyInformationData.CompanyName.ToUpper.Contains("FENSAVAN FARMS")
        Dim xBadge As DevExpress.XtraReports.UI.XtraReport

        ' ReportID is compared as a string, so "1" matches, but "01" or " 1" falls to Case Else,
        ' and the sub exits before any history is written.
        Select Case objCompanyInformationData.ReportID
            ' Layouts 1 and 4 also take the company's crew, and 20, 21 and the non-custom 15 and
            ' 16 take the employee's food eligibility.
            Case "1" : xBadge = New xrBadgeTemplate1(strUseCompanyName, objCompanyInformationData.strCrew)
            Case "2" : xBadge = New xrBadgeTemplate2(strUseCompanyName)
            Case "3" : xBadge = New xrBadgeTemplate3(strUseCompanyName)
            Case "4" : xBadge = New xrBadgeTemplate4(strUseCompanyName, objCompanyInformationData.strCrew)
            Case "5" : xBadge = New xrBadgeTemplate5(strUseCompanyName)
            Case "6" : xBadge = New xrBadgeTemplate6(strUseCompanyName)
            Case "7" : xBadge = New xrBadgeTemplate7(strUseCompanyName)
            Case "8" : xBadge = New xrBadgeTemplate8(strUseCompanyName)
            Case "9" : xBadge = New xrBadgeTemplate9(strUseCompanyName)
            Case "10" : xBadge = New xrBadgeTemplate10(strUseCompanyName)
            Case "11" : xBadge = New xrBadgeTemplate11(strUseCompanyName)
            Case "12" : xBadge = New xrBadgeTemplate12(strUseCompanyName)
            Case "13" : xBadge = New xrBadgeTemplate13(strUseCompanyName)
            Case "14" : xBadge = New xrBadgeTemplate14(strUseCompanyName)
            Case "15"
                If bolCustom Then
                    xBadge = New xrBadgeTemplateFensavanCustom1(strUseCompanyName)
                Else
                    xBadge = New xrBadgeTemplate15(strUseCompanyName, objEmployeeData.strFoodEligible)
                End If
            Case "16"
                If bolCustom Then
                    xBadge = New xrBadgeTemplateFensavanCustom2(strUseCompanyName)
                Else
                    ' Layout 16 also shows the employer's name and the farm's phone number.
                    Dim strCompanyName As String = objCompanyInformationData.CompanyName
                    ' A name from GetCompanyNameInReport replaces the company name. That name is
                    ' used only to look up the phone number below.
                    If frmMainMenu.GetCompanyNameInReport() <> String.Empty Then strCompanyName = frmMainMenu.GetCompanyNameInReport()
                    xBadge = New xrBadgeTemplate16(strUseCompanyName, objEmployeeData.strFoodEligible)
                    ' The employer's business name fills prmCompanyName only when GetEmployerID is
                    ' neither "" nor "0"; otherwise that parameter keeps the layout's own value.
                    If frmMainMenu.GetEmployerID <> "" And frmMainMenu.GetEmployerID <> "0" Then
                        xBadge.Parameters("prmCompanyName").Value = New MsEmployer.Employer().getDatByID(frmMainMenu.GetEmployerID).EmployerBusinessOrganizationName
                    End If
                    xBadge.Parameters("prmPhoneNo").Value = New MsFarm.Farm().getPhoneNoByFarm(strCompanyName)
                End If
            Case "17" : xBadge = New xrBadgeTemplate17(strUseCompanyName)
            Case "18" : xBadge = New xrBadgeTemplate18(strUseCompanyName)
            Case "19" : xBadge = New xrBadgeTemplate19(strUseCompanyName)
            Case "20" : xBadge = New xrBadgeTemplate20(strUseCompanyName, objEmployeeData.strFoodEligible)
            Case "21" : xBadge = New xrBadgeTemplate21(strUseCompanyName, objEmployeeData.strFoodEligible)
            Case "22" : xBadge = New xrBadgeTemplate22(strUseCompanyName)
            Case "23" : xBadge = New xrBadgeTemplate23(strUseCompanyName)
            Case "24" : xBadge = New xrBadgeTemplate24(strUseCompanyName)
            Case "25" : xBadge = New xrBadgeTemplate25(strUseCompanyName)
            Case Else : Exit Sub
        End Select

        objPrintBadgeHistoryData.Username = frmMainMenu.m_strUserID
        objPrintBadgeHistoryData.EmployeeID = strID
        objPrintBadgeHistoryData.EmployeeNo = objEmployeeData.EmployeeNo
        objPrintBadgeHistoryData.BadgeNo = objEmployeeData.BadgeNo
        ' The history stores who printed, when, and the employee as "Last, First Middle", e.g. "L,
        ' F M". An empty middle name leaves a trailing space.
        objPrintBadgeHistoryData.EmployeeName = objEmployeeData.LastName & ", " & objEmployeeData.FirstName & " " & objEmployeeData.MiddleName
        objPrintBadgeHistoryData.dtmDate = Now()
        ' The history comes first, so the badge shows the raised sequence.
        objPrintBadgeHistory.Insert(objPrintBadgeHistoryData)

        If objSettingParameterData.strPrinterBadge.Trim <> String.Empty Then
            ' PrintUIEntry with /y makes the printer named after /n the Windows default. A blank
            ' setting leaves the default printer as it is.
            Shell(String.Format("rundll32 printui.dll,PrintUIEntry /y /n ""{0}""", objSettingParameterData.strPrinterBadge.Trim), AppWinStyle.MinimizedFocus)
        End If

        ' The report reads its rows from GetBadgeReportTemplateByEmployeeID. The employee object
        ' loaded above supplies only the history fields and food eligibility.
        xBadge.DataSource = objEmployee.GetBadgeReportTemplateByEmployeeID(strID)
        xBadge.ShowPrintMarginsWarning = False
        ' The document is built before the preview, and the margins warning is turned off so a
        ' layout past the printer's margins opens without a prompt.
        xBadge.CreateDocument()
        Using tool As New DevExpress.XtraReports.UI.ReportPrintTool(xBadge)
            ' The preview dialog is modal, so the document printer becomes the default again only
            ' after the user closes it.
            tool.ShowRibbonPreviewDialog()
        End Using

        If objSettingParameterData.strPrinterDocument.Trim <> String.Empty Then
            Shell(String.Format("rundll32 printui.dll,PrintUIEntry /y /n ""{0}""", objSettingParameterData.strPrinterDocument.Trim), AppWinStyle.MinimizedFocus)
        End If
    End Sub

    Private Sub p_BtnPrintMultiEmployeeClick()
        ' This handler has no Try of its own, so an error here reaches the Catch in
        ' Toolbar_ButtonClick.
        frmPrintMultiBadge.ShowList("")
    End Sub

    ''' <summary>
    ''' Each navigation handler moves the grid's current row and then reloads the detail fields from
    ''' it explicitly.
    ''' </summary>
    Private Sub p_BtnPrevClick()
        dtgHeader.GoToPrevious()
        p_SetUIValuesFromDataGrid()
    End Sub

    Private Sub p_BtnNextClick()
        dtgHeader.GoToNext()
        p_SetUIValuesFromDataGrid()
    End Sub

    Private Sub p_BtnFirstClick()
        dtgHeader.GoToFirst()
        p_SetUIValuesFromDataGrid()
    End Sub

    Private Sub p_BtnLastClick()
        dtgHeader.GoToLast()
        p_SetUIValuesFromDataGrid()
    End Sub

#End Region

End Class
