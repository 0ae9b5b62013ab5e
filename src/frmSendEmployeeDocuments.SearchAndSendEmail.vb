' Lets the user search employees into a grid with a bolSelect checkbox column, then emails each
' checked employee their chosen documents (I-9, federal and state W-4, custom PDF) as attachments.
' Search fills the grid and Deselect All clears the flags. The export button runs ExportToPDF,
' which reads the bound DataTable back and loops over the checked rows. It clears the shared
' strFile* path fields before each employee's render calls and afterwards attaches whichever are
' non-empty, so render calls and the mail step communicate only through those fields.
Imports BadgeEntry.MsEmployees
Imports BadgeEntry.MsFormW4
Imports BadgeEntry.MsCompanyName

Imports EASendMail

Partial Public Class frmSendEmployeeDocuments
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Assumes the grid is bound to a DataTable with a bolSelect column, which only exists after a
    ''' search has run.
    ''' </summary>
    Private Sub btnDeselectAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeselectAll.Click
        Dim dt As New DataTable
        ' dt becomes the grid's own bound table, so the loop changes the displayed rows in place.
        dt = dtgHeader.DataSource
        For Each dr As DataRow In dt.Rows
            dr("bolSelect") = False
        Next
        dtgHeader.DataSource = dt
    End Sub

    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExport.Click
        Try
            ' False is passed on as bolOpen to every render call.
            ExportToPDF(False)
        Catch ex As Exception
            p_ShowEx(ex)
        End Try

    End Sub

    Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        Dim dt As New DataTable
        Dim strNewHire As String = ""
        ' The search method takes the new-hire filter as the string "1" or "0" rather than a
        ' Boolean.
        If chkNewHire.Checked = True Then
            strNewHire = "1"
        Else
            strNewHire = "0"
        End If
        dt = objEmployee.GetDataTableSearch(txtSearchBadgeNo.Text.Trim, txtSearchEmployeeNo.Text.Trim, txtSearchFirstName.Text.Trim, txtSearchMiddleName.Text.Trim, txtSearchLastName.Text.Trim, dtmStartDate.Value.Date, dtmEndDate.Value.Date, strNewHire)
        ' Every row starts checked, so exporting straight after a search emails every match that
        ' has an address.
        dt.Columns.Add(New DataColumn("bolSelect", GetType(Boolean)))
        For Each dr As DataRow In dt.Rows
            dr("bolSelect") = True
        Next
        dtgHeader.DataSource = dt
    End Sub

    Private Sub btnClear_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClear.Click
        txtSearchBadgeNo.Text = String.Empty
        txtSearchEmployeeNo.Text = String.Empty
        txtSearchFirstName.Text = String.Empty
        txtSearchLastName.Text = String.Empty
        txtSearchMiddleName.Text = String.Empty
        ' The start date goes back to its fixed default and the end date to today before the grid
        ' is reloaded.
        dtmStartDate.Text = "01/01/1990"
        dtmEndDate.Text = Today.Date
        p_RefreshDataGrid()
    End Sub

    Private Sub ExportToPDF(ByVal bolOpen As Boolean)

        ' --- send email ----
        Try
            Dim strSubject As String

            ' Server, user and password come from app settings; the connection uses automatic SSL
            ' on port 465.
            oServer = New SmtpServer(System.Configuration.ConfigurationManager.AppSettings("SmtpServer"))
            oServer.User = System.Configuration.ConfigurationManager.AppSettings("SmtpUser")
            oServer.Password = System.Configuration.ConfigurationManager.AppSettings("SmtpPassword")
            oServer.ConnectType = SmtpConnectType.ConnectSSLAuto
            oServer.Port = 465

            oSmtp = New SmtpClient

            Dim dtCheck As DataTable

            dtCheck = dtgHeader.DataSource


            Dim iCount As Integer = 0
            Dim dvTotal As New DataView(dtCheck)
            ' Counts checked rows to size the progress bar; with none checked nothing is sent and
            ' no notification appears.
            dvTotal.RowFilter = "bolSelect='True'"
            iCount = dvTotal.Count()



            strCombineFilesPath(0) = String.Empty
            strCombineFilesPath(1) = String.Empty
            strCombineFilesPath(2) = String.Empty
            strCombineFilesPath(3) = String.Empty

            If iCount > 0 Then
                ProgressBar1.Maximum = iCount
                ProgressBar1.Value = 0
                ProgressBar1.Visible = True


                For Each dr As DataRow In dtCheck.Rows
                    ' Rows are handled in table order. The bar advances before the email check, so
                    ' skipped employees still count toward it.
                    If dr("bolSelect") = True Then
                        strFileI9 = ""
                        strFileW4 = ""
                        strFileW4State = ""
                        strFilePDF = ""
                        ProgressBar1.Increment(1)
                        Dim dat As New EmployeesData
                        dat = objEmployee.getDatByID(dr("ID").ToString.Trim)
                        ' Employees with no email address get no documents rendered.
                        If dat.Email = String.Empty Then Continue For
                        If chkI9.Checked = True Then
                            RenderReportI9New(dat.ID, dat.EmployeeNo, dat.LastName + ", " + dat.FirstName + " " + dat.MiddleName, bolOpen)
                        End If
                        If chkW4.Checked = True Then

                            Dim strworkingState As String = String.Empty
                            ' The W-4 record's working state is used unless the company record has
                            ' a real state, i.e. not empty and not the "-Select-" placeholder. For
                            ' example, with W-4 state A and company state B, B is used for both
                            ' W-4 renders.
                            strworkingState = objFormW4.getDatByID(dat.ID).WorkingState
                            objCompanyNameData = objCompanyName.getDatByID(dat.strCompanyName)
                            If objCompanyNameData IsNot Nothing Then
                                If objCompanyNameData.strState <> "" And objCompanyNameData.strState <> "-Select-" Then
                                    strworkingState = objCompanyNameData.strState
                                End If
                            End If
                            RenderReportW4New(dat.ID, dat.EmployeeNo, dat.LastName + ", " + dat.FirstName + " " + dat.MiddleName, bolOpen, strworkingState)
                            RenderReportW4State(dat.ID, dat.EmployeeNo, dat.LastName + ", " + dat.FirstName + " " + dat.MiddleName, bolOpen, strworkingState)

                        End If
                        If chkPDF.Checked = True Then
                            RenderCustomPDF(dat.strPDFFileName, dat.EmployeeSignature, dat, bolOpen)
                        End If

                        ' One message is built per employee. If no document box is checked, it
                        ' goes out with no attachments.
                        Dim oMail As New SmtpMail("TryIt")
                        oMail.From = "noreply.sender@mail.example"
                        strSubject = "GARVOVAN Field Pro Documents"

                        oMail.Subject = strSubject
                        oMail.TextBody = ""
                        If strFileI9 <> String.Empty Then
                            oMail.AddAttachment(strFileI9)
                        End If
                        If strFileW4 <> String.Empty Then
                            oMail.AddAttachment(strFileW4)
                        End If
                        If strFileW4State <> String.Empty Then
                            oMail.AddAttachment(strFileW4State)
                        End If
                        If strFilePDF <> String.Empty Then
                            oMail.AddAttachment(strFilePDF)
                        End If
                        oMail.To = dat.Email

                        ' A failed send only shows a message box, and the loop goes on to the next
                        ' employee.
                        Try
                            ' Send email
                            oSmtp.SendMail(oServer, oMail)
                        Catch ep As Exception
                            MsgBox(ep.ToString)
                        End Try
                    End If
                Next
                ProgressBar1.Visible = False
                GARVOVAN.ComponentLib.Notification.ShowMessage("Send Employee Documents Finish!")
                ' Reached only when at least one row was checked. Any exception outside the send
                ' step ends the whole run at the outer handler.
                oSmtp.Close()
            End If
        Catch ex As Exception
            p_ShowEx(ex)
        End Try
    End Sub
End Class
