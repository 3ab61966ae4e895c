' Holds the state of a Windows Forms window built as a partial class: collections of panels and
' their selector radio buttons, the currently and previously chosen button, a calculation object,
' a calculation flag, and images for the result. The WithEvents control fields let Handles clauses
' bind event handlers to them. Construction runs InitializeComponent, and Dispose releases the
' designer component container before the base form cleans up.
Option Explicit On

Imports TXTextControl
Imports System.Management
Imports TXTextControl.SaveFormat

Partial Public Class frm_Modul07
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Untyped ArrayList, so items come back as Object and must be cast before use.
    ''' </summary>
    Private ColOfPanels As New ArrayList
    Private ColOfPanelButtons As New ArrayList
    ''' <summary>
    ''' Both RadioButton references stay Nothing until code assigns them, so reading them earlier
    ''' needs a Nothing check.
    ''' </summary>
    Private OldButton As RadioButton
    Private CheckedButton As RadioButton

    ''' <summary>
    ''' Only declared here; no instance is created, so it is Nothing until assigned.
    ''' </summary>
    Private NachweisM07 As Mod_StatikM07_Berechnung.StatikM07
    Private ColOfMyControlInM07 As New ArrayList

    Private NameOfCurTBox As String

    Private CurPanelNr As Integer

    ''' <summary>
    ''' Starts False, so a new form reports no finished calculation.
    ''' </summary>
    Private CalculationDone As Boolean = False

    Private SoluBMP As Bitmap
    Private PrintArea As Graphics
    Private CurSysBMP As System.Drawing.Image

    Private sVM_ENABLED As Boolean

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Because these are WithEvents, assigning a new control to one of them moves any Handles-bound
    ''' handlers to the new instance.
    ''' </summary>
    Friend WithEvents btn_P06 As System.Windows.Forms.RadioButton
    Friend WithEvents btn_P05 As System.Windows.Forms.RadioButton
    Friend WithEvents btn_P04 As System.Windows.Forms.RadioButton
    Friend WithEvents btn_P02 As System.Windows.Forms.RadioButton
    Friend WithEvents btn_P03 As System.Windows.Forms.RadioButton
    Friend WithEvents btn_P01 As System.Windows.Forms.RadioButton
    Friend WithEvents P06 As System.Windows.Forms.Panel
    Friend WithEvents PicErgebnis As System.Windows.Forms.PictureBox
    Friend WithEvents P05 As System.Windows.Forms.Panel
    Friend WithEvents txt_lSr As MyControls.MyTextBox
    Friend WithEvents txt_dSr As MyControls.MyTextBox
    Friend WithEvents txt_Kopfform As MyControls.MyTextBox
    Friend WithEvents txt_SrTyp As MyControls.MyTextBox
    Friend WithEvents lab_t54head As System.Windows.Forms.Label
    Friend WithEvents lab_t53head As System.Windows.Forms.Label
    Friend WithEvents lab_t52head As System.Windows.Forms.Label
    Friend WithEvents lab_t51head As System.Windows.Forms.Label
    Friend WithEvents Tree_VM As System.Windows.Forms.TreeView
    Friend WithEvents P04 As System.Windows.Forms.Panel
    Friend WithEvents grp_Belastung As System.Windows.Forms.GroupBox
    Friend WithEvents txt_N_d As MyControls.MyTextBox
    Friend WithEvents lab_t43index As System.Windows.Forms.Label
    Friend WithEvents lab_t43unit As System.Windows.Forms.Label
    Friend WithEvents lab_t43symbol As System.Windows.Forms.Label
    Friend WithEvents lab_t43head As System.Windows.Forms.Label
    Friend WithEvents txt_ALFA_XY As MyControls.MyTextBox
    Friend WithEvents lab_t42index As System.Windows.Forms.Label
    Friend WithEvents lab_t42unit As System.Windows.Forms.Label
    Friend WithEvents lab_t42symbol As System.Windows.Forms.Label
    Friend WithEvents lab_t42head As System.Windows.Forms.Label
    Friend WithEvents txt_V_d As MyControls.MyTextBox
    Friend WithEvents lab_t41index As System.Windows.Forms.Label
    Friend WithEvents lab_t41unit As System.Windows.Forms.Label
    Friend WithEvents lab_t41symbol As System.Windows.Forms.Label
    Friend WithEvents lab_t41head As System.Windows.Forms.Label
    Friend WithEvents grp_LED As System.Windows.Forms.GroupBox
    Friend WithEvents txt_LED As MyControls.MyTextBox
    Friend WithEvents opt_LED5 As System.Windows.Forms.RadioButton

    ''' <summary>
    ''' InitializeComponent must run first so the control fields exist before other code touches
    ''' them.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Managed components are released only on an explicit Dispose, not when called from
        ' finalization.
        If disposing Then
            ' The container can be Nothing when no designer components were created.
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        ' The base form is always disposed, whatever the value of disposing.
        MyBase.Dispose(disposing)
    End Sub

End Class
