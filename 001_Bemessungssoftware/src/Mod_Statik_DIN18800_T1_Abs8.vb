''' <summary>
''' DIN 18800-1, Abschnitt 8 (Verbindungen): the steel plate or section of a timber connection and
''' the bearing resistance of its holes.
''' </summary>
Module Mod_Statik_DIN18800_T1_Abs8

    ''' <summary>
    ''' t, h in cm, f_yk in kN/cm².
    ''' </summary>
    Public Structure StatikParameterStahl
        Dim Bezeichnung As String
        Dim ProfilName As String
        Dim Flachstahl As Boolean
        Dim t As Single
        Dim h As Single
        Dim f_yk As Single
        Dim Querschnittswerte As StatikParameterQuerschnitttswerte
    End Structure

    ''' <summary>
    ''' Hole bearing resistance of one fastener of diameter d_1 (cm) in the plate, Element 804/805:
    ''' V_l,R,d = t · d · alpha_l · f_y,k / gamma_M with alpha_l = 3.0 (edge and end distances of at
    ''' least 3.0 d and 1.5 d, as the timber spacing rules give) and gamma_M = 1.1; in kN.
    ''' </summary>
    Public Function get_V_lR_18800(ByVal Stahl As StatikParameterStahl, ByVal d_1 As Single) As StatikErgebnisTragfaehigkeit
        Dim NW As StatikErgebnisTragfaehigkeit
        NW.gamma_M = 1.1
        NW.R_k = Stahl.t * d_1 * 3.0 * Stahl.f_yk
        NW.R_d = NW.R_k / NW.gamma_M
        NW.Gleichung = "DIN 18800-1 (804)"
        Return NW
    End Function

End Module
