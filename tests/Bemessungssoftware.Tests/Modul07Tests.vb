Imports System.Reflection
Imports Bemessungssoftware

' Modul07 from its form with the module's rows (shown as a window of its own). The controls table's
' defaults: single shear timber-timber, C24 t1 = t2 = 12 cm, parallel screws at alpha = 60° to the joint,
' N_d = 3 kN, NKL 1, LED mittel (k_mod 0,8). Lengths: 12 / sin 60° + 4 · 0,8 = 17,06 <= l <= 24 / sin 60°
' = 27,71 cm, each side needs l_ef >= 2 · a_2,c / sin 60° = 2 · 3,2 / 0,866 = 7,39 cm.
' VG-08240 (fully threaded): 13,86 cm in member 1, 24 - 13,86 = 10,14 cm in member 2, screw-grain angle
' 60°: R_ax,k = 8·10^-6 · 350² · 0,8 · 10,14 / (sin² 60° + 4/3 cos² 60°) = 7,34 kN, R_ax,d = 0,8 / 1,3 ·
' 7,34 = 4,52 kN, R_d = 4,52 · (cos 60° + sin 60° / 4) = 3,24 kN: N_d / R_d = 0,93.
' VG-08200 reaches only 6,14 cm into member 2, VG-08300 is longer than 27,71 cm.
Public Class Modul07Tests
    Inherits ProgrammUmgebung

    ' A screw angle below the table's 30° is refused and locks the screw panel.
    <Fact>
    Public Sub GeneigteSchraubenAufZugUndAbscheren()
        Dim Form = ModulOeffnen(Of frm_Modul07)("Modul07")
        set_MyTextBoxeOnDefault()
        Form.txt_BetaSr.Text = "20"
        Assert.Equal(2, Form.txt_BetaSr.ErrorNr)
        Assert.False(Form.btn_P05.Enabled)
        Form.txt_BetaSr.Text = "60"
        Form.btn_P05.PerformClick()
        Dim Passt = SrListe.Single(Function(s) s.ArtNr = "VG-08240")
        Assert.Equal(0, Passt.VM_Node.ImageIndex)
        Assert.Equal(1, SrListe.Single(Function(s) s.ArtNr = "VG-08200").VM_Node.ImageIndex)
        Assert.Equal(1, SrListe.Single(Function(s) s.ArtNr = "VG-08300").VM_Node.ImageIndex)

        ' The sketch, painted after the selection, puts the chosen screw into the check.
        Form.Tree_VM.SelectedNode = Passt.VM_Node
        Application.DoEvents()
        Form.btn_P06.PerformClick()
        Assert.Equal({"10.1", "7.34", "4.52", "0.93"},
                     {"l_efSpitze", "R_axk", "R_axd", "mue"}.Select(Function(k) OutputVariables(k)).ToArray())
        Form.Close()
    End Sub

    ' The screw rules and outputs Modul06, Modul03 and Modul07 share, each on a position of its form.
    ' Modul06, single VG 8x240 at V_d = 6 kN: two screws 2,0 apart, a_2,c = (12 - 2,0) / 2 = 5,0 cm.
    ' Modul03, steel plate 4 mm on C24, alpha = 30°, force-grain 10°: printed in degrees. A head in steel
    ' (MatID 1000, as Modul03 sets it) takes the tip's R_ax,k = 0,98 · 0,8 · 5 = 3,92 kN for TG-08080, also
    ' on a first screw, whose head has no value yet.
    ' Modul07, crossed VG 8x200 at 60°, head in C24 t1 = 10 (l_ef 11,55), tip in GL28h: the head's
    ' compression check takes the head's f_1k = 8·10^-6 · 350² = 0,98 over 11,55 - 0,5 cm:
    ' R_c,d = 0,8 / 1,3 · 0,98 · 0,8 · 11,05 / (sin² 60° + 4/3 cos² 60°) = 4,92 < R_t,d = 5,14 kN.
    <Fact>
    Public Sub SchraubenregelnUndAusgabenDerAnschluesse()
        Dim Form6 = ModulOeffnen(Of frm_Modul06)("Modul06")
        set_MyTextBoxeOnDefault()
        Form6.opt21A.Checked = True
        Form6.txt_V_d.Text = "6"
        Form6.btn_P04.PerformClick()
        Form6.Tree_VM.SelectedNode = SrListe.Single(Function(s) s.ArtNr = "VG-08240").VM_Node
        Form6.btn_P05.PerformClick()
        Assert.Equal({"2", "5.0"}, {"n_Sr", "a2c"}.Select(Function(k) OutputVariables(k)).ToArray())
        Form6.Close()

        Dim Form3 = ModulOeffnen(Of frm_Modul03)("Modul03")
        set_MyTextBoxeOnDefault()
        Form3.opt14.Checked = True
        Form3.txt_tSt.Text = "4"
        Form3.txt_ALFA1.Text = "30"
        Form3.txt_ALFA_XY.Text = "10"
        Form3.btn_P04.PerformClick()
        Form3.Tree_VM.SelectedNode = SrListe.Single(Function(s) s.ArtNr = "TG-08080").VM_Node
        Form3.btn_P05.PerformClick()
        Assert.Equal({"30.0", "10.0"}, {"ALFA1", "ALFA2"}.Select(Function(k) OutputVariables(k)).ToArray())
        Form3.Close()
        Dim Sr As StatikParameterVerbindungsmittelDimensionierung
        Sr.MainParas = SrListe.Single(Function(s) s.ArtNr = "TG-08080")
        Sr.VMKopf.MatID = 1000
        Sr.VMSpitze.ROH_Mat = 350 : Sr.VMSpitze.k_mod = 0.8 : Sr.VMSpitze.L_ef = 5 : Sr.VMSpitze.ParaWT.BETA_Grad = 90
        get_R_ax_Schraube(Sr)
        Assert.Equal("3.92", Sr.MainParas.R_axk.ToString("0.00"))

        Dim Form7 = ModulOeffnen(Of frm_Modul07)("Modul07")
        set_MyTextBoxeOnDefault()
        Form7.txt_t1.Text = "10"
        Form7.dd_MatBauteil2.SelectedIndex = 1
        Form7.dd_FKLBauteil2.SelectedIndex = 1
        Form7.opt31B.Checked = True
        Form7.txt_N_d.Text = "1"
        Form7.btn_P05.PerformClick()
        Form7.Tree_VM.SelectedNode = SrListe.Single(Function(s) s.ArtNr = "VG-08200").VM_Node
        Application.DoEvents()
        Form7.btn_P06.PerformClick()
        Assert.Equal({"GL28h", "4.92", "4.92", "4.92"},
                     {Form7.dd_FKLBauteil2.Text, OutputVariables("R_cd_Kopf"), OutputVariables("R_axd_Kopf"), OutputVariables("R_axd")})
        Form7.Close()
    End Sub

    ' Steel-timber-steel (which the form does not offer) on the form's steel-timber input (plate 4 mm, timber
    ' t2 = 24 cm): each screw goes from one plate into the timber, cylinder heads are refused on the plates, so
    ' the marks, the lengths (24,4 / sin 60° = 28,17 cm, 0,4 / sin 60° + 4 · 0,8 = 3,66 cm for the first screw
    ' that fits) and its resistance are those of steel-timber.
    <Fact>
    Public Sub StahlHolzStahlWieStahlHolzJeSchraube()
        Dim Form = ModulOeffnen(Of frm_Modul07)("Modul07")
        set_MyTextBoxeOnDefault()
        Form.opt14.Checked = True
        Form.txt_t2.Text = "24"
        Form.txt_tSt.Text = "0.4"
        GetType(frm_Modul07).GetMethod("get_EingabeParameter", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Form, Nothing)
        Dim Eingabe = CType(GetType(frm_Modul07).GetField("NachweisM07", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(Form), StatikM07)
        Dim Marken = Function(V_Typ As String)
                         Dim M07 = Eingabe
                         M07.V_Typ = V_Typ
                         Nachweis_M07_ForAllScrews(M07)
                         Return SrListe.Select(Function(s) s.VM_Node.ImageIndex).ToArray()
                     End Function
        Dim Schraube = Function(V_Typ As String, Sr As PrivateVM_Parameter)
                           Dim M07 = Eingabe
                           M07.V_Typ = V_Typ
                           M07.Sr.MainParas = Sr
                           Nachweis_M07_SelectedScrew(M07)
                           Return {M07.Sr.Max_L.ToString("0.00"), M07.Sr.Min_L.ToString("0.00"), M07.R_d.ToString("0.00")}
                       End Function
        Dim SH = Marken("SH")
        Dim Passt = SrListe.First(Function(s) s.VM_Node.ImageIndex = 0)
        Assert.Equal(SH, Marken("SHS"))
        Assert.Equal({"28.17", "3.66"}, Schraube("SH", Passt).Take(2))
        Assert.Equal(Schraube("SH", Passt), Schraube("SHS", Passt))
        Form.Close()
    End Sub

    ' A WT screw (514) whose tip lies at 30° to the grain, below the 60° its rule asks, carries nothing; the
    ' modules hand the angle over in degrees.
    <Fact>
    Public Sub WTSchraubeUnter60GradZurFaserTraegtNichts()
        Dim Sr As StatikParameterVerbindungsmittelDimensionierung
        Sr.MainParas.VM_ID = 514 : Sr.MainParas.d_1 = 1
        Sr.VMKopf.MatID = 1000
        Sr.VMSpitze.k_mod = 0.8 : Sr.VMSpitze.L_ef = 10 : Sr.VMSpitze.ParaWT.BETA_Grad = 30
        get_R_ax_Schraube(Sr)
        Assert.Equal({0.0F, 0.0F}, {Sr.MainParas.R_axk, Sr.MainParas.R_axd})
    End Sub

    ' Screws d 8 mm through three members (density 350, k_mod 0,8, 90° to the grain): the shaft in member 2
    ' takes its own length and density. 614, head in compression, tip in tension: the shaft's share next to the
    ' head (20 cm, 9,65 kN) is capped at 0,8 · R_ki,d = 0,8 · 10,2 = 8,16. 695, all in compression, head 5 cm:
    ' the shaft (10 cm, 4,82 kN) is limited by its own 10 cm, not by the head's 5 - 1 cm.
    <Fact>
    Public Sub DreiteiligeSchraubeImDruckRechnetDenSchaftMitSeinenWerten()
        Dim Sr As StatikParameterVerbindungsmittelDimensionierung
        Sr.MainParas.d_1 = 0.8F : Sr.MainParas.k = 1 : Sr.MainParas.xf1k = 0.000008F : Sr.MainParas.g_M = 1.3F
        Sr.VMKopf.ROH_Mat = 350 : Sr.VMSchaft.ROH_Mat = 350 : Sr.VMSpitze.ROH_Mat = 350
        Sr.VMKopf.k_mod = 0.8 : Sr.VMSchaft.k_mod = 0.8 : Sr.VMSpitze.k_mod = 0.8
        Sr.VMKopf.ParaWT.BETA_Grad = 90 : Sr.VMSchaft.ParaWT.BETA_Grad = 90 : Sr.VMSpitze.ParaWT.BETA_Grad = 90

        Dim Schraube614 = Sr
        Schraube614.MainParas.VM_ID = 614
        Schraube614.VMKopf.L_ef = 10 : Schraube614.VMSchaft.L_ef = 40 : Schraube614.VMSpitze.L_ef = 10
        Schraube614.VMKopf.Druck = True
        get_R_ax_Schraube(Schraube614)
        Assert.Equal("8.16", Schraube614.VMSchaft.R_cd.ToString("0.00"))

        Sr.MainParas.VM_ID = 695
        Sr.VMKopf.L_ef = 5 : Sr.VMSchaft.L_ef = 10 : Sr.VMSpitze.L_ef = 10
        Sr.VMKopf.Druck = True : Sr.VMSchaft.Druck = True : Sr.VMSpitze.Druck = True
        get_R_ax_Schraube(Sr)
        Assert.Equal("4.82", Sr.VMSchaft.R_cd.ToString("0.00"))
    End Sub

End Class
