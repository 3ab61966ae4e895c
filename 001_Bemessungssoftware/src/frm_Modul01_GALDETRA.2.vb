Partial Public Class frm_Modul01_GALDETRA
    Inherits System.Windows.Forms.Form

End Class
