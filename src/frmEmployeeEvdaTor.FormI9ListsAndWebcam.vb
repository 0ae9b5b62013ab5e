' Drives the I-9 employment form screen: it keeps the List A and List B/C document choices
' mutually exclusive and fills the form from a stored I-9 record plus preparer and employer
' settings. It also runs two webcams, one per document list, whose snapshots are saved as document
' pictures. Choosing a device enumerates its resolutions into combos, and connecting reads the
' chosen combo indexes, wires the snapshot event and starts the preview player. The trigger
' buttons set the shared srcTakePicture flag before asking for a snapshot, and that flag decides
' which preview box and which SaveDocument call receive the picture. Disconnecting stops the
' player and restores the connection controls.
Imports ConfigurationManager
Imports ConfigurationConstant
Imports ComponentLibConstant
Imports Microsoft.Reporting.WinForms
Imports DataAccessManager
Imports DevExpress.Utils.Menu
Imports System.Data.SqlServerCe
Imports System.IO
Imports DevExpress.XtraEditors
Imports BarcodeLib.Barcode
Imports DevExpress.XtraPrinting
Imports System.Drawing.Printing
Imports DevExpress.XtraPrintingLinks
Imports DevExpress.XtraPrinting.Drawing
Imports System.Runtime.InteropServices
Imports DevExpress.XtraGrid.Views.Grid
Imports EASendMail45
Imports System.Net.Mail
Imports itextsharp.text
Imports itextsharp.text.pdf
Imports System.Media
Imports AForge.Video
Imports AForge.Video.DirectShow

Partial Public Class frmEmployeeEvdaTor
    Inherits Form

#Region "I9 & W4 List A List B List C"

    ''' <summary>
    ''' Handles both the main and the EI List A checkbox, but either sender drives both the main and
    ''' the EI group boxes. Checking it enables the List A groups, disables List B/C, shows the List
    ''' A document and attachment panels, and wipes every List B and List C field so stale values
    ''' from the other list cannot be kept. Unchecking does the reverse and wipes the List A fields.
    ''' Setting chkListBC.Checked here raises chkListBC_CheckedChanged, which sets the A boxes back.
    ''' The chain stops because a CheckBox raises no event when it is set to the value it already
    ''' holds.
    ''' </summary>
    Private Sub chkListA_CheckedChanged(sender As Object, e As EventArgs) Handles chkListA.CheckedChanged, chkListAEI.CheckedChanged
        Dim chkListA As CheckBox = CType(sender, CheckBox)
        If chkListA.Checked = True Then

            gbListA.Enabled = True
            gbListBC.Enabled = False
            chkListBC.Checked = False

            panelListBCAttachment.Enabled = False
            panelListAAttachment.Enabled = True
            gbDocA.Visible = True
            gbDocBC.Visible = False

            Me.txts2BDocumentNo.Text = String.Empty
            Me.cmbs2BDocumentTitle.Text = String.Empty
            Me.cmbs2BIssuingAuth.Text = String.Empty
            Me.txts2CDocumentNo.Text = String.Empty
            Me.cmbs2CDocumentTitle.Text = String.Empty
            Me.cmbs2CIssuingAuth.Text = String.Empty

            ' The cleared state of a date picker is the fixed 1/1/1900 value. It is parsed with
            ' the current culture and assigned through Text as its string form.
            Me.dtps2BExpirationDate.Text = Convert.ToDateTime("1/1/1900")
            Me.dtps2CExpirationDate.Text = Convert.ToDateTime("1/1/1900")

            gbListAEI.Enabled = True
            gbListBCEI.Enabled = False
            chkListBCEI.Checked = False

            Me.txts2BDocumentNoEI.Text = String.Empty
            Me.cmbs2BDocumentTitleEI.Text = String.Empty
            Me.cmbs2BIssuingAuthEI.Text = String.Empty
            Me.txts2CDocumentNoEI.Text = String.Empty
            Me.cmbs2CDocumentTitleEI.Text = String.Empty
            Me.cmbs2CIssuingAuthEI.Text = String.Empty

            Me.dtps2BExpirationDateEI.Text = Convert.ToDateTime("1/1/1900")
            Me.dtps2CExpirationDateEI.Text = Convert.ToDateTime("1/1/1900")
        Else
            gbListA.Enabled = False
            gbListBC.Enabled = True
            chkListBC.Checked = True

            panelListBCAttachment.Enabled = True
            panelListAAttachment.Enabled = False
            gbDocA.Visible = False
            gbDocBC.Visible = True

            Me.txts2ADocumentNo1.Text = String.Empty
            Me.txts2ADocumentNo2.Text = String.Empty
            Me.txts2ADocumentNo3.Text = String.Empty
            Me.cmbs2ADocumentTitle1.Text = String.Empty
            Me.cmbs2ADocumentTitle2.Text = String.Empty
            Me.cmbs2ADocumentTitle3.Text = String.Empty
            Me.cmbs2AIssuingAuth1.Text = String.Empty
            Me.cmbs2AIssuingAuth2.Text = String.Empty
            Me.cmbs2AIssuingAuth3.Text = String.Empty

            Me.dtps2AExpirationDate1.Text = Convert.ToDateTime("1/1/1900")
            Me.dtps2AExpirationDate2.Text = Convert.ToDateTime("1/1/1900")
            Me.dtps2AExpirationDate3.Text = Convert.ToDateTime("1/1/1900")

            ' Only the first List A slot exists on the EI side, so only that one row is cleared
            ' here.
            gbListAEI.Enabled = False
            gbListBCEI.Enabled = True
            chkListBCEI.Checked = True

            Me.txts2ADocumentNo1EI.Text = String.Empty
            Me.cmbs2ADocumentTitle1EI.Text = String.Empty
            Me.cmbs2AIssuingAuth1EI.Text = String.Empty
            Me.dtps2AExpirationDate1EI.Text = Convert.ToDateTime("1/1/1900")
        End If
    End Sub

    ''' <summary>
    ''' Mirror of chkListA_CheckedChanged for List B/C. Checking it selects List B/C and clears the
    ''' List A fields, and unchecking it selects List A and clears the List B/C fields. Together the
    ''' two handlers keep exactly one list active after any user toggle.
    ''' </summary>
    Private Sub chkListBC_CheckedChanged(sender As Object, e As EventArgs) Handles chkListBC.CheckedChanged, chkListBCEI.CheckedChanged
        Dim chkListBC As CheckBox = CType(sender, CheckBox)
        If chkListBC.Checked = True Then

            gbListBC.Enabled = True
            gbListA.Enabled = False
            chkListA.Checked = False

            panelListBCAttachment.Enabled = True
            panelListAAttachment.Enabled = False
            gbDocA.Visible = False
            gbDocBC.Visible = True

            Me.txts2ADocumentNo1.Text = String.Empty
            Me.txts2ADocumentNo2.Text = String.Empty
            Me.txts2ADocumentNo3.Text = String.Empty
            Me.cmbs2ADocumentTitle1.Text = String.Empty
            Me.cmbs2ADocumentTitle2.Text = String.Empty
            Me.cmbs2ADocumentTitle3.Text = String.Empty
            Me.cmbs2AIssuingAuth1.Text = String.Empty
            Me.cmbs2AIssuingAuth2.Text = String.Empty
            Me.cmbs2AIssuingAuth3.Text = String.Empty

            Me.dtps2AExpirationDate1.Text = Convert.ToDateTime("1/1/1900")
            Me.dtps2AExpirationDate2.Text = Convert.ToDateTime("1/1/1900")
            Me.dtps2AExpirationDate3.Text = Convert.ToDateTime("1/1/1900")

            gbListBCEI.Enabled = True
            gbListAEI.Enabled = False
            chkListAEI.Checked = False

            Me.txts2ADocumentNo1EI.Text = String.Empty
            Me.cmbs2ADocumentTitle1EI.Text = String.Empty
            Me.cmbs2AIssuingAuth1EI.Text = String.Empty
            Me.dtps2AExpirationDate1EI.Text = Convert.ToDateTime("1/1/1900")
        Else
            gbListBC.Enabled = False
            gbListA.Enabled = True
            chkListA.Checked = True

            panelListBCAttachment.Enabled = False
            panelListAAttachment.Enabled = True
            gbDocA.Visible = True
            gbDocBC.Visible = False

            Me.txts2BDocumentNo.Text = String.Empty
            Me.cmbs2BDocumentTitle.Text = String.Empty
            Me.cmbs2BIssuingAuth.Text = String.Empty
            Me.txts2CDocumentNo.Text = String.Empty
            Me.cmbs2CDocumentTitle.Text = String.Empty
            Me.cmbs2CIssuingAuth.Text = String.Empty

            Me.dtps2BExpirationDate.Text = Convert.ToDateTime("1/1/1900")
            Me.dtps2CExpirationDate.Text = Convert.ToDateTime("1/1/1900")

            gbListBCEI.Enabled = False
            gbListAEI.Enabled = True
            chkListAEI.Checked = True

            Me.txts2BDocumentNoEI.Text = String.Empty
            Me.cmbs2BDocumentTitleEI.Text = String.Empty
            Me.cmbs2BIssuingAuthEI.Text = String.Empty
            Me.txts2CDocumentNoEI.Text = String.Empty
            Me.cmbs2CDocumentTitleEI.Text = String.Empty
            Me.cmbs2CIssuingAuthEI.Text = String.Empty

            Me.dtps2BExpirationDateEI.Text = Convert.ToDateTime("1/1/1900")
            Me.dtps2CExpirationDateEI.Text = Convert.ToDateTime("1/1/1900")
        End If
    End Sub


    ''' <summary>
    ''' Navigation only: opens the List A tab page of the I-9 tab control.
    ''' </summary>
    Private Sub btnClickListA_Click(sender As Object, e As EventArgs) Handles btnClickListA.Click
        Me.tabMainI9.SelectedTabPage = tabListA
    End Sub

    Private Sub btnClickListBC_Click(sender As Object, e As EventArgs) Handles btnClickListBC.Click
        Me.tabMainI9.SelectedTabPage = tabListBC
    End Sub


    ''' <summary>
    ''' Shared by the back buttons on both list tabs. It returns to Section 2 and blanks both camera
    ''' previews whichever tab was left. It does not disconnect the cameras.
    ''' </summary>
    Private Sub btnBackToSection2A_Click(sender As Object, e As EventArgs) Handles btnBackToSection2A.Click, btnBackToSection2BC.Click
        Me.tabMainI9.SelectedTabPage = tabSection2
        pictureBox1A.Image = Nothing
        PictureBox1BC.Image = Nothing

    End Sub
    ''' <summary>
    ''' Lists every file in the "PDF/English/Generate PDF" folder, resolved against the process
    ''' working directory, and shows one message box per file name. Directory.GetFiles throws if the
    ''' folder does not exist.
    ''' </summary>
    Private Sub GetFileName()
        Dim fName As String
        Dim direct As String() = Directory.GetFiles("PDF/English/Generate PDF")
        Dim i As Integer

        For i = 0 To direct.Length - 1
            fName = Path.GetFileName(direct(i))
            MsgBox(fName)
        Next
    End Sub

#End Region


    ''' <summary>
    ''' Despite its name, this fills the form rather than emptying it. It loads the employee's I-9
    ''' record through objFormI9.getDatByID and copies the Section 1 identity and contact fields. It
    ''' then reloads the settings record into objSettingData for the preparer and employer blocks
    ''' and sets the citizenship checkboxes from the stored status. Every value is trimmed, so each
    ''' field read here must be non-null.
    ''' </summary>
    Private Sub ClearDataFormI9(ByVal strEmployeeID As String)
        Dim objFormI9Data As MsFormI9.FormI9Data = New MsFormI9.FormI9Data

        objFormI9Data = objFormI9.getDatByID(strEmployeeID.Trim)
        Me.txtS1Address.Text = objFormI9Data.Address.Trim
        Me.txtS1AptNo.Text = objFormI9Data.S1AptNo.Trim
        Me.txtS1City.Text = objFormI9Data.City.Trim
        Me.txtS1FirstName.Text = objFormI9Data.FirstName.Trim
        Me.txtS1LastName.Text = objFormI9Data.LastName.Trim
        Me.txtS1MaidenName.Text = objFormI9Data.MaidenName.Trim
        Me.txtS1MiddleName.Text = objFormI9Data.MiddleName.Trim
        Me.txtS1SocialSecurityNo.Text = objFormI9Data.SocialSecurityNo.Trim
        Me.txtS1State.Text = objFormI9Data.State.Trim
        Me.txtS1ZipCode.Text = objFormI9Data.PostalCode.Trim
        Me.txtS1EmailAddress.Text = objFormI9Data.Email.Trim
        Me.txtS1TelephoneNumber.Text = objFormI9Data.PhoneNo.Trim

        ' Refreshes the shared objSettingData before the preparer and employer blocks so they
        ' reflect the current settings, not an earlier load.
        objSettingData = objSetting.getData()

        Me.txtS1PrintNameFirst.Text = objSettingData.PreparerPrintNameFirst.Trim
        Me.txtS1PrintNameLast.Text = objSettingData.PreparerPrintName.Trim
        Me.txtS1PreparerAddressStreetNameNo.Text = objSettingData.PreparerStreetNameAndNo.Trim
        Me.txtS1PreparerAddressCity.Text = objSettingData.PreparerCity.Trim
        ' An empty stored state falls back to the first item of the state combo, because
        ' SelectedValue cannot select an empty value.
        If objSettingData.PreparerState.Trim = String.Empty Then
            Me.cmbS1PreparerAddressState.SelectedIndex = 0
        Else
            Me.cmbS1PreparerAddressState.SelectedValue = objSettingData.PreparerState.Trim
        End If
        Me.txtS1PreparerAddressZipCode.Text = objSettingData.PreparerZipCode.Trim
        Me.imgPreparerSignature.ImageLocation = objSettingData.PreparerSignature.Trim

        Me.txtS2SignaturePrintNameFirst.Text = objSettingData.EmployerPrintNameFirst.Trim
        Me.txtS2SignaturePrintNameLast.Text = objSettingData.EmployerPrintName.Trim
        Me.txtS2SignatureTitle.Text = objSettingData.EmployerPrintTitle.Trim
        Me.txtS2SignatureAddressName.Text = objSettingData.EmployerBusinessOrganizationName.Trim
        Me.txtS3PrintNameOfEmployer.Text = objSettingData.EmployerBusinessOrganizationName.Trim
        Me.txtS2SignatureAddressStreetNameNo.Text = objSettingData.EmployerStreetNameAndNo.Trim
        Me.txtS2SignatureAddressCity.Text = objSettingData.EmployerCity.Trim

        If objSettingData.EmployerState.Trim = String.Empty Then
            Me.cmbS2SignatureAddressState.SelectedIndex = 0
        Else
            Me.cmbS2SignatureAddressState.SelectedValue = objSettingData.EmployerState.Trim
        End If
        Me.txtS2SignatureAddressZipCode.Text = objSettingData.EmployerZipCode.Trim
        Me.imgEmployerSignatureSection2.ImageLocation = objSettingData.EmployerSignature
        Me.imgEmployerSignatureSection3.ImageLocation = objSettingData.EmployerSignature

        ' This must run after the Section 3 name and signature are set above. When the flag is on,
        ' it overwrites them with "N/A" and no signature image.
        If objSettingParameterData.bolNaForSection3 = True Then
            Me.txtS3PrintNameOfEmployer.Text = "N/A"
            Me.imgEmployerSignatureSection3.ImageLocation = ""
        End If

        ' Only the short date string of the birth date is shown, so any time portion is dropped.
        Me.dtpS1Bod.Text = objFormI9Data.dtmBOD.ToShortDateString
        ' Status values "1" to "4" are handled; "1" and "2" lock the same alien fields. Any other
        ' value leaves the status boxes and the alien fields as they were.
        If objFormI9Data.ImigrationStatus.Trim = "1" OrElse objFormI9Data.ImigrationStatus.Trim = "2" Then
            Me.chkS1USCitizen.Checked = objFormI9Data.ImigrationStatus.Trim = "1"
            Me.chkS1NonUSCitizen.Checked = objFormI9Data.ImigrationStatus.Trim = "2"
            Me.chkS1LawfullPermanentResident.Checked = False
            Me.chkS1AlienAuthorizedToWork.Checked = False

            ' Statuses "1" and "2" need no alien data. Every alien field is emptied and locked so
            ' nothing left over from an earlier employee can be saved.
            Me.txtS1PermanentResidentALienNo.Text = String.Empty
            Me.txtS1PermanentResidentALienNo.ReadOnly = True
            Me.dtpS1ResidentAlien.Enabled = False
            Me.txtS1ResidentAlienDate.ReadOnly = True

            Me.txtS1AlienRegistrationNumber.Text = String.Empty
            Me.chkAlien1.Checked = False
            Me.chkAlien2.Checked = False
            Me.txtS1I94AdmissionNumber.Text = String.Empty
            Me.txtS1ForeignPassportNumber.Text = String.Empty
            Me.cmbS1CountryOfIssuance.Text = String.Empty
            Me.txtS1AlienRegistrationNumber.ReadOnly = True
            Me.chkAlien1.Enabled = False
            Me.chkAlien2.Enabled = False
            Me.pnlAlien2.Enabled = False

        ElseIf objFormI9Data.ImigrationStatus.Trim = "3" Then
            Me.chkS1LawfullPermanentResident.Checked = True
            Me.chkS1USCitizen.Checked = False
            Me.chkS1NonUSCitizen.Checked = False
            Me.chkS1AlienAuthorizedToWork.Checked = False

            ' Status "3" unlocks only the permanent-resident number. The work-authorization date
            ' and the alien registration fields stay locked.
            Me.txtS1PermanentResidentALienNo.Text = String.Empty
            Me.txtS1PermanentResidentALienNo.ReadOnly = False
            Me.dtpS1ResidentAlien.Enabled = False
            Me.txtS1ResidentAlienDate.ReadOnly = True

            Me.txtS1AlienRegistrationNumber.Text = String.Empty
            Me.chkAlien1.Checked = False
            Me.chkAlien2.Checked = False
            Me.txtS1I94AdmissionNumber.Text = String.Empty
            Me.txtS1ForeignPassportNumber.Text = String.Empty
            Me.cmbS1CountryOfIssuance.Text = String.Empty
            Me.txtS1AlienRegistrationNumber.ReadOnly = True
            Me.chkAlien1.Enabled = False
            Me.chkAlien2.Enabled = False
            Me.pnlAlien2.Enabled = False

        ElseIf objFormI9Data.ImigrationStatus.Trim = "4" Then
            Me.chkS1AlienAuthorizedToWork.Checked = True
            Me.chkS1USCitizen.Checked = False
            Me.chkS1NonUSCitizen.Checked = False
            Me.chkS1LawfullPermanentResident.Checked = False

            Me.txtS1PermanentResidentALienNo.Text = String.Empty
            Me.txtS1PermanentResidentALienNo.ReadOnly = True
            ' Status "4" unlocks the expiry date picker and seeds it with today. Setting the
            ' picker raises dtpS1ResidentAlien_ValueChanged, which copies the date into the text
            ' box.
            Me.dtpS1ResidentAlien.Enabled = True
            Me.dtpS1ResidentAlien.Text = Today.Date
            Me.txtS1ResidentAlienDate.ReadOnly = False

            Me.txtS1AlienRegistrationNumber.Text = String.Empty
            Me.chkAlien1.Checked = False
            Me.chkAlien2.Checked = False
            Me.txtS1I94AdmissionNumber.Text = String.Empty
            Me.txtS1ForeignPassportNumber.Text = String.Empty
            Me.cmbS1CountryOfIssuance.Text = String.Empty
            Me.txtS1AlienRegistrationNumber.ReadOnly = True
            Me.chkAlien1.Enabled = False
            Me.chkAlien2.Enabled = False
            Me.pnlAlien2.Enabled = False
        End If

    End Sub

    Private Sub dtpS1ResidentAlien_ValueChanged(sender As Object, e As EventArgs) Handles dtpS1ResidentAlien.ValueChanged
        ' Keeps the text box in MM/dd/yyyy form whatever the culture. For example, 5 March 2025
        ' becomes "03/05/2025".
        Me.txtS1ResidentAlienDate.Text = dtpS1ResidentAlien.Value.ToString("MM/dd/yyyy")
    End Sub
    ''' <summary>
    ''' chkAlien1 and chkAlien2 act as a radio pair. Unchecking one checks the other, and the
    ''' other's handler then runs. chkAlien1 enables the alien registration number and clears and
    ''' disables the I-94 / passport panel. chkAlien2 does the opposite.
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
    ''' <summary>
    ''' Mirror of chkAlien1_CheckedChanged. Choosing the I-94 / passport route empties and locks the
    ''' registration number.
    ''' </summary>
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

    ''' <summary>
    ''' strTipe picks the camera: "A" for the List A camera and "BC" for the List B/C camera. Any
    ''' other value changes nothing. enable = True is the disconnected state, where the device and
    ''' resolution combos and Connect are usable. enable = False is the connected state, where only
    ''' Disconnect and, when possible, the trigger are usable.
    ''' </summary>
    Private Sub EnableConnectionControls(ByVal enable As Boolean, ByVal strTipe As String)
        ' // enable connect and disable disconnect buttons if enable is true
        ' // disable connect and enable disconnect buttons if enable is false
        If strTipe = "A" Then
            devicesComboI9.Enabled = enable
            videoResolutionsComboI9.Enabled = enable
            snapshotResolutionsComboI9.Enabled = enable
            connectButtonI9.Enabled = enable
            disconnectButtonI9.Enabled = Not enable
            ' Triggering needs a live connection and at least one snapshot resolution.
            triggerButtonI9.Enabled = (Not enable) AndAlso (videoDeviceI9.SnapshotCapabilities.Length <> 0)
        ElseIf strTipe = "BC" Then
            devicesComboI92.Enabled = enable
            videoResolutionsComboI92.Enabled = enable
            snapshotResolutionsComboI92.Enabled = enable
            connectButtonI92.Enabled = enable
            disconnectButtonI92.Enabled = Not enable
            triggerButtonI92.Enabled = (Not enable) AndAlso (videoDeviceI92.SnapshotCapabilities.Length <> 0)
        End If

    End Sub

    ''' <summary>
    ''' Fills the List A resolution combos from the device's capabilities, in the same order as the
    ''' VideoCapabilities and SnapshotCapabilities arrays. connectButtonI9_Click relies on that
    ''' order because it indexes those arrays with the combo's SelectedIndex. For example, a device
    ''' that reports 640x480 and 1280x720 lists "640 x 480" then "1280 x 720", and index 1 later
    ''' selects 1280x720.
    ''' </summary>
    Private Sub EnumeratedSupportedFrameSizesI9(ByVal videoDevice As VideoCaptureDevice)
        Me.Cursor = Cursors.WaitCursor
        videoResolutionsComboI9.Items.Clear()
        snapshotResolutionsComboI9.Items.Clear()

        Try
            ' // check resolutions
            videoCapabilities = videoDevice.VideoCapabilities
            ' The results are stored in the shared videoCapabilities and snapshotCapabilities
            ' fields, which the B/C version overwrites with its own device's values.
            snapshotCapabilities = videoDevice.SnapshotCapabilities

            For Each capabilty As VideoCapabilities In videoCapabilities
                videoResolutionsComboI9.Items.Add(String.Format("{0} x {1}", capabilty.FrameSize.Width, capabilty.FrameSize.Height))
            Next

            For Each capabilty As VideoCapabilities In snapshotCapabilities
                snapshotResolutionsComboI9.Items.Add(String.Format("{0} x {1}", capabilty.FrameSize.Width, capabilty.FrameSize.Height))
            Next

            ' An empty capability list gets a "Not supported" placeholder so that SelectedIndex =
            ' 0 below always has an item to select. The connect handler skips applying a
            ' resolution when the array is empty, so the placeholder index is never used against
            ' the device.
            If videoCapabilities.Length = 0 Then
                videoResolutionsComboI9.Items.Add("Not supported")
            End If

            If snapshotCapabilities.Length = 0 Then
                snapshotResolutionsComboI9.Items.Add("Not supported")
            End If


            videoResolutionsComboI9.SelectedIndex = 0
            snapshotResolutionsComboI9.SelectedIndex = 0
        Finally
            ' The wait cursor is restored in Finally so that an exception from the device query
            ' cannot leave it showing.
            Cursor = Cursors.Default
        End Try


    End Sub

    ''' <summary>
    ''' Same as EnumeratedSupportedFrameSizesI9, but for the B/C camera combos. It overwrites the
    ''' same shared videoCapabilities and snapshotCapabilities fields, so each connect handler
    ''' reads its own device's capabilities.
    ''' </summary>
    Private Sub EnumeratedSupportedFrameSizesI92(ByVal videoDevice As VideoCaptureDevice)
        Me.Cursor = Cursors.WaitCursor
        videoResolutionsComboI92.Items.Clear()
        snapshotResolutionsComboI92.Items.Clear()

        Try
            ' // check resolutions
            videoCapabilities = videoDevice.VideoCapabilities
            snapshotCapabilities = videoDevice.SnapshotCapabilities

            For Each capabilty As VideoCapabilities In videoCapabilities
                videoResolutionsComboI92.Items.Add(String.Format("{0} x {1}", capabilty.FrameSize.Width, capabilty.FrameSize.Height))
            Next

            For Each capabilty As VideoCapabilities In snapshotCapabilities
                snapshotResolutionsComboI92.Items.Add(String.Format("{0} x {1}", capabilty.FrameSize.Width, capabilty.FrameSize.Height))
            Next

            If videoCapabilities.Length = 0 Then
                videoResolutionsComboI92.Items.Add("Not supported")
            End If

            If snapshotCapabilities.Length = 0 Then
                snapshotResolutionsComboI92.Items.Add("Not supported")
            End If


            videoResolutionsComboI92.SelectedIndex = 0
            snapshotResolutionsComboI92.SelectedIndex = 0
        Finally
            Cursor = Cursors.Default
        End Try


    End Sub

    ''' <summary>
    ''' Applies the chosen video resolution, turns on snapshots at the chosen snapshot resolution
    ''' when the device supports them, and subscribes the snapshot handler. Only then does it switch
    ''' the controls to the connected state and start the List A preview player. Nothing happens if
    ''' no device has been chosen in devicesComboI9 yet.
    ''' </summary>
    Private Sub connectButtonI9_Click(sender As Object, e As EventArgs) Handles connectButtonI9.Click
        ' // set video resolution if resolutions are avaiable
        If videoDeviceI9 IsNot Nothing Then
            If videoDeviceI9.VideoCapabilities IsNot Nothing AndAlso videoDeviceI9.VideoCapabilities.Length <> 0 Then
                videoDeviceI9.VideoResolution = videoDeviceI9.VideoCapabilities(videoResolutionsComboI9.SelectedIndex)
            End If

            ' // subscribe to the snapshot event if provided
            If videoDeviceI9.SnapshotCapabilities IsNot Nothing AndAlso videoDeviceI9.SnapshotCapabilities.Length <> 0 Then
                videoDeviceI9.ProvideSnapshots = True
                videoDeviceI9.SnapshotResolution = videoDeviceI9.SnapshotCapabilities(snapshotResolutionsComboI9.SelectedIndex)
                ' Each connect adds a handler. Disconnect removes it only when ProvideSnapshots is
                ' on, and that is only set in this branch.
                AddHandler videoDeviceI9.SnapshotFrame, New NewFrameEventHandler(AddressOf videoDeviceI9_SnapshotFrame)
            End If

            EnableConnectionControls(False, "A")

            videoSourceA.VideoSource = videoDeviceI9
            videoSourceA.Start()
        End If

    End Sub

    ''' <summary>
    ''' Same as connectButtonI9_Click for the List B/C camera. It subscribes the same snapshot
    ''' handler, so the handler cannot tell the two cameras apart by sender and uses srcTakePicture
    ''' instead.
    ''' </summary>
    Private Sub connectButtonI92_Click(sender As Object, e As EventArgs) Handles connectButtonI92.Click
        ' // set video resolution if resolutions are avaiable
        If videoDeviceI92 IsNot Nothing Then
            If videoDeviceI92.VideoCapabilities IsNot Nothing AndAlso videoDeviceI92.VideoCapabilities.Length <> 0 Then
                videoDeviceI92.VideoResolution = videoDeviceI92.VideoCapabilities(videoResolutionsComboI92.SelectedIndex)
            End If

            ' // subscribe to the snapshot event if provided
            If videoDeviceI92.SnapshotCapabilities IsNot Nothing AndAlso videoDeviceI92.SnapshotCapabilities.Length <> 0 Then
                videoDeviceI92.ProvideSnapshots = True
                videoDeviceI92.SnapshotResolution = videoDeviceI92.SnapshotCapabilities(snapshotResolutionsComboI92.SelectedIndex)
                AddHandler videoDeviceI92.SnapshotFrame, New NewFrameEventHandler(AddressOf videoDeviceI9_SnapshotFrame)
            End If

            EnableConnectionControls(False, "BC")

            videoSourceBC.VideoSource = videoDeviceI92
            videoSourceBC.Start()
        End If

    End Sub


    ''' <summary>
    ''' "A" stops the List A camera, and any other value is treated as the List B/C camera. Stopping
    ''' only happens when the player still has a source, so a second call does nothing. WaitForStop
    ''' blocks the UI thread until the capture thread has ended, before the source is detached and
    ''' the preview blanked. The snapshot handler is then removed, and the controls return to the
    ''' disconnected state.
    ''' </summary>
    Private Sub Disconnect(ByVal strTipe As String)

        If strTipe.Trim = "A" Then
            If videoSourceA.VideoSource IsNot Nothing Then
                videoSourceA.SignalToStop()
                videoSourceA.WaitForStop()
                videoSourceA.VideoSource = Nothing
                pictureBox1A.Image = Nothing
                If videoDeviceI9.ProvideSnapshots Then
                    RemoveHandler videoDeviceI9.SnapshotFrame, New NewFrameEventHandler(AddressOf videoDeviceI9_SnapshotFrame)
                End If
                EnableConnectionControls(True, "A")
            End If
        Else
            If videoSourceBC.VideoSource IsNot Nothing Then
                videoSourceBC.SignalToStop()
                videoSourceBC.WaitForStop()
                videoSourceBC.VideoSource = Nothing
                PictureBox1BC.Image = Nothing
                If videoDeviceI92.ProvideSnapshots Then
                    RemoveHandler videoDeviceI92.SnapshotFrame, New NewFrameEventHandler(AddressOf videoDeviceI9_SnapshotFrame)
                End If
                EnableConnectionControls(True, "BC")

            End If
        End If


    End Sub

    ''' <summary>
    ''' Runs on the video source's capture thread, not the UI thread. The frame belongs to the
    ''' source and is only valid during the event, so a clone is handed on.
    ''' </summary>
    Private Sub videoDeviceI9_SnapshotFrame(ByVal sender As Object, ByVal eventArgs As NewFrameEventArgs)
        Console.WriteLine(eventArgs.Frame.Size)
        ShowSnapshotI9(CType(eventArgs.Frame.Clone(), Bitmap))
    End Sub

    ''' <summary>
    ''' Re-enters itself on the UI thread through Invoke when called from the capture thread. Invoke
    ''' waits, so the capture thread is held until the picture has been shown and saved.
    ''' srcTakePicture routes the picture to the List A or the List B/C preview and saves it under
    ''' the picture number picked in that list's combo. Any other flag value drops the picture.
    ''' </summary>
    Private Sub ShowSnapshotI9(ByVal snapshot As Bitmap)
        If Me.InvokeRequired Then
            Me.Invoke(New Action(Of Bitmap)(AddressOf ShowSnapshotI9), snapshot)
        Else
            If srcTakePicture = "A" Then
                pictureBox1A.Image = snapshot
                SaveDocument("A", cmbPictNoAI9.Text)
            ElseIf srcTakePicture = "BC" Then
                PictureBox1BC.Image = snapshot
                SaveDocument("BC", cmbPictNoBCI9.Text)
            End If
        End If
    End Sub

    Private Sub disconnectButtonI9_Click(sender As Object, e As EventArgs) Handles disconnectButtonI9.Click
        Disconnect("A")
    End Sub

    Private Sub disconnectButtonI92_Click(sender As Object, e As EventArgs) Handles disconnectButtonI92.Click
        Disconnect("BC")
    End Sub


    Private Sub triggerButtonI9_Click(sender As Object, e As EventArgs) Handles triggerButtonI9.Click
        ' The flag is set before the trigger because the snapshot arrives later through the shared
        ' handler. If the other camera is triggered before this picture arrives, the flag changes
        ' and both pictures are routed to the later list.
        srcTakePicture = "A"
        ' SimulateTrigger is only requested when snapshots were enabled during connect. Otherwise
        ' nothing is captured.
        If videoDeviceI9 IsNot Nothing AndAlso videoDeviceI9.ProvideSnapshots Then
            videoDeviceI9.SimulateTrigger()
        End If
    End Sub
    Private Sub triggerButtonI92_Click(sender As Object, e As EventArgs) Handles triggerButtonI92.Click
        ' Same as triggerButtonI9_Click for the List B/C camera.
        srcTakePicture = "BC"
        If videoDeviceI92 IsNot Nothing AndAlso videoDeviceI92.ProvideSnapshots Then
            videoDeviceI92.SimulateTrigger()
        End If

    End Sub

    ''' <summary>
    ''' Both device combos index the same videoDevices collection, so the combo items must be in
    ''' that collection's order. Each selection creates a fresh device object from the chosen
    ''' moniker and refreshes the List A resolution combos. Nothing happens when no video devices
    ''' were found.
    ''' </summary>
    Private Sub devicesComboI9_SelectedIndexChanged(sender As Object, e As EventArgs) Handles devicesComboI9.SelectedIndexChanged
        If videoDevices.Count <> 0 Then
            videoDeviceI9 = New VideoCaptureDevice(videoDevices(devicesComboI9.SelectedIndex).MonikerString)
            EnumeratedSupportedFrameSizesI9(videoDeviceI9)
        End If
    End Sub

    ''' <summary>
    ''' Same as devicesComboI9_SelectedIndexChanged, but it replaces videoDeviceI92 and refreshes
    ''' the List B/C resolution combos.
    ''' </summary>
    Private Sub devicesComboI92_SelectedIndexChanged(sender As Object, e As EventArgs) Handles devicesComboI92.SelectedIndexChanged
        If videoDevices.Count <> 0 Then
            videoDeviceI92 = New VideoCaptureDevice(videoDevices(devicesComboI92.SelectedIndex).MonikerString)
            EnumeratedSupportedFrameSizesI92(videoDeviceI92)
        End If
    End Sub


End Class
