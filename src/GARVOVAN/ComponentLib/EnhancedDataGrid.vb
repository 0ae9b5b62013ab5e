Imports System.ComponentModel

Namespace Global.GARVOVAN.ComponentLib

''' <summary>
''' A DataGrid over a bound table or view: column styles built by DataGridColumnStyle and applied by
''' ApplyColumnStyleSetting, navigation, and editing of the current row through its CurrencyManager.
''' </summary>
Public Class EnhancedDataGrid
    Inherits DataGrid

    ''' <summary>
    ''' The kind of column DataGridColumnStyle makes. The check box kinds make a DataGridBoolColumn
    ''' (CheckBoxNullable also allows the empty state); every other kind makes a text box column.
    ''' </summary>
    Public Enum GridFieldType
        GridFieldTypeNotSet
        GridFieldTypeTextBox
        TextBox
        TextBoxField
        TextBoxGrid
        Text
        StringType
        GridFieldTypeBoolean
        GridFieldTypeCheckBox
        CheckBox
        CheckBoxColumn
        CheckBoxControlType
        CheckBoxField
        CheckBoxGrid
        CheckBoxNullable
        GridCheckBox
        BooleanType
        BooleanValue
    End Enum

    ''' <summary>
    ''' Raised when another row becomes current, and when a new data source is bound.
    ''' </summary>
    Public Event CurrentRowViewChanged()

    Private m_objManager As CurrencyManager
    Private m_objTableStyle As DataGridTableStyle
    Private m_arlColumnStyles As ArrayList

    ''' <summary>
    ''' True: the Enter key moves to the next cell as Tab does.
    ''' </summary>
    Public Property EnterForTab() As Boolean

    ''' <summary>
    ''' True: one click on an editable check box cell toggles it.
    ''' </summary>
    Public Property SingleClickForBooleanColumn() As Boolean

#Region "Column styles"
    ''' <summary>
    ''' A new, empty list for the caller to fill with DataGridColumnStyle results.
    ''' </summary>
    Public ReadOnly Property DataGridColumnStyles() As ArrayList
        Get
            Return New ArrayList
        End Get
    End Property

    ''' <summary>
    ''' A column style for the bound column strMappingName. The last four arguments are accepted
    ''' for the callers' sake and not used.
    ''' </summary>
    Public Function DataGridColumnStyle(ByVal strMappingName As String, ByVal strHeaderText As String, ByVal intWidth As Integer, _
                                        Optional ByVal strFormat As String = "", Optional ByVal bolReadOnly As Boolean = True, _
                                        Optional ByVal enmAlignment As HorizontalAlignment = HorizontalAlignment.Left, _
                                        Optional ByVal enmFieldType As GridFieldType = GridFieldType.GridFieldTypeNotSet, _
                                        Optional ByVal objParam1 As Object = Nothing, Optional ByVal objParam2 As Object = Nothing, _
                                        Optional ByVal strParam3 As String = "", Optional ByVal objParam4 As Object = Nothing) As System.Windows.Forms.DataGridColumnStyle
        Dim objStyle As System.Windows.Forms.DataGridColumnStyle

        Select Case enmFieldType
            Case GridFieldType.GridFieldTypeBoolean, GridFieldType.GridFieldTypeCheckBox, GridFieldType.CheckBox, _
                 GridFieldType.CheckBoxColumn, GridFieldType.CheckBoxControlType, GridFieldType.CheckBoxField, _
                 GridFieldType.CheckBoxGrid, GridFieldType.CheckBoxNullable, GridFieldType.GridCheckBox, _
                 GridFieldType.BooleanType, GridFieldType.BooleanValue
                Dim objBool As New DataGridBoolColumn
                objBool.AllowNull = (enmFieldType = GridFieldType.CheckBoxNullable)
                objStyle = objBool
            Case Else
                Dim objText As New DataGridTextBoxColumn
                objText.Format = If(strFormat, String.Empty)
                objText.NullText = String.Empty
                objStyle = objText
        End Select

        objStyle.MappingName = strMappingName
        objStyle.HeaderText = strHeaderText
        objStyle.Width = intWidth
        objStyle.ReadOnly = bolReadOnly
        objStyle.Alignment = enmAlignment
        Return objStyle
    End Function

    ''' <summary>
    ''' Shows only the given column styles, in their order, for the bound table and for tables
    ''' bound later.
    ''' </summary>
    Public Sub ApplyColumnStyleSetting(ByVal arlColumnStyles As ArrayList)
        m_objTableStyle = New DataGridTableStyle
        m_objTableStyle.BackColor = Me.BackColor
        m_objTableStyle.AlternatingBackColor = Me.AlternatingBackColor
        m_objTableStyle.HeaderForeColor = Me.HeaderForeColor
        m_arlColumnStyles = New ArrayList(arlColumnStyles)
        ApplyTableStyle(Me, m_objTableStyle, m_arlColumnStyles)
    End Sub

    ''' <summary>
    ''' Makes objTableStyle, holding exactly arlColumns, the grid's only table style, named after
    ''' the bound table. Run again after each new data source: a grid that binds a table of
    ''' another name leaves the style unused or rebuilds its columns.
    ''' </summary>
    Friend Shared Sub ApplyTableStyle(ByVal objGrid As DataGrid, ByVal objTableStyle As DataGridTableStyle, ByVal arlColumns As IList)
        Dim strListName As String = GetListName(objGrid)
        Dim bolColumnsKept As Boolean = (objTableStyle.GridColumnStyles.Count = arlColumns.Count)
        For intCol As Integer = 0 To arlColumns.Count - 1
            If bolColumnsKept AndAlso objTableStyle.GridColumnStyles(intCol) IsNot arlColumns(intCol) Then bolColumnsKept = False
        Next
        If bolColumnsKept AndAlso objGrid.TableStyles.Count = 1 AndAlso objGrid.TableStyles(0) Is objTableStyle AndAlso _
           String.Equals(objTableStyle.MappingName, strListName, StringComparison.OrdinalIgnoreCase) Then Exit Sub

        objGrid.TableStyles.Clear()
        objTableStyle.MappingName = strListName
        If Not bolColumnsKept Then
            objTableStyle.GridColumnStyles.Clear()
            For Each objColumn As System.Windows.Forms.DataGridColumnStyle In arlColumns
                objTableStyle.GridColumnStyles.Add(objColumn)
            Next
        End If
        objGrid.TableStyles.Add(objTableStyle)
    End Sub

    ''' <summary>
    ''' The name a table style must carry to be used for the grid's bound list (the table's name).
    ''' </summary>
    Friend Shared Function GetListName(ByVal objGrid As DataGrid) As String
        Dim objManager As CurrencyManager = GetManager(objGrid)
        If objManager IsNot Nothing AndAlso TypeOf objManager.List Is ITypedList Then
            Return CType(objManager.List, ITypedList).GetListName(Nothing)
        End If
        Return String.Empty
    End Function

    Friend Shared Function GetManager(ByVal objGrid As DataGrid) As CurrencyManager
        If objGrid.DataSource Is Nothing OrElse objGrid.BindingContext Is Nothing Then Return Nothing
        Return TryCast(objGrid.BindingContext(objGrid.DataSource, objGrid.DataMember), CurrencyManager)
    End Function
#End Region

#Region "Binding"
    Protected Overrides Sub OnDataSourceChanged(ByVal e As EventArgs)
        MyBase.OnDataSourceChanged(e)
        If m_objTableStyle IsNot Nothing Then ApplyTableStyle(Me, m_objTableStyle, m_arlColumnStyles)
        p_EndColumnEdits()
        p_HookManager()
    End Sub

    ''' <summary>
    ''' Mono's check box column starts as if it were editing row 0 with nothing ticked: that row
    ''' draws unticked, and a commit of that edit stores False. A text column's edit box stays where
    ''' it was, with the old row's text, over the new rows. Each edit is ended once rows are bound.
    ''' </summary>
    Private Sub p_EndColumnEdits()
        If m_objTableStyle Is Nothing OrElse Not Me.IsHandleCreated Then Exit Sub
        For Each objColumn As System.Windows.Forms.DataGridColumnStyle In m_objTableStyle.GridColumnStyles
            If GetRecordCount() > 0 OrElse Not TypeOf objColumn Is DataGridBoolColumn Then Me.EndEdit(objColumn, 0, True)
        Next
    End Sub

    Protected Overrides Sub OnBindingContextChanged(ByVal e As EventArgs)
        MyBase.OnBindingContextChanged(e)
        p_HookManager()
    End Sub

    Private Sub p_HookManager()
        Dim objManager As CurrencyManager = GetManager(Me)
        If objManager Is m_objManager Then Exit Sub

        If m_objManager IsNot Nothing Then RemoveHandler m_objManager.CurrentChanged, AddressOf p_Manager_CurrentChanged
        m_objManager = objManager
        If m_objManager IsNot Nothing Then AddHandler m_objManager.CurrentChanged, AddressOf p_Manager_CurrentChanged
        RaiseEvent CurrentRowViewChanged()
    End Sub

    ''' <summary>
    ''' Mono's CurrencyManager moves off a current row that has left the list (a filter, a delete)
    ''' without telling the grid, whose current row then lies past the end; it is brought back.
    ''' </summary>
    Private Sub p_Manager_CurrentChanged(ByVal sender As Object, ByVal e As EventArgs)
        If Me.ReadOnly AndAlso Me.IsHandleCreated AndAlso m_objManager.Count > 0 AndAlso Me.CurrentRowIndex >= m_objManager.Count Then
            Me.CurrentRowIndex = m_objManager.Position
        End If
        RaiseEvent CurrentRowViewChanged()
    End Sub
#End Region

#Region "Rows"
    ''' <summary>
    ''' Entering the grid starts editing its current cell, which fails when the grid has no row.
    ''' </summary>
    Protected Overrides Sub OnEnter(ByVal e As EventArgs)
        If GetRecordCount() = 0 Then Return
        MyBase.OnEnter(e)
    End Sub

    Public Function GetRecordCount() As Integer
        Dim objManager As CurrencyManager = GetManager(Me)
        If objManager Is Nothing Then Return 0
        Return objManager.Count
    End Function

    ''' <summary>
    ''' The current row, or Nothing when the grid has none.
    ''' </summary>
    Public Function GetCurrentRowView() As DataRowView
        Dim objManager As CurrencyManager = GetManager(Me)
        If objManager Is Nothing OrElse objManager.Count = 0 OrElse objManager.Position < 0 Then Return Nothing
        Return TryCast(objManager.Current, DataRowView)
    End Function

    Public Sub GoToFirst()
        p_GoTo(0)
    End Sub

    Public Sub GoToPrevious()
        Dim objManager As CurrencyManager = GetManager(Me)
        If objManager IsNot Nothing Then p_GoTo(objManager.Position - 1)
    End Sub

    Public Sub GoToNext()
        Dim objManager As CurrencyManager = GetManager(Me)
        If objManager IsNot Nothing Then p_GoTo(objManager.Position + 1)
    End Sub

    Public Sub GoToLast()
        p_GoTo(GetRecordCount() - 1)
    End Sub

    Private Sub p_GoTo(ByVal intPosition As Integer)
        Dim objManager As CurrencyManager = GetManager(Me)
        If objManager Is Nothing OrElse objManager.Count = 0 Then Exit Sub
        objManager.Position = Math.Max(0, Math.Min(intPosition, objManager.Count - 1))
    End Sub

    ''' <summary>
    ''' Adds a new row and makes it current; the caller fills it and calls EndCurrentRowViewEdit.
    ''' Mono's grid moves to the first row of an empty list before it has made room for it, fails,
    ''' and then ignores every later row change, so that row is added while the grid is unbound.
    ''' </summary>
    Public Sub AddNewToCurrentRowView()
        Dim objManager As CurrencyManager = GetManager(Me)
        If objManager Is Nothing Then Exit Sub
        If objManager.Count > 0 Then
            objManager.AddNew()
            Exit Sub
        End If
        Dim objSource As Object = Me.DataSource
        Me.DataSource = Nothing
        objManager.AddNew()
        Me.DataSource = objSource
    End Sub

    ''' <summary>
    ''' Stores the current row. Mono's grid shows its current cell in an edit box that was filled
    ''' when the row was added, still blank; that box is filled again from the stored row.
    ''' </summary>
    Public Sub EndCurrentRowViewEdit()
        Dim objManager As CurrencyManager = GetManager(Me)
        If objManager IsNot Nothing Then objManager.EndCurrentEdit()
        Dim objColumn As System.Windows.Forms.DataGridColumnStyle = p_CurrentColumnStyle()
        If objColumn IsNot Nothing Then Me.BeginEdit(objColumn, Me.CurrentCell.RowNumber)
        Me.Refresh()
    End Sub

    Public Sub DeleteCurrentRowView()
        Dim objManager As CurrencyManager = GetManager(Me)
        If objManager Is Nothing OrElse objManager.Count = 0 OrElse objManager.Position < 0 Then Exit Sub
        objManager.RemoveAt(objManager.Position)
    End Sub
#End Region

#Region "Keyboard and mouse"
    Protected Overrides Function ProcessCmdKey(ByRef msg As Message, ByVal keyData As Keys) As Boolean
        If EnterForTab AndAlso keyData = Keys.Enter Then
            Return Me.ProcessDialogKey(Keys.Tab)
        End If
        ' Escape drops a new row, and Mono's grid then stores its edit of that row after the row
        ' has gone; so that edit is dropped first.
        Dim objColumn As System.Windows.Forms.DataGridColumnStyle = p_CurrentColumnStyle()
        If keyData = Keys.Escape AndAlso objColumn IsNot Nothing AndAlso GetCurrentRowView() IsNot Nothing AndAlso GetCurrentRowView().IsNew Then
            Me.EndEdit(objColumn, Me.CurrentCell.RowNumber, True)
        End If
        Return MyBase.ProcessCmdKey(msg, keyData)
    End Function

    ''' <summary>
    ''' Mono's grid fails on the keys of an empty list, as on entering it: there Tab moves on to the
    ''' next control and the other keys are left alone.
    ''' </summary>
    Protected Overrides Function ProcessDialogKey(ByVal keyData As Keys) As Boolean
        If GetRecordCount() > 0 Then Return MyBase.ProcessDialogKey(keyData)
        If (keyData And Keys.KeyCode) <> Keys.Tab OrElse Me.FindForm() Is Nothing Then Return False
        Return Me.FindForm().SelectNextControl(Me, (keyData And Keys.Shift) = 0, True, True, True)
    End Function

    ''' <summary>
    ''' The column style of the current cell; Nothing when the grid has no row.
    ''' </summary>
    Private Function p_CurrentColumnStyle() As System.Windows.Forms.DataGridColumnStyle
        If m_objTableStyle Is Nothing OrElse GetRecordCount() = 0 OrElse Me.CurrentCell.ColumnNumber >= m_objTableStyle.GridColumnStyles.Count Then Return Nothing
        Return m_objTableStyle.GridColumnStyles(Me.CurrentCell.ColumnNumber)
    End Function

    Protected Overrides Sub OnMouseDown(ByVal e As MouseEventArgs)
        If SingleClickForBooleanColumn AndAlso e.Button = MouseButtons.Left AndAlso p_ToggleBoolCell(e) Then Exit Sub
        MyBase.OnMouseDown(e)
    End Sub

    ''' <summary>
    ''' Makes a clicked, editable check box cell current and toggles its value. False when the
    ''' click was not on such a cell.
    ''' </summary>
    Private Function p_ToggleBoolCell(ByVal e As MouseEventArgs) As Boolean
        Dim objHit As HitTestInfo = Me.HitTest(e.X, e.Y)
        If objHit.Type <> HitTestType.Cell OrElse Me.ReadOnly Then Return False

        Dim objManager As CurrencyManager = GetManager(Me)
        If objManager Is Nothing OrElse m_objTableStyle Is Nothing OrElse m_objTableStyle.ReadOnly Then Return False
        If objHit.Column >= m_objTableStyle.GridColumnStyles.Count OrElse objHit.Row >= objManager.Count Then Return False

        Dim objColumn As DataGridBoolColumn = TryCast(m_objTableStyle.GridColumnStyles(objHit.Column), DataGridBoolColumn)
        If objColumn Is Nothing OrElse objColumn.ReadOnly OrElse objColumn.PropertyDescriptor Is Nothing Then Return False

        Me.Focus()
        Me.CurrentCell = New DataGridCell(objHit.Row, objHit.Column)
        ' Making the cell current starts Mono's edit of it with the old value, which its commit
        ' would write back: that edit is dropped before the value is toggled.
        Me.EndEdit(objColumn, objHit.Row, True)
        Dim objItem As Object = objManager.List(objHit.Row)
        Dim objValue As Object = objColumn.PropertyDescriptor.GetValue(objItem)
        Dim bolValue As Boolean = TypeOf objValue Is Boolean AndAlso CBool(objValue)
        objColumn.PropertyDescriptor.SetValue(objItem, Not bolValue)
        objManager.EndCurrentEdit()
        Me.Invalidate()
        Return True
    End Function
#End Region

End Class

End Namespace
