' File-path helpers built on FileInfo: whether a file exists, and the directory part of a path.
Option Strict On
Option Explicit On

Imports System.IO
Imports MyMsgBox.AllgemeineDefinitionen


Module Mod_DateiHandling

    Public Function check_IfFileExists(ByVal FilePath As String) As Boolean
        Return New FileInfo(FilePath).Exists
    End Function

    Public Function get_FileDirectoryByVal(ByVal FilePath As String) As String
        Return New FileInfo(FilePath).DirectoryName
    End Function
End Module
