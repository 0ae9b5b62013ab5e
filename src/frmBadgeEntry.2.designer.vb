Partial Class frmBadgeEntry
    Inherits System.Windows.Forms.Form

End Class
