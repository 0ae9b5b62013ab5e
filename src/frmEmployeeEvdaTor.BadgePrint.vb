' Prints a badge for the employee shown on the form. It first checks that an employee is loaded
' and that the user may reprint, then asks for confirmation. After a Yes it records the print
' (history, sequence refresh, audit trail and an optional export) before it builds the badge
' report. The layout comes from a report ID in the company information, which a company-specific
' ID can replace, and each branch binds the same badge table, renders the document and shows a
' modal ribbon preview. Around the preview the Windows default printer is switched, to the badge
' printer before and to the document printer after, each only when its setting is non-blank.
Imports DevExpress.XtraEditors.Controls
Imports GARVOVAN.ComponentLib
Imports DevExpress.XtraReports
Imports DevExpress.XtraReports.UI
Imports DevExpress.Utils
Imports <xmlns:ns="DataDiners.xsd">
Imports Microsoft.VisualBasic
Imports System.Data
Imports System.Data.SqlClient
Imports DataAccessManager
Imports System.Data.SqlServerCe

Partial Public Class frmEmployeeEvdaTor
    Inherits System.Windows.Forms.Form

#Region "Global Variable"
#End Region

#Region "Form Procedure"
 

#Region "Button Click Event"


    ''' <summary>
    ''' Handles the print action. All record-keeping runs after the Yes answer but before any
    ''' preview opens, so the print is logged even if the user closes the preview without printing.
    ''' The procedure reads form-level objects (settings, user access, company information, employee
    ''' and farm helpers), so they must be loaded before it runs.
    ''' </summary>
    Private Sub p_BtnPrintClick()
        ' txtID holds the employee ID used for every later lookup and insert, so a blank value
        ' stops the procedure before anything is written.
        If txtID.Text = String.Empty Then
            Notification.ShowMessage("Employee data cant be empty")
            Exit Sub
        End If

        ' Profile "1" skips the reprint check entirely. For other profiles without the reprint
        ' right, printing is blocked only when lblSequence shows a positive number. For example,
        ' blank or "0" lets a first print through and "2" is refused. A non-blank lblSequence must
        ' hold an integer, because CInt converts it.
        If Not frmMainMenu.GetProfileID = "1" Then
            If Not objUserAccessData.bolReprintBadge Then
                If Not lblSequence.Text.Trim = String.Empty Then
                    If CInt(lblSequence.Text) > 0 Then
                    Notification.ShowMessage("You don't have authorize to reprint badge!")
                    Exit Sub
                    End If
                End If

            End If
        End If

        ' Any answer other than Yes skips everything below, including the history, the audit entry
        ' and both printer switches.
        Dim strResult As String = System.Windows.Forms.MessageBox.Show("Do You Want To Print Badge # " + txtBadgeNo.Text + " ?", "GARVOVAN", System.Windows.Forms.MessageBoxButtons.YesNo)
        If strResult = vbYes Then
            If Not objSettingParameterData.strPrinterBadge.Trim = String.Empty Then
                ' Runs "rundll32 printui.dll,PrintUIEntry /y /n" to make the badge printer the
                ' Windows default, so that printing from the preview goes there. Shell starts the
                ' command and returns without waiting for it to finish.
                Shell(String.Format("rundll32 printui.dll,PrintUIEntry /y /n ""{0}""", objSettingParameterData.strPrinterBadge.Trim), AppWinStyle.MinimizedFocus)
            End If

            'update into print badge history because update one which in table employee
            InsertIntoPrintBadgeHistory(txtID.Text.Trim)
            refreshSequence()

            ' The audit description joins the badge number and the full name. For badge "1001",
            ' last name "L", first "F" and middle "M", it reads "1001 - L, F M". A blank middle
            ' name leaves a trailing space.
            Me.InsertToAuditTrail("Print", "Print Badge", "", "", "", "", txtEmployeeNo.Text, txtBadgeNo.Text & " - " & txtLastName.Text & ", " & txtFirstName.Text & " " & txtMiddleName.Text)

            ' The flag is negative, so the export runs when bolDontAutoCreateMrg is False and is
            ' skipped when it is True.
            If Not objSettingParameterData.bolDontAutoCreateMrg Then
                'update into datatrack database
                ExportToDatatrack(txtID.Text)
            End If


            Dim objBadgeTable As DataTable
            Dim objEmployeeData As MsEmployees.EmployeesData

            Dim strReportID, strCompanyName As String
            ' Company information is re-read on every print, so the report ID and flags reflect
            ' current settings rather than values loaded with the form.
            objCompanyInformationData = objCompanyInformation.getData
            objBadgeTable = New DataTable
            ' The badge table is the DataSource for whichever template is chosen. The employee
            ' record is used only for strFoodEligible, which templates 15, 16, 20 and 21 take.
            objBadgeTable = objEmployee.GetBadgeReportTemplateByEmployeeID(txtID.Text.Trim)
            objEmployeeData = objEmployee.getDatByID(txtID.Text.Trim)

            strReportID = objCompanyInformationData.ReportID
            strCompanyName = objCompanyInformationData.CompanyName
            ' The company-specific report ID replaces the stored one only when both it and the
            ' report company name are non-empty. For example, a stored ID of "3" with
            ' strCompanyReportID "18" stays "3" if GetCompanyNameInReport returns empty.
            If strCompanyReportID <> String.Empty Then
                If frmMainMenu.GetCompanyNameInReport() <> String.Empty Then
                    strReportID = strCompanyReportID
                End If
            End If

            ' The company-name override is independent of the report ID. strCompanyName is read
            ' later only in the template 16 branch, to look up the phone number.
            If frmMainMenu.GetCompanyNameInReport() <> String.Empty Then
                strCompanyName = frmMainMenu.GetCompanyNameInReport()
            End If

            ' The report ID is compared as a string. Nothing, "" or any value outside "1" to "25"
            ' selects no template, so no preview appears, but the history, audit entry and printer
            ' switches still happen.
            Select Case strReportID
                Case Nothing : Exit Select
                Case "" : Exit Select
                Case "1":
                    ' Templates 1 and 4 also receive strCrew. CreateDocument renders the pages
                    ' before the preview opens, and the report is disposed only after the modal
                    ' preview closes.
                    Dim xBadge As New xrBadgeTemplate1(objCompanyInformationData.UseCompanyNameInReport, objCompanyInformationData.strCrew)
                    xBadge.DataSource = objBadgeTable
                    xBadge.ShowPrintMarginsWarning = False
                    xBadge.CreateDocument()
                    Using tool As New ReportPrintTool(xBadge)
                        tool.ShowRibbonPreviewDialog()
                    End Using
                    xBadge.Dispose()

                    Exit Select

                Case "2":
                    Dim xBadge As New xrBadgeTemplate2(objCompanyInformationData.UseCompanyNameInReport)
                    xBadge.DataSource = objBadgeTable
                    xBadge.ShowPrintMarginsWarning = False
                    xBadge.CreateDocument()
                    ' Templates 2 to 14 open the preview through the IReport
                    ' ShowRibbonPreviewDialog extension instead of an explicit ReportPrintTool.
                    ' Each still renders the document first and disposes the report afterwards.
                    DirectCast(xBadge, IReport).ShowRibbonPreviewDialog()
                    xBadge.Dispose()
                    Exit Select

                Case "3":
                    Dim xBadge As New xrBadgeTemplate3(objCompanyInformationData.UseCompanyNameInReport)
                    xBadge.DataSource = objBadgeTable
                    xBadge.ShowPrintMarginsWarning = False
                    xBadge.CreateDocument()
                    DirectCast(xBadge, IReport).ShowRibbonPreviewDialog()
                    xBadge.Dispose()
                    Exit Select

                Case "4":
                    Dim xBadge As New xrBadgeTemplate4(objCompanyInformationData.UseCompanyNameInReport, objCompanyInformationData.strCrew)
                    xBadge.DataSource = objBadgeTable
                    xBadge.ShowPrintMarginsWarning = False
                    xBadge.CreateDocument()
                    DirectCast(xBadge, IReport).ShowRibbonPreviewDialog()
                    xBadge.Dispose()
                    Exit Select

                Case "5":
                    Dim xBadge As New xrBadgeTemplate5(objCompanyInformationData.UseCompanyNameInReport)
                    xBadge.DataSource = objBadgeTable
                    xBadge.ShowPrintMarginsWarning = False
                    xBadge.CreateDocument()
                    DirectCast(xBadge, IReport).ShowRibbonPreviewDialog()
                    xBadge.Dispose()
                    Exit Select

                Case "6":
                    Dim xBadge As New xrBadgeTemplate6(objCompanyInformationData.UseCompanyNameInReport)
                    xBadge.DataSource = objBadgeTable
                    xBadge.ShowPrintMarginsWarning = False
                    xBadge.CreateDocument()
                    DirectCast(xBadge, IReport).ShowRibbonPreviewDialog()
                    xBadge.Dispose()
                    Exit Select

                Case "7":
                    Dim xBadge As New xrBadgeTemplate7(objCompanyInformationData.UseCompanyNameInReport)
                    xBadge.DataSource = objBadgeTable
                    xBadge.ShowPrintMarginsWarning = False
                    xBadge.CreateDocument()
                    DirectCast(xBadge, IReport).ShowRibbonPreviewDialog()
                    xBadge.Dispose()
                    Exit Select

                Case "8":
                    Dim xBadge As New xrBadgeTemplate8(objCompanyInformationData.UseCompanyNameInReport)
                    xBadge.DataSource = objBadgeTable
                    xBadge.ShowPrintMarginsWarning = False
                    xBadge.CreateDocument()
                    DirectCast(xBadge, IReport).ShowRibbonPreviewDialog()
                    xBadge.Dispose()
                    Exit Select

                Case "9":
                    Dim xBadge As New xrBadgeTemplate9(objCompanyInformationData.UseCompanyNameInReport)
                    xBadge.DataSource = objBadgeTable
                    xBadge.ShowPrintMarginsWarning = False
                    xBadge.CreateDocument()
                    DirectCast(xBadge, IReport).ShowRibbonPreviewDialog()
                    xBadge.Dispose()
                    Exit Select

                Case "10":
                    Dim xBadge As New xrBadgeTemplate10(objCompanyInformationData.UseCompanyNameInReport)
                    xBadge.DataSource = objBadgeTable
                    xBadge.ShowPrintMarginsWarning = False
                    xBadge.CreateDocument()
                    DirectCast(xBadge, IReport).ShowRibbonPreviewDialog()
                    xBadge.Dispose()
                    Exit Select

                Case "11":
                    Dim xBadge As New xrBadgeTemplate11(objCompanyInformationData.UseCompanyNameInReport)
                    xBadge.DataSource = objBadgeTable
                    xBadge.ShowPrintMarginsWarning = False
                    xBadge.CreateDocument()
                    DirectCast(xBadge, IReport).ShowRibbonPreviewDialog()
                    xBadge.Dispose()
                    Exit Select

                Case "12":
                    Dim xBadge As New xrBadgeTemplate12(objCompanyInformationData.UseCompanyNameInReport)
                    xBadge.DataSource = objBadgeTable
                    xBadge.ShowPrintMarginsWarning = False
                    xBadge.CreateDocument()
                    DirectCast(xBadge, IReport).ShowRibbonPreviewDialog()
                    xBadge.Dispose()
                    Exit Select

                Case "13":
                    Dim xBadge As New xrBadgeTemplate13(objCompanyInformationData.UseCompanyNameInReport)
                    xBadge.DataSource = objBadgeTable
                    xBadge.ShowPrintMarginsWarning = False
                    xBadge.CreateDocument()
                    DirectCast(xBadge, IReport).ShowRibbonPreviewDialog()
                    xBadge.Dispose()
                    Exit Select

                Case "14":
                    Dim xBadge As New xrBadgeTemplate14(objCompanyInformationData.UseCompanyNameInReport)
                    xBadge.DataSource = objBadgeTable
                    xBadge.ShowPrintMarginsWarning = False
                    xBadge.CreateDocument()
                    DirectCast(xBadge, IReport).ShowRibbonPreviewDialog()
                    xBadge.Dispose()
                    Exit Select

                Case "15":
                    ' Declared as Object so that either report class can be assigned. DataSource,
                    ' CreateDocument and the other members below are then resolved late-bound at
                    ' run time.
                    Dim xBadge As Object

                    'checking if print badge using custom badge or not
                    If objCompanyInformationData.CompanyName.ToUpper.Contains("FENSAVAN FARMS") Then
                        ' The match is a case-insensitive substring test on the uppercased company
                        ' name. When it hits, the custom layout replaces template 15 and no
                        ' food-eligibility value is passed.
                        xBadge = New xrBadgeTemplateFensavanCustom1(objCompanyInformationData.UseCompanyNameInReport)
                    Else
                        xBadge = New xrBadgeTemplate15(objCompanyInformationData.UseCompanyNameInReport, objEmployeeData.strFoodEligible)
                    End If
                    xBadge.DataSource = objBadgeTable
                    xBadge.ShowPrintMarginsWarning = False
                    xBadge.CreateDocument()
                    Using tool As New ReportPrintTool(xBadge)
                        tool.ShowRibbonPreviewDialog()
                    End Using
                    xBadge.Dispose()
                    Exit Select
                Case "16":
                    Dim xBadge As Object
                    'checking if print badge using custom badge or not
                    If objCompanyInformationData.CompanyName.ToUpper.Contains("FENSAVAN FARMS") Then
                        xBadge = New xrBadgeTemplateFensavanCustom2(objCompanyInformationData.UseCompanyNameInReport)
                    Else
                        xBadge = New xrBadgeTemplate16(objCompanyInformationData.UseCompanyNameInReport, objEmployeeData.strFoodEligible)
                        ' Report parameters are set only on the standard template 16. The names
                        ' "prmCompanyName" and "prmPhoneNo" must exist in that report, because the
                        ' lookup is by string at run time. The phone number is found by
                        ' strCompanyName, which may already hold the override from the report
                        ' company name.
                        xBadge.Parameters("prmCompanyName").Value = strCompanyEmployerName
                        xBadge.Parameters("prmPhoneNo").Value = objFarm.getPhoneNoByFarm(strCompanyName)
                    End If


                    xBadge.DataSource = objBadgeTable
                    xBadge.ShowPrintMarginsWarning = False
                    xBadge.CreateDocument()
                    Using tool As New ReportPrintTool(xBadge)
                        tool.ShowRibbonPreviewDialog()
                    End Using
                    Exit Select

                Case "17":
                    Dim xBadge As New xrBadgeTemplate17(objCompanyInformationData.UseCompanyNameInReport)
                    xBadge.DataSource = objBadgeTable
                    xBadge.ShowPrintMarginsWarning = False
                    xBadge.CreateDocument()
                    Using tool As New ReportPrintTool(xBadge)
                        tool.ShowRibbonPreviewDialog()
                    End Using
                    xBadge.Dispose()
                    Exit Select

                Case "18":
                    Dim xBadge As Object
                    'checking if print using custom badge or not
                    If objCompanyInformationData.CompanyName.ToUpper.Contains("FENSAVAN FARMS") Then
                        ' The Fensavan check comes first, so a name containing both words gets the
                        ' Fensavan layout.
                        xBadge = New xrBadgeTemplate17Fensavan(objCompanyInformationData.UseCompanyNameInReport)
                    Else
                        If objCompanyInformationData.CompanyName.ToUpper.Contains("TORLALIA") Then
                            ' Reached only when the first company marker is absent, and it uses
                            ' the same uppercase substring test.
                            xBadge = New xrBadgeTemplateTORLALIA(objCompanyInformationData.UseCompanyNameInReport)
                        Else
                            ' When neither company marker matches the company name, the standard
                            ' template 18 is used.
                            xBadge = New xrBadgeTemplate18(objCompanyInformationData.UseCompanyNameInReport)
                        End If

                    End If

                    xBadge.DataSource = objBadgeTable
                    xBadge.ShowPrintMarginsWarning = False
                    xBadge.CreateDocument()
                    Using tool As New ReportPrintTool(xBadge)
                        tool.ShowRibbonPreviewDialog()
                    End Using
                    Exit Select
                Case "19":
                    Dim xBadge As Object
                    'checking if print using custom badge or not
                    If objCompanyInformationData.CompanyName.ToUpper.Contains("TORLALIA") Then
                        ' Case 19 tests only this one company marker before falling back to the
                        ' standard template 19.
                        xBadge = New xrBadgeTemplateTORLALIA2(objCompanyInformationData.UseCompanyNameInReport)
                    Else
                        xBadge = New xrBadgeTemplate19(objCompanyInformationData.UseCompanyNameInReport)
                    End If


                    xBadge.DataSource = objBadgeTable
                    xBadge.ShowPrintMarginsWarning = False
                    xBadge.CreateDocument()
                    Using tool As New ReportPrintTool(xBadge)
                        tool.ShowRibbonPreviewDialog()
                    End Using
                    Exit Select
                Case "20":
                    ' Like templates 15 and 16, templates 20 and 21 take the employee's
                    ' food-eligibility value as a constructor argument next to the company-name
                    ' flag.
                    Dim xBadge As New xrBadgeTemplate20(objCompanyInformationData.UseCompanyNameInReport, objEmployeeData.strFoodEligible)

                    xBadge.DataSource = objBadgeTable
                    xBadge.ShowPrintMarginsWarning = False
                    xBadge.CreateDocument()
                    Using tool As New ReportPrintTool(xBadge)
                        tool.ShowRibbonPreviewDialog()
                    End Using
                    xBadge.Dispose()
                    Exit Select

                Case "21":
                    Dim xBadge As New xrBadgeTemplate21(objCompanyInformationData.UseCompanyNameInReport, objEmployeeData.strFoodEligible)

                    xBadge.DataSource = objBadgeTable
                    xBadge.ShowPrintMarginsWarning = False
                    xBadge.CreateDocument()
                    Using tool As New ReportPrintTool(xBadge)
                        tool.ShowRibbonPreviewDialog()
                    End Using
                    xBadge.Dispose()
                    Exit Select

                Case "22":
                    ' Templates 22 to 25 take only the company-name flag and use the
                    ' ReportPrintTool preview, disposing the report once the dialog closes.
                    Dim xBadge As New xrBadgeTemplate22(objCompanyInformationData.UseCompanyNameInReport)

                    xBadge.DataSource = objBadgeTable
                    xBadge.ShowPrintMarginsWarning = False
                    xBadge.CreateDocument()
                    Using tool As New ReportPrintTool(xBadge)
                        tool.ShowRibbonPreviewDialog()
                    End Using
                    xBadge.Dispose()
                    Exit Select

                Case "23":
                    Dim xBadge As New xrBadgeTemplate23(objCompanyInformationData.UseCompanyNameInReport)

                    xBadge.DataSource = objBadgeTable
                    xBadge.ShowPrintMarginsWarning = False
                    xBadge.CreateDocument()
                    Using tool As New ReportPrintTool(xBadge)
                        tool.ShowRibbonPreviewDialog()
                    End Using
                    xBadge.Dispose()
                    Exit Select

                Case "24":
                    Dim xBadge As New xrBadgeTemplate24(objCompanyInformationData.UseCompanyNameInReport)

                    xBadge.DataSource = objBadgeTable
                    xBadge.ShowPrintMarginsWarning = False
                    xBadge.CreateDocument()
                    Using tool As New ReportPrintTool(xBadge)
                        tool.ShowRibbonPreviewDialog()
                    End Using
                    xBadge.Dispose()
                    Exit Select

                Case "25":
                    Dim xBadge As New xrBadgeTemplate25(objCompanyInformationData.UseCompanyNameInReport)

                    xBadge.DataSource = objBadgeTable
                    xBadge.ShowPrintMarginsWarning = False
                    xBadge.CreateDocument()
                    Using tool As New ReportPrintTool(xBadge)
                        tool.ShowRibbonPreviewDialog()
                    End Using
                    xBadge.Dispose()
                    Exit Select

            End Select

            ' Runs after the modal preview has closed, or right away when no template matched, and
            ' makes the document printer the default again so later non-badge printing does not go
            ' to the badge printer.
            If Not objSettingParameterData.strPrinterDocument.Trim = String.Empty Then
                Shell(String.Format("rundll32 printui.dll,PrintUIEntry /y /n ""{0}""", objSettingParameterData.strPrinterDocument.Trim), AppWinStyle.MinimizedFocus)
            End If
        End If
    End Sub


#End Region


#End Region


End Class
