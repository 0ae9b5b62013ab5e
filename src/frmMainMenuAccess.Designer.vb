<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmMainMenuAccess
	Inherits System.Windows.Forms.Form

	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()>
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
	<System.Diagnostics.DebuggerStepThrough()>
	Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMainMenuAccess))
        Me.tabMain = New System.Windows.Forms.TabControl()
        Me.tabData = New System.Windows.Forms.TabPage()
        Me.TableLayoutPanel3 = New System.Windows.Forms.TableLayoutPanel()
        Me.panelSearching = New System.Windows.Forms.Panel()
        Me.btnLoadData = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cmbUserModule = New System.Windows.Forms.ComboBox()
        Me.btnSelectAll = New System.Windows.Forms.Button()
        Me.btnDeselectAll = New System.Windows.Forms.Button()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.panelDtg = New System.Windows.Forms.Panel()
        Me.dtgHeader1 = New GARVOVAN.ComponentLib.EnhancedDataGrid()
        Me.dtgHeader2 = New GARVOVAN.ComponentLib.EnhancedDataGrid()
        Me.dtgHeader3 = New GARVOVAN.ComponentLib.EnhancedDataGrid()
        Me.tabMain.SuspendLayout()
        Me.tabData.SuspendLayout()
        Me.TableLayoutPanel3.SuspendLayout()
        Me.panelSearching.SuspendLayout()
        Me.panelDtg.SuspendLayout()
        CType(Me.dtgHeader1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtgHeader2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtgHeader3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'tabMain
        '
        Me.tabMain.Controls.Add(Me.tabData)
        Me.tabMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabMain.Location = New System.Drawing.Point(0, 0)
        Me.tabMain.Name = "tabMain"
        Me.tabMain.SelectedIndex = 0
        Me.tabMain.Size = New System.Drawing.Size(761, 430)
        Me.tabMain.TabIndex = 4
        '
        'tabData
        '
        Me.tabData.Controls.Add(Me.TableLayoutPanel3)
        Me.tabData.Location = New System.Drawing.Point(4, 22)
        Me.tabData.Name = "tabData"
        Me.tabData.Padding = New System.Windows.Forms.Padding(3)
        Me.tabData.Size = New System.Drawing.Size(753, 404)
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
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 57.0!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel3.Size = New System.Drawing.Size(747, 398)
        Me.TableLayoutPanel3.TabIndex = 0
        '
        'panelSearching
        '
        Me.panelSearching.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panelSearching.Controls.Add(Me.btnLoadData)
        Me.panelSearching.Controls.Add(Me.Label2)
        Me.panelSearching.Controls.Add(Me.cmbUserModule)
        Me.panelSearching.Controls.Add(Me.btnSelectAll)
        Me.panelSearching.Controls.Add(Me.btnDeselectAll)
        Me.panelSearching.Controls.Add(Me.btnSave)
        Me.panelSearching.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panelSearching.Location = New System.Drawing.Point(3, 3)
        Me.panelSearching.Name = "panelSearching"
        Me.panelSearching.Size = New System.Drawing.Size(741, 51)
        Me.panelSearching.TabIndex = 0
        '
        'btnLoadData
        '
        Me.btnLoadData.Location = New System.Drawing.Point(247, 3)
        Me.btnLoadData.Name = "btnLoadData"
        Me.btnLoadData.Size = New System.Drawing.Size(75, 32)
        Me.btnLoadData.TabIndex = 53
        Me.btnLoadData.Text = "&Load Data"
        Me.btnLoadData.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(20, 11)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(73, 13)
        Me.Label2.TabIndex = 52
        Me.Label2.Text = "User Module :"
        '
        'cmbUserModule
        '
        Me.cmbUserModule.FormattingEnabled = True
        Me.cmbUserModule.Location = New System.Drawing.Point(120, 8)
        Me.cmbUserModule.Name = "cmbUserModule"
        Me.cmbUserModule.Size = New System.Drawing.Size(121, 21)
        Me.cmbUserModule.TabIndex = 51
        '
        'btnSelectAll
        '
        Me.btnSelectAll.Location = New System.Drawing.Point(570, 11)
        Me.btnSelectAll.Name = "btnSelectAll"
        Me.btnSelectAll.Size = New System.Drawing.Size(75, 27)
        Me.btnSelectAll.TabIndex = 49
        Me.btnSelectAll.Text = "Select All"
        Me.btnSelectAll.UseVisualStyleBackColor = True
        '
        'btnDeselectAll
        '
        Me.btnDeselectAll.Location = New System.Drawing.Point(651, 11)
        Me.btnDeselectAll.Name = "btnDeselectAll"
        Me.btnDeselectAll.Size = New System.Drawing.Size(75, 27)
        Me.btnDeselectAll.TabIndex = 50
        Me.btnDeselectAll.Text = "Deselect All"
        Me.btnDeselectAll.UseVisualStyleBackColor = True
        '
        'btnSave
        '
        Me.btnSave.Location = New System.Drawing.Point(489, 8)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(75, 32)
        Me.btnSave.TabIndex = 1
        Me.btnSave.Text = "&Save"
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'panelDtg
        '
        Me.panelDtg.Controls.Add(Me.dtgHeader3)
        Me.panelDtg.Controls.Add(Me.dtgHeader2)
        Me.panelDtg.Controls.Add(Me.dtgHeader1)
        Me.panelDtg.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panelDtg.Location = New System.Drawing.Point(3, 60)
        Me.panelDtg.Name = "panelDtg"
        Me.panelDtg.Size = New System.Drawing.Size(741, 335)
        Me.panelDtg.TabIndex = 1
        '
        'dtgHeader1
        '
        Me.dtgHeader1.CaptionVisible = False
        Me.dtgHeader1.DataMember = ""
        Me.dtgHeader1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dtgHeader1.EnterForTab = False
        Me.dtgHeader1.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.dtgHeader1.Location = New System.Drawing.Point(0, 0)
        Me.dtgHeader1.Name = "dtgHeader1"
        Me.dtgHeader1.SingleClickForBooleanColumn = True
        Me.dtgHeader1.Size = New System.Drawing.Size(741, 335)
        Me.dtgHeader1.TabIndex = 3
        '
        'dtgHeader2
        '
        Me.dtgHeader2.CaptionVisible = False
        Me.dtgHeader2.DataMember = ""
        Me.dtgHeader2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dtgHeader2.EnterForTab = False
        Me.dtgHeader2.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.dtgHeader2.Location = New System.Drawing.Point(0, 0)
        Me.dtgHeader2.Name = "dtgHeader2"
        Me.dtgHeader2.SingleClickForBooleanColumn = True
        Me.dtgHeader2.Size = New System.Drawing.Size(741, 335)
        Me.dtgHeader2.TabIndex = 4
        '
        'dtgHeader3
        '
        Me.dtgHeader3.CaptionVisible = False
        Me.dtgHeader3.DataMember = ""
        Me.dtgHeader3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dtgHeader3.EnterForTab = False
        Me.dtgHeader3.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.dtgHeader3.Location = New System.Drawing.Point(0, 0)
        Me.dtgHeader3.Name = "dtgHeader3"
        Me.dtgHeader3.SingleClickForBooleanColumn = True
        Me.dtgHeader3.Size = New System.Drawing.Size(741, 335)
        Me.dtgHeader3.TabIndex = 5
        '
        'frmMainMenuAccess
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(761, 430)
        Me.Controls.Add(Me.tabMain)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmMainMenuAccess"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Main Menu Acccess"
        Me.tabMain.ResumeLayout(False)
        Me.tabData.ResumeLayout(False)
        Me.TableLayoutPanel3.ResumeLayout(False)
        Me.panelSearching.ResumeLayout(False)
        Me.panelSearching.PerformLayout()
        Me.panelDtg.ResumeLayout(False)
        CType(Me.dtgHeader1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtgHeader2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtgHeader3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents tabMain As System.Windows.Forms.TabControl
    Friend WithEvents tabData As System.Windows.Forms.TabPage
    Friend WithEvents TableLayoutPanel3 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents panelSearching As System.Windows.Forms.Panel
    Friend WithEvents panelDtg As System.Windows.Forms.Panel
    Friend WithEvents dtgHeader1 As GARVOVAN.ComponentLib.EnhancedDataGrid
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnSelectAll As System.Windows.Forms.Button
    Friend WithEvents btnDeselectAll As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cmbUserModule As System.Windows.Forms.ComboBox
    Friend WithEvents btnLoadData As System.Windows.Forms.Button
    Friend WithEvents dtgHeader3 As GARVOVAN.ComponentLib.EnhancedDataGrid
    Friend WithEvents dtgHeader2 As GARVOVAN.ComponentLib.EnhancedDataGrid
End Class
