Imports Bemessungssoftware

' Job Modul13 from its form with the module's rows, shown as a window of its own. A new position takes the
' controls table's defaults: beam C24 12/20 with a C24 12/12 layer screwed on top (no boarding), screws at
' 45° centred on the joint, from above; g = 1,5 and q = 2,0 kN/m (mittel) on L = 4,5 m, NKL 1.
' M_d = (1,35 · 1,5 + 1,5 · 2,0) · 4,5² / 8 = 12,72 kNm. Screw 8 x 160: set 12 / sin 45° - 16 / 2 = 8,97 cm
' deep, l_ef = 8,0 cm in each layer; R_ax,k = 0,98 · 0,8 · 8,0 / (sin² 45° + 4/3 cos² 45°) = 5,38 kN,
' R_ax,d = 0,8 · 5,38 / 1,3 = 3,31 kN, R_d = R_ax,d · sin 45° = 2,34 kN; K_ser = 780 · 8^0,2 · 80^0,4 N/mm
' = 68,23 kN/cm, K_u = 2/3 K_ser. Two rows 10 cm apart (5 cm per screw): gamma_1 = 1 / (1 + pi² · 1100 ·
' 144 · 5 / (45,48 · 450²)) = 0,54, a_1 = 12,08 cm, (EI)_ef = 27,26 · 10^6 kNcm², F_d = gamma_1 · E · A_1 ·
' a_1 · 5 · V_d / (EI)_ef = 2,15 kN = 0,92 R_d. 8 x 360 is longer than both layers along the screw; the
' partially threaded 8 x 160 has no thread under the head for the inclined screw.
Public Class Modul13Tests
    Inherits ProgrammUmgebung

    <Fact>
    Public Sub NeuePositionRechnenUndSchraubeWaehlen()
        Dim Form = ModulOeffnen(Of frm_Modul13)("Modul13")
        set_MyTextBoxeOnDefault()

        Form.btn_P04.PerformClick()
        Dim Passt = Array.FindIndex(SrListe, Function(s) s.ArtNr = "VS-08160")
        Assert.Equal(0, SrListe(Passt).VM_Node.ImageIndex)
        Assert.Equal("Schraubenabstand = 2x10.0cm", SrListe(Passt).ToolTipText)
        Assert.Equal(1, SrListe.Single(Function(s) s.ArtNr = "VG-08360").VM_Node.ImageIndex)
        Assert.Equal(1, SrListe.Single(Function(s) s.ArtNr = "TG-08160").VM_Node.ImageIndex)

        Form.Tree_VM.SelectedNode = SrListe(Passt).VM_Node
        Assert.Equal("L=160mm", Form.txt_lSr.Text)
        Form.btn_P05.PerformClick()
        Assert.Equal(1271.95.ToString("0.00"), OutputVariables("M_d1"))
        Assert.Equal(5.38.ToString("0.00"), OutputVariables("R_axk"))
        Assert.Equal(3.31.ToString("0.00"), OutputVariables("R_axd"))
        Assert.Equal(2.34.ToString("0.00"), OutputVariables("R_d"))
        Assert.Equal(68.23.ToString("0.00"), OutputVariables("K_ser1"))
        Assert.Equal(0.54.ToString("0.00"), OutputVariables("TFK_gamma1"))
        Assert.Equal(2.15.ToString("0.00"), OutputVariables("F_VM1"))
        Assert.Equal(0.92.ToString("0.00"), OutputVariables("mue_VM1"))

        Form.txt_LSys.Text = ""
        Assert.Equal(3, Form.txt_LSys.ErrorNr)
        Assert.False(Form.btn_P04.Enabled)
        Form.Close()
    End Sub

End Class
