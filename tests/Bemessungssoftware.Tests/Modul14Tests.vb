Imports Bemessungssoftware

' Modul14 from its form with the module's rows, shown as a window of its own. A new position takes the
' controls table's defaults: beam C24 10/24, a C24 plank 8/24 screwed to one side, single screws at 45°
' with the head in the plank; g = 1,5 and q = 2,0 kN/m (mittel) on L = 4,5 m, NKL 1. The plank takes
' EI_1 / (EI_1 + EI_2) = 8 / 18 = 0,44 of the load, q_d = 0,44 · (1,35 · 1,5 + 1,5 · 2,0) = 2,23 kN/m.
' Screw 8 x 240: l_ef,1 = 8 / cos 45° = 11,31 cm in the plank, R_ax,d = 0,8 · 0,98 · 0,8 · 11,31 / 1,3 =
' 5,46 kN, R_90,d = R_ax,d · sin 45° = 3,86 kN; spacing e = min(386 / 2,23; 450 / 5) = 90 cm, F_90,d =
' 0,90 · 2,23 = 2,01 kN = 0,52 R_90,d. It must reach 4d + (8d / cos 45°) into the beam: 8 x 160 is too
' short (20,4 cm needed), 8 x 300 longer than both members along the screw (25,5 cm).
Public Class Modul14Tests
    Inherits ProgrammUmgebung

    <Fact>
    Public Sub NeuePositionRechnenUndSchraubeWaehlen()
        Dim Form = ModulOeffnen(Of frm_Modul14)("Modul14")
        set_MyTextBoxeOnDefault()
        Assert.True(Form.opt32B.Checked)

        Form.btn_P05.PerformClick()
        Dim Passt = Array.FindIndex(SrListe, Function(s) s.ArtNr = "VS-08240")
        Assert.Equal(0, SrListe(Passt).VM_Node.ImageIndex)
        Assert.Equal("Schraubenabstand = 90.0cm", SrListe(Passt).ToolTipText)
        Assert.Equal(1, SrListe.Single(Function(s) s.ArtNr = "VS-08160").VM_Node.ImageIndex)
        Assert.Equal(1, SrListe.Single(Function(s) s.ArtNr = "VG-08300").VM_Node.ImageIndex)

        Form.Tree_VM.SelectedNode = SrListe(Passt).VM_Node
        Assert.Equal("L=240mm", Form.txt_lSr.Text)
        Form.btn_P06.PerformClick()
        Assert.Equal(0.44.ToString("0.00"), OutputVariables("f_q1"))
        Assert.Equal(5.46.ToString("0.00"), OutputVariables("R_axd"))
        Assert.Equal(3.86.ToString("0.00"), OutputVariables("R_90d"))
        Assert.Equal(90.ToString("0.0"), OutputVariables("eVM"))
        Assert.Equal(2.01.ToString("0.00"), OutputVariables("F_90d"))
        Assert.Equal(0.52.ToString("0.00"), OutputVariables("mue_VM"))

        ' Steel instead of the plank, the first profile U 80 (S 235): its height h = 80 mm goes into the
        ' calculation. The screw is set at 90° with its head in the steel (l_ef,1 = 0), the TG 8 x 100 takes
        ' l_ef,2 = min(10 - 0,6; 6,0) = 6,0 cm in the beam.
        Form.opt22B.PerformClick()
        Assert.True(Form.opt23A.Checked)
        Form.btn_P05.PerformClick()
        Form.Tree_VM.SelectedNode = SrListe.Single(Function(s) s.ArtNr = "TG-08100").VM_Node
        Form.btn_P06.PerformClick()
        Assert.Equal(8.ToString("0.0"), OutputVariables("h1"))
        Assert.Equal(6.ToString("0.0"), OutputVariables("l_effSpitze"))

        Form.txt_b1.Text = "70"
        Assert.Equal(2, Form.txt_b1.ErrorNr)
        Assert.False(Form.btn_P05.Enabled)
        Form.Close()
    End Sub

    ' Screws of d_1 > 0,8. Steel U 240 with g = 3 and q = 4 kN/m and a TG 10 x 100 at 90°: the beam keeps
    ' its own k_mod 0,8, f_m,d = 0,8 · 2,4 / 1,3 = 1,48 and f_v,d = 0,8 · 0,2 / 1,3 = 0,12 kN/cm², its shear
    ' τ = 1,5 · 3,25 / 240 = 0,020 is 0,16 of it (with k_mod 1 of the steel 0,13); e = 48 cm
    ' is drawn as 10 screws with the end distances raised to 10 d = 10 cm and spacings (450 - 20) / 9 =
    ' 47,8 cm. The net section of the 10/24 beam with a 10 mm screw at 45° through the 8 cm plank: hole
    ' length 24 - 8 / sin 45° = 12,69, 4,49 off the centroid, which moves by 4,49 · 12,69 / (240 - 12,69)
    ' = 0,25: W_n = 911. Shear in both directions at 0,8 f_v,d each: 0,8² + 0,8² = 1,28.
    <Fact>
    Public Sub SchraubenUeber8mmStahlNettoquerschnittUndQuerkraft()
        Dim Form = ModulOeffnen(Of frm_Modul14)("Modul14")
        set_MyTextBoxeOnDefault()
        Form.opt22B.PerformClick()
        Form.dd_ProfilStahl.SelectedItem = "U 240"
        Form.txt_g.Text = "3" : Form.txt_q.Text = "4"
        Form.btn_P05.PerformClick()
        Form.Tree_VM.SelectedNode = SrListe.Single(Function(s) s.ArtNr = "TG-10100").VM_Node
        Form.btn_P06.PerformClick()
        Assert.Equal(1.48.ToString("0.00"), OutputVariables("f_md2"))
        Assert.Equal(0.12.ToString("0.00"), OutputVariables("f_vd2"))
        Assert.Equal(0.16.ToString("0.00"), OutputVariables("mue_V2"))
        Assert.Equal(48.ToString("0.0"), OutputVariables("eVM"))
        Assert.Equal({10.ToString("0.0"), 47.8.ToString("0.0")}, {BemKetten(5).BemText, BemKetten(6).BemText})
        Form.Close()

        Dim Q As StatikParameterQuerschnitttswerte
        Q.QuerschnittsID = 1 : Q.b = 10 : Q.h = 24
        get_StandardQuerschnittsParameter(Q)
        Dim l_ef = 24 - 8 / Math.Sin(Math.PI / 4)
        get_NettoQuerschnittsParameter(Q, SrListe.Single(Function(s) s.ArtNr = "TG-10240"), 45, 0.5 * l_ef * Math.Cos(Math.PI / 4), 0.5 * l_ef * Math.Sin(Math.PI / 4), l_ef)
        Assert.Equal(911, Q.minWy_n, 0)
        ' The part beyond the shifted axes keeps the full section: 0,5 · 10 · (12 - 0,25)² = 690, 0,5 · 24 · (5 - 0,25)² = 271.
        Assert.Equal({690.0, 271.0}, {Math.Round(Q.Sy_n), Math.Round(Q.Sz_n)})
        ' τ = Q / 160 in both directions of a 10/24 section.
        Dim SG As StatikParameterSchnittgroessen
        SG.k_mod_M = 0.8 : SG.k_mod_Q = 0.8 : SG.Qz = 0.8F * 0.8F * 0.2F / 1.3F * 160 : SG.Qy = SG.Qz
        Assert.Equal(1.28, StatikNachweis_DIN1052_BiegeKnicken(SG, Q, get_charFestigkeiten(5, 0), 1.3F, Nothing, Nothing), 2)
    End Sub

    ' Screws at 90° with the head in the beam: M03 takes the beam as its first member, the plank 8/24 stays
    ' member 1 of Modul14 for every screw of the list, f_1 = 0,44 and q_d = 2,23 kN/m. The TG 6 x 120 has
    ' R_90,d = 1,30 kN from M03, e = 130 / 2,23 = 58 cm, in the list as in the results.
    <Fact>
    Public Sub Schrauben90GradKopfImBalken()
        Dim Form = ModulOeffnen(Of frm_Modul14)("Modul14")
        set_MyTextBoxeOnDefault()
        Form.opt32C.PerformClick()
        Form.opt33B.PerformClick()
        Form.btn_P05.PerformClick()
        Dim Sr = SrListe.Single(Function(s) s.ArtNr = "TG-06120")
        Assert.Equal("Schraubenabstand = 58.0cm", Sr.ToolTipText)

        Form.Tree_VM.SelectedNode = Sr.VM_Node
        Form.btn_P06.PerformClick()
        Assert.Equal(8.ToString("0.0"), OutputVariables("b1"))
        Assert.Equal(0.44.ToString("0.00"), OutputVariables("f_q1"))
        Assert.Equal(1.3.ToString("0.00"), OutputVariables("R_90d"))
        Assert.Equal(58.ToString("0.0"), OutputVariables("eVM"))
        Form.Close()
    End Sub

    ' A screw of VM_ID 472 sets its own depth (the 8 x 160 as such: min(8 / sin 45°, 12 / cos 45°) - 16 / 2 =
    ' 3,31); the 8 x 240 after it in the list keeps the form's depth 0 and its spacing of 90 cm.
    <Fact>
    Public Sub TiefeDerSchraube472GiltNurFuerSie()
        Dim Form = ModulOeffnen(Of frm_Modul14)("Modul14")
        set_MyTextBoxeOnDefault()
        Dim Schraube472 = SrListe.Single(Function(s) s.ArtNr = "VS-08160")
        Schraube472.VM_ID = 472
        Schraube472.VM_Node = New TreeNode()
        SrListe = {Schraube472}.Concat(SrListe).ToArray()
        Form.btn_P05.PerformClick()
        Assert.Equal("Schraubenabstand = 90.0cm", SrListe.Single(Function(s) s.ArtNr = "VS-08240").ToolTipText)
        Form.Close()
    End Sub

    ' A saved position whose screw is no longer in the catalogue (here the 8 x 240 read back as 8 x 250):
    ' the screw boxes are filled, no tree node is selected. Opening the results panel first runs the
    ' calculation as the screw panel does and shows no screw.
    <Fact>
    Public Sub ErgebnisseZuerstOhneSchraubeImKatalog()
        Dim Form = ModulOeffnen(Of frm_Modul14)("Modul14")
        set_MyTextBoxeOnDefault()
        Form.btn_P05.PerformClick()
        Form.Tree_VM.SelectedNode = SrListe.Single(Function(s) s.ArtNr = "VS-08240").VM_Node
        PositionUebertragen("get_PositionDataSet")
        Form.Close()
        CurPosition.T50(4) = "L=250mm"
        Form = ModulOeffnen(Of frm_Modul14)("Modul14")
        PositionUebertragen("set_PositionDataSet")
        Assert.Null(Form.Tree_VM.SelectedNode)
        Assert.True(Form.btn_P06.Enabled)

        Form.btn_P06.PerformClick()
        Assert.Equal("Schraubenabstand = 90.0cm", SrListe.Single(Function(s) s.ArtNr = "VS-08240").ToolTipText)
        Form.Close()
    End Sub

End Class
