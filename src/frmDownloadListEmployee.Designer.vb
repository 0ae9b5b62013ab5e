<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDownloadListEmployee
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDownloadListEmployee))
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.lblMessage = New System.Windows.Forms.Label()
        Me.btnImportEmployeeData = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.rdWithoutImages = New System.Windows.Forms.RadioButton()
        Me.rdWithImages = New System.Windows.Forms.RadioButton()
        Me.btnBrowse4 = New System.Windows.Forms.Button()
        Me.txtPathDirectory = New System.Windows.Forms.TextBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(15, 169)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(724, 38)
        Me.ProgressBar1.TabIndex = 46
        Me.ProgressBar1.Visible = False
        '
        'lblMessage
        '
        Me.lblMessage.BackColor = System.Drawing.Color.Transparent
        Me.lblMessage.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMessage.ForeColor = System.Drawing.Color.Red
        Me.lblMessage.Location = New System.Drawing.Point(102, 140)
        Me.lblMessage.Name = "lblMessage"
        Me.lblMessage.Size = New System.Drawing.Size(530, 26)
        Me.lblMessage.TabIndex = 48
        Me.lblMessage.Text = "Processing...."
        Me.lblMessage.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblMessage.Visible = False
        '
        'btnImportEmployeeData
        '
        Me.btnImportEmployeeData.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnImportEmployeeData.Location = New System.Drawing.Point(256, 96)
        Me.btnImportEmployeeData.Name = "btnImportEmployeeData"
        Me.btnImportEmployeeData.Size = New System.Drawing.Size(197, 41)
        Me.btnImportEmployeeData.TabIndex = 49
        Me.btnImportEmployeeData.Text = "&Export"
        Me.btnImportEmployeeData.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.rdWithoutImages)
        Me.Panel1.Controls.Add(Me.rdWithImages)
        Me.Panel1.Controls.Add(Me.btnBrowse4)
        Me.Panel1.Controls.Add(Me.txtPathDirectory)
        Me.Panel1.Controls.Add(Me.Label25)
        Me.Panel1.Location = New System.Drawing.Point(15, 12)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(724, 78)
        Me.Panel1.TabIndex = 50
        '
        'rdWithoutImages
        '
        Me.rdWithoutImages.AutoSize = True
        Me.rdWithoutImages.Location = New System.Drawing.Point(220, 52)
        Me.rdWithoutImages.Name = "rdWithoutImages"
        Me.rdWithoutImages.Size = New System.Drawing.Size(99, 17)
        Me.rdWithoutImages.TabIndex = 70
        Me.rdWithoutImages.TabStop = True
        Me.rdWithoutImages.Text = "Without Images"
        Me.rdWithoutImages.UseVisualStyleBackColor = True
        '
        'rdWithImages
        '
        Me.rdWithImages.AutoSize = True
        Me.rdWithImages.Location = New System.Drawing.Point(130, 52)
        Me.rdWithImages.Name = "rdWithImages"
        Me.rdWithImages.Size = New System.Drawing.Size(84, 17)
        Me.rdWithImages.TabIndex = 71
        Me.rdWithImages.TabStop = True
        Me.rdWithImages.Text = "With Images"
        Me.rdWithImages.UseVisualStyleBackColor = True
        '
        'btnBrowse4
        '
        Me.btnBrowse4.Location = New System.Drawing.Point(511, 23)
        Me.btnBrowse4.Name = "btnBrowse4"
        Me.btnBrowse4.Size = New System.Drawing.Size(61, 23)
        Me.btnBrowse4.TabIndex = 44
        Me.btnBrowse4.Text = "Browse"
        Me.btnBrowse4.UseVisualStyleBackColor = True
        '
        'txtPathDirectory
        '
        Me.txtPathDirectory.Location = New System.Drawing.Point(130, 11)
        Me.txtPathDirectory.Multiline = True
        Me.txtPathDirectory.Name = "txtPathDirectory"
        Me.txtPathDirectory.ReadOnly = True
        Me.txtPathDirectory.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtPathDirectory.Size = New System.Drawing.Size(375, 35)
        Me.txtPathDirectory.TabIndex = 43
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(13, 11)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(74, 13)
        Me.Label25.TabIndex = 42
        Me.Label25.Text = "Path Directory"
        '
        'btnClose
        '
        Me.btnClose.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClose.Location = New System.Drawing.Point(307, 172)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(108, 35)
        Me.btnClose.TabIndex = 51
        Me.btnClose.Text = "&Close Form"
        Me.btnClose.UseVisualStyleBackColor = True
        Me.btnClose.Visible = False
        '
        'frmDownloadListEmployee
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(751, 216)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.btnImportEmployeeData)
        Me.Controls.Add(Me.lblMessage)
        Me.Controls.Add(Me.ProgressBar1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmDownloadListEmployee"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Export List Employee into Excel"
        Me.TopMost = True
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents lblMessage As System.Windows.Forms.Label
    Friend WithEvents btnImportEmployeeData As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents btnBrowse4 As System.Windows.Forms.Button
    Friend WithEvents txtPathDirectory As System.Windows.Forms.TextBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents rdWithoutImages As System.Windows.Forms.RadioButton
    Friend WithEvents rdWithImages As System.Windows.Forms.RadioButton
End Class
