Partial Class frmset_LS
    Inherits System.Windows.Forms.Form

End Class
