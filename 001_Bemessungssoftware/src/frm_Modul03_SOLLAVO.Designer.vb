Partial Class frm_Modul03_SOLLAVO
    Inherits System.Windows.Forms.Form

    Private ColOfPanels As New System.Collections.ArrayList()
    Private ColOfPanelButtons As New System.Collections.ArrayList()
    Private OldButton As System.Windows.Forms.RadioButton
    Private CheckedButton As System.Windows.Forms.RadioButton
    Private NachweisM03 As Mod_StatikM03_Berechnung.Statik_M03
    Private ColOfMyControlInM03 As New System.Collections.ArrayList()
    Private NameOfCurTBox As String
    Private CurPanelNr As Integer
    Private CalculationDone As Boolean = False
    Private SoluBMP As System.Drawing.Bitmap
    Private PrintArea As System.Drawing.Graphics
    Private CurSysBMP As System.Drawing.Image

    Public Sub New()
        InitializeComponent()
    End Sub

    'Die Dispose-Überschreibung für das Formular dient zum Bereinigen der Komponentenliste.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    Friend WithEvents pic_M03_1 As System.Windows.Forms.PictureBox
    Friend WithEvents PicSystemImage As System.Windows.Forms.PictureBox
    Friend WithEvents P05 As System.Windows.Forms.Panel
    Friend WithEvents PicErgebnis As System.Windows.Forms.PictureBox
    Friend WithEvents P04 As System.Windows.Forms.Panel
    Friend WithEvents txt_lSr As MyControls.MyTextBox
    Friend WithEvents txt_dSr As MyControls.MyTextBox
    Friend WithEvents txt_Kopfform As MyControls.MyTextBox
    Friend WithEvents txt_SrTyp As MyControls.MyTextBox
    Friend WithEvents lab_t44head As System.Windows.Forms.Label
    Friend WithEvents lab_t43head As System.Windows.Forms.Label
    Friend WithEvents lab_t42head As System.Windows.Forms.Label
    Friend WithEvents lab_t41head As System.Windows.Forms.Label
    Friend WithEvents Tree_VM As System.Windows.Forms.TreeView
    Friend WithEvents P03 As System.Windows.Forms.Panel
    Friend WithEvents grp_Belastung As System.Windows.Forms.GroupBox
    Friend WithEvents txt_N_d As MyControls.MyTextBox
    Friend WithEvents lab_t33index As System.Windows.Forms.Label
    Friend WithEvents lab_t33unit As System.Windows.Forms.Label
    Friend WithEvents lab_t33symbol As System.Windows.Forms.Label
    Friend WithEvents lab_t33head As System.Windows.Forms.Label
    Friend WithEvents txt_ALFA_XY As MyControls.MyTextBox
    Friend WithEvents lab_t32index As System.Windows.Forms.Label
    Friend WithEvents lab_t32unit As System.Windows.Forms.Label
    Friend WithEvents lab_t32symbol As System.Windows.Forms.Label
    Friend WithEvents lab_t32head As System.Windows.Forms.Label
    Friend WithEvents txt_V_d As MyControls.MyTextBox
    Friend WithEvents lab_t31index As System.Windows.Forms.Label
    Friend WithEvents lab_t31unit As System.Windows.Forms.Label
    Friend WithEvents lab_t31symbol As System.Windows.Forms.Label
    Friend WithEvents lab_t31head As System.Windows.Forms.Label
    Friend WithEvents grp_LED As System.Windows.Forms.GroupBox
    Friend WithEvents txt_LED As MyControls.MyTextBox
    Friend WithEvents opt_LED5 As System.Windows.Forms.RadioButton
    Friend WithEvents opt_LED4 As System.Windows.Forms.RadioButton
    Friend WithEvents opt_LED3 As System.Windows.Forms.RadioButton
    Friend WithEvents opt_LED2 As System.Windows.Forms.RadioButton
    Friend WithEvents opt_LED1 As System.Windows.Forms.RadioButton
    Friend WithEvents grp_NKL As System.Windows.Forms.GroupBox
    Friend WithEvents txt_NKL As MyControls.MyTextBox
    Friend WithEvents opt_NKL3 As System.Windows.Forms.RadioButton
    Friend WithEvents opt_NKL2 As System.Windows.Forms.RadioButton
    Friend WithEvents opt_NKL1 As System.Windows.Forms.RadioButton
    Friend WithEvents P02 As System.Windows.Forms.Panel
    Friend WithEvents grp24 As System.Windows.Forms.GroupBox
    Friend WithEvents txt_ALFA1 As MyControls.MyTextBox
    Friend WithEvents lab_t24index As System.Windows.Forms.Label
    Friend WithEvents lab_t24unit As System.Windows.Forms.Label
    Friend WithEvents lab_t24symbol As System.Windows.Forms.Label
    Friend WithEvents lab_t24head As System.Windows.Forms.Label
    Friend WithEvents grp23 As System.Windows.Forms.GroupBox
    Friend WithEvents lab_t28head As System.Windows.Forms.Label
    Friend WithEvents lab_t27head As System.Windows.Forms.Label
    Friend WithEvents opt22 As System.Windows.Forms.RadioButton
    Friend WithEvents opt21 As System.Windows.Forms.RadioButton
    Friend WithEvents txt_tSt As MyControls.MyTextBox
    Friend WithEvents lab_t23index As System.Windows.Forms.Label
    Friend WithEvents lab_t23unit As System.Windows.Forms.Label
    Friend WithEvents lab_t23symbol As System.Windows.Forms.Label
    Friend WithEvents lab_t23head As System.Windows.Forms.Label
    Friend WithEvents txt_Stahlguete As MyControls.MyTextBox
    Friend WithEvents grp22 As System.Windows.Forms.GroupBox
    Friend WithEvents lab_t26head As System.Windows.Forms.Label
    Friend WithEvents lab_t25head As System.Windows.Forms.Label
    Friend WithEvents txt_t2 As MyControls.MyTextBox
    Friend WithEvents lab_t22index As System.Windows.Forms.Label
    Friend WithEvents lab_t22unit As System.Windows.Forms.Label
    Friend WithEvents lab_t22symbol As System.Windows.Forms.Label
    Friend WithEvents lab_t22head As System.Windows.Forms.Label
    Friend WithEvents txt_FKLBauteil2 As MyControls.MyTextBox
    Friend WithEvents txt_MatBauteil2 As MyControls.MyTextBox
    Friend WithEvents lab_FKLBauteil2 As System.Windows.Forms.Label
    Friend WithEvents dd_FKLBauteil2 As System.Windows.Forms.ComboBox
    Friend WithEvents lab_MatBauteil2 As System.Windows.Forms.Label
    Friend WithEvents dd_MatBauteil2 As System.Windows.Forms.ComboBox
    Friend WithEvents grp21 As System.Windows.Forms.GroupBox
    Friend WithEvents lab_t210head As System.Windows.Forms.Label
    Friend WithEvents lab_t29head As System.Windows.Forms.Label
    Friend WithEvents txt_t1 As MyControls.MyTextBox
    Friend WithEvents lab_t21index As System.Windows.Forms.Label
    Friend WithEvents lab_t21unit As System.Windows.Forms.Label
    Friend WithEvents lab_t21symbol As System.Windows.Forms.Label
    Friend WithEvents lab_t21head As System.Windows.Forms.Label
    Friend WithEvents txt_FKLBauteil1 As MyControls.MyTextBox
    Friend WithEvents txt_MatBauteil1 As MyControls.MyTextBox
    Friend WithEvents lab_FKLBauteil1 As System.Windows.Forms.Label
    Friend WithEvents dd_FKLBauteil1 As System.Windows.Forms.ComboBox
    Friend WithEvents lab_MatBauteil1 As System.Windows.Forms.Label
    Friend WithEvents dd_MatBauteil1 As System.Windows.Forms.ComboBox
    Friend WithEvents P01 As System.Windows.Forms.Panel
    Friend WithEvents grp14 As System.Windows.Forms.GroupBox
    Friend WithEvents txt_Scherfugen As MyControls.MyTextBox
    Friend WithEvents opt12B As System.Windows.Forms.RadioButton
    Friend WithEvents opt12A As System.Windows.Forms.RadioButton
    Friend WithEvents grp13 As System.Windows.Forms.GroupBox
    Friend WithEvents txt_BetaSr As MyControls.MyTextBox
    Friend WithEvents lab_t16index As System.Windows.Forms.Label
    Friend WithEvents lab_t16unit As System.Windows.Forms.Label
    Friend WithEvents lab_t16symbol As System.Windows.Forms.Label
    Friend WithEvents lab_t16head As System.Windows.Forms.Label
    Friend WithEvents txt_sVM As MyControls.MyTextBox
    Friend WithEvents lab_t15index As System.Windows.Forms.Label
    Friend WithEvents lab_t15unit As System.Windows.Forms.Label
    Friend WithEvents lab_t15symbol As System.Windows.Forms.Label
    Friend WithEvents lab_t15head As System.Windows.Forms.Label
    Friend WithEvents txt_Vorgebohrt As MyControls.MyTextBox
    Friend WithEvents opt16B As System.Windows.Forms.RadioButton
    Friend WithEvents opt16A As System.Windows.Forms.RadioButton
    Friend WithEvents lab_t14head As System.Windows.Forms.Label
    Friend WithEvents lab_t13head As System.Windows.Forms.Label
    Friend WithEvents lab_t12head As System.Windows.Forms.Label
    Friend WithEvents lab_t11head As System.Windows.Forms.Label
    Friend WithEvents grp12 As System.Windows.Forms.GroupBox
    Friend WithEvents txt_Schichtfolge As MyControls.MyTextBox
    Friend WithEvents opt15 As System.Windows.Forms.RadioButton
    Friend WithEvents opt14 As System.Windows.Forms.RadioButton
    Friend WithEvents opt13 As System.Windows.Forms.RadioButton
    Friend WithEvents grp11 As System.Windows.Forms.GroupBox
    Friend WithEvents txt_Schnittigkeit As MyControls.MyTextBox
    Friend WithEvents opt11B As System.Windows.Forms.RadioButton
    Friend WithEvents opt11A As System.Windows.Forms.RadioButton
    Friend WithEvents btn_P03 As System.Windows.Forms.Button
    Friend WithEvents btn_P05 As System.Windows.Forms.Button
    Friend WithEvents btn_P04 As System.Windows.Forms.Button
    Friend WithEvents btn_P02 As System.Windows.Forms.Button
    Friend WithEvents btn_P01 As System.Windows.Forms.Button

End Class
