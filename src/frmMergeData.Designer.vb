<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMergeData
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMergeData))
        Me.btnExport = New System.Windows.Forms.Button()
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.txtSecondDBPath = New System.Windows.Forms.TextBox()
        Me.btnBrowse4 = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'btnExport
        '
        Me.btnExport.Location = New System.Drawing.Point(111, 66)
        Me.btnExport.Name = "btnExport"
        Me.btnExport.Size = New System.Drawing.Size(180, 38)
        Me.btnExport.TabIndex = 47
        Me.btnExport.Text = "Merge Data"
        Me.btnExport.UseVisualStyleBackColor = True
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(15, 110)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(377, 21)
        Me.ProgressBar1.TabIndex = 55
        Me.ProgressBar1.Visible = False
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(12, 9)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(93, 13)
        Me.Label25.TabIndex = 56
        Me.Label25.Text = "Second DB Path :"
        '
        'txtSecondDBPath
        '
        Me.txtSecondDBPath.Location = New System.Drawing.Point(14, 25)
        Me.txtSecondDBPath.Multiline = True
        Me.txtSecondDBPath.Name = "txtSecondDBPath"
        Me.txtSecondDBPath.ReadOnly = True
        Me.txtSecondDBPath.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtSecondDBPath.Size = New System.Drawing.Size(375, 35)
        Me.txtSecondDBPath.TabIndex = 57
        '
        'btnBrowse4
        '
        Me.btnBrowse4.Location = New System.Drawing.Point(331, 66)
        Me.btnBrowse4.Name = "btnBrowse4"
        Me.btnBrowse4.Size = New System.Drawing.Size(61, 23)
        Me.btnBrowse4.TabIndex = 58
        Me.btnBrowse4.Text = "Browse"
        Me.btnBrowse4.UseVisualStyleBackColor = True
        '
        'frmMergeData
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(406, 140)
        Me.Controls.Add(Me.btnBrowse4)
        Me.Controls.Add(Me.txtSecondDBPath)
        Me.Controls.Add(Me.Label25)
        Me.Controls.Add(Me.ProgressBar1)
        Me.Controls.Add(Me.btnExport)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmMergeData"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Merge Data"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnExport As System.Windows.Forms.Button
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents txtSecondDBPath As System.Windows.Forms.TextBox
    Friend WithEvents btnBrowse4 As System.Windows.Forms.Button

End Class
