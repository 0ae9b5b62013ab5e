''' <summary>
''' Lets the user choose a site and an employer, then passes both choices to frmMainMenu and closes.
''' On load, initData filters the site list by the current user's company name: an empty name gives
''' "", a name containing "farm" in any case gives "farm", and any other name gives "packing house".
''' The employer list is loaded without a filter. On Done, the setters run before SetFormTitle.
''' </summary>
Public Class frmSelectFarm
    Private objfarm As New MsFarm.Farm
    Private objEmployer As New MsEmployer.Employer
    Private objUser As New MsUser.User

    Private Sub frmSelectFarm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            Me.initData()
        Catch ex As Exception
            p_ShowEx(ex)
        End Try
    End Sub
    Private Sub p_ShowEx(ByVal objEx As Exception)
        MessageBox.Show(objEx.ToString)
    End Sub
    Private Sub initData()
        Dim tb As DataTable
        Dim user As MsUser.UserData = objUser.getDatByID(frmMainMenu.GetUserID)
        If user.strCompanyName.Trim = "" Then
            tb = objfarm.GetDataTableForCombo("")
        Else
            ' For example, "Green Farms Ltd" lowercases to text containing "farm", so it gets the
            ' "farm" filter.
            If user.strCompanyName.ToLower.Contains("farm") = True Then
                tb = objfarm.GetDataTableForCombo("farm")
            Else
                tb = objfarm.GetDataTableForCombo("packing house")
            End If
        End If

        Me.cmbFarm.DataSource = tb
        ' Display and value are the same column, so SelectedValue and Text hold the same site
        ' name.
        Me.cmbFarm.DisplayMember = "strFarm"
        Me.cmbFarm.ValueMember = "strFarm"

        Me.cmbEmployer.DataSource = objEmployer.GetDataTableForCombo()
        Me.cmbEmployer.DisplayMember = "EmployerName"
        ' Employers show their name but yield their ID as the selected value.
        Me.cmbEmployer.ValueMember = "ID"

    End Sub
    Private Sub cmbFarm_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles cmbFarm.SelectionChangeCommitted

    End Sub

    Private Sub btnDone_Click(sender As Object, e As EventArgs) Handles btnDone.Click
        ' The match ignores case. If the site list is empty, SelectedValue is Nothing and the
        ' click does nothing.
        If cmbFarm.SelectedValue Is Nothing Then Return
        If cmbFarm.SelectedValue.ToString.ToUpper = "PACKING HOUSE" Then
            ' This branch clears the report company name and the location, and it does not call
            ' SetFarmID.
            frmMainMenu.SetCompanyNameInReport("")
            frmMainMenu.SetLocationFarm("")
        Else
            frmMainMenu.SetFarmID(cmbFarm.SelectedValue)
            frmMainMenu.SetCompanyNameInReport(cmbFarm.SelectedValue)
            frmMainMenu.SetLocationFarm(cmbFarm.Text)
        End If

        frmMainMenu.SetEmployerID(cmbEmployer.SelectedValue)
        frmMainMenu.SetEmployerFarm(cmbEmployer.Text)

        frmMainMenu.SetFormTitle()
        Me.Close()

    End Sub
End Class
