''' <summary>
''' DIN 18182: fasteners for gypsum boards. A nail (fastener group 4) or staple (group 6) may fix a
''' gypsum board only with the minimum dimensions of the standard.
''' </summary>
Module Mod_Statik_DIN18182

    ''' <summary>
    ''' d_1 (shank), d_k (nail head), l_s (length) and b (staple back) in cm. Nails: d ≥ 2.5 mm,
    ''' head ≥ 6 mm, length ≥ 30 mm. Staples: wire ≥ 1.5 mm, back ≥ 10 mm, length ≥ 28 mm. Other
    ''' groups are not covered and give False.
    ''' </summary>
    Public Function check_VM18182_okay(ByVal VM_Grp As Integer, ByVal d_1 As Single, ByVal d_k As Single, ByVal l_s As Single, ByVal b As Single) As Boolean
        Select Case VM_Grp
            Case 4
                Return d_1 >= 0.25F And d_k >= 0.6F And l_s >= 3.0F
            Case 6
                Return d_1 >= 0.15F And b >= 1.0F And l_s >= 2.8F
        End Select
        Return False
    End Function

End Module
