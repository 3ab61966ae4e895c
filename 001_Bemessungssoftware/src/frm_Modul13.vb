' Holds the state and control fields of a Windows Forms window for a calculation module, and
' defines how the window is created and torn down. The constructor builds the controls, and
' Dispose releases the component container before disposing the base form. The form's state covers
' untyped lists, two radio button references, a calculation object, a flag that records a finished
' calculation, and drawing objects, all empty or Nothing until assigned.
Imports TXTextControl
Imports TXTextControl.TextControl

Imports MessageBoxButtons = System.Windows.Forms.MessageBoxButtons
Imports MessageBoxIcon = System.Windows.Forms.MessageBoxIcon
Imports DialogResult = System.Windows.Forms.DialogResult

Imports System.Drawing
Imports System.Math
Imports System.Convert

Imports MyList = System.Collections.ArrayList

Imports Mod_StatikM13_Berechnung
Imports MyControls

Partial Public Class frm_Modul13
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Untyped ArrayLists hold items as Object, so readers must cast each element back to its
    ''' control type.
    ''' </summary>
    Dim ColOfPanels As ArrayList = New ArrayList
    Dim ColOfPanelButtons As ArrayList = New ArrayList
    ''' <summary>
    ''' Both radio button references start as Nothing and stay so until code assigns them.
    ''' </summary>
    Dim OldButton As RadioButton
    Dim CheckedButton As RadioButton

    Dim NachweisM13 As StatikM13
    Dim ColOfMyControlInM13 As ArrayList = New ArrayList

    Dim NameOfCurTBox As String
    Dim CurPanelNr As Integer
    Dim CalculationDone As Boolean = False                      'wird auf True gesetzt wenn die Berechnung stattgefunden hat

    Dim SoluBMP As Bitmap
    Dim PrintArea As Graphics
    Dim CurSysBMP As System.Drawing.Image

    ''' <summary>
    ''' Stays Nothing unless a component is added to it, which is why Dispose checks it before use.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' InitializeComponent must run first, because every WithEvents control field is Nothing until
    ''' it is assigned.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Managed components are released only on an explicit Dispose, not when called from
        ' finalization.
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        ' The base call runs in both cases, so the form's own resources are always released.
        MyBase.Dispose(disposing)
    End Sub
    ''' <summary>
    ''' With WithEvents, any Handles clause attaches to whatever instance is assigned, and moves to
    ''' a new instance if the field is reassigned.
    ''' </summary>
    Friend WithEvents PicSystemImage As System.Windows.Forms.PictureBox
    Friend WithEvents MainPanelM13 As System.Windows.Forms.Panel
    Friend WithEvents P01 As System.Windows.Forms.Panel
    Friend WithEvents grp12 As System.Windows.Forms.GroupBox
    Friend WithEvents txt_hT2 As MyControls.MyTextBox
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
    Friend WithEvents grp11 As System.Windows.Forms.GroupBox
    Friend WithEvents txt_hT1 As MyControls.MyTextBox
    Friend WithEvents lab_t12index As System.Windows.Forms.Label
    Friend WithEvents lab_t12unit As System.Windows.Forms.Label
End Class
