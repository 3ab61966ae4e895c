Imports Bemessungssoftware
Public Class ZzProjScratch
    <Fact>
    Public Sub Diagnose()
        Dim Ordner = ProgrammdatenLaden("Scratch")
        NeuesProjekt(Ordner & "/Halle.pbdb")
        NeuePosition("Pos 1", "Modul08")
        PositionSchliessen()
        frmSTRUCTURE.tree_Module.SelectedNode = get_NodeFromTreeViewByPositionName(frmSTRUCTURE.tree_Module, "Pos 1")
        Console.WriteLine("sel=" & frmSTRUCTURE.tree_Module.SelectedNode.Text & " cbEn=" & frmPosVerwaltung.check_PosUmbenennen.Enabled & " name=" & frmPosVerwaltung.txt_CurPosName.Text & " vis=" & frmPosVerwaltung.Visible)
        PositionUmbenennen()
        Console.WriteLine("checked=" & frmPosVerwaltung.check_PosUmbenennen.Checked & " txtEn=" & frmPosVerwaltung.txt_CurPosName.Enabled)
    End Sub
End Class
