' Computes axial resistance values for fasteners, together with spacing and edge-distance tables
' and formula strings for a report. The two R_ax routines branch on the numeric VM_ID and write
' their results back into the ByRef parameter structure. The axial design routine instead branches
' on the VM_Typ string, fills a separate result object and calls one of the two interpolated
' compression tables. The remaining functions are stand-alone lookups keyed by a type string, a
' diameter or a density. For keys they do not list, they return zeros, Nothing or an empty
' structure, and no state is kept between calls.
Imports AllgemeineRoutinen.AllgemeineRoutinenClass

Module Mod_Statik_TordetroSchrauben
    Sub get_R_axd_TORDETRO(ByRef CurSr As Mod_VM_TreeVerwalten.PrivateVM_Parameter, ByVal k_mod As Single, ByVal l_ef As Single, ByVal ALFA_GRAD As Single)
        ' The angle arrives in degrees and is converted to radians, so the thresholds below are
        ' converted the same way; 60° becomes about 1.047.
        Dim ALFA As Single = ALFA_GRAD / 180 * Math.PI
        Select Case CurSr.VM_ID
            ' For this ID the characteristic value is d_1·l_ef, limited by d_k² only when f_2k is
            ' nonzero, and is 0 below 60°. Example: d_1 0.8, l_ef 10, d_k 2 and nonzero f_2k give
            ' Min(8, 4) = 4.
            Case 514
                If ALFA < 60 / 180 * Math.PI Then
                    CurSr.R_axk = 0
                Else
                    If CurSr.f_2k = 0 Then
                        CurSr.R_axk = (1 * CurSr.d_1 * l_ef)
                    Else
                        CurSr.R_axk = Math.Min((1 * CurSr.d_1 * l_ef), (1 * (CurSr.d_k ^ 2)))
                    End If
                End If
                ' The design value is derived from the characteristic value before the diameter
                ' caps run, so both values are capped independently. Example: k_mod 0.8 and R_axk
                ' 15 give 9.23.
                CurSr.R_axd = k_mod / 1.3 * CurSr.R_axk
                ' Caps apply only when d_1 equals one of the listed values; any other diameter
                ' keeps the uncapped results. Each design cap is 0.8 times its characteristic cap,
                ' e.g. 7 → 5.6 and 34 → 27.2.
                Select Case CurSr.d_1
                    Case 0.5
                        CurSr.R_axk = Math.Min(CurSr.R_axk, 7)
                        CurSr.R_axd = Math.Min(CurSr.R_axd, 5.6)
                    Case 0.6
                        CurSr.R_axk = Math.Min(CurSr.R_axk, 10)
                        CurSr.R_axd = Math.Min(CurSr.R_axd, 8)
                    Case 0.7
                        CurSr.R_axk = Math.Min(CurSr.R_axk, 12)
                        CurSr.R_axd = Math.Min(CurSr.R_axd, 9.6)
                    Case 0.8
                        CurSr.R_axk = Math.Min(CurSr.R_axk, 15)
                        CurSr.R_axd = Math.Min(CurSr.R_axd, 12)
                    Case 1
                        CurSr.R_axk = Math.Min(CurSr.R_axk, 24)
                        CurSr.R_axd = Math.Min(CurSr.R_axd, 19.2)
                    Case 1.2
                        CurSr.R_axk = Math.Min(CurSr.R_axk, 34)
                        CurSr.R_axd = Math.Min(CurSr.R_axd, 27.2)
                End Select
            ' For this ID only R_axd is written and R_axk keeps whatever it held. Below 45° R_axd
            ' is 0, and a d_1 other than 0.6, 0.8 or 1 leaves R_axd unchanged.
            Case 614
                If ALFA < 45 / 180 * Math.PI Then
                    CurSr.R_axd = 0
                Else
                    Select Case CurSr.d_1
                        Case 0.6
                            ' The divisor sin²α + 4/3·cos²α is 1 at 90° and about 1.167 at 45°, so
                            ' shallower angles lower the value. Example at 90°: k_mod 1.3, f_1k 1,
                            ' d_1 0.6 and l_ef 20 give 12, which is capped to 9.04.
                            CurSr.R_axd = Min(9.040000000000001, k_mod / 1.3 * CurSr.f_1k * CurSr.d_1 * l_ef / ((Math.Sin(ALFA) ^ 2) + 4 / 3 * (Math.Cos(ALFA) ^ 2)))
                        Case 0.8
                            CurSr.R_axd = Min(15.12, k_mod / 1.3 * CurSr.f_1k * CurSr.d_1 * l_ef / ((Math.Sin(ALFA) ^ 2) + 4 / 3 * (Math.Cos(ALFA) ^ 2)))
                        Case 1
                            CurSr.R_axd = Min(19.2, k_mod / 1.3 * CurSr.f_1k * CurSr.d_1 * l_ef / ((Math.Sin(ALFA) ^ 2) + 4 / 3 * (Math.Cos(ALFA) ^ 2)))
                    End Select
                End If

        End Select
    End Sub
    ''' <summary>
    ''' Follows the same branching as the routine above, but divides by g_M from the structure
    ''' instead of a fixed 1.3 and takes separate modification factors for the tip and head terms.
    ''' Every angle branch sets both R_axk and R_axd.
    ''' </summary>
    Sub get_R_ax_TORDETRO(ByRef CurSr As Mod_VM_TreeVerwalten.PrivateVM_Parameter, ByVal l_ef As Single, ByVal ALFA_GRAD As Single, Optional ByVal k_mod_Spitze As Single = 1, Optional ByVal k_mod_Kopf As Single = 1)
        Dim ALFA As Single = ALFA_GRAD / 180 * Math.PI
        Select Case CurSr.VM_ID
            Case 514
                If ALFA < 60 / 180 * Math.PI Then
                    CurSr.R_axk = 0
                    CurSr.R_axd = 0
                Else
                    If CurSr.f_2k = 0 Then
                        CurSr.R_axk = 1 * CurSr.d_1 * l_ef
                        CurSr.R_axd = k_mod_Spitze / CurSr.g_M * 1 * CurSr.d_1 * l_ef
                    Else
                        CurSr.R_axk = Math.Min((1 * CurSr.d_1 * l_ef), (1 * (CurSr.d_k ^ 2)))
                        ' The design value is the smaller of a tip term and a head term, each with
                        ' its own factor, so it need not equal a single factor applied to R_axk.
                        ' Example: d_1 0.8, l_ef 10, d_k 2, g_M 1.25, k_mod_Spitze 1 and
                        ' k_mod_Kopf 0.5 give Min(6.4, 1.6) = 1.6.
                        CurSr.R_axd = Math.Min((k_mod_Spitze / CurSr.g_M * 1 * CurSr.d_1 * l_ef), (k_mod_Kopf / CurSr.g_M * 1 * (CurSr.d_k ^ 2)))
                    End If
                End If

                ' The same diameter caps as in the previous routine, applied after the design
                ' value has been formed.
                Select Case CurSr.d_1
                    Case 0.5
                        CurSr.R_axk = Math.Min(CurSr.R_axk, 7)
                        CurSr.R_axd = Math.Min(CurSr.R_axd, 5.6)
                    Case 0.6
                        CurSr.R_axk = Math.Min(CurSr.R_axk, 10)
                        CurSr.R_axd = Math.Min(CurSr.R_axd, 8)
                    Case 0.7
                        CurSr.R_axk = Math.Min(CurSr.R_axk, 12)
                        CurSr.R_axd = Math.Min(CurSr.R_axd, 9.6)
                    Case 0.8
                        CurSr.R_axk = Math.Min(CurSr.R_axk, 15)
                        CurSr.R_axd = Math.Min(CurSr.R_axd, 12)
                    Case 1
                        CurSr.R_axk = Math.Min(CurSr.R_axk, 24)
                        CurSr.R_axd = Math.Min(CurSr.R_axd, 19.2)
                    Case 1.2
                        CurSr.R_axk = Math.Min(CurSr.R_axk, 34)
                        CurSr.R_axd = Math.Min(CurSr.R_axd, 27.2)
                End Select
            Case 614
                If ALFA < 45 / 180 * Math.PI Then
                    CurSr.R_axk = 0
                    CurSr.R_axd = 0
                Else
                    ' A d_1 outside 0.6, 0.8 and 1 leaves both values unchanged here.
                    Select Case CurSr.d_1
                        Case 0.6
                            ' Each design cap in this block is 0.8 times its characteristic cap,
                            ' e.g. 11.3 → 9.04.
                            CurSr.R_axk = Min(11.3, CurSr.f_1k * CurSr.d_1 * l_ef / ((Math.Sin(ALFA) ^ 2) + 4 / 3 * (Math.Cos(ALFA) ^ 2)))
                            CurSr.R_axd = Min(9.040000000000001, k_mod_Spitze / CurSr.g_M * CurSr.f_1k * CurSr.d_1 * l_ef / ((Math.Sin(ALFA) ^ 2) + 4 / 3 * (Math.Cos(ALFA) ^ 2)))
                        Case 0.8
                            CurSr.R_axk = Min(18.9, CurSr.f_1k * CurSr.d_1 * l_ef / ((Math.Sin(ALFA) ^ 2) + 4 / 3 * (Math.Cos(ALFA) ^ 2)))
                            CurSr.R_axd = Min(15.12, k_mod_Spitze / CurSr.g_M * CurSr.f_1k * CurSr.d_1 * l_ef / ((Math.Sin(ALFA) ^ 2) + 4 / 3 * (Math.Cos(ALFA) ^ 2)))
                        Case 1
                            CurSr.R_axk = Min(24, CurSr.f_1k * CurSr.d_1 * l_ef / ((Math.Sin(ALFA) ^ 2) + 4 / 3 * (Math.Cos(ALFA) ^ 2)))
                            CurSr.R_axd = Min(19.2, k_mod_Spitze / CurSr.g_M * CurSr.f_1k * CurSr.d_1 * l_ef / ((Math.Sin(ALFA) ^ 2) + 4 / 3 * (Math.Cos(ALFA) ^ 2)))
                    End Select
                End If

        End Select
    End Sub
    ''' <summary>
    ''' Results go only into SrBem. CurSr is passed ByVal, so nothing written to it would reach the
    ''' caller.
    ''' </summary>
    Sub get_AxialSchraubenBemessungsWerteTordetro(ByVal CurSr As PrivateVM_Parameter, ByRef SrBem As StatikSchraubenParameterBerechnung, Optional ByVal DaeDruckFest As Boolean = True, Optional ByVal MatGLisNH As Boolean = True, Optional ByVal d_Dae As Single = 0, Optional ByVal Sigma10 As Single = 0, Optional ByVal k1 As Single = 1, Optional ByVal k2 As Single = 1)
        Select Case CurSr.VM_Typ
            Case Is = "ASSY VG"
                ' SrFaserWinkel goes straight into Math.Sin and Math.Cos, so it must already be in
                ' radians. f_1k grows with the square of the density, and the head and tip each
                ' use their own density.
                SrBem.f_1kGL = CurSr.xf1k * SrBem.RohSrKopf ^ 2 / ((Math.Sin(SrBem.SrFaserWinkel) ^ 2) + 4 / 3 * (Math.Cos(SrBem.SrFaserWinkel) ^ 2))
                SrBem.R_axkGL_Zug = SrBem.f_1kGL * CurSr.d_1 * SrBem.l_efGL
                SrBem.f_1kSp = CurSr.xf1k * SrBem.RohSrSpitze ^ 2 / ((Math.Sin(SrBem.SrFaserWinkel) ^ 2) + 4 / 3 * (Math.Cos(SrBem.SrFaserWinkel) ^ 2))
                SrBem.R_axkSp_Zug = SrBem.f_1kSp * CurSr.d_1 * SrBem.l_efSp
                ' The tension value is whichever of the head and tip values is smaller.
                SrBem.R_axk_Zug = Min(SrBem.R_axkGL_Zug, SrBem.R_axkSp_Zug)

                '-----------------------------------------------------------------------------------
                'DRUCK         DRUCK         DRUCK         DRUCK         DRUCK         DRUCK         
                '-----------------------------------------------------------------------------------
                SrBem.R_axkGL_Druck = SrBem.f_1kGL * CurSr.d_1 * (SrBem.l_efGL - CurSr.k)
                ' Tip compression equals tip tension, while head compression uses l_efGL shortened
                ' by CurSr.k.
                SrBem.R_axkSp_Druck = SrBem.R_axkSp_Zug
                ' This table is read with freeL + 2, so a freeL of 10 is looked up at 12.
                SrBem.R_kid = get_RdDruck_WUERTHASSYVG(SrBem.freeL + 2)
            Case Is = "ASSY ISOTOP"
                ' With DaeDruckFest, k1 falls below 1 once d_Dae exceeds 22 and k2 once Sigma10 is
                ' under 0.012; e.g. d_Dae 44 gives 0.5 and Sigma10 0.006 gives 0.5. The default
                ' d_Dae of 0 makes 22/0 positive infinity, so k1 is 1. The default Sigma10 of 0
                ' makes k2 0, which zeroes the tip tension value.
                If DaeDruckFest Then
                    k1 = Math.Min(1, 22 / d_Dae)
                    k2 = Math.Min(1, Sigma10 / 0.012)
                Else
                    k1 = 1
                    k2 = 1
                End If
                ' The density is capped at 350 before squaring, so denser wood raises f_1k no
                ' further.
                SrBem.f_1kGL = CurSr.xf1k * Min(SrBem.RohSrKopf, 350) ^ 2 / ((Math.Sin(SrBem.SrFaserWinkel) ^ 2) + 4 / 3 * (Math.Cos(SrBem.SrFaserWinkel) ^ 2))
                ' The factors 10 and /10 cancel, leaving f_1kGL·l_efGL.
                SrBem.R_axkGL_Zug = SrBem.f_1kGL * 10 * SrBem.l_efGL / 10
                SrBem.f_1kSp = CurSr.xf1k * Min(SrBem.RohSrSpitze, 350) ^ 2 / ((Math.Sin(SrBem.SrFaserWinkel) ^ 2) + 4 / 3 * (Math.Cos(SrBem.SrFaserWinkel) ^ 2))
                ' The tip uses the fixed factor 8 in place of d_1 and is scaled by k1·k2.
                SrBem.R_axkSp_Zug = SrBem.f_1kSp * 8 * SrBem.l_efSp * k1 * k2 / 10
                SrBem.R_axk_Zug = Min(SrBem.R_axkGL_Zug, SrBem.R_axkSp_Zug)
                '-----------------------------------------------------------------------------------
                'DRUCK         DRUCK         DRUCK         DRUCK         DRUCK         DRUCK         
                '-----------------------------------------------------------------------------------
                SrBem.R_axkGL_Druck = SrBem.f_1kGL * 10 * (SrBem.l_efGL - CurSr.k) / 10
                SrBem.R_axkSp_Druck = SrBem.R_axkSp_Zug
                ' Unlike the branch above, this lookup uses freeL without a shift.
                SrBem.R_kid = get_RdDruck_WUERTHASSYISOTOP(SrBem.freeL)

            ' For these types f_1k is the constant 10. Head tension reduces to d_k², and tip
            ' tension to k1·k2·d_1·l_efSp. Both compression values and R_kid are set to 0.
            Case Is = "Ecofast ASSY II vz.", "ASSY 3.0", "ASSY 3.0 SK"
                If DaeDruckFest Then
                    k1 = Math.Min(1, 22 / d_Dae)
                    k2 = Math.Min(1, Sigma10 / 0.012)
                Else
                    k1 = 1
                    k2 = 1
                End If
                SrBem.f_1kGL = 10
                SrBem.R_axkGL_Zug = SrBem.f_1kGL * CurSr.d_k ^ 2 / 10
                SrBem.f_1kSp = 10
                SrBem.R_axkSp_Zug = k1 * k2 * SrBem.f_1kSp * CurSr.d_1 * SrBem.l_efSp / 10
                SrBem.R_axk_Zug = Min(SrBem.R_axkGL_Zug, SrBem.R_axkSp_Zug)
                SrBem.R_axkGL_Druck = 0
                SrBem.R_axkSp_Druck = 0
                SrBem.R_kid = 0


            ' These two types, and any string not listed, leave SrBem exactly as passed in.
            Case Is = "TWIN UD"
            Case Is = "WT-T"
        End Select
    End Sub
    ''' <summary>
    ''' The value 80·10⁻⁶·ρ²/10 is formatted to two decimals and converted back, so the result is
    ''' rounded. Example: ρ 350 gives 0.98. Other types return 0.
    ''' </summary>
    Public Function get_f_1k_Tordetro(ByVal SrTyp As String, ByVal ROH_Holz As Double) As Double
        '################################################################################
        'Ausziehwiderstand der Gewindespitze (Axialwiderstand) parallel zur Faser
        '################################################################################
        Select Case SrTyp
            Case Is = "ASSY VG"
                get_f_1k_Tordetro = (80 * 0.000001 * (ROH_Holz ^ 2) / 10).ToString("0.00")
        End Select
    End Function
    ''' <summary>
    ''' Six spacing values filled by the functions below; any field a function does not set stays 0.
    ''' </summary>
    Structure PrivateVM_Abstaende
        Dim a1, a1c, a1t, a2, a2c, a2t As Single
    End Structure
    ''' <summary>
    ''' Only one type string is filled in, and every other string returns an all-zero structure.
    ''' </summary>
    Public Function get_aVM(ByVal SrTyp As String) As PrivateVM_Abstaende
        '************************************************************************************************
        'Mindestabstände Verbindungsmittel
        '************************************************************************************************
        Select Case SrTyp
            Case Is = "ASSY VG"
                get_aVM.a1 = 5
                get_aVM.a1c = 5
                get_aVM.a1t = 10
                get_aVM.a2 = 3
                get_aVM.a2c = 3
                get_aVM.a2t = 3
        End Select
    End Function
    ''' <summary>
    ''' Compared with get_aVM this also accepts a second type string and uses larger a2 values (5, 4
    ''' and 4 instead of 3).
    ''' </summary>
    Public Function get_aVM_M10(ByVal SrTyp As String) As PrivateVM_Abstaende
        '************************************************************************************************
        'Mindestabstände Verbindungsmittel
        '************************************************************************************************
        Select Case SrTyp
            Case Is = "ASSY VG", "DoTec/MZS plus"
                get_aVM_M10.a1 = 5
                get_aVM_M10.a1c = 5
                get_aVM_M10.a1t = 10
                get_aVM_M10.a2 = 5
                get_aVM_M10.a2c = 4
                get_aVM_M10.a2t = 4
        End Select
    End Function
    Public Function get_FormelText_f1k(ByVal SrTyp As String) As String
        Select Case SrTyp
            Case Is = "ASSY VG", "DoTec/MZS plus"
                ' The report text has to match the formula used in get_f_1k_Tordetro. Types not
                ' listed return Nothing.
                Return "80 · 10[HOCH]-6[/HOCH] · [VAR]roh[/VAR][HOCH]2[/HOCH] · 10[HOCH]-1[/HOCH]"
            Case Is = "Ecofast ASSY II vz.", "ASSY 3.0", "ASSY 3.0 SK"
                Return "10 · [VAR]roh[/VAR][HOCH]2[/HOCH]"
        End Select
    End Function
    ''' <summary>
    ''' Returns an empty string for the one listed type and Nothing for any other, since no Return
    ''' is reached.
    ''' </summary>
    Public Function get_FormelText_f2k(ByVal SrTyp As String) As String
        Select Case SrTyp
            Case Is = "ASSY VG"
                Return ""
        End Select

    End Function
    Public Function get_RdDruck_WUERTHASSYISOTOP(ByVal freeL As Single) As Single
        '################################################################################
        'Aufnehmbare Druckkraft bei plattigen Bauteilen parallel zur Faser
        'aus Tordetro-Unterlagen; wie Isotop 
        '################################################################################
        Dim RdDruck() As Single = New Single() {10.78, 8.92, 7.33, 6.05, 5.04, 4.25, 3.62, 3.11, 2.7, 2.37, 2.09, 1.86, 0.0}
        '--> Tab für d_ki = 22 mm und c = 90°
        Dim n As Integer = Int((freeL - 8) / 2)
        ' Int rounds down, so any freeL below 8 returns RdDruck(0).
        If n < 0 Then Return RdDruck(0)
        ' For n = 11, freeL from 30 to below 32, the value is held at 1.86 instead of
        ' interpolating toward the trailing 0. From 32 upward the result is 0.
        If n = 11 Then Return RdDruck(11)
        If n > 11 Then Return 0
        ' Interpolates linearly between entries 2 mm apart. Example: freeL 13 gives n 2, so the
        ' result is 7.33 − (7.33 − 6.05)/2·1 = 6.69.
        Return RdDruck(n) - (RdDruck(n) - RdDruck(n + 1)) / 2 * (freeL - 8 - n * 2)
    End Function
    Public Function get_RdDruck_WUERTHASSYVG(ByVal freeL As Single) As Single
        '################################################################################
        'Aufnehmbare Druckkraft bei plattigen Bauteilen parallel zur Faser
        'aus Tordetro-Unterlagen; wie VG
        '################################################################################
        Dim RdDruck() As Single = New Single() {4.19, 3.09, 2.36, 1.85, 1.49, 1.23, 1.03, 0.87, 0.75, 0.65, 0.57, 0.51, 0.45, 0.4, 0.0}
        '--> Tab für d_ki = 22 mm und c = 90°
        Dim n As Integer = Int((freeL - 8) / 2)
        If n < 0 Then Return RdDruck(0)
        ' Here n = 14 returns the trailing 0 itself, and n = 13 interpolates toward it. For
        ' example, freeL 35 gives 0.2 and freeL 36 gives 0.
        If n = 14 Then Return RdDruck(14)
        If n > 14 Then Return 0
        ' At even freeL values the result is the table entry itself. Example: freeL 12 gives n 2
        ' and an offset of 0, hence 2.36.
        Return RdDruck(n) - (RdDruck(n) - RdDruck(n + 1)) / 2 * (freeL - 8 - n * 2)
    End Function
    ''' <summary>
    ''' An AbstandVar of 1 selects the first set and any other value the second. Only a2c, a2 and
    ''' a1c are set and the other fields stay 0. Example: dSr 8 gives 24/20/40 versus 24/12/56.
    ''' </summary>
    Public Function get_TORDETRO_VG_Randabstaende(ByVal AbstandVar As Single, ByVal dSr As Single, Optional ByVal AlfaK_GRAD As Single = 0, Optional ByVal Eindrehwinkel_GRAD As Single = 90) As PrivateVM_Abstaende
        If AbstandVar = 1 Then
            get_TORDETRO_VG_Randabstaende.a2c = 3 * dSr
            get_TORDETRO_VG_Randabstaende.a2 = 2.5 * dSr
            get_TORDETRO_VG_Randabstaende.a1c = 5 * dSr
        Else
            get_TORDETRO_VG_Randabstaende.a2c = 3 * dSr
            get_TORDETRO_VG_Randabstaende.a2 = 1.5 * dSr
            get_TORDETRO_VG_Randabstaende.a1c = 7 * dSr
        End If

    End Function
    ''' <summary>
    ''' d1 selects a row, and the density thresholds are tested from highest to lowest, so the first
    ''' match wins. Example: d1 0.8 and ROH 400 give 10.3. A density below 310 or an unlisted d1
    ''' gives 0.
    ''' </summary>
    Public Function get_TORDETRO_VG_Rkid(ByVal ROH As Single, ByVal d1 As Single) As Single
        '################################################################################
        ' Aufnehmbare Druckkraft bei plattigen Bauteilen parallel zur Faser
        '################################################################################
        Select Case d1
            Case Is = 0.6
                Select Case ROH
                    Case Is >= 450
                        Return 6
                    Case Is >= 410
                        Return 5.9
                    Case Is >= 380
                        Return 5.8
                    Case Is >= 350
                        Return 5.7
                    Case Is >= 310
                        Return 5.5
                    Case Else
                        Return 0
                End Select
            Case Is = 0.8
                Select Case ROH
                    Case Is >= 450
                        Return 10.7
                    Case Is >= 410
                        Return 10.5
                    Case Is >= 380
                        Return 10.3
                    Case Is >= 350
                        Return 10.2
                    Case Is >= 310
                        Return 9.9
                    Case Else
                        Return 0
                End Select
            Case Is = 1
                Select Case ROH
                    Case Is >= 450
                        Return 18.6
                    Case Is >= 410
                        Return 18.3
                    Case Is >= 380
                        Return 18
                    Case Is >= 350
                        Return 17.7
                    Case Is >= 310
                        Return 17.2
                    Case Else
                        Return 0
                End Select
            Case Else
                Return 0
        End Select

    End Function


End Module
