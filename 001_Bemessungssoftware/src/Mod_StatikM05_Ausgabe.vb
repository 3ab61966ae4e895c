' Fills the shared OutputVariables table with formatted strings for the M05 report on the Sp and
' Kb members and one screw from SrListe. set_OutputVariablesM05 first reruns
' Nachweis_M05_SelectedScrew for the screw at SchraubenIndex, so CurVar holds that screw's
' results, and only then clears and refills the table. It adds input values, the densities used in
' the calculation, design axial capacities for the N and V directions, screw counts, setting
' depths and the clerk's contact data as key/value pairs. The recomputation has to come first,
' because every CurVar.Berechnungen value read afterwards depends on it.
Option Strict Off
Option Explicit On 

Imports Microsoft.VisualBasic
Module Mod_StatikM05_Ausgabe
  Sub set_OutputVariablesM05(ByRef CurVar As Statik_M05, ByVal SchraubenIndex As Integer)
    Dim ROH_Sp, ROH_Kb As Single
    Dim i As Integer
    Dim Setztiefe As String = ""

    ' CurVar is passed ByRef, so this call overwrites its material values and its whole
    ' Berechnungen part for the chosen screw before anything is formatted.
    Nachweis_M05_SelectedScrew(SrListe(SchraubenIndex), CurVar)

    ' Cleared first so the table holds only this run's keys and no entries from an earlier report.
    OutputVariables.Clear()
    With OutputVariables

      .Add("b_Sp", CurVar.Eingabe.b_Sp.ToString("0.0"))
      .Add("h_Sp", CurVar.Eingabe.h_Sp.ToString("0.0"))
      .Add("Mat_Sp", CurVar.Eingabe.Mat_Sp.Material.Name)
      .Add("FKL_Sp", CurVar.Eingabe.Mat_Sp.FKL.Name)
      .Add("ROH_Sp", CurVar.Eingabe.Mat_Sp.charWerte.ROH.ToString("0"))
      .Add("k_mod_Sp", CurVar.Eingabe.Mat_Sp.k_mod.ToString("0.0"))
      .Add("b_Kb", CurVar.Eingabe.b_Kb.ToString("0.0"))
      .Add("h_Kb", CurVar.Eingabe.h_Kb.ToString("0.0"))
      .Add("Mat_Kb", CurVar.Eingabe.Mat_Kb.Material.Name)
      .Add("FKL_Kb", CurVar.Eingabe.Mat_Kb.FKL.Name)
      .Add("ROH_Kb", CurVar.Eingabe.Mat_Kb.charWerte.ROH.ToString("0"))
      .Add("k_mod_Kb", CurVar.Eingabe.Mat_Kb.k_mod.ToString("0.0"))
      .Add("DN", CurVar.Eingabe.DN_GRAD.ToString("0.0"))

      ' For type "WT-T" the density used in the calculation is clamped to the range 380 to 450:
      ' 350 becomes 380, 420 stays 420, and 500 becomes 450. A value of exactly 450 falls to Case
      ' Else, which gives the same 450. Other screw types use the raw density.
      If SrListe(SchraubenIndex).VM_Typ = "WT-T" Then
        Select Case CurVar.Eingabe.Mat_Sp.charWerte.ROH
          Case Is < 380 : ROH_Sp = 380
          Case Is < 450 : ROH_Sp = CurVar.Eingabe.Mat_Sp.charWerte.ROH
          Case Else : ROH_Sp = 450
        End Select
        Select Case CurVar.Eingabe.Mat_Kb.charWerte.ROH
          Case Is < 380 : ROH_Kb = 380
          Case Is < 450 : ROH_Kb = CurVar.Eingabe.Mat_Kb.charWerte.ROH
          Case Else : ROH_Kb = 450
        End Select
      Else
        ROH_Sp = CurVar.Eingabe.Mat_Sp.charWerte.ROH
        ROH_Kb = CurVar.Eingabe.Mat_Kb.charWerte.ROH
      End If
      .Add("Cal_ROH_Sp", ROH_Sp.ToString("0"))
      .Add("Cal_ROH_Kb", ROH_Kb.ToString("0"))
      .Add("NKL", CurVar.Eingabe.Nutzung.NKL_Text)
      .Add("LED", CurVar.Eingabe.Nutzung.LED_Text)
      .Add("N_d", CurVar.Eingabe.N_d.ToString("0.00"))
      .Add("V_d", CurVar.Eingabe.V_d.ToString("0.00"))


      .Add("F_V_ax_d", CurVar.Berechnungen.SrV.F_ax.ToString("0.00"))
      .Add("F_N_ax_d", CurVar.Berechnungen.SrN.F_ax.ToString("0.00"))
      .Add("n_N0", CurVar.Berechnungen.n_0_N.ToString("0"))
      .Add("n_N90", CurVar.Berechnungen.n_90_N.ToString("0"))
      .Add("n_N", CurVar.Berechnungen.erf_n_N.ToString("0"))
      .Add("n_V0", CurVar.Berechnungen.n_0_V.ToString("0"))
      .Add("n_V90", CurVar.Berechnungen.n_90_V.ToString("0"))
      .Add("n_V", CurVar.Berechnungen.erf_n_V.ToString("0"))
      ' The factor 10 is the same scaling applied below to f1k, L_ef, d_1 and l_s for display. The
      ' stored values themselves stay unscaled and are used unscaled in the capacity formulas.
      .Add("xf1k", (SrListe(SchraubenIndex).xf1k * 10).ToString("0.00000"))

      .Add("f_1SpdN", (10 * CurVar.Berechnungen.SrN.GeWiSp.f1k).ToString("0.00"))
      .Add("f_1KbdN", (10 * CurVar.Berechnungen.SrN.GeWiKb.f1k).ToString("0.00"))
      .Add("l_efSpN", (10 * CurVar.Berechnungen.SrN.GeWiSp.L_ef).ToString("0"))
      .Add("l_efKbN", (10 * CurVar.Berechnungen.SrN.GeWiKb.L_ef).ToString("0"))
      .Add("Alfa_SpN", CurVar.Berechnungen.SrN.GeWiSp.ParaWT.ALFA_Grad.ToString("0.0"))
      .Add("Beta_SpN", CurVar.Berechnungen.SrN.GeWiSp.ParaWT.BETA_Grad.ToString("0.0"))
      .Add("Alfa_KbN", CurVar.Berechnungen.SrN.GeWiKb.ParaWT.ALFA_Grad.ToString("0.0"))
      .Add("Beta_KbN", CurVar.Berechnungen.SrN.GeWiKb.ParaWT.BETA_Grad.ToString("0.0"))
      .Add("k_axSpN", CurVar.Berechnungen.SrN.GeWiSp.ParaWT.kaxSH.ToString("0.00"))
      ' The Kb value for N is taken from kaxHH, not kaxSH, which matches the factor used for
      ' R_KbN_ax_d further down.
      .Add("k_axKbN", CurVar.Berechnungen.SrN.GeWiKb.ParaWT.kaxHH.ToString("0.00"))
      .Add("d_Sr", (SrListe(SchraubenIndex).d_1 * 10).ToString("0.0"))
      .Add("eps_KbN", CurVar.Berechnungen.SrN.GeWiKb.ParaWT.Eps.ToString("0.0"))
      .Add("epsFaktor_KbN", CurVar.Berechnungen.SrN.GeWiKb.ParaWT.EpsFaktor.ToString("0.0"))

      Dim R_SpV_ax_d, R_KbV_ax_d, R_V_ax_d As Single
      ' Design axial capacity per screw and member is k_mod/1.3 * f1k * kax * EpsFaktor * d_1 *
      ' length. In the V direction the Sp side uses length b and the Kb side uses bKopf. Example:
      ' k_mod 0.8, f1k 1.0, kax 1, EpsFaktor 1, d_1 0.8, b 10 gives 0.8/1.3*0.8*10 ≈ 4.92.
      R_SpV_ax_d = (CurVar.Eingabe.Mat_Sp.k_mod / 1.3 * CurVar.Berechnungen.SrV.GeWiSp.f1k *
                   CurVar.Berechnungen.SrV.GeWiSp.ParaWT.kaxSH *
                   CurVar.Berechnungen.SrV.GeWiSp.ParaWT.EpsFaktor *
                   SrListe(SchraubenIndex).d_1 *
                   SrListe(SchraubenIndex).b)
      R_KbV_ax_d = (CurVar.Eingabe.Mat_Kb.k_mod / 1.3 * CurVar.Berechnungen.SrV.GeWiKb.f1k *
                   CurVar.Berechnungen.SrV.GeWiKb.ParaWT.kaxSH *
                   CurVar.Berechnungen.SrV.GeWiKb.ParaWT.EpsFaktor *
                   SrListe(SchraubenIndex).d_1 *
                   SrListe(SchraubenIndex).bKopf)

      ' The weaker member governs the capacity of a single screw.
      R_V_ax_d = System.Math.Min(R_SpV_ax_d, R_KbV_ax_d)

      .Add("R_V_ax_d_Kb", R_KbV_ax_d.ToString("0.00"))
      .Add("R_V_ax_d_Sp", R_SpV_ax_d.ToString("0.00"))
      .Add("R_V_ax_d", R_V_ax_d.ToString("0.00"))
      ' Total capacity of the required V screw count, e.g. erf_n_V 3 * 4.92 = 14.77.
      .Add("nR_V_ax_d", (CurVar.Berechnungen.erf_n_V * R_V_ax_d).ToString("0.00"))

      .Add("f_1SpdV", (10 * CurVar.Berechnungen.SrV.GeWiSp.f1k).ToString("0.00"))
      .Add("f_1KbdV", (10 * CurVar.Berechnungen.SrV.GeWiKb.f1k).ToString("0.00"))
      .Add("l_efSpV", (10 * CurVar.Berechnungen.SrV.GeWiSp.L_ef).ToString("0"))
      .Add("l_efKbV", (10 * CurVar.Berechnungen.SrV.GeWiKb.L_ef).ToString("0"))
      .Add("Alfa_SpV", CurVar.Berechnungen.SrV.GeWiSp.ParaWT.ALFA_Grad.ToString("0.0"))
      .Add("Beta_SpV", CurVar.Berechnungen.SrV.GeWiSp.ParaWT.BETA_Grad.ToString("0.0"))
      .Add("Alfa_KbV", CurVar.Berechnungen.SrV.GeWiKb.ParaWT.ALFA_Grad.ToString("0.0"))
      .Add("Beta_KbV", CurVar.Berechnungen.SrV.GeWiKb.ParaWT.BETA_Grad.ToString("0.0"))
      .Add("k_axSpV", CurVar.Berechnungen.SrV.GeWiSp.ParaWT.kaxSH.ToString("0.00"))
      .Add("k_axKbV", CurVar.Berechnungen.SrV.GeWiKb.ParaWT.kaxSH.ToString("0.00"))
      .Add("eps_KbV", CurVar.Berechnungen.SrV.GeWiKb.ParaWT.Eps.ToString("0.0"))
      .Add("epsFaktor_KbV", CurVar.Berechnungen.SrV.GeWiKb.ParaWT.EpsFaktor.ToString("0.0"))

      Dim R_SpN_ax_d, R_KbN_ax_d, R_N_ax_d As Single
      ' In the N direction the lengths are swapped relative to V: bKopf goes with Sp and b goes
      ' with Kb.
      R_SpN_ax_d = (CurVar.Eingabe.Mat_Sp.k_mod / 1.3 * CurVar.Berechnungen.SrN.GeWiSp.f1k *
                   CurVar.Berechnungen.SrN.GeWiSp.ParaWT.kaxSH *
                   CurVar.Berechnungen.SrN.GeWiSp.ParaWT.EpsFaktor *
                   SrListe(SchraubenIndex).d_1 *
                   SrListe(SchraubenIndex).bKopf)

      R_KbN_ax_d = (CurVar.Eingabe.Mat_Kb.k_mod / 1.3 * CurVar.Berechnungen.SrN.GeWiKb.f1k *
                   CurVar.Berechnungen.SrN.GeWiKb.ParaWT.kaxHH *
                   CurVar.Berechnungen.SrN.GeWiKb.ParaWT.EpsFaktor *
                   SrListe(SchraubenIndex).d_1 *
                   SrListe(SchraubenIndex).b)

      R_N_ax_d = System.Math.Min(R_SpN_ax_d, R_KbN_ax_d)

      .Add("R_N_ax_d_Kb", R_KbN_ax_d.ToString("0.00"))
      .Add("R_N_ax_d_Sp", R_SpN_ax_d.ToString("0.00"))
      .Add("R_N_ax_d", R_N_ax_d.ToString("0.00"))
      .Add("nR_N_ax_d", (CurVar.Berechnungen.erf_n_N * R_N_ax_d).ToString("0.00"))


      ' Builds the text "n_0_N x n_90_N + n_0_V x n_90_V type d x l (ZulNr)". For example counts
      ' 2,1,3,1 with d_1 0.8 and l_s 30 give "2 x 1 + 3 x 1 <type> 8.0x300 (...)".
      .Add("Schraube", CurVar.Berechnungen.n_0_N & " x " & CurVar.Berechnungen.n_90_N & " + " & CurVar.Berechnungen.n_0_V & " x " & CurVar.Berechnungen.n_90_V & " " & SrListe(SchraubenIndex).VM_Typ & " " _
                      & (SrListe(SchraubenIndex).d_1 * 10).ToString("0.0") & "x" & (SrListe(SchraubenIndex).l_s * 10).ToString("0") & " (" & SrListe(SchraubenIndex).ZulNr & ")")


      ' Total screw count as the sum of both grids, e.g. 2*1 + 3*1 = 5.
      .Add("n_Sr", (CurVar.Berechnungen.n_0_N * CurVar.Berechnungen.n_90_N + CurVar.Berechnungen.n_0_V * CurVar.Berechnungen.n_90_V).ToString("0"))

      ' Produces one setting depth per V row, joined by " / ". If n_0_V is 0 or less the loop does
      ' not run and SetztiefeV stays empty.
      For i = 1 To CurVar.Berechnungen.n_0_V
        ' The start depth min(h_Kb, l_s*0.5/0.7) is turned into a horizontal offset by dividing by
        ' tan(DN). It is then shifted by (i - n_0_V)*a1_V, turned back with tan and reduced by
        ' l_s/2, so the last row has no shift. Example: h_Kb 20, l_s 30, DN 45°, a1_V 4, n_0_V 2
        ' gives min 20, then (20 - 4) - 15 = 1.0 and 20 - 15 = 5.0, so "1.0 / 5.0".
        Setztiefe = Setztiefe & IIf(Setztiefe = "", "", " / ") & _
                    ( _
                      (((System.Math.Min(CurVar.Eingabe.h_Kb, (SrListe(SchraubenIndex).l_s * 0.5 / 0.7)) / System.Math.Tan(CurVar.Berechnungen.DN_Rad) + (-(CurVar.Berechnungen.n_0_V - 1) + (i - 1)) * CurVar.Berechnungen.a1_V) * System.Math.Tan(CurVar.Berechnungen.DN_Rad))) _
                      - SrListe(SchraubenIndex).l_s / 2 _
                     ).ToString("0.0")

      Next
      ' The N setting depth is h_Sp minus half the screw length, e.g. 24 - 15 = 9.0.
      .Add("SetztiefeN", (CurVar.Eingabe.h_Sp - 0.5 * SrListe(SchraubenIndex).l_s).ToString("0.0"))
      .Add("SetztiefeV", Setztiefe)


      .Add("NameSB", CurSachbearbeiter.Name)

      ' The ", Tel " and ", Fax " labels are added only when a number exists, so empty entries
      ' leave no dangling label.
      .Add("TelSB", IIf(CurSachbearbeiter.Tel = "", "", ", Tel " & CurSachbearbeiter.Tel))
      .Add("FaxSB", IIf(CurSachbearbeiter.Fax = "", "", ", Fax " & CurSachbearbeiter.Fax))
      ' Today's date is formatted as day.month.year.
      .Add("Datum", Today.ToString("dd.MM.yyyy"))


    End With
  End Sub
End Module
