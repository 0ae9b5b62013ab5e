Imports System.IO
Imports System.Reflection
Imports System.Windows.Forms
Imports Xunit
Imports BadgeEntry

''' <summary>
''' The tablet new-hire screen (frmEmployeeTablet, then frmEmployeeInput) through the program's
''' own forms: its pages, the photo and the two signature buttons.
''' </summary>
<Collection("Database")>
Public Class TabletTests

    ''' <summary>
    ''' Raises the protected OnClick through reflection, so the Click handlers run for any Control,
    ''' not only for types that offer PerformClick; DoEvents then lets queued messages run before
    ''' the test reads the result.
    ''' </summary>
    Private Shared Sub ClickButton(ByVal btn As Control)
        GetType(Control).GetMethod("OnClick", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(btn, {EventArgs.Empty})
        Application.DoEvents()
    End Sub

    ''' <summary>TAKE once the stand-in camera has shown its first frame.</summary>
    Private Shared Sub TakePicture(ByVal imgPreview As PictureBox, ByVal btnTake As Control)
        ' Pumps messages every 20 ms for at most ten seconds until the preview holds an image; if
        ' none arrives in time, TAKE is clicked anyway.
        Dim dtmUntil As Date = Now.AddSeconds(10)
        Do While imgPreview.Image Is Nothing AndAlso Now < dtmUntil
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        Loop
        ClickButton(btnTake)
    End Sub

    <Fact>
    Public Sub PagesMoveBothWaysAndThePhotoAndSignaturesAreSaved()
        ' Uses the project's default form instances, so the test drives the same form objects the
        ' program's own code refers to.
        Dim objForms As Global.BadgeEntry.My.MyProject.MyForms = Global.BadgeEntry.My.MyProject.Forms
        Dim frmMain As frmMainMenu = objForms.frmMainMenu
        frmMain.Show()
        ' If an earlier test left a session logged in, the first click logs out so the next click
        ' opens the login form fresh.
        If frmMain.btnLogin.Text = "Logout" Then frmMain.btnLogin.PerformClick()
        frmMain.btnLogin.PerformClick()
        objForms.frmLogin.txtUsername.Text = "admin"
        objForms.frmLogin.txtPassword.Text = "admin"
        Using objWatcher As New MessageBoxWatcher
            objForms.frmLogin.btnLogin.PerformClick()
            Application.DoEvents()
        End Using
        Dim objSetup As New MsSetup.Setup
        Dim objSetupData As MsSetup.SetupData = objSetup.getDatByID()
        ' Turns on the I-9 setting so the I-9 tabs are part of the page sequence walked below.
        objSetupData.bolIncludeI9 = True
        objSetup.Update(objSetupData)
        Dim frmTablet As frmEmployeeTablet = objForms.frmEmployeeTablet
        frmTablet.Show()
        Application.DoEvents()
        Try
            Dim frm As frmEmployeeInput
            Using objWatcher As New MessageBoxWatcher
                ' a new hire saved without a state, then opened from the list
                ClickButton(frmTablet.btnNew)
                objForms.frmEmployeeInput.txtBadgeID.Text = "T8S1"
                ClickButton(objForms.frmEmployeeInput.btnSave)
                Dim dtbList As DataTable = CType(frmTablet.gridView.DataSource, DataView).Table
                ' Finds the saved row's position in the underlying table by reference and uses it
                ' as the grid row index, which presumes the view lists rows in table order.
                Dim intRow As Integer = Array.IndexOf(dtbList.Rows.Cast(Of DataRow).ToArray, dtbList.Select("BadgeID = 'T8S1'")(0))
                ' dtgOverview is a container; its single child DataGridView is the one that
                ' receives the double-click.
                Dim dgv As DataGridView = frmTablet.dtgOverview.Controls.OfType(Of DataGridView).Single()
                ' Setting CurrentCell first means handlers that read the current row see the same
                ' row the event names.
                dgv.CurrentCell = dgv.Rows(intRow).Cells(0)
                GetType(DataGridView).GetMethod("OnCellDoubleClick", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(dgv, {New DataGridViewCellEventArgs(0, intRow)})
                Application.DoEvents()
                frm = objForms.frmEmployeeInput
                Assert.Equal("T8S1", frm.txtBadgeID.Text)
                Assert.Empty(objWatcher.Messages)
            End Using

            ' Four Next clicks expect I-9, I-9 info, W-4, then W-4 again, so Next on the last page
            ' must stay put; Prev then steps back one page to I-9 info.
            For Each objPage As DevExpress.XtraTab.XtraTabPage In {frm.tabFormI9, frm.tabFormI9Info, frm.tabFormW4, frm.tabFormW4}
                ClickButton(frm.btnNext2)
                Assert.Same(objPage, frm.tabControlData.SelectedTabPage)
            Next
            ClickButton(frm.btnPrev2)
            Assert.Same(frm.tabFormI9Info, frm.tabControlData.SelectedTabPage)

            ' the pad: a new signature file
            Using objTimer As New Timer With {.Interval = 50, .Enabled = True}
                ' The timer keeps ticking while the signature pad is open and presses Save on
                ' every open pad, so the click that opens it can finish without a user.
                AddHandler objTimer.Tick, Sub()
                                              For Each frmPad As frmShowSignature In Application.OpenForms.OfType(Of frmShowSignature).ToList
                                                  frmPad.btnSave.PerformClick()
                                              Next
                                          End Sub
                ClickButton(frm.btnSignature)
            End Using
            ' The signature path is relative, under the Employee Image folder, and must name a
            ' file that exists.
            Assert.StartsWith(Path.Combine("Employee Image", "EmpSig_"), frm.imgSignature.ImageLocation)
            Assert.True(File.Exists(frm.imgSignature.ImageLocation))

            ' the cameras: the badge's photo and signature files, which Save stores; the
            ' resolution is stored as its index in the list, as the employee screen's camera does
            Dim objSetting As New MsSettingParameter.SettingParameter
            ' Stores the resolution as the index "0"; the check after the first picture confirms
            ' it is still kept as that index.
            objSetting.updateDefaultWebcamResolution("0")
            Using objWatcher As New MessageBoxWatcher
                ClickButton(frm.btnWebcam)
                TakePicture(objForms.frmShowCamera.imgEmployee, objForms.frmShowCamera.btnTakePicture)
                Assert.Equal("0", objSetting.getData().strDefaultWebcamResolution)
                ClickButton(frm.btnSignatureCamera)
                TakePicture(objForms.frmShowCameraSignature.imgEmployee, objForms.frmShowCameraSignature.btnTakePicture)
                ClickButton(frm.btnSave)
                Assert.Empty(objWatcher.Messages)
            End Using
            ' After Save, the record reloaded by badge ID must name the Emp_ and EmpSig_ files
            ' built from the badge ID with a .JPG extension, and both files must exist.
            Dim objData As MsEmployeesTablet.EmployeesTabletData = New MsEmployeesTablet.EmployeesTablet().getDatByBadgeID("T8S1")
            Dim strFiles As String() = {Path.Combine("Employee Image", "Emp_T8S1.JPG"), Path.Combine("Employee Image", "EmpSig_T8S1.JPG")}
            Assert.Equal(strFiles, {objData.Picture, objData.Signature})
            Assert.True(strFiles.All(AddressOf File.Exists))
        Finally
            ' Closes the tablet form even when an assertion fails, so later tests in the Database
            ' collection don't start with it open.
            frmTablet.Close()
        End Try
    End Sub
End Class
