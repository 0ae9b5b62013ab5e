<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmExportToBadgeOnline2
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmExportToBadgeOnline2))
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.dtmEndDate = New System.Windows.Forms.DateTimePicker()
        Me.dtmStartDate = New System.Windows.Forms.DateTimePicker()
        Me.btnExport = New System.Windows.Forms.Button()
        Me.txtEndID = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtStartID = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(12, 5)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(289, 21)
        Me.ProgressBar1.TabIndex = 52
        Me.ProgressBar1.Visible = False
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(9, 35)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(76, 13)
        Me.Label27.TabIndex = 16
        Me.Label27.Text = "Date Created :"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(187, 35)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(16, 13)
        Me.Label26.TabIndex = 15
        Me.Label26.Text = "to"
        '
        'dtmEndDate
        '
        Me.dtmEndDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtmEndDate.Location = New System.Drawing.Point(213, 32)
        Me.dtmEndDate.Name = "dtmEndDate"
        Me.dtmEndDate.Size = New System.Drawing.Size(88, 20)
        Me.dtmEndDate.TabIndex = 2
        '
        'dtmStartDate
        '
        Me.dtmStartDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtmStartDate.Location = New System.Drawing.Point(97, 32)
        Me.dtmStartDate.Name = "dtmStartDate"
        Me.dtmStartDate.Size = New System.Drawing.Size(88, 20)
        Me.dtmStartDate.TabIndex = 1
        '
        'btnExport
        '
        Me.btnExport.Location = New System.Drawing.Point(97, 91)
        Me.btnExport.Name = "btnExport"
        Me.btnExport.Size = New System.Drawing.Size(204, 44)
        Me.btnExport.TabIndex = 5
        Me.btnExport.Text = "&Export"
        Me.btnExport.UseVisualStyleBackColor = True
        '
        'txtEndID
        '
        Me.txtEndID.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.txtEndID.Location = New System.Drawing.Point(213, 58)
        Me.txtEndID.Name = "txtEndID"
        Me.txtEndID.Size = New System.Drawing.Size(86, 20)
        Me.txtEndID.TabIndex = 4
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(187, 61)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(16, 13)
        Me.Label2.TabIndex = 55
        Me.Label2.Text = "to"
        '
        'txtStartID
        '
        Me.txtStartID.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.txtStartID.Location = New System.Drawing.Point(97, 57)
        Me.txtStartID.Name = "txtStartID"
        Me.txtStartID.Size = New System.Drawing.Size(88, 20)
        Me.txtStartID.TabIndex = 3
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(9, 60)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(42, 13)
        Me.Label1.TabIndex = 53
        Me.Label1.Text = "Emp ID"
        '
        'frmExportToBadgeOnline2
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(311, 147)
        Me.Controls.Add(Me.txtEndID)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtStartID)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.btnExport)
        Me.Controls.Add(Me.ProgressBar1)
        Me.Controls.Add(Me.Label26)
        Me.Controls.Add(Me.dtmEndDate)
        Me.Controls.Add(Me.dtmStartDate)
        Me.Controls.Add(Me.Label27)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmExportToBadgeOnline2"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Export to Badge Online"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents dtmEndDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtmStartDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents btnExport As System.Windows.Forms.Button
    Friend WithEvents txtEndID As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtStartID As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
End Class
