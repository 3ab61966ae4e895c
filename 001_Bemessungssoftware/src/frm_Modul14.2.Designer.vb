Partial Class frm_Modul14
    Inherits System.Windows.Forms.Form

    Friend WithEvents lab_t31symbol As System.Windows.Forms.Label
    Friend WithEvents opt31C As System.Windows.Forms.RadioButton
    Friend WithEvents opt31D As System.Windows.Forms.RadioButton
    Friend WithEvents opt31E As System.Windows.Forms.RadioButton
    Friend WithEvents opt31F As System.Windows.Forms.RadioButton
    Friend WithEvents txt_h2 As MyControls.MyTextBox
    Friend WithEvents txt_SelProfilStahl As MyControls.MyTextBox
    Friend WithEvents txt_VarStahlQuerschnitt As MyControls.MyTextBox
    Friend WithEvents txt_ALFA_Sr_GRAD As MyControls.MyTextBox
    Friend WithEvents grp34 As System.Windows.Forms.GroupBox
    Friend WithEvents opt33A As System.Windows.Forms.RadioButton
    Friend WithEvents opt33B As System.Windows.Forms.RadioButton
    Friend WithEvents lab_t31head As System.Windows.Forms.Label
    Friend WithEvents txt_vorgebohrt As MyControls.MyTextBox
    Friend WithEvents txt_sVM As MyControls.MyTextBox
    Friend WithEvents lab_t32index As System.Windows.Forms.Label
    Friend WithEvents lab_t32unit As System.Windows.Forms.Label
    Friend WithEvents lab_t32symbol As System.Windows.Forms.Label
    Friend WithEvents lab_t32head As System.Windows.Forms.Label
    Friend WithEvents cbox_31 As System.Windows.Forms.CheckBox
    Friend WithEvents txt_Richtung As MyControls.MyTextBox
    Friend WithEvents txt_gRest As MyControls.MyTextBox
    Friend WithEvents lab_t43index As System.Windows.Forms.Label
    Friend WithEvents lab_t43unit As System.Windows.Forms.Label
    Friend WithEvents lab_t43symbol As System.Windows.Forms.Label
    Friend WithEvents lab_t43head As System.Windows.Forms.Label
End Class
