' Turns the M06 check of a connection with one chosen screw into named, formatted text values.
' After the check has run for that screw on the shared state, the axial resistance of the HT-to-NT
' screw is computed locally from effective thread lengths, strengths and k_ax factors. With screw
' pairs, the reverse screw is computed the same way, and the smaller of the two governs. The
' results, together with material, geometry, angle, transverse-tension and contact data, go under
' string keys into the module-level OutputVariables collection, which is emptied first.
Imports AllgemeineRoutinen.AllgemeineRoutinenClass

Module Mod_StatikM06_Ausgabe

    ''' <summary>
    ''' SchraubenIndex selects the entry of SrListe whose type, diameter, length, k and ZulNr are
    ''' read throughout. CurVar is handed to the check by reference before anything is read from it.
    ''' </summary>
    Public Sub set_OutputVariablesM06(ByRef CurVar As Statik_M06, ByVal SchraubenIndex As Integer)
        ' Runs the check for the selected screw before any CurVar value below is read, so those
        ' values come after this call.
        Nachweis_M06_SelectedScrew(SrListe(SchraubenIndex), CurVar)

        With OutputVariables
            ' Emptied first so the collection holds only this call's entries.
            .Clear()

            Dim A_RHO_HT As Single
            Dim A_RHO_NT As Single
            Dim k_mod_HT As Single
            Dim V_axR2 As Single
            Dim V_axR1 As Single
            Dim k_mod_NT As Single
            Dim V_axR As Single

            ' Number of screws over all groups: two per group with pairs, one without. For
            ' example, nGrp = 3 gives 6 or 3. The same product is reported as n_Sr and multiplies
            ' the capacity in V_Ed.
            Dim Anz_Fuge As Integer = (IIf(CurVar.Eingabe.SrPaare, 2, 1) * CurVar.nGrp)

            '------- Umrechnung Formelwerte auf gewählte Schraubenlänge

            Dim l_efHT1 As Single
            Dim l_efNT1 As Single

            Dim l_efHT2 As Single
            Dim l_efNT2 As Single

            Dim R_axHTd1 As Single
            Dim R_axNTd1 As Single

            Dim R_axHTd2 As Single
            Dim R_axNTd2 As Single

            ' For these two types the effective thread length is the smallest of the thread
            ' length, twice the embedded length minus the minimum centroid distance, and the
            ' embedded length itself. For example, L_GeWi 20, shaft 18, free 4 and centroid
            ' distance 6 give min(20, 16, 14) = 14. WT-T uses the full thread length. Any other
            ' type leaves all four lengths at zero.
            If SrListe(SchraubenIndex).VM_Typ = "ASSY VG" Or SrListe(SchraubenIndex).VM_Typ = "DoTec/MZS plus" Then
                l_efHT1 = Min(CurVar.SrHtNt.SrO.L_GeWi, 2.0! * (CurVar.SrHtNt.L_SchachtO - CurVar.SrHtNt.L_FreiO - CurVar.SrHtNt.SrO.Min_aGeWiSchwerpunkt), CurVar.SrHtNt.L_SchachtO - CurVar.SrHtNt.L_FreiO)
                l_efNT1 = Min(CurVar.SrHtNt.SrU.L_GeWi, 2.0! * (CurVar.SrHtNt.L_SchachtU - CurVar.SrHtNt.L_FreiU - CurVar.SrHtNt.SrU.Min_aGeWiSchwerpunkt), CurVar.SrHtNt.L_SchachtU - CurVar.SrHtNt.L_FreiU)

                l_efHT2 = Min(CurVar.SrNtHt.SrO.L_GeWi, 2.0! * (CurVar.SrNtHt.L_SchachtO - CurVar.SrNtHt.L_FreiO - CurVar.SrNtHt.SrO.Min_aGeWiSchwerpunkt), CurVar.SrNtHt.L_SchachtO - CurVar.SrNtHt.L_FreiO)
                l_efNT2 = Min(CurVar.SrNtHt.SrU.L_GeWi, 2.0! * (CurVar.SrNtHt.L_SchachtU - CurVar.SrNtHt.L_FreiU - CurVar.SrNtHt.SrU.Min_aGeWiSchwerpunkt), CurVar.SrNtHt.L_SchachtU - CurVar.SrNtHt.L_FreiU)

            ElseIf SrListe(SchraubenIndex).VM_Typ = "WT-T" Then
                l_efHT1 = CurVar.SrHtNt.SrO.L_GeWi
                l_efNT1 = CurVar.SrHtNt.SrU.L_GeWi

                l_efHT2 = CurVar.SrNtHt.SrO.L_GeWi
                l_efNT2 = CurVar.SrNtHt.SrU.L_GeWi
            End If


            ' Strength of each side is k_mod / 1.3 · f_1k. HT takes SrHtNt.SrO and NT takes
            ' SrHtNt.SrU.
            A_RHO_HT = CurVar.SrHtNt.SrO.k_mod / 1.3 * CurVar.SrHtNt.SrO.f_1k
            A_RHO_NT = CurVar.SrHtNt.SrU.k_mod / 1.3 * CurVar.SrHtNt.SrU.f_1k

            ' Each side's resistance is strength · k_ax · l_ef · d_1. HT uses kaxSH, and NT uses
            ' kaxHH and is also scaled by HH_Faktor.
            R_axHTd1 = A_RHO_HT * CurVar.SrHtNt.SrO.ParaWT.kaxSH * l_efHT1 * SrListe(SchraubenIndex).d_1
            R_axNTd1 = CurVar.SrHtNt.HH_Faktor * A_RHO_NT * CurVar.SrHtNt.SrU.ParaWT.kaxHH * l_efNT1 * SrListe(SchraubenIndex).d_1

            ' The first screw is governed by the weaker side or the limit maxR_td, whichever is
            ' lowest. For example, 12.0, 9.5 and 11.0 give 9.5.
            V_axR1 = Min(R_axHTd1, R_axNTd1, CurVar.maxR_td)

            ' This runs after the resistances, so k_ax enters them only once. From here on, the
            ' reported f_1HTd1/f_1NTd1 include k_ax for these types, while WT-T reports the plain
            ' strength.
            If SrListe(SchraubenIndex).VM_Typ = "ASSY VG" Or SrListe(SchraubenIndex).VM_Typ = "DoTec/MZS plus" Then
                A_RHO_HT = CurVar.SrHtNt.SrO.ParaWT.kaxSH * A_RHO_HT
                A_RHO_NT = CurVar.SrHtNt.SrU.ParaWT.kaxHH * A_RHO_NT
            End If


            ' The second screw reads from SrNtHt. Going by the code, k_mod_NT and k_mod_HT hold
            ' strengths (k_mod / 1.3 · f_1k), not k_mod.
            If CurVar.Eingabe.SrPaare Then
                k_mod_NT = CurVar.SrNtHt.SrU.k_mod / 1.3 * CurVar.SrNtHt.SrU.f_1k
                k_mod_HT = CurVar.SrNtHt.SrO.k_mod / 1.3 * CurVar.SrNtHt.SrO.f_1k

                ' The HT-keyed resistance uses SrNtHt.SrU data with l_efNT2. The NT-keyed one uses
                ' SrNtHt.SrO data with HH_Faktor and l_efHT2 shortened by the screw's k. For
                ' example, l_efHT2 14 and k 2 give 12.
                R_axHTd2 = k_mod_NT * CurVar.SrNtHt.SrU.ParaWT.kaxSH * l_efNT2 * SrListe(SchraubenIndex).d_1
                R_axNTd2 = CurVar.SrNtHt.HH_Faktor * k_mod_HT * CurVar.SrNtHt.SrO.ParaWT.kaxHH * (l_efHT2 - SrListe(SchraubenIndex).k) * SrListe(SchraubenIndex).d_1
                ' The second screw is capped by maxR_cd instead of maxR_td.
                V_axR2 = Min(R_axHTd2, R_axNTd2, CurVar.maxR_cd)

                ' Scaled after the resistances, as for the first screw, so that f_1HTd2/f_1NTd2
                ' include k_ax for these types.
                If SrListe(SchraubenIndex).VM_Typ = "ASSY VG" Or SrListe(SchraubenIndex).VM_Typ = "DoTec/MZS plus" Then
                    k_mod_NT = CurVar.SrNtHt.SrU.ParaWT.kaxSH * k_mod_NT
                    k_mod_HT = CurVar.SrNtHt.SrO.ParaWT.kaxHH * k_mod_HT
                End If
            Else
                ' Without pairs, the second direction equals the first, so V_axR equals V_axR1.
                ' R_axHTd2, R_axNTd2 and both second strengths stay zero and are reported as 0.00.
                V_axR2 = V_axR1
            End If


            ' The governing axial resistance is the smaller of the two screws' resistances.
            V_axR = Min(V_axR1, V_axR2)

            ' Flags are written as the text True or False.
            .Add("Paare", IIf(CurVar.Eingabe.SrPaare, "True", "False"))
            .Add("QuerZug", IIf(CurVar.QuerZugNW, "True", "False"))

            ' The k_mod entries report the raw k_mod of SrHtNt, not the derived strengths.
            .Add("b_HT", CurVar.Eingabe.MatHt.t.ToString("0.0"))
            .Add("h_HT", CurVar.Eingabe.MatHt.h.ToString("0.0"))
            .Add("Mat_HT", CurVar.Eingabe.MatHt.MatProp.Material.Name)
            .Add("FKL_HT", CurVar.Eingabe.MatHt.MatProp.FKL.Name)
            .Add("ROH_HT", CurVar.Eingabe.MatHt.MatProp.charWerte.ROH.ToString("0"))
            .Add("k_mod_HT", CurVar.SrHtNt.SrO.k_mod.ToString("0.0"))

            .Add("b_NT", CurVar.Eingabe.MatNt.t.ToString("0.0"))
            .Add("h_NT", CurVar.Eingabe.MatNt.h.ToString("0.0"))
            .Add("Mat_NT", CurVar.Eingabe.MatNt.MatProp.Material.Name)
            .Add("FKL_NT", CurVar.Eingabe.MatNt.MatProp.FKL.Name)
            .Add("ROH_NT", CurVar.Eingabe.MatNt.MatProp.charWerte.ROH.ToString("0"))
            .Add("k_mod_NT", CurVar.SrHtNt.SrU.k_mod.ToString("0.0"))

            Dim rhoKHt As Single
            Dim rhoKNt As Single
            ' For WT-T, the calculation density is clamped to 380–450: 350 becomes 380, 420 stays
            ' and 480 becomes 450. Other types report the raw density.
            If SrListe(SchraubenIndex).VM_Typ = "WT-T" Then
                rhoKHt = CurVar.Eingabe.MatHt.MatProp.charWerte.ROH
                If rhoKHt < 380 Then
                    rhoKHt = 380
                ElseIf rhoKHt < 450 Then
                    rhoKHt = CurVar.Eingabe.MatHt.MatProp.charWerte.ROH
                Else
                    rhoKHt = 450
                End If

                rhoKNt = CurVar.Eingabe.MatNt.MatProp.charWerte.ROH
                If rhoKNt < 380 Then
                    rhoKNt = 380
                ElseIf rhoKNt < 450 Then
                    rhoKNt = CurVar.Eingabe.MatNt.MatProp.charWerte.ROH
                Else
                    rhoKNt = 450
                End If
            Else
                rhoKHt = CurVar.Eingabe.MatHt.MatProp.charWerte.ROH
                rhoKNt = CurVar.Eingabe.MatNt.MatProp.charWerte.ROH

            End If
            .Add("Cal_ROH_HT", rhoKHt.ToString("0"))
            .Add("Cal_ROH_NT", rhoKNt.ToString("0"))

            .Add("ALFA_H", CurVar.Geo.Alfa_H_GRAD.ToString("0.0"))
            .Add("ALFA_V", CurVar.Geo.Alfa_V_GRAD.ToString("0.0"))

            .Add("NKL", CurVar.Eingabe.NKL_Text)
            .Add("LED", CurVar.Eingabe.LED_Text)
            .Add("V_d", CurVar.Eingabe.V_d.ToString("0.00"))

            ' Screw description. For example, nGrp 3 with pairs, type ASSY VG, d_1 0.9 and l_s 30
            ' give "3 x 2 ASSY VG 9.0x300" followed by ZulNr in brackets. Diameter and length are
            ' scaled by 10.
            .Add("Schraube", CStr(CurVar.nGrp & " x " & IIf(CurVar.Eingabe.SrPaare, "2 ", "") & SrListe(SchraubenIndex).VM_Typ & " " & (SrListe(SchraubenIndex).d_1 * 10.0!).ToString("0.0") & "x" & (SrListe(SchraubenIndex).l_s * 10.0!).ToString("0") & " (" & SrListe(SchraubenIndex).ZulNr & ")"))
            ' Both screw angles are converted from radians to degrees and joined by a slash. The
            ' same values also appear as ALFA_Sr_HT and ALFA_Sr_NT.
            .Add("SrWinkel", (CurVar.Geo.AlfaV1Ht * 180.0! / Math.PI).ToString("0.0") & "/" & (CurVar.Geo.AlfaV2Nt * 180.0! / Math.PI).ToString("0.0"))
            .Add("n_Sr", CInt(CurVar.nGrp * IIf(CurVar.Eingabe.SrPaare, 2, 1)).ToString("0"))
            .Add("maxR_tk", CurVar.maxR_tk.ToString("0.00"))
            .Add("maxR_td", CurVar.maxR_td.ToString("0.00"))
            .Add("maxR_cd", CurVar.maxR_cd.ToString("0.00"))

            ' m_HT takes the vertical measure unless that is exactly zero, and then the horizontal
            ' one.
            If CurVar.Geo.mMassHtV = 0 Then
                .Add("m_HT", CurVar.Geo.mMassHtH.ToString("0.0"))
            Else
                .Add("m_HT", CurVar.Geo.mMassHtV.ToString("0.0"))
            End If

            ' Both s entries add Min_d_LSrO to the upper-part free length (L_FreiO) of their own
            ' screw.
            .Add("s_HT", (CurVar.SrHtNt.L_FreiO + CurVar.Geo.Min_d_LSrO).ToString("0.0"))
            .Add("ALFA_Sr_HT", (CurVar.Geo.AlfaV1Ht * 180.0! / Math.PI).ToString("0.0"))
            .Add("m_NT", CurVar.Geo.mMassNt.ToString("0.0"))
            .Add("s_NT", (CurVar.SrNtHt.L_FreiO + CurVar.Geo.Min_d_LSrO).ToString("0.0"))
            .Add("ALFA_Sr_NT", (CurVar.Geo.AlfaV2Nt * 180.0! / Math.PI).ToString("0.0"))
            .Add("a2", CurVar.Geo.a90.ToString("0.0"))

            Dim a2c As String
            ' Only SrVar 1 computes the edge distance here. Any other variant reports the value
            ' held in Geo.aNt.a2c.
            If CurVar.Eingabe.SrVar = 1 Then
                If CurVar.Eingabe.SrPaare Then
                    ' The edge distance is the beam width across the angle minus the spacings,
                    ' split over both sides. For example, t = 16, Alfa_H = 90°, nGrp = 2 and a90 =
                    ' 5 give (16 − 3·5) / 2 = 0.5 with pairs. Without pairs, the same values give
                    ' (16 − 5) / 2 = 5.5.
                    a2c = ((CurVar.Eingabe.MatNt.t / Math.Sin(CurVar.Geo.Alfa_H) - (2 * CurVar.nGrp - 1) * CurVar.Geo.a90) / 2.0).ToString("0.0")
                Else
                    a2c = ((CurVar.Eingabe.MatNt.t / Math.Sin(CurVar.Geo.Alfa_H) - (CurVar.nGrp - 1) * CurVar.Geo.a90) / 2.0).ToString("0.0")
                End If
            Else
                a2c = CurVar.Geo.aNt.a2c.ToString("0.0")
            End If
            .Add("a2c", a2c)
            .Add("R_axd1", V_axR1.ToString("0.00"))
            .Add("R_axHTd1", R_axHTd1.ToString("0.00"))
            .Add("R_axNTd1", R_axNTd1.ToString("0.00"))
            .Add("xf1k", (SrListe(SchraubenIndex).xf1k * 10.0!).ToString("0.00000"))
            ' Strengths and effective lengths are multiplied by 10 for output, and the lengths are
            ' rounded to whole numbers.
            .Add("f_1HTd1", (10 * A_RHO_HT).ToString("0.00"))
            .Add("f_1NTd1", (10 * A_RHO_NT).ToString("0.00"))
            .Add("l_efHT1", (10 * l_efHT1).ToString("0"))
            .Add("l_efNT1", (10 * l_efNT1).ToString("0"))
            .Add("Alfa_HT1", CurVar.SrHtNt.SrO.ParaWT.ALFA_Grad.ToString("0.0"))
            .Add("Beta_HT1", CurVar.SrHtNt.SrO.ParaWT.BETA_Grad.ToString("0.0"))
            .Add("Alfa_NT1", CurVar.SrHtNt.SrU.ParaWT.ALFA_Grad.ToString("0.0"))
            .Add("Beta_NT1", CurVar.SrHtNt.SrU.ParaWT.BETA_Grad.ToString("0.0"))
            .Add("k_axHT1", CurVar.SrHtNt.SrO.ParaWT.kaxSH.ToString("0.00"))
            .Add("k_axNT1", CurVar.SrHtNt.SrU.ParaWT.kaxHH.ToString("0.00"))
            .Add("d_Sr", (SrListe(SchraubenIndex).d_1 * 10.0!).ToString("0.0"))
            .Add("eps_Schnitt", CurVar.SrHtNt.Eps.ToString("0.0"))
            .Add("R_axd2", V_axR2.ToString("0.00"))
            .Add("R_axHTd2", R_axHTd2.ToString("0.00"))
            .Add("R_axNTd2", R_axNTd2.ToString("0.00"))
            ' For the second screw, HT keys receive the SrU-side values and NT keys the SrO side,
            ' matching how R_axHTd2 and R_axNTd2 were formed. l_efNT2 is reported already reduced
            ' by k.
            .Add("f_1HTd2", (10 * k_mod_NT).ToString("0.00"))
            .Add("f_1NTd2", (10 * k_mod_HT).ToString("0.00"))
            .Add("l_efHT2", (10 * l_efNT2).ToString("0"))
            .Add("l_efNT2", (10 * (l_efHT2 - SrListe(SchraubenIndex).k)).ToString("0"))
            .Add("Alfa_HT2", CurVar.SrNtHt.SrU.ParaWT.ALFA_Grad.ToString("0.0"))
            .Add("Beta_HT2", CurVar.SrNtHt.SrU.ParaWT.BETA_Grad.ToString("0.0"))
            .Add("Alfa_NT2", CurVar.SrNtHt.SrO.ParaWT.ALFA_Grad.ToString("0.0"))
            .Add("Beta_NT2", CurVar.SrNtHt.SrO.ParaWT.BETA_Grad.ToString("0.0"))
            .Add("k_axHT2", CurVar.SrNtHt.SrU.ParaWT.kaxSH.ToString("0.00"))
            .Add("k_axNT2", CurVar.SrNtHt.SrO.ParaWT.kaxHH.ToString("0.00"))
            .Add("R_axd", V_axR.ToString("0.00"))
            ' V_Ed is screw count · V_axR · sin(SrALFA_GRAD), and without pairs the sine gets an
            ' extra quarter. For example, with nGrp 2, V_axR 10 and 45°, pairs give 4 · 10 · 0.707
            ' = 28.28, while single screws give 2 · 10 · 0.884 = 17.68.
            If CurVar.Eingabe.SrPaare Then
                .Add("V_Ed", (Anz_Fuge * V_axR * Math.Sin(CurVar.SrALFA_GRAD * Math.PI / 180.0)).ToString("0.00"))
            Else
                .Add("V_Ed", (Anz_Fuge * V_axR * (Math.Sin(CurVar.SrALFA_GRAD * Math.PI / 180.0) + 0.25 * Math.Sin(CurVar.SrALFA_GRAD * Math.PI / 180.0))).ToString("0.00"))
            End If

            'Querzug der Nebenträger
            .Add("QUERZUG_NT", IIf(CurVar.QuerZugNT.Eingabe.a_zu_h < 0.7, "True", "False"))
            ' The QUERZUG_NT flag is True only for a_zu_h below 0.7. a_0 is h minus h_1, so h 40
            ' and h_1 28 give 12.0.
            .Add("a_ZU_h_NT", CurVar.QuerZugNT.Eingabe.a_zu_h.ToString("0.00"))
            .Add("h_1_NT", CurVar.QuerZugNT.Eingabe.h_1.ToString("0.0"))
            .Add("a_0_NT", (CurVar.QuerZugNT.Eingabe.h - CurVar.QuerZugNT.Eingabe.h_1).ToString("0.0"))
            .Add("a_1_NT", CurVar.QuerZugNT.Eingabe.a_1.ToString("0.0"))
            .Add("a_r_NT", CurVar.QuerZugNT.Eingabe.a_r.ToString("0.0"))
            .Add("f__t90k_NT", CurVar.QuerZugNT.Einwirkung.charWerte.f_t90k.ToString("0.00"))
            .Add("f__t90d_NT", CurVar.QuerZugNT.Einwirkung.f__t90d.ToString("0.00"))
            ' The formula text is fixed whatever the values, and its markers are passed on
            ' unchanged.
            .Add("Formel_tef_NT", "b; 6 · d[TIEF]VM[/TIEF]")
            .Add("k_s_NT", CurVar.QuerZugNT.Einwirkung.k_s.ToString("0.00"))
            .Add("k_r_NT", CurVar.QuerZugNT.Einwirkung.k_r.ToString("0.00"))
            .Add("k_g_NT", CurVar.QuerZugNT.Einwirkung.k_g.ToString("0.00"))
            .Add("t_ef_NT", CurVar.QuerZugNT.Einwirkung.t_ef.ToString("0.00"))
            .Add("R_90d_NT", CurVar.QuerZugNT.Einwirkung.R_90d.ToString("0.00"))

            'Querzug der Hauptträger
            .Add("QUERZUG_HT", IIf(CurVar.QuerZugHt.Eingabe.a_zu_h < 0.7, "True", "False"))
            ' These are the same entries for HT, read from QuerZugHt. Its t_ef formula text lists
            ' three terms where the NT one lists two.
            .Add("a_ZU_h_HT", CurVar.QuerZugHt.Eingabe.a_zu_h.ToString("0.00"))
            .Add("h_1_HT", CurVar.QuerZugHt.Eingabe.h_1.ToString("0.0"))
            .Add("a_0_HT", (CurVar.QuerZugHt.Eingabe.h - CurVar.QuerZugHt.Eingabe.h_1).ToString("0.0"))
            .Add("a_1_HT", CurVar.QuerZugHt.Eingabe.a_1.ToString("0.0"))
            .Add("a_r_HT", CurVar.QuerZugHt.Eingabe.a_r.ToString("0.0"))
            .Add("f__t90k_HT", CurVar.QuerZugHt.Einwirkung.charWerte.f_t90k.ToString("0.00"))
            .Add("f__t90d_HT", CurVar.QuerZugHt.Einwirkung.f__t90d.ToString("0.00"))
            .Add("Formel_tef_HT", "b; t[TIEF]VM[/TIEF]; 12 · d[TIEF]VM[/TIEF]")
            .Add("k_s_HT", CurVar.QuerZugHt.Einwirkung.k_s.ToString("0.00"))
            .Add("k_r_HT", CurVar.QuerZugHt.Einwirkung.k_r.ToString("0.00"))
            .Add("k_g_HT", CurVar.QuerZugHt.Einwirkung.k_g.ToString("0.00"))
            .Add("t_ef_HT", CurVar.QuerZugHt.Einwirkung.t_ef.ToString("0.00"))
            .Add("R_90d_HT", CurVar.QuerZugHt.Einwirkung.R_90d.ToString("0.00"))

            .Add("NameSB", CurSachbearbeiter.Name)
            ' Phone and fax get a leading separator only when present, so a blank number leaves
            ' its entry blank.
            .Add("TelSB", IIf(CurSachbearbeiter.Tel = "", "", ", Tel " & CurSachbearbeiter.Tel))
            .Add("FaxSB", IIf(CurSachbearbeiter.Fax = "", "", ", Fax " & CurSachbearbeiter.Fax))
            ' Today's date at the time of the call, day first with dots.
            .Add("Datum", Today.ToString("dd.MM.yyyy"))

        End With
    End Sub

End Module
