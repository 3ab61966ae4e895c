Partial Class frm_Modul03_SOLLAVO
    Inherits System.Windows.Forms.Form

End Class
