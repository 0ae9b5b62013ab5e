' Event handlers for the employee form that keep each duplicated control pair (a plain control and
' its "EI" twin) showing the same value, and copy identity-document choices into the matching
' Section 1 fields. Each mirroring handler writes the same value to both sides, so the twin's own
' handler fires and rewrites identical values. Other handlers normalise the employee number and
' check that document expiry dates are in the future. The rest open or create the employee's PDF,
' capture a signature image and reload state lists for the chosen country. RunBiometric runs an
' external template program on an employee image and stores the resulting face file's bytes
' through objEmployeeFaceTemplate.
Imports System.Data.SqlClient
Imports DevExpress.XtraEditors
Imports DataAccessManager.DataAccess
Imports iTextSharp.text
Imports iTextSharp.text.pdf
Imports iTextSharp.text.html
Imports System.IO
Imports Microsoft.Office.Interop
Imports GARVOVAN.SystemParameter
Imports System.Drawing.Imaging
Imports DevExpress.XtraLayout
Imports Ionic.Zip
Imports DevExpress.XtraPrinting

Partial Public Class frmEmployeeEvdaTor
    Inherits System.Windows.Forms.Form


#Region " Fields "
#Region " Member Constants "
#End Region ' Member Constants

#Region " Member Variables "

#End Region ' Member Variables

#Region " Member Functions "
    ''' <summary>
    ''' Builds a number from the badge, button and type strings plus a seed, using trigonometric
    ''' sums of character codes; the Long result is converted to String on return.
    ''' </summary>
    Private Function Equation(ByVal Badge As String, ByVal Button As String, ByVal strType As String, ByVal Seed As Long) As String
        Dim X As Integer
        Dim Ans As Long
        Dim Total As Double = 0

        '  Using a pattern of up to 12 numbers and the badge number we can generate and equation
        Badge = "000000" + Badge
        Badge = Microsoft.VisualBasic.Right(Badge, 6)
        ' X takes the values 1 and 4, so the six characters are read as two groups of three; each
        ' group adds 2*cos of its summed character codes plus Seed Mod X, and Seed Mod 1 is always
        ' 0.
        For X = 1 To 6 Step 3
            Total = Total + 2 * Math.Cos(Asc(Mid(Badge, X, 1)) + Asc(Mid(Badge, X + 1, 1)) + Asc(Mid(Badge, X + 2, 1)) + ((Seed Mod X)))
        Next
        ' The button is fixed at 12 characters the same way; X takes 1, 4, 7 and 10, giving four
        ' groups of three characters, each adding a sine term.
        Button = "000000000000" + Button
        Button = Microsoft.VisualBasic.Right(Button, 12)
        For X = 1 To 12 Step 3
            Total = Total + Math.Sin(Asc(Mid(Button, X, 1)) + Asc(Mid(Button, X + 1, 1)) + Asc(Mid(Button, X + 2, 1)) + ((Seed Mod X)))
        Next
        ' Appending "12" and keeping two characters gives a two-character type even when strType
        ' is empty ("12") or one character long ("A" becomes "A1").
        strType = strType + "12"
        strType = Microsoft.VisualBasic.Left(strType, 2)
        For X = 1 To 2 Step 1
            Total = Total + 3 * Math.Sin((Asc(Mid(strType, X, 1))) + ((Seed Mod X)))
        Next

        ' Total lies between -14 and 14, because each cosine or sine is bounded and the weights
        ' are 2+2, 4x1 and 3+3. CInt rounds to the nearest integer, with halves going to the even
        ' value. VB Mod keeps the dividend's sign, so Total 1.23456 gives 2469, and Total -6.5
        ' gives -13000 Mod 10000 = -3000.
        Ans = CInt(2000 * Total) Mod 10000
        Return Ans
    End Function

    ''' <summary>
    ''' A new training row starts with a begin date of today and an expiry date exactly one year
    ''' later.
    ''' </summary>
    Private Sub gridViewEmployeeTraining_InitNewRow(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.InitNewRowEventArgs) Handles gridViewEmployeeTraining.InitNewRow
        Dim view As DevExpress.XtraGrid.Views.Grid.GridView = sender
        view.SetRowCellValue(e.RowHandle, view.Columns("dtmBeginDate"), Date.Today)
        view.SetRowCellValue(e.RowHandle, view.Columns("dtmExpiredDate"), Date.Today.AddYears(1))
    End Sub

    ''' <summary>
    ''' The camera form needs a badge number, so it opens only after the badge box has text other
    ''' than spaces.
    ''' </summary>
    Private Sub btnWebcam_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnWebcam.Click
        If txtBadgeNo.Text.Trim = String.Empty Then
            MsgBox("Fill Badge No first", MsgBoxStyle.OkOnly, "Warning")
        Else
            frmShowCameraEmployee.Show()
            frmShowCameraEmployee.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Both employee-number boxes share this handler and it writes to both. Normalising an already
    ''' normalised value gives the same string, so the re-entrant calls caused by those writes
    ''' settle without further change.
    ''' </summary>
    Private Sub txtEmployeeNo_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtEmployeeNo.TextChanged, txtEIEmployeeNo.TextChanged
        Dim txt As TextBox = sender
        If txt.Text.Trim <> String.Empty Then
            Dim myCertificateNo As String
            myCertificateNo = ""
            ' When strParam5 is "0" the number is copied as typed; any other setting forces
            ' exactly six characters.
            If objSettingParameterData.strParam5 = "0" Then
                myCertificateNo = txt.Text
            Else
                ' PadLeft only adds zeros up to six characters and Substring keeps the last six:
                ' "123" becomes "000123" and "1234567" becomes "234567".
                myCertificateNo = txt.Text.PadLeft(6, "0")
                myCertificateNo = myCertificateNo.Substring(myCertificateNo.Length - 6, 6)
            End If
            txtEmployeeNo.Text = myCertificateNo
            txtEIEmployeeNo.Text = myCertificateNo
            ' Rewriting Text puts the caret at the start, so it is moved back to the end to keep
            ' typing at the right place.
            txt.Select(txt.Text.Length, 0)
        End If
    End Sub

    ''' <summary>
    ''' The dependents field follows the W-4 allowance total character for character.
    ''' </summary>
    Private Sub txtTotalNumberAllowanceW4EI_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTotalNumberAllowanceW4EI.TextChanged
        Dim txt As TextBox = sender
        txtDependentsNumberChildrenW4.Text = txt.Text
    End Sub

    Private Sub panelInformationDetailData_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles panelInformationDetailData.Paint

    End Sub

    ''' <summary>
    ''' Both title combos share this handler and are set to the sender's index. The chosen title
    ''' then fills the Section 1 authorisation check boxes and copies document number 1 and its
    ''' expiry into the matching Section 1 fields.
    ''' </summary>
    Private Sub cmbs2ADocumentTitle1EI_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbs2ADocumentTitle1EI.SelectedIndexChanged, cmbs2ADocumentTitle1.SelectedIndexChanged
        Dim txt As ComboBox = sender
        cmbs2ADocumentTitle1.SelectedIndex = txt.SelectedIndex
        cmbs2ADocumentTitle1EI.SelectedIndex = txt.SelectedIndex
        ' The titles are compared after Trim, and each must match the combo's item text exactly,
        ' including its leading dash.
        If txt.Text.Trim = "-Employment Authorization Doc" Then
            chkS1AlienAuthorizedToWork.Checked = True
            chkAlien1.Checked = True
            txtS1AlienRegistrationNumber.Text = txts2ADocumentNo1EI.Text
            ' The Date value is converted implicitly to text here; the expiry date handler writes
            ' the picker's own Text instead.
            txtS1ResidentAlienDate.Text = dtps2AExpirationDate1EI.Value
        ElseIf txt.Text.Trim = "-Foreign Passport with I-551 stamp" Then
            chkS1AlienAuthorizedToWork.Checked = True
            chkAlien2.Checked = True
            txtS1I94AdmissionNumber.Text = txts2ADocumentNo1EI.Text
            txtS1ResidentAlienDate.Text = dtps2AExpirationDate1EI.Value
        ElseIf txt.Text.Trim = "-Foreign Passport with I-94" Or txt.Text.Trim = "-Form I-94/I-94A" Then
            chkS1AlienAuthorizedToWork.Checked = True
            chkAlien2.Checked = True
            txtS1I94AdmissionNumber.Text = txts2ADocumentNo1EI.Text
            txtS1ResidentAlienDate.Text = dtps2AExpirationDate1EI.Value
        ElseIf txt.Text.Trim = "-Passport from FSM or RMI with I-94" Then
            chkS1AlienAuthorizedToWork.Checked = True
            chkAlien2.Checked = True
            txtS1I94AdmissionNumber.Text = txts2ADocumentNo1EI.Text
            txtS1ResidentAlienDate.Text = dtps2AExpirationDate1EI.Value
        ElseIf txt.Text.Trim = "-Permanent Resident Card" Then
            ' A permanent resident card sets only the resident check box and the alien number; no
            ' expiry date is copied.
            chkS1LawfullPermanentResident.Checked = True
            txtS1PermanentResidentALienNo.Text = txts2ADocumentNo1EI.Text
        End If
    End Sub

    ''' <summary>
    ''' Mirrors the first list-A issuing-authority index onto both combos; it has no Handles clause.
    ''' </summary>
    Private Sub cmbs2AIssuingAuth1EI_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim txt As ComboBox = sender
        cmbs2AIssuingAuth1EI.SelectedIndex = txt.SelectedIndex
        cmbs2AIssuingAuth1.SelectedIndex = txt.SelectedIndex
    End Sub

    ''' <summary>
    ''' Trimmed text is written to both document-number boxes. The number is then routed to the
    ''' Section 1 field chosen by the first list-A title, and some titles also tick the
    ''' authorisation boxes.
    ''' </summary>
    Private Sub txts2ADocumentNo1EI_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txts2ADocumentNo1EI.TextChanged, txts2ADocumentNo1.TextChanged
        Dim txt As TextBox = sender
        txts2ADocumentNo1.Text = txt.Text.Trim
        txts2ADocumentNo1EI.Text = txt.Text.Trim
        If cmbs2ADocumentTitle1EI.Text.Contains("-Foreign Passport") Then
            txtS1ForeignPassportNumber.Text = txts2ADocumentNo1EI.Text
        ElseIf cmbs2ADocumentTitle1EI.Text.Trim = "-Employment Authorization Doc" Then
            chkS1AlienAuthorizedToWork.Checked = True
            chkAlien1.Checked = True
            txtS1AlienRegistrationNumber.Text = txt.Text
        ElseIf cmbs2ADocumentTitle1EI.Text.Trim = "-Foreign Passport with I-551 stamp" Then
            chkS1AlienAuthorizedToWork.Checked = True
            chkAlien2.Checked = True
            txtS1I94AdmissionNumber.Text = txt.Text
        ElseIf cmbs2ADocumentTitle1EI.Text.Trim = "-Foreign Passport with I-94" Or cmbs2ADocumentTitle1EI.Text.Trim = "-Form I-94/I-94A" Then
            chkS1AlienAuthorizedToWork.Checked = True
            chkAlien2.Checked = True
            txtS1I94AdmissionNumber.Text = txt.Text
        ElseIf cmbs2ADocumentTitle1EI.Text.Trim = "-Passport from FSM or RMI with I-94" Then
            chkS1AlienAuthorizedToWork.Checked = True
            chkAlien2.Checked = True
            txtS1I94AdmissionNumber.Text = txt.Text
        ElseIf cmbs2ADocumentTitle1EI.Text.Trim = "-Permanent Resident Card" Then
            chkS1LawfullPermanentResident.Checked = True
            txtS1PermanentResidentALienNo.Text = txt.Text
        End If
    End Sub

    ''' <summary>
    ''' Keeps both expiry pickers for the first list-A document in step. For every title except a
    ''' permanent resident card, the date is also copied into the Section 1 resident-alien text and
    ''' picker.
    ''' </summary>
    Private Sub dtps2AExpirationDate1EI_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtps2AExpirationDate1.ValueChanged, dtps2AExpirationDate1EI.ValueChanged
        Dim dtp As DateTimePicker = sender
        dtps2AExpirationDate1.Value = dtp.Value
        dtps2AExpirationDate1EI.Value = dtp.Value

        If cmbs2ADocumentTitle1EI.Text = "-Employment Authorization Doc" Then
            txtS1ResidentAlienDate.Text = dtp.Text
            dtpS1ResidentAlien.Value = dtp.Value
        ElseIf cmbs2ADocumentTitle1EI.Text.Trim = "-Foreign Passport with I-551 stamp" Then
            txtS1ResidentAlienDate.Text = dtp.Text
            dtpS1ResidentAlien.Value = dtp.Value
        ElseIf cmbs2ADocumentTitle1EI.Text.Trim = "-Foreign Passport with I-94" Or cmbs2ADocumentTitle1EI.Text.Trim = "-Form I-94/I-94A" Then
            txtS1ResidentAlienDate.Text = dtp.Text
            dtpS1ResidentAlien.Value = dtp.Value
        ElseIf cmbs2ADocumentTitle1EI.Text.Trim = "-Passport from FSM or RMI with I-94" Then
            txtS1ResidentAlienDate.Text = dtp.Text
            dtpS1ResidentAlien.Value = dtp.Value
        ElseIf cmbs2ADocumentTitle1EI.Text.Trim = "-Permanent Resident Card" Then
        End If
    End Sub

    ''' <summary>
    ''' This handler is attached only to cmbs2ADocumentTitle2, whose index it copies to the EI
    ''' combo.
    ''' </summary>
    Private Sub cmbs2ADocumentTitle2EI_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbs2ADocumentTitle2.SelectedIndexChanged
        Dim txt As ComboBox = sender
        cmbs2ADocumentTitle2.SelectedIndex = txt.SelectedIndex
        cmbs2ADocumentTitle2EI.SelectedIndex = txt.SelectedIndex
    End Sub

    Private Sub cmbs2AIssuingAuth2EI_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim txt As ComboBox = sender
        cmbs2AIssuingAuth2EI.SelectedIndex = txt.SelectedIndex
        cmbs2AIssuingAuth2.SelectedIndex = txt.SelectedIndex
        ' A foreign-passport title makes the issuing authority also serve as the Section 1 country
        ' of issuance.
        If cmbs2ADocumentTitle2EI.Text.Contains("-Foreign Passport") Then
            cmbS1CountryOfIssuance.Text = cmbs2AIssuingAuth2EI.Text
        End If
    End Sub

    ''' <summary>
    ''' Fires only for txts2ADocumentNo2 and copies its trimmed text to the EI box. The number is
    ''' then routed to Section 1 by the second list-A title, following the same rules as document 1.
    ''' </summary>
    Private Sub txts2ADocumentNo2EI_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txts2ADocumentNo2.TextChanged
        Dim txt As TextBox = sender
        txts2ADocumentNo2.Text = txt.Text.Trim
        txts2ADocumentNo2EI.Text = txt.Text.Trim

        If cmbs2ADocumentTitle2EI.Text.Contains("-Foreign Passport") Then
            txtS1ForeignPassportNumber.Text = txts2ADocumentNo2EI.Text
        ElseIf cmbs2ADocumentTitle2EI.Text.Trim = "-Employment Authorization Doc" Then
            chkS1AlienAuthorizedToWork.Checked = True
            chkAlien1.Checked = True
            txtS1AlienRegistrationNumber.Text = txt.Text
        ElseIf cmbs2ADocumentTitle2EI.Text.Trim = "-Foreign Passport with I-551 stamp" Then
            chkS1AlienAuthorizedToWork.Checked = True
            chkAlien2.Checked = True
            txtS1I94AdmissionNumber.Text = txt.Text
        ElseIf cmbs2ADocumentTitle2EI.Text.Trim = "-Foreign Passport with I-94" Or cmbs2ADocumentTitle2EI.Text.Trim = "-Form I-94/I-94A" Then
            chkS1AlienAuthorizedToWork.Checked = True
            chkAlien2.Checked = True
            txtS1I94AdmissionNumber.Text = txt.Text
        ElseIf cmbs2ADocumentTitle2EI.Text.Trim = "-Passport from FSM or RMI with I-94" Then
            chkS1AlienAuthorizedToWork.Checked = True
            chkAlien2.Checked = True
            txtS1I94AdmissionNumber.Text = txt.Text
        ElseIf cmbs2ADocumentTitle2EI.Text.Trim = "-Permanent Resident Card" Then
            chkS1LawfullPermanentResident.Checked = True
            txtS1PermanentResidentALienNo.Text = txt.Text
        End If
    End Sub

    ''' <summary>
    ''' Fires only for dtps2AExpirationDate2. Both pickers take its value, and the Section 1
    ''' resident-alien date follows for every title except a permanent resident card.
    ''' </summary>
    Private Sub dtps2AExpirationDate2EI_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtps2AExpirationDate2.ValueChanged
        Dim dtp As DateTimePicker = sender
        dtps2AExpirationDate2.Value = dtp.Value
        dtps2AExpirationDate2EI.Value = dtp.Value

        If cmbs2ADocumentTitle2EI.Text = "-Employment Authorization Doc" Then
            txtS1ResidentAlienDate.Text = dtp.Text
            dtpS1ResidentAlien.Value = dtp.Value
        ElseIf cmbs2ADocumentTitle2EI.Text.Trim = "-Foreign Passport with I-551 stamp" Then
            txtS1ResidentAlienDate.Text = dtp.Text
            dtpS1ResidentAlien.Value = dtp.Value
        ElseIf cmbs2ADocumentTitle2EI.Text.Trim = "-Foreign Passport with I-94" Or cmbs2ADocumentTitle2EI.Text.Trim = "-Form I-94/I-94A" Then
            txtS1ResidentAlienDate.Text = dtp.Text
            dtpS1ResidentAlien.Value = dtp.Value
        ElseIf cmbs2ADocumentTitle2EI.Text.Trim = "-Passport from FSM or RMI with I-94" Then
            txtS1ResidentAlienDate.Text = dtp.Text
            dtpS1ResidentAlien.Value = dtp.Value
        ElseIf cmbs2ADocumentTitle2EI.Text.Trim = "-Permanent Resident Card" Then
        End If
    End Sub

    ''' <summary>
    ''' Keeps the two list-B title combos on the same index.
    ''' </summary>
    Private Sub cmbs2BDocumentTitleEI_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbs2BDocumentTitleEI.SelectedIndexChanged, cmbs2BDocumentTitle.SelectedIndexChanged
        Dim txt As ComboBox = sender
        cmbs2BDocumentTitle.SelectedIndex = txt.SelectedIndex
        cmbs2BDocumentTitleEI.SelectedIndex = txt.SelectedIndex

    End Sub

    Private Sub cmbs2BIssuingAuthEI_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim txt As ComboBox = sender
        cmbs2BIssuingAuthEI.SelectedIndex = txt.SelectedIndex
        cmbs2BIssuingAuth.SelectedIndex = txt.SelectedIndex
    End Sub

    ''' <summary>
    ''' Keeps the two list-B document-number boxes in step, with surrounding spaces removed.
    ''' </summary>
    Private Sub txts2BDocumentNoEI_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txts2BDocumentNoEI.TextChanged, txts2BDocumentNo.TextChanged
        Dim txt As TextBox = sender
        txts2BDocumentNo.Text = txt.Text.Trim
        txts2BDocumentNoEI.Text = txt.Text.Trim
    End Sub

    Private Sub dtps2BExpirationDateEI_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtps2BExpirationDateEI.ValueChanged, dtps2BExpirationDate.ValueChanged
        Dim dtp As DateTimePicker = sender
        dtps2BExpirationDate.Value = dtp.Value
        dtps2BExpirationDateEI.Value = dtp.Value
    End Sub

    Private Sub cmbs2CDocumentTitleEI_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbs2CDocumentTitleEI.SelectedIndexChanged, cmbs2CDocumentTitle.SelectedIndexChanged
        Dim txt As ComboBox = sender
        ' The target is written only when its list has at least as many items as the sender's, so
        ' an index that exists in the sender is not pushed into a shorter list.
        If cmbs2CDocumentTitle.Items.Count >= txt.Items.Count Then cmbs2CDocumentTitle.SelectedIndex = txt.SelectedIndex
        If cmbs2CDocumentTitleEI.Items.Count >= txt.Items.Count Then cmbs2CDocumentTitleEI.SelectedIndex = txt.SelectedIndex
        ' A social security card is given a fixed far-future expiry date, which keeps the expiry
        ' check in the Validated handler from flagging it.
        If txt.Text = "Social Security Card" Then
            dtps2CExpirationDateEI.Text = "01/01/2099"
        End If
    End Sub

    ''' <summary>
    ''' Mirrors the list-C issuing-authority index onto both combos when validation completes; it
    ''' has no Handles clause.
    ''' </summary>
    Private Sub cmbs2CIssuingAuthEI_Validated(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim txt As ComboBox = sender
        cmbs2CIssuingAuthEI.SelectedIndex = txt.SelectedIndex
        cmbs2CIssuingAuth.SelectedIndex = txt.SelectedIndex
    End Sub

    Private Sub txts2CDocumentNoEI_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txts2CDocumentNoEI.TextChanged, txts2CDocumentNo.TextChanged
        Dim txt As TextBox = sender
        txts2CDocumentNo.Text = txt.Text.Trim
        txts2CDocumentNoEI.Text = txt.Text.Trim
    End Sub

    Private Sub dtps2CExpirationDateEI_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtps2CExpirationDateEI.ValueChanged, dtps2CExpirationDate.ValueChanged
        Dim dtp As DateTimePicker = sender
        dtps2CExpirationDate.Value = dtp.Value
        dtps2CExpirationDateEI.Value = dtp.Value
    End Sub

    ''' <summary>
    ''' Keeps the two crew combos on the same index, using the same item-count guard as the list-C
    ''' titles.
    ''' </summary>
    Private Sub cmbCrewEI_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbCrew.SelectedIndexChanged, cmbCrewEI.SelectedIndexChanged
        Dim txt As ComboBox = sender
        If cmbCrew.Items.Count >= txt.Items.Count Then cmbCrew.SelectedIndex = txt.SelectedIndex
        If cmbCrewEI.Items.Count >= txt.Items.Count Then cmbCrewEI.SelectedIndex = txt.SelectedIndex
    End Sub

    ''' <summary>
    ''' Opens the employee's stored custom PDF if one is on record and the file exists. Otherwise it
    ''' opens the custom-option form with a file name "ID - Last, Middle First.pdf" built from the
    ''' name boxes.
    ''' </summary>
    Private Sub btnPDFForm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPDFForm.Click
        Dim pdfFileName As String = objEmployee.getPDFFileName(txtID.Text.Trim)
        Dim AllFilename As String = ""
        ' An empty name from getPDFFileName means no PDF is on record; only this path also clears
        ' strAuto.
        If pdfFileName = String.Empty Then
            AllFilename = txtID.Text & " - " & txtLastName.Text & ", " & txtMiddleName.Text & " " & txtFirstName.Text & ".pdf"
            frmShowCustomOption.strAuto = ""
            frmShowCustomOption.strFileName = AllFilename
            frmShowCustomOption.strID = txtID.Text.Trim
            frmShowCustomOption.Show()
        Else
            Dim directory As String
            directory = String.Empty
            ' CodeBase is a URI, so removing the "file:" prefix yields a filesystem folder. A
            ' result with no drive colon and no leading slash is treated as a network share by
            ' prefixing "\\".
            directory = Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly.CodeBase)
            directory = directory.Replace("file:\", "").Replace("file:", "")
            If Not directory.Contains(":") And Not directory.StartsWith("/") Then
                directory = "\\" & directory
            End If
            ' Stored PDFs are expected in a CustomPDF folder beside the running assembly.
            directory = directory & "\CustomPDF\" & pdfFileName
            If (System.IO.File.Exists(directory)) Then
                WinFunction.OpenFile(directory)
            Else
                AllFilename = txtID.Text & " - " & txtLastName.Text & ", " & txtMiddleName.Text & " " & txtFirstName.Text & ".pdf"
                frmShowCustomOption.strFileName = AllFilename
                frmShowCustomOption.strID = txtID.Text.Trim
                frmShowCustomOption.Show()
            End If
        End If
        ' The audit entry records AllFilename, which stays an empty string when an existing stored
        ' PDF is opened.
        InsertToAuditTrail("Open PDF", "New Hire", "", "", "", "", txtBadgeNo.Text, AllFilename)
    End Sub

    ''' <summary>
    ''' Generates a face template by running an external program on an employee image and saves the
    ''' resulting bytes. It waits for the program to exit, so the calling thread is blocked until
    ''' the program finishes.
    ''' </summary>
    Public Sub RunBiometric(ByVal EmployeeID As String, ByVal prmPathImage As String)
        Dim thecommand As String = ""
        Try
            Dim directory As String
            directory = Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly.CodeBase)
            directory = directory.Replace("file:\", "").Replace("file:", "")
            If Not directory.Contains(":") And Not directory.StartsWith("/") Then
                directory = "\\" & directory
            End If
            ' The program and its output live under the assembly folder, which is resolved the
            ' same way as for the PDF.
            thecommand = directory & "\template_create\GARVOVANTemplate.exe"
            Dim paramText As String, imagePath As String, facePath As String
            Dim errorPath As String
            imagePath = directory & "\" & prmPathImage
            ' With ID "000123" and image "Employee Image\a.jpg", the arguments become 000123
            ' "<folder>\Employee Image\a.jpg"; the quotes keep paths that contain spaces as one
            ' argument.
            paramText = EmployeeID + " """ + imagePath + """"
            facePath = directory & "\Employee Image\" + EmployeeID + ".face"
            errorPath = directory & "\error.log"
            ' Deleting an old template first means that a .face file present after the run can
            ' only have come from this run.
            If IO.File.Exists(facePath) Then IO.File.Delete(facePath)
            Dim mycmd As New Process
            mycmd.StartInfo.FileName = thecommand
            mycmd.StartInfo.WindowStyle = ProcessWindowStyle.Hidden
            mycmd.StartInfo.Arguments = paramText
            mycmd.Start()
            mycmd.WaitForExit()
            mycmd.Close()
            ' When no template was produced, the last line of error.log is shown as the reason and
            ' nothing is stored.
            If Not IO.File.Exists(facePath) Then
                Dim lastLine As String
                lastLine = File.ReadLines(errorPath).Last()
                GARVOVAN.ComponentLib.Notification.ShowMessage(lastLine)
                Return
            End If
            Dim Bytes As Byte()
            Bytes = ReadFile(facePath)
            ' The template is stored under the employee-number box's text, not under the
            ' EmployeeID argument passed to the program.
            objEmployeeFaceTemplateData.EmployeeID = txtEmployeeNo.Text
            objEmployeeFaceTemplateData.TemplateData = Bytes
            objEmployeeFaceTemplate.Update(objEmployeeFaceTemplateData)
        Catch ex As Exception
            ' Any failure, including a missing error.log or a failed start, is reported with the
            ' full exception text.
            MessageBox.Show(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' strEditBirthday is "1" only while the birth-date picker has focus and is cleared again on
    ''' Leave.
    ''' </summary>
    Private Sub dtmBOD_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtmBOD.Enter
        strEditBirthday = "1"
    End Sub

    Private Sub dtmBOD_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtmBOD.Leave
        strEditBirthday = ""
    End Sub

    ''' <summary>
    ''' One expiry check is shared by all listed document pickers, both the plain and the EI copies.
    ''' </summary>
    Private Sub dtps2AExpirationDate1EI_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtps2AExpirationDate3.Validated,
            dtps2AExpirationDate1.Validated, dtps2AExpirationDate2.Validated, dtps2BExpirationDate.Validated, dtps2CExpirationDate.Validated,
            dtps2CExpirationDateEI.Validated, dtps2BExpirationDateEI.Validated, dtps2AExpirationDate1EI.Validated
        Dim dtp As DateTimePicker = sender
        ' A date counts as expired unless it is on or after tomorrow at midnight, so any time
        ' today fails. The check is skipped while m_bolClosing is set, so the warning cannot block
        ' closing the form.
        If Not m_bolClosing AndAlso Today.Date.AddDays(1) > dtp.Value Then
            MsgBox("Date has been expired!")
            dtp.Focus()
        End If
    End Sub

    ''' <summary>
    ''' The Section 2 certification date follows the hire date whenever the hire date changes.
    ''' </summary>
    Private Sub dtmDateHire_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtmDateHire.ValueChanged
        Dim dtp As DateTimePicker = sender
        dtps2CertificationDate.Value = dtp.Value
    End Sub

    ''' <summary>
    ''' Opens the signature dialog on the existing signature file or a new one. When the dialog
    ''' returns OK, all three signature images show that file.
    ''' </summary>
    Private Sub btnSign_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSign.Click
        Dim frm As frmShowSignature = New frmShowSignature
        Dim dlgresult As DialogResult
        If imgSignature.ImageLocation Is Nothing OrElse imgSignature.ImageLocation.Trim = "" Then
            Dim datenow As Date
            Dim myfilename As String
            datenow = Now
            myfilename = datenow.ToString("yyyyMMddHHmmss")
            ' A new signature gets a file name relative to the working folder, such as Employee
            ' Image\EmpSig_ followed by 14 digits of date and time to the second.
            frm.UseFileName = IO.Path.Combine("Employee Image", String.Format("EmpSig_{0}.JPG", myfilename))
        Else
            frm.UseFileName = imgSignature.ImageLocation.Trim
        End If
        dlgresult = frm.ShowDialog
        ' The file is taken from frm.UseFileName after the dialog closes. Nothing changes on
        ' Cancel.
        If dlgresult = Windows.Forms.DialogResult.OK Then
            imgSignature.ImageLocation = frm.UseFileName
            imgSignatureI9.ImageLocation = frm.UseFileName
            imgSignatureW4.ImageLocation = frm.UseFileName
        End If
    End Sub

    ''' <summary>
    ''' Reloads the three state combos from the selected country, showing strState and using
    ''' strAbbreviation as the value; it has no Handles clause.
    ''' </summary>
    Private Sub CmbCountry_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Each combo is bound to the result of its own GetDataTableForCombo call rather than one
        ' shared table.
        cmbState.DataSource = objState.GetDataTableForCombo(cmbCountry.Text)
        cmbState.DisplayMember = "strState"
        cmbState.ValueMember = "strAbbreviation"
        cmbS1PreparerAddressState.DataSource = objState.GetDataTableForCombo(cmbCountry.Text)
        cmbS1PreparerAddressState.DisplayMember = "strState"
        cmbS1PreparerAddressState.ValueMember = "strAbbreviation"
        cmbS2SignatureAddressState.DataSource = objState.GetDataTableForCombo(cmbCountry.Text)
        cmbS2SignatureAddressState.DisplayMember = "strState"
        cmbS2SignatureAddressState.ValueMember = "strAbbreviation"
    End Sub

#End Region ' Member Functions

#End Region ' Fields

End Class
