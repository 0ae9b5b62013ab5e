<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmShowCameraSignature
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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmShowCameraSignature))
        Me.pnlTop = New DevExpress.XtraEditors.PanelControl
        Me.lblFormTitle = New DevExpress.XtraEditors.LabelControl
        Me.btnTakePicture = New DevExpress.XtraEditors.SimpleButton
        Me.btnCancel = New DevExpress.XtraEditors.SimpleButton
        Me.pnlHeader = New DevExpress.XtraEditors.PanelControl
        Me.PictureEdit1 = New DevExpress.XtraEditors.PictureEdit
        Me.pnlMain = New DevExpress.XtraEditors.PanelControl
        Me.videoSourcePlayer = New AForge.Controls.VideoSourcePlayer
        Me.timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.videoResolutionsCombo = New System.Windows.Forms.ComboBox
        Me.label2 = New System.Windows.Forms.Label
        Me.devicesCombo = New System.Windows.Forms.ComboBox
        Me.label1 = New System.Windows.Forms.Label
        Me.disconnectButton = New System.Windows.Forms.Button
        Me.connectButton = New System.Windows.Forms.Button
        Me.imgEmployee = New System.Windows.Forms.PictureBox
        Me.Label3 = New System.Windows.Forms.Label
        CType(Me.pnlTop, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlTop.SuspendLayout()
        CType(Me.pnlHeader, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlHeader.SuspendLayout()
        CType(Me.PictureEdit1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pnlMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlMain.SuspendLayout()
        CType(Me.imgEmployee, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pnlTop
        '
        Me.pnlTop.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlTop.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.pnlTop.Controls.Add(Me.lblFormTitle)
        Me.pnlTop.Controls.Add(Me.btnTakePicture)
        Me.pnlTop.Controls.Add(Me.btnCancel)
        Me.pnlTop.Location = New System.Drawing.Point(11, 107)
        Me.pnlTop.Name = "pnlTop"
        Me.pnlTop.Size = New System.Drawing.Size(612, 88)
        Me.pnlTop.TabIndex = 0
        '
        'lblFormTitle
        '
        Me.lblFormTitle.Appearance.Font = New System.Drawing.Font("Tahoma", 20.0!, System.Drawing.FontStyle.Bold)
        Me.lblFormTitle.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Horizontal
        Me.lblFormTitle.Location = New System.Drawing.Point(9, 3)
        Me.lblFormTitle.Name = "lblFormTitle"
        Me.lblFormTitle.Size = New System.Drawing.Size(161, 81)
        Me.lblFormTitle.TabIndex = 3
        Me.lblFormTitle.Text = "Webcam"
        '
        'btnTakePicture
        '
        Me.btnTakePicture.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.btnTakePicture.Appearance.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold)
        Me.btnTakePicture.Appearance.Options.UseFont = True
        Me.btnTakePicture.Image = CType(resources.GetObject("btnTakePicture.Image"), System.Drawing.Image)
        Me.btnTakePicture.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleRight
        Me.btnTakePicture.Location = New System.Drawing.Point(506, 4)
        Me.btnTakePicture.Name = "btnTakePicture"
        Me.btnTakePicture.Size = New System.Drawing.Size(100, 80)
        Me.btnTakePicture.TabIndex = 2
        Me.btnTakePicture.Text = "TAKE"
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.btnCancel.Appearance.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold)
        Me.btnCancel.Appearance.Options.UseFont = True
        Me.btnCancel.Image = CType(resources.GetObject("btnCancel.Image"), System.Drawing.Image)
        Me.btnCancel.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleRight
        Me.btnCancel.Location = New System.Drawing.Point(398, 4)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(100, 80)
        Me.btnCancel.TabIndex = 1
        Me.btnCancel.Text = "CANCEL"
        '
        'pnlHeader
        '
        Me.pnlHeader.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlHeader.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.pnlHeader.Controls.Add(Me.PictureEdit1)
        Me.pnlHeader.Location = New System.Drawing.Point(11, 12)
        Me.pnlHeader.Name = "pnlHeader"
        Me.pnlHeader.Size = New System.Drawing.Size(612, 93)
        Me.pnlHeader.TabIndex = 2
        '
        'PictureEdit1
        '
        Me.PictureEdit1.EditValue = CType(resources.GetObject("PictureEdit1.EditValue"), Object)
        Me.PictureEdit1.Location = New System.Drawing.Point(3, 7)
        Me.PictureEdit1.Name = "PictureEdit1"
        Me.PictureEdit1.Properties.AllowScrollOnMouseWheel = DevExpress.Utils.DefaultBoolean.[False]
        Me.PictureEdit1.Properties.AllowScrollViaMouseDrag = False
        Me.PictureEdit1.Properties.AllowZoomOnMouseWheel = DevExpress.Utils.DefaultBoolean.[False]
        Me.PictureEdit1.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.PictureEdit1.Properties.Appearance.Options.UseBackColor = True
        Me.PictureEdit1.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PictureEdit1.Properties.SizeMode = DevExpress.XtraEditors.Controls.PictureSizeMode.Stretch
        Me.PictureEdit1.Size = New System.Drawing.Size(606, 80)
        Me.PictureEdit1.TabIndex = 3
        '
        'pnlMain
        '
        Me.pnlMain.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlMain.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.pnlMain.Controls.Add(Me.videoSourcePlayer)
        Me.pnlMain.Location = New System.Drawing.Point(10, 224)
        Me.pnlMain.Name = "pnlMain"
        Me.pnlMain.Size = New System.Drawing.Size(437, 336)
        Me.pnlMain.TabIndex = 3
        '
        'videoSourcePlayer
        '
        Me.videoSourcePlayer.AutoSizeControl = True
        Me.videoSourcePlayer.BackColor = System.Drawing.SystemColors.ControlDark
        Me.videoSourcePlayer.Dock = System.Windows.Forms.DockStyle.Fill
        Me.videoSourcePlayer.ForeColor = System.Drawing.Color.DarkRed
        Me.videoSourcePlayer.Location = New System.Drawing.Point(2, 2)
        Me.videoSourcePlayer.Name = "videoSourcePlayer"
        Me.videoSourcePlayer.Size = New System.Drawing.Size(433, 332)
        Me.videoSourcePlayer.TabIndex = 1
        Me.videoSourcePlayer.VideoSource = Nothing
        '
        'timer1
        '
        Me.timer1.Interval = 150
        '
        'videoResolutionsCombo
        '
        Me.videoResolutionsCombo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.videoResolutionsCombo.FormattingEnabled = True
        Me.videoResolutionsCombo.Location = New System.Drawing.Point(295, 197)
        Me.videoResolutionsCombo.Name = "videoResolutionsCombo"
        Me.videoResolutionsCombo.Size = New System.Drawing.Size(111, 21)
        Me.videoResolutionsCombo.TabIndex = 7
        Me.videoResolutionsCombo.Visible = False
        '
        'label2
        '
        Me.label2.AutoSize = True
        Me.label2.Location = New System.Drawing.Point(210, 200)
        Me.label2.Name = "label2"
        Me.label2.Size = New System.Drawing.Size(85, 13)
        Me.label2.TabIndex = 6
        Me.label2.Text = "Video resoluton:"
        Me.label2.Visible = False
        '
        'devicesCombo
        '
        Me.devicesCombo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.devicesCombo.FormattingEnabled = True
        Me.devicesCombo.Location = New System.Drawing.Point(95, 197)
        Me.devicesCombo.Name = "devicesCombo"
        Me.devicesCombo.Size = New System.Drawing.Size(111, 21)
        Me.devicesCombo.TabIndex = 5
        Me.devicesCombo.Visible = False
        '
        'label1
        '
        Me.label1.AutoSize = True
        Me.label1.Location = New System.Drawing.Point(10, 200)
        Me.label1.Name = "label1"
        Me.label1.Size = New System.Drawing.Size(76, 13)
        Me.label1.TabIndex = 4
        Me.label1.Text = "Video devices:"
        Me.label1.Visible = False
        '
        'disconnectButton
        '
        Me.disconnectButton.Location = New System.Drawing.Point(411, 197)
        Me.disconnectButton.Name = "disconnectButton"
        Me.disconnectButton.Size = New System.Drawing.Size(0, 20)
        Me.disconnectButton.TabIndex = 9
        Me.disconnectButton.Text = "&Disconnect"
        Me.disconnectButton.UseVisualStyleBackColor = True
        '
        'connectButton
        '
        Me.connectButton.Location = New System.Drawing.Point(492, 197)
        Me.connectButton.Name = "connectButton"
        Me.connectButton.Size = New System.Drawing.Size(0, 20)
        Me.connectButton.TabIndex = 8
        Me.connectButton.Text = "&Connect"
        Me.connectButton.UseVisualStyleBackColor = True
        '
        'imgEmployee
        '
        Me.imgEmployee.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.imgEmployee.InitialImage = Nothing
        Me.imgEmployee.Location = New System.Drawing.Point(457, 225)
        Me.imgEmployee.Name = "imgEmployee"
        Me.imgEmployee.Size = New System.Drawing.Size(168, 212)
        Me.imgEmployee.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.imgEmployee.TabIndex = 17
        Me.imgEmployee.TabStop = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold)
        Me.Label3.Location = New System.Drawing.Point(478, 440)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(123, 23)
        Me.Label3.TabIndex = 18
        Me.Label3.Text = "Final Image"
        '
        'frmShowCameraSignature
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(634, 576)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.imgEmployee)
        Me.Controls.Add(Me.disconnectButton)
        Me.Controls.Add(Me.connectButton)
        Me.Controls.Add(Me.videoResolutionsCombo)
        Me.Controls.Add(Me.label2)
        Me.Controls.Add(Me.devicesCombo)
        Me.Controls.Add(Me.label1)
        Me.Controls.Add(Me.pnlMain)
        Me.Controls.Add(Me.pnlHeader)
        Me.Controls.Add(Me.pnlTop)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.LookAndFeel.SkinName = "Office 2010 Blue"
        Me.LookAndFeel.UseDefaultLookAndFeel = False
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmShowCamera"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.TopMost = True
        CType(Me.pnlTop, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlTop.ResumeLayout(False)
        CType(Me.pnlHeader, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlHeader.ResumeLayout(False)
        CType(Me.PictureEdit1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pnlMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlMain.ResumeLayout(False)
        CType(Me.imgEmployee, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents pnlTop As DevExpress.XtraEditors.PanelControl
    Friend WithEvents btnCancel As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnTakePicture As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents pnlHeader As DevExpress.XtraEditors.PanelControl
    Friend WithEvents pnlMain As DevExpress.XtraEditors.PanelControl
    Friend WithEvents lblFormTitle As DevExpress.XtraEditors.LabelControl
    Private WithEvents timer1 As System.Windows.Forms.Timer
    Private WithEvents videoResolutionsCombo As System.Windows.Forms.ComboBox
    Private WithEvents label2 As System.Windows.Forms.Label
    Private WithEvents devicesCombo As System.Windows.Forms.ComboBox
    Private WithEvents label1 As System.Windows.Forms.Label
    Private WithEvents disconnectButton As System.Windows.Forms.Button
    Private WithEvents connectButton As System.Windows.Forms.Button
    Private WithEvents videoSourcePlayer As AForge.Controls.VideoSourcePlayer
    Friend WithEvents imgEmployee As System.Windows.Forms.PictureBox
    Friend WithEvents PictureEdit1 As DevExpress.XtraEditors.PictureEdit
    Private WithEvents Label3 As System.Windows.Forms.Label
End Class
