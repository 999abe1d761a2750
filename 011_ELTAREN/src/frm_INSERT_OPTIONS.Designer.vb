Partial Class frm_INSERT_OPTIONS
    Inherits System.Windows.Forms.Form

End Class
