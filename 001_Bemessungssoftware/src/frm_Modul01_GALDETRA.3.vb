Partial Public Class frm_Modul01_GALDETRA

    Inherits System.Windows.Forms.Form
#Region " Windows Form Designer generated code "

#End Region

End Class
