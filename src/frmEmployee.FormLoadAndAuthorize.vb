' Prepares the employee form on load. It checks the user's group access and closes the form if
' viewing is denied; otherwise it shows or hides the action buttons by the granted rights, fills
' the fixed and data-bound combo boxes, loads the grid and the employee pick list, picks the data
' or login panel, and lists the DirectShow video devices. CheckAuthorize must run before
' SetAuthorizeButton, because it stores objGroupAccessData, which SetAuthorizeButton reads.
' Profile ID "1" skips both the access lookup and the button changes.
Imports AForge.Video
Imports AForge.Video.DirectShow
Imports GARVOVAN.ComponentLib

Partial Public Class frmEmployee
    Inherits System.Windows.Forms.Form

    Private WithEvents cmbDevice As System.Windows.Forms.ComboBox
    Private WithEvents videoSourcePlayer As AForge.Controls.VideoSourcePlayer
    Private WithEvents pictureBox As System.Windows.Forms.PictureBox
    Private WithEvents triggerButton As System.Windows.Forms.Button
    Private WithEvents disconnectButton As System.Windows.Forms.Button
    Private WithEvents connectButton As System.Windows.Forms.Button
    Private WithEvents Label35 As System.Windows.Forms.Label
    Private WithEvents snapshotResolutionsCombo As System.Windows.Forms.ComboBox
    Private WithEvents videoResolutionsCombo As System.Windows.Forms.ComboBox
    Private WithEvents Label36 As System.Windows.Forms.Label
    Private WithEvents devicesCombo As System.Windows.Forms.ComboBox
    Private WithEvents Label37 As System.Windows.Forms.Label

    Private Sub FormEmployee_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Not CheckAuthorize() Then
            Notification.ShowMessage("You do not have authorize to access this form!")
            ' Close is queued through BeginInvoke, so it runs after this Load handler returns
            ' rather than during it.
            BeginInvoke(New MethodInvoker(AddressOf Close))
        Else
            p_ActiveEditButton()
            SetAuthorizeButton()
            AddComboBoxItem()
            p_RefreshDataGrid()
            p_DGridCustomize()
            ' The data panel shows only when sessions are in use and the password was entered.
            ' Every other case shows the login panel.
            If frmMainMenu.GetBolUseSession = True Then
                If frmMainMenu.GetBolInputPassword = True Then
                    panelInformationDetailData.Visible = True
                    panelInformationDetailLogin.Visible = False
                Else
                    panelInformationDetailData.Visible = False
                    panelInformationDetailLogin.Visible = True
                End If
            Else
                panelInformationDetailData.Visible = False
                panelInformationDetailLogin.Visible = True
            End If


            p_FillCombo()
            LoadWebCam()

            ' The date range defaults to 01/01/1990 through today.
            dtmStartDate.Text = "01/01/1990"
            dtmEndDate.Text = Today.Date

            ' The company name box is enabled only when the main menu's company name is blank or
            ' only whitespace. Otherwise it keeps its designer state.
            If frmMainMenu.GetCompanyName.Trim = String.Empty Then txtCompanyName.Enabled = True
        End If

    End Sub

    Private Sub LoadWebCam()
        ' enumerate video devices
        videoDevices = New FilterInfoCollection(FilterCategory.VideoInputDevice)


        ' With no devices, a placeholder text is added so the list is never empty.
        If (videoDevices.Count = 0) Then
            devicesCombo.Items.Add("No DirectShow devices found")
        Else
            For Each device As FilterInfo In videoDevices
                devicesCombo.Items.Add(device.Name)
            Next
        End If

        ' Index 0 exists in both branches: either the first device or the placeholder.
        devicesCombo.SelectedIndex = 0

        EnableConnectionControls(True)
    End Sub

    Private Function CheckAuthorize() As Boolean
        If frmMainMenu.GetProfileID = "1" Then
            Return True
        End If

        ' The access row is keyed by user group, form name and module. It is kept in a field so
        ' SetAuthorizeButton can use it later.
        objGroupAccessData = objGroupAccess.getDatByID(frmMainMenu.GetUserGroupID, strFormName, frmMainMenu.GetUserModuleID)

        If objGroupAccessData.strView = False Then
            Return False
        End If

        Return True
    End Function

    Private Sub SetAuthorizeButton()
        ' For profile "1", every button keeps its designer visibility. Print and PrintMulti both
        ' follow the single print right.
        If frmMainMenu.GetProfileID <> "1" Then
            btnNew.Visible = objGroupAccessData.strInsert
            btnUpdate.Visible = objGroupAccessData.strUpdate
            btnDelete.Visible = objGroupAccessData.strDelete
            btnPrint.Visible = objGroupAccessData.strPrint
            btnPrintMulti.Visible = objGroupAccessData.strPrint
        End If
    End Sub

    Private Sub AddComboBoxItem()
        ' "-Select-" at index 0 is the default. cmbH2A has no placeholder and starts on "No".
        cmbOverTheAge.Items.Add("-Select-")
        cmbOverTheAge.Items.Add("Yes")
        cmbOverTheAge.Items.Add("No")
        cmbOverTheAge.SelectedIndex = 0

        cmbH2A.Items.Add("No")
        cmbH2A.Items.Add("Yes")
        cmbH2A.SelectedIndex = 0

        cmbImigrationStatus.Items.Add("-Select-")
        cmbImigrationStatus.Items.Add("US Citizen")
        cmbImigrationStatus.Items.Add("Non US Citizen")
        cmbImigrationStatus.Items.Add("A Lawful Permanent Resident")
        cmbImigrationStatus.Items.Add("Alien Authorized to Work")
        cmbImigrationStatus.SelectedIndex = 0

        cmbPosition.DataSource = objPosition.GetDataTableForCombo
        ' These display and value names must match the column names in the returned tables.
        cmbPosition.DisplayMember = "Positions"
        cmbPosition.ValueMember = "ID"

        cmbState.DataSource = objState.GetDataTableForCombo
        cmbState.DisplayMember = "strState"
        cmbState.ValueMember = "strAbbreviation"
    End Sub

    ''' <summary>
    ''' Fills the employee pick list of ddBtnEmployeeID (the Load box of the information tab). The
    ''' picked row's first column is the ID that ddBtnEmployeeID_OnSelected looks up.
    ''' </summary>
    Private Sub p_FillCombo()
        ddBtnEmployeeID.ParentForm = Me
        ddBtnEmployeeID.MainForm = "frmEmployee"
        ' Names and widths pair by position: nine of each, so "Emp ID" is 70 wide and "Address"
        ' 250.
        ddBtnEmployeeID.ColumnName = "Emp ID,Emp #,Badge #, First Name, Middle Name, Last Name, Address, Email, Phone No"
        ddBtnEmployeeID.ColumnSize = "70,100,100,100,100,100,250,100,100"
        ddBtnEmployeeID.RelatedControl = txtEmployeeIDLoad
        ddBtnEmployeeID.DataSource = objEmployee.GetEmployeeTableForCombo
    End Sub

    Private Sub p_RefreshDataGrid()
        dtgHeader.DataSource = objEmployee.GetDataTable
        ' The label counts the rows just bound to the grid.
        lblTotalEmployee.Text = "Total Data : " & dtgHeader.GetRecordCount.ToString()
    End Sub

    Private Sub p_ShowDuplicate()
        ' This binds the grid to duplicate rows only and updates the label the same way.
        ' p_RefreshDataGrid brings back the full list.
        dtgHeader.DataSource = objEmployee.GetDataTableDuplicateData
        lblTotalEmployee.Text = "Total Data : " & dtgHeader.GetRecordCount.ToString()
    End Sub

End Class
