Imports Bemessungssoftware

' Modul06 from its form with the module's rows, shown as a window of its own (inside the main window's
' panel, which no test shows, it would never load). A new position takes the controls table's defaults
' (HT GL24h 16/40 beam, NT C24 12/24 at 90°, crossed pairs, V_d = 10 kN, NKL 1, LED mittel: the connection
' StatikM06Tests checks by hand: two pairs of VG 8x240 carry 13,45 kN, VG 8x360 is too long), P04 checks the
' catalogue, the tree selects a screw, P05 shows its result; the position's columns bring the same screw and
' result back in a new form, one whose screw left the catalogue opens P05 without it; an angle below 30°
' is refused.
Public Class Modul06Tests
    Inherits ProgrammUmgebung

    <Fact>
    Public Sub NeuePositionRechnenUndWiederOeffnen()
        Dim Form = ModulOeffnen(Of frm_Modul06)("Modul06")
        set_MyTextBoxeOnDefault()
        Assert.Equal("GL24h", Form.dd_FKLBauteil1.Text)
        Assert.Equal("C24", Form.dd_FKLBauteil2.Text)

        Form.btn_P04.PerformClick()
        Dim Passt = Array.FindIndex(SrListe, Function(s) s.ArtNr = "VG-08240")
        Assert.Equal(0, SrListe(Passt).VM_Node.ImageIndex)
        Assert.Equal(1, SrListe.Single(Function(s) s.ArtNr = "VG-08360").VM_Node.ImageIndex)
        Form.Tree_VM.SelectedNode = SrListe(Passt).VM_Node
        Assert.True(Form.btn_P05.Enabled)
        Form.btn_P05.PerformClick()
        Assert.Equal("13.45", OutputVariables("V_Ed"))
        Assert.Equal("4", OutputVariables("n_Sr"))

        PositionUebertragen("get_PositionDataSet")
        Form.Close()
        Form = ModulOeffnen(Of frm_Modul06)("Modul06")
        PositionUebertragen("set_PositionDataSet")
        Assert.Equal("L=240mm", Form.txt_lSr.Text)
        Assert.Same(SrListe(Passt).VM_Node, Form.Tree_VM.SelectedNode)
        Form.btn_P05.PerformClick()
        Assert.Equal("13.45", OutputVariables("V_Ed"))

        ' A screw no longer in the catalogue (read back as 8 x 250): no node is selected, P05 still opens.
        PositionUebertragen("get_PositionDataSet")
        Form.Close()
        CurPosition.T50(4) = "L=250mm"
        Form = ModulOeffnen(Of frm_Modul06)("Modul06")
        PositionUebertragen("set_PositionDataSet")
        Assert.Null(Form.Tree_VM.SelectedNode)
        Assert.True(Form.btn_P05.Enabled)
        Form.btn_P05.PerformClick()

        Form.txt_AlfaH.Text = "20"
        Assert.Equal(ERR_TBOX_DEF, Form.txt_AlfaH.ErrorNr)
        Assert.False(Form.btn_P04.Enabled)
        Form.Close()
    End Sub

End Class
