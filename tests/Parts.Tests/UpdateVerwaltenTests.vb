Imports System.IO
Imports System.Net
Imports UpdateVerwalten

' The update check of 002 against the update server stand-in, reached through the default proxy.
Public Class UpdateVerwaltenTests
    Implements IDisposable

    Private ReadOnly Ordner As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
    Private ReadOnly Server As UpdateServer

    Public Sub New()
        Directory.CreateDirectory(Ordner)
        Server = New UpdateServer(Ordner, 0)
        WebRequest.DefaultWebProxy = New WebProxy("http://127.0.0.1:" & Server.Port)
    End Sub

    ' Mono keeps a service point for each host asked through the proxy, and timers of its requests, for the
    ' idle time after the last request (100 s); a timer still pending when the runner unloads the test domain
    ' can keep the runner from ending. So the service points of both hosts the update code asks end at once,
    ' and the test waits until the manager has let them go.
    Public Sub Dispose() Implements IDisposable.Dispose
        Server.Beenden()
        For Each Ziel As Uri In {New Uri("http://updates.example/"), New Uri("http://www.w3.org/")}
            Dim Sp As ServicePoint = ServicePointManager.FindServicePoint(Ziel, WebRequest.DefaultWebProxy)
            Sp.MaxIdleTime = 1
            Do While ServicePointManager.FindServicePoint(Ziel, WebRequest.DefaultWebProxy) Is Sp
                Threading.Thread.Sleep(1)
            Loop
        Next
        Directory.Delete(Ordner, True)
    End Sub

    ' The server's version file (firm, version, build address), the build and its MD5 file.
    Private Sub ServerDateien(ByVal Version As String, ByVal Md5 As String)
        File.WriteAllText(Path.Combine(Ordner, "updateMELLENIA.dat"), "MELLENIA" & vbCrLf & Version & vbCrLf & "http://updates.example/downloads/Update.dat" & vbCrLf)
        File.WriteAllText(Path.Combine(Ordner, "Update.dat"), "build")
        File.WriteAllText(Path.Combine(Ordner, "Update_md5_hash.dat"), Md5)
    End Sub

    ' The update object as VerwalteUpdate sets it up for version 1.00.00.
    Private Function Verwalter() As ProgrammUpdateVerwalten
        Dim Upd As New ProgrammUpdateVerwalten(Path.Combine(Ordner, "ver_id_upchkMELLENIA.xml"), New Version("1.00.00"), "MELLENIA")
        Upd.VersionsUrl = "http://updates.example/downloads/updateMELLENIA.dat"
        Upd.Remote = True
        Upd.get_UpdateVersion()
        Upd.schreibAktuelleVersionInXml()
        Upd.MyPath = Ordner & Path.DirectorySeparatorChar
        Return Upd
    End Function

    <Fact>
    Public Sub NeuereVersionWirdGefunden()
        ServerDateien("V1.02.00", "")
        Dim Upd As ProgrammUpdateVerwalten = Verwalter()
        Assert.Equal(New Version("1.02.00"), Upd.VersionFromUpdate)
        Assert.Equal(ProgrammUpdateVerwalten.SearchResult.Yes, Upd.SearchUpdate())
    End Sub

    <Fact>
    Public Sub GleicheVersionIstKeinUpdate()
        ServerDateien("V1.00.00", "")
        Assert.Equal(ProgrammUpdateVerwalten.SearchResult.No, Verwalter().SearchUpdate())
    End Sub

    <Fact>
    Public Sub OhneServerKannNichtGesuchtWerden()
        Server.Beenden()
        Assert.Equal(ProgrammUpdateVerwalten.SearchResult.Err, Verwalter().SearchUpdate())
    End Sub

    ' The download is checked against the server's MD5 file; with no newer version left, a complete file
    ' counts as a successful download.
    <Fact>
    Public Sub DownloadWirdMitMd5Geprueft()
        ServerDateien("V1.00.00", "b0da275520918e23dd615e2a747528f1")
        Dim Upd As ProgrammUpdateVerwalten = Verwalter()
        Upd.StarteDownload(Upd.VersionsUrl)
        Assert.Equal("build", File.ReadAllText(Upd.TempFile))
        File.Delete(Upd.TempFile)
        Assert.True(Upd.DownloadErfolgreich)

        File.WriteAllText(Path.Combine(Ordner, "Update_md5_hash.dat"), "00000000000000000000000000000000")
        Upd = Verwalter()
        Upd.StarteDownload(Upd.VersionsUrl)
        File.Delete(Upd.TempFile)
        Assert.False(Upd.DownloadErfolgreich)
    End Sub

    ' A complete download of a newer version, installed with Yes (message 1026): where the installer
    ' (UpdateService.exe) cannot be started, the update stays offered and the version file keeps the
    ' running version.
    <Fact>
    Public Sub UpdateBleibtOffenWennDerInstallerNichtStartet()
        ServerDateien("V1.02.00", "b0da275520918e23dd615e2a747528f1")
        Dim Upd As ProgrammUpdateVerwalten = Verwalter()
        Upd.Dial.DBCon = New OleDb.OleDbConnection("Data Source=" & Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "struc_db.pbdb") & ";")
        Upd.Dial.LandesKennungInput = "D"
        Dim Ja As EventHandler = Sub(s, e)
                                     For Each F As Form In Application.OpenForms.Cast(Of Form)().ToList()
                                         If F.Modal Then F.DialogResult = DialogResult.Yes
                                     Next
                                 End Sub
        AddHandler Application.Idle, Ja
        Try
            Upd.StarteDownload(Upd.VersionsUrl)
        Finally
            RemoveHandler Application.Idle, Ja
        End Try
        File.Delete(Upd.TempFile)

        Assert.Equal(ProgrammUpdateVerwalten.SearchResult.Yes, Upd.SearchUpdate())
        Assert.Contains("<VERSION>V1.0.0</VERSION>", File.ReadAllText(Path.Combine(Ordner, "ver_id_upchkMELLENIA.xml")))
    End Sub
End Class
