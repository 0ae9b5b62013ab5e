Namespace Global.GARVOVAN.ComponentLib

''' <summary>
''' The row picked from a DropDownTableButton's list.
''' </summary>
Public Class DropDownTableEventArgs
    Inherits EventArgs

    Private m_drwData As DataRow

    Public Sub New(ByVal drwData As DataRow)
        m_drwData = drwData
    End Sub

    Public ReadOnly Property DataRow() As DataRow
        Get
            Return m_drwData
        End Get
    End Property
End Class

''' <summary>
''' A button that opens a pick list of DataSource's rows. BeforeClick is raised first, so the
''' handler can set DataSource and the columns; a double-click or Enter on a row closes the list,
''' writes the row's field into RelatedControl and raises OnSelected with the row.
''' </summary>
Public Class DropDownTableButton
    Inherits Button

    Public Event BeforeClick(ByVal sender As DropDownTableButton, ByVal e As EventArgs)
    Public Event OnSelected(ByVal sender As DropDownTableButton, ByVal e As DropDownTableEventArgs)

    Private m_frmParent As Form

    ''' <summary>The form that owns the list (the button's own form when not set).</summary>
    Public Shadows Property ParentForm() As Form
        Get
            If m_frmParent IsNot Nothing Then Return m_frmParent
            Return MyBase.FindForm()
        End Get
        Set(ByVal value As Form)
            m_frmParent = value
        End Set
    End Property

    ''' <summary>The calling form's name, as the callers give it; it names the list's form.</summary>
    Public Property MainForm() As String = String.Empty

    ''' <summary>Column captions, comma separated, in the order of DataSource's columns.</summary>
    Public Property ColumnName() As String = String.Empty

    ''' <summary>Column widths in pixels, comma separated, matched with ColumnName by position.</summary>
    Public Property ColumnSize() As String = String.Empty

    ''' <summary>Size of the list's grid.</summary>
    Public Property DataGridSize() As Size = New Size(350, 200)

    Public Property DataSource() As DataTable

    ''' <summary>
    ''' Fields of the picked row; the first one that DataSource has is written into RelatedControl
    ''' (the row's first column when DataSource has none of them).
    ''' </summary>
    Public Property FieldsMappingName() As String() = New String() {}

    Public Property RelatedControl() As EnhancedTextBox

    Protected Overrides Sub OnClick(ByVal e As EventArgs)
        MyBase.OnClick(e)
        RaiseEvent BeforeClick(Me, e)
        If DataSource Is Nothing Then Exit Sub

        Dim drwPicked As DataRow = p_ShowList()
        If drwPicked Is Nothing Then Exit Sub

        If RelatedControl IsNot Nothing Then
            RelatedControl.Text = drwPicked(p_RelatedField(drwPicked.Table)).ToString.Trim
        End If
        RaiseEvent OnSelected(Me, New DropDownTableEventArgs(drwPicked))
    End Sub

    Private Function p_RelatedField(ByVal dtbData As DataTable) As Integer
        If FieldsMappingName IsNot Nothing Then
            For Each strField As String In FieldsMappingName
                If dtbData.Columns.Contains(strField) Then Return dtbData.Columns(strField).Ordinal
            Next
        End If
        Return 0
    End Function

    ''' <summary>
    ''' Shows the list below the button; the picked row, or Nothing when the list was closed.
    ''' </summary>
    Private Function p_ShowList() As DataRow
        Dim drwPicked As DataRow = Nothing
        Dim frmList As New Form
        Dim dgvList As New PickListGrid

        frmList.FormBorderStyle = FormBorderStyle.SizableToolWindow
        frmList.Text = "Select"
        frmList.ShowInTaskbar = False
        frmList.KeyPreview = True
        frmList.Name = Me.MainForm
        frmList.StartPosition = FormStartPosition.Manual
        frmList.ClientSize = DataGridSize
        Dim rctArea As Rectangle = Screen.FromControl(Me).WorkingArea
        Dim pntAt As Point = Me.PointToScreen(New Point(0, Me.Height))
        frmList.Location = New Point(Math.Max(rctArea.Left, Math.Min(pntAt.X, rctArea.Right - frmList.Width)), _
                                     Math.Max(rctArea.Top, Math.Min(pntAt.Y, rctArea.Bottom - frmList.Height)))

        dgvList.Dock = DockStyle.Fill
        dgvList.ReadOnly = True
        dgvList.AllowUserToAddRows = False
        dgvList.AllowUserToDeleteRows = False
        dgvList.MultiSelect = False
        dgvList.RowHeadersVisible = False
        dgvList.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        dgvList.DataSource = DataSource
        frmList.Controls.Add(dgvList)

        Dim Pick As Action = Sub()
                                 If dgvList.CurrentRow Is Nothing Then Exit Sub
                                 Dim objRowView As DataRowView = TryCast(dgvList.CurrentRow.DataBoundItem, DataRowView)
                                 If objRowView Is Nothing Then Exit Sub
                                 drwPicked = objRowView.Row
                                 frmList.Close()
                             End Sub
        AddHandler frmList.Load, Sub() p_SetColumns(dgvList)
        AddHandler dgvList.CellDoubleClick, Sub(sender As Object, e As DataGridViewCellEventArgs)
                                                If e.RowIndex >= 0 Then Pick()
                                            End Sub
        AddHandler dgvList.EnterPressed, Sub() Pick()
        AddHandler frmList.KeyDown, Sub(sender As Object, e As KeyEventArgs)
                                        If e.KeyCode = Keys.Escape Then frmList.Close()
                                    End Sub

        frmList.ShowDialog(Me.ParentForm)
        frmList.Dispose()
        Return drwPicked
    End Function

    ''' <summary>
    ''' The list's grid: Enter picks the current row instead of moving to the next one.
    ''' </summary>
    Private Class PickListGrid
        Inherits DataGridView

        Public Event EnterPressed()

        Protected Overrides Function ProcessDialogKey(ByVal keyData As Keys) As Boolean
            If keyData = Keys.Enter Then
                RaiseEvent EnterPressed()
                Return True
            End If
            Return MyBase.ProcessDialogKey(keyData)
        End Function

        Protected Overrides Function ProcessDataGridViewKey(ByVal e As KeyEventArgs) As Boolean
            If e.KeyData = Keys.Enter Then
                RaiseEvent EnterPressed()
                Return True
            End If
            Return MyBase.ProcessDataGridViewKey(e)
        End Function
    End Class

    ''' <summary>
    ''' Captions and widths from ColumnName and ColumnSize; columns past the lists keep their own.
    ''' </summary>
    Private Sub p_SetColumns(ByVal dgvList As DataGridView)
        Dim arrNames() As String = If(ColumnName, String.Empty).Split(","c)
        Dim arrSizes() As String = If(ColumnSize, String.Empty).Split(","c)
        Dim intWidth As Integer

        For intCol As Integer = 0 To dgvList.Columns.Count - 1
            If intCol < arrNames.Length AndAlso arrNames(intCol).Trim <> String.Empty Then
                dgvList.Columns(intCol).HeaderText = arrNames(intCol).Trim
            End If
            If intCol < arrSizes.Length AndAlso Integer.TryParse(arrSizes(intCol).Trim, intWidth) Then
                dgvList.Columns(intCol).Width = intWidth
            End If
        Next
    End Sub

End Class

End Namespace
