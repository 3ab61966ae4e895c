Imports System.IO
Imports Bemessungssoftware
Imports MyDBCom

' The project commands as the menu and the start-up dialog run them (ProjektNeu, ProjektOeffnen,
' SavePosition, the "last project" flag read at the next start), on copies of the program's databases with
' the project files beside them in a folder of their own. The modal windows (file dialogs, Dialog03,
' message boxes) are answered as a user would.
Friend Module ProjektUmgebung
    ' The main windows as Sub MAIN opens them, with no project open; Ordner (the test's databases) is handed on.
    Function HauptfensterLaden(Ordner As String) As String
        CurProject = Nothing : CurCalModul = Nothing : CurPosition.CurPosProperties = Nothing
        ' The windows Sub MAIN finds: new ones where a test before ended the program (Application.Exit
        ' disposes them) or made them on another thread. The main window is made first, as at the start.
        If {frmMainMDI, frmSTRUCTURE, frmPosVerwaltung}.Any(Function(f) f Is Nothing OrElse f.IsDisposed OrElse f.InvokeRequired) Then
            frmSTRUCTURE = Nothing : frmPosVerwaltung = Nothing
            frmMainMDI = New frm_MainMDI : frmSTRUCTURE = New frm_Structure : frmPosVerwaltung = New frm_PositionVerwaltung
        End If
        ' As the main window's Load: the module tree and the position manager with its tables.
        frmSTRUCTURE.Show() : get_ModulStructureIntoProductTree()
        get_ModulProperties("PosVer01") : SteuerelementeInitialisieren() : frmPosVerwaltung.Show()
        CurModul = Nothing
        Return Ordner
    End Function

    Sub Meldung(Antwort As DialogResult)
        ' A message box already answered is left to the next answer in a row.
        ProgrammUmgebung.Beantworte(Function(f) f.GetType().Name = "MessageBoxForm" AndAlso f.DialogResult = DialogResult.None, Sub(f) f.DialogResult = Antwort)
    End Sub

    ' The file dialog gets the file typed in and its Save/Open button pressed.
    Sub Dateiwahl(Dialog As FileDialog, Datei As String)
        Dialog.FileName = Datei
        ProgrammUmgebung.Beantworte(Function(f) f.GetType().Name = "DialogForm", Sub(f) CType(f.AcceptButton, Button).PerformClick())
    End Sub

    Function NeuesProjekt(Datei As String) As Boolean
        Dateiwahl(frmMainMDI.SaveFileDialog, Datei)
        Return ProjektNeu()
    End Function

    Function ProjektOeffnenAus(Datei As String) As Boolean
        Dateiwahl(frmMainMDI.OpenFileDialog, Datei)
        Return ProjektOeffnen()
    End Function

    ' New position: the module is chosen in the tree, name and description in Dialog03.
    Sub NeuePosition(Name As String, ModulIndex As String)
        frmSTRUCTURE.tree_Module.SelectedNode = get_NodeFromTreeView(frmSTRUCTURE.tree_Module, ModulIndex)
        ProgrammUmgebung.Beantworte(Function(f) TypeOf f Is frm_Dialog03,
                   Sub(f)
                       Dim D As frm_Dialog03 = CType(f, frm_Dialog03)
                       D.txt_PositionBezeichnung.Text = Name
                       D.txt_PositionBeschreibung.Text = "Auflager " & Name
                       D.btn_OK.PerformClick()
                   End Sub)
        PositionNeu()
    End Sub

    Function Tabelle(SQL As String) As DataTable
        Return DBCommands.getDataTableFromDB(SQL, DBCom.ConProjectDB)
    End Function

    Function Eingabe(Name As String) As MyControls.MyTextBox
        Return CType(CurCalModul.CurForm.Controls.Find(Name, True)(0), MyControls.MyTextBox)
    End Function
End Module

Public Class ProjekteTests
    Inherits ProgrammUmgebung
    Private ReadOnly Ordner As String = HauptfensterLaden(DatenbankenKopieren())

    <Fact>
    Public Sub NeuesProjektIstDieVorlageMitSeinemNamen()
        Assert.True(NeuesProjekt(Ordner & "/Haus.pbdb"))

        Dim Tabellen As String = "SELECT name FROM sqlite_master WHERE type='table' ORDER BY name"
        Assert.Equal(DBCommands.getDataTableFromDB(Tabellen, DBCom.ConTemplate_DB).Rows.Cast(Of DataRow)().Select(Function(r) r(0)),
                     Tabelle(Tabellen).Rows.Cast(Of DataRow)().Select(Function(r) r(0)))
        Dim Eigenschaft = Function(Name As String) Tabelle("SELECT Wert FROM Tab_ProjektEigenschaften WHERE ProjektEigenschaft='" & Name & "'").Rows(0)(0)
        Assert.Equal("Haus", Eigenschaft("ProjektName"))
        Assert.Equal(Today.ToString("dd-MM-yyyy"), Eigenschaft("ErstellungsDatum"))
        Assert.Equal(CurrentTemplateVersion, ProjectTemplateVersion)
        Assert.Equal(PROGRAMM_NAME & " - Haus.pbdb [---]", frmMainMDI.Text)
    End Sub

    ' Save (menu 0103 with a named project) writes the open position; opening the project again brings it back.
    <Fact>
    Public Sub GespeichertePositionKommtMitDemProjektZurueck()
        NeuesProjekt(Ordner & "/Halle.pbdb")
        NeuePosition("Pos 1", "Modul08")
        Eingabe("txt_h").Text = "52.5"
        SavePosition(CurPosition)
        NeuesProjekt(Ordner & "/Leer.pbdb")

        Assert.True(ProjektOeffnenAus(Ordner & "/Halle.pbdb"))
        Assert.Equal("Halle", CurProject.ProjectName)
        Assert.Equal("Verstärkung von Ausklinkungen", get_NodeFromTreeViewByPositionName(frmSTRUCTURE.tree_Module, "Pos 1").Parent.Text)
        PositionOeffnen(get_PositionByName("Pos 1"))
        Assert.IsType(Of frm_Modul08)(CurCalModul.CurForm)
        Assert.Equal("52.5", Eingabe("txt_h").Text)
        Assert.Equal("12", Eingabe("txt_b").Text)
    End Sub

    ' The opened project carries the flag of the project list, so the next start (check_ExistCurrentProject
    ' in Sub MAIN) opens it instead of the start-up dialog; only the last one opened is flagged.
    <Fact>
    Public Sub ZuletztGeoeffnetesProjektOeffnetSichBeimNaechstenStart()
        NeuesProjekt(Ordner & "/Alt.pbdb")
        NeuesProjekt(Ordner & "/Neu.pbdb")
        ProjektOeffnenAus(Ordner & "/Alt.pbdb")
        ProjektOeffnenAus(Ordner & "/Neu.pbdb")
        CurProject = Nothing

        Assert.True(check_ExistCurrentProject())
        Assert.Equal("Neu", CurProject.ProjectName)
        Assert.Equal(1, DBCommands.getDataTableFromDB("SELECT * FROM Tab_ProjektListe WHERE Flag=TRUE", DBCom.ConProgrDB).Rows.Count)
    End Sub

    ' An opened project stands in the project list under its name, which check_ExistProject finds.
    <Fact>
    Public Sub GeoeffnetesProjektIstInDerProjektliste()
        NeuesProjekt(Ordner & "/Haus.pbdb")
        ProjektOeffnenAus(Ordner & "/Haus.pbdb")
        Assert.True(check_ExistProject("Haus"))
        Assert.False(check_ExistProject("Halle"))
    End Sub

    ' Exit (menu 0106, closing the window) asks to save a changed position: Cancel keeps the program,
    ' Yes saves and lets it end.
    <Fact>
    Public Sub BeendenFragtNachDemSpeichern()
        NeuesProjekt(Ordner & "/Ende.pbdb")
        NeuePosition("Pos 1", "Modul08")
        Eingabe("txt_h").Text = "61"
        Meldung(DialogResult.Cancel)
        Assert.False(ControledProgramExit())
        Meldung(DialogResult.Yes)
        Assert.True(ControledProgramExit())
        Assert.Equal("61", Tabelle("SELECT [T10-02] FROM Tab_PosDaten").Rows(0)(0))
    End Sub

    ' A file that is no project is refused where the project is read (Tab_ProjektEigenschaften); the open
    ' project stays and nothing is flagged.
    <Fact>
    Public Sub DateiOhneProjektWirdAbgewiesen()
        NeuesProjekt(Ordner & "/Haus.pbdb")
        File.WriteAllText(Ordner & "/Notiz.pbdb", "keine Datenbank")

        Assert.ThrowsAny(Of Exception)(Function() ProjektOeffnenAus(Ordner & "/Notiz.pbdb"))
        Assert.Equal(Ordner & "/Haus.pbdb", CurProject.FileName)
        Assert.Equal(0, DBCommands.getDataTableFromDB("SELECT * FROM Tab_ProjektListe WHERE Flag=TRUE", DBCom.ConProgrDB).Rows.Count)
    End Sub
End Class
