<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAuditTrailHistory
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim GridLevelNode1 As DevExpress.XtraGrid.GridLevelNode = New DevExpress.XtraGrid.GridLevelNode()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAuditTrailHistory))
        Me.dtgAuditTrail = New DevExpress.XtraGrid.GridControl()
        Me.gridViewAuditTrail = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.dtmDate = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Username = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.strAction = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.strForm = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.strSubForm = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.strField = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.strOldValue = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.strNewValue = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.strID = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.panelSearching = New System.Windows.Forms.Panel()
        Me.btnClear = New System.Windows.Forms.Button()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.dtmEndDate = New System.Windows.Forms.DateTimePicker()
        Me.dtmStartDate = New System.Windows.Forms.DateTimePicker()
        Me.btnSearch = New System.Windows.Forms.Button()
        Me.txtSearchKey = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txtSearchField = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtSearchAction = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtSearchForm = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtSearchUsername = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        CType(Me.dtgAuditTrail, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gridViewAuditTrail, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panelSearching.SuspendLayout()
        Me.SuspendLayout()
        '
        'dtgAuditTrail
        '
        GridLevelNode1.RelationName = "Level1"
        Me.dtgAuditTrail.LevelTree.Nodes.AddRange(New DevExpress.XtraGrid.GridLevelNode() {GridLevelNode1})
        Me.dtgAuditTrail.Location = New System.Drawing.Point(8, 62)
        Me.dtgAuditTrail.MainView = Me.gridViewAuditTrail
        Me.dtgAuditTrail.Name = "dtgAuditTrail"
        Me.dtgAuditTrail.Size = New System.Drawing.Size(1049, 591)
        Me.dtgAuditTrail.TabIndex = 2
        Me.dtgAuditTrail.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.gridViewAuditTrail})
        '
        'gridViewAuditTrail
        '
        Me.gridViewAuditTrail.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.dtmDate, Me.Username, Me.strAction, Me.strForm, Me.strSubForm, Me.strField, Me.strOldValue, Me.strNewValue, Me.strID})
        Me.gridViewAuditTrail.GridControl = Me.dtgAuditTrail
        Me.gridViewAuditTrail.Name = "gridViewAuditTrail"
        Me.gridViewAuditTrail.OptionsBehavior.AllowAddRows = DevExpress.Utils.DefaultBoolean.[False]
        Me.gridViewAuditTrail.OptionsBehavior.AllowDeleteRows = DevExpress.Utils.DefaultBoolean.[False]
        Me.gridViewAuditTrail.OptionsBehavior.Editable = False
        Me.gridViewAuditTrail.OptionsBehavior.ReadOnly = True
        Me.gridViewAuditTrail.OptionsView.HeaderFilterButtonShowMode = DevExpress.XtraEditors.Controls.FilterButtonShowMode.Button
        Me.gridViewAuditTrail.OptionsView.ShowAutoFilterRow = True
        Me.gridViewAuditTrail.OptionsView.ShowFilterPanelMode = DevExpress.XtraGrid.Views.Base.ShowFilterPanelMode.ShowAlways
        '
        'dtmDate
        '
        Me.dtmDate.Caption = "Date"
        Me.dtmDate.DisplayFormat.FormatString = "MM/dd/yyyy HH:mm:ss"
        Me.dtmDate.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.dtmDate.FieldName = "dtmDate"
        Me.dtmDate.Name = "dtmDate"
        Me.dtmDate.OptionsColumn.AllowEdit = False
        Me.dtmDate.OptionsColumn.ReadOnly = True
        Me.dtmDate.OptionsEditForm.Visible = DevExpress.Utils.DefaultBoolean.[False]
        Me.dtmDate.Visible = True
        Me.dtmDate.VisibleIndex = 0
        Me.dtmDate.Width = 131
        '
        'Username
        '
        Me.Username.Caption = "User"
        Me.Username.FieldName = "Username"
        Me.Username.Name = "Username"
        Me.Username.Visible = True
        Me.Username.VisibleIndex = 1
        Me.Username.Width = 120
        '
        'strAction
        '
        Me.strAction.Caption = "Action"
        Me.strAction.FieldName = "strAction"
        Me.strAction.Name = "strAction"
        Me.strAction.Visible = True
        Me.strAction.VisibleIndex = 2
        Me.strAction.Width = 94
        '
        'strForm
        '
        Me.strForm.Caption = "Form"
        Me.strForm.FieldName = "strForm"
        Me.strForm.Name = "strForm"
        Me.strForm.Visible = True
        Me.strForm.VisibleIndex = 3
        Me.strForm.Width = 128
        '
        'strSubForm
        '
        Me.strSubForm.Caption = "Sub Form"
        Me.strSubForm.FieldName = "strSubForm"
        Me.strSubForm.Name = "strSubForm"
        Me.strSubForm.Visible = True
        Me.strSubForm.VisibleIndex = 4
        '
        'strField
        '
        Me.strField.Caption = "Field"
        Me.strField.FieldName = "strField"
        Me.strField.Name = "strField"
        Me.strField.Visible = True
        Me.strField.VisibleIndex = 5
        Me.strField.Width = 110
        '
        'strOldValue
        '
        Me.strOldValue.Caption = "Old Value"
        Me.strOldValue.FieldName = "strOldValue"
        Me.strOldValue.Name = "strOldValue"
        Me.strOldValue.Visible = True
        Me.strOldValue.VisibleIndex = 6
        Me.strOldValue.Width = 126
        '
        'strNewValue
        '
        Me.strNewValue.Caption = "New Value"
        Me.strNewValue.FieldName = "strNewValue"
        Me.strNewValue.Name = "strNewValue"
        Me.strNewValue.Visible = True
        Me.strNewValue.VisibleIndex = 7
        Me.strNewValue.Width = 121
        '
        'strID
        '
        Me.strID.Caption = "Key"
        Me.strID.FieldName = "strID"
        Me.strID.Name = "strID"
        Me.strID.Visible = True
        Me.strID.VisibleIndex = 8
        Me.strID.Width = 127
        '
        'panelSearching
        '
        Me.panelSearching.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panelSearching.Controls.Add(Me.btnClear)
        Me.panelSearching.Controls.Add(Me.Label27)
        Me.panelSearching.Controls.Add(Me.Label26)
        Me.panelSearching.Controls.Add(Me.dtmEndDate)
        Me.panelSearching.Controls.Add(Me.dtmStartDate)
        Me.panelSearching.Controls.Add(Me.btnSearch)
        Me.panelSearching.Controls.Add(Me.txtSearchKey)
        Me.panelSearching.Controls.Add(Me.Label11)
        Me.panelSearching.Controls.Add(Me.txtSearchField)
        Me.panelSearching.Controls.Add(Me.Label10)
        Me.panelSearching.Controls.Add(Me.txtSearchAction)
        Me.panelSearching.Controls.Add(Me.Label9)
        Me.panelSearching.Controls.Add(Me.txtSearchForm)
        Me.panelSearching.Controls.Add(Me.Label8)
        Me.panelSearching.Controls.Add(Me.txtSearchUsername)
        Me.panelSearching.Controls.Add(Me.Label7)
        Me.panelSearching.Controls.Add(Me.Label6)
        Me.panelSearching.Location = New System.Drawing.Point(8, 8)
        Me.panelSearching.Name = "panelSearching"
        Me.panelSearching.Size = New System.Drawing.Size(1049, 48)
        Me.panelSearching.TabIndex = 3
        '
        'btnClear
        '
        Me.btnClear.Location = New System.Drawing.Point(825, 6)
        Me.btnClear.Name = "btnClear"
        Me.btnClear.Size = New System.Drawing.Size(61, 35)
        Me.btnClear.TabIndex = 9
        Me.btnClear.Text = "Clear"
        Me.btnClear.UseVisualStyleBackColor = True
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(595, 2)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(36, 13)
        Me.Label27.TabIndex = 16
        Me.Label27.Text = "Date :"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(606, 21)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(16, 13)
        Me.Label26.TabIndex = 15
        Me.Label26.Text = "to"
        '
        'dtmEndDate
        '
        Me.dtmEndDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtmEndDate.Location = New System.Drawing.Point(628, 18)
        Me.dtmEndDate.Name = "dtmEndDate"
        Me.dtmEndDate.Size = New System.Drawing.Size(88, 20)
        Me.dtmEndDate.TabIndex = 7
        '
        'dtmStartDate
        '
        Me.dtmStartDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtmStartDate.Location = New System.Drawing.Point(512, 18)
        Me.dtmStartDate.Name = "dtmStartDate"
        Me.dtmStartDate.Size = New System.Drawing.Size(88, 20)
        Me.dtmStartDate.TabIndex = 6
        '
        'btnSearch
        '
        Me.btnSearch.Location = New System.Drawing.Point(758, 6)
        Me.btnSearch.Name = "btnSearch"
        Me.btnSearch.Size = New System.Drawing.Size(61, 35)
        Me.btnSearch.TabIndex = 8
        Me.btnSearch.Text = "Search"
        Me.btnSearch.UseVisualStyleBackColor = True
        '
        'txtSearchKey
        '
        Me.txtSearchKey.Location = New System.Drawing.Point(421, 18)
        Me.txtSearchKey.Name = "txtSearchKey"
        Me.txtSearchKey.Size = New System.Drawing.Size(80, 20)
        Me.txtSearchKey.TabIndex = 5
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(418, 2)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(25, 13)
        Me.Label11.TabIndex = 12
        Me.Label11.Text = "Key"
        '
        'txtSearchField
        '
        Me.txtSearchField.Location = New System.Drawing.Point(333, 18)
        Me.txtSearchField.Name = "txtSearchField"
        Me.txtSearchField.Size = New System.Drawing.Size(80, 20)
        Me.txtSearchField.TabIndex = 4
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(330, 2)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(29, 13)
        Me.Label10.TabIndex = 10
        Me.Label10.Text = "Field"
        '
        'txtSearchAction
        '
        Me.txtSearchAction.Location = New System.Drawing.Point(245, 18)
        Me.txtSearchAction.Name = "txtSearchAction"
        Me.txtSearchAction.Size = New System.Drawing.Size(80, 20)
        Me.txtSearchAction.TabIndex = 3
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(242, 2)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(37, 13)
        Me.Label9.TabIndex = 8
        Me.Label9.Text = "Action"
        '
        'txtSearchForm
        '
        Me.txtSearchForm.Location = New System.Drawing.Point(157, 18)
        Me.txtSearchForm.Name = "txtSearchForm"
        Me.txtSearchForm.Size = New System.Drawing.Size(80, 20)
        Me.txtSearchForm.TabIndex = 2
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(154, 2)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(30, 13)
        Me.Label8.TabIndex = 6
        Me.Label8.Text = "Form"
        '
        'txtSearchUsername
        '
        Me.txtSearchUsername.Location = New System.Drawing.Point(69, 18)
        Me.txtSearchUsername.Name = "txtSearchUsername"
        Me.txtSearchUsername.Size = New System.Drawing.Size(80, 20)
        Me.txtSearchUsername.TabIndex = 1
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(66, 2)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(29, 13)
        Me.Label7.TabIndex = 4
        Me.Label7.Text = "User"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(3, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(60, 13)
        Me.Label6.TabIndex = 3
        Me.Label6.Text = "Searching :"
        '
        'frmAuditTrailHistory
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1064, 660)
        Me.Controls.Add(Me.panelSearching)
        Me.Controls.Add(Me.dtgAuditTrail)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmAuditTrailHistory"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Audit Trail"
        CType(Me.dtgAuditTrail, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gridViewAuditTrail, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panelSearching.ResumeLayout(False)
        Me.panelSearching.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents dtgAuditTrail As DevExpress.XtraGrid.GridControl
    Friend WithEvents gridViewAuditTrail As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents dtmDate As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Username As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents strAction As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents strForm As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents strField As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents strOldValue As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents strNewValue As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents strID As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents panelSearching As System.Windows.Forms.Panel
    Friend WithEvents btnClear As System.Windows.Forms.Button
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents dtmEndDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtmStartDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents btnSearch As System.Windows.Forms.Button
    Friend WithEvents txtSearchKey As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtSearchField As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtSearchAction As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtSearchForm As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtSearchUsername As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents strSubForm As DevExpress.XtraGrid.Columns.GridColumn

End Class
