Partial Class frmSetting
    Inherits System.Windows.Forms.Form

    Friend WithEvents chkTempWorker As System.Windows.Forms.CheckBox
    Friend WithEvents chkSupervisor As System.Windows.Forms.CheckBox
    Friend WithEvents tabOption As System.Windows.Forms.TabPage
    Friend WithEvents chkDisableSpanishPacket As System.Windows.Forms.CheckBox
    Friend WithEvents chkDisableEnglishPacket As System.Windows.Forms.CheckBox
    Friend WithEvents chkInactiveMaritalStatusValidation As System.Windows.Forms.CheckBox
    Friend WithEvents chkInactiveSSNValidation As System.Windows.Forms.CheckBox
    Friend WithEvents chkUsePreparerAsDefault As System.Windows.Forms.CheckBox
    Friend WithEvents chkNotUseNAForSection1 As System.Windows.Forms.CheckBox
    Friend WithEvents chkBlankOnSection1No1No2 As System.Windows.Forms.CheckBox
    Friend WithEvents chkBlankOnSection1No3 As System.Windows.Forms.CheckBox
    Friend WithEvents tltMain As System.Windows.Forms.ToolTip
End Class
