' Declares one part of a partial Windows Forms form: how it is built and disposed, the controls it
' holds, and the state fields its methods share. The constructor builds the controls through
' InitializeComponent, and Dispose releases the components container before handing over to the
' base Form. Each control is a Friend WithEvents field, so handlers elsewhere in the class can
' attach to it with Handles clauses. The global region holds the shared state: lists of panels and
' buttons, two button references, a calculation flag, images and a small string array.
Imports Microsoft.Win32 'Notwendig zum "AppPath" von "c:\programs"?

Imports System.Text.RegularExpressions 'Zur Nutzung von RegEx, http://www.codeproject.com/dotnet/regextutorial.asp#intro
Imports System.IO 'Zur Nutzung von "Path"-Befehlen 


Partial Public Class frm_Modul01
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Code added here that touches the controls belongs after the InitializeComponent call. Before
    ''' that call the WithEvents fields are still Nothing.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The disposing flag is True only for an explicit Dispose call, not for finalization, so
        ' managed objects are released only in that case. The components container can be Nothing,
        ' and the IsNot Nothing test guards against that.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call runs whether or not disposing is True, so the Form's own cleanup always
        ' happens after the container is released.
        MyBase.Dispose(disposing)
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Declaring a field WithEvents lets Handles clauses bind to it. If a new control object is
    ''' assigned to the field, the handlers move to that new object.
    ''' </summary>
    Friend WithEvents PicSystemImage As System.Windows.Forms.PictureBox
    Friend WithEvents picbox_V2 As System.Windows.Forms.PictureBox
    Friend WithEvents picbox_V2B As System.Windows.Forms.PictureBox
    Friend WithEvents picbox_V1B As System.Windows.Forms.PictureBox
    Friend WithEvents picbox_V1 As System.Windows.Forms.PictureBox
    Friend WithEvents picbox_BereichePult As System.Windows.Forms.PictureBox
    Friend WithEvents lab_t44symbol As System.Windows.Forms.Label
    Friend WithEvents lab_t44head As System.Windows.Forms.Label
    Friend WithEvents grp41 As System.Windows.Forms.GroupBox
    Friend WithEvents lab_t47head As System.Windows.Forms.Label
    Friend WithEvents lab_t46head As System.Windows.Forms.Label
    ''' <summary>
    ''' MyControls.MyTextBox is used here in place of the standard TextBox, and the same holds for
    ''' the other txt_ fields.
    ''' </summary>
    Friend WithEvents txt_DaeName As MyControls.MyTextBox
    Friend WithEvents lab_t45head As System.Windows.Forms.Label
    Friend WithEvents txt_opt4 As MyControls.MyTextBox
    Friend WithEvents txt_Sig10 As MyControls.MyTextBox
    Friend WithEvents lab_t43index As System.Windows.Forms.Label
    Friend WithEvents lab_t43unit As System.Windows.Forms.Label
    Friend WithEvents lab_t43symbol As System.Windows.Forms.Label
    Friend WithEvents lab_t43head As System.Windows.Forms.Label
    ''' <summary>
    ''' The option fields are RadioButton controls, so each carries a Checked state and raises
    ''' CheckedChanged when that state flips.
    ''' </summary>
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
    Friend WithEvents MainPanelM01 As System.Windows.Forms.Panel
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
    Friend WithEvents Tree_VM As System.Windows.Forms.TreeView
    Friend WithEvents P06 As System.Windows.Forms.Panel
    Friend WithEvents txt_Pakete As MyControls.MyTextBox
    Friend WithEvents lab_t61head As System.Windows.Forms.Label
    Friend WithEvents PicErgebnis As System.Windows.Forms.PictureBox
    ''' <summary>
    ''' The btn_P01 to btn_P06 fields are declared as RadioButton, not Button, so each one has a
    ''' Checked state as well as raising Click.
    ''' </summary>
    Friend WithEvents btn_P06 As System.Windows.Forms.RadioButton
    Friend WithEvents btn_P05 As System.Windows.Forms.RadioButton
    Friend WithEvents btn_P04 As System.Windows.Forms.RadioButton
    Friend WithEvents btn_P02 As System.Windows.Forms.RadioButton
    Friend WithEvents btn_P03 As System.Windows.Forms.RadioButton
    Friend WithEvents btn_P01 As System.Windows.Forms.RadioButton
    Friend WithEvents lab_t33index As System.Windows.Forms.Label
    Friend WithEvents lab_t33unit As System.Windows.Forms.Label
    Friend WithEvents lab_t33symbol As System.Windows.Forms.Label
    Friend WithEvents lab_t33head As System.Windows.Forms.Label
    Friend WithEvents txt_HueNN As MyControls.MyTextBox
    Friend WithEvents opt_s6 As System.Windows.Forms.RadioButton
    Friend WithEvents lab00 As System.Windows.Forms.Label
    Friend WithEvents chk_31 As System.Windows.Forms.CheckBox
    Friend WithEvents txt_chk As MyControls.MyTextBox
    Friend WithEvents opt_GL15 As System.Windows.Forms.RadioButton
    Friend WithEvents txt_bGL As MyControls.MyTextBox
    Friend WithEvents txt_hGL As MyControls.MyTextBox
    Friend WithEvents lab_t48_1 As System.Windows.Forms.Label
    Friend WithEvents lab_t48_2 As System.Windows.Forms.Label
    Friend WithEvents lab_t48_3 As System.Windows.Forms.Label
    Friend WithEvents lab_t48_4 As System.Windows.Forms.Label
    Friend WithEvents txt_AlfaSr As MyControls.MyTextBox
    Friend WithEvents lab_t49head As System.Windows.Forms.Label
    Friend WithEvents lab_t49index As System.Windows.Forms.Label
    Friend WithEvents lab_t49unit As System.Windows.Forms.Label
    Friend WithEvents lab_t49symbol As System.Windows.Forms.Label
    Friend WithEvents txt_qWind As MyControls.MyTextBox
    Friend WithEvents lab_t27index As System.Windows.Forms.Label
    Friend WithEvents lab_t27unit As System.Windows.Forms.Label
    Friend WithEvents lab_t27symbol As System.Windows.Forms.Label
    Friend WithEvents lab_t27head As System.Windows.Forms.Label
    Friend WithEvents picbox_Projektion As System.Windows.Forms.PictureBox
    Friend WithEvents txt_lTraufe As MyControls.MyTextBox
    Friend WithEvents lab_t28index As System.Windows.Forms.Label
    Friend WithEvents lab_t28unit As System.Windows.Forms.Label
    Friend WithEvents lab_t28symbol As System.Windows.Forms.Label
    Friend WithEvents lab_t28head As System.Windows.Forms.Label
    Friend WithEvents opt_WLZ0 As System.Windows.Forms.RadioButton

#Region "Globale Deklarationen"
    'Hier werden alle GLOBALEN Variablen dieses Formulars deklariert

    Private ColOfPanels As New ArrayList 'Liste mit allen Panels, die angezeigt werden können
    ''' <summary>
    ''' An ArrayList stores its items as Object, so code must cast each item back to RadioButton or
    ''' Panel before using it as one.
    ''' </summary>
    Private ColOfPanelButtons As New ArrayList 'Liste mit allen Buttons, die auf Panels referenzieren
    ''' <summary>
    ''' This stays Nothing until the first assignment, so code that reads it must allow for that
    ''' case.
    ''' </summary>
    Private OldButton As RadioButton 'Hier wird der zuletzt angeklickte Button gespeichert, der die Panels steuert!
    ''' <summary>
    ''' This also starts as Nothing; it holds a reference only after code assigns one.
    ''' </summary>
    Private CheckedButton As RadioButton 'Hier wird zu DIM - Zeit der erste Button aus ColOfPanelButtons zugeordnet, da man bei Resize das Klick-Event emulieren will
    ''' <summary>
    ''' This holds no instance until code assigns one, so any call on it before then fails.
    ''' </summary>
    Private NachweisM01 As StatikM01
    Private ColOfMyControlInM01 As New ArrayList 'Hier wird eine Referenz-Collection der MyControls im Eingabeformular deklariert!
    ''' <summary>
    ''' A String field with no initializer starts as Nothing, not as an empty string.
    ''' </summary>
    Private NameOfCurTBox As String

    ''' <summary>
    ''' An Integer field with no initializer starts at 0.
    ''' </summary>
    Private CurPanelNr As Integer
    ''' <summary>
    ''' The explicit False is the same as the Boolean default, so the flag reads False until code
    ''' sets it.
    ''' </summary>
    Private CalculationDone As Boolean = False
    Private SoluBMP As Bitmap 'Globale Deklarierung der SolutionMap
    Private PrintArea As Graphics
    Private CurSysBMP As Image 'Hier wird eine Variable zur Verfügung gestellt um jeweils die aktuelle Systemzeichnung anzuzeigen
    Private PicBereiche As Image


    ''' <summary>
    ''' In VB the 3 is the upper bound, not the count. The array therefore holds four elements,
    ''' indexed 0 to 3, and each starts as Nothing.
    ''' </summary>
    Private ListeStandortSituation(3) As String
#End Region

End Class
