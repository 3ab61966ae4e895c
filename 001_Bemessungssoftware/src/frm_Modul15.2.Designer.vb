Partial Class frm_Modul15
    Inherits System.Windows.Forms.Form

End Class
