Option Strict On
Option Explicit On

Imports System.IO
Imports MyMsgBox.AllgemeineDefinitionen


Module Mod_DateiHandling

    ''' <summary>
    ''' This is false both for a missing file and for a path that names a directory.
    ''' </summary>
    Public Function check_IfFileExists(ByVal FilePath As String) As Boolean
        Dim FinoProject As FileInfo = CType(New FileInfo(FilePath), FileInfo)
        Return FinoProject.Exists
    End Function

    Public Function get_FileDirectoryByVal(ByVal FilePath As String) As String
        Dim myFile As FileInfo
        myFile = CType(New FileInfo(FilePath), FileInfo)
        ' The file itself does not have to exist to get its directory part.
        Return myFile.DirectoryName
    End Function
End Module
