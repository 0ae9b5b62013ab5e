''' <summary>
''' The history of imported employees (EmployeeHistory, one row per imported line): search by
''' badge, employee number, name and created date, look at a row, delete it.
''' </summary>
Public Class frmEmployeeHistory
    Inherits frmMasterData

    ''' <summary>
    ''' Shared by GetDataTable, GetData and DeleteData, so searching, loading one row and deleting
    ''' all go through this one object.
    ''' </summary>
    Private objEmployeeHistory As New MsEmployeeHistory.EmployeeHistory
    Private txtSearchBadgeNo As New TextBox
    Private txtSearchEmployeeNo As New TextBox
    Private txtSearchFirstName As New TextBox
    Private txtSearchLastName As New TextBox
    Private dtmStartDate As New DateTimePicker
    ''' <summary>
    ''' Only the start picker gets a fixed value in the constructor; this one keeps the
    ''' DateTimePicker default of the current date until Clear sets it to Today.
    ''' </summary>
    Private dtmEndDate As New DateTimePicker
    Private WithEvents btnSearch As New Button
    Private WithEvents btnClear As New Button

    Public Sub New()
        MyBase.New()
        Me.Text = "Employee Import History"
        strFormName = "EmployeeHistory"
        strAuditForm = "Employee History"
        strKeyField = "ID"
        bolAllowNew = False
        bolAllowSave = False

        ' Import ID goes both to the grid here and to the detail fields below, where a second
        ' entry with bolInGrid:=False adds it.
        AddGridColumn("ImportID", "Import ID", 60)
        AddGridColumn("strImportDate", "Import Date", 75)
        AddColumn("BadgeNo", "Badge No", bolReadOnly:=True, intWidth:=70)
        AddColumn("EmployeeNo", "Employee No", bolReadOnly:=True, intWidth:=80)
        AddColumn("FirstName", "First Name", bolReadOnly:=True, intWidth:=100)
        AddColumn("MiddleName", "Middle Name", bolReadOnly:=True, bolInGrid:=False)
        AddColumn("LastName", "Last Name", bolReadOnly:=True, intWidth:=100)
        ' The grid shows one strAddress column, while the detail view shows Address, City, State
        ' and Postal Code separately.
        AddGridColumn("strAddress", "Address", 200)
        AddColumn("Address", "Address", bolReadOnly:=True, bolInGrid:=False)
        AddColumn("City", "City", bolReadOnly:=True, bolInGrid:=False)
        AddColumn("State", "State", bolReadOnly:=True, bolInGrid:=False)
        AddColumn("PostalCode", "Postal Code", bolReadOnly:=True, bolInGrid:=False)
        AddColumn("SocialSecurityNo", "Social Security No", bolReadOnly:=True, bolInGrid:=False)
        AddColumn("Gender", "Gender", bolReadOnly:=True, bolInGrid:=False)
        AddColumn("dtmBOD", "Birth Date", bolReadOnly:=True, bolInGrid:=False)
        AddColumn("ImigrationStatus", "Immigration Status", bolReadOnly:=True, bolInGrid:=False)
        AddColumn("dtmCreatedDate", "Created Date", bolReadOnly:=True, bolInGrid:=False)
        AddColumn("ImportID", "Import ID", bolReadOnly:=True, bolInGrid:=False)

        ' The search boxes above the list.
        Dim pnlSearch As New Panel
        pnlSearch.Dock = DockStyle.Top
        ' 58 pixels holds a caption at top 4 and a control at top 22, ending at 42, plus the
        ' buttons at 20, ending at 45.
        pnlSearch.Height = 58
        ' The left edges step by 105 and each box is 100 wide, leaving a 5-pixel gap. The last box
        ' ends at 630, just before Search at 640.
        p_AddSearchBox(pnlSearch, "Badge No", txtSearchBadgeNo, 5)
        p_AddSearchBox(pnlSearch, "Employee No", txtSearchEmployeeNo, 110)
        p_AddSearchBox(pnlSearch, "First Name", txtSearchFirstName, 215)
        p_AddSearchBox(pnlSearch, "Last Name", txtSearchLastName, 320)
        p_AddSearchBox(pnlSearch, "Created Date", dtmStartDate, 425)
        p_AddSearchBox(pnlSearch, "to", dtmEndDate, 530)
        dtmStartDate.Format = DateTimePickerFormat.Short
        dtmEndDate.Format = DateTimePickerFormat.Short
        ' With this start and an end of today, the first search covers every created date from
        ' 1990-01-01 on.
        dtmStartDate.Value = New Date(1990, 1, 1)
        btnSearch.Text = "Search"
        btnSearch.SetBounds(640, 20, 70, 25)
        btnClear.Text = "Clear"
        btnClear.SetBounds(715, 20, 70, 25)
        pnlSearch.Controls.Add(btnSearch)
        pnlSearch.Controls.Add(btnClear)
        Me.Controls.Add(pnlSearch)
    End Sub

    ''' <summary>
    ''' Puts the caption and the control at the same left edge, with the caption above the control,
    ''' both 100 wide.
    ''' </summary>
    Private Sub p_AddSearchBox(ByVal pnl As Panel, ByVal strCaption As String, ByVal ctl As Control, ByVal intLeft As Integer)
        Dim lbl As New Label
        lbl.Text = strCaption
        lbl.SetBounds(intLeft, 4, 100, 15)
        ctl.SetBounds(intLeft, 22, 100, 20)
        pnl.Controls.Add(lbl)
        pnl.Controls.Add(ctl)
    End Sub

    Protected Overrides Function GetDataTable() As DataTable
        ' The texts are trimmed and the middle name is always passed as "". .Date drops the time
        ' of day, so both ends of the range are whole days.
        Return objEmployeeHistory.GetDataTableSearch(txtSearchBadgeNo.Text.Trim, txtSearchEmployeeNo.Text.Trim, txtSearchFirstName.Text.Trim, "", txtSearchLastName.Text.Trim, dtmStartDate.Value.Date, dtmEndDate.Value.Date)
    End Function

    Protected Overrides Function GetData(ByVal strKey As String) As Object
        Return objEmployeeHistory.getDatByID(strKey)
    End Function

    ''' <summary>
    ''' True is returned once Delete returns; an exception from Delete reaches the caller instead.
    ''' </summary>
    Protected Overrides Function DeleteData(ByVal strKey As String) As Boolean
        objEmployeeHistory.Delete(strKey)
        Return True
    End Function

    Private Sub btnSearch_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnSearch.Click
        Try
            ' Any error during the refresh is shown with p_ShowEx, so it does not escape the click
            ' handler.
            p_RefreshDataGrid()
        Catch ex As Exception
            p_ShowEx(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Resets every filter to its starting value, then runs the search through btnSearch_Click, so
    ''' its error handling covers this refresh too.
    ''' </summary>
    Private Sub btnClear_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnClear.Click
        txtSearchBadgeNo.Text = String.Empty
        txtSearchEmployeeNo.Text = String.Empty
        txtSearchFirstName.Text = String.Empty
        txtSearchLastName.Text = String.Empty
        dtmStartDate.Value = New Date(1990, 1, 1)
        dtmEndDate.Value = Today
        btnSearch_Click(sender, e)
    End Sub
End Class
