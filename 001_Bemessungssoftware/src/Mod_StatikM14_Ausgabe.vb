''' <summary>
''' Fills the shared OutputVariables key/value collection with formatted strings for the report of a
''' two-component beam connection joined by screws. The screw check Nachweis_M14_SelectedScrew is
''' called first, before any value is read. The collection is then cleared and entries are added in
''' this order: connection type, beam 1 (timber or steel), beam 2 (always timber), general loads,
''' screw input and output, per-equation resistances, deflections, load case tables and clerk data.
''' Keys ending in 1 or 2 refer to the beam. Tags such as [TIEF], [SYM] and [TXTID] are stored
''' unchanged inside the values.
''' </summary>
Module Mod_StatikM14_Ausgabe


    ''' <summary>
    ''' SchraubenIndex must be a valid index into SrListe. The same entry is used for the check and
    ''' for every screw key below.
    ''' </summary>
    Public Sub set_OutputVariablesM14(ByVal CurVar As StatikM14, ByVal SchraubenIndex As Integer)

        ' Runs before anything is cleared or read, so every value taken from CurVar below comes
        ' from a check of the chosen screw.
        Call Nachweis_M14_SelectedScrew(SrListe(SchraubenIndex), CurVar)

        ' Each call starts from an empty collection, so keys from an earlier screw or run are not
        ' kept.
        OutputVariables.Clear()

        With OutputVariables
            ' The connection type fixes the second component's material (H or S), the number of
            ' shear planes and the resistance formula text. If V_Typ matches none of the five
            ' cases, no Mat_BT2, Schnittigkeit or FormelRd entry is added.
            Select Case CurVar.Para.V_Typ
                Case Is = "HH" 'Vollholz - Vollholz

                    .Add("Mat_BT2", "H")
                    .Add("Schnittigkeit", "1")
                    .Add("FormelRd", "(R[TIEF]min,d[/TIEF] + [SYM]D[/SYM]R[TIEF]d[/TIEF])")
                Case Is = "HHH"

                    .Add("Mat_BT2", "H")
                    .Add("Schnittigkeit", "2")
                    .Add("FormelRd", "R[TIEF]min,d[/TIEF]")
                Case Is = "SH"

                    .Add("Mat_BT2", "S")
                    .Add("Schnittigkeit", "1")
                    .Add("FormelRd", "Min[R[TIEF]min,d[/TIEF] + [SYM]D[/SYM]R[TIEF]d[/TIEF]; V[TIEF]l,R,d[/TIEF]]")
                Case Is = "SHS"

                    .Add("Mat_BT2", "S")
                    .Add("Schnittigkeit", "2")
                    ' In the double-shear steel-timber-steel case, the steel limit enters the
                    ' formula twice.
                    .Add("FormelRd", "Min[R[TIEF]min,d[/TIEF]; 2 · V[TIEF]l,R,d[/TIEF]]")
                Case Is = "HSH"

                    .Add("Mat_BT2", "S")
                    .Add("Schnittigkeit", "2")
                    .Add("FormelRd", "Min[R[TIEF]min,d[/TIEF]; V[TIEF]l,R,d[/TIEF]]")
            End Select

            Dim i As Integer
            ' k_mod_q is reused: it is first set for beam 1 in the timber branch, then overwritten
            ' for beam 2.
            Dim k_mod_q As Single

            'Beam 1
            If CurVar.Eingabe.VerstaerkungHolz Then
                'Holz - Holz
                i = 1
                ' Design strengths below follow kmod · f_k / 1.3. For example, kmod 0.8 and f_mk
                ' 24 give 0.8 · 24 / 1.3 = 14.77.
                k_mod_q = CurVar.Ergebnisse.k_mod1_q

                .Add("IsStahl", "FALSE")
                .Add("b" & i, CurVar.Para.Holz1.t.ToString("0.0"))
                .Add("h" & i, CurVar.Para.Holz1.h.ToString("0.0"))
                .Add("A" & i, CurVar.Para.Holz1.Querschnittswerte.A.ToString("0.0"))
                .Add("Wy" & i, CurVar.Para.Holz1.Querschnittswerte.Wy.ToString("0.0"))
                .Add("Iy" & i, CurVar.Para.Holz1.Querschnittswerte.Iy.ToString("0.0"))

                .Add("Mat" & i, CurVar.Para.Holz1.MatProp.Material.Name)
                .Add("FKL" & i, CurVar.Para.Holz1.MatProp.FKL.Name)
                .Add("kmod" & i, k_mod_q.ToString("0.00"))
                .Add("kmodM" & i, CurVar.Ergebnisse.SG_1.k_mod_M.ToString("0.00"))
                .Add("kmodQ" & i, CurVar.Ergebnisse.SG_1.k_mod_Q.ToString("0.00"))

                ' KF_Winkel is held in radians and is shown in degrees. For example, π/2 becomes
                ' 90.0.
                .Add("KFW" & i, (CurVar.Para.Holz1.KF_Winkel * 180 / Math.PI).ToString("0.0"))
                ' Bending uses SG_1.k_mod_M, compression and tension use k_mod_q, and shear uses
                ' SG_1.k_mod_Q. The three kmod values can therefore differ for one beam.
                .Add("f_md" & i, (CurVar.Ergebnisse.SG_1.k_mod_M * CurVar.Para.Holz1.MatProp.charWerte.f_mk / 1.3).ToString("0.00"))
                .Add("f_cd" & i, (k_mod_q * CurVar.Para.Holz1.MatProp.charWerte.f_c0k / 1.3).ToString("0.00"))
                .Add("f_td" & i, (k_mod_q * CurVar.Para.Holz1.MatProp.charWerte.f_t0k / 1.3).ToString("0.00"))
                .Add("f_vd" & i, (CurVar.Ergebnisse.SG_1.k_mod_Q * CurVar.Para.Holz1.MatProp.charWerte.f_vk / 1.3).ToString("0.00"))
                .Add("Emean" & i, CurVar.Para.Holz1.MatProp.charWerte.E_0mean.ToString("0.00"))
                .Add("ROH" & i, CurVar.Para.Holz1.MatProp.charWerte.ROH.ToString("0"))
                .Add("f_h1k" & i, CurVar.Para.Holz1.MatProp.Lockleibung.f_hALFAk.ToString("0.00"))
                .Add("f_h1d" & i, (CurVar.Ergebnisse.k_mod1_q * CurVar.Para.Holz1.MatProp.Lockleibung.f_hALFAk / 1.3).ToString("0.00"))
                .Add("f_q" & i, CurVar.Ergebnisse.f_1.ToString("0.00"))
                ' The shown load is 100 · f_1 · q1_d. For example, f_1 = 0.5 and q1_d = 0.02 give
                ' 1.00.
                .Add("q_d" & i, (100.0F * CurVar.Ergebnisse.f_1 * CurVar.Ergebnisse.q1_d).ToString("0.00"))
                .Add("M_d" & i, CurVar.Ergebnisse.SG_1.My.ToString("0"))
                .Add("Kombi_M" & i, CurVar.Ergebnisse.SG_1.Kombi_M.ToString("0"))
                .Add("V_d" & i, CurVar.Ergebnisse.SG_1.Qz.ToString("0.00"))
                .Add("Kombi_V" & i, CurVar.Ergebnisse.SG_1.Kombi_V.ToString("0"))
                .Add("Sigma_M" & i, CurVar.Ergebnisse.SIG_1.SigBy.ToString("0.00"))

                ' Utilization is stress divided by the design strength computed as in f_md1. For
                ' example, 10 / 14.77 gives 0.68. The arithmetic is floating-point, so a zero
                ' strength yields Infinity or NaN rather than an exception.
                .Add("mue_M" & i, (CurVar.Ergebnisse.SIG_1.SigBy / (CurVar.Ergebnisse.SG_1.k_mod_M * CurVar.Para.Holz1.MatProp.charWerte.f_mk / 1.3)).ToString("0.00"))
                .Add("Tau_V" & i, CurVar.Ergebnisse.SIG_1.TauZ.ToString("0.00"))
                .Add("mue_V" & i, (CurVar.Ergebnisse.SIG_1.TauZ / (CurVar.Ergebnisse.SG_1.k_mod_Q * CurVar.Para.Holz1.MatProp.charWerte.f_vk / 1.3)).ToString("0.00"))
            Else
                'Stahl - Holz
                i = 1
                ' The steel branch adds the same keys as the timber branch, so the report finds
                ' every beam 1 key either way. Timber-only values are shown as "---".
                .Add("IsStahl", "TRUE")

                .Add("b" & i, CurVar.Para.Stahl.t.ToString("0.0"))
                .Add("h" & i, CurVar.Para.Stahl.h.ToString("0.0"))
                .Add("A" & i, CurVar.Para.Stahl.Querschnittswerte.A.ToString("0.0"))
                .Add("Wy" & i, CurVar.Para.Stahl.Querschnittswerte.Wy.ToString("0.0"))
                .Add("Iy" & i, CurVar.Para.Stahl.Querschnittswerte.Iy.ToString("0.0"))

                .Add("Mat" & i, CurVar.Para.Stahl.Bezeichnung)
                .Add("FKL" & i, CurVar.Para.Stahl.Bezeichnung)
                .Add("kmod" & i, "---")
                .Add("kmodM" & i, "---")
                .Add("kmodQ" & i, "---")

                .Add("KFW" & i, "---")
                ' Steel strengths use f_yk / 1.1, and shear additionally divides by √3. For
                ' example, f_yk 23.5 gives 21.36 for f_md1 and 23.5 / (1.732 · 1.1) = 12.33 for
                ' f_vd1.
                .Add("f_md" & i, (CurVar.Para.Stahl.f_yk / 1.1).ToString("0.00"))
                .Add("f_cd" & i, (CurVar.Para.Stahl.f_yk / 1.1).ToString("0.00"))
                .Add("f_td" & i, (CurVar.Para.Stahl.f_yk / 1.1).ToString("0.00"))
                .Add("f_vd" & i, (CurVar.Para.Stahl.f_yk / (Math.Sqrt(3) * 1.1)).ToString("0.00"))
                ' This is a fixed text and does not depend on the steel input.
                .Add("Emean" & i, "21000")

                .Add("ROH" & i, "---")
                .Add("f_h1k" & i, "---")
                .Add("f_h1d" & i, "---")


                .Add("f_q" & i, CurVar.Ergebnisse.f_1.ToString("0.00"))
                .Add("q_d" & i, (100.0F * CurVar.Ergebnisse.f_1 * CurVar.Ergebnisse.q1_d).ToString("0.00"))
                .Add("M_d" & i, CurVar.Ergebnisse.SG_1.My.ToString("0"))
                .Add("Kombi_M" & i, CurVar.Ergebnisse.SG_1.Kombi_M.ToString("0"))

                .Add("V_d" & i, CurVar.Ergebnisse.SG_1.Qz.ToString("0.00"))
                .Add("Kombi_V" & i, CurVar.Ergebnisse.SG_1.Kombi_V.ToString("0"))
                .Add("Sigma_M" & i, CurVar.Ergebnisse.SIG_1.SigBy.ToString("0.00"))

                .Add("mue_M" & i, (CurVar.Ergebnisse.SIG_1.SigBy / (CurVar.Ergebnisse.SG_1.k_mod_M * CurVar.Para.Stahl.f_yk / 1.1)).ToString("0.00"))
                .Add("Tau_V" & i, CurVar.Ergebnisse.SIG_1.TauZ.ToString("0.00"))
                .Add("mue_V" & i, (CurVar.Ergebnisse.SIG_1.TauZ / (CurVar.Ergebnisse.SG_1.k_mod_Q * CurVar.Para.Stahl.f_yk / (Math.Sqrt(3) * 1.1))).ToString("0.00"))
            End If

            'Beam 2
            i = 2
            ' Beam 2 is always read from Holz2. Its keys end in 2 and use the same formulas as
            ' timber beam 1.
            k_mod_q = CurVar.Ergebnisse.k_mod2_q

            .Add("b" & i, CurVar.Para.Holz2.t.ToString("0.0"))
            .Add("h" & i, CurVar.Para.Holz2.h.ToString("0.0"))
            .Add("A" & i, CurVar.Para.Holz2.Querschnittswerte.A.ToString("0.0"))
            .Add("Wy" & i, CurVar.Para.Holz2.Querschnittswerte.Wy.ToString("0.0"))
            .Add("Iy" & i, CurVar.Para.Holz2.Querschnittswerte.Iy.ToString("0.0"))

            .Add("Mat" & i, CurVar.Para.Holz2.MatProp.Material.Name)
            .Add("FKL" & i, CurVar.Para.Holz2.MatProp.FKL.Name)
            .Add("KFW" & i, (CurVar.Para.Holz2.KF_Winkel * 180 / Math.PI).ToString("0.0"))
            .Add("Emean" & i, (CurVar.Para.Holz2.MatProp.charWerte.E_0mean).ToString("0.00"))
            .Add("ROH" & i, CurVar.Para.Holz2.MatProp.charWerte.ROH.ToString("0"))
            .Add("f_h1k" & i, CurVar.Para.Holz2.MatProp.Lockleibung.f_hALFAk.ToString("0.00"))
            .Add("f_md" & i, (CurVar.Ergebnisse.SG_2.k_mod_M * CurVar.Para.Holz2.MatProp.charWerte.f_mk / 1.3).ToString("0.00"))
            .Add("f_cd" & i, (k_mod_q * CurVar.Para.Holz2.MatProp.charWerte.f_c0k / 1.3).ToString("0.00"))
            .Add("f_td" & i, (k_mod_q * CurVar.Para.Holz2.MatProp.charWerte.f_t0k / 1.3).ToString("0.00"))
            .Add("f_vd" & i, (CurVar.Ergebnisse.SG_2.k_mod_Q * CurVar.Para.Holz2.MatProp.charWerte.f_vk / 1.3).ToString("0.00"))
            .Add("f_h1d" & i, (CurVar.Ergebnisse.k_mod2_q * CurVar.Para.Holz2.MatProp.Lockleibung.f_hALFAk / 1.3).ToString("0.00"))
            .Add("kmod" & i, k_mod_q.ToString("0.00"))
            .Add("kmodM" & i, CurVar.Ergebnisse.SG_2.k_mod_M.ToString("0.00"))
            .Add("kmodQ" & i, CurVar.Ergebnisse.SG_2.k_mod_Q.ToString("0.00"))

            .Add("f_q" & i, CurVar.Ergebnisse.f_2.ToString("0.00"))
            .Add("q_d" & i, (100.0F * CurVar.Ergebnisse.f_2 * CurVar.Ergebnisse.q2_d).ToString("0.00"))
            .Add("M_d" & i, CurVar.Ergebnisse.SG_2.My.ToString("0"))
            .Add("Kombi_M" & i, CurVar.Ergebnisse.SG_2.Kombi_M.ToString("0"))

            .Add("V_d" & i, CurVar.Ergebnisse.SG_2.Qz.ToString("0.00"))
            .Add("Kombi_V" & i, CurVar.Ergebnisse.SG_2.Kombi_V.ToString("0"))
            .Add("Sigma_M" & i, CurVar.Ergebnisse.SIG_2.SigBy.ToString("0.00"))

            .Add("mue_M" & i, (CurVar.Ergebnisse.SIG_2.SigBy / (CurVar.Ergebnisse.SG_2.k_mod_M * CurVar.Para.Holz2.MatProp.charWerte.f_mk / 1.3)).ToString("0.00"))
            .Add("Tau_V" & i, CurVar.Ergebnisse.SIG_2.TauZ.ToString("0.00"))
            .Add("mue_V" & i, (CurVar.Ergebnisse.SIG_2.TauZ / (CurVar.Ergebnisse.SG_2.k_mod_Q * CurVar.Para.Holz2.MatProp.charWerte.f_vk / 1.3)).ToString("0.00"))

            'Beam 1&2 etc. General
            .Add("LSys", (CurVar.Eingabe.LSys / 100.0F).ToString("0.00"))
            .Add("gLast", (CurVar.Eingabe.g * 100.0F).ToString("0.00"))
            .Add("pLast", (CurVar.Eingabe.q1 * 100.0F).ToString("0.00"))
            ' pLast and p1Last carry the same value q1.
            .Add("p1Last", (CurVar.Eingabe.q1 * 100.0F).ToString("0.00"))
            .Add("p2Last", (CurVar.Eingabe.q2 * 100.0F).ToString("0.00"))
            ' Assumes EinzelLastfall has an element at index 2. Its KLED is looked up in ListeKLED
            ' to give the load duration text.
            .Add("LED", ListeKLED(EinzelLastfall(2).KLED))
            .Add("qLast", (CurVar.Ergebnisse.q_d_Beam * 100.0F).ToString("0.00"))
            .Add("kmod1_VM", CurVar.Ergebnisse.k_mod1_q.ToString("0.00"))
            .Add("kmod2_VM", CurVar.Ergebnisse.k_mod2_q.ToString("0.00"))
            .Add("LED_1", ListeKLED(EinzelLastfall(2).KLED))

            ' LED_2 exists only when an element at index 3 exists, so the report must cope with
            ' the key being absent.
            If UBound(EinzelLastfall) > 2 Then
                .Add("LED_2", ListeKLED(EinzelLastfall(3).KLED))
            End If
            .Add("NKL", CurVar.Eingabe.Nutzung.NKL_Text)

            'Input Schrauben / Drops

            'Nicht schöne Lösung, aber es bestehen mehr zweifel
            If CurVar.Eingabe.ALFA_Sr_GRAD = 90 Then
                If CurVar.Eingabe.VerstaerkungHolz Then
                    .Add("ALFA_SR", CurVar.Eingabe.ALFA_Sr_GRAD.ToString("0"))
                    .Add("ALFA_SR90_HH", "TRUE")
                    .Add("ALFA_SR90_SH3", "FALSE")
                    .Add("ALFA_SR90_SH5", "FALSE")
                Else
                    .Add("ALFA_SR", CurVar.Eingabe.ALFA_Sr_GRAD.ToString("0"))
                    .Add("ALFA_SR90_HH", "FALSE")

                    ' With steel, an upper bound of 3 (four resistance entries) selects SH3. Any
                    ' other count selects SH5.
                    If UBound(CurVar.Para.BemWerte) = 3 Then
                        .Add("ALFA_SR90_SH3", "TRUE")
                        .Add("ALFA_SR90_SH5", "FALSE")
                    Else
                        .Add("ALFA_SR90_SH3", "FALSE")
                        .Add("ALFA_SR90_SH5", "TRUE")
                    End If
                End If
            Else
                .Add("ALFA_SR", CurVar.Eingabe.ALFA_Sr_GRAD.ToString("0"))
                .Add("ALFA_SR90_HH", "FALSE")
                .Add("ALFA_SR90_SH3", "FALSE")
                .Add("ALFA_SR90_SH5", "FALSE")
            End If

            'Output Schrauben / Drops
            .Add("eVM", CurVar.Ergebnisse.eVM.ToString("0.0"))
            .Add("l_effKopf", CurVar.Para.VM.VMKopf.L_ef.ToString("0.0"))
            .Add("l_effSchaft", CurVar.Para.VM.VMSchaft.L_ef.ToString("0.0"))
            .Add("l_effSpitze", CurVar.Para.VM.VMSpitze.L_ef.ToString("0.0"))
            .Add("s_VM", CurVar.Para.VM.Setztiefe.ToString("0.0"))
            .Add("f_1k", CurVar.Para.VM.MainParas.f_1k.ToString("0.00"))
            ' For these three screw types, f_2k is fixed at "1.00" instead of taking the computed
            ' value.
            If SrListe(SchraubenIndex).VM_Typ = "Ecofast ASSY II vz." Or SrListe(SchraubenIndex).VM_Typ = "ASSY 3.0" Or SrListe(SchraubenIndex).VM_Typ = "ASSY 3.0 SK" Then

                .Add("f_2k", "1.00")
            Else
                .Add("f_2k", CurVar.Para.VM.MainParas.f_2k.ToString("0.00"))
            End If
            .Add("M_yk", CurVar.Para.VM.MainParas.M_yk.ToString("0.00"))
            .Add("M_yd", CurVar.Para.VM.MainParas.M_yd.ToString("0.00"))
            .Add("R_axk", CurVar.Para.VM.MainParas.R_axk.ToString("0.00"))
            .Add("g_M_VM", CurVar.Para.VM.MainParas.g_Max.ToString("0.00"))
            .Add("R_axd", CurVar.Para.VM.MainParas.R_axd.ToString("0.00"))
            .Add("R_kid", CurVar.Ergebnisse.R_kid.ToString("0.00"))
            .Add("R_90d", CurVar.Ergebnisse.R_90d.ToString("0.00"))

            .Add("vorgebohrt", IIf(CurVar.Para.VM.Vorgebohrt, "TRUE", "FALSE"))
            ' The formula texts for f_1k and f_2k depend only on the screw type name.
            .Add("Formel_f1k", get_FormelText_f1k(SrListe(SchraubenIndex).VM_Typ))
            .Add("Formel_f2k", get_FormelText_f2k(SrListe(SchraubenIndex).VM_Typ))

            ' The arrangement text ID follows from the counts: one component with nVM = 1 gives
            ' 0003, one component with any other nVM gives 0004, and any other nBauteile gives
            ' 0005.
            If CurVar.Eingabe.nBauteile = 1 Then
                If CurVar.Eingabe.nVM = 1 Then
                    .Add("SrAnordnung", "[TXTID]M14-P-0003[/TXTID]")
                Else
                    .Add("SrAnordnung", "[TXTID]M14-P-0004[/TXTID]")
                End If
            Else
                .Add("SrAnordnung", "[TXTID]M14-P-0005[/TXTID]")
            End If

            ' Per-equation rows exist only at a screw angle of 90°. At other angles no
            ' FormelDruck, R_id, Gleichung, Zusatz or dR_d keys are added.
            If CurVar.Eingabe.ALFA_Sr_GRAD = 90 Then
                ' i is reused as the loop index here, since the beam index is no longer needed.
                For i = 0 To UBound(CurVar.Para.BemWerte)
                    .Add("FormelDruck" & i, "TRUE")
                    .Add("R_" & i & "d", CurVar.Para.BemWerte(i).R_d.ToString("0.00"))
                    .Add("Gleichung" & i, CurVar.Para.BemWerte(i).Gleichung)
                    If i = 0 Then
                        ' The note for row 0 becomes a text ID when its Zusatz is "(3)". The
                        ' Zusatz of the other rows is shown only in that same case.
                        If CurVar.Para.BemWerte(i).Zusatz = "(3)" Then
                            .Add("Zusatz" & i, "[TXTID]M03-P-0046[/TXTID]")
                        Else
                            .Add("Zusatz" & i, "")
                        End If
                    Else
                        If CurVar.Para.BemWerte(0).Zusatz = "(3)" Then
                            .Add("Zusatz" & i, CurVar.Para.BemWerte(i).Zusatz)
                        Else
                            .Add("Zusatz" & i, "")
                        End If
                    End If
                Next
                ' Unused slots up to index 9 are filled with FALSE and empty texts, so the report
                ' always finds slots 0 to 9. Zusatz is not added for these slots. If BemWerte
                ' reaches index 9 or beyond, this loop does not run.
                For i = UBound(CurVar.Para.BemWerte) + 1 To 9
                    .Add("FormelDruck" & i, "FALSE")
                    .Add("R_" & i & "d", "")
                    .Add("Gleichung" & i, "")
                Next
                .Add("dR_d", CurVar.Para.dR_d.ToString("0.00"))
            End If

            .Add("V_lRd", CurVar.Para.NW_Stahl.R_d.ToString("0.00"))
            ' The screw count is nVM · ceil(LSys / eVM). For example, nVM 2, LSys 450 and eVM 20
            ' give 2 · ceil(22.5) = 46. An eVM of 0 makes the quotient infinite, and CInt then
            ' throws an OverflowException.
            Dim n As Integer = CInt(CurVar.Eingabe.nVM * Math.Ceiling(CurVar.Eingabe.LSys / CurVar.Ergebnisse.eVM))
            .Add("nVM", n.ToString("0"))

            .Add("F_90d", CurVar.Ergebnisse.F_90d.ToString("0.00"))
            ' Screw utilization is the acting force divided by the resistance R_90d.
            .Add("mue_VM", (CurVar.Ergebnisse.F_90d / CurVar.Ergebnisse.R_90d).ToString("0.00"))

            ' Builds the summary line from the count, type, d_1 and l_s (both multiplied by 10),
            ' approval number and spacing. For example, d_1 0.8 and l_s 30 give "8.0x300".
            .Add("Schrauben", n.ToString("0") & " x " & SrListe(SchraubenIndex).VM_Typ & " " & (SrListe(SchraubenIndex).d_1 * 10).ToString("0.0") & "x" & (SrListe(SchraubenIndex).l_s * 10).ToString("0") & " (" & SrListe(SchraubenIndex).ZulNr & "), e[TIEF]VM[/TIEF] = " & CurVar.Ergebnisse.eVM.ToString("0.0") & "cm")
            'Nach DIN 1052
            .Add("zul_w1", (CurVar.Eingabe.LSys / 300.0F).ToString("0.00"))
            .Add("zul_w2", (CurVar.Eingabe.LSys / 200.0F).ToString("0.00"))

            .Add("w_Qinst_1", CurVar.Ergebnisse.Verformungen.w_charakt_1.ToString("0.00"))
            ' Each deflection is paired with the combination number it came from. Combinations 10,
            ' 11 and 12 match the tables added below.
            .Add("Kombi_10", CurVar.Ergebnisse.Verformungen.LF_Kombi_10.ToString("0"))

            .Add("w_Qinst_2", CurVar.Ergebnisse.Verformungen.w_charakt_2.ToString("0.00"))
            .Add("Kombi_11", CurVar.Ergebnisse.Verformungen.LF_Kombi_11.ToString("0"))

            .Add("w_quasi_staendig", CurVar.Ergebnisse.Verformungen.w_quasi_staendig.ToString("0.00"))
            .Add("Kombi_12", CurVar.Ergebnisse.Verformungen.LF_Kombi_12.ToString("0"))

            'Lastfälle / kombination 
            .Add("Tab_EZL", get_PrintCodeEinzellastfaelle())
            ' Tables are produced for combination 1 and for the three deflection combinations 10,
            ' 11 and 12.
            .Add("Tab_LF_Kombi_1", get_PrintCodeKombinationen(1))
            .Add("Tab_LF_Kombi_10", get_PrintCodeKombinationen(10))
            .Add("Tab_LF_Kombi_11", get_PrintCodeKombinationen(11))
            .Add("Tab_LF_Kombi_12", get_PrintCodeKombinationen(12))

            .Add("NameSB", CurSachbearbeiter.Name)
            ' The ", Tel" and ", Fax" prefixes are added only when a number exists, so an empty
            ' field leaves no separator behind.
            .Add("TelSB", (IIf(CurSachbearbeiter.Tel = "", "", ", Tel " & CurSachbearbeiter.Tel)))
            .Add("FaxSB", (IIf(CurSachbearbeiter.Fax = "", "", ", Fax " & CurSachbearbeiter.Fax)))
            ' The date is always today's, formatted as day.month.year.
            .Add("Datum", Today.ToString("dd.MM.yyyy"))

        End With
    End Sub

End Module
