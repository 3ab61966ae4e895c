Partial Class frm_Modul13
    Inherits System.Windows.Forms.Form

    Friend WithEvents Tree_VM As System.Windows.Forms.TreeView
    Friend WithEvents P05 As System.Windows.Forms.Panel
    Friend WithEvents PicErgebnis As System.Windows.Forms.PictureBox
    Friend WithEvents btn_P06 As System.Windows.Forms.RadioButton
    Friend WithEvents btn_P05 As System.Windows.Forms.RadioButton
    Friend WithEvents btn_P04 As System.Windows.Forms.RadioButton
    Friend WithEvents btn_P02 As System.Windows.Forms.RadioButton
    Friend WithEvents btn_P03 As System.Windows.Forms.RadioButton
    Friend WithEvents btn_P01 As System.Windows.Forms.RadioButton
    Friend WithEvents txt_gRest As MyControls.MyTextBox
    Friend WithEvents lab_t38index As System.Windows.Forms.Label
    Friend WithEvents lab_t38unit As System.Windows.Forms.Label
    Friend WithEvents lab_t38symbol As System.Windows.Forms.Label
    Friend WithEvents lab_t38head As System.Windows.Forms.Label
    Friend WithEvents grp13 As System.Windows.Forms.GroupBox
    Friend WithEvents txt_tSchalung As MyControls.MyTextBox
    Friend WithEvents lab_t15index As System.Windows.Forms.Label
    Friend WithEvents lab_t15unit As System.Windows.Forms.Label
    Friend WithEvents lab_t15symbol As System.Windows.Forms.Label
    Friend WithEvents lab_t15head As System.Windows.Forms.Label
    Friend WithEvents grp24 As System.Windows.Forms.GroupBox
    Friend WithEvents txt_oprSrRichtung As MyControls.MyTextBox
    Friend WithEvents opt24B As System.Windows.Forms.RadioButton
    Friend WithEvents opt24A As System.Windows.Forms.RadioButton
    Friend WithEvents picbox_Skizze As System.Windows.Forms.PictureBox
End Class
