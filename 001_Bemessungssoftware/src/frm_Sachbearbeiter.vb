' Lets the user edit three text values (name, phone, fax) held in the shared CurSachbearbeiter
' object and stores them in a file. On load, the form fills its text boxes from CurSachbearbeiter
' and routes the enter, change and leave events of each MyTextBox to shared helper routines. OK
' writes the values to the file, copies them back into CurSachbearbeiter and closes the form.
Imports System.IO
Imports MyControls
Public Class frm_Sachbearbeiter

    Public Sub New()
        MyBase.New()

        'Dieser Aufruf ist für den Windows Form-Designer erforderlich.
        InitializeComponent()

        'Hinzufügen von Initialisierungen nach dem InitializeComponent()-Aufruf

    End Sub

    Private Sub btn_OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_OK.Click

        ' Passing False overwrites any earlier contents, so the file ends up holding just these
        ' three lines, in this order.
        Dim sw As New StreamWriter(MyPath & "sb__01.pbd", False)

        sw.WriteLine(txt_Name.Text)
        sw.WriteLine(txt_Tel.Text)
        sw.WriteLine(txt_Fax.Text)

        sw.Close()

        CurSachbearbeiter.Name = txt_Name.Text
        CurSachbearbeiter.Tel = txt_Tel.Text
        CurSachbearbeiter.Fax = txt_Fax.Text

        Me.Close()
    End Sub

    Private Sub frm_Sachbearbeiter_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim obj1 As Control

        ' Only direct children of the form are scanned, so a MyTextBox placed inside a container
        ' gets none of these handlers.
        For Each obj1 In Me.Controls
            If TypeOf (obj1) Is MyTextBox Then
                Dim obj2 As MyTextBox = obj1
                AddHandler obj2.Enter, AddressOf TBoxD06TextEnter
                AddHandler obj2.TextChanged, AddressOf TBoxD06TextChanged
                AddHandler obj2.Leave, AddressOf TBoxD06Leave
            End If
        Next

        Top = Me.Top
        Left = Me.Left

		txt_Name.Text = CurSachbearbeiter.Name
		txt_Tel.Text = CurSachbearbeiter.Tel
		txt_Fax.Text = CurSachbearbeiter.Fax
    End Sub

    Private Sub TBoxD06TextEnter(ByVal sender As Object, ByVal e As System.EventArgs)
        ' The cast holds because these handlers are attached only to MyTextBox controls in the
        ' Load routine.
        Dim CurBox As MyTextBox = sender
        TextBoxesEnter(CurBox)
    End Sub

    Private Sub TBoxD06TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim CurBox As MyTextBox = sender
        TextBoxesChange(CurBox)
    End Sub

    Private Sub TBoxD06Leave(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim CurBox As MyTextBox = sender
        TextBoxesLeave(CurBox)
    End Sub
End Class
