Imports System.Threading
Imports Bemessungssoftware

' The program start. Sub MAIN runs in an application domain of its own (its forms and globals stay
' apart from the other tests), on its own UI thread, against the databases the build made beside the exe.
' Once its message loop idles (the start-up project dialog is up) the open windows are read and the loop
' is left, or the dialog's "Programm beenden" is pressed.
Public Class ProgrammStartTests

    Private Shared Function Starten(Beenden As Boolean) As ProgrammStart
        Dim Domain = AppDomain.CreateDomain("ProgrammStart", Nothing, AppDomain.CurrentDomain.SetupInformation)
        Dim Start = CType(Domain.CreateInstanceAndUnwrap(GetType(ProgrammStart).Assembly.FullName, GetType(ProgrammStart).FullName), ProgrammStart)
        Start.Ausfuehren(Beenden)
        Return Start
    End Function

    <Fact>
    Public Sub StartZeigtModulbaumUndProjektdialog()
        Dim Start = Starten(False)

        Assert.Null(Start.Fehler)
        Assert.True(Start.DialogOffen)
        Assert.Equal({"Dach", "Verbindungen", "Verstärkungen", "Statik"}, Start.Gruppen)
        Assert.Equal({"Modul01", "Modul03", "Modul06", "Modul07", "Modul08", "Modul10", "Modul12", "Modul13", "Modul14", "eks001"}, Start.ModulIndizes)
    End Sub

    ' "Programm beenden" (Application.Exit) closes every window and MAIN comes back: the program ends.
    <Fact>
    Public Sub ProgrammBeendenImProjektdialogBeendetDasProgramm()
        Dim Start = Starten(True)

        Assert.Null(Start.Fehler)
        Assert.True(Start.DialogOffen)
        Assert.Equal(0, Start.OffeneFenster)
    End Sub

End Class

Public Class ProgrammStart
    Inherits MarshalByRefObject

    Public Gruppen As New List(Of String)
    Public ModulIndizes As New List(Of String)
    Public DialogOffen As Boolean
    Public OffeneFenster As Integer
    Public Fehler As String

    Public Sub Ausfuehren(Beenden As Boolean)
        Dim Gelesen As Boolean
        Dim UiThread As New Thread(
            Sub()
                AddHandler Application.Idle,
                    Sub(s, e)
                        If Not Gelesen Then
                            Gelesen = True
                            Dim Struktur = Application.OpenForms.OfType(Of frm_Structure)().Single()
                            Dim Baum = CType(Struktur.Controls.Find("tree_Module", True)(0), TreeView)
                            For Each Gruppe As TreeNode In Baum.Nodes
                                Gruppen.Add(Gruppe.Text)
                                For Each Modul As TreeNode In Gruppe.Nodes
                                    ModulIndizes.Add(CStr(Modul.Tag))
                                Next
                            Next
                            DialogOffen = Application.OpenForms.OfType(Of frm_ProjektVerwaltung01)().Any(Function(f) f.Visible)
                            If Beenden Then Application.OpenForms.OfType(Of frm_ProjektVerwaltung01)().Single().btn_ProjektEnde.PerformClick()
                        End If
                        If Not Beenden Then Application.ExitThread()
                    End Sub
                Try
                    GetType(frm_MainMDI).Assembly.EntryPoint.Invoke(Nothing, Nothing)
                    OffeneFenster = Application.OpenForms.Count
                Catch ex As Exception
                    Fehler = ex.ToString()
                End Try
            End Sub)
        UiThread.SetApartmentState(ApartmentState.STA)
        ' A MAIN that does not come back must not keep the test run from ending.
        UiThread.IsBackground = True
        UiThread.Start()
        If Not UiThread.Join(TimeSpan.FromMinutes(2)) Then Fehler = "MAIN did not come back"
    End Sub

End Class
