Partial Class frmTimeslag
    Inherits System.Windows.Forms.Form

End Class
