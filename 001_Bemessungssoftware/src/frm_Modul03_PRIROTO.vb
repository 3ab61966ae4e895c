Option Strict Off
Option Explicit On 

Imports System.Windows.Forms.ControlStyles
Imports MyControls.MyTextBox

Partial Public Class frm_Modul03_PRIROTO
    Inherits System.Windows.Forms.Form


#Region "Variablendefinitionen"

#Region "  GUI-Interne Klassen"

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' With WithEvents fields, any Handles clause in this class is attached to whatever control the
    ''' field currently holds. Assigning another control to one of these fields moves its handlers
    ''' to the new control and detaches them from the old one.
    ''' </summary>
    Friend WithEvents MainPanelM03 As System.Windows.Forms.Panel

    'All the ControlList-Definitions for the textbox-control

#End Region

#Region "  Load and Define Variables with Objects"
    ''' <summary>
    ''' An ArrayList stores items as Object. Under Option Strict Off, items are converted implicitly
    ''' when read as Panel or RadioButton, so an item of the wrong type fails with
    ''' InvalidCastException only at run time.
    ''' </summary>
    Private ColOfPanels As New ArrayList
    Private ColOfPanelButtons As New ArrayList
    ''' <summary>
    ''' Both buttons are Nothing until a button has been checked, so code that reads them before
    ''' then has to allow for Nothing.
    ''' </summary>
    Private OldButton As RadioButton
    Private CheckedButton As RadioButton

    ''' <summary>
    ''' This is only declared here and stays Nothing until an instance is assigned to it.
    ''' </summary>
    Private NachweisM03 As Mod_StatikM03_Berechnung.Statik_M03

    'Wird verwendet um TextBoxen mit Texten zu füllen
    'Weiterhin wird hier die aktuelle (in Arbeit befindliche) Textbox gespeichert
    Private ColOfMyControlInM03 As New ArrayList
    ''' <summary>
    ''' This is Nothing until a textbox has been recorded as the current one.
    ''' </summary>
    Private NameOfCurTBox As String

    ''' <summary>
    ''' This starts at 0, which is its value before any panel number is assigned.
    ''' </summary>
    Private CurPanelNr As Int32

    'Diese Variable wird als indikator gesetzt, daß eine Berechnung von Allgemeinen Positionen
    'bereits abgeschlossen wurde
    Private CalculationDone As Boolean = False

    ''' <summary>
    ''' Bitmap and Graphics hold GDI resources that are released only by Dispose, not promptly by
    ''' the garbage collector. When a new instance replaces one of these, the old instance should be
    ''' disposed. A Graphics drawing on a bitmap must be disposed before that bitmap.
    ''' </summary>
    Private SoluBMP As System.Drawing.Bitmap
    Private PrintArea As Graphics
    Private CurSysBMP As Image

    Private Text_DefVM As String

    ''' <summary>
    ''' This refers to a node that Tree_VM still owns. If the node is removed from the tree, this
    ''' field still points to the detached node until it is reassigned.
    ''' </summary>
    Private SelectedTreeNode As TreeNode

#End Region

#End Region

    ''' <summary>
    ''' InitializeComponent creates every control and assigns it to its WithEvents field. Until this
    ''' call returns, those fields are Nothing, so any setup that touches controls must come after
    ''' it.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' A False value for disposing means the call comes from the finalizer, where other managed
    ''' objects may already be collected. For that reason, components is disposed only when Dispose
    ''' is called explicitly.
    ''' </summary>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            ' components stays Nothing when the designer created no components that need disposal.
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        ' The base form is always disposed, whatever the value of disposing, so that it releases
        ' its window handle and child controls.
        MyBase.Dispose(disposing)
    End Sub

#Region "Get/Set of Properties"
#End Region

End Class
