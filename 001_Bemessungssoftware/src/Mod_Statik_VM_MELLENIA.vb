' Computes characteristic and design axial resistances for screw types selected by VM_Typ or
' VM_ID, along with their edge distances and a tabled R_kid.
' get_AxialSchraubenBemessungsWerteMELLENIA_Zul611 fills SrBem for DoTec/MZS. get_R_ax_MELLENIA
' writes R_axk and R_axd straight into the ByRef CurSr, and get_MELLENIA_VG_Rkid is a density
' lookup. Min, Sin and Cos come from the imported System.Math.
Imports System.Math

Module Mod_Statik_VM_MELLENIA


#Region "Function get_AxialSchraubenBemessungsWerteMELLENIA_Zul611()"
    Public Sub get_AxialSchraubenBemessungsWerteMELLENIA_Zul611(ByVal CurSr As PrivateVM_Parameter, ByRef SrBem As StatikSchraubenParameterBerechnung, _
                                                           Optional ByVal DaeDruckFest As Boolean = True, _
                                                           Optional ByVal MatGLisNH As Boolean = True, _
                                                           Optional ByVal d_Dae As Single = 0, Optional ByVal Sigma10 As Single = 0, _
                                                           Optional ByVal k1 As Single = 1, Optional ByVal k2 As Single = 1)
        Select Case CurSr.VM_Typ

            Case "DoTec/MZS"


                'Abminderung falls Dae druckfest
                If DaeDruckFest Then
                    ' d_Dae 0 gives infinity, so k1 stays 1. The default Sigma10 0 sets k2 to 0,
                    ' which zeroes R_axkSp_Zug and, with a non-negative head value, R_axk_Zug as
                    ' well.
                    k1 = Min(1.0F, 22 / d_Dae)
                    k2 = Min(1.0F, Sigma10 / 0.012)
                Else
                    k1 = 1
                    k2 = 1
                End If

                'Für Holzschraube im Vollgewinde:
                SrBem.f_1kGL = CurSr.xf2k * (Min(SrBem.RohSrKopf, 350)) ^ 2
                ' The head side uses xf2k with density capped at 350, times d_k squared, and has
                ' no angle divisor.
                SrBem.R_axkGL_Zug = SrBem.f_1kGL * CurSr.d_k ^ 2

                'Für gipskraftschlüssige Holzschraube:
                SrBem.f_1kSp = CurSr.xf1k * (Min(SrBem.RohSrSpitze, 350)) ^ 2 / (Math.Sin(SrBem.SrFaserWinkel) ^ 2 + 4 / 3 * Math.Cos(SrBem.SrFaserWinkel) ^ 2)
                ' The point side uses the angle divisor, k1*k2 and an effective length that counts
                ' at most 8. Example with f_1kSp 1, d_1 0.6 and l_efSp 10: 0.6*8 = 4.8 before
                ' k1*k2.
                SrBem.R_axkSp_Zug = k1 * k2 * SrBem.f_1kSp * CurSr.d_1 * Min(SrBem.l_efSp, 8)

                SrBem.R_axk_Zug = Min(SrBem.R_axkGL_Zug, SrBem.R_axkSp_Zug)

                ' This type carries no compression value and no R_kid.
                SrBem.R_axkGL_Druck = 0
                SrBem.R_axkSp_Druck = 0
                SrBem.R_kid = 0

        End Select
    End Sub
#End Region


#Region "Function MELLENIA_VG_Randabstaende"
    Public Function get_MELLENIA_VG_Randabstaende(ByVal dSr As Single, Optional ByVal AlfaK_GRAD As Single = 0, Optional ByVal Eindrehwinkel_GRAD As Single = 90) As PrivateVM_Abstaende
        'Abstände nach Prospekt Seite 12

        With get_MELLENIA_VG_Randabstaende
            ' These are fixed multiples of dSr, so dSr 0.8 gives a2c 2.4, a2 2.0 and a1c 4.0.
            .a2c = 3 * dSr
            .a2 = 2.5 * dSr
            .a1c = 5 * dSr
        End With

    End Function
#End Region

#Region "Function get_R_ax_MELLENIA()"

    Public Sub get_R_ax_MELLENIA(ByRef CurSr As PrivateVM_Parameter, ByVal l_ef As Single, ByVal ALFA_GRAD As Single, _
                            Optional k_mod_Spitze As Single = 1, Optional k_mod_Kopf As Single = 1)

        ' ALFA_GRAD is in degrees and is converted to radians for Sin and Cos.
        Dim alfa_v As Single = ALFA_GRAD / 180 * Math.PI

        Select Case CurSr.VM_ID


            Case 600, 670
                ' Screws set below 45° get R_axk 0 and R_axd 0 going into the caps below.
                If alfa_v < 45 / 180 * Math.PI Then
                    CurSr.R_axk = 0
                    CurSr.R_axd = 0
                Else
                    ' With f_2k 0 the simplified point value d_1*l_ef applies with no head check,
                    ' and the design value scales it by k_mod_Spitze/g_M.
                    If CurSr.f_2k = 0 Then 'Alte Werte gemäß ETA D9 aus 2006
                        CurSr.R_axk = 1 * CurSr.d_1 * l_ef
                        CurSr.R_axd = k_mod_Spitze / CurSr.g_M * 1 * CurSr.d_1 * l_ef
                    Else
                        ' Otherwise the lower of two values applies: point withdrawal divided by
                        ' sin² + 4/3*cos² (1.1667 at 45°, 1 at 90°), or the head value f_2k*d_k².
                        ' Design values apply k_mod_Spitze and k_mod_Kopf separately, so R_axd can
                        ' be governed by a different part than R_axk.
                        CurSr.R_axk = Min(CurSr.f_1k * CurSr.d_1 * l_ef / (Sin(alfa_v) ^ 2 + 4 / 3 * Cos(alfa_v) ^ 2), CurSr.f_2k * CurSr.d_k ^ 2)
                        CurSr.R_axd = Min(k_mod_Spitze / CurSr.g_M * CurSr.f_1k * CurSr.d_1 * l_ef / (Sin(alfa_v) ^ 2 + 4 / 3 * Cos(alfa_v) ^ 2), _
                                          k_mod_Kopf / CurSr.g_M * CurSr.f_2k * CurSr.d_k ^ 2)
                    End If
                End If
                ' Diameter caps are applied after the formula, and each R_axd cap is 0.8 times its
                ' R_axk cap. A d_1 not listed keeps the formula value.
                If CurSr.VM_ID = 600 Then
                    Select Case CurSr.d_1
                        Case 0.3F
                            CurSr.R_axk = Min(CurSr.R_axk, 2.6)
                            CurSr.R_axd = Min(CurSr.R_axd, 2.08)
                        Case 0.35F
                            CurSr.R_axk = Min(CurSr.R_axk, 3.6)
                            CurSr.R_axd = Min(CurSr.R_axd, 2.88)
                        Case 0.4F
                            CurSr.R_axk = Min(CurSr.R_axk, 4.7)
                            CurSr.R_axd = Min(CurSr.R_axd, 3.76)
                        Case 0.45F
                            CurSr.R_axk = Min(CurSr.R_axk, 6.6)
                            CurSr.R_axd = Min(CurSr.R_axd, 5.28)
                        Case 0.5F
                            CurSr.R_axk = Min(CurSr.R_axk, 9)
                            CurSr.R_axd = Min(CurSr.R_axd, 7.2)
                        Case 0.6F
                            CurSr.R_axk = Min(CurSr.R_axk, 11)
                            CurSr.R_axd = Min(CurSr.R_axd, 8.8)
                        Case 0.8F
                            CurSr.R_axk = Min(CurSr.R_axk, 19.5)
                            CurSr.R_axd = Min(CurSr.R_axd, 15.6)
                        Case 1
                            CurSr.R_axk = Min(CurSr.R_axk, 23)
                            CurSr.R_axd = Min(CurSr.R_axd, 18.4)

                        Case 1.2F
                            CurSr.R_axk = Min(CurSr.R_axk, 29)
                            CurSr.R_axd = Min(CurSr.R_axd, 23.2)
                    End Select
                Else
                    ' VM_ID 670 caps only diameters from 0.4 to 0.6.
                    Select Case CurSr.d_1
                        Case 0.4F
                            CurSr.R_axk = Min(CurSr.R_axk, 5.0)
                            CurSr.R_axd = Min(CurSr.R_axd, 4.0)
                        Case 0.45F
                            CurSr.R_axk = Min(CurSr.R_axk, 6.4)
                            CurSr.R_axd = Min(CurSr.R_axd, 5.12)
                        Case 0.5F
                            CurSr.R_axk = Min(CurSr.R_axk, 7.9)
                            CurSr.R_axd = Min(CurSr.R_axd, 6.32)
                        Case 0.6F
                            CurSr.R_axk = Min(CurSr.R_axk, 11.3)
                            CurSr.R_axd = Min(CurSr.R_axd, 9.04)

                    End Select

                End If

            Case 695
                If alfa_v < 45 / 180 * Math.PI Then
                    CurSr.R_axk = 0
                    CurSr.R_axd = 0
                Else

                    ' VM_ID 695 applies its caps inside the formula, again with a 0.8 ratio
                    ' between the design and characteristic caps. A d_1 other than 0.8 or 1
                    ' assigns neither value, so CurSr keeps its earlier R_axk and R_axd.
                    Select Case CurSr.d_1
                        Case 0.8F
                            CurSr.R_axk = Min(23, CurSr.f_1k * CurSr.d_1 * l_ef / (Sin(alfa_v) ^ 2 + 4 / 3 * Cos(alfa_v) ^ 2))
                            CurSr.R_axd = Min(18.4, k_mod_Spitze / CurSr.g_M * CurSr.f_1k * CurSr.d_1 * l_ef / (Sin(alfa_v) ^ 2 + 4 / 3 * Cos(alfa_v) ^ 2))
                        Case 1
                            CurSr.R_axk = Min(25, CurSr.f_1k * CurSr.d_1 * l_ef / (Sin(alfa_v) ^ 2 + 4 / 3 * Cos(alfa_v) ^ 2))
                            CurSr.R_axd = Min(20, k_mod_Spitze / CurSr.g_M * CurSr.f_1k * CurSr.d_1 * l_ef / (Sin(alfa_v) ^ 2 + 4 / 3 * Cos(alfa_v) ^ 2))

                    End Select

                End If

        End Select

    End Sub
#End Region

#Region "Function get_MELLENIA_VG_Rkid(ROH, d1)"
    ''' <summary>
    ''' A stepwise lookup on exact d1 0.8 or 1 and density thresholds. ROH 400 with d1 1 gives 15.3,
    ''' and density below 310 or any other d1 gives 0.
    ''' </summary>
    Public Function get_MELLENIA_VG_Rkid(ByVal ROH As Single, ByVal d1 As Single) As Single

        Select Case d1
            Case 0.8F
                Select Case ROH
                    Case Is >= 450
                        Return 12
                    Case Is >= 410
                        Return 11.7
                    Case Is >= 380
                        Return 11.5
                    Case Is >= 350
                        Return 11.2
                    Case Is >= 310
                        Return 10.9
                    Case Else
                        Return 0
                End Select
            Case 1
                Select Case ROH
                    Case Is >= 450
                        Return 15.8
                    Case Is >= 410
                        Return 15.6
                    Case Is >= 380
                        Return 15.3
                    Case Is >= 350
                        Return 15
                    Case Is >= 310
                        Return 14.7
                    Case Else
                        Return 0
                End Select
            Case Else
                Return 0
        End Select
    End Function
#End Region

End Module
