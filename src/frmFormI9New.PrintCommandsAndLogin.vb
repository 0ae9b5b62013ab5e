' Handles the I-9 screen's print, PDF, save-and-new, employee lookup, load, clear and password
' actions. Printing queries report rows for the entered employee and the selected preparer. For
' each row it builds two comma-separated QR payloads, one from section 1 fields and one from
' section 2 and 3 fields, and stores their images in two byte-array columns it adds to the table.
' The table and a chosen report layout name are then handed to the print viewer form. Login shows
' either the main panel or the login panel depending on the password check.
Imports BadgeEntry.MsFormI9
Imports GARVOVAN.ComponentLib
Imports BadgeEntry.MsEmployees
Imports BarcodeLib.Barcode.QRCode
Partial Public Class frmFormI9New
    Inherits System.Windows.Forms.Form

#Region "Variables"
#End Region
#Region "Private Function"
    'Description: Print report
    'CreatedDate: 10/28/2015
    Private Sub p_BtnPrintClick()
        ' Only an exactly empty ID is rejected here, so whitespace-only text still goes on to the
        ' query.
        If txtEmployeeID.Text = String.Empty Then
            Notification.ShowMessage("Employee ID cant be empty")
            Exit Sub
        End If
        Dim dt As DataTable

        ' The preparer comes from the combo box's selected value, and every returned row gets its
        ' own pair of barcode images.
        dt = objFormI9.GetReportByEmployeeID(txtEmployeeID.Text, cmbPreparer.SelectedValue)

        ' These columns are added so the report can bind the encoded QR images stored below.
        dt.Columns.Add(New DataColumn("imgBarcode", GetType(Byte())))
        dt.Columns.Add(New DataColumn("imgBarcode2", GetType(Byte())))
        Dim oBarcode As QRCode
        Dim strValueOfBarCode As String
        Dim CreateDate As String
        Dim strListCexpirationDate As String
        Dim strDocN As String, strDocA2 As String, strDocA1 As String
        Dim strDoB2 As String
        Dim strDoB1 As String
        Dim strLN As String
        Dim strI94AdmissionNumber As String
        Dim strARNumber As String
        Dim strForeignPassportNumber As String
        Dim countryofissuance As String
        Dim dtAlienExpDate As String
        Dim strBOD As String
        For Each es As Data.DataRow In dt.Rows
            ' One QRCode object per row is reused for both payloads by reassigning Data before
            ' each draw.
            oBarcode = New QRCode
            strValueOfBarCode = ""
            ' Blank identity fields become "N/A", so the payload shows a placeholder rather than
            ' an empty slot.
            strARNumber = es("S1AlienNo")
            If strARNumber.Trim = String.Empty Then
                strARNumber = "N/A"
            End If
            ' Dates are written as yyyy-MM-dd, and the 1900-01-01 value is treated as no date,
            ' giving "N/A".
            dtAlienExpDate = CDate(es("S1dtmAlienExpDate")).ToString("yyyy-MM-dd")

            If dtAlienExpDate.Trim = String.Empty Or dtAlienExpDate.Trim = "1900-01-01" Then
                dtAlienExpDate = "N/A"
            End If
            strBOD = CDate(es("dtmBOD")).ToString("yyyy-MM-dd")

            If strBOD.Trim = String.Empty Or strBOD.Trim = "1900-01-01" Then
                strBOD = "N/A"
            End If



            strI94AdmissionNumber = es("S1I94AdmissionNumber")
            If strI94AdmissionNumber.Trim = String.Empty Then
                strI94AdmissionNumber = "N/A"
            End If

            strForeignPassportNumber = es("S1ForeignPassportNo")
            If strForeignPassportNumber.Trim = String.Empty Then
                strForeignPassportNumber = "N/A"
            End If

            countryofissuance = es("S1CountryOfIssuance")
            If countryofissuance.Trim = String.Empty Then
                countryofissuance = "N/A"
            End If

            ' Field position carries the meaning in the payload, so the concatenation order must
            ' not change.
            strValueOfBarCode += es("LastName") + "," + es("FirstName") + "," + es("MiddleName") + "," + es("MaidenName") + "," + es("Address") + _
                                 "," + es("S1AptNo") + "," + es("City") + "," + es("State") + "," + es("PostalCode")

            strValueOfBarCode += "," + es("PhoneNo") + "," + es("Email") + "," + strBOD + "," + es("ImigrationStatus")
            strValueOfBarCode += "," + strARNumber + "," + dtAlienExpDate + "," + strI94AdmissionNumber + "," + strForeignPassportNumber + "," + countryofissuance
            strValueOfBarCode += ",3,1"
            strValueOfBarCode += "," + es("PreparerPrintNameNew") + "," + es("PreparerPrintNameFirstNew") + "," + es("PreparerCityNew") + "," + es("PreparerZipCodeNew") + "," + es("PreparerStateNew") + "," + es("PreparerStreetNameAndNoNew")


            strValueOfBarCode += "," + es("LastName") + "," + es("MiddleName") + "," + es("FirstName")
            ' Four runs of six commas add 24 empty trailing fields after the repeated name,
            ' keeping the field count fixed.
            strValueOfBarCode += ",,,,,,"
            strValueOfBarCode += ",,,,,,"
            strValueOfBarCode += ",,,,,,"
            strValueOfBarCode += ",,,,,,"

            oBarcode.Data = strValueOfBarCode
            ' The drawn QR image bytes go into the row's first image column.
            es("imgBarcode") = oBarcode.drawBarcodeAsBytes()


            ' Section 2 and section 3 values are normalized the same way, with empty text or
            ' 1900-01-01 turned into "N/A".
            strListCexpirationDate = String.Empty
            strListCexpirationDate = CDate(es("S2ListCDocExpirationDate")).ToString("yyyy-MM-dd")

            If strListCexpirationDate.Trim = String.Empty Or strListCexpirationDate.Trim = "1900-01-01" Then
                strListCexpirationDate = "N/A"
            End If

            CreateDate = String.Empty
            CreateDate = CDate(es("dtmCreatedDate")).ToString("yyyy-MM-dd")

            If CreateDate.Trim = String.Empty Or CreateDate.Trim = "1900-01-01" Then
                CreateDate = "N/A"
            End If

            'New FormI9
            strLN = String.Empty
            strLN = es("S3DocTitle")
            If strLN.Trim = String.Empty Then
                strLN = "N/A"
            End If
            ' strARNumber and dtAlienExpDate are reused here for the section 3 document number and
            ' expiration, replacing the section 1 values already encoded in the first barcode.
            strARNumber = String.Empty
            strARNumber = es("S3DocNo")
            If strARNumber.Trim = String.Empty Then
                strARNumber = "N/A"
            End If
            dtAlienExpDate = String.Empty
            dtAlienExpDate = CDate(es("S3dtmExpirationDate")).ToString("yyyy-MM-dd")
            If dtAlienExpDate.Trim = String.Empty Or dtAlienExpDate.Trim = "1900-01-01" Then
                dtAlienExpDate = "N/A"
            End If
            strDoB1 = String.Empty
            strDoB1 = CDate(es("S2ListBDocExpirationDate")).ToString("yyyy-MM-dd")
            If strDoB1.Trim = String.Empty Or strDoB1.Trim = "1900-01-01" Then
                strDoB1 = "N/A"
            End If
            strDoB2 = String.Empty
            strDoB2 = CDate(es("S2ListADocExpirationDate2")).ToString("yyyy-MM-dd")
            If strDoB2.Trim = String.Empty Or strDoB2.Trim = "1900-01-01" Then
                strDoB2 = "N/A"
            End If
            strDocA2 = String.Empty
            strDocA2 = CDate(es("S2ListADocExpirationDate1")).ToString("yyyy-MM-dd")
            If strDocA2.Trim = String.Empty Or strDocA2.Trim = "1900-01-01" Then
                strDocA2 = "N/A"
            End If
            strDocN = String.Empty
            strDocN = es("R_S2ListADocTitle")
            If strDocN.Trim = String.Empty Then
                strDocN = "N/A"
            End If
            strDocA1 = String.Empty
            strDocA1 = es("S2ListADocNo1")
            If strDocA1.Trim = String.Empty Then
                strDocA1 = "N/A"
            End If


            ' Resetting the payload keeps the first barcode's text from being prefixed to the
            ' second.
            strValueOfBarCode = String.Empty
            ' The second payload starts with the name, then the second list A expiration, a
            ' literal "N/A", the list C expiration, the first list A expiration and the created
            ' date.
            strValueOfBarCode += es("LastName") + "," + es("MiddleName") + "," + es("FirstName") + "," + strDoB2 + "," + "N/A"
            strValueOfBarCode += "," + strListCexpirationDate + "," + strDocA2 + "," + CreateDate
            strValueOfBarCode += "," + strLN + "," + strARNumber + "," + dtAlienExpDate + "," + es("ImigrationStatus")
            strValueOfBarCode += "," + es("EmployerPrintTitle") + "," + es("EmployerPrintName") + "," + es("EmployerPrintNameFirst")
            strValueOfBarCode += "," + es("EmployerBusinessOrganizationName") + "," + es("EmployerCity") + "," + es("EmployerZipCode") + "," + es("EmployerState") + "," + es("EmployerStreetNameAndNo")

            strValueOfBarCode += "," + es("LastName") + "," + es("MiddleName") + "," + es("FirstName")
            ' The rehire date is concatenated as stored, without the yyyy-MM-dd format or the
            ' 1900-01-01 check applied to the other dates.
            strValueOfBarCode += "," + es("S3dtmDateOfRehire") + "," + es("S3NewNameMiddle") + "," + es("S3NewNameFirst") + "," + es("S3NewName")
            strValueOfBarCode += "," + es("S2ListAIssuingAuthority") + "," + es("R_S2ListADocTitle2") + "," + es("S2ListAIssuingAuthority2") + "," + es("S2ListADocNo2") + "," + "N/A" + "," + "N/A" + "," + "N/A"
            strValueOfBarCode += "," + es("R_S2ListBDocTitle") + "," + es("S2ListBIssuingAuthority") + "," + es("S2ListBDocNo") + "," + strDoB1
            strValueOfBarCode += "," + es("R_S2ListCDocTitle") + "," + es("S2ListCIssuingAuthority") + "," + es("S2ListCDocNo")
            strValueOfBarCode += "," + strDocN + "," + strDocA1
            strValueOfBarCode += ",,"

            oBarcode.Data = strValueOfBarCode
            ' The second image column receives the section 2 and 3 barcode.
            es("imgBarcode2") = oBarcode.drawBarcodeAsBytes()

        Next
        ' Accepting changes marks the added image values as unchanged before the table is handed
        ' to the viewer.
        dt.AcceptChanges()
        frmRptPrintFormI9.dtReport = dt
        Dim reportName As String = "NewFormI9.rdlc"
        ' The preparer checkbox switches to the layout variant with preparer content.
        If chkPreparer.Checked = True Then
            reportName = "NewFormI9Preparer.rdlc"
        End If
        frmRptPrintFormI9.strReportName = reportName
        ' Report data and layout name must be set before Show, since the viewer is opened only
        ' after both are assigned.
        frmRptPrintFormI9.Show()
    End Sub
    Private Sub p_BtnPrintClickNew()
        frmExportToPDF.Show()
    End Sub

    Private Sub p_BtnGeneratePDF()
        If txtEmployeeID.Text = String.Empty Then
            Notification.ShowMessage("Employee ID cant be empty")
            Exit Sub
        End If
        ' FillFormI9 does the PDF work, and the message is shown only after it returns.
        FillFormI9(txtEmployeeID.Text)
        Notification.ShowMessage("Generate PDF Finished!")
    End Sub
    Private Sub p_BtnPrintMultiEmployeeClick()
        frmExportToPDF.Show()
    End Sub
    Private Sub p_BtnSaveNewClick()
        ' Save runs first and the new-record handler second.
        p_BtnSaveClick()
        p_BtnNewClick()
    End Sub

    ''' <summary>
    ''' The lookup grid is rebuilt on every click. Any exception is shown in a message, leaving the
    ''' dropdown without fresh data.
    ''' </summary>
    Private Sub ddBtnEmployeeID_BeforeClick(sender As GARVOVAN.ComponentLib.DropDownTableButton, e As System.EventArgs) Handles ddBtnEmployeeID.BeforeClick
        Try
            ' The nine comma-separated headers pair in order with the nine widths on the next
            ' line.
            sender.ParentForm = Me
            sender.MainForm = "frmFormI9"
            sender.ColumnName = "Emp ID,Emp #,Badge #, First Name, Middle Name, Last Name, Address, Email, Phone No"
            sender.ColumnSize = "70,100,100,100,100,100,250,100,100"
            sender.DataGridSize = New Size(350, 200)
            ' The data source is assigned last, after the column layout, and an exception from the
            ' query leaves it unset.
            sender.DataSource = objEmployee.GetEmployeeTableForCombo
        Catch ex As Exception
            p_ShowEx(ex)
        End Try


    End Sub

    Private Sub btnLoadData_Click(sender As Object, e As System.EventArgs) Handles btnLoadData.Click
        ' The check uses the untrimmed text, but the trimmed ID is what gets loaded.
        If txtEmployeeID.Text = String.Empty Then
            Notification.ShowMessage("Employee ID cannot be empty!")
            txtEmployeeID.Focus()
        Else
            LoadData(txtEmployeeID.Text.Trim)
        End If
    End Sub

    Private Sub btnClear_Click(sender As Object, e As System.EventArgs) Handles btnClear.Click
        If txtEmployeeID.Text = String.Empty Then
            Notification.ShowMessage("Employee ID cannot be empty!")
            txtEmployeeID.Focus()
        Else
            ' The on-screen fields are blanked before the stored I-9 data for this ID is cleared.
            p_FormI9BlanksToUI()
            ClearDataFormI9(txtEmployeeID.Text)
        End If
    End Sub


#End Region

#Region "Password"
    Private Sub Login()
        ' A correct password reveals the main panel and hides the login panel; a wrong one shows
        ' the error label and keeps the main panel hidden.
        If objEmployee.CheckPassword(txtPassword.Text) Then
            lblMessage.Visible = False
            panelMain.Visible = True
            panelInformationDetailLogin.Visible = False
            ' The main menu is told the password was entered, while a failed attempt leaves that
            ' flag untouched here.
            frmMainMenu.SetBolInputPassword(True)
        Else
            lblMessage.Visible = True
            panelMain.Visible = False
            panelInformationDetailLogin.Visible = True
        End If
    End Sub

    Private Sub btnLogin_Click(sender As System.Object, e As System.EventArgs) Handles btnLogin.Click
        ' The button only delegates, so all login behavior lives in Login.
        Login()
    End Sub
#End Region

End Class
