<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSelectFarm
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents fbd As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents cmbFarm As System.Windows.Forms.ComboBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmbEmployer As System.Windows.Forms.ComboBox
    Friend WithEvents btnDone As System.Windows.Forms.Button
    Friend WithEvents tltMain As System.Windows.Forms.ToolTip

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSelectFarm))
        Me.fbd = New System.Windows.Forms.FolderBrowserDialog()
        Me.cmbFarm = New System.Windows.Forms.ComboBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cmbEmployer = New System.Windows.Forms.ComboBox()
        Me.btnDone = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'fbd
        '
        Me.fbd.Description = "Select the location on your drive where to put the LOG file."
        '
        'cmbFarm
        '
        Me.cmbFarm.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbFarm.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbFarm.FormattingEnabled = True
        Me.cmbFarm.Location = New System.Drawing.Point(136, 24)
        Me.cmbFarm.Name = "cmbFarm"
        Me.cmbFarm.Size = New System.Drawing.Size(495, 32)
        Me.cmbFarm.TabIndex = 13
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(12, 27)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(54, 24)
        Me.Label11.TabIndex = 98
        Me.Label11.Text = "Farm"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 68)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(91, 24)
        Me.Label1.TabIndex = 99
        Me.Label1.Text = "Employer"
        '
        'cmbEmployer
        '
        Me.cmbEmployer.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbEmployer.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbEmployer.FormattingEnabled = True
        Me.cmbEmployer.Location = New System.Drawing.Point(136, 68)
        Me.cmbEmployer.Name = "cmbEmployer"
        Me.cmbEmployer.Size = New System.Drawing.Size(495, 32)
        Me.cmbEmployer.TabIndex = 100
        '
        'btnDone
        '
        Me.btnDone.Location = New System.Drawing.Point(136, 116)
        Me.btnDone.Name = "btnDone"
        Me.btnDone.Size = New System.Drawing.Size(159, 35)
        Me.btnDone.TabIndex = 101
        Me.btnDone.Text = "&DONE"
        Me.btnDone.UseVisualStyleBackColor = True
        '
        'frmSelectFarm
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(9, 22)
        Me.ClientSize = New System.Drawing.Size(643, 163)
        Me.Controls.Add(Me.btnDone)
        Me.Controls.Add(Me.cmbEmployer)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.cmbFarm)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmSelectFarm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Select Farm & Employer"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
