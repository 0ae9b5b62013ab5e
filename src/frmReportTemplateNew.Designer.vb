Partial Class frmReportTemplateNew
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents btnApply As System.Windows.Forms.Button
    Friend WithEvents fbd As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents btnShowTemplate As System.Windows.Forms.Button
    Friend WithEvents lookupReportTemplate As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents tltMain As System.Windows.Forms.ToolTip

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmReportTemplateNew))
        Me.btnApply = New System.Windows.Forms.Button
        Me.fbd = New System.Windows.Forms.FolderBrowserDialog
        Me.Label4 = New System.Windows.Forms.Label
        Me.btnShowTemplate = New System.Windows.Forms.Button
        Me.lookupReportTemplate = New DevExpress.XtraEditors.LookUpEdit
        CType(Me.lookupReportTemplate.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnApply
        '
        Me.btnApply.CausesValidation = False
        Me.btnApply.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnApply.Location = New System.Drawing.Point(159, 69)
        Me.btnApply.Name = "btnApply"
        Me.btnApply.Size = New System.Drawing.Size(104, 33)
        Me.btnApply.TabIndex = 13
        Me.btnApply.Text = "&Save"
        '
        'fbd
        '
        Me.fbd.Description = "Select the location on your drive where to put the LOG file."
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(16, 20)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(128, 20)
        Me.Label4.TabIndex = 28
        Me.Label4.Text = "Report Template"
        '
        'btnShowTemplate
        '
        Me.btnShowTemplate.CausesValidation = False
        Me.btnShowTemplate.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnShowTemplate.Location = New System.Drawing.Point(382, 68)
        Me.btnShowTemplate.Name = "btnShowTemplate"
        Me.btnShowTemplate.Size = New System.Drawing.Size(184, 34)
        Me.btnShowTemplate.TabIndex = 29
        Me.btnShowTemplate.Text = "&Show Template"
        '
        'lookupReportTemplate
        '
        Me.lookupReportTemplate.Location = New System.Drawing.Point(159, 17)
        Me.lookupReportTemplate.Name = "lookupReportTemplate"
        Me.lookupReportTemplate.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lookupReportTemplate.Properties.Appearance.Options.UseFont = True
        Me.lookupReportTemplate.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.lookupReportTemplate.Size = New System.Drawing.Size(407, 26)
        Me.lookupReportTemplate.TabIndex = 30
        '
        'frmReportTemplateNew
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(585, 146)
        Me.Controls.Add(Me.lookupReportTemplate)
        Me.Controls.Add(Me.btnShowTemplate)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.btnApply)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmReportTemplateNew"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Set Report Template"
        CType(Me.lookupReportTemplate.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
