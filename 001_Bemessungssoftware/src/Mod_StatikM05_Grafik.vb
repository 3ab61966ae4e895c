' Draws a scaled elevation of two timber members that meet at an adjustable angle, beside a
' cross-section of each, with the screws that join them, dimension chains, an angle mark, force
' arrows and section symbols, onto a supplied Graphics surface. One procedure builds the four
' outlines in model units and derives one scale factor that fits them into the page area from
' PageProperties. It then maps every point to screen coordinates, measuring Y upward from the page
' bottom. Screw counts, spacings and lengths come from M05 and SrListe when a screw is selected,
' otherwise from fixed rules on the geometry. The dimension chains go into the shared BemKetten
' array, which is resized here and filled completely before draw_Bemassung renders it.
Option Strict Off
Option Explicit On

Module Mod_StatikM05_Grafik

    ''' <summary>
    ''' Steps run in a fixed order: outlines in model units, the scale factor, the timber drawing,
    ''' then the screws, which still read PointStBo in model units. After that PointStBo is
    ''' converted in place to screen units, and the dimensions, angle mark and forces use those
    ''' screen values. SelSr selects SrListe(SrIndex) and the computed screw layout; GeoFromInput
    ''' selects the input cross-sections over fixed sizes. NameOfCurTBox picks which angle or force
    ''' is drawn in the highlight colour.
    ''' </summary>
    Public Sub PaintGraphikM05(ByVal Display As System.Drawing.Graphics, ByVal M05 As Mod_StatikM05_Berechnung.Statik_M05, ByVal NameOfCurTBox As String, ByVal SelSr As Boolean, ByVal PrintSrBem As Boolean, ByVal SrIndex As Integer, ByVal GeoFromInput As Boolean)

        Dim DeltaT_Links As Single
        Dim DistanceD_Bo As Single
        Dim DistanceB_Bo As Single
        Dim MinDistana_Bo As Single
        Dim StrDistance_Re As String
        Dim BruttoWidth_St As Single, BruttoHeight_St As Single
        Dim ScrewPntBoO() As System.Drawing.PointF
        Dim ScrewPntBoU() As System.Drawing.PointF
        Dim BreiteDeck As Single
        Dim BreiteBoden As Single
        Dim p As Integer, q As Integer
        ' i_ob and i_unt start at 0 and run as write cursors through ScrewPntBoO and ScrewPntBoU
        ' across two drawing loops each, so both loops of a pair append to one array.
        Dim i_ob As Integer
        Dim i_unt As Integer
        Dim t As Single
        Dim DnHalbLinks As Single
        Dim DnGrad As Single
        Dim VonOben As Boolean
        Dim Taenge90Bo As Single
        Dim PntKraft As System.Drawing.PointF
        Dim HoheDeck As Single
        Dim HoheBoden As Single
        Dim s_a1_N_Bo As Single
        Dim e_a1_N_Bo As Single
        Dim s_a1_V_Bo As Single
        Dim e_a1_V_Bo As Single
        Dim l_Schraube_N As Single
        Dim l_Schraube_V As Single
        Dim MaxBreite As Single
        Dim nN_re0_U As Integer, nN_li0_U As Integer, nN_re90_U As Integer, nN_li90_U As Integer
        Dim sunImBrettHalbe_Bo As System.Drawing.PointF
        Dim PointDyna(3) As System.Drawing.PointF
        Dim PointStBo(3, 3) As System.Drawing.PointF
        Dim strTemp As String

        ' A zero offset point is passed to every draw_Balkenabschnitt call.
        sunImBrettHalbe_Bo.X = 0
        sunImBrettHalbe_Bo.Y = 0

        BruttoWidth_St = PageProperties.BruttoWidth - PicScale * 76
        BruttoHeight_St = PageProperties.BruttoHeight - PicScale * 86

        ' DnGrad holds the angle in radians for Math.Sin/Cos/Tan, and DnHalbLinks keeps it in
        ' degrees for the screw, dimension and symbol calls; a non-positive input falls back to
        ' 45°. For example, 30 gives 0.5236 rad.
        If M05.Eingabe.DN_GRAD > 0 Then
            DnGrad = M05.Eingabe.DN_GRAD / 180 * Math.PI
            DnHalbLinks = M05.Eingabe.DN_GRAD
        Else
            DnGrad = 45.0# / 180 * Math.PI : DnHalbLinks = 45.0#
        End If

        ' The dimension labels further down still print the M05.Eingabe values, so with
        ' GeoFromInput False the drawing uses 10/20/10/18 while the labels show the input sizes.
        If GeoFromInput = True Then
            BreiteBoden = M05.Eingabe.b_Sp
            HoheBoden = M05.Eingabe.h_Sp
            BreiteDeck = M05.Eingabe.b_Kb
            HoheDeck = M05.Eingabe.h_Kb
        Else
            BreiteBoden = 10.0#
            HoheBoden = 20.0#
            BreiteDeck = 10.0#
            HoheDeck = 18.0#
        End If

        ' With a selected screw, both partial lengths are half of l_s. Because they are equal, the
        ' fraction s_a1/(s_a1+e_a1) passed when the cross-section screws are drawn is 0.5.
        If SelSr = True Then
            Taenge90Bo = SrListe(SrIndex).d_1
            s_a1_N_Bo = SrListe(SrIndex).l_s / 2
            e_a1_N_Bo = SrListe(SrIndex).l_s / 2
            s_a1_V_Bo = SrListe(SrIndex).l_s / 2
            e_a1_V_Bo = SrListe(SrIndex).l_s / 2

            nN_re0_U = M05.Berechnungen.n_0_N
            nN_li0_U = M05.Berechnungen.n_0_V
            nN_re90_U = M05.Berechnungen.n_90_N
            nN_li90_U = M05.Berechnungen.n_90_V

            ' Half the difference between the member width and erf_b, plus the horizontal a2c edge
            ' value, gives the start offset of the first cross-section screw. For example, b_Sp
            ' 16, erf_b 10 and a2c_Sp_hor 3 give 6.
            DistanceB_Bo = (M05.Eingabe.b_Sp - M05.Berechnungen.erf_b) / 2 + M05.Berechnungen.a2c_Sp_hor
            DistanceD_Bo = (M05.Eingabe.b_Kb - M05.Berechnungen.erf_b) / 2 + M05.Berechnungen.a2c_Kb_hor
            DeltaT_Links = M05.Berechnungen.a2c_Sp_hor
            MinDistana_Bo = M05.Berechnungen.Min_a2
            ' The upper bound is the last index the dimension block fills: 0..3 for the fixed
            ' sizes, then one entry per screw in each group, plus one closing entry per chain.
            ' That is 5 + nN_re0_U + nN_re90_U + nN_li0_U + nN_li90_U.
            ReDim BemKetten(nN_re90_U + 1 + nN_re0_U + (nN_li90_U + 1) + nN_li0_U + 3)

        Else
            ' Without a selected screw, each group gets one screw. The partial lengths are 0.7 of
            ' the smaller height, and every spacing is a third of the smaller width, so the
            ' drawing still shows a plausible layout.
            Taenge90Bo = 0.82

            s_a1_N_Bo = 0.7 * System.Math.Min(HoheBoden, HoheDeck)
            e_a1_N_Bo = 0.7 * System.Math.Min(HoheBoden, HoheDeck)
            s_a1_V_Bo = 0.7 * System.Math.Min(HoheBoden, HoheDeck)
            e_a1_V_Bo = 0.7 * System.Math.Min(HoheBoden, HoheDeck)

            nN_re0_U = 1 : nN_li0_U = 1 : nN_re90_U = 1 : nN_li90_U = 1

            DistanceB_Bo = System.Math.Min(BreiteBoden, BreiteDeck) / 3
            DistanceD_Bo = DistanceB_Bo
            DeltaT_Links = DistanceB_Bo
            MinDistana_Bo = DistanceB_Bo
            ' Only the four cross-section dimensions exist in this branch, hence indices 0..3.
            ReDim BemKetten(0 + 3)

        End If

        ' Each array holds exactly the screws the two matching loops draw, because the pattern
        ' walk further down draws nN_re90_U + nN_li90_U screws in total.
        ReDim ScrewPntBoO(nN_li0_U + nN_re0_U - 1)
        ReDim ScrewPntBoU(nN_li90_U + nN_re90_U - 1)

        ' The full screw length drawn is the sum of the two partial lengths, one on each side of
        ' the joint.
        l_Schraube_N = s_a1_N_Bo + e_a1_N_Bo
        l_Schraube_V = s_a1_V_Bo + e_a1_V_Bo
        MaxBreite = System.Math.Max(BreiteBoden, BreiteDeck)

        'Geometrie der Bauteile
        PointStBo(0, 0).X = 0
        ' Member 0 is a rectangle of depth HoheBoden rotated by DnGrad. Its axis length,
        ' 2*MaxBreite + HoheDeck/sin(DnGrad), leaves MaxBreite on either side of the strip where
        ' member 1 touches it. The edge (0,3)-(0,2) is its lower edge along the slope.
        PointStBo(0, 0).Y = HoheBoden * Math.Cos(DnGrad)
        PointStBo(0, 1).X = (2 * MaxBreite + HoheDeck / Math.Sin(DnGrad)) * Math.Cos(DnGrad)
        PointStBo(0, 1).Y = PointStBo(0, 0).Y + (2 * MaxBreite + HoheDeck / Math.Sin(DnGrad)) * Math.Sin(DnGrad)
        PointStBo(0, 2).X = PointStBo(0, 1).X + HoheBoden * Math.Sin(DnGrad)
        PointStBo(0, 2).Y = PointStBo(0, 1).Y - HoheBoden * Math.Cos(DnGrad)
        PointStBo(0, 3).X = HoheBoden * Math.Sin(DnGrad)
        PointStBo(0, 3).Y = 0

        ' (1,0) lies on member 0's lower edge, MaxBreite from (0,3). Moving (HoheDeck/tan,
        ' HoheDeck) equals HoheDeck/sin along that same edge, so (1,1) lies on it too and member
        ' 1's sloped end butts against member 0.
        PointStBo(1, 0).X = PointStBo(0, 3).X + MaxBreite * Math.Cos(DnGrad)
        PointStBo(1, 0).Y = MaxBreite * Math.Sin(DnGrad)
        PointStBo(1, 1).X = PointStBo(1, 0).X + HoheDeck / Math.Tan(DnGrad)
        PointStBo(1, 1).Y = PointStBo(1, 0).Y + HoheDeck
        PointStBo(1, 2).X = PointStBo(1, 1).X + MaxBreite
        PointStBo(1, 2).Y = PointStBo(1, 1).Y
        PointStBo(1, 3).X = PointStBo(1, 2).X
        PointStBo(1, 3).Y = PointStBo(1, 0).Y

        ' Cross-section 2 starts half of MaxBreite beyond the upper end of member 0 and is turned
        ' by the same angle: BreiteBoden along the axis, HoheBoden across it.
        PointStBo(2, 0).X = PointStBo(0, 1).X + 0.5 * MaxBreite * Math.Cos(DnGrad)
        PointStBo(2, 0).Y = PointStBo(0, 1).Y + 0.5 * MaxBreite * Math.Sin(DnGrad)
        PointStBo(2, 1).X = PointStBo(2, 0).X + BreiteBoden * Math.Cos(DnGrad)
        PointStBo(2, 1).Y = PointStBo(2, 0).Y + BreiteBoden * Math.Sin(DnGrad)
        PointStBo(2, 2).X = PointStBo(2, 1).X + HoheBoden * Math.Sin(DnGrad)
        PointStBo(2, 2).Y = PointStBo(2, 1).Y - HoheBoden * Math.Cos(DnGrad)
        PointStBo(2, 3).X = PointStBo(2, 2).X - BreiteBoden * Math.Cos(DnGrad)
        PointStBo(2, 3).Y = PointStBo(2, 2).Y - BreiteBoden * Math.Sin(DnGrad)

        ' Cross-section 3 sits half of MaxBreite right of member 1 and spans the same heights as
        ' member 1, so its height equals HoheDeck and its width is BreiteDeck.
        PointStBo(3, 0).X = PointStBo(1, 3).X + 0.5 * MaxBreite
        PointStBo(3, 0).Y = PointStBo(1, 3).Y
        PointStBo(3, 1).X = PointStBo(3, 0).X
        PointStBo(3, 1).Y = PointStBo(1, 1).Y
        PointStBo(3, 2).X = PointStBo(3, 1).X + BreiteDeck
        PointStBo(3, 2).Y = PointStBo(3, 1).Y
        PointStBo(3, 3).X = PointStBo(3, 2).X
        PointStBo(3, 3).Y = PointStBo(3, 0).Y

        'Massstab
        Dim Picture_Scale_Fact As Single
        ' The two cross-sections lie furthest right and section 2 reaches highest, so their
        ' corners set the extents. Taking the smaller factor keeps the aspect ratio and fits both
        ' directions; for example, ScaleX 4 and ScaleY 3 give 3.
        Dim ScaleX As Single = BruttoWidth_St / System.Math.Max(PointStBo(2, 2).X, PointStBo(3, 2).X)
        Dim ScaleY As Single = BruttoHeight_St / PointStBo(2, 1).Y
        Picture_Scale_Fact = System.Math.Min(ScaleX, ScaleY)

        '============================================================================================
        'Eigentliche Grafikroutine
        '============================================================================================
        For p = 0 To 3
            For q = 0 To 3
                ' Model to screen: X shifts right by the left margin, Y is measured up from the
                ' page bottom minus the bottom margin, so larger model Y moves up the page.
                PointDyna(q).X = PicScale * PIC_DistanceLeft + Picture_Scale_Fact * PointStBo(p, q).X
                PointDyna(q).Y = PageProperties.BruttoHeight - PicScale * PIC_DistanceBottom - Picture_Scale_Fact * PointStBo(p, q).Y
            Next

            'Eigentliche Zeichnung
            Select Case p
                Case 0
                    ' The pattern strings and colours differ between the two elevation members and
                    ' the two cross-sections; both cross-sections use the same pattern.
                    draw_Balkenabschnitt(Display, sunImBrettHalbe_Bo, 0.0#, PointDyna, "2S2S", MyColorTimberSH, MyColorBlack)
                Case 1
                    draw_Balkenabschnitt(Display, sunImBrettHalbe_Bo, 0.0#, PointDyna, "22S2", MyColorTimberSH, MyColorBlack)
                Case 2
                    draw_Balkenabschnitt(Display, sunImBrettHalbe_Bo, 0.0#, PointDyna, "2222", MyColorTimberHH, MyColorBlack)
                Case 3
                    draw_Balkenabschnitt(Display, sunImBrettHalbe_Bo, 0.0#, PointDyna, "2222", MyColorTimberHH, MyColorBlack)
            End Select
        Next p

        ' Without the closing "-", the pattern always has nN_li90_U + nN_re90_U characters, one
        ' per screw position. Example: 2 and 2 give "-XXX-", while 3 and 1 give "-XX0-".
        StrDistance_Re = "-"

        If nN_li90_U = nN_re90_U Then
            For p = 1 To nN_li90_U + nN_re90_U - 1
                StrDistance_Re += "X"
            Next
        Else
            For p = 1 To 2 * System.Math.Min(nN_li90_U, nN_re90_U)
                StrDistance_Re += "X"
            Next

            For p = 1 To nN_li90_U + nN_re90_U - 1 - 2 * System.Math.Min(nN_li90_U, nN_re90_U)
                StrDistance_Re += "0"
            Next

            For p = Len(StrDistance_Re) To nN_li90_U + nN_re90_U - 1
                StrDistance_Re += "X"
            Next
        End If
        StrDistance_Re += "-"

        'Obere Reihe
        For p = 1 To nN_re0_U
            ' Screws of this group are centred on a point along the slope. The factor
            ' -0.5*(n-1)+(p-1) spaces them by a1_N symmetrically; for example, n = 3 gives -1, 0
            ' and 1 times a1_N.
            ScrewPntBoO(i_ob).X = PicScale * PIC_DistanceLeft + Picture_Scale_Fact * (PointStBo(1, 0).X + 0.5 * HoheDeck / Math.Tan(DnGrad) + M05.Berechnungen.a_0 * Math.Cos(DnGrad) - s_a1_N_Bo * Math.Sin(DnGrad) + (-0.5 * (nN_re0_U - 1) + (p - 1)) * M05.Berechnungen.a1_N * Math.Cos(DnGrad))
            ScrewPntBoO(i_ob).Y = PageProperties.BruttoHeight - PicScale * PIC_DistanceBottom - Picture_Scale_Fact * (PointStBo(1, 0).Y + 0.5 * HoheDeck + M05.Berechnungen.a_0 * Math.Sin(DnGrad) + s_a1_N_Bo * Math.Cos(DnGrad) + (-0.5 * (nN_re0_U - 1) + (p - 1)) * M05.Berechnungen.a1_N * Math.Sin(DnGrad))

            draw_SchraubenAnsicht(Display, ScrewPntBoO(i_ob), 90 - DnHalbLinks, Picture_Scale_Fact * l_Schraube_N, Taenge90Bo * Picture_Scale_Fact, 1, -1, 1)
            ' After drawing, the stored point is moved back by the s_a1_N_Bo offset across the
            ' member, so the dimension chains later measure from the unshifted position.
            ScrewPntBoO(i_ob).X = ScrewPntBoO(i_ob).X + Picture_Scale_Fact * s_a1_N_Bo * System.Math.Sin(DnGrad)
            ScrewPntBoO(i_ob).Y = ScrewPntBoO(i_ob).Y + Picture_Scale_Fact * s_a1_N_Bo * System.Math.Cos(DnGrad)
            i_ob = i_ob + 1
        Next

        t = 0

        ' The two pattern walks start with opposite VonOben values. Because each "X" toggles it,
        ' positions alternate between cross-section 2 and cross-section 3. With 2 and 2 ("-XXX-"),
        ' the first walk draws at characters 1 and 3 and the second at 2 and 4.
        If nN_re90_U >= nN_li90_U Then
            VonOben = True
        Else
            VonOben = False
        End If

        ' The closing "-" is skipped. Each character adds its spacing to t first, and a screw is
        ' drawn only if VonOben is then True, so t is the running distance from the section edge
        ' along its width.
        For p = 1 To Len(StrDistance_Re) - 1
            strTemp = Mid(StrDistance_Re, p, 1)
            If strTemp = "-" Then
                t = t + DistanceB_Bo
            ElseIf strTemp = "X" Then
                t = t + MinDistana_Bo
                If VonOben = True Then VonOben = False Else VonOben = True
            ElseIf strTemp = "0" Then
                t = t + DeltaT_Links
            End If
            If VonOben = True Then
                ScrewPntBoU(i_unt).X = PicScale * PIC_DistanceLeft + Picture_Scale_Fact * (PointStBo(2, 3).X + t * Math.Cos(DnGrad) - s_a1_N_Bo * Math.Sin(DnGrad))
                ScrewPntBoU(i_unt).Y = PageProperties.BruttoHeight - PicScale * PIC_DistanceBottom - Picture_Scale_Fact * (PointStBo(2, 3).Y + t * Math.Sin(DnGrad) + s_a1_N_Bo * Math.Cos(DnGrad))
                ' Instead of 1, this passes the fraction s_a1/(s_a1+e_a1) as the sixth argument,
                ' which is 0.5 with the values set above.
                draw_SchraubenAnsicht(Display, ScrewPntBoU(i_unt), 90 - DnHalbLinks, Picture_Scale_Fact * l_Schraube_N, Taenge90Bo * Picture_Scale_Fact, s_a1_N_Bo / (s_a1_N_Bo + e_a1_N_Bo), -1, 1)

                ScrewPntBoU(i_unt).X = ScrewPntBoU(i_unt).X + Picture_Scale_Fact * s_a1_N_Bo * System.Math.Sin(DnGrad)
                ScrewPntBoU(i_unt).Y = ScrewPntBoU(i_unt).Y + Picture_Scale_Fact * s_a1_N_Bo * System.Math.Cos(DnGrad)
                i_unt = i_unt + 1
            End If
        Next

        'Obere Reihe von unten links
        For p = 1 To nN_li0_U
            ' Offsets -(n-1)+(p-1) end the row at the base point: n = 3 gives -2, -1 and 0 times
            ' a1_V. The Min keeps the base within HoheDeck, and in the default branch
            ' e_a1_V_Bo/0.7 equals the smaller height.
            ScrewPntBoO(i_ob).X = (PicScale * PIC_DistanceLeft + Picture_Scale_Fact * (PointStBo(1, 0).X + System.Math.Min(HoheDeck, e_a1_V_Bo / 0.7) / Math.Tan(DnGrad) + (-(nN_li0_U - 1) + (p - 1)) * M05.Berechnungen.a1_V))
            ' Y follows the sloped end from corner (1,0): each screen unit to the right rises by
            ' tan(DnGrad). The point is then lowered by e_a1_V_Bo scaled.
            ScrewPntBoO(i_ob).Y = (PageProperties.BruttoHeight - PicScale * PIC_DistanceBottom - Picture_Scale_Fact * (PointStBo(1, 0).Y)) - (ScrewPntBoO(i_ob).X - (PicScale * PIC_DistanceLeft + Picture_Scale_Fact * PointStBo(1, 0).X)) * Math.Tan(DnGrad) + Picture_Scale_Fact * (e_a1_V_Bo)

            draw_SchraubenAnsicht(Display, ScrewPntBoO(i_ob), -90.0#, Picture_Scale_Fact * l_Schraube_V, Taenge90Bo * Picture_Scale_Fact, 1, -1, 1)
            i_ob = i_ob + 1
        Next

        t = 0.0#

        ' Start value opposite to the first walk, so this walk draws exactly the positions the
        ' first one skipped.
        If nN_re90_U >= nN_li90_U Then
            VonOben = False
        Else
            VonOben = True
        End If

        For p = 1 To Len(StrDistance_Re) - 1
            strTemp = Mid(StrDistance_Re, p, 1)
            If strTemp = "-" Then
                t = t + DistanceD_Bo
            ElseIf strTemp = "X" Then
                t = t + MinDistana_Bo
                If VonOben = True Then VonOben = False Else VonOben = True
            ElseIf strTemp = "0" Then
                t = t + DeltaT_Links
            End If
            If VonOben = True Then
                ScrewPntBoU(i_unt).X = PicScale * PIC_DistanceLeft + Picture_Scale_Fact * (PointStBo(3, 0).X + t)
                ' All cross-section 3 screws take the screen height of the last screw drawn in
                ' member 1, which is why member 1's loop must run first.
                ScrewPntBoU(i_unt).Y = ScrewPntBoO(nN_re0_U + nN_li0_U - 1).Y
                draw_SchraubenAnsicht(Display, ScrewPntBoU(i_unt), -90.0#, Picture_Scale_Fact * l_Schraube_V, Taenge90Bo * Picture_Scale_Fact, s_a1_V_Bo / (s_a1_V_Bo + e_a1_V_Bo), -1, 1)
                i_unt = i_unt + 1
            End If
        Next

        ' From here on PointStBo holds screen coordinates; all dimension and symbol code below
        ' relies on this.
        For p = 0 To 3
            For q = 0 To 3
                PointStBo(p, q).X = (PicScale * PIC_DistanceLeft + Picture_Scale_Fact * PointStBo(p, q).X)
                PointStBo(p, q).Y = (PageProperties.BruttoHeight - PicScale * PIC_DistanceBottom - Picture_Scale_Fact * PointStBo(p, q).Y)
            Next
        Next p

        '============================================================================================
        'Bemassung
        '============================================================================================
        With BemKetten(0)
            .NameOfTextBox = "txt_bKb"
            .BasePnt1 = PointStBo(3, 0)
            .BasePnt2 = PointStBo(3, 3)
            .BemText = M05.Eingabe.b_Kb.ToString("0.0")
            .Angle = 0
            ' Outer dimensions sit 1.3 times further away when a screw is selected, leaving the
            ' nearer band to the screw chains.
            .Distance = PicScale * IIf(SelSr, 1.3, 1) * 24
            .AltPos = "R"c
        End With

        With BemKetten(1)
            .NameOfTextBox = "txt_hKb"
            .BasePnt1 = PointStBo(3, 3)
            .BasePnt2 = PointStBo(3, 2)
            .BemText = M05.Eingabe.h_Kb.ToString("0.0")
            .Angle = 90
            .Distance = 0.8 * PicScale * BEM_Distance
            .AltPos = "L"c
        End With

        With BemKetten(2)
            .NameOfTextBox = "txt_bSp"
            .BasePnt1 = PointStBo(2, 0)
            .BasePnt2 = PointStBo(2, 1)
            .BemText = M05.Eingabe.b_Sp.ToString("0.0")
            .Angle = DnHalbLinks
            .Distance = -PicScale * IIf(SelSr, 1.3, 1) * 24
            .AltPos = "R"c
        End With

        With BemKetten(3)
            .NameOfTextBox = "txt_hSp"
            .BasePnt1 = PointStBo(2, 1)
            .BasePnt2 = PointStBo(2, 2)
            .BemText = M05.Eingabe.h_Sp.ToString("0.0")
            .Angle = -90 + DnHalbLinks
            .Distance = -0.8 * PicScale * BEM_Distance
            .AltPos = "R"c
        End With

        If SelSr = True Then
            q = 3

            ' Each chain is continuous: the first entry starts at a section corner, and later
            ' entries start at the previous BasePnt2. The text converts screen length back to
            ' model units; for example, 50 screen units at factor 5 print "10.0".
            For p = 1 To nN_re0_U
                q = q + 1
                With BemKetten(q)
                    .NameOfTextBox = ""
                    If p = 1 Then
                        ' Shifting by HoheBoden across the slope moves these chain points onto the
                        ' parallel edge of member 0, so the chain runs along that edge.
                        .BasePnt1.X = PointStBo(1, 0).X - Picture_Scale_Fact * (HoheBoden * Math.Sin(DnGrad))
                        .BasePnt1.Y = PointStBo(1, 0).Y - Picture_Scale_Fact * (HoheBoden * Math.Cos(DnGrad))
                        .AltPos = "L"c
                    Else
                        .BasePnt1 = BemKetten(q - 1).BasePnt2
                        .AltPos = "C"c
                    End If
                    .BasePnt2.X = ScrewPntBoO(p - 1).X - Picture_Scale_Fact * (HoheBoden * Math.Sin(DnGrad))
                    .BasePnt2.Y = ScrewPntBoO(p - 1).Y - Picture_Scale_Fact * (HoheBoden * Math.Cos(DnGrad))
                    .BemText = (Math.Sqrt((.BasePnt2.X - .BasePnt1.X) ^ 2 + (.BasePnt2.Y - .BasePnt1.Y) ^ 2) / Picture_Scale_Fact).ToString("0.0")
                    .Angle = DnHalbLinks
                    .Distance = -0.8 * PicScale * BEM_Distance
                End With
            Next

            For p = 1 To nN_re90_U
                q = q + 1
                With BemKetten(q)
                    .NameOfTextBox = ""
                    If p = 1 Then
                        .BasePnt1 = PointStBo(2, 0)
                        .AltPos = "L"c
                    Else
                        .BasePnt1 = BemKetten(q - 1).BasePnt2
                        .AltPos = "C"c
                    End If
                    .BasePnt2.X = ScrewPntBoU(p - 1).X - Picture_Scale_Fact * (HoheBoden * Math.Sin(DnGrad))
                    .BasePnt2.Y = ScrewPntBoU(p - 1).Y - Picture_Scale_Fact * (HoheBoden * Math.Cos(DnGrad))
                    .BemText = (Math.Sqrt((.BasePnt2.X - .BasePnt1.X) ^ 2 + (.BasePnt2.Y - .BasePnt1.Y) ^ 2) / Picture_Scale_Fact).ToString("0.0")
                    .Angle = DnHalbLinks
                    .Distance = -0.8 * PicScale * BEM_Distance
                End With
            Next

            ' The closing entry measures from the last screw to the far corner (2,1), so the
            ' chain's entries together span the full section width.
            q = q + 1
            With BemKetten(q)
                .NameOfTextBox = ""
                .BasePnt1 = BemKetten(q - 1).BasePnt2
                .BasePnt2 = PointStBo(2, 1)
                .BemText = (Math.Sqrt((.BasePnt2.X - .BasePnt1.X) ^ 2 + (.BasePnt2.Y - .BasePnt1.Y) ^ 2) / Picture_Scale_Fact).ToString("0.0")
                .Angle = DnHalbLinks
                .Distance = -0.8 * PicScale * BEM_Distance
                .AltPos = "R"c
            End With

            For p = nN_re0_U + 1 To nN_re0_U + nN_li0_U
                q = q + 1
                With BemKetten(q)
                    .NameOfTextBox = ""
                    If p = nN_re0_U + 1 Then
                        .BasePnt1 = PointStBo(1, 0)
                        .AltPos = "L"c
                    Else
                        .BasePnt1 = BemKetten(q - 1).BasePnt2
                        .AltPos = "C"c
                    End If
                    .BasePnt2.X = ScrewPntBoO(p - 1).X
                    ' Setting BasePnt2.Y to BasePnt1.Y makes each entry purely horizontal, so the
                    ' text is the X gap only.
                    .BasePnt2.Y = .BasePnt1.Y
                    .BemText = (Math.Sqrt((.BasePnt2.X - .BasePnt1.X) ^ 2 + (.BasePnt2.Y - .BasePnt1.Y) ^ 2) / Picture_Scale_Fact).ToString("0.0")
                    .Angle = 0
                    .Distance = 0.8 * PicScale * BEM_Distance
                End With
            Next

            For p = nN_re90_U + 1 To nN_re90_U + nN_li90_U
                q = q + 1
                With BemKetten(q)
                    .NameOfTextBox = ""
                    If p = nN_re90_U + 1 Then
                        .BasePnt1 = PointStBo(3, 0)
                        .AltPos = "L"c
                    Else
                        .BasePnt1 = BemKetten(q - 1).BasePnt2
                        .AltPos = "C"c
                    End If
                    .BasePnt2.X = ScrewPntBoU(p - 1).X
                    .BasePnt2.Y = .BasePnt1.Y
                    .BemText = (Math.Sqrt((.BasePnt2.X - .BasePnt1.X) ^ 2 + (.BasePnt2.Y - .BasePnt1.Y) ^ 2) / Picture_Scale_Fact).ToString("0.0")
                    .Angle = 0
                    .Distance = 0.8 * PicScale * BEM_Distance
                End With
            Next

            ' Closes the cross-section 3 chain at corner (3,3).
            q = q + 1
            With BemKetten(q)
                .NameOfTextBox = ""
                .BasePnt1 = BemKetten(q - 1).BasePnt2
                .AltPos = "R"c
                .BasePnt2 = PointStBo(3, 3)
                .BemText = (Math.Sqrt((.BasePnt2.X - .BasePnt1.X) ^ 2 + (.BasePnt2.Y - .BasePnt1.Y) ^ 2) / Picture_Scale_Fact).ToString("0.0")
                .Angle = 0
                .Distance = 0.8 * PicScale * BEM_Distance
            End With
        End If

        ' All BemKetten entries must be filled before this call.
        draw_Bemassung(Display, NameOfCurTBox)

        ' The label shows the input angle, even when the drawing fell back to 45° because the
        ' input was not positive.
        WinkelBemassung(Display, PointStBo(1, 1), 0, DnHalbLinks, Picture_Scale_Fact * MaxBreite, M05.Eingabe.DN_GRAD.ToString("0.0") & "°", IIf(NameOfCurTBox = "txt_DN", MyColorHighlight, MyColorBlack))

        'Kräfte
        PntKraft.X = (PointStBo(1, 0).X + PointStBo(1, 1).X) / 2
        PntKraft.Y = (PointStBo(1, 0).Y + PointStBo(1, 1).Y) / 2 - Picture_Scale_Fact * MaxBreite / 2
        draw_SingleForce(Display, PntKraft, Picture_Scale_Fact * MaxBreite, -90, IIf(NameOfCurTBox = "txt_V_d", MyColorHighlight, MyColorBlack))

        PntKraft.X = PointStBo(1, 3).X - Picture_Scale_Fact * 2 / 3 * MaxBreite
        PntKraft.Y = (PointStBo(1, 0).Y + PointStBo(1, 1).Y) / 2
        draw_SingleForce(Display, PntKraft, Picture_Scale_Fact * MaxBreite, 0, IIf(NameOfCurTBox = "txt_N_d", MyColorHighlight, MyColorBlack))

        ' Section symbols mark the upper end of member 0 and the right end of member 1.
        Draw_SchnittSymbol(Display, PointStBo(0, 1), 90 + DnHalbLinks, Picture_Scale_Fact * 0.5 * MaxBreite, -1)
        Draw_SchnittSymbol(Display, PointStBo(1, 3), -90.0#, Picture_Scale_Fact * 0.5 * MaxBreite, 1)

    End Sub

End Module
