Partial Class frm_Modul13_SOLLAVO
    Inherits System.Windows.Forms.Form

    Friend WithEvents PicSystemImage As System.Windows.Forms.PictureBox
    Friend WithEvents txt_q1 As MyControls.MyTextBox
    Friend WithEvents grp24 As System.Windows.Forms.GroupBox
    Friend WithEvents txt_LSys As MyControls.MyTextBox
    Friend WithEvents lab_t33index As System.Windows.Forms.Label
    Friend WithEvents lab_t33unit As System.Windows.Forms.Label
    Friend WithEvents lab_t33symbol As System.Windows.Forms.Label
    Friend WithEvents lab_t33head As System.Windows.Forms.Label
    Friend WithEvents txt_q2 As MyControls.MyTextBox
    Friend WithEvents lab_t39index As System.Windows.Forms.Label
    Friend WithEvents lab_t39unit As System.Windows.Forms.Label
    Friend WithEvents lab_t39symbol As System.Windows.Forms.Label
    Friend WithEvents lab_t39head As System.Windows.Forms.Label
    Friend WithEvents btn_31 As System.Windows.Forms.Button
    Friend WithEvents btn_32 As System.Windows.Forms.Button
    Friend WithEvents txt_btn31 As MyControls.MyTextBox
    Friend WithEvents txt_btn32 As MyControls.MyTextBox
End Class
