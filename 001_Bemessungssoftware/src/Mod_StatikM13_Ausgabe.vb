''' <summary>
''' Collects the results of an M13 check for one chosen screw as formatted text values in the shared
''' OutputVariables collection, each under a fixed key. The single procedure first calls
''' Nachweis_M13_SelectedScrew and clears the collection. It then adds entries in order: connection
''' type and formula texts, values for each partial section with numbered suffixes, material and
''' fastener data, a screw layout along half the span, the governing maxima, deflections,
''' load-combination tables and the operator's contact line with the date. Some later entries read
''' earlier ones back by key (Mat_BT2, R_hordN, eVM1), so this order of additions has to be kept.
''' </summary>
Module Mod_StatikM13_Ausgabe

#Region "Definition der Ausgabevariablen"

    ''' <summary>
    ''' CurVar supplies the cross-section, stress, connection and deflection values, and
    ''' SchraubenIndex selects the SrListe entry used for screw data. Every value is stored as
    ''' preformatted text, so the number pattern given at each Add decides what the output shows.
    ''' </summary>
    Public Sub set_OutputVariablesM13(ByVal CurVar As StatikM13, ByVal SchraubenIndex As Integer)
        ' Runs before anything is read from CurVar, so every value collected below is the one
        ' present after this call for the chosen screw.
        Nachweis_M13_SelectedScrew(SrListe(SchraubenIndex), CurVar)
        ' Cleared after that call so each key below is added only once per run.
        OutputVariables.Clear()

        ' The max_NUE_* variables track the highest utilisation per check and start at zero, so
        ' only a section with a utilisation above zero can set the matching stress, strength and
        ' R_hord text.
        Dim i As Integer, maxMd As Single, maxNd As Single, maxVzd As Single, maxFld As Single, _
            max_NUE_M As Single, max_NUE_N As Single, max_NUE_V As Single, max_NUE_VM As Single, _
            StrFLd As String, _
            f_md As Single, f_znd As Single, f_vd As Single, n_Reihen As Integer, _
            lx_Start As Single, lx As Single, n_End As Integer, n_Gesamt_neu As Integer

        'Info zur Verbindung
        'BT~2 <> Nebentraeger
        Select Case CurVar.ScherVerbindung.Connection.V_Typ
            ' The connection-type code decides whether the second member is timber (H) or steel
            ' (S), the number of shear planes and the resistance formula text; for example "SHS"
            ' gives S, 2 and the minimum of R_min,d and twice V_l,R,d.
            Case "HH"
                OutputVariables.Add("Mat_BT2", "H")
                OutputVariables.Add("Schnittigkeit", "1")
                OutputVariables.Add("FormelRd", "(R[TIEF]min,d[/TIEF] + [SYM]D[/SYM]R[TIEF]d[/TIEF])")
            Case "HHH"
                OutputVariables.Add("Mat_BT2", "H")
                OutputVariables.Add("Schnittigkeit", "2")
                OutputVariables.Add("FormelRd", "R[TIEF]min,d[/TIEF]")
            Case "SH"
                OutputVariables.Add("Mat_BT2", "S")
                OutputVariables.Add("Schnittigkeit", "1")
                OutputVariables.Add("FormelRd", "Min[R[TIEF]min,d[/TIEF] + [SYM]D[/SYM]R[TIEF]d[/TIEF]; V[TIEF]l,R,d[/TIEF]]")
            Case "SHS"
                OutputVariables.Add("Mat_BT2", "S")
                OutputVariables.Add("Schnittigkeit", "2")
                OutputVariables.Add("FormelRd", "Min[R[TIEF]min,d[/TIEF]; 2 · V[TIEF]l,R,d[/TIEF]]")
            Case "HSH"
                OutputVariables.Add("Mat_BT2", "S")
                OutputVariables.Add("Schnittigkeit", "2")
                OutputVariables.Add("FormelRd", "Min[R[TIEF]min,d[/TIEF]; V[TIEF]l,R,d[/TIEF]]")
        End Select
        OutputVariables.Add("BT1_HL", CurVar.ScherVerbindung.CaptionHolz1)
        ' Mat_BT2 is set only by the five codes above; "H" picks the second timber caption, any
        ' other value the steel caption.
        If OutputVariables("Mat_BT2") = "H" Then
            OutputVariables.Add("BT2_HL", CurVar.ScherVerbindung.CaptionHolz2)
        Else
            OutputVariables.Add("BT2_HL", CurVar.ScherVerbindung.CaptionStahl)
        End If

        'Info zum Querschnitt
        Dim Fabrikant As String = "MELLENIA" '"MELLENIA" / "SOLLAVO" / "TORDETRO"
        ' Fabrikant is fixed to "MELLENIA", so only that branch runs. Its text matches the TORDETRO
        ' branch.
        Select Case Fabrikant
            Case "TORDETRO"
                If CurVar.Eingabe.Var_AlfaVM = 90 Then
                    OutputVariables.Add("FORMEL_K_ser", "[BRUCH][SYM]r[/SYM][TIEF]k[/TIEF][HOCH]1,5[/HOCH] · d[TIEF]1[/TIEF][HOCH]0,8[/HOCH][NENNER]25[/BRUCH]")
                Else
                    OutputVariables.Add("FORMEL_K_ser", "780 · d[TIEF]1[/TIEF][HOCH]0,2[/HOCH] · l[TIEF]ef[/TIEF][HOCH]0,4[/HOCH]")
                End If
            Case "MELLENIA"
                ' An angle of exactly 90 selects the density-based K_ser formula text; every other
                ' angle selects the one built from d1 and l_ef.
                If CurVar.Eingabe.Var_AlfaVM = 90 Then
                    OutputVariables.Add("FORMEL_K_ser", "[BRUCH][SYM]r[/SYM][TIEF]k[/TIEF][HOCH]1,5[/HOCH] · d[TIEF]1[/TIEF][HOCH]0,8[/HOCH][NENNER]25[/BRUCH]")
                Else
                    OutputVariables.Add("FORMEL_K_ser", "780 · d[TIEF]1[/TIEF][HOCH]0,2[/HOCH] · l[TIEF]ef[/TIEF][HOCH]0,4[/HOCH]")
                End If
            Case "SOLLAVO"
                If CurVar.Eingabe.Var_AlfaVM = 90 Then
                    OutputVariables.Add("FORMEL_K_ser", "k[TIEF]la([SYM]a,b[/SYM]SH[/TIEF] · 1 / 10 · [SYM[]r[/SYM][HOCH]1,5[/HOCH]")
                Else
                    OutputVariables.Add("FORMEL_K_ser", "k[TIEF]ax([SYM]a,b[/SYM]SH[/TIEF] · 30 · s[TIEF]g[/TIEF] · d[TIEF]1[/TIEF]")
                End If
        End Select

        'Querschnittswerte
        'Materialkenngroessen
        'Verbindungsmittelkenngroessen
        'Beanspruchungen und Auslastungsgrade je Teilquerschnitt
        For i = 0 To CurVar.QuerschnittsWerte_t0.TQS.Length - 1
            ' Keys for each section get a 1-based suffix, so section index 0 yields b1, h1, A1 and
            ' so on; geometry uses one decimal and the stiffness factors use two.
            OutputVariables.Add("b" + (i + 1).ToString, CurVar.QuerschnittsWerte_t0.TQS(i).QGeo.b.ToString("0.0"))
            OutputVariables.Add("h" + (i + 1).ToString, CurVar.QuerschnittsWerte_t0.TQS(i).QGeo.h.ToString("0.0"))
            OutputVariables.Add("A" + (i + 1).ToString, CurVar.QuerschnittsWerte_t0.TQS(i).QGeo.A.ToString("0.0"))
            OutputVariables.Add("An" + (i + 1).ToString, CurVar.QuerschnittsWerte_t0.TQS(i).A_n.ToString("0.0"))
            OutputVariables.Add("Wy" + (i + 1).ToString, CurVar.QuerschnittsWerte_t0.TQS(i).QGeo.Wy.ToString("0.0"))
            OutputVariables.Add("Iy" + (i + 1).ToString, CurVar.QuerschnittsWerte_t0.TQS(i).QGeo.Iy.ToString("0.0"))
            OutputVariables.Add("Iyn" + (i + 1).ToString, CurVar.QuerschnittsWerte_t0.TQS(i).I_n.ToString("0.0"))

            OutputVariables.Add("TFK_zAi" + (i + 1).ToString, CurVar.QuerschnittsWerte_t0.TQS(i).TFK.zAi.ToString("0.00"))
            OutputVariables.Add("TFK_gamma" + (i + 1).ToString, CurVar.QuerschnittsWerte_t0.TQS(i).TFK.gamma.ToString("0.00"))
            OutputVariables.Add("GTK_zAi" + (i + 1).ToString, CurVar.QuerschnittsWerte_t0.TQS(i).GTK.zAi.ToString("0.00"))
            OutputVariables.Add("GTK_gamma" + (i + 1).ToString, CurVar.QuerschnittsWerte_t0.TQS(i).GTK.gamma.ToString("0.00"))

            OutputVariables.Add("Mat" + (i + 1).ToString, CurVar.QuerschnittsWerte_t0.TQS(i).SelMat.Mat.Name)
            OutputVariables.Add("FKL" + (i + 1).ToString, CurVar.QuerschnittsWerte_t0.TQS(i).SelMat.NameFKL)

            OutputVariables.Add("f_mk" + (i + 1).ToString, CurVar.QuerschnittsWerte_t0.TQS(i).CharWerte.f_mk.ToString("0.00"))
            OutputVariables.Add("f_ck" + (i + 1).ToString, CurVar.QuerschnittsWerte_t0.TQS(i).CharWerte.f_c0k.ToString("0.00"))
            OutputVariables.Add("f_tk" + (i + 1).ToString, CurVar.QuerschnittsWerte_t0.TQS(i).CharWerte.f_t0k.ToString("0.00"))
            OutputVariables.Add("f_vk" + (i + 1).ToString, CurVar.QuerschnittsWerte_t0.TQS(i).CharWerte.f_vk.ToString("0.00"))
            OutputVariables.Add("Emean" + (i + 1).ToString, CurVar.QuerschnittsWerte_t0.TQS(i).CharWerte.E_0mean.ToString("0.00"))
            OutputVariables.Add("ROH" + (i + 1).ToString, CurVar.QuerschnittsWerte_t0.TQS(i).CharWerte.ROH.ToString("0"))

            ' Both effective lengths come from the connection and not from section i, so l_ef1_N
            ' and l_ef2_N carry the same value for every section.
            OutputVariables.Add("l_ef1_" + (i + 1).ToString, CurVar.ScherVerbindung.Connection.VM.VMKopf.L_ef.ToString("0.0"))
            OutputVariables.Add("l_ef2_" + (i + 1).ToString, CurVar.ScherVerbindung.Connection.VM.VMSpitze.L_ef.ToString("0.0"))

            OutputVariables.Add("R_hord" + (i + 1).ToString, CurVar.QuerschnittsWerte_t0.TQS(i).VM.R_horVMd.ToString("0.00"))
            OutputVariables.Add("K_ser" + (i + 1).ToString, CurVar.QuerschnittsWerte_t0.TQS(i).VM.K_ser.ToString("0.00"))
            OutputVariables.Add("K" + (i + 1).ToString, CurVar.QuerschnittsWerte_t0.TQS(i).VM.K.ToString("0.00"))
            ' The stored spacing is scaled by n90, e.g. eVM 7.0 with n90 = 2 gives "14.0"; eVM1 is
            ' read back later for the screw description.
            OutputVariables.Add("eVM" + (i + 1).ToString, (CurVar.n90 * CurVar.QuerschnittsWerte_t0.TQS(i).VM.eVM).ToString("0.0"))

            OutputVariables.Add("M_d" + (i + 1).ToString, CurVar.Spannungen_t0(i).Md.ToString("0.00"))
            OutputVariables.Add("Kombi_M" + (i + 1).ToString, CurVar.Spannungen_t0(i).LF_Kombi_M.ToString("0"))
            OutputVariables.Add("V_d" + (i + 1).ToString, CurVar.Spannungen_t0(i).Vd.ToString("0.00"))
            OutputVariables.Add("Kombi_V" + (i + 1).ToString, CurVar.Spannungen_t0(i).LF_Kombi_V.ToString("0"))
            OutputVariables.Add("k_mod_M" + (i + 1).ToString, CurVar.Spannungen_t0(i).k_mod_M.ToString("0.00"))
            ' Stresses and the fastener force are written as magnitudes, while the utilisation
            ' values keep their sign.
            OutputVariables.Add("Sigma_Mo" + (i + 1).ToString, Math.Abs(CurVar.Spannungen_t0(i).SigmaMo).ToString("0.00"))
            OutputVariables.Add("Sigma_Mu" + (i + 1).ToString, Math.Abs(CurVar.Spannungen_t0(i).SigmaMu).ToString("0.00"))
            OutputVariables.Add("mue_M" + (i + 1).ToString, CurVar.Spannungen_t0(i).NUE_M.ToString("0.00"))
            OutputVariables.Add("Sigma_N" + (i + 1).ToString, Math.Abs(CurVar.Spannungen_t0(i).SigmaN).ToString("0.00"))
            OutputVariables.Add("mue_N" + (i + 1).ToString, CurVar.Spannungen_t0(i).NUE_N.ToString("0.00"))
            OutputVariables.Add("k_mod_V" + (i + 1).ToString, CurVar.Spannungen_t0(i).k_mod_V.ToString("0.00"))
            OutputVariables.Add("Tau_z" + (i + 1).ToString, Math.Abs(CurVar.Spannungen_t0(i).Tau).ToString("0.00"))
            OutputVariables.Add("mue_V" + (i + 1).ToString, CurVar.Spannungen_t0(i).NUE_V.ToString("0.00"))
            OutputVariables.Add("F_VM" + (i + 1).ToString, Math.Abs(CurVar.Spannungen_t0(i).F_VM).ToString("0.00"))
            OutputVariables.Add("mue_VM" + (i + 1).ToString, CurVar.Spannungen_t0(i).NUE_VM.ToString("0.00"))
        Next

        'Info zu den Bedingungen
        'KFW1 / KFW2 <> KF-Winkel der Hoelzer
        OutputVariables.Add("KFW1", (CurVar.ScherVerbindung.Connection.Holz1.KF_Winkel * 180 / Math.PI).ToString("0.0"))
        ' The design embedment strength is k_mod times the characteristic value divided by 1.3,
        ' e.g. 0.8 · 26.00 / 1.3 = 16.00; the fibre angles are converted from radians to degrees.
        OutputVariables.Add("f_h1k1", CurVar.ScherVerbindung.Connection.Holz1.MatProp.Lockleibung.f_hALFAk.ToString("0.00"))
        OutputVariables.Add("f_h1d1", (CurVar.ScherVerbindung.Connection.Holz1.MatProp.k_mod * CurVar.ScherVerbindung.Connection.Holz1.MatProp.Lockleibung.f_hALFAk / 1.3).ToString("0.00"))
        OutputVariables.Add("KFW2", (CurVar.ScherVerbindung.Connection.Holz2.KF_Winkel * 180 / Math.PI).ToString("0.0"))
        OutputVariables.Add("f_h1k2", CurVar.ScherVerbindung.Connection.Holz2.MatProp.Lockleibung.f_hALFAk.ToString("0.00"))
        OutputVariables.Add("f_h1d2", (CurVar.ScherVerbindung.Connection.Holz2.MatProp.k_mod * CurVar.ScherVerbindung.Connection.Holz2.MatProp.Lockleibung.f_hALFAk / 1.3).ToString("0.00"))
        ' The span is divided by 100 and the loads are multiplied by 100 before formatting, e.g.
        ' L_Sys 500 becomes "5.00".
        OutputVariables.Add("LSys", (CurVar.Eingabe.L_Sys / 100).ToString("0.00"))
        OutputVariables.Add("EI_TFK", CurVar.QuerschnittsWerte_t0.EI_ef_TFK.ToString("0"))
        OutputVariables.Add("EI_GTK", CurVar.QuerschnittsWerte_t0.EI_ef_GTK.ToString("0"))
        OutputVariables.Add("gLast", (CurVar.Eingabe.g * 100).ToString("0.00"))
        OutputVariables.Add("p1Last", (CurVar.Eingabe.q1 * 100).ToString("0.00"))
        OutputVariables.Add("p2Last", (CurVar.Eingabe.q2 * 100).ToString("0.00"))
        ' qLast factors the permanent load by 1.35 and only q1 by 1.5, leaving out q2; with g =
        ' 0.02 and q1 = 0.03 this gives 100 · (0.027 + 0.045) = "7.20".
        OutputVariables.Add("qLast", (100 * (CurVar.Eingabe.g * 1.35 + CurVar.Eingabe.q1 * 1.5)).ToString("0.00"))

        ' LED_1 reads the load duration class of EinzelLastfall(2); LED_2 is added only when an
        ' element with index 3 exists, so that key can be absent.
        OutputVariables.Add("LED_1", Mod_Statik_DIN_AnhangF.ListeKLED(EinzelLastfall(2).KLED))
        If UBound(EinzelLastfall) > 2 Then
            OutputVariables.Add("LED_2", Mod_Statik_DIN_AnhangF.ListeKLED(EinzelLastfall(3).KLED))
        End If

        OutputVariables.Add("NKL", CurVar.Eingabe.NKL_Text)
        OutputVariables.Add("ALFA_SR", CurVar.Eingabe.Var_AlfaVM.ToString("0"))
        OutputVariables.Add("l_effKopf", CurVar.QuerschnittsWerte_t0.TQS(0).VM.VM_ParaM03.VMKopf.L_ef.ToString("0.0"))
        OutputVariables.Add("l_effSpitze", CurVar.QuerschnittsWerte_t0.TQS(0).VM.VM_ParaM03.VMSpitze.L_ef.ToString("0.0"))
        OutputVariables.Add("s_VM", CurVar.Eingabe.sVM.ToString("0.0"))
        ' For VM_ID "514" the f_1k and f_2k entries are written as "---" instead of numbers.
        If SrListe(SchraubenIndex).VM_ID = "514" Then
            OutputVariables.Add("f_1k", "---")
            OutputVariables.Add("f_2k", "---")
        Else
            OutputVariables.Add("f_1k", SrListe(SchraubenIndex).f_1k.ToString("0.00"))
            OutputVariables.Add("f_2k", SrListe(SchraubenIndex).f_2k.ToString("0.00"))
        End If
        OutputVariables.Add("M_yk", SrListe(SchraubenIndex).M_yk.ToString("0.00"))
        ' M_yd is M_yk divided by 1.1, e.g. 11.00 gives 10.00.
        OutputVariables.Add("M_yd", (SrListe(SchraubenIndex).M_yk / 1.1).ToString("0.00"))
        ' At a screw angle of exactly 90 the axial resistances come from the connection's
        ' MainParas; otherwise they come from the screw list entry.
        If CurVar.ScherVerbindung.Connection.VM.ALFA_VM_GRAD = 90 Then
            OutputVariables.Add("R_axk", CurVar.ScherVerbindung.Connection.VM.MainParas.R_axk.ToString("0.00"))
            OutputVariables.Add("R_axd", CurVar.ScherVerbindung.Connection.VM.MainParas.R_axd.ToString("0.00"))
        Else
            OutputVariables.Add("R_axk", SrListe(SchraubenIndex).R_axk.ToString("0.00"))
            OutputVariables.Add("R_axd", SrListe(SchraubenIndex).R_axd.ToString("0.00"))
        End If
        OutputVariables.Add("g_M_VM", SrListe(SchraubenIndex).g_Max.ToString("0.00"))
        ' R_d takes the lateral resistance of section 0 only, unlike the R_hordN values for each
        ' section.
        OutputVariables.Add("R_d", CurVar.QuerschnittsWerte_t0.TQS(0).VM.R_horVMd.ToString("0.00"))
        OutputVariables.Add("vorgebohrt", IIf(CurVar.ScherVerbindung.Connection.VM.Vorgebohrt, "TRUE", "FALSE"))
        OutputVariables.Add("Formel_f1k", get_FormelText_f1k(SrListe(SchraubenIndex).VM_Typ))
        OutputVariables.Add("Formel_f2k", get_FormelText_f2k(SrListe(SchraubenIndex).VM_Typ))

        If CurVar.ScherVerbindung.Connection.VM.ALFA_VM_GRAD = 90 Then
            ' Slots 0 to 9 are filled whenever this block runs: existing BemWerte entries get TRUE
            ' with their values, and the remaining slots get FALSE with empty text. For example,
            ' four entries give slots 0–3 TRUE and 4–9 FALSE; with more than ten entries the
            ' second loop does nothing.
            For i = 0 To CurVar.ScherVerbindung.Connection.BemWerte.Length - 1
                OutputVariables.Add("FormelDruck" + i.ToString, "TRUE")
                OutputVariables.Add("R_" + i.ToString + "d", CurVar.ScherVerbindung.Connection.BemWerte(i).R_d.ToString("0.00"))
                OutputVariables.Add("Gleichung" + i.ToString, CurVar.ScherVerbindung.Connection.BemWerte(i).Gleichung)
            Next
            For i = CurVar.ScherVerbindung.Connection.BemWerte.Length To 9
                OutputVariables.Add("FormelDruck" + i.ToString, "FALSE")
                OutputVariables.Add("R_" + i.ToString + "d", "")
                OutputVariables.Add("Gleichung" + i.ToString, "")
            Next
            OutputVariables.Add("dR_d", CurVar.ScherVerbindung.Connection.dR_d.ToString("0.00"))
        End If

        'durchlaufe nur bei exakt reihenweiser realisierung (hierbei ist zu beachten, dass hier tatsaechlich nur e_0 verwendet werden darf, da in der ET die Auflaufstrecken pauschal auf vorhandene Schraubenzahl / -reihen verteilt wird!)
        'dabei aequidistanten abstand in dem Kopf (ueber Kopfstreckenverteilung je Tf), ueber Spitze (angepasst)
        Dim passt As Boolean = True
        ' The start distance is a1t for a 90-degree screw and a1c otherwise; the constant-spacing
        ' count further down starts from it as well.
        If CurVar.QuerschnittsWerte_t0.TQS(0).VM.VM_ParaM03.ALFA_VM_GRAD = 90 Then
            lx_Start = CurVar.aVM.a1t
        Else
            lx_Start = CurVar.aVM.a1c
        End If
        lx = lx_Start
        ' e_0 is the section spacing divided by 1.75, and the reported range runs from e_0 to 4 ·
        ' e_0, e.g. eVM 7.0 gives 4.0 to 16.0.
        Dim e_0 As Single = CurVar.QuerschnittsWerte_t0.TQS(0).VM.eVM / 1.75
        OutputVariables.Add("eVM_MIN", e_0.ToString("0.0"))
        OutputVariables.Add("eVM_MAX", (e_0 * 4).ToString("0.0"))

        ' Pass t fills the span from the current position lx up to t/8 of L_Sys, so four passes
        ' reach mid-span. The step of pass t is the smallest whole multiple of t · e_0 that
        ' reaches 8; with e_0 = 4, n_Reihen is 2, 1, 1, 1 and the steps are 8, 8, 12, 16.
        For t = 1 To 4 'max 4 Reihen
            n_Reihen = Math.Ceiling(8 / (t * e_0))

            ' The rows must fit across section index 1: (n_Reihen − 1) · a2 may not exceed its
            ' width minus 2 · a2c. If they don't fit, the loop stops, and the eVM_, nVM_Reihen and
            ' nVM_Stk keys exist only for the passes already done.
            If (n_Reihen - 1) * CurVar.aVM.a2 > CurVar.QuerschnittsWerte_t0.TQS(1).QGeo.b - 2 * CurVar.aVM.a2c Then
                passt = False
                Exit For
            End If

            OutputVariables.Add("eVM_" + t.ToString, (n_Reihen * (t * e_0)).ToString("0.0"))
            OutputVariables.Add("nVM_Reihen" + t.ToString, n_Reihen.ToString("0"))
            If t = 4 Then
                'spitze mit individueller Einrueckung
                lx = lx + CurVar.ScherVerbindung.Connection.VM.VMSpitze.L_ef * Math.Cos(CurVar.Eingabe.Var_AlfaVM / 180 * Math.PI)
                ' The last pass first moves lx by the projected tip length L_ef · cos(angle) and
                ' then rounds down, so lx + n_End · step stays at or below mid-span.
                n_End = Math.Floor((t / 8 * CurVar.Eingabe.L_Sys - lx) / (n_Reihen * (t * e_0)))
            Else
                ' Earlier passes round up, and the first pass adds one more position; with L_Sys
                ' 400, lx 5 and step 8 this gives (50 − 5) / 8 = 5.625, rounded to 6, plus 1 = 7,
                ' so lx moves to 61.
                n_End = Math.Ceiling((t / 8 * CurVar.Eingabe.L_Sys - lx) / (n_Reihen * (t * e_0)))
                If t = 1 Then
                    n_End = n_End + 1
                End If
            End If

            OutputVariables.Add("nVM_Stk" + t.ToString, n_End.ToString("0"))

            ' Continuing that example with L_ef 10 at 90 degrees, the passes give 7, 5, 5 and 2
            ' positions, with lx reaching 61, 101, 161 and 193. With 2 rows in the first pass,
            ' half the span holds 14 + 5 + 5 + 2 = 26 screws.
            lx = lx + n_End * (n_Reihen * (t * e_0))
            n_Gesamt_neu = n_Gesamt_neu + n_Reihen * n_End
        Next t

        If passt Then
            ' The staggered total is doubled for the other half of the span, e.g. 26 gives "52".
            OutputVariables.Add("nVM_Stk", (n_Gesamt_neu * 2).ToString("0"))
            OutputVariables.Add("Staffelung", "TRUE")
        Else
            ' Without staggering, the count steps at n90 · eVM from the start distance plus the
            ' projected screw length to mid-span, adds one and multiplies by n90. For example,
            ' L_Sys 400, lx_Start 5, l_s 20 at 90 degrees, n90 1 and eVM 7 give floor(195 / 7) =
            ' 27, then 28, reported as "56".
            n_Gesamt_neu = CurVar.n90 * (1 + CInt(Math.Floor((CurVar.Eingabe.L_Sys / 2 - (lx_Start + SrListe(SchraubenIndex).l_s * Math.Cos(CurVar.Eingabe.Var_AlfaVM / 180 * Math.PI))) / (CurVar.n90 * CurVar.QuerschnittsWerte_t0.TQS(0).VM.eVM))))
            OutputVariables.Add("nVM_Stk", (n_Gesamt_neu * 2).ToString("0"))
            OutputVariables.Add("Staffelung", "FALSE")
        End If

        ' The constant-spacing count is written as nVM_StkConst every time, whether or not
        ' staggering fitted.
        Dim nVM_Const As Integer = CurVar.n90 * (1 + CInt(Math.Floor((CurVar.Eingabe.L_Sys / 2 - (lx_Start + SrListe(SchraubenIndex).l_s * Math.Cos(CurVar.Eingabe.Var_AlfaVM / 180 * Math.PI))) / (CurVar.n90 * CurVar.QuerschnittsWerte_t0.TQS(0).VM.eVM))))
        OutputVariables.Add("nVM_StkConst", (2 * nVM_Const).ToString("0"))

        'Info zu den Beanspruchungen, Festigkeiten, Auslastungsgraden
        maxMd = 0
        ' Each of the four checks picks its own governing section; because the comparison is
        ' strict, a tie keeps the lower index.
        maxNd = 0
        maxVzd = 0
        maxFld = 0
        max_NUE_M = 0
        max_NUE_N = 0
        max_NUE_V = 0
        max_NUE_VM = 0
        For i = 0 To CurVar.QuerschnittsWerte_t0.TQS.Length - 1
            If CurVar.Spannungen_t0(i).NUE_M > max_NUE_M Then
                ' The governing bending stress is the larger magnitude of the upper and lower
                ' fibre stresses, and f_md is k_mod_M · f_mk / 1.3.
                maxMd = Math.Max(Math.Abs(CurVar.Spannungen_t0(i).SigmaMo), Math.Abs(CurVar.Spannungen_t0(i).SigmaMu))
                f_md = CurVar.Spannungen_t0(i).k_mod_M * CurVar.QuerschnittsWerte_t0.TQS(i).CharWerte.f_mk / 1.3
                max_NUE_M = CurVar.Spannungen_t0(i).NUE_M
            End If
            If CurVar.Spannungen_t0(i).NUE_N > max_NUE_N Then
                ' maxNd keeps its sign: a positive value selects f_t0k, and zero or a negative
                ' value selects f_c0k, both scaled by k_mod_M / 1.3.
                maxNd = CurVar.Spannungen_t0(i).SigmaN
                f_znd = CurVar.Spannungen_t0(i).k_mod_M * IIf(maxNd > 0, CurVar.QuerschnittsWerte_t0.TQS(i).CharWerte.f_t0k, CurVar.QuerschnittsWerte_t0.TQS(i).CharWerte.f_c0k) / 1.3
                max_NUE_N = CurVar.Spannungen_t0(i).NUE_N
            End If
            If CurVar.Spannungen_t0(i).NUE_V > max_NUE_V Then
                ' The shear stress stays signed here, while Tau_zN for each section was written as
                ' a magnitude.
                maxVzd = CurVar.Spannungen_t0(i).Tau
                f_vd = CurVar.Spannungen_t0(i).k_mod_V * CurVar.QuerschnittsWerte_t0.TQS(i).CharWerte.f_vk / 1.3
                max_NUE_V = CurVar.Spannungen_t0(i).NUE_V
            End If
            If CurVar.Spannungen_t0(i).NUE_VM > max_NUE_VM Then
                maxFld = CurVar.Spannungen_t0(i).F_VM
                ' The resistance text is read back from the R_hord key of the governing section,
                ' which the section loop above must already have added; if no section has a
                ' utilisation above zero, StrFLd stays Nothing.
                StrFLd = OutputVariables("R_hord" + (i + 1).ToString)
                max_NUE_VM = CurVar.Spannungen_t0(i).NUE_VM
            End If
        Next

        ' When no section has a utilisation above zero for a check, its maximum and strength are
        ' written as "0.00".
        OutputVariables.Add("maxSigma_Md", maxMd.ToString("0.00"))
        OutputVariables.Add("f_md", f_md.ToString("0.00"))
        OutputVariables.Add("maxSigma_Nd", maxNd.ToString("0.00"))
        OutputVariables.Add("f_Nd", f_znd.ToString("0.00"))
        OutputVariables.Add("maxTau_zd", maxVzd.ToString("0.00"))
        OutputVariables.Add("f_vd", f_vd.ToString("0.00"))
        OutputVariables.Add("maxF_ld", maxFld.ToString("0.00"))
        OutputVariables.Add("R_hord", StrFLd)
        OutputVariables.Add("n90", CurVar.n90.ToString("0"))
        ' Lengths are multiplied by 10 for the designation, e.g. d_1 0.8 and l_s 20 give
        ' "8.0x200". The "WT-T" label differs only in the spacing symbol, and both labels append
        ' the n90 note when n90 exceeds 1.
        Select Case SrListe(SchraubenIndex).VM_Typ
            Case "WT-T"
                OutputVariables.Add("Schrauben", SrListe(SchraubenIndex).VM_Typ + " " + (SrListe(SchraubenIndex).d_1 * 10).ToString("0.0") + "x" + (SrListe(SchraubenIndex).l_s * 10).ToString("0") + " (" + SrListe(SchraubenIndex).ZulNr + "), e[TIEF]Sr[/TIEF] = " + OutputVariables("eVM1") + "cm" & IIf(CurVar.n90 > 1, "(" & CurVar.n90 & "[TXTID]M13-P-0037[/TXTID])", ""))
                ' Schrauben_ohne, the designation without approval number and spacing, is added
                ' only for this type.
                OutputVariables.Add("Schrauben_ohne", SrListe(SchraubenIndex).VM_Typ + " " + (SrListe(SchraubenIndex).d_1 * 10).ToString("0.0") + "x" + (SrListe(SchraubenIndex).l_s * 10).ToString("0"))
            Case Else
                OutputVariables.Add("Schrauben", SrListe(SchraubenIndex).VM_Typ + " " + (SrListe(SchraubenIndex).d_1 * 10).ToString("0.0") + "x" + (SrListe(SchraubenIndex).l_s * 10).ToString("0") + " (" + SrListe(SchraubenIndex).ZulNr + "), e[TIEF]VM[/TIEF] = " + OutputVariables("eVM1") + "cm" & IIf(CurVar.n90 > 1, "(" & CurVar.n90 & "[TXTID]M13-P-0037[/TXTID])", ""))
        End Select

        'Info zu den Verformungen
        OutputVariables.Add("w_Qinst_1", CurVar.Verformungen.w_charakt_1.ToString("0.00"))
        ' Each deflection is paired with the number of the load combination it comes from.
        OutputVariables.Add("Kombi_10", CurVar.Verformungen.LF_Kombi_10.ToString("0"))
        OutputVariables.Add("w_Qinst_2", CurVar.Verformungen.w_charakt_2.ToString("0.00"))
        OutputVariables.Add("Kombi_11", CurVar.Verformungen.LF_Kombi_11.ToString("0"))
        OutputVariables.Add("w_quasi_staendig", CurVar.Verformungen.w_quasi_staendig.ToString("0.00"))
        OutputVariables.Add("Kombi_12", CurVar.Verformungen.LF_Kombi_12.ToString("0"))
        ' The limits are L_Sys / 300 and L_Sys / 200, e.g. 400 gives "1.33" and "2.00".
        OutputVariables.Add("zul_w1", (CurVar.Eingabe.L_Sys / 300).ToString("0.00"))
        OutputVariables.Add("zul_w2", (CurVar.Eingabe.L_Sys / 200).ToString("0.00"))


        ' The tables come as print code from Mod_LastfallKombination: the single load cases first,
        ' then combinations 1, 10, 11 and 12.
        OutputVariables.Add("Tab_EZL", Mod_LastfallKombination.get_PrintCodeEinzellastfaelle)

        OutputVariables.Add("Tab_LF_Kombi_1", Mod_LastfallKombination.get_PrintCodeKombinationen(1))

        OutputVariables.Add("Tab_LF_Kombi_10", Mod_LastfallKombination.get_PrintCodeKombinationen(10))

        OutputVariables.Add("Tab_LF_Kombi_11", Mod_LastfallKombination.get_PrintCodeKombinationen(11))

        OutputVariables.Add("Tab_LF_Kombi_12", Mod_LastfallKombination.get_PrintCodeKombinationen(12))

        'Info zum Nachweisende
        OutputVariables.Add("NameSB", CurSachbearbeiter.Name)
        ' Phone and fax get a leading ", Tel " or ", Fax " only when present, so an empty entry
        ' adds no separator.
        OutputVariables.Add("TelSB", IIf(CurSachbearbeiter.Tel = "", "", ", Tel " + CurSachbearbeiter.Tel))
        OutputVariables.Add("FaxSB", IIf(CurSachbearbeiter.Fax = "", "", ", Fax " + CurSachbearbeiter.Fax))
        ' The date is today's date in dd.MM.yyyy form.
        OutputVariables.Add("Datum", Today.ToString("dd.MM.yyyy"))

    End Sub


#End Region

End Module
