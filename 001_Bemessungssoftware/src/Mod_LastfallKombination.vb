''' <summary>
''' Builds the load-case combinations for the structural analysis and derives combined internal
''' forces from the single load cases. get_LastfallKombinationen counts the cases in EinzelLastfall
''' and sizes LastfallKombination. For each of eight design situations it lets the recursive
''' set_TeilsicherheitsbeiwertMatrixTFK enumerate factor rows, each stored through
''' set_ZeileTeilsicherheitsbeiwertMatrixTFK, and then calls SchnittGroessenKombinieren to sum
''' factor times internal force. get_ExtremalSchnittgroessen searches the combined forces for a
''' maximum, minimum or largest magnitude, and two print functions render cases and factor rows as
''' layout markup. In every factor row slot 0 holds the design situation code, and load cases are
''' read from index 1.
''' </summary>
Module Mod_LastfallKombination

#Region "Lastfälle"

    ''' <summary>
    ''' One load case: partial factors, combination factors PSI_0 to PSI_2, the duration class KLED,
    ''' an accidental flag and the load group. Cases with KLED 1 receive the situation's base factor
    ''' in every combination row. SG holds the case's internal forces per member and interval.
    ''' </summary>
    Structure StatikPropertiesLastfall
        Dim ID_LF As Integer
        Dim Beschreibung As String
        Dim g_FMin As Single
        Dim g_FMax As Single
        Dim PSI_0 As Single
        Dim PSI_1 As Single
        Dim PSI_2 As Single
        Dim KLED As Integer
        Dim Aussergew As Boolean
        Dim LGrp As Integer

        Dim SG(,) As StatikVVStabSchnittgroessen

    End Structure
    Public EinzelLastfall() As StatikPropertiesLastfall

#End Region

#Region "Lastfallkombination"

    ''' <summary>
    ''' One combination row. KombinationsBeiwert is indexed like EinzelLastfall: slot 0 holds the
    ''' design situation code (1, 2, 5, 10 to 14) and slot i the factor for load case i. KLED is the
    ''' highest class among cases with a non-zero factor, and SG holds the summed forces. Slots not
    ''' reached by the row counter keep KombinationsBeiwert as Nothing, which the consumers below
    ''' test.
    ''' </summary>
    Structure StatikPropertiesLastfallKombination
        Dim Berechnen As Boolean
        Dim KLED As Integer
        Dim KombinationID As Integer
        Dim KombinationsBeiwert() As Single  'da so besser an die Kombinationsmatrix anbindbar, statt 1 Matrix/Kombination

        Dim SG(,) As StatikVVStabSchnittgroessen
    End Structure
    Public LastfallKombination() As StatikPropertiesLastfallKombination

#End Region

#Region "Statik Lastfall- und Kombinationsdefinition"

    Public Sub get_LastfallKombinationen()
        ' Design situation codes, processed in this order; each selects the KLED-1 factor below
        ' and the factor set in set_TeilsicherheitsbeiwertMatrixTFK. Code 5 is skipped when there
        ' is no accidental case.
        Dim Bemessungssituation() As Integer = {1, 2, 5, 10, 11, 12, 13, 14}
        Dim i_Lastfall As Integer
        Dim i_Lastfall_Ausserg As Integer = 0
        Dim i_Lastfall_Standard As Integer = 0
        Dim i_Lastfall_KLED As Integer = 0
        Dim i_StdKomb As Integer
        Dim TotKombi As Integer
        Dim cur_Row As Integer
        Dim PSI_Beiwert As Single
        Dim MatrixRow() As Single

        ' Slot 0 gets all-zero factors and empty forces; row numbering starts at 1, so slot 0
        ' stays a zero combination that the consumers see as non-Nothing.
        ReDim LastfallKombination(0)
        ReDim LastfallKombination(0).KombinationsBeiwert(UBound(EinzelLastfall))
        ReDim LastfallKombination(0).SG(UBound(StatischesSystem.Staebe), AnzIntervalle)

        'BEMESSUNGSSITUATIONEN zählen
        For i_Lastfall = 1 To UBound(EinzelLastfall)
            ' Each case falls into exactly one class, tested in order: KLED 1 first, then
            ' accidental, else standard; an accidental case with KLED 1 counts as KLED 1.
            If EinzelLastfall(i_Lastfall).KLED = 1 Then
                i_Lastfall_KLED += 1
            ElseIf EinzelLastfall(i_Lastfall).Aussergew Then
                i_Lastfall_Ausserg += 1
            Else
                i_Lastfall_Standard += 1
            End If
        Next
        ' i_StdKomb is an upper bound on rows. Per situation, each of n standard cases leads once
        ' with 2^(n-1) on/off patterns for the others, and each accidental case adds 2^n rows; one
        ' KLED-only row comes on top. Example: 2 standard and 0 accidental give 1 + 8 * (2 * 2^1)
        ' = 33.
        If i_Lastfall_Standard = 0 Then
            If i_Lastfall_Ausserg = 0 Then
                i_StdKomb = 8
            Else
                i_StdKomb = 1 + 8 * i_Lastfall_Ausserg
            End If
        Else
            If i_Lastfall_Ausserg = 0 Then
                i_StdKomb = 1 + 8 * _
                            (i_Lastfall_Standard * 2 ^ (i_Lastfall_Standard - 1))
            Else
                i_StdKomb = 1 + 8 * _
                            (i_Lastfall_Standard * 2 ^ (i_Lastfall_Standard - 1) + _
                             i_Lastfall_Ausserg * 2 ^ i_Lastfall_Standard)
            End If
        End If
        ' Preserve keeps slot 0 set above; cur_Row then counts up from 1 and is advanced through
        ' the recursive calls by ByRef.
        ReDim Preserve LastfallKombination(i_StdKomb)

        'LASTFALLKOMBINATIONEN zusammensetzen: 
        cur_Row = 1
        For TotKombi = 0 To 7
            ' Situation 5 only applies when accidental cases exist; all other codes always run.
            If i_Lastfall_Ausserg > 0 Or Not Bemessungssituation(TotKombi) = 5 Then
                ' PSI_Beiwert is the factor for every KLED-1 case in this situation, e.g. 1.35 for
                ' code 1 and 0.9 for code 2.
                Select Case Bemessungssituation(TotKombi)
                    Case 1  'ständig und vorübergehende Bemessungssituation, Gleichung 6.10
                        PSI_Beiwert = 1.35
                    Case 2 'ständig und vorübergehende Bemessungssituation, Gleichung 6.10
                        PSI_Beiwert = 0.9
                    Case 5           'außergewöhnliche Bemessungssituation
                        PSI_Beiwert = 1
                    Case 10 'Erdbeben oder äußeres Ereignis
                        PSI_Beiwert = 0
                    Case 11 'häufige Kombination
                        PSI_Beiwert = k_def_mean
                    Case 12 'quasi ständige Kombination
                        PSI_Beiwert = 1 + k_def_mean
                    Case 13        'seismische Bemessungssituation
                        PSI_Beiwert = 1
                    Case 14         'quasi ständig ohne PSIxQs
                        PSI_Beiwert = 1
                End Select
                ' A row with only the KLED-1 cases is written for the first situation. When KLED-1
                ' cases are all there is, it is written for every situation, because then no
                ' recursive call writes rows. And binds tighter than Or here.
                If TotKombi = 0 Or i_Lastfall_Standard = 0 And i_Lastfall_Ausserg = 0 Then
                    ReDim MatrixRow(UBound(EinzelLastfall))
                    MatrixRow(0) = Bemessungssituation(TotKombi)
                    'ständige Bemessungssituationen mit STANDARDLASTFÄLLEn
                    For i_Lastfall = 1 To UBound(EinzelLastfall)
                        If EinzelLastfall(i_Lastfall).KLED = 1 Then
                            MatrixRow(i_Lastfall) = PSI_Beiwert
                        Else
                            MatrixRow(i_Lastfall) = 0
                        End If
                    Next
                    set_ZeileTeilsicherheitsbeiwertMatrixTFK(MatrixRow, cur_Row)
                    cur_Row += 1
                End If
                ' Fresh row for the recursion: KLED-1 columns get PSI_Beiwert, and other columns
                ' start at zero until set_TeilsicherheitsbeiwertMatrixTFK sets them.
                ReDim MatrixRow(UBound(EinzelLastfall))
                MatrixRow(0) = Bemessungssituation(TotKombi)
                'vorübergehende Bemessungssituationen mit LinLast
                For i_Lastfall = 1 To UBound(EinzelLastfall)
                    If EinzelLastfall(i_Lastfall).KLED = 1 Then
                        MatrixRow(i_Lastfall) = PSI_Beiwert
                    End If
                Next
                ' Not binds looser than =, so the test reads Not (KLED = 1) Or (accidental And
                ' code 5). Each qualifying case is passed as leading case MainCol and enumerated
                ' from column 1. In the recursion, accidental cases always take 1 in situation 5
                ' and 0 otherwise rather than a leading factor.
                For i_Lastfall = 1 To UBound(EinzelLastfall)
                    'KLED = 1, wurde bereits abgehandelt 
                    If Not EinzelLastfall(i_Lastfall).KLED = 1 Or _
                            EinzelLastfall(i_Lastfall).Aussergew And _
                            Bemessungssituation(TotKombi) = 5 Then
                        set_TeilsicherheitsbeiwertMatrixTFK(MatrixRow, cur_Row, 0, i_Lastfall, Bemessungssituation(TotKombi))
                    End If
                Next
            End If
        Next
        ' Runs only once all rows are written, since it adds into each row's freshly cleared SG.
        SchnittGroessenKombinieren()
    End Sub

    ''' <summary>
    ''' Recursively fills MatrixRow from column cur_Col + 1 onward and writes a row whenever the
    ''' last load case is reached. KLED-1 columns keep the caller's value, accidental columns get 1
    ''' or 0, and MainCol gets the leading factor. The first other standard column branches into off
    ''' and on, each branch recursing from that column. With n standard cases, each leading case
    ''' thus yields 2^(n-1) rows. MatrixRow is an array, so all recursion levels share and overwrite
    ''' it.
    ''' </summary>
    Public Sub set_TeilsicherheitsbeiwertMatrixTFK(ByVal MatrixRow() As Single, ByRef cur_Row As Integer, ByVal cur_Col As Integer, ByVal MainCol As Integer, ByVal BemSituatuation As Integer)
        Dim ZeilenLoopStatus As Boolean = False
        Dim i_Lastfall, i_xfachPSI As Integer
        For i_Lastfall = cur_Col + 1 To UBound(EinzelLastfall)
            ' Already set by the caller; this branch only writes the row if this is the last case.
            If EinzelLastfall(i_Lastfall).KLED = 1 Then                                 'lineare Lastfunktion
                If i_Lastfall = UBound(EinzelLastfall) Then
                    set_ZeileTeilsicherheitsbeiwertMatrixTFK(MatrixRow, cur_Row)
                    cur_Row += 1
                End If
            ElseIf EinzelLastfall(i_Lastfall).Aussergew Then                            'aussergewöhnliche Lastfälle (müssen immer berücksichtigt werden)
                ' Accidental actions enter at full value only in situation 5 and are zeroed in all
                ' others.
                If BemSituatuation = 5 Then
                    MatrixRow(i_Lastfall) = 1
                Else
                    MatrixRow(i_Lastfall) = 0
                End If
                If i_Lastfall = UBound(EinzelLastfall) Then
                    set_ZeileTeilsicherheitsbeiwertMatrixTFK(MatrixRow, cur_Row)
                    cur_Row += 1
                    Exit Sub
                End If
            ElseIf i_Lastfall = MainCol Then                                            'ständige/vorübergehende LF
                Select Case BemSituatuation
                    Case 1  'ständig und vorübergehende Bemessungssituation
                        'Leiteinflussfunktion Gleichung 6.10a/b
                        MatrixRow(i_Lastfall) = 1.5
                    Case 2 'ständig und vorübergehende Bemessungssituation
                        'Leiteinflussfunktion Gleichung 6.10a/b
                        MatrixRow(i_Lastfall) = 1.5
                    Case 5              'außergewöhnliche Bemessungssituation
                        'keine Leiteinflußfunktion
                        MatrixRow(i_Lastfall) = EinzelLastfall(i_Lastfall).PSI_1
                    Case 10  'Erdbeben oder äußeres Ereignis
                        MatrixRow(i_Lastfall) = 1
                    Case 11  'häufige Kombination
                        'Leiteinflussfunktion für Durchbiegungen/Schwingungen Gleichung 6.17
                        MatrixRow(i_Lastfall) = 1 + EinzelLastfall(i_Lastfall).PSI_2 * k_def_mean
                    Case 12 'quasi ständige Kombination
                        'Leiteinflussfunktion für Durchbiegungen/Schwingungen Gleichung 6.19
                        MatrixRow(i_Lastfall) = EinzelLastfall(i_Lastfall).PSI_2 * (1 + k_def_mean)
                    Case 13        'seismische Bemessungssituation
                        MatrixRow(i_Lastfall) = EinzelLastfall(i_Lastfall).PSI_2
                    Case 14         'quasi ständig ohne PSIxQs
                        MatrixRow(i_Lastfall) = 1
                End Select
                ' When the leading case is the last column, the row is complete and written;
                ' otherwise the loop continues to the columns after it.
                If i_Lastfall = UBound(EinzelLastfall) Then
                    set_ZeileTeilsicherheitsbeiwertMatrixTFK(MatrixRow, cur_Row)
                    cur_Row += 1
                    Exit Sub
                End If
            Else                                                                        'weiter Lastfälle
                ' Branch point: 0 leaves this accompanying case out, 1 includes it with its
                ' combination factor. Example for code 1, with A leading and B accompanying with
                ' PSI_0 0.7: rows A 1.5, B 0 and A 1.5, B 1.05.
                For i_xfachPSI = 0 To 1
                    Select Case BemSituatuation
                        Case 1  'ständig und vorübergehende Bemessungssituation, Gleichung 6.10
                            MatrixRow(i_Lastfall) = i_xfachPSI * 1.5 * EinzelLastfall(i_Lastfall).PSI_0
                        Case 2  'ständig und vorübergehende Bemessungssituation, Gleichung 6.10
                            MatrixRow(i_Lastfall) = i_xfachPSI * 1.5 * EinzelLastfall(i_Lastfall).PSI_0
                        Case 5
                            MatrixRow(i_Lastfall) = i_xfachPSI * EinzelLastfall(i_Lastfall).PSI_2
                        Case 10
                            MatrixRow(i_Lastfall) = i_xfachPSI * EinzelLastfall(i_Lastfall).PSI_0
                        Case 11
                            MatrixRow(i_Lastfall) = i_xfachPSI * (EinzelLastfall(i_Lastfall).PSI_0 + EinzelLastfall(i_Lastfall).PSI_2 * k_def_mean)
                        Case 12
                            MatrixRow(i_Lastfall) = i_xfachPSI * EinzelLastfall(i_Lastfall).PSI_2 * (1 + k_def_mean)
                        Case 13
                            MatrixRow(i_Lastfall) = i_xfachPSI * EinzelLastfall(i_Lastfall).PSI_2
                        Case 14         'quasi ständig ohne PSIxQs
                            MatrixRow(i_Lastfall) = i_xfachPSI
                    End Select
                    If i_Lastfall = UBound(EinzelLastfall) Then
                        set_ZeileTeilsicherheitsbeiwertMatrixTFK(MatrixRow, cur_Row)
                        cur_Row += 1
                    Else
                        ' Recursion continues from this column, so the deeper call fills all later
                        ' columns for the current branch value.
                        set_TeilsicherheitsbeiwertMatrixTFK(MatrixRow, cur_Row, i_Lastfall, MainCol, BemSituatuation)
                    End If
                Next
                ' Every later column has been handled inside the recursion for both branches, so
                ' the outer loop must stop here or it would write extra rows.
                Exit Sub
            End If
        Next
    End Sub

    ''' <summary>
    ''' For every row with factors, adds factor times single-case value of N, Q, M, f and w for each
    ''' member from 1 and each interval from 0 to AnzIntervalle. Sums use +=, so results rely on SG
    ''' being cleared by the ReDim in set_ZeileTeilsicherheitsbeiwertMatrixTFK; a second call on the
    ''' same rows adds the sums again. Starting at case 1 skips the situation code in slot 0.
    ''' Example: factors 1.35 and 1.5 on M 10 and 4 give 19.5.
    ''' </summary>
    Public Sub SchnittGroessenKombinieren()
        Dim i_Kombi, i_Lastfall, i_Stab, i_Intervall As Integer

        For i_Kombi = 0 To UBound(LastfallKombination)
            If Not LastfallKombination(i_Kombi).KombinationsBeiwert Is Nothing Then
                For i_Lastfall = 1 To UBound(EinzelLastfall)
                    For i_Stab = 1 To UBound(StatischesSystem.Staebe)
                        For i_Intervall = 0 To AnzIntervalle
                            LastfallKombination(i_Kombi).SG(i_Stab, i_Intervall).N_Stab += _
                                LastfallKombination(i_Kombi).KombinationsBeiwert(i_Lastfall) * EinzelLastfall(i_Lastfall).SG(i_Stab, i_Intervall).N_Stab
                            LastfallKombination(i_Kombi).SG(i_Stab, i_Intervall).Q_Stab += _
                                LastfallKombination(i_Kombi).KombinationsBeiwert(i_Lastfall) * EinzelLastfall(i_Lastfall).SG(i_Stab, i_Intervall).Q_Stab
                            LastfallKombination(i_Kombi).SG(i_Stab, i_Intervall).M_Stab += _
                                LastfallKombination(i_Kombi).KombinationsBeiwert(i_Lastfall) * EinzelLastfall(i_Lastfall).SG(i_Stab, i_Intervall).M_Stab
                            LastfallKombination(i_Kombi).SG(i_Stab, i_Intervall).f_Stab += _
                                LastfallKombination(i_Kombi).KombinationsBeiwert(i_Lastfall) * EinzelLastfall(i_Lastfall).SG(i_Stab, i_Intervall).f_Stab
                            LastfallKombination(i_Kombi).SG(i_Stab, i_Intervall).w_Stab += _
                                LastfallKombination(i_Kombi).KombinationsBeiwert(i_Lastfall) * EinzelLastfall(i_Lastfall).SG(i_Stab, i_Intervall).w_Stab
                        Next
                    Next
                Next
            End If
        Next
    End Sub

    ''' <summary>
    ''' Stores a row as combination Cur_Row. It clears the factor and force arrays, then copies
    ''' MatrixRow value by value, so the caller may keep overwriting the shared array. KLED becomes
    ''' the highest KLED among columns with a non-zero factor, at least 1. The loop starts at slot
    ''' 0, whose value is the situation code, so EinzelLastfall(0).KLED takes part too.
    ''' </summary>
    Private Sub set_ZeileTeilsicherheitsbeiwertMatrixTFK(ByVal MatrixRow() As Single, ByVal Cur_Row As Integer)
        Dim i_Lastfall As Integer
        ReDim LastfallKombination(Cur_Row).KombinationsBeiwert(UBound(EinzelLastfall))
        ReDim LastfallKombination(Cur_Row).SG(UBound(StatischesSystem.Staebe), AnzIntervalle)

        LastfallKombination(Cur_Row).KombinationID = Cur_Row
        LastfallKombination(Cur_Row).KLED = 1
        For i_Lastfall = 0 To UBound(EinzelLastfall)
            LastfallKombination(Cur_Row).KombinationsBeiwert(i_Lastfall) = MatrixRow(i_Lastfall)
            If Not LastfallKombination(Cur_Row).KombinationsBeiwert(i_Lastfall) = 0 And _
                    EinzelLastfall(i_Lastfall).KLED > LastfallKombination(Cur_Row).KLED Then
                LastfallKombination(Cur_Row).KLED = EinzelLastfall(i_Lastfall).KLED
            End If
        Next
    End Sub

    ''' <summary>
    ''' Searches combinations Kombi_Start to Kombi_Ende, and the given member and interval ranges,
    ''' for the extreme of the force named by CurSG ("N", "Q", "M", "w" or "f"). VZ 1 finds the
    ''' largest value, 0 the largest magnitude, and any other value the smallest. N, Q and M are
    ''' compared after dividing by the k_mod of the combination's KLED; w and f are compared raw.
    ''' The result carries position, k_mod, KLED and all five forces.
    ''' </summary>
    Public Function get_ExtremalSchnittgroessen(ByVal VZ As Integer, ByVal CurSG As Char, ByVal BemSituationMin As Integer, ByVal BemSituationMax As Integer, ByVal Kombi_Start As Integer, ByVal Kombi_Ende As Integer, ByVal Stab_Start As Integer, ByVal Stab_Ende As Integer, ByVal Intervall_Start As Integer, ByVal Intervall_Ende As Integer, ByVal k_mod() As Single) As StatikPropertiesBemessungsschnittgroessen
        Dim BoolSG As Boolean
        Dim Intervall, Stab, Kombination As Integer
        Dim k_mod_loop As Single
        Dim ExtremalerWert As StatikPropertiesBemessungsschnittgroessen

        ' The start is a zero record with k_mod 1, so the baseline is 0. If no value beats it,
        ' e.g. no positive value for VZ 1, the zero record with Kombination, Stab and Intervall 0
        ' is returned. Strict comparisons keep the first of equal values.
        ExtremalerWert.k_mod = 1

        For Kombination = Kombi_Start To Kombi_Ende
            ' This is read before the Nothing test, so unused slots with KLED 0 index k_mod(0);
            ' k_mod must cover index 0 up to the highest KLED.
            k_mod_loop = k_mod(LastfallKombination(Kombination).KLED)
            If Not LastfallKombination(Kombination).KombinationsBeiwert Is Nothing Then
                ' BemSituationMax 0 turns the situation filter off; otherwise slot 0 must lie
                ' between the bounds, e.g. 1 and 2 select both persistent situations.
                If BemSituationMax = 0 Or _
                        LastfallKombination(Kombination).KombinationsBeiwert(0) >= BemSituationMin And _
                        LastfallKombination(Kombination).KombinationsBeiwert(0) <= BemSituationMax Then
                    For Stab = Stab_Start To Stab_Ende
                        For Intervall = Intervall_Start To Intervall_Ende
                            BoolSG = False
                            If VZ = 1 Then                              'positive extremale Schnittgröße
                                Select Case CurSG
                                    Case "N"c
                                        ' Example: M 10 with k_mod 0.9 gives 11.11 and replaces a
                                        ' stored M 10.5 with k_mod 1.
                                        If (LastfallKombination(Kombination).SG(Stab, Intervall).N_Stab / k_mod_loop > ExtremalerWert.SG.N_Stab / ExtremalerWert.k_mod) Then
                                            BoolSG = True
                                        End If
                                    Case "Q"c
                                        If (LastfallKombination(Kombination).SG(Stab, Intervall).Q_Stab / k_mod_loop > ExtremalerWert.SG.Q_Stab / ExtremalerWert.k_mod) Then
                                            BoolSG = True
                                        End If
                                    Case "M"c
                                        If (LastfallKombination(Kombination).SG(Stab, Intervall).M_Stab / k_mod_loop > ExtremalerWert.SG.M_Stab / ExtremalerWert.k_mod) Then
                                            BoolSG = True
                                        End If
                                    Case "w"c
                                        If (LastfallKombination(Kombination).SG(Stab, Intervall).w_Stab > ExtremalerWert.SG.w_Stab) Then
                                            BoolSG = True
                                        End If
                                    Case "f"c
                                        If (LastfallKombination(Kombination).SG(Stab, Intervall).f_Stab > ExtremalerWert.SG.f_Stab) Then
                                            BoolSG = True
                                        End If
                                End Select
                            ElseIf VZ = 0 Then  'betragsmäßig extremale Schnittgröße
                                Select Case CurSG
                                    Case "N"c
                                        If (Math.Abs(LastfallKombination(Kombination).SG(Stab, Intervall).N_Stab) / k_mod_loop > Math.Abs(ExtremalerWert.SG.N_Stab) / ExtremalerWert.k_mod) Then
                                            BoolSG = True
                                        End If
                                    Case "Q"c
                                        If (Math.Abs(LastfallKombination(Kombination).SG(Stab, Intervall).Q_Stab) / k_mod_loop > Math.Abs(ExtremalerWert.SG.Q_Stab) / ExtremalerWert.k_mod) Then
                                            BoolSG = True
                                        End If
                                    Case "M"c
                                        If (Math.Abs(LastfallKombination(Kombination).SG(Stab, Intervall).M_Stab) / k_mod_loop > Math.Abs(ExtremalerWert.SG.M_Stab) / ExtremalerWert.k_mod) Then
                                            BoolSG = True
                                        End If
                                    Case "w"c
                                        If (Math.Abs(LastfallKombination(Kombination).SG(Stab, Intervall).w_Stab) > Math.Abs(ExtremalerWert.SG.w_Stab)) Then
                                            BoolSG = True
                                        End If
                                    Case "f"c
                                        If (Math.Abs(LastfallKombination(Kombination).SG(Stab, Intervall).f_Stab) > Math.Abs(ExtremalerWert.SG.f_Stab)) Then
                                            BoolSG = True
                                        End If
                                End Select
                            Else                                'negative extremale Schnittgröße
                                Select Case CurSG
                                    Case "N"c
                                        If (LastfallKombination(Kombination).SG(Stab, Intervall).N_Stab / k_mod_loop < ExtremalerWert.SG.N_Stab / ExtremalerWert.k_mod) Then
                                            BoolSG = True
                                        End If
                                    Case "Q"c
                                        If (LastfallKombination(Kombination).SG(Stab, Intervall).Q_Stab / k_mod_loop < ExtremalerWert.SG.Q_Stab / ExtremalerWert.k_mod) Then
                                            BoolSG = True
                                        End If
                                    Case "M"c
                                        If (LastfallKombination(Kombination).SG(Stab, Intervall).M_Stab / k_mod_loop < ExtremalerWert.SG.M_Stab / ExtremalerWert.k_mod) Then
                                            BoolSG = True
                                        End If
                                    Case "w"c
                                        If (LastfallKombination(Kombination).SG(Stab, Intervall).w_Stab < ExtremalerWert.SG.w_Stab) Then
                                            BoolSG = True
                                        End If
                                    Case "f"c
                                        If (LastfallKombination(Kombination).SG(Stab, Intervall).f_Stab < ExtremalerWert.SG.f_Stab) Then
                                            BoolSG = True
                                        End If
                                End Select
                            End If
                            If BoolSG Then
                                ExtremalerWert.Kombination = Kombination
                                ExtremalerWert.Stab = Stab
                                ExtremalerWert.Intervall = Intervall
                                ExtremalerWert.k_mod = k_mod_loop
                                ExtremalerWert.KLED = LastfallKombination(Kombination).KLED
                                ExtremalerWert.SG.N_Stab = LastfallKombination(Kombination).SG(Stab, Intervall).N_Stab
                                ExtremalerWert.SG.Q_Stab = LastfallKombination(Kombination).SG(Stab, Intervall).Q_Stab
                                ExtremalerWert.SG.M_Stab = LastfallKombination(Kombination).SG(Stab, Intervall).M_Stab
                                ExtremalerWert.SG.f_Stab = LastfallKombination(Kombination).SG(Stab, Intervall).f_Stab
                                ExtremalerWert.SG.w_Stab = LastfallKombination(Kombination).SG(Stab, Intervall).w_Stab
                            End If
                        Next
                    Next
                End If
            End If
        Next
        Return ExtremalerWert
    End Function

    Structure StatikPropertiesBemessungsschnittgroessen
        Dim Stab As Integer
        Dim Intervall As Integer
        Dim Kombination As Integer
        Dim k_mod As Single
        Dim KLED As Integer
        Dim SG As StatikVVStabSchnittgroessen
    End Structure


#End Region

#Region "Druck - Statik"

    ''' <summary>
    ''' Builds layout markup listing each load case from index 1 as a table row. Each row holds the
    ''' number ID_LF + 1, the description, the class text from ListeKLED, the load group and PSI_0
    ''' to PSI_2. Cells are separated by "|" inside [LINE] tags, and columns follow the preceding
    ''' [TAB] widths.
    ''' </summary>
    Public Function get_PrintCodeEinzellastfaelle() As String
        Dim Statik As String
        Dim VZLastfall As Integer
        Dim Aussergewoehnl As Boolean

        Statik = "[TAB][COL]100/L[/COL][/TAB]"
        Statik &= "[LINE][FONT]NAME=Microsoft Sans Serif,SIZE=10,BOLD[/FONT]"
        Statik &= "[FIXLH]1.1[/FIXLH]"
        Statik &= "[TXTID]MXX-P-0030[/TXTID][/LINE]" 'Definition der Einwirkungen: Lastfallbeschreibungen
        ' The header table has one column fewer than the body: its 50-wide first cell spans the
        ' 5-wide number and 45-wide description columns below.
        Statik &= "[TAB][COL]50/C,10/C,10/C,10/C,10/C,10/C[/COL]" & _
                  "SPACE=2,FRAME=1111/1111/1111/1111/1111/1111[/TAB]" & vbNewLine

        Statik &= "[LINE][FONT]NAME=Microsoft Sans Serif,SIZE=10[/FONT]" & _
                  "[TXTID]MXX-P-0021[/TXTID]|[TXTID]MXX-P-0031[/TXTID]|[TXTID]MXX-P-0032[/TXTID]" & _
                  "|[SYM]y[/SYM][TIEF]0[/TIEF]|[SYM]y[/SYM][TIEF]1[/TIEF]|[SYM]y[/SYM][TIEF]2[/TIEF][/LINE]" & vbNewLine  'Definition der Einwirkungen: Kopfzeile

        Statik &= "[TAB][COL]5/C,45/L,10/C,10/C,10/C,10/C,10/C[/COL]" & _
                  "SPACE=2,FRAME=1111/1111/1111/1111/1111/1111/1111[/TAB]" & vbNewLine

        Aussergewoehnl = False
        For VZLastfall = 1 To UBound(EinzelLastfall)
            With EinzelLastfall(VZLastfall)
                Statik &= "[LINE]" & (.ID_LF + 1) & "|" & .Beschreibung
                ' Accidental cases get a superscript (1) and switch on the footnote printed after
                ' the table.
                If .Aussergew Then
                    Statik &= "[HOCH](1)[/HOCH]"
                    Aussergewoehnl = True
                End If
                Statik &= "|" & ListeKLED(.KLED) & _
                          "|" & .LGrp & _
                          "|" & .PSI_0 & "|" & .PSI_1 & "|" & .PSI_2
                Statik &= "[/LINE]" & vbNewLine
            End With
        Next

        If Aussergewoehnl = True Then
            Statik &= "[TAB][COL]100/L[/COL][/TAB]"
            Statik &= "[LINE][TXTID]MXX-P-0033[/TXTID][/LINE]" '(1) Einwirkungen, die zu einer außergewöhnlichen Bemessungssituation gehören
        End If

        Statik &= "[TAB][COL]100/L[/COL][/TAB]"
        Statik &= "[LINE] [/LINE]" & vbNewLine

        Return Statik
    End Function

    ''' <summary>
    ''' Builds layout markup for the factor rows of one design situation: a title chosen by
    ''' Kombi_ID, a header spanning all load cases and a row numbering the cases 1 to n. One row
    ''' then follows per combination, with its ID and each factor formatted to two decimals.
    ''' </summary>
    Public Function get_PrintCodeKombinationen(ByVal Kombi_ID As Integer) As String
        Dim Statik As String
        Dim VZKombination As Integer
        Dim cur_Col As Integer
        Dim VZ_BemSituationen As Integer
        Dim Spaltenbreite As Integer

        ' Fewer than three cases (UBound below 3) give 8 per column, otherwise 5; e.g. four cases
        ' take 4 * 5 = 20, matching the spanning header cell set below.
        If UBound(EinzelLastfall) < 3 Then
            Spaltenbreite = 8
        Else
            Spaltenbreite = 5
        End If

        Statik = "[TAB][COL]100/L[/COL][/TAB]"
        Statik &= "[LINE][FONT]NAME=Microsoft Sans Serif,SIZE=10,BOLD[/FONT]"
        Statik &= "[FIXLH]1.1[/FIXLH]"
        Select Case Kombi_ID
            Case 1, 2
                Statik &= "[TXTID]MXX-P-0022[/TXTID][/LINE]" 'Kombinationsbeiwert ständige/vorübergehende Bemessungssituation        
            Case 5
                Statik &= "[TXTID]MXX-P-0023[/TXTID][/LINE]" 'Kombinationsbeiwert außergewöhnliche Bemessungssituation
            Case 10
                Statik &= "[TXTID]MXX-P-0025[/TXTID][/LINE]"
            Case 11
                Statik &= "[TXTID]MXX-P-0026[/TXTID][/LINE]"
            Case 12
                Statik &= "[TXTID]MXX-P-0027[/TXTID][/LINE]"
            Case 13
                Statik &= "[TXTID]MXX-P-0028[/TXTID][/LINE]" 'Kombinationsbeiwerte seismischer Bemessungssituationen
        End Select
        Statik &= "[TAB][COL]15/C"
        Statik &= "," & (UBound(EinzelLastfall) * Spaltenbreite) & "/C"
        Statik &= "[/COL]" & _
                  "SPACE=2,FRAME=1111/1111[/TAB]" & vbNewLine

        Statik &= "[LINE][FONT]NAME=Microsoft Sans Serif,SIZE=10[/FONT]" & _
                  "[TXTID]MXX-P-0020[/TXTID]|[TXTID]MXX-P-0021[/TXTID][/LINE]" & _
                  vbNewLine  'Kombinationsbeiwerte


        Statik &= "[TAB][COL]15/C"
        For cur_Col = 1 To UBound(EinzelLastfall)
            Statik &= "," & Spaltenbreite & "/C"
        Next
        Statik &= "[/COL]" & _
                  "SPACE=2,FRAME=1111"
        For cur_Col = 1 To UBound(EinzelLastfall)
            Statik &= "/1111"
        Next
        Statik &= "[/TAB]" & vbNewLine

        Statik &= "[LINE]"
        For cur_Col = 1 To UBound(EinzelLastfall)
            Statik &= "|" & cur_Col
        Next
        Statik &= "[/LINE]" & vbNewLine
        'w|LF1|LF2|LF3|...|LF5

        For VZKombination = 1 To UBound(LastfallKombination)
            ' Selects rows whose situation code equals Kombi_ID; Kombi_ID 1 also takes code 2, so
            ' both persistent situations print in one table. AndAlso keeps the index off rows left
            ' Nothing.
            If Not LastfallKombination(VZKombination).KombinationsBeiwert Is Nothing AndAlso _
                    (LastfallKombination(VZKombination).KombinationsBeiwert(0) = Kombi_ID Or _
                     Kombi_ID = 1 And _
                     LastfallKombination(VZKombination).KombinationsBeiwert(0) = 2) Then
                VZ_BemSituationen += 1
                Statik &= "[LINE]" & LastfallKombination(VZKombination).KombinationID
                For cur_Col = 1 To UBound(EinzelLastfall)
                    Statik &= "|" & LastfallKombination(VZKombination).KombinationsBeiwert(cur_Col).ToString("0.00")
                Next
                Statik &= "[/LINE]" & vbNewLine
            End If
        Next

        Statik &= "[TAB][COL]100/L[/COL][/TAB]"
        Statik &= "[LINE] [/LINE]" & vbNewLine

        Return Statik
    End Function

#End Region


End Module
