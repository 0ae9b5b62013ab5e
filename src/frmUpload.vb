' Lets a user see every employee in a grid and tick which ones to select, after first checking
' whether the user's group may view this form. On load, authorization runs before any data is
' fetched, and a failed check schedules the form to close instead of filling the grid. Each
' refresh fetches a new employee table and appends an unbound Boolean select column, so the ticks
' exist only in that table and are lost when it is replaced. Separate success and error grids show
' message tables, each with its own column styles.
Imports GARVOVAN.ComponentLib
Imports BadgeEntry.MsGroupAccess
Imports BadgeEntry.MsEmployees
Imports BadgeEntry.MsMessageUpload
Public Class frmUpload

#Region "Global Variables"
    Private objEmployee As New Employees
    Private objEmployeeBadge As New Employees
    Private objEmployeeEmployee As New Employees
    Private objEmployeeData As New EmployeesData

    Private objMessage As New MessageUpload
    Private objMessageData As New MessageData

    Private objGroupAccess As New GroupAccess
    Private objGroupAccessData As New GroupAccessData

    ''' <summary>
    ''' Passed as the form name to the group access lookup in CheckAuthorize, together with the
    ''' user's group and module IDs.
    ''' </summary>
    Const strFormName As String = "Upload"

#End Region

#Region "Form Load"
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If CheckAuthorize() = False Then
            Notification.ShowMessage("You do not have authorize to access this form!")
            ' Closing is posted through BeginInvoke so it runs after the Load handler returns,
            ' rather than while the form is still loading.
            Me.BeginInvoke(New MethodInvoker(AddressOf Me.Close))
        Else
            p_RefreshDataGrid()
            p_DGridCustomize()

        End If

    End Sub
#End Region

#Region "Function"
    Private Function CheckAuthorize() As Boolean
        ' Profile ID "1" skips the group lookup and is always allowed in; any other profile
        ' depends on the strView flag returned for its group, this form name and its module.
        If frmMainMenu.GetProfileID() = "1" Then
            Return True
        Else
            objGroupAccessData = objGroupAccess.getDatByID(frmMainMenu.GetUserGroupID(), strFormName, frmMainMenu.GetUserModuleID())
            If objGroupAccessData.strView = False Then
                Return False
            Else
                Return True
            End If
        End If
    End Function

    Private Sub p_RefreshDataGrid()
        Dim objDtEmployee As New DataTable
        objDtEmployee = objEmployee.GetDataTable
        ' The select column is added after the fetch, so it exists only in this in-memory table;
        ' the loop sets every row to False so no cell is left without a value.
        objDtEmployee.Columns.Add(New DataColumn("bolSelect", GetType(Boolean)))
        For Each objDrEmployee As DataRow In objDtEmployee.Rows
            objDrEmployee("bolSelect") = False
        Next

        dtgHeader.DataSource = objDtEmployee

    End Sub
    Private Sub p_RefreshDataGridMessage()
        Dim objDtMessageSuccess As New DataTable
        objDtMessageSuccess = objMessage.GetDataTableSuccess
        dtgDataSuccess.DataSource = objDtMessageSuccess
        dtgDataSuccess.Visible = True

        Dim objDtMessageError As New DataTable
        objDtMessageError = objMessage.GetDataTableError
        dtgDataError.DataSource = objDtMessageError
        dtgDataError.Visible = True

        ' Column styles are applied only after both message tables are bound.
        p_DGridCustomizeMessage()

    End Sub

#End Region

#Region "DataSet Customize"
    Private Sub p_DGridCustomize()
        Dim arlstEmployee As ArrayList = dtgHeader.DataGridColumnStyles()
        arlstEmployee.Add(dtgHeader.DataGridColumnStyle("BadgeNo", "Badge #", 80, String.Empty, True))
        arlstEmployee.Add(dtgHeader.DataGridColumnStyle("EmployeeNo", "Employee #", 80, String.Empty, True))

        arlstEmployee.Add(dtgHeader.DataGridColumnStyle("FirstName", "First Name", 100, String.Empty, True))
        arlstEmployee.Add(dtgHeader.DataGridColumnStyle("MiddleName", "Middle Name", 100, String.Empty, True))
        arlstEmployee.Add(dtgHeader.DataGridColumnStyle("LastName", "Last Name", 100, String.Empty, True))

        ' The select column differs from the others by passing False in place of True and by its
        ' Boolean field type, and binds to the bolSelect column added during refresh.
        arlstEmployee.Add(dtgHeader.DataGridColumnStyle("bolSelect", "Select", 50, String.Empty, False, HorizontalAlignment.Left, EnhancedDataGrid.GridFieldType.BooleanValue))
        dtgHeader.ApplyColumnStyleSetting(arlstEmployee)
    End Sub

    Private Sub p_DGridCustomizeMessage()
        'Create ColumnStyle Coll
        Dim arlstMessage As ArrayList = dtgDataSuccess.DataGridColumnStyles()
            arlstMessage.Add(dtgDataSuccess.DataGridColumnStyle("BadgeNo", "Badge No", 80, String.Empty, True))
            arlstMessage.Add(dtgDataSuccess.DataGridColumnStyle("EmployeeNo", "Employee No", 80, String.Empty, True))
            arlstMessage.Add(dtgDataSuccess.DataGridColumnStyle("Message", "Success Message", 300, String.Empty, True))
        'Apply ColumnStyle to DataGrid
        dtgDataSuccess.ApplyColumnStyleSetting(arlstMessage)

        'Create ColumnStyle Coll
        Dim arlstMessageError As ArrayList = dtgDataError.DataGridColumnStyles()
            arlstMessageError.Add(dtgDataError.DataGridColumnStyle("BadgeNo", "Badge No", 80, String.Empty, True))
            arlstMessageError.Add(dtgDataError.DataGridColumnStyle("EmployeeNo", "Employee No", 80, String.Empty, True))
            arlstMessageError.Add(dtgDataError.DataGridColumnStyle("Message", "Error Message", 300, String.Empty, True))
        'Apply ColumnStyle to DataGrid
        dtgDataError.ApplyColumnStyleSetting(arlstMessageError)
    End Sub
#End Region

#Region "Exceptional Handling"
    Private Sub p_ShowEx(ByVal objEx As Exception)
        Dim objfrmExceptionHandlerMsgBox As New GARVOVAN.ComponentLib.frmExceptionHandlerMsgBox(objEx)
        ' ShowDialog blocks until the user closes the dialog; the form is then disposed, because a
        ' form shown modally is not disposed when it closes.
        objfrmExceptionHandlerMsgBox.ShowDialog()
        objfrmExceptionHandlerMsgBox.Dispose()
    End Sub
#End Region

    Private Sub btnSelectAll_Click(sender As Object, e As EventArgs) Handles btnSelectAll.Click
        Dim objDtEmployee As New DataTable
        ' Ticks everything by fetching and binding a new table, not by changing the current rows,
        ' so any other edit in the grid is replaced as well.
        objDtEmployee = objEmployee.GetDataTable
        objDtEmployee.Columns.Add(New DataColumn("bolSelect", GetType(Boolean)))
        For Each objDrEmployee As DataRow In objDtEmployee.Rows
            objDrEmployee("bolSelect") = True
        Next

        dtgHeader.DataSource = objDtEmployee
    End Sub

    Private Sub btnDeselectAll_Click(sender As Object, e As EventArgs) Handles btnDeselectAll.Click
        ' Deselecting reuses the load-time refresh, which fetches the employees again and sets
        ' every select cell to False.
        p_RefreshDataGrid()
    End Sub
End Class
