' Windows Forms window declaring a main panel, two panels P01 and P02, group boxes holding
' option-button pairs and labels, and private state for a calculation and its drawn output. The
' constructor builds the controls through InitializeComponent. Dispose frees the designer's
' component container and then the base form.
Partial Public Class frm_Modul14
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Untyped ArrayLists, so every item comes back as Object and needs a cast when read.
    ''' </summary>
    Private ColOfPanels As New ArrayList
    Private ColOfPanelButtons As New ArrayList
    ''' <summary>
    ''' Both RadioButton references start as Nothing until code assigns them.
    ''' </summary>
    Private OldButton As RadioButton
    Private CheckedButton As RadioButton
    Private NachweisM14 As Mod_StatikM14_Berechnung.StatikM14
    Private ColOfMyControlInM14 As New ArrayList
    Private NameOfCurTBox As String
    Private CurPanelNr As Integer
    ''' <summary>
    ''' Starts False, so any check sees no finished calculation until code sets it.
    ''' </summary>
    Private CalculationDone As Boolean = False
    Private SoluBMP As Bitmap
    Private PrintArea As Graphics
    Private CurSysBMP As Image

    'Windows Form-Designer wird für die Designeruntertützung benötigt
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses bind directly to these controls' events.
    ''' </summary>
    Friend WithEvents MainPanelM14 As System.Windows.Forms.Panel
    Friend WithEvents P02 As System.Windows.Forms.Panel
    Friend WithEvents grp23 As System.Windows.Forms.GroupBox
    Friend WithEvents opt23B As System.Windows.Forms.RadioButton
    Friend WithEvents opt23A As System.Windows.Forms.RadioButton
    Friend WithEvents grp22 As System.Windows.Forms.GroupBox
    Friend WithEvents opt22B As System.Windows.Forms.RadioButton
    Friend WithEvents opt22A As System.Windows.Forms.RadioButton
    Friend WithEvents grp21 As System.Windows.Forms.GroupBox
    Friend WithEvents opt21B As System.Windows.Forms.RadioButton
    Friend WithEvents opt21A As System.Windows.Forms.RadioButton
    Friend WithEvents P01 As System.Windows.Forms.Panel
    Friend WithEvents grp12 As System.Windows.Forms.GroupBox
    Friend WithEvents lab_t14index As System.Windows.Forms.Label
    Friend WithEvents lab_t14unit As System.Windows.Forms.Label
    Friend WithEvents lab_t14symbol As System.Windows.Forms.Label
    Friend WithEvents lab_t14head As System.Windows.Forms.Label
    Friend WithEvents lab_t13index As System.Windows.Forms.Label
    Friend WithEvents lab_t13unit As System.Windows.Forms.Label
    Friend WithEvents lab_t13symbol As System.Windows.Forms.Label
    Friend WithEvents lab_t13head As System.Windows.Forms.Label
    Friend WithEvents grp11 As System.Windows.Forms.GroupBox
    Friend WithEvents lab_t12index As System.Windows.Forms.Label
    Friend WithEvents lab_t12unit As System.Windows.Forms.Label
    Friend WithEvents lab_t12symbol As System.Windows.Forms.Label
    Friend WithEvents lab_t12head As System.Windows.Forms.Label
    Friend WithEvents lab_t11index As System.Windows.Forms.Label

    Public Sub New()
        InitializeComponent()
    End Sub

    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' components stays Nothing if no designer component needed a container, so the check
        ' avoids a null reference.
        If disposing AndAlso Not components Is Nothing Then
            components.Dispose()
        End If
        ' Runs whether or not disposing is True, so the Form's own resources are released on both
        ' paths.
        MyBase.Dispose(disposing)
    End Sub
End Class
