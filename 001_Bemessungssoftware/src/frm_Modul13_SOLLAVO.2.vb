Partial Public Class frm_Modul13_SOLLAVO

    Inherits System.Windows.Forms.Form
#Region "Code optimiert"
#End Region

End Class
