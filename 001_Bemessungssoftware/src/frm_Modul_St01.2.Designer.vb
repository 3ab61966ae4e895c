Partial Class frm_Modul_St01
    Inherits System.Windows.Forms.Form

    Friend WithEvents opt31d As System.Windows.Forms.RadioButton
    Friend WithEvents WebClient1 As System.Net.WebClient
    Friend WithEvents opt20a As System.Windows.Forms.RadioButton
    Friend WithEvents opt20b As System.Windows.Forms.RadioButton
    Friend WithEvents opt20c As System.Windows.Forms.RadioButton
    Friend WithEvents txt_optSys As MyControls.MyTextBox

End Class
