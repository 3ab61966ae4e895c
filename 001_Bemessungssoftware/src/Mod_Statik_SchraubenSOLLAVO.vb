' Derives characteristic tension, compression and buckling resistances for screws of the types
' TWIN UD and WT-T, plus edge distances and a tabled R_kid.
' get_AxialSchraubenBemessungsWerteSOLLAVO is the entry point: it selects by CurSr.VM_Typ and
' fills the resistance fields of the ByRef SrBem. For TWIN UD it takes R_kid from
' get_RdDruck_SFSTWINUD, and for WT-T it uses the WT helpers and get_RdDruck_SFSWT. For WT-T,
' get_SOLLAVO_WT_kaxSH must fill SrBem.ParaWT before its kaxSH is read.
Option Explicit On

Imports AllgemeineRoutinen.AllgemeineRoutinenClass

Module Mod_Statik_SchraubenSOLLAVO

#Region "Structure StatikParameterSOLLAVO_WT"
    ''' <summary>
    ''' get_SOLLAVO_WT_kaxSH fills the three kaxSH fields from both angles, while
    ''' get_SOLLAVO_WT_kaxHH fills kaxHH from BETA_Grad alone.
    ''' </summary>
    Structure StatikParameterSOLLAVO_WT
        Dim ALFA_Grad As Single, BETA_Grad As Single 'Gemäß Einbaunorm 380400 
        '                                            (alfa: Einschraubwinkel in Deckfaser, beta: Winkel Schraubenachse zur Faser der Deckschicht)
        Dim kaxSH0 As Single
        Dim kaxSH90 As Single
        Dim kaxSH As Single
        Dim klaSH0 As Single
        Dim klaSH90 As Single
        Dim klaSH As Single
        Dim kaxHH As Single
        Dim k_laSH As Single, Eps As Single, EpsFaktor As Single
        Dim SH As Boolean
        'kaxSH ... S-H-Verbindung für Abminderungen für Kopf- und Spitzen-Ausziehwiderstand
        'kaxHH ... H-H-Verbindung
    End Structure
#End Region

#Region "Function get_RdDruck_SFSTWINUD(freeL)"
    ''' <summary>
    ''' Interpolates linearly in a table whose entries lie 2 units of freeL apart, starting at 6,
    ''' and v picks the interval. Example: freeL 11 gives offset 5 and v 2, so the result is 5.99 -
    ''' (0.79/2)*1 = 5.595. freeL from 40 to below 42 gives the flat 1.05, and freeL of 42 or more
    ''' gives 0.
    ''' </summary>
    Public Function get_RdDruck_SFSTWINUD(ByVal freeL As Single) As Single

        'Ergeben die Werte gemäß Prospekt S.36
        Dim v As Integer
        Dim v1, v2, freeL_OpenTF As Single
        Dim R As Single() = {7.14, 6.55, 5.99, 5.2, 4.6, 4.05, 3.55, 3.1, 2.65, 2.35, 2.1, 1.85, 1.65, 1.55, 1.4, 1.25, 1.15, 1.05, 0}
        freeL_OpenTF = freeL - 6
        ' Int rounds down, so any freeL below 6 returns R(0).
        v = CInt(Int(freeL_OpenTF / 2))
        If v < 0 Then
            Return R(0)
        ElseIf v = 17 Then
            Return R(17)
        ElseIf v > 17 Then
            Return 0
        Else
            v1 = R(v)
            v2 = R(v + 1)
            Return v1 - ((v1 - v2) / 2) * (freeL_OpenTF - v * 2)
        End If
    End Function
#End Region

#Region "Function get_RdDruck_SFSWT(dSr, freeL)"
    ''' <summary>
    ''' Takes the plastic axial capacity of the round core, reduces it by the buckling factor EtaS_H
    ''' and divides it by 1.1. Only dSr exactly 0.65 selects core diameter 4.
    ''' </summary>
    Public Function get_RdDruck_SFSWT(ByVal dSr As Single, ByVal freeL As Single) As Single

        Dim dk As Single
        Dim l_k As Single
        Dim E_Dae As Single = 210000
        Dim fuk As Single = 720
        Dim A As Single
        Dim in_Ghalf As Single
        Dim G As Single
        Dim EtaS_H As Single
        Dim L_sbw As Single

        If dSr = 0.65F Then
            dk = 4
        Else
            dk = 5.4
        End If

        A = Math.PI * (dk / 2) ^ 2 * fuk / 1000

        ' dk/4 is the radius of gyration of a solid circle, so in_Ghalf is freeL/i divided by
        ' pi*sqrt(E/fu), which is about 53.65 here.
        l_k = dk / 4
        L_sbw = freeL / l_k
        G = Math.PI * Math.Sqrt(E_Dae / fuk)
        in_Ghalf = L_sbw / G

        ' There is no reduction up to relative slenderness 0.2. Above it the factor is 1/(phi +
        ' sqrt(phi² - λ²)) with imperfection 0.49. Example: dSr 0.65 and freeL 20 give λ 0.373 and
        ' factor 0.912, and with A 9.05 the result is about 7.50.
        If in_Ghalf <= 0.2 Then
            EtaS_H = 1
        Else
            EtaS_H = 0.5 * (1 + 0.49 * (in_Ghalf - 0.2) + in_Ghalf ^ 2)
            EtaS_H = 1 / (EtaS_H + Math.Sqrt(EtaS_H ^ 2 - in_Ghalf ^ 2))
        End If

        get_RdDruck_SFSWT = EtaS_H * A / 1.1

    End Function
#End Region

#Region "Function get_AxialSchraubenBemessungsWerteSOLLAVO(CurSr, SrBem, DaeDruckFest, MatGLisNH, d_Dae, Sigma10, k1, k2)"

    Public Sub get_AxialSchraubenBemessungsWerteSOLLAVO(ByVal CurSr As PrivateVM_Parameter, ByRef SrBem As StatikSchraubenParameterBerechnung, _
                                                   Optional ByVal DaeDruckFest As Boolean = True, _
                                                   Optional ByVal MatGLisNH As Boolean = True, _
                                                   Optional ByVal d_Dae As Single = 0, Optional ByVal Sigma10 As Single = 0, _
                                                   Optional ByVal k1 As Single = 1, Optional ByVal k2 As Single = 1)
        Select Case CurSr.VM_Typ
            Case "ASSY VG"
            Case "ASSY ISOTOP"
            Case "TWIN UD"


                'Abminderung falls Dae druckfest
                If DaeDruckFest Then
                    ' d_Dae 44 gives k1 0.5, while the default d_Dae 0 divides to infinity and
                    ' leaves k1 at 1. The default Sigma10 0 makes k2 zero, and with it the
                    ' point-side tension.
                    k1 = Min(1, 22 / d_Dae)
                    k2 = Min(1, Sigma10 / 0.012)
                Else
                    k1 = 1
                    k2 = 1
                End If

                'Für GL:
                '-----------------------------------------------------
                If MatGLisNH Then
                    ' SrFaserWinkel is in radians. At pi/2 the divisor is 1, and at 0 it is 4/3,
                    ' which lowers f_1kGL by a quarter. Density counts at most 350.
                    SrBem.f_1kGL = CurSr.xf1k * (Min(SrBem.RohSrKopf, 350)) ^ 2 / (Math.Sin(SrBem.SrFaserWinkel) ^ 2 + 4 / 3 * Math.Cos(SrBem.SrFaserWinkel) ^ 2)
                Else
                    ' With MatGLisNH False, R_axkGL_Zug reduces to 0.85*l_efGL.
                    SrBem.f_1kGL = 1
                End If
                SrBem.R_axkGL_Zug = SrBem.f_1kGL * 8.5 * SrBem.l_efGL / 10
                '------------------------------------------------------

                'Für Spitzengewinde:
                '------------------------------------------------------
                SrBem.f_1kSp = CurSr.xf1k * (Min(SrBem.RohSrSpitze, 350)) ^ 2 / (Math.Sin(SrBem.SrFaserWinkel) ^ 2 + 4 / 3 * Math.Cos(SrBem.SrFaserWinkel) ^ 2)
                ' The point side uses factor 7 and carries k1*k2, whereas the head side uses 8.5
                ' without them.
                SrBem.R_axkSp_Zug = SrBem.f_1kSp * 7 * SrBem.l_efSp * k1 * k2 / 10
                '------------------------------------------------------

                SrBem.R_axk_Zug = Min(SrBem.R_axkGL_Zug, SrBem.R_axkSp_Zug)

                ' Head-side compression deducts CurSr.k from the effective length, and point-side
                ' compression equals point-side tension.
                SrBem.R_axkGL_Druck = SrBem.f_1kGL * 8.5 * (SrBem.l_efGL - CurSr.k) / 10
                SrBem.R_axkSp_Druck = SrBem.R_axkSp_Zug
                SrBem.R_kid = get_RdDruck_SFSTWINUD(SrBem.freeL)
            Case "WT-T"

                ' Fills SrBem.ParaWT.kaxSH, which the three kaxSH products below read, so this
                ' call must stay first.
                get_SOLLAVO_WT_kaxSH(SrBem.ParaWT)

                'Für GL:
                '-----------------------------------------------------------------
                SrBem.f_1kGL = get_SOLLAVO_WT_f1k(SrBem.RohSrKopf, CurSr.xf1k)
                SrBem.R_axkGL_Zug = SrBem.ParaWT.kaxSH * SrBem.f_1kGL * CurSr.d_1 * SrBem.l_efGL

                'Für Spitze:
                '-----------------------------------------------------------------
                SrBem.f_1kSp = get_SOLLAVO_WT_f1k(SrBem.RohSrSpitze, CurSr.xf1k)
                SrBem.R_axkSp_Zug = SrBem.ParaWT.kaxSH * SrBem.f_1kSp * CurSr.d_1 * SrBem.l_efSp

                'Für RealSchraube:
                '------------------------------------------------------------------
                SrBem.R_axk_Zug = Min(SrBem.R_axkGL_Zug, SrBem.R_axkSp_Zug)

                SrBem.R_axkGL_Druck = SrBem.ParaWT.kaxSH * SrBem.f_1kGL * CurSr.d_1 * (SrBem.l_efGL - CurSr.k)
                SrBem.R_axkSp_Druck = SrBem.R_axkSp_Zug
                SrBem.R_kid = get_RdDruck_SFSWT(CurSr.d_1, SrBem.freeL + 2)

        End Select
    End Sub
#End Region

#Region "Function get_SOLLAVO_WT_kaxSH()"
    Public Sub get_SOLLAVO_WT_kaxSH(ByRef ParaWT As StatikParameterSOLLAVO_WT)
        Dim ALFA, BETA As Single

        ' Angles are rounded to two decimals and made positive, so -30.004 becomes 30.
        ALFA = Math.Abs(Math.Round(100 * ParaWT.ALFA_Grad) / 100)
        BETA = Math.Abs(Math.Round(100 * ParaWT.BETA_Grad) / 100)


        ' BETA picks a linear segment for the factors at ALFA 0 and at ALFA 90, and both reach 1
        ' and 0.82 at BETA 45. Below 15 or above 180 both are 0.
        Select Case BETA

            Case Is < 15
                ParaWT.kaxSH0 = 0
                ParaWT.kaxSH90 = 0

            Case Is <= 45
                ParaWT.kaxSH0 = 0.333 + 0.667 * (BETA - 15) / 30
                ParaWT.kaxSH90 = 0.273 + 0.547 * (BETA - 15) / 30
            Case Is <= 90
                ParaWT.kaxSH0 = 1
                ParaWT.kaxSH90 = 0.82 + 0.18 * (BETA - 45) / 45
            Case Is <= 135
                ParaWT.kaxSH0 = 1
                ParaWT.kaxSH90 = 1 - 0.18 * (BETA - 90) / 45
            Case Is <= 180
                ParaWT.kaxSH0 = 1 - 0.667 * (BETA - 135) / 30
                ParaWT.kaxSH90 = 0.82 - 0.547 * (BETA - 135) / 30
            Case Else
                ParaWT.kaxSH0 = 0
                ParaWT.kaxSH90 = 0
        End Select

        ' kaxSH is linear in ALFA between the two factors. Example: BETA 30 and ALFA 45 give
        ' 0.6665 and 0.5465, which yield 0.6065.
        ParaWT.kaxSH = ParaWT.kaxSH0 - ((ParaWT.kaxSH0 - ParaWT.kaxSH90) / 90 * ALFA)

    End Sub
#End Region

#Region "Function get_SOLLAVO_WT_kaxHH()"
    Public Sub get_SOLLAVO_WT_kaxHH(ByRef ParaWT As StatikParameterSOLLAVO_WT)
        Dim BETA As Single

        BETA = Math.Abs(Math.Round(100 * ParaWT.BETA_Grad) / 100)

        ' kaxHH jumps from 0 to 0.555 at BETA 15, rises to 1 at 45, holds to 60 and falls to 0.5
        ' at 75. Above 75 no case matches, so kaxHH keeps its previous value.
        Select Case BETA

            Case Is < 15
                ParaWT.kaxHH = 0

            Case Is <= 45
                ParaWT.kaxHH = 0.333 + 0.667 * BETA / 45
            Case Is <= 60
                ParaWT.kaxHH = 1
            Case Is <= 75
                ParaWT.kaxHH = 1 - 0.5 * (BETA - 60) / 15

        End Select

    End Sub
#End Region

#Region "Function get_SOLLAVO_WT_f1k(ROH, xf1k)"
    Public Function get_SOLLAVO_WT_f1k(ByVal ROH As Single, ByVal xf1k As Single) As Single

        ' The density is clamped to 380..450 before squaring, so ROH 420 gives xf1k*176400.
        If ROH < 380 Then
            get_SOLLAVO_WT_f1k = xf1k * 380 ^ 2
        Else
            get_SOLLAVO_WT_f1k = xf1k * Min(ROH, 450) ^ 2
        End If
    End Function
#End Region

#Region "Function get_SOLLAVO_WT_Randabstaende()"
    Public Function get_SOLLAVO_WT_Randabstaende(ByVal dSr As Single, Optional ByVal AlfaK_GRAD As Single = 0, Optional ByVal Eindrehwinkel_GRAD As Single = 90) As PrivateVM_Abstaende
        'Die siehe auch gemäß Eurocode 5 Seite 154 Bild 8.7

        With get_SOLLAVO_WT_Randabstaende
            If dSr = 0.65F Then
                .a2c = 1.5
            Else
                .a2c = 3 * dSr
            End If
            ' a2 falls from 5*dSr at AlfaK 0 to 2.5*dSr at 90. a1c is 5*dSr at 90 degrees and
            ' never drops below 2*dSr, which it reaches under about 14.4 degrees.
            .a2 = 5 * (1 - (AlfaK_GRAD / 180)) * dSr
            .a1c = dSr * Max(2, 5 * Math.Sqrt(Eindrehwinkel_GRAD / 90))
        End With

    End Function
#End Region

    ''' <summary>
    ''' A stepwise lookup without interpolation, keyed on exact d1 0.65 or 0.82 and density
    ''' thresholds. ROH 400 with d1 0.65 gives 6.5, and density below 310 or any other d1 gives 0.
    ''' </summary>
    Public Function get_WT_Rkid(ByVal ROH As Single, ByVal d1 As Single) As Single

        Select Case d1
            Case 0.65F
                Select Case ROH
                    Case Is >= 450
                        Return 6.8
                    Case Is >= 410
                        Return 6.6
                    Case Is >= 380
                        Return 6.5
                    Case Is >= 350
                        Return 6.4
                    Case Is >= 310
                        Return 6.2
                    Case Else
                        Return 0
                End Select
            Case 0.82F
                Select Case ROH
                    Case Is >= 450
                        Return 12.8
                    Case Is >= 410
                        Return 12.5
                    Case Is >= 380
                        Return 12.4
                    Case Is >= 350
                        Return 12.2
                    Case Is >= 310
                        Return 11.7
                    Case Else
                        Return 0
                End Select
            Case Else
                Return 0
        End Select
    End Function

End Module
