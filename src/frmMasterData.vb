Imports System.Reflection
Imports GARVOVAN.ComponentLib

''' <summary>
''' The shape every master-data screen shares: the table's rows in a grid, one entry box per field
''' (made from the list the screen gives with AddColumn), and New, Save and Delete. A screen is a
''' subclass that names its columns and its data class's calls; the boxes are copied to and from
''' the data class's public fields of the same name. The group-access check and the audit-trail row
''' are Shared here so the other screens of this set use the same ones.
''' </summary>
Public Class frmMasterData

    Protected Enum ColumnKind
        Text
        Password
        Check
        Combo
        DateValue
    End Enum

    ''' <summary>
    ''' One entry box: strField is the data-class field it edits and the grid column it shows.
    ''' </summary>
    Protected Class MasterColumn
        Public strField As String
        Public strCaption As String
        Public enmKind As ColumnKind
        ' Shown only (identity numbers, names looked up elsewhere).
        Public bolReadOnly As Boolean
        ' Typed for a new row only; an existing row keeps it.
        Public bolKey As Boolean
        Public bolRequired As Boolean
        Public ctlEntry As Control
    End Class

    ' Set by the subclass in its Sub New.
    Protected strFormName As String = String.Empty
    Protected strAuditForm As String = String.Empty
    Protected strKeyField As String = String.Empty
    Protected bolAllowNew As Boolean = True
    Protected bolAllowSave As Boolean = True
    Protected bolAllowDelete As Boolean = True

    ' The row shown in the boxes: its key, or a new row not saved yet.
    Protected m_strKey As String = String.Empty
    Protected m_bolNew As Boolean = True

    Private m_lstColumns As New List(Of MasterColumn)
    Private m_arlGridColumns As New ArrayList
    Private m_intNextTop As Integer = 10
    Private m_objGroupAccessData As MsGroupAccess.GroupAccessData

#Region "What a screen gives"
    Protected Overridable Function GetDataTable() As DataTable
        Return New DataTable
    End Function

    Protected Overridable Function NewData() As Object
        Return Nothing
    End Function

    ''' <summary>
    ''' The data of the row with this key, or Nothing to fill the boxes from the grid row.
    ''' </summary>
    Protected Overridable Function GetData(ByVal strKey As String) As Object
        Return Nothing
    End Function

    ''' <summary>
    ''' Each returns False (after telling the user why) when nothing was written.
    ''' </summary>
    Protected Overridable Function InsertData(ByVal objData As Object) As Boolean
        Return False
    End Function

    Protected Overridable Function UpdateData(ByVal objData As Object, ByVal strOldKey As String) As Boolean
        Return False
    End Function

    Protected Overridable Function DeleteData(ByVal strKey As String) As Boolean
        Return False
    End Function

    ''' <summary>
    ''' Fills the combo boxes (SetComboSource/SetComboList); runs at Load.
    ''' </summary>
    Protected Overridable Sub p_FillCombo()
    End Sub

    ''' <summary>
    ''' Adds an entry box under the ones before it, and a grid column unless bolInGrid is False.
    ''' </summary>
    Protected Function AddColumn(ByVal strField As String, ByVal strCaption As String, _
                                 Optional ByVal enmKind As ColumnKind = ColumnKind.Text, _
                                 Optional ByVal bolKey As Boolean = False, _
                                 Optional ByVal bolRequired As Boolean = False, _
                                 Optional ByVal bolReadOnly As Boolean = False, _
                                 Optional ByVal bolInGrid As Boolean = True, _
                                 Optional ByVal intWidth As Integer = 120) As MasterColumn
        Dim col As New MasterColumn
        col.strField = strField
        col.strCaption = strCaption
        col.enmKind = enmKind
        col.bolKey = bolKey
        col.bolRequired = bolRequired
        col.bolReadOnly = bolReadOnly

        Select Case enmKind
            Case ColumnKind.Check
                col.ctlEntry = New CheckBox
            Case ColumnKind.Combo
                Dim cmb As New ComboBox
                cmb.DropDownStyle = ComboBoxStyle.DropDownList
                col.ctlEntry = cmb
            Case ColumnKind.DateValue
                Dim dtm As New DateTimePicker
                dtm.Format = DateTimePickerFormat.Short
                col.ctlEntry = dtm
            Case Else
                Dim txt As New TextBox
                txt.UseSystemPasswordChar = (enmKind = ColumnKind.Password)
                col.ctlEntry = txt
        End Select

        Dim lbl As New Label
        lbl.AutoSize = False
        lbl.Text = strCaption & If(bolRequired, " *", "")
        lbl.SetBounds(8, m_intNextTop + 3, 160, 18)
        col.ctlEntry.Name = "ctl" & strField
        col.ctlEntry.SetBounds(170, m_intNextTop, 185, 20)
        pnlEntry.Controls.Add(lbl)
        pnlEntry.Controls.Add(col.ctlEntry)
        m_intNextTop += 27

        m_lstColumns.Add(col)
        If bolInGrid AndAlso enmKind <> ColumnKind.Password Then
            AddGridColumn(strField, strCaption, intWidth, enmKind = ColumnKind.Check)
        End If
        Return col
    End Function

    ''' <summary>
    ''' A grid column with no entry box (a column of the list only).
    ''' </summary>
    Protected Sub AddGridColumn(ByVal strField As String, ByVal strCaption As String, Optional ByVal intWidth As Integer = 120, Optional ByVal bolCheck As Boolean = False)
        m_arlGridColumns.Add(dtgHeader.DataGridColumnStyle(strField, strCaption, intWidth, "", True, HorizontalAlignment.Left, _
            If(bolCheck, EnhancedDataGrid.GridFieldType.BooleanType, EnhancedDataGrid.GridFieldType.StringType)))
    End Sub

    ''' <summary>
    ''' Binds a combo to a table, with an empty first row to choose nothing.
    ''' </summary>
    Protected Sub SetComboSource(ByVal col As MasterColumn, ByVal dtb As DataTable, ByVal strDisplay As String, ByVal strValue As String)
        If dtb.Rows.Count = 0 OrElse dtb.Rows(0)(strValue).ToString <> String.Empty Then
            Dim dr As DataRow = dtb.NewRow
            For Each dc As DataColumn In dtb.Columns
                If dc.DataType Is GetType(String) Then dr(dc) = String.Empty
            Next
            dtb.Rows.InsertAt(dr, 0)
        End If
        Dim cmb As ComboBox = CType(col.ctlEntry, ComboBox)
        cmb.DisplayMember = strDisplay
        cmb.ValueMember = strValue
        cmb.DataSource = dtb
    End Sub

    ''' <summary>
    ''' A combo of fixed choices, each "value|text".
    ''' </summary>
    Protected Sub SetComboList(ByVal col As MasterColumn, ByVal ParamArray arrItems() As String)
        Dim dtb As New DataTable
        dtb.Columns.Add("strValue", GetType(String))
        dtb.Columns.Add("strText", GetType(String))
        For Each strItem As String In arrItems
            Dim arrPart() As String = strItem.Split("|"c)
            dtb.Rows.Add(arrPart(0), arrPart(arrPart.Length - 1))
        Next
        SetComboSource(col, dtb, "strText", "strValue")
    End Sub
#End Region

#Region "Group access and audit trail (shared by the screens of this set)"
    ''' <summary>
    ''' Profile "1" is always allowed; anyone else needs View rights on strFormName for their
    ''' group and module. objAccess returns the rights row (Nothing for profile "1").
    ''' </summary>
    Friend Shared Function CheckAuthorize(ByVal strFormName As String, Optional ByRef objAccess As MsGroupAccess.GroupAccessData = Nothing) As Boolean
        objAccess = Nothing
        If frmMainMenu.GetProfileID = "1" Then Return True

        Dim objGroupAccess As New MsGroupAccess.GroupAccess
        objAccess = objGroupAccess.getDatByID(frmMainMenu.GetUserGroupID, strFormName, frmMainMenu.GetUserModuleID)
        If objAccess.strView = False Then Return False
        Return True
    End Function

    Friend Shared Sub InsertToAuditTrail(ByVal strAction As String, ByVal strForm As String, ByVal strField As String, ByVal strOldValue As String, ByVal strNewValue As String, ByVal strKey As String)
        Dim objAuditTrail As New MsAuditTrailHistory.AuditTrailHistory
        Dim objAuditTrailData As New MsAuditTrailHistory.AuditTrailHistoryData
        objAuditTrailData.dtmDate = Now
        objAuditTrailData.Username = frmMainMenu.m_strUserID
        objAuditTrailData.strAction = strAction
        objAuditTrailData.strForm = strForm
        objAuditTrailData.strSubForm = ""
        objAuditTrailData.strField = strField
        objAuditTrailData.strID = strKey
        objAuditTrailData.strOldValue = strOldValue
        objAuditTrailData.strNewValue = strNewValue
        objAuditTrailData.strDescription = ""
        objAuditTrail.Insert(objAuditTrailData)
    End Sub

    Friend Shared Sub p_ShowEx(ByVal objEx As Exception)
        Dim frm As New frmExceptionHandlerMsgBox(objEx)
        frm.ShowDialog()
        frm.Dispose()
    End Sub
#End Region

    Private Sub frmMasterData_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        If Not CheckAuthorize(strFormName, m_objGroupAccessData) Then
            Notification.ShowMessage("You do not have authorize to access this form!")
            Me.BeginInvoke(New MethodInvoker(AddressOf Me.Close))
            Exit Sub
        End If

        Try
            p_SetAuthorizeButton()
            dtgHeader.ApplyColumnStyleSetting(m_arlGridColumns)
            p_FillCombo()
            p_RefreshDataGrid()
            InsertToAuditTrail("View", strAuditForm, "", "", "", "")
        Catch ex As Exception
            p_ShowEx(ex)
        End Try
    End Sub

    Private Sub p_SetAuthorizeButton()
        btnNew.Visible = bolAllowNew
        btnSave.Visible = bolAllowSave
        btnDelete.Visible = bolAllowDelete
        If m_objGroupAccessData IsNot Nothing Then
            btnNew.Visible = bolAllowNew AndAlso m_objGroupAccessData.strInsert
            btnSave.Visible = bolAllowSave AndAlso (m_objGroupAccessData.strInsert OrElse m_objGroupAccessData.strUpdate)
            btnDelete.Visible = bolAllowDelete AndAlso m_objGroupAccessData.strDelete
        End If
    End Sub

    Protected Sub p_RefreshDataGrid()
        dtgHeader.DataSource = GetDataTable()
        ' An empty read-only grid must not take the focus: Mono's DataGrid then edits a row it
        ' doesn't have.
        dtgHeader.Enabled = dtgHeader.GetRecordCount > 0
        If dtgHeader.GetRecordCount = 0 Then p_ClearEntry()
    End Sub

    ''' <summary>
    ''' Empty boxes for a new row; key boxes can be typed.
    ''' </summary>
    Private Sub p_ClearEntry()
        m_strKey = String.Empty
        m_bolNew = True
        For Each col As MasterColumn In m_lstColumns
            p_SetValue(col, Nothing)
        Next
        p_SetReadOnly()
    End Sub

    Private Sub p_SetReadOnly()
        For Each col As MasterColumn In m_lstColumns
            Dim bolReadOnly As Boolean = col.bolReadOnly OrElse (col.bolKey AndAlso Not m_bolNew)
            If TypeOf col.ctlEntry Is TextBox Then
                CType(col.ctlEntry, TextBox).ReadOnly = bolReadOnly
            Else
                col.ctlEntry.Enabled = Not bolReadOnly
            End If
        Next
    End Sub

    Private Sub dtgHeader_CurrentRowViewChanged() Handles dtgHeader.CurrentRowViewChanged
        Dim drv As DataRowView = dtgHeader.GetCurrentRowView()
        If drv Is Nothing Then Exit Sub

        Try
            m_strKey = drv.Row(strKeyField).ToString.Trim
            m_bolNew = False
            Dim objData As Object = GetData(m_strKey)
            For Each col As MasterColumn In m_lstColumns
                Dim objValue As Object = Nothing
                If objData IsNot Nothing Then
                    Dim objField As FieldInfo = p_GetField(objData, col.strField)
                    If objField IsNot Nothing Then objValue = objField.GetValue(objData)
                ElseIf drv.Row.Table.Columns.Contains(col.strField) Then
                    objValue = drv.Row(col.strField)
                End If
                p_SetValue(col, objValue)
            Next
            p_SetReadOnly()
        Catch ex As Exception
            p_ShowEx(ex)
        End Try
    End Sub

    Private Shared Function p_GetField(ByVal objData As Object, ByVal strField As String) As FieldInfo
        Return objData.GetType().GetField(strField, BindingFlags.Public Or BindingFlags.Instance Or BindingFlags.IgnoreCase)
    End Function

    ''' <summary>
    ''' A password box is never filled: the screen decides what a typed one means.
    ''' </summary>
    Private Sub p_SetValue(ByVal col As MasterColumn, ByVal objValue As Object)
        If IsDBNull(objValue) Then objValue = Nothing
        Select Case col.enmKind
            Case ColumnKind.Check
                CType(col.ctlEntry, CheckBox).Checked = objValue IsNot Nothing AndAlso objValue.ToString <> String.Empty AndAlso CBool(objValue)
            Case ColumnKind.Combo
                Dim cmb As ComboBox = CType(col.ctlEntry, ComboBox)
                If cmb.DataSource Is Nothing Then Exit Sub
                Dim strValue As String = If(objValue Is Nothing, String.Empty, objValue.ToString.Trim)
                cmb.SelectedValue = strValue
                If cmb.SelectedIndex < 0 AndAlso cmb.Items.Count > 0 Then cmb.SelectedIndex = 0
            Case ColumnKind.DateValue
                Dim dtm As DateTimePicker = CType(col.ctlEntry, DateTimePicker)
                If objValue IsNot Nothing AndAlso IsDate(objValue) AndAlso CDate(objValue) >= dtm.MinDate Then
                    dtm.Value = CDate(objValue)
                Else
                    dtm.Value = Today
                End If
            Case ColumnKind.Password
                col.ctlEntry.Text = String.Empty
            Case Else
                If objValue Is Nothing Then
                    col.ctlEntry.Text = String.Empty
                ElseIf TypeOf objValue Is Date Then
                    col.ctlEntry.Text = CDate(objValue).ToString("MM/dd/yyyy")
                Else
                    col.ctlEntry.Text = objValue.ToString.Trim
                End If
        End Select
    End Sub

    Protected Function p_GetValue(ByVal col As MasterColumn) As Object
        Select Case col.enmKind
            Case ColumnKind.Check
                Return CType(col.ctlEntry, CheckBox).Checked
            Case ColumnKind.Combo
                Dim cmb As ComboBox = CType(col.ctlEntry, ComboBox)
                If cmb.DataSource Is Nothing OrElse cmb.SelectedValue Is Nothing OrElse IsDBNull(cmb.SelectedValue) Then Return String.Empty
                Return cmb.SelectedValue.ToString
            Case ColumnKind.DateValue
                Return CType(col.ctlEntry, DateTimePicker).Value.Date
            Case Else
                Return col.ctlEntry.Text.Trim
        End Select
    End Function

    ''' <summary>
    ''' Copies every box except a password into the data field of the same name. An empty box
    ''' leaves a field that is not text as it was.
    ''' </summary>
    Private Sub p_UIToData(ByVal objData As Object)
        For Each col As MasterColumn In m_lstColumns
            If col.enmKind = ColumnKind.Password Then Continue For
            Dim objField As FieldInfo = p_GetField(objData, col.strField)
            If objField Is Nothing Then Continue For
            Dim objValue As Object = p_GetValue(col)
            If objField.FieldType IsNot GetType(String) AndAlso objValue.ToString = String.Empty Then Continue For
            objField.SetValue(objData, CTypeDynamic(objValue, objField.FieldType))
        Next
    End Sub

    Private Sub btnNew_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnNew.Click
        p_ClearEntry()
        For Each col As MasterColumn In m_lstColumns
            If col.ctlEntry.Enabled AndAlso Not (TypeOf col.ctlEntry Is TextBox AndAlso CType(col.ctlEntry, TextBox).ReadOnly) Then
                col.ctlEntry.Focus()
                Exit For
            End If
        Next
    End Sub

    Private Sub btnSave_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnSave.Click
        Try
            Dim strAuditKey As String = m_strKey
            For Each col As MasterColumn In m_lstColumns
                If col.bolRequired AndAlso p_GetValue(col).ToString = String.Empty AndAlso _
                   (m_bolNew OrElse col.enmKind <> ColumnKind.Password) Then
                    Notification.FillRequired()
                    col.ctlEntry.Focus()
                    Exit Sub
                End If
                If m_bolNew AndAlso strAuditKey = String.Empty AndAlso (col.bolKey OrElse col.bolRequired) Then
                    strAuditKey = p_GetValue(col).ToString
                End If
            Next

            Dim objData As Object = Nothing
            If Not m_bolNew Then objData = GetData(m_strKey)
            If objData Is Nothing Then objData = NewData()
            p_UIToData(objData)

            If m_bolNew Then
                If Not InsertData(objData) Then Exit Sub
                InsertToAuditTrail("Insert", strAuditForm, "", "", "", strAuditKey)
            Else
                If Not UpdateData(objData, m_strKey) Then Exit Sub
                InsertToAuditTrail("Update", strAuditForm, "", "", "", strAuditKey)
            End If
            Notification.ShowMessage("Data has been saved successfully")
            p_RefreshDataGrid()
        Catch ex As Exception
            p_ShowEx(ex)
        End Try
    End Sub

    Private Sub btnDelete_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnDelete.Click
        If m_bolNew OrElse m_strKey = String.Empty Then Exit Sub
        If MessageBox.Show("Do you want to delete this data ?", Me.Text, MessageBoxButtons.YesNo) <> DialogResult.Yes Then Exit Sub

        Try
            If Not DeleteData(m_strKey) Then Exit Sub
            InsertToAuditTrail("Delete", strAuditForm, "", m_strKey, "", m_strKey)
            Notification.ShowMessage("Data has been deleted successfully")
            p_RefreshDataGrid()
        Catch ex As Exception
            p_ShowEx(ex)
        End Try
    End Sub

End Class
