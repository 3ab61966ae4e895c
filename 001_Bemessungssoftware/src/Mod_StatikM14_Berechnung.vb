''' <summary>
''' Checks a timber beam Holz2 that is stiffened by a second member, either timber Holz1 or a steel
''' profile, together with the screws that join them, and derives the screw spacing from the result.
''' Both entry points work on one StatikM14 passed ByRef. They first load material values and the
''' governing internal forces, then run the member check and the screw check. SchnittkraefteM14 must
''' run before SpannungsnachweisM14Okay, because the latter divides the deflection terms in the
''' module field MemVerformungen by EI_ges and splits the stored design forces. The spacing
''' floor(R_90d / q_d_VM), capped at LSys/5, needs q_d_VM from the member check and R_90d from the
''' screw check.
''' </summary>
Module Mod_StatikM14_Berechnung

    ''' <summary>
    ''' Everything one check works on: the input, the results, and the connection parameters Para,
    ''' which the screw step rewrites (setting depth, screw segments and, after the 90° shear
    ''' calculation, the whole block).
    ''' </summary>
    Public Structure StatikM14
        Dim Eingabe As EingabeM14
        Dim Ergebnisse As ErgebnisseM14
        Dim Para As StatikParameterScherVerbindung
        Dim nVM_Grp As Integer
    End Structure

    ''' <summary>
    ''' Input of one check. ALFA_Sr_GRAD drives the case choices (= 90, &lt; 90) and ALFA_Sr_RAD all
    ''' the trigonometry, so both are expected to hold the same screw angle.
    ''' </summary>
    Public Structure EingabeM14
        ''' <summary>
        ''' Span: used for the load cases, to turn shear back into a line load, for the deflection
        ''' limits LSys/300 and LSys/200, and as the spacing cap LSys/5.
        ''' </summary>
        Dim LSys As Single
        ''' <summary>
        ''' Counts the screwed timber members: it scales EI_2 and, on the inclined path without a
        ''' continuous screw, R_90d; the value 1 selects the head-and-tip screw model.
        ''' </summary>
        Dim nBauteile As Integer
        ''' <summary>
        ''' True: the reinforcement is timber Holz1; False: the steel profile Stahl takes its place
        ''' in stiffness, stresses and screw geometry.
        ''' </summary>
        Dim VerstaerkungHolz As Boolean
        Dim ALFA_Sr_GRAD As Single
        Dim ALFA_Sr_RAD As Single
        ''' <summary>
        ''' Multiplies R_90d on the inclined path; a value above 1 sets Druck on all three screw
        ''' segments.
        ''' </summary>
        Dim nVM As Integer
        ''' <summary>
        ''' The member check only handles 0; any other value makes SpannungsnachweisM14Okay return
        ''' False without computing stiffness, stresses or deflections.
        ''' </summary>
        Dim aVerstaerkung As Single
        ''' <summary>
        ''' Selects the head side of the screw: True puts the head in the reinforcement (Holz1 or
        ''' steel), False in the screwed timber Holz2.
        ''' </summary>
        Dim RichtungVH As Boolean
        Dim Nutzung As PrivateParameterNutzungsEinstufung
        ''' <summary>
        ''' Uniform line loads for load cases 1, 2 and 3; q2 is applied only when EinzelLastfall has
        ''' an index above 2.
        ''' </summary>
        Dim g As Single
        Dim q1 As Single
        Dim q2 As Single
    End Structure

    ''' <summary>
    ''' Results of one check; some fields, such as SchraubeDurchgehend and the k_mod pair, are also
    ''' read by later steps.
    ''' </summary>
    Public Structure ErgebnisseM14
        ''' <summary>
        ''' Stiffness shares EI_1/EI_ges and EI_2/EI_ges; they sum to 1 and split moment, shear and
        ''' the governing line load between the members.
        ''' </summary>
        Dim f_1 As Single
        Dim f_2 As Single
        Dim Faktor1_q As Single
        Dim Faktor2_q As Single
        ''' <summary>
        ''' Design line loads 2·|Q|/LSys recovered from each member's governing shear.
        ''' </summary>
        Dim q1_d As Single
        Dim q2_d As Single
        ''' <summary>
        ''' The one of q1_d and q2_d with the larger ratio to its k_mod; q_d_VM is its share f_1,
        ''' the line load from which spacing and F_90d are built.
        ''' </summary>
        Dim q_d_Beam As Single
        Dim q_d_VM As Single
        ''' <summary>
        ''' k_mod of each member for the class of the governing shear; assigned to the screw
        ''' segments in that member and handed to the M03 shear calculation.
        ''' </summary>
        Dim k_mod1_q As Single
        Dim k_mod2_q As Single
        ''' <summary>
        ''' Bending stiffnesses; EI_2 already counts Holz2 nBauteile times.
        ''' </summary>
        Dim EI_1 As Single
        Dim EI_2 As Single
        Dim EI_ges As Single
        Dim M_y1 As Single
        Dim M_y2 As Single
        Dim Q_z1 As Single
        Dim Q_z2 As Single
        Dim SG_1 As StatikParameterSchnittgroessen
        Dim SG_2 As StatikParameterSchnittgroessen
        Dim SIG_1 As StatikParameterStabSpannungen
        Dim SIG_2 As StatikParameterStabSpannungen
        Dim Verformungen As StatikPropertiesVerformungen
        Dim NachweisQuerschnitt1 As StatikDIN1052Abs10_3_3
        Dim NachweisQuerschnitt2 As StatikDIN1052Abs10_3_3
        Dim l_ef1 As Single
        Dim l_ef2 As Single
        ''' <summary>
        ''' Read by the screw step when nBauteile is not 1 and the reinforcement is timber; that
        ''' step clears it when l_s does not fit a continuous screw, and the cleared value stays in
        ''' M14 for later calls.
        ''' </summary>
        Dim SchraubeDurchgehend As Boolean
        ''' <summary>
        ''' Screw spacing floor(R_90d/q_d_VM), capped at LSys/5; the tooltip shows it in cm.
        ''' </summary>
        Dim eVM As Single
        Dim R_kid As Single
        ''' <summary>
        ''' Force per spacing, eVM·q_d_VM; for positive q_d_VM and non-negative R_90d it cannot
        ''' exceed R_90d, because the floor and the cap only lower eVM.
        ''' </summary>
        Dim F_90d As Single
        ''' <summary>
        ''' Capacity that sets the spacing: the M03 shear result at 90°, otherwise nVM·R_axd·sin α,
        ''' times nBauteile where the screw is not continuous.
        ''' </summary>
        Dim R_90d As Single
    End Structure

    ''' <summary>
    ''' Deflection terms of combinations 10 to 14, still multiplied by stiffness: SchnittkraefteM14
    ''' fills them and SpannungsnachweisM14Okay divides them by EI_ges. Being module-wide, they
    ''' belong to the last M14 passed to SchnittkraefteM14.
    ''' </summary>
    Private MemVerformungen As StatikPropertiesVerformungen

    ''' <summary>
    ''' Runs the full chain for one chosen screw and fills eVM and F_90d on every path; the Boolean
    ''' results of the member and screw checks are discarded, so the caller gets numbers even for a
    ''' screw that fails them.
    ''' </summary>
    Public Sub Nachweis_M14_SelectedScrew(ByVal CurSr As PrivateVM_Parameter, ByRef M14 As StatikM14)
        get_MaterialParameterM14(M14)
        SchnittkraefteM14(M14)
        SpannungsnachweisM14Okay(M14, CurSr)
        SchraubenBerechnenM14(M14, CurSr)
        If M14.Eingabe.VerstaerkungHolz Then
            ' Spacing in whole units: e.g. R_90d = 12.6 and q_d_VM = 0.5 give floor(25.2) = 25;
            ' with LSys = 100 the cap 20 applies and F_90d = 20·0.5 = 10. A q_d_VM of 0 with
            ' positive R_90d gives infinity, which the cap also replaces.
            M14.Ergebnisse.eVM = System.Math.Floor(M14.Ergebnisse.R_90d / M14.Ergebnisse.q_d_VM)
            If M14.Ergebnisse.eVM > M14.Eingabe.LSys / 5 Then
                M14.Ergebnisse.eVM = M14.Eingabe.LSys / 5
            End If
            M14.Ergebnisse.F_90d = M14.Ergebnisse.eVM * M14.Ergebnisse.q_d_VM
        Else ' 'Stahl-HolzVerbindung
            M14.Ergebnisse.eVM = System.Math.Floor(M14.Ergebnisse.R_90d / M14.Ergebnisse.q_d_VM)
            If M14.Ergebnisse.eVM > M14.Eingabe.LSys / 5 Then
                M14.Ergebnisse.eVM = M14.Eingabe.LSys / 5
            End If
            M14.Ergebnisse.F_90d = M14.Ergebnisse.eVM * M14.Ergebnisse.q_d_VM
        End If

    End Sub

    ''' <summary>
    ''' Rates every screw in the global SrListe for the current input. Materials and forces are
    ''' computed once, then each screw is checked and its tree node gets image 1 for rejected or 0
    ''' for accepted, with the spacing as its tooltip. M14 ends with whatever the last screws wrote
    ''' into it, not with the results of one chosen screw.
    ''' </summary>
    Public Sub Nachweis_M14_ForAllScrews(ByRef M14 As StatikM14)

        Dim Temp As Boolean
        Dim TempToolTip As String
        Dim CurMsg As Integer
        Dim i As Integer
        ' The depth the form gave: SchraubenBerechnenM14 writes a computed depth into Setztiefe for VM_ID 472,
        ' so each screw starts again from it.
        Dim Setztiefe As Single = M14.Para.VM.Setztiefe

        get_MaterialParameterM14(M14)
        SchnittkraefteM14(M14)
        ' LBound to UBound covers every entry of SrListe.
        For i = LBound(SrListe) To UBound(SrListe)
            M14.Para.VM.Setztiefe = Setztiefe
            ' Temp False rejects a screw before any calculation: group 5, a non-zero depth from
            ' the form, and a head other than "Zylinderkopf".
            If SrListe(i).VM_Grp = 5 And Setztiefe <> 0 And SrListe(i).Kopfform <> "Zylinderkopf" Then
                Temp = False
            Else
                Temp = True
            End If


            ' VB's Or does not short-circuit, so SpannungsnachweisM14Okay runs and writes its
            ' results into M14 for every screw, even when Temp is already False. Inclined screws
            ' with bKopf = 0 and "Zylinderkopf" screws on a steel connection are also rejected.
            ' SchraubenBerechnenM14 in the ElseIf runs only when none of these applies.
            If Temp = False Or SpannungsnachweisM14Okay(M14, SrListe(i)) = False Or _
            (M14.Eingabe.ALFA_Sr_GRAD <> 90 And SrListe(i).bKopf = 0) Or _
            (M14.Eingabe.VerstaerkungHolz = False And SrListe(i).Kopfform = "Zylinderkopf") Then
                CurMsg = 1
                TempToolTip = ""
            ElseIf SchraubenBerechnenM14(M14, SrListe(i)) = True Then
                If M14.Eingabe.VerstaerkungHolz Then
                    ' Same spacing rule as in Nachweis_M14_SelectedScrew.
                    M14.Ergebnisse.eVM = System.Math.Floor(M14.Ergebnisse.R_90d / M14.Ergebnisse.q_d_VM)
                    If M14.Ergebnisse.eVM > M14.Eingabe.LSys / 5 Then
                        M14.Ergebnisse.eVM = M14.Eingabe.LSys / 5
                    End If
                    M14.Ergebnisse.F_90d = M14.Ergebnisse.eVM * M14.Ergebnisse.q_d_VM
                Else ' 'Stahl-HolzVerbindung
                    M14.Ergebnisse.eVM = System.Math.Floor(M14.Ergebnisse.R_90d / M14.Ergebnisse.q_d_VM)
                    If M14.Ergebnisse.eVM > M14.Eingabe.LSys / 5 Then
                        M14.Ergebnisse.eVM = M14.Eingabe.LSys / 5
                    End If
                    M14.Ergebnisse.F_90d = M14.Ergebnisse.eVM * M14.Ergebnisse.q_d_VM
                End If


                ' A spacing below 5·d_1 counts as rejected; e.g. d_1 = 0.8 needs eVM of at least
                ' 4. d_1 is read from M14.Para.VM.MainParas.
                If M14.Ergebnisse.eVM < 5 * M14.Para.VM.MainParas.d_1 Then
                    CurMsg = 1
                    TempToolTip = ""
                Else
                    CurMsg = 0
                    ' One decimal with the current culture's separator, so a spacing of 20 is
                    ' shown as 20.0 or 20,0 followed by cm.
                    TempToolTip = "Schraubenabstand = " & M14.Ergebnisse.eVM.ToString("0.0") & "cm"
                End If
            Else
                CurMsg = 1
                TempToolTip = ""
            End If

            ' Image 1 marks rejected screws, 0 accepted ones; a rejection empties the tooltip so
            ' no spacing from an earlier run remains.
            SrListe(i).VM_Node.ImageIndex = CurMsg
            SrListe(i).VM_Node.SelectedImageIndex = CurMsg
            SrListe(i).ToolTipText = TempToolTip
        Next

    End Sub

    ''' <summary>
    ''' Loads characteristic strength values from the strength class index and the thickness t: for
    ''' Holz1 only when it is timber, for Holz2 on every call. These charWerte supply E_0mean and
    ''' ROH to the later steps.
    ''' </summary>
    Private Sub get_MaterialParameterM14(ByRef M14 As StatikM14)

        If M14.Eingabe.VerstaerkungHolz Then
            M14.Para.Holz1.MatProp.charWerte = get_charFestigkeiten(M14.Para.Holz1.MatProp.FKL.Index, M14.Para.Holz1.t)
        End If
        M14.Para.Holz2.MatProp.charWerte = get_charFestigkeiten(M14.Para.Holz2.MatProp.FKL.Index, M14.Para.Holz2.t)

    End Sub

    ''' <summary>
    ''' Builds load cases, combinations and the governing design moment and shear for both members,
    ''' each with its own kMod set. It then gets the stiffness-scaled deflections with kMod = 1, and
    ''' finally the design line loads and the k_mod pair for the screws. Writes the global
    ''' k_def_mean and the module field MemVerformungen.
    ''' </summary>
    Private Sub SchnittkraefteM14(ByRef M14 As StatikM14)

        Dim i As Integer
        Dim MaxSG As StatikPropertiesBemessungsschnittgroessen
        ' Indices 1 to 5 are filled, one per class index i passed to get_kMod; index 0 stays 0.
        Dim kMod(5) As Single

        'Einwirkungen
        SchnittgroessenEinfeldbalkenAusGleichstreckenlast(M14.Eingabe.g, M14.Eingabe.LSys, EinzelLastfall(1).SG)
        ' Load cases 1 and 2 get g and q1 on every call; case 3 with q2 exists only when
        ' EinzelLastfall reaches index 3.
        SchnittgroessenEinfeldbalkenAusGleichstreckenlast(M14.Eingabe.q1, M14.Eingabe.LSys, EinzelLastfall(2).SG)
        If UBound(EinzelLastfall) > 2 Then
            SchnittgroessenEinfeldbalkenAusGleichstreckenlast(M14.Eingabe.q2, M14.Eingabe.LSys, EinzelLastfall(3).SG)
        End If

        'Kriechfaktor
        k_def_mean = get_kdef(M14.Para.Holz2.MatProp.Material.IndexTabM2, M14.Eingabe.Nutzung.NKL)
        If M14.Eingabe.VerstaerkungHolz Then
            ' With timber reinforcement k_def_mean becomes the geometric mean of both members'
            ' values, e.g. 0.6 and 0.8 give √0.48 ≈ 0.69.
            k_def_mean = System.Math.Sqrt(k_def_mean * get_kdef(M14.Para.Holz1.MatProp.Material.IndexTabM2, M14.Eingabe.Nutzung.NKL))
        End If

        'Schnittkraefte ermitteln 
        get_LastfallKombinationen()
        ' With steel, the reinforcement takes kMod = 1; the beam Holz2 below always takes its own.
        For i = 1 To 5
            If M14.Eingabe.VerstaerkungHolz Then
                kMod(i) = get_kMod(M14.Para.Holz1.MatProp.Material.Index, M14.Eingabe.Nutzung.NKL, i)
            Else
                kMod(i) = 1
            End If
        Next
        ' Extreme moment over all combinations for member 1 with its kMod set; the k_mod, class
        ' and combination that produced it are kept in SG_1.
        MaxSG = get_ExtremalSchnittgroessen(0, "M"c, 1, 5, 0, UBound(LastfallKombination) _
        , 1, 1, 0, AnzIntervalle, kMod)
        M14.Ergebnisse.M_y1 = MaxSG.SG.M_Stab

        M14.Ergebnisse.SG_1.k_mod_M = MaxSG.k_mod
        M14.Ergebnisse.SG_1.KLED_M = MaxSG.KLED
        M14.Ergebnisse.SG_1.Kombi_M = MaxSG.Kombination

        ' Same search for shear; SG_1.k_mod_Q and SG_1.KLED_Q later decide the governing member
        ' and the screw k_mod values.
        MaxSG = get_ExtremalSchnittgroessen(0, "Q"c, 1, 5, 0, UBound(LastfallKombination) _
        , 1, 1, 0, AnzIntervalle, kMod)
        M14.Ergebnisse.Q_z1 = MaxSG.SG.Q_Stab

        M14.Ergebnisse.SG_1.k_mod_Q = MaxSG.k_mod
        M14.Ergebnisse.SG_1.KLED_Q = MaxSG.KLED
        M14.Ergebnisse.SG_1.Kombi_V = MaxSG.Kombination

        ' Member 2 repeats both searches with Holz2's kMod set, so M_y2 and Q_z2 may come from
        ' other combinations than M_y1 and Q_z1.
        For i = 1 To 5
            kMod(i) = get_kMod(M14.Para.Holz2.MatProp.Material.Index, M14.Eingabe.Nutzung.NKL, i)
        Next
        MaxSG = get_ExtremalSchnittgroessen(0, "M"c, 1, 5, 0, UBound(LastfallKombination) _
        , 1, 1, 0, AnzIntervalle, kMod)
        M14.Ergebnisse.M_y2 = MaxSG.SG.M_Stab

        M14.Ergebnisse.SG_2.k_mod_M = MaxSG.k_mod
        M14.Ergebnisse.SG_2.KLED_M = MaxSG.KLED
        M14.Ergebnisse.SG_2.Kombi_M = MaxSG.Kombination

        MaxSG = get_ExtremalSchnittgroessen(0, "Q"c, 1, 5, 0, UBound(LastfallKombination) _
        , 1, 1, 0, AnzIntervalle, kMod)
        M14.Ergebnisse.Q_z2 = MaxSG.SG.Q_Stab

        M14.Ergebnisse.SG_2.k_mod_Q = MaxSG.k_mod
        M14.Ergebnisse.SG_2.KLED_Q = MaxSG.KLED
        M14.Ergebnisse.SG_2.Kombi_V = MaxSG.Kombination

        'f charakt mit kMod=1
        For i = 1 To 5
            kMod(i) = 1
        Next

        ' These f values become deflections only when SpannungsnachweisM14Okay divides them by
        ' EI_ges; each keeps the combination that produced it.
        MaxSG = get_ExtremalSchnittgroessen(0, "f"c, 10, 10, 0, UBound(LastfallKombination) _
        , 1, 1, 0, AnzIntervalle, kMod)
        '--Verformungsnachweis---------------
        MemVerformungen.w_charakt_1 = MaxSG.SG.f_Stab
        MemVerformungen.LF_Kombi_10 = MaxSG.Kombination
        '-------------------------------

        MaxSG = get_ExtremalSchnittgroessen(0, "f"c, 11, 11, 0, UBound(LastfallKombination) _
        , 1, 1, 0, AnzIntervalle, kMod)
        '--Verformungsnachweis---------------
        MemVerformungen.w_charakt_2 = MaxSG.SG.f_Stab
        MemVerformungen.LF_Kombi_11 = MaxSG.Kombination
        '-------------------------------

        MaxSG = get_ExtremalSchnittgroessen(0, "f"c, 12, 12, 0, UBound(LastfallKombination) _
        , 1, 1, 0, AnzIntervalle, kMod)
        '--Verformungsnachweis---------------
        MemVerformungen.w_quasi_staendig = MaxSG.SG.f_Stab
        MemVerformungen.LF_Kombi_12 = MaxSG.Kombination
        '-------------------------------

        With MemVerformungen
            .w_schwingen = get_ExtremalSchnittgroessen(0, "f"c, 13, 13, 0, UBound(LastfallKombination) _
            , 1, 1, 0, AnzIntervalle, kMod).SG.f_Stab
        End With
        MaxSG = get_ExtremalSchnittgroessen(0, "f"c, 13, 13, 0, UBound(LastfallKombination) _
        , 1, 1, 0, AnzIntervalle, kMod)
        '--Verformungsnachweis---------------
        MemVerformungen.w_schwingen = MaxSG.SG.f_Stab
        MemVerformungen.LF_Kombi_13 = MaxSG.Kombination
        '-------------------------------

        MaxSG = get_ExtremalSchnittgroessen(0, "f"c, 14, 14, 0, UBound(LastfallKombination) _
        , 1, 1, 0, AnzIntervalle, kMod)
        '--Verformungsnachweis---------------
        MemVerformungen.w_stahlbau = MaxSG.SG.f_Stab
        MemVerformungen.LF_Kombi_14 = MaxSG.Kombination
        '-------------------------------

        'Hier noch die Festhaltekräfte darstellen
        M14.Ergebnisse.q1_d = System.Math.Abs(2 * M14.Ergebnisse.Q_z1 / M14.Eingabe.LSys)
        M14.Ergebnisse.q2_d = System.Math.Abs(2 * M14.Ergebnisse.Q_z2 / M14.Eingabe.LSys)
        ' The member whose line load is larger relative to its k_mod governs; e.g. 5/0.9 ≈ 5.6
        ' against 5.2/0.8 = 6.5 picks member 2, so q_d_Beam = 5.2 and both k_mod values come from
        ' SG_2.KLED_Q. A tie picks member 1.
        If M14.Ergebnisse.q1_d / M14.Ergebnisse.SG_1.k_mod_Q >= M14.Ergebnisse.q2_d / M14.Ergebnisse.SG_2.k_mod_Q Then
            M14.Ergebnisse.q_d_Beam = M14.Ergebnisse.q1_d
            ' Both members' k_mod are taken for the same governing class, so the screw segments in
            ' either member use one class.
            M14.Ergebnisse.k_mod1_q = get_kMod(M14.Para.Holz1.MatProp.Material.Index, M14.Eingabe.Nutzung.NKL, M14.Ergebnisse.SG_1.KLED_Q)
            M14.Ergebnisse.k_mod2_q = get_kMod(M14.Para.Holz2.MatProp.Material.Index, M14.Eingabe.Nutzung.NKL, M14.Ergebnisse.SG_1.KLED_Q)
        Else
            M14.Ergebnisse.q_d_Beam = M14.Ergebnisse.q2_d
            M14.Ergebnisse.k_mod1_q = get_kMod(M14.Para.Holz1.MatProp.Material.Index, M14.Eingabe.Nutzung.NKL, M14.Ergebnisse.SG_2.KLED_Q)
            M14.Ergebnisse.k_mod2_q = get_kMod(M14.Para.Holz2.MatProp.Material.Index, M14.Eingabe.Nutzung.NKL, M14.Ergebnisse.SG_2.KLED_Q)
        End If

    End Sub

    ''' <summary>
    ''' Splits the design forces by bending stiffness, checks both members' stresses and the
    ''' deflections, and returns True only when the rounded utilisation is at most 1 and every
    ''' checked deflection limit holds. It writes cross sections, EI values, shares, member forces,
    ''' q_d_VM and the deflection results into M14. CurVM supplies the screw length l_s for the net
    ''' sections.
    ''' </summary>
    Private Function SpannungsnachweisM14Okay(ByRef M14 As StatikM14, ByVal CurVM As PrivateVM_Parameter) As Boolean

        Dim Okay As Single
        Dim AuflagerRand As Single
        Dim i_rand1, i_rand2 As Single
        Dim lEnde_Holz2 As Single

        ' The screw length is split at the joint along its axis: the reinforcement takes t/sin α
        ' and Holz2 the rest, or Holz2 takes t/sin α when the head is in Holz2. E.g. α = 90°,
        ' reinforcement t = 8, l_s = 20 give i_rand2 = 8 and lEnde_Holz2 = 12.
        If M14.Eingabe.RichtungVH Then
            'i_rand ist Überstand auf Seite Verstärkungsholz, lEnde_Holz ist Abstand des Auflagerrandes auf Hauptholz
            If M14.Eingabe.VerstaerkungHolz Then
                i_rand2 = M14.Para.Holz1.t / System.Math.Sin(M14.Eingabe.ALFA_Sr_RAD)
            Else
                i_rand2 = M14.Para.Stahl.t / System.Math.Sin(M14.Eingabe.ALFA_Sr_RAD)
            End If
            lEnde_Holz2 = CurVM.l_s - i_rand2
        Else
            lEnde_Holz2 = M14.Para.Holz2.t / System.Math.Sin(M14.Eingabe.ALFA_Sr_RAD)
            i_rand2 = CurVM.l_s - lEnde_Holz2
        End If

        ' Half of each part is projected with cos α and sin α and passed to the net section
        ' routine; at α = 90° the cos terms are nearly 0, so the example gives i_rand1 = 4 and
        ' i_rand = 6.
        AuflagerRand = 0.5 * i_rand2 * System.Math.Cos(M14.Eingabe.ALFA_Sr_RAD)
        i_rand1 = 0.5 * i_rand2 * System.Math.Sin(M14.Eingabe.ALFA_Sr_RAD)
        Dim AuflagerRand2, i_rand As Single
        AuflagerRand2 = 0.5 * lEnde_Holz2 * System.Math.Cos(M14.Eingabe.ALFA_Sr_RAD)
        i_rand = 0.5 * lEnde_Holz2 * System.Math.Sin(M14.Eingabe.ALFA_Sr_RAD)

        'Biegenachweis
        If M14.Eingabe.aVerstaerkung = 0 Then
            If M14.Eingabe.VerstaerkungHolz Then
                ' b and h are reset from the member's t and h on each call, before the gross
                ' values and the screw-dependent net values are derived.
                M14.Para.Holz1.Querschnittswerte.b = M14.Para.Holz1.t
                M14.Para.Holz1.Querschnittswerte.h = M14.Para.Holz1.h
                get_StandardQuerschnittsParameter(M14.Para.Holz1.Querschnittswerte)
                get_NettoQuerschnittsParameter(M14.Para.Holz1.Querschnittswerte, CurVM, M14.Eingabe.ALFA_Sr_GRAD, AuflagerRand, i_rand1, i_rand2)
                M14.Ergebnisse.EI_1 = M14.Para.Holz1.Querschnittswerte.Iy * M14.Para.Holz1.MatProp.charWerte.E_0mean
            Else ' 'Stahl-HolzVerbindung
                M14.Ergebnisse.EI_1 = M14.Para.Stahl.Querschnittswerte.Iy * 21000
            End If

            'Schraubenholz
            M14.Para.Holz2.Querschnittswerte.b = M14.Para.Holz2.t
            M14.Para.Holz2.Querschnittswerte.h = M14.Para.Holz2.h
            get_StandardQuerschnittsParameter(M14.Para.Holz2.Querschnittswerte)
            get_NettoQuerschnittsParameter(M14.Para.Holz2.Querschnittswerte, CurVM, M14.Eingabe.ALFA_Sr_GRAD, AuflagerRand2, i_rand, lEnde_Holz2)
            ' EI_2 counts Holz2 nBauteile times.
            M14.Ergebnisse.EI_2 = M14.Eingabe.nBauteile * M14.Para.Holz2.Querschnittswerte.Iy * M14.Para.Holz2.MatProp.charWerte.E_0mean

            M14.Ergebnisse.EI_ges = M14.Ergebnisse.EI_1 + M14.Ergebnisse.EI_2
            ' Stiffness shares, e.g. EI_1 = 1000 and EI_2 = 3000 give f_1 = 0.25 and f_2 = 0.75;
            ' each member then carries its share of its own governing moment and shear.
            M14.Ergebnisse.f_1 = M14.Ergebnisse.EI_1 / M14.Ergebnisse.EI_ges
            M14.Ergebnisse.f_2 = M14.Ergebnisse.EI_2 / M14.Ergebnisse.EI_ges

            M14.Ergebnisse.SG_1.My = M14.Ergebnisse.f_1 * M14.Ergebnisse.M_y1
            M14.Ergebnisse.SG_1.Qz = M14.Ergebnisse.f_1 * M14.Ergebnisse.Q_z1
            M14.Ergebnisse.SG_2.My = M14.Ergebnisse.f_2 * M14.Ergebnisse.M_y2
            M14.Ergebnisse.SG_2.Qz = M14.Ergebnisse.f_2 * M14.Ergebnisse.Q_z2

            ' The reinforcement's share of the governing line load is what the spacing is derived
            ' from; with q_d_Beam = 5.2 and f_1 = 0.25, q_d_VM = 1.3.
            M14.Ergebnisse.q_d_VM = M14.Ergebnisse.f_1 * M14.Ergebnisse.q_d_Beam

            If M14.Eingabe.VerstaerkungHolz Then
                ' Utilisation of the worse member, floored to two decimals: 1.004 becomes 1.00 and
                ' passes, 1.012 becomes 1.01 and fails the Okay > 1 test at the end.
                Okay = System.Math.Floor(100 * System.Math.Max(StatikNachweis_DIN1052_BiegeKnicken(M14.Ergebnisse.SG_1, M14.Para.Holz1.Querschnittswerte, M14.Para.Holz1.MatProp.charWerte, 1.3F, M14.Ergebnisse.SIG_1, M14.Ergebnisse.NachweisQuerschnitt1), _
                                     StatikNachweis_DIN1052_BiegeKnicken(M14.Ergebnisse.SG_2, M14.Para.Holz2.Querschnittswerte, M14.Para.Holz2.MatProp.charWerte, 1.3F, M14.Ergebnisse.SIG_2, M14.Ergebnisse.NachweisQuerschnitt2))) / 100
            Else
                'Nachweis Spannung Stahlprofil (der Schaft 1)
                M14.Ergebnisse.SIG_1.SigBy = M14.Ergebnisse.SG_1.My / M14.Para.Stahl.Querschnittswerte.minWy_n
                ' Shear stress from τ = Q·S/(I·t) with the net moment of inertia; bending is
                ' compared with f_yk/1.1 and shear with f_yk/(√3·1.1).
                M14.Ergebnisse.SIG_1.TauZ = M14.Ergebnisse.SG_1.Qz * M14.Para.Stahl.Querschnittswerte.Sy / (M14.Para.Stahl.t * M14.Para.Stahl.Querschnittswerte.Iy_n)
                M14.Ergebnisse.NachweisQuerschnitt1.nueMy = M14.Ergebnisse.SIG_1.SigBy / (M14.Para.Stahl.f_yk / 1.1)
                M14.Ergebnisse.NachweisQuerschnitt1.nueVz = M14.Ergebnisse.SIG_1.TauZ / (M14.Para.Stahl.f_yk / (System.Math.Sqrt(3) * 1.1))
                ' For steel the utilisation is the largest of steel bending, steel shear and the
                ' timber check of Holz2, floored as above.
                Okay = System.Math.Floor(100 * System.Math.Max(System.Math.Max(M14.Ergebnisse.NachweisQuerschnitt1.nueMy, M14.Ergebnisse.NachweisQuerschnitt1.nueVz), _
                                     StatikNachweis_DIN1052_BiegeKnicken(M14.Ergebnisse.SG_2, M14.Para.Holz2.Querschnittswerte, M14.Para.Holz2.MatProp.charWerte, 1.3F, M14.Ergebnisse.SIG_2, M14.Ergebnisse.NachweisQuerschnitt2))) / 100
            End If


            'Verformungsnachweis
            SpannungsnachweisM14Okay = True

            ' Dividing by EI_ges turns the stored terms into deflections of the composite beam;
            ' e.g. LSys = 600 allows 2 here and 3 for the next two limits.
            M14.Ergebnisse.Verformungen.w_charakt_1 = MemVerformungen.w_charakt_1 / M14.Ergebnisse.EI_ges
            If M14.Ergebnisse.Verformungen.w_charakt_1 > M14.Eingabe.LSys / 300 Then
                SpannungsnachweisM14Okay = False
            Else
                M14.Ergebnisse.Verformungen.LF_Kombi_10 = MemVerformungen.LF_Kombi_10
            End If

            M14.Ergebnisse.Verformungen.w_charakt_2 = MemVerformungen.w_charakt_2 / M14.Ergebnisse.EI_ges
            If M14.Ergebnisse.Verformungen.w_charakt_2 > M14.Eingabe.LSys / 200 Then
                SpannungsnachweisM14Okay = False
            Else
                M14.Ergebnisse.Verformungen.LF_Kombi_11 = MemVerformungen.LF_Kombi_11
            End If

            M14.Ergebnisse.Verformungen.w_quasi_staendig = MemVerformungen.w_quasi_staendig / M14.Ergebnisse.EI_ges
            If M14.Ergebnisse.Verformungen.w_quasi_staendig > M14.Eingabe.LSys / 200 Then
                SpannungsnachweisM14Okay = False
            Else
                M14.Ergebnisse.Verformungen.LF_Kombi_12 = MemVerformungen.LF_Kombi_12
            End If

            ' The vibration deflection is stored but has no limit here.
            M14.Ergebnisse.Verformungen.w_schwingen = MemVerformungen.w_schwingen / M14.Ergebnisse.EI_ges

            If M14.Eingabe.VerstaerkungHolz = False Then 'jetzt noch die Durchbiegung infolge Aussteifung
                ' Only the steel connection checks w_stahlbau, against LSys/300.
                M14.Ergebnisse.Verformungen.w_stahlbau = MemVerformungen.w_stahlbau / M14.Ergebnisse.EI_ges
                If M14.Ergebnisse.Verformungen.w_stahlbau > M14.Eingabe.LSys / 300 Then
                    SpannungsnachweisM14Okay = False
                Else
                    M14.Ergebnisse.Verformungen.LF_Kombi_14 = MemVerformungen.LF_Kombi_14
                End If
            End If
        End If

        ' When the bending block was skipped, Okay is still 0 and only the False flag decides.
        If Okay > 1 Or SpannungsnachweisM14Okay = False Then
            SpannungsnachweisM14Okay = False
        Else
            SpannungsnachweisM14Okay = True
        End If

    End Function

    ''' <summary>
    ''' Checks whether screw CurVM fits the members and computes its capacity R_90d. It applies
    ''' type-specific minimum distances and member heights, then splits the screw into head, shaft
    ''' and tip segments with lengths, densities and k_mod in M14.Para.VM, and requires l_s between
    ''' a minimum d1 and a maximum i_rand2. At 90° the capacity comes from the M03 shear
    ''' calculation, otherwise from the axial capacity. The first rule that fails returns False.
    ''' </summary>
    Private Function SchraubenBerechnenM14(ByRef M14 As StatikM14, ByVal CurVM As PrivateVM_Parameter) As Boolean

        Dim beta As Single
        Dim i_rand2 As Single
        Dim i_rand1 As Single
        Dim d1 As Single

        'SchnittkraftFall: Schraube quer zur Faser
        'Holzdicke und Scherkraft
        beta = CSng(System.Math.PI / 2) - M14.Eingabe.ALFA_Sr_RAD
        ' The group comes from M14.Para.VM.VM_Grp, not from CurVM. Groups 1 to 3 and all others
        ' leave d1 and i_rand2 at 0, so the length test after this Select rejects any screw with
        ' positive l_s.
        Select Case M14.Para.VM.VM_Grp
            Case 1, 2, 3 'Nägel

            Case 4, 5, 6 'Schrauben
                ' Each VM_ID sets a minimum distance i_rand1 from its diameter table and raises it
                ' for inclined screws. Holz1.t must reach it, and Holz2.t as well when the
                ' reinforcement is timber; a diameter missing from a table leaves 0, so only the
                ' raise applies.
                Select Case CurVM.VM_ID
                    Case Is = 472 'Arden Systemschraube®
                        ' For VM_ID 472 an inclined screw needs at least 6·d_1, and any screw at
                        ' least l_s/2·sin α; e.g. l_s = 16 at 90° gives 8.
                        If CurVM.d_1 = 6.5F Then
                            i_rand1 = 3
                        ElseIf CurVM.d_1 = 8.2F Then
                            i_rand1 = 4
                        End If
                        If M14.Eingabe.ALFA_Sr_GRAD < 90 Then
                            i_rand1 = System.Math.Max(i_rand1, 6 * CurVM.d_1)
                        End If
                        If i_rand1 < CurVM.l_s / 2 * System.Math.Sin(M14.Eingabe.ALFA_Sr_RAD) Then i_rand1 = CurVM.l_s / 2 * System.Math.Sin(M14.Eingabe.ALFA_Sr_RAD)

                        If (M14.Para.Holz1.t < i_rand1) Or (M14.Eingabe.VerstaerkungHolz And M14.Para.Holz2.t < i_rand1) Then
                            SchraubenBerechnenM14 = False
                            Exit Function
                        Else
                            If M14.Eingabe.ALFA_Sr_GRAD = 90 Then
                                ' Heights: at 90° both members need 20·d_1; inclined screws need
                                ' 12·d_1 and also l_s·cos α, the screw's projection onto the
                                ' height.
                                If M14.Para.Holz1.h < 20 * CurVM.d_1 Or M14.Para.Holz2.h < 20 * CurVM.d_1 Then
                                    SchraubenBerechnenM14 = False
                                    Exit Function
                                End If
                            Else
                                If M14.Para.Holz1.h < 12 * CurVM.d_1 Or M14.Para.Holz2.h < 12 * CurVM.d_1 Then
                                    SchraubenBerechnenM14 = False
                                    Exit Function
                                ElseIf M14.Para.Holz1.h < CurVM.l_s * System.Math.Cos(M14.Eingabe.ALFA_Sr_RAD) Or M14.Para.Holz2.h < CurVM.l_s * System.Math.Cos(M14.Eingabe.ALFA_Sr_RAD) Then
                                    SchraubenBerechnenM14 = False
                                    Exit Function
                                End If
                            End If
                            ' The setting depth leaves half the screw in the head member: at 90°
                            ' Setztiefe = t − l_s/2, e.g. t = 10 and l_s = 16 give 2. Inclined,
                            ' the head member's path is the shorter of t/sin α and half the height
                            ' over cos α. For Holz1 the checks above make both candidates at least
                            ' l_s/2, so its depth is not negative. Nachweis_M14_ForAllScrews
                            ' resets this value for each screw.
                            If M14.Eingabe.RichtungVH Then
                                If M14.Eingabe.ALFA_Sr_GRAD = 90 Then
                                    M14.Para.VM.Setztiefe = M14.Para.Holz1.t - CurVM.l_s / 2
                                Else
                                    M14.Para.VM.Setztiefe = System.Math.Min(M14.Para.Holz1.t / System.Math.Sin(M14.Eingabe.ALFA_Sr_RAD), 0.5 * M14.Para.Holz1.h / System.Math.Cos(M14.Eingabe.ALFA_Sr_RAD)) - CurVM.l_s / 2
                                End If
                            Else
                                If M14.Eingabe.ALFA_Sr_GRAD = 90 Then
                                    M14.Para.VM.Setztiefe = M14.Para.Holz2.t - CurVM.l_s / 2
                                Else
                                    M14.Para.VM.Setztiefe = System.Math.Min(M14.Para.Holz2.t / System.Math.Sin(M14.Eingabe.ALFA_Sr_RAD), 0.5 * M14.Para.Holz2.h / System.Math.Cos(M14.Eingabe.ALFA_Sr_RAD)) - CurVM.l_s / 2
                                End If
                            End If
                        End If
                    ' For VM_ID 514 the table value is raised to 8·d_1 for inclined and 4·d_1 for
                    ' 90° screws; e.g. d_1 = 1.2 keeps 8 at 90° and gives 9.6 when inclined.
                    Case Is = 514 'Hilti HUS
                        Select Case CurVM.d_1
                            Case Is = 0.6F
                                i_rand1 = 2.4
                            Case Is = 0.7F
                                i_rand1 = 3
                            Case Is = 0.8F
                                i_rand1 = 3
                            Case Is = 1
                                i_rand1 = 4
                            Case Is = 1.2F
                                i_rand1 = 8
                        End Select

                        If M14.Eingabe.ALFA_Sr_GRAD < 90 Then
                            i_rand1 = System.Math.Max(i_rand1, 8 * CurVM.d_1)
                        Else
                            i_rand1 = System.Math.Max(i_rand1, 4 * CurVM.d_1)
                        End If

                        If (M14.Para.Holz1.t < i_rand1) Or (M14.Eingabe.VerstaerkungHolz And M14.Para.Holz2.t < i_rand1) Then
                            SchraubenBerechnenM14 = False
                            Exit Function
                        Else
                            Dim rhomax As Single
                            rhomax = System.Math.Max(M14.Para.Holz1.MatProp.charWerte.ROH, M14.Para.Holz2.MatProp.charWerte.ROH)
                            ' The required height follows the denser member: up to ROH 420 both
                            ' members need 20·d_1, above it 24·d_1; e.g. d_1 = 0.8 needs 16 or
                            ' 19.2.
                            If rhomax <= 420 Then
                                If M14.Para.Holz1.h < 20 * CurVM.d_1 Or M14.Para.Holz2.h < 20 * CurVM.d_1 Then
                                    SchraubenBerechnenM14 = False
                                    Exit Function
                                End If
                            Else
                                If M14.Para.Holz1.h < 24 * CurVM.d_1 Or M14.Para.Holz2.h < 24 * CurVM.d_1 Then
                                    SchraubenBerechnenM14 = False
                                    Exit Function
                                End If
                            End If
                        End If
                    ' Only VM_ID 472 computes the setting depth; 514, 614 and 695 use
                    ' M14.Para.VM.Setztiefe as given. VM_ID 614 raises only inclined screws, to
                    ' 8·d_1, and needs heights of 14·d_1 at 90° and 12·d_1 inclined, whatever nVM
                    ' is.
                    Case Is = 614 'Hilti HBS
                        Select Case CurVM.d_1
                            Case Is = 0.6F
                                i_rand1 = 2.4
                            Case Is = 0.8F
                                i_rand1 = 3
                            Case Is = 1
                                i_rand1 = 4
                        End Select

                        If M14.Eingabe.ALFA_Sr_GRAD < 90 Then
                            i_rand1 = System.Math.Max(i_rand1, 8 * CurVM.d_1)
                        End If

                        If (M14.Para.Holz1.t < i_rand1) Or (M14.Eingabe.VerstaerkungHolz And M14.Para.Holz2.t < i_rand1) Then
                            SchraubenBerechnenM14 = False
                            Exit Function
                        Else
                            If M14.Eingabe.ALFA_Sr_GRAD = 90 Then
                                If (M14.Para.Holz1.h < 14 * CurVM.d_1 Or M14.Para.Holz2.h < 14 * CurVM.d_1) Then
                                    SchraubenBerechnenM14 = False
                                    Exit Function
                                End If
                            Else
                                If M14.Eingabe.nVM = 1 Then
                                    If (M14.Para.Holz1.h < 12 * CurVM.d_1 Or M14.Para.Holz2.h < 12 * CurVM.d_1) Then
                                        SchraubenBerechnenM14 = False
                                        Exit Function
                                    End If
                                Else
                                    If M14.Para.Holz1.h < 12 * CurVM.d_1 Or M14.Para.Holz2.h < 12 * CurVM.d_1 Then
                                        SchraubenBerechnenM14 = False
                                        Exit Function
                                    End If
                                End If
                            End If
                        End If
                    ' VM_ID 695 applies the same raise and needs heights of 20·d_1 at 90° and
                    ' 16·d_1 inclined.
                    Case Is = 695 'Simpson Strong-Tie Titen HD und TAN
                        Select Case CurVM.d_1
                            Case Is = 0.8F
                                i_rand1 = 3
                            Case Is = 1
                                i_rand1 = 4
                        End Select
                        If M14.Eingabe.ALFA_Sr_GRAD < 90 Then
                            i_rand1 = System.Math.Max(i_rand1, 8 * CurVM.d_1)
                        End If

                        If M14.Para.Holz1.t < i_rand1 Or (M14.Eingabe.VerstaerkungHolz And M14.Para.Holz2.t < i_rand1) Then
                            SchraubenBerechnenM14 = False
                            Exit Function
                        Else
                            If M14.Eingabe.ALFA_Sr_GRAD = 90 Then
                                If M14.Para.Holz1.h < 20 * CurVM.d_1 Or M14.Para.Holz2.h < 20 * CurVM.d_1 Then
                                    SchraubenBerechnenM14 = False
                                    Exit Function
                                End If
                            Else
                                If M14.Eingabe.nVM = 1 Then
                                    If M14.Para.Holz1.h < 16 * CurVM.d_1 Or M14.Para.Holz2.h < 16 * CurVM.d_1 Then
                                        SchraubenBerechnenM14 = False
                                        Exit Function
                                    End If
                                Else
                                    If M14.Para.Holz1.h < 16 * CurVM.d_1 Or M14.Para.Holz2.h < 16 * CurVM.d_1 Then
                                        SchraubenBerechnenM14 = False
                                        Exit Function
                                    End If
                                End If
                            End If
                        End If
                End Select
                ' The shaft segment is cleared because only head and tip are set below; lengths
                ' and minimums use the setting depth as it stands after the checks above.
                If M14.Eingabe.nBauteile = 1 Then
                    'Spezialfall, wo die Verbindung nur aus einem Bauteil besteht -> VM in zwei Teile aufteilen
                    M14.Para.VM.VMSchaft.s = 0
                    M14.Para.VM.VMSchaft.ROH_Mat = 0
                    M14.Para.VM.VMSchaft.k_mod = 0

                    If M14.Eingabe.RichtungVH Then
                        If M14.Eingabe.VerstaerkungHolz Then
                            Select Case CurVM.VM_ID
                                Case Is = 472
                                    If M14.Eingabe.ALFA_Sr_GRAD = 90 Then
                                        ' d1 is the shortest usable screw: the head-side length,
                                        ' at least 4·d_1, plus a minimum tip length; e.g. d_1 =
                                        ' 0.8, Holz1.t = 10, Setztiefe = 2 give max(3.2, 8) + 3.2
                                        ' = 11.2. Inclined, both minimums rise to 6·d_1/cos β, and
                                        ' the head side uses the same path as the setting depth.
                                        d1 = System.Math.Max(4 * CurVM.d_1, M14.Para.Holz1.t - M14.Para.VM.Setztiefe) + 4 * CurVM.d_1
                                    Else
                                        d1 = System.Math.Max(System.Math.Max(4 * CurVM.d_1, 6 * CurVM.d_1 / System.Math.Cos(beta)), System.Math.Min(M14.Para.Holz1.t / System.Math.Cos(beta), 0.5 * M14.Para.Holz1.h / System.Math.Sin(beta)) - M14.Para.VM.Setztiefe) + System.Math.Max(4 * CurVM.d_1, 6 * CurVM.d_1 / System.Math.Cos(beta))
                                    End If
                                Case Is = 514
                                    d1 = System.Math.Max(4 * CurVM.d_1, M14.Para.Holz1.t - M14.Para.VM.Setztiefe) + 4 * CurVM.d_1
                                Case Is = 614
                                    If M14.Eingabe.ALFA_Sr_GRAD = 90 Then
                                        d1 = System.Math.Max(4 * CurVM.d_1, M14.Para.Holz1.t - M14.Para.VM.Setztiefe) + 4 * CurVM.d_1
                                    Else
                                        d1 = System.Math.Max(System.Math.Max(4 * CurVM.d_1, 6 * CurVM.d_1 / System.Math.Cos(beta)), System.Math.Min(M14.Para.Holz1.t / System.Math.Cos(beta), 0.5 * M14.Para.Holz1.h / System.Math.Sin(beta)) - M14.Para.VM.Setztiefe) + System.Math.Max(4 * CurVM.d_1, 6 * CurVM.d_1 / System.Math.Cos(beta))
                                    End If
                                Case Is = 695
                                    If M14.Eingabe.ALFA_Sr_GRAD = 90 Then
                                        d1 = System.Math.Max(4 * CurVM.d_1, M14.Para.Holz1.t - M14.Para.VM.Setztiefe) + 4 * CurVM.d_1
                                    Else
                                        ' VM_ID 695 uses 8·d_1/cos β in place of 6·d_1/cos β.
                                        d1 = System.Math.Max(System.Math.Max(4 * CurVM.d_1, 8 * CurVM.d_1 / System.Math.Cos(beta)), System.Math.Min(M14.Para.Holz1.t / System.Math.Cos(beta), 0.5 * M14.Para.Holz1.h / System.Math.Sin(beta)) - M14.Para.VM.Setztiefe) + System.Math.Max(4 * CurVM.d_1, 8 * CurVM.d_1 / System.Math.Cos(beta))
                                    End If
                            End Select
                            ' i_rand2 is the longest usable screw, the path through both members
                            ' less the setting depth; e.g. 10 + 12 − 2 = 20, so with d1 = 11.2
                            ' lengths from 11.2 to 20 pass. The head segment is the part in Holz1,
                            ' and the tip takes the rest.
                            If M14.Eingabe.ALFA_Sr_GRAD = 90 Then
                                i_rand2 = M14.Para.Holz1.t + M14.Para.Holz2.t - M14.Para.VM.Setztiefe
                                M14.Para.VM.VMKopf.s = M14.Para.Holz1.t - M14.Para.VM.Setztiefe
                            Else
                                i_rand2 = System.Math.Min(M14.Para.Holz1.t / System.Math.Cos(beta), 0.5 * M14.Para.Holz1.h / System.Math.Sin(beta)) + System.Math.Min(M14.Para.Holz2.t / System.Math.Cos(beta), 0.5 * M14.Para.Holz2.h / System.Math.Sin(beta)) - M14.Para.VM.Setztiefe
                                M14.Para.VM.VMKopf.s = System.Math.Min(M14.Para.Holz1.t / System.Math.Cos(beta), M14.Para.Holz1.h / 2 / System.Math.Sin(beta)) - M14.Para.VM.Setztiefe
                            End If
                            M14.Para.VM.VMSpitze.s = CurVM.l_s - M14.Para.VM.VMKopf.s
                            ' Each segment carries the density and k_mod of the member it sits in.
                            M14.Para.VM.VMKopf.ROH_Mat = M14.Para.Holz1.MatProp.charWerte.ROH
                            M14.Para.VM.VMSpitze.ROH_Mat = M14.Para.Holz2.MatProp.charWerte.ROH
                            M14.Para.VM.VMKopf.k_mod = M14.Ergebnisse.k_mod1_q
                            M14.Para.VM.VMSpitze.k_mod = M14.Ergebnisse.k_mod2_q
                        Else ' StHoVe
                            ' With steel on the head side the head segment is zero, and the tip is
                            ' what remains after the plate path Stahl.t/cos β; e.g. Stahl.t = 1
                            ' and d_1 = 0.8 at 90° give d1 = 4.2.
                            If M14.Eingabe.ALFA_Sr_GRAD = 90 Then
                                d1 = M14.Para.Stahl.t + 4 * CurVM.d_1
                                i_rand2 = M14.Para.Stahl.t + M14.Para.Holz2.t
                            Else
                                ' Inclined, only VM_IDs 514 and 614 get limits, with tip minimums
                                ' max(4·d_1, 10·d_1/cos β) and max(4·d_1, 6·d_1/cos β); any other
                                ' ID leaves d1 and i_rand2 at 0 and fails the length test.
                                Select Case CurVM.VM_ID
                                    Case Is = 514
                                        d1 = System.Math.Min(M14.Para.Stahl.t / System.Math.Cos(beta), 0.5 * M14.Para.Stahl.h / System.Math.Sin(beta)) + System.Math.Max(4 * CurVM.d_1, IIf(M14.Eingabe.ALFA_Sr_GRAD = 90, 0, 10 * CurVM.d_1 / System.Math.Cos(beta)))
                                        i_rand2 = System.Math.Min(M14.Para.Stahl.t / System.Math.Cos(beta), 0.5 * M14.Para.Stahl.h / System.Math.Sin(beta)) + System.Math.Min(M14.Para.Holz2.t / System.Math.Cos(beta), 0.5 * M14.Para.Holz2.h / System.Math.Sin(beta))
                                    Case Is = 614
                                        d1 = System.Math.Min(M14.Para.Stahl.t / System.Math.Cos(beta), 0.5 * M14.Para.Stahl.h / System.Math.Sin(beta)) + System.Math.Max(4 * CurVM.d_1, IIf(M14.Eingabe.ALFA_Sr_GRAD = 90, 0, 6 * CurVM.d_1 / System.Math.Cos(beta)))
                                        i_rand2 = System.Math.Min(M14.Para.Stahl.t / System.Math.Cos(beta), 0.5 * M14.Para.Stahl.h / System.Math.Sin(beta)) + System.Math.Min(M14.Para.Holz2.t / System.Math.Cos(beta), 0.5 * M14.Para.Holz2.h / System.Math.Sin(beta))
                                End Select
                            End If
                            M14.Para.VM.VMKopf.s = 0
                            M14.Para.VM.VMSpitze.s = CurVM.l_s - M14.Para.Stahl.t / System.Math.Cos(beta)
                            M14.Para.VM.VMKopf.ROH_Mat = 0
                            M14.Para.VM.VMSpitze.ROH_Mat = M14.Para.Holz2.MatProp.charWerte.ROH
                            M14.Para.VM.VMKopf.k_mod = 0
                            M14.Para.VM.VMSpitze.k_mod = M14.Ergebnisse.k_mod1_q
                        End If
                    Else
                        'Kopfholz = Holz2, Spitzenholz = Holz 1
                        Select Case CurVM.VM_ID
                            Case Is = 472
                                If M14.Eingabe.ALFA_Sr_GRAD = 90 Then
                                    d1 = System.Math.Max(4 * CurVM.d_1, M14.Para.Holz2.t - M14.Para.VM.Setztiefe) + 4 * CurVM.d_1
                                Else
                                    d1 = System.Math.Max(System.Math.Max(4 * CurVM.d_1, 6 * CurVM.d_1 / System.Math.Cos(beta)), System.Math.Min(M14.Para.Holz2.t / System.Math.Cos(beta), 0.5 * M14.Para.Holz2.h / System.Math.Sin(beta)) - M14.Para.VM.Setztiefe) + System.Math.Max(4 * CurVM.d_1, 6 * CurVM.d_1 / System.Math.Cos(beta))
                                End If
                            Case Is = 514
                                d1 = System.Math.Max(4 * CurVM.d_1, M14.Para.Holz2.t - M14.Para.VM.Setztiefe) + 4 * CurVM.d_1
                            Case Is = 614
                                If M14.Eingabe.ALFA_Sr_GRAD = 90 Then
                                    d1 = System.Math.Max(4 * CurVM.d_1, M14.Para.Holz2.t - M14.Para.VM.Setztiefe) + 4 * CurVM.d_1
                                Else
                                    d1 = System.Math.Max(System.Math.Max(4 * CurVM.d_1, 6 * CurVM.d_1 / System.Math.Cos(beta)), System.Math.Min(M14.Para.Holz2.t / System.Math.Cos(beta), 0.5 * M14.Para.Holz2.h / System.Math.Sin(beta)) - M14.Para.VM.Setztiefe) + System.Math.Max(4 * CurVM.d_1, 6 * CurVM.d_1 / System.Math.Cos(beta))
                                End If
                            Case Is = 695
                                If M14.Eingabe.ALFA_Sr_GRAD = 90 Then
                                    d1 = System.Math.Max(4 * CurVM.d_1, M14.Para.Holz2.t - M14.Para.VM.Setztiefe) + 4 * CurVM.d_1
                                Else
                                    d1 = System.Math.Max(System.Math.Max(4 * CurVM.d_1, 8 * CurVM.d_1 / System.Math.Cos(beta)), System.Math.Min(M14.Para.Holz2.t / System.Math.Cos(beta), 0.5 * M14.Para.Holz2.h / System.Math.Sin(beta)) - M14.Para.VM.Setztiefe) + System.Math.Max(4 * CurVM.d_1, 8 * CurVM.d_1 / System.Math.Cos(beta))
                                End If
                        End Select
                        ' Mirror of the branch above with Holz2 as the head member and Holz1 as
                        ' the tip member, so the depth and the head segment refer to Holz2.
                        If M14.Eingabe.ALFA_Sr_GRAD = 90 Then
                            i_rand2 = M14.Para.Holz1.t + M14.Para.Holz2.t - M14.Para.VM.Setztiefe
                            M14.Para.VM.VMKopf.s = M14.Para.Holz2.t - M14.Para.VM.Setztiefe
                        Else
                            i_rand2 = System.Math.Min(M14.Para.Holz1.t / System.Math.Cos(beta), 0.5 * M14.Para.Holz1.h / System.Math.Sin(beta)) + System.Math.Min(M14.Para.Holz2.t / System.Math.Cos(beta), 0.5 * M14.Para.Holz2.h / System.Math.Sin(beta)) - M14.Para.VM.Setztiefe
                            M14.Para.VM.VMKopf.s = System.Math.Min(M14.Para.Holz2.t / System.Math.Cos(beta), M14.Para.Holz2.h / 2 / System.Math.Sin(beta)) - M14.Para.VM.Setztiefe
                        End If
                        M14.Para.VM.VMSpitze.s = CurVM.l_s - M14.Para.VM.VMKopf.s
                        M14.Para.VM.VMKopf.ROH_Mat = M14.Para.Holz2.MatProp.charWerte.ROH
                        M14.Para.VM.VMSpitze.ROH_Mat = M14.Para.Holz1.MatProp.charWerte.ROH
                        M14.Para.VM.VMKopf.k_mod = M14.Ergebnisse.k_mod2_q
                        M14.Para.VM.VMSpitze.k_mod = M14.Ergebnisse.k_mod1_q
                    End If
                Else
                    ' A continuous screw runs through Holz1, Holz2 and Holz1 again, so its longest
                    ' path is (2·Holz1.t + Holz2.t)/cos β, capped by Holz1.h/sin β, less the
                    ' setting depth.
                    If M14.Eingabe.VerstaerkungHolz Then
                        If M14.Ergebnisse.SchraubeDurchgehend Then
                            If M14.Para.Holz2.h < M14.Para.Holz2.t * System.Math.Sin(beta) Then
                                SchraubenBerechnenM14 = False
                                Exit Function
                            Else
                                d1 = System.Math.Max(CDbl(System.Math.Max(4 * CurVM.d_1, IIf(M14.Eingabe.ALFA_Sr_GRAD = 90, 0, 8 * CurVM.d_1 / System.Math.Cos(beta)))), System.Math.Min(M14.Para.Holz1.t / System.Math.Cos(beta), 0.5 * M14.Para.Holz1.h / System.Math.Sin(beta)) - M14.Para.VM.Setztiefe) + M14.Para.Holz2.t / System.Math.Cos(beta) + System.Math.Max(4 * CurVM.d_1, IIf(M14.Eingabe.ALFA_Sr_GRAD = 90, 0, 8 * CurVM.d_1 / System.Math.Cos(beta)))
                                i_rand2 = System.Math.Min((2 * M14.Para.Holz1.t + M14.Para.Holz2.t) / System.Math.Cos(beta), M14.Para.Holz1.h / System.Math.Sin(beta)) - M14.Para.VM.Setztiefe
                                ' If l_s does not fit the continuous range, the screw is treated
                                ' as ending in Holz2. The minimum drops the Holz2 path, and the
                                ' maximum keeps the tip 4·d_1 short of Holz2's far side.
                                ' SchraubeDurchgehend is cleared in M14, so later screws in the
                                ' loop start as non-continuous too, and the final length test uses
                                ' these new limits.
                                If CurVM.l_s < d1 Or CurVM.l_s > i_rand2 Then
                                    'einen Teil der Senkwirkung berücksichtigen
                                    d1 = System.Math.Max(CDbl(System.Math.Max(4 * CurVM.d_1, IIf(M14.Eingabe.ALFA_Sr_GRAD = 90, 0, 8 * CurVM.d_1 / System.Math.Cos(beta)))), System.Math.Min(M14.Para.Holz1.t / System.Math.Cos(beta), 0.5 * M14.Para.Holz1.h / System.Math.Sin(beta)) - M14.Para.VM.Setztiefe) + System.Math.Max(4 * CurVM.d_1, IIf(M14.Eingabe.ALFA_Sr_GRAD = 90, 0, 8 * CurVM.d_1 / System.Math.Cos(beta)))
                                    i_rand2 = System.Math.Min(M14.Para.Holz1.t / System.Math.Cos(beta), 0.5 * M14.Para.Holz1.h / System.Math.Sin(beta)) + System.Math.Min(M14.Para.Holz2.t / System.Math.Cos(beta) - 4 * CurVM.d_1, 0.5 * M14.Para.Holz2.h / System.Math.Sin(beta)) - M14.Para.VM.Setztiefe
                                    M14.Para.VM.VMKopf.s = M14.Para.Holz1.t / System.Math.Cos(beta) - M14.Para.VM.Setztiefe
                                    M14.Para.VM.VMSpitze.s = CurVM.l_s - M14.Para.VM.VMKopf.s
                                    M14.Para.VM.VMSchaft.s = 0
                                    M14.Ergebnisse.SchraubeDurchgehend = False
                                    M14.Para.VM.VMKopf.ROH_Mat = M14.Para.Holz1.MatProp.charWerte.ROH
                                    M14.Para.VM.VMSchaft.ROH_Mat = 0
                                    M14.Para.VM.VMSpitze.ROH_Mat = M14.Para.Holz2.MatProp.charWerte.ROH
                                    M14.Para.VM.VMKopf.k_mod = M14.Para.Holz1.MatProp.k_mod
                                    M14.Para.VM.VMSchaft.k_mod = 0
                                    M14.Para.VM.VMSpitze.k_mod = M14.Ergebnisse.k_mod2_q
                                Else
                                    'Schraube kann durchgehend sein
                                    M14.Para.VM.VMKopf.s = M14.Para.Holz1.t / System.Math.Cos(beta) - M14.Para.VM.Setztiefe
                                    M14.Para.VM.VMSchaft.s = M14.Para.Holz2.t / System.Math.Cos(beta)
                                    M14.Para.VM.VMSpitze.s = CurVM.l_s - M14.Para.VM.VMKopf.s - M14.Para.VM.VMSchaft.s
                                    M14.Para.VM.VMKopf.ROH_Mat = M14.Para.Holz1.MatProp.charWerte.ROH
                                    M14.Para.VM.VMSchaft.ROH_Mat = M14.Para.Holz2.MatProp.charWerte.ROH
                                    M14.Para.VM.VMSpitze.ROH_Mat = M14.Para.Holz1.MatProp.charWerte.ROH
                                    M14.Para.VM.VMKopf.k_mod = M14.Para.Holz1.MatProp.k_mod
                                    M14.Para.VM.VMSchaft.k_mod = M14.Ergebnisse.k_mod2_q
                                    M14.Para.VM.VMSpitze.k_mod = M14.Ergebnisse.k_mod1_q
                                End If
                            End If
                        Else
                            ' A screw that is not continuous from the start gets the same
                            ' head-in-Holz1, tip-in-Holz2 limits and segments as the fallback
                            ' above.
                            d1 = System.Math.Max(CDbl(System.Math.Max(4 * CurVM.d_1, IIf(M14.Eingabe.ALFA_Sr_GRAD = 90, 0, 8 * CurVM.d_1 / System.Math.Cos(beta)))), System.Math.Min(M14.Para.Holz1.t / System.Math.Cos(beta), 0.5 * M14.Para.Holz1.h / System.Math.Sin(beta)) - M14.Para.VM.Setztiefe) + System.Math.Max(4 * CurVM.d_1, IIf(M14.Eingabe.ALFA_Sr_GRAD = 90, 0, 8 * CurVM.d_1 / System.Math.Cos(beta)))
                            i_rand2 = System.Math.Min(M14.Para.Holz1.t / System.Math.Cos(beta), 0.5 * M14.Para.Holz1.h / System.Math.Sin(beta)) + System.Math.Min(M14.Para.Holz2.t / System.Math.Cos(beta) - 4 * CurVM.d_1, 0.5 * M14.Para.Holz2.h / System.Math.Sin(beta)) - M14.Para.VM.Setztiefe
                            M14.Para.VM.VMKopf.s = M14.Para.Holz1.t / System.Math.Cos(beta) - M14.Para.VM.Setztiefe
                            M14.Para.VM.VMSpitze.s = CurVM.l_s - M14.Para.VM.VMKopf.s
                            M14.Para.VM.VMSchaft.s = 0
                            M14.Para.VM.VMKopf.ROH_Mat = M14.Para.Holz1.MatProp.charWerte.ROH
                            M14.Para.VM.VMSchaft.ROH_Mat = 0
                            M14.Para.VM.VMSpitze.ROH_Mat = M14.Para.Holz2.MatProp.charWerte.ROH
                            M14.Para.VM.VMKopf.k_mod = M14.Ergebnisse.k_mod1_q
                            M14.Para.VM.VMSchaft.k_mod = 0
                            M14.Para.VM.VMSpitze.k_mod = M14.Ergebnisse.k_mod2_q
                        End If
                    Else
                        ' Steel reinforcement with several screwed members: the head sits at the
                        ' plate, so only a tip segment is set, l_s less the plate path.
                        d1 = System.Math.Min(M14.Para.Stahl.t / System.Math.Cos(beta), 0.5 * M14.Para.Stahl.h / System.Math.Sin(beta)) + System.Math.Max(4 * CurVM.d_1, IIf(M14.Eingabe.ALFA_Sr_GRAD = 90, 0, 8 * CurVM.d_1 / System.Math.Cos(beta)))
                        i_rand2 = System.Math.Min(M14.Para.Stahl.t / System.Math.Cos(beta), 0.5 * M14.Para.Stahl.h / System.Math.Sin(beta)) + System.Math.Min(M14.Para.Holz1.t / System.Math.Cos(beta) - 4 * CurVM.d_1, 0.5 * M14.Para.Holz1.h / System.Math.Sin(beta))
                        M14.Para.VM.VMKopf.s = 0
                        M14.Para.VM.VMSchaft.s = 0
                        M14.Para.VM.VMSpitze.s = CurVM.l_s - M14.Para.Stahl.t / System.Math.Cos(beta)
                        M14.Para.VM.VMKopf.ROH_Mat = 0
                        M14.Para.VM.VMSchaft.ROH_Mat = 0
                        M14.Para.VM.VMSpitze.ROH_Mat = M14.Para.Holz1.MatProp.charWerte.ROH
                        M14.Para.VM.VMKopf.k_mod = 0
                        M14.Para.VM.VMSchaft.k_mod = 0
                        M14.Para.VM.VMSpitze.k_mod = M14.Ergebnisse.k_mod1_q
                    End If
                End If

            Case Else
                'Nix zu machen

        End Select

        ' Common length test for every path, inclusive at both ends: with d1 = 11.2 and i_rand2 =
        ' 20, l_s = 12 passes while 10 and 22 fail.
        If CurVM.l_s < d1 Or CurVM.l_s > i_rand2 Then
            SchraubenBerechnenM14 = False
            Exit Function
        End If

        'SK-Fall Schraube quer zur Kraft
        If M14.Eingabe.ALFA_Sr_GRAD = 90 Then
            Dim StatikM03 As Statik_M03
            StatikM03.Connection = M14.Para
            If M14.Eingabe.nBauteile = 1 Then
                If M14.Eingabe.RichtungVH Then
                    If M14.Eingabe.VerstaerkungHolz Then
                        ' A continuous screw gives three members, with the second Holz1 as Holz3
                        ' and k_mod1_q; nBauteile other than 1 uses the same three-member setup.
                        If M14.Ergebnisse.SchraubeDurchgehend Then
                            StatikM03.Connection.Holz1.MatProp.k_mod = M14.Ergebnisse.k_mod1_q
                            StatikM03.Connection.Holz2.MatProp.k_mod = M14.Ergebnisse.k_mod2_q
                            StatikM03.Connection.Holz3.MatProp.k_mod = M14.Ergebnisse.k_mod1_q
                        Else
                            StatikM03.Connection.Holz1 = M14.Para.Holz1
                            StatikM03.Connection.Holz2 = M14.Para.Holz2
                            StatikM03.Connection.Holz1.MatProp.k_mod = M14.Ergebnisse.k_mod1_q
                            StatikM03.Connection.Holz2.MatProp.k_mod = M14.Ergebnisse.k_mod2_q
                        End If
                    Else
                        StatikM03.Connection.Holz1 = M14.Para.Holz2
                        StatikM03.Connection.Holz1.MatProp.k_mod = M14.Ergebnisse.k_mod2_q
                    End If
                Else
                    StatikM03.Connection.Holz1 = M14.Para.Holz2
                    StatikM03.Connection.Holz2 = M14.Para.Holz1
                    StatikM03.Connection.Holz1.MatProp.k_mod = M14.Ergebnisse.k_mod2_q
                    StatikM03.Connection.Holz2.MatProp.k_mod = M14.Ergebnisse.k_mod1_q
                End If
            Else
                StatikM03.Connection.Holz1.MatProp.k_mod = M14.Ergebnisse.k_mod1_q
                StatikM03.Connection.Holz2.MatProp.k_mod = M14.Ergebnisse.k_mod2_q
                StatikM03.Connection.Holz3.MatProp.k_mod = M14.Ergebnisse.k_mod1_q
            End If
            ' The angle is forced to 90 for M03, whatever the connection held before.
            StatikM03.Connection.VM.ALFA_VM_GRAD = 90
            ScherkraftBerechnungM03_ForSelectedScrew(StatikM03, CurVM)
            ' The whole connection is replaced by the M03 result, including any changes that
            ' routine made to it. Where the screwed timber went in as M03's Holz1, the two members
            ' go back to their own places, Holz1 the reinforcement and Holz2 the screwed timber.
            M14.Para = StatikM03.Connection
            If M14.Eingabe.nBauteile = 1 And Not (M14.Eingabe.RichtungVH And M14.Eingabe.VerstaerkungHolz) Then
                M14.Para.Holz1 = StatikM03.Connection.Holz2
                M14.Para.Holz2 = StatikM03.Connection.Holz1
            End If
            M14.Ergebnisse.R_90d = StatikM03.Connection.R_ges.R_d
        Else
            ' Inclined screws: MainParas takes the chosen screw's data, which get_R_ax_Schraube
            ' and the caller's 5·d_1 test then read.
            M14.Para.VM.MainParas = CurVM
            Select Case M14.Para.VM.VM_Grp
                Case 5
                    'lef
                    M14.Para.VM.VMKopf.L_ef = System.Math.Min(M14.Para.VM.VMKopf.s, CurVM.bKopf)
                    M14.Para.VM.VMSpitze.L_ef = System.Math.Min(M14.Para.VM.VMSpitze.s, CurVM.b)
                    M14.Para.VM.VMSchaft.L_ef = System.Math.Min(M14.Para.VM.VMSchaft.s, CurVM.b)

                    'Kopfdurchziehen und Einschrauben
                    Select Case CurVM.VM_ID
                        ' VM_ID 472 sets ALFA 90 and BETA 45 on all segments, the other listed IDs
                        ' only BETA 90; unlisted IDs keep whatever angles the segments held.
                        Case Is = 472
                            M14.Para.VM.VMKopf.ParaWT.ALFA_Grad = 90
                            M14.Para.VM.VMKopf.ParaWT.BETA_Grad = 45
                            M14.Para.VM.VMSchaft.ParaWT.ALFA_Grad = 90
                            M14.Para.VM.VMSchaft.ParaWT.BETA_Grad = 45
                            M14.Para.VM.VMSpitze.ParaWT.ALFA_Grad = 90
                            M14.Para.VM.VMSpitze.ParaWT.BETA_Grad = 45
                        Case Is = 514, 600, 614, 695
                            M14.Para.VM.VMKopf.ParaWT.BETA_Grad = 90
                            M14.Para.VM.VMSchaft.ParaWT.BETA_Grad = 90
                            M14.Para.VM.VMSpitze.ParaWT.BETA_Grad = 90
                    End Select

                    ' Every segment is set or cleared here, so the Druck flag keeps no value from
                    ' an earlier screw.
                    If M14.Eingabe.nVM > 1 Then
                        M14.Para.VM.VMKopf.Druck = True
                        M14.Para.VM.VMSchaft.Druck = True
                        M14.Para.VM.VMSpitze.Druck = True
                    Else
                        M14.Para.VM.VMKopf.Druck = False
                        M14.Para.VM.VMSchaft.Druck = False
                        M14.Para.VM.VMSpitze.Druck = False
                    End If

                    ' R_axd is read back from M14.Para.VM.MainParas after this call.
                    get_R_ax_Schraube(M14.Para.VM)

                    ' A single member or a continuous screw counts the screws once; otherwise each
                    ' screwed member adds its own. E.g. nVM = 2, R_axd = 5 and α = 45° give
                    ' 2·5·0.707 ≈ 7.07, or 14.14 with two non-continuous members.
                    ' SchraubeDurchgehend may have been cleared earlier in this same call.
                    If M14.Eingabe.nBauteile = 1 Or _
                    (M14.Eingabe.nBauteile = 2 And M14.Ergebnisse.SchraubeDurchgehend = True) Then
                        M14.Ergebnisse.R_90d = M14.Eingabe.nVM * M14.Para.VM.MainParas.R_axd * System.Math.Sin(M14.Eingabe.ALFA_Sr_RAD)
                    Else
                        M14.Ergebnisse.R_90d = M14.Eingabe.nBauteile * M14.Eingabe.nVM * M14.Para.VM.MainParas.R_axd * System.Math.Sin(M14.Eingabe.ALFA_Sr_RAD)
                    End If
                    ' A zero capacity fails the screw, so Nachweis_M14_ForAllScrews never derives
                    ' a spacing from it.
                    If M14.Ergebnisse.R_90d = 0 Then
                        SchraubenBerechnenM14 = False
                        Exit Function
                    End If
            End Select

        End If
        SchraubenBerechnenM14 = True

    End Function

End Module
