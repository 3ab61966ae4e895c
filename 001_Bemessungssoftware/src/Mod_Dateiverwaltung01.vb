' Runs the program's save and open dialogs, configured from the database. For a given dialog
' index, each dialog function reads the caption and extension, then the file-type label. Both come
' from TabName_StandardDialog joined with Tab_Language in the input language. Each returns whether
' the user confirmed. The chosen file name stays on the frmMainMDI dialog for the caller to read.
' NeueProjektDatenbankAnlegen creates a project database by copying a source file and then
' initialising the copy.
Option Strict On
Option Explicit On

#Region "Imports"
Imports System.Data
Imports LoadConfig
Imports MyMsgBox.AllgemeineDefinitionen
#End Region

Module Mod_Dateiverwaltung01

#Region "Projekt definieren"
    Public Function ProjektDefinieren(ByVal StandardDialog As String) As Boolean
    End Function
#End Region

#Region "Dialog zur Eingabe eines neuen Datensatzes"
    Public Function DialogDateiNeuOK(ByVal StandardDialog As String) As Boolean
        Dim Filter As String
        Dim CurCaption As String
        Dim CurExtension As String
        Dim CurDat As New DataTable
        Dim SQL As String
        Dim CurRow As System.Data.DataRow

        ' This first join, via TextIndexTitel, yields the dialog caption and the file extension.
        SQL = "SELECT " & TabName_StandardDialog & ".DialogIndex, Tab_Language." & Sprache.LandesKennungInput & ", " & TabName_StandardDialog & ".Extension" & _
        " FROM " & TabName_StandardDialog & " INNER JOIN Tab_Language ON " & _
        TabName_StandardDialog & ".TextIndexTitel = Tab_Language.TextIndex" & _
        " WHERE DialogIndex='" & Replace(StandardDialog, "'", "''") & "';"
        CurDat = DBCommands.getDataTableFromDB(SQL, DBCom.ConProgrDB)
        ' The dialog index must exist, because Rows(0) throws on an empty result.
        CurRow = CurDat.Rows(0)
        CurCaption = CType(CurRow.Item(Sprache.LandesKennungInput), String)
        CurExtension = CType(CurRow.Item("Extension"), String)

        ' This second join, via TextIndexDateiTyp, yields the localized file-type label used in
        ' the filter.
        SQL = "SELECT " & TabName_StandardDialog & ".DialogIndex, Tab_Language." & Sprache.LandesKennungInput & _
        " FROM " & TabName_StandardDialog & " INNER JOIN Tab_Language ON " & _
        TabName_StandardDialog & ".TextIndexDateiTyp = Tab_Language.TextIndex" & _
        " WHERE DialogIndex='" & Replace(StandardDialog, "'", "''") & "';"
        CurDat = DBCommands.getDataTableFromDB(SQL, DBCom.ConProgrDB)
        CurRow = CurDat.Rows(0)
        Filter = CType(CurDat.Rows(0).Item(Sprache.LandesKennungInput), String)


#Region "Laden der Datei"
        With frmMainMDI.SaveFileDialog
            ' The user is asked before overwriting, and a nonexistent file or folder is accepted,
            ' as saving a new file needs.
            .OverwritePrompt = True
            .CheckFileExists = False
            .CheckPathExists = False
            .CreatePrompt = False
            .AddExtension = True
            .DefaultExt = CurExtension
            ' Builds a single filter entry of the form "label|*.ext".
            .Filter = Filter & "|*." & CurExtension
            .Title = CurCaption

            If .ShowDialog = Windows.Forms.DialogResult.OK Then
                ' The callers take the project folder from the current directory, which the Windows
                ' dialog moves to the chosen folder and Mono's does not.
                Environment.CurrentDirectory = System.IO.Path.GetDirectoryName(.FileName)
                Return True
            Else
                Return False
            End If

        End With
#End Region
    End Function
#End Region

#Region "Erzeugen einer Projektdatei"
    Public Sub NeueProjektDatenbankAnlegen(ByVal SourceFile As String, ByVal NewFile As String)

        ' Passing True replaces any existing file at NewFile before the copy is initialised.
        System.IO.File.Copy(SourceFile, NewFile, True)
        DBCom.ProjektDatenbankenInitialisieren(NewFile)
    End Sub
#End Region

#Region "Dialog zum Öffnen einer Datei"
    Public Function DialogDateiOpenOK(ByVal StandardDialog As String) As Boolean
        Dim Filter As String
        Dim CurCaption As String
        Dim CurExtension As String
        Dim CurDat As New DataTable
        Dim SQL As String
        Dim CurRow As System.Data.DataRow
        Dim DR As Windows.Forms.DialogResult

        ' Uses the same two lookups as the save dialog: caption and extension first, then the
        ' file-type label.
        SQL = "SELECT " & TabName_StandardDialog & ".DialogIndex, Tab_Language." & Sprache.LandesKennungInput & ", " & TabName_StandardDialog & ".Extension" & _
        " FROM " & TabName_StandardDialog & " INNER JOIN Tab_Language ON " & _
        TabName_StandardDialog & ".TextIndexTitel = Tab_Language.TextIndex" & _
        " WHERE DialogIndex='" & Replace(StandardDialog, "'", "''") & "';"
        CurDat = DBCommands.getDataTableFromDB(SQL, DBCom.ConProgrDB)
        CurRow = CurDat.Rows(0)
        CurCaption = CType(CurRow.Item(Sprache.LandesKennungInput), String)
        CurExtension = CType(CurRow.Item("Extension"), String)

        SQL = "SELECT " & TabName_StandardDialog & ".DialogIndex, Tab_Language." & Sprache.LandesKennungInput & _
        " FROM " & TabName_StandardDialog & " INNER JOIN Tab_Language ON " & _
        TabName_StandardDialog & ".TextIndexDateiTyp = Tab_Language.TextIndex" & _
        " WHERE DialogIndex='" & Replace(StandardDialog, "'", "''") & "';"
        CurDat = DBCommands.getDataTableFromDB(SQL, DBCom.ConProgrDB)
        CurRow = CurDat.Rows(0)
        Filter = CType(CurDat.Rows(0).Item(Sprache.LandesKennungInput), String)


#Region "Laden der Datei"
        With frmMainMDI.OpenFileDialog
            ' Unlike the save dialog, the chosen file and its folder must already exist.
            .CheckFileExists = True
            .CheckPathExists = True

            .AddExtension = True
            .DefaultExt = CurExtension
            .Filter = Filter & "|*." & CurExtension
            .Title = CurCaption
            DR = frmMainMDI.OpenFileDialog.ShowDialog

            ' On OK the selected path is on frmMainMDI.OpenFileDialog; this function does not
            ' change the current directory.
            If DR = Windows.Forms.DialogResult.OK Then
                Return True
            Else
                Return False
            End If
        End With
#End Region
    End Function
#End Region

End Module
