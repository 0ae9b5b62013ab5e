<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCustomDoc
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCustomDoc))
        Me.pnlTop = New DevExpress.XtraEditors.PanelControl()
        Me.btnLanguageEnglish = New DevExpress.XtraEditors.SimpleButton()
        Me.imgListLanguage = New DevExpress.Utils.ImageCollection(Me.components)
        Me.btnLanguageEspanol = New DevExpress.XtraEditors.SimpleButton()
        Me.btnSave = New DevExpress.XtraEditors.SimpleButton()
        Me.btnCancel = New DevExpress.XtraEditors.SimpleButton()
        Me.btnPageDown = New DevExpress.XtraEditors.SimpleButton()
        Me.btnPageUp = New DevExpress.XtraEditors.SimpleButton()
        Me.timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.pnlHeader = New DevExpress.XtraEditors.PanelControl()
        Me.PictureEdit1 = New DevExpress.XtraEditors.PictureEdit()
        Me.panel2 = New System.Windows.Forms.Panel()
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        CType(Me.pnlTop, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlTop.SuspendLayout()
        CType(Me.imgListLanguage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pnlHeader, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlHeader.SuspendLayout()
        CType(Me.PictureEdit1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pnlTop
        '
        Me.pnlTop.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlTop.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.pnlTop.Controls.Add(Me.btnLanguageEnglish)
        Me.pnlTop.Controls.Add(Me.btnLanguageEspanol)
        Me.pnlTop.Controls.Add(Me.btnSave)
        Me.pnlTop.Controls.Add(Me.btnCancel)
        Me.pnlTop.Location = New System.Drawing.Point(10, 107)
        Me.pnlTop.Name = "pnlTop"
        Me.pnlTop.Size = New System.Drawing.Size(470, 88)
        Me.pnlTop.TabIndex = 0
        '
        'btnLanguageEnglish
        '
        Me.btnLanguageEnglish.Appearance.Font = New System.Drawing.Font("Tahoma", 15.0!, System.Drawing.FontStyle.Bold)
        Me.btnLanguageEnglish.Appearance.Options.UseFont = True
        Me.btnLanguageEnglish.ImageIndex = 1
        Me.btnLanguageEnglish.ImageList = Me.imgListLanguage
        Me.btnLanguageEnglish.ImageLocation = DevExpress.XtraEditors.ImageLocation.TopCenter
        Me.btnLanguageEnglish.Location = New System.Drawing.Point(6, 5)
        Me.btnLanguageEnglish.Name = "btnLanguageEnglish"
        Me.btnLanguageEnglish.Size = New System.Drawing.Size(164, 78)
        Me.btnLanguageEnglish.TabIndex = 5
        Me.btnLanguageEnglish.Text = "ENGLISH"
        '
        'imgListLanguage
        '
        Me.imgListLanguage.ImageStream = CType(resources.GetObject("imgListLanguage.ImageStream"), DevExpress.Utils.ImageCollectionStreamer)
        '
        'btnLanguageEspanol
        '
        Me.btnLanguageEspanol.Appearance.Font = New System.Drawing.Font("Tahoma", 15.0!, System.Drawing.FontStyle.Bold)
        Me.btnLanguageEspanol.Appearance.Options.UseFont = True
        Me.btnLanguageEspanol.ImageIndex = 1
        Me.btnLanguageEspanol.ImageList = Me.imgListLanguage
        Me.btnLanguageEspanol.ImageLocation = DevExpress.XtraEditors.ImageLocation.TopCenter
        Me.btnLanguageEspanol.Location = New System.Drawing.Point(6, 5)
        Me.btnLanguageEspanol.Name = "btnLanguageEspanol"
        Me.btnLanguageEspanol.Size = New System.Drawing.Size(164, 78)
        Me.btnLanguageEspanol.TabIndex = 4
        Me.btnLanguageEspanol.Text = "ESPANOL"
        '
        'btnSave
        '
        Me.btnSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSave.Appearance.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold)
        Me.btnSave.Appearance.Options.UseFont = True
        Me.btnSave.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.btnSave.Location = New System.Drawing.Point(362, 4)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(100, 80)
        Me.btnSave.TabIndex = 2
        Me.btnSave.Text = "SAVE"
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.Appearance.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold)
        Me.btnCancel.Appearance.Options.UseFont = True
        Me.btnCancel.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.btnCancel.Location = New System.Drawing.Point(256, 4)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(100, 80)
        Me.btnCancel.TabIndex = 1
        Me.btnCancel.Text = "CANCEL"
        '
        'btnPageDown
        '
        Me.btnPageDown.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnPageDown.Appearance.Font = New System.Drawing.Font("Tahoma", 15.0!, System.Drawing.FontStyle.Bold)
        Me.btnPageDown.Appearance.Options.UseFont = True
        Me.btnPageDown.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.btnPageDown.Location = New System.Drawing.Point(350, 681)
        Me.btnPageDown.Name = "btnPageDown"
        Me.btnPageDown.Size = New System.Drawing.Size(130, 80)
        Me.btnPageDown.TabIndex = 4
        Me.btnPageDown.Text = "PAGE DOWN"
        '
        'btnPageUp
        '
        Me.btnPageUp.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnPageUp.Appearance.Font = New System.Drawing.Font("Tahoma", 15.0!, System.Drawing.FontStyle.Bold)
        Me.btnPageUp.Appearance.Options.UseFont = True
        Me.btnPageUp.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.btnPageUp.Location = New System.Drawing.Point(10, 682)
        Me.btnPageUp.Name = "btnPageUp"
        Me.btnPageUp.Size = New System.Drawing.Size(130, 80)
        Me.btnPageUp.TabIndex = 5
        Me.btnPageUp.Text = "PAGE UP"
        '
        'timer1
        '
        Me.timer1.Interval = 150
        '
        'pnlHeader
        '
        Me.pnlHeader.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlHeader.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.pnlHeader.Controls.Add(Me.PictureEdit1)
        Me.pnlHeader.Location = New System.Drawing.Point(10, 12)
        Me.pnlHeader.Name = "pnlHeader"
        Me.pnlHeader.Size = New System.Drawing.Size(470, 93)
        Me.pnlHeader.TabIndex = 6
        '
        'PictureEdit1
        '
        Me.PictureEdit1.Location = New System.Drawing.Point(3, 7)
        Me.PictureEdit1.Name = "PictureEdit1"
        Me.PictureEdit1.Properties.AllowScrollOnMouseWheel = DevExpress.Utils.DefaultBoolean.[False]
        Me.PictureEdit1.Properties.AllowScrollViaMouseDrag = False
        Me.PictureEdit1.Properties.AllowZoomOnMouseWheel = DevExpress.Utils.DefaultBoolean.[False]
        Me.PictureEdit1.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.PictureEdit1.Properties.Appearance.Options.UseBackColor = True
        Me.PictureEdit1.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PictureEdit1.Properties.SizeMode = DevExpress.XtraEditors.Controls.PictureSizeMode.Stretch
        Me.PictureEdit1.Size = New System.Drawing.Size(465, 80)
        Me.PictureEdit1.TabIndex = 3
        '
        'panel2
        '
        Me.panel2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.panel2.AutoScroll = True
        Me.panel2.BackColor = System.Drawing.Color.White
        Me.panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panel2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.panel2.Location = New System.Drawing.Point(10, 201)
        Me.panel2.Name = "panel2"
        Me.panel2.Size = New System.Drawing.Size(470, 474)
        Me.panel2.TabIndex = 7
        '
        'Timer2
        '
        Me.Timer2.Interval = 150
        '
        'frmCustomDoc
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(490, 770)
        Me.ControlBox = False
        Me.Controls.Add(Me.panel2)
        Me.Controls.Add(Me.pnlHeader)
        Me.Controls.Add(Me.btnPageUp)
        Me.Controls.Add(Me.btnPageDown)
        Me.Controls.Add(Me.pnlTop)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.LookAndFeel.SkinName = "Office 2010 Blue"
        Me.LookAndFeel.UseDefaultLookAndFeel = False
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmCustomDoc"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.pnlTop, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlTop.ResumeLayout(False)
        CType(Me.imgListLanguage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pnlHeader, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlHeader.ResumeLayout(False)
        CType(Me.PictureEdit1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pnlTop As DevExpress.XtraEditors.PanelControl
    Friend WithEvents btnCancel As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnSave As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnLanguageEspanol As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnPageDown As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnPageUp As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents imgListLanguage As DevExpress.Utils.ImageCollection
    Private WithEvents timer1 As System.Windows.Forms.Timer
    Friend WithEvents pnlHeader As DevExpress.XtraEditors.PanelControl
    Friend WithEvents btnLanguageEnglish As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents panel2 As System.Windows.Forms.Panel
    Private WithEvents Timer2 As System.Windows.Forms.Timer
    Friend WithEvents PictureEdit1 As DevExpress.XtraEditors.PictureEdit
End Class
