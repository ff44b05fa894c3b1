Partial Class Frmjh
    Inherits System.Windows.Forms.Form

End Class
