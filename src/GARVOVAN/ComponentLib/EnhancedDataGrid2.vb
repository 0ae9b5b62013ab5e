Namespace Global.GARVOVAN.ComponentLib

''' <summary>
''' An editable DataGrid shown through an EnhancedDataGridTableStyle; DataColumnChanging passes on
''' the bound table's ColumnChanging, so an edit can be checked or corrected before it is stored.
''' </summary>
Public Class EnhancedDataGrid2
    Inherits DataGrid

    Public Event DataColumnChanging(ByVal sender As DataTable, ByVal e As DataColumnChangeEventArgs)

    Private m_dtbBound As DataTable
    Private m_objTableStyle As EnhancedDataGridTableStyle
    Private m_arlColumns As ArrayList

    ''' <summary>
    ''' Shows the bound table, and tables bound later, through objTableStyle (replacing any
    ''' earlier style).
    ''' </summary>
    Public Sub AddTableStyle(ByVal objTableStyle As EnhancedDataGridTableStyle)
        m_objTableStyle = objTableStyle
        m_arlColumns = New ArrayList(objTableStyle.GridColumnStyles)
        EnhancedDataGrid.ApplyTableStyle(Me, m_objTableStyle, m_arlColumns)
    End Sub

    ''' <summary>
    ''' Entering the grid starts editing its current cell, which fails when the grid has no row.
    ''' </summary>
    Protected Overrides Sub OnEnter(ByVal e As EventArgs)
        Dim objManager As CurrencyManager = If(DataSource Is Nothing, Nothing, CType(BindingContext(DataSource, DataMember), CurrencyManager))
        If objManager Is Nothing OrElse objManager.Count = 0 Then Return
        MyBase.OnEnter(e)
    End Sub

    Protected Overrides Sub OnDataSourceChanged(ByVal e As EventArgs)
        MyBase.OnDataSourceChanged(e)
        If m_objTableStyle IsNot Nothing Then EnhancedDataGrid.ApplyTableStyle(Me, m_objTableStyle, m_arlColumns)
        p_HookTable()
    End Sub

    Protected Overrides Sub OnBindingContextChanged(ByVal e As EventArgs)
        MyBase.OnBindingContextChanged(e)
        p_HookTable()
    End Sub

    Private Sub p_HookTable()
        Dim dtbBound As DataTable = Nothing
        Dim objManager As CurrencyManager = EnhancedDataGrid.GetManager(Me)
        If objManager IsNot Nothing AndAlso TypeOf objManager.List Is DataView Then
            dtbBound = CType(objManager.List, DataView).Table
        End If
        If dtbBound Is m_dtbBound Then Exit Sub

        If m_dtbBound IsNot Nothing Then RemoveHandler m_dtbBound.ColumnChanging, AddressOf p_Table_ColumnChanging
        m_dtbBound = dtbBound
        If m_dtbBound IsNot Nothing Then AddHandler m_dtbBound.ColumnChanging, AddressOf p_Table_ColumnChanging
    End Sub

    Private Sub p_Table_ColumnChanging(ByVal sender As Object, ByVal e As DataColumnChangeEventArgs)
        RaiseEvent DataColumnChanging(CType(sender, DataTable), e)
    End Sub

End Class

''' <summary>
''' The columns an EnhancedDataGrid2 shows, in the order they are added.
''' </summary>
Public Class EnhancedDataGridTableStyle
    Inherits DataGridTableStyle

    ''' <summary>
    ''' The kind of column AddColumnStyle makes: a text box column that shows and edits the value
    ''' as text, whatever the column's data type.
    ''' </summary>
    Public Enum enumType
        EnumeratedColumnType
    End Enum

    Public Sub AddColumnStyle(ByVal strMappingName As String, ByVal strHeaderText As String, ByVal intWidth As Integer, _
                              Optional ByVal strFormat As String = "", Optional ByVal bolReadOnly As Boolean = False, _
                              Optional ByVal enmType As enumType = enumType.EnumeratedColumnType)
        Dim objColumn As New DataGridTextBoxColumn
        objColumn.MappingName = strMappingName
        objColumn.HeaderText = strHeaderText
        objColumn.Width = intWidth
        objColumn.Format = If(strFormat, String.Empty)
        objColumn.ReadOnly = bolReadOnly
        objColumn.NullText = String.Empty
        Me.GridColumnStyles.Add(objColumn)
    End Sub

End Class

End Namespace
