' Declares the controls and private state of a Windows Forms form whose input is spread over five
' panels, P01 to P05, each paired with its own button. The first three panels group custom text
' boxes, labels, combo boxes and radio-button choices into group boxes. The fourth panel adds four
' text boxes and a tree view, and the fifth shows a picture box. Private fields hold state the
' form's members share: lists of panels and buttons, the previous and current radio button, a
' calculation object, a done flag and drawing objects. Dispose releases the designer's component
' container before the base form cleans up.
Partial Public Class frm_Modul13_SOLLAVO
    Inherits System.Windows.Forms.Form

    '---------------------------------------------------------------------------------------------------
    '                               Private Membervariablen
    '---------------------------------------------------------------------------------------------------
    Private ColOfPanels As New ArrayList
    ''' <summary>
    ''' The untyped ArrayList stores elements as Object, so readers must cast them back to the
    ''' control type. It is created with the form, so it is empty but never Nothing.
    ''' </summary>
    Private ColOfPanelButtons As New ArrayList
    ''' <summary>
    ''' OldButton and CheckedButton both start as Nothing and stay so until assigned, so any code
    ''' reading them must allow for Nothing.
    ''' </summary>
    Private OldButton As RadioButton
    Private CheckedButton As RadioButton
    ''' <summary>
    ''' This is declared without New, so it is Nothing until a StatikM13 instance is assigned.
    ''' </summary>
    Private NachweisM13 As Mod_StatikM13_Berechnung.StatikM13
    Private ColOfMyControlInM13 As New ArrayList
    ''' <summary>
    ''' A String field defaults to Nothing, not to an empty string, until a name is stored.
    ''' </summary>
    Private NameOfCurTBox As String
    ''' <summary>
    ''' The Integer default is 0, while the panel names start at P01.
    ''' </summary>
    Private CurPanelNr As Integer
    ''' <summary>
    ''' New Boolean yields the default False, the same as a plain declaration, so the flag starts
    ''' False.
    ''' </summary>
    Private CalculationDone As New Boolean
    ''' <summary>
    ''' SoluBMP, PrintArea and CurSysBMP all start as Nothing. A Graphics object only draws onto a
    ''' surface such as a Bitmap it was created from.
    ''' </summary>
    Private SoluBMP As Bitmap
    Private PrintArea As Graphics
    Private CurSysBMP As Image

    ''' <summary>
    ''' InitializeComponent must run before anything touches the WithEvents fields. It creates the
    ''' controls and assigns them, and each assignment connects that field's Handles-bound event
    ''' handlers.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' disposing is True for an explicit Dispose call and False from the finalizer. Managed
        ' objects such as the component container are only touched in the True case.
        If disposing Then
            ' The container may never have been created, so it is disposed only when it exists.
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        ' The base call runs in both cases and releases the form's window handle and its child
        ' controls.
        MyBase.Dispose(disposing)
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' The WithEvents fields let handlers declared with Handles attach automatically whenever a
    ''' control is assigned. Each panel is declared together with a matching btn_ button.
    ''' </summary>
    Friend WithEvents P01 As System.Windows.Forms.Panel
    Friend WithEvents btn_P01 As System.Windows.Forms.Button
    ''' <summary>
    ''' grp12 mirrors grp11 for the second component. It holds a material combo box and an FKL combo
    ''' box, each with its text box, plus the two dimension text boxes txt_bT2 and txt_hT2.
    ''' </summary>
    Friend WithEvents grp12 As System.Windows.Forms.GroupBox
    Friend WithEvents txt_hT2 As MyControls.MyTextBox
    ''' <summary>
    ''' Each numbered input row uses four labels, head, symbol, unit and index, sharing one number
    ''' such as t14.
    ''' </summary>
    Friend WithEvents lab_t14index As System.Windows.Forms.Label
    Friend WithEvents lab_t14unit As System.Windows.Forms.Label
    Friend WithEvents lab_t14symbol As System.Windows.Forms.Label
    Friend WithEvents lab_t14head As System.Windows.Forms.Label
    Friend WithEvents txt_bT2 As MyControls.MyTextBox
    Friend WithEvents lab_t13index As System.Windows.Forms.Label
    Friend WithEvents lab_t13unit As System.Windows.Forms.Label
    Friend WithEvents lab_t13symbol As System.Windows.Forms.Label
    Friend WithEvents lab_t13head As System.Windows.Forms.Label
    Friend WithEvents txt_FKLBauteil2 As MyControls.MyTextBox
    Friend WithEvents txt_MatBauteil2 As MyControls.MyTextBox
    Friend WithEvents lab_FKLBauteil2 As System.Windows.Forms.Label
    Friend WithEvents dd_FKLBauteil2 As System.Windows.Forms.ComboBox
    Friend WithEvents lab_MatBauteil2 As System.Windows.Forms.Label
    Friend WithEvents dd_MatBauteil2 As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' grp11 holds the same layout as grp12 for the first component, with the matching txt_bT1 and
    ''' txt_hT1 dimension boxes.
    ''' </summary>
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
    ''' <summary>
    ''' P02 holds three group boxes. grp21 has three options and grp22 and grp23 have two each, and
    ''' each group pairs its options with a value text box and a Var text box.
    ''' </summary>
    Friend WithEvents P02 As System.Windows.Forms.Panel
    Friend WithEvents btn_P02 As System.Windows.Forms.Button
    Friend WithEvents grp23 As System.Windows.Forms.GroupBox
    Friend WithEvents txt_eSr As MyControls.MyTextBox
    Friend WithEvents lab_t23index As System.Windows.Forms.Label
    Friend WithEvents lab_t23unit As System.Windows.Forms.Label
    Friend WithEvents lab_t23symbol As System.Windows.Forms.Label
    Friend WithEvents lab_t23head As System.Windows.Forms.Label
    Friend WithEvents txt_eSrVar As MyControls.MyTextBox
    Friend WithEvents opt23B As System.Windows.Forms.RadioButton
    Friend WithEvents opt23A As System.Windows.Forms.RadioButton
    Friend WithEvents grp22 As System.Windows.Forms.GroupBox
    Friend WithEvents txt_AlfaSr As MyControls.MyTextBox
    Friend WithEvents lab_t22index As System.Windows.Forms.Label
    Friend WithEvents lab_t22unit As System.Windows.Forms.Label
    Friend WithEvents lab_t22symbol As System.Windows.Forms.Label
    Friend WithEvents lab_t22head As System.Windows.Forms.Label
    Friend WithEvents txt_AlfaSrVar As MyControls.MyTextBox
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
    ''' <summary>
    ''' P03 groups a five-option LED choice and a three-option NKL choice, each with a text box,
    ''' plus grp31 with three options and two inner panels.
    ''' </summary>
    Friend WithEvents P03 As System.Windows.Forms.Panel
    Friend WithEvents btn_P03 As System.Windows.Forms.Button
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
    Friend WithEvents grp31 As System.Windows.Forms.GroupBox
    Friend WithEvents txt_BemVar As MyControls.MyTextBox
    Friend WithEvents opt31C As System.Windows.Forms.RadioButton
    Friend WithEvents opt31B As System.Windows.Forms.RadioButton
    Friend WithEvents opt31A As System.Windows.Forms.RadioButton
    ''' <summary>
    ''' panel31A holds the txt_g and txt_gRest inputs, with their label rows t31 and t38.
    ''' </summary>
    Friend WithEvents panel31A As System.Windows.Forms.Panel
    Friend WithEvents txt_gRest As MyControls.MyTextBox
    Friend WithEvents lab_t38index As System.Windows.Forms.Label
    Friend WithEvents lab_t38unit As System.Windows.Forms.Label
    Friend WithEvents lab_t38symbol As System.Windows.Forms.Label
    Friend WithEvents lab_t38head As System.Windows.Forms.Label
    Friend WithEvents lab_t32index As System.Windows.Forms.Label
    Friend WithEvents lab_t32unit As System.Windows.Forms.Label
    Friend WithEvents lab_t32symbol As System.Windows.Forms.Label
    ''' <summary>
    ''' Label row t32 has no text box declared beside it here.
    ''' </summary>
    Friend WithEvents lab_t32head As System.Windows.Forms.Label
    Friend WithEvents txt_g As MyControls.MyTextBox
    Friend WithEvents lab_t31index As System.Windows.Forms.Label
    Friend WithEvents lab_t31unit As System.Windows.Forms.Label
    Friend WithEvents lab_t31symbol As System.Windows.Forms.Label
    Friend WithEvents lab_t31head As System.Windows.Forms.Label
    ''' <summary>
    ''' panel31B holds four inputs: txt_Vd, txt_Md, txt_nd and txt_L_ef.
    ''' </summary>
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
    ''' <summary>
    ''' P04 holds four text boxes with header labels only, plus the tree view. Its button, btn_P04,
    ''' is declared after these controls.
    ''' </summary>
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
    Friend WithEvents btn_P04 As System.Windows.Forms.Button
    ''' <summary>
    ''' P05 holds just the PicErgebnis picture box and the btn_P05 button.
    ''' </summary>
    Friend WithEvents P05 As System.Windows.Forms.Panel
    Friend WithEvents PicErgebnis As System.Windows.Forms.PictureBox
    Friend WithEvents btn_P05 As System.Windows.Forms.Button

End Class
