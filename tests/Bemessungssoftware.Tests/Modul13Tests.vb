Imports System.Reflection
Imports Bemessungssoftware

' Modul13 from its form with the module's rows, shown as a window of its own. A new position takes the
' controls table's defaults: beam C24 12/20 with a C24 12/12 layer screwed on top (no boarding), screws at
' 45° centred on the joint, from above; g = 1,5 and q = 2,0 kN/m (mittel) on L = 4,5 m, NKL 1.
' M_d = (1,35 · 1,5 + 1,5 · 2,0) · 4,5² / 8 = 12,72 kNm. Screw 8 x 160: set 12 / sin 45° - 16 / 2 = 8,97 cm
' deep, l_ef = 8,0 cm in each layer; R_ax,k = 0,98 · 0,8 · 8,0 / (sin² 45° + 4/3 cos² 45°) = 5,38 kN,
' R_ax,d = 0,8 · 5,38 / 1,3 = 3,31 kN, R_d = R_ax,d · cos 45° = 2,34 kN; K_ser = 780 · 8^0,2 · 80^0,4 N/mm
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

    ' The rules of Modul13 and of Modul15, which the TORDETRO edition runs through the same routines (no form
    ' of its own here: the Modul13 position is handed on to them). Without a screw the drawing keeps the
    ' width of the beam (txt_bT1) beside the joint chain. Given depth 3 cm: the VG 8 x 240 sits 12 / sin 45°
    ' - 3 = 13,97 cm in the layer and 10,03 cm in the beam; 2 rows at 6,25 cm. Constant spacing per half:
    ' 2 · (1 + floor((225 - 11,31 - 24 · cos 45°) / 12,5)) = 2 · 16, 64 in all. The axial stresses take k_mod
    ' 0,8 of the moment: 0,335 / (0,8 · 2,1 / 1,3) = 0,26 in the layer, 0,201 / (0,8 · 1,4 / 1,3) = 0,23
    ' in the beam. Modul15: concrete slab 200/10 on a web 20/20, L = 5 m, g = 2 and q = 3 kN/m, PSI_2 0,3,
    ' the screw as its VM_ID 648 (none in the sample catalogue): b_eff = 20 + 2 · 68 = 156 every time,
    ' R_d = 56 · 19 / 100 · 0,8 / 1,3 = 6,55 kN, q_d = 1,35 · 2 + 1,5 · 3 = 7,20 kN/m; with EI_t0 = 1,057 and
    ' EI_tX = 0,526 · 10^8 kNcm² w_2 = 5/384 · 500^4 · (0,02 (1/EI_tX - 1/EI_t0) + 0,03 / EI_t0 + 0,3 · 0,03
    ' (1/EI_tX - 1/EI_t0)) = 0,46 cm.
    ' Spacing 10 cm, one row: constant 1 + floor((250 - 7 - 16,97) / 10) = 23, 46 in all; staggered zones at
    ' 12, 12, 18 and 24 cm: ceil(60,5 / 18) = 4 groups in the third, floor(37,56 / 24) = 1 in the last.
    <Fact>
    Public Sub RegelnModul13Und15()
        Dim Form = ModulOeffnen(Of frm_Modul13)("Modul13")
        set_MyTextBoxeOnDefault()
        Form.PicSystemImage.Refresh()
        Assert.Contains(BemKetten, Function(b) b.NameOfTextBox = "txt_bT1")

        ' Centred on the joint, the countersunk 8 x 240 is placed by its own depth, not by the 8 x 160's before it.
        Form.btn_P04.PerformClick()
        Assert.Equal(0, SrListe.Single(Function(s) s.ArtNr = "VS-08240").VM_Node.ImageIndex)
        Form.btn_P02.PerformClick()
        Form.opt21C.PerformClick()
        Assert.True(Form.opt21C.Visible And Form.txt_sSr.Enabled)
        Form.txt_sSr.Text = "3"
        Form.btn_P04.PerformClick()
        Assert.All(SrListe.Where(Function(s) s.Kopfform = "Senkkopf"), Sub(s) Assert.Equal(1, s.VM_Node.ImageIndex))
        Dim Index = Array.FindIndex(SrListe, Function(s) s.ArtNr = "VG-08240")
        Form.Tree_VM.SelectedNode = SrListe(Index).VM_Node
        Form.btn_P05.PerformClick()
        Assert.Equal({"14.0", "10.0", "64", "0.26", "0.23"}, {"l_effKopf", "l_effSpitze", "nVM_StkConst", "mue_N1", "mue_N2"}.Select(Function(k) OutputVariables(k)))
        ' Head flush after a given depth: the depth box is emptied and the 8 x 240 fits again.
        Form.btn_P02.PerformClick()
        Form.opt21B.PerformClick()
        Assert.Equal("", Form.txt_sSr.Text)
        Form.btn_P04.PerformClick()
        Assert.Equal(0, SrListe.Single(Function(s) s.ArtNr = "VS-08240").VM_Node.ImageIndex)

        Dim M15 As StatikM13 = GetType(frm_Modul13).GetField("NachweisM13", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(Form)
        Form.Close()
        CurCalModul.Key = "Modul15"
        With M15
            .Eingabe.L_Sys = 500 : .Eingabe.g = 0.02 : .Eingabe.q1 = 0.03 : .QuerschnittsWerte_t0.L_ef = 500
            .QuerschnittsWerte_t0.TQS(0).QGeo.b = 200 : .QuerschnittsWerte_t0.TQS(0).QGeo.h = 10 : .QuerschnittsWerte_t0.TQS(0).z0i = 25
            .QuerschnittsWerte_t0.TQS(1).QGeo.b = 20
            .QuerschnittsWerte_tX = .QuerschnittsWerte_t0
            .QuerschnittsWerte_tX.TQS = .QuerschnittsWerte_t0.TQS.Clone()
            ReDim .Spannungen_tX(1)
        End With
        EinzelLastfall(2).PSI_2 = 0.3
        SrListe(Index).VM_ID = 648
        set_OutputVariablesM15(M15, Index)
        set_OutputVariablesM15(M15, Index)
        Assert.Equal({"200.0", "1560.0", "6.55", "7.20", "0.46", "46", "4", "1"}, {"b1", "A1", "R_hord", "qLast", "w_Qinst_2", "nVM_StkConst", "nVM_Stk3", "nVM_Stk4"}.Select(Function(k) OutputVariables(k)))
    End Sub

    ' A saved position whose screw is no longer in the catalogue (the 8 x 160 read back as 8 x 170): no tree
    ' node is selected. Opening the results panel first runs the calculation and shows no screw.
    <Fact>
    Public Sub ErgebnisseZuerstOhneSchraubeImKatalog()
        Dim Form = ModulOeffnen(Of frm_Modul13)("Modul13")
        set_MyTextBoxeOnDefault()
        Form.btn_P04.PerformClick()
        Form.Tree_VM.SelectedNode = SrListe.Single(Function(s) s.ArtNr = "VS-08160").VM_Node
        PositionUebertragen("get_PositionDataSet")
        Form.Close()
        CurPosition.T50(4) = "L=170mm"
        Form = ModulOeffnen(Of frm_Modul13)("Modul13")
        PositionUebertragen("set_PositionDataSet")
        Assert.Null(Form.Tree_VM.SelectedNode)
        Assert.True(Form.btn_P05.Enabled)

        Form.btn_P05.PerformClick()
        Assert.Equal("Schraubenabstand = 2x10.0cm", SrListe.Single(Function(s) s.ArtNr = "VS-08160").ToolTipText)
        Form.Close()
    End Sub

    ' The SOLLAVO edition's form of Modul13 on the same rows: its load locks the depth box, and the option
    ' given depth opens it again.
    <Fact>
    Public Sub SollavoVorgegebeneTiefe()
        get_ModulProperties("Modul13")
        CurModul.CurForm.Dispose() : CurModul.CurForm = New frm_Modul13_SOLLAVO
        CurCalModul = CurModul
        SteuerelementeInitialisieren()
        Dim Form = CType(CurCalModul.CurForm, frm_Modul13_SOLLAVO)
        Form.Show()
        Assert.False(Form.txt_sSr.Enabled)
        Form.btn_P02.PerformClick()
        Form.opt21C.PerformClick()
        Assert.Equal("opt21C", Form.txt_sSrVar.Text)
        Assert.True(Form.txt_sSr.Enabled)
        Form.Close()
    End Sub

    ' Screws at right angles to the joint, q = 100 kN/m, which the beam cannot carry with any joint. The
    ' partially threaded 8 x 160 (type DoTec, which the spacing rules have no case for) fails with one row at
    ' the least spacing and gets no second row, so its check ends, unfit. The 8 x 160 with thread all along is
    ' set 12 - 16 / 2 = 4 cm deep: 8 cm of it in the layer and 8 cm in the beam, also in the shear joint,
    ' R_ax,k = 0,98 · 0,8 · 8 = 6,27 kN.
    <Fact>
    Public Sub SenkrechteSchrauben()
        Dim Form = ModulOeffnen(Of frm_Modul13)("Modul13")
        set_MyTextBoxeOnDefault()
        Form.btn_P02.PerformClick()
        Form.opt22B.PerformClick()
        Form.txt_q.Text = "100"
        GetType(frm_Modul13).GetMethod("get_EingabeParameter", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Form, Nothing)
        Dim M13 As StatikM13 = GetType(frm_Modul13).GetField("NachweisM13", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(Form)
        ' On a thread of its own, so that a check that does not end fails the test instead of holding up the run.
        Dim Pruefen As New Threading.Thread(Sub() Nachweis_M13_SelectedScrew(SrListe.Single(Function(s) s.ArtNr = "TG-08160"), M13)) With {.IsBackground = True}
        Pruefen.Start()
        Assert.True(Pruefen.Join(TimeSpan.FromMinutes(1)))
        Form.btn_P04.PerformClick()
        Assert.Equal(1, SrListe.Single(Function(s) s.ArtNr = "TG-08160").VM_Node.ImageIndex)

        Form.Tree_VM.SelectedNode = SrListe.Single(Function(s) s.ArtNr = "VG-08160").VM_Node
        Form.btn_P05.PerformClick()
        Assert.Equal({"4.0", "8.0", "8.0", "6.27"}, {"s_VM", "l_ef1_1", "l_ef2_1", "R_axk"}.Select(Function(k) OutputVariables(k)))
        Form.Close()
    End Sub

    ' A free angle of 60° between screws and joint: the 8 x 160 is set 12 / sin 60° - 16 / 2 = 5,86 cm deep,
    ' l_ef = 8,0 cm; R_ax,k = 0,98 · 0,8 · 8,0 / (sin² 60° + 4/3 cos² 60°) = 5,79 kN, R_ax,d = 0,8 · 5,79 / 1,3
    ' = 3,56 kN, along the joint R_d = R_ax,d · cos 60° = 1,78 kN. The printout names the angle typed; pairs
    ' of screws 5 cm apart from a_1c = 10 · 0,8 / sin 60° = 9,24 cm plus the screw's length along the beam,
    ' 16 · cos 60° = 8 cm: 2 · 2 · (1 + floor((225 - 17,24) / 5)) = 168 screws.
    <Fact>
    Public Sub FreierWinkel()
        Dim Form = ModulOeffnen(Of frm_Modul13)("Modul13")
        set_MyTextBoxeOnDefault()
        Form.btn_P02.PerformClick()
        Form.opt22C.PerformClick()
        Form.txt_AlfaSr.Text = "60"
        Form.btn_P04.PerformClick()
        Form.Tree_VM.SelectedNode = SrListe.Single(Function(s) s.ArtNr = "VS-08160").VM_Node
        Form.btn_P05.PerformClick()
        Assert.Equal({"3.56", "1.78", "60", "168"}, {"R_axd", "R_d", "ALFA_SR", "nVM_StkConst"}.Select(Function(k) OutputVariables(k)))
        Form.Close()
    End Sub

End Class
