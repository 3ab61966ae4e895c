Imports System.Math
Imports AllgemeineRoutinen

Module Mod_Statik_DIN1052_Abs10_3_3
    Public Structure StatikDIN1052Abs10_3_3
        Dim KnickParaY As Mod_Statik_DIN1052_Abs10_3_1.StatikDIN1052Abs10_3_1
        Dim KnickParaZ As Mod_Statik_DIN1052_Abs10_3_1.StatikDIN1052Abs10_3_1
        Dim KippPara As StatikDIN1052Abs10_3_2
        Dim k_red As Single 'Abminderungsfaktor nach DIN 1052
        Dim h_ZU_b As Single 'Querschnittsgeometrie
        Dim nueMy As Single
        Dim nueMz As Single
        Dim nueVz As Single
        Dim nueVy As Single
        Dim nueV As Single
    End Structure
    'methode ist public, weil statische Daten nur in InnenKraefteUntersuchen gespeichert werden!
    Public Function StatikNachweis_DIN1052_BiegeKnicken(ByVal Schnittkraefte As Mod_Statik_VV_A.StatikParameterSchnittgroessen, _
                                                        ByVal Querschnitt As Mod_Statik_StandardQuerschnittswerte.StatikParameterQuerschnitttswerte, _
                                                        ByVal CharWerte As Mod_Statik_DIN_AnhangF.StatikCharakteristischeWerte, _
                                                        ByVal g_M As Single, _
                                                    ByRef Spannungen As Mod_Statik_VV_A.StatikParameterStabSpannungen, _
                                                    ByRef Para As Mod_Statik_DIN1052_Abs10_3_3.StatikDIN1052Abs10_3_3) As Single
        'Festlegen der Parameter f_c0k und f_t0k für die aktuellen Materialparameter (hier geht es insbesondere um Längfaserlinie usw.) 
        '!Voraussetzung ist, dass die Normalkraft vorliegt und die Spannung daraus berechnet wurde!
        'Festlegen der einzelnen Leistungsparameter
        'N.B.: Es werden in der Funktion GEBRÄUCHLICHE Beainspruchungssituationen unterstellt. Die betrifft sowohl das Kippen (k_m = 1), wie
        'auch die Kombination aus Zug & Druck (nueMy, nueMz)
        'Kippnachweis
        'Lamda_rel_m wird laterale Schlankheit genannt. Verschiedne Prüfmethoden. Bei m.E. REcht. Querschnitten im Prnizip analog!
        'Der Parameter k_red ist abhängig von der Kppsicherung. k_m ist defakto Wert f_m_d/f_m_y_d, je nachdem, ob der Balken 
        'durch Eigengewicht zusätzlicher Biege beansprucht wird.
        'Hilfsgrösse für den Parameter k_m nahc D1052-1988-Balken [13], Abschn. 8.4.2
        Call get_km_nach_DIN1052(Para.KippPara)
        ' Para.h_ZU_b must be set by the caller; left at 0 it counts as h/b <= 4.
        Para.k_red = get_kred_nachDIN1052(Querschnitt.QuerschnittsID, Para.h_ZU_b)
        'Querschnittswerte
        'Berechnen der Spannungen
        Spannungen.SigBy = Schnittkraefte.My / Querschnitt.minWy_n
        Spannungen.SigBz = Schnittkraefte.Mz / Querschnitt.minWz_n
        'Unter Zug: Keine Knicklänge. k_c=1. 
        'Vorteichen von Druck und Zug berücksichtigen. Fall von Druck: (Bleibt gleich).
        'Fall von Zug: nue_yxi = g_m / k_mod_i * (sigma_t0k/f_t0_k + k_red * sigma_by / (KippPara.k_m * f_m_k) + sigma_bz / f_m_k)
        'Berechnung Anteil Normalkraft neu: Wobei nur negatives Berücksichtigung findet und sonst die Seriere Rechnung genutzt wird.
        Spannungen.SigDp = Min(0, Schnittkraefte.N) / Querschnitt.A
        Spannungen.SigZp = Max(0, Schnittkraefte.N) / Querschnitt.A_n
        ' Shear stress as Q*S/(width*I), with b for Qz and h for Qy.
        Spannungen.TauZ = Schnittkraefte.Qz * Querschnitt.Sy / (Querschnitt.b * Querschnitt.Iy)
        Spannungen.TauY = Schnittkraefte.Qy * Querschnitt.Sz / (Querschnitt.h * Querschnitt.Iz)
        'Knicken - Berücksichtigung der Unterscheidung KSL / KLED / etz. Angaben über den Norm-Standard der eingelesenen Hölzer
        If Schnittkraefte.N < 0 Then
            Call get_ParaDIN1052Abs10_3_1(CharWerte, Para.KnickParaZ)
            Call get_ParaDIN1052Abs10_3_1(CharWerte, Para.KnickParaY)
            ' For QuerschnittsID 0, nueMy and nueMz keep the values Para brought in.
            If Querschnitt.QuerschnittsID <> 0 Then 'ist für Rundholz nicht definiert
                ' k_red scales the bending term of the other axis: SigBz here, SigBy in nueMz.
                Para.nueMy = g_M / Schnittkraefte.k_mod_M * (Abs(Spannungen.SigDp) / (Para.KnickParaZ.k_c * CharWerte.f_c0k) + Abs(Spannungen.SigBy) / (Para.KippPara.k_m * CharWerte.f_mk) + Para.k_red * Abs(Spannungen.SigBz) / CharWerte.f_mk)
                Para.nueMz = g_M / Schnittkraefte.k_mod_M * (Abs(Spannungen.SigDp) / (Para.KnickParaY.k_c * CharWerte.f_c0k) + Para.k_red * Abs(Spannungen.SigBy) / (Para.KippPara.k_m * CharWerte.f_mk) + Abs(Spannungen.SigBz) / CharWerte.f_mk)
            End If
        Else
            If Querschnitt.QuerschnittsID <> 0 Then 'ist für Rundholzquerschnitt 0 nicht definiert
                Para.nueMy = g_M / Schnittkraefte.k_mod_M * (Abs(Spannungen.SigZp) / CharWerte.f_t0k + Abs(Spannungen.SigBy) / (Para.KippPara.k_m * CharWerte.f_mk) + Para.k_red * Abs(Spannungen.SigBz) / CharWerte.f_mk)
                Para.nueMz = g_M / Schnittkraefte.k_mod_M * (Abs(Spannungen.SigZp) / CharWerte.f_t0k + Para.k_red * Abs(Spannungen.SigBy) / (Para.KippPara.k_m * CharWerte.f_mk) + Abs(Spannungen.SigBz) / CharWerte.f_mk)
            End If
        End If
        Para.nueVz = g_M / Schnittkraefte.k_mod_Q * Abs(Spannungen.TauZ) / CharWerte.f_vk
        Para.nueVy = g_M / Schnittkraefte.k_mod_Q * Abs(Spannungen.TauY) / CharWerte.f_vk
        ' The squared ratios of both shear directions, e.g. 0.6 and 0.8 give 0.36 + 0.64 = 1.0.
        Para.nueV = Para.nueVz ^ 2 + Para.nueVy ^ 2
        ' The largest of the five utilisation ratios decides the check.
        Return AllgemeineRoutinenClass.Max(Para.nueMy, Para.nueMz, Para.nueVz, Para.nueVy, Para.nueV)
    End Function

    Public Structure StatikDIN1052Abs10_3_2
        Dim i_m As Single
        Dim l_ef As Single
        Dim k_m As Single
        Dim Lamda_relm As Single
    End Structure



    ''' <summary>
    ''' Always sets k_m = 1 and returns 1, whatever Para holds.
    ''' </summary>
    Private Function get_km_nach_DIN1052(ByRef Para As StatikDIN1052Abs10_3_2) As Single
        'Achtung: Aufgrund der Interpretation der Kippnachweise als Schlipknickproblem, bei denen die Radien der Formächnderung auch an den Seiten
        'entlang verlaufen, entsteht Auflastwirkung auf die obere und unter Kante, welche in der Darstellung nach DIN 1052 nicht Eiingang findet
        'Gebräuchliche Beanspruchungssituation: k_m = 1
        Para.k_m = 1
        Return 1
    End Function

    ''' <summary>
    ''' Round section (0) gives 0.85; ID 1 gives 0.7 up to h/b = 4, then 1; any other ID gives 1.
    ''' </summary>
    Private Function get_kred_nachDIN1052(ByVal QuerschnittID As Integer, Optional ByVal h_ZU_b As Single = 1) As Single
        Select Case QuerschnittID
            Case 0 'Rundquerschnitt
                Return 0.85
            Case 1
                If h_ZU_b <= 4 Then
                    Return 0.7
                Else
                    Return 1
                End If
            Case Else
                Return 1
        End Select
    End Function

End Module
