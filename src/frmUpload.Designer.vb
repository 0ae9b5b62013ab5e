<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmUpload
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmUpload))
        Me.tabMain = New System.Windows.Forms.TabControl()
        Me.tabData = New System.Windows.Forms.TabPage()
        Me.TableLayoutPanel3 = New System.Windows.Forms.TableLayoutPanel()
        Me.panelSearching = New System.Windows.Forms.Panel()
        Me.btnUpload = New System.Windows.Forms.Button()
        Me.btnDeselectAll = New System.Windows.Forms.Button()
        Me.btnSelectAll = New System.Windows.Forms.Button()
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.panelDtg = New System.Windows.Forms.Panel()
        Me.dtgHeader = New GARVOVAN.ComponentLib.EnhancedDataGrid()
        Me.tabSuccess = New System.Windows.Forms.TabPage()
        Me.dtgDataSuccess = New GARVOVAN.ComponentLib.EnhancedDataGrid()
        Me.tabError = New System.Windows.Forms.TabPage()
        Me.dtgDataError = New GARVOVAN.ComponentLib.EnhancedDataGrid()
        Me.tabMain.SuspendLayout()
        Me.tabData.SuspendLayout()
        Me.TableLayoutPanel3.SuspendLayout()
        Me.panelSearching.SuspendLayout()
        Me.panelDtg.SuspendLayout()
        CType(Me.dtgHeader, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabSuccess.SuspendLayout()
        CType(Me.dtgDataSuccess, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabError.SuspendLayout()
        CType(Me.dtgDataError, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'tabMain
        '
        Me.tabMain.Controls.Add(Me.tabData)
        Me.tabMain.Controls.Add(Me.tabSuccess)
        Me.tabMain.Controls.Add(Me.tabError)
        Me.tabMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabMain.Location = New System.Drawing.Point(0, 0)
        Me.tabMain.Name = "tabMain"
        Me.tabMain.SelectedIndex = 0
        Me.tabMain.Size = New System.Drawing.Size(717, 430)
        Me.tabMain.TabIndex = 4
        '
        'tabData
        '
        Me.tabData.Controls.Add(Me.TableLayoutPanel3)
        Me.tabData.Location = New System.Drawing.Point(4, 22)
        Me.tabData.Name = "tabData"
        Me.tabData.Padding = New System.Windows.Forms.Padding(3)
        Me.tabData.Size = New System.Drawing.Size(709, 404)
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
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 50.0!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel3.Size = New System.Drawing.Size(703, 398)
        Me.TableLayoutPanel3.TabIndex = 0
        '
        'panelSearching
        '
        Me.panelSearching.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panelSearching.Controls.Add(Me.btnUpload)
        Me.panelSearching.Controls.Add(Me.btnDeselectAll)
        Me.panelSearching.Controls.Add(Me.btnSelectAll)
        Me.panelSearching.Controls.Add(Me.ProgressBar1)
        Me.panelSearching.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panelSearching.Location = New System.Drawing.Point(3, 3)
        Me.panelSearching.Name = "panelSearching"
        Me.panelSearching.Size = New System.Drawing.Size(697, 44)
        Me.panelSearching.TabIndex = 0
        '
        'btnUpload
        '
        Me.btnUpload.Location = New System.Drawing.Point(176, 8)
        Me.btnUpload.Name = "btnUpload"
        Me.btnUpload.Size = New System.Drawing.Size(75, 23)
        Me.btnUpload.TabIndex = 49
        Me.btnUpload.Text = "Upload"
        Me.btnUpload.UseVisualStyleBackColor = True
        '
        'btnDeselectAll
        '
        Me.btnDeselectAll.Location = New System.Drawing.Point(94, 9)
        Me.btnDeselectAll.Name = "btnDeselectAll"
        Me.btnDeselectAll.Size = New System.Drawing.Size(75, 23)
        Me.btnDeselectAll.TabIndex = 48
        Me.btnDeselectAll.Text = "Deselect All"
        Me.btnDeselectAll.UseVisualStyleBackColor = True
        '
        'btnSelectAll
        '
        Me.btnSelectAll.Location = New System.Drawing.Point(13, 9)
        Me.btnSelectAll.Name = "btnSelectAll"
        Me.btnSelectAll.Size = New System.Drawing.Size(75, 23)
        Me.btnSelectAll.TabIndex = 47
        Me.btnSelectAll.Text = "Select All"
        Me.btnSelectAll.UseVisualStyleBackColor = True
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(257, 9)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(422, 21)
        Me.ProgressBar1.TabIndex = 46
        Me.ProgressBar1.Visible = False
        '
        'panelDtg
        '
        Me.panelDtg.Controls.Add(Me.dtgHeader)
        Me.panelDtg.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panelDtg.Location = New System.Drawing.Point(3, 53)
        Me.panelDtg.Name = "panelDtg"
        Me.panelDtg.Size = New System.Drawing.Size(697, 342)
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
        Me.dtgHeader.Size = New System.Drawing.Size(697, 342)
        Me.dtgHeader.TabIndex = 3
        '
        'tabSuccess
        '
        Me.tabSuccess.Controls.Add(Me.dtgDataSuccess)
        Me.tabSuccess.Location = New System.Drawing.Point(4, 22)
        Me.tabSuccess.Name = "tabSuccess"
        Me.tabSuccess.Padding = New System.Windows.Forms.Padding(3)
        Me.tabSuccess.Size = New System.Drawing.Size(709, 404)
        Me.tabSuccess.TabIndex = 1
        Me.tabSuccess.Text = "Success"
        Me.tabSuccess.UseVisualStyleBackColor = True
        '
        'dtgDataSuccess
        '
        Me.dtgDataSuccess.CaptionVisible = False
        Me.dtgDataSuccess.DataMember = ""
        Me.dtgDataSuccess.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dtgDataSuccess.EnterForTab = False
        Me.dtgDataSuccess.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.dtgDataSuccess.Location = New System.Drawing.Point(3, 3)
        Me.dtgDataSuccess.Name = "dtgDataSuccess"
        Me.dtgDataSuccess.Size = New System.Drawing.Size(703, 398)
        Me.dtgDataSuccess.TabIndex = 4
        Me.dtgDataSuccess.Visible = False
        '
        'tabError
        '
        Me.tabError.Controls.Add(Me.dtgDataError)
        Me.tabError.Location = New System.Drawing.Point(4, 22)
        Me.tabError.Name = "tabError"
        Me.tabError.Size = New System.Drawing.Size(709, 404)
        Me.tabError.TabIndex = 2
        Me.tabError.Text = "Error"
        Me.tabError.UseVisualStyleBackColor = True
        '
        'dtgDataError
        '
        Me.dtgDataError.CaptionVisible = False
        Me.dtgDataError.DataMember = ""
        Me.dtgDataError.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dtgDataError.EnterForTab = False
        Me.dtgDataError.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.dtgDataError.Location = New System.Drawing.Point(0, 0)
        Me.dtgDataError.Name = "dtgDataError"
        Me.dtgDataError.Size = New System.Drawing.Size(709, 404)
        Me.dtgDataError.TabIndex = 4
        Me.dtgDataError.Visible = False
        '
        'frmUpload
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(717, 430)
        Me.Controls.Add(Me.tabMain)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmUpload"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Upload data to server"
        Me.tabMain.ResumeLayout(False)
        Me.tabData.ResumeLayout(False)
        Me.TableLayoutPanel3.ResumeLayout(False)
        Me.panelSearching.ResumeLayout(False)
        Me.panelDtg.ResumeLayout(False)
        CType(Me.dtgHeader, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabSuccess.ResumeLayout(False)
        CType(Me.dtgDataSuccess, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabError.ResumeLayout(False)
        CType(Me.dtgDataError, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents tabMain As System.Windows.Forms.TabControl
    Friend WithEvents tabData As System.Windows.Forms.TabPage
    Friend WithEvents TableLayoutPanel3 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents panelSearching As System.Windows.Forms.Panel
    Friend WithEvents btnUpload As System.Windows.Forms.Button
    Friend WithEvents btnDeselectAll As System.Windows.Forms.Button
    Friend WithEvents btnSelectAll As System.Windows.Forms.Button
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents panelDtg As System.Windows.Forms.Panel
    Friend WithEvents tabSuccess As System.Windows.Forms.TabPage
    Friend WithEvents dtgDataSuccess As GARVOVAN.ComponentLib.EnhancedDataGrid
    Friend WithEvents tabError As System.Windows.Forms.TabPage
    Friend WithEvents dtgDataError As GARVOVAN.ComponentLib.EnhancedDataGrid
    Friend WithEvents dtgHeader As GARVOVAN.ComponentLib.EnhancedDataGrid
End Class
