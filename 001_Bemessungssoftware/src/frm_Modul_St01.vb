' Declares part of a Windows Forms form: child controls held WithEvents, a region of form state,
' the constructor and disposal. The state covers untyped panel and button lists, the selected
' radio buttons, the current panel number, a calculation flag, images and a drawing surface for
' output, and fixed-size arrays. The constructor builds the controls through InitializeComponent.
' Dispose frees the components container only on an explicit dispose, then always defers to the
' base form.
Imports MyMsgBox
Imports AllgemeineRoutinen.CL_Allgemeine_Routinen
Imports MatVekAlgebra.DoubleLinearAlgebra
Imports MatVekAlgebra.IntegerLinearAlgebra
Imports System.Math
Imports StatCalc = Mod_StatikSt01_Berechnung.StatCalcSt01
Imports StatPara = Bemessungssoftware.Mod_StatikSt01_Berechnung.StatikParaSt01
Imports modStatikJB = Mod_JB_BerechnungsFunktionen
Imports AnalFunkTypes = Mod_StatikSt01_Berechnung.AnalFunkTypes

Partial Public Class frm_Modul_St01
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Stays Nothing unless something is added to it, which is why Dispose checks it before
    ''' disposing.
    ''' </summary>
    Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' WithEvents lets any handler declared with a Handles clause on these fields attach
    ''' automatically whenever the field is assigned.
    ''' </summary>
    Friend WithEvents btn_P06 As System.Windows.Forms.RadioButton
    Friend WithEvents btn_P05 As System.Windows.Forms.RadioButton
    Friend WithEvents btn_P04 As System.Windows.Forms.RadioButton
    Friend WithEvents btn_P02 As System.Windows.Forms.RadioButton
    Friend WithEvents btn_P03 As System.Windows.Forms.RadioButton
    Friend WithEvents btn_P01 As System.Windows.Forms.RadioButton
    Friend WithEvents P01 As System.Windows.Forms.Panel
    Friend WithEvents MainPanelSt01 As System.Windows.Forms.Panel
    Friend WithEvents txt_FKLBauteil1 As MyControls.MyTextBox
    Friend WithEvents txt_MatBauteil1 As MyControls.MyTextBox
    Friend WithEvents lab_FKLBauteil1 As System.Windows.Forms.Label
    Friend WithEvents dd_FKLBauteil1 As System.Windows.Forms.ComboBox
    Friend WithEvents lab_MatBauteil1 As System.Windows.Forms.Label
    Friend WithEvents dd_MatBauteil1 As System.Windows.Forms.ComboBox
    Friend WithEvents txt_bSp As MyControls.MyTextBox
    Friend WithEvents lab_t12i As System.Windows.Forms.Label
    Friend WithEvents lab_t12u As System.Windows.Forms.Label
    Friend WithEvents lab_t12s As System.Windows.Forms.Label
    Friend WithEvents lab_t12h As System.Windows.Forms.Label
    Friend WithEvents txt_eSp As MyControls.MyTextBox
    Friend WithEvents lab_t11i As System.Windows.Forms.Label
    Friend WithEvents lab_t11u As System.Windows.Forms.Label
    Friend WithEvents lab_t11s As System.Windows.Forms.Label
    Friend WithEvents lab_t11h As System.Windows.Forms.Label
    Friend WithEvents lab_t13i As System.Windows.Forms.Label
    Friend WithEvents lab_t13u As System.Windows.Forms.Label
    Friend WithEvents lab_t13s As System.Windows.Forms.Label
    Friend WithEvents lab_t13h As System.Windows.Forms.Label
    Friend WithEvents grp11 As System.Windows.Forms.GroupBox
    Friend WithEvents grp13 As System.Windows.Forms.GroupBox
    Friend WithEvents txt_tvSp As MyControls.MyTextBox
    Friend WithEvents grp12 As System.Windows.Forms.GroupBox

#Region "Variablendeklarationen"
    ''' <summary>
    ''' ArrayList stores Object, so items read back from these lists must be cast to Panel or
    ''' RadioButton before use.
    ''' </summary>
    Private ColOfPanels As New ArrayList
    Private ColOfPanelButtons As New ArrayList
    Private OldButton, CheckedButton As RadioButton
    Private NachweisSt01 As StatPara
    Private ColOfMyControlInSt01 As New ArrayList
    Private NameOfCurTBox As String
    Private CurPanelNr As Integer
    Private CalculationDone As Boolean = False
    Private SoluBMP As Bitmap
    Private PrintArea As Graphics
    Private CurSysBMP As Image
    Private PicBereiche As Image
    Private StringStatSys As String
    ''' <summary>
    ''' A VB bound of 3 gives four elements, indices 0 to 3; ColTabStab(5) likewise holds six cells,
    ''' all Nothing until assigned.
    ''' </summary>
    Private ListeStandortSituation(3) As String
    Private ColTabStab(5) As TabCell.TabCell
    ''' <summary>
    ''' The field initializer runs before InitializeComponent, so this control already exists while
    ''' the designer controls are built.
    ''' </summary>
    Private LoadConfigControl1 As New LoadConfig.LoadConfigControl
#End Region

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' AndAlso skips the components check when disposing is False, so managed objects are left
        ' alone on the finalizer path.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' Runs in both cases, so the base form always releases its own handle.
        MyBase.Dispose(disposing)
    End Sub
End Class
