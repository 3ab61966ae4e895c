Imports System.Math

''' <summary>
''' Modul06: main beam (HT) / secondary beam (NT) connection with crossed fully threaded screws. The
''' tension screw SrHtNt runs from its head in the HT down into the NT, the compression screw SrNtHt
''' from its head in the NT down into the HT; both cross the joint plane (the end face of the NT) at
''' half the joint height and lie in vertical planes along the NT (SrVar 1) or square to the HT
''' (SrVar 2). In each screw SrO is the part on the head side, SrU the part on the tip side.
''' Lengths in cm, forces in kN, strengths in kN/cm², angles in radians unless named _GRAD.
''' Vector components: 0 along the HT, 1 horizontal from the joint into the NT, 2 downward; origin
''' at the top edge of the joint, where the tops of HT and NT meet.
''' </summary>
Module Mod_StatikM06_Berechnung

    ''' <summary>
    ''' Screw angle to the horizontal, the one the form draws with.
    ''' </summary>
    Private Const SrWinkel_GRAD As Single = 45

    Structure Statik_M06
        Dim Eingabe As Statik_M06_Eingabe
        Dim Geo As Statik_M06_Geometrie
        Dim SrHtNt As Statik_M06_Schraube
        Dim SrNtHt As Statik_M06_Schraube
        Dim QuerZugNT As Statik_M06_QuerZug
        Dim QuerZugHt As Statik_M06_QuerZug
        ''' <summary>
        ''' Screw groups side by side across the NT (a group is a pair with SrPaare, else one screw).
        ''' </summary>
        Dim nGrp As Integer
        Dim SrALFA_GRAD As Single
        ''' <summary>
        ''' Tensile capacity of the screw f_uk · π·d_2²/4, its design value (γ_M = 1,25) and the
        ''' design buckling capacity of the compression screw.
        ''' </summary>
        Dim maxR_tk As Single
        Dim maxR_td As Single
        Dim maxR_cd As Single
        ''' <summary>
        ''' A transverse tension check is due in the HT or the NT (a/h &lt; 0,7).
        ''' </summary>
        Dim QuerZugNW As Boolean
    End Structure

    Structure Statik_M06_Eingabe
        ''' <summary>
        ''' t is the width, h the height of the beam.
        ''' </summary>
        Dim MatHt As StatikParameterHolz
        Dim MatNt As StatikParameterHolz
        Dim SrPaare As Boolean
        Dim SrVar As Integer
        ''' <summary>
        ''' True: the HT is a beam (joint below its top); False: a column (grain vertical).
        ''' </summary>
        Dim HtRiegel As Boolean
        Dim Torsionssteif As Boolean
        ''' <summary>
        ''' Screw groups given by the user; 0 lets the check find the number needed.
        ''' </summary>
        Dim nSrGrp As Integer
        Dim V_d As Single
        Dim NKL As Integer
        Dim NKL_Text As String
        Dim LED As Integer
        Dim LED_Text As String
        Dim AddText As String
    End Structure

    Structure Statik_M06_Geometrie
        Dim Alfa_H_GRAD As Single
        Dim Alfa_V_GRAD As Single
        Dim Alfa_H As Single
        Dim Alfa_V As Single
        Dim vFaserRichtungNt() As Single
        ''' <summary>
        ''' Axes of the compression screw (rising into the NT) and the tension screw (falling into the
        ''' NT), both pointing from the HT to the NT.
        ''' </summary>
        Dim vSr1() As Single
        Dim vSr2() As Single
        Dim dAlfaSr As Single
        Dim AlfaV1Ht As Single
        Dim AlfaV2Nt As Single
        ''' <summary>
        ''' Where the axes enter: the tension screw on the HT top (mMassHtH from the joint along the
        ''' screw plane) or on its back face (mMassHtV below the top), the compression screw on the NT
        ''' top (mMassNt from the joint).
        ''' </summary>
        Dim mMassHtH As Single
        Dim mMassHtV As Single
        Dim mMassNt As Single
        ''' <summary>
        ''' Least sinking of the head along the axis so that the slanted head stays below the surface.
        ''' </summary>
        Dim Min_d_LSrO As Single
        ''' <summary>
        ''' Spacing of the screws across the NT, and the minimum spacings of the screw type.
        ''' </summary>
        Dim a90 As Single
        Dim aNt As PrivateVM_Abstaende
    End Structure

    Structure Statik_M06_Schraube
        Dim SrO As Statik_M06_SchraubenTeil
        Dim SrU As Statik_M06_SchraubenTeil
        ''' <summary>
        ''' Path along the axis from the joint to the surface the head sits under (less Min_d_LSrO), and
        ''' to the surface the tip points at. L_FreiO is the further sinking of the head, L_FreiU the path
        ''' left beyond the tip; the screw is (L_SchachtO - L_FreiO) + (L_SchachtU - L_FreiU) long.
        ''' </summary>
        Dim L_SchachtO As Single
        Dim L_SchachtU As Single
        Dim L_FreiO As Single
        Dim L_FreiU As Single
        Dim HH_Faktor As Single
        ''' <summary>
        ''' Angle between the screw axis and the joint plane in degrees.
        ''' </summary>
        Dim Eps As Single
    End Structure

    Structure Statik_M06_SchraubenTeil
        ''' <summary>
        ''' Points where the axis meets the top face and the back face of the member (head side only).
        ''' </summary>
        Dim SP_O() As Single
        Dim SP_S() As Single
        Dim L_GeWi As Single
        ''' <summary>
        ''' Least distance along the axis of the thread's centroid from the joint plane.
        ''' </summary>
        Dim Min_aGeWiSchwerpunkt As Single
        Dim ParaWT As StatikParameterSOLLAVO_WT
        Dim f_1k As Single
        Dim k_mod As Single
    End Structure

    Structure Statik_M06_QuerZug
        Dim Eingabe As Statik_M06_QuerZugEingabe
        Dim Einwirkung As Statik_M06_QuerZugEinwirkung
    End Structure

    ''' <summary>
    ''' Rows of screw parts (midpoints): h_1 from the unloaded edge to the nearest row, a_1 between the
    ''' two rows of a pair, a_r between the outermost screws along the grain, a_zu_h = (h - h_1) / h.
    ''' </summary>
    Structure Statik_M06_QuerZugEingabe
        Dim h As Single
        Dim h_1 As Single
        Dim a_1 As Single
        Dim a_r As Single
        Dim a_zu_h As Single
    End Structure

    Structure Statik_M06_QuerZugEinwirkung
        Dim charWerte As StatikCharakteristischeWerte
        Dim f__t90d As Single
        Dim k_s As Single
        Dim k_r As Single
        Dim k_g As Single
        Dim t_ef As Single
        Dim R_90d As Single
    End Structure

    ''' <summary>
    ''' Checks every screw of SrListe and marks its tree node (image 0 suitable, 1 unsuitable).
    ''' Afterwards M06 holds the values of the last screw.
    ''' </summary>
    Public Sub Nachweis_M06_ForAllScrews(ByRef M06 As Statik_M06)
        get_MaterialparameterM06(M06)
        M06GeometrieRechnen(SrWinkel_GRAD, M06)
        For i As Integer = 0 To UBound(SrListe)
            If check_SchraubeM06(SrListe(i), M06) Then
                SrListe(i).VM_Node.ImageIndex = 0
                SrListe(i).VM_Node.SelectedImageIndex = 0
            Else
                SrListe(i).VM_Node.ImageIndex = 1
                SrListe(i).VM_Node.SelectedImageIndex = 1
            End If
        Next
    End Sub

    ''' <summary>
    ''' Fills M06 with the values of one screw, for the report and the sketch.
    ''' </summary>
    Public Sub Nachweis_M06_SelectedScrew(ByVal CurSr As PrivateVM_Parameter, ByRef M06 As Statik_M06)
        get_MaterialparameterM06(M06)
        M06GeometrieRechnen(SrWinkel_GRAD, M06)
        check_SchraubeM06(CurSr, M06)
    End Sub

    ''' <summary>
    ''' Angles and directions from the inputs Alfa_H_GRAD, Alfa_V_GRAD and SrVar; SrWinkelGRAD is the
    ''' angle of both screws to the horizontal.
    ''' </summary>
    Public Sub M06GeometrieRechnen(ByVal SrWinkelGRAD As Single, ByRef M06 As Statik_M06)
        Dim e0, e1 As Single

        With M06.Geo
            M06.SrALFA_GRAD = SrWinkelGRAD
            .Alfa_H = .Alfa_H_GRAD * PI / 180
            .Alfa_V = .Alfa_V_GRAD * PI / 180
            .dAlfaSr = SrWinkelGRAD * PI / 180
            .AlfaV1Ht = .dAlfaSr
            .AlfaV2Nt = .dAlfaSr
            .vFaserRichtungNt = New Single() {Cos(.Alfa_H) * Cos(.Alfa_V), Sin(.Alfa_H) * Cos(.Alfa_V), Sin(.Alfa_V)}

            ' The screws lie in vertical planes along the NT or square to the HT.
            If M06.Eingabe.SrVar = 1 Then
                e0 = Cos(.Alfa_H)
                e1 = Sin(.Alfa_H)
            Else
                e0 = 0
                e1 = 1
            End If
            .vSr1 = New Single() {Cos(.dAlfaSr) * e0, Cos(.dAlfaSr) * e1, -Sin(.dAlfaSr)}
            .vSr2 = New Single() {Cos(.dAlfaSr) * e0, Cos(.dAlfaSr) * e1, Sin(.dAlfaSr)}

            M06.SrHtNt.Eps = Asin(.vSr2(1)) * 180 / PI
            M06.SrNtHt.Eps = M06.SrHtNt.Eps
        End With
    End Sub

    Private Sub get_MaterialparameterM06(ByRef M06 As Statik_M06)
        With M06.Eingabe
            .MatHt.MatProp.charWerte = get_charFestigkeiten(.MatHt.MatProp.FKL.Index, .MatHt.t)
            .MatHt.MatProp.k_mod = get_kMod(.MatHt.MatProp.Material.Index, .NKL, .LED)
            .MatNt.MatProp.charWerte = get_charFestigkeiten(.MatNt.MatProp.FKL.Index, .MatNt.t)
            .MatNt.MatProp.k_mod = get_kMod(.MatNt.MatProp.Material.Index, .NKL, .LED)
        End With
    End Sub

    ''' <summary>
    ''' Places both screws, computes their axial capacities as the report does, the number of groups
    ''' for V_d and the transverse tension of both beams (DIN 1052:2008, 11.1.5). True if the screw
    ''' fits and carries V_d.
    ''' </summary>
    Private Function check_SchraubeM06(ByVal Sr As PrivateVM_Parameter, ByRef M06 As Statik_M06) As Boolean
        Dim Ht As StatikParameterHolz = M06.Eingabe.MatHt
        Dim Nt As StatikParameterHolz = M06.Eingabe.MatNt
        Dim Paare As Boolean = M06.Eingabe.SrPaare
        Dim v1() As Single = M06.Geo.vSr1
        Dim v2() As Single = M06.Geo.vSr2
        Dim gHt() As Single = If(M06.Eingabe.HtRiegel, New Single() {1, 0, 0}, New Single() {0, 0, 1})
        Dim gNt() As Single = M06.Geo.vFaserRichtungNt
        ' Per cm of screw: path square to the joint plane (= sin ε) and downwards.
        Dim p As Single = v2(1)
        Dim q As Single = v2(2)
        Dim hNt As Single = Nt.h / Cos(M06.Geo.Alfa_V)
        Dim WegHt As Single = Ht.t / p
        Dim zF As Single
        Dim ok As Boolean

        ' Crossing at half the joint height.
        If M06.Eingabe.HtRiegel Then zF = Min(hNt, Ht.h) / 2 Else zF = hNt / 2

        M06.Geo.aNt = get_RandabstaendeM06(Sr, M06.Eingabe.SrVar, get_WinkelGRAD(v2, gNt))
        M06.Geo.a90 = M06.Geo.aNt.a2
        M06.Geo.Min_d_LSrO = Sr.d_k / 2 / Tan(M06.Geo.dAlfaSr)
        M06.maxR_tk = Sr.f_uk * PI * Sr.d_2 ^ 2 / 4
        M06.maxR_td = M06.maxR_tk / 1.25
        M06.maxR_cd = 0.8 * get_RkidM06(Sr, Min(Ht.MatProp.charWerte.ROH, Nt.MatProp.charWerte.ROH))

        ' Tension screw: up from the joint to the HT top (beam) or its back face, down to the NT bottom.
        ok = set_SchraubeM06(Sr, M06.SrHtNt, If(M06.Eingabe.HtRiegel, Min(zF / q, WegHt), WegHt), (hNt - zF) / q, M06.Geo.Min_d_LSrO)
        M06.SrHtNt.SrO.SP_O = get_Punkt(zF, v2, -zF / q)
        M06.SrHtNt.SrO.SP_S = get_Punkt(zF, v2, -WegHt)
        If M06.Eingabe.HtRiegel And zF / q <= WegHt Then
            M06.Geo.mMassHtV = 0
            M06.Geo.mMassHtH = zF / Tan(M06.Geo.dAlfaSr)
        Else
            M06.Geo.mMassHtV = zF - WegHt * q
            M06.Geo.mMassHtH = WegHt * Cos(M06.Geo.dAlfaSr)
        End If
        ' Compression screw: up from the joint to the NT top, down to the HT bottom or back face.
        If Not set_SchraubeM06(Sr, M06.SrNtHt, zF / q, If(M06.Eingabe.HtRiegel, Min((Ht.h - zF) / q, WegHt), WegHt), M06.Geo.Min_d_LSrO) And Paare Then ok = False
        M06.SrNtHt.SrO.SP_O = get_Punkt(zF, v1, zF / q)
        M06.Geo.mMassNt = zF / Tan(M06.Geo.dAlfaSr)

        ' The thread centroid keeps a2c from the HT side face and a1c from the NT end face.
        set_TeilM06(Sr, M06.SrHtNt.SrO, Ht, v2, gHt, M06.Geo.aNt.a2c / p)
        set_TeilM06(Sr, M06.SrHtNt.SrU, Nt, v2, gNt, M06.Geo.aNt.a1c / p)
        set_TeilM06(Sr, M06.SrNtHt.SrO, Nt, v1, gNt, M06.Geo.aNt.a1c / p)
        set_TeilM06(Sr, M06.SrNtHt.SrU, Ht, v1, gHt, M06.Geo.aNt.a2c / p)

        ' Axial capacities as Mod_StatikM06_Ausgabe reports them: per direction the weaker of the HT
        ' part, the NT part and the steel; the compression screw loses the head height k on its head
        ' side. A part needs 4·d of effective thread.
        Dim l1O As Single = get_l_efM06(Sr, M06.SrHtNt.L_SchachtO, M06.SrHtNt.L_FreiO, M06.SrHtNt.SrO)
        Dim l1U As Single = get_l_efM06(Sr, M06.SrHtNt.L_SchachtU, M06.SrHtNt.L_FreiU, M06.SrHtNt.SrU)
        Dim V_axR As Single = Min(Min(get_R_axdM06(Sr, M06.SrHtNt.SrO, M06.SrHtNt.SrO.ParaWT.kaxSH, l1O),
                                      M06.SrHtNt.HH_Faktor * get_R_axdM06(Sr, M06.SrHtNt.SrU, M06.SrHtNt.SrU.ParaWT.kaxHH, l1U)), M06.maxR_td)
        If l1O < 4 * Sr.d_1 Or l1U < 4 * Sr.d_1 Then ok = False
        If Paare Then
            Dim l2O As Single = get_l_efM06(Sr, M06.SrNtHt.L_SchachtO, M06.SrNtHt.L_FreiO, M06.SrNtHt.SrO)
            Dim l2U As Single = get_l_efM06(Sr, M06.SrNtHt.L_SchachtU, M06.SrNtHt.L_FreiU, M06.SrNtHt.SrU)
            V_axR = Min(V_axR, Min(Min(get_R_axdM06(Sr, M06.SrNtHt.SrU, M06.SrNtHt.SrU.ParaWT.kaxSH, l2U),
                                       M06.SrNtHt.HH_Faktor * get_R_axdM06(Sr, M06.SrNtHt.SrO, M06.SrNtHt.SrO.ParaWT.kaxHH, l2O - Sr.k)), M06.maxR_cd))
            If l2O < 4 * Sr.d_1 Or l2U < 4 * Sr.d_1 Then ok = False
        End If

        ' A pair carries 2 · R · sin α; a single screw 1,25 · R · sin α, with friction in the joint.
        Dim V_Grp As Single = If(Paare, 2, 1.25F) * V_axR * Sin(M06.Geo.dAlfaSr)
        Dim nProGrp As Integer = If(Paare, 2, 1)

        ' Screws across the contact width of the NT: edge distance a2c on both sides, spacing a2.
        Dim Breite As Single = Nt.t / Sin(M06.Geo.Alfa_H)
        Dim nGrpMax As Integer = 0
        If M06.Geo.a90 > 0 And Breite >= 2 * M06.Geo.aNt.a2c Then
            nGrpMax = CInt(Floor((Floor((Breite - 2 * M06.Geo.aNt.a2c) / M06.Geo.a90) + 1) / nProGrp))
        End If
        Dim nErf As Integer = 1
        If M06.Eingabe.nSrGrp > 0 Then
            nErf = M06.Eingabe.nSrGrp
        ElseIf V_Grp > 0 Then
            nErf = Max(1, CInt(Min(Ceiling(M06.Eingabe.V_d / V_Grp), nGrpMax + 1)))
        End If
        M06.nGrp = Min(nErf, nGrpMax)
        If V_Grp <= 0 Or nErf > nGrpMax Or M06.Eingabe.V_d > M06.nGrp * V_Grp Then ok = False

        ' Transverse tension. HT beam: pulled down, rows measured from its top. NT: pushed up by the
        ' screws, rows measured from its bottom. A column HT is loaded along its grain.
        Dim lO1 As Single = M06.SrHtNt.L_SchachtO - M06.SrHtNt.L_FreiO
        Dim lU1 As Single = M06.SrHtNt.L_SchachtU - M06.SrHtNt.L_FreiU
        Dim lO2 As Single = M06.SrNtHt.L_SchachtO - M06.SrNtHt.L_FreiO
        Dim lU2 As Single = M06.SrNtHt.L_SchachtU - M06.SrNtHt.L_FreiU
        Dim h1, a1, ar As Single
        If M06.Eingabe.HtRiegel Then
            h1 = zF - q * lO1 / 2
            a1 = If(Paare, q * (lO1 + lU2) / 2, 0)
            ar = Max(0, M06.nGrp * nProGrp - 1) * M06.Geo.a90
            M06.QuerZugHt = get_QuerZugM06(M06, Ht, Ht.h, h1, a1, nProGrp, ar, p * If(Paare, Max(lO1, lU2), lO1), 0, Sr.d_1, M06.Eingabe.V_d)
        Else
            M06.QuerZugHt = New Statik_M06_QuerZug
            M06.QuerZugHt.Eingabe.h = Ht.h
            M06.QuerZugHt.Eingabe.a_zu_h = 1
            M06.QuerZugHt.Einwirkung.charWerte = Ht.MatProp.charWerte
        End If
        h1 = hNt - zF - q * lU1 / 2
        a1 = If(Paare, q * (lU1 + lO2) / 2, 0)
        ar = If(Paare, Abs(lU1 * get_Skalar(v2, gNt) - lO2 * get_Skalar(v1, gNt)) / 2, 0)
        M06.QuerZugNT = get_QuerZugM06(M06, Nt, hNt, h1, a1, nProGrp, ar, Nt.t, 2, Sr.d_1, M06.Eingabe.V_d * Cos(M06.Geo.Alfa_V))

        M06.QuerZugNW = M06.QuerZugHt.Eingabe.a_zu_h < 0.7 Or M06.QuerZugNT.Eingabe.a_zu_h < 0.7
        If M06.QuerZugHt.Eingabe.a_zu_h < 0.7 And Not (M06.Eingabe.V_d <= M06.QuerZugHt.Einwirkung.R_90d) Then ok = False
        If M06.QuerZugNT.Eingabe.a_zu_h < 0.7 And Not (M06.Eingabe.V_d * Cos(M06.Geo.Alfa_V) <= M06.QuerZugNT.Einwirkung.R_90d) Then ok = False

        Return ok
    End Function

    ''' <summary>
    ''' Splits the screw between head side (path WegO less the least sinking) and tip side (WegU):
    ''' half each where it fits, else as much as the other side leaves. False if it does not fit.
    ''' </summary>
    Private Function set_SchraubeM06(ByVal Sr As PrivateVM_Parameter, ByRef S As Statik_M06_Schraube, ByVal WegO As Single, ByVal WegU As Single, ByVal Min_d As Single) As Boolean
        Dim lO, lU As Single
        S.L_SchachtO = WegO - Min_d
        S.L_SchachtU = WegU
        lO = Min(S.L_SchachtO, Max(Sr.l_s / 2, Sr.l_s - S.L_SchachtU))
        lU = Sr.l_s - lO
        S.L_FreiO = S.L_SchachtO - lO
        S.L_FreiU = S.L_SchachtU - lU
        S.SrO.L_GeWi = get_GewindeLaenge(Sr, 0, lO)
        S.SrU.L_GeWi = get_GewindeLaenge(Sr, lO, Sr.l_s)
        S.HH_Faktor = 1
        Return lO > 0 And S.L_FreiU >= 0
    End Function

    ''' <summary>
    ''' Withdrawal parameters of one screw part: f_1k, k_mod and the angle factors, with BETA the angle
    ''' between axis and grain and ALFA the angle between the grain and the plane of the screw.
    ''' WT-T screws take their factors from the SOLLAVO tables, the others
    ''' 1 / (sin²β + 4/3·cos²β) (DIN 1052:2008, 12.8.2).
    ''' </summary>
    Private Sub set_TeilM06(ByVal Sr As PrivateVM_Parameter, ByRef T As Statik_M06_SchraubenTeil, ByVal Holz As StatikParameterHolz, ByVal v() As Single, ByVal g() As Single, ByVal aMin As Single)
        Dim BETA As Single
        T.k_mod = Holz.MatProp.k_mod
        T.Min_aGeWiSchwerpunkt = aMin
        T.ParaWT = New StatikParameterSOLLAVO_WT
        T.ParaWT.BETA_Grad = get_WinkelGRAD(v, g)
        ' The plane holds the axis and the vertical; its normal is (v1, -v0, 0).
        T.ParaWT.ALFA_Grad = Asin(Min(1, Abs(g(0) * v(1) - g(1) * v(0)) / Sqrt(v(0) ^ 2 + v(1) ^ 2))) * 180 / PI
        If Sr.VM_Typ = "WT-T" Then
            T.f_1k = get_SOLLAVO_WT_f1k(Holz.MatProp.charWerte.ROH, Sr.xf1k)
            get_SOLLAVO_WT_kaxSH(T.ParaWT)
            get_SOLLAVO_WT_kaxHH(T.ParaWT)
        Else
            T.f_1k = Sr.xf1k * Holz.MatProp.charWerte.ROH ^ 2
            BETA = T.ParaWT.BETA_Grad * PI / 180
            T.ParaWT.kaxSH = 1 / (Sin(BETA) ^ 2 + 4 / 3 * Cos(BETA) ^ 2)
            T.ParaWT.kaxHH = T.ParaWT.kaxSH
        End If
    End Sub

    ''' <summary>
    ''' Effective thread length of a part, as the report computes it: fully threaded types count the
    ''' thread whose centroid keeps Min_aGeWiSchwerpunkt from the joint, WT-T its thread; other types 0.
    ''' </summary>
    Private Function get_l_efM06(ByVal Sr As PrivateVM_Parameter, ByVal L_Schacht As Single, ByVal L_Frei As Single, ByVal T As Statik_M06_SchraubenTeil) As Single
        Select Case Sr.VM_Typ
            Case "ASSY VG", "DoTec/MZS plus"
                Return Min(T.L_GeWi, Min(2 * (L_Schacht - L_Frei - T.Min_aGeWiSchwerpunkt), L_Schacht - L_Frei))
            Case "WT-T"
                Return T.L_GeWi
        End Select
        Return 0
    End Function

    Private Function get_R_axdM06(ByVal Sr As PrivateVM_Parameter, ByVal T As Statik_M06_SchraubenTeil, ByVal k_ax As Single, ByVal l_ef As Single) As Single
        Return T.k_mod / 1.3 * T.f_1k * k_ax * l_ef * Sr.d_1
    End Function

    ''' <summary>
    ''' Thread within the part from von to bis (cm from the head): the tip thread b and, on double
    ''' thread screws, the head thread bKopf.
    ''' </summary>
    Private Function get_GewindeLaenge(ByVal Sr As PrivateVM_Parameter, ByVal von As Single, ByVal bis As Single) As Single
        Return get_Ueberdeckung(von, bis, Sr.l_s - Sr.b, Sr.l_s) + get_Ueberdeckung(von, bis, 0, Sr.bKopf) - get_Ueberdeckung(von, bis, Sr.l_s - Sr.b, Sr.bKopf)
    End Function

    Private Function get_Ueberdeckung(ByVal von1 As Single, ByVal bis1 As Single, ByVal von2 As Single, ByVal bis2 As Single) As Single
        Return Max(0, Min(bis1, bis2) - Max(von1, von2))
    End Function

    Private Function get_RandabstaendeM06(ByVal Sr As PrivateVM_Parameter, ByVal SrVar As Integer, ByVal BETA_Nt_GRAD As Single) As PrivateVM_Abstaende
        Select Case Sr.VM_Typ
            Case "ASSY VG"
                Return get_TORDETRO_VG_Randabstaende(SrVar, Sr.d_1)
            Case "DoTec/MZS plus"
                Return get_MELLENIA_VG_Randabstaende(Sr.d_1)
            Case "WT-T"
                Return get_SOLLAVO_WT_Randabstaende(Sr.d_1, 0, BETA_Nt_GRAD)
        End Select
        Return New PrivateVM_Abstaende
    End Function

    ''' <summary>
    ''' Characteristic buckling capacity of the screw for the weaker density; other types 0.
    ''' </summary>
    Private Function get_RkidM06(ByVal Sr As PrivateVM_Parameter, ByVal ROH As Single) As Single
        Select Case Sr.VM_Typ
            Case "ASSY VG"
                Return get_TORDETRO_VG_Rkid(ROH, Sr.d_1)
            Case "DoTec/MZS plus"
                Return get_MELLENIA_VG_Rkid(ROH, Sr.d_1)
            Case "WT-T"
                Return get_WT_Rkid(ROH, Sr.d_1)
        End Select
        Return 0
    End Function

    ''' <summary>
    ''' DIN 1052:2008, 11.1.5 through QuerzugM10: one-sided connection, t_ef up to 12·d (TypNr 0) or
    ''' 6·d (TypNr 2), nRows rows a_1 apart starting h_1 from the unloaded edge.
    ''' </summary>
    Private Function get_QuerZugM06(ByVal M06 As Statik_M06, ByVal Holz As StatikParameterHolz, ByVal h As Single, ByVal h_1 As Single, ByVal a_1 As Single, ByVal nRows As Integer,
                                    ByVal a_r As Single, ByVal t_VM As Single, ByVal TypNr As Integer, ByVal d As Single, ByVal F_90d As Single) As Statik_M06_QuerZug
        Dim Q As Statik_M10
        Dim Ergebnis As Statik_M06_QuerZug
        With Q.Eingabe
            .h = h
            .b = Holz.t
            .n = nRows
            .h_1 = h_1
            .a_1 = a_1
            .a_r = a_r
            .d_VM = d
            .t_VM = t_VM
            .einseitig = True
            .TypNrAnschluss = TypNr
            .F_90d = F_90d
            .MatIndex = Holz.MatProp.FKL.Index
            .MatGrpIndex = Holz.MatProp.Material.Index
            .NKL = M06.Eingabe.NKL
            .LED = M06.Eingabe.LED
        End With
        QuerzugM10(Q)
        Ergebnis.Eingabe.h = h
        Ergebnis.Eingabe.h_1 = h_1
        Ergebnis.Eingabe.a_1 = a_1
        Ergebnis.Eingabe.a_r = a_r
        Ergebnis.Eingabe.a_zu_h = Q.Querzug.alfa
        Ergebnis.Einwirkung.charWerte = Q.Querzug.charWerte
        Ergebnis.Einwirkung.f__t90d = Q.Querzug.f__t90d
        Ergebnis.Einwirkung.k_s = Q.Querzug.k_s
        Ergebnis.Einwirkung.k_r = Q.Querzug.k_r
        Ergebnis.Einwirkung.k_g = Q.Querzug.k_g
        Ergebnis.Einwirkung.t_ef = Q.Querzug.t_ef
        Ergebnis.Einwirkung.R_90d = Q.Querzug.R_90d
        Return Ergebnis
    End Function

    Private Function get_Punkt(ByVal zF As Single, ByVal v() As Single, ByVal s As Single) As Single()
        Return New Single() {s * v(0), s * v(1), zF + s * v(2)}
    End Function

    Private Function get_Skalar(ByVal v() As Single, ByVal g() As Single) As Single
        Return v(0) * g(0) + v(1) * g(1) + v(2) * g(2)
    End Function

    ''' <summary>
    ''' Angle between the screw axis v and the grain g, 0 to 90 degrees.
    ''' </summary>
    Private Function get_WinkelGRAD(ByVal v() As Single, ByVal g() As Single) As Single
        Return Acos(Min(1, Abs(get_Skalar(v, g)))) * 180 / PI
    End Function

End Module
