<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmReportQuestionaire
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmReportQuestionaire))
        Me.Label1 = New System.Windows.Forms.Label
        Me.btnPrint = New System.Windows.Forms.Button
        Me.Label2 = New System.Windows.Forms.Label
        Me.rdBtnEnglish = New System.Windows.Forms.RadioButton
        Me.rdBtnSpanish = New System.Windows.Forms.RadioButton
        Me.txtBadgeNo = New System.Windows.Forms.TextBox
        Me.txtEmployeeNo = New System.Windows.Forms.TextBox
        Me.txtEmployeeID = New GARVOVAN.ComponentLib.EnhancedTextBox
        Me.Label69 = New System.Windows.Forms.Label
        Me.Label68 = New System.Windows.Forms.Label
        Me.ddBtnEmployeeID = New GARVOVAN.ComponentLib.DropDownTableButton
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(25, 29)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(53, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Employee"
        '
        'btnPrint
        '
        Me.btnPrint.Location = New System.Drawing.Point(110, 123)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(108, 31)
        Me.btnPrint.TabIndex = 4
        Me.btnPrint.Text = "&Print Report"
        Me.btnPrint.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(107, 52)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(146, 13)
        Me.Label2.TabIndex = 67
        Me.Label2.Text = "(Leave empty to print all data)"
        '
        'rdBtnEnglish
        '
        Me.rdBtnEnglish.AutoSize = True
        Me.rdBtnEnglish.Location = New System.Drawing.Point(110, 86)
        Me.rdBtnEnglish.Name = "rdBtnEnglish"
        Me.rdBtnEnglish.Size = New System.Drawing.Size(59, 17)
        Me.rdBtnEnglish.TabIndex = 68
        Me.rdBtnEnglish.TabStop = True
        Me.rdBtnEnglish.Text = "English"
        Me.rdBtnEnglish.UseVisualStyleBackColor = True
        '
        'rdBtnSpanish
        '
        Me.rdBtnSpanish.AutoSize = True
        Me.rdBtnSpanish.Location = New System.Drawing.Point(175, 86)
        Me.rdBtnSpanish.Name = "rdBtnSpanish"
        Me.rdBtnSpanish.Size = New System.Drawing.Size(63, 17)
        Me.rdBtnSpanish.TabIndex = 69
        Me.rdBtnSpanish.TabStop = True
        Me.rdBtnSpanish.Text = "Spanish"
        Me.rdBtnSpanish.UseVisualStyleBackColor = True
        '
        'txtBadgeNo
        '
        Me.txtBadgeNo.Location = New System.Drawing.Point(280, 29)
        Me.txtBadgeNo.Name = "txtBadgeNo"
        Me.txtBadgeNo.ReadOnly = True
        Me.txtBadgeNo.Size = New System.Drawing.Size(71, 20)
        Me.txtBadgeNo.TabIndex = 71
        '
        'txtEmployeeNo
        '
        Me.txtEmployeeNo.Location = New System.Drawing.Point(199, 29)
        Me.txtEmployeeNo.Name = "txtEmployeeNo"
        Me.txtEmployeeNo.ReadOnly = True
        Me.txtEmployeeNo.Size = New System.Drawing.Size(75, 20)
        Me.txtEmployeeNo.TabIndex = 70
        '
        'txtEmployeeID
        '
        Me.txtEmployeeID.Location = New System.Drawing.Point(110, 29)
        Me.txtEmployeeID.Name = "txtEmployeeID"
        Me.txtEmployeeID.NegativeColor = System.Drawing.Color.Empty
        Me.txtEmployeeID.Size = New System.Drawing.Size(85, 20)
        Me.txtEmployeeID.TabIndex = 72
        '
        'Label69
        '
        Me.Label69.AutoSize = True
        Me.Label69.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label69.Location = New System.Drawing.Point(277, 13)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(53, 13)
        Me.Label69.TabIndex = 74
        Me.Label69.Text = "Badge # :"
        '
        'Label68
        '
        Me.Label68.AutoSize = True
        Me.Label68.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label68.Location = New System.Drawing.Point(196, 12)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(68, 13)
        Me.Label68.TabIndex = 73
        Me.Label68.Text = "Employee # :"
        '
        'ddBtnEmployeeID
        '
        Me.ddBtnEmployeeID.ColumnName = "Location Asset,Description"
        Me.ddBtnEmployeeID.FieldsMappingName = New String() {"strID", "strDescription", "strDimensionID"}
        Me.ddBtnEmployeeID.Location = New System.Drawing.Point(172, 31)
        Me.ddBtnEmployeeID.Name = "ddBtnEmployeeID"
        Me.ddBtnEmployeeID.RelatedControl = Me.txtEmployeeID
        Me.ddBtnEmployeeID.Size = New System.Drawing.Size(20, 16)
        Me.ddBtnEmployeeID.TabIndex = 75
        Me.ddBtnEmployeeID.TabStop = False
        '
        'frmReportQuestionaire
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(382, 173)
        Me.Controls.Add(Me.ddBtnEmployeeID)
        Me.Controls.Add(Me.Label69)
        Me.Controls.Add(Me.Label68)
        Me.Controls.Add(Me.txtBadgeNo)
        Me.Controls.Add(Me.txtEmployeeNo)
        Me.Controls.Add(Me.txtEmployeeID)
        Me.Controls.Add(Me.rdBtnSpanish)
        Me.Controls.Add(Me.rdBtnEnglish)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.btnPrint)
        Me.Controls.Add(Me.Label1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmReportQuestionaire"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Report Questionaire"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnPrint As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents rdBtnEnglish As System.Windows.Forms.RadioButton
    Friend WithEvents rdBtnSpanish As System.Windows.Forms.RadioButton
    Friend WithEvents txtBadgeNo As System.Windows.Forms.TextBox
    Friend WithEvents txtEmployeeNo As System.Windows.Forms.TextBox
    Friend WithEvents txtEmployeeID As GARVOVAN.ComponentLib.EnhancedTextBox
    Friend WithEvents Label69 As System.Windows.Forms.Label
    Friend WithEvents Label68 As System.Windows.Forms.Label
    Friend WithEvents ddBtnEmployeeID As GARVOVAN.ComponentLib.DropDownTableButton
End Class
