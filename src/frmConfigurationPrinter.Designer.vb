<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmConfigurationPrinter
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
  Friend WithEvents btnApply As System.Windows.Forms.Button
  Friend WithEvents fbd As System.Windows.Forms.FolderBrowserDialog
  Friend WithEvents txtPrinterLabel As System.Windows.Forms.TextBox
  Friend WithEvents txtPrinterDocument As System.Windows.Forms.TextBox
  Friend WithEvents Label3 As System.Windows.Forms.Label
  Friend WithEvents Label4 As System.Windows.Forms.Label
  Friend WithEvents tltMain As System.Windows.Forms.ToolTip
  'Required by the Windows Form Designer
  Private components As System.ComponentModel.IContainer

  'NOTE: The following procedure is required by the Windows Form Designer
  'It can be modified using the Windows Form Designer.  
  'Do not modify it using the code editor.
  <System.Diagnostics.DebuggerStepThrough()> _
  Private Sub InitializeComponent()
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmConfigurationPrinter))
    Me.btnApply = New System.Windows.Forms.Button()
    Me.txtPrinterLabel = New System.Windows.Forms.TextBox()
    Me.txtPrinterDocument = New System.Windows.Forms.TextBox()
    Me.fbd = New System.Windows.Forms.FolderBrowserDialog()
    Me.Label3 = New System.Windows.Forms.Label()
    Me.Label4 = New System.Windows.Forms.Label()
    Me.SuspendLayout()
    '
    'btnApply
    '
    Me.btnApply.CausesValidation = False
    Me.btnApply.Location = New System.Drawing.Point(114, 67)
    Me.btnApply.Name = "btnApply"
    Me.btnApply.Size = New System.Drawing.Size(52, 22)
    Me.btnApply.TabIndex = 13
    Me.btnApply.Text = "&Apply"
    '
    'txtPrinterLabel
    '
    Me.txtPrinterLabel.Location = New System.Drawing.Point(114, 17)
    Me.txtPrinterLabel.Name = "txtPrinterLabel"
    Me.txtPrinterLabel.Size = New System.Drawing.Size(216, 20)
    Me.txtPrinterLabel.TabIndex = 5
    '
    'txtPrinterDocument
    '
    Me.txtPrinterDocument.Location = New System.Drawing.Point(114, 41)
    Me.txtPrinterDocument.Name = "txtPrinterDocument"
    Me.txtPrinterDocument.Size = New System.Drawing.Size(216, 20)
    Me.txtPrinterDocument.TabIndex = 7
    '
    'fbd
    '
    Me.fbd.Description = "Select the location on your drive where to put the LOG file."
    '
    'Label3
    '
    Me.Label3.AutoSize = True
    Me.Label3.Location = New System.Drawing.Point(16, 44)
    Me.Label3.Name = "Label3"
    Me.Label3.Size = New System.Drawing.Size(89, 13)
    Me.Label3.TabIndex = 27
    Me.Label3.Text = "Printer &Document"
    '
    'Label4
    '
    Me.Label4.AutoSize = True
    Me.Label4.Location = New System.Drawing.Point(16, 20)
    Me.Label4.Name = "Label4"
    Me.Label4.Size = New System.Drawing.Size(66, 13)
    Me.Label4.TabIndex = 28
    Me.Label4.Text = "Printer &Label"
    '
    'frmConfigurationPrinter
    '
    Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
    Me.ClientSize = New System.Drawing.Size(354, 119)
    Me.Controls.Add(Me.Label4)
    Me.Controls.Add(Me.Label3)
    Me.Controls.Add(Me.txtPrinterDocument)
    Me.Controls.Add(Me.txtPrinterLabel)
    Me.Controls.Add(Me.btnApply)
    Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
    Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
    Me.MaximizeBox = False
    Me.MinimizeBox = False
    Me.Name = "frmConfigurationPrinter"
    Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
    Me.Text = "Configuration Printer"
    Me.ResumeLayout(False)
    Me.PerformLayout()

  End Sub

End Class
