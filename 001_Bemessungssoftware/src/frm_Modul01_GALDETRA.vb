' Holds the control fields and the working state of a Windows Forms dialog whose controls are
' spread over six panels, P01 through P06, each paired with a button that has the same suffix.
' Every control field is declared Friend WithEvents, so other code in the assembly can reach it,
' and any Handles clause on it is wired up whenever the field is assigned. Private fields keep the
' state shared across the form's members: ArrayLists of panels, panel buttons and controls, the
' current panel number and text box name, a calculation flag, a Mod_StatikM01_Berechnung.StatikM01
' instance, and several images. The constructor calls InitializeComponent before anything else.
' The Dispose override releases components before handing over to the Form base class.
Partial Public Class frm_Modul01_GALDETRA
    Inherits System.Windows.Forms.Form

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' First group: P01 with btn_P01 and seven MyTextBox fields, each followed by a lab_t1Xhead
    ''' label. Because these fields are WithEvents, assigning a new control to one of them detaches
    ''' its Handles-bound handlers from the old control and attaches them to the new one.
    ''' </summary>
    Friend WithEvents P01 As System.Windows.Forms.Panel
    Friend WithEvents btn_P01 As System.Windows.Forms.Button
    Friend WithEvents txt_Mail As MyControls.MyTextBox
    Friend WithEvents lab_t17head As System.Windows.Forms.Label
    Friend WithEvents txt_Fax As MyControls.MyTextBox
    Friend WithEvents lab_t16head As System.Windows.Forms.Label
    Friend WithEvents txt_Tel As MyControls.MyTextBox
    Friend WithEvents lab_t15head As System.Windows.Forms.Label
    Friend WithEvents txt_Ort As MyControls.MyTextBox
    Friend WithEvents lab_t14head As System.Windows.Forms.Label
    Friend WithEvents txt_Strasse As MyControls.MyTextBox
    Friend WithEvents lab_t13head As System.Windows.Forms.Label
    Friend WithEvents txt_Auftrag As MyControls.MyTextBox
    Friend WithEvents lab_t12head As System.Windows.Forms.Label
    Friend WithEvents txt_Projekt As MyControls.MyTextBox
    Friend WithEvents lab_t11head As System.Windows.Forms.Label
    ''' <summary>
    ''' Declarations from P02 down to btn_P02 make up the second group: group boxes grp21 to grp24,
    ''' radio buttons, txt_opt text boxes and label sets. The order of declaration here decides
    ''' neither which container a control sits in nor its tab order; those follow from Controls.Add
    ''' calls and the properties set when the controls are built.
    ''' </summary>
    Friend WithEvents P02 As System.Windows.Forms.Panel
    Friend WithEvents grp24 As System.Windows.Forms.GroupBox
    Friend WithEvents btn_21 As System.Windows.Forms.Button
    Friend WithEvents dd_Standort As System.Windows.Forms.ComboBox
    Friend WithEvents txt_ddOrt As MyControls.MyTextBox
    Friend WithEvents txt_optWLZ As MyControls.MyTextBox
    Friend WithEvents opt_WLZ4 As System.Windows.Forms.RadioButton
    Friend WithEvents opt_WLZ3 As System.Windows.Forms.RadioButton
    Friend WithEvents opt_WLZ2 As System.Windows.Forms.RadioButton
    Friend WithEvents opt_WLZ1 As System.Windows.Forms.RadioButton
    Friend WithEvents grp23 As System.Windows.Forms.GroupBox
    Friend WithEvents txt_optHNN As MyControls.MyTextBox
    Friend WithEvents opt27 As System.Windows.Forms.RadioButton
    Friend WithEvents opt26 As System.Windows.Forms.RadioButton
    Friend WithEvents grp22 As System.Windows.Forms.GroupBox
    Friend WithEvents txt_eSp As MyControls.MyTextBox
    Friend WithEvents lab_t22index As System.Windows.Forms.Label
    Friend WithEvents lab_t22unit As System.Windows.Forms.Label
    Friend WithEvents lab_t22symbol As System.Windows.Forms.Label
    Friend WithEvents lab_t22head As System.Windows.Forms.Label
    Friend WithEvents txt_DN As MyControls.MyTextBox
    Friend WithEvents lab_t21index As System.Windows.Forms.Label
    Friend WithEvents lab_t21unit As System.Windows.Forms.Label
    Friend WithEvents lab_t21symbol As System.Windows.Forms.Label
    Friend WithEvents lab_t21head As System.Windows.Forms.Label
    Friend WithEvents txt_optDach As MyControls.MyTextBox
    Friend WithEvents lab_t26head As System.Windows.Forms.Label
    Friend WithEvents opt25 As System.Windows.Forms.RadioButton
    Friend WithEvents opt24 As System.Windows.Forms.RadioButton
    Friend WithEvents txt_lSp As MyControls.MyTextBox
    Friend WithEvents lab_t23index As System.Windows.Forms.Label
    Friend WithEvents lab_t23unit As System.Windows.Forms.Label
    Friend WithEvents lab_t23symbol As System.Windows.Forms.Label
    Friend WithEvents lab_t23head As System.Windows.Forms.Label
    Friend WithEvents txt_A As MyControls.MyTextBox
    Friend WithEvents lab_t24index As System.Windows.Forms.Label
    Friend WithEvents lab_t24unit As System.Windows.Forms.Label
    Friend WithEvents lab_t24symbol As System.Windows.Forms.Label
    Friend WithEvents lab_t24head As System.Windows.Forms.Label
    Friend WithEvents grp21 As System.Windows.Forms.GroupBox
    Friend WithEvents lab_t25index As System.Windows.Forms.Label
    Friend WithEvents lab_t25unit As System.Windows.Forms.Label
    Friend WithEvents lab_t25symbol As System.Windows.Forms.Label
    Friend WithEvents lab_t25head As System.Windows.Forms.Label
    Friend WithEvents txt_optHoehe As MyControls.MyTextBox
    Friend WithEvents opt23 As System.Windows.Forms.RadioButton
    Friend WithEvents opt22 As System.Windows.Forms.RadioButton
    Friend WithEvents opt21 As System.Windows.Forms.RadioButton
    Friend WithEvents btn_P02 As System.Windows.Forms.Button
    ''' <summary>
    ''' Third group, from P03 to btn_P03: grp31 with opt_g1 to opt_g4 and txt_optg, and grp32 with
    ''' opt_s1 to opt_s6, txt_opts, chk_31 with txt_chk, and btn_31.
    ''' </summary>
    Friend WithEvents P03 As System.Windows.Forms.Panel
    Friend WithEvents grp32 As System.Windows.Forms.GroupBox
    Friend WithEvents txt_chk As MyControls.MyTextBox
    Friend WithEvents chk_31 As System.Windows.Forms.CheckBox
    Friend WithEvents txt_Zusatz As MyControls.MyTextBox
    Friend WithEvents btn_31 As System.Windows.Forms.Button
    Friend WithEvents opt_s6 As System.Windows.Forms.RadioButton
    Friend WithEvents lab_t33index As System.Windows.Forms.Label
    Friend WithEvents lab_t33unit As System.Windows.Forms.Label
    Friend WithEvents lab_t33symbol As System.Windows.Forms.Label
    Friend WithEvents lab_t33head As System.Windows.Forms.Label
    Friend WithEvents txt_HueNN As MyControls.MyTextBox
    Friend WithEvents txt_opts As MyControls.MyTextBox
    Friend WithEvents lab_t32index As System.Windows.Forms.Label
    Friend WithEvents lab_t32unit As System.Windows.Forms.Label
    Friend WithEvents lab_t32symbol As System.Windows.Forms.Label
    Friend WithEvents lab_t32head As System.Windows.Forms.Label
    Friend WithEvents opt_s5 As System.Windows.Forms.RadioButton
    Friend WithEvents opt_s4 As System.Windows.Forms.RadioButton
    Friend WithEvents opt_s3 As System.Windows.Forms.RadioButton
    Friend WithEvents opt_s2 As System.Windows.Forms.RadioButton
    Friend WithEvents opt_s1 As System.Windows.Forms.RadioButton
    Friend WithEvents txt_s As MyControls.MyTextBox
    Friend WithEvents grp31 As System.Windows.Forms.GroupBox
    Friend WithEvents txt_optg As MyControls.MyTextBox
    Friend WithEvents opt_g4 As System.Windows.Forms.RadioButton
    Friend WithEvents opt_g3 As System.Windows.Forms.RadioButton
    Friend WithEvents opt_g2 As System.Windows.Forms.RadioButton
    Friend WithEvents opt_g1 As System.Windows.Forms.RadioButton
    Friend WithEvents txt_g As MyControls.MyTextBox
    Friend WithEvents txt_gText As MyControls.MyTextBox
    Friend WithEvents lab_t31index As System.Windows.Forms.Label
    Friend WithEvents lab_t31unit As System.Windows.Forms.Label
    Friend WithEvents lab_t31symbol As System.Windows.Forms.Label
    Friend WithEvents lab_t31head As System.Windows.Forms.Label
    Friend WithEvents btn_P03 As System.Windows.Forms.Button
    ''' <summary>
    ''' Fourth group, from P04 to btn_P04, which also declares the two Panel fields P_GL_OSB and
    ''' P_GL_NH. Radio buttons are only mutually exclusive within the same direct container, so
    ''' which panel or group box each opt_GL button is added to decides which of them switch each
    ''' other off.
    ''' </summary>
    Friend WithEvents P04 As System.Windows.Forms.Panel
    Friend WithEvents grp43 As System.Windows.Forms.GroupBox
    Friend WithEvents txt_optGLMat As MyControls.MyTextBox
    Friend WithEvents P_GL_OSB As System.Windows.Forms.Panel
    Friend WithEvents txt_optGL2 As MyControls.MyTextBox
    Friend WithEvents opt_GL22 As System.Windows.Forms.RadioButton
    Friend WithEvents opt_GL21 As System.Windows.Forms.RadioButton
    Friend WithEvents P_GL_NH As System.Windows.Forms.Panel
    Friend WithEvents txt_hGL As MyControls.MyTextBox
    Friend WithEvents txt_bGL As MyControls.MyTextBox
    Friend WithEvents opt_GL16 As System.Windows.Forms.RadioButton
    Friend WithEvents opt_GL15 As System.Windows.Forms.RadioButton
    Friend WithEvents txt_optGL1 As MyControls.MyTextBox
    Friend WithEvents opt_GL14 As System.Windows.Forms.RadioButton
    Friend WithEvents opt_GL13 As System.Windows.Forms.RadioButton
    Friend WithEvents opt_GL12 As System.Windows.Forms.RadioButton
    Friend WithEvents opt_GL11 As System.Windows.Forms.RadioButton
    Friend WithEvents opt_Mat2GL As System.Windows.Forms.RadioButton
    Friend WithEvents opt_Mat1GL As System.Windows.Forms.RadioButton
    Friend WithEvents grp42 As System.Windows.Forms.GroupBox
    Friend WithEvents txt_t1UK As MyControls.MyTextBox
    Friend WithEvents lab_t44index As System.Windows.Forms.Label
    Friend WithEvents lab_t44unit As System.Windows.Forms.Label
    Friend WithEvents lab_t44symbol As System.Windows.Forms.Label
    Friend WithEvents lab_t44head As System.Windows.Forms.Label
    Friend WithEvents grp41 As System.Windows.Forms.GroupBox
    Friend WithEvents txt_AlfaSr As MyControls.MyTextBox
    Friend WithEvents lab_t47head As System.Windows.Forms.Label
    Friend WithEvents lab_t46head As System.Windows.Forms.Label
    Friend WithEvents txt_DaeName As MyControls.MyTextBox
    Friend WithEvents lab_t45head As System.Windows.Forms.Label
    Friend WithEvents txt_opt4 As MyControls.MyTextBox
    Friend WithEvents txt_Sig10 As MyControls.MyTextBox
    Friend WithEvents lab_t43index As System.Windows.Forms.Label
    Friend WithEvents lab_t43unit As System.Windows.Forms.Label
    Friend WithEvents lab_t43symbol As System.Windows.Forms.Label
    Friend WithEvents lab_t43head As System.Windows.Forms.Label
    Friend WithEvents opt42 As System.Windows.Forms.RadioButton
    Friend WithEvents opt41 As System.Windows.Forms.RadioButton
    Friend WithEvents txt_E_Dae As MyControls.MyTextBox
    Friend WithEvents lab_t42index As System.Windows.Forms.Label
    Friend WithEvents lab_t42unit As System.Windows.Forms.Label
    Friend WithEvents lab_t42symbol As System.Windows.Forms.Label
    Friend WithEvents lab_t42head As System.Windows.Forms.Label
    Friend WithEvents txt_d_Dae As MyControls.MyTextBox
    Friend WithEvents lab_t41index As System.Windows.Forms.Label
    Friend WithEvents lab_t41unit As System.Windows.Forms.Label
    Friend WithEvents lab_t41symbol As System.Windows.Forms.Label
    Friend WithEvents lab_t41head As System.Windows.Forms.Label
    Friend WithEvents btn_P04 As System.Windows.Forms.Button
    ''' <summary>
    ''' Fifth group: P05 with the opt51 radio buttons, the screw text boxes, the TreeView Tree_VM
    ''' and btn_P05.
    ''' </summary>
    Friend WithEvents P05 As System.Windows.Forms.Panel
    Friend WithEvents opt51C As System.Windows.Forms.RadioButton
    Friend WithEvents txt_opt51 As MyControls.MyTextBox
    Friend WithEvents opt51B As System.Windows.Forms.RadioButton
    Friend WithEvents opt51A As System.Windows.Forms.RadioButton
    Friend WithEvents txt_lSr As MyControls.MyTextBox
    Friend WithEvents txt_dSr As MyControls.MyTextBox
    Friend WithEvents txt_Kopfform As MyControls.MyTextBox
    Friend WithEvents txt_SrTyp As MyControls.MyTextBox
    Friend WithEvents lab_t54head As System.Windows.Forms.Label
    Friend WithEvents lab_t53head As System.Windows.Forms.Label
    Friend WithEvents lab_t52head As System.Windows.Forms.Label
    Friend WithEvents lab_t51head As System.Windows.Forms.Label
    ''' <summary>
    ''' TreeView nodes are created and removed at run time; declaring the field WithEvents lets
    ''' Handles clauses react to node selection without any AddHandler call.
    ''' </summary>
    Friend WithEvents Tree_VM As System.Windows.Forms.TreeView
    Friend WithEvents btn_P05 As System.Windows.Forms.Button
    ''' <summary>
    ''' Sixth group: P06 with txt_Pakete, the PictureBox PicErgebnis and btn_P06.
    ''' </summary>
    Friend WithEvents P06 As System.Windows.Forms.Panel
    Friend WithEvents txt_Pakete As MyControls.MyTextBox
    Friend WithEvents lab_t61head As System.Windows.Forms.Label
    Friend WithEvents PicErgebnis As System.Windows.Forms.PictureBox
    Friend WithEvents btn_P06 As System.Windows.Forms.Button
    ''' <summary>
    ''' The picture boxes from here to picbox_V0 are declared after the six panel groups, so their
    ''' names alone do not tie them to any one panel.
    ''' </summary>
    Friend WithEvents PicSystemImage As System.Windows.Forms.PictureBox
    Friend WithEvents picbox_V1 As System.Windows.Forms.PictureBox
    Friend WithEvents picbox_V2B As System.Windows.Forms.PictureBox
    Friend WithEvents picbox_BereichePult As System.Windows.Forms.PictureBox
    Friend WithEvents picbox_V2 As System.Windows.Forms.PictureBox
    Friend WithEvents picbox_V1B As System.Windows.Forms.PictureBox
    Friend WithEvents picbox_BereicheSattel As System.Windows.Forms.PictureBox
    Friend WithEvents picbox_V0 As System.Windows.Forms.PictureBox
    ''' <summary>
    ''' ComboBox paired with the text box below it, in the same way as dd_Standort with txt_ddOrt.
    ''' </summary>
    Friend WithEvents dd_SelVM As System.Windows.Forms.ComboBox
    Friend WithEvents txt_dd_SelVM As MyControls.MyTextBox
    Friend WithEvents lab_t48head As System.Windows.Forms.Label
    Friend WithEvents PicLogo As System.Windows.Forms.PictureBox
    ''' <summary>
    ''' From here to the end of the list, fields are declared after btn_P06 even though their names
    ''' match earlier groups: opt_GL17 goes with opt_GL11 to opt_GL16, the lab_t48 labels with
    ''' lab_t48head, the lab_t27 set with txt_qWind, and opt_WLZ0 with opt_WLZ1 to opt_WLZ4.
    ''' </summary>
    Friend WithEvents opt_GL17 As System.Windows.Forms.RadioButton
    Friend WithEvents lab_t48_4 As System.Windows.Forms.Label
    Friend WithEvents txt_qWind As MyControls.MyTextBox
    Friend WithEvents lab_t27index As System.Windows.Forms.Label
    Friend WithEvents lab_t27unit As System.Windows.Forms.Label
    Friend WithEvents lab_t27symbol As System.Windows.Forms.Label
    Friend WithEvents lab_t27head As System.Windows.Forms.Label
    Friend WithEvents opt_WLZ0 As System.Windows.Forms.RadioButton
    Friend WithEvents lab_t48_2 As System.Windows.Forms.Label
    Friend WithEvents lab_t48_3 As System.Windows.Forms.Label
    Friend WithEvents lab_t48_1 As System.Windows.Forms.Label

    ''' <summary>
    ''' Both lists are created along with the form, so they start empty rather than Nothing.
    ''' ArrayList stores Object, so every item read back has to be cast to its control type before
    ''' control members can be used on it.
    ''' </summary>
    Private ColOfPanels As New ArrayList
    Private ColOfPanelButtons As New ArrayList
    ''' <summary>
    ''' Has no initializer, so it stays Nothing until assigned; any member that reads it must run
    ''' after that assignment or check for Nothing first.
    ''' </summary>
    Private NachweisM01 As Mod_StatikM01_Berechnung.StatikM01
    ''' <summary>
    ''' Created empty with the form, like the two lists above, and untyped in the same way.
    ''' </summary>
    Private ColOfMyControlInM01 As New ArrayList
    ''' <summary>
    ''' Stores a control name as a String, not a reference to the control. It is Nothing until set;
    ''' in Visual Basic, a Nothing string compares equal to "" with =, whereas calling a method on
    ''' it throws.
    ''' </summary>
    Private NameOfCurTBox As String
    ''' <summary>
    ''' Integer that starts at 0, a number none of the panel names P01 to P06 carries.
    ''' </summary>
    Private CurPanelNr As Integer
    ''' <summary>
    ''' A per-instance field, so each new form starts with False; the explicit initializer matches
    ''' the Boolean default.
    ''' </summary>
    Private CalculationDone As Boolean = False
    ''' <summary>
    ''' This field and the three below start as Nothing. Bitmap, Graphics and Image hold GDI+
    ''' resources that are released through their own Dispose method.
    ''' </summary>
    Private SoluBMP As Bitmap
    Private PrintArea As Graphics
    Private CurSysBMP As Image
    Private PicBereiche As Image
    ''' <summary>
    ''' In Visual Basic, (3) is the upper bound, not the length, so the array has four String slots
    ''' with indexes 0 to 3, each Nothing until written.
    ''' </summary>
    Private ListeStandortSituation(3) As String

    ''' <summary>
    ''' Any setup that touches the control fields belongs after this call, since the WithEvents
    ''' fields stay Nothing until they are assigned.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' disposing is True for an explicit Dispose call and False on the finalizer path, where
        ' other managed objects must not be touched. AndAlso skips the Nothing test in the False
        ' case, and the test itself covers components never having been assigned.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' Runs in both cases so the Form base class can release its window handle and its child
        ' controls; without this call they would stay alive after the form is disposed.
        MyBase.Dispose(disposing)
    End Sub

End Class
