''' <summary>
''' Checks a beam made of two cross-section parts, TQS(0) and TQS(1), joined by screws, and finds a
''' screw layout that passes. It works either for one chosen screw or for every entry of SrListe.
''' get_MaterialParameterM13 must run first: it fills the design forces, the start spacing e0VM and
''' the raw deflections in MemVerformungen, which check_VerbindungsmittelOkayM13 then reads. The
''' check sets the spacing rules through check_n90_okay and the screw resistance through get_RdVM.
''' It then loops over get_QuerschnittswerteM13 and the stress and deflection checks, each time
''' tightening the spacing eVM or adding a row (n90), until the beam passes or no further layout is
''' allowed. CurCalModul.Key "Modul15" also keeps a second section set tX with reduced stiffness and
''' designs plate reinforcement for part 0.
''' </summary>
Module Mod_StatikM13_Berechnung
    ''' <summary>
    ''' Result of the last check: n90 times the smallest per-part spacing when the screw passed, and
    ''' 0 when it failed. Nachweis_M13_ForAllScrews prints it in the tooltip.
    ''' </summary>
    Private Cur_eVM As Single
    ''' <summary>
    ''' Starting spacing copied into every part's eVM at the start of each check. It is
    ''' Eingabe.e0_VM, or L_ef / 4 when that input is 0.
    ''' </summary>
    Private e0VM As Single
    ''' <summary>
    ''' Deflection extremes per load combination from get_MaterialParameterM13, not yet divided by a
    ''' stiffness. The check divides them by EI_ef_GTK in Modul13.
    ''' </summary>
    Dim MemVerformungen As StatikPropertiesVerformungen
    ''' <summary>
    ''' Step for spacings. Example: a1 = 8 rounds up to Ceiling(8 / 2.5) * 2.5 = 10. When n90 rows
    ''' are set, the step shrinks to DELTA_eVM / n90.
    ''' </summary>
    Private DELTA_eVM As Single = 2.5

    ''' <summary>
    ''' State of one beam check, passed ByRef through every routine so that spacing, row count,
    ''' forces and section values set by one step are seen by the next. The _t0 members are used in
    ''' both modules; the _tX members and the Plate_ members are filled only on the Modul15 paths.
    ''' </summary>
    Structure StatikM13
        Dim Eingabe As ParaEingabeM13

        Dim MatSchalung As PrivateMaterialeigenschaftenBauteil
        Dim QuerschnittsWerte_t0 As StatikParameterVerbundQuerschnitt
        Dim QuerschnittsWerte_tX As StatikParameterVerbundQuerschnitt

        ''' <summary>
        ''' Resized to the number of parts by get_MaterialParameterM13, which also clears its
        ''' contents. Index tQs matches QuerschnittsWerte_t0.TQS(tQs).
        ''' </summary>
        Dim Spannungen_t0() As StatikSpannungenVerbundQuerschnitt
        ''' <summary>
        ''' Written by index on Modul15 paths but not resized in this module.
        ''' </summary>
        Dim Spannungen_tX() As StatikSpannungenVerbundQuerschnitt

        Dim Verformungen As StatikPropertiesVerformungen

        ''' <summary>
        ''' Shear connection input and result filled by get_RdVM for screws set at 90 degrees.
        ''' </summary>
        Dim ScherVerbindung As Statik_M03
        ''' <summary>
        ''' Number of screws side by side across the width. check_n90_okay spreads them over Min_b
        ''' with spacing a2 = (Min_b - 2 * a2c) / (n90 - 1).
        ''' </summary>
        Dim n90 As Integer
        ''' <summary>
        ''' Edge and screw distances a1, a1t, a1c, a2 and a2c. They are set by check_n90_okay in
        ''' Modul13 and fixed inside the check in Modul15.
        ''' </summary>
        Dim aVM As PrivateVM_Abstaende
        Dim Plate_X_t0 As StatikParameter1045_kd
        Dim Plate_X_tX As StatikParameter1045_kd
        Dim Plate_Y As StatikParameter1045_kd
        ''' <summary>
        ''' Effective width of part 0 in Modul15, computed in get_QuerschnittswerteM13 and capped at
        ''' the full width.
        ''' </summary>
        Dim b_eff As Single
    End Structure

    ''' <summary>
    ''' Inputs for one check. sVM and Min_b are overwritten during the check, so they do not keep
    ''' the form's values.
    ''' </summary>
    Structure ParaEingabeM13
        Dim g As Single
        Dim q1 As Single
        Dim q2 As Single

        Dim L_Sys As Single
        ''' <summary>
        ''' Setting depth of the screw. When Var_sVM is 0, the Modul13 check replaces it for each
        ''' screw.
        ''' </summary>
        Dim sVM As Single
        Dim e0_VM As Single
        Dim t_Schalung As Single
        Dim IndexNKL As Integer
        Dim IndexLED As Integer
        Dim NKL_Text As String
        Dim LED_Text As String
        ''' <summary>
        ''' 0 makes the Modul13 check derive sVM from part t1's height and the screw length.
        ''' </summary>
        Dim Var_sVM As Integer
        Dim Var_eVM As Integer
        ''' <summary>
        ''' 0 derives the design forces from g, q1 and q2. 2 accepts the first layout without stress
        ''' or deflection checks.
        ''' </summary>
        Dim Var_Bem As Integer
        Dim Var_AlfaVM As Integer
        ''' <summary>
        ''' Replaced by the smallest part width in get_MaterialParameterM13, then used as the width
        ''' that the screws are spread over.
        ''' </summary>
        Dim Min_b As Single
        ''' <summary>
        ''' True makes part 0 the head-side part t1 and part 1 the tip-side part t2; False swaps
        ''' them.
        ''' </summary>
        Dim TopToBottom As Boolean
    End Structure

    ''' <summary>
    ''' Checks a single screw: it first builds forces and material data, then runs the layout
    ''' search. The outcome is left in M13 and Cur_eVM.
    ''' </summary>
    Sub Nachweis_M13_SelectedScrew(ByVal CurSr As PrivateVM_Parameter, ByRef M13 As StatikM13)

        get_MaterialParameterM13(M13)

        ' The check writes the spacing, n90, stresses and deflections for CurSr into M13.
        Dim dbugbool As Boolean = check_VerbindungsmittelOkayM13(M13, CurSr)

    End Sub

    ''' <summary>
    ''' Runs the layout search for each entry of SrListe and marks its tree node. Image 0 with a
    ''' tooltip of rows x spacing means it passed; image 1 with an empty tooltip means it failed.
    ''' Forces are built once, because they do not depend on the screw.
    ''' </summary>
    Sub Nachweis_M13_ForAllScrews(ByRef M13 As StatikM13)
        Dim RowOkay As Boolean
        Dim SrIndex As Integer

        ' Label placed in front of the row count and spacing in each passing screw's tooltip.
        Dim UText = DBCom.get_TextByTextID("M13-D-0010", Sprache.LandesKennungInput)
        ' The depth the form gave: check_VerbindungsmittelOkayM13 writes each screw's own depth into sVM.
        Dim sVM_Eingabe As Single = M13.Eingabe.sVM

        ' Runs once before the loop. M13 then carries eVM, n90 and, when Var_sVM is 0, sVM from
        ' one screw into the next, and the check resets eVM from e0VM.
        get_MaterialParameterM13(M13)

        For SrIndex = 0 To UBound(SrListe)

            ' Group 5 screws with a head other than a cylinder head are rejected when the form
            ' gives a setting depth.
            If SrListe(SrIndex).VM_Grp = 5 And sVM_Eingabe <> 0 And SrListe(SrIndex).Kopfform <> "Zylinderkopf" Then
                RowOkay = False
            Else
                RowOkay = True
            End If

            If RowOkay = True Then
                ' And binds tighter than Or. An inclined screw at TQS(1) needs bKopf > 0, and a
                ' screw at 90 degrees is allowed only when t_Schalung is 0. Every other case is
                ' rejected without a check.
                If (Not M13.QuerschnittsWerte_t0.TQS(1).VM.VM_ParaM03.ALFA_VM_GRAD = 90) And (SrListe(SrIndex).bKopf > 0) Or (M13.QuerschnittsWerte_t0.TQS(1).VM.VM_ParaM03.ALFA_VM_GRAD = 90 And M13.Eingabe.t_Schalung = 0) Then
                    ' The check overwrites M13.Eingabe.sVM when Var_sVM is 0, which is why
                    ' sVM_Eingabe was saved before the loop.
                    RowOkay = check_VerbindungsmittelOkayM13(M13, SrListe(SrIndex))
                Else
                    RowOkay = False
                End If
            End If

            If RowOkay = True Then
                SrListe(SrIndex).VM_Node.ImageIndex = 0
                SrListe(SrIndex).VM_Node.SelectedImageIndex = 0
                ' Cur_eVM already includes n90. Example: spacing 10 with n90 = 2 gives Cur_eVM 20
                ' and the text "… = 2x20.0cm".
                SrListe(SrIndex).ToolTipText = UText & " = " & M13.n90 & "x" & Cur_eVM.ToString("0.0") & "cm"
            Else
                SrListe(SrIndex).VM_Node.ImageIndex = 1
                SrListe(SrIndex).VM_Node.SelectedImageIndex = 1
                SrListe(SrIndex).ToolTipText = ""
            End If
        Next
    End Sub

    ''' <summary>
    ''' Builds what the check needs from the loads. In order: load cases from g, q1 and q2; k_def;
    ''' load combinations; per-part k_mod, characteristic strengths and extreme Md and Vd; and
    ''' deflection extremes. Combinations must exist before get_ExtremalSchnittgroessen reads
    ''' LastfallKombination.
    ''' </summary>
    Private Sub get_MaterialParameterM13(ByRef M13 As StatikM13)
        Dim i As Integer
        Dim tQs As Integer
        Dim StdGrp As StatikPropertiesBemessungsschnittgroessen
        ' Only indexes 1 to 5 are filled and passed on.
        Dim kModTemp(5) As Single

        ReDim M13.Spannungen_t0(UBound(M13.QuerschnittsWerte_t0.TQS))

        ' Each load is applied as a uniform load over L_Sys, and its internal forces go into the
        ' load case's SG. q2 is used only if EinzelLastfall has a fourth entry.
        If M13.Eingabe.Var_Bem = 0 Then
            SchnittgroessenEinfeldbalkenAusGleichstreckenlast(M13.Eingabe.g, M13.Eingabe.L_Sys, EinzelLastfall(1).SG)
            SchnittgroessenEinfeldbalkenAusGleichstreckenlast(M13.Eingabe.q1, M13.Eingabe.L_Sys, EinzelLastfall(2).SG)
            If UBound(EinzelLastfall) > 2 Then
                SchnittgroessenEinfeldbalkenAusGleichstreckenlast(M13.Eingabe.q2, M13.Eingabe.L_Sys, EinzelLastfall(3).SG)
            End If
        End If

        ' Multiplies the parts' k_def and takes the square root, which for two parts is their
        ' geometric mean. Example: 0.6 and 2.0 give Sqrt(1.2) ≈ 1.095.
        If CurCalModul.Key = "Modul13" Then
            k_def_mean = 1
            For tQs = 0 To UBound(M13.QuerschnittsWerte_t0.TQS)
                M13.Spannungen_t0(tQs).k_def = get_kdef(M13.QuerschnittsWerte_t0.TQS(tQs).SelMat.Mat.IndexTabM2, M13.Eingabe.IndexNKL)
                k_def_mean = k_def_mean * M13.Spannungen_t0(tQs).k_def
            Next
            k_def_mean = Math.Sqrt(k_def_mean)
        End If

        get_LastfallKombinationen()

        For tQs = 0 To UBound(M13.QuerschnittsWerte_t0.TQS)
            ' In Modul15, part 0 gets no gammaM or strengths, and its k_mod values are all 1.
            If (tQs > 0) Or (CurCalModul.Key = "Modul13") Then
                M13.Spannungen_t0(tQs).gammaM = 1.3
                If CurCalModul.Key = "Modul15" Then
                    M13.Spannungen_tX(tQs).gammaM = 1.3
                End If

                For i = 1 To 5
                    ' One k_mod per index 1 to 5, from this part's material and IndexNKL.
                    ' get_ExtremalSchnittgroessen uses them to pick the governing combination.
                    kModTemp(i) = get_kMod(M13.QuerschnittsWerte_t0.TQS(tQs).SelMat.Mat.Index, M13.Eingabe.IndexNKL, i)
                Next

                ' A part with height 0 keeps the CharWerte it already had.
                If M13.QuerschnittsWerte_t0.TQS(tQs).QGeo.h > 0 Then
                    M13.QuerschnittsWerte_t0.TQS(tQs).CharWerte = get_charFestigkeiten(M13.QuerschnittsWerte_t0.TQS(tQs).SelMat.FKL_ID, M13.QuerschnittsWerte_t0.TQS(tQs).QGeo.h)
                    If CurCalModul.Key = "Modul15" Then
                        M13.QuerschnittsWerte_tX.TQS(tQs).CharWerte = get_charFestigkeiten(M13.QuerschnittsWerte_t0.TQS(tQs).SelMat.FKL_ID, M13.QuerschnittsWerte_t0.TQS(tQs).QGeo.h)
                    End If
                End If
            Else
                For i = 1 To 5
                    kModTemp(i) = 1
                Next
            End If

            ' The value is the same on every pass. Example: L_ef = 500 with e0_VM = 0 gives e0VM =
            ' 125.
            If M13.Eingabe.e0_VM = 0 Then
                e0VM = M13.QuerschnittsWerte_t0.L_ef / 4
            Else
                e0VM = M13.Eingabe.e0_VM
            End If

            ' Pass 0 always overwrites Min_b, so the input value is discarded, and later passes
            ' keep the smaller width. Example: widths 100 and 12 give Min_b = 12.
            If (tQs = 0) Or (M13.QuerschnittsWerte_t0.TQS(tQs).QGeo.b < M13.Eingabe.Min_b) Then
                M13.Eingabe.Min_b = M13.QuerschnittsWerte_t0.TQS(tQs).QGeo.b
            End If

            If M13.Eingabe.Var_Bem = 0 Then
                ' The call returns the extreme moment with its k_mod and combination. Only
                ' kModTemp changes between parts, so every part gets the same Md but its own
                ' k_mod.
                StdGrp = get_ExtremalSchnittgroessen(0, "M"c, 1, 5, 0, UBound(LastfallKombination), 1, 1, 0, AnzIntervalle, kModTemp)
                M13.Spannungen_t0(tQs).Md = StdGrp.SG.M_Stab
                M13.Spannungen_t0(tQs).k_mod_M = StdGrp.k_mod
                M13.Spannungen_t0(tQs).LF_Kombi_M = StdGrp.Kombination
                If CurCalModul.Key = "Modul15" Then
                    M13.Spannungen_tX(tQs).Md = StdGrp.SG.M_Stab
                    M13.Spannungen_tX(tQs).k_mod_M = StdGrp.k_mod
                    M13.Spannungen_tX(tQs).LF_Kombi_M = StdGrp.Kombination
                End If

                StdGrp = get_ExtremalSchnittgroessen(0, "Q"c, 1, 5, 0, UBound(LastfallKombination), 1, 1, 0, AnzIntervalle, kModTemp)
                M13.Spannungen_t0(tQs).Vd = StdGrp.SG.Q_Stab
                M13.Spannungen_t0(tQs).k_mod_V = StdGrp.k_mod
                M13.Spannungen_t0(tQs).LF_Kombi_V = StdGrp.Kombination
                ' No axial force is applied; the parts' axial stresses come from Md, so they take
                ' k_mod of the moment.
                M13.Spannungen_t0(tQs).Nd = 0
                M13.Spannungen_t0(tQs).k_mod_n = M13.Spannungen_t0(tQs).k_mod_M
                If CurCalModul.Key = "Modul15" Then
                    ' Same call as above, so tX receives the same Vd as t0.
                    StdGrp = get_ExtremalSchnittgroessen(0, "Q"c, 1, 5, 0, UBound(LastfallKombination), 1, 1, 0, AnzIntervalle, kModTemp)
                    M13.Spannungen_tX(tQs).Vd = StdGrp.SG.Q_Stab
                    M13.Spannungen_tX(tQs).k_mod_V = StdGrp.k_mod
                    M13.Spannungen_tX(tQs).LF_Kombi_V = StdGrp.Kombination
                    M13.Spannungen_tX(tQs).Nd = 0
                    M13.Spannungen_tX(tQs).k_mod_n = M13.Spannungen_tX(tQs).k_mod_M
                End If
            End If
        Next tQs

        ' Deflections use unscaled combinations, so every k_mod is reset to 1 before the four
        ' calls.
        For i = 1 To 5
            kModTemp(i) = 1
        Next

        ' Combinations 10 to 13 are read one at a time. Example: f_Stab 3.0E6 divided later by
        ' EI_ef_GTK 1.5E6 gives a deflection of 2.
        StdGrp = get_ExtremalSchnittgroessen(0, "f"c, 10, 10, 0, UBound(LastfallKombination), 1, 1, 0, AnzIntervalle, kModTemp)
        MemVerformungen.w_charakt_1 = StdGrp.SG.f_Stab
        MemVerformungen.LF_Kombi_10 = StdGrp.Kombination

        StdGrp = get_ExtremalSchnittgroessen(0, "f"c, 11, 11, 0, UBound(LastfallKombination), 1, 1, 0, AnzIntervalle, kModTemp)
        MemVerformungen.w_charakt_2 = StdGrp.SG.f_Stab
        MemVerformungen.LF_Kombi_11 = StdGrp.Kombination

        StdGrp = get_ExtremalSchnittgroessen(0, "f"c, 12, 12, 0, UBound(LastfallKombination), 1, 1, 0, AnzIntervalle, kModTemp)
        MemVerformungen.w_quasi_staendig = StdGrp.SG.f_Stab
        MemVerformungen.LF_Kombi_12 = StdGrp.Kombination

        StdGrp = get_ExtremalSchnittgroessen(0, "f"c, 13, 13, 0, UBound(LastfallKombination), 1, 1, 0, AnzIntervalle, kModTemp)
        MemVerformungen.w_schwingen = StdGrp.SG.f_Stab
        MemVerformungen.LF_Kombi_13 = StdGrp.Kombination
    End Sub

    ''' <summary>
    ''' Returns True when the screw CurSr can be placed so that the beam passes. First it rejects
    ''' unsuitable screw lengths and part heights. Next it sets the start spacing, the distances and
    ''' the resistance per part. Then it repeats section values and checks, lowering eVM or adding a
    ''' row after each failure until a check passes or check_n90_okay or the width rule ends it. On
    ''' success, Cur_eVM holds n90 times the final spacing.
    ''' </summary>
    Private Function check_VerbindungsmittelOkayM13(ByRef M13 As StatikM13, ByRef CurSr As PrivateVM_Parameter) As Boolean
        Dim sr As Integer
        Dim tQs As Integer
        Dim DiameterOK As Boolean
        Dim l_t As Single
        Dim n_s As Single

        Dim t1 As Integer
        Dim t2 As Integer

        Dim StartSpacing As Single

        ' t1 is the head-side part and t2 the tip-side part, matching VMKopf and VMSpitze below.
        If M13.Eingabe.TopToBottom = True Then
            t1 = 0
            t2 = 1
        Else
            t1 = 1
            t2 = 0
        End If

        If CurCalModul.Key = "Modul13" Then
            If M13.Eingabe.Var_sVM = 0 Then
                ' The path through part t1 along the screw is h / Sin(alpha). Example: h = 12 at
                ' 90 degrees with l_s = 16 gives sVM = 12 - 8 = 4. A negative depth rejects the
                ' screw.
                M13.Eingabe.sVM = M13.QuerschnittsWerte_t0.TQS(t1).QGeo.h / Math.Sin(M13.QuerschnittsWerte_t0.TQS(t1).VM.VM_ParaM03.ALFA_VM_GRAD / 180 * Math.PI) - CurSr.l_s / 2
                If M13.Eingabe.sVM < 0 Then
                    Return False
                End If
            End If

            ' Three rejections: the screw is longer than both paths less sVM; less than 4 * d_1 is
            ' left in t1; or less than 4 * d_1 is left past t1 and the layer. Example: h 12 and 10
            ' at 90 degrees, sVM 4, l_s 16, d_1 0.8: 16 ≤ 18, 8 ≥ 3.2 and 8 ≥ 3.2, so it passes.
            If (CurSr.l_s > M13.QuerschnittsWerte_t0.TQS(t1).QGeo.h / Math.Sin(M13.QuerschnittsWerte_t0.TQS(t1).VM.VM_ParaM03.ALFA_VM_GRAD / 180 * Math.PI) + M13.QuerschnittsWerte_t0.TQS(t2).QGeo.h / Math.Sin(M13.QuerschnittsWerte_t0.TQS(t2).VM.VM_ParaM03.ALFA_VM_GRAD / 180 * Math.PI) - M13.Eingabe.sVM) Or (4 * CurSr.d_1 > (M13.QuerschnittsWerte_t0.TQS(t1).QGeo.h / Math.Sin(M13.QuerschnittsWerte_t0.TQS(t1).VM.VM_ParaM03.ALFA_VM_GRAD / 180 * Math.PI) - M13.Eingabe.sVM)) Or (4 * CurSr.d_1 > CurSr.l_s - (M13.QuerschnittsWerte_t0.TQS(t1).QGeo.h + M13.Eingabe.t_Schalung) / Math.Sin(M13.QuerschnittsWerte_t0.TQS(t1).VM.VM_ParaM03.ALFA_VM_GRAD / 180 * Math.PI) + M13.Eingabe.sVM) Then
                Return False
            End If
        Else
            ' Usable length: a fixed 5 and the path through the layer t_Schalung are taken off the
            ' screw length. Example: l_s = 20 with no layer gives l_t = 15.
            l_t = CurSr.l_s - 5 - M13.Eingabe.t_Schalung / Math.Sin(M13.QuerschnittsWerte_t0.TQS(1).VM.VM_ParaM03.ALFA_VM_GRAD / 180 * Math.PI)
            If l_t < 0 Then
                Return False
            End If

            ' l_t may not exceed the path through part 1 and must be at least 4 * d_1.
            If (l_t > M13.QuerschnittsWerte_t0.TQS(1).QGeo.h / Math.Sin(M13.QuerschnittsWerte_t0.TQS(1).VM.VM_ParaM03.ALFA_VM_GRAD / 180 * Math.PI)) Or (4 * CurSr.d_1 > (l_t)) Then
                Return False
            End If
        End If

        ' Minimum part height n_s per screw type and diameter. Any type or diameter not listed
        ' leaves n_s at 0, so the height test below passes.
        Select Case CurSr.VM_Typ
            Case "WT-T"
                Select Case CurSr.d_1
                    Case 0.65
                        n_s = 3
                    Case 0.82
                        n_s = 4
                End Select
            Case "ASSY VG"
                Select Case CurSr.d_1
                    Case 0.6
                        n_s = 3
                    Case 0.8
                        n_s = 3
                    Case 1
                        n_s = 4
                End Select
            Case "ASSY 3.0", "ASSY 3.0 SK", "ASSY 3.0 Kombi"
                Select Case CurSr.d_1
                    Case 0.6
                        n_s = 3
                    Case 0.8
                        n_s = 3
                    Case 1
                        n_s = 4
                    Case 1.2
                        n_s = 8
                End Select
            Case "DoTec/MZS plus"
                Select Case CurSr.d_1
                    Case 0.8
                        n_s = 3
                    Case 1
                        n_s = 4
                End Select
            Case Else
        End Select

        ' And binds before Or. Part 1's height is tested in both modules, part 0's only in
        ' Modul13.
        If (CurCalModul.Key = "Modul13") And (n_s > M13.QuerschnittsWerte_t0.TQS(0).QGeo.h) Or (n_s > M13.QuerschnittsWerte_t0.TQS(1).QGeo.h) Then
            Return False
        End If

        M13.n90 = 1

        ' At the start of each pass the inner loop resets every part's eVM to e0VM. Any rounding
        ' from an earlier pass is lost, so the last pass sets the spacing the loop starts from.
        For tQs = 0 To UBound(M13.QuerschnittsWerte_t0.TQS)
            For sr = 0 To UBound(M13.QuerschnittsWerte_t0.TQS)
                M13.QuerschnittsWerte_t0.TQS(sr).VM.eVM = e0VM
                If CurCalModul.Key = "Modul15" Then
                    M13.QuerschnittsWerte_tX.TQS(sr).VM.eVM = e0VM
                End If
            Next

            ' Only parts whose screw group is 5 receive the screw and its settings.
            Select Case M13.QuerschnittsWerte_t0.TQS(tQs).VM.VM_ParaM03.VM_Grp
                Case 5
                    ' The head takes the density of part t1, the tip that of part t2.
                    M13.QuerschnittsWerte_t0.TQS(tQs).VM.VM_ParaM03.MainParas = CurSr
                    M13.QuerschnittsWerte_t0.TQS(tQs).VM.VM_ParaM03.VMKopf.ROH_Mat = M13.QuerschnittsWerte_t0.TQS(t1).CharWerte.ROH
                    M13.QuerschnittsWerte_t0.TQS(tQs).VM.VM_ParaM03.VMSpitze.ROH_Mat = M13.QuerschnittsWerte_t0.TQS(t2).CharWerte.ROH

                    If CurCalModul.Key = "Modul13" Then
                        ' Called for the distances it writes into M13.aVM at n90 = 1.
                        check_n90_okay(M13, CurSr)

                        ' The narrower part must hold two edge distances. Example: a2c = 4 needs a
                        ' width of at least 8.
                        If Math.Min(M13.QuerschnittsWerte_t0.TQS(0).QGeo.b, M13.QuerschnittsWerte_t0.TQS(1).QGeo.b) < (2 * M13.aVM.a2c) Then
                            Return False
                        End If

                        ' A start spacing below a1 is raised to the next DELTA_eVM step. Example:
                        ' a1 = 9.6 becomes Ceiling(3.84) * 2.5 = 10.
                        If M13.QuerschnittsWerte_t0.TQS(tQs).VM.eVM < M13.aVM.a1 Then
                            StartSpacing = Math.Ceiling(M13.aVM.a1 / DELTA_eVM) * DELTA_eVM
                            For sr = 0 To UBound(M13.QuerschnittsWerte_t0.TQS)
                                M13.QuerschnittsWerte_t0.TQS(sr).VM.eVM = StartSpacing
                            Next
                        End If

                        ' The resistance is computed on every pass except the last part's. For
                        ' section 103 the screw layout helper runs before it.
                        If tQs < UBound(M13.QuerschnittsWerte_t0.TQS) Then
                            Select Case M13.QuerschnittsWerte_t0.QuerschnittID
                                Case 103
                                    get_SchraubenEinteilungQuerschnitt103(M13.Eingabe.Var_sVM, M13.Eingabe.sVM, M13.QuerschnittsWerte_t0.TQS(t1), M13.QuerschnittsWerte_t0.TQS(t2), CurSr)
                            End Select

                            get_RdVM(M13, CurSr)
                        End If
                    Else
                        M13.QuerschnittsWerte_tX.TQS(tQs).VM.VM_ParaM03.MainParas = CurSr
                        M13.QuerschnittsWerte_tX.TQS(tQs).VM.VM_ParaM03.VMKopf.ROH_Mat = M13.QuerschnittsWerte_t0.TQS(0).CharWerte.ROH
                        M13.QuerschnittsWerte_tX.TQS(tQs).VM.VM_ParaM03.VMSpitze.ROH_Mat = M13.QuerschnittsWerte_t0.TQS(1).CharWerte.ROH

                        If tQs = 1 Then
                            ' Modul15 uses fixed distances, so part 1 must be at least 2 * 2.5 = 5
                            ' wide.
                            M13.aVM.a2 = 2.5 : M13.aVM.a2c = 2.5 : M13.aVM.a1 = 8 : M13.aVM.a1t = 7 : M13.aVM.a1c = 7
                            If M13.QuerschnittsWerte_t0.TQS(1).QGeo.b < (2 * M13.aVM.a2c) Then
                                Return False
                            End If

                            If M13.QuerschnittsWerte_t0.TQS(1).VM.eVM < M13.aVM.a1 Then
                                StartSpacing = Math.Ceiling(M13.aVM.a1 / DELTA_eVM) * DELTA_eVM
                                For sr = 0 To UBound(M13.QuerschnittsWerte_t0.TQS)
                                    M13.QuerschnittsWerte_t0.TQS(sr).VM.eVM = StartSpacing
                                    M13.QuerschnittsWerte_tX.TQS(sr).VM.eVM = StartSpacing
                                Next
                            End If

                            ' l_t becomes the tip length for both parts in t0 and tX. get_RdVM
                            ' caps it at 20 for the inclined screw with VM_ID 648.
                            M13.QuerschnittsWerte_t0.TQS(1).VM.VM_ParaM03.VMSpitze.L_ef = l_t

                            M13.QuerschnittsWerte_t0.TQS(0).VM.VM_ParaM03.VMSpitze.L_ef = l_t

                            M13.QuerschnittsWerte_tX.TQS(1).VM.VM_ParaM03.VMSpitze.L_ef = l_t

                            M13.QuerschnittsWerte_tX.TQS(0).VM.VM_ParaM03.VMSpitze.L_ef = l_t

                            get_RdVM(M13, CurSr)
                        End If
                    End If

            End Select
        Next tQs

        ' Each round recomputes section values for the current eVM and n90 before the stresses are
        ' checked.
        Do
            get_QuerschnittswerteM13(M13, CurSr)
            ' With Var_Bem 2 the first layout is accepted without stress or deflection checks.
            If M13.Eingabe.Var_Bem = 2 Then
                check_VerbindungsmittelOkayM13 = True
                Exit Do
            End If

            check_VerbindungsmittelOkayM13 = check_SpannungsVergleichVerbundquerschnittOK(M13)


            If check_VerbindungsmittelOkayM13 = True Then
                If CurCalModul.Key = "Modul13" Then
                    ' Stored deflection divided by stiffness, with limit L_Sys / 300. Example:
                    ' L_Sys = 600 allows 2. A failed limit does not stop the others from being
                    ' computed, but its LF_Kombi is then not copied.
                    M13.Verformungen.w_charakt_1 = MemVerformungen.w_charakt_1 / M13.QuerschnittsWerte_t0.EI_ef_GTK
                    If M13.Verformungen.w_charakt_1 > (M13.Eingabe.L_Sys / 300) Then
                        check_VerbindungsmittelOkayM13 = False
                    Else
                        M13.Verformungen.LF_Kombi_10 = MemVerformungen.LF_Kombi_10
                    End If

                    ' Limit L_Sys / 200. Example: L_Sys = 600 allows 3.
                    M13.Verformungen.w_charakt_2 = MemVerformungen.w_charakt_2 / M13.QuerschnittsWerte_t0.EI_ef_GTK
                    If M13.Verformungen.w_charakt_2 > (M13.Eingabe.L_Sys / 200) Then
                        check_VerbindungsmittelOkayM13 = False
                    Else
                        M13.Verformungen.LF_Kombi_11 = MemVerformungen.LF_Kombi_11
                    End If

                    M13.Verformungen.w_quasi_staendig = MemVerformungen.w_quasi_staendig / M13.QuerschnittsWerte_t0.EI_ef_GTK
                    If M13.Verformungen.w_quasi_staendig > (M13.Eingabe.L_Sys / 200) Then
                        check_VerbindungsmittelOkayM13 = False
                    Else
                        M13.Verformungen.LF_Kombi_12 = MemVerformungen.LF_Kombi_12
                    End If

                    ' Computed for output only; no limit is checked for it in Modul13.
                    M13.Verformungen.w_schwingen = MemVerformungen.w_schwingen / M13.QuerschnittsWerte_t0.EI_ef_GTK
                Else
                    ' Uses q1 alone at t0 stiffness, with the same fixed factor times L_Sys^4 used
                    ' in the other deflections.
                    M13.Verformungen.w_charakt_1 = 0.013020833333333334 * M13.Eingabe.q1 * Math.Pow(M13.Eingabe.L_Sys, 4) / M13.QuerschnittsWerte_t0.EI_ef_GTK
                    If M13.Verformungen.w_charakt_1 > (M13.Eingabe.L_Sys / 300) Then
                        check_VerbindungsmittelOkayM13 = False
                    End If

                    ' The g terms give the growth of the permanent-load deflection from t0 to tX
                    ' stiffness. q1 adds its short-term share at t0 stiffness, and its
                    ' quasi-permanent part PSI_2 * q1 grows the same way as g.
                    M13.Verformungen.w_charakt_2 = 0.013020833333333334 * Math.Pow(M13.Eingabe.L_Sys, 4) * (M13.Eingabe.g / M13.QuerschnittsWerte_tX.EI_ef_GTK + M13.Eingabe.q1 / M13.QuerschnittsWerte_t0.EI_ef_GTK + EinzelLastfall(2).PSI_2 * (M13.Eingabe.q1 / M13.QuerschnittsWerte_tX.EI_ef_GTK - M13.Eingabe.q1 / M13.QuerschnittsWerte_t0.EI_ef_GTK) - M13.Eingabe.g / M13.QuerschnittsWerte_t0.EI_ef_GTK)
                    If M13.Verformungen.w_charakt_2 > (M13.Eingabe.L_Sys / 200) Then
                        check_VerbindungsmittelOkayM13 = False
                    End If

                    ' Quasi-permanent load over tX stiffness. Example: g = 1, q1 = 2, PSI_2 = 0.3
                    ' give a load of 1.6.
                    M13.Verformungen.w_quasi_staendig = 0.013020833333333334 * Math.Pow(M13.Eingabe.L_Sys, 4) * ((M13.Eingabe.g + EinzelLastfall(2).PSI_2 * M13.Eingabe.q1) / M13.QuerschnittsWerte_tX.EI_ef_GTK)
                    If M13.Verformungen.w_quasi_staendig > (M13.Eingabe.L_Sys / 200) Then
                        check_VerbindungsmittelOkayM13 = False
                    End If

                    ' Same load as above but at t0 stiffness, checked against the fixed limit 0.6.
                    M13.Verformungen.w_schwingen = 0.013020833333333334 * Math.Pow(M13.Eingabe.L_Sys, 4) * (M13.Eingabe.g + EinzelLastfall(2).PSI_2 * M13.Eingabe.q1) / M13.QuerschnittsWerte_t0.EI_ef_GTK
                    If M13.Verformungen.w_schwingen > 0.6 Then
                        check_VerbindungsmittelOkayM13 = False
                    End If
                End If
            End If

            ' After a failure, the layout changes by one step. Both branches leave the While at
            ' once, so only part 0's spacing is examined. DiameterOK = True means no further
            ' change is possible and ends the outer loop with False.
            If check_VerbindungsmittelOkayM13 = False Then
                DiameterOK = True
                tQs = 0

                While tQs <= UBound(M13.QuerschnittsWerte_t0.TQS)


                    ' Spacing is lowered first while n90 times the reduced spacing stays above a1.
                    ' Example: n90 = 1, eVM = 20, a1 = 8 gives 17.5 > 8, so eVM becomes 17.5.
                    If (M13.n90 * (M13.QuerschnittsWerte_t0.TQS(tQs).VM.eVM - DELTA_eVM / M13.n90)) > M13.aVM.a1 Then
                        StartSpacing = (M13.QuerschnittsWerte_t0.TQS(tQs).VM.eVM - DELTA_eVM / M13.n90)

                        For sr = 0 To UBound(M13.QuerschnittsWerte_t0.TQS)
                            M13.QuerschnittsWerte_t0.TQS(sr).VM.eVM = StartSpacing
                            If CurCalModul.Key = "Modul15" Then
                                M13.QuerschnittsWerte_tX.TQS(sr).VM.eVM = StartSpacing
                            End If
                        Next

                        DiameterOK = False
                        Exit While
                    Else
                        ' When spacing can drop no further, a row is added and spacing is scaled
                        ' up for it.
                        M13.n90 = M13.n90 + 1

                        If CurCalModul.Key = "Modul13" Then
                            ' Recomputes the distances for the new n90; False means the screws no
                            ' longer fit across Min_b.
                            If check_n90_okay(M13, CurSr) = False Then
                                DiameterOK = True
                                Exit While
                            End If
                        Else
                            ' Modul15 uses its fixed distances. Example: a2c = 2.5, a2 = 2.5, n90
                            ' = 3 needs 10 of Min_b.
                            If (2 * M13.aVM.a2c + (M13.n90 - 1) * M13.aVM.a2) > M13.Eingabe.Min_b Then
                                DiameterOK = True
                                Exit While
                            End If
                        End If

                        ' Rounded down to the finer step DELTA_eVM / n90. Example: eVM = 10 and
                        ' n90 = 2: 10 * 2 / 1 = 20, step 1.25, Floor(16) * 1.25 = 20.
                        StartSpacing = Math.Floor(M13.QuerschnittsWerte_t0.TQS(tQs).VM.eVM * M13.n90 / (M13.n90 - 1) / (DELTA_eVM / M13.n90)) * (DELTA_eVM / M13.n90)

                        For sr = 0 To UBound(M13.QuerschnittsWerte_t0.TQS)
                            M13.QuerschnittsWerte_t0.TQS(sr).VM.eVM = StartSpacing
                            If CurCalModul.Key = "Modul15" Then
                                M13.QuerschnittsWerte_tX.TQS(sr).VM.eVM = StartSpacing
                            End If
                        Next

                        DiameterOK = False
                        Exit While
                    End If

                End While
            End If
        Loop While (check_VerbindungsmittelOkayM13 = False) And (DiameterOK = False)

        ' Left at 0 when the check fails, so the caller shows no spacing.
        Cur_eVM = 0
        If check_VerbindungsmittelOkayM13 = True Then
            Cur_eVM = M13.QuerschnittsWerte_t0.TQS(0).VM.eVM
            ' With two parts this range is empty, so part 0's spacing is the one kept.
            For tQs = 1 To UBound(M13.QuerschnittsWerte_t0.TQS) - 1
                If M13.QuerschnittsWerte_t0.TQS(tQs).VM.eVM < Cur_eVM Then
                    Cur_eVM = M13.QuerschnittsWerte_t0.TQS(tQs).VM.eVM
                End If
            Next

            For tQs = 0 To UBound(M13.QuerschnittsWerte_t0.TQS)
                M13.QuerschnittsWerte_t0.TQS(tQs).VM.eVM = Cur_eVM
            Next

            ' Example: n90 = 2 and spacing 12.5 give 25, which is also stored as a1.
            Cur_eVM = M13.n90 * Cur_eVM
            M13.aVM.a1 = Cur_eVM
        End If

    End Function

    ''' <summary>
    ''' Fills the section values for the current layout: slip moduli per part, with zero for the
    ''' last part. In Modul15 it also sets the effective width of part 0 and reduced tX stiffnesses.
    ''' It then builds the composite values EI_ef_GTK that the stress and deflection checks divide
    ''' by. Part 0's full width is restored at the end so the next round starts from it.
    ''' </summary>
    Sub get_QuerschnittswerteM13(ByRef M13 As StatikM13, ByVal CurSr As PrivateVM_Parameter)
        Dim tQs As Integer
        Dim delta_b As Single
        Dim b_gesamt As Single

        For tQs = 0 To UBound(M13.QuerschnittsWerte_t0.TQS)
            ' The last part has no connection below it, so its slip moduli are zero; with two
            ' parts that is TQS(1).
            If tQs = UBound(M13.QuerschnittsWerte_t0.TQS) Then
                M13.QuerschnittsWerte_t0.TQS(1).VM.K_ser = 0
                M13.QuerschnittsWerte_t0.TQS(1).VM.K = 0
            Else
                get_VerschiebungsModul(M13.QuerschnittsWerte_t0.TQS(tQs), M13.Eingabe.t_Schalung)
            End If

            If (tQs = 0) And (CurCalModul.Key = "Modul15") Then
                b_gesamt = M13.QuerschnittsWerte_t0.TQS(0).QGeo.b
                ' delta_b is half the overhang of part 0 over part 1 and is never negative.
                delta_b = Math.Max(0.0, (M13.QuerschnittsWerte_t0.TQS(0).QGeo.b - M13.QuerschnittsWerte_t0.TQS(1).QGeo.b) / 2)
                ' Example: b0 = 100, b1 = 12, L_Sys = 100: delta_b = 44, Min(18.8, Min(20, 44)) =
                ' 18.8, so b_eff = 12 + 37.6 = 49.6. With L_Sys = 500 the result is 100.
                M13.b_eff = M13.QuerschnittsWerte_t0.TQS(1).QGeo.b + 2 * Math.Min(0.2 * delta_b + 0.1 * M13.Eingabe.L_Sys, _
                                            Math.Min(0.2 * M13.Eingabe.L_Sys, delta_b))
                M13.b_eff = Math.Min(M13.b_eff, b_gesamt)
                ' The slab width is replaced by b_eff before the section values are computed.
                ' b_gesamt keeps the full width, which the slab gets back after the loop.
                M13.QuerschnittsWerte_t0.TQS(0).QGeo.b = M13.b_eff
                M13.QuerschnittsWerte_tX.TQS(0).QGeo.b = M13.b_eff

            End If

            ' Area and Iy must be computed from the width set above before A_n and I_n copy them.
            get_StandardQuerschnittsParameter(M13.QuerschnittsWerte_t0.TQS(tQs).QGeo)
            ' A_n and I_n take the gross values A and Iy just computed.
            If M13.QuerschnittsWerte_t0.TQS(tQs).VM.VM_ParaM03.MainParas.d_1 > 0.8 Then
                M13.QuerschnittsWerte_t0.TQS(tQs).A_n = M13.QuerschnittsWerte_t0.TQS(tQs).QGeo.A
                M13.QuerschnittsWerte_t0.TQS(tQs).I_n = M13.QuerschnittsWerte_t0.TQS(tQs).QGeo.Iy
            Else
                M13.QuerschnittsWerte_t0.TQS(tQs).A_n = M13.QuerschnittsWerte_t0.TQS(tQs).QGeo.A
                M13.QuerschnittsWerte_t0.TQS(tQs).I_n = M13.QuerschnittsWerte_t0.TQS(tQs).QGeo.Iy
            End If

            If CurCalModul.Key = "Modul15" Then
                get_StandardQuerschnittsParameter(M13.QuerschnittsWerte_tX.TQS(tQs).QGeo)
                If M13.QuerschnittsWerte_tX.TQS(tQs).VM.VM_ParaM03.MainParas.d_1 > 0.8 Then
                    ' The tX part takes its area and inertia from the t0 geometry, which holds the
                    ' same b_eff.
                    M13.QuerschnittsWerte_tX.TQS(tQs).A_n = M13.QuerschnittsWerte_t0.TQS(tQs).QGeo.A
                    M13.QuerschnittsWerte_tX.TQS(tQs).I_n = M13.QuerschnittsWerte_t0.TQS(tQs).QGeo.Iy
                Else
                    M13.QuerschnittsWerte_tX.TQS(tQs).A_n = M13.QuerschnittsWerte_t0.TQS(tQs).QGeo.A
                    M13.QuerschnittsWerte_tX.TQS(tQs).I_n = M13.QuerschnittsWerte_t0.TQS(tQs).QGeo.Iy
                End If

                If tQs = 1 Then
                    ' Part 1's tX modulus is two thirds of t0. Example: 1100 becomes about 733.
                    M13.QuerschnittsWerte_tX.TQS(tQs).CharWerte.E_0mean = (2 / 3) * M13.QuerschnittsWerte_t0.TQS(tQs).CharWerte.E_0mean
                Else
                    ' Part 0's moduli are set to fixed values on every round, replacing any
                    ' earlier value.
                    M13.QuerschnittsWerte_t0.TQS(0).CharWerte.E_0mean = 3200
                    M13.QuerschnittsWerte_tX.TQS(0).CharWerte.E_0mean = 900
                End If

                ' Slip moduli for tX are two thirds of t0. Example: K = 300 gives 200.
                M13.QuerschnittsWerte_tX.TQS(tQs).VM.K_ser = (2 / 3) * M13.QuerschnittsWerte_t0.TQS(tQs).VM.K_ser
                M13.QuerschnittsWerte_tX.TQS(tQs).VM.K = (2 / 3) * M13.QuerschnittsWerte_t0.TQS(tQs).VM.K
            End If

        Next tQs

        ' The composite values must be built while part 0 still has b_eff. Only then is the full
        ' width b_gesamt, set only on Modul15 paths, put back.
        get_QuerschnittsParameterVerbundquerschnitt(M13.QuerschnittsWerte_t0)
        If CurCalModul.Key = "Modul15" Then
            get_QuerschnittsParameterVerbundquerschnitt(M13.QuerschnittsWerte_tX)
            M13.QuerschnittsWerte_t0.TQS(0).QGeo.b = b_gesamt
            M13.QuerschnittsWerte_tX.TQS(0).QGeo.b = b_gesamt
        End If

    End Sub

    ''' <summary>
    ''' Returns False as soon as any utilisation exceeds 1; exactly 1 passes. Modul13 checks every
    ''' part at t0. Modul15 checks part 1 at t0 and tX, fails if part 0's SigmaN is above 0, and
    ''' otherwise designs part 0's reinforcement in X at t0 and tX and in Y, leaving it in the
    ''' Plate_ members.
    ''' </summary>
    Function check_SpannungsVergleichVerbundquerschnittOK(ByRef M13 As StatikM13) As Boolean
        Dim tQs As Integer

        If CurCalModul.Key = "Modul13" Then
            For tQs = 0 To UBound(M13.QuerschnittsWerte_t0.TQS)
                get_SpannungenVerbundquerschnitt(M13.QuerschnittsWerte_t0, tQs, M13.Spannungen_t0(tQs))
                With M13.Spannungen_t0(tQs)
                    If (.NUE_M > 1) Or (.NUE_N > 1) Or (.NUE_V > 1) Or (.NUE_VM > 1) Then
                        Return False
                    End If
                End With
            Next tQs
        Else
            ' The same four ratios are tested for part 1, first with t0 stiffness, then with tX.
            get_SpannungenVerbundquerschnitt(M13.QuerschnittsWerte_t0, 1, M13.Spannungen_t0(1))
            With M13.Spannungen_t0(1)
                If (.NUE_M > 1) Or (.NUE_N > 1) Or (.NUE_V > 1) Or (.NUE_VM > 1) Then
                    Return False
                End If
            End With

            get_SpannungenVerbundquerschnitt(M13.QuerschnittsWerte_tX, 1, M13.Spannungen_tX(1))
            With M13.Spannungen_tX(1)
                If (.NUE_M > 1) Or (.NUE_N > 1) Or (.NUE_V > 1) Or (.NUE_VM > 1) Then
                    Return False
                End If
            End With

            get_SpannungenVerbundquerschnitt(M13.QuerschnittsWerte_t0, 0, M13.Spannungen_t0(0))
            ' A positive SigmaN in part 0 fails at once, before any reinforcement design.
            If M13.Spannungen_t0(0).SigmaN > 0 Then
                Return False
            Else
                M13.Plate_X_t0.h = M13.QuerschnittsWerte_t0.TQS(0).QGeo.h
                M13.Plate_X_t0.b = M13.QuerschnittsWerte_t0.TQS(0).QGeo.b
                ' The lever depth is half the height. Example: h = 10 gives d = 5.
                M13.Plate_X_t0.d = M13.Plate_X_t0.h / 2
                ' z_s1 is read from Plate_X_t0 as it stands before this round's design call.
                M13.Plate_X_t0.M_Ed = M13.Spannungen_t0(0).M_id - M13.Spannungen_t0(0).N_id * M13.Plate_X_t0.z_s1
                M13.Plate_X_t0.N_Ed = M13.Spannungen_t0(0).N_id
                M13.Plate_X_t0.FKL = "C20/25"
                DIN1045_kd_Biegebemessung(M13.Plate_X_t0)
                ' Reinforcement is converted to a width of 100. Example: 3.0 over b = 150 gives
                ' 2.0.
                M13.Plate_X_t0.A_s1 = M13.Plate_X_t0.A_s1 / (M13.QuerschnittsWerte_t0.TQS(0).QGeo.b / 100)
                ' Lower bound from height and depth. Example: h = 10, d = 5 gives 2200 / 1350 ≈
                ' 1.63.
                M13.Plate_X_t0.A_s1 = Math.Max(M13.Plate_X_t0.A_s1, (22 * (M13.Plate_X_t0.h ^ 2)) / (5.4 * M13.Plate_X_t0.d * 50))
            End If

            get_SpannungenVerbundquerschnitt(M13.QuerschnittsWerte_tX, 0, M13.Spannungen_tX(0))
            If M13.Spannungen_tX(0).SigmaN > 0 Then
                Return False
            Else
                M13.Plate_X_tX.h = M13.QuerschnittsWerte_tX.TQS(0).QGeo.h
                M13.Plate_X_tX.b = M13.QuerschnittsWerte_tX.TQS(0).QGeo.b
                M13.Plate_X_tX.d = M13.Plate_X_tX.h / 2
                M13.Plate_X_tX.M_Ed = M13.Spannungen_tX(0).M_id - M13.Spannungen_tX(0).N_id * M13.Plate_X_tX.z_s1
                M13.Plate_X_tX.N_Ed = M13.Spannungen_tX(0).N_id
                M13.Plate_X_tX.FKL = "C20/25"
                DIN1045_kd_Biegebemessung(M13.Plate_X_tX)
                M13.Plate_X_tX.A_s1 = M13.Plate_X_tX.A_s1 / (M13.QuerschnittsWerte_tX.TQS(0).QGeo.b / 100)
                M13.Plate_X_tX.A_s1 = Math.Max(M13.Plate_X_tX.A_s1, (22 * (M13.Plate_X_tX.h ^ 2)) / (5.4 * M13.Plate_X_tX.d * 50))
            End If

            M13.Plate_Y.h = M13.QuerschnittsWerte_t0.TQS(0).QGeo.h
            ' The Y direction is designed for a strip of width 100.
            M13.Plate_Y.b = 100
            M13.Plate_Y.d = M13.Plate_Y.h / 2
            ' ^ binds first, so this is factored load times 100 * b / 8. Example: g = 1, q1 = 2, b
            ' = 100 gives 4.35 * 1250 = 5437.5.
            M13.Plate_Y.M_Ed = (1.35 * M13.Eingabe.g + 1.5 * M13.Eingabe.q1) / M13.QuerschnittsWerte_t0.TQS(0).QGeo.b * 100 * M13.QuerschnittsWerte_t0.TQS(0).QGeo.b ^ 2 / 8
            M13.Plate_Y.FKL = "C20/25"
            DIN1045_kd_Biegebemessung(M13.Plate_Y)
            M13.Plate_Y.A_s1 = Math.Max(M13.Plate_Y.A_s1, (22 * (M13.Plate_Y.h ^ 2)) / (5.4 * M13.Plate_Y.d * 50))
        End If

        ' Reached only after every check has passed.
        Return True

    End Function

    ''' <summary>
    ''' Sets the design horizontal resistance R_horVMd per screw, chosen by part 0's screw group and
    ''' angle. At 90 degrees it uses a closed form for VM_ID 648 and a shear connection calculation
    ''' for other screws. When inclined, it uses a length-based formula for VM_ID 648, and the axial
    ''' resistance times Cos(alpha) for section 103. Other groups and sections leave R_horVMd
    ''' unchanged.
    ''' </summary>
    Private Sub get_RdVM(ByRef M13 As StatikM13, ByRef CurSr As PrivateVM_Parameter)
        Dim t1 As Integer
        Dim t2 As Integer

        If M13.Eingabe.TopToBottom = True Then
            t1 = 0
            t2 = 1
        Else
            t1 = 1
            t2 = 0
        End If

        Select Case M13.QuerschnittsWerte_t0.TQS(0).VM.VM_ParaM03.VM_Grp
            Case 5
                M13.QuerschnittsWerte_t0.TQS(0).VM.VM_ParaM03.VMSchaft.ParaWT.ALFA_Grad = 0
                If M13.QuerschnittsWerte_t0.TQS(0).VM.VM_ParaM03.ALFA_VM_GRAD = 90 Then
                    With M13.QuerschnittsWerte_t0.TQS(0).VM.VM_ParaM03
                        .Vorgebohrt = False
                        .Setztiefe = M13.Eingabe.sVM
                    End With

                    ' Builds the connection: Holz1 from part t1, Holz2 from part t2, each with its
                    ' k_mod from the shear combination.
                    With M13.ScherVerbindung
                        .Connection.ZwischenSchichtVorh = False
                        .Connection.VerstaerkungVorh = False
                        .Connection.ALFA_RAD = 0
                        .Connection.ALFA_XY_RAD = 0
                        .Connection.ScherflaechenMultiplikator = 1
                        .Connection.V_Typ = "HH"
                        .Connection.MessageOnError = False

                        .Connection.Holz1.t = M13.QuerschnittsWerte_t0.TQS(t1).QGeo.h
                        .Connection.Holz1.MatProp.Material.IndexTabM1 = M13.QuerschnittsWerte_t0.TQS(t1).SelMat.Mat.IndexTabM1
                        .Connection.Holz1.MatProp.FKL.Index = M13.QuerschnittsWerte_t0.TQS(t1).SelMat.FKL_ID
                        .Connection.Holz1.MatProp.Material.Index = M13.QuerschnittsWerte_t0.TQS(t1).SelMat.Mat.Index
                        .Connection.Holz1.MatProp.Material.HWS = M13.QuerschnittsWerte_t0.TQS(t1).SelMat.Mat.HWS
                        .Connection.Holz1.HolzSpalten.SpaltGefahr = M13.QuerschnittsWerte_t0.TQS(t1).SelMat.Mat.Spaltgefahr
                        .Connection.Holz1.MatProp.k_mod = M13.Spannungen_t0(t1).k_mod_V
                        .Connection.Holz1.MatProp.charWerte = M13.QuerschnittsWerte_t0.TQS(t1).CharWerte
                        .Connection.Holz1.KF_Winkel = 0

                        .Connection.Holz2.t = M13.QuerschnittsWerte_t0.TQS(t2).QGeo.h
                        .Connection.Holz2.MatProp.Material.IndexTabM1 = M13.QuerschnittsWerte_t0.TQS(t2).SelMat.Mat.IndexTabM1
                        .Connection.Holz2.MatProp.FKL.Index = M13.QuerschnittsWerte_t0.TQS(t2).SelMat.FKL_ID
                        .Connection.Holz2.MatProp.Material.Index = M13.QuerschnittsWerte_t0.TQS(t2).SelMat.Mat.Index
                        .Connection.Holz2.MatProp.Material.HWS = M13.QuerschnittsWerte_t0.TQS(t2).SelMat.Mat.HWS
                        .Connection.Holz2.HolzSpalten.SpaltGefahr = M13.QuerschnittsWerte_t0.TQS(t2).SelMat.Mat.Spaltgefahr
                        .Connection.Holz2.KF_Winkel = 0
                        .Connection.Holz2.MatProp.k_mod = M13.Spannungen_t0(t2).k_mod_V
                        .Connection.Holz2.MatProp.charWerte = M13.QuerschnittsWerte_t0.TQS(t2).CharWerte

                        .Connection.VM = M13.QuerschnittsWerte_t0.TQS(0).VM.VM_ParaM03

                        .LED = M13.Eingabe.IndexLED
                        .NKL = M13.Eingabe.IndexNKL
                    End With

                    ' For VM_ID 648 the layer t_Schalung becomes Holz1 when it has a thickness.
                    ' Without a layer, Holz1's embedment strength is 0, so only Holz2 counts.
                    If CurSr.VM_ID = 648 Then
                        get_f_hAlfak(CurSr.VM_Grp, CurSr.VM_ID, CurSr.d_1, False, M13.ScherVerbindung.Connection.Holz2)

                        If M13.Eingabe.t_Schalung > 0 Then
                            M13.MatSchalung.charWerte = get_charFestigkeiten(M13.MatSchalung.FKL.Index, M13.Eingabe.t_Schalung)
                            M13.ScherVerbindung.Connection.Holz1.t = M13.Eingabe.t_Schalung
                            M13.ScherVerbindung.Connection.Holz1.MatProp = M13.MatSchalung
                            M13.ScherVerbindung.Connection.Holz1.HolzSpalten.SpaltGefahr = M13.MatSchalung.Material.Spaltgefahr
                            M13.ScherVerbindung.Connection.Holz1.KF_Winkel = 0
                            M13.ScherVerbindung.Connection.Holz1.MatProp.k_mod = get_kMod(M13.MatSchalung.Material.Index, M13.Eingabe.IndexNKL, M13.Eingabe.IndexLED)
                            M13.MatSchalung.k_mod = M13.ScherVerbindung.Connection.Holz1.MatProp.k_mod
                            get_f_hAlfak(CurSr.VM_Grp, CurSr.VM_ID, CurSr.d_1, False, M13.ScherVerbindung.Connection.Holz1)
                        Else
                            M13.ScherVerbindung.Connection.Holz1.MatProp.Lockleibung.f_hALFAk = 0
                        End If

                        ' Design embedment strength is the characteristic value times k_mod / 1.3,
                        ' the same 1.3 used as gammaM above.
                        Dim f_h1d As Single = M13.ScherVerbindung.Connection.Holz1.MatProp.Lockleibung.f_hALFAk * M13.ScherVerbindung.Connection.Holz1.MatProp.k_mod / 1.3
                        Dim f_h2d As Single = M13.ScherVerbindung.Connection.Holz2.MatProp.Lockleibung.f_hALFAk * M13.ScherVerbindung.Connection.Holz2.MatProp.k_mod / 1.3
                        Dim M_y_rk As Single = 1.5181818

                        ' Example without layer: f_h2d = 2, d_1 = 0.8 gives 1.6; Sqrt(4 * 1.518 /
                        ' 1.6) ≈ 1.948; then 1.25 * 1.6 * 1.948 ≈ 3.9.
                        M13.QuerschnittsWerte_t0.TQS(0).VM.R_horVMd = 1.25 * f_h2d * CurSr.d_1 * (Math.Sqrt(M13.Eingabe.t_Schalung ^ 2 + 4 * M_y_rk / (f_h2d * CurSr.d_1) + _
                                                      ((M13.Eingabe.t_Schalung ^ 2 * f_h1d) / (2 * f_h2d))) - M13.Eingabe.t_Schalung)
                        M13.QuerschnittsWerte_t0.TQS(1).VM.R_horVMd = M13.QuerschnittsWerte_t0.TQS(0).VM.R_horVMd

                        M13.QuerschnittsWerte_tX.TQS(0).VM.R_horVMd = M13.QuerschnittsWerte_t0.TQS(0).VM.R_horVMd
                        M13.QuerschnittsWerte_tX.TQS(1).VM.R_horVMd = M13.QuerschnittsWerte_t0.TQS(0).VM.R_horVMd
                        ' Returns early so the general shear calculation below does not overwrite
                        ' the value.
                        Exit Sub
                    End If

                    ' General route. Only t0 receives the result; the tX values are left as they
                    ' are.
                    ScherkraftBerechnungM03_ForSelectedScrew(M13.ScherVerbindung, CurSr)
                    M13.QuerschnittsWerte_t0.TQS(0).VM.R_horVMd = M13.ScherVerbindung.Connection.R_ges.R_d
                    M13.QuerschnittsWerte_t0.TQS(1).VM.R_horVMd = M13.QuerschnittsWerte_t0.TQS(0).VM.R_horVMd
                Else
                    If CurSr.VM_ID = 648 Then
                        If M13.Eingabe.t_Schalung > 0 Then
                            M13.MatSchalung.charWerte = get_charFestigkeiten(M13.MatSchalung.FKL.Index, M13.Eingabe.t_Schalung)
                            M13.MatSchalung.k_mod = get_kMod(M13.MatSchalung.Material.Index, M13.Eingabe.IndexNKL, M13.Eingabe.IndexLED)
                        End If
                        M13.MatSchalung.charWerte = get_charFestigkeiten(M13.MatSchalung.FKL.Index, M13.Eingabe.t_Schalung)
                        ' Example: L_ef = 15, k_mod_V = 0.8: 56 * 15 / 100 = 8.4, and 8.4 * 0.8 /
                        ' 1.3 ≈ 5.17. Tip lengths above 20 count as 20.
                        M13.QuerschnittsWerte_t0.TQS(0).VM.R_horVMd = 56 * Math.Min(20, M13.QuerschnittsWerte_t0.TQS(0).VM.VM_ParaM03.VMSpitze.L_ef) / 100 * M13.Spannungen_t0(1).k_mod_V / 1.3
                        M13.QuerschnittsWerte_t0.TQS(1).VM.R_horVMd = M13.QuerschnittsWerte_t0.TQS(0).VM.R_horVMd
                        M13.QuerschnittsWerte_tX.TQS(0).VM.R_horVMd = M13.QuerschnittsWerte_t0.TQS(0).VM.R_horVMd
                        M13.QuerschnittsWerte_tX.TQS(1).VM.R_horVMd = M13.QuerschnittsWerte_t0.TQS(0).VM.R_horVMd
                    Else
                        Select Case M13.QuerschnittsWerte_t0.QuerschnittID
                            Case 103
                                ' The next line reads CurSr.R_axd after this call, with head and
                                ' tip densities and k_mod from parts t1 and t2.
                                get_R_ax(CurSr, M13.QuerschnittsWerte_t0.TQS(t1).VM.VM_ParaM03, M13.QuerschnittsWerte_t0.TQS(t2).CharWerte.ROH, M13.Spannungen_t0(t2).k_mod_V, M13.QuerschnittsWerte_t0.TQS(t1).CharWerte.ROH, M13.Spannungen_t0(t1).k_mod_V)
                                ' The axial capacity is projected onto the joint by Cos(alpha),
                                ' alpha being the angle between screw and joint. Example: R_axd =
                                ' 10 at 60 degrees gives 5.
                                M13.QuerschnittsWerte_t0.TQS(t1).VM.R_horVMd = CurSr.R_axd * Math.Cos(M13.QuerschnittsWerte_t0.TQS(t1).VM.VM_ParaM03.ALFA_VM_GRAD / 180 * Math.PI)
                                M13.QuerschnittsWerte_t0.TQS(t2).VM.R_horVMd = M13.QuerschnittsWerte_t0.TQS(t1).VM.R_horVMd
                        End Select
                    End If
                End If
            Case Else
        End Select

    End Sub

    ''' <summary>
    ''' Sets the distances in M13.aVM for the current n90 and CurSr, with rules chosen by VM_ID,
    ''' angle and part heights. Across the width, the spacing is a2 = (Min_b - 2 * a2c) / (n90 - 1),
    ''' and the rows fail when a2 falls below the minimum s2. Lengthwise distances are divided by
    ''' Sin(alpha), so they grow for inclined screws. Example: Min_b = 12, a2c = 4, n90 = 2 give a2
    ''' = 4.
    ''' </summary>
    Private Function check_n90_okay(ByRef M13 As StatikM13, ByVal CurSr As PrivateVM_Parameter) As Boolean
        Dim s1 As Single
        Dim s2 As Single

        '============================================================================================================================================================
        '  Fall: AVM-Dübel
        '============================================================================================================================================================
        If CurSr.VM_ID = 472 Then

            ' The first rule set applies at 90 degrees or when a part is thinner than 10 * d_1 *
            ' Sin(alpha); otherwise the second set applies.
            If (M13.QuerschnittsWerte_t0.TQS(0).VM.VM_ParaM03.ALFA_VM_GRAD = 90) Or (Math.Min(M13.QuerschnittsWerte_t0.TQS(0).QGeo.h, M13.QuerschnittsWerte_t0.TQS(1).QGeo.h) < (10 * CurSr.d_1 * Math.Sin(M13.QuerschnittsWerte_t0.TQS(0).VM.VM_ParaM03.ALFA_VM_GRAD / 180 * Math.PI))) Then

                ' The larger density decides the factors: 5, 12, 15 and 10 times d_1 up to 420,
                ' and 7, 15, 20 and 15 above.
                If Math.Max(M13.QuerschnittsWerte_t0.TQS(0).CharWerte.ROH, M13.QuerschnittsWerte_t0.TQS(1).CharWerte.ROH) <= 420 Then
                    s2 = 5 * CurSr.d_1
                    M13.aVM.a2c = 5 * CurSr.d_1
                    ' Example: d_1 = 0.8 at 90 degrees gives a1 = 9.6.
                    M13.aVM.a1 = 12 * CurSr.d_1 / Math.Sin(M13.QuerschnittsWerte_t0.TQS(0).VM.VM_ParaM03.ALFA_VM_GRAD / 180 * Math.PI)
                    M13.aVM.a1t = 15 * CurSr.d_1 / Math.Sin(M13.QuerschnittsWerte_t0.TQS(0).VM.VM_ParaM03.ALFA_VM_GRAD / 180 * Math.PI)
                    M13.aVM.a1c = 10 * CurSr.d_1 / Math.Sin(M13.QuerschnittsWerte_t0.TQS(0).VM.VM_ParaM03.ALFA_VM_GRAD / 180 * Math.PI)

                    ' One screw across the width has no spacing to check, so a2 takes the minimum.
                    If M13.n90 = 1 Then
                        M13.aVM.a2 = s2
                    Else
                        M13.aVM.a2 = (M13.Eingabe.Min_b - 2 * M13.aVM.a2c) / (M13.n90 - 1)

                        If M13.aVM.a2 < s2 Then
                            Return False
                        End If
                    End If
                Else
                    s2 = 7 * CurSr.d_1
                    M13.aVM.a2c = 7 * CurSr.d_1
                    M13.aVM.a1 = 15 * CurSr.d_1 / Math.Sin(M13.QuerschnittsWerte_t0.TQS(0).VM.VM_ParaM03.ALFA_VM_GRAD / 180 * Math.PI)
                    M13.aVM.a1t = 20 * CurSr.d_1 / Math.Sin(M13.QuerschnittsWerte_t0.TQS(0).VM.VM_ParaM03.ALFA_VM_GRAD / 180 * Math.PI)
                    M13.aVM.a1c = 15 * CurSr.d_1 / Math.Sin(M13.QuerschnittsWerte_t0.TQS(0).VM.VM_ParaM03.ALFA_VM_GRAD / 180 * Math.PI)

                    If M13.n90 = 1 Then
                        M13.aVM.a2 = s2
                    Else
                        M13.aVM.a2 = (M13.Eingabe.Min_b - 2 * M13.aVM.a2c) / (M13.n90 - 1)

                        If M13.aVM.a2 < s2 Then
                            Return False
                        End If
                    End If
                End If
            Else
                'Abstand zwischen AVM-Dübeln senkrecht zur Faser
                s1 = 5 * CurSr.d_1
                s2 = 2.5 * CurSr.d_1
                'Randabstände der AVM-Verbindungsmittel-mit gleichen Stahleinlagen
                M13.aVM.a1t = 5 * CurSr.d_1 / Math.Sin(M13.QuerschnittsWerte_t0.TQS(0).VM.VM_ParaM03.ALFA_VM_GRAD / 180 * Math.PI)
                M13.aVM.a1c = 5 * CurSr.d_1 / Math.Sin(M13.QuerschnittsWerte_t0.TQS(0).VM.VM_ParaM03.ALFA_VM_GRAD / 180 * Math.PI)

                ' Exact comparison with a Single literal; only a d_1 of exactly 0.65 gets the
                ' fixed edge distance.
                If CurSr.d_1 = 0.65F Then
                    M13.aVM.a2c = 1.5
                Else
                    M13.aVM.a2c = 3 * CurSr.d_1
                End If

                If M13.n90 = 1 Then
                    M13.aVM.a2 = s1
                Else
                    M13.aVM.a2 = (M13.Eingabe.Min_b - 2 * M13.aVM.a2c) / (M13.n90 - 1)
                End If

                ' Tested for every n90. At n90 = 1, a2 = 5 * d_1 always meets 2.5 * d_1 for
                ' positive d_1.
                If M13.aVM.a2 < s2 Then
                    Return False
                End If

                'Randabstand in Balkenlängsrichtung
                If M13.aVM.a2 >= s1 Then
                    M13.aVM.a2 = s1
                    M13.aVM.a2c = (M13.Eingabe.Min_b - (M13.n90 - 1) * M13.aVM.a2) / 2
                    M13.aVM.a1 = 5 * CurSr.d_1 / Math.Sin(M13.QuerschnittsWerte_t0.TQS(0).VM.VM_ParaM03.ALFA_VM_GRAD / 180 * Math.PI)
                Else
                    ' Narrow spacing demands more lengthwise distance. Example: d_1 = 0.8, a2 = 3,
                    ' n90 = 2 at 90 degrees gives Max(2.67, 4) = 4.
                    M13.aVM.a1 = Math.Max(25 * CurSr.d_1 ^ 2 / M13.aVM.a2 / Math.Sin(M13.QuerschnittsWerte_t0.TQS(0).VM.VM_ParaM03.ALFA_VM_GRAD / 180 * Math.PI) / M13.n90, _
                                          5 * CurSr.d_1 / Math.Sin(M13.QuerschnittsWerte_t0.TQS(0).VM.VM_ParaM03.ALFA_VM_GRAD / 180 * Math.PI))
                End If
            End If

            '============================================================================================================================================================
            '  Fall: Mehrzweckschrauben
            '============================================================================================================================================================
        ElseIf CurSr.VM_ID = 614 Then
            ' Same structure as above, but the thickness threshold is 10 * d_1 without Sin(alpha).
            If (M13.QuerschnittsWerte_t0.TQS(0).VM.VM_ParaM03.ALFA_VM_GRAD = 90) Or (Math.Min(M13.QuerschnittsWerte_t0.TQS(0).QGeo.h, M13.QuerschnittsWerte_t0.TQS(1).QGeo.h) < (10 * CurSr.d_1)) Then
                s2 = 3 * CurSr.d_1
                M13.aVM.a2c = 3 * CurSr.d_1
                M13.aVM.a1 = 5 * CurSr.d_1 / Math.Sin(M13.QuerschnittsWerte_t0.TQS(0).VM.VM_ParaM03.ALFA_VM_GRAD / 180 * Math.PI)
                M13.aVM.a1t = 12 * CurSr.d_1 / Math.Sin(M13.QuerschnittsWerte_t0.TQS(0).VM.VM_ParaM03.ALFA_VM_GRAD / 180 * Math.PI)
                M13.aVM.a1c = 7 * CurSr.d_1 / Math.Sin(M13.QuerschnittsWerte_t0.TQS(0).VM.VM_ParaM03.ALFA_VM_GRAD / 180 * Math.PI)

                If M13.n90 = 1 Then
                    M13.aVM.a2 = s2
                Else
                    M13.aVM.a2 = (M13.Eingabe.Min_b - 2 * M13.aVM.a2c) / (M13.n90 - 1)

                    If M13.aVM.a2 < s2 Then
                        Return False
                    End If
                End If
            Else
                'Abstand zwischen RTSm-Stahleinlagen senkrecht zur Faser
                s1 = 5 * CurSr.d_1
                s2 = 2.5 * CurSr.d_1
                'Randabstände der RTSm-Verbindungsmittel-mit gleichen Stahleinlagen
                M13.aVM.a1t = 5 * CurSr.d_1 / Math.Sin(M13.QuerschnittsWerte_t0.TQS(0).VM.VM_ParaM03.ALFA_VM_GRAD / 180 * Math.PI)
                M13.aVM.a1c = 5 * CurSr.d_1 / Math.Sin(M13.QuerschnittsWerte_t0.TQS(0).VM.VM_ParaM03.ALFA_VM_GRAD / 180 * Math.PI)
                ' The edge distance is fixed at 4 * d_1 before the spacing is computed, and may be
                ' widened below.
                M13.aVM.a2c = 4 * CurSr.d_1

                If M13.n90 = 1 Then
                    M13.aVM.a2 = s1
                Else
                    M13.aVM.a2 = (M13.Eingabe.Min_b - 2 * M13.aVM.a2c) / (M13.n90 - 1)

                    If M13.aVM.a2 < s2 Then
                        Return False
                    End If
                End If

                'Randabstand in Balkenlängsrichtung
                If M13.aVM.a2 >= s1 Then
                    M13.aVM.a2 = s1
                    M13.aVM.a2c = (M13.Eingabe.Min_b - (M13.n90 - 1) * M13.aVM.a2) / 2
                    M13.aVM.a1 = 5 * CurSr.d_1 / Math.Sin(M13.QuerschnittsWerte_t0.TQS(0).VM.VM_ParaM03.ALFA_VM_GRAD / 180 * Math.PI)
                Else
                    M13.aVM.a1 = Math.Max(25 * CurSr.d_1 ^ 2 / M13.aVM.a2 / Math.Sin(M13.QuerschnittsWerte_t0.TQS(0).VM.VM_ParaM03.ALFA_VM_GRAD / 180 * Math.PI) / M13.n90, _
                                  5 * CurSr.d_1 / Math.Sin(M13.QuerschnittsWerte_t0.TQS(0).VM.VM_ParaM03.ALFA_VM_GRAD / 180 * Math.PI))
                End If
            End If
            '============================================================================================================================================================
            '  Fall: XYLOfix®
            '============================================================================================================================================================
        ElseIf CurSr.VM_ID = 514 Then
            ' A single rule set applies, whatever the angle or heights.
            s2 = 5 * CurSr.d_1
            M13.aVM.a2c = 5 * CurSr.d_1
            M13.aVM.a1 = 12 * CurSr.d_1 / Math.Sin(M13.QuerschnittsWerte_t0.TQS(0).VM.VM_ParaM03.ALFA_VM_GRAD / 180 * Math.PI)
            M13.aVM.a1t = 15 * CurSr.d_1 / Math.Sin(M13.QuerschnittsWerte_t0.TQS(0).VM.VM_ParaM03.ALFA_VM_GRAD / 180 * Math.PI)
            M13.aVM.a1c = 10 * CurSr.d_1 / Math.Sin(M13.QuerschnittsWerte_t0.TQS(0).VM.VM_ParaM03.ALFA_VM_GRAD / 180 * Math.PI)

            If M13.n90 = 1 Then
                M13.aVM.a2 = s2
            Else
                M13.aVM.a2 = (M13.Eingabe.Min_b - 2 * M13.aVM.a2c) / (M13.n90 - 1)

                If M13.aVM.a2 < s2 Then
                    Return False
                End If
            End If
            '============================================================================================================================================================
            '  Fall: Sonderfall SIHGA-Schraube
            '============================================================================================================================================================
        ElseIf CurSr.VM_ID = 695 Then
            ' The thickness threshold here is 12.5 * d_1.
            If (M13.QuerschnittsWerte_t0.TQS(0).VM.VM_ParaM03.ALFA_VM_GRAD = 90) Or (Math.Min(M13.QuerschnittsWerte_t0.TQS(0).QGeo.h, M13.QuerschnittsWerte_t0.TQS(1).QGeo.h) < (12.5 * CurSr.d_1)) Then
                s2 = 5 * CurSr.d_1
                M13.aVM.a2c = 5 * CurSr.d_1
                M13.aVM.a1 = 12 * CurSr.d_1 / Math.Sin(M13.QuerschnittsWerte_t0.TQS(0).VM.VM_ParaM03.ALFA_VM_GRAD / 180 * Math.PI)
                M13.aVM.a1t = 15 * CurSr.d_1 / Math.Sin(M13.QuerschnittsWerte_t0.TQS(0).VM.VM_ParaM03.ALFA_VM_GRAD / 180 * Math.PI)
                M13.aVM.a1c = 10 * CurSr.d_1 / Math.Sin(M13.QuerschnittsWerte_t0.TQS(0).VM.VM_ParaM03.ALFA_VM_GRAD / 180 * Math.PI)

                If M13.n90 = 1 Then
                    M13.aVM.a2 = s2
                Else
                    M13.aVM.a2 = (M13.Eingabe.Min_b - 2 * M13.aVM.a2c) / (M13.n90 - 1)

                    If M13.aVM.a2 < s2 Then
                        Return False
                    End If
                End If
            Else
                'Abstand zwischen RTSm-Stahleinlagen senkrecht zur Faser
                s1 = 5 * CurSr.d_1
                s2 = 2.5 * CurSr.d_1
                'Randabstände der RTSm-Verbindungsmittel-mit gleichen Stahleinlagen
                M13.aVM.a1t = 10 * CurSr.d_1 / Math.Sin(M13.QuerschnittsWerte_t0.TQS(0).VM.VM_ParaM03.ALFA_VM_GRAD / 180 * Math.PI)
                M13.aVM.a1c = 10 * CurSr.d_1 / Math.Sin(M13.QuerschnittsWerte_t0.TQS(0).VM.VM_ParaM03.ALFA_VM_GRAD / 180 * Math.PI)
                M13.aVM.a2c = 4 * CurSr.d_1

                If M13.n90 = 1 Then
                    M13.aVM.a2 = s1
                Else
                    M13.aVM.a2 = (M13.Eingabe.Min_b - 2 * M13.aVM.a2c) / (M13.n90 - 1)

                    If M13.aVM.a2 < s2 Then
                        Return False
                    End If
                End If

                'Randabstand in Balkenlängsrichtung
                If M13.aVM.a2 >= s1 Then
                    M13.aVM.a2 = s1
                    M13.aVM.a2c = (M13.Eingabe.Min_b - (M13.n90 - 1) * M13.aVM.a2) / 2
                    M13.aVM.a1 = 5 * CurSr.d_1 / Math.Sin(M13.QuerschnittsWerte_t0.TQS(0).VM.VM_ParaM03.ALFA_VM_GRAD / 180 * Math.PI)
                Else
                    M13.aVM.a1 = Math.Max(25 * CurSr.d_1 ^ 2 / M13.aVM.a2 / Math.Sin(M13.QuerschnittsWerte_t0.TQS(0).VM.VM_ParaM03.ALFA_VM_GRAD / 180 * Math.PI) / M13.n90, _
                                  5 * CurSr.d_1 / Math.Sin(M13.QuerschnittsWerte_t0.TQS(0).VM.VM_ParaM03.ALFA_VM_GRAD / 180 * Math.PI))
                End If
            End If
        Else
            ' An unlisted VM_ID has no spacing rules here, so no further row is added for it.
            Return False
        End If

        ' Reached when the spacing rule holds; the check loop keeps adding rows only while this
        ' returns True.
        Return True
    End Function
End Module
