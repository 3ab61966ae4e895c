Imports System.Threading
Imports Bemessungssoftware

' Job 1: the program start. Sub MAIN runs on its own UI thread against the databases the build made
' beside the exe; once its message loop idles (the start-up project dialog is up) the open windows
' are read and the loop is left.
Public Class ProgrammStartTests

    <Fact>
    Public Sub StartZeigtModulbaumUndProjektdialog()
        Dim ModulIndizes As New List(Of String)
        Dim Gruppen As New List(Of String)
        Dim DialogOffen As Boolean
        Dim Fehler As Exception = Nothing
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
                        End If
                        Application.ExitThread()
                    End Sub
                Try
                    GetType(frm_MainMDI).Assembly.EntryPoint.Invoke(Nothing, Nothing)
                Catch ex As Exception
                    Fehler = ex
                End Try
            End Sub)
        UiThread.SetApartmentState(ApartmentState.STA)
        UiThread.Start()
        Assert.True(UiThread.Join(TimeSpan.FromMinutes(2)), "MAIN did not come back")

        Assert.Null(Fehler)
        Assert.True(DialogOffen)
        Assert.Equal({"Dach", "Verbindungen", "Verstärkungen", "Statik"}, Gruppen)
        Assert.Equal({"Modul01", "Modul03", "Modul06", "Modul07", "Modul08", "Modul10", "Modul12", "Modul13", "Modul14", "eks001"}, ModulIndizes)
    End Sub

End Class
