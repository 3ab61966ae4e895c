Imports System.IO
Imports System.Net

''' <summary>
''' Downloads one file over HTTP (through the default proxy) into a local file and then raises
''' DownloadFertig.
''' </summary>
Public Class MyHttpDownloader
    Private _Url As String
    Private _Datei As String

    Public Event DownloadFertig(ByVal Sender As Object)

    Public Sub New(ByVal Url As String, ByVal Datei As String)
        _Url = Url
        _Datei = Datei
    End Sub

    Public Sub Download()
        Dim wRequest As WebRequest = WebRequest.Create(_Url)
        wRequest.Method = "GET"
        Using wResponse As WebResponse = wRequest.GetResponse(), Quelle As Stream = wResponse.GetResponseStream(), Ziel As New FileStream(_Datei, FileMode.Create)
            Quelle.CopyTo(Ziel)
        End Using
        RaiseEvent DownloadFertig(Me)
    End Sub
End Class
