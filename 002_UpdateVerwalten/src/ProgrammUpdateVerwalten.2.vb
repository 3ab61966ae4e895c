Partial Public Class ProgrammUpdateVerwalten
    ''' <summary>
    ''' Downloads the build whose address stands in line 3 of the version file Url (line 1 the firm, line 2
    ''' the version): into the file the user picks (SaveAsDialog) or into a new temporary file. A finished
    ''' download goes on to DownloadErfolgreichBeendet, which checks it against the MD5 file and asks to
    ''' install (message 1026, then DownloadIsComplete). A cancelled save dialog sets SaveAbgebrochen; a
    ''' failed download throws to the caller.
    ''' </summary>
    Public Sub StarteDownload(ByVal Url As String)
        BuildURL = ReadInternetFile(Url, 3)

        If SaveAsDialog Then
            InitialiseSFD()
            If _SFD.ShowDialog() <> DialogResult.OK Then
                SaveAbgebrochen = True
                Exit Sub
            End If
            TempFile = _SFD.FileName
        Else
            TempFile = GetRandomTempFile()
        End If

        _Downloader = New MyHttpDownloader(BuildURL, TempFile)
        AddHandler _Downloader.DownloadFertig, AddressOf DownloadErfolgreichBeendet
        _Downloader.Download()
    End Sub
End Class
