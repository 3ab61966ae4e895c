''' <summary>
''' Declares the records of a bar-system calculation (bars and nodes, results per load case, unit
''' load cases, stresses, internal forces) and the routine that runs it. VV_RECHNEN calls
''' Steifigkeitsmatrix once for all bars before it calls LastMatrix for each load case in CurSS.
''' </summary>
Module Mod_Statik_VV_A

#Region "Strukturen"
    Structure StatikVVSystemParameter
        Dim nStaebe As Integer                              'Elementanzahl
        Dim vvStaebe() As StatikVVStabParameter             'Elemente
        Dim nKnoten As Integer                              'Knotenanzahl
        Dim Knoten() As StatikVVKnotenKoordinaten           'Knoten
    End Structure

    Structure StatikVVErgebnisseEinzellastfälle
        Dim ID As Integer
        Dim LinkID As Integer
        Dim LinkFaktor As Single
        Dim GrpID As Integer
        Dim KLED_ID As Integer
        Dim Name As String
        Dim Direction As Integer

        Dim StabLasten() As StatikVVStabLastParameter           'Lasten
        Dim SS_ELF(,) As StatikVVStabSchnittgroessen
        Dim LR_ESL() As StatikVVLagerReaktionen
    End Structure

    Structure StatikVVEinheitslastfaelle
        'Einheitslasten nicht am System angebracht
        Dim mtx_UnitLoad() As Single
        Dim RS_ELF() As StatikVVStabRandschnittgroessen
        Dim LR_ESL() As StatikVVLagerReaktionen
    End Structure

    Structure StatikParameterStabSpannungen
        Dim SigBy As Single
        Dim SigBz As Single
        Dim SigDp As Single
        Dim SigDs As Single
        Dim SigZp As Single
        Dim SigZs As Single
        Dim TauZ As Single
        Dim TauY As Single
        Dim TauTOR As Single
    End Structure

    ''' <summary>
    ''' Forces fall into three groups: moments (Mz, My, Mt), shear (Qz, Qy) and normal force N. Each
    ''' group has its own KLED and Kombi index, but only moments and shear carry a k_mod factor.
    ''' </summary>
    Structure StatikParameterSchnittgroessen
        Dim Mz As Single
        Dim My As Single
        Dim Mt As Single
        Dim k_mod_M As Single
        Dim Qz As Single
        Dim Qy As Single
        Dim k_mod_Q As Single
        Dim N As Single
        Dim KLED_Q As Integer
        Dim KLED_M As Integer
        Dim KLED_N As Integer
        Dim Kombi_M As Integer
        Dim Kombi_V As Integer
        Dim Kombi_N As Integer
    End Structure
#End Region

#Region "Berechnung"
    Sub VV_RECHNEN(ByVal AnzKnoten As Integer, ByVal vvStaebe() As StatikVVStabParameter, ByRef CurSS() As StatikVVErgebnisseEinzellastfälle)
        ' n is the upper bound of vvStaebe. Mod_Statik_VV_B reads bars from index 1, so there it
        ' equals the bar count.
        Dim i As Integer, n As Integer = UBound(vvStaebe)
        'Steifigkeitsmatrix     
        Call Steifigkeitsmatrix(vvStaebe, n, AnzKnoten)
        'Lastmatrix

        For i = 0 To UBound(CurSS)
            ' CurSS is walked from index 0. Each case passes its own bar loads and result arrays,
            ' together with the shared bars and node count.
            Call LastMatrix(vvStaebe, AnzKnoten, CurSS(i).StabLasten, CurSS(i).SS_ELF, CurSS(i).LR_ESL)
        Next i
    End Sub
#End Region

End Module
