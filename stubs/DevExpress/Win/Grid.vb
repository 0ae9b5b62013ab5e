' Stand-in for DevExpress.XtraGrid (GridControl, GridView, GridColumn and their options and
' events): the rows of the bound DataTable/DataView are shown and edited in a Windows Forms
' DataGridView inside the GridControl. Row handles are positions in the bound list; a row added
' with AddNewRow has the handle NewItemRowHandle until it is posted. ValidateRow runs when the
' user leaves an edited row, RowUpdated after the row is posted to the list.
Imports System.ComponentModel
Imports System.Drawing
Imports System.Windows.Forms
Imports DevExpress.Data
Imports DevExpress.Utils
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid

Namespace DevExpress.XtraEditors.Repository

    Public Class RepositoryItemCollection
        Inherits ObjectModel.Collection(Of RepositoryItem)

        Public Sub AddRange(ByVal items As RepositoryItem())
            For Each objItem As RepositoryItem In items
                Add(objItem)
            Next
        End Sub
    End Class

End Namespace

Namespace DevExpress.Data

    ''' <summary>Maps row handles to list positions (they are the same here); Integer.MinValue for none.</summary>
    Public Class DataController
        Private ReadOnly mobjView As GridView

        Friend Sub New(ByVal objView As GridView)
            mobjView = objView
        End Sub

        ''' <summary>
        ''' Row handles and list positions are the same number here, so sorting or filtering never
        ''' separates them; in DevExpress the data controller maps row handles to list source rows,
        ''' and the two differ once the view is sorted or filtered.
        ''' </summary>
        Public Function GetControllerRowHandle(ByVal listSourceRow As Integer) As Integer
            If listSourceRow >= 0 AndAlso listSourceRow < mobjView.RowCount Then Return listSourceRow
            Return GridControl.InvalidRowHandle
        End Function

        Public Function GetListSourceRowIndex(ByVal controllerRow As Integer) As Integer
            If controllerRow >= 0 AndAlso controllerRow < mobjView.RowCount Then Return controllerRow
            Return Integer.MinValue
        End Function
    End Class

End Namespace

Namespace DevExpress.XtraGrid

    Public Class GridLevelNode
        Public Property RelationName As String = ""
        Public ReadOnly Property Nodes As New GridLevelNodeCollection()
    End Class

    Public Class GridLevelNodeCollection
        Inherits ObjectModel.Collection(Of GridLevelNode)

        Public Sub AddRange(ByVal nodes As GridLevelNode())
            For Each objNode As GridLevelNode In nodes
                Add(objNode)
            Next
        End Sub
    End Class

    Public Class ViewRepositoryCollection
        Inherits ObjectModel.Collection(Of BaseView)

        Public Sub AddRange(ByVal views As BaseView())
            For Each objView As BaseView In views
                Add(objView)
            Next
        End Sub
    End Class

    ''' <summary>Hosts the DataGridView (with a caption band and a filter row above it) that MainView drives.</summary>
    Public Class GridControl
        Inherits Control
        Implements ISupportInitialize

        Friend Const NewItemRowHandle As Integer = -2147483647
        Friend Const InvalidRowHandle As Integer = Integer.MinValue

        Friend ReadOnly Grid As New InnerGrid()
        Friend ReadOnly FilterPanel As New Panel()
        Friend ReadOnly GroupLabel As New Label()
        Private mobjDataSource As Object
        Private mobjMainView As BaseView
        Private mintInit As Integer

        Public Sub New()
            Grid.Dock = DockStyle.Fill
            Grid.BackgroundColor = SystemColors.Window
            Grid.RowHeadersWidth = 24
            Grid.MultiSelect = False
            Grid.AllowUserToAddRows = False
            Grid.AllowUserToDeleteRows = False
            Grid.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill
            FilterPanel.Dock = DockStyle.Top
            FilterPanel.Visible = False
            GroupLabel.Dock = DockStyle.Top
            GroupLabel.AutoSize = False
            GroupLabel.TextAlign = ContentAlignment.MiddleLeft
            GroupLabel.BackColor = SystemColors.ControlDark
            GroupLabel.ForeColor = SystemColors.ControlLightLight
            GroupLabel.Visible = False
            Controls.Add(Grid)
            Controls.Add(FilterPanel)
            Controls.Add(GroupLabel)
        End Sub

        ''' <summary>
        ''' LevelTree, ViewCollection and RepositoryItems are only stored and are never read in this
        ''' stub, so no detail views are built from the level tree as DevExpress does for
        ''' master-detail grids.
        ''' </summary>
        Public ReadOnly Property LevelTree As New GridLevelNode()
        Public ReadOnly Property ViewCollection As New ViewRepositoryCollection()
        Public ReadOnly Property RepositoryItems As New RepositoryItemCollection()

        Public Property DataSource As Object
            Get
                Return mobjDataSource
            End Get
            Set(ByVal value As Object)
                mobjDataSource = value
                ApplyView()
            End Set
        End Property

        Public Property MainView As BaseView
            Get
                Return mobjMainView
            End Get
            Set(ByVal value As BaseView)
                mobjMainView = value
                If value IsNot Nothing AndAlso value.GridControl IsNot Me Then value.GridControl = Me
                ApplyView()
            End Set
        End Property

        ''' <summary>Lays the grid out from the main view and binds the data source.</summary>
        Friend Sub ApplyView()
            If mintInit > 0 Then Return
            Dim objView As GridView = TryCast(mobjMainView, GridView)
            If objView IsNot Nothing Then
                objView.Bind(mobjDataSource)
            Else
                Grid.AutoGenerateColumns = True
                Grid.DataSource = mobjDataSource
            End If
        End Sub

        ''' <summary>The DataGridView, telling its view when Esc is pressed outside a cell editor
        ''' (the key comes as a dialog key on .NET and as a key press on Mono).</summary>
        Friend Class InnerGrid
            Inherits DataGridView

            Friend Event EscapePressed As EventHandler

            Protected Overrides Function ProcessDialogKey(ByVal keyData As Keys) As Boolean
                If keyData = Keys.Escape AndAlso Not IsCurrentCellInEditMode Then RaiseEvent EscapePressed(Me, EventArgs.Empty)
                Return MyBase.ProcessDialogKey(keyData)
            End Function

            Protected Overrides Sub OnKeyDown(ByVal e As KeyEventArgs)
                If e.KeyData = Keys.Escape AndAlso Not IsCurrentCellInEditMode Then RaiseEvent EscapePressed(Me, EventArgs.Empty)
                MyBase.OnKeyDown(e)
            End Sub
        End Class

        Private Sub BeginInit() Implements ISupportInitialize.BeginInit
            mintInit += 1
        End Sub

        Private Sub EndInit() Implements ISupportInitialize.EndInit
            If mintInit > 0 Then mintInit -= 1
            ApplyView()
        End Sub
    End Class

End Namespace

Namespace DevExpress.XtraGrid.Columns

    Public Enum AutoFilterCondition
        [Default]
        Contains
    End Enum

    Public Class OptionsColumn
        Public Property AllowEdit As Boolean = True
        Public Property [ReadOnly] As Boolean
    End Class

    Public Class OptionsColumnFilter
        Public Property AutoFilterCondition As AutoFilterCondition = AutoFilterCondition.Default
    End Class

    Public Class OptionsColumnEditForm
        Public Property Visible As DefaultBoolean = DefaultBoolean.Default
    End Class

    ''' <summary>A column of a grid view: the field it shows, its caption, place, width, format and editor.</summary>
    Public Class GridColumn
        Inherits Component

        Private mblnVisible As Boolean
        Private mintVisibleIndex As Integer = -1

        Public Property Caption As String = ""
        Public Property FieldName As String = ""
        Public Property Name As String = ""
        Public Property ColumnEdit As RepositoryItem
        Public Property UnboundType As UnboundColumnType = UnboundColumnType.Bound
        Public Property Width As Integer = 75
        Public ReadOnly Property DisplayFormat As New FormatInfo()
        Public ReadOnly Property OptionsColumn As New OptionsColumn()
        Public ReadOnly Property OptionsFilter As New OptionsColumnFilter()
        Public ReadOnly Property OptionsEditForm As New OptionsColumnEditForm()
        Public ReadOnly Property AppearanceHeader As New AppearanceObject()

        Public Property Visible As Boolean
            Get
                Return mblnVisible
            End Get
            Set(ByVal value As Boolean)
                mblnVisible = value
                If Not value Then mintVisibleIndex = -1
            End Set
        End Property

        Public Property VisibleIndex As Integer
            Get
                Return mintVisibleIndex
            End Get
            Set(ByVal value As Integer)
                mintVisibleIndex = value
                mblnVisible = value >= 0
            End Set
        End Property
    End Class

    Public Class GridColumnCollection
        Inherits ObjectModel.Collection(Of GridColumn)

        Public Sub AddRange(ByVal columns As GridColumn())
            For Each objColumn As GridColumn In columns
                Add(objColumn)
            Next
        End Sub

        ''' <summary>The column showing the field, or Nothing.</summary>
        Default Public Overloads ReadOnly Property Item(ByVal fieldName As String) As GridColumn
            Get
                For Each objColumn As GridColumn In Me
                    If String.Equals(objColumn.FieldName, fieldName, StringComparison.OrdinalIgnoreCase) Then Return objColumn
                Next
                Return Nothing
            End Get
        End Property
    End Class

End Namespace

Namespace DevExpress.XtraGrid.Views.Base

    Public Enum ShowFilterPanelMode
        [Default]
        ShowAlways
        Never
    End Enum

    Public Class RowObjectEventArgs
        Inherits EventArgs

        Private ReadOnly mintRowHandle As Integer
        Private ReadOnly mobjRow As Object

        Public Sub New(ByVal rowHandle As Integer, ByVal row As Object)
            mintRowHandle = rowHandle
            mobjRow = row
        End Sub

        Public ReadOnly Property RowHandle As Integer
            Get
                Return mintRowHandle
            End Get
        End Property

        Public ReadOnly Property Row As Object
            Get
                Return mobjRow
            End Get
        End Property
    End Class

    Public Class ValidateRowEventArgs
        Inherits RowObjectEventArgs

        Public Sub New(ByVal rowHandle As Integer, ByVal row As Object)
            MyBase.New(rowHandle, row)
        End Sub

        Public Property Valid As Boolean = True
    End Class

    Public Class InvalidRowExceptionEventArgs
        Inherits EventArgs

        Public Property ExceptionMode As ExceptionMode = ExceptionMode.DisplayError
    End Class

    ''' <summary>A view of a grid control's data.</summary>
    Public Class BaseView
        Inherits Component
        Implements ISupportInitialize

        Private mobjGridControl As GridControl

        Public Property Name As String = ""

        Public Property GridControl As GridControl
            Get
                Return mobjGridControl
            End Get
            Set(ByVal value As GridControl)
                mobjGridControl = value
                If value IsNot Nothing AndAlso value.MainView Is Nothing Then value.MainView = Me
            End Set
        End Property

        ''' <summary>
        ''' Empty here, whereas DevExpress suspends the view's updates until EndInit; here only
        ''' EndInit acts, by calling ApplyView on the owning control.
        ''' </summary>
        Private Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Private Sub EndInit() Implements ISupportInitialize.EndInit
            If mobjGridControl IsNot Nothing Then mobjGridControl.ApplyView()
        End Sub
    End Class

End Namespace

Namespace DevExpress.XtraGrid.Views.Grid

    Public Enum GridEditingMode
        [Default]
        EditForm
    End Enum

    Public Enum NewItemRowPosition
        None
        Top
    End Enum

    Public Class GridOptionsBehavior
        Public Property AllowAddRows As DefaultBoolean = DefaultBoolean.Default
        Public Property AllowDeleteRows As DefaultBoolean = DefaultBoolean.Default
        Public Property Editable As Boolean = True
        Public Property [ReadOnly] As Boolean
        ''' <summary>
        ''' EditingMode is never read in this stub, so EditForm does not open an edit form as it
        ''' does in DevExpress.
        ''' </summary>
        Public Property EditingMode As GridEditingMode = GridEditingMode.Default
    End Class

    Public Class GridOptionsView
        Public Property HeaderFilterButtonShowMode As FilterButtonShowMode = FilterButtonShowMode.Default
        ''' <summary>
        ''' NewItemRowPosition and AllowAddRows are never read, and the inner grid's
        ''' AllowUserToAddRows stays False, so Top shows no new item row here as it does in
        ''' DevExpress; rows can be added only through AddNewRow.
        ''' </summary>
        Public Property NewItemRowPosition As NewItemRowPosition = NewItemRowPosition.None
        Public Property ShowAutoFilterRow As Boolean
        Public Property ShowFilterPanelMode As ShowFilterPanelMode = ShowFilterPanelMode.Default
    End Class

    Public Class GridOptionsFilter
        Public Property AllowFilterEditor As Boolean = True
    End Class

    Public Class GridViewAppearances
        Public ReadOnly Property FilterCloseButton As New AppearanceObject()
        Public ReadOnly Property FilterPanel As New AppearanceObject()
        Public ReadOnly Property GroupPanel As New AppearanceObject()
        Public ReadOnly Property HeaderPanel As New AppearanceObject()
        Public ReadOnly Property Row As New AppearanceObject()
    End Class

    Public Class InitNewRowEventArgs
        Inherits EventArgs

        Private ReadOnly mintRowHandle As Integer

        Public Sub New(ByVal rowHandle As Integer)
            mintRowHandle = rowHandle
        End Sub

        Public ReadOnly Property RowHandle As Integer
            Get
                Return mintRowHandle
            End Get
        End Property
    End Class

    ''' <summary>Table view of the grid control's rows, shown in its DataGridView.</summary>
    Public Class GridView
        Inherits BaseView

        Private ReadOnly mobjDataController As DataController
        Private mobjList As Object
        Private mblnHooked As Boolean
        Private mobjNewItem As Object
        Private mobjDirtyItem As Object
        Private mintCurrentRow As Integer = -1
        Private mintValidatingRow As Integer = -1
        Private ReadOnly mlstFilterBoxes As New List(Of TextBox)

        Public Event ColumnFilterChanged As EventHandler
        Public Event DoubleClick As EventHandler
        Public Event InitNewRow(ByVal sender As Object, ByVal e As InitNewRowEventArgs)
        Public Event InvalidRowException(ByVal sender As Object, ByVal e As InvalidRowExceptionEventArgs)
        Public Event RowUpdated(ByVal sender As Object, ByVal e As RowObjectEventArgs)
        Public Event ValidateRow(ByVal sender As Object, ByVal e As ValidateRowEventArgs)

        Public Sub New()
            mobjDataController = New DataController(Me)
        End Sub

        Public ReadOnly Property Columns As New GridColumnCollection()
        Public ReadOnly Property OptionsBehavior As New GridOptionsBehavior()
        Public ReadOnly Property OptionsView As New GridOptionsView()
        Public ReadOnly Property OptionsFilter As New GridOptionsFilter()
        Public ReadOnly Property Appearance As New GridViewAppearances()
        ''' <summary>
        ''' ActiveFilterEnabled is never read; the auto filter row's text always filters, unlike
        ''' DevExpress, where False turns the active filter off.
        ''' </summary>
        Public Property ActiveFilterEnabled As Boolean = True
        Public Property GroupPanelText As String = ""

        Public ReadOnly Property DataController As DataController
            Get
                Return mobjDataController
            End Get
        End Property

        ''' <summary>The bound list (a DataTable is shown through its DefaultView).</summary>
        Public ReadOnly Property DataSource As Object
            Get
                Return mobjList
            End Get
        End Property

        ''' <summary>Rows in the list (after its filter), not counting a row added and not yet posted.</summary>
        Public ReadOnly Property RowCount As Integer
            Get
                Dim lst As IList = TryCast(mobjList, IList)
                If lst Is Nothing Then Return 0
                Return If(mobjNewItem IsNot Nothing, Math.Max(0, lst.Count - 1), lst.Count)
            End Get
        End Property

        ''' <summary>
        ''' Read-only in this stub, unlike DevExpress, where FocusedRowHandle can be set to move the
        ''' focus; here focus moves only through the inner grid's CurrentCell.
        ''' </summary>
        Public ReadOnly Property FocusedRowHandle As Integer
            Get
                If GridControl Is Nothing OrElse GridControl.Grid.CurrentRow Is Nothing Then Return GridControl.InvalidRowHandle
                Dim objRow As DataGridViewRow = GridControl.Grid.CurrentRow
                If mobjNewItem IsNot Nothing AndAlso objRow.DataBoundItem Is mobjNewItem Then Return GridControl.NewItemRowHandle
                Return objRow.Index
            End Get
        End Property

        Public Function GetFocusedRow() As Object
            Return GetRow(FocusedRowHandle)
        End Function

        Public Function GetVisibleIndex(ByVal rowHandle As Integer) As Integer
            If rowHandle >= 0 AndAlso rowHandle < RowCount Then Return rowHandle
            Return -1
        End Function

        Public Function GetRowCellValue(ByVal rowHandle As Integer, ByVal column As GridColumn) As Object
            Dim objRow As Object = GetRow(rowHandle)
            If objRow Is Nothing OrElse column Is Nothing Then Return Nothing
            If TypeOf objRow Is DataRowView Then
                Dim drv As DataRowView = DirectCast(objRow, DataRowView)
                If drv.Row.Table.Columns.Contains(column.FieldName) Then Return drv(column.FieldName)
                Return Nothing
            End If
            Dim objProperty As PropertyDescriptor = TypeDescriptor.GetProperties(objRow).Find(column.FieldName, True)
            Return If(objProperty Is Nothing, Nothing, objProperty.GetValue(objRow))
        End Function

        Public Sub SetRowCellValue(ByVal rowHandle As Integer, ByVal column As GridColumn, ByVal value As Object)
            Dim objRow As Object = GetRow(rowHandle)
            If objRow Is Nothing OrElse column Is Nothing Then Return
            If TypeOf objRow Is DataRowView Then
                Dim drv As DataRowView = DirectCast(objRow, DataRowView)
                If Not drv.Row.Table.Columns.Contains(column.FieldName) Then Return
                drv(column.FieldName) = If(value, DBNull.Value)
            Else
                Dim objProperty As PropertyDescriptor = TypeDescriptor.GetProperties(objRow).Find(column.FieldName, True)
                If objProperty Is Nothing Then Return
                objProperty.SetValue(objRow, value)
            End If
            If GridControl Is Nothing Then Return
            Dim dgv As DataGridView = GridControl.Grid
            If dgv.CurrentRow IsNot Nothing AndAlso dgv.CurrentRow.DataBoundItem Is objRow Then mobjDirtyItem = objRow
            dgv.Invalidate()
        End Sub

        Public Sub DeleteRow(ByVal rowHandle As Integer)
            Dim objRow As Object = GetRow(rowHandle)
            If objRow Is mobjNewItem Then mobjNewItem = Nothing
            If objRow Is mobjDirtyItem Then mobjDirtyItem = Nothing
            If TypeOf objRow Is DataRowView Then
                DirectCast(objRow, DataRowView).Delete()
            ElseIf objRow IsNot Nothing Then
                DirectCast(mobjList, IList).Remove(objRow)
            End If
        End Sub

        ''' <summary>Adds a row to the list, focuses it and raises InitNewRow for it.</summary>
        Public Sub AddNewRow()
            If GridControl Is Nothing OrElse Not TypeOf mobjList Is IBindingList Then Return
            Dim dgv As DataGridView = GridControl.Grid
            mobjNewItem = Nothing
            Dim dv As DataView = TryCast(mobjList, DataView)
            If dv IsNot Nothing Then
                ' Put in the table at once (the grid keeps treating it as new until it is posted).
                Dim dr As DataRow = dv.Table.NewRow()
                Try
                    ' The row goes straight into the table's Rows, so table events and Rows.Count
                    ' see it before it is posted, unlike the pending row that DataView.AddNew
                    ' gives in DevExpress; AddNew is used only if this step fails.
                    dv.Table.Rows.Add(dr)
                    mobjNewItem = dv.Cast(Of DataRowView)().FirstOrDefault(Function(drv) drv.Row Is dr)
                Catch ex As Exception
                    mobjNewItem = Nothing
                End Try
            End If
            If mobjNewItem Is Nothing Then mobjNewItem = DirectCast(mobjList, IBindingList).AddNew()
            mobjDirtyItem = mobjNewItem
            Dim intIndex As Integer = DirectCast(mobjList, IList).IndexOf(mobjNewItem)
            If intIndex >= 0 AndAlso intIndex < dgv.Rows.Count Then
                Dim objCell As DataGridViewCell = FirstEditableCell(intIndex)
                If objCell IsNot Nothing AndAlso objCell IsNot dgv.CurrentCell Then dgv.CurrentCell = objCell
            End If
            RaiseEvent InitNewRow(Me, New InitNewRowEventArgs(GridControl.NewItemRowHandle))
            dgv.Invalidate()
        End Sub

        ''' <summary>Starts editing the focused row in place.</summary>
        Public Sub ShowInplaceEditForm()
            If GridControl Is Nothing OrElse GridControl.Grid.CurrentRow Is Nothing Then Return
            Dim dgv As DataGridView = GridControl.Grid
            ' DevExpress shows an inline edit form with an editor for each column; here the first
            ' editable visible cell just gets the focus and, for a text cell, its editor.
            Dim objCell As DataGridViewCell = FirstEditableCell(dgv.CurrentRow.Index)
            dgv.Focus()
            If objCell Is Nothing Then Return
            If objCell IsNot dgv.CurrentCell Then dgv.CurrentCell = objCell
            If TypeOf objCell Is DataGridViewTextBoxCell Then dgv.BeginEdit(True)
        End Sub

        ''' <summary>Marks the cell of the row being validated (or the focused row) with the error.</summary>
        Public Sub SetColumnError(ByVal column As GridColumn, ByVal errorText As String)
            If GridControl Is Nothing Then Return
            Dim dgv As DataGridView = GridControl.Grid
            Dim intRow As Integer = If(mintValidatingRow >= 0, mintValidatingRow, If(dgv.CurrentRow Is Nothing, -1, dgv.CurrentRow.Index))
            If intRow < 0 OrElse intRow >= dgv.Rows.Count Then Return
            Dim objGridColumn As DataGridViewColumn = FindGridColumn(column)
            If objGridColumn Is Nothing Then
                dgv.Rows(intRow).ErrorText = errorText
            Else
                dgv.Rows(intRow).Cells(objGridColumn.Index).ErrorText = errorText
            End If
        End Sub

        ''' <summary>The columns fill the grid's width; this shares it out by the width of their contents.</summary>
        Public Sub BestFitColumns()
            If GridControl Is Nothing Then Return
            ' Only FillWeight changes, so each GridColumn.Width keeps its value, unlike
            ' DevExpress, which sets the column widths themselves; a column whose content measures
            ' 300 px gets three times the share of one measuring 100.
            For Each objGridColumn As DataGridViewColumn In GridControl.Grid.Columns
                objGridColumn.FillWeight = Math.Max(20, objGridColumn.GetPreferredWidth(DataGridViewAutoSizeColumnMode.AllCells, True))
            Next
        End Sub

        Private Function GetManager() As CurrencyManager
            Dim dgv As DataGridView = GridControl.Grid
            If dgv.BindingContext Is Nothing OrElse dgv.DataSource Is Nothing Then Return Nothing
            Return TryCast(dgv.BindingContext(dgv.DataSource), CurrencyManager)
        End Function

        Private Function GetRow(ByVal intHandle As Integer) As Object
            Dim lst As IList = TryCast(mobjList, IList)
            If lst Is Nothing Then Return Nothing
            If intHandle = GridControl.NewItemRowHandle Then Return mobjNewItem
            If intHandle >= 0 AndAlso intHandle < lst.Count Then Return lst(intHandle)
            Return Nothing
        End Function

        Private Function FindGridColumn(ByVal column As GridColumn) As DataGridViewColumn
            If column Is Nothing Then Return Nothing
            For Each objGridColumn As DataGridViewColumn In GridControl.Grid.Columns
                If objGridColumn.Tag Is column Then Return objGridColumn
            Next
            Return Nothing
        End Function

        Private Function FirstEditableCell(ByVal intRow As Integer) As DataGridViewCell
            Dim dgv As DataGridView = GridControl.Grid
            Dim objFirst As DataGridViewCell = Nothing
            For Each objColumn As DataGridViewColumn In dgv.Columns.Cast(Of DataGridViewColumn)().OrderBy(Function(c) c.DisplayIndex)
                If Not objColumn.Visible Then Continue For
                If objFirst Is Nothing Then objFirst = dgv.Rows(intRow).Cells(objColumn.Index)
                If Not objColumn.ReadOnly Then Return dgv.Rows(intRow).Cells(objColumn.Index)
            Next
            Return objFirst
        End Function

        ''' <summary>Builds the DataGridView columns from Columns and binds the data source.</summary>
        Friend Sub Bind(ByVal objDataSource As Object)
            If GridControl Is Nothing Then Return
            Dim dgv As GridControl.InnerGrid = GridControl.Grid
            If Not mblnHooked Then
                mblnHooked = True
                AddHandler dgv.CurrentCellDirtyStateChanged, AddressOf Grid_CurrentCellDirtyStateChanged
                AddHandler dgv.CellValueChanged, AddressOf Grid_CellValueChanged
                AddHandler dgv.CurrentCellChanged, AddressOf Grid_CurrentCellChanged
                AddHandler dgv.Leave, AddressOf Grid_Leave
                AddHandler dgv.EscapePressed, AddressOf Grid_EscapePressed
                AddHandler dgv.CellDoubleClick, AddressOf Grid_CellDoubleClick
                AddHandler dgv.CellFormatting, AddressOf Grid_CellFormatting
                AddHandler dgv.DataError, AddressOf Grid_DataError
                AddHandler dgv.ColumnWidthChanged, Sub(sender, e) PlaceFilterBoxes()
                AddHandler dgv.Scroll, Sub(sender, e) PlaceFilterBoxes()
                AddHandler dgv.SizeChanged, Sub(sender, e) PlaceFilterBoxes()
            End If

            mobjList = objDataSource
            If TypeOf mobjList Is DataTable Then mobjList = DirectCast(mobjList, DataTable).DefaultView
            Dim dtb As DataTable = If(TypeOf mobjList Is DataView, DirectCast(mobjList, DataView).Table, Nothing)
            mobjNewItem = Nothing
            mobjDirtyItem = Nothing
            mintCurrentRow = -1

            dgv.DataSource = Nothing
            dgv.Columns.Clear()
            dgv.AutoGenerateColumns = (Columns.Count = 0)
            Dim blnReadOnly As Boolean = Not OptionsBehavior.Editable OrElse OptionsBehavior.ReadOnly
            dgv.ReadOnly = blnReadOnly
            dgv.AllowUserToDeleteRows = Not blnReadOnly AndAlso OptionsBehavior.AllowDeleteRows = DefaultBoolean.True
            dgv.SelectionMode = If(blnReadOnly, DataGridViewSelectionMode.FullRowSelect, DataGridViewSelectionMode.RowHeaderSelect)
            If Appearance.Row.Options.UseFont AndAlso Appearance.Row.Font IsNot Nothing Then
                dgv.DefaultCellStyle.Font = Appearance.Row.Font
                dgv.RowTemplate.Height = CInt(Appearance.Row.Font.GetHeight()) + 8
            End If
            If Appearance.HeaderPanel.Options.UseFont AndAlso Appearance.HeaderPanel.Font IsNot Nothing Then
                dgv.ColumnHeadersDefaultCellStyle.Font = Appearance.HeaderPanel.Font
            End If
            dgv.ColumnHeadersHeight = CInt(If(dgv.ColumnHeadersDefaultCellStyle.Font, dgv.Font).GetHeight()) + 10

            Dim lstOrdered As New List(Of GridColumn)
            For Each objColumn As GridColumn In Columns
                If objColumn.Visible Then lstOrdered.Add(objColumn)
            Next
            lstOrdered = lstOrdered.OrderBy(Function(objColumn) objColumn.VisibleIndex).ToList()
            For Each objColumn As GridColumn In Columns
                If Not objColumn.Visible Then lstOrdered.Add(objColumn)
            Next
            For Each objColumn As GridColumn In lstOrdered
                dgv.Columns.Add(CreateGridColumn(objColumn, dtb))
            Next

            dgv.DataSource = mobjList
            ShowGroupPanel()
            BuildFilterBoxes()
        End Sub

        Private Function CreateGridColumn(ByVal objColumn As GridColumn, ByVal dtb As DataTable) As DataGridViewColumn
            Dim typField As Type = Nothing
            If dtb IsNot Nothing AndAlso dtb.Columns.Contains(objColumn.FieldName) Then typField = dtb.Columns(objColumn.FieldName).DataType
            Dim objLookUp As RepositoryItemLookUpEdit = TryCast(objColumn.ColumnEdit, RepositoryItemLookUpEdit)
            Dim objGridColumn As DataGridViewColumn
            If TypeOf objColumn.ColumnEdit Is RepositoryItemCheckEdit OrElse typField Is GetType(Boolean) OrElse objColumn.UnboundType = UnboundColumnType.Boolean Then
                objGridColumn = New DataGridViewCheckBoxColumn()
            ElseIf objLookUp IsNot Nothing AndAlso objLookUp.DataSource IsNot Nothing Then
                Dim objCombo As New DataGridViewComboBoxColumn()
                objCombo.CellTemplate = New LookUpCell()
                objCombo.DataSource = objLookUp.GetItems()
                objCombo.DisplayMember = "Text"
                objCombo.ValueMember = "Value"
                objGridColumn = objCombo
            Else
                objGridColumn = New DataGridViewTextBoxColumn()
                If TypeOf objColumn.ColumnEdit Is RepositoryItemDateEdit OrElse typField Is GetType(Date) Then objGridColumn.DefaultCellStyle.Format = "d"
            End If
            If objColumn.DisplayFormat.FormatType <> FormatType.None AndAlso objColumn.DisplayFormat.FormatString <> "" Then
                objGridColumn.DefaultCellStyle.Format = objColumn.DisplayFormat.FormatString
            End If
            objGridColumn.Name = If(objColumn.Name <> "", objColumn.Name, objColumn.FieldName)
            objGridColumn.DataPropertyName = objColumn.FieldName
            objGridColumn.HeaderText = If(objColumn.Caption <> "", objColumn.Caption, objColumn.FieldName)
            objGridColumn.FillWeight = Math.Max(20, objColumn.Width)
            objGridColumn.Visible = objColumn.Visible
            objGridColumn.ReadOnly = objColumn.OptionsColumn.ReadOnly OrElse Not objColumn.OptionsColumn.AllowEdit
            If objColumn.AppearanceHeader.Options.UseTextOptions Then
                objGridColumn.HeaderCell.Style.Alignment = ToGridAlignment(objColumn.AppearanceHeader.TextOptions.HAlignment)
            End If
            objGridColumn.Tag = objColumn
            Return objGridColumn
        End Function

        Private Shared Function ToGridAlignment(ByVal enmAlignment As HorzAlignment) As DataGridViewContentAlignment
            If enmAlignment = HorzAlignment.Center Then Return DataGridViewContentAlignment.MiddleCenter
            If enmAlignment = HorzAlignment.Far Then Return DataGridViewContentAlignment.MiddleRight
            Return DataGridViewContentAlignment.MiddleLeft
        End Function

        Private Sub ShowGroupPanel()
            Dim lbl As Label = GridControl.GroupLabel
            lbl.Text = GroupPanelText
            lbl.Visible = GroupPanelText <> ""
            If Appearance.GroupPanel.Options.UseFont AndAlso Appearance.GroupPanel.Font IsNot Nothing Then lbl.Font = Appearance.GroupPanel.Font
            lbl.Height = CInt(lbl.Font.GetHeight()) + 12
        End Sub

        ''' <summary>Combo cell that turns the picked text back into its value.</summary>
        Private Class LookUpCell
            Inherits DataGridViewComboBoxCell

            Public Overrides Function ParseFormattedValue(ByVal formattedValue As Object, ByVal cellStyle As DataGridViewCellStyle,
                                                          ByVal formattedValueTypeConverter As TypeConverter, ByVal valueTypeConverter As TypeConverter) As Object
                Dim lstItems As List(Of LookUpItem) = TryCast(DataSource, List(Of LookUpItem))
                If lstItems IsNot Nothing AndAlso formattedValue IsNot Nothing Then
                    For Each objItem As LookUpItem In lstItems
                        If objItem.Text = formattedValue.ToString() Then Return If(objItem.Value, DBNull.Value)
                    Next
                End If
                Return MyBase.ParseFormattedValue(formattedValue, cellStyle, formattedValueTypeConverter, valueTypeConverter)
            End Function
        End Class

#Region "Auto filter row"
        ''' <summary>One text box over each visible column; typed text filters the rows.</summary>
        Private Sub BuildFilterBoxes()
            Dim pnl As Panel = GridControl.FilterPanel
            For Each txt As TextBox In mlstFilterBoxes
                txt.Dispose()
            Next
            mlstFilterBoxes.Clear()
            pnl.Visible = OptionsView.ShowAutoFilterRow AndAlso TypeOf mobjList Is DataView
            If Not pnl.Visible Then Return
            For Each objGridColumn As DataGridViewColumn In GridControl.Grid.Columns
                Dim txt As New TextBox()
                txt.Tag = objGridColumn
                AddHandler txt.TextChanged, AddressOf FilterBox_TextChanged
                mlstFilterBoxes.Add(txt)
                pnl.Controls.Add(txt)
            Next
            pnl.Height = If(mlstFilterBoxes.Count > 0, mlstFilterBoxes(0).PreferredHeight + 2, 0)
            PlaceFilterBoxes()
        End Sub

        Private Sub PlaceFilterBoxes()
            If GridControl Is Nothing Then Return
            Dim dgv As DataGridView = GridControl.Grid
            For Each txt As TextBox In mlstFilterBoxes
                Dim objGridColumn As DataGridViewColumn = DirectCast(txt.Tag, DataGridViewColumn)
                ' Mono's Columns.Clear leaves a removed column its grid and index, so a box left from
                ' the last binding is known by its column no longer being in the grid.
                If Not dgv.Columns.Contains(objGridColumn) OrElse Not objGridColumn.Visible Then
                    txt.Visible = False
                    Continue For
                End If
                Dim rct As Rectangle = dgv.GetColumnDisplayRectangle(objGridColumn.Index, False)
                txt.Visible = rct.Width > 0
                txt.SetBounds(rct.Left, 1, Math.Max(0, rct.Width - 1), txt.PreferredHeight)
            Next
        End Sub

        Private Sub FilterBox_TextChanged(ByVal sender As Object, ByVal e As EventArgs)
            Dim dv As DataView = TryCast(mobjList, DataView)
            If dv Is Nothing Then Return
            Dim lstParts As New List(Of String)
            For Each txt As TextBox In mlstFilterBoxes
                Dim objGridColumn As DataGridViewColumn = DirectCast(txt.Tag, DataGridViewColumn)
                Dim strField As String = objGridColumn.DataPropertyName
                If txt.Text = "" OrElse Not dv.Table.Columns.Contains(strField) Then Continue For
                Dim strText As String = txt.Text.Replace("'", "''").Replace("[", "[[]").Replace("]", "[]]").Replace("*", "[*]").Replace("%", "[%]")
                Dim objColumn As GridColumn = TryCast(objGridColumn.Tag, GridColumn)
                Dim blnContains As Boolean = objColumn IsNot Nothing AndAlso objColumn.OptionsFilter.AutoFilterCondition = AutoFilterCondition.Contains
                lstParts.Add("Convert([" & strField.Replace("]", "\]") & "], 'System.String') LIKE '" & If(blnContains, "%", "") & strText & "%'")
            Next
            ' The filter is written to the bound DataView's RowFilter, replacing any filter set
            ' there and affecting anything else that uses the same view (a DataTable's
            ' DefaultView); DevExpress filters inside its own data controller and leaves the
            ' DataView alone.
            dv.RowFilter = String.Join(" AND ", lstParts)
            RaiseEvent ColumnFilterChanged(Me, EventArgs.Empty)
        End Sub
#End Region

#Region "Editing"
        Private Sub Grid_CurrentCellDirtyStateChanged(ByVal sender As Object, ByVal e As EventArgs)
            Dim dgv As DataGridView = GridControl.Grid
            If dgv.IsCurrentCellDirty AndAlso dgv.CurrentRow IsNot Nothing Then mobjDirtyItem = dgv.CurrentRow.DataBoundItem
        End Sub

        Private Sub Grid_CellValueChanged(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs)
            Dim dgv As DataGridView = GridControl.Grid
            If e.RowIndex >= 0 AndAlso e.RowIndex < dgv.Rows.Count Then mobjDirtyItem = dgv.Rows(e.RowIndex).DataBoundItem
        End Sub

        ''' <summary>Moving to another row checks the row left; an invalid one gets the focus back.</summary>
        Private Sub Grid_CurrentCellChanged(ByVal sender As Object, ByVal e As EventArgs)
            Dim dgv As DataGridView = GridControl.Grid
            Dim intOld As Integer = mintCurrentRow
            mintCurrentRow = If(dgv.CurrentCell Is Nothing, -1, dgv.CurrentCell.RowIndex)
            If intOld = mintCurrentRow OrElse mobjDirtyItem Is Nothing Then Return
            If dgv.CurrentRow IsNot Nothing AndAlso dgv.CurrentRow.DataBoundItem Is mobjDirtyItem Then Return
            Dim objItem As Object = mobjDirtyItem
            If Not CheckRow() AndAlso dgv.IsHandleCreated Then
                dgv.BeginInvoke(New Action(Sub() FocusItem(objItem)))
            End If
        End Sub

        Private Sub Grid_Leave(ByVal sender As Object, ByVal e As EventArgs)
            If mobjDirtyItem IsNot Nothing Then
                GridControl.Grid.EndEdit()
                CheckRow()
            End If
        End Sub

        Private Sub FocusItem(ByVal objItem As Object)
            Dim intIndex As Integer = DirectCast(mobjList, IList).IndexOf(objItem)
            If intIndex < 0 OrElse intIndex >= GridControl.Grid.Rows.Count Then Return
            Dim objCell As DataGridViewCell = FirstEditableCell(intIndex)
            If objCell IsNot Nothing Then GridControl.Grid.CurrentCell = objCell
        End Sub

        ''' <summary>Runs ValidateRow on the edited row. Valid: the row is posted and RowUpdated follows
        ''' once the grid is idle. Invalid: InvalidRowException, and the row stays edited.</summary>
        Private Function CheckRow() As Boolean
            Dim dgv As DataGridView = GridControl.Grid
            Dim objItem As Object = mobjDirtyItem
            Dim intIndex As Integer = DirectCast(mobjList, IList).IndexOf(objItem)
            Dim intHandle As Integer = If(objItem Is mobjNewItem, GridControl.NewItemRowHandle, intIndex)
            If intIndex >= 0 AndAlso intIndex < dgv.Rows.Count Then
                dgv.Rows(intIndex).ErrorText = ""
                For Each objCell As DataGridViewCell In dgv.Rows(intIndex).Cells
                    objCell.ErrorText = ""
                Next
            End If
            Dim objArgs As New ValidateRowEventArgs(intHandle, objItem)
            mintValidatingRow = intIndex
            Try
                RaiseEvent ValidateRow(Me, objArgs)
            Finally
                mintValidatingRow = -1
            End Try
            If Not objArgs.Valid Then
                Dim objError As New InvalidRowExceptionEventArgs()
                RaiseEvent InvalidRowException(Me, objError)
                If objError.ExceptionMode = ExceptionMode.DisplayError Then
                    MessageBox.Show("The row has invalid values. Correct them or press Esc to cancel.", "Invalid row", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                End If
                Return False
            End If
            mobjDirtyItem = Nothing
            If dgv.IsHandleCreated Then
                ' Posting is deferred to the message loop, so RowUpdated arrives after this call
                ' returns rather than while the row is being saved as in DevExpress; a handler
                ' cannot rely on RowUpdated having run when CheckRow returns True.
                dgv.BeginInvoke(New Action(Sub() PostRow(intHandle, objItem)))
            Else
                PostRow(intHandle, objItem)
            End If
            Return True
        End Function

        Private Sub PostRow(ByVal intHandle As Integer, ByVal objItem As Object)
            Dim objEditable As IEditableObject = TryCast(objItem, IEditableObject)
            If objEditable IsNot Nothing Then
                Try
                    objEditable.EndEdit()
                Catch ex As Exception
                    MessageBox.Show(ex.Message, "Invalid row", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Return
                End Try
            End If
            If objItem Is mobjNewItem Then
                mobjNewItem = Nothing
                Dim objManager As CurrencyManager = GetManager()
                If objManager IsNot Nothing AndAlso GridControl.Grid.Rows.Count <> DirectCast(mobjList, IList).Count Then objManager.Refresh()
            End If
            RaiseEvent RowUpdated(Me, New RowObjectEventArgs(intHandle, objItem))
        End Sub

        ''' <summary>Esc outside a cell editor drops the edits of the row (a new row goes away).</summary>
        Private Sub Grid_EscapePressed(ByVal sender As Object, ByVal e As EventArgs)
            If mobjDirtyItem Is Nothing Then Return
            Dim objItem As Object = mobjDirtyItem
            mobjDirtyItem = Nothing
            If objItem Is mobjNewItem Then
                mobjNewItem = Nothing
                If TypeOf objItem Is DataRowView AndAlso Not DirectCast(objItem, DataRowView).IsNew Then
                    DirectCast(objItem, DataRowView).Delete()
                    Return
                End If
            End If
            If TypeOf objItem Is IEditableObject Then DirectCast(objItem, IEditableObject).CancelEdit()
            GridControl.Grid.Invalidate()
        End Sub

        Private Sub Grid_CellDoubleClick(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs)
            If e.RowIndex >= 0 Then RaiseEvent DoubleClick(Me, EventArgs.Empty)
        End Sub

        ''' <summary>Look-up cells show the text of their value.</summary>
        Private Sub Grid_CellFormatting(ByVal sender As Object, ByVal e As DataGridViewCellFormattingEventArgs)
            If e.ColumnIndex < 0 OrElse e.Value Is Nothing Then Return
            Dim objCombo As DataGridViewComboBoxColumn = TryCast(GridControl.Grid.Columns(e.ColumnIndex), DataGridViewComboBoxColumn)
            If objCombo Is Nothing Then Return
            For Each objItem As LookUpItem In DirectCast(objCombo.DataSource, List(Of LookUpItem))
                If objItem.HasValue(e.Value) Then
                    e.Value = objItem.Text
                    e.FormattingApplied = True
                    Return
                End If
            Next
        End Sub

        ''' <summary>A value the cell cannot show (e.g. not in a look-up list) is left as it is.</summary>
        Private Sub Grid_DataError(ByVal sender As Object, ByVal e As DataGridViewDataErrorEventArgs)
            e.ThrowException = False
        End Sub
#End Region
    End Class

End Namespace
