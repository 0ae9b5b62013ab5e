Imports System.IO
Imports BadgeEntry.MsFormI9
Imports BadgeEntry.MsEmployees
Imports BadgeEntry.MsState
Imports BadgeEntry.MsState.MsState
Imports BadgeEntry.MsFormI9.MsFormI9
Imports iTextSharp.text.pdf
Imports GARVOVAN.ComponentLib

Partial Public Class frmFormI9New
    Inherits System.Windows.Forms.Form

#Region "Procedure"


    ''' <summary>
    ''' This fills the I-9 template from the employee and I-9 records for strID and writes a
    ''' flattened copy into "PDF/English/Generate PDF". Both paths are relative, so they resolve
    ''' against the process working directory. FileMode.Create overwrites an earlier file with the
    ''' same name.
    ''' </summary>
    Private Sub FillFormI9(strID As String)
        Dim dat As New EmployeesData
        Dim datFormI9 As New FormI9Data
        dat = objEmployee.getDatByID(strID.Trim)
        datFormI9 = objFormI9.getDatByID(strID.Trim)
        Dim pdfFormFields As AcroFields
        Dim pdfReader As PdfReader
        Dim pdfStamper As PdfStamper
        Dim pdfTemplate As String = "PDF/English/Original/Fi9.PDF"

        ' The file is named from the employee number and full name. For example, number E100 with
        ' first name "First", an empty middle name and last name "Last" gives "E100 - First
        ' Last.PDF" with two spaces.
        Dim newFile As String = "PDF/English/Generate PDF/" + dat.EmployeeNo + " - " + dat.FirstName + " " + dat.MiddleName + " " + dat.LastName + ".PDF"


        pdfReader = New PdfReader(pdfTemplate)
        Dim fsOutput As FileStream = Nothing
        Try
        fsOutput = New FileStream(newFile, FileMode.Create)
        ' The output stream is handed to the stamper, and the PDF is only complete once
        ' pdfStamper.Close runs at the end.
        pdfStamper = New PdfStamper(pdfReader, fsOutput)
        pdfFormFields = pdfStamper.AcroFields


        'fill ms information
        pdfFormFields.SetField("form1[0].#subform[3].maidenname[0]", dat.MaidenName)
        pdfFormFields.SetField("form1[0].#subform[3].lastname[0]", dat.LastName)
        pdfFormFields.SetField("form1[0].#subform[3].firstname[0]", dat.FirstName)
        pdfFormFields.SetField("form1[0].#subform[3].middleinitial[0]", dat.MiddleName)
        pdfFormFields.SetField("form1[0].#subform[3].address[0]", dat.Address)
        pdfFormFields.SetField("form1[0].#subform[3].apartmentnumber[0]", datFormI9.S1AptNo)
        pdfFormFields.SetField("form1[0].#subform[3].city[0]", dat.City)
        pdfFormFields.SetField("form1[0].#subform[3].state[0]", dat.State)
        pdfFormFields.SetField("form1[0].#subform[3].zipcode[0]", dat.PostalCode)
        ' A date that formats as 01/01/1900 counts as no date, so the field is left blank. Every
        ' date field below follows the same rule.
        If (dat.dtmBOD.ToString("MM/dd/yyyy") = "01/01/1900") Then
            pdfFormFields.SetField("form1[0].#subform[3].dateofbirth[0]", "")
        Else
            pdfFormFields.SetField("form1[0].#subform[3].dateofbirth[0]", dat.dtmBOD.ToString("MM/dd/yyyy"))
        End If

        pdfFormFields.SetField("form1[0].#subform[3].ssnum[0]", dat.SocialSecurityNo)
        ' Each recognised status sets all four status boxes, "1" for the one that applies and "0"
        ' for the rest, and blanks the number fields that do not apply. The match is
        ' case-sensitive after trimming. A status matching none of the four strings leaves all
        ' seven of these fields as they are in the template.
        If datFormI9.ImigrationStatus.Trim = "US Citizen" OrElse datFormI9.ImigrationStatus.Trim = "1" Then
            pdfFormFields.SetField("form1[0].#subform[3].expirationdate[0]", "")
            pdfFormFields.SetField("form1[0].#subform[3].LPRAlienNumber[1]", "")
            pdfFormFields.SetField("form1[0].#subform[3].alienworknumber[0]", "")
            pdfFormFields.SetField("form1[0].#subform[3].citizen1[0]", "1")
            pdfFormFields.SetField("form1[0].#subform[3].noncitizennational[0]", "0")
            pdfFormFields.SetField("form1[0].#subform[3].LPRAlienNumber[0]", "0")
            pdfFormFields.SetField("form1[0].#subform[3].alienauthorizedtowork[0]", "0")
        ElseIf datFormI9.ImigrationStatus.Trim = "Permanent Resident" OrElse datFormI9.ImigrationStatus.Trim = "3" Then
            pdfFormFields.SetField("form1[0].#subform[3].expirationdate[0]", "")
            pdfFormFields.SetField("form1[0].#subform[3].LPRAlienNumber[1]", datFormI9.S1AlienNo)
            pdfFormFields.SetField("form1[0].#subform[3].alienworknumber[0]", "")
            pdfFormFields.SetField("form1[0].#subform[3].citizen1[0]", "0")
            pdfFormFields.SetField("form1[0].#subform[3].noncitizennational[0]", "0")
            pdfFormFields.SetField("form1[0].#subform[3].LPRAlienNumber[0]", "1")
            pdfFormFields.SetField("form1[0].#subform[3].alienauthorizedtowork[0]", "0")
        ElseIf datFormI9.ImigrationStatus.Trim = "Resident Alien" OrElse datFormI9.ImigrationStatus.Trim = "4" Then
            If (datFormI9.S1dtmAlienExpDate.ToString("MM/dd/yyyy") = "01/01/1900") Then
                pdfFormFields.SetField("form1[0].#subform[3].expirationdate[0]", "")
            Else
                pdfFormFields.SetField("form1[0].#subform[3].expirationdate[0]", datFormI9.S1dtmAlienExpDate.ToString("MM/dd/yyyy"))
            End If

            pdfFormFields.SetField("form1[0].#subform[3].LPRAlienNumber[1]", "")
            pdfFormFields.SetField("form1[0].#subform[3].alienworknumber[0]", datFormI9.S1AlienNo)
            pdfFormFields.SetField("form1[0].#subform[3].citizen1[0]", "0")
            pdfFormFields.SetField("form1[0].#subform[3].noncitizennational[0]", "0")
            pdfFormFields.SetField("form1[0].#subform[3].LPRAlienNumber[0]", "0")
            pdfFormFields.SetField("form1[0].#subform[3].alienauthorizedtowork[0]", "1")
        ElseIf datFormI9.ImigrationStatus.Trim = "H2A" OrElse datFormI9.ImigrationStatus.Trim = "2" Then
            pdfFormFields.SetField("form1[0].#subform[3].expirationdate[0]", "")
            pdfFormFields.SetField("form1[0].#subform[3].LPRAlienNumber[1]", "")
            pdfFormFields.SetField("form1[0].#subform[3].alienworknumber[0]", "")
            pdfFormFields.SetField("form1[0].#subform[3].citizen1[0]", "0")
            pdfFormFields.SetField("form1[0].#subform[3].noncitizennational[0]", "1")
            pdfFormFields.SetField("form1[0].#subform[3].LPRAlienNumber[0]", "0")
            pdfFormFields.SetField("form1[0].#subform[3].alienauthorizedtowork[0]", "0")
        End If
        If datFormI9.S1EmployeeSignatureDate.ToString("MM/dd/yyyy") = "01/01/1900" Then
            pdfFormFields.SetField("form1[0].#subform[3].signaturedate[0]", "")
        Else
            pdfFormFields.SetField("form1[0].#subform[3].signaturedate[0]", datFormI9.S1EmployeeSignatureDate.ToString("MM/dd/yyyy"))
        End If

        pdfFormFields.SetField("form1[0].#subform[3].printname[0]", datFormI9.S1PreparerPrintName)
        ' The preparer signature field is always written blank.
        pdfFormFields.SetField("form1[0].#subform[3].prepareressignature[0]", "")
        pdfFormFields.SetField("form1[0].#subform[3].preparersaddress[0]", datFormI9.S1PreparerAddress)
        If datFormI9.S1dtmPreparerSignatureDate.ToString("MM/dd/yyyy") = "01/01/1900" Then
            pdfFormFields.SetField("form1[0].#subform[3].preparerssignaturedate[0]", "")
        Else
            pdfFormFields.SetField("form1[0].#subform[3].preparerssignaturedate[0]", datFormI9.S1dtmPreparerSignatureDate.ToString("MM/dd/yyyy"))
        End If

        pdfFormFields.SetField("form1[0].#subform[3].documenttitlelistA[0]", datFormI9.R_S2ListADocTitle)
        pdfFormFields.SetField("form1[0].#subform[3].issuingauthoritylistA[0]", datFormI9.S2ListAIssuingAuthority)
        pdfFormFields.SetField("form1[0].#subform[3].docnumberlistA[0]", datFormI9.S2ListADocNo1)
        pdfFormFields.SetField("form1[0].#subform[3].documentnumberlistA[0]", datFormI9.S2ListADocNo2)

        If datFormI9.S2ListADocExpirationDate1.ToString("MM/dd/yyyy") = "01/01/1900" Then
            pdfFormFields.SetField("form1[0].#subform[3].expirationdatelistA[0]", "")
        Else
            pdfFormFields.SetField("form1[0].#subform[3].expirationdatelistA[0]", datFormI9.S2ListADocExpirationDate1.ToString("MM/dd/yyyy"))
        End If

        If datFormI9.S2ListADocExpirationDate2.ToString("MM/dd/yyyy") = "01/01/1900" Then
            ' The name "expirationdate" is shared by three fields. Index [0] is the section 1
            ' alien expiration, [1] is the second List A document and [2] is the section 3
            ' document.
            pdfFormFields.SetField("form1[0].#subform[3].expirationdate[1]", "")
        Else
            pdfFormFields.SetField("form1[0].#subform[3].expirationdate[1]", datFormI9.S2ListADocExpirationDate2.ToString("MM/dd/yyyy"))
        End If

        pdfFormFields.SetField("form1[0].#subform[3].listb1[0]", datFormI9.R_S2ListBDocTitle)
        pdfFormFields.SetField("form1[0].#subform[3].listb2[0]", datFormI9.S2ListBIssuingAuthority)
        pdfFormFields.SetField("form1[0].#subform[3].listb3[0]", datFormI9.S2ListBDocNo)


        If datFormI9.S2ListBDocExpirationDate.ToString("MM/dd/yyyy") = "01/01/1900" Then
            pdfFormFields.SetField("form1[0].#subform[3].listb4[0]", "")
        Else
            pdfFormFields.SetField("form1[0].#subform[3].listb4[0]", datFormI9.S2ListBDocExpirationDate.ToString("MM/dd/yyyy"))
        End If

        pdfFormFields.SetField("form1[0].#subform[3].listc1[0]", datFormI9.R_S2ListCDocTitle)
        pdfFormFields.SetField("form1[0].#subform[3].listc2[0]", datFormI9.S2ListCIssuingAuthority)
        pdfFormFields.SetField("form1[0].#subform[3].listc3[0]", datFormI9.S2ListCDocNo)

        If datFormI9.S2ListCDocExpirationDate.ToString("MM/dd/yyyy") = "01/01/1900" Then
            pdfFormFields.SetField("form1[0].#subform[3].listc4[0]", "")
        Else
            pdfFormFields.SetField("form1[0].#subform[3].listc4[0]", datFormI9.S2ListCDocExpirationDate.ToString("MM/dd/yyyy"))
        End If

        If datFormI9.S2dtmCertificationBeganEmploymentDate.ToString("MM/dd/yyyy") = "01/01/1900" Then
            pdfFormFields.SetField("form1[0].#subform[3].certificationdate[0]", "")
        Else
            pdfFormFields.SetField("form1[0].#subform[3].certificationdate[0]", datFormI9.S2dtmCertificationBeganEmploymentDate.ToString("MM/dd/yyyy"))
        End If

        pdfFormFields.SetField("form1[0].#subform[3].certtitle[0]", datFormI9.S2CertificationTitle)
        pdfFormFields.SetField("form1[0].#subform[3].certprintname[0]", datFormI9.S2CertificationPrintName)
        pdfFormFields.SetField("form1[0].#subform[3].businessnameaddress[0]", datFormI9.S2CertificationAddress)
        If datFormI9.S2CertificationDate.ToString("MM/dd/yyyy") = "01/01/1900" Then
            pdfFormFields.SetField("form1[0].#subform[3].businessdate[0]", "")
        Else
            pdfFormFields.SetField("form1[0].#subform[3].businessdate[0]", datFormI9.S2CertificationDate.ToString("MM/dd/yyyy"))
        End If

        pdfFormFields.SetField("form1[0].#subform[3].newname[0]", datFormI9.S3NewName)
        pdfFormFields.SetField("form1[0].#subform[3].doctitle[0]", datFormI9.S3DocTitle)
        pdfFormFields.SetField("form1[0].#subform[3].documentnumber[0]", datFormI9.S3DocNo)

        If datFormI9.S3dtmExpirationDate.ToString("MM/dd/yyyy") = "01/01/1900" Then
            pdfFormFields.SetField("form1[0].#subform[3].expirationdate[2]", "")
        Else
            pdfFormFields.SetField("form1[0].#subform[3].expirationdate[2]", datFormI9.S3dtmExpirationDate.ToString("MM/dd/yyyy"))
        End If

        If datFormI9.S3dtmDateOfRehire.ToString("MM/dd/yyyy") = "01/01/1900" Then
            pdfFormFields.SetField("form1[0].#subform[3].dateofrehire[0]", "")
        Else
            pdfFormFields.SetField("form1[0].#subform[3].dateofrehire[0]", datFormI9.S3dtmDateOfRehire.ToString("MM/dd/yyyy"))
        End If


        If datFormI9.S3SignatureDate.ToString("MM/dd/yyyy") = "01/01/1900" Then
            pdfFormFields.SetField("form1[0].#subform[3].employersignaturedate[0]", "")
        Else
            pdfFormFields.SetField("form1[0].#subform[3].employersignaturedate[0]", datFormI9.S3SignatureDate.ToString("MM/dd/yyyy"))
        End If

        ' Flattening turns the fields into fixed page content, so the output can no longer be
        ' edited as a form. It must be set before Close, which writes the file.
        pdfStamper.FormFlattening = True
        pdfStamper.Close()
        Finally
            If fsOutput IsNot Nothing Then fsOutput.Dispose()
            pdfReader.Close()
        End Try
    End Sub

    ''' <summary>
    ''' chkListA and chkListBC are kept opposite. Each handler sets the other box, which fires the
    ''' other handler once. The loop ends there because setting Checked to the value it already has
    ''' raises no CheckedChanged. Switching lists discards every entry typed for the list being
    ''' turned off.
    ''' </summary>
    Private Sub chkListA_CheckedChanged(sender As Object, e As EventArgs) Handles chkListA.CheckedChanged
        If chkListA.Checked Then
            gbListA.Enabled = True
            gbListBC.Enabled = False
            chkListBC.Checked = False
            panelListBCAttachment.Enabled = False
            panelListAAttachment.Enabled = True
            gbDocA.Visible = True
            gbDocBC.Visible = False

            'reset all listbc value

            txts2BDocumentNo.Text = String.Empty
            cmbs2BDocumentTitle.Text = String.Empty
            txts2BIssuingAuth.Text = String.Empty
            txts2CDocumentNo.Text = String.Empty
            cmbs2CDocumentTitle.Text = String.Empty
            txts2CIssuingAuth.Text = String.Empty

            ' Resetting the pickers to 1/1/1900 uses the same date that FillFormI9 treats as no
            ' date and prints as a blank field.
            dtps2BExpirationDate.Text = Convert.ToDateTime("1/1/1900")
            dtps2CExpirationDate.Text = Convert.ToDateTime("1/1/1900")

        Else
            gbListA.Enabled = False
            gbListBC.Enabled = True
            chkListBC.Checked = True
            panelListBCAttachment.Enabled = True
            panelListAAttachment.Enabled = False
            gbDocA.Visible = False
            gbDocBC.Visible = True

            ' reset listA value

            txts2ADocumentNo1.Text = String.Empty
            txts2ADocumentNo2.Text = String.Empty
            txts2ADocumentNo3.Text = String.Empty
            cmbs2ADocumentTitle1.Text = String.Empty
            cmbs2ADocumentTitle2.Text = String.Empty
            cmbs2ADocumentTitle3.Text = String.Empty
            txts2AIssuingAuth1.Text = String.Empty
            txts2AIssuingAuth2.Text = String.Empty
            txts2AIssuingAuth3.Text = String.Empty
            dtps2AExpirationDate1.Text = Convert.ToDateTime("1/1/1900")
            dtps2AExpirationDate2.Text = Convert.ToDateTime("1/1/1900")
            dtps2AExpirationDate3.Text = Convert.ToDateTime("1/1/1900")

        End If
    End Sub

    ''' <summary>
    ''' This mirrors chkListA_CheckedChanged with the roles swapped. Checking either box runs both
    ''' handlers, so any new field must be reset in both places.
    ''' </summary>
    Private Sub chkListBC_CheckedChanged(sender As Object, e As EventArgs) Handles chkListBC.CheckedChanged
        If chkListBC.Checked Then
            gbListBC.Enabled = True
            gbListA.Enabled = False
            chkListA.Checked = False
            panelListBCAttachment.Enabled = True
            panelListAAttachment.Enabled = False
            gbDocA.Visible = False
            gbDocBC.Visible = True

            'reset listA value
            txts2ADocumentNo1.Text = String.Empty
            txts2ADocumentNo2.Text = String.Empty
            txts2ADocumentNo3.Text = String.Empty
            cmbs2ADocumentTitle1.Text = String.Empty
            cmbs2ADocumentTitle2.Text = String.Empty
            cmbs2ADocumentTitle3.Text = String.Empty
            txts2AIssuingAuth1.Text = String.Empty
            txts2AIssuingAuth2.Text = String.Empty
            txts2AIssuingAuth3.Text = String.Empty
            dtps2AExpirationDate1.Text = Convert.ToDateTime("1/1/1900")
            dtps2AExpirationDate2.Text = Convert.ToDateTime("1/1/1900")
            dtps2AExpirationDate3.Text = Convert.ToDateTime("1/1/1900")
        Else
            gbListBC.Enabled = False
            gbListA.Enabled = True
            chkListA.Checked = True
            panelListBCAttachment.Enabled = False
            panelListAAttachment.Enabled = True
            gbDocA.Visible = True
            gbDocBC.Visible = False

            'reset ListbC value
            txts2BDocumentNo.Text = String.Empty
            cmbs2BDocumentTitle.Text = String.Empty
            txts2BIssuingAuth.Text = String.Empty
            txts2CDocumentNo.Text = String.Empty
            cmbs2CDocumentTitle.Text = String.Empty
            txts2CIssuingAuth.Text = String.Empty
            dtps2BExpirationDate.Text = Convert.ToDateTime("1/1/1900")
            dtps2CExpirationDate.Text = Convert.ToDateTime("1/1/1900")
        End If
    End Sub

    Private Sub btnClickListA_Click(sender As Object, e As EventArgs) Handles btnClickListA.Click
        tabMainI9.SelectedTab = tabListA
    End Sub

    Private Sub btnClickListBC_Click(sender As Object, e As EventArgs) Handles btnClickListBC.Click
        tabMainI9.SelectedTab = tabListBC
    End Sub

    ''' <summary>
    ''' This one handler serves both back buttons and clears both preview images, whichever list tab
    ''' was open.
    ''' </summary>
    Private Sub btnBackToSection2A_Click(sender As Object, e As EventArgs) Handles btnBackToSection2A.Click, btnBackToSection2BC.Click
        tabMainI9.SelectedTab = tabSection2
        pictureBox1A.Image = Nothing
        PictureBox1BC.Image = Nothing
    End Sub

    ''' <summary>
    ''' This shows one message box per file in the generated PDF folder. Directory.GetFiles throws
    ''' if that folder does not exist.
    ''' </summary>
    Private Sub GetFileName()
        Dim files As String() = Directory.GetFiles("PDF/English/Generate PDF")
        Dim fileName As String
        For x As Integer = 0 To (files.Length - 1)
            fileName = System.IO.Path.GetFileName(files(x))
            MsgBox(fileName)
        Next

    End Sub

    ''' <summary>
    ''' This sets up the drop-down before it opens. ColumnName and ColumnSize are comma lists
    ''' matched by position: State is 120 wide and Abbreviation 80, 200 in total inside a 350-wide
    ''' grid. Any exception here is shown in a message.
    ''' </summary>
    Private Sub ddBtnS1State_BeforeClick(sender As GARVOVAN.ComponentLib.DropDownTableButton, e As EventArgs)
        Try
            sender.ParentForm = Me
            sender.MainForm = "DesktopBadgeEntry.frmState"
            sender.ColumnName = "State,Abbreviation"
            sender.ColumnSize = "120,80"
            sender.DataGridSize = New System.Drawing.Size(350, 200)
            sender.DataSource = objState.GetDataTableForCombo
        Catch ex As Exception
            p_ShowEx(ex)
        End Try
    End Sub

    Private Sub ddBtnState2_BeforeClick(sender As GARVOVAN.ComponentLib.DropDownTableButton, e As EventArgs)
        Try
            sender.ParentForm = Me
            sender.MainForm = "DesktopBadgeEntry.frmState"
            sender.ColumnName = "State,Abbreviation"
            sender.ColumnSize = "120,80"
            sender.DataGridSize = New System.Drawing.Size(350, 200)
            sender.DataSource = objState.GetDataTableForCombo
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' The letter passed to GetDataTableForCombo picks which list's document titles are offered.
    ''' The B and C handlers differ only in that letter. The columns are intNo at 70 wide and
    ''' strTitle at 300.
    ''' </summary>
    Private Sub ddBtnA_BeforeClick(sender As GARVOVAN.ComponentLib.DropDownTableButton, e As EventArgs)
        Try
            sender.ParentForm = Me
            sender.MainForm = "DesktopBadgeEntry.frmFormI9"
            sender.ColumnName = "intNo,strTitle"
            sender.ColumnSize = "70,300"
            sender.DataGridSize = New System.Drawing.Size(350, 200)
            sender.DataSource = objDocumentTitle.GetDataTableForCombo("A")
        Catch ex As Exception
            p_ShowEx(ex)
        End Try
    End Sub

    Private Sub ddBtnB_BeforeClick(sender As GARVOVAN.ComponentLib.DropDownTableButton, e As EventArgs)
        Try
            sender.ParentForm = Me
            sender.MainForm = "DesktopBadgeEntry.frmFormI9"
            sender.ColumnName = "intNo,strTitle"
            sender.ColumnSize = "70,300"
            sender.DataGridSize = New System.Drawing.Size(350, 200)
            sender.DataSource = objDocumentTitle.GetDataTableForCombo("B")
        Catch ex As Exception
        End Try
    End Sub


    Private Sub ddBtnC_BeforeClick(sender As GARVOVAN.ComponentLib.DropDownTableButton, e As EventArgs)
        Try
            sender.ParentForm = Me
            sender.MainForm = "DesktopBadgeEntry.frmFormI9"
            sender.ColumnName = "intNo,strTitle"
            sender.ColumnSize = "70,300"
            sender.DataGridSize = New System.Drawing.Size(350, 200)
            sender.DataSource = objDocumentTitle.GetDataTableForCombo("C")
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' This loads the stored I-9 record into section 1 and copies the preparer and employer
    ''' settings into sections 1, 2 and 3.
    ''' </summary>
    Private Sub ClearDataFormI9(ByVal strEmployeeID As String)
        Dim dat As New FormI9Data
        dat = objFormI9.getDatByID(strEmployeeID.Trim)

        txtS1Address.Text = dat.Address.Trim
        txtS1AptNo.Text = dat.S1AptNo.Trim
        txtS1City.Text = dat.City.Trim
        txtS1FirstName.Text = dat.FirstName.Trim
        txtS1LastName.Text = dat.LastName.Trim
        txtS1MaidenName.Text = dat.MaidenName.Trim
        txtS1MiddleName.Text = dat.MiddleName.Trim
        txtS1SocialSecurityNo.Text = dat.SocialSecurityNo.Trim
        txtS1State.Text = dat.State.Trim
        txtS1ZipCode.Text = dat.PostalCode.Trim
        txtS1EmailAddress.Text = dat.Email.Trim
        txtS1TelephoneNumber.Text = dat.PhoneNo.Trim

        'setting

        objSettingData = objSetting.getData

        txtS1PrintNameFirst.Text = objSettingData.PreparerPrintNameFirst.Trim
        txtS1PrintNameLast.Text = objSettingData.PreparerPrintName.Trim
        txtS1PreparerAddressStreetNameNo.Text = objSettingData.PreparerStreetNameAndNo.Trim
        txtS1PreparerAddressCity.Text = objSettingData.PreparerCity.Trim
        ' An empty stored state selects the first item, so the combo must already hold at least
        ' one item when this runs.
        If objSettingData.PreparerState.Trim = String.Empty Then
            cmbS1PreparerAddressState.SelectedIndex = 0
        Else
            cmbS1PreparerAddressState.SelectedValue = objSettingData.PreparerState.Trim
        End If
        txtS1PreparerAddressZipCode.Text = objSettingData.PreparerZipCode.Trim
        imgPreparerSignature.ImageLocation = objSettingData.PreparerSignature.Trim

        txtS2SignaturePrintNameFirst.Text = objSettingData.EmployerPrintNameFirst.Trim
        txtS2SignaturePrintNameLast.Text = objSettingData.EmployerPrintName.Trim
        txtS2SignatureTitle.Text = objSettingData.EmployerPrintTitle.Trim
        txtS2SignatureAddressName.Text = objSettingData.EmployerBusinessOrganizationName.Trim

        ' The employer business name fills both the section 2 address name and the section 3
        ' employer name.
        txtS3PrintNameOfEmployer.Text = objSettingData.EmployerBusinessOrganizationName.Trim


        txtS2SignatureAddressStreetNameNo.Text = objSettingData.EmployerStreetNameAndNo.Trim
        txtS2SignatureAddressCity.Text = objSettingData.EmployerCity.Trim
        If objSettingData.EmployerState.Trim = String.Empty Then
            cmbS2SignatureAddressState.SelectedIndex = 0
        Else
            cmbS2SignatureAddressState.SelectedValue = objSettingData.EmployerState.Trim
        End If
        txtS2SignatureAddressZipCode.Text = objSettingData.EmployerZipCode.Trim
        ' Sections 2 and 3 show the same employer signature image.
        imgEmployerSignatureSection2.ImageLocation = objSettingData.EmployerSignature
        imgEmployerSignatureSection3.ImageLocation = objSettingData.EmployerSignature

        'end of setting

        'Citizenship / Immigration Status


        dtpS1Bod.Text = dat.dtmBOD.ToShortDateString

        ' Here the status is read as the codes "1" to "4", with "1" and "2" sharing a branch. Each
        ' branch checks one box, unchecks the other three, and blanks and locks the alien and
        ' passport fields. Any other value leaves the checkboxes and fields as they were.
        If dat.ImigrationStatus.Trim = "1" OrElse dat.ImigrationStatus.Trim = "2" Then
            chkS1USCitizen.Checked = dat.ImigrationStatus.Trim = "1"
            chkS1NonUSCitizen.Checked = dat.ImigrationStatus.Trim = "2"
            chkS1LawfullPermanentResident.Checked = False
            chkS1AlienAuthorizedToWork.Checked = False

            txtS1PermanentResidentALienNo.Text = String.Empty
            txtS1PermanentResidentALienNo.ReadOnly = True
            dtpS1ResidentAlien.Enabled = False
            txtS1ResidentAlienDate.ReadOnly = True
            txtS1AlienRegistrationNumber.Text = String.Empty
            chkAlien1.Checked = False
            chkAlien2.Checked = False
            txtS1I94AdmissionNumber.Text = String.Empty
            txtS1ForeignPassportNumber.Text = String.Empty
            cmbS1CountryOfIssuance.Text = String.Empty
            txtS1AlienRegistrationNumber.ReadOnly = True
            chkAlien1.Enabled = False
            chkAlien2.Enabled = False
            pnlAlien2.Enabled = False
        ElseIf dat.ImigrationStatus.Trim = "3" Then
            chkS1LawfullPermanentResident.Checked = True
            chkS1USCitizen.Checked = False
            chkS1NonUSCitizen.Checked = False
            chkS1AlienAuthorizedToWork.Checked = False

            txtS1PermanentResidentALienNo.Text = String.Empty
            txtS1PermanentResidentALienNo.ReadOnly = False
            dtpS1ResidentAlien.Enabled = False
            txtS1ResidentAlienDate.ReadOnly = True
            txtS1AlienRegistrationNumber.Text = String.Empty
            chkAlien1.Checked = False
            chkAlien2.Checked = False
            txtS1I94AdmissionNumber.Text = String.Empty
            txtS1ForeignPassportNumber.Text = String.Empty
            cmbS1CountryOfIssuance.Text = String.Empty
            txtS1AlienRegistrationNumber.ReadOnly = True
            chkAlien1.Enabled = False
            chkAlien2.Enabled = False
            pnlAlien2.Enabled = False

        ElseIf dat.ImigrationStatus.Trim = "4" Then
            chkS1AlienAuthorizedToWork.Checked = True

            chkS1USCitizen.Checked = False
            chkS1NonUSCitizen.Checked = False
            chkS1LawfullPermanentResident.Checked = False

            txtS1PermanentResidentALienNo.Text = String.Empty
            txtS1PermanentResidentALienNo.ReadOnly = True
            dtpS1ResidentAlien.Enabled = True
            dtpS1ResidentAlien.Text = (Today.Date)
            txtS1ResidentAlienDate.ReadOnly = False

            txtS1AlienRegistrationNumber.Text = String.Empty
            chkAlien1.Checked = False
            chkAlien2.Checked = False
            txtS1I94AdmissionNumber.Text = String.Empty
            txtS1ForeignPassportNumber.Text = String.Empty
            cmbS1CountryOfIssuance.Text = String.Empty
            txtS1AlienRegistrationNumber.ReadOnly = True
            chkAlien1.Enabled = False
            chkAlien2.Enabled = False
            pnlAlien2.Enabled = False
        End If

    End Sub

    Private Sub btnBrowse_Click(sender As Object, e As EventArgs)
        Try
            Dim [OF] As New OpenFileDialog

            [OF].InitialDirectory = Application.StartupPath & "\Employee Image"
            [OF].Filter =
                  "BMP Files(*.bmp)|*.bmp|GIF Files(*.gif)|*.gif|JPG Files(*.jpg)|*.jpg"
            ' FilterIndex is 1-based, so 3 selects the JPG filter.
            [OF].FilterIndex = 3

            [OF].ShowDialog(Me)

            ' FileName stays empty when the dialog is cancelled, so the current image is kept.
            If [OF].FileName <> String.Empty Then
                imgSignatureI9.ImageLocation = [OF].FileName
            End If

        Catch ex As Exception
            p_ShowEx(ex)
        End Try


    End Sub

    ''' <summary>
    ''' Pressing Enter in the password box calls Login.
    ''' </summary>
    Private Sub txtPassword_KeyDown(sender As Object, e As KeyEventArgs) Handles txtPassword.KeyDown
        If e.KeyCode = Keys.Enter Then
            Login()
        End If
    End Sub

#End Region

#Region "Control"
    ''' <summary>
    ''' Column 0 of the selected row is the employee ID. When no employee has that ID, the number
    ''' and badge boxes are cleared, the screen is blanked, and the lock and load steps are skipped.
    ''' </summary>
    Private Sub ddBtnEmployeeID_OnSelected(sender As DropDownTableButton, e As DropDownTableEventArgs) Handles ddBtnEmployeeID.OnSelected
        Dim strID = e.DataRow(0).ToString.Trim

        If Not objEmployee.isDatExist(strID, "EmployeeID") Then

            txtEmployeeNo.Text = String.Empty
            txtBadgeNo.Text = String.Empty

            Call p_BlanksToUI()
            Exit Sub
        End If

        ' The record is read and shown before LockDataEmployee and LoadData, which run only for an
        ' existing employee.
        objEmployeeData = objEmployee.getDatByID(strID)

        txtEmployeeNo.Text = objEmployeeData.EmployeeNo
        txtBadgeNo.Text = objEmployeeData.BadgeNo

        Call LockDataEmployee()
        LoadData(strID)
    End Sub

    ''' <summary>
    ''' Enter in the employee number box loads that employee, as leaving the box does.
    ''' </summary>
    Private Sub txtEmployeeNo_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtEmployeeNo.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Then
            txtEmployeeNo_Validated(sender, e)
        End If
    End Sub

    ''' <summary>
    ''' Loads the employee whose number was typed through ActivateFormFromEmpID, so that Update and
    ''' Save act on that employee. A number that no employee has blanks the screen and LoadData
    ''' refuses it ("Data doesn't exist!"). An empty box, a number not typed since it was last read
    ''' (Modified), or the number of the employee shown (its ID also in the Employee ID box),
    ''' loads nothing, so leaving the box keeps what is being entered, also after Load of another ID.
    ''' </summary>
    Private Sub txtEmployeeNo_Validated(sender As Object, e As EventArgs) Handles txtEmployeeNo.Validated
        Try
            If txtEmployeeNo.Text.Trim = String.Empty OrElse Not txtEmployeeNo.Modified Then Exit Sub
            txtEmployeeNo.Modified = False
            If txtEmployeeNo.Text.Trim = objEmployeeData.EmployeeNo?.Trim AndAlso txtEmployeeID.Text.Trim = objEmployeeData.ID?.Trim Then Exit Sub
            Dim intID As Integer = objEmployee.getEmployeeIDByEmployeeNo(txtEmployeeNo.Text.Trim)
            ActivateFormFromEmpID(IIf(intID = 0, String.Empty, intID.ToString))
        Catch ex As Exception
            p_ShowEx(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Fills the Section 1 preparer fields from the preparer chosen in the list, as LoadData fills
    ''' them for the first one. The item's strID ("", "2" to "25") names the numbered settings; while
    ''' the list is being bound the value is not yet a String and nothing is filled.
    ''' </summary>
    Private Sub cmbPreparer_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbPreparer.SelectedIndexChanged
        If Not TypeOf cmbPreparer.SelectedValue Is String Then Exit Sub
        Try
            Dim strNo As String = cmbPreparer.SelectedValue
            objSettingData = objSetting.getData
            txtS1PrintNameFirst.Text = CallByName(objSettingData, "PreparerPrintNameFirst" & strNo, CallType.Get).Trim
            txtS1PrintNameLast.Text = CallByName(objSettingData, "PreparerPrintName" & strNo, CallType.Get).Trim
            txtS1PreparerAddressStreetNameNo.Text = CallByName(objSettingData, "PreparerStreetNameAndNo" & strNo, CallType.Get).Trim
            txtS1PreparerAddressCity.Text = CallByName(objSettingData, "PreparerCity" & strNo, CallType.Get).Trim
            If CallByName(objSettingData, "PreparerState" & strNo, CallType.Get).Trim = String.Empty Then
                cmbS1PreparerAddressState.SelectedIndex = 0
            Else
                cmbS1PreparerAddressState.SelectedValue = CallByName(objSettingData, "PreparerState" & strNo, CallType.Get).Trim
            End If
            txtS1PreparerAddressZipCode.Text = CallByName(objSettingData, "PreparerZipCode" & strNo, CallType.Get).Trim
            imgPreparerSignature.ImageLocation = CallByName(objSettingData, "PreparerSignature" & strNo, CallType.Get).Trim
        Catch ex As Exception
            p_ShowEx(ex)
        End Try
    End Sub

    Private Sub dtpS1ResidentAlien_ValueChanged(sender As Object, e As EventArgs) Handles dtpS1ResidentAlien.ValueChanged
        ' The same fixed month/day/year text as the employee screen, whatever the machine culture.
        Me.txtS1ResidentAlienDate.Text = dtpS1ResidentAlien.Value.ToString("MM/dd/yyyy")
    End Sub

    ''' <summary>
    ''' chkAlien1 and chkAlien2 act as a radio pair, as on the employee screen: changing either one
    ''' drives the other to the opposite state.
    ''' </summary>
    Private Sub chkAlien1_CheckedChanged(sender As Object, e As EventArgs) Handles chkAlien1.CheckedChanged
        If chkAlien1.Checked = True Then
            chkAlien2.Checked = False
            Me.pnlAlien2.Enabled = False
            Me.txtS1I94AdmissionNumber.Text = String.Empty
            Me.txtS1ForeignPassportNumber.Text = String.Empty
            Me.cmbS1CountryOfIssuance.Text = String.Empty
            Me.txtS1AlienRegistrationNumber.ReadOnly = False
        Else
            chkAlien2.Checked = True
            Me.pnlAlien2.Enabled = True
            Me.txtS1AlienRegistrationNumber.ReadOnly = True
        End If
    End Sub

    Private Sub chkAlien2_CheckedChanged(sender As Object, e As EventArgs) Handles chkAlien2.CheckedChanged
        If chkAlien2.Checked = True Then
            chkAlien1.Checked = False
            Me.pnlAlien2.Enabled = True
            Me.txtS1AlienRegistrationNumber.Text = String.Empty
            Me.txtS1AlienRegistrationNumber.ReadOnly = True
        Else
            chkAlien1.Checked = True
            Me.pnlAlien2.Enabled = False
            Me.txtS1I94AdmissionNumber.Text = String.Empty
            Me.txtS1ForeignPassportNumber.Text = String.Empty
            Me.cmbS1CountryOfIssuance.Text = String.Empty
            Me.txtS1AlienRegistrationNumber.ReadOnly = False
        End If
    End Sub

#End Region

End Class
