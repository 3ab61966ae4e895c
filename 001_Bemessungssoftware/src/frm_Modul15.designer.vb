#Region " Modulinformationen "
'***********************************************************************************************************************
'* Modul:      Abbrand nach ÖNORM 3800 (Statik M15)                                                                    *
'*                                                                                                                     *
'* Funktion:   Ermittlung des Widerstandes und der Beanspruchung                                                       *  
'*                                                                                                                     *
'* Eingaben:   Diese Daten kommen aus dem Abbrand-Modul                                                                *
'*                                                                                                                     *
'* Ausgaben:   Sa,S,         Widerstand im Brandfall                                                                   *
'*             M,V, und N    (Beanspruchungen im Brandfall)                                                            *        
'*                                                                                                                     *
'* Hinweis:    Diese Prozedure ist allerdings nur für Rechenstäbe eines geschlossenen Rahmensystems gedacht           *
'*                                                                                                                     *
'* Technische Referenzen: ÖNORM EN 1995-1-1                                                                            *
'*                        ÖNORM EN 1995-1-2                                                                            *
'*                        ÖNORM B 3800-1 und ÖNORM B 3800-5   [28]                                                     *
'*                                                                                                                     *
'***********************************************************************************************************************
#End Region 'Modulinformationen

Partial Public Class frm_Modul15
#Region " Windows Form Designer generated code "
    Inherits System.Windows.Forms.Form

    Public Sub New()
        InitializeComponent()
    End Sub

    'Das Formular überschreibt den Löschvorgang der Basisklasse, um Komponenten zu bereinigen.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Wird vom Windows Form Designer benötigt.
    Private components As System.ComponentModel.IContainer

    Friend WithEvents MainPanelM15 As System.Windows.Forms.Panel
    Friend WithEvents P01 As System.Windows.Forms.Panel
    Friend WithEvents grp12 As System.Windows.Forms.GroupBox
    Friend WithEvents txt_hT2 As MyControls.MyTextBox
    Friend WithEvents lab_t14index As System.Windows.Forms.Label
    Friend WithEvents lab_t14unit As System.Windows.Forms.Label
    Friend WithEvents lab_t14symbol As System.Windows.Forms.Label
    Friend WithEvents lab_t14head As System.Windows.Forms.Label
    Friend WithEvents txt_FKLBauteil2 As MyControls.MyTextBox
    Friend WithEvents txt_MatBauteil2 As MyControls.MyTextBox
    Friend WithEvents lab_FKLBauteil2 As System.Windows.Forms.Label
    Friend WithEvents dd_FKLBauteil2 As System.Windows.Forms.ComboBox
    Friend WithEvents lab_MatBauteil2 As System.Windows.Forms.Label
    Friend WithEvents dd_MatBauteil2 As System.Windows.Forms.ComboBox
    Friend WithEvents grp11 As System.Windows.Forms.GroupBox
    Friend WithEvents txt_hT1 As MyControls.MyTextBox
    Friend WithEvents lab_t12index As System.Windows.Forms.Label
    Friend WithEvents lab_t12unit As System.Windows.Forms.Label
    Friend WithEvents lab_t12symbol As System.Windows.Forms.Label
    Friend WithEvents lab_t12head As System.Windows.Forms.Label
    Friend WithEvents txt_bT1 As MyControls.MyTextBox
    Friend WithEvents lab_t11index As System.Windows.Forms.Label
    Friend WithEvents lab_t11unit As System.Windows.Forms.Label
    Friend WithEvents lab_t11symbol As System.Windows.Forms.Label
    Friend WithEvents lab_t11head As System.Windows.Forms.Label
    Friend WithEvents txt_FKLBauteil1 As MyControls.MyTextBox
    Friend WithEvents txt_MatBauteil1 As MyControls.MyTextBox
    Friend WithEvents lab_FKLBauteil1 As System.Windows.Forms.Label
    Friend WithEvents dd_FKLBauteil1 As System.Windows.Forms.ComboBox
    Friend WithEvents lab_MatBauteil1 As System.Windows.Forms.Label
    Friend WithEvents dd_MatBauteil1 As System.Windows.Forms.ComboBox
    Friend WithEvents P02 As System.Windows.Forms.Panel
    Friend WithEvents grp22 As System.Windows.Forms.GroupBox
    Friend WithEvents txt_AlfaSr As MyControls.MyTextBox
    Friend WithEvents lab_t22index As System.Windows.Forms.Label
    Friend WithEvents lab_t22unit As System.Windows.Forms.Label
    Friend WithEvents lab_t22symbol As System.Windows.Forms.Label
    Friend WithEvents lab_t22head As System.Windows.Forms.Label
    Friend WithEvents txt_AlfaSrVar As MyControls.MyTextBox
    Friend WithEvents opt22C As System.Windows.Forms.RadioButton
    Friend WithEvents opt22B As System.Windows.Forms.RadioButton
    Friend WithEvents opt22A As System.Windows.Forms.RadioButton
    Friend WithEvents grp21 As System.Windows.Forms.GroupBox
    Friend WithEvents txt_sSrVar As MyControls.MyTextBox
    Friend WithEvents opt21C As System.Windows.Forms.RadioButton
    Friend WithEvents opt21B As System.Windows.Forms.RadioButton
    Friend WithEvents opt21A As System.Windows.Forms.RadioButton
    Friend WithEvents txt_sSr As MyControls.MyTextBox
    Friend WithEvents lab_t21index As System.Windows.Forms.Label
    Friend WithEvents lab_t21unit As System.Windows.Forms.Label
    Friend WithEvents lab_t21symbol As System.Windows.Forms.Label
    Friend WithEvents lab_t21head As System.Windows.Forms.Label
    Friend WithEvents P03 As System.Windows.Forms.Panel
    Friend WithEvents grp_LED As System.Windows.Forms.GroupBox
    Friend WithEvents txt_LED As MyControls.MyTextBox
    Friend WithEvents opt_LED5 As System.Windows.Forms.RadioButton
    Friend WithEvents opt_LED4 As System.Windows.Forms.RadioButton
    Friend WithEvents opt_LED3 As System.Windows.Forms.RadioButton
    Friend WithEvents opt_LED2 As System.Windows.Forms.RadioButton
    Friend WithEvents opt_LED1 As System.Windows.Forms.RadioButton
    Friend WithEvents grp31 As System.Windows.Forms.GroupBox
    Friend WithEvents txt_BemVar As MyControls.MyTextBox
    Friend WithEvents opt31C As System.Windows.Forms.RadioButton
    Friend WithEvents opt31B As System.Windows.Forms.RadioButton
    Friend WithEvents opt31A As System.Windows.Forms.RadioButton
    Friend WithEvents panel31A As System.Windows.Forms.Panel
    Friend WithEvents txt_gRest As MyControls.MyTextBox
    Friend WithEvents lab_t38index As System.Windows.Forms.Label
    Friend WithEvents lab_t38unit As System.Windows.Forms.Label
    Friend WithEvents lab_t38symbol As System.Windows.Forms.Label
    Friend WithEvents lab_t38head As System.Windows.Forms.Label
    Friend WithEvents txt_LSys As MyControls.MyTextBox
    Friend WithEvents lab_t33index As System.Windows.Forms.Label
    Friend WithEvents lab_t33unit As System.Windows.Forms.Label
    Friend WithEvents lab_t33symbol As System.Windows.Forms.Label
    Friend WithEvents lab_t33head As System.Windows.Forms.Label
    Friend WithEvents txt_q As MyControls.MyTextBox
    Friend WithEvents lab_t32index As System.Windows.Forms.Label
    Friend WithEvents lab_t32unit As System.Windows.Forms.Label
    Friend WithEvents lab_t32symbol As System.Windows.Forms.Label
    Friend WithEvents lab_t32head As System.Windows.Forms.Label
    Friend WithEvents txt_g As MyControls.MyTextBox
    Friend WithEvents lab_t31index As System.Windows.Forms.Label
    Friend WithEvents lab_t31unit As System.Windows.Forms.Label
    Friend WithEvents lab_t31symbol As System.Windows.Forms.Label
    Friend WithEvents lab_t31head As System.Windows.Forms.Label
    Friend WithEvents panel31B As System.Windows.Forms.Panel
    Friend WithEvents txt_L_ef As MyControls.MyTextBox
    Friend WithEvents lab_t37index As System.Windows.Forms.Label
    Friend WithEvents lab_t37unit As System.Windows.Forms.Label
    Friend WithEvents lab_t37symbol As System.Windows.Forms.Label
    Friend WithEvents lab_t37head As System.Windows.Forms.Label
    Friend WithEvents txt_nd As MyControls.MyTextBox
    Friend WithEvents lab_t36index As System.Windows.Forms.Label
    Friend WithEvents lab_t36unit As System.Windows.Forms.Label
    Friend WithEvents lab_t36symbol As System.Windows.Forms.Label
    Friend WithEvents lab_t36head As System.Windows.Forms.Label
    Friend WithEvents txt_Md As MyControls.MyTextBox
    Friend WithEvents lab_t35index As System.Windows.Forms.Label
    Friend WithEvents lab_t35unit As System.Windows.Forms.Label
    Friend WithEvents lab_t35symbol As System.Windows.Forms.Label
    Friend WithEvents lab_t35head As System.Windows.Forms.Label
    Friend WithEvents txt_Vd As MyControls.MyTextBox
    Friend WithEvents lab_t34index As System.Windows.Forms.Label
    Friend WithEvents lab_t34unit As System.Windows.Forms.Label
    Friend WithEvents lab_t34symbol As System.Windows.Forms.Label
    Friend WithEvents lab_t34head As System.Windows.Forms.Label
    Friend WithEvents grp_NKL As System.Windows.Forms.GroupBox
    Friend WithEvents txt_NKL As MyControls.MyTextBox
    Friend WithEvents opt_NKL3 As System.Windows.Forms.RadioButton
    Friend WithEvents opt_NKL2 As System.Windows.Forms.RadioButton
    Friend WithEvents opt_NKL1 As System.Windows.Forms.RadioButton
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

    Friend WithEvents P05 As System.Windows.Forms.Panel
    Friend WithEvents PicErgebnis As System.Windows.Forms.PictureBox
    Friend WithEvents btn_P06 As System.Windows.Forms.RadioButton
    Friend WithEvents btn_P05 As System.Windows.Forms.RadioButton
    Friend WithEvents btn_P04 As System.Windows.Forms.RadioButton
    Friend WithEvents btn_P02 As System.Windows.Forms.RadioButton
    Friend WithEvents btn_P03 As System.Windows.Forms.RadioButton
    Friend WithEvents btn_P01 As System.Windows.Forms.RadioButton
    Friend WithEvents PicSystemImage As System.Windows.Forms.PictureBox
    Friend WithEvents txt_bT2 As MyControls.MyTextBox
    Friend WithEvents lab_t13index As System.Windows.Forms.Label
    Friend WithEvents lab_t13unit As System.Windows.Forms.Label
    Friend WithEvents lab_t13symbol As System.Windows.Forms.Label
    Friend WithEvents lab_t13head As System.Windows.Forms.Label
    Friend WithEvents grp13 As System.Windows.Forms.GroupBox
    Friend WithEvents txt_hBeton As MyControls.MyTextBox
    Friend WithEvents lab_t15index As System.Windows.Forms.Label
    Friend WithEvents lab_t15unit As System.Windows.Forms.Label
    Friend WithEvents lab_t15symbol As System.Windows.Forms.Label
    Friend WithEvents lab_t15head As System.Windows.Forms.Label

    Friend WithEvents picbox_Skizze As System.Windows.Forms.PictureBox
#End Region

#Region " Deklaration der Modulweiten Variablen "
    Private ColOfPanels As New ArrayList
    Private ColOfPanelButtons As New ArrayList

    Private OldButton As RadioButton
    Private CheckedButton As RadioButton

    Private NachweisM15 As Mod_StatikM13_Berechnung.StatikM13

    '--> Diese Variablen müssen einmalig definiert werden !!!! <--
    Private ColOfMyControlInM15 As New ArrayList 'Contains myTextBoxes
    Private NameOfCurTBox As String
    '--> Diese Variablen müssen einmalig definiert werden !!!! <--

    Private CurPanelNr As Integer
    Private CalculationDone As Boolean = False
    Private SoluBMP As System.Drawing.Bitmap
    Private PrintArea As Graphics
    Private CurSysBMP As System.Drawing.Image

#End Region
End Class
