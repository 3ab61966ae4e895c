' Declares the controls and state of a Windows Forms dialog laid out as numbered panels, each
' paired with a button, with text boxes, labels, combo boxes and radio buttons inside them.
' Construction runs InitializeComponent, and Dispose releases the component container before the
' base form cleans up. The fields below hold panel and button collections, the active text box and
' panel number, and drawing objects, all starting at their defaults.
Imports Microsoft.Win32
Imports TXTextControl
Imports MyDBCom
Imports StructurenDefinieren
Imports MyMsgBox
Imports UpdateVerwalten
Imports TextDarstellungMitTXTextControl
Imports Mod_StatikM14_Berechnung
Imports Konfiguration
Imports MyControls

Partial Public Class frm_Modul14_SOLLAVO
    Inherits System.Windows.Forms.Form

#Region "Controls"

    '01-03                          Formulardarstellung
#Region "Controls-Formulardarstellung"
    '01 - Eingabe-----------------------------------------------------------------------------------------------------
    Friend WithEvents P01 As System.Windows.Forms.Panel
    ''' <summary>
    ''' Panels P01, P02 and P03 each come with a button of the same number.
    ''' </summary>
    Friend WithEvents btn_P01 As System.Windows.Forms.Button
    Friend WithEvents grp11 As System.Windows.Forms.GroupBox
    Friend WithEvents txt_h1 As MyControls.MyTextBox
    Friend WithEvents lab_t12index As System.Windows.Forms.Label
    Friend WithEvents lab_t12unit As System.Windows.Forms.Label
    Friend WithEvents lab_t12symbol As System.Windows.Forms.Label
    Friend WithEvents lab_t12head As System.Windows.Forms.Label
    Friend WithEvents txt_b1 As MyControls.MyTextBox
    Friend WithEvents lab_t11index As System.Windows.Forms.Label
    Friend WithEvents lab_t11unit As System.Windows.Forms.Label
    Friend WithEvents lab_t11symbol As System.Windows.Forms.Label
    Friend WithEvents lab_t11head As System.Windows.Forms.Label
    Friend WithEvents txt_FKLBauteil1 As MyControls.MyTextBox
    Friend WithEvents txt_MatBauteil1 As MyControls.MyTextBox
    Friend WithEvents lab_FKLBauteil1 As System.Windows.Forms.Label
    ''' <summary>
    ''' Material and FKL for Bauteil 1 each appear twice, as a MyTextBox and as a ComboBox, with one
    ''' label apiece.
    ''' </summary>
    Friend WithEvents dd_FKLBauteil1 As System.Windows.Forms.ComboBox
    Friend WithEvents lab_MatBauteil1 As System.Windows.Forms.Label
    Friend WithEvents dd_MatBauteil1 As System.Windows.Forms.ComboBox

    '02 - Spezifizierung-----------------------------------------------------------------------------------------------
    Friend WithEvents P02 As System.Windows.Forms.Panel
    Friend WithEvents btn_P02 As System.Windows.Forms.Button

    '03 - Lastannahmen-------------------------------------------------------------------------------------------------
    Friend WithEvents P03 As System.Windows.Forms.Panel
    Friend WithEvents btn_P03 As System.Windows.Forms.Button
    Friend WithEvents grp31 As System.Windows.Forms.GroupBox
    Friend WithEvents txt_BemVar As MyControls.MyTextBox
    Friend WithEvents opt31C As System.Windows.Forms.RadioButton
    Friend WithEvents opt31B As System.Windows.Forms.RadioButton
    Friend WithEvents opt31A As System.Windows.Forms.RadioButton
    Friend WithEvents panel31A As System.Windows.Forms.Panel
    Friend WithEvents txt_btn32 As MyControls.MyTextBox
    Friend WithEvents txt_btn31 As MyControls.MyTextBox
    Friend WithEvents btn_32 As System.Windows.Forms.Button
    Friend WithEvents btn_31 As System.Windows.Forms.Button
    Friend WithEvents txt_q2 As MyControls.MyTextBox
    Friend WithEvents lab_t39index As System.Windows.Forms.Label
    Friend WithEvents lab_t39unit As System.Windows.Forms.Label
#End Region

#Region "Controls-FKL/Materialien/Bauteildicke"

#Region "Controls-FKL/Materialien/Bauteildicke - Klassen-Materialien"

#End Region

#Region "Controls-FKL/Materialien/Bauteildicke - Bauteildicke"

#End Region

#End Region
#End Region

#Region "Variablen"


    ''' <summary>
    ''' These untyped ArrayLists accept any object, so code reading them must cast each item back to
    ''' its control type.
    ''' </summary>
    Dim ColOfPanels As New ArrayList
    Dim ColOfPanelButtons As New ArrayList

    ''' <summary>
    ''' Both start as Nothing, so any read before a radio button is assigned must check for Nothing.
    ''' </summary>
    Dim OldButton As RadioButton
    Dim CheckedButton As RadioButton


    Private NachweisM14 As StatikM14 'muss hier deklariert werden, da StatikM14 mit "Events" arbeitet.


    Private ColOfMyControlInM14 As New ArrayList
    Private NameOfCurTBox As String 'Aktuelle MyTextBox, die gerade aktiv ist.

    ''' <summary>
    ''' Starts at 0 until set, which matches none of the panel numbers 01 to 03.
    ''' </summary>
    Private CurPanelNr As Integer 'Aktuelle Panel Eigenschaft

    ''' <summary>
    ''' Stays False until a calculation has run at least once.
    ''' </summary>
    Private CalculationDone As Boolean = False 'Legt fest, ob die Berechnung schon einmal durchgeführt wurde.
    ''' <summary>
    ''' SoluBMP, PrintArea and CurSysBMP start as Nothing and are all disposable drawing objects.
    ''' </summary>
    Private SoluBMP As Bitmap 'Bitmap für die Berechnung
    Private PrintArea As System.Drawing.Graphics
    Private CurSysBMP As System.Drawing.Image 'Bitmap mit der Darstellung des Stabes

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

#End Region

    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' The Nothing check covers a form whose container was never created, and MyBase.Dispose runs
    ''' in every case so the base form always releases its own resources.
    ''' </summary>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

End Class
