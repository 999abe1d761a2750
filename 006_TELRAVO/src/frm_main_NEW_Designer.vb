Partial Class frm_Main_NEW
    Inherits System.Windows.Forms.Form

End Class
