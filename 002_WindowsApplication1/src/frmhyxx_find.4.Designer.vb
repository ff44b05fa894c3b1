Partial Class frmhyxx_find
    Inherits System.Windows.Forms.Form

End Class
