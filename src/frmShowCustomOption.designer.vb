<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmShowCustomOption
    Inherits DevExpress.XtraEditors.XtraForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmShowCustomOption))
        Me.pnlMain = New DevExpress.XtraEditors.PanelControl()
        Me.btnLanguageEspanol = New DevExpress.XtraEditors.SimpleButton()
        Me.btnLanguageEnglish = New DevExpress.XtraEditors.SimpleButton()
        Me.timer1 = New System.Windows.Forms.Timer(Me.components)
        CType(Me.pnlMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlMain.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlMain
        '
        Me.pnlMain.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.pnlMain.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.pnlMain.Controls.Add(Me.btnLanguageEspanol)
        Me.pnlMain.Controls.Add(Me.btnLanguageEnglish)
        Me.pnlMain.Location = New System.Drawing.Point(10, 35)
        Me.pnlMain.Name = "pnlMain"
        Me.pnlMain.Size = New System.Drawing.Size(470, 112)
        Me.pnlMain.TabIndex = 3
        '
        'btnLanguageEspanol
        '
        Me.btnLanguageEspanol.Appearance.Font = New System.Drawing.Font("Tahoma", 15.0!, System.Drawing.FontStyle.Bold)
        Me.btnLanguageEspanol.Appearance.Options.UseFont = True
        Me.btnLanguageEspanol.Image = CType(resources.GetObject("btnLanguageEspanol.Image"), System.Drawing.Image)
        Me.btnLanguageEspanol.ImageIndex = 1
        Me.btnLanguageEspanol.ImageLocation = DevExpress.XtraEditors.ImageLocation.TopCenter
        Me.btnLanguageEspanol.Location = New System.Drawing.Point(18, 15)
        Me.btnLanguageEspanol.Name = "btnLanguageEspanol"
        Me.btnLanguageEspanol.Size = New System.Drawing.Size(164, 78)
        Me.btnLanguageEspanol.TabIndex = 44
        Me.btnLanguageEspanol.Text = "ESPANOL"
        '
        'btnLanguageEnglish
        '
        Me.btnLanguageEnglish.Appearance.Font = New System.Drawing.Font("Tahoma", 15.0!, System.Drawing.FontStyle.Bold)
        Me.btnLanguageEnglish.Appearance.Options.UseFont = True
        Me.btnLanguageEnglish.Image = CType(resources.GetObject("btnLanguageEnglish.Image"), System.Drawing.Image)
        Me.btnLanguageEnglish.ImageIndex = 1
        Me.btnLanguageEnglish.ImageLocation = DevExpress.XtraEditors.ImageLocation.TopCenter
        Me.btnLanguageEnglish.Location = New System.Drawing.Point(290, 15)
        Me.btnLanguageEnglish.Name = "btnLanguageEnglish"
        Me.btnLanguageEnglish.Size = New System.Drawing.Size(164, 78)
        Me.btnLanguageEnglish.TabIndex = 43
        Me.btnLanguageEnglish.Text = "ENGLISH"
        '
        'timer1
        '
        Me.timer1.Enabled = True
        Me.timer1.Interval = 150
        '
        'frmShowCustomOption
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(490, 184)
        Me.Controls.Add(Me.pnlMain)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.LookAndFeel.SkinName = "Office 2010 Blue"
        Me.LookAndFeel.UseDefaultLookAndFeel = False
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmShowCustomOption"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        CType(Me.pnlMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlMain.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pnlMain As DevExpress.XtraEditors.PanelControl
    Private WithEvents timer1 As System.Windows.Forms.Timer
    Friend WithEvents btnLanguageEnglish As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnLanguageEspanol As DevExpress.XtraEditors.SimpleButton
End Class
