Partial Class frmkh
    Inherits System.Windows.Forms.Form

End Class
