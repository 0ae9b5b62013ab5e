Partial Class frmEmployeeEvdaTor
    Inherits System.Windows.Forms.Form

    Friend WithEvents dtps2AExpirationDate1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents txts2ADocumentNo2 As System.Windows.Forms.TextBox
    Friend WithEvents txts2ADocumentNo1 As System.Windows.Forms.TextBox
    Friend WithEvents dtpS2SignatureDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label102 As System.Windows.Forms.Label
    Friend WithEvents txtS2SignatureTitle As System.Windows.Forms.TextBox
    Friend WithEvents Label103 As System.Windows.Forms.Label
    Friend WithEvents txtS2SignaturePrintNameLast As System.Windows.Forms.TextBox
    Friend WithEvents Label104 As System.Windows.Forms.Label
    Friend WithEvents txtS2SignatureAddressName As System.Windows.Forms.TextBox
    Friend WithEvents Label105 As System.Windows.Forms.Label
    Friend WithEvents Label106 As System.Windows.Forms.Label
    Friend WithEvents dtps2CertificationDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label107 As System.Windows.Forms.Label
    Friend WithEvents Label108 As System.Windows.Forms.Label
    Friend WithEvents Label109 As System.Windows.Forms.Label
    Friend WithEvents Label110 As System.Windows.Forms.Label
    Friend WithEvents tabSection3 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents txtS3PrintNameOfEmployer As System.Windows.Forms.TextBox
    Friend WithEvents Label111 As System.Windows.Forms.Label
    Friend WithEvents txtS3NewNameMiddle As System.Windows.Forms.TextBox
    Friend WithEvents Label112 As System.Windows.Forms.Label
    Friend WithEvents txtS3NewNameFirst As System.Windows.Forms.TextBox
    Friend WithEvents Label113 As System.Windows.Forms.Label
    Friend WithEvents Label114 As System.Windows.Forms.Label
    Friend WithEvents dtpS3SignatureDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label115 As System.Windows.Forms.Label
    Friend WithEvents Label116 As System.Windows.Forms.Label
    Friend WithEvents Label117 As System.Windows.Forms.Label
    Friend WithEvents dtpS3ExpirationDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label118 As System.Windows.Forms.Label
    Friend WithEvents txtS3DocumentNo As System.Windows.Forms.TextBox
    Friend WithEvents txtS3DocumentTitle As System.Windows.Forms.TextBox
    Friend WithEvents txtS3NewNameLast As System.Windows.Forms.TextBox
    Friend WithEvents Label119 As System.Windows.Forms.Label
    Friend WithEvents Label120 As System.Windows.Forms.Label
    Friend WithEvents Label121 As System.Windows.Forms.Label
    Friend WithEvents dtpS3DateOfRehire As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label122 As System.Windows.Forms.Label
    Friend WithEvents Label123 As System.Windows.Forms.Label
    Friend WithEvents Label124 As System.Windows.Forms.Label
    Friend WithEvents imgEmployerSignatureSection3 As System.Windows.Forms.PictureBox
    Friend WithEvents tabListA As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents panelListAAttachment As System.Windows.Forms.Panel
    Friend WithEvents gbDocA As System.Windows.Forms.GroupBox
    Friend WithEvents imgDocA5 As System.Windows.Forms.PictureBox
    Friend WithEvents imgDocA4 As System.Windows.Forms.PictureBox
    Friend WithEvents imgDocA3 As System.Windows.Forms.PictureBox
    Friend WithEvents imgDocA2 As System.Windows.Forms.PictureBox
    Friend WithEvents imgDocA1 As System.Windows.Forms.PictureBox
    Friend WithEvents Panel5 As System.Windows.Forms.Panel

    Private WithEvents videoSourceA As AForge.Controls.VideoSourcePlayer

    Private WithEvents pictureBox1A As System.Windows.Forms.PictureBox


    'webcamera i9 section
    Private WithEvents triggerButtonI9 As System.Windows.Forms.Button
    Private WithEvents disconnectButtonI9 As System.Windows.Forms.Button
    Private WithEvents connectButtonI9 As System.Windows.Forms.Button

    Private WithEvents Label125 As System.Windows.Forms.Label
    Private WithEvents snapshotResolutionsComboI9 As System.Windows.Forms.ComboBox
    Private WithEvents videoResolutionsComboI9 As System.Windows.Forms.ComboBox
    Private WithEvents Label126 As System.Windows.Forms.Label
    Private WithEvents devicesComboI9 As System.Windows.Forms.ComboBox
    Private WithEvents Label127 As System.Windows.Forms.Label

    Friend WithEvents Label128 As System.Windows.Forms.Label
    Friend WithEvents cmbPictNoAI9 As System.Windows.Forms.ComboBox

    Friend WithEvents btnBackToSection2A As System.Windows.Forms.Button

    Friend WithEvents tabListBC As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents panelListBCAttachment As System.Windows.Forms.Panel
    Friend WithEvents gbDocBC As System.Windows.Forms.GroupBox
    Friend WithEvents imgDocBC5 As System.Windows.Forms.PictureBox
    Friend WithEvents imgDocBC4 As System.Windows.Forms.PictureBox
    Friend WithEvents imgDocBC3 As System.Windows.Forms.PictureBox
    Friend WithEvents imgDocBC2 As System.Windows.Forms.PictureBox
    Friend WithEvents imgDocBC1 As System.Windows.Forms.PictureBox
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
End Class
