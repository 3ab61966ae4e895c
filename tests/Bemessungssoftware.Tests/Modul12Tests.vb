Imports Bemessungssoftware

' Modul12 from its form with the module's rows, shown as a window of its own (inside the main window's
' panel, which no test shows, it would never load). A new position takes the controls table's defaults
' (C24 12/24 on an end support 12 x 12 cm, 10 cm overhang, no load nearby, NKL 1, LED mittel); with V_d = 65 kN
' it is the support StatikM12Tests checks by hand: two VG 8x200 along the grain carry R_90,d = 68,18 kN,
' VG 8x300 is longer than the beam is high. The tree selects a screw, P05 shows its result; the position's
' columns bring the same screw back in a new form; a support wider than the beam is refused.
Public Class Modul12Tests
    Inherits ProgrammUmgebung

    <Fact>
    Public Sub NeuePositionRechnenUndWiederOeffnen()
        Dim Form = ModulOeffnen(Of frm_Modul12)("Modul12")
        set_MyTextBoxeOnDefault()
        Assert.Equal("C24", Form.dd_FKLBauteil1.Text)
        Assert.True(Form.opt21A.Checked)
        Form.txt_V_d.Text = "65"

        Form.btn_P04.PerformClick()
        Dim Passt = Array.FindIndex(SrListe, Function(s) s.ArtNr = "VG-08200")
        Assert.Equal(0, SrListe(Passt).VM_Node.ImageIndex)
        Assert.Equal(1, SrListe.Single(Function(s) s.ArtNr = "VG-08300").VM_Node.ImageIndex)
        Form.Tree_VM.SelectedNode = SrListe(Passt).VM_Node
        Form.btn_P05.PerformClick()
        Assert.Equal("2", OutputVariables("n_Sr"))
        Assert.Equal("68.18", OutputVariables("R_90d"))

        PositionUebertragen("get_PositionDataSet")
        Form.Close()
        Form = ModulOeffnen(Of frm_Modul12)("Modul12")
        PositionUebertragen("set_PositionDataSet")
        Assert.Equal("65", Form.txt_V_d.Text)
        Assert.Same(SrListe(Passt).VM_Node, Form.Tree_VM.SelectedNode)

        Form.txt_bLager.Text = "14"
        Assert.Equal(ERR_TBOX_DEF, Form.txt_bLager.ErrorNr)
        Assert.False(Form.btn_P04.Enabled)
        Form.Close()
    End Sub

End Class
