''' <summary>
''' Fills the shared OutputVariables collection with formatted strings for one screw connection's
''' report. It first runs Nachweis_M03_ForSelectedScrew on CurVar and the SrListe entry at
''' SchraubenIndex. It then clears the collection and adds one string per key. The keys cover the
''' connection type, both timber parts, the steel plate, any layer, the screw, spacings, design
''' values, load ratios and the clerk's contact data. Text values carry inline tags such as [TIEF],
''' [SYM] and [TXTID]. Angles are converted from radians to degrees. Some lengths are multiplied by
''' 10 and all numbers use fixed format patterns.
''' </summary>
Module Mod_StatikM03_Ausgabe
    Public Sub set_OutputVariablesM03(ByVal CurVar As Statik_M03, ByVal SchraubenIndex As Integer)
        ' Runs before anything is read, so every CurVar value used below is the one this call
        ' leaves for the selected screw.
        Nachweis_M03_ForSelectedScrew(CurVar, SrListe(SchraubenIndex))

        ' Every key below is written with Add, so the collection must start empty; if Add rejects
        ' an existing key, as Dictionary does, a second run without this clear would fail on the
        ' first Add.
        OutputVariables.Clear()

        '//Faktor für 1 mm und 10 mm
        Dim KraftFactor_1mm As Integer = 1
        Dim KraftFormat_1mm As String = "0.00"
        Dim LaengeFactor_1mm As Integer = 1
        Dim KraftFactor_10mm As Integer = 1
        Dim KraftFormat_10mm As String = "0.00"

        Dim MomentFactor As Integer = 1
        Dim MomentFormat As String = "0.00"

        Dim Header_V As String = Nothing

        With OutputVariables

            ' There is no Case Else, so V_Typ must be one of these five codes; otherwise Mat_BT2
            ' and VAR1_HEADER are never added and the reads of them further down find no entry.
            Select Case CurVar.Connection.V_Typ
                Case "HH"
                    ' Mat_BT2 is "H" only for the two all-timber types, HH and HHH; the three
                    ' types with steel get "S", and this choice selects the second caption below.
                    .Add("Mat_BT2", "H")
                    .Add("Schnittigkeit", "1")
                    .Add("FormelRd", "(R[TIEF]min,d[/TIEF] + [SYM]D[/SYM]R[TIEF]d[/TIEF])")
                    .Add("VAR1_HEADER", CurVar.Connection.Holz1.MatProp.Material.Name)
                    .Add("TabVAR", "12")
                Case "HHH"
                    .Add("Mat_BT2", "H")
                    .Add("Schnittigkeit", "2")
                    .Add("FormelRd", "R[TIEF]min,d[/TIEF]")
                    .Add("VAR1_HEADER", CurVar.Connection.Holz1.MatProp.Material.Name)
                    .Add("TabVAR", "12")
                Case "SH"
                    .Add("Mat_BT2", "S")
                    .Add("Schnittigkeit", "1")
                    .Add("FormelRd", "Min[R[TIEF]min,d[/TIEF] + [SYM]D[/SYM]R[TIEF]d[/TIEF]; V[TIEF]l,R,d[/TIEF]]")
                    .Add("VAR1_HEADER", "[TXTID]03grp23[/TXTID]")
                    .Add("TabVAR", "1")
                Case "SHS"
                    .Add("Mat_BT2", "S")
                    .Add("Schnittigkeit", "2")
                    .Add("FormelRd", "Min[R[TIEF]min,d[/TIEF]; 2 · V[TIEF]l,R,d[/TIEF]]")
                    .Add("VAR1_HEADER", "[TXTID]03grp23[/TXTID]")
                    .Add("TabVAR", "1")
                Case "HSH"
                    .Add("Mat_BT2", "S")
                    .Add("Schnittigkeit", "2")
                    .Add("FormelRd", "Min[R[TIEF]min,d[/TIEF]; V[TIEF]l,R,d[/TIEF]]")
                    .Add("VAR1_HEADER", CurVar.Connection.Holz1.MatProp.Material.Name)
                    .Add("TabVAR", "1")
            End Select

            ' Rewrites the header added above as "(header + piece)", where piece is what
            ' get_xTeilKette returns for the screw node's FullPath with a backslash separator and
            ' index 1; for example a material "GL24h" becomes "(GL24h + piece)".
            OutputVariables("VAR1_HEADER") = "(" & OutputVariables("VAR1_HEADER") & " + " & AllgemeineRoutinen.AllgemeineRoutinenClass.get_xTeilKette(SrListe(SchraubenIndex).VM_Node.FullPath, "\"c, 1) & ")"

            .Add("BT1_HL", CurVar.CaptionHolz1)

            If OutputVariables("Mat_BT2") = "H" Then
                .Add("BT2_HL", CurVar.CaptionHolz2)
            Else
                .Add("BT2_HL", CurVar.CaptionStahl)
            End If
            .Add("t1", (CurVar.Connection.Holz1.t * LaengeFactor_1mm).ToString("0.0"))
            .Add("Mat1", CurVar.Connection.Holz1.MatProp.Material.Name)
            .Add("FKL1", CurVar.Connection.Holz1.MatProp.FKL.Name)
            ' Radians to degrees with one decimal, e.g. 0.5236 rad gives "30.0".
            .Add("KFW1", (CurVar.Connection.Holz1.KF_Winkel * 180 / Math.PI).ToString("0.0"))
            .Add("roh1", CurVar.Connection.Holz1.MatProp.charWerte.ROH.ToString("0"))
            .Add("f_h1k", (CurVar.Connection.Holz1.MatProp.Lockleibung.f_hALFAk * KraftFactor_10mm).ToString(KraftFormat_10mm))
            ' Design value is k_mod times the characteristic value divided by 1.3, e.g. k_mod 0.8
            ' and f_hALFAk 26 give 0.8 · 26 / 1.3 = "16.00".
            .Add("f_h1d", (CurVar.Connection.Holz1.MatProp.k_mod * CurVar.Connection.Holz1.MatProp.Lockleibung.f_hALFAk * KraftFactor_10mm / 1.3).ToString(KraftFormat_10mm))
            .Add("k_mod1", CurVar.Connection.Holz1.MatProp.k_mod.ToString("0.00"))

            .Add("t2", (CurVar.Connection.Holz2.t * LaengeFactor_1mm).ToString("0.0"))
            .Add("Mat2", CurVar.Connection.Holz2.MatProp.Material.Name)
            .Add("FKL2", CurVar.Connection.Holz2.MatProp.FKL.Name)
            .Add("KFW2", (CurVar.Connection.Holz2.KF_Winkel * 180 / Math.PI).ToString("0.0"))
            .Add("roh2", CurVar.Connection.Holz2.MatProp.charWerte.ROH.ToString("0"))
            .Add("f_h2k", (CurVar.Connection.Holz2.MatProp.Lockleibung.f_hALFAk * KraftFactor_10mm).ToString(KraftFormat_10mm))
            .Add("f_h2d", (CurVar.Connection.Holz2.MatProp.k_mod * CurVar.Connection.Holz2.MatProp.Lockleibung.f_hALFAk * KraftFactor_10mm / 1.3).ToString(KraftFormat_10mm))
            .Add("k_mod2", CurVar.Connection.Holz2.MatProp.k_mod.ToString("0.00"))

            ' Steel thickness is multiplied by 10, while timber thicknesses use LaengeFactor_1mm,
            ' which is 1.
            .Add("tSt", (CurVar.Connection.Stahl.t * 10).ToString("0.0"))
            .Add("StGuete", CurVar.Connection.Stahl.Bezeichnung)
            .Add("f_yk", CurVar.Connection.Stahl.f_yk.ToString("0.00"))
            .Add("V_lRd", (CurVar.Connection.NW_Stahl.R_d * KraftFactor_1mm).ToString(KraftFormat_1mm))

            ' Either layer flag appends "V" to the table variant, so "12" becomes "12V" and "1"
            ' becomes "1V"; when both flags are set, the reinforcement branch wins.
            If CurVar.Connection.ZwischenSchichtVorh Or CurVar.Connection.VerstaerkungVorh Then
                OutputVariables("TabVAR") = OutputVariables("TabVAR") & "V"

                .Add("ZusatzSchicht", "True")

                If CurVar.Connection.VerstaerkungVorh Then
                    .Add("BemZusatz1", "VERSTAERKUNG")
                    .Add("ZwischenSchicht", "False")
                    ' Header_V stays Nothing when neither layer exists, so HEADER_V is still added
                    ' but carries no text.
                    Header_V = "[TXTID]M03-P-0050[/TXTID]"
                    .Add("INDEX_V", "v")
                Else
                    .Add("BemZusatz1", "ZWISCHENSCHICHT")
                    .Add("ZwischenSchicht", "True")
                    .Add("INDEX_V", "zw")
                    If CurVar.Connection.StarreZwischenSchicht Then
                        Header_V = "[TXTID]M03-P-0051[/TXTID]"
                    Else
                        Header_V = "[TXTID]M03-P-0052[/TXTID]"
                    End If
                End If
            Else
                .Add("BemZusatz1", "-")
                .Add("ZusatzSchicht", "False")
                .Add("ZwischenSchicht", "False")
            End If
            .Add("HEADER_V", Header_V)
            ' The layer values are added whether or not a layer is present, so the keys exist in
            ' every case.
            .Add("t_V", (CurVar.Connection.Verstaerkung.t * LaengeFactor_1mm).ToString("0.0"))
            .Add("MAT_V", CurVar.Connection.Verstaerkung.MatProp.Material.Name)
            .Add("FKL_V", CurVar.Connection.Verstaerkung.MatProp.FKL.Name)
            .Add("KFW_V", (CurVar.Connection.Verstaerkung.KF_Winkel * 180 / Math.PI).ToString("0.0"))
            .Add("ROH_V", CurVar.Connection.Verstaerkung.MatProp.charWerte.ROH.ToString("0"))
            .Add("f_hVk", (CurVar.Connection.Verstaerkung.MatProp.Lockleibung.f_hALFAk * KraftFactor_10mm).ToString(KraftFormat_10mm))
            .Add("f_hVd", (CurVar.Connection.Verstaerkung.MatProp.k_mod * CurVar.Connection.Verstaerkung.MatProp.Lockleibung.f_hALFAk * KraftFactor_10mm / 1.3).ToString(KraftFormat_10mm))
            .Add("k_mod_V", CurVar.Connection.Verstaerkung.MatProp.k_mod.ToString("0.00"))


            ' Group 6 splits on head diameter against shank diameter: d_1 0.8 and d_k 6 give 6 <=
            ' 8, so "6a"; d_k 9 gives "6b". Any other group number is reported as "4".
            If SrListe(SchraubenIndex).VM_Grp = 6 Then
                If SrListe(SchraubenIndex).d_k <= 10 * SrListe(SchraubenIndex).d_1 Then
                    .Add("VM_GRP", "6a")
                Else
                    .Add("VM_GRP", "6b")
                End If
            Else
                .Add("VM_GRP", "4")
            End If

            If CurVar.Connection.VM.Klammer30Gedreht Then
                .Add("Klammer30", "TRUE")
            Else
                .Add("Klammer30", "FALSE")
            End If

            If CurVar.Korrosionsgefahr Then
                .Add("Korrosion", "TRUE")
            Else
                .Add("Korrosion", "FALSE")
            End If


            Select Case "MELLENIA"
                Case "SOLLAVO", "TORDETRO", "MELLENIA"
                    ' Screw line with diameter and length multiplied by 10, e.g. d_1 0.6 and l_s
                    ' 12 give "1 x <VM_Typ> 6.0x120 (<ZulNr>)".
                    .Add("Schraube", "1 x " & SrListe(SchraubenIndex).VM_Typ & " " & (SrListe(SchraubenIndex).d_1 * 10).ToString("0.0") & _
                    "x" & (SrListe(SchraubenIndex).l_s * 10).ToString("0") & " (" & SrListe(SchraubenIndex).ZulNr & ")")
                Case "PRIROTO"
                    .Add("Schraube", KopfFormUmschluesseln(SrListe(SchraubenIndex).Kopfform, Sprache.LandesKennungOutput) & " " & AllgemeineRoutinen.AllgemeineRoutinenClass.get_xTeilKette(SrListe(SchraubenIndex).VM_Node.FullPath, "\"c, 1) & " - " & AllgemeineRoutinen.AllgemeineRoutinenClass.get_xTeilKette(SrListe(SchraubenIndex).VM_Node.FullPath, "\"c, 2) & " - " & AllgemeineRoutinen.AllgemeineRoutinenClass.get_xTeilKette(SrListe(SchraubenIndex).VM_Node.FullPath, "\"c, 4) & " (" & CurVar.Connection.VM.MainParas.ArtNr & ")")
            End Select

            ' Effective lengths of the head, shank and tip sections, passed through the length
            ' factor of 1.
            .Add("l_effKopf", CStr((CurVar.Connection.VM.VMKopf.L_ef * LaengeFactor_1mm).ToString("0.0")))
            .Add("l_effSchaft", CStr((CurVar.Connection.VM.VMSchaft.L_ef * LaengeFactor_1mm).ToString("0.0")))
            .Add("l_effSpitze", CStr((CurVar.Connection.VM.VMSpitze.L_ef * LaengeFactor_1mm).ToString("0.0")))
            .Add("s_VM", CStr(CurVar.Connection.VM.Setztiefe.ToString("0.0")))

            .Add("f_1k_Kopf", (CurVar.Connection.VM.VMKopf.f1k * KraftFactor_10mm).ToString("0.00"))
            .Add("f_1k_Schaft", (CurVar.Connection.VM.VMSchaft.f1k * KraftFactor_10mm).ToString("0.00"))
            .Add("f_1k_Spitze", (CurVar.Connection.VM.VMSpitze.f1k * KraftFactor_10mm).ToString("0.00"))
            .Add("f_2k_Kopf", (CurVar.Connection.VM.VMKopf.f2k * KraftFactor_10mm).ToString("0.00"))
            .Add("f_2k_Schaft", (CurVar.Connection.VM.VMSchaft.f2k * KraftFactor_10mm).ToString("0.00"))
            .Add("f_2k_Spitze", (CurVar.Connection.VM.VMSpitze.f2k * KraftFactor_10mm).ToString("0.00"))
            .Add("R_axk_Kopf", (CurVar.Connection.VM.VMKopf.R_axk * KraftFactor_1mm).ToString(KraftFormat_1mm))
            .Add("R_axk_Schaft", (CurVar.Connection.VM.VMSchaft.R_axk * KraftFactor_1mm).ToString(KraftFormat_1mm))
            .Add("R_axk_Spitze", (CurVar.Connection.VM.VMSpitze.R_axk * KraftFactor_1mm).ToString(KraftFormat_1mm))
            .Add("R_axd_Kopf", (CurVar.Connection.VM.VMKopf.R_axd * KraftFactor_1mm).ToString(KraftFormat_1mm))
            .Add("R_axd_Schaft", (CurVar.Connection.VM.VMSchaft.R_axd * KraftFactor_1mm).ToString(KraftFormat_1mm))
            .Add("R_axd_Spitze", (CurVar.Connection.VM.VMSpitze.R_axd * KraftFactor_1mm).ToString(KraftFormat_1mm))

            .Add("M_yk", (CurVar.Connection.VM.MainParas.M_yk * MomentFactor).ToString(MomentFormat))
            .Add("M_yd", (CurVar.Connection.VM.MainParas.M_yd * MomentFactor).ToString(MomentFormat))

            .Add("g_M_VM", SrListe(SchraubenIndex).g_Max.ToString("0.00"))

            ' For group 6 the shown base value is twice MainParas.R_axd, e.g. 3.2 gives "6.40";
            ' R_axk_0 below is never doubled.
            If SrListe(SchraubenIndex).VM_Grp = 6 Then
                .Add("R_axd_0", (2 * CurVar.Connection.VM.MainParas.R_axd * KraftFactor_1mm).ToString(KraftFormat_1mm))
            Else
                .Add("R_axd_0", (CurVar.Connection.VM.MainParas.R_axd * KraftFactor_1mm).ToString(KraftFormat_1mm))
            End If
            .Add("R_axk_0", (CurVar.Connection.VM.MainParas.R_axk * KraftFactor_1mm).ToString(KraftFormat_1mm))

            ' Shown axial resistance includes ScherflaechenMultiplikator; FugenFaktor further down
            ' prints "2 · " whenever that multiplier is not 1.
            .Add("R_axd", (CurVar.Connection.ScherflaechenMultiplikator * CurVar.Connection.R_axd * KraftFactor_1mm).ToString(KraftFormat_1mm))

            ' Holds only for VM_ID 472 in an HH connection with an HWS material whose thickness t
            ' lies between 1.5 and 2.5 times d_1; for d_1 0.8 that range is 1.2 to 2.0.
            If CurVar.Connection.VM.MainParas.VM_ID = 472 And (CurVar.Connection.V_Typ = "HH") And _
            CurVar.Connection.Holz1.MatProp.Material.HWS And _
            (1.5 * CurVar.Connection.VM.MainParas.d_1 <= CurVar.Connection.Holz1.t And CurVar.Connection.Holz1.t <= 2.5 * CurVar.Connection.VM.MainParas.d_1) Then

                ' For d_1 0.8 and t 1.6 this gives 7 · 0.8 · 0.8 · 100 / 1000 = 0.448.
                Dim A_PFRENGLE_15 As Single = 7 * CurVar.Connection.VM.MainParas.d_1 * (CurVar.Connection.Holz1.t - CurVar.Connection.VM.MainParas.d_1) * 100 / 1000

                .Add("MinR_axk_Platte", "True")
                .Add("R_axk_Platte", (A_PFRENGLE_15 * KraftFactor_1mm).ToString(KraftFormat_1mm))
                ' Design value from A_PFRENGLE_15 follows the same k_mod / 1.3 rule as the
                ' embedment values above.
                .Add("R_axd_Platte", (CurVar.Connection.Holz1.MatProp.k_mod * A_PFRENGLE_15 / 1.3 * KraftFactor_1mm).ToString(KraftFormat_1mm))
            Else
                .Add("MinR_axk_Platte", "False")
            End If

            .Add("vorgebohrt", IIf(CurVar.Connection.VM.Vorgebohrt, "TRUE", "FALSE"))

            .Add("Formel_f1k", get_FormelText_f1k(SrListe(SchraubenIndex).VM_Typ))
            .Add("Formel_f2k", get_FormelText_f2k(SrListe(SchraubenIndex).VM_Typ))

            '//Randabstände VM H1
            .Add("a1H1", (CurVar.aVM_H1.a1 * 10).ToString("0.0"))
            .Add("a2H1", (CurVar.aVM_H1.a2 * 10).ToString("0.0"))
            .Add("a1tH1", (CurVar.aVM_H1.a1t * 10).ToString("0.0"))
            .Add("a1cH1", (CurVar.aVM_H1.a1c * 10).ToString("0.0"))
            .Add("a2tH1", (CurVar.aVM_H1.a2t * 10).ToString("0.0"))
            .Add("a2cH1", (CurVar.aVM_H1.a2c * 10).ToString("0.0"))

            '//Randabstände VM H2
            .Add("a1H2", (CurVar.aVM_H2.a1 * 10).ToString("0.0"))
            .Add("a2H2", (CurVar.aVM_H2.a2 * 10).ToString("0.0"))
            .Add("a1tH2", (CurVar.aVM_H2.a1t * 10).ToString("0.0"))
            .Add("a1cH2", (CurVar.aVM_H2.a1c * 10).ToString("0.0"))
            .Add("a2tH2", (CurVar.aVM_H2.a2t * 10).ToString("0.0"))
            .Add("a2cH2", (CurVar.aVM_H2.a2c * 10).ToString("0.0"))

            '//Randabstände VM V
            .Add("a1V", (CurVar.aVM_V.a1 * 10).ToString("0.0"))
            .Add("a2V", (CurVar.aVM_V.a2 * 10).ToString("0.0"))
            .Add("a1tV", (CurVar.aVM_V.a1t * 10).ToString("0.0"))
            .Add("a1cV", (CurVar.aVM_V.a1c * 10).ToString("0.0"))
            .Add("a2tV", (CurVar.aVM_V.a2t * 10).ToString("0.0"))
            .Add("a2cV", (CurVar.aVM_V.a2c * 10).ToString("0.0"))

            ' Keeps only the last character of NKL_Text, e.g. "NKL 2" gives "2"; an empty text
            ' gives "".
            .Add("NKL", Right(CurVar.NKL_Text, 1))
            .Add("LED", CurVar.LED_Text)

            .Add("ALFA1", CStr((CurVar.Connection.ALFA_RAD * 180 / Math.PI).ToString("0.0")))
            .Add("ALFA2", CStr((CurVar.Connection.ALFA_XY_RAD * 180 / Math.PI).ToString("0.0")))

            .Add("k_mod_ges", CStr(CurVar.Connection.kModGes.ToString("0.00")))

            .Add("V_d", (CurVar.V_d * KraftFactor_1mm).ToString(KraftFormat_1mm))
            .Add("N_d", (CurVar.N_d * KraftFactor_1mm).ToString(KraftFormat_1mm))

            Dim i As Integer = 0
            ' Fills slots 0 to UBound from BemWerte; the next loop blanks the rest up to 10, so
            ' keys 0 to 10 always exist. For UBound 3, slots 4 to 10 get "FALSE" and empty
            ' strings.
            For i = 0 To UBound(CurVar.Connection.BemWerte)
                .Add("FormelDruck" & CStr(i), "TRUE")
                .Add("R_" & CStr(i) & "d", (CurVar.Connection.BemWerte(i).R_d * KraftFactor_1mm).ToString(KraftFormat_1mm))
                .Add("Gleichung" & CStr(i), CurVar.Connection.BemWerte(i).Gleichung)
                ' Only entry 0 decides whether supplements are shown: if its Zusatz is "(3)", slot
                ' 0 gets text ID M03-P-0046 and later slots show their own Zusatz; otherwise every
                ' slot gets "".
                If i = 0 Then
                    If CurVar.Connection.BemWerte(i).Zusatz = "(3)" Then
                        .Add("Zusatz" & CStr(i), "[TXTID]M03-P-0046[/TXTID]")
                    Else
                        .Add("Zusatz" & CStr(i), "")    '//Zurücksetzen
                    End If
                Else
                    If CurVar.Connection.BemWerte(0).Zusatz = "(3)" Then
                        .Add("Zusatz" & CStr(i), CurVar.Connection.BemWerte(i).Zusatz)
                    Else
                        .Add("Zusatz" & CStr(i), "")    '//Zurücksetzen
                    End If
                End If
            Next
            ' When UBound is 10 or more this loop does not run, and no key is added twice.
            For i = UBound(CurVar.Connection.BemWerte) + 1 To 10
                .Add("FormelDruck" & CStr(i), "FALSE")
                .Add("R_" & CStr(i) & "d", "")
                .Add("Gleichung" & CStr(i), "")
                .Add("Zusatz" & CStr(i), "")
            Next

            ' Reads BemWerte(0) after the loops, so BemWerte must hold at least one element.
            If CurVar.Connection.BemWerte(0).Zusatz = "(3)" Then
                .Add("INTERPOLIERT", "True")
            Else
                .Add("INTERPOLIERT", "False")
            End If
            ' The text takes the group from the connection's fastener, while R_axd_0 above takes
            ' it from the SrListe entry.
            If CurVar.Connection.VM.VM_Grp = 6 Then
                OutputVariables.Add("R_0d_TEXT", "2 · R[TIEF]min,i,d[/TIEF]")
            Else
                OutputVariables.Add("R_0d_TEXT", "R[TIEF]min,i,d[/TIEF]")
            End If

            .Add("dR_d", (CurVar.Connection.dR_d * KraftFactor_1mm).ToString(KraftFormat_1mm))
            .Add("R_d", (CurVar.Connection.R_ges.R_d * KraftFactor_1mm).ToString(KraftFormat_1mm))

            ' Shear and axial ratios, combined with exponent Potenz: V_d 2, R_d 4, N_d 1, R_axd 2
            ' and Potenz 2 give 0.5² + 0.5² = "0.50".
            .Add("Flad_ZU_Rlad", (CurVar.V_d / CurVar.Connection.R_ges.R_d).ToString("0.00"))
            .Add("Faxd_ZU_Raxd", (CurVar.N_d / CurVar.Connection.R_axd).ToString("0.00"))
            .Add("F_ZU_R", ((CurVar.V_d / CurVar.Connection.R_ges.R_d) ^ CurVar.Connection.Potenz + (CurVar.N_d / CurVar.Connection.R_axd) ^ CurVar.Connection.Potenz).ToString("0.00"))
            .Add("FugenFaktor", IIf(CurVar.Connection.ScherflaechenMultiplikator = 1, "", "2 · "))
            .Add("POTENZ", CurVar.Connection.Potenz.ToString("0"))

            ' And binds tighter than Or, so the inner test means SH, or HH with an HWS material.
            ' Group 6 always gives FALSE. Group 4 gives FALSE unless the connection is SH or HH
            ' with HWS, e.g. HHH gives FALSE but SH gives TRUE. Any other group gives TRUE.
            If (SrListe(SchraubenIndex).VM_Grp = 6) Or (SrListe(SchraubenIndex).VM_Grp = 4 And Not (CurVar.Connection.V_Typ = "SH" Or CurVar.Connection.V_Typ = "HH" And CurVar.Connection.Holz1.MatProp.Material.HWS)) Then
                .Add("DELTA_R", "FALSE")
                ' FormelRd_M03 is added only on this FALSE branch, so it is absent whenever
                ' DELTA_R is TRUE.
                If CurVar.Connection.V_Typ = "HH" Then
                    .Add("FormelRd_M03", "R[TIEF]min,d[/TIEF]")
                Else
                    .Add("FormelRd_M03", "Min[R[TIEF]min,d[/TIEF]; V[TIEF]l,R,d[/TIEF]]")
                End If
            Else
                .Add("DELTA_R", "TRUE")
            End If
            .Add("NameSB", CurSachbearbeiter.Name)
            ' Phone and fax get a ", Tel " or ", Fax " prefix only when present; empty values give
            ' "".
            .Add("TelSB", IIf(CurSachbearbeiter.Tel = "", "", ", Tel " & CurSachbearbeiter.Tel))
            .Add("FaxSB", IIf(CurSachbearbeiter.Fax = "", "", ", Fax " & CurSachbearbeiter.Fax))
            ' Date of the run in day.month.year form with two-digit day and month.
            .Add("Datum", Today.ToString("dd.MM.yyyy"))
        End With
    End Sub
End Module
