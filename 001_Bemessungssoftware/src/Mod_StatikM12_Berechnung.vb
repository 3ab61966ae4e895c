Imports System.Math

''' <summary>
''' Modul12: support of a beam under compression perpendicular to the grain (DIN 1052:2008, 10.2.4),
''' reinforced with fully threaded screws driven in from the support face: R_90,d = min(R_1,90,d;
''' R_2,90,d) with R_1,90,d = k_c,90 · b · l_ef,1 · f_c,90,d + n · min(R_ax,d; R_ki,d) at the contact
''' face and R_2,90,d = b · l_ef,2 · f_c,90,d at the screw tips. Lengths in cm, forces in kN,
''' strengths in kN/cm².
''' </summary>
Module Mod_StatikM12_Berechnung

    Structure Statik_M12
        Dim Input As Statik_M12_Input
        Dim Calcul As Statik_M12_Calcul
    End Structure

    Structure Statik_M12_Input
        Dim bT As Single
        Dim hT As Single
        Dim bLager As Single
        Dim lLager As Single
        ''' <summary>
        ''' Overhang of the beam beyond the support (end support only).
        ''' </summary>
        Dim dl_Lager As Single
        ''' <summary>
        ''' Distance to the next load on the beam; -1 when none was entered.
        ''' </summary>
        Dim L1 As Single
        ''' <summary>
        ''' 1 end support, 2 intermediate support.
        ''' </summary>
        Dim LagerTyp As Integer
        Dim LagerText As String
        Dim V_d As Single
        Dim MatName As String
        Dim MatFKL As String
        Dim TabM1Grp As Integer
        Dim MatGrpIndex As Integer
        Dim MatFKLIndex As Integer
        Dim NKL As Integer
        Dim LED As Integer
        Dim NKL_Text As String
        Dim LED_Text As String
    End Structure

    Structure Statik_M12_Calcul
        Dim charWerte As StatikCharakteristischeWerte
        Dim k_mod As Single
        Dim g_M As Single
        Dim f_c90d As Single
        Dim k_c90 As Single
        Dim l_ef1 As Single
        '-------Schraube----------
        ''' <summary>
        ''' Spacings as lengths; a1c and a2c are measured from the edges of the support.
        ''' </summary>
        Dim aSr As PrivateVM_Abstaende
        Dim l_ef As Single
        Dim f_1Alfak As Single
        Dim R_axd As Single
        Dim R_kid As Single
        ''' <summary>
        ''' Screws along the grain (n0) and across it (n90); n = n0 · n90, 0 when the support needs
        ''' no reinforcement.
        ''' </summary>
        Dim n0 As Integer
        Dim n90 As Integer
        Dim n As Integer
        Dim l_ef2 As Single
        Dim R_190d As Single
        Dim R_290d As Single
        Dim R_90d As Single
    End Structure

    ''' <summary>
    ''' Works out M12.Calcul for the chosen screw.
    ''' </summary>
    Sub Nachweis_M12_SelectedScrew(ByVal CurSr As PrivateVM_Parameter, ByRef M12 As Statik_M12)
        MaterialM12(M12)
        SchraubeM12(CurSr, M12)
    End Sub

    ''' <summary>
    ''' Checks every screw of SrListe on a copy of M12 and marks its tree node (image 0 suitable, 1
    ''' unsuitable), so M12.Calcul keeps only the values that do not depend on the screw.
    ''' </summary>
    Sub Nachweis_M12_ForAllScrews(ByRef M12 As Statik_M12)
        Dim i As Integer
        Dim Tmp As Statik_M12
        Dim ok As Boolean

        MaterialM12(M12)
        For i = 0 To UBound(SrListe)
            Tmp = M12
            ok = SchraubeM12(SrListe(i), Tmp)
            With SrListe(i)
                .Anzahl = Tmp.Calcul.n
                If ok Then
                    .ToolTipText = .Anzahl & " x " & .VM_Typ & " " & (.d_1 * 10).ToString("0.0") & "x" & (.l_s * 10).ToString("0")
                    .VM_Node.ImageIndex = 0
                    .VM_Node.SelectedImageIndex = 0
                Else
                    .ToolTipText = ""
                    .VM_Node.ImageIndex = 1
                    .VM_Node.SelectedImageIndex = 1
                End If
            End With
        Next
    End Sub

    ''' <summary>
    ''' Material values, k_c,90 and the effective contact length l_ef,1.
    ''' </summary>
    Sub MaterialM12(ByRef M12 As Statik_M12)
        With M12.Calcul
            .charWerte = get_charFestigkeiten(M12.Input.MatFKLIndex, M12.Input.bT)
            .k_mod = get_kMod(M12.Input.MatGrpIndex, M12.Input.NKL, M12.Input.LED)
            .g_M = 1.3
            .f_c90d = .k_mod * .charWerte.f_c90k / .g_M

            ' k_c,90 = 1,5 for solid softwood and 1,75 for glulam with l up to 40 cm, when the next
            ' load is at least 2·h away (or none was entered); 1 otherwise.
            .k_c90 = 1
            If M12.Input.L1 < 0 Or M12.Input.L1 >= 2 * M12.Input.hT Then
                Select Case M12.Input.MatGrpIndex
                    Case 0, 3
                        .k_c90 = 1.5
                    Case 1, 13
                        If M12.Input.lLager <= 40 Then .k_c90 = 1.75
                End Select
            End If

            ' The contact length counts 30 mm longer on each side, at the beam end at most by the
            ' overhang.
            If M12.Input.LagerTyp = 1 Then
                .l_ef1 = M12.Input.lLager + 3 + Min(3, Max(0, M12.Input.dl_Lager))
            Else
                .l_ef1 = M12.Input.lLager + 6
            End If
        End With
    End Sub

    ''' <summary>
    ''' Screw values and the smallest layout that carries V_d: the fewest screws along the grain
    ''' (n0) for which the check at the tips holds, then the fewest across (n90). When no layout
    ''' carries V_d, or the screw is longer than the beam is high, the largest layout is kept and
    ''' False is returned.
    ''' </summary>
    Function SchraubeM12(ByVal CurSr As PrivateVM_Parameter, ByRef M12 As Statik_M12) As Boolean
        Dim Con As StatikParameterVerbindungsmittelDimensionierung
        Dim n0max, n90max, n0, n90 As Integer
        Dim R_d, R_0 As Single
        Dim ok As Boolean
        Dim d As Single = CurSr.d_1

        With M12.Calcul
            ' Within the support, a1c and a2c from its edges.
            .aSr = get_MELLENIA_VG_Randabstaende(d)
            .aSr.a1 = 5 * d
            n0max = Max(0, Floor((M12.Input.lLager - 2 * .aSr.a1c) / .aSr.a1) + 1)
            n90max = Max(0, Floor((M12.Input.bLager - 2 * .aSr.a2c) / .aSr.a2) + 1)

            .l_ef = Min(CurSr.b, CurSr.l_s)
            If .l_ef < 4 * d Then .l_ef = 0

            ' Pressing in: the withdrawal capacity of the thread, screw axis at 90° to the grain.
            CurSr.R_axk = 0
            CurSr.R_axd = 0
            Con.VMSpitze.L_ef = .l_ef
            Con.ALFA_VM_GRAD = 90
            get_R_ax(CurSr, Con, .charWerte.ROH, .k_mod, 0, 0)
            .f_1Alfak = CurSr.f_1k
            .R_axd = CurSr.R_axd
            ' Buckling of the screw.
            .R_kid = get_MELLENIA_VG_Rkid(.charWerte.ROH, d)
            R_d = Min(.R_axd, .R_kid)

            R_0 = .k_c90 * M12.Input.bLager * .l_ef1 * .f_c90d
            .n0 = n0max
            .n90 = n90max
            If CurSr.l_s > M12.Input.hT Then
                ok = False
            ElseIf M12.Input.V_d <= R_0 Then
                .n0 = 0
                .n90 = 0
                ok = True
            ElseIf R_d > 0 Then
                For n0 = 1 To n0max
                    If M12.Input.bLager * l_ef2M12(M12, n0) * .f_c90d >= M12.Input.V_d Then
                        n90 = Max(1, CInt(Ceiling((M12.Input.V_d - R_0) / (n0 * R_d))))
                        If n90 <= n90max Then
                            .n0 = n0
                            .n90 = n90
                            ok = True
                            Exit For
                        End If
                    End If
                Next
            End If

            .n = .n0 * .n90
            If .n = 0 Then
                ' Without screws only the contact face is checked.
                .l_ef2 = 0
                .R_190d = R_0
                .R_290d = R_0
            Else
                .l_ef2 = l_ef2M12(M12, .n0)
                .R_190d = R_0 + .n * R_d
                .R_290d = M12.Input.bLager * .l_ef2 * .f_c90d
            End If
            .R_90d = Min(.R_190d, .R_290d)
        End With
        Return ok
    End Function

    ''' <summary>
    ''' Effective length at the screw tips: l_ef + (n0 - 1)·a1 + min(l_ef; a1c) at an end support,
    ''' with a1c measured to the beam end, and 2·l_ef + (n0 - 1)·a1 at an intermediate support.
    ''' </summary>
    Private Function l_ef2M12(ByRef M12 As Statik_M12, ByVal n0 As Integer) As Single
        With M12.Calcul
            If M12.Input.LagerTyp = 1 Then
                Return .l_ef + (n0 - 1) * .aSr.a1 + Min(.l_ef, .aSr.a1c + Max(0, M12.Input.dl_Lager))
            Else
                Return 2 * .l_ef + (n0 - 1) * .aSr.a1
            End If
        End With
    End Function

End Module
