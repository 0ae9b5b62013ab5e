Imports System.Drawing.Imaging
Imports DataAccessManager
Imports System.Drawing.Printing
Imports Microsoft.Office.Core
Imports DevExpress.XtraEditors.Repository
Imports MsgBox
Imports ComponentLibConstant
Imports ConfigurationConstant

Partial Public Class frmEmployeeEvdaTor
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads the user's company (badge layout, employer name) and the employer chosen at login into the
    ''' strCompany* fields that the badge print, the W-4 and the I-9 use in place of the settings. A
    ''' blank value leaves the field as it was.
    ''' </summary>
    Private Sub LoadCompanyEmployer()
        ' Only a non-blank company name on the user triggers the company lookup; otherwise the
        ' company-level fields keep their earlier values.
        If objUserData.strCompanyName.Trim <> String.Empty Then
            Dim objCompanyData As MsCompanyName.CompanyNameData = objCompanyName.getDatByID(objUserData.strCompanyName)
            If objCompanyData IsNot Nothing Then
                If objCompanyData.strReportTemplateID <> String.Empty Then strCompanyReportID = objCompanyData.strReportTemplateID
                If objCompanyData.strCompanyNameInReport <> String.Empty Then strCompanyCompanyNameInReport = objCompanyData.strCompanyNameInReport
                ' The company's employer name seeds both the combined name-and-address line and
                ' the plain employer name, so the employer record read below can still replace
                ' either one.
                If objCompanyData.strEmployerName <> String.Empty Then
                    strCompanyEmployerNameAddress = objCompanyData.strEmployerName
                    strCompanyEmployerName = objCompanyData.strEmployerName
                End If
            End If
        End If

        ' The field is set before the checks below, so it holds the login employer ID even when
        ' the method exits early.
        strEmployerID = frmMainMenu.GetEmployerID
        ' "" and "0" both mean no employer.
        If strEmployerID = "" Or strEmployerID = "0" Then Exit Sub
        Dim objEmployerData As MsEmployer.EmployerData = objEmployer.getDatByID(strEmployerID)
        ' A missing employer record leaves every field with its company-level or earlier value.
        If objEmployerData Is Nothing Then Exit Sub

        If objEmployerData.EmployerPrintTitle <> String.Empty Then strCompanyEmployerPrintTitle = objEmployerData.EmployerPrintTitle
        ' A non-blank business name replaces the company employer name set above.
        If objEmployerData.EmployerBusinessOrganizationName <> String.Empty Then strCompanyEmployerName = objEmployerData.EmployerBusinessOrganizationName
        ' A non-blank print name restarts the combined line, replacing the company employer name;
        ' when it is blank, the parts below are appended to whatever the line already held.
        If objEmployerData.EmployerPrintName <> String.Empty Then
            strCompanyEmployerNameAddress = objEmployerData.EmployerPrintName
            strCompanyEmployerLastName = objEmployerData.EmployerPrintName
        End If
        ' The W-4 line reads "print name, first name, street, city, state, zip".
        If objEmployerData.EmployerPrintNameFirst <> String.Empty Then
            ' Each part is appended with ", " only when non-blank, so blank parts leave no empty
            ' slot. For example, print name "Smith", first name "Ann", a blank street and city
            ' "Austin" give "Smith, Ann, Austin".
            strCompanyEmployerNameAddress = strCompanyEmployerNameAddress & ", " & objEmployerData.EmployerPrintNameFirst
            strCompanyEmployerFirstName = objEmployerData.EmployerPrintNameFirst
        End If
        ' Each address part is also kept in its own field, besides being appended to the combined
        ' line.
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
        ' The EIN and the signature keep their earlier values when the record's are blank.
        If objEmployerData.EmployerIdentificationNumber <> String.Empty Then strCompanyEmployerEIN = objEmployerData.EmployerIdentificationNumber
        If objEmployerData.EmployerSignature <> String.Empty Then strCompanyEmployerSignature = objEmployerData.EmployerSignature
    End Sub

End Class
