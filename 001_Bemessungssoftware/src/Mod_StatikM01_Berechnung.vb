' Sizes the screw fastening of an insulation layer laid over rafters. For each candidate screw it
' checks the geometry, finds the largest admissible screw spacing over up to twelve load
' combinations, and turns that spacing into a screw count for the whole roof.
' Nachweis_M01_ForAllScrews walks the global screw list and calls NachweisM01Steuern for each
' screw. NachweisM01Steuern runs NachweisBefestigungAufsparrenDaemmungOK once or twice, for
' different screw arrangements, and keeps the cheaper result. Every result travels in the ByRef
' StatikM01 structure, whose Berechnung part is overwritten on every run.
Imports AllgemeineRoutinen.AllgemeineRoutinenClass
Module Mod_StatikM01_Berechnung
    Dim VarText1 As String
    Dim VarText2 As String
    ''' <summary>
    ''' Localized failure texts. Nachweis_M01_ForAllScrews loads them, and the check function copies
    ''' them into Berechnung.VersagensUrsache. Until that loop has run they are Nothing, so a direct
    ''' call of the check records no readable cause.
    ''' </summary>
    Dim URSACHE_DAEM_DICKE As String
    Dim URSACHE_DAEM_PRESSUNG As String
    Dim URSACHE_SCHRAUBE As String
    Dim URSACHE_SCHRAUBE_GEO As String
    Dim URSACHE_GL As String

    ''' <summary>
    ''' Width in cm over which the perpendicular load q.s is gathered into the insulation line load
    ''' qDaeD. It is used only in the pressure-resistant insulation branch.
    ''' </summary>
    Private eDachlatten As Single = 35 '[cm]

    ''' <summary>
    ''' Tries the entries of SrListe in order and sets each tree node image to 0 (passed) or 1
    ''' (failed or skipped). Within one screw type the search goes on only while each passing screw
    ''' raises the admissible spacing Min_eSr. MaxemPair holds the best spacing so far, MaxeM90Pair
    ''' the l_s of the screw that gave it, and VM_Typ that screw's type. Example: one type with l_s
    ''' 16, 18, 20 giving 60, 60: the 16 sets MaxemPair 60, the 18 does not exceed it, so
    ''' OptimumFound turns False and the 20 is skipped.
    ''' </summary>
    Public Sub Nachweis_M01_ForAllScrews(ByRef M01 As StatikM01, Optional ByVal PreSelectedTyp As String = "")
        Dim i As Integer
        Dim MaxemPair, MaxeM90Pair As Single
        Dim VM_Typ As String = ""
        ' BreakForCompare records whether any screw passed; if none did, message 10101 follows the
        ' loop. OptimumFound starts True so the first screw is always checked.
        Dim BreakForCompare, OptimumFound As Boolean
        Dim frmStatus As frm_Status
        Dim LED As Integer
        OptimumFound = True

        frmStatus = New frm_Status
        M01.WahlAnordnung = True
        VarText1 = DBCom.get_TextByTextID("01glob0001", Sprache.LandesKennungInput)
        VarText2 = DBCom.get_TextByTextID("01glob0002", Sprache.LandesKennungInput)
        URSACHE_DAEM_DICKE = DBCom.get_TextByTextID("01URSACHE1", Sprache.LandesKennungInput)
        URSACHE_DAEM_PRESSUNG = DBCom.get_TextByTextID("01URSACHE2", Sprache.LandesKennungInput)
        URSACHE_SCHRAUBE_GEO = DBCom.get_TextByTextID("01URSACHE5", Sprache.LandesKennungInput)
        URSACHE_SCHRAUBE = DBCom.get_TextByTextID("01URSACHE4", Sprache.LandesKennungInput)
        URSACHE_GL = DBCom.get_TextByTextID("01URSACHE3", Sprache.LandesKennungInput)
        With frmStatus
            .Show()
            .Top = CurCalModul.CurForm.Top
            .Left = CurCalModul.CurForm.Left
            .lbox_Status.Items.Clear()
        End With
        For i = 0 To UBound(SrListe)
            ' The status line multiplies d_1 and l_s by 10, so d_1 0.8 and l_s 24 appear as
            ' "8x240". Selecting the newest item and then clearing the selection scrolls the list
            ' to it without highlighting it. Refresh repaints during the long loop.
            frmStatus.lbox_Status.Items.Add(SrListe(i).VM_Typ & " " & 10 * SrListe(i).d_1 & "x" & 10 * SrListe(i).l_s)
            frmStatus.lbox_Status.SelectedIndex = frmStatus.lbox_Status.Items.Count - 1
            frmStatus.lbox_Status.ClearSelected()
            frmStatus.lbox_Status.Refresh()
            SrListe(i).Anzahl = 1
            ' A different type, or a screw shorter than the one that set the current best,
            ' restarts the search. Resetting MaxemPair to 0 makes the next passing screw count as
            ' an improvement. VM_Typ changes only on an improvement, so the comparison is always
            ' against the last improving screw, and the initial empty VM_Typ restarts the search
            ' for the first entry.
            If SrListe(i).VM_Typ <> VM_Typ Or SrListe(i).l_s < MaxeM90Pair Then
                OptimumFound = True
                MaxemPair = 0
            End If
            ' A non-empty PreSelectedTyp limits the checks to that type. Screws that are not
            ' checked get LED 1 and an empty tooltip, so no text from an earlier run stays
            ' visible.
            If OptimumFound = True And (PreSelectedTyp = "" Or SrListe(i).VM_Typ = PreSelectedTyp) Then
                ' NachweisM01Steuern leaves this screw's results in M01.Berechnung. The Min_eSr
                ' compared next is therefore this screw's spacing, already converted for the
                ' arrangement it chose.
                If NachweisM01Steuern(M01, SrListe(i)) = True Then
                    LED = 0
                    BreakForCompare = True
                    ' The comparison is strict: an equal spacing counts as no gain and ends the
                    ' search for this type.
                    If M01.Berechnung.Min_eSr > MaxemPair Then
                        OptimumFound = True
                        MaxemPair = M01.Berechnung.Min_eSr
                        VM_Typ = SrListe(i).VM_Typ
                        MaxeM90Pair = SrListe(i).l_s
                    Else
                        OptimumFound = False
                    End If
                Else
                    LED = 1
                End If
            Else
                LED = 1
                SrListe(i).ToolTipText = ""
            End If
            ' Setting both image indices keeps the node's marker the same whether or not it is
            ' selected.
            SrListe(i).VM_Node.ImageIndex = LED
            SrListe(i).VM_Node.SelectedImageIndex = LED
            frmStatus.lbox_Status.Items.Add("***************************************************")
        Next

        frmStatus.Dispose()
        If BreakForCompare = False Then
            ShowMyMessage(10101)
        End If
    End Sub
    ''' <summary>
    ''' Checks one screw for up to two arrangements and keeps one of them. With pressure-resistant
    ''' insulation only arrangement 0 is checked. Otherwise AnordnungStreckt is checked first, and
    ''' when M01.Optimieren is set AnordnungCalc as well; the tooltip lists each passing result. The
    ''' arrangement that needs fewer screws is kept, and a tie goes to the first. Returns whether
    ''' the kept arrangement passed, leaving its results in M01.Berechnung and its id in M01.VarId.
    ''' </summary>
    Public Function NachweisM01Steuern(ByRef M01 As StatikM01, ByRef CurSr As PrivateVM_Parameter) As Boolean
        Dim OK As Boolean
        Dim OptimumOK As Boolean
        Dim AnordnungStreckt As Integer, AnordnungCalc As Integer
        Dim txtStreckt As String = ""
        Dim txtCalc As String = ""
        Dim OptimalBerechnung As StatikBerechnungM01
        ' The selector is the constant "MELLENIA", so the "TORDETRO", "MELLENIA" branch applies:
        ' AnordnungStreckt = 1, AnordnungCalc = 2.
        Select Case "MELLENIA"
            Case "SOLLAVO"
                AnordnungStreckt = 2
                AnordnungCalc = 1
                txtStreckt = DBCom.get_TextByTextID("01glob0002", Sprache.LandesKennungInput)
                txtCalc = DBCom.get_TextByTextID("01glob0001", Sprache.LandesKennungInput)
            Case "TORDETRO", "MELLENIA"
                AnordnungStreckt = 1
                AnordnungCalc = 2
                txtStreckt = DBCom.get_TextByTextID("01glob0001", Sprache.LandesKennungInput)
                txtCalc = DBCom.get_TextByTextID("01glob0002", Sprache.LandesKennungInput)
            Case "GALDETRA"
                AnordnungStreckt = 2
                AnordnungCalc = 0
                txtStreckt = DBCom.get_TextByTextID("01glob0001", Sprache.LandesKennungInput)
                txtCalc = DBCom.get_TextByTextID("01glob0002", Sprache.LandesKennungInput)
        End Select

        ' Arrangement 0 is passed for pressure-resistant insulation. The check then skips its
        ' bKopf precondition, which applies only to ids above 0.
        OptimumOK = NachweisBefestigungAufsparrenDaemmungOK(M01, CurSr, IIf(M01.Eingabe.DaeDruckfest = True, 0, AnordnungStreckt))

        '--------------------------------------------
        'Streckenanordnung soll berechnet werden
        '--------------------------------------------
        If M01.Eingabe.DaeDruckfest = True Then
            ' In the tooltip, the failure cause is appended only when M01_INTERN is set. Without
            ' it, a failed screw gets an empty tooltip.
            M01.VarId = 0
            If OptimumOK = True Then
                CurSr.ToolTipText = "e_Sr=" & M01.Berechnung.Min_eSr & "cm, n_Sr=" & M01.Berechnung.AnzSr & IIf(M01_INTERN = True, "(" & M01.Berechnung.VersagensUrsache & ")", "")
            Else
                CurSr.ToolTipText = IIf(M01_INTERN = True, M01.Berechnung.VersagensUrsache, "")
            End If
        Else
            ' VarId 1 is provisional here; the optimisation block below may replace it with either
            ' arrangement id.
            M01.VarId = 1
            If OptimumOK = True Then
                CurSr.ToolTipText = txtStreckt & "e_Sr=" & M01.Berechnung.Min_eSr & "cm, n_Sr=" & M01.Berechnung.AnzSr & IIf(M01_INTERN = True, "(" & M01.Berechnung.VersagensUrsache & ")", "")
            Else
                CurSr.ToolTipText = IIf(M01_INTERN = True, M01.Berechnung.VersagensUrsache, "")
            End If
        End If
        '--------------------------------------------
        'Gestaffelte Anordnung soll berechnet werden
        '--------------------------------------------
        If M01.Optimieren = True And M01.Eingabe.DaeDruckfest = False Then
            ' StatikBerechnungM01 is a Structure, so this assignment keeps a separate set of the
            ' first run's fields. Its arrays w and CurSrBem are shared references, but the second
            ' run ReDims both to new arrays at its start. The saved copy therefore keeps the first
            ' run's values.
            OptimalBerechnung = M01.Berechnung
            ' The second run overwrites M01.Berechnung with the results for arrangement
            ' AnordnungCalc, whether or not it passes.
            OK = NachweisBefestigungAufsparrenDaemmungOK(M01, CurSr, AnordnungCalc)
            If OK = True Then
                ' The tooltip is empty when the first arrangement failed and M01_INTERN is off.
                ' The second result then starts the text; otherwise it is appended after "; ".
                If CurSr.ToolTipText = "" Then
                    CurSr.ToolTipText = txtCalc & "e_Sr=" & M01.Berechnung.Min_eSr & "cm, n_Sr=" & M01.Berechnung.AnzSr & IIf(M01_INTERN = True, "(" & M01.Berechnung.VersagensUrsache & ")", "")
                Else
                    CurSr.ToolTipText = CurSr.ToolTipText & "; " & txtCalc & "e_Sr=" & M01.Berechnung.Min_eSr & "cm, n_Sr=" & M01.Berechnung.AnzSr & IIf(M01_INTERN = True, "(" & M01.Berechnung.VersagensUrsache & ")", "")
                End If
            End If
            '------------------------------------------------------------------------------------------------------
            'wenn die Anzahl der Schrauben der ersten Anordnung ausreicht, wird deren Berechnung übernommen
            '------------------------------------------------------------------------------------------------------
            If (OptimumOK = True And OptimalBerechnung.AnzSr <= M01.Berechnung.AnzSr) Or OK = False Then
                ' With AnordnungStreckt equal to 1 this stores True; the Else branch stores the
                ' opposite value.
                M01.AnordnungGestreckt = IIf(AnordnungStreckt = 1, True, False)
                M01.Berechnung = OptimalBerechnung
                M01.VarId = AnordnungStreckt
            Else
                M01.AnordnungGestreckt = IIf(AnordnungStreckt = 1, False, True)
                If OK = True Then
                    OptimumOK = True
                End If

                M01.VarId = AnordnungCalc
            End If
        End If
        Return OptimumOK
    End Function
    ''' <summary>
    ''' Checks one screw for one arrangement and returns False at the first rule it breaks, mostly
    ''' with a cause text in VersagensUrsache. The order is: geometry and insulation thickness,
    ''' material and section values, loads and combinations, and screw resistances. Then, per
    ''' combination, it finds the admissible spacing and reduces it in steps of 5 until the GL and
    ''' insulation checks hold. Last come the suction-zone spacings and screw counts. AnordnungID is
    ''' stored as V_Div, while the branches inside follow Eingabe.DaeDruckfest. All results land in
    ''' M01.Berechnung.
    ''' </summary>
    Public Function NachweisBefestigungAufsparrenDaemmungOK(ByRef M01 As StatikM01, ByRef CurSr As PrivateVM_Parameter, ByVal AnordnungID As Integer) As Boolean
        Dim SchraubenZugbemessungsParameter As StatikParameterBalkenBettung
        Dim HA1Sr, HA2Sr As Single
        Dim PalCurPAC, PalCurMAXTRAUFE, PalCurMAXDACH As Single
        Dim PalCurSUMACRINNE As Integer
        Dim LAPP1Sr, LAPP2Sr As Single
        Dim dz13, Hilfsw1, PalCurGLACPALE As Integer
        Dim Hilfsw2 As Single
        Dim bitsh As Single
        Dim i, LED, iStr, DachTyp As Integer
        Dim qv, phi As Single
        Dim CurSrDruck As PrivateVM_Parameter
        Dim qh, qSchnee, qSu, qS0, W0 As Single
        Dim LQSrDae, LQSr, qDaeD, QDruckSr As Single
        Dim exSr, eySr, eSrMax As Single
        Dim PalCur, ALast As Single
        Dim BreakFOR As Boolean
        Dim SchraubWinkel_GRAD, SchraubWinkel_Rad, FaserWinkel_Rad As Single
        Dim SchraubWinkelA_GRAD, SchraubWinkelA_Rad, FaserWinkelA_Rad As Single
        Dim CurSrZug As PrivateVM_Parameter = CurSr

        ' Example: EinSchraubWinkel_GRAD 60 gives SchraubWinkel_GRAD 30, SchraubWinkel_Rad π/6 and
        ' FaserWinkel_Rad π/3, so cos(FaserWinkel_Rad) is 0.5. The A set for the compression screw
        ' is computed from the same input, so both screws share one inclination.
        SchraubWinkel_GRAD = 90 - M01.Eingabe.EinSchraubWinkel_GRAD
        SchraubWinkel_Rad = SchraubWinkel_GRAD / 180 * Math.PI
        FaserWinkel_Rad = Math.PI / 2 - SchraubWinkel_Rad
        CurSrDruck = CurSr
        SchraubWinkelA_GRAD = 90 - M01.Eingabe.EinSchraubWinkel_GRAD
        SchraubWinkelA_Rad = SchraubWinkelA_GRAD / 180 * Math.PI
        FaserWinkelA_Rad = Math.PI / 2 - SchraubWinkelA_Rad
        ' eySr is the offset of the staggered layout; it starts at 5 and becomes eSr/2 for V_Div
        ' 1. eSrMax caps any spacing at 175. iStr is the step of 5 used for rounding down and for
        ' reducing spacings.
        eySr = 5
        eSrMax = 175
        iStr = 5
        ' Fresh arrays on every call: w has 5 entries (indices 0 to 4) and CurSrBem has 12
        ' (indices 0 to 11).
        ReDim M01.Berechnung.w(4)
        ReDim M01.Berechnung.CurSrBem(11)
        ' PalCur is compared with the GL width bGL. Some screw-type groups replace the 2·a2c·d_1
        ' default with 6·d_1, so d_1 0.8 gives 4.8. Too large a value returns False without
        ' touching VersagensUrsache.
        PalCur = 2 * CurSr.a2c * CurSr.d_1

        Select Case CurSr.VM_Typ
            Case "Ecofast ASSY II vz."
                PalCur = 6 * CurSr.d_1
            Case "ASSY 3.0", "ASSY 3.0 SK"
                PalCur = 6 * CurSr.d_1
            Case "DoTec/MZS"
                PalCur = 6 * CurSr.d_1
            Case "Star Drive Vollgewinde", "Star Drive 2 Gewinde", "Rapid Komprex", "Star Drive"
                ' The test is for exactly 1.2 as a Single. That diameter gets 8 and every other
                ' diameter in this group gets 6, so here the value does not scale with d_1.
                If CurSr.d_1 = 1.2F Then
                    PalCur = 8
                Else
                    PalCur = 6
                End If
            Case Else
                PalCur = 2 * CurSr.a2c * CurSr.d_1
        End Select
        If PalCur > M01.Eingabe.bGL Then
            Return False
        End If

        ' d_ges is the full build-up: GL height plus insulation plus tUK1. Example: 8 + 16 + 2.4 =
        ' 26.4. At 30° this divides to 26.4 / 0.866 = 30.5, and with Min_lad_ZU_d·d_1 of 4·0.8 =
        ' 3.2 the screw needs l_s of at least 33.7. An l_s of 30 fails with the geometry cause.
        ' Both angles are equal, so the Min of the cosines is just cos 30°.
        M01.Berechnung.d_ges = M01.Eingabe.hGL + M01.Eingabe.d_Dae + M01.Eingabe.tUK1
        If CurSr.l_s < M01.Berechnung.d_ges / Math.Min(Math.Cos(SchraubWinkel_Rad), Math.Cos(SchraubWinkelA_Rad)) + CurSr.Min_lad_ZU_d * CurSr.d_1 Then
            M01.Berechnung.VersagensUrsache = URSACHE_SCHRAUBE_GEO
            Return False
        End If
        ' Arrangements above 0 need a nonzero bKopf. bKopf also caps the effective GL-side length
        ' in get_SchraubenBemessungswerte.
        If AnordnungID > 0 And CurSr.bKopf = 0 Then
            M01.Berechnung.VersagensUrsache = URSACHE_SCHRAUBE
            Return False
        End If
        ' V_Div later decides how the spacing is split between exSr and eySr, how many screws are
        ' counted per GL, and how Min_eSr is converted at the end. SchraubWnkelGRAD gets back the
        ' input angle, because 90 − (90 − x) = x.
        M01.Berechnung.V_Div = AnordnungID
        M01.Berechnung.SchraubWnkelGRAD = 90 - SchraubWinkel_GRAD
        phi = M01.Eingabe.DN_Grad / 180 * Math.PI

        M01.Berechnung.Sr60Zug.SrFaserWinkel = FaserWinkel_Rad
        M01.Berechnung.Sr60Druck.SrFaserWinkel = FaserWinkelA_Rad
        M01.Berechnung.Sr90.SrFaserWinkel = Math.PI / 2

        ' The rafter spacing e_Sp is used as load width, so area loads times qh become line loads
        ' per rafter. qSchnee holds g + 3/100 and feeds only the permanent components g.s and g.p.
        ' psi2Schnee, 0.5 or 0.7, is used only in combination 4.
        qh = M01.Eingabe.e_Sp
        qSchnee = M01.Eingabe.g + 3 / 100
        qS0 = M01.Eingabe.s_0
        If M01.Eingabe.HuNN1000 = True Then
            M01.Berechnung.psi2Schnee = 0.5
        Else
            M01.Berechnung.psi2Schnee = 0.7
        End If

        ' Berechnung.Schnee must already hold sk and DF_1.mue1; nothing here sets them. The factor
        ' 10000 is undone by the /10000 in s.s and s.p.
        qSu = M01.Berechnung.Schnee.sk * M01.Berechnung.Schnee.DF_1.mue1 * 10000

        ' Fills M01.Berechnung.cp by reference. The second argument is 0 for a gable roof and 1
        ' otherwise. Its Druck, Sog, Rand, Eck and Normal values become w(0) to w(4) below.
        get_cpe_Werte(M01.Eingabe.DN_Grad, IIf(M01.Eingabe.SattelDach = True, 0, 1), M01.Berechnung.cp)

        '-----------------------------------
        'WindGeschwindigkeitsdruck einlesen
        '-----------------------------------
        If M01.Eingabe.qWindDef = 0 Then
            ' Both paths divide by 10000, so a user value in qWindDef has to be in the same unit
            ' as the looked-up pressure. A qWindDef of 0 means no user value.
            W0 = get_Geschwindigkeitsdruck(M01.Eingabe.WLZ, M01.Eingabe.StandortID, M01.Eingabe.hID) / 10000
        Else
            W0 = M01.Eingabe.qWindDef / 10000
        End If

        ' Sets per-type insulation thickness limits and nueMaxSigDae, which is 1.1 for every
        ' listed type. A type not listed has no thickness limit and keeps whatever nueMaxSigDae an
        ' earlier run left in Berechnung. Example for the four-type group: d_Dae 35 passes with
        ' ordinary insulation (limit 40) but fails when pressure-resistant (limit 30).
        Select Case CurSr.VM_Typ
            Case "TWIN UD"
                ' Insulation thinner than 6 fails with the thickness cause.
                If M01.Eingabe.d_Dae < 6 Then
                    M01.Berechnung.VersagensUrsache = URSACHE_DAEM_DICKE
                    Return False
                End If
                M01.Berechnung.nueMaxSigDae = 1.1
            Case "WT-T"
                M01.Berechnung.nueMaxSigDae = 1.1
                ' The ParaWT angles are read by the type-specific resistance routine. ALFA is 0
                ' for all three sets; BETA is the input screw angle for the two inclined sets (60
                ' in the example above) and 90 for Sr90.
                M01.Berechnung.Sr60Zug.ParaWT.ALFA_Grad = 0
                M01.Berechnung.Sr60Zug.ParaWT.BETA_Grad = 90 - SchraubWinkel_GRAD
                M01.Berechnung.Sr60Druck.ParaWT.ALFA_Grad = 0
                M01.Berechnung.Sr60Druck.ParaWT.BETA_Grad = 90 - SchraubWinkelA_GRAD
                M01.Berechnung.Sr90.ParaWT.ALFA_Grad = 0
                M01.Berechnung.Sr90.ParaWT.BETA_Grad = 90
            Case "ASSY VG"
                M01.Berechnung.nueMaxSigDae = 1.1
            Case "ASSY ISOTOP"
                If M01.Eingabe.d_Dae < 6 Or M01.Eingabe.d_Dae > 26 Then
                    M01.Berechnung.VersagensUrsache = URSACHE_DAEM_DICKE
                    Return False
                End If
                M01.Berechnung.nueMaxSigDae = 1.1
            Case "Ecofast ASSY II vz.", "ASSY 3.0", "ASSY 3.0 SK"
                M01.Berechnung.nueMaxSigDae = 1.1
            Case "DoTec/MZS"
                M01.Berechnung.nueMaxSigDae = 1.1
            Case "Star Drive Vollgewinde", "Star Drive 2 Gewinde", "Rapid Komprex", "Star Drive"
                If M01.Eingabe.d_Dae < 5 Or (M01.Eingabe.DaeDruckfest = True And M01.Eingabe.d_Dae > 30) Or (M01.Eingabe.DaeDruckfest = False And M01.Eingabe.d_Dae > 40) Then
                    M01.Berechnung.VersagensUrsache = URSACHE_DAEM_DICKE
                    Return False
                End If
                M01.Berechnung.nueMaxSigDae = 1.1
        End Select

        '------------------------------------------------------------
        'Setzen der Materialgruppen (Nadelholz oder Laubholz)     ***
        '------------------------------------------------------------
        If M01.Eingabe.MatGLisNH = True Then
            ' The material group index goes to get_kMod. The GL group is 1 when MatGLisNH;
            ' otherwise it is 11 for MatIndexGL 136 and 7 for any other index. The rafter group is
            ' always 1.
            M01.Berechnung.Sr60Zug.MatGrpIndexGL = 1
            M01.Berechnung.Sr60Druck.MatGrpIndexGL = 1
            M01.Berechnung.Sr90.MatGrpIndexGL = 1
        Else
            If M01.Eingabe.MatIndexGL = 136 Then
                M01.Berechnung.Sr60Zug.MatGrpIndexGL = 11
                M01.Berechnung.Sr60Druck.MatGrpIndexGL = 11
                M01.Berechnung.Sr90.MatGrpIndexGL = 11
            Else
                M01.Berechnung.Sr60Zug.MatGrpIndexGL = 7
                M01.Berechnung.Sr60Druck.MatGrpIndexGL = 7
                M01.Berechnung.Sr90.MatGrpIndexGL = 7
            End If
        End If

        M01.Berechnung.Sr60Zug.MatGrpIndexSp = 1
        M01.Berechnung.Sr60Druck.MatGrpIndexSp = 1
        M01.Berechnung.Sr90.MatGrpIndexSp = 1

        'für Zugnachweis 
        M01.Berechnung.charWerteGL = get_charFestigkeiten(M01.Eingabe.MatIndexGL, M01.Eingabe.hGL)
        ' The GL characteristic values depend on material and height hGL; the rafter values are
        ' fetched with height 0. Their ROH densities are copied into all three screw sets as
        ' head-side and tip-side density before get_SchraubenBemessungswerte reads them.
        M01.Berechnung.Sr60Zug.RohSrKopf = M01.Berechnung.charWerteGL.ROH
        M01.Berechnung.Sr60Druck.RohSrKopf = M01.Berechnung.charWerteGL.ROH
        M01.Berechnung.Sr90.RohSrKopf = M01.Berechnung.charWerteGL.ROH
        M01.Berechnung.charWerteSp = get_charFestigkeiten(M01.Eingabe.MatIndexSp, 0)
        M01.Berechnung.Sr60Zug.RohSrSpitze = M01.Berechnung.charWerteSp.ROH
        M01.Berechnung.Sr60Druck.RohSrSpitze = M01.Berechnung.charWerteSp.ROH
        M01.Berechnung.Sr90.RohSrSpitze = M01.Berechnung.charWerteSp.ROH

        '-------------------------------------
        'DAEMMSTOFF EINLESEN ----------
        '-------------------------------------
        If M01.Eingabe.DaeDruckfest = True Then
            ' Only the pressure-resistant case fills the bedded-beam parameters; the other path
            ' never calls Endlich_elastisch_gebetteter_Balken. E_GL is the characteristic E_0mean
            ' when MatGLisNH, else 198 for index 136 and 400 otherwise.
            With SchraubenZugbemessungsParameter
                .b_GL = M01.Eingabe.bGL
                .h_GL = M01.Eingabe.hGL
                .Daemmstoff1.d = M01.Eingabe.d_Dae
                .Daemmstoff1.E_Modul = M01.Eingabe.E_Dae
                If M01.Eingabe.MatGLisNH = True Then
                    .E_GL = M01.Berechnung.charWerteGL.E_0mean
                ElseIf M01.Eingabe.MatIndexGL = 136 Then
                    .E_GL = 198
                Else
                    .E_GL = 400
                End If
                .ZweiLagig = False
            End With

            ' ALast is the smallest admissible spacing. Example with l_s 30 and FaserWinkel π/3:
            ' pressure-resistant gives max(30, 15) = 30; otherwise 30·(0.5 + 0.5) + 5·0.8 = 34.
            ' Any spacing or exSr below ALast fails.
            ALast = Max(30, CurSr.l_s * Math.Cos(FaserWinkel_Rad))
        Else
            ALast = Max(30, CurSr.l_s * (Math.Cos(FaserWinkel_Rad) + Math.Cos(FaserWinkelA_Rad)) + 5 * CurSr.d_1)
        End If

        ' Example: bGL 6 and hGL 8 give A 48 and W_y 64. A screw with d_1 1.0 (above 0.8) reduces
        ' these to A_n 40 and W_yn 53.3, while thinner screws keep the gross values.
        M01.Berechnung.A = M01.Eingabe.bGL * M01.Eingabe.hGL
        M01.Berechnung.W_y = M01.Eingabe.bGL * M01.Eingabe.hGL ^ 2 / 6

        If CurSr.d_1 > 0.8 Then
            M01.Berechnung.A_n = (M01.Eingabe.bGL - CurSr.d_1) * M01.Eingabe.hGL
            M01.Berechnung.W_yn = (M01.Eingabe.bGL - CurSr.d_1) * M01.Eingabe.hGL ^ 2 / 6
        Else
            M01.Berechnung.A_n = M01.Berechnung.A
            M01.Berechnung.W_yn = M01.Berechnung.W_y
        End If

        ' p is the component along the slope (sin φ) and s the one perpendicular to it (cos φ).
        ' Snow is scaled by cos² and cos·sin because qSu acts on the horizontal projection. All
        ' loads are divided by 10000.
        M01.Berechnung.g.s = qSchnee * qh * Math.Cos(phi) / 10000
        M01.Berechnung.g.p = qSchnee * qh * Math.Sin(phi) / 10000
        M01.Berechnung.s.s = qSu * qh * Math.Cos(phi) ^ 2 / 10000
        M01.Berechnung.s.p = qSu * qh * Math.Cos(phi) * Math.Sin(phi) / 10000

        ' Wind fills only the perpendicular s part. The p parts of w stay 0 from the ReDim.
        M01.Berechnung.w(0).s = M01.Berechnung.cp.Druck * W0 * qh
        M01.Berechnung.w(1).s = M01.Berechnung.cp.Sog * W0 * qh
        M01.Berechnung.w(2).s = M01.Berechnung.cp.Rand * W0 * qh
        M01.Berechnung.w(3).s = M01.Berechnung.cp.Eck * W0 * qh
        M01.Berechnung.w(4).s = M01.Berechnung.cp.Normal * W0 * qh

        ' MannLast is a unit load of 1 times qh, split by the roof slope like the permanent load.
        M01.Berechnung.MannLast.p = 1 * qh * Math.Sin(phi) / 10000
        M01.Berechnung.MannLast.s = 1 * qh * Math.Cos(phi) / 10000


        ' Twelve combinations are built. LED is the duration index later passed to get_kMod.
        ' Combinations 0 to 4 and 9 factor g by 1.35 and variable loads by 1.5. Combinations 5 to
        ' 8 pair 0.9·g with the suction coefficients Sog, Rand, Eck and Normal.
        M01.Berechnung.CurSrBem(0).LED = 1
        M01.Berechnung.CurSrBem(0).q.p = 1.35 * M01.Berechnung.g.p
        M01.Berechnung.CurSrBem(0).q.s = 1.35 * M01.Berechnung.g.s
        ' The duration index of combinations 1 and 10 is 4 when HuNN1000 and 3 otherwise.
        M01.Berechnung.CurSrBem(1).LED = IIf(M01.Eingabe.HuNN1000 = True, 4, 3)
        M01.Berechnung.CurSrBem(1).q.p = 1.35 * M01.Berechnung.g.p + 1.5 * M01.Berechnung.s.p
        M01.Berechnung.CurSrBem(1).q.s = 1.35 * M01.Berechnung.g.s + 1.5 * M01.Berechnung.s.s
        M01.Berechnung.CurSrBem(2).LED = 4
        M01.Berechnung.CurSrBem(2).q.p = 1.35 * M01.Berechnung.g.p
        M01.Berechnung.CurSrBem(2).q.s = 1.35 * M01.Berechnung.g.s + 1.5 * M01.Berechnung.w(0).s
        M01.Berechnung.CurSrBem(3).LED = 4
        M01.Berechnung.CurSrBem(3).q.p = 1.35 * M01.Berechnung.g.p + 1.5 * M01.Berechnung.s.p
        M01.Berechnung.CurSrBem(3).q.s = 1.35 * M01.Berechnung.g.s + 1.5 * M01.Berechnung.s.s + 1.5 * 0.6 * M01.Berechnung.w(0).s
        M01.Berechnung.CurSrBem(4).LED = 4
        M01.Berechnung.CurSrBem(4).q.p = 1.35 * M01.Berechnung.g.p + 1.5 * M01.Berechnung.psi2Schnee * M01.Berechnung.s.p
        M01.Berechnung.CurSrBem(4).q.s = 1.35 * M01.Berechnung.g.s + 1.5 * M01.Berechnung.w(0).s + 1.5 * M01.Berechnung.psi2Schnee * M01.Berechnung.s.s
        M01.Berechnung.CurSrBem(5).LED = 4
        M01.Berechnung.CurSrBem(5).q.p = 0.9 * M01.Berechnung.g.p
        M01.Berechnung.CurSrBem(5).q.s = 0.9 * M01.Berechnung.g.s + 1.5 * M01.Berechnung.w(1).s
        M01.Berechnung.CurSrBem(6).LED = 4
        M01.Berechnung.CurSrBem(6).q.p = 0.9 * M01.Berechnung.g.p
        M01.Berechnung.CurSrBem(6).q.s = 0.9 * M01.Berechnung.g.s + 1.5 * M01.Berechnung.w(2).s
        M01.Berechnung.CurSrBem(7).LED = 4
        M01.Berechnung.CurSrBem(7).q.p = 0.9 * M01.Berechnung.g.p
        M01.Berechnung.CurSrBem(7).q.s = 0.9 * M01.Berechnung.g.s + 1.5 * M01.Berechnung.w(3).s
        M01.Berechnung.CurSrBem(8).LED = 4
        M01.Berechnung.CurSrBem(8).q.p = 0.9 * M01.Berechnung.g.p
        M01.Berechnung.CurSrBem(8).q.s = 0.9 * M01.Berechnung.g.s + 1.5 * M01.Berechnung.w(4).s
        M01.Berechnung.CurSrBem(9).LED = 5
        M01.Berechnung.CurSrBem(9).q.p = 1.35 * M01.Berechnung.g.p + 1.5 * M01.Berechnung.MannLast.p
        M01.Berechnung.CurSrBem(9).q.s = 1.35 * M01.Berechnung.g.s + 1.5 * M01.Berechnung.MannLast.s
        M01.Berechnung.CurSrBem(10).LED = IIf(M01.Eingabe.HuNN1000 = True, 4, 3)
        ' Combinations 10 and 11 take g unfactored with 2.3 times snow. The loop below evaluates
        ' them only when NorddtTiefebene.
        M01.Berechnung.CurSrBem(10).q.p = M01.Berechnung.g.p + 2.3 * M01.Berechnung.s.p
        M01.Berechnung.CurSrBem(10).q.s = M01.Berechnung.g.s + 2.3 * M01.Berechnung.s.s
        M01.Berechnung.CurSrBem(11).LED = 4
        M01.Berechnung.CurSrBem(11).q.p = M01.Berechnung.g.p + 2.3 * M01.Berechnung.s.p
        M01.Berechnung.CurSrBem(11).q.s = M01.Berechnung.g.s + 2.3 * M01.Berechnung.s.s + 0.5 * M01.Berechnung.w(0).s

        '------------------------------------------------------------
        'Schraubenzugbemessungswerte
        '------------------------------------------------------------
        If get_SchraubenBemessungswerte(M01.Eingabe, M01.Berechnung.d_ges, SchraubWinkel_Rad, CurSrZug, M01.Berechnung.Sr60Zug, M01.Berechnung.k1, M01.Berechnung.k2) = False Then
            ' get_SchraubenBemessungswerte returns False only when the required screw length
            ' exceeds l_s, so this is reported with the geometry cause.
            M01.Berechnung.VersagensUrsache = URSACHE_SCHRAUBE_GEO
            Return False
        Else
            CurSr = CurSrZug
        End If
        '------------------------------------------------------------
        'Schraubendruckbemessungswerte
        '------------------------------------------------------------
        If M01.Eingabe.DaeDruckfest = False Then
            ' The compression set is needed only with ordinary insulation. The pressure-resistant
            ' case is checked with the tension set and the 90° set.
            If get_SchraubenBemessungswerte(M01.Eingabe, M01.Berechnung.d_ges, SchraubWinkelA_Rad, CurSrDruck, M01.Berechnung.Sr60Druck, M01.Berechnung.k1, M01.Berechnung.k2) = False Then
                M01.Berechnung.VersagensUrsache = URSACHE_SCHRAUBE_GEO
                Return False
            End If

        End If
        '------------------------------------------------------------
        'Schrauben 90°-Bemessungswerte
        '------------------------------------------------------------
        get_SchraubenBemessungswerte(M01.Eingabe, M01.Berechnung.d_ges, 0, CurSr, M01.Berechnung.Sr90, M01.Berechnung.k1, M01.Berechnung.k2)

        'Abstände zwischen den Schrauben
        M01.Berechnung.e1Sr = 0
        ' Min_eSr 0 means no combination has set a limit yet. The spacing caps inside the loop
        ' rely on that.
        M01.Berechnung.e2Sr = 0
        M01.Berechnung.e3Sr = 0
        M01.Berechnung.Min_eSr = 0

        ' LED is reused here as the last combination index: 11 adds combinations 10 and 11, and 9
        ' stops before them.
        If M01.Eingabe.NorddtTiefebene = True Then
            LED = 11
        Else
            LED = 9
        End If

        ' For each combination the loop takes k_mod, builds design resistances, and runs a Do loop
        ' that finds the largest spacing passing every check. Min_eSr ends as the smallest spacing
        ' over all combinations.
        For i = 0 To LED
            BreakFOR = False
            M01.Berechnung.Sr60Zug.k_modGL = get_kMod(M01.Berechnung.Sr60Zug.MatGrpIndexGL, 2, M01.Berechnung.CurSrBem(i).LED)
            M01.Berechnung.Sr60Druck.k_modGL = get_kMod(M01.Berechnung.Sr60Druck.MatGrpIndexGL, 2, M01.Berechnung.CurSrBem(i).LED)
            M01.Berechnung.Sr60Zug.k_modSp = get_kMod(M01.Berechnung.Sr60Zug.MatGrpIndexSp, 1, M01.Berechnung.CurSrBem(i).LED)
            M01.Berechnung.Sr60Druck.k_modSp = get_kMod(M01.Berechnung.Sr60Druck.MatGrpIndexSp, 1, M01.Berechnung.CurSrBem(i).LED)
            '-----------------------------------
            'ermitteln der Bemessungswerte (Zug/Druck)
            M01.Berechnung.CurSrBem(i).R_axdGL_Zug = M01.Berechnung.Sr60Zug.k_modGL * M01.Berechnung.Sr60Zug.R_axkGL_Zug / 1.3
            ' Design resistance is k_mod·R_k/1.3; for example k_mod 0.9 and R_k 5.2 give 3.6.
            ' k_mod is fetched with 2 for the GL side and 1 for the rafter side. The weaker of GL
            ' side and rafter side governs, and for compression R_kid caps it as well.
            M01.Berechnung.CurSrBem(i).R_axdSp_Zug = M01.Berechnung.Sr60Zug.k_modSp * M01.Berechnung.Sr60Zug.R_axkSp_Zug / 1.3
            M01.Berechnung.CurSrBem(i).R_axd_Zug = Min(M01.Berechnung.CurSrBem(i).R_axdGL_Zug, M01.Berechnung.CurSrBem(i).R_axdSp_Zug)

            M01.Berechnung.CurSrBem(i).R_axdGL_Druck = M01.Berechnung.Sr60Druck.k_modGL * M01.Berechnung.Sr60Druck.R_axkGL_Druck / 1.3
            M01.Berechnung.CurSrBem(i).R_axdSp_Druck = M01.Berechnung.Sr60Druck.k_modSp * M01.Berechnung.Sr60Druck.R_axkSp_Druck / 1.3
            M01.Berechnung.CurSrBem(i).R_axd_Druck = Min(M01.Berechnung.CurSrBem(i).R_axdGL_Druck, M01.Berechnung.CurSrBem(i).R_axdSp_Druck, M01.Berechnung.Sr60Druck.R_kid)

            If M01.Eingabe.DaeDruckfest = True Then
                ' The 90° set (angle 0, so cos is 1 and lengths are straight) is used only for
                ' pressure-resistant insulation. Elsewhere R_axd90 stays 0 from the ReDim.
                M01.Berechnung.Sr90.k_modGL = get_kMod(M01.Berechnung.Sr90.MatGrpIndexGL, 2, M01.Berechnung.CurSrBem(i).LED)
                M01.Berechnung.Sr90.k_modSp = get_kMod(M01.Berechnung.Sr90.MatGrpIndexSp, 1, M01.Berechnung.CurSrBem(i).LED)

                M01.Berechnung.CurSrBem(i).R_axdGL90 = M01.Berechnung.Sr90.k_modGL * M01.Berechnung.Sr90.R_axkGL_Zug / 1.3
                M01.Berechnung.CurSrBem(i).R_axdSp90 = M01.Berechnung.Sr90.k_modSp * M01.Berechnung.Sr90.R_axkSp_Zug / 1.3
                M01.Berechnung.CurSrBem(i).R_axd90 = Min(M01.Berechnung.CurSrBem(i).R_axdGL90, M01.Berechnung.CurSrBem(i).R_axdSp90)
            End If
            ' On the first pass (BreakFOR False) eSr is derived from capacity. Each retry keeps
            ' the eSr already reduced by iStr and repeats only the checks.
            Do
                If M01.Eingabe.DaeDruckfest = True Then
                    If BreakFOR = False Then
                        ' The axial screw force for a spacing is q.p·eSr / cos(FaserWinkel), so
                        ' capacity gives the spacing. Example: R_axd_Zug 3.0, cos 0.5 and q.p 0.02
                        ' give 75. A q.p of 0 yields Single infinity, which the 175 cap replaces.
                        M01.Berechnung.CurSrBem(i).eSr = M01.Berechnung.CurSrBem(i).R_axd_Zug * Math.Cos(FaserWinkel_Rad) / M01.Berechnung.CurSrBem(i).q.p
                        '----------------------------------------
                        'Abstand begrenzen
                        '----------------------------------------
                        If M01.Berechnung.CurSrBem(i).eSr > eSrMax Then
                            M01.Berechnung.CurSrBem(i).eSr = eSrMax
                        End If

                        ' Once an earlier combination has set Min_eSr, later spacings are capped
                        ' at it, so Min_eSr can only stay the same or shrink.
                        If M01.Berechnung.Min_eSr > 0 And M01.Berechnung.CurSrBem(i).eSr > M01.Berechnung.Min_eSr Then
                            M01.Berechnung.CurSrBem(i).eSr = M01.Berechnung.Min_eSr
                        Else
                            M01.Berechnung.VersagensUrsache = URSACHE_SCHRAUBE
                        End If
                    End If

                    '------------------------------------------------------------------------------------------------
                    'Belastung des Daemmstoffes
                    '------------------------------------------------------------------------------------------------
                    qDaeD = M01.Berechnung.CurSrBem(i).q.s * eDachlatten
                    '------------------------------------------------------------------------------------------------
                    'Kraft am elastisch gebetteten Balken
                    '------------------------------------------------------------------------------------------------
                    QDruckSr = M01.Berechnung.CurSrBem(i).q.p * M01.Berechnung.CurSrBem(i).eSr * Math.Tan(FaserWinkel_Rad)
                    ' qDaeD is q.s gathered over the 35 cm width. QDruckSr is the force on the
                    ' bedded beam from the parallel load over one spacing,
                    ' q.p·eSr·tan(FaserWinkel).
                    SchraubenZugbemessungsParameter.eSr = M01.Berechnung.CurSrBem(i).eSr

                    '------------------------------------------------------------------------------------------------
                    'oberen und unteren Einspann-MOMENTE  ***
                    '------------------------------------------------------------------------------------------------
                    If i <> 6 And i <> 7 And i <> 8 Then
                        ' Combinations 6 to 8 skip the bedded beam. The moments copied next then
                        ' come from the previous call, but those indices are zeroed before the
                        ' checks below.
                        Endlich_elastisch_gebetteter_Balken(qDaeD, QDruckSr, SchraubenZugbemessungsParameter)
                    End If
                    M01.Berechnung.MFe = SchraubenZugbemessungsParameter.minM
                    M01.Berechnung.Mst = SchraubenZugbemessungsParameter.maxM
                    M01.Berechnung.SigDae = SchraubenZugbemessungsParameter.SigmaD


                    'Abstände unter Sogbelastung
                    If M01.Berechnung.CurSrBem(i).q.s < 0 Then
                        ' Suction spacings are found only in this pressure-resistant branch and
                        ' only under negative q.s. e2Sr comes from combination 6 (Rand), e3Sr from
                        ' 7 (Eck) and e1Sr from 8 (Normal). Each is R_axd90/|q.s| capped at 300;
                        ' for example 2.4 / 0.016 = 150.
                        Select Case i
                            Case 6
                                If M01.Berechnung.e2Sr = 0 Or M01.Berechnung.CurSrBem(i).R_axd90 / M01.Berechnung.CurSrBem(i).q.s > M01.Berechnung.e2Sr Then
                                    M01.Berechnung.e2Sr = M01.Berechnung.CurSrBem(i).R_axd90 / Math.Abs(M01.Berechnung.CurSrBem(i).q.s)
                                    If M01.Berechnung.e2Sr > 300 Then
                                        M01.Berechnung.e2Sr = 300
                                    End If
                                End If
                            Case 7
                                If M01.Berechnung.e3Sr = 0 Or M01.Berechnung.CurSrBem(i).R_axd90 / M01.Berechnung.CurSrBem(i).q.s > M01.Berechnung.e3Sr Then
                                    M01.Berechnung.e3Sr = M01.Berechnung.CurSrBem(i).R_axd90 / Math.Abs(M01.Berechnung.CurSrBem(i).q.s)
                                    If M01.Berechnung.e3Sr > 300 Then
                                        M01.Berechnung.e3Sr = 300
                                    End If
                                End If
                            Case 8
                                If M01.Berechnung.e1Sr = 0 Or M01.Berechnung.CurSrBem(i).R_axd90 / M01.Berechnung.CurSrBem(i).q.s > M01.Berechnung.e1Sr Then
                                    M01.Berechnung.e1Sr = M01.Berechnung.CurSrBem(i).R_axd90 / Math.Abs(M01.Berechnung.CurSrBem(i).q.s)
                                    If M01.Berechnung.e1Sr > 300 Then
                                        M01.Berechnung.e1Sr = 300
                                    End If
                                End If
                        End Select

                    End If

                    ' With pressure-resistant insulation the full spacing is the span checked
                    ' below.
                    exSr = M01.Berechnung.CurSrBem(i).eSr

                Else
                    ' A compression resistance of zero or less fails at once, since it would be a
                    ' divisor in the spacing.
                    If M01.Berechnung.CurSrBem(i).R_axd_Druck <= 0 Then
                        M01.Berechnung.VersagensUrsache = URSACHE_SCHRAUBE
                        Return False
                    End If

                    If BreakFOR = False Then

                        '----------------------------------------
                        'Berechnung der Bemessungswerte
                        '----------------------------------------
                        qDaeD = -(M01.Berechnung.CurSrBem(i).q.s / Math.Sin(FaserWinkelA_Rad) + (M01.Berechnung.CurSrBem(i).q.p * Math.Tan(FaserWinkelA_Rad) - M01.Berechnung.CurSrBem(i).q.s) / (Math.Cos(FaserWinkel_Rad) * Math.Tan(FaserWinkelA_Rad) + Math.Sin(FaserWinkel_Rad)) * Math.Sin(FaserWinkel_Rad) / Math.Sin(FaserWinkelA_Rad))

                        ' qDaeD and QDruckSr resolve q.p and q.s onto the tension screw
                        ' (FaserWinkel) and the compression screw (FaserWinkelA). A negative
                        ' result is carried by the compression resistance and a positive one by
                        ' tension. Resistance over force gives a spacing, and eSr takes the
                        ' smallest of both and 175.
                        If qDaeD < 0 Then
                            LQSrDae = M01.Berechnung.CurSrBem(i).R_axd_Druck / Math.Abs(qDaeD)
                        Else
                            LQSrDae = M01.Berechnung.CurSrBem(i).R_axd_Zug / qDaeD
                        End If

                        QDruckSr = (M01.Berechnung.CurSrBem(i).q.p * Math.Tan(FaserWinkelA_Rad) - M01.Berechnung.CurSrBem(i).q.s) / (Math.Cos(FaserWinkel_Rad) * Math.Tan(FaserWinkelA_Rad) + Math.Sin(FaserWinkel_Rad))
                        If QDruckSr < 0 Then
                            LQSr = M01.Berechnung.CurSrBem(i).R_axd_Druck / Math.Abs(QDruckSr)
                        Else
                            LQSr = M01.Berechnung.CurSrBem(i).R_axd_Zug / QDruckSr
                        End If

                        M01.Berechnung.CurSrBem(i).eSr = Min(LQSrDae, LQSr, eSrMax)
                        If M01.Berechnung.CurSrBem(i).eSr > eSrMax Then
                            M01.Berechnung.CurSrBem(i).eSr = eSrMax
                        End If

                        If M01.Berechnung.Min_eSr > 0 And M01.Berechnung.CurSrBem(i).eSr > M01.Berechnung.Min_eSr Then
                            M01.Berechnung.CurSrBem(i).eSr = M01.Berechnung.Min_eSr
                        Else
                            M01.Berechnung.VersagensUrsache = URSACHE_SCHRAUBE
                        End If
                    End If
                    ' V_Div 1 splits eSr into two equal halves. It also overwrites eySr, and later
                    ' combinations keep that value. V_Div 2 keeps the offset of 5. Example eSr 70:
                    ' V_Div 1 gives 35 and 35, V_Div 2 gives exSr 65.
                    If M01.Berechnung.V_Div = 1 Then
                        exSr = M01.Berechnung.CurSrBem(i).eSr / 2
                        eySr = M01.Berechnung.CurSrBem(i).eSr / 2
                    Else
                        exSr = M01.Berechnung.CurSrBem(i).eSr - eySr
                    End If
                    ' Insulation pressure is not checked on this path, so it can never trigger the
                    ' pressure cause.
                    M01.Berechnung.SigDae = 0

                End If
                ' Rounds down to a multiple of 5, for example 73.4 to 70. exSr was computed before
                ' rounding and keeps its value.
                M01.Berechnung.CurSrBem(i).eSr = Fix(M01.Berechnung.CurSrBem(i).eSr / iStr) * iStr

                '------------------------------------------------------------------------------------------------
                ' Mindestabstand prüfen
                '------------------------------------------------------------------------------------------------
                If M01.Berechnung.CurSrBem(i).eSr < ALast Or exSr < ALast Then
                    If BreakFOR = False Then
                        M01.Berechnung.VersagensUrsache = URSACHE_SCHRAUBE
                    End If
                    Return False
                End If

                'Auflagerkräfte [qv,d] und Endmoment [M E] und maximales Feldmoment [M st]
                If M01.Eingabe.DaeDruckfest = False Then
                    ' With ordinary insulation, the support force qv, end moment MFe and field
                    ' moment Mst come from the two-screw frame over exSr and eySr. The
                    ' pressure-resistant case took them from the bedded beam.
                    qv = M01.Berechnung.CurSrBem(i).q.p * (exSr + eySr) / (1 / Math.Tan(FaserWinkelA_Rad) + 1 / Math.Tan(FaserWinkel_Rad)) - M01.Berechnung.CurSrBem(i).q.s * (exSr + eySr) * Math.Sin(Math.PI - FaserWinkelA_Rad) * Math.Sin(FaserWinkel_Rad) / Math.Sin(FaserWinkelA_Rad + FaserWinkel_Rad)
                    M01.Berechnung.MFe = Math.Abs(M01.Berechnung.CurSrBem(i).q.s * exSr ^ 2 / 12 + eySr / (exSr + eySr) * qv * exSr / 2)
                    M01.Berechnung.Mst = Math.Abs(M01.Berechnung.CurSrBem(i).q.s * exSr ^ 2 / 8 + eySr / (exSr + eySr) * qv * exSr)
                End If

                ' Nachweis der GL auf Druck und Biegung
                If i <> 6 And i <> 7 And i <> 8 Then
                    ' Slenderness is exSr over the radius of gyration hGL/√12. For hGL 8 that
                    ' radius is 2.31, so exSr 60 gives about 26. get_ParaDIN1052Abs10_3_1 then
                    ' sets k_c in cNW.
                    M01.Berechnung.cNW.lamda = exSr / (M01.Eingabe.hGL / Math.Sqrt(12))

                    get_ParaDIN1052Abs10_3_1(M01.Berechnung.charWerteGL, M01.Berechnung.cNW)

                    ' Each utilization adds an axial share (q.p·exSr over 3 or 2, divided by area
                    ' and strength) to MFe or Mst over section modulus and f_mk, then scales by
                    ' 1.3/k_modGL. nueStZ uses the net area with f_t0k; nueStD uses the gross area
                    ' with f_c0k and the net modulus. Any value above 1 fails.
                    M01.Berechnung.nueFe = (Math.Abs(M01.Berechnung.CurSrBem(i).q.p) * exSr / 3 / M01.Berechnung.A / (M01.Berechnung.cNW.k_c * M01.Berechnung.charWerteGL.f_c0k) + Math.Abs(M01.Berechnung.MFe) / M01.Berechnung.W_y / M01.Berechnung.charWerteGL.f_mk) / M01.Berechnung.Sr60Zug.k_modGL * 1.3
                    M01.Berechnung.nueStZ = (Math.Abs(M01.Berechnung.CurSrBem(i).q.p) * exSr / 2 / M01.Berechnung.A_n / M01.Berechnung.charWerteGL.f_t0k + Math.Abs(M01.Berechnung.Mst) / M01.Berechnung.W_yn / M01.Berechnung.charWerteGL.f_mk) / M01.Berechnung.Sr60Zug.k_modGL * 1.3
                    M01.Berechnung.nueStD = (Math.Abs(M01.Berechnung.CurSrBem(i).q.p) * exSr / 2 / M01.Berechnung.A / M01.Berechnung.charWerteGL.f_c0k + Math.Abs(M01.Berechnung.Mst) / M01.Berechnung.W_yn / M01.Berechnung.charWerteGL.f_mk) / M01.Berechnung.Sr60Zug.k_modGL * 1.3
                Else
                    ' The suction-only combinations 6 to 8 run no GL or insulation check.
                    M01.Berechnung.nueFe = 0
                    M01.Berechnung.nueStZ = 0
                    M01.Berechnung.nueStD = 0
                    M01.Berechnung.SigDae = 0
                End If

                ' On any failed check eSr drops by 5, the cause is recorded, and the Do loop
                ' retries unless eSr is now below ALast. Example: 70 fails, then 65 is tried. exSr
                ' follows from the reduced eSr on the next pass.
                If M01.Berechnung.nueFe > 1 Or M01.Berechnung.nueStD > 1 Or M01.Berechnung.nueStZ > 1 Or M01.Berechnung.SigDae > M01.Berechnung.nueMaxSigDae * M01.Eingabe.Sima10 Then
                    M01.Berechnung.CurSrBem(i).eSr = M01.Berechnung.CurSrBem(i).eSr - iStr
                    If M01.Berechnung.nueFe > 1 Or M01.Berechnung.nueStD > 1 Or M01.Berechnung.nueStZ > 1 Then
                        M01.Berechnung.VersagensUrsache = URSACHE_GL
                    Else
                        M01.Berechnung.VersagensUrsache = URSACHE_DAEM_PRESSUNG
                    End If
                    If M01.Berechnung.CurSrBem(i).eSr < ALast Then
                        Return False
                    End If
                    BreakFOR = True
                Else
                    BreakFOR = False
                End If
            Loop While BreakFOR = True
            If M01.Berechnung.CurSrBem(i).eSr < ALast Then
                Return False
            End If
            ' Combination 0 always sets Min_eSr, and each later combination can only lower it.
            If i = 0 Or M01.Berechnung.CurSrBem(i).eSr < M01.Berechnung.Min_eSr Then
                M01.Berechnung.Min_eSr = M01.Berechnung.CurSrBem(i).eSr
            End If
        Next i

        ' The suction spacings are rounded down to multiples of 5, the same as eSr.
        M01.Berechnung.e1Sr = Fix(M01.Berechnung.e1Sr / iStr) * iStr
        M01.Berechnung.e2Sr = Fix(M01.Berechnung.e2Sr / iStr) * iStr
        M01.Berechnung.e3Sr = Fix(M01.Berechnung.e3Sr / iStr) * iStr

        ' Once any suction spacing exists, an unset edge or corner spacing becomes 300. e1Sr gets
        ' no default and stays 0 when unset.
        If M01.Berechnung.e1Sr > 0 Or Not (M01.Berechnung.e2Sr = 0 And M01.Berechnung.e3Sr = 0) Then

            If M01.Berechnung.e2Sr = 0 Then M01.Berechnung.e2Sr = 300
            If M01.Berechnung.e3Sr = 0 Then M01.Berechnung.e3Sr = 300
        End If
        '------------------------------------------------------------------------------------------------
        'Restriktionen: e_1Sr >= e_2Sr >= e_3Sr
        '------------------------------------------------------------------------------------------------
        If M01.Berechnung.e1Sr > 0 And M01.Berechnung.e2Sr > M01.Berechnung.e1Sr Then
            M01.Berechnung.e2Sr = M01.Berechnung.e1Sr
        End If
        If M01.Berechnung.e1Sr > 0 And M01.Berechnung.e3Sr > M01.Berechnung.e1Sr Then
            M01.Berechnung.e3Sr = M01.Berechnung.e1Sr
        End If
        If M01.Berechnung.e2Sr < M01.Berechnung.e3Sr Then
            M01.Berechnung.e3Sr = M01.Berechnung.e2Sr
        End If

        '-------------------------------------------------------------
        ' Anzahl der Schrauben
        '-------------------------------------------------------------
        If M01.Eingabe.SattelDach = True Then
            DachTyp = 0
        Else
            DachTyp = 1
        End If
        ' DachTyp is 0 for a gable roof and 1 otherwise. For type 1 the rafter length and the area
        ' HA1Sr/HA2Sr are the full values.
        Select Case DachTyp
            Case 0
                ' The selector is the constant "MELLENIA", so that branch applies to a gable roof:
                ' LAPP1Sr = L_Sp, LAPP2Sr = 2 × L_Sp, HA1Sr = A_Dach / 2.
                Select Case "MELLENIA"
                    Case "GALDETRA"
                        LAPP1Sr = M01.Eingabe.L_Sp
                        LAPP2Sr = 2 * M01.Eingabe.L_Sp
                        HA1Sr = M01.Eingabe.A_Dach
                        HA2Sr = 2 * M01.Eingabe.A_Dach
                    Case "MELLENIA"
                        LAPP1Sr = M01.Eingabe.L_Sp
                        LAPP2Sr = 2 * M01.Eingabe.L_Sp
                        HA1Sr = 0.5 * M01.Eingabe.A_Dach
                        HA2Sr = M01.Eingabe.A_Dach
                    Case Else
                        LAPP1Sr = 0.5 * M01.Eingabe.L_Sp
                        LAPP2Sr = M01.Eingabe.L_Sp
                        HA1Sr = 0.5 * M01.Eingabe.A_Dach
                        HA2Sr = M01.Eingabe.A_Dach
                End Select
            Case 1
                LAPP1Sr = M01.Eingabe.L_Sp
                LAPP2Sr = M01.Eingabe.L_Sp
                HA1Sr = M01.Eingabe.A_Dach
                HA2Sr = M01.Eingabe.A_Dach
        End Select
        '------------------------------------------------------------------------------
        'Anzahl der Schrauben in Sparrenrichtung
        '------------------------------------------------------------------------------

        If M01.Eingabe.L_Gl = 0 Or M01.Eingabe.L_Sp = 0 Then
            dz13 = 0
        Else

            ' Screws along the rafter. With L_Gl or L_Sp of 0, dz13 is 0 and the rafter count
            ' PalCurSUMACRINNE stays 0. Otherwise dz13 counts the whole GL lengths in LAPP1Sr and
            ' Hilfsw2 is the remainder; for example 900 and 400 give 2 and 100.
            dz13 = Fix(LAPP1Sr / M01.Eingabe.L_Gl)
            Hilfsw2 = LAPP1Sr - dz13 * M01.Eingabe.L_Gl

            ' Hilfsw1 is the screws per whole GL: 40 is deducted, the rest is divided by the
            ' spacing and rounded up, and 1 is added. Example L_Gl 400, Min_eSr 70: 360/70 rounds
            ' up to 6, plus 1 is 7 (at least 2). V_Div 1 uses half the spacing, giving 12 (at
            ' least 3). V_Div 2 doubles the count to 14.
            If M01.Eingabe.DaeDruckfest = True Then
                Hilfsw1 = Max(2, Math.Ceiling(Max(0, M01.Eingabe.L_Gl - 40) / M01.Berechnung.Min_eSr) + 1)
            ElseIf M01.Berechnung.V_Div = 1 Then
                Hilfsw1 = Max(3, Math.Ceiling(Max(0, M01.Eingabe.L_Gl - 40) / (M01.Berechnung.Min_eSr / 2)) + 1)
            Else
                Hilfsw1 = 2 * Max(2, Math.Ceiling(Max(0, M01.Eingabe.L_Gl - 40) / M01.Berechnung.Min_eSr) + 1)
            End If
            ' The remainder piece uses the same rule but gets no screws when it is 40 or shorter.
            ' Example: remainder 100, pressure-resistant, Min_eSr 70 gives ceil(60/70) + 1 = 2.
            If Hilfsw2 - 40 <= 0 Then
                PalCurGLACPALE = 0
            Else
                If M01.Eingabe.DaeDruckfest = True Then
                    PalCurGLACPALE = Max(2, Math.Ceiling(Max(0, Hilfsw2 - 40) / M01.Berechnung.Min_eSr) + 1)
                ElseIf M01.Berechnung.V_Div = 1 Then
                    PalCurGLACPALE = Max(3, Math.Ceiling(Max(0, Hilfsw2 - 40) / (M01.Berechnung.Min_eSr / 2)) + 1)
                Else
                    PalCurGLACPALE = 2 * Max(2, Math.Ceiling(Max(0, Hilfsw2 - 40) / M01.Berechnung.Min_eSr) + 1)
                End If
            End If
            ' The rafter count is the number of roof sides (A_Dach/HA1Sr, 2 for a gable) times the
            ' rafters per side: eave length HA1Sr/LAPP1Sr over e_Sp, rounded up, plus 1. Example:
            ' 450000/900 = 500, 500/70 rounds up to 8, plus 1 is 9, so 18 on a gable.
            PalCurSUMACRINNE = CInt(M01.Eingabe.A_Dach / HA1Sr) * (Math.Ceiling(HA1Sr / LAPP1Sr / M01.Eingabe.e_Sp) + 1)
        End If
        '------------------------------------------------------------
        ' Anzahl der Schrauben in Richtung der Traufe
        '------------------------------------------------------------
        If M01.Eingabe.A_Dach > 0 And M01.Eingabe.L_Sp > 0 Then
            ' L_GLn is the total GL length: roof area over rafter spacing, plus LAPP2Sr. LTraufe
            ' below is the eave length of one side.
            M01.Berechnung.L_GLn = M01.Eingabe.A_Dach / M01.Eingabe.e_Sp + LAPP2Sr

            Select Case DachTyp
                Case 0, 1
                    'Abstand der GL in Traufenrichtung
                    M01.Berechnung.LTraufe = HA1Sr / LAPP1Sr
                Case 2
            End Select
            '---------------------------------------
            'Randbereiche
            '---------------------------------------
            M01.Berechnung.eL = Min(2 * M01.Eingabe.hFirst * 100, M01.Berechnung.LTraufe)
            ' eL and eB are edge-zone depths limited by 2·hFirst·100. eB uses the rafter length
            ' projected by cos φ. a1 to a4 are the zone widths taken from them, and are then
            ' clamped to the roof size.
            M01.Berechnung.eB = Min(2 * M01.Eingabe.hFirst * 100, LAPP2Sr * Math.Cos(phi))
            M01.Berechnung.a1 = M01.Berechnung.eL / (10 * Math.Cos(phi))
            M01.Berechnung.a2 = Max(M01.Berechnung.eL / 10, M01.Berechnung.eB / 4) / Math.Cos(phi)
            M01.Berechnung.a3 = M01.Berechnung.eB / 10
            M01.Berechnung.a4 = Max(M01.Berechnung.eL / 4, M01.Berechnung.eB / 10)

            Select Case DachTyp
                Case 0
                    If M01.Berechnung.a1 > LAPP2Sr / 4 Then M01.Berechnung.a1 = LAPP2Sr / 4
                    If M01.Berechnung.a2 > LAPP2Sr / 2 Then M01.Berechnung.a2 = LAPP2Sr / 2
                    If M01.Berechnung.a3 > M01.Berechnung.LTraufe / 2 Then M01.Berechnung.a3 = M01.Berechnung.LTraufe / 2
                    If M01.Berechnung.a4 > M01.Berechnung.LTraufe / 2 Then M01.Berechnung.a4 = M01.Berechnung.LTraufe / 2
                    ' For a gable this first value of PalCurMAXDACH is an input to the
                    ' constant-selector branch below, which doubles it.
                    PalCurMAXDACH = (2 * M01.Berechnung.LTraufe - 2 * M01.Berechnung.a4) * M01.Berechnung.a1 + 2 * (LAPP2Sr - M01.Berechnung.a1 - M01.Berechnung.a2) * M01.Berechnung.a3
                    ' The selector is a fixed string, so only its Case Else runs here. Corners
                    ' PalCurPAC are 4·a2·a4, the edge area is doubled, and the interior
                    ' PalCurMAXTRAUFE is what remains of A_Dach.
                    Select Case "MELLENIA"
                        Case "GALDETRA"
                            PalCurPAC = 2 * (M01.Berechnung.a2 * M01.Berechnung.a4)
                            PalCurMAXTRAUFE = M01.Eingabe.A_Dach - PalCurMAXDACH - PalCurPAC
                        Case "SOLLAVO"
                            PalCurPAC = 2 * M01.Berechnung.eL * M01.Berechnung.eB / 8
                            PalCurMAXDACH = 2 * Min(Max(0, M01.Berechnung.LTraufe - M01.Berechnung.eL / 2) * Min(LAPP2Sr / 2, M01.Berechnung.eL / 10) + M01.Berechnung.LTraufe * Min(LAPP2Sr / 2, M01.Berechnung.eL / 10) + Max(0, LAPP2Sr - M01.Berechnung.eB / 4 - M01.Berechnung.eL / 10) * M01.Berechnung.eB / 10, M01.Eingabe.A_Dach - PalCurPAC)
                            PalCurMAXTRAUFE = Max(0, HA2Sr - (PalCurPAC + PalCurMAXDACH))
                        Case Else
                            PalCurPAC = 4 * (M01.Berechnung.a2 * M01.Berechnung.a4)
                            PalCurMAXDACH = 2 * PalCurMAXDACH
                            PalCurMAXTRAUFE = M01.Eingabe.A_Dach - PalCurMAXDACH - PalCurPAC
                    End Select
                Case 1

                    If M01.Berechnung.a1 > M01.Eingabe.L_Sp / 2 Then M01.Berechnung.a1 = M01.Eingabe.L_Sp / 2
                    If M01.Berechnung.a2 > M01.Eingabe.L_Sp / 2 Then M01.Berechnung.a2 = M01.Eingabe.L_Sp / 2
                    If M01.Berechnung.a3 > M01.Berechnung.LTraufe / 2 Then M01.Berechnung.a3 = M01.Berechnung.LTraufe / 2
                    If M01.Berechnung.a4 > M01.Berechnung.LTraufe / 2 Then M01.Berechnung.a4 = M01.Berechnung.LTraufe / 2

                    Select Case "MELLENIA"
                        Case "SOLLAVO"
                            PalCurPAC = M01.Berechnung.eL * M01.Berechnung.eB / 4
                            PalCurMAXDACH = Min(2 * Max(0, M01.Berechnung.LTraufe - M01.Berechnung.eL / 2) * M01.Berechnung.eL / 10 + Max(0, M01.Eingabe.L_Sp - M01.Berechnung.eB / 2) * M01.Berechnung.eB / 5, M01.Eingabe.A_Dach - PalCurPAC)
                            PalCurMAXTRAUFE = Max(0, M01.Berechnung.LTraufe * M01.Eingabe.L_Sp - (PalCurPAC + PalCurMAXDACH))
                        Case Else
                            ' For other roof types the fixed selector takes the Case Else too:
                            ' edge strips along both sides and both ends, four corners, and the
                            ' rest as interior.
                            PalCurMAXDACH = 2 * (M01.Berechnung.LTraufe - 2 * M01.Berechnung.a4) * M01.Berechnung.a1 + 2 * (M01.Eingabe.L_Sp - 2 * M01.Berechnung.a2) * M01.Berechnung.a3
                            PalCurPAC = 4 * (M01.Berechnung.a2 * M01.Berechnung.a4)
                            PalCurMAXTRAUFE = M01.Eingabe.A_Dach - PalCurMAXDACH - PalCurPAC
                    End Select

                    '-------------------------
                    'Ortgang Berechnung
                    '-------------------------
                Case 2
                    If M01.Eingabe.L_Sp - M01.Eingabe.LOrtgang = 0 Or M01.Berechnung.LTraufe - M01.Eingabe.LFirst = 0 Then
                        PalCurPAC = 0
                        PalCurMAXDACH = 0
                        PalCurMAXTRAUFE = M01.Eingabe.A_Dach
                    Else
                        bitsh = Math.Atan(2 * (M01.Eingabe.L_Sp - M01.Eingabe.LOrtgang) / (M01.Berechnung.LTraufe - M01.Eingabe.LFirst))
                        If (M01.Berechnung.eL / 10 - M01.Eingabe.LOrtgang) / Math.Tan(bitsh) < M01.Berechnung.eL / 4 Then
                            PalCurPAC = M01.Berechnung.eL ^ 2 / 20 - (M01.Berechnung.eL / 10 - M01.Eingabe.LOrtgang) ^ 2 / (2 * Math.Tan(bitsh))
                        Else
                            PalCurPAC = M01.Berechnung.eL ^ 2 / 20 - (M01.Berechnung.eL / 4) ^ 2 * Math.Tan(bitsh) / 2
                        End If
                        PalCurMAXDACH = Max(0, M01.Berechnung.LTraufe - M01.Berechnung.eL / 2) * M01.Berechnung.eL / 4 + Max(0, M01.Eingabe.LFirst - M01.Berechnung.eL / (10 + Math.Tan(bitsh))) * M01.Berechnung.eL / 20 + 2 * (Max(0, M01.Eingabe.L_Sp - M01.Berechnung.eL / 4 - M01.Berechnung.eL / 20) * M01.Berechnung.eL / 10 + Max(0, M01.Eingabe.LOrtgang - M01.Berechnung.eL / 4) * M01.Berechnung.eL / 10)
                        PalCurMAXTRAUFE = Max(0, M01.Berechnung.LTraufe * M01.Eingabe.LOrtgang + (M01.Eingabe.L_Sp - M01.Eingabe.LOrtgang) * (M01.Berechnung.LTraufe + M01.Eingabe.LFirst) / 2 - (PalCurPAC + PalCurMAXDACH))
                    End If
            End Select
            ' Suction screws per zone are that zone's share of L_GLn (zone area over A_Dach)
            ' divided by the zone spacing and rounded up; a spacing of 0 adds nothing. The
            ' interior uses e1Sr, the edge uses e2Sr and the corners e3Sr. Example: 15000·0.7/150
            ' = 70.
            M01.Berechnung.AnzSrSog = IIf(M01.Berechnung.e1Sr = 0, 0, Math.Ceiling(M01.Berechnung.L_GLn * PalCurMAXTRAUFE / (M01.Eingabe.A_Dach * M01.Berechnung.e1Sr))) + IIf(M01.Berechnung.e2Sr = 0, 0, Math.Ceiling(M01.Berechnung.L_GLn * PalCurMAXDACH / (M01.Eingabe.A_Dach * M01.Berechnung.e2Sr))) + IIf(M01.Berechnung.e3Sr = 0, 0, Math.Ceiling(M01.Berechnung.L_GLn * PalCurPAC / (M01.Eingabe.A_Dach * M01.Berechnung.e3Sr)))

            ' Without a GL length the shear screws are L_GLn/Min_eSr rounded up, doubled for
            ' ordinary insulation. Example: 15000/70 rounds up to 215, which doubles to 430.
            If M01.Eingabe.L_Gl = 0 Then
                If M01.Berechnung.Min_eSr <> 0 Then
                    M01.Berechnung.AnzSrSchub = Math.Ceiling(M01.Berechnung.L_GLn / M01.Berechnung.Min_eSr) * IIf(M01.Eingabe.DaeDruckfest = True, 1, 2)
                Else
                    M01.Berechnung.AnzSrSchub = 0
                End If
                M01.Berechnung.AnzSrSchub = Math.Ceiling(M01.Berechnung.L_GLn / M01.Berechnung.Min_eSr) * IIf(M01.Eingabe.DaeDruckfest = True, 1, 2)
            Else
                ' Otherwise the count is rafters times (whole GLs × Hilfsw1 + remainder piece).
                ' Example: 18·(2·7 + 2) = 288.
                M01.Berechnung.AnzSrSchub = PalCurSUMACRINNE * (dz13 * Hilfsw1 + PalCurGLACPALE)
            End If
            M01.Berechnung.AnzSr = M01.Berechnung.AnzSrSchub + M01.Berechnung.AnzSrSog
            ' Min_eSr is converted to the reported spacing only after the counts, which use the
            ' unconverted value. V_Div 1 halves it (70 becomes 35); V_Div 2 subtracts eySr (70
            ' becomes 65). Nachweis_M01_ForAllScrews compares this converted value.
            Select Case M01.Berechnung.V_Div
                Case 0
                Case 1
                    M01.Berechnung.Min_eSr = M01.Berechnung.Min_eSr / 2
                Case 2
                    M01.Berechnung.Min_eSr = M01.Berechnung.Min_eSr - eySr
            End Select
        Else
            ' Without a positive roof area and rafter length the counts are zero, and the function
            ' still returns True.
            M01.Berechnung.AnzSrSchub = 0
            M01.Berechnung.AnzSrSog = 0
            M01.Berechnung.AnzSr = 0
            M01.Berechnung.L_GLn = 0
        End If

        Return True
    End Function


    ''' <summary>
    ''' Fills one screw parameter set from the geometry, then hands it to the type-specific
    ''' resistance routine, which also sets k1 and k2 by reference. It returns False only when the
    ''' required length exceeds l_s. Types not listed leave the resistances in SrBem unchanged.
    ''' </summary>
    Private Function get_SchraubenBemessungswerte(ByVal M01 As StatikEingabeM01, ByVal d_ges As Single, _
                                                  ByVal SchraubWinkel_Rad As Single, ByVal CurSr As PrivateVM_Parameter, _
                                                  ByRef SrBem As StatikSchraubenParameterBerechnung, ByRef k1 As Single, ByRef k2 As Single) As Boolean
        Dim SchraubWinkelA_rad As Single = Math.PI / 2 - SchraubWinkel_Rad

        ' freeL is the screw length through the insulation along the screw axis.
        SrBem.freeL = M01.d_Dae / Math.Cos(SchraubWinkel_Rad)
        ' The selector is a fixed string, so the middle branch applies. Its anchorage term is at
        ' least 4, which is stricter than the caller's pre-check. Example: 26.4 at 30° is 30.5;
        ' 4·0.8 = 3.2 is raised to 4, giving 34.5, so an l_s of 36 passes.
        Select Case "MELLENIA"
            Case "GALDETRA"
                SrBem.min_LSr = d_ges / Math.Cos(SchraubWinkel_Rad) + 6  '[cm]
            Case "MELLENIA"
                SrBem.min_LSr = d_ges / Math.Cos(SchraubWinkel_Rad) + Math.Max(4, CurSr.Min_lad_ZU_d * CurSr.d_1) '[cm]
            Case Else
                SrBem.min_LSr = d_ges / Math.Cos(SchraubWinkel_Rad) + CurSr.Min_lad_ZU_d * CurSr.d_1  '[cm]
        End Select
        If SrBem.min_LSr > CurSr.l_s Then Return False

        ' The GL-side length is capped by bKopf and reduced by CurSr.k when the GL is not
        ' MatGLisNH. The rafter-side length is l_s minus the build-up, capped by b; in the example
        ' above 36 − 30.5 = 5.5.
        SrBem.sGL = M01.hGL / Math.Cos(SchraubWinkel_Rad)
        If SrBem.sGL > CurSr.bKopf Then SrBem.l_efGL = CurSr.bKopf Else SrBem.l_efGL = SrBem.sGL
        If M01.MatGLisNH = False Then SrBem.l_efGL = SrBem.l_efGL - CurSr.k

        SrBem.sSp = CurSr.l_s - d_ges / Math.Cos(SchraubWinkel_Rad)
        If SrBem.sSp > CurSr.b Then SrBem.l_efSp = CurSr.b Else SrBem.l_efSp = SrBem.sSp

        Select Case CurSr.VM_Typ
            Case "TWIN UD", "WT-T"
                get_AxialSchraubenBemessungsWerteSOLLAVO(CurSr, SrBem, M01.DaeDruckfest, M01.MatGLisNH, M01.d_Dae, M01.Sima10, k1, k2)
            Case "ASSY VG", "ASSY ISOTOP", "Ecofast ASSY II vz.", "ASSY 3.0", "ASSY 3.0 SK"
                get_AxialSchraubenBemessungsWerteTordetro(CurSr, SrBem, M01.DaeDruckfest, M01.MatGLisNH, M01.d_Dae, M01.Sima10, k1, k2)
            Case "DoTec/MZS"
                get_AxialSchraubenBemessungsWerteMELLENIA_Zul611(CurSr, SrBem, M01.DaeDruckfest, M01.MatGLisNH, M01.d_Dae, M01.Sima10, k1, k2)
            Case "Star Drive Vollgewinde", "Star Drive 2 Gewinde", "Rapid Komprex", "Star Drive"
                get_AxialSchraubenBemessungsWerteM01_GALDETRA(CurSr, SrBem, M01.DaeDruckfest, M01.MatGLisNH, M01.d_Dae, M01.Sima10, k1, k2)

        End Select
        Return True
    End Function


#Region "Structures Nachweis M01"
    ''' <summary>
    ''' Roof, material and screw input of one check. Angles are in degrees. e_Sp doubles as load
    ''' width. DaeDruckfest chooses between the bedded-beam and the two-screw frame paths.
    ''' </summary>
    Public Structure StatikEingabeM01
        Public txt1 As String
        Public txt2 As String
        Public txt3 As String
        Public txt4 As String
        Public txt5 As String
        Public txt6 As String
        Public txt7 As String
        Public txt22 As String
        Public txt23 As String
        Public txt24 As String
        Public txt25 As String
        Public txt26 As String
        Public txt27 As String

        'Dachneigung
        Public DN_Grad As Single
        'Sparrenabstand e_Sp [cm]
        Public e_Sp As Single
        ''' <summary>
        ''' L_Sp is the rafter length. It sets LAPP1Sr and LAPP2Sr and thus the rafter and edge-zone
        ''' counts; 0 disables the counts.
        ''' </summary>
        Public L_Sp As Single
        ''' <summary>
        ''' L_Gl is the single GL length. 0 switches the shear count to L_GLn divided by the
        ''' spacing.
        ''' </summary>
        Public L_Gl As Single
        'Dachfläche A_Dach
        Public A_Dach As Single
        ''' <summary>
        ''' hFirst is multiplied by 100 wherever it bounds the edge-zone depths eL and eB.
        ''' </summary>
        Public hFirst As Single
        Public LFirst As Single
        Public LOrtgang As Single
        ''' <summary>
        ''' hID, WLZ and StandortID select the wind pressure lookup when qWindDef is 0.
        ''' </summary>
        Public hID, WLZ, StandortID As Integer

        ''' <summary>
        ''' NorddtTiefebene extends the checked combinations from 0–9 to 0–11.
        ''' </summary>
        Public NorddtTiefebene As Boolean
        ''' <summary>
        ''' HuNN1000 sets psi2Schnee to 0.5 instead of 0.7 and the duration index of combinations 1
        ''' and 10 to 4 instead of 3.
        ''' </summary>
        Public HuNN1000 As Boolean
        Public SattelDach As Boolean
        Public Dachform As String
        Public StandortText As String
        Public EindeckungText As String

        Public g As Single
        Public s_0 As Single
        Public qWindDef As Single
        Public DaeDruckfest As Boolean
        Public MatGLisNH As Boolean
        Public NameDae As String
        Public SrAnordnung As String
        Public MatIndexGL As Integer
        Public MatIndexSp As Integer
        'Daemmstoffkenngroessen E-Modul und Dicke
        Public d_Dae As Single
        Public E_Dae As Single
        ''' <summary>
        ''' Sima10 is the insulation pressure limit: SigDae above nueMaxSigDae·Sima10 reduces the
        ''' spacing.
        ''' </summary>
        Public Sima10 As Single
        ''' <summary>
        ''' tUK1 is added to GL height and insulation thickness in d_ges.
        ''' </summary>
        Public tUK1 As Single
        Public bGL As Single
        Public hGL As Single
        ''' <summary>
        ''' EinSchraubWinkel_GRAD is the screw inclination; the check works with 90 minus this
        ''' value.
        ''' </summary>
        Public EinSchraubWinkel_GRAD As Integer
        'Texte
        Public MatName As String
    End Structure

    ''' <summary>
    ''' Intermediate values of one screw set; the check keeps three of them, for tension,
    ''' compression and 90°. The lengths come from get_SchraubenBemessungswerte, and the resistances
    ''' and k_mod values from the type routine and the combination loop.
    ''' </summary>
    Public Structure StatikSchraubenParameterBerechnung
        Public sGL As Single
        Public sSp As Single
        Public l_efGL As Single
        Public l_efSp As Single
        Public freeL As Single
        Public min_LSr As Single
        Public RohSrKopf As Single
        Public RohSrSpitze As Single
        Public f_1kGL As Single
        Public f_1kSp As Single
        Public f_2k As Single
        Public MatGrpIndexGL As Integer
        Public MatGrpIndexSp As Integer
        Public k_modGL As Single
        Public k_modSp As Single
        Public R_axkGL_Zug As Single
        Public R_axkSp_Zug As Single
        Public R_axk_Zug As Single
        Public R_axkGL_Druck As Single
        Public R_axkSp_Druck As Single
        Public R_kid As Single
        Public SrFaserWinkel As Single
        Public ParaWT As StatikParameterSOLLAVO_WT
    End Structure


    ''' <summary>
    ''' All results of one check, overwritten on every run and copied wholesale when
    ''' NachweisM01Steuern compares arrangements.
    ''' </summary>
    Public Structure StatikBerechnungM01
        Public g As PrivateKraeftepaar
        Public s As PrivateKraeftepaar
        ''' <summary>
        ''' w holds the five wind loads from cp Druck, Sog, Rand, Eck and Normal. CurSrBem holds the
        ''' twelve combinations; both are ReDimmed per run.
        ''' </summary>
        Public w() As PrivateKraeftepaar
        Public MannLast As PrivateKraeftepaar
        Public Schnee As StatikParameterDIN1055T5_2005
        Public CurSrBem() As StatikSchraubenBemessungM01
        ''' <summary>
        ''' e1Sr, e2Sr and e3Sr are the suction spacings for interior, edge and corner zones, each
        ''' rounded to 5 and capped at 300.
        ''' </summary>
        Public e1Sr As Single
        Public e2Sr As Single
        Public e3Sr As Single
        ''' <summary>
        ''' Min_eSr is the smallest combination spacing. After the counts it is converted for the
        ''' arrangement (halved, or reduced by eySr).
        ''' </summary>
        Public Min_eSr As Single
        ''' <summary>
        ''' L_GLn is the total GL length over the roof; AnzSr is the sum of AnzSrSchub and AnzSrSog.
        ''' </summary>
        Public L_GLn As Single
        '---------------------------------
        Public AnzSrSchub As Integer
        Public AnzSrSog As Integer
        Public AnzSr As Integer
        Public cp As StatikParameterWindbeiwerte
        Public k_s As Single
        Public psi2Schnee As Single
        Public d_ges As Single
        Public charWerteGL As StatikCharakteristischeWerte
        Public charWerteSp As StatikCharakteristischeWerte
        Public Sr90 As StatikSchraubenParameterBerechnung
        Public Sr60Druck As StatikSchraubenParameterBerechnung
        Public Sr60Zug As StatikSchraubenParameterBerechnung
        Public k1 As Single
        Public k2 As Single
        Public A As Single
        Public W_y As Single
        Public A_n As Single
        Public W_yn As Single
        Public cNW As StatikDIN1052Abs10_3_1
        Public MFe As Single
        Public Mst As Single
        '---------------------------------
        Public nueFe As Single
        Public nueStD As Single
        Public nueStZ As Single
        Public SigDae As Single
        Public nueMaxSigDae As Single
        Public SchraubWnkelGRAD As Single
        ''' <summary>
        ''' V_Div holds the arrangement id 0, 1 or 2 as a Single.
        ''' </summary>
        Public V_Div As Single
        ''' <summary>
        ''' VersagensUrsache holds one of the localized cause texts, or the value an earlier run
        ''' left.
        ''' </summary>
        Public VersagensUrsache As String
        Public LTraufe As Single
        Public eL As Single
        Public eB As Single
        Public a1 As Single
        Public a2 As Single
        Public a3 As Single
        Public a4 As Single
    End Structure

    ''' <summary>
    ''' Per-combination design resistances, spacing and loads.
    ''' </summary>
    Public Structure StatikSchraubenBemessungM01
        Public R_axdGL_Zug As Single
        Public R_axdSp_Zug As Single
        Public R_axd_Zug As Single
        Public R_axdGL_Druck As Single
        Public R_axdSp_Druck As Single
        Public R_axd_Druck As Single
        Public R_axdGL90 As Single
        Public R_axdSp90 As Single
        Public R_axd90 As Single
        Public eSr As Single
        Public q As PrivateKraeftepaar
        ''' <summary>
        ''' LED is the duration index passed to get_kMod for this combination.
        ''' </summary>
        Public LED As Integer
    End Structure
    ''' <summary>
    ''' p is the load component along the roof slope (sin φ) and s the component perpendicular to it
    ''' (cos φ).
    ''' </summary>
    Public Structure PrivateKraeftepaar
        Public p As Single
        Public s As Single
    End Structure

    ''' <summary>
    ''' State passed ByRef through all three routines: Eingabe is read, and Berechnung,
    ''' AnordnungGestreckt and VarId are written.
    ''' </summary>
    Public Structure StatikM01
        Public Eingabe As StatikEingabeM01
        Public Berechnung As StatikBerechnungM01
        ''' <summary>
        ''' When set, and the insulation is not pressure-resistant, NachweisM01Steuern also checks
        ''' the second arrangement and keeps the one with fewer screws.
        ''' </summary>
        Public Optimieren As Boolean
        Public AnordnungGestreckt As Boolean
        Public WahlAnordnung As Boolean
        Public nPakete As Integer
        ''' <summary>
        ''' VarId is 0 for pressure-resistant insulation, otherwise the id of the kept arrangement.
        ''' </summary>
        Public VarId As Integer
    End Structure
#End Region
End Module
