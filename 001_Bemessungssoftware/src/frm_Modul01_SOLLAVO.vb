' Declares part of a Windows Forms form that keeps state for panels and their buttons, a StatikM01
' calculation object, a completion flag and image and graphics objects. The constructor runs
' designer setup, and Dispose releases the components container before the base form.
Imports System
Imports Microsoft.VisualBasic
Imports System.Data.SqlClient


#Region " variable und const"

#End Region


Partial Public Class frm_Modul01_SOLLAVO
    Inherits System.Windows.Forms.Form

    Private ColOfPanels As New ArrayList()
    Private ColOfPanelButtons As New ArrayList()

    Private NachweisM01 As Mod_StatikM01_Berechnung.StatikM01
    Private ColOfMyControlInM01 As New ArrayList()
    Private NameOfCurTBox As String
    Private CurPanelNr As Integer
    Private CalculationDone As Boolean = False

    Private SoluBMP As Bitmap
    Private PrintArea As Graphics
    Private CurSysBMP As Image
    Private PicBereiche As Image
    ''' <summary>
    ''' The 3 is the upper bound, not the length, so the array holds four strings at indices 0
    ''' through 3.
    ''' </summary>
    Private ListeStandortSituation(3) As String

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        ' Base disposal runs whether disposing is True or False, and only after the components
        ' container has been released.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents P01 As System.Windows.Forms.Panel
    Friend WithEvents btn_P01 As System.Windows.Forms.Button
#End Region

End Class
