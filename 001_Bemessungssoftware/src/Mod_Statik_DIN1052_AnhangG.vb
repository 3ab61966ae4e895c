' Computes the shear capacity of a fastener joint with diameter d and yield moment M_yd. It covers
' timber-to-timber and steel-to-timber joints, optionally with an extra timber layer, and
' evaluates one closed-form expression per failure mode, keeping the smallest nonzero result.
' get_BemessungswertScherVerbindung is the entry point: it loads thicknesses, embedding strengths,
' the yield moment and their ratios into private module fields, then dispatches on V_Typ and the
' layer flags to one routine, which resizes BemWerte, fills entries 1 to n and stores the
' governing value in entry 0. Every formula routine reads those shared fields rather than its
' arguments, so they must be filled first, and the routines that exchange or overwrite them put
' them back before returning. Steel-plate joints use a thin-plate set, a thick-plate set or a
' linear blend of both, depending on the plate thickness relative to d.
Option Explicit On

Module Mod_Statik_DIN1052_AnhangG

#Region "ERGEBNISSTRUKTUR"

    ''' <summary>
    ''' Input and output record for one joint, passed ByRef. The entry point reads Holz1 to Holz3
    ''' (their b_ef as thicknesses), Verstaerkung (its t and embedding strength), Stahl, VM, V_Typ
    ''' and the two layer flags. It writes BemWerte, NW_Stahl and NW_Klebefuge back into the record.
    ''' </summary>
    Structure StatikParameterScherVerbindung

        Dim VM As StatikParameterVerbindungsmittelDimensionierung

        Dim Holz1 As StatikParameterHolz
        Dim Holz2 As StatikParameterHolz
        Dim Holz3 As StatikParameterHolz

        ''' <summary>
        ''' True sends "HH" and "SH" joints to the intermediate-layer routines, where
        ''' StarreZwischenSchicht then picks the rigid over the free variant. The flags do not
        ''' change the routine for "HHH", "HSH" or "SHS", but ZwischenSchichtVorh also decides
        ''' whether the "v" label suffix is added.
        ''' </summary>
        Dim ZwischenSchichtVorh As Boolean
        Dim VerstaerkungVorh As Boolean
        Dim StarreZwischenSchicht As Boolean
        ''' <summary>
        ''' Supplies tV and f_hVd to the formulas, both as a reinforcement and as an intermediate
        ''' layer. tV = 0 removes every term multiplied by tV, while several combined-mode functions
        ''' use f_hVd without tV.
        ''' </summary>
        Dim Verstaerkung As StatikParameterHolz

        Dim Stahl As StatikParameterStahl

        ''' <summary>
        ''' Entry 0 holds the governing value and entries 1 to n hold one failure mode each. Every
        ''' routine ReDims the array, so its length depends on the joint type and the plate class.
        ''' </summary>
        Dim BemWerte() As StatikErgebnisTragfaehigkeit
        Dim NW_Stahl As StatikErgebnisTragfaehigkeit
        ''' <summary>
        ''' Set for every joint type as f_hVd / 0.75 * tV * d, so it is zero when tV is zero.
        ''' </summary>
        Dim NW_Klebefuge As StatikErgebnisTragfaehigkeit

        Dim max_l As Single
        Dim min_l As Single

        Dim ALFA_RAD As Single
        Dim ALFA_XY_RAD As Single
        Dim BETA_H1 As Single
        Dim BETA_H2 As Single

        Dim kModGes As Single

        ''' <summary>
        ''' Selects the routine: "HH", "HHH", "SH", "HSH" or "SHS". Any other value leaves BemWerte
        ''' as it was.
        ''' </summary>
        Dim V_Typ As String

        Dim ScherflaechenMultiplikator As Integer
        Dim Potenz As Integer

        Dim R_axk As Single
        Dim R_axd As Single
        Dim g_M As Single

        Dim dR_k As Single
        Dim dR_d As Single
        Dim R_ges As StatikErgebnisTragfaehigkeit

        Dim MessageOnError As Boolean

    End Structure

    ''' <summary>
    ''' Per-fastener data record. The routines in this module read diameter, group, ID, yield
    ''' moments, shank code and the pre-drilling flag through CurCon.VM instead.
    ''' </summary>
    Structure StatikParameterVerbindungsmittelInScherVerbindung

        Dim VM_Grp As Integer
        Dim VM_ID As Integer

        Dim KFWinkelHolz1GRAD As Single
        Dim KFWinkelHolz2GRAD As Single
        Dim BETA_GRAD As Single

        Dim d As Single
        Dim L As Single

        Dim b_SH_VMKopf As Single
        Dim b_SH_VMSpitze As Single

        Dim L_effKopf As Single
        Dim L_effSpitze As Single

        Dim sKopf As Single
        Dim sSpitze As Single
        Dim L_GeWiKopf As Single
        Dim L_GeWiSpitze As Single

        Dim SetzTiefe As Single
        Dim MIN_lad_ZU_d As Single

        Dim ParaWT_SH As StatikParameterSOLLAVO_WT
        Dim ParaWT_MH As StatikParameterSOLLAVO_WT
        Dim f_uk As Single
        Dim M_yk As Single
        Dim M_yd As Single
        Dim Vorgebohrt As Boolean
        Dim Klammer30 As Boolean
        Dim TFK_Schaft As Integer

    End Structure

    ''' <summary>
    ''' One timber layer. For Holz1 to Holz3 the routines use b_ef as the thickness, and for the
    ''' Verstaerkung layer they use t. MatProp supplies k_mod and the embedding strength.
    ''' </summary>
    Structure StatikParameterHolz

        Dim MatProp As PrivateMaterialeigenschaftenBauteil

        Dim KF_Winkel As Single

        Dim t As Single
        Dim b_ef As Single
        Dim h As Single

        Dim Querschnittswerte As StatikParameterQuerschnitttswerte
        Dim HolzSpalten As StatikParameterHolzSpalten

        Dim VM_Schaft As Boolean

    End Structure

    Structure StatikParameterHolzSpalten

        Dim SpaltGefahr As Boolean
        Dim VMAbstaendeVergroessern As Boolean
        Dim Min_t1 As Single
        Dim Min_t2 As Single

    End Structure

    ''' <summary>
    ''' Result of one failure mode. R_d is filled by the routines here and R_k is not. gamma_M is
    ''' 13/10 for every expression without M_yd and 12/10 or 11/10 for those with it. Gleichung
    ''' names the expression, and Zusatz is "(1)" on thin-plate modes, "(2)" on thick-plate modes
    ''' and "(3)" on a blended result.
    ''' </summary>
    Structure StatikErgebnisTragfaehigkeit

        Dim R_k As Single
        Dim R_d As Single

        Dim gamma_M As Single
        Dim Gleichung As String

        Dim Zusatz As String

    End Structure

    ''' <summary>
    ''' Shared working state: embedding strengths of layers 1, 2, 3 and V, the yield moment and the
    ''' diameter. They are either design or characteristic values (see
    ''' BerechnungsParameterZuweisen), are filled once per call of the entry point and are read by
    ''' every formula routine below.
    ''' </summary>
    Private f_h1d As Single
    Private f_h2d As Single
    Private f_h3d As Single
    Private f_hVd As Single
    Private M_yd As Single
    Private d As Single
    ''' <summary>
    ''' Embedding-strength ratios: BETA1 = f_h2d / f_h1d, BETA2 = f_h2d / f_h3d, NUE1 = f_hVd /
    ''' f_h1d and NUE2 = f_hVd / f_h3d. Each ratio is 0 when its denominator is 0.
    ''' </summary>
    Private BETA1 As Single
    Private BETA2 As Single
    Private NUE1 As Single
    Private NUE2 As Single

    ''' <summary>
    ''' t1 to t3 come from the members' b_ef, tBlech from the steel plate and tV from the
    ''' Verstaerkung layer.
    ''' </summary>
    Private t1 As Single
    Private t2 As Single
    Private t3 As Single
    Private tBlech As Single
    Private tV As Single

#End Region

#Region "ROUTINEN BEMESSUNG"

    ''' <summary>
    ''' Fills the shared fields and stops early when a needed embedding strength is zero. Otherwise
    ''' it runs the routine for the joint type, then adds the steel and adhesive-joint checks and
    ''' the "v" label suffix.
    ''' </summary>
    Public Sub get_BemessungswertScherVerbindung(ByRef CurCon As StatikParameterScherVerbindung)

        Call BerechnungsParameterZuweisen(CurCon)

        ' A zero f_h1d, or a zero f_h2d for "HH" and "HHH", would leave the ratios at 0 and make
        ' several divisions meaningless. The Sub then returns with BemWerte, NW_Stahl and
        ' NW_Klebefuge unchanged. f_h3d is not checked here.
        If (f_h1d = 0) Or (CurCon.V_Typ = "HH" And f_h2d = 0) Then Exit Sub
        If (CurCon.V_Typ = "HHH" And f_h2d = 0) Then Exit Sub

        Select Case CurCon.V_Typ
            Case "HH"
                If CurCon.ZwischenSchichtVorh = False Then
                    Call R_VMHH(CurCon)
                Else
                    If CurCon.StarreZwischenSchicht = False Then
                        Call get_R_VMHaH_frei(CurCon)
                    Else
                        Call get_R_VMHaH_starr(CurCon)
                    End If
                End If
            Case "HHH"
                Call R_VMHHH(CurCon)
            Case "SH"
                If CurCon.ZwischenSchichtVorh = False Then
                    Call R_VMSH(CurCon)
                Else
                    If CurCon.StarreZwischenSchicht = False Then
                        Call get_R_VMSaH_frei(CurCon)
                    Else
                        Call get_R_VMSaH_starr(CurCon)
                    End If
                End If
            Case "HSH"
                Call R_VMHSH(CurCon)
            Case "SHS"
                Call R_VMSHS(CurCon)
        End Select

        If CurCon.V_Typ = "SH" Or CurCon.V_Typ = "SHS" Or CurCon.V_Typ = "HSH" Then
            ' Only joints with a steel plate get the plate check, which receives the steel record
            ' and the fastener diameter.
            CurCon.NW_Stahl = get_V_lR_18800(CurCon.Stahl, CurCon.VM.MainParas.d_1)
        End If

        ' Example: f_hVd = 12, tV = 10 and d = 8 give 12 / 0.75 * 10 * 8 = 1280.
        CurCon.NW_Klebefuge.R_d = f_hVd / 0.75 * tV * d

        ' A reinforcement without an intermediate layer is marked by appending "v" to each mode
        ' label, so "G3" becomes "G3v". The loop runs up to the size the dispatched routine gave
        ' the array (6 for R_VMHH) and skips entry 0, whose label get_MinBemWert never sets.
        If CurCon.ZwischenSchichtVorh = False Then
            If tV > 0 Then
                For i As Integer = 1 To UBound(CurCon.BemWerte)
                    CurCon.BemWerte(i).Gleichung = CurCon.BemWerte(i).Gleichung & "v"
                Next
            End If
        End If

    End Sub

    ''' <summary>
    ''' Copies thicknesses and the diameter into the module fields, derives the embedding strengths
    ''' and the yield moment, and forms the ratios used by every formula.
    ''' </summary>
    Private Sub BerechnungsParameterZuweisen(ByRef CurCon As StatikParameterScherVerbindung)

        t1 = CurCon.Holz1.b_ef
        t2 = CurCon.Holz2.b_ef
        t3 = CurCon.Holz3.b_ef

        tV = CurCon.Verstaerkung.t
        tBlech = CurCon.Stahl.t

        d = CurCon.VM.MainParas.d_1

        ' Called for all four layers with the same fastener group, ID, diameter and pre-drilling
        ' flag, before their f_hALFAk values are read below.
        get_f_hAlfak(CurCon.VM.VM_Grp, CurCon.VM.MainParas.VM_ID, CurCon.VM.MainParas.d_1, CurCon.VM.Vorgebohrt, CurCon.Holz1)
        get_f_hAlfak(CurCon.VM.VM_Grp, CurCon.VM.MainParas.VM_ID, CurCon.VM.MainParas.d_1, CurCon.VM.Vorgebohrt, CurCon.Holz2)
        get_f_hAlfak(CurCon.VM.VM_Grp, CurCon.VM.MainParas.VM_ID, CurCon.VM.MainParas.d_1, CurCon.VM.Vorgebohrt, CurCon.Holz3)
        get_f_hAlfak(CurCon.VM.VM_Grp, CurCon.VM.MainParas.VM_ID, CurCon.VM.MainParas.d_1, CurCon.VM.Vorgebohrt, CurCon.Verstaerkung)

        ' With ANAHNG_G_CHAR set, characteristic values are used unchanged. Otherwise each
        ' strength is scaled by its own k_mod and divided by 1.3; for example, k_mod = 0.8 and
        ' f_hALFAk = 26 give f_h1d = 16.
        If ANAHNG_G_CHAR Then
            M_yd = CurCon.VM.MainParas.M_yk
            f_h1d = CurCon.Holz1.MatProp.Lockleibung.f_hALFAk
            f_h2d = CurCon.Holz2.MatProp.Lockleibung.f_hALFAk
            f_h3d = CurCon.Holz3.MatProp.Lockleibung.f_hALFAk
            f_hVd = CurCon.Verstaerkung.MatProp.Lockleibung.f_hALFAk
        Else
            M_yd = CurCon.VM.MainParas.M_yd
            f_h1d = CurCon.Holz1.MatProp.k_mod * CurCon.Holz1.MatProp.Lockleibung.f_hALFAk / 1.3
            f_h2d = CurCon.Holz2.MatProp.k_mod * CurCon.Holz2.MatProp.Lockleibung.f_hALFAk / 1.3
            f_h3d = CurCon.Holz3.MatProp.k_mod * CurCon.Holz3.MatProp.Lockleibung.f_hALFAk / 1.3
            f_hVd = CurCon.Verstaerkung.MatProp.k_mod * CurCon.Verstaerkung.MatProp.Lockleibung.f_hALFAk / 1.3
        End If

        ' Exiting here also skips BETA2 and NUE2, which keep their values from the previous call;
        ' the entry point stops on f_h1d = 0 anyway.
        If f_h1d = 0 Then
            BETA1 = 0
            NUE1 = 0
            Exit Sub
        Else
            ' Example: f_h1d = 16 and f_h2d = 24 give BETA1 = 1.5, and with f_hVd = 8, NUE1 = 0.5.
            BETA1 = f_h2d / f_h1d
            NUE1 = f_hVd / f_h1d
        End If

        If f_h3d = 0 Then
            BETA2 = 0
            NUE2 = 0
        Else
            ' Only R_VMHHH and R_VMHSH read BETA2 and NUE2.
            BETA2 = f_h2d / f_h3d
            NUE2 = f_hVd / f_h3d
        End If

    End Sub

#Region "RECHTWINKLIGER ANSCHLUSS"

    ' =================================================================================================================================================
    Public Sub R_VMHH(ByRef CurCon As StatikParameterScherVerbindung)
        ' =================================================================================================================================================

        ReDim CurCon.BemWerte(6)

        ' Two timber members in single shear, with six modes. Entries 1 and 2 are pure embedding
        ' of member 1 or member 2. Every entry adds f_hVd * tV * d, which vanishes when tV = 0.
        ' The routine reads only module fields, so it gives meaningful values only after
        ' BerechnungsParameterZuweisen has run for this joint.
        CurCon.BemWerte(1).R_d = f_h1d * t1 * d + f_hVd * tV * d
        CurCon.BemWerte(1).gamma_M = 13 / 10
        CurCon.BemWerte(1).Gleichung = "G1"

        CurCon.BemWerte(2).R_d = f_h2d * t2 * d + f_hVd * tV * d
        CurCon.BemWerte(2).gamma_M = 13 / 10
        CurCon.BemWerte(2).Gleichung = "G2"

        ' A negative radicand means the mode cannot form. R_d is then set to 0, which
        ' get_MinBemWert skips, instead of passing the radicand to Math.Sqrt, which would return
        ' NaN.
        If _
        BETA1 * (1 - 4 * NUE1 * (tV / t1) ^ 2) + 2 * BETA1 ^ 2 * (1 + t2 / t1 + (t2 / t1) ^ 2 + 4 * (tV / t1) + 8 * (tV / t1) ^ 2 + 4 * (tV / t1) * (t2 / t1) - 2 * NUE1 * (tV / t1) ^ 2) + BETA1 ^ 3 * (t2 / t1) ^ 2 < 0 _
        Then
            CurCon.BemWerte(3).R_d = 0
        Else
            ' With tV = 0 this reduces to f_h1d*t1*d/(1+BETA1) * (Sqrt(BETA1 + 2*BETA1^2*(1+r+r^2)
            ' + BETA1^3*r^2) - BETA1*(1+r)), where r = t2/t1. Example: BETA1 = 1 and t1 = t2 give
            ' Sqrt(8) - 2 = 0.828, which halved is 0.414 * f_h1d*t1*d.
            CurCon.BemWerte(3).R_d = _
            f_h1d * t1 * d / (1 + BETA1) * _
            (Math.Sqrt(BETA1 * (1 - 4 * NUE1 * (tV / t1) ^ 2) + 2 * BETA1 ^ 2 * (1 + t2 / t1 + (t2 / t1) ^ 2 + 4 * (tV / t1) + 8 * (tV / t1) ^ 2 + 4 * (tV / t1) * (t2 / t1) - 2 * NUE1 * (tV / t1) ^ 2) + BETA1 ^ 3 * (t2 / t1) ^ 2) - BETA1 * (1 + 4 * (tV / t1) + t2 / t1)) + _
            f_hVd * tV * d
        End If
        CurCon.BemWerte(3).gamma_M = 13 / 10
        CurCon.BemWerte(3).Gleichung = "G3"

        ' First of two modes that contain M_yd once. This one is scaled over t1 with 2 + BETA1 in
        ' the denominator; entry 5 is its counterpart over t2 with 1 + 2*BETA1.
        If 2 * BETA1 * (1 + BETA1) + tV * (tV / t1 ^ 2 * (16 * BETA1 ^ 2 - 4 * BETA1 ^ 2 * NUE1 - 8 * BETA1 * NUE1) + 8 * BETA1 ^ 2 / t1) + 4 * BETA1 * (2 + BETA1) * M_yd / (f_h1d * d * t1 ^ 2) < 0 Then
            CurCon.BemWerte(4).R_d = 0
        Else : CurCon.BemWerte(4).R_d = _
        f_h1d * t1 * d / (2 + BETA1) * _
        (Math.Sqrt(2 * BETA1 * (1 + BETA1) + tV * (tV / t1 ^ 2 * (16 * BETA1 ^ 2 - 4 * BETA1 ^ 2 * NUE1 - 8 * BETA1 * NUE1) + 8 * BETA1 ^ 2 / t1) + 4 * BETA1 * (2 + BETA1) * M_yd / (f_h1d * d * t1 ^ 2)) - (BETA1 + tV * 4 * BETA1 / t1)) + _
        f_hVd * tV * d
        End If
        CurCon.BemWerte(4).gamma_M = 12 / 10
        CurCon.BemWerte(4).Gleichung = "G4"

        If 2 * BETA1 ^ 2 * (1 + BETA1) + tV * (8 * BETA1 ^ 2 / t2 * (1 + 2 * tV / t2)) - tV ^ 2 * NUE1 * (4 * BETA1 ^ 2 / t2 ^ 2 * (1 + 2 * BETA1)) + 4 * BETA1 * (1 + 2 * BETA1) * M_yd / (f_h1d * d * t2 ^ 2) < 0 Then
            CurCon.BemWerte(5).R_d = 0
        Else : CurCon.BemWerte(5).R_d = _
        f_h1d * t2 * d / (1 + 2 * BETA1) * _
        (Math.Sqrt(2 * BETA1 ^ 2 * (1 + BETA1) + tV * (8 * BETA1 ^ 2 / t2 * (1 + 2 * tV / t2)) - tV ^ 2 * NUE1 * (4 * BETA1 ^ 2 / t2 ^ 2 * (1 + 2 * BETA1)) + 4 * BETA1 * (1 + 2 * BETA1) * M_yd / (f_h1d * d * t2 ^ 2)) - (BETA1 + tV * 4 * BETA1 / t2)) + _
        f_hVd * tV * d
        End If
        CurCon.BemWerte(5).gamma_M = 12 / 10
        CurCon.BemWerte(5).Gleichung = "G5"

        ' Mode with the largest M_yd share. With tV = 0 it becomes Sqrt(2*BETA1/(1+BETA1)) *
        ' Sqrt(2*M_yd*f_h1d*d), and for BETA1 = 1 the first root is exactly 1.
        If tV ^ 2 * 2 * BETA1 * f_h1d ^ 2 * d ^ 2 / (1 + BETA1) - tV ^ 2 * NUE1 * f_h1d ^ 2 * d ^ 2 + 2 * M_yd * f_h1d * d < 0 Then
            CurCon.BemWerte(6).R_d = 0
        Else : CurCon.BemWerte(6).R_d = _
        (Math.Sqrt(2 * BETA1 / (1 + BETA1)) * Math.Sqrt(tV ^ 2 * 2 * BETA1 * f_h1d ^ 2 * d ^ 2 / (1 + BETA1) - tV ^ 2 * NUE1 * f_h1d ^ 2 * d ^ 2 + 2 * M_yd * f_h1d * d)) - tV * 2 * BETA1 * f_h1d * d / (1 + BETA1) + _
        f_hVd * tV * d
        End If
        CurCon.BemWerte(6).gamma_M = 11 / 10
        CurCon.BemWerte(6).Gleichung = "G6"

        ' The governing value is the smallest nonzero R_d among entries 1 to 6. Its gamma_M and
        ' Gleichung are not copied into entry 0.
        CurCon.BemWerte(0) = get_MinBemWert(CurCon.BemWerte, 1, 6)

    End Sub

    ' =================================================================================================================================================
    Public Sub R_VMHHH(ByRef CurCon As StatikParameterScherVerbindung)
        ' =================================================================================================================================================

        ReDim CurCon.BemWerte(4)

        ' Three timber members with a shared middle member. Member 3 enters through f_h3d, t3,
        ' BETA2 and NUE2. Entry 1 adds embedding of both outer members plus two reinforcement
        ' terms, one per side.
        CurCon.BemWerte(1).R_d = f_h1d * t1 * d + f_h3d * t3 * d + 2 * f_hVd * tV * d
        CurCon.BemWerte(1).gamma_M = 13 / 10
        CurCon.BemWerte(1).Gleichung = "G7"

        ' Because BETA1 = f_h2d / f_h1d, this equals f_h2d * t2 * d, the embedding of the middle
        ' member alone.
        CurCon.BemWerte(2).R_d = f_h1d * t2 * d * BETA1 + f_hVd * tV * d
        CurCon.BemWerte(2).gamma_M = 13 / 10
        CurCon.BemWerte(2).Gleichung = "G8"

        ' Single-hinge mode: the t1 expression of G4 and the same expression over t3 with BETA2
        ' and NUE2 are added, each with its own reinforcement term.
        If 2 * BETA1 * (1 + BETA1) + tV * (tV / t1 ^ 2 * (16 * BETA1 ^ 2 - 4 * BETA1 ^ 2 * NUE1 - 8 * BETA1 * NUE1) + 8 * BETA1 ^ 2 / t1) + 4 * BETA1 * (2 + BETA1) * M_yd / (f_h1d * d * t1 ^ 2) < 0 Then
            CurCon.BemWerte(3).R_d = 0
        Else : CurCon.BemWerte(3).R_d = _
        f_h1d * t1 * d / (2 + BETA1) * _
        (Math.Sqrt(2 * BETA1 * (1 + BETA1) + tV * (tV / t1 ^ 2 * (16 * BETA1 ^ 2 - 4 * BETA1 ^ 2 * NUE1 - 8 * BETA1 * NUE1) + 8 * BETA1 ^ 2 / t1) + 4 * BETA1 * (2 + BETA1) * M_yd / (f_h1d * d * t1 ^ 2)) - (BETA1 + tV * 4 * BETA1 / t1)) + _
        f_hVd * tV * d + _
        f_h3d * t3 * d / (2 + BETA2) * _
        (Math.Sqrt(2 * BETA2 * (1 + BETA2) + tV * (tV / t3 ^ 2 * (16 * BETA2 ^ 2 - 4 * BETA2 ^ 2 * NUE2 - 8 * BETA2 * NUE2) + 8 * BETA2 ^ 2 / t3) + 4 * BETA2 * (2 + BETA2) * M_yd / (f_h3d * d * t3 ^ 2)) - (BETA2 + tV * 4 * BETA2 / t3)) + _
        f_hVd * tV * d
        End If
        CurCon.BemWerte(3).gamma_M = 12 / 10
        CurCon.BemWerte(3).Gleichung = "G9"

        ' Two-hinge mode, summed the same way over both outer members. With tV = 0, BETA1 = BETA2
        ' = 1 and f_h1d = f_h3d, each side gives Sqrt(2*M_yd*f_h1d*d), so the total is twice that.
        If tV ^ 2 * 2 * BETA1 * f_h1d ^ 2 * d ^ 2 / (1 + BETA1) - tV ^ 2 * NUE1 * f_h1d ^ 2 * d ^ 2 + 2 * M_yd * f_h1d * d < 0 Then
            CurCon.BemWerte(4).R_d = 0
        Else : CurCon.BemWerte(4).R_d = _
        (Math.Sqrt(2 * BETA1 / (1 + BETA1)) * Math.Sqrt(tV ^ 2 * 2 * BETA1 * f_h1d ^ 2 * d ^ 2 / (1 + BETA1) - tV ^ 2 * NUE1 * f_h1d ^ 2 * d ^ 2 + 2 * M_yd * f_h1d * d)) - tV * 2 * BETA1 * f_h1d * d / (1 + BETA1) + _
        f_hVd * tV * d + _
        (Math.Sqrt(2 * BETA2 / (1 + BETA2)) * Math.Sqrt(tV ^ 2 * 2 * BETA2 * f_h3d ^ 2 * d ^ 2 / (1 + BETA2) - tV ^ 2 * NUE2 * f_h3d ^ 2 * d ^ 2 + 2 * M_yd * f_h3d * d)) - tV * 2 * BETA2 * f_h3d * d / (1 + BETA2) + _
        f_hVd * tV * d
        End If
        CurCon.BemWerte(4).gamma_M = 11 / 10
        CurCon.BemWerte(4).Gleichung = "G10"

        CurCon.BemWerte(0) = get_MinBemWert(CurCon.BemWerte, 1, 4)

    End Sub

    ' =================================================================================================================================================
    Public Sub R_VMSH(ByRef CurCon As StatikParameterScherVerbindung)
        ' =================================================================================================================================================

        If (tBlech >= d) Or _
            (tBlech >= 0.2 And CurCon.VM.VM_Grp = 4 And CurCon.VM.MainParas.TFKSchaft = "3" And d <= 2 * tBlech) Then
            ' Steel plate to one timber member. The plate counts as thick when tBlech >= d, or,
            ' for VM_Grp 4 with TFKSchaft "3", when tBlech >= 0.2 and d <= 2*tBlech. The thick
            ' class uses the three V5 modes.
            ReDim CurCon.BemWerte(3)
            Call get_R_VMSH_V5(CurCon.BemWerte)
            CurCon.BemWerte(0) = get_MinBemWert(CurCon.BemWerte, 1, 3)
        ElseIf tBlech <= 0.5 * d Then
            ' A thin plate (tBlech <= 0.5*d) uses the two V4 modes.
            ReDim CurCon.BemWerte(2)
            Call get_R_VMSH_V4(CurCon.BemWerte)
            CurCon.BemWerte(0) = get_MinBemWert(CurCon.BemWerte, 1, 2)
        Else
            Dim TrWertV5_05d As StatikErgebnisTragfaehigkeit
            Dim TrWertV4_05d As StatikErgebnisTragfaehigkeit
            ReDim CurCon.BemWerte(5)
            Call get_R_VMSH_V5(CurCon.BemWerte)
            ' Moves the V5 results from entries 1-3 to 3-5 so that V4 can reuse entries 1-2.
            ' Copying entry 3 to 5 first keeps entry 3 from being overwritten before it is moved.
            CurCon.BemWerte(5) = CurCon.BemWerte(3)
            CurCon.BemWerte(4) = CurCon.BemWerte(2)
            CurCon.BemWerte(3) = CurCon.BemWerte(1)

            ' The thick minimum is taken now, over entries 3-5, which V4 does not touch.
            TrWertV5_05d = get_MinBemWert(CurCon.BemWerte, 3, 5)

            Call get_R_VMSH_V4(CurCon.BemWerte)

            TrWertV4_05d = get_MinBemWert(CurCon.BemWerte, 1, 2)
            ' Linear blend between the thin value at tBlech = 0.5*d and the thick value at tBlech
            ' = d. Example: d = 12, tBlech = 9, thin 4000 and thick 5000 give 4000 + 3/6 * 1000 =
            ' 4500.
            CurCon.BemWerte(0).R_d = (TrWertV4_05d.R_d + (tBlech - 0.5 * d) / (0.5 * d) * (TrWertV5_05d.R_d - TrWertV4_05d.R_d))

            CurCon.BemWerte(0).gamma_M = TrWertV4_05d.gamma_M
            ' Entries 1-2 keep the thin modes and entries 3-5 the thick modes, while entry 0 holds
            ' only the blend.
            CurCon.BemWerte(0).Zusatz = "(3)"
        End If

    End Sub

    ' =================================================================================================================================================
    Private Sub get_R_VMSH_V4(ByRef BemWerte() As StatikErgebnisTragfaehigkeit)
        ' =================================================================================================================================================

        If 2 + tV ^ 2 * (2 - NUE1) * 2 / t1 ^ 2 + tV * 4 / t1 < 0 Then
            ' Thin-plate set for one timber member. A negative radicand gives R_d = 0, so
            ' get_MinBemWert skips the mode. With tV = 0, entry 1 is (Sqrt(2) - 1) * f_h1d*t1*d,
            ' about 0.414 * f_h1d*t1*d.
            BemWerte(1).R_d = 0
        Else : BemWerte(1).R_d = _
        ((Math.Sqrt(2 + tV ^ 2 * (2 - NUE1) * 2 / t1 ^ 2 + tV * 4 / t1) - (1 + 2 * tV / t1)) * f_h1d * t1 * d) + _
        f_hVd * tV * d
        End If
        BemWerte(1).gamma_M = 13 / 10
        BemWerte(1).Gleichung = "G11"
        BemWerte(1).Zusatz = "(1)"

        ' With tV = 0 the result is Sqrt(2*M_yd*f_h1d*d), because the trailing tV term vanishes
        ' too.
        If tV ^ 2 * (1 - NUE1) * f_h1d ^ 2 * d ^ 2 + 2 * M_yd * f_h1d * d < 0 Then
            BemWerte(2).R_d = 0
        Else : BemWerte(2).R_d = _
        Math.Sqrt(tV ^ 2 * (1 - NUE1) * f_h1d ^ 2 * d ^ 2 + 2 * M_yd * f_h1d * d) + _
        tV * d * (f_hVd - f_h1d)
        End If
        BemWerte(2).gamma_M = 11 / 10
        BemWerte(2).Gleichung = "G12"
        BemWerte(2).Zusatz = "(1)"

    End Sub

    ' =================================================================================================================================================
    Private Sub get_R_VMSH_V5(ByRef BemWerte() As StatikErgebnisTragfaehigkeit)
        ' =================================================================================================================================================

        BemWerte(1).R_d = f_h1d * t1 * d + f_hVd * tV * d
        ' Thick-plate set for one timber member, shared by R_VMSH and R_VMHSH. Entry 1 is
        ' embedding over t1 plus the reinforcement term.
        BemWerte(1).gamma_M = 13 / 10
        BemWerte(1).Gleichung = "G13"
        BemWerte(1).Zusatz = "(2)"

        ' Same form as G11 with 4*M_yd/(f_h1d*d*t1^2) added under the root. For M_yd = 0 it equals
        ' G11 without the reinforcement term.
        If (2 + tV ^ 2 * (2 - NUE1) * 2 / t1 ^ 2 + tV * 4 / t1 + 4 * M_yd / (f_h1d * d * t1 ^ 2)) < 0 Then
            BemWerte(2).R_d = 0
        Else : BemWerte(2).R_d = _
        f_h1d * t1 * d * (Math.Sqrt(2 + tV ^ 2 * (2 - NUE1) * 2 / t1 ^ 2 + tV * 4 / t1 + 4 * M_yd / (f_h1d * d * t1 ^ 2)) - _
        (1 + tV * 2 / t1)) + _
        f_hVd * tV * d
        End If
        BemWerte(2).gamma_M = 12 / 10
        BemWerte(2).Gleichung = "G14"
        BemWerte(2).Zusatz = "(2)"

        ' With tV = 0 this is Sqrt(4*M_yd*f_h1d*d), which is Sqrt(2) times the thin-plate G12
        ' value.
        If (tV ^ 2 * (1 - NUE1) * f_h1d ^ 2 * d ^ 2 + 4 * M_yd * f_h1d * d) < 0 Then
            BemWerte(3).R_d = 0
        Else : BemWerte(3).R_d = _
        Math.Sqrt(tV ^ 2 * (1 - NUE1) * f_h1d ^ 2 * d ^ 2 + 4 * M_yd * f_h1d * d) + _
        tV * d * (f_hVd - f_h1d)
        End If
        BemWerte(3).gamma_M = 11 / 10
        BemWerte(3).Gleichung = "G15"
        BemWerte(3).Zusatz = "(2)"

    End Sub

    ' =================================================================================================================================================
    Public Sub R_VMHSH(ByRef CurCon As StatikParameterScherVerbindung)
        ' =================================================================================================================================================

        Dim i As Integer

        ' Timber-steel-timber: the thick-plate set is evaluated once per outer member and the
        ' values of each mode are added, without checking the plate thickness. These locals save
        ' member 1's fields so they can be restored after member 3's pass.
        Dim t1_HHH As Single = t1
        Dim f_h1d_HHH As Single = f_h1d
        Dim BETA1_HHH As Single = BETA1
        Dim NUE1_HHH As Single = NUE1
        ' Holds R_d of entries 1 to 3 from member 1's pass; index 0 is not used.
        Dim TrWertV5(3) As Single

        ReDim CurCon.BemWerte(3)


        Call get_R_VMSH_V5(CurCon.BemWerte)


        For i = 1 To 3
            TrWertV5(i) = CurCon.BemWerte(i).R_d
        Next i

        ' Loads member 3's thickness, strength and ratios into the member-1 fields, which
        ' get_R_VMSH_V5 reads.
        t1 = t3

        f_h1d = f_h3d

        BETA1 = BETA2

        NUE1 = NUE2



        ' Overwrites entries 1-3 completely. gamma_M, Gleichung and Zusatz come out the same in
        ' both passes, so only R_d needs summing.
        Call get_R_VMSH_V5(CurCon.BemWerte)

        For i = 1 To 3
            ' Example: if member 1 gives 3000 and member 3 gives 2500 for entry 2, entry 2 becomes
            ' 5500.
            CurCon.BemWerte(i).R_d = CurCon.BemWerte(i).R_d + (TrWertV5(i))
        Next i

        ' Restores member 1's values so the shared fields again hold what
        ' BerechnungsParameterZuweisen set, for any code that reads them afterwards.
        t1 = t1_HHH
        f_h1d = f_h1d_HHH
        BETA1 = BETA1_HHH
        NUE1 = NUE1_HHH
        CurCon.BemWerte(0) = get_MinBemWert(CurCon.BemWerte, 1, 3)

    End Sub

    ' =================================================================================================================================================
    Public Sub R_VMSHS(ByRef CurCon As StatikParameterScherVerbindung)
        ' =================================================================================================================================================

        If (tBlech >= d) Or _
            (tBlech >= 0.2 And CurCon.VM.VM_Grp = 4 And CurCon.VM.MainParas.TFKSchaft = "3" And d <= 2 * tBlech) Then
            ' Steel-timber-steel, with one timber member between two plates. The thick and thin
            ' classes follow the same tBlech test as R_VMSH, with two modes each.
            ReDim CurCon.BemWerte(2)
            Call get_R_VMSHS_V8(CurCon.BemWerte)
            CurCon.BemWerte(0) = get_MinBemWert(CurCon.BemWerte, 1, 2)
        ElseIf tBlech <= 0.5 * d Then
            ReDim CurCon.BemWerte(2)
            Call get_R_VMSHS_V7(CurCon.BemWerte)
            CurCon.BemWerte(0) = get_MinBemWert(CurCon.BemWerte, 1, 2)
        Else
            Dim TrWertV8_05d As StatikErgebnisTragfaehigkeit
            Dim TrWertV7_05d As StatikErgebnisTragfaehigkeit
            ReDim CurCon.BemWerte(4)
            Call get_R_VMSHS_V8(CurCon.BemWerte)
            ' The thick results move to entries 3-4 before the thin set overwrites 1-2. The ranges
            ' do not overlap, so the copy order does not matter here.
            CurCon.BemWerte(3) = CurCon.BemWerte(1)
            CurCon.BemWerte(4) = CurCon.BemWerte(2)
            TrWertV8_05d = get_MinBemWert(CurCon.BemWerte, 3, 4)
            Call get_R_VMSHS_V7(CurCon.BemWerte)
            TrWertV7_05d = get_MinBemWert(CurCon.BemWerte, 1, 2)
            ' Same linear blend as in R_VMSH, between tBlech = 0.5*d and tBlech = d, with the thin
            ' minimum as the base.
            CurCon.BemWerte(0).R_d = (TrWertV7_05d.R_d + (tBlech - 0.5 * d) / (0.5 * d) * (TrWertV8_05d.R_d - TrWertV7_05d.R_d))

            CurCon.BemWerte(0).gamma_M = TrWertV7_05d.gamma_M
            CurCon.BemWerte(0).Zusatz = "(3)"
        End If

    End Sub

    ' =================================================================================================================================================
    Private Sub get_R_VMSHS_V7(ByRef BemWerte() As StatikErgebnisTragfaehigkeit)
        ' =================================================================================================================================================

        BemWerte(1).R_d = 2 * ((1 / 2) * f_h1d * t1 * d + f_hVd * tV * d)
        ' Thin-plate set for the middle member. Entry 1 simplifies to f_h1d*t1*d + 2*f_hVd*tV*d,
        ' one reinforcement term per side.
        BemWerte(1).gamma_M = 13 / 10
        BemWerte(1).Gleichung = "G19"
        BemWerte(1).Zusatz = "(1)"

        ' The radicand equals tV^2*f_h1d*d^2*(f_h1d - f_hVd) + 2*M_yd*f_h1d*d, so with positive
        ' M_yd it can turn negative only when f_hVd exceeds f_h1d.
        If tV ^ 2 * (f_h1d ^ 2 * d ^ 2 - f_hVd * d ^ 2 * f_h1d) + 2 * M_yd * f_h1d * d < 0 Then
            BemWerte(2).R_d = 0
        Else : BemWerte(2).R_d = _
        Math.Sqrt(tV ^ 2 * (f_h1d ^ 2 * d ^ 2 - f_hVd * d ^ 2 * f_h1d) + 2 * M_yd * f_h1d * d) + _
        tV * d * (f_hVd - f_h1d)
        End If
        BemWerte(2).gamma_M = 11 / 10
        BemWerte(2).Gleichung = "G20"
        BemWerte(2).Zusatz = "(1)"

    End Sub

    ' =================================================================================================================================================
    Private Sub get_R_VMSHS_V8(ByRef BemWerte() As StatikErgebnisTragfaehigkeit)
        ' =================================================================================================================================================

        BemWerte(1).R_d = 2 * ((1 / 2) * f_h1d * t1 * d + f_hVd * tV * d)
        ' Thick-plate counterpart of V7. Entry 1 is identical, and entry 2 has 4*M_yd instead of
        ' 2*M_yd under the root.
        BemWerte(1).gamma_M = 13 / 10
        BemWerte(1).Gleichung = "G21"
        BemWerte(1).Zusatz = "(2)"

        If tV ^ 2 * (f_h1d ^ 2 * d ^ 2 - f_hVd * d ^ 2 * f_h1d) + 4 * M_yd * f_h1d * d < 0 Then
            BemWerte(2).R_d = 0
        Else : BemWerte(2).R_d = _
        Math.Sqrt(tV ^ 2 * (f_h1d ^ 2 * d ^ 2 - f_hVd * d ^ 2 * f_h1d) + 4 * M_yd * f_h1d * d) + _
        tV * d * (f_hVd - f_h1d)
        End If
        BemWerte(2).gamma_M = 11 / 10
        BemWerte(2).Gleichung = "G22"
        BemWerte(2).Zusatz = "(2)"

    End Sub

#End Region

#Region "GENEIGTER ANSCHLUSS"

    ' =================================================================================================================================================
    Private Sub get_R_VMHaH_frei(ByRef CurCon As StatikParameterScherVerbindung)
        ' =================================================================================================================================================

        ReDim CurCon.BemWerte(10)

        ' Exchanges members 1 and 2 in the shared fields. In the expressions below, t1 and f_h1d
        ' therefore belong to the original member 2, and BETA1 is the original f_h1d divided by
        ' the original f_h2d. The matching call at the end swaps them back.
        BerechnungsParameterTauschen()

        ' Each mode first finds a length MaxL in the -b + Sqrt form of a quadratic root, then
        ' takes R_d = f_h1d * MaxL * d. No separate layer term f_hVd*tV*d is added in this free
        ' variant.
        Dim MaxL As Single

        '-----------------------------------------------------------------Scherversagen------------------------------------------------------------------------------------------------

        If (4 + NUE1 + NUE1 / BETA1) * tV ^ 2 + (2 + 1 / BETA1) * t1 ^ 2 + (2 + BETA1) * t2 ^ 2 + 4 * tV * t1 + 4 * tV * t2 + 2 * t1 * t2 < 0 Then
            ' A negative radicand leaves MaxL untouched and sets R_d to 0, which get_MinBemWert
            ' skips.
            CurCon.BemWerte(1).R_d = 0
        Else : MaxL = BETA1 / (1 + BETA1) * (-2 * tV - t1 - t2 + Math.Sqrt((4 + NUE1 + NUE1 / BETA1) * tV ^ 2 + (2 + 1 / BETA1) * t1 ^ 2 + (2 + BETA1) * t2 ^ 2 + 4 * tV * t1 + 4 * tV * t2 + 2 * t1 * t2))
        CurCon.BemWerte(1).R_d = f_h1d * MaxL * d
        End If
        CurCon.BemWerte(1).gamma_M = 13 / 10
        CurCon.BemWerte(1).Gleichung = "TVH01"


        ' Plain embedding of each member over its full thickness. After the swap, entry 2 is the
        ' original member 2 and entry 3 the original member 1.
        CurCon.BemWerte(2).R_d = f_h1d * d * t1
        CurCon.BemWerte(2).gamma_M = 13 / 10
        CurCon.BemWerte(2).Gleichung = "TVH02"


        CurCon.BemWerte(3).R_d = f_h2d * d * t2
        CurCon.BemWerte(3).gamma_M = 13 / 10
        CurCon.BemWerte(3).Gleichung = "TVH03"

        '--------------------------------------------------------------Fließgelenk in Fuge 1---------------------------------------------------------------------------------------------

        If tV ^ 2 + tV * t1 + t1 ^ 2 / 2 + NUE1 * tV ^ 2 / (2 * BETA1) + t1 ^ 2 / (2 * BETA1) + 2 * M_yd / (f_h1d * BETA1 * d) + NUE1 * tV ^ 2 / 4 + M_yd / (f_h1d * d) < 0 Then
            CurCon.BemWerte(4).R_d = 0
        Else : MaxL = BETA1 / (1 / 2 + BETA1) * (-tV - t1 / 2 + Math.Sqrt(tV ^ 2 + tV * t1 + t1 ^ 2 / 2 + NUE1 * tV ^ 2 / (2 * BETA1) + t1 ^ 2 / (2 * BETA1) + 2 * M_yd / (f_h1d * BETA1 * d) + NUE1 * tV ^ 2 / 4 + M_yd / (f_h1d * d)))
        CurCon.BemWerte(4).R_d = f_h1d * MaxL * d
        End If
        CurCon.BemWerte(4).gamma_M = 12 / 10
        CurCon.BemWerte(4).Gleichung = "TVH04"

        '--------------------------------------------------------------Fließgelenk in Fuge 2---------------------------------------------------------------------------------------------

        If (1 + NUE1 / (4 * BETA1) + NUE1 / 2) * tV ^ 2 + (1 / 2 + 1 / 2 * BETA1) * t2 ^ 2 + tV * t2 + M_yd / (f_h1d * d * BETA1) + 2 * M_yd / (f_h1d * d) < 0 Then
            CurCon.BemWerte(5).R_d = 0
        Else : MaxL = BETA1 / (1 / 2 + BETA1) * (-tV - t2 / 2 + Math.Sqrt((1 + NUE1 / (4 * BETA1) + NUE1 / 2) * tV ^ 2 + (1 / 2 + 1 / 2 * BETA1) * t2 ^ 2 + tV * t2 + M_yd / (f_h1d * d * BETA1) + 2 * M_yd / (f_h1d * d)))
        CurCon.BemWerte(5).R_d = f_h1d * MaxL * d
        End If
        CurCon.BemWerte(5).gamma_M = 12 / 10
        CurCon.BemWerte(5).Gleichung = "TVH05"

        '-----------------------------------------------------Fließen des Dübels auf der Liniensymmetrieachse--------------------------------------------------------------------------

        If BETA1 ^ 2 * tV ^ 2 + 4 * BETA1 * (BETA1 + 1) * M_yd / (f_h1d * d) + BETA1 * (BETA1 + 1) / 2 * NUE1 * tV ^ 2 < 0 Then
            CurCon.BemWerte(6).R_d = 0
        Else : MaxL = 1 / (1 + BETA1) * (-BETA1 * tV + Math.Sqrt(BETA1 ^ 2 * tV ^ 2 + 4 * BETA1 * (BETA1 + 1) * M_yd / (f_h1d * d) + BETA1 * (BETA1 + 1) / 2 * NUE1 * tV ^ 2))
        CurCon.BemWerte(6).R_d = f_h1d * MaxL * d
        End If
        CurCon.BemWerte(6).gamma_M = 11 / 10
        CurCon.BemWerte(6).Gleichung = "TVH06"

        '-------------------------------------------------------Kombinierte Versagensmechanismen-----------------------------------------------------------------------------------------

        CurCon.BemWerte(7) = get_R_FormelV4Fuge1()
        CurCon.BemWerte(8) = get_R_FormelV6Fuge1()
        CurCon.BemWerte(9) = get_R_FormelV5Fuge2()
        CurCon.BemWerte(10) = get_R_FormelV6Fuge2()

        '-----------------------------------------------------Min. Tragfähigkeitswert ermitteln-----------------------------------------------------------------------------------------

        CurCon.BemWerte(0) = get_MinBemWert(CurCon.BemWerte, 1, 10)

        ' Swapping again restores t1, t2, f_h1d and f_h2d and recomputes BETA1 and NUE1 from them.
        ' BETA2 and NUE2 are never touched.
        BerechnungsParameterTauschen()

    End Sub

    ' =================================================================================================================================================
    Private Sub get_R_VMHaH_starr(ByRef CurCon As StatikParameterScherVerbindung)
        ' =================================================================================================================================================

        ReDim CurCon.BemWerte(9)

        ' Rigid-layer variant with the same member exchange as get_R_VMHaH_frei. Unlike the free
        ' variant, entries 1, 2 and 4 to 6 add f_hVd*tV*d.
        BerechnungsParameterTauschen()

        Dim MaxL As Single

        '-----------------------------------------------------------------Scherversagen------------------------------------------------------------------------------------------------

        If BETA1 * (2 * tV ^ 2 * (NUE1 - NUE1 ^ 2 / 2 + 2 * BETA1 - NUE1 * BETA1) + t1 ^ 2 * (2 * BETA1 + 1) + BETA1 * t2 ^ 2 * (2 + BETA1) + 2 * t1 * t2 * BETA1 + 2 * tV * t1 * (NUE1 + 2 * BETA1) + 2 * BETA1 * tV * t2 * (2 * BETA1 - NUE1)) < 0 Then
            CurCon.BemWerte(1).R_d = 0
        Else : MaxL = BETA1 / (1 + BETA1) * (-tV * (NUE1 / BETA1 + 2) - t1 - t2 + Math.Sqrt(BETA1 * (2 * tV ^ 2 * (NUE1 - NUE1 ^ 2 / 2 + 2 * BETA1 - NUE1 * BETA1) + t1 ^ 2 * (2 * BETA1 + 1) + BETA1 * t2 ^ 2 * (2 + BETA1) + 2 * t1 * t2 * BETA1 + 2 * tV * t1 * (NUE1 + 2 * BETA1) + 2 * BETA1 * tV * t2 * (2 * BETA1 - NUE1))))
        CurCon.BemWerte(1).R_d = (f_h1d * MaxL * d + f_hVd * tV * d)
        End If
        ' The offset -tV*(NUE1/BETA1 + 2) can make MaxL negative. A negative result is therefore
        ' clamped to 0 and then skipped like a mode that cannot form.
        If CurCon.BemWerte(1).R_d < 0 Then CurCon.BemWerte(1).R_d = 0
        CurCon.BemWerte(1).gamma_M = 13 / 10
        CurCon.BemWerte(1).Gleichung = "TVH07"


        CurCon.BemWerte(2).R_d = f_h1d * d * t1 + f_hVd * tV * d
        CurCon.BemWerte(2).gamma_M = 13 / 10
        CurCon.BemWerte(2).Gleichung = "TVH08"


        CurCon.BemWerte(3).R_d = f_h2d * d * t2
        CurCon.BemWerte(3).gamma_M = 13 / 10
        CurCon.BemWerte(3).Gleichung = "TVH09"

        '--------------------------------------------------------------Fließgelenk in Fuge 1---------------------------------------------------------------------------------------------

        If tV ^ 2 * (4 - 2 * NUE1 + 4 * NUE1 / BETA1 - 2 * NUE1 ^ 2 / BETA1) + t1 ^ 2 * (4 / BETA1) + tV * t1 * (4 + 4 * NUE1 / BETA1) + 4 * M_yd / (f_h1d * d) * (2 / BETA1 + 1) < 0 Then
            CurCon.BemWerte(4).R_d = 0
        Else : MaxL = BETA1 / (2 + BETA1) * (tV * (NUE1 - 2) - t1 + Math.Sqrt(tV ^ 2 * (4 - 2 * NUE1 + 4 * NUE1 / BETA1 - 2 * NUE1 ^ 2 / BETA1) + t1 ^ 2 * (4 / BETA1) + tV * t1 * (4 + 4 * NUE1 / BETA1) + 4 * M_yd / (f_h1d * d) * (2 / BETA1 + 1))) - NUE1 * tV
        CurCon.BemWerte(4).R_d = f_h1d * MaxL * d + f_hVd * tV * d
        End If
        CurCon.BemWerte(4).gamma_M = 12 / 10
        CurCon.BemWerte(4).Gleichung = "TVH10"

        '--------------------------------------------------------------Fließgelenk in Fuge 2---------------------------------------------------------------------------------------------

        If tV ^ 2 * (4 - 4 * NUE1 - 2 * NUE1 ^ 2 / BETA1 + 2 * NUE1 / BETA1) + t2 ^ 2 * (2 + 2 * BETA1) + tV * t2 * (4 - 4 * NUE1) + 4 * M_yd / (f_h1d * d) * (2 + 1 / BETA1) < 0 Then
            CurCon.BemWerte(5).R_d = 0
        Else : MaxL = BETA1 / (2 * BETA1 + 1) * (tV * (2 * NUE1 - 2) - t2 + Math.Sqrt(tV ^ 2 * (4 - 4 * NUE1 - 2 * NUE1 ^ 2 / BETA1 + 2 * NUE1 / BETA1) + t2 ^ 2 * (2 + 2 * BETA1) + tV * t2 * (4 - 4 * NUE1) + 4 * M_yd / (f_h1d * d) * (2 + 1 / BETA1))) - NUE1 * tV
        CurCon.BemWerte(5).R_d = f_h1d * MaxL * d + f_hVd * tV * d
        End If
        CurCon.BemWerte(5).gamma_M = 12 / 10
        CurCon.BemWerte(5).Gleichung = "TVH11"

        '-----------------------------------------------------Fließen des Dübels auf der Liniensymmetrieachse--------------------------------------------------------------------------

        If tV ^ 2 * (1 - NUE1 + NUE1 / BETA1 - NUE1 ^ 2 / BETA1) + 4 * M_yd / (f_h1d * d) * (1 + 1 / BETA1) < 0 Then
            CurCon.BemWerte(6).R_d = 0
        Else : MaxL = 1 / (1 + BETA1) * (tV * (NUE1 - 1) + Math.Sqrt(tV ^ 2 * (1 - NUE1 + NUE1 / BETA1 - NUE1 ^ 2 / BETA1) + 4 * M_yd / (f_h1d * d) * (1 + 1 / BETA1))) - NUE1 * tV
        CurCon.BemWerte(6).R_d = f_h1d * MaxL * d + f_hVd * tV * d
        End If
        CurCon.BemWerte(6).gamma_M = 11 / 10
        CurCon.BemWerte(6).Gleichung = "TVH12"

        '-------------------------------------------------------Kombinierte Versagensmechanismen-----------------------------------------------------------------------------------------

        CurCon.BemWerte(7) = get_R_FormelV1Fuge1()
        ' Entries 7 to 9 hold the combined modes. G1aF1 in entry 7 computes f_h2d*t2*d, which
        ' after the swap is the embedding of the original member 1.
        CurCon.BemWerte(8) = get_R_FormelV4Fuge1()
        CurCon.BemWerte(9) = get_R_FormelV6Fuge1()

        '-----------------------------------------------------Min. Tragfähigkeitswert ermitteln-----------------------------------------------------------------------------------------

        CurCon.BemWerte(0) = get_MinBemWert(CurCon.BemWerte, 1, 9)

        ' Restores the original member order before returning, so the shared fields match the
        ' other routines again.
        BerechnungsParameterTauschen()

    End Sub

    ' =================================================================================================================================================
    Private Sub get_R_VMSaH_frei(ByRef CurCon As StatikParameterScherVerbindung)
        ' =================================================================================================================================================

        If (tBlech >= d) Or _
            (tBlech >= 0.2 And CurCon.VM.VM_Grp = 4 And CurCon.VM.MainParas.TFKSchaft = "3" And d <= 2 * tBlech) Then
            ' Steel plate with a free intermediate layer. There is no member exchange here, so
            ' member 1 is the timber. A thick plate uses TVH13-15 plus G15aF1, G5aF2 and G6aF2.
            ReDim CurCon.BemWerte(6)
            Call get_R_VMdickSaH_frei(CurCon.BemWerte)
            CurCon.BemWerte(4) = get_R_FormelV15Fuge1()
            CurCon.BemWerte(5) = get_R_FormelV5Fuge2()
            CurCon.BemWerte(6) = get_R_FormelV6Fuge2()
            CurCon.BemWerte(0) = get_MinBemWert(CurCon.BemWerte, 1, 6)
        ElseIf tBlech <= 0.5 * d Then
            ReDim CurCon.BemWerte(5)
            ' A thin plate uses TVH16-17 plus G12aF1, G5aF2 and G6aF2.
            Call get_R_VMduennSaH_frei(CurCon.BemWerte)
            CurCon.BemWerte(3) = get_R_FormelV12Fuge1()
            CurCon.BemWerte(4) = get_R_FormelV5Fuge2()
            CurCon.BemWerte(5) = get_R_FormelV6Fuge2()
            CurCon.BemWerte(0) = get_MinBemWert(CurCon.BemWerte, 1, 5)
        Else
            Dim TrWert_Dick05d As StatikErgebnisTragfaehigkeit
            Dim TrWert_Duenn05d As StatikErgebnisTragfaehigkeit
            ReDim CurCon.BemWerte(11)
            Call get_R_VMdickSaH_frei(CurCon.BemWerte)
            ' The thick set is copied to entries 6-8 and completed in 9-11 before the thin set
            ' fills 1-5, so both sets stay visible in the array.
            CurCon.BemWerte(6) = CurCon.BemWerte(1)
            CurCon.BemWerte(7) = CurCon.BemWerte(2)
            CurCon.BemWerte(8) = CurCon.BemWerte(3)
            CurCon.BemWerte(9) = get_R_FormelV15Fuge1()
            CurCon.BemWerte(10) = get_R_FormelV5Fuge2()
            CurCon.BemWerte(11) = get_R_FormelV6Fuge2()

            ' The thick minimum is taken over entries 6-11 before the thin set is written.
            TrWert_Dick05d = get_MinBemWert(CurCon.BemWerte, 6, 11)

            Call get_R_VMduennSaH_frei(CurCon.BemWerte)
            CurCon.BemWerte(3) = get_R_FormelV12Fuge1()
            CurCon.BemWerte(4) = get_R_FormelV5Fuge2()
            CurCon.BemWerte(5) = get_R_FormelV6Fuge2()

            TrWert_Duenn05d = get_MinBemWert(CurCon.BemWerte, 1, 5)
            ' Example: d = 10, tBlech = 8, thin 2000 and thick 2600 give 2000 + 3/5 * 600 = 2360.
            CurCon.BemWerte(0).R_d = (TrWert_Duenn05d.R_d + (tBlech - 0.5 * d) / (0.5 * d) * (TrWert_Dick05d.R_d - TrWert_Duenn05d.R_d))

            CurCon.BemWerte(0).gamma_M = TrWert_Duenn05d.gamma_M
            CurCon.BemWerte(0).Zusatz = "(3)"
        End If

    End Sub

    ' =================================================================================================================================================
    Private Sub get_R_VMduennSaH_frei(ByRef BemWerte() As StatikErgebnisTragfaehigkeit)
        ' =================================================================================================================================================

        Dim MaxL As Single

        '-----------------------------------------------------------------Scherversagen------------------------------------------------------------------------------------------------

        If tV ^ 2 + NUE1 * tV ^ 2 / 4 + t1 * tV + t1 ^ 2 / 2 < 0 Then
            ' Shear mode with MaxL = -tV + Sqrt(...) and R_d = 2*f_h1d*MaxL*d - f_h1d*t1*d. With
            ' tV = 0, MaxL = t1/Sqrt(2), so R_d = (Sqrt(2) - 1)*f_h1d*t1*d.
            BemWerte(1).R_d = 0
        Else : MaxL = -tV + Math.Sqrt(tV ^ 2 + NUE1 * tV ^ 2 / 4 + t1 * tV + t1 ^ 2 / 2)
        BemWerte(1).R_d = 2 * f_h1d * MaxL * d - f_h1d * t1 * d
        End If
        BemWerte(1).gamma_M = 13 / 10
        BemWerte(1).Gleichung = "TVH16"
        BemWerte(1).Zusatz = "(1)"

        '--------------------------------------------------------------Fließgelenk in Fuge 1---------------------------------------------------------------------------------------------

        If tV ^ 2 + 2 * M_yd / (f_h1d * d) + NUE1 * tV ^ 2 / 2 < 0 Then
            BemWerte(2).R_d = 0
        Else : MaxL = -tV + Math.Sqrt(tV ^ 2 + 2 * M_yd / (f_h1d * d) + NUE1 * tV ^ 2 / 2)
        ' With tV = 0, MaxL = Sqrt(2*M_yd/(f_h1d*d)), so R_d = Sqrt(2*M_yd*f_h1d*d).
        BemWerte(2).R_d = f_h1d * MaxL * d
        End If
        BemWerte(2).gamma_M = 11 / 10
        BemWerte(2).Gleichung = "TVH17"
        BemWerte(2).Zusatz = "(1)"

    End Sub

    ' =================================================================================================================================================
    Private Sub get_R_VMdickSaH_frei(ByRef BemWerte() As StatikErgebnisTragfaehigkeit)
        ' =================================================================================================================================================

        Dim MaxL As Single

        ' Thick-plate set for the free layer. Entry 1 is embedding over t1 only, with no layer
        ' term.
        BemWerte(1).R_d = f_h1d * t1 * d
        BemWerte(1).gamma_M = 13 / 10
        BemWerte(1).Gleichung = "TVH13"
        BemWerte(1).Zusatz = "(2)"

        ' Same MaxL form as TVH16 with M_yd/(f_h1d*d) added under the root, so a larger M_yd
        ' raises the result.
        If tV ^ 2 + M_yd / (f_h1d * d) + NUE1 * tV ^ 2 / 4 + t1 * tV + t1 ^ 2 / 2 < 0 Then
            BemWerte(2).R_d = 0
        Else : MaxL = -tV + Math.Sqrt(tV ^ 2 + M_yd / (f_h1d * d) + NUE1 * tV ^ 2 / 4 + t1 * tV + t1 ^ 2 / 2)
        BemWerte(2).R_d = 2 * f_h1d * MaxL * d - f_h1d * t1 * d
        End If
        BemWerte(2).gamma_M = 12 / 10
        BemWerte(2).Gleichung = "TVH14"
        BemWerte(2).Zusatz = "(2)"

        If tV ^ 2 + 4 * M_yd / (f_h1d * d) + NUE1 * tV ^ 2 / 2 < 0 Then
            BemWerte(3).R_d = 0
        Else : MaxL = -tV + Math.Sqrt(tV ^ 2 + 4 * M_yd / (f_h1d * d) + NUE1 * tV ^ 2 / 2)
        ' With tV = 0 this gives Sqrt(4*M_yd*f_h1d*d), with twice the M_yd share of TVH17.
        BemWerte(3).R_d = f_h1d * MaxL * d
        End If
        BemWerte(3).gamma_M = 11 / 10
        BemWerte(3).Gleichung = "TVH15"
        BemWerte(3).Zusatz = "(2)"

    End Sub

    ' =================================================================================================================================================
    Private Sub get_R_VMSaH_starr(ByRef CurCon As StatikParameterScherVerbindung)
        ' =================================================================================================================================================

        If (tBlech >= d) Or _
            (tBlech >= 0.2 And CurCon.VM.VM_Grp = 4 And CurCon.VM.MainParas.TFKSchaft = "3" And d <= 2 * tBlech) Then
            ' Steel plate with a rigid layer. A thick plate uses TVH18-20 plus G15aF1, a thin
            ' plate uses TVH21-22 plus G12aF1, and intermediate thicknesses blend the two minima.
            ReDim CurCon.BemWerte(4)
            Call get_R_VMdickSaH_starr(CurCon.BemWerte)
            CurCon.BemWerte(4) = get_R_FormelV15Fuge1()
            CurCon.BemWerte(0) = get_MinBemWert(CurCon.BemWerte, 1, 4)
        ElseIf tBlech <= 0.5 * d Then
            ReDim CurCon.BemWerte(3)
            Call get_R_VMduennSaH_starr(CurCon.BemWerte)
            CurCon.BemWerte(3) = get_R_FormelV12Fuge1()
            CurCon.BemWerte(0) = get_MinBemWert(CurCon.BemWerte, 1, 3)
        Else
            Dim TrWert_Dick05d As StatikErgebnisTragfaehigkeit
            Dim TrWert_Duenn05d As StatikErgebnisTragfaehigkeit
            ReDim CurCon.BemWerte(7)
            Call get_R_VMdickSaH_starr(CurCon.BemWerte)
            ' The thick set moves to entries 4-6 with G15aF1 in entry 7, leaving 1-3 for the thin
            ' set.
            CurCon.BemWerte(4) = CurCon.BemWerte(1)
            CurCon.BemWerte(5) = CurCon.BemWerte(2)
            CurCon.BemWerte(6) = CurCon.BemWerte(3)
            CurCon.BemWerte(7) = get_R_FormelV15Fuge1()

            ' The thick minimum over entries 4-7 is taken before the thin set overwrites 1-3.
            TrWert_Dick05d = get_MinBemWert(CurCon.BemWerte, 4, 7)

            Call get_R_VMduennSaH_starr(CurCon.BemWerte)
            CurCon.BemWerte(3) = get_R_FormelV12Fuge1()

            TrWert_Duenn05d = get_MinBemWert(CurCon.BemWerte, 1, 3)
            ' Same linear blend between tBlech = 0.5*d and tBlech = d as in the other steel
            ' routines.
            CurCon.BemWerte(0).R_d = (TrWert_Duenn05d.R_d + (tBlech - 0.5 * d) / (0.5 * d) * (TrWert_Dick05d.R_d - TrWert_Duenn05d.R_d))

            CurCon.BemWerte(0).gamma_M = TrWert_Duenn05d.gamma_M
            CurCon.BemWerte(0).Zusatz = "(3)"
        End If

    End Sub

    ' =================================================================================================================================================
    Private Sub get_R_VMduennSaH_starr(ByRef BemWerte() As StatikErgebnisTragfaehigkeit)
        ' =================================================================================================================================================

        Dim MaxL As Single

        '-----------------------------------------------------------------Scherversagen------------------------------------------------------------------------------------------------

        If tV ^ 2 - NUE1 * tV ^ 2 / 2 + t1 * tV + t1 ^ 2 / 2 < 0 Then
            ' Rigid-layer thin set. Compared with the free variant, the NUE1 term is subtracted
            ' under the root, and f_hVd*tV*d is added to each result.
            BemWerte(1).R_d = 0
        Else : MaxL = -tV + Math.Sqrt(tV ^ 2 - NUE1 * tV ^ 2 / 2 + t1 * tV + t1 ^ 2 / 2)
        BemWerte(1).R_d = 2 * f_h1d * MaxL * d - f_h1d * t1 * d + f_hVd * tV * d
        End If

        BemWerte(1).gamma_M = 13 / 10
        BemWerte(1).Gleichung = "TVH21"
        BemWerte(1).Zusatz = "(1)"

        '--------------------------------------------------------------Fließgelenk in Fuge 1---------------------------------------------------------------------------------------------

        If tV ^ 2 + 2 * M_yd / (f_h1d * d) - NUE1 * tV ^ 2 < 0 Then
            ' The radicand tV^2*(1 - NUE1) + 2*M_yd/(f_h1d*d) can turn negative only when NUE1 >
            ' 1.
            BemWerte(2).R_d = 0
        Else : MaxL = -tV + Math.Sqrt(tV ^ 2 + 2 * M_yd / (f_h1d * d) - NUE1 * tV ^ 2)
        BemWerte(2).R_d = f_h1d * MaxL * d + f_hVd * tV * d
        End If

        BemWerte(2).gamma_M = 12 / 10
        BemWerte(2).Gleichung = "TVH22"
        BemWerte(2).Zusatz = "(1)"

    End Sub

    ' =================================================================================================================================================
    Private Sub get_R_VMdickSaH_starr(ByRef BemWerte() As StatikErgebnisTragfaehigkeit)
        ' =================================================================================================================================================

        Dim MaxL As Single

        '-----------------------------------------------------------------Scherversagen------------------------------------------------------------------------------------------------

        BemWerte(1).R_d = f_h1d * t1 * d + f_hVd * tV * d
        ' Rigid-layer thick set; every entry includes f_hVd*tV*d.
        BemWerte(1).gamma_M = 13 / 10
        BemWerte(1).Gleichung = "TVH18"
        BemWerte(1).Zusatz = "(2)"

        '--------------------------------------------------------------Fließgelenk in Fuge 1---------------------------------------------------------------------------------------------

        If tV ^ 2 + M_yd / (f_h1d * d) - NUE1 * tV ^ 2 / 2 + t1 * tV + t1 ^ 2 / 2 < 0 Then
            BemWerte(2).R_d = 0
        Else : MaxL = -tV + Math.Sqrt(tV ^ 2 + M_yd / (f_h1d * d) - NUE1 * tV ^ 2 / 2 + t1 * tV + t1 ^ 2 / 2)
        BemWerte(2).R_d = 2 * f_h1d * MaxL * d - f_h1d * t1 * d + f_hVd * tV * d
        End If
        BemWerte(2).gamma_M = 12 / 10
        BemWerte(2).Gleichung = "TVH19"
        BemWerte(2).Zusatz = "(2)"

        ' Two-hinge thick-plate mode; its root has 4*M_yd where TVH22 has 2*M_yd.
        If tV ^ 2 + 4 * M_yd / (f_h1d * d) - NUE1 * tV ^ 2 < 0 Then
            BemWerte(3).R_d = 0
        Else : MaxL = -tV + Math.Sqrt(tV ^ 2 + 4 * M_yd / (f_h1d * d) - NUE1 * tV ^ 2)
        BemWerte(3).R_d = f_h1d * MaxL * d + f_hVd * tV * d
        End If
        BemWerte(3).gamma_M = 11 / 10
        BemWerte(3).Gleichung = "TVH20"
        BemWerte(3).Zusatz = "(2)"

    End Sub

#End Region

#Region "KOMBINIERTE VERSAGENSMECHANISMEN"

    ' =================================================================================================================================================
    Public Function get_R_FormelV1Fuge1() As StatikErgebnisTragfaehigkeit
        ' =================================================================================================================================================

        get_R_FormelV1Fuge1.R_d = f_h2d * t2 * d
        ' Embedding of layer 2 alone over t2. In get_R_VMHaH_starr the swapped fields make this
        ' the original member 1.
        get_R_FormelV1Fuge1.gamma_M = 13 / 10
        get_R_FormelV1Fuge1.Gleichung = "G1aF1"

    End Function

    ' =================================================================================================================================================
    Public Function get_R_FormelV2Fuge2() As StatikErgebnisTragfaehigkeit
        ' =================================================================================================================================================

        get_R_FormelV2Fuge2.R_d = f_hVd * t1 * d
        ' Embedding of the layer V over thickness t1, f_hVd*t1*d.
        get_R_FormelV2Fuge2.gamma_M = 13 / 10
        get_R_FormelV2Fuge2.Gleichung = "G2aF2"

    End Function

    ' =================================================================================================================================================
    Public Function get_R_FormelV4Fuge1() As StatikErgebnisTragfaehigkeit
        ' =================================================================================================================================================

        get_R_FormelV4Fuge1.R_d = f_h2d * t2 * d / (2 + f_hVd / f_h2d) * (Math.Sqrt((2 * f_hVd / f_h2d) * (1 + f_hVd / f_h2d) + (4 * f_hVd / f_h2d) * (2 + f_hVd / f_h2d) * M_yd / (f_h2d * d * t2 ^ 2)) - f_hVd / f_h2d)
        ' The single-hinge G4 expression with tV = 0, applied to layer 2 against layer V. It uses
        ' ratio f_hVd/f_h2d and thickness t2, and divides by f_h2d, which after the swap in the
        ' HaH routines holds the original, already checked f_h1d.
        get_R_FormelV4Fuge1.gamma_M = 12 / 10
        get_R_FormelV4Fuge1.Gleichung = "G4aF1"

    End Function

    ' =================================================================================================================================================
    Public Function get_R_FormelV5Fuge2() As StatikErgebnisTragfaehigkeit
        ' =================================================================================================================================================

        If f_hVd = 0 Then
            ' Guarded because the expression divides by f_hVd; without a layer strength it returns
            ' 0, which get_MinBemWert skips. Otherwise it is the G5 expression with tV = 0, using
            ' f_hVd as the base strength and f_h1d/f_hVd as the ratio over t1.
            get_R_FormelV5Fuge2.R_d = 0
        Else : get_R_FormelV5Fuge2.R_d = f_hVd * t1 * d / (1 + 2 * f_h1d / f_hVd) * (Math.Sqrt(2 * (f_h1d / f_hVd) ^ 2 * (1 + f_h1d / f_hVd) + 4 * f_h1d / f_hVd * (1 + 2 * f_h1d / f_hVd) * M_yd / (f_hVd * d * t1 ^ 2)) - f_h1d / f_hVd)
        End If
        get_R_FormelV5Fuge2.gamma_M = 12 / 10
        get_R_FormelV5Fuge2.Gleichung = "G5aF2"

    End Function

    ' =================================================================================================================================================
    Public Function get_R_FormelV6Fuge1() As StatikErgebnisTragfaehigkeit
        ' =================================================================================================================================================

        get_R_FormelV6Fuge1.R_d = Math.Sqrt((2 * f_hVd / f_h2d) / (1 + f_hVd / f_h2d)) * Math.Sqrt(2 * M_yd * f_h2d * d)
        ' The G6 expression with tV = 0 for layer 2 against layer V: Sqrt(2b/(1+b)) *
        ' Sqrt(2*M_yd*f_h2d*d) with b = f_hVd/f_h2d. f_hVd = f_h2d gives b = 1 and R_d =
        ' Sqrt(2*M_yd*f_h2d*d), and f_hVd = 0 gives 0.
        get_R_FormelV6Fuge1.gamma_M = 11 / 10
        get_R_FormelV6Fuge1.Gleichung = "G6aF1"

    End Function

    ' =================================================================================================================================================
    Public Function get_R_FormelV6Fuge2() As StatikErgebnisTragfaehigkeit
        ' =================================================================================================================================================

        get_R_FormelV6Fuge2.R_d = Math.Sqrt((2 * f_hVd / f_h1d) / (1 + f_hVd / f_h1d)) * Math.Sqrt(2 * M_yd * f_h1d * d)
        ' Same as G6aF1 but for layer 1, with b = f_hVd/f_h1d and base f_h1d.
        get_R_FormelV6Fuge2.gamma_M = 11 / 10
        get_R_FormelV6Fuge2.Gleichung = "G6aF2"

    End Function

    ' =================================================================================================================================================
    Public Function get_R_FormelV12Fuge1() As StatikErgebnisTragfaehigkeit
        ' =================================================================================================================================================

        get_R_FormelV12Fuge1.R_d = Math.Sqrt(2 * M_yd * f_hVd * d)
        ' Thin-plate two-hinge value computed with the layer V strength alone.
        get_R_FormelV12Fuge1.gamma_M = 11 / 10
        get_R_FormelV12Fuge1.Gleichung = "G12aF1"
        get_R_FormelV12Fuge1.Zusatz = "(1)"

    End Function

    ' =================================================================================================================================================
    Public Function get_R_FormelV15Fuge1() As StatikErgebnisTragfaehigkeit
        ' =================================================================================================================================================

        get_R_FormelV15Fuge1.R_d = Math.Sqrt(4 * M_yd * f_hVd * d)
        ' Thick-plate counterpart with 4*M_yd, so for the same inputs it is Sqrt(2) times G12aF1.
        get_R_FormelV15Fuge1.gamma_M = 11 / 10
        get_R_FormelV15Fuge1.Gleichung = "G15aF1"
        get_R_FormelV15Fuge1.Zusatz = "(2)"

    End Function

    ' =================================================================================================================================================
    Private Function get_MinBemWert(ByRef BemWerte() As StatikErgebnisTragfaehigkeit, ByVal Start As Integer, ByVal Ende As Integer) As StatikErgebnisTragfaehigkeit
        ' =================================================================================================================================================

        For i As Integer = Start To Ende
            ' Scans entries Start to Ende and keeps the smallest nonzero R_d, so modes set to 0
            ' because they cannot form never govern. A zero minimum is always replaced by the next
            ' nonzero entry. Example: values 0, 5, 3 give 3, and all zeros give 0. Only R_d and an
            ' empty Zusatz are returned; gamma_M and Gleichung stay at their defaults.
            If i = Start Or get_MinBemWert.R_d = 0 Or BemWerte(i).R_d < get_MinBemWert.R_d Then
                If BemWerte(i).R_d <> 0 Then
                    get_MinBemWert.R_d = BemWerte(i).R_d
                    get_MinBemWert.Zusatz = ""
                End If
            End If
        Next

    End Function

    ''' <summary>
    ''' Exchanges thicknesses and embedding strengths of layers 1 and 2 and recomputes BETA1 and
    ''' NUE1 for the new layer 1. Calling it twice restores the original state, which is why the HaH
    ''' routines call it at start and end. Example: t1 = 40, t2 = 60, f_h1d = 16 and f_h2d = 24
    ''' become 60, 40, 24 and 16, with BETA1 = 16/24, about 0.667.
    ''' </summary>
    Private Sub BerechnungsParameterTauschen()

        Dim Tausch As Single

        Tausch = t1
        t1 = t2
        t2 = Tausch
        Tausch = f_h1d
        f_h1d = f_h2d
        f_h2d = Tausch

        ' A zero strength in the new layer 1 sets both ratios to 0 instead of dividing by zero.
        If f_h1d = 0 Then
            BETA1 = 0
            NUE1 = 0
        Else
            BETA1 = f_h2d / f_h1d
            NUE1 = f_hVd / f_h1d
        End If

    End Sub

#End Region

#End Region

End Module
