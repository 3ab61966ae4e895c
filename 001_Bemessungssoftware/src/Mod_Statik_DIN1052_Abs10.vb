''' <summary>
''' No calculation here; the checks are in Mod_Statik_DIN1052_Abs10_3_3.
''' </summary>
Module Mod_Statik_DIN1052_Abs10
    'Die Spannungsnachweise (Biegen und Knicken, Biegedrillknicken, Nachweis Querkraft) wurden auslagert nach DIN1052_Abs10_3
    Public Function get_SpannungsNachweis()
    End Function
End Module
