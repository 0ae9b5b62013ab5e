<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmFixedQuestionaireAnswer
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmFixedQuestionaireAnswer))
        Me.tabMain = New System.Windows.Forms.TabControl()
        Me.tabData = New System.Windows.Forms.TabPage()
        Me.TableLayoutPanel3 = New System.Windows.Forms.TableLayoutPanel()
        Me.panelSearching = New System.Windows.Forms.Panel()
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.btnClear = New System.Windows.Forms.Button()
        Me.btnSearch = New System.Windows.Forms.Button()
        Me.txtSearchItemID = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtSearchColumn = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.btnExport = New System.Windows.Forms.Button()
        Me.btnSelectAll = New System.Windows.Forms.Button()
        Me.btnDeselectAll = New System.Windows.Forms.Button()
        Me.panelDtg = New System.Windows.Forms.Panel()
        Me.dtgHeader = New GARVOVAN.ComponentLib.EnhancedDataGrid()
        Me.tabMain.SuspendLayout()
        Me.tabData.SuspendLayout()
        Me.TableLayoutPanel3.SuspendLayout()
        Me.panelSearching.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.panelDtg.SuspendLayout()
        CType(Me.dtgHeader, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'tabMain
        '
        Me.tabMain.Controls.Add(Me.tabData)
        Me.tabMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabMain.Location = New System.Drawing.Point(0, 0)
        Me.tabMain.Name = "tabMain"
        Me.tabMain.SelectedIndex = 0
        Me.tabMain.Size = New System.Drawing.Size(818, 430)
        Me.tabMain.TabIndex = 4
        '
        'tabData
        '
        Me.tabData.Controls.Add(Me.TableLayoutPanel3)
        Me.tabData.Location = New System.Drawing.Point(4, 22)
        Me.tabData.Name = "tabData"
        Me.tabData.Padding = New System.Windows.Forms.Padding(3)
        Me.tabData.Size = New System.Drawing.Size(810, 404)
        Me.tabData.TabIndex = 0
        Me.tabData.Text = "Data"
        Me.tabData.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel3
        '
        Me.TableLayoutPanel3.ColumnCount = 1
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel3.Controls.Add(Me.panelSearching, 0, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.panelDtg, 0, 1)
        Me.TableLayoutPanel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel3.Location = New System.Drawing.Point(3, 3)
        Me.TableLayoutPanel3.Name = "TableLayoutPanel3"
        Me.TableLayoutPanel3.RowCount = 2
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 130.0!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel3.Size = New System.Drawing.Size(804, 398)
        Me.TableLayoutPanel3.TabIndex = 0
        '
        'panelSearching
        '
        Me.panelSearching.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panelSearching.Controls.Add(Me.ProgressBar1)
        Me.panelSearching.Controls.Add(Me.Panel2)
        Me.panelSearching.Controls.Add(Me.Panel1)
        Me.panelSearching.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panelSearching.Location = New System.Drawing.Point(3, 3)
        Me.panelSearching.Name = "panelSearching"
        Me.panelSearching.Size = New System.Drawing.Size(798, 124)
        Me.panelSearching.TabIndex = 0
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(270, 79)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(516, 21)
        Me.ProgressBar1.TabIndex = 52
        Me.ProgressBar1.Visible = False
        '
        'Panel2
        '
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.btnClear)
        Me.Panel2.Controls.Add(Me.btnSearch)
        Me.Panel2.Controls.Add(Me.txtSearchItemID)
        Me.Panel2.Controls.Add(Me.Label8)
        Me.Panel2.Controls.Add(Me.txtSearchColumn)
        Me.Panel2.Controls.Add(Me.Label7)
        Me.Panel2.Location = New System.Drawing.Point(8, 8)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(778, 55)
        Me.Panel2.TabIndex = 51
        '
        'btnClear
        '
        Me.btnClear.Location = New System.Drawing.Point(652, 13)
        Me.btnClear.Name = "btnClear"
        Me.btnClear.Size = New System.Drawing.Size(62, 35)
        Me.btnClear.TabIndex = 17
        Me.btnClear.Text = "Clear"
        Me.btnClear.UseVisualStyleBackColor = True
        '
        'btnSearch
        '
        Me.btnSearch.Location = New System.Drawing.Point(584, 13)
        Me.btnSearch.Name = "btnSearch"
        Me.btnSearch.Size = New System.Drawing.Size(62, 35)
        Me.btnSearch.TabIndex = 6
        Me.btnSearch.Text = "Search"
        Me.btnSearch.UseVisualStyleBackColor = True
        '
        'txtSearchItemID
        '
        Me.txtSearchItemID.Location = New System.Drawing.Point(170, 21)
        Me.txtSearchItemID.Name = "txtSearchItemID"
        Me.txtSearchItemID.Size = New System.Drawing.Size(106, 20)
        Me.txtSearchItemID.TabIndex = 2
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(167, 5)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(38, 13)
        Me.Label8.TabIndex = 6
        Me.Label8.Text = "ItemID"
        '
        'txtSearchColumn
        '
        Me.txtSearchColumn.Location = New System.Drawing.Point(8, 21)
        Me.txtSearchColumn.Name = "txtSearchColumn"
        Me.txtSearchColumn.Size = New System.Drawing.Size(156, 20)
        Me.txtSearchColumn.TabIndex = 1
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(5, 5)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(46, 13)
        Me.Label7.TabIndex = 4
        Me.Label7.Text = "Col Emp"
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.btnExport)
        Me.Panel1.Controls.Add(Me.btnSelectAll)
        Me.Panel1.Controls.Add(Me.btnDeselectAll)
        Me.Panel1.Location = New System.Drawing.Point(8, 69)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(256, 46)
        Me.Panel1.TabIndex = 50
        '
        'btnExport
        '
        Me.btnExport.Location = New System.Drawing.Point(170, 7)
        Me.btnExport.Name = "btnExport"
        Me.btnExport.Size = New System.Drawing.Size(75, 27)
        Me.btnExport.TabIndex = 51
        Me.btnExport.Text = "&Fix"
        Me.btnExport.UseVisualStyleBackColor = True
        '
        'btnSelectAll
        '
        Me.btnSelectAll.Location = New System.Drawing.Point(8, 7)
        Me.btnSelectAll.Name = "btnSelectAll"
        Me.btnSelectAll.Size = New System.Drawing.Size(75, 27)
        Me.btnSelectAll.TabIndex = 47
        Me.btnSelectAll.Text = "Select All"
        Me.btnSelectAll.UseVisualStyleBackColor = True
        '
        'btnDeselectAll
        '
        Me.btnDeselectAll.Location = New System.Drawing.Point(89, 7)
        Me.btnDeselectAll.Name = "btnDeselectAll"
        Me.btnDeselectAll.Size = New System.Drawing.Size(75, 27)
        Me.btnDeselectAll.TabIndex = 48
        Me.btnDeselectAll.Text = "Deselect All"
        Me.btnDeselectAll.UseVisualStyleBackColor = True
        '
        'panelDtg
        '
        Me.panelDtg.Controls.Add(Me.dtgHeader)
        Me.panelDtg.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panelDtg.Location = New System.Drawing.Point(3, 133)
        Me.panelDtg.Name = "panelDtg"
        Me.panelDtg.Size = New System.Drawing.Size(798, 262)
        Me.panelDtg.TabIndex = 1
        '
        'dtgHeader
        '
        Me.dtgHeader.CaptionVisible = False
        Me.dtgHeader.DataMember = ""
        Me.dtgHeader.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dtgHeader.EnterForTab = False
        Me.dtgHeader.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.dtgHeader.Location = New System.Drawing.Point(0, 0)
        Me.dtgHeader.Name = "dtgHeader"
        Me.dtgHeader.SingleClickForBooleanColumn = True
        Me.dtgHeader.Size = New System.Drawing.Size(798, 262)
        Me.dtgHeader.TabIndex = 3
        '
        'frmFixedQuestionaireAnswer
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(818, 430)
        Me.Controls.Add(Me.tabMain)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmFixedQuestionaireAnswer"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Fix Questionaire Answer"
        Me.tabMain.ResumeLayout(False)
        Me.tabData.ResumeLayout(False)
        Me.TableLayoutPanel3.ResumeLayout(False)
        Me.panelSearching.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.panelDtg.ResumeLayout(False)
        CType(Me.dtgHeader, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents tabMain As System.Windows.Forms.TabControl
    Friend WithEvents tabData As System.Windows.Forms.TabPage
    Friend WithEvents TableLayoutPanel3 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents panelSearching As System.Windows.Forms.Panel
    Friend WithEvents btnDeselectAll As System.Windows.Forms.Button
    Friend WithEvents btnSelectAll As System.Windows.Forms.Button
    Friend WithEvents panelDtg As System.Windows.Forms.Panel
    Friend WithEvents dtgHeader As GARVOVAN.ComponentLib.EnhancedDataGrid
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents btnSearch As System.Windows.Forms.Button
    Friend WithEvents txtSearchItemID As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtSearchColumn As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents btnClear As System.Windows.Forms.Button
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents btnExport As System.Windows.Forms.Button

End Class
