' Computes characteristic and design values for fasteners in shear connections between timber and
' steel members, following the DIN 1052:2008 clauses named in the remarks. Every routine writes
' its results into the ByRef structures it receives: embedding strength goes into the timber
' parameters, yield moment into the fastener parameters, and lengths, widths and resistances into
' the connection. get_EffektiveVMLaengenInScherverbindung must run before
' get_BemessungswerteScherbeanspruchteVerbindung, because the latter reads the penetration depths
' the former stores. Connection layouts are chosen by the strings HH, HHH, SH, HSH and SHS, and
' fastener groups by VM_Grp 0 to 6.
Imports Bemessungssoftware.Mod_Statik_DIN1052_Abs12_5
Imports Bemessungssoftware.Mod_Statik_DIN1052_Abs12_8
Imports Bemessungssoftware.Mod_Statik_DIN1052_AnhangG
Imports AllgemeineRoutinen.AllgemeineRoutinenClass

Module Mod_Statik_DIN1052_Abs12
    ''' <summary>
    ''' Groups k_90, f_h0k and f_hALFAk, the same three values that get_f_hAlfak writes under
    ''' MatProp.Lockleibung.
    ''' </summary>
    Public Structure StatikParameterLochleibungsfestigkeit
        Public k_90 As Single
        Public f_h0k As Single
        Public f_hALFAk As Single
    End Structure
    ''' <summary>
    ''' Charakteristische Lochleibungsfestigkeit des Holzes
    ''' </summary>
    ''' <param name="VM_Grp"></param>
    ''' <param name="VM_ID"></param>
    ''' <param name="d_VM"></param>
    ''' <param name="VM_vorgebohrt"></param>
    ''' <param name="ParaHolz"></param>
    ''' <remarks>
    ''' DIN 1052:2008, Kapitel 12.1 (2)
    ''' </remarks>
    Public Sub get_f_hAlfak(ByVal VM_Grp As Integer, ByVal VM_ID As Integer, ByVal d_VM As Single, ByVal VM_vorgebohrt As Boolean, ByRef ParaHolz As StatikParameterHolz)
        ' The result lands in ParaHolz.MatProp.Lockleibung.f_hALFAk. The fastener group is first
        ' folded onto 0–4, and then the material index and pre-drilling select the formula. nVMGrp
        ' defaults to 0, so a VM_Grp outside 0–6 is handled like group 0.
        Dim nVMGrp As Integer

        ' d_VM is scaled by 10 before every threshold and formula, so the 8 and 8.2 limits below
        ' compare against the scaled diameter. Being ByVal, the caller's value stays unchanged.
        d_VM = d_VM * 10

        'Group von Verbindungsmittelvariante ermitteln

        Select Case VM_Grp
            Case 0, 1, 2, 3, 4
                nVMGrp = VM_Grp
            Case 5
                ' Group 5 becomes group 4 for small diameters (scaled d up to 8.2 for ID 472, up
                ' to 8 otherwise) and for the listed IDs at any size; everything else becomes
                ' group 0.
                Select Case VM_ID
                    Case 472
                        If d_VM <= 8.2 Then
                            nVMGrp = 4
                        Else
                            nVMGrp = 0
                        End If
                    Case 514, 614, 600, 670, 681, 695
                        nVMGrp = 4
                    Case Else
                        If d_VM <= 8 Then
                            nVMGrp = 4
                        Else
                            nVMGrp = 0
                        End If
                End Select
            ' Group 6 always takes the group 4 formulas.
            Case 6
                nVMGrp = 4
        End Select

        ' Zero density gives a zero result at once, and f_h0k and k_90 keep whatever they held.
        If ParaHolz.MatProp.charWerte.ROH = 0 Then
            ParaHolz.MatProp.Lockleibung.f_hALFAk = 0
            Exit Sub
        End If

        Select Case nVMGrp

            Case 0, 1, 2, 3
                Select Case ParaHolz.MatProp.Material.Index
                    ' Only this case stores f_h0k and k_90 and applies the angle KF_Winkel, in
                    ' radians as Math.Sin and Math.Cos take it. Example with scaled d 12 and ROH
                    ' 350: f_h0k = 0.082·0.88·350 = 25.256 and k_90 = 1.35+0.18 = 1.53. At angle 0
                    ' the result is 25.256, at π/2 it is 25.256/1.53 ≈ 16.51, both before the
                    ' final division by 10.
                    Case 0, 1, 12, 13
                        'f_h0k in N/mm²

                        ParaHolz.MatProp.Lockleibung.f_h0k = 0.082 * (1 - 0.01 * d_VM) * ParaHolz.MatProp.charWerte.ROH

                        'k_90
                        If d_VM <= 8 Then
                            ParaHolz.MatProp.Lockleibung.k_90 = 1.0
                        Else
                            ParaHolz.MatProp.Lockleibung.k_90 = 1.35 + 0.015 * d_VM

                        End If

                        'f_hAlfak
                        ParaHolz.MatProp.Lockleibung.f_hALFAk = ParaHolz.MatProp.Lockleibung.f_h0k / (ParaHolz.MatProp.Lockleibung.k_90 * (Math.Sin(ParaHolz.KF_Winkel)) ^ 2 + (Math.Cos(ParaHolz.KF_Winkel)) ^ 2)

                    ' Materials 5 and 21, like 7, 11 and 20 below, ignore KF_Winkel and leave
                    ' f_h0k and k_90 unchanged.
                    Case 5, 21
                        ParaHolz.MatProp.Lockleibung.f_hALFAk = 0.11 * (1 - 0.01 * d_VM) * ParaHolz.MatProp.charWerte.ROH
                    Case 7, 11, 20
                        ' Thickness t is scaled by 10 in the same way as the diameter.
                        ParaHolz.MatProp.Lockleibung.f_hALFAk = 50 * d_VM ^ -0.6 * (ParaHolz.t * 10) ^ 0.2
                    Case Else
                        ParaHolz.MatProp.Lockleibung.f_hALFAk = 0

                End Select


            ' For materials 0/1/12/13, 5/21 and 7/11/20 the formula here depends on VM_vorgebohrt,
            ' while materials 9, 14 and 22 use one formula either way. This branch does not write
            ' f_h0k or k_90.
            Case 4
                'f_h0k in N/mm²

                Select Case ParaHolz.MatProp.Material.Index
                    Case 0, 1, 12, 13
                        If VM_vorgebohrt Then
                            ParaHolz.MatProp.Lockleibung.f_hALFAk = 0.082 * (1 - 0.01 * d_VM) * ParaHolz.MatProp.charWerte.ROH
                        Else
                            ' Without pre-drilling a power law replaces the linear reduction:
                            ' scaled d 4 and ROH 350 give 0.082·350·4^-0.3 ≈ 28.7·0.660 ≈ 18.9.
                            ParaHolz.MatProp.Lockleibung.f_hALFAk = 0.082 * ParaHolz.MatProp.charWerte.ROH * d_VM ^ -0.3
                        End If
                    Case 5, 21
                        If VM_vorgebohrt Then
                            ParaHolz.MatProp.Lockleibung.f_hALFAk = 0.11 * (1 - 0.01 * d_VM) * ParaHolz.MatProp.charWerte.ROH
                        Else
                            ParaHolz.MatProp.Lockleibung.f_hALFAk = 0.11 * ParaHolz.MatProp.charWerte.ROH * d_VM ^ -0.3
                        End If

                    Case 7, 11, 20
                        If VM_vorgebohrt Then
                            ParaHolz.MatProp.Lockleibung.f_hALFAk = 50 * d_VM ^ -0.6 * (ParaHolz.t * 10) ^ 0.2
                        Else
                            ParaHolz.MatProp.Lockleibung.f_hALFAk = 65 * d_VM ^ -0.7 * (ParaHolz.t * 10) ^ 0.1
                        End If

                    Case 9
                        ParaHolz.MatProp.Lockleibung.f_hALFAk = 30 * d_VM ^ -0.3 * (ParaHolz.t * 10) ^ 0.6
                    Case 14, 22
                        ParaHolz.MatProp.Lockleibung.f_hALFAk = 3.9 * d_VM ^ -0.6 * (ParaHolz.t * 10) ^ 0.7
                    Case Else
                        ParaHolz.MatProp.Lockleibung.f_hALFAk = 0
                End Select

        End Select

        ' Every branch that reaches this line is divided by 10, so 25.256 becomes 2.5256. The
        ' zero-density exit above skips this step, which makes no difference to its 0.
        ParaHolz.MatProp.Lockleibung.f_hALFAk = ParaHolz.MatProp.Lockleibung.f_hALFAk / 10

    End Sub

    ''' <summary>
    ''' Charakteristischer Wert des Fließmomentes des Verbindungsmittels
    ''' </summary>
    ''' <param name="VM">Objekt, das die Verbindungsmittelvariante beschreibt</param>
    ''' <remarks>
    ''' DIN 1052:2008, Kapitel 12.5 (2)
    ''' </remarks>
    Public Sub get_M_yk(ByRef VM As StatikParameterVerbindungsmittelDimensionierung)
        ' d1 in mm
        ' fuk in der Einheit N/mm²

        Select Case VM.VM_Grp
            ' M_yk = factor · f_uk·10 · (10·d_1)^2.6 / 10000. The factor is 0.3 for groups 0–3,
            ' round group 4 and group 6, 0.45 for non-round group 4 and 0.15 for group 5; any
            ' other group leaves M_yk unchanged. Example: f_uk 400 and d_1 1.2 give
            ' 0.3·4000·639.5/10000 ≈ 76.7.
            Case 0, 1, 2, 3
                ' M_yk in in Ncm
                ' d1 in mm, --> Umrechnung auf cm
                ' fuk in der Einheit N/mm² --> Umrechnung kp/cm²

                VM.MainParas.M_yk = 0.3 * VM.MainParas.f_uk * 10 * (10 * VM.MainParas.d_1) ^ 2.6 / 10000

            Case 4
                If VM.MainParas.VM_Rund Then
                    VM.MainParas.M_yk = 0.3 * VM.MainParas.f_uk * 10 * (10 * VM.MainParas.d_1) ^ 2.6 / 10000
                Else
                    VM.MainParas.M_yk = 0.45 * VM.MainParas.f_uk * 10 * (10 * VM.MainParas.d_1) ^ 2.6 / 10000

                End If

            Case 5
                VM.MainParas.M_yk = 0.15 * VM.MainParas.f_uk * 10 * (10 * VM.MainParas.d_1) ^ 2.6 / 10000

            Case 6
                VM.MainParas.M_yk = 0.3 * VM.MainParas.f_uk * 10 * (10 * VM.MainParas.d_1) ^ 2.6 / 10000

        End Select

    End Sub


    ''' <summary>
    ''' For each layout V_Typ this derives the stack length L minus Setztiefe, the allowed length
    ''' range min_l to max_l, the thicknesses under head and tip, the penetration depths s and the
    ''' effective lengths L_ef. An unknown V_Typ leaves L and tz at 0 and the layout fields
    ''' untouched.
    ''' </summary>
    Public Sub get_EffektiveVMLaengenInScherverbindung(ByRef CurCon As StatikParameterScherVerbindung)
        Dim L As Single
        Dim tz As Single
        Dim maxTiefe As Single

        Select Case CurCon.V_Typ
            Case "HH"
                ' The reinforcement thickness counts once when ZwischenSchichtVorh is set,
                ' otherwise twice.
                L = CurCon.Holz1.t + CurCon.Holz2.t + (IIf(CurCon.ZwischenSchichtVorh, 1, 2) * CurCon.Verstaerkung.t) - CurCon.VM.Setztiefe

                ' With two shear planes max_l is reduced by half of Holz2.t if pre-drilled,
                ' otherwise by 4·d_1.
                If CurCon.ScherflaechenMultiplikator = 2 Then
                    If CurCon.VM.Vorgebohrt Then
                        CurCon.max_l = L - (CurCon.Holz2.t / 2)

                    Else
                        CurCon.max_l = L - 4 * CurCon.VM.MainParas.d_1

                    End If

                Else
                    CurCon.max_l = L

                End If

                CurCon.VM.VMSchaft.L_ef = 0


                ' von1zu2 decides which timber sits under the head; tz is the tip-side thickness
                ' used later for min_l.
                If CurCon.VM.von1zu2 Then
                    CurCon.VM.VMKopf.bBauteil = CurCon.Holz1.t
                    CurCon.VM.VMSpitze.bBauteil = CurCon.Holz2.t

                    tz = CurCon.Holz2.t

                Else
                    CurCon.VM.VMKopf.bBauteil = CurCon.Holz2.t
                    CurCon.VM.VMSpitze.bBauteil = CurCon.Holz1.t

                    tz = CurCon.Holz1.t
                End If
                ' f2kRechnen is True for HH, HHH and HSH and False for SH and SHS.
                CurCon.VM.f2kRechnen = True

            ' In HHH both outer members use Holz1.t, and the middle thickness becomes the shank's
            ' L_ef.
            Case "HHH"
                L = 2 * CurCon.Holz1.t + CurCon.Holz2.t + (4 * CurCon.Verstaerkung.t) - CurCon.VM.Setztiefe

                CurCon.VM.VMSchaft.L_ef = CurCon.Holz2.t
                CurCon.max_l = L

                CurCon.VM.VMKopf.bBauteil = CurCon.Holz1.t
                CurCon.VM.VMSpitze.bBauteil = CurCon.Holz1.t
                tz = CurCon.Holz1.t
                CurCon.VM.f2kRechnen = True

            Case "SH"
                L = CurCon.Holz1.t + CurCon.Stahl.t + CurCon.Verstaerkung.t - CurCon.VM.Setztiefe

                CurCon.VM.VMSchaft.L_ef = 0
                If CurCon.ScherflaechenMultiplikator = 2 Then
                    If CurCon.VM.Vorgebohrt Then
                        CurCon.max_l = L - (CurCon.Holz2.t / 2)
                    Else
                        CurCon.max_l = L - 4 * CurCon.VM.MainParas.d_1
                    End If

                Else
                    CurCon.max_l = L

                End If

                CurCon.VM.VMKopf.bBauteil = CurCon.Stahl.t
                CurCon.VM.VMSpitze.bBauteil = CurCon.Holz1.t
                tz = CurCon.Holz1.t
                CurCon.VM.f2kRechnen = False

            Case "HSH"
                L = 2 * CurCon.Holz1.t + CurCon.Stahl.t + 2 * CurCon.Verstaerkung.t - CurCon.VM.Setztiefe

                CurCon.VM.VMSchaft.L_ef = 0
                CurCon.max_l = L

                CurCon.VM.VMKopf.bBauteil = CurCon.Holz1.t
                CurCon.VM.VMSpitze.bBauteil = CurCon.Holz1.t
                tz = CurCon.Holz1.t
                CurCon.VM.f2kRechnen = True

            Case "SHS"
                L = CurCon.Holz1.t + 2 * CurCon.Stahl.t + 2 * CurCon.Verstaerkung.t - CurCon.VM.Setztiefe

                CurCon.VM.VMSchaft.L_ef = CurCon.Holz1.t
                CurCon.max_l = L

                CurCon.VM.VMKopf.bBauteil = CurCon.Stahl.t
                CurCon.VM.VMSpitze.bBauteil = CurCon.Stahl.t
                tz = CurCon.Stahl.t
                CurCon.VM.f2kRechnen = False

        End Select

        ' Example HH with von1zu2, t1 4, t2 6, no reinforcement, Setztiefe 0 and d_1 0.4: L is 10,
        ' tz is 6, min_l = 10−6+1.6 = 5.6, and single shear gives max_l 10. For SHS min_l equals
        ' max_l.
        If CurCon.V_Typ = "SHS" Then
            CurCon.min_l = CurCon.max_l
        Else
            CurCon.min_l = L - tz + 4 * CurCon.VM.MainParas.d_1
        End If

        ' A fastener shorter than max_l is limited by its own length l_s.
        maxTiefe = Math.Min(CurCon.VM.MainParas.l_s, CurCon.max_l)

        CurCon.VM.VMKopf.s = Math.Min(maxTiefe, CurCon.VM.VMKopf.bBauteil - CurCon.VM.Setztiefe)
        ' Tip penetration is the tip member's thickness less the amount by which the fastener
        ' falls short of L. Continuing with l_s 8: maxTiefe is 8, head s = min(8, 4) = 4 and tip s
        ' = min(6, 6−2) = 4. Very short fasteners can make this negative.
        CurCon.VM.VMSpitze.s = Math.Min(CurCon.VM.VMSpitze.bBauteil, CurCon.VM.VMSpitze.bBauteil - (L - maxTiefe))

        ' Both comparisons are evaluated, since And does not short-circuit. Group 4 with TFKSchaft
        ' "0" takes the full penetration depths as effective lengths.
        If CurCon.VM.VM_Grp = 4 And CurCon.VM.MainParas.TFKSchaft = "0" Then
            'Wenn ohne Gewinde.
            CurCon.VM.VMKopf.L_ef = CurCon.VM.VMKopf.s
            CurCon.VM.VMSpitze.L_ef = CurCon.VM.VMSpitze.s
        Else
            ' When the head has no thread length, its effective length is what remains of b after
            ' the tip and the stored VMSchaft.s, floored at 0 and capped by the head penetration.
            If CurCon.VM.VMKopf.LGewi = 0 Then
                CurCon.VM.VMKopf.L_ef = Math.Min(Math.Max(0, CurCon.VM.MainParas.b - CurCon.VM.VMSpitze.s - CurCon.VM.VMSchaft.s), CurCon.VM.VMKopf.s)
            Else
                CurCon.VM.VMKopf.L_ef = Math.Min(CurCon.VM.VMKopf.LGewi, CurCon.VM.VMKopf.s)
            End If

            CurCon.VM.VMSpitze.L_ef = Math.Min(CurCon.VM.VMSpitze.LGewi, CurCon.VM.VMSpitze.s)

        End If

    End Sub

    ''' <summary>
    ''' Returns True when the fastener type falls under the splitting check and a checked member is
    ''' at risk. Holz1 is always checked, and Holz2 only for HH and HHH, through
    ''' check_SpaltgefahrNachDIN1052Abs12_5; the a2 spacings are passed to it ByRef.
    ''' </summary>
    Public Function ScherVerbindungSpaltgefaehrdet(ByRef CurCon As StatikParameterScherVerbindung, ByRef Holz1_a2c As Single, ByRef Holz1_a2t As Single, ByRef Holz2_a2c As Single, ByRef Holz2_a2t As Single) As Boolean

        ' VB And binds tighter than Or, so this reads ((group 4, or group 5 with 10 * d_1 <= 8) and not
        ' pre-drilled) or group 6. Group 6 is checked even when pre-drilled, and all operands are
        ' evaluated because And/Or do not short-circuit.
        If (CurCon.VM.VM_Grp = 4 Or CurCon.VM.VM_Grp = 5 And (CurCon.VM.MainParas.d_1 * 10 <= 8)) And CurCon.VM.Vorgebohrt = False Or CurCon.VM.VM_Grp = 6 Then
            Dim nAus As Integer

            Dim Holz1_Spaltg As Boolean = check_SpaltgefahrNachDIN1052Abs12_5(CurCon.VM.VM_Grp, CurCon.VM.MainParas.VM_ID, CurCon.VM.MainParas.d_1, CurCon.Holz1.t, CurCon.Holz1.MatProp.charWerte.ROH, CurCon.Holz1.HolzSpalten, Holz1_a2c, Holz1_a2t)
            Dim Holz2_Spaltg As Boolean

            If CurCon.V_Typ = "HH" Or CurCon.V_Typ = "HHH" Then
                Holz2_Spaltg = check_SpaltgefahrNachDIN1052Abs12_5(CurCon.VM.VM_Grp, CurCon.VM.MainParas.VM_ID, CurCon.VM.MainParas.d_1, CurCon.Holz2.t, CurCon.Holz2.MatProp.charWerte.ROH, CurCon.Holz2.HolzSpalten, Holz2_a2c, Holz2_a2t)
            Else
                Holz2_Spaltg = False

            End If


            ' With MessageOnError set, a message appears whenever a member is at risk, and
            ' answering No jumps to the label so the function returns False. Without messages,
            ' only the two flags decide.
            If CurCon.MessageOnError Then
                If Holz1_Spaltg Then
                    If Holz2_Spaltg Then
                        nAus = ShowMyMessage("XXXX")
                        If nAus = MsgBoxResult.No Then
                            GoTo SpaltgefaehrdeteVerbindungNichtImEC5Anhang
                        End If
                    Else
                        nAus = ShowMyMessage("XXXX")
                        If nAus = MsgBoxResult.No Then
                            GoTo SpaltgefaehrdeteVerbindungNichtImEC5Anhang
                        End If
                    End If
                Else
                    If Holz2_Spaltg Then
                        nAus = ShowMyMessage("XXXX")
                        If nAus = MsgBoxResult.No Then
                            GoTo SpaltgefaehrdeteVerbindungNichtImEC5Anhang
                        End If

                    Else
                        'Keine Meldung wenn beide False
                    End If
                End If
            End If

            If Holz1_Spaltg Or Holz2_Spaltg Then
                Return True
            End If
        End If

' Reached by falling through (type not checked or no risk) and by the No answer above.
SpaltgefaehrdeteVerbindungNichtImEC5Anhang:
        Return False
    End Function

    ''' <summary>
    ''' Fills BemWerte(0), dR_d and R_ges.R_d in this order: effective widths b_ef, base resistance,
    ''' group 6 scaling, the extra share dR_d, and then the total over the shear planes.
    ''' </summary>
    Public Sub get_BemessungswerteScherbeanspruchteVerbindung(ByRef CurCon As StatikParameterScherVerbindung)
        Dim setztiefe_OK As Boolean
        ' Tip penetration must reach Min_lad_ZU_d·d_1; for example, a ratio of 6 with d_1 0.4
        ' needs s ≥ 2.4.
        If CurCon.VM.VMSpitze.s < CurCon.VM.MainParas.Min_lad_ZU_d * CurCon.VM.MainParas.d_1 Then
            setztiefe_OK = False
        Else
            setztiefe_OK = True
        End If

        Select Case CurCon.V_Typ
            Case "HH"
                If CurCon.VM.von1zu2 Then
                    CurCon.Holz1.b_ef = Math.Min(CurCon.Holz1.t, CurCon.VM.VMKopf.s)
                    CurCon.Holz2.b_ef = Math.Min(CurCon.Holz2.t, CurCon.VM.VMSpitze.s)
                Else
                    CurCon.Holz1.b_ef = Math.Min(CurCon.Holz1.t, CurCon.VM.VMSpitze.s)
                    CurCon.Holz2.b_ef = Math.Min(CurCon.Holz2.t, CurCon.VM.VMKopf.s)
                End If
            Case "HHH"
                CurCon.Holz1.b_ef = Math.Min(CurCon.Holz1.t, CurCon.VM.VMKopf.s)
                CurCon.Holz2.b_ef = CurCon.Holz2.t
                CurCon.Holz3.b_ef = Math.Min(CurCon.Holz3.t, CurCon.VM.VMSpitze.s)

                ' Both outer members take the smaller of their two widths.
                CurCon.Holz1.b_ef = Math.Min(CurCon.Holz1.b_ef, CurCon.Holz3.b_ef)
                CurCon.Holz3.b_ef = CurCon.Holz1.b_ef

            Case "HSH"
                CurCon.Holz1.b_ef = Math.Min(CurCon.Holz1.t, CurCon.VM.VMKopf.s)
                CurCon.Holz3.b_ef = Math.Min(CurCon.Holz3.t, CurCon.VM.VMSpitze.s)

                CurCon.Holz1.b_ef = Math.Min(CurCon.Holz1.b_ef, CurCon.Holz3.b_ef)
                CurCon.Holz3.b_ef = CurCon.Holz1.b_ef

            Case "SH"
                CurCon.Holz1.b_ef = Math.Min(CurCon.Holz1.t, CurCon.VM.VMSpitze.s)

            Case "SHS"
                CurCon.Holz1.b_ef = CurCon.Holz1.t
        End Select

        If setztiefe_OK Then
            'Bemessung
            get_BemessungswertScherVerbindung(CurCon)

            ' An empty BemWerte after the design call gets one zero entry with gamma_M 1, so the
            ' BemWerte(0) accesses below do not fail.
            If CurCon.BemWerte Is Nothing Then
                ReDim CurCon.BemWerte(0)

                CurCon.BemWerte(0).R_k = 0
                CurCon.BemWerte(0).R_d = 0

                CurCon.BemWerte(0).gamma_M = 1
            End If
        Else
            ' Too little penetration replaces any earlier BemWerte with a single zero entry,
            ' because the ReDim has no Preserve.
            If CurCon.MessageOnError Then ShowMyMessage("XXXX")
            'The length of the embedment is too small.

            ReDim CurCon.BemWerte(0)

            CurCon.BemWerte(0).R_k = 0
            CurCon.BemWerte(0).R_d = 0

            CurCon.BemWerte(0).gamma_M = 1
        End If

        'Abminderungsfaktor
        If CurCon.VM.VM_Grp = 6 Then
            ' Group 6 doubles both values and then applies 0.7 unless Klammer30Gedreht is set, a
            ' net factor of 1.4: R_d 1.0 becomes 2.0 and then 1.4.
            With CurCon.BemWerte(0)
                .R_d *= 2
                .R_k *= 2
            End With

            If CurCon.VM.Klammer30Gedreht = False Then
                With CurCon.BemWerte(0)
                    .R_k *= 0.7
                    .R_d *= 0.7
                End With
            End If
        End If

        ' dR_d is reset on every call, but dR_k is written only for group 1 with SHS and otherwise
        ' keeps its earlier value.
        CurCon.dR_d = 0
        Select Case CurCon.VM.VM_Grp
            Case 1
                If CurCon.V_Typ = "SHS" Then
                    CurCon.dR_d = 0.25 * CurCon.BemWerte(0).R_d
                    CurCon.dR_k = 0.25 * CurCon.BemWerte(0).R_k
                Else
                    CurCon.dR_d = 0.25 * Min(CurCon.BemWerte(0).R_d, CurCon.R_axd)
                End If


            Case 4
                ' And binds tighter than Or, so this reads ((HH with HWS) or SH), and TFKSchaft
                ' "3", and Holz1 material neither 14 nor 22.
                If (CurCon.V_Typ = "HH" And CurCon.Holz1.MatProp.Material.HWS Or CurCon.V_Typ = "SH") And CurCon.VM.MainParas.TFKSchaft = "3" And CurCon.Holz1.MatProp.Material.Index <> 14 And CurCon.Holz1.MatProp.Material.Index <> 22 Then
                    CurCon.dR_d = Min(0.5 * CurCon.BemWerte(0).R_d, 0.25 * CurCon.R_axd)

                End If

            Case 5
                If CurCon.V_Typ = "HH" Or CurCon.V_Typ = "SH" Then
                    ' Groups and layouts not handled here keep dR_d at 0.
                    CurCon.dR_d = Min(CurCon.BemWerte(0).R_d, 0.25 * CurCon.R_axd)
                End If

        End Select


        ' ScherflaechenMultiplikator multiplies R_d + dR_d, and steel layouts cap that sum by
        ' NW_Stahl.R_d, doubled for SHS. Example SH with multiplier 2, R_d 3, dR_d 0.5 and steel
        ' 3.2: 2·min(3.5, 3.2) = 6.4. Any other V_Typ leaves R_ges.R_d unchanged.
        Select Case CurCon.V_Typ
            Case "HH", "HHH"
                CurCon.R_ges.R_d = CurCon.ScherflaechenMultiplikator * (CurCon.BemWerte(0).R_d + CurCon.dR_d)
            Case "SH", "HSH"
                CurCon.R_ges.R_d = CurCon.ScherflaechenMultiplikator * Math.Min(CurCon.BemWerte(0).R_d + CurCon.dR_d, CurCon.NW_Stahl.R_d)
            Case "SHS"
                CurCon.R_ges.R_d = CurCon.ScherflaechenMultiplikator * Math.Min(CurCon.BemWerte(0).R_d + CurCon.dR_d, 2 * CurCon.NW_Stahl.R_d)

        End Select

    End Sub

End Module
