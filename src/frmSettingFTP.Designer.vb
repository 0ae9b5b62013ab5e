<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSettingFTP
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
    Friend WithEvents txtFTPServer As System.Windows.Forms.TextBox
    Friend WithEvents txtFTPLogin As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtFTPPassword As System.Windows.Forms.TextBox


    Friend WithEvents tltMain As System.Windows.Forms.ToolTip

    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSettingFTP))
        Me.btnApply = New System.Windows.Forms.Button()
        Me.txtFTPServer = New System.Windows.Forms.TextBox()
        Me.txtFTPLogin = New System.Windows.Forms.TextBox()
        Me.fbd = New System.Windows.Forms.FolderBrowserDialog()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtFTPPassword = New System.Windows.Forms.TextBox()
        Me.SuspendLayout()
        '
        'btnApply
        '
        Me.btnApply.CausesValidation = False
        Me.btnApply.Location = New System.Drawing.Point(114, 95)
        Me.btnApply.Name = "btnApply"
        Me.btnApply.Size = New System.Drawing.Size(78, 22)
        Me.btnApply.TabIndex = 13
        Me.btnApply.Text = "&Save"
        '
        'txtFTPServer
        '
        Me.txtFTPServer.Location = New System.Drawing.Point(114, 17)
        Me.txtFTPServer.Name = "txtFTPServer"
        Me.txtFTPServer.Size = New System.Drawing.Size(262, 20)
        Me.txtFTPServer.TabIndex = 5
        '
        'txtFTPLogin
        '
        Me.txtFTPLogin.Location = New System.Drawing.Point(114, 43)
        Me.txtFTPLogin.Name = "txtFTPLogin"
        Me.txtFTPLogin.Size = New System.Drawing.Size(262, 20)
        Me.txtFTPLogin.TabIndex = 7
        '
        'fbd
        '
        Me.fbd.Description = "Select the location on your drive where to put the LOG file."
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(16, 46)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(56, 13)
        Me.Label3.TabIndex = 27
        Me.Label3.Text = "FTP Login"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(16, 20)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(61, 13)
        Me.Label4.TabIndex = 28
        Me.Label4.Text = "FTP Server"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(16, 72)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(76, 13)
        Me.Label1.TabIndex = 30
        Me.Label1.Text = "FTP Password"
        '
        'txtFTPPassword
        '
        Me.txtFTPPassword.Location = New System.Drawing.Point(114, 69)
        Me.txtFTPPassword.Name = "txtFTPPassword"
        Me.txtFTPPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtFTPPassword.Size = New System.Drawing.Size(262, 20)
        Me.txtFTPPassword.TabIndex = 29
        Me.txtFTPPassword.UseSystemPasswordChar = True
        '
        'frmSettingFTP
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(388, 134)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtFTPPassword)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtFTPLogin)
        Me.Controls.Add(Me.txtFTPServer)
        Me.Controls.Add(Me.btnApply)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmSettingFTP"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Setting FTP"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
