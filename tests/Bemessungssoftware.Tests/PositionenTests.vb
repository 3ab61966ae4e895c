Imports Bemessungssoftware

' The position commands on a project file (helpers in ProjekteTests.vb): new (Dialog03, the module
' opens with its defaults), save as (Dialog05), close, rename through the menu item and the check box of
' the position manager, delete after its question; and the code's checks of an empty position name.
Public Class PositionenTests
    Inherits ProgrammUmgebung
    Private ReadOnly Ordner As String = HauptfensterLaden(DatenbankenKopieren())

    Private Shared Function Zeilen(Name As String) As Integer
        Return Tabelle("SELECT * FROM Tab_ProjektVerwaltung WHERE PositionName='" & Name & "'").Rows.Count +
               Tabelle("SELECT * FROM Tab_PosDaten WHERE PositionName='" & Name & "'").Rows.Count
    End Function

    Private Shared Sub Waehlen(Name As String)
        frmSTRUCTURE.tree_Module.SelectedNode = get_NodeFromTreeViewByPositionName(frmSTRUCTURE.tree_Module, Name)
    End Sub

    <Fact>
    Public Sub PositionAnlegenSpeichernUnterUmbenennenLoeschen()
        NeuesProjekt(Ordner & "/Bruecke.pbdb")
        NeuePosition("Pos 1", "Modul08")
        Assert.Equal("40", Eingabe("txt_h").Text)
        Assert.Equal("Modul08", Tabelle("SELECT ModulIndex FROM Tab_ProjektVerwaltung WHERE PositionName='Pos 1'").Rows(0)(0))

        ' Save As after a click on another module's node: the open Modul08 form stays with its edited h.
        Dim Modul08 As Form = CurCalModul.CurForm
        Eingabe("txt_h").Text = "45"
        frmSTRUCTURE.tree_Module.SelectedNode = get_NodeFromTreeView(frmSTRUCTURE.tree_Module, "Modul12")
        Beantworte(Function(f) TypeOf f Is frm_Dialog03,
                   Sub(f)
                       CType(f, frm_Dialog03).txt_PositionBezeichnung.Text = "Pos 2"
                       CType(f, frm_Dialog03).btn_OK.PerformClick()
                   End Sub)
        PositionSpeichernUnter()
        Assert.Same(Modul08, CurCalModul.CurForm)
        Assert.Equal("45", Tabelle("SELECT [T10-02] FROM Tab_PosDaten WHERE PositionName='Pos 2'").Rows(0)(0))
        Assert.Equal("Modul08", get_PositionByName("Pos 2").ModulIndex)
        PositionSchliessen()
        Assert.Null(CurCalModul.CurForm)

        ' Menu item 0206 starts the rename on the selected position; unchecking the box applies it.
        Waehlen("Pos 2")
        Assert.Equal("Pos 2", frmPosVerwaltung.txt_CurPosName.Text)
        PositionUmbenennen()
        Assert.True(frmPosVerwaltung.txt_CurPosName.Enabled)
        frmPosVerwaltung.txt_CurPosName.Text = "Pos 3"
        Meldung(DialogResult.Yes)
        frmPosVerwaltung.check_PosUmbenennen.CheckState = CheckState.Unchecked
        Assert.Equal(0, Zeilen("Pos 2"))
        Assert.Equal(2, Zeilen("Pos 3"))
        Assert.Equal("Pos 3", frmSTRUCTURE.tree_Module.SelectedNode.Text)

        Meldung(DialogResult.OK)
        PositionLoeschen(get_PositionByName("Pos 3"))
        Assert.Equal(0, Zeilen("Pos 3"))
        Assert.Null(get_NodeFromTreeViewByPositionName(frmSTRUCTURE.tree_Module, "Pos 3"))
        Assert.Null(get_PositionByName("Pos 3"))
    End Sub

    ' An empty name keeps the OK button of Dialog03 off; in the position manager it is refused with
    ' message 1005 and the old name stays, while the new description is taken.
    <Fact>
    Public Sub LeererPositionsnameWirdAbgewiesen()
        NeuesProjekt(Ordner & "/Stall.pbdb")
        Dim OkMoeglich As Boolean = True
        Beantworte(Function(f) TypeOf f Is frm_Dialog03,
                   Sub(f)
                       OkMoeglich = CType(f, frm_Dialog03).btn_OK.Enabled
                       CType(f, frm_Dialog03).btn_Cancel.PerformClick()
                   End Sub)
        PositionNeu()
        Assert.False(OkMoeglich)
        Assert.Equal(0, Tabelle("SELECT * FROM Tab_ProjektVerwaltung").Rows.Count)

        NeuePosition("Pos 1", "Modul08")
        PositionSchliessen()
        Waehlen("Pos 1")
        frmPosVerwaltung.check_PosUmbenennen.CheckState = CheckState.Checked
        frmPosVerwaltung.txt_CurPosName.Text = ""
        frmPosVerwaltung.txt_CurPosBeschreibung.Text = "Stütze"
        Meldung(DialogResult.Yes)
        Meldung(DialogResult.OK)
        frmPosVerwaltung.check_PosUmbenennen.CheckState = CheckState.Unchecked
        Assert.Equal("Stütze", Tabelle("SELECT PosBeschreibung FROM Tab_ProjektVerwaltung WHERE PositionName='Pos 1'").Rows(0)(0))
        Assert.Equal("Pos 1", frmPosVerwaltung.txt_CurPosName.Text)
    End Sub

    ' A new position in another module disposes the open module's form (Dialog03 closes it from its modal
    ' loop; left undisposed under Mono, it went on painting with the next module's lists). With no position
    ' open, Projekt -> Speichern (menu 0103) leaves the project's positions as they are.
    <Fact>
    Public Sub ModulWechselnUndProjektOhneOffenePositionSpeichern()
        NeuesProjekt(Ordner & "/Scheune.pbdb")
        NeuePosition("A1", "Modul12")
        Dim Modul12 As Form = CurCalModul.CurForm
        Dim Fenster As IntPtr = Modul12.Handle ' as shown in the main window, which no test shows
        NeuePosition("B9", "Modul08")
        Assert.True(Modul12.IsDisposed)
        Assert.IsType(Of frm_Modul08)(CurCalModul.CurForm)

        PositionSchliessen(False)
        Dim Vorher As Integer = Zeilen("A1") + Zeilen("B9")
        GetType(frm_MainMDI).GetMethod("PROJEKT_SPEICHERN_Click", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).
            Invoke(frmMainMDI, {Nothing, EventArgs.Empty})
        Assert.Equal(Vorher, Zeilen("A1") + Zeilen("B9"))
    End Sub
End Class
