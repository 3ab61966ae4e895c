' Turns one finished beam check into the flat set of named text values that the printed output
' uses. The single routine first runs the screw check for the chosen entry of SrListe against
' CurVar. It then clears the shared OutputVariables collection and refills it in one pass, reading
' some keys back later, such as Mat_BT2 and eVM1. Layer values are written for each cross-section
' position and for both states, t0 and tX. For several checks, the state with the larger
' utilization decides which values are printed. It also derives fastener counts for staggered and
' constant spacing, deflection limits, load tables and the contact line of CurSachbearbeiter.
Option Strict Off
Option Explicit On

Module Mod_StatikM15_Ausgabe

    ''' <summary>
    ''' CurVar must already hold the t0 and tX section and stress results, because nearly every
    ''' value is read from it. SchraubenIndex picks the entry of SrListe that is checked on the
    ''' first line and printed further down. Every number leaves as a formatted string, so callers
    ''' only see text.
    ''' </summary>
    Public Sub set_OutputVariablesM15(ByVal CurVar As Mod_StatikM13_Berechnung.StatikM13, ByVal SchraubenIndex As Integer)

        'Schrauben und Nagelverbindungen:
        Mod_StatikM13_Berechnung.Nachweis_M13_SelectedScrew(SrListe(SchraubenIndex), CurVar)

        'print functions
        With OutputVariables
            ' Clear runs after the screw check and before any Add, so no key from an earlier beam
            ' or screw survives into this output.
            .Clear()

            'Bestimmung "Mat_BT2" für die Ausgabe des Formeltabule
            Select Case CurVar.ScherVerbindung.Connection.V_Typ
                ' Each connection type sets three keys: the material letter of the second member,
                ' the number of shear planes and the resistance formula text. A type outside these
                ' five cases adds none of them, and the Item lookup of Mat_BT2 further down then
                ' finds no entry.
                Case "HH"
                    .Add("Mat_BT2", "H")
                    .Add("Schnittigkeit", "1")
                    .Add("FormelRd", "(R[TIEF]min,d[/TIEF] + [SYM]D[/SYM]R[TIEF]d[/TIEF])")
                Case "HHH"
                    .Add("Mat_BT2", "H")
                    .Add("Schnittigkeit", "2")
                    .Add("FormelRd", "R[TIEF]min,d[/TIEF]")

                Case "SH"
                    .Add("Mat_BT2", "S")
                    .Add("Schnittigkeit", "1")
                    .Add("FormelRd", "Min[R[TIEF]min,d[/TIEF] + [SYM]D[/SYM]R[TIEF]d[/TIEF]; V[TIEF]l,R,d[/TIEF]]")
                Case "SHS" 'mit stahlblechen von 1 bis 3mm
                    .Add("Mat_BT2", "S")
                    .Add("Schnittigkeit", "2")
                    .Add("FormelRd", "Min[R[TIEF]min,d[/TIEF]; 2 · V[TIEF]l,R,d[/TIEF]]")
                Case "HSH" 'holz dazwischen
                    .Add("Mat_BT2", "S")
                    .Add("Schnittigkeit", "2")
                    .Add("FormelRd", "Min[R[TIEF]min,d[/TIEF]; V[TIEF]l,R,d[/TIEF]]")
            End Select

            .Add("BT1_HL", CurVar.ScherVerbindung.CaptionHolz1)
            ' This reads back the letter set by the Select above. H gives the second member the
            ' second timber caption, and any other letter gives it the steel caption.
            If OutputVariables.Item("Mat_BT2") = "H" Then
                .Add("BT2_HL", CurVar.ScherVerbindung.CaptionHolz2)
            Else
                .Add("BT2_HL", CurVar.ScherVerbindung.CaptionStahl)
            End If

            Select Case "MELLENIA"
                Case "TORDETRO"
                    If CurVar.Eingabe.Var_AlfaVM <> 90 Then
                        OutputVariables.Add("FORMEL_K_ser", "[BRUCH]16 · d[TIEF]1[/TIEF][NENNER]1 / l[TIEF]1[/TIEF] + 1 / l[TIEF]2[/TIEF][/BRUCH]")
                    End If
                Case "SOLLAVO"
                    If CurVar.Eingabe.Var_AlfaVM = 90 Then
                        OutputVariables.Add("FORMEL_K_ser", "k[TIEF]la([SYM]a,b[/SYM]SH[/TIEF] · 1 / 10 · [SYM[]r[/SYM][HOCH]1,5[/HOCH]")
                    Else
                        OutputVariables.Add("FORMEL_K_ser", "k[TIEF]ax([SYM]a,b[/SYM]SH[/TIEF] · 30 · s[TIEF]g[/TIEF] · d[TIEF]1[/TIEF]")
                    End If
            End Select


            Dim i As Integer
            ' The loop makes one pass per entry of TQS, and each key gets the 1-based position as
            ' a suffix, so TQS(0) writes b1, h1 and so on. Spannungen_t0 and Spannungen_tX are
            ' read with the same index, so they need at least as many entries as TQS.
            For i = 0 To CurVar.QuerschnittsWerte_t0.TQS.GetUpperBound(0)
                .Add("b" & i + 1, CurVar.QuerschnittsWerte_t0.TQS(i).QGeo.b.ToString("0.0"))
                .Add("h" & i + 1, CurVar.QuerschnittsWerte_t0.TQS(i).QGeo.h.ToString("0.0"))
                .Add("A" & i + 1, CurVar.QuerschnittsWerte_t0.TQS(i).QGeo.A.ToString("0.0"))
                .Add("An" & i + 1, CurVar.QuerschnittsWerte_t0.TQS(i).A_n.ToString("0.0"))
                .Add("Wy" & i + 1, CurVar.QuerschnittsWerte_t0.TQS(i).QGeo.Wy.ToString("0.0"))
                .Add("Iy" & i + 1, CurVar.QuerschnittsWerte_t0.TQS(i).QGeo.Iy.ToString("0.0"))
                .Add("Iyn" & i + 1, CurVar.QuerschnittsWerte_t0.TQS(i).I_n.ToString("0.0"))

                ' Values prefixed TFK and GTK are printed side by side with two decimals. These
                ' carry the suffix _t0, and the matching values further down carry _tx.
                .Add("TFK_zAi" & i + 1 & "_t0", CurVar.QuerschnittsWerte_t0.TQS(i).TFK.zAi.ToString("0.00"))
                .Add("TFK_gamma" & i + 1 & "_t0", CurVar.QuerschnittsWerte_t0.TQS(i).TFK.gamma.ToString("0.00"))
                .Add("GTK_zAi" & i + 1 & "_t0", CurVar.QuerschnittsWerte_t0.TQS(i).GTK.zAi.ToString("0.00"))
                .Add("GTK_gamma" & i + 1 & "_t0", CurVar.QuerschnittsWerte_t0.TQS(i).GTK.gamma.ToString("0.00"))
                ' Material name, strength class and characteristic strengths are written only from
                ' the second layer on, so keys such as Mat1 or f_mk1 are never written by this
                ' loop.
                If i <> 0 Then
                    .Add("Mat" & i + 1, CurVar.QuerschnittsWerte_t0.TQS(i).SelMat.Mat.Name)
                    .Add("FKL" & i + 1, CurVar.QuerschnittsWerte_t0.TQS(i).SelMat.NameFKL)
                    .Add("f_mk" & i + 1, CurVar.QuerschnittsWerte_t0.TQS(i).CharWerte.f_mk.ToString("0.00"))
                    .Add("f_ck" & i + 1, CurVar.QuerschnittsWerte_t0.TQS(i).CharWerte.f_c0k.ToString("0.00"))
                    .Add("f_tk" & i + 1, CurVar.QuerschnittsWerte_t0.TQS(i).CharWerte.f_t0k.ToString("0.00"))
                    .Add("f_vk" & i + 1, CurVar.QuerschnittsWerte_t0.TQS(i).CharWerte.f_vk.ToString("0.00"))
                    .Add("ROH" & i + 1, CurVar.QuerschnittsWerte_t0.TQS(i).CharWerte.ROH.ToString("0"))
                End If
                .Add("Emean" & i + 1 & "_t0", CurVar.QuerschnittsWerte_t0.TQS(i).CharWerte.E_0mean.ToString("0.00"))


                .Add("l_ef1_" & i + 1, CurVar.QuerschnittsWerte_t0.TQS(i).VM.VM_ParaM03.VMKopf.L_ef.ToString("0.0"))
                .Add("l_ef2_" & i + 1, CurVar.QuerschnittsWerte_t0.TQS(i).VM.VM_ParaM03.VMSpitze.L_ef.ToString("0.0"))
                .Add("R_hord" & i + 1 & "_t0", CurVar.QuerschnittsWerte_t0.TQS(i).VM.R_horVMd.ToString("0.00"))
                .Add("K_ser" & i + 1 & "_t0", CurVar.QuerschnittsWerte_t0.TQS(i).VM.K_ser.ToString("0.00"))
                .Add("K" & i + 1 & "_t0", CurVar.QuerschnittsWerte_t0.TQS(i).VM.K.ToString("0.00"))
                ' The printed spacing is eVM multiplied by n90, so eVM 10.0 with n90 2 gives
                ' "20.0".
                .Add("eVM" & i + 1, (CurVar.n90 * CurVar.QuerschnittsWerte_t0.TQS(i).VM.eVM).ToString("0.0"))


                ' ii is only a copy of i, so the tX section values use the same layer position.
                ' These keys end in lower-case _tx, while the stress keys below end in _tX.
                Dim ii As Integer = i
                .Add("TFK_zAi" & i + 1 & "_tx", CurVar.QuerschnittsWerte_tX.TQS(ii).TFK.zAi.ToString("0.00"))
                .Add("TFK_gamma" & i + 1 & "_tx", CurVar.QuerschnittsWerte_tX.TQS(ii).TFK.gamma.ToString("0.00"))
                .Add("GTK_zAi" & i + 1 & "_tx", CurVar.QuerschnittsWerte_tX.TQS(ii).GTK.zAi.ToString("0.00"))
                .Add("GTK_gamma" & i + 1 & "_tx", CurVar.QuerschnittsWerte_tX.TQS(ii).GTK.gamma.ToString("0.00"))
                .Add("Emean" & i + 1 & "_tx", CurVar.QuerschnittsWerte_tX.TQS(ii).CharWerte.E_0mean.ToString("0.00"))
                .Add("R_hord" & i + 1 & "_tx", CurVar.QuerschnittsWerte_tX.TQS(ii).VM.R_horVMd.ToString("0.00"))
                .Add("K_ser" & i + 1 & "_tx", CurVar.QuerschnittsWerte_tX.TQS(ii).VM.K_ser.ToString("0.00"))
                .Add("K" & i + 1 & "_tx", CurVar.QuerschnittsWerte_tX.TQS(ii).VM.K.ToString("0.00"))

                ' iii is likewise a copy of i and indexes the t0 stresses.
                Dim iii As Integer = i

                .Add("M_d" & i + 1 & "_t0", CurVar.Spannungen_t0(iii).M_id.ToString("0.00"))
                .Add("Kombi_M" & i + 1 & "_t0", CurVar.Spannungen_t0(iii).LF_Kombi_M.ToString("0"))
                .Add("V_d" & i + 1 & "_t0", CurVar.Spannungen_t0(iii).Vd.ToString("0.00"))
                .Add("Kombi_V" & i + 1 & "_t0", CurVar.Spannungen_t0(iii).LF_Kombi_V.ToString("0"))
                .Add("k_mod_M" & i + 1 & "_t0", CurVar.Spannungen_t0(iii).k_mod_M.ToString("0.00"))
                ' Stresses and fastener forces pass through Abs, so the sign is dropped: SigmaMo
                ' of -3.456 prints as "3.46". The NUE utilizations are printed as they are, sign
                ' included.
                .Add("Sigma_Mo" & i + 1 & "_t0", System.Math.Abs(CurVar.Spannungen_t0(iii).SigmaMo).ToString("0.00"))
                .Add("Sigma_Mu" & i + 1 & "_t0", System.Math.Abs(CurVar.Spannungen_t0(iii).SigmaMu).ToString("0.00"))
                .Add("mue_M" & i + 1 & "_t0", CurVar.Spannungen_t0(iii).NUE_M.ToString("0.00"))
                .Add("Sigma_N" & i + 1 & "_t0", System.Math.Abs(CurVar.Spannungen_t0(iii).SigmaN).ToString("0.00"))
                .Add("mue_N" & i + 1 & "_t0", CurVar.Spannungen_t0(iii).NUE_N.ToString("0.00"))
                .Add("k_mod_V" & i + 1 & "_t0", CurVar.Spannungen_t0(iii).k_mod_V.ToString("0.00"))
                .Add("Tau_z" & i + 1 & "_t0", System.Math.Abs(CurVar.Spannungen_t0(iii).Tau).ToString("0.00"))
                .Add("mue_V" & i + 1 & "_t0", CurVar.Spannungen_t0(iii).NUE_V.ToString("0.00"))
                .Add("F_VM" & i + 1 & "_t0", System.Math.Abs(CurVar.Spannungen_t0(iii).F_VM).ToString("0.00"))
                .Add("mue_VM" & i + 1 & "_t0", CurVar.Spannungen_t0(iii).NUE_VM.ToString("0.00"))


                ' This is the same stress set for state tX, indexed with ii, which equals i.
                .Add("M_d" & i + 1 & "_tX", CurVar.Spannungen_tX(ii).M_id.ToString("0.00"))
                .Add("Kombi_M" & i + 1 & "_tX", CurVar.Spannungen_tX(ii).LF_Kombi_M.ToString("0"))
                .Add("V_d" & i + 1 & "_tX", CurVar.Spannungen_tX(ii).Vd.ToString("0.00"))
                .Add("Kombi_V" & i + 1 & "_tX", CurVar.Spannungen_tX(ii).LF_Kombi_V.ToString("0"))
                .Add("k_mod_M" & i + 1 & "_tX", CurVar.Spannungen_tX(ii).k_mod_M.ToString("0.00"))
                .Add("Sigma_Mo" & i + 1 & "_tX", System.Math.Abs(CurVar.Spannungen_tX(ii).SigmaMo).ToString("0.00"))
                .Add("Sigma_Mu" & i + 1 & "_tX", System.Math.Abs(CurVar.Spannungen_tX(ii).SigmaMu).ToString("0.00"))
                .Add("mue_M" & i + 1 & "_tX", CurVar.Spannungen_tX(ii).NUE_M.ToString("0.00"))
                .Add("Sigma_N" & i + 1 & "_tX", System.Math.Abs(CurVar.Spannungen_tX(ii).SigmaN).ToString("0.00"))
                .Add("mue_N" & i + 1 & "_tX", CurVar.Spannungen_tX(ii).NUE_N.ToString("0.00"))
                .Add("k_mod_V" & i + 1 & "_tX", CurVar.Spannungen_tX(ii).k_mod_V.ToString("0.00"))
                .Add("Tau_z" & i + 1 & "_tX", System.Math.Abs(CurVar.Spannungen_tX(ii).Tau).ToString("0.00"))
                .Add("mue_V" & i + 1 & "_tX", CurVar.Spannungen_tX(ii).NUE_V.ToString("0.00"))
                .Add("F_VM" & i + 1 & "_tX", System.Math.Abs(CurVar.Spannungen_tX(ii).F_VM).ToString("0.00"))
                .Add("mue_VM" & i + 1 & "_tX", CurVar.Spannungen_tX(ii).NUE_VM.ToString("0.00"))

            Next


            ' The design value is k_mod times the characteristic value divided by 1.3; k_mod 0.8
            ' and f_hALFAk 20 give 16 / 1.3 = "12.31". Both values come from the second timber
            ' member.
            .Add("f_h1k2", CurVar.ScherVerbindung.Connection.Holz2.MatProp.Lockleibung.f_hALFAk.ToString("0.00"))
            .Add("f_h1d2", (CurVar.ScherVerbindung.Connection.Holz2.MatProp.k_mod * CurVar.ScherVerbindung.Connection.Holz2.MatProp.Lockleibung.f_hALFAk / 1.3).ToString("0.00"))

            ' A non-zero sheathing thickness adds a third layer whose keys end in 3. With zero
            ' thickness, the same keys are written as "---", so the set of keys is the same in
            ' both cases.
            If CurVar.Eingabe.t_Schalung <> 0 Then

                OutputVariables.Add("Schalung", "TRUE")
                ' The sheathing takes the width of TQS(0) and uses its own thickness as the
                ' height. Its material data come from MatSchalung, not from TQS.
                OutputVariables.Add("b3", CurVar.QuerschnittsWerte_t0.TQS(0).QGeo.b.ToString("0.0"))
                OutputVariables.Add("h3", CurVar.Eingabe.t_Schalung.ToString("0.0"))
                OutputVariables.Add("Mat3", CurVar.MatSchalung.Material.Name)
                OutputVariables.Add("FKL3", CurVar.MatSchalung.FKL.Name)
                OutputVariables.Add("f_mk3", CurVar.MatSchalung.charWerte.f_mk.ToString("0.00"))
                OutputVariables.Add("f_ck3", CurVar.MatSchalung.charWerte.f_c0k.ToString("0.00"))
                OutputVariables.Add("f_tk3", CurVar.MatSchalung.charWerte.f_t0k.ToString("0.00"))
                OutputVariables.Add("f_vk3", CurVar.MatSchalung.charWerte.f_vk.ToString("0.00"))
                OutputVariables.Add("ROH3", CurVar.MatSchalung.charWerte.ROH.ToString("0"))
                OutputVariables.Add("Emean3", CurVar.MatSchalung.charWerte.E_0mean.ToString("0.00"))
                OutputVariables.Add("k_mod_3", CurVar.MatSchalung.k_mod.ToString("0.00"))


                ' The embedment strength for the sheathing row comes from the first timber member
                ' and is derived like f_h1d2 above.
                .Add("f_h1k3", CurVar.ScherVerbindung.Connection.Holz1.MatProp.Lockleibung.f_hALFAk.ToString("0.00"))
                .Add("f_h1d3", (CurVar.ScherVerbindung.Connection.Holz1.MatProp.k_mod * CurVar.ScherVerbindung.Connection.Holz1.MatProp.Lockleibung.f_hALFAk / 1.3).ToString("0.00"))
            Else 'keine Schalung
                OutputVariables.Add("Schalung", "FALSE")
                OutputVariables.Add("b3", "---")
                OutputVariables.Add("h3", "---")
                OutputVariables.Add("Mat3", "---")
                OutputVariables.Add("FKL3", "---")
                OutputVariables.Add("f_mk3", "---")
                OutputVariables.Add("f_ck3", "---")
                OutputVariables.Add("f_tk3", "---")
                OutputVariables.Add("f_vk3", "---")
                OutputVariables.Add("ROH3", "---")
                OutputVariables.Add("Emean3", "---")
                OutputVariables.Add("k_mod_3", "---")
                .Add("f_h1k3", "---")
                .Add("f_h1d3", "---")
            End If

            ' This is the position of the first fastener: edge distance a1t when the fastener
            ' angle of TQS(0) is exactly 90, otherwise a1c. Both the staggered layout and the
            ' constant-spacing counts start from it.
            Dim VmAusgangsposition As Single
            Select Case CurVar.QuerschnittsWerte_t0.TQS(0).VM.VM_ParaM03.ALFA_VM_GRAD
                Case 90
                    VmAusgangsposition = CurVar.aVM.a1t
                Case Else
                    VmAusgangsposition = CurVar.aVM.a1c

            End Select


            Dim va As Boolean = True
            ' BW is the minimum spacing eVM / 1.75. Assigning it to an Integer under Option Strict
            ' Off rounds to the nearest whole number, so eVM 10 gives 5.71 and BW 6. eVM_MIN
            ' prints BW and eVM_MAX prints 4 · BW.
            Dim BW As Integer = CurVar.QuerschnittsWerte_t0.TQS(0).VM.eVM / 1.75 'mindestabstand VM
            Dim x As Single = VmAusgangsposition
            OutputVariables.Add("eVM_MIN", (BW * 1).ToString("0.0"))
            OutputVariables.Add("eVM_MAX", (BW * 4).ToString("0.0"))
            Dim VM_anz, Staffander_Total As Integer
            Dim vm_abstand As Single
            ' There are four zones, and each ends at VM_Index / 8 of L_Sys, so the last one ends
            ' at L_Sys / 2. Zone n has VM_anz = Ceiling(8 / (n · BW)) rows at spacing VM_anz · n ·
            ' BW. With BW 6 this gives 2, 1, 1, 1 rows and spacings 12, 12, 18, 24. x is the
            ' running position through all four zones.
            For VM_Index As Integer = 1 To 4
                VM_anz = Math.Ceiling(8 / (VM_Index * BW))
                ' Staggering is dropped once the row count plus one, times 2.5, exceeds the width
                ' of TQS(1). va then turns False and the loop stops; 2 rows need 7.5 and fail on a
                ' width of 6. Zones handled before the stop keep their eVM_ and nVM_ keys.
                If (VM_anz + 1) * 2.5 > CurVar.QuerschnittsWerte_t0.TQS(1).QGeo.b Then
                    va = False
                    Exit For

                End If
                vm_abstand = VM_anz * (VM_Index * BW)
                OutputVariables.Add("eVM_" & VM_Index, vm_abstand.ToString("0.0"))
                OutputVariables.Add("nVM_Reihen" & VM_Index, VM_anz.ToString("0"))

                Dim Staffander_Present As Integer
                ' In the last zone, x first moves on by the effective tip length projected with
                ' the cosine of Var_AlfaVM. Floor then keeps the count from passing the zone end,
                ' while earlier zones round up with Ceiling.
                If VM_Index = 4 Then 'letzte reihe
                    x = x + CurVar.QuerschnittsWerte_t0.TQS(0).VM.VM_ParaM03.VMSpitze.L_ef * Math.Cos(CurVar.Eingabe.Var_AlfaVM / 180 * Math.PI)
                    ' Floor or Ceiling acts on the number of spacings. Example: L_Sys 500, x 5,
                    ' spacing 12 gives (62.5 - 5) / 12 = 4.79, Floor 4 and Ceiling 5.
                    Staffander_Present = Math.Floor((VM_Index / 8 * CurVar.Eingabe.L_Sys - x) / vm_abstand)
                Else
                    Staffander_Present = Math.Ceiling((VM_Index / 8 * CurVar.Eingabe.L_Sys - x) / vm_abstand)

                    ' Only the first zone adds one to its count. Trace with L_Sys 500, x 5 and BW
                    ' 6: zone 1 gives Ceiling(57.5 / 12) = 5, plus 1 is 6, and x becomes 77. Zone
                    ' 2 gives (125 - 77) / 12 = 4, and x becomes 125.
                    If VM_Index = 1 Then
                        Staffander_Present += 1
                    End If

                End If

                OutputVariables.Add("nVM_Stk" & VM_Index, Staffander_Present.ToString("0"))
                ' x moves on by whole spacings, so the next zone starts where this zone's counted
                ' spacings end, not at the zone boundary. The total weights each zone by its row
                ' count, giving 2 · 6 + 1 · 4 = 16 after two zones of the trace above.
                x += Staffander_Present * vm_abstand
                Staffander_Total += VM_anz * Staffander_Present
            Next


            ' The zones reach only to L_Sys / 2, and their total is doubled for nVM_Stk.
            If va Then
                OutputVariables.Add("nVM_Stk", (2 * Staffander_Total).ToString("0"))
                OutputVariables.Add("Staffelung", "TRUE")
            Else
                ' Without staggering, fasteners are counted at constant spacing n90 · eVM.
                ' Counting starts at the start position plus the screw length l_s projected with
                ' the cosine of Var_AlfaVM and runs to L_Sys / 2. The result is n90 · (1 +
                ' Floor(...)). L_Sys 500, start 5, l_s 20 at 90 degrees, n90 1 and eVM 10 give 1 +
                ' Floor(24.5) = 25, and nVM_Stk is "50".
                Staffander_Total = CurVar.n90 * (1 + CInt(Math.Floor((CurVar.Eingabe.L_Sys / 2 - (VmAusgangsposition + SrListe(SchraubenIndex).l_s * Math.Cos(CurVar.Eingabe.Var_AlfaVM / 180 * Math.PI))) / (CurVar.n90 * CurVar.QuerschnittsWerte_t0.TQS(0).VM.eVM))))
                OutputVariables.Add("nVM_Stk", (2 * Staffander_Total).ToString("0"))
                OutputVariables.Add("Staffelung", "FALSE")
            End If
            ' The same constant-spacing count is always written as nVM_StkConst, so it exists
            ' whether or not staggering succeeded. When staggering was dropped, it equals nVM_Stk.
            Dim CT As Integer = CurVar.n90 * (1 + CInt(Math.Floor((CurVar.Eingabe.L_Sys / 2 - (VmAusgangsposition + SrListe(SchraubenIndex).l_s * Math.Cos(CurVar.Eingabe.Var_AlfaVM / 180 * Math.PI))) / (CurVar.n90 * CurVar.QuerschnittsWerte_t0.TQS(0).VM.eVM))))
            OutputVariables.Add("nVM_StkConst", (2 * CT).ToString("0"))

            ' L_Sys is divided by 100 for printing, so 500 prints as "5.00". The loads below are
            ' multiplied by 100.
            .Add("LSys", (CurVar.Eingabe.L_Sys / 100).ToString("0.00"))
            .Add("EI_TFK_t0", CurVar.QuerschnittsWerte_t0.EI_ef_TFK.ToString("0"))
            .Add("EI_GTK_t0", CurVar.QuerschnittsWerte_t0.EI_ef_GTK.ToString("0"))

            .Add("EI_TFK_tX", CurVar.QuerschnittsWerte_tX.EI_ef_TFK.ToString("0"))
            .Add("EI_GTK_tX", CurVar.QuerschnittsWerte_tX.EI_ef_GTK.ToString("0"))


            .Add("gLast", (CurVar.Eingabe.g * 100).ToString("0.00"))
            .Add("p1Last", (CurVar.Eingabe.q1 * 100).ToString("0.00"))
            .Add("p2Last", (CurVar.Eingabe.q2 * 100).ToString("0.00"))
            ' Design load = 1.35 · g + 1.5 · q1, scaled by 100 like gLast, e.g. g 0.02 and q1 0.03
            ' give "7.20".
            .Add("qLast", (100 * (1.35 * CurVar.Eingabe.g + 1.5 * CurVar.Eingabe.q1)).ToString("0.00"))

            ' LED_1 comes from EinzelLastfall(2). LED_2 is added only when the array's upper bound
            ' is above 2, which means index 3 exists.
            .Add("LED_1", Mod_Statik_DIN_AnhangF.ListeKLED(EinzelLastfall(2).KLED))
            If UBound(EinzelLastfall) > 2 Then .Add("LED_2", Mod_Statik_DIN_AnhangF.ListeKLED(EinzelLastfall(3).KLED))
            .Add("NKL", CurVar.Eingabe.NKL_Text)
            .Add("ALFA_SR", CurVar.Eingabe.Var_AlfaVM.ToString("0"))

            .Add("l_effKopf", CurVar.QuerschnittsWerte_t0.TQS(0).VM.VM_ParaM03.VMKopf.L_ef.ToString("0.0"))
            .Add("l_effSpitze", CurVar.QuerschnittsWerte_t0.TQS(0).VM.VM_ParaM03.VMSpitze.L_ef.ToString("0.0"))

            .Add("s_VM", CurVar.Eingabe.sVM.ToString("0.0"))

            .Add("f_1k", SrListe(SchraubenIndex).f_1k.ToString("0.00"))
            .Add("f_2k", SrListe(SchraubenIndex).f_2k.ToString("0.00"))
            .Add("M_yk", SrListe(SchraubenIndex).M_yk.ToString("0.00"))
            ' The design moment is M_yk divided by 1.1, so M_yk 11 gives "10.00".
            .Add("M_yd", (SrListe(SchraubenIndex).M_yk / 1.1).ToString("0.00"))

            .Add("R_axk", SrListe(SchraubenIndex).R_axk.ToString("0.00"))
            .Add("g_M_VM", SrListe(SchraubenIndex).g_Max.ToString("0.00"))

            .Add("R_axd", SrListe(SchraubenIndex).R_axd.ToString("0.00"))

            ' T_k reverses the design step R_d = k_mod · R_k / 1.3, using k_mod_V of index 1 at
            ' t0. R_horVMd 2.0 and k_mod_V 0.8 give 1.3 · 2.0 / 0.8 = "3.25".
            .Add("T_k", (1.3 * CurVar.QuerschnittsWerte_t0.TQS(0).VM.R_horVMd / CurVar.Spannungen_t0(1).k_mod_V).ToString("0.00"))
            .Add("T_d", CurVar.QuerschnittsWerte_t0.TQS(0).VM.R_horVMd.ToString("0.00"))

            ' IIf returns an Object, so CStr turns the chosen text into a string.
            .Add("vorgebohrt", CStr(IIf(CurVar.ScherVerbindung.Connection.VM.Vorgebohrt, "TRUE", "FALSE")))

            ' The formula texts for f_1k and f_2k depend on the VM_Typ of the selected screw.
            .Add("Formel_f1k", Mod_Statik_TordetroSchrauben.get_FormelText_f1k(SrListe(SchraubenIndex).VM_Typ))
            .Add("Formel_f2k", Mod_Statik_TordetroSchrauben.get_FormelText_f2k(SrListe(SchraubenIndex).VM_Typ))

            'Plattenbeul und Schubfeldnachweis für GZT und GZG:
            Dim maxSigma_Md, max_f_md, maxSigma_Nd, max_f_Nd, maxTau_zd, max_f_vd, maxF_ld, NUE_M, NUE_N, NUE_V, NUE_VM As Single
            Dim R_hord As String


            ' For each check, the state with the larger utilization at index 1 decides the printed
            ' values. The comparison is strict, so a tie picks tX. k_mod_M is added only in this
            ' block and k_mod_V only in the shear block.
            If CurVar.Spannungen_t0(1).NUE_M > CurVar.Spannungen_tX(1).NUE_M Then
                'stat. Bestimmtheit  t0
                maxSigma_Md = Math.Max(Math.Abs(CurVar.Spannungen_t0(1).SigmaMo), Math.Abs(CurVar.Spannungen_t0(1).SigmaMu))
                ' The design bending strength is k_mod_M · f_mk / 1.3 of the deciding state, so
                ' 0.8 · 24 / 1.3 gives "14.77".
                max_f_md = CurVar.Spannungen_t0(1).k_mod_M * CurVar.QuerschnittsWerte_t0.TQS(1).CharWerte.f_mk / 1.3
                NUE_M = CurVar.Spannungen_t0(1).NUE_M
                .Add("k_mod_M", CurVar.Spannungen_t0(1).k_mod_M.ToString("0.00"))
            Else
                'tX
                maxSigma_Md = Math.Max(Math.Abs(CurVar.Spannungen_tX(1).SigmaMo), Math.Abs(CurVar.Spannungen_tX(1).SigmaMu))
                max_f_md = CurVar.Spannungen_tX(1).k_mod_M * CurVar.QuerschnittsWerte_tX.TQS(1).CharWerte.f_mk / 1.3
                NUE_M = CurVar.Spannungen_tX(1).NUE_M
                .Add("k_mod_M", CurVar.Spannungen_tX(1).k_mod_M.ToString("0.00"))
            End If
            ' The normal stress keeps its sign. A positive SigmaN picks f_t0k, and zero or a
            ' negative value picks f_c0k. Both are scaled with k_mod_M and divided by 1.3.
            If CurVar.Spannungen_t0(1).NUE_N > CurVar.Spannungen_tX(1).NUE_N Then
                'stat. Bestimmtheit  t0
                maxSigma_Nd = CurVar.Spannungen_t0(1).SigmaN
                max_f_Nd = CurVar.Spannungen_t0(1).k_mod_M * IIf(maxSigma_Nd > 0, CurVar.QuerschnittsWerte_t0.TQS(1).CharWerte.f_t0k, CurVar.QuerschnittsWerte_t0.TQS(1).CharWerte.f_c0k) / 1.3
                NUE_N = CurVar.Spannungen_t0(1).NUE_N
            Else
                'tX
                maxSigma_Nd = CurVar.Spannungen_tX(1).SigmaN
                max_f_Nd = CurVar.Spannungen_tX(1).k_mod_M * IIf(maxSigma_Nd > 0, CurVar.QuerschnittsWerte_tX.TQS(1).CharWerte.f_t0k, CurVar.QuerschnittsWerte_tX.TQS(1).CharWerte.f_c0k) / 1.3
                NUE_N = CurVar.Spannungen_tX(1).NUE_N
            End If
            If CurVar.Spannungen_t0(1).NUE_V > CurVar.Spannungen_tX(1).NUE_V Then
                'stat. Bestimmtheit  t0
                maxTau_zd = CurVar.Spannungen_t0(1).Tau
                max_f_vd = CurVar.Spannungen_t0(1).k_mod_V * CurVar.QuerschnittsWerte_t0.TQS(1).CharWerte.f_vk / 1.3
                NUE_V = CurVar.Spannungen_t0(1).NUE_V
                .Add("k_mod_V", CurVar.Spannungen_t0(1).k_mod_V.ToString("0.00"))
            Else
                'tX
                maxTau_zd = CurVar.Spannungen_tX(1).Tau
                max_f_vd = CurVar.Spannungen_tX(1).k_mod_V * CurVar.QuerschnittsWerte_tX.TQS(1).CharWerte.f_vk / 1.3
                NUE_V = CurVar.Spannungen_tX(1).NUE_V
                .Add("k_mod_V", CurVar.Spannungen_tX(1).k_mod_V.ToString("0.00"))
            End If
            ' R_hord is formatted here from TQS(1) of the deciding state and is added as this text
            ' further down.
            If CurVar.Spannungen_t0(1).NUE_VM > CurVar.Spannungen_tX(1).NUE_VM Then
                'stat. Bestimmtheit  t0
                maxF_ld = CurVar.Spannungen_t0(1).F_VM
                R_hord = CurVar.QuerschnittsWerte_t0.TQS(1).VM.R_horVMd.ToString("0.00")
                NUE_VM = CurVar.Spannungen_t0(1).NUE_VM
            Else
                'tX
                maxF_ld = CurVar.Spannungen_tX(1).F_VM
                R_hord = CurVar.QuerschnittsWerte_tX.TQS(1).VM.R_horVMd.ToString("0.00")
                NUE_VM = CurVar.Spannungen_tX(1).NUE_VM
            End If

            ' Plate values are printed for both states. They are printed again with the suffix _x
            ' from whichever state has the larger M_Ed, and a tie takes tX. The y direction has
            ' only one set.
            .Add("M_Ed_t0", CurVar.Plate_X_t0.M_Ed.ToString("0.00"))
            .Add("N_Ed_t0", CurVar.Plate_X_t0.N_Ed.ToString("0.00"))
            .Add("M_Eds_t0", CurVar.Plate_X_t0.M_Eds.ToString("0.00"))
            .Add("k_s_t0", CurVar.Plate_X_t0.k_s.ToString("0.00"))
            .Add("k_d_t0", CurVar.Plate_X_t0.k_d.ToString("0.00"))
            .Add("A_s1_t0", CurVar.Plate_X_t0.A_s1.ToString("0.00"))
            .Add("M_Ed_tX", CurVar.Plate_X_tX.M_Ed.ToString("0.00"))
            .Add("N_Ed_tX", CurVar.Plate_X_tX.N_Ed.ToString("0.00"))
            .Add("M_Eds_tX", CurVar.Plate_X_tX.M_Eds.ToString("0.00"))
            .Add("k_s_tX", CurVar.Plate_X_tX.k_s.ToString("0.00"))
            .Add("k_d_tX", CurVar.Plate_X_tX.k_d.ToString("0.00"))
            .Add("A_s1_tX", CurVar.Plate_X_tX.A_s1.ToString("0.00"))

            If CurVar.Plate_X_t0.M_Ed > CurVar.Plate_X_tX.M_Ed Then
                .Add("M_Ed_x", CurVar.Plate_X_t0.M_Ed.ToString("0.00"))
                .Add("N_Ed_x", CurVar.Plate_X_t0.N_Ed.ToString("0.00"))
                .Add("M_Eds_x", CurVar.Plate_X_t0.M_Eds.ToString("0.00"))
                .Add("k_s_x", CurVar.Plate_X_t0.k_s.ToString("0.00"))
                .Add("k_d_x", CurVar.Plate_X_t0.k_d.ToString("0.00"))
                .Add("A_s1_x", CurVar.Plate_X_t0.A_s1.ToString("0.00"))
            Else
                .Add("M_Ed_x", CurVar.Plate_X_tX.M_Ed.ToString("0.00"))
                .Add("N_Ed_x", CurVar.Plate_X_tX.N_Ed.ToString("0.00"))
                .Add("M_Eds_x", CurVar.Plate_X_tX.M_Eds.ToString("0.00"))
                .Add("k_s_x", CurVar.Plate_X_tX.k_s.ToString("0.00"))
                .Add("k_d_x", CurVar.Plate_X_tX.k_d.ToString("0.00"))
                .Add("A_s1_x", CurVar.Plate_X_tX.A_s1.ToString("0.00"))
            End If
            .Add("M_Ed_y", CurVar.Plate_Y.M_Ed.ToString("0.00"))
            .Add("N_Ed_y", CurVar.Plate_Y.N_Ed.ToString("0.00"))
            .Add("M_Eds_y", CurVar.Plate_Y.M_Eds.ToString("0.00"))
            .Add("k_s_y", CurVar.Plate_Y.k_s.ToString("0.00"))
            .Add("k_d_y", CurVar.Plate_Y.k_d.ToString("0.00"))
            .Add("A_s1_y", CurVar.Plate_Y.A_s1.ToString("0.00"))

            .Add("maxSigma_Md", maxSigma_Md.ToString("0.00"))
            .Add("f_md", max_f_md.ToString("0.00"))
            .Add("maxSigma_Nd", maxSigma_Nd.ToString("0.00"))
            .Add("f_Nd", max_f_Nd.ToString("0.00"))
            .Add("maxTau_zd", maxTau_zd.ToString("0.00"))
            .Add("f_vd", max_f_vd.ToString("0.00"))
            .Add("maxF_ld", maxF_ld.ToString("0.00"))
            .Add("R_hord", R_hord)
            .Add("n90", CurVar.n90.ToString("0"))
            ' Only WT-T labels the spacing e[TIEF]Sr[/TIEF] and also gets Schrauben_ohne, which
            ' leaves out ZulNr and the spacing; every other type uses e[TIEF]VM[/TIEF]. d_1 and
            ' l_s are multiplied by 10, so 0.65 and 19 print "6.5x190". eVM1 is read back from the
            ' layer loop, and when n90 is above 1 the count is appended with a text ID.
            Select Case SrListe(SchraubenIndex).VM_Typ


                Case "WT-T" 'Sonderfall für text ausgabe
                    .Add("Schrauben", SrListe(SchraubenIndex).VM_Typ & " " & (SrListe(SchraubenIndex).d_1 * 10).ToString("0.0") & "x" & (SrListe(SchraubenIndex).l_s * 10).ToString("0") & " (" & SrListe(SchraubenIndex).ZulNr & ")" & ", e[TIEF]Sr[/TIEF] = " & OutputVariables.Item("eVM1") & "cm" & IIf(CurVar.n90 > 1, "(" & CurVar.n90 & "[TXTID]M13-P-0037[/TXTID])", ""))
                    .Add("Schrauben_ohne", SrListe(SchraubenIndex).VM_Typ & " " & (SrListe(SchraubenIndex).d_1 * 10).ToString("0.0") & "x" & (SrListe(SchraubenIndex).l_s * 10).ToString("0"))
                Case Else


                    .Add("Schrauben", SrListe(SchraubenIndex).VM_Typ & " " & (SrListe(SchraubenIndex).d_1 * 10).ToString("0.0") & "x" & (SrListe(SchraubenIndex).l_s * 10).ToString("0") & " (" & SrListe(SchraubenIndex).ZulNr & ")" & ", e[TIEF]VM[/TIEF] = " & OutputVariables.Item("eVM1") & "cm" & IIf(CurVar.n90 > 1, "(" & CurVar.n90 & "[TXTID]M13-P-0037[/TXTID])", ""))


            End Select


            ' Each deflection is printed next to the number of the load combination it came from.
            .Add("w_Qinst_1", CurVar.Verformungen.w_charakt_1.ToString("0.00"))
            .Add("Kombi_10", CurVar.Verformungen.LF_Kombi_10.ToString("0"))
            .Add("w_Qinst_2", CurVar.Verformungen.w_charakt_2.ToString("0.00"))
            .Add("Kombi_11", CurVar.Verformungen.LF_Kombi_11.ToString("0"))
            .Add("w_quasi_staendig", CurVar.Verformungen.w_quasi_staendig.ToString("0.00"))
            .Add("Kombi_12", CurVar.Verformungen.LF_Kombi_12.ToString("0"))
            .Add("w_schwingen", CurVar.Verformungen.w_schwingen.ToString("0.00"))
            .Add("Kombi_13", CurVar.Verformungen.LF_Kombi_13.ToString("0"))
            ' The limits are L_Sys / 300 and L_Sys / 200, so 500 gives "1.67" and "2.50".
            .Add("zul_w1", (CurVar.Eingabe.L_Sys / 300).ToString("0.00"))
            .Add("zul_w2", (CurVar.Eingabe.L_Sys / 200).ToString("0.00"))


            ' The single-load-case table and the five combination tables arrive as ready print
            ' code from the get_PrintCode functions, one table per listed kombinationsNummer.
            OutputVariables.Add("Tab_EZL", get_PrintCodeEinzellastfaelle)

            OutputVariables.Add("Tab_LF_Kombi_1", get_PrintCodeKombinationen(kombinationsNummer.Lastkombination_1))
            OutputVariables.Add("Tab_LF_Kombi_10", get_PrintCodeKombinationen(kombinationsNummer.Auslenkung_1))
            OutputVariables.Add("Tab_LF_Kombi_11", get_PrintCodeKombinationen(kombinationsNummer.Auslenkung_2))
            OutputVariables.Add("Tab_LF_Kombi_12", get_PrintCodeKombinationen(kombinationsNummer.Auslenkung_3_quasi_staendig))
            OutputVariables.Add("Tab_LF_Kombi_13", get_PrintCodeKombinationen(kombinationsNummer.Schwingung))

            ' Phone and fax get their label only when present. An empty entry gives an empty
            ' string, so no bare label is printed.
            .Add("NameSB", CurSachbearbeiter.Name)
            .Add("TelSB", IIf(CurSachbearbeiter.Tel = "", "", ", Tel " & CurSachbearbeiter.Tel))
            .Add("FaxSB", IIf(CurSachbearbeiter.Fax = "", "", ", Fax " & CurSachbearbeiter.Fax))

            ' The date is today's date formatted as day.month.year.
            .Add("Datum", Today.ToString("dd.MM.yyyy"))
        End With

    End Sub

End Module
