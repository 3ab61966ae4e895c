Imports System.Math

Module Mod_Statik_VM_GALDETRA

    ''' <summary>
    ''' Axial values of the GALDETRA screws in Modul01, in the form of the other makers' routines:
    ''' withdrawal of the thread in the batten (head side) and in the rafter (point side) from the
    ''' catalogue factor xf1k and rho_k² (DIN 1052:2008, 12.8.2), the point side reduced by k1·k2 on
    ''' pressure-resistant insulation. Without approval values for compression these screws carry
    ''' tension only.
    ''' </summary>
    Public Sub get_AxialSchraubenBemessungsWerteM01_GALDETRA(ByVal CurSr As PrivateVM_Parameter, ByRef SrBem As StatikSchraubenParameterBerechnung, _
                                                           Optional ByVal DaeDruckFest As Boolean = True, _
                                                           Optional ByVal MatGLisNH As Boolean = True, _
                                                           Optional ByVal d_Dae As Single = 0, Optional ByVal Sigma10 As Single = 0, _
                                                           Optional ByVal k1 As Single = 1, Optional ByVal k2 As Single = 1)
        If DaeDruckFest Then
            k1 = Min(1.0F, 22 / d_Dae)
            k2 = Min(1.0F, Sigma10 / 0.012)
        Else
            k1 = 1
            k2 = 1
        End If

        Dim Faserwinkel As Single = Sin(SrBem.SrFaserWinkel) ^ 2 + 4 / 3 * Cos(SrBem.SrFaserWinkel) ^ 2
        SrBem.f_1kGL = CurSr.xf1k * SrBem.RohSrKopf ^ 2 / Faserwinkel
        SrBem.R_axkGL_Zug = SrBem.f_1kGL * CurSr.d_1 * SrBem.l_efGL
        SrBem.f_1kSp = CurSr.xf1k * SrBem.RohSrSpitze ^ 2 / Faserwinkel
        SrBem.R_axkSp_Zug = k1 * k2 * SrBem.f_1kSp * CurSr.d_1 * SrBem.l_efSp
        SrBem.R_axk_Zug = Min(SrBem.R_axkGL_Zug, SrBem.R_axkSp_Zug)

        SrBem.R_axkGL_Druck = 0
        SrBem.R_axkSp_Druck = 0
        SrBem.R_kid = 0
    End Sub

End Module
