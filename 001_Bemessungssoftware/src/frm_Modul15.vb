Partial Public Class frm_Modul15
    Inherits System.Windows.Forms.Form

#Region "Vom Windows Form Designer generierter Code "

#End Region
End Class
