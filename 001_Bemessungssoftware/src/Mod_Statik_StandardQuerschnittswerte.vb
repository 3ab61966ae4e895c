''' <summary>
''' Fills area, section moduli, moments of inertia, first moments and radii of gyration for round
''' and rectangular cross-sections. It then derives net values after removing a rectangular hole
''' sized from d_1 and l_ef. get_StandardQuerschnittsParameter must run first, because
''' get_NettoQuerschnittsParameter reads the gross A, Iy, Iz, Wy, Wz, Sy, Sz and b, h from the same
''' structure it updates.
''' </summary>
Module Mod_Statik_StandardQuerschnittswerte

#Region "Structure StatikParameterQuerschnitttswerte"
    ''' <summary>
    ''' Gross values and their _n net counterparts share one structure. Sy and Sz are first moments
    ''' of half the section about its centre.
    ''' </summary>
    Structure StatikParameterQuerschnitttswerte
        Dim QuerschnittsID As Integer
        Dim b As Single 'Breite
        Dim h As Single  'Höhe
        Dim Wy As Single, Wz As Single, Wtor As Single
        Dim minWy_n As Single, minWz_n As Single, Wtor_n As Single
        Dim Iy As Single, Iz As Single, Itor As Single
        Dim Iy_n As Single, Iz_n As Single, Itor_n As Single
        Dim i_y As Single, i_z As Single
        Dim Sy As Single, Sz As Single, Sy_n As Single, Sz_n As Single
        Dim A As Single, A_n As Single
    End Structure
#End Region


#Region "Ermitteln der StandardQuerschnittsParameter"
    Public Sub get_StandardQuerschnittsParameter(ByRef Querschnitt As StatikParameterQuerschnitttswerte)
        Select Case Querschnitt.QuerschnittsID
            ' For a round section b is the diameter, and pi*r³/4 equals pi*d³/32. Itor is the
            ' polar moment, and Sy and Sz are not set.
            Case 0 'Rund
                Querschnitt.A = Math.PI * Querschnitt.b ^ 2 / 4
                Querschnitt.Wy = Math.PI * (Querschnitt.b / 2) ^ 3 / 4
                Querschnitt.Wz = Querschnitt.Wy
                Querschnitt.Wtor = Math.PI * Querschnitt.b ^ 3 / 16
                Querschnitt.Iy = Math.PI * (Querschnitt.b / 2) ^ 4 / 4
                Querschnitt.Iz = Querschnitt.Iy
                Querschnitt.Itor = Math.PI * Querschnitt.b ^ 4 / 32

            Case 1 'Rechteck
                Querschnitt.A = Querschnitt.b * Querschnitt.h
                ' Example with b 10 and h 20: A 200, Wy 666.7, Iy 6666.7 and Sy 500, giving i_y
                ' 5.77.
                Querschnitt.Wy = Querschnitt.b * (Querschnitt.h) ^ 2 / 6
                Querschnitt.Wz = (Querschnitt.b) ^ 2 * Querschnitt.h / 6
                Querschnitt.Iy = Querschnitt.b * Querschnitt.h ^ 3 / 12
                Querschnitt.Iz = Querschnitt.b ^ 3 * Querschnitt.h / 12
                Querschnitt.Sy = Querschnitt.b * (Querschnitt.h / 2) ^ 2 / 2
                Querschnitt.Sz = Querschnitt.h * (Querschnitt.b / 2) ^ 2 / 2

        End Select


        ' These lines run for every ID. For an ID other than 0 or 1, the earlier fields keep their
        ' previous values, and an A of 0 gives no finite radius.
        Querschnitt.i_y = Math.Sqrt(Querschnitt.Iy / Querschnitt.A)
        Querschnitt.i_z = Math.Sqrt(Querschnitt.Iz / Querschnitt.A)
    End Sub
#End Region

#Region "Berechnen der Netto Querschnittsparameter im Fall von Dübeln"

    Public Sub get_NettoQuerschnittsParameter(ByRef Querschnitt As StatikParameterQuerschnitttswerte, ByVal CurVM As PrivateVM_Parameter, ByVal ALFA_VM_Grad As Single, ByVal z_S As Single, ByVal y_S As Single, ByVal l_ef As Single)
        Dim z_dueb As Single, y_dueb As Single, B As Single, H As Single
        Select Case CurVM.VM_Grp
            ' Only VM_Grp 5 with the IDs below writes net values, and any other combination leaves
            ' the _n fields unchanged.
            Case 5 'VM wo Abzinkung zu berücksichtigen ist.

                Select Case CurVM.VM_ID
                    Case 472
                        Querschnitt.A_n = Querschnitt.A
                        Querschnitt.Iy_n = Querschnitt.Iy
                        Querschnitt.Iz_n = Querschnitt.Iz
                        Querschnitt.minWy_n = Querschnitt.Wy
                        Querschnitt.minWz_n = Querschnitt.Wz
                        Querschnitt.Sy_n = Querschnitt.Sy
                        Querschnitt.Sz_n = Querschnitt.Sz

                    Case 514, 600, 614, 695
                        If CurVM.d_1 > 0.8F Then

                            ' At exactly 90 degrees the hole is taken as d_1 by l_ef, which keeps
                            ' the division by cos 90° out. Otherwise its height is the projected
                            ' length, and its width is d_1 widened by 1/cos.
                            If ALFA_VM_Grad = 90 Then
                                H = CurVM.d_1
                                B = l_ef
                            Else
                                H = l_ef * Math.Cos(ALFA_VM_Grad / 180 * Math.PI)
                                B = CurVM.d_1 / Math.Cos(ALFA_VM_Grad / 180 * Math.PI)
                            End If

                            ' This is the centroid shift away from the removed area: hole area
                            ' times its eccentricity, divided by the remaining area, so the hole
                            ' must be smaller than A.
                            y_dueb = z_S * B * H / (Querschnitt.A - B * H)
                            z_dueb = y_S * B * H / (Querschnitt.A - B * H)
                            Querschnitt.A_n = Querschnitt.A - B * H
                            ' Applies the parallel-axis rule: the gross inertia is moved to the
                            ' new axis, minus the hole's own inertia at distance z_S + y_dueb.
                            ' Example with b 10, h 20, d_1 1, l_ef 10 at 90° and z_S 5: y_dueb
                            ' 0.263, Iy_n 6402.7 and minWy_n 623.9.
                            Querschnitt.Iy_n = Querschnitt.Iy + Querschnitt.A * y_dueb ^ 2 - (B * H ^ 3 / 12 + B * H * (z_S + y_dueb) ^ 2)
                            Querschnitt.Iz_n = Querschnitt.Iz + Querschnitt.A * z_dueb ^ 2 - (B ^ 3 * H / 12 + B * H * (y_S + z_dueb) ^ 2)
                            Querschnitt.minWy_n = Querschnitt.Iy_n / (Querschnitt.h / 2 + y_dueb)
                            Querschnitt.minWz_n = Querschnitt.Iz_n / (Querschnitt.b / 2 + z_dueb)
                            ' The part beyond the shifted axis, away from the hole, keeps the full
                            ' section width, as in Sy and Sz above.
                            Querschnitt.Sy_n = 0.5 * Querschnitt.b * (Querschnitt.h / 2 - y_dueb) ^ 2
                            Querschnitt.Sz_n = 0.5 * Querschnitt.h * (Querschnitt.b / 2 - z_dueb) ^ 2
                        Else
                            ' Fasteners with d_1 up to 0.8 count as causing no section loss.
                            Querschnitt.A_n = Querschnitt.A
                            Querschnitt.Iy_n = Querschnitt.Iy
                            Querschnitt.Iz_n = Querschnitt.Iz
                            Querschnitt.minWy_n = Querschnitt.Wy
                            Querschnitt.minWz_n = Querschnitt.Wz
                            Querschnitt.Sy_n = Querschnitt.Sy
                            Querschnitt.Sz_n = Querschnitt.Sz
                        End If
                End Select
        End Select
    End Sub
#End Region

End Module
