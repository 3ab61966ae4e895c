Imports Bemessungssoftware

' Modul03 from its form with the module's rows (shown as a window of its own, as in Modul01Tests). The
' controls table's defaults: single shear timber-timber, C24 t1 = 6 cm (head) on C24 t2 = 10 cm, screwed
' from one side, not predrilled, force and members parallel to the grain, NKL 1, LED mittel (k_mod 0,8);
' V_d = 1,8 kN, N_d = 0. DoTec 8 mm (M_y,k = 2,0 kNcm, thread b from the tip): f_h,k = 0,082 · 350 · 8^-0,3
' = 15,38 N/mm², f_h,d = 0,8 · 1,538 / 1,3 = 0,947 kN/cm², M_y,d = 2,0 / 1,1 = 1,818 kNcm; with beta = 1
' the yield mode G6 governs: R_min,d = sqrt(2 · 1,818 · 0,947 · 0,8) = 1,66 kN.
' TG-08120 (l = 12, b = 8): 6 cm of thread in member 2, the other 2 cm in member 1, R_ax,d = 0,8 / 1,3 ·
' 8·10^-6 · 350² · 0,8 · 2 = 0,96 kN, rope effect 0,25 · 0,96 = 0,24: R_d = 1,90 kN >= 1,8.
' TG-08160 (l = 16, b = 8): the whole thread sits in member 2 and a countersunk head above 6 mm carries no
' pull-through, so R_ax,d = 0: R_d = 1,66 kN < 1,8.
Public Class Modul03Tests
    Inherits ProgrammUmgebung

    ' With V_d and N_d both zero the form marks both boxes (Tab_ErrProvider 301) and locks the screw panel.
    <Fact>
    Public Sub SchraubenAufAbscherenHolzHolz()
        Dim Form = ModulOeffnen(Of frm_Modul03)("Modul03")
        set_MyTextBoxeOnDefault()
        Assert.Equal("C24", Form.dd_FKLBauteil2.Text)
        Assert.Equal("Bauteil 2 (Spitze)", Form.grp22.Text)
        Form.txt_V_d.Text = "0"
        Assert.Equal({301, 301}, {Form.txt_V_d.ErrorNr, Form.txt_N_d.ErrorNr})
        Assert.False(Form.btn_P04.Enabled)
        Form.txt_V_d.Text = "1.8"
        Assert.True(Form.btn_P04.Enabled)
        Form.btn_P04.PerformClick()
        Dim Passt = SrListe.Single(Function(s) s.ArtNr = "TG-08120")
        Assert.Equal(0, Passt.VM_Node.ImageIndex)
        Assert.Equal("R_ld=1901 N, R_axd=965 N", Passt.ToolTipText)
        Assert.Equal(1, SrListe.Single(Function(s) s.ArtNr = "TG-08160").VM_Node.ImageIndex)

        Form.Tree_VM.SelectedNode = Passt.VM_Node
        Assert.Equal("L=120mm", Form.txt_lSr.Text)
        Form.btn_P05.PerformClick()
        Assert.Equal({"0.95", "1.82", "1.66", "0.96", "0.24", "1.90"},
                     {"f_h1d", "M_yd", "R_0d", "R_axd", "dR_d", "R_d"}.Select(Function(k) OutputVariables(k)).ToArray())
        Form.Close()
    End Sub

    ' A screw (group 5) set at 60° with force and members along the grain: head and shaft lie at
    ' acos(sin 0° / cos 60°) = 90° to the grain, in degrees as in the 90° case.
    <Fact>
    Public Sub SchraegeSchraubeGibtWinkelInGrad()
        Dim M03 As Statik_M03
        M03.Connection.VM.MainParas.VM_Grp = 5
        M03.Connection.VM.ALFA_VM_GRAD = 60
        WinkelEinstellungenM03(M03)
        Assert.Equal({"90.0", "90.0"}, {M03.Connection.VM.VMKopf.ParaWT.ALFA_Grad.ToString("0.0"), M03.Connection.VM.VMSchaft.ParaWT.ALFA_Grad.ToString("0.0")})
    End Sub

End Class
