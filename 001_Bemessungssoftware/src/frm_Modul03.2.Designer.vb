Partial Class frm_Modul03
    Inherits System.Windows.Forms.Form

End Class
