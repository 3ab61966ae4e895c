' Draws the M07 connection sketch onto a Graphics surface: on the left a side view with the
' vertical member, the inclined member and the screws, and on the right a cross section of the
' layer stack with the inclined screws. Member thicknesses come from V_Typ and the thickness
' fields, with defaults where they are zero. Screw geometry comes from M07.Sr when SelSr is set,
' and is otherwise derived from the member widths. The code then sizes both views, finds one scale
' that fits the page, draws the members and screws, and fills the shared BemKetten array. Only
' after that does it call draw_Bemassung.
Option Strict Off
Option Explicit On
Imports System.Math

Module Mod_StatikM07_Grafik
    ''' <summary>
    ''' NameOfCurTBox names the input box that has focus. Each optional angle, force or dimension
    ''' marking checks it, so a focused value is drawn even when zero and uses MyColorHighlight.
    ''' </summary>
    Sub PaintGraphikM07(ByVal Display As System.Drawing.Graphics, ByVal M07 As StatikM07, ByVal NameOfCurTBox As String, ByVal SelSr As Boolean, ByVal PrintSrBem As Boolean, ByVal SrIndex As Integer, ByVal GeoFromInput As Boolean)

        ' Holds the edge and spacing distances a1, a1c, a2 and a2c. They are taken from
        ' M07.Sr.aVM, or set to multiples of the screw diameter when no screw data is used.
        Dim e As PrivateVM_Abstaende
        Dim Pkt, PktS(), PktH() As System.Drawing.PointF
        Dim d_S, d_H, t1, h, b, b2 As Single, NSteile As Integer
        Dim s, l_2, l_3, snorm, c, d, l_s_Wrl, teta, Abstand, t_b, a1, a1c, a2, a2c, Offset, OffsetX, temp As Single
        Dim h_oben, h_unten, h_Sr, Y_Sr, PicScaleTmp As Single
        Dim PosT2, BemT2, PosT, BemT As String
        Dim iM, iO As Integer
        Dim B_Aussen As Single
        Dim PointY As Single
        Dim Mitten, MittenSr As System.Drawing.PointF
        Dim VMOffset1, VMOffset2 As Single
        ' Entry counts for the three dimension chains: (0) along the end of the inclined member,
        ' (1) the screw height and spacing chain in the side view, (2) the widths in the cross
        ' section. Entries are stored one chain after another in BemKetten.
        Dim LKetten(2) As Integer
        Dim iK As Integer = -1

        ' d_H is the timber thickness, falling back to 12 when Holz1.t is zero. d_S is only set
        ' for timber-only types; it takes Holz2.t, or copies d_H. With both thicknesses zero in
        ' "HH" the values are d_H = 12 and d_S = 16.
        If M07.Holz1.t = 0 Then
            If InStr(M07.V_Typ, "S") = 0 Then
                If M07.Holz2.t = 0 Then
                    d_H = 12
                    d_S = 16
                Else
                    d_S = M07.Holz2.t
                    d_H = d_S
                End If
            Else
                d_H = 12
            End If
        Else
            d_H = M07.Holz1.t
            If InStr(M07.V_Typ, "S") = 0 Then
                If M07.Holz2.t = 0 Then
                    d_S = d_H
                Else
                    d_S = M07.Holz2.t
                End If
            End If
        End If
        ' The steel plate thickness defaults to a tenth of d_H. For example, d_H = 12 gives t_b =
        ' 1.2.
        If InStr(M07.V_Typ, "S") > 0 Then
            If M07.Stahl.t = 0 Then
                t_b = d_H / 10
            Else
                t_b = M07.Stahl.t
            End If
        End If

        ' teta is the complement of the member angle, so c = 0 gives teta = PI/2. Every Tan(teta)
        ' below is guarded by comparing teta with CSng(PI/2) and replaced by 0 in that case.
        c = M07.ALFA_Bauteile_RAD
        teta = PI / 2 - c
        ' Screw angles outside 15 to below 90 degrees fall back to 45 degrees (PI/4) for drawing.
        If M07.Sr.ALFA_VM_GRAD >= 15 And M07.Sr.ALFA_VM_GRAD < 90 Then
            d = M07.Sr.ALFA_VM_RAD
        Else
            d = PI / 4
        End If
        ' Number of outer layers in the cross section. "HH" with multiplier 1 gives 1, and "HHH"
        ' gives 2, which draws the mirrored right layer and a third width dimension.
        NSteile = (Len(M07.V_Typ) - 1) * M07.ScherflaechenMultiplikator
        LKetten(2) = NSteile + 1
        ' b is the width of each outer layer and h the width of the middle layer. "H?" types use
        ' timber outside, with d_S or the plate thickness in the middle. "S?" types use plates
        ' outside with timber in the middle.
        If Left(M07.V_Typ, 1) = "H" Then
            b = d_H
            If Mid(M07.V_Typ, 2, 1) = "H" Then
                h = d_S
            Else
                h = t_b
            End If
        Else
            b = t_b
            h = d_H
        End If
        ' Total stack width. For "HSH" with d_H = 12 and t_b = 1.2 this is 2 * 12 + 1.2 = 25.2.
        B_Aussen = NSteile * b + h


        '**** Unabhängig davon ob SB_Sr sichtbar ist, müssen hier hard settings in Verwendung temporär erfolgen
        l_s_Wrl = M07.Sr.Setztiefe

        ' With screw data: diameter, length and spacings come from M07.Sr. The inner spacing uses
        ' the shaft value, or the tip value when the shaft value is zero. The side-view chain
        ' exists only for an inclined member, and the screw chain has 3 entries for parallel
        ' screws and 4 for two rows.
        If SelSr Then
            VMOffset2 = M07.Sr.MainParas.d_1
            l_2 = M07.Sr.MainParas.l_s
            e = M07.Sr.aVM
            VMOffset1 = IIf((M07.Sr.VMSchaft.s > 0), M07.Sr.VMSchaft.s, M07.Sr.VMSpitze.s)
            a2c = M07.Sr.VMKopf.s
            a2 = M07.Sr.VMSpitze.s

            If M07.ScherflaechenMultiplikator = 1 And Len(M07.V_Typ) = 3 Then
                l_3 = M07.Sr.VMSchaft.s / 2 + M07.Sr.VMSpitze.s
            ElseIf M07.SrParallel Then
                l_3 = 0
            Else
                l_3 = a2c + VMOffset1 / 2
            End If

            If c > 0 Then LKetten(0) = 2 Else LKetten(0) = 0
            If M07.SrParallel Then LKetten(1) = 3 Else LKetten(1) = 4


        Else
            ' Without screw data, a placeholder screw is built so that at angle d it crosses the
            ' layers, less the Setztiefe at each end. With b = 12 and d = 45 degrees, a2c = 12 /
            ' 0.7071 ≈ 16.97.
            VMOffset2 = 0.6 'Schaftdurchmesser der Schraube
            iK = -1 'Symbolisiert die Verklammerungsanimation zu beginn anzuzeigen
            a2c = b / Sin(d)
            If M07.ScherflaechenMultiplikator = 1 And M07.SrParallel = False And Len(M07.V_Typ) = 3 Then
                l_2 = B_Aussen / Sin(d) - 2 * l_s_Wrl ''''' Für FES
                ' The middle part is what remains after a2c at both ends, so a2 comes out equal to
                ' a2c.
                VMOffset1 = l_2 - 2 * a2c
                a2 = l_2 - a2c - VMOffset1
            Else
                If M07.ScherflaechenMultiplikator = 1 Then
                    l_2 = (b + h) / Sin(d) - 2 * l_s_Wrl
                Else
                    l_2 = (b + h / 2) / Sin(d) - l_s_Wrl
                End If

                VMOffset1 = l_2 - a2c
                a2 = VMOffset1
            End If

            ' Placeholder spacings of 5, 5, 5 and 4 times the 0.6 diameter, that is 3, 3, 3 and
            ' 2.4.
            e.a1 = 5 * VMOffset2
            e.a1c = 5 * VMOffset2
            e.a2 = 5 * VMOffset2
            e.a2c = 4 * VMOffset2

            ' l_3 and Abstand are vertical offsets used below to place the screw ends against the
            ' member edges. Both are zero for parallel screws.
            If M07.ScherflaechenMultiplikator = 1 And Len(M07.V_Typ) = 3 Then
                l_3 = (a2 + VMOffset1) / 2
                Abstand = a2 / 2
            ElseIf M07.SrParallel Then
                l_3 = 0
                Abstand = 0
            Else
                l_3 = (a2c + VMOffset1) / 2
                Abstand = a2c / 2
            End If

            ' The placeholder mode creates no side-view chains, so BemKetten then holds only the
            ' cross-section widths.
            LKetten(0) = 0
            LKetten(1) = 0


        End If

        ' Upper bound is the sum of all chain counts, giving one slot more than that sum. Earlier
        ' contents of BemKetten are discarded.
        ReDim BemKetten(LKetten(0) + LKetten(1) + LKetten(2))

        ' Picks which input boxes and values label the two cross-section widths, and PointY, the
        ' height of the screw midpoint above the view origin. For a V_Typ not listed, the labels
        ' stay empty and PointY stays 0.
        Select Case M07.V_Typ
            Case "HH"
                PosT2 = "txt_t1"
                BemT2 = M07.Holz1.t.ToString("0.0")
                PosT = "txt_t2"
                BemT = M07.Holz2.t.ToString("0.0")
                PointY = a2c * Cos(d)
            Case "HHH"
                PosT2 = "txt_t2"
                BemT2 = M07.Holz1.t.ToString("0.0")
                PosT = "txt_t1"
                BemT = M07.Holz2.t.ToString("0.0")
                PointY = (0.5 * VMOffset1 + a2c) * Cos(d)
            Case "SH"
                PosT2 = "txt_tSt"
                BemT2 = M07.Stahl.t.ToString("0.0")
                PosT = "txt_t2"
                BemT = M07.Holz1.t.ToString("0.0")
                PointY = a2c * Cos(d)
            Case "SHS"
                PosT2 = "txt_tSt"
                BemT2 = M07.Stahl.t.ToString("0.0")
                PosT = "txt_t2"
                BemT = M07.Holz1.t.ToString("0.0")
                PointY = (0.5 * VMOffset1 + a2c) * Cos(d)
            Case "HSH"
                PosT2 = "txt_t2"
                BemT2 = M07.Holz1.t.ToString("0.0")
                PosT = "txt_tSt"
                BemT = M07.Stahl.t.ToString("0.0")
                PointY = (0.5 * VMOffset1 + a2c) * Cos(d)

        End Select

        ' a1c is the width of the inclined member: at least twice e.a2c, or the projected inner
        ' screw spacing, doubled for two-part types.
        a1c = AllgemeineRoutinen.AllgemeineRoutinenClass.Max(2 * e.a2c, IIf(Len(M07.V_Typ) = 3, 1, 2) * VMOffset1 * Cos(d) * Cos(teta))

        ' From here a1 and a2 are overwritten with fractions of a1c that split the end of the
        ' inclined member. For c = 0 they are 2 * a2 + a1 = 1. With defaults 3 and 2.4 the
        ' denominator is 7.8, so a1 ≈ 0.385 and a2 ≈ 0.308. Otherwise a2 = 0.5.
        If c = 0 Then
            a1 = e.a2 / (2 * e.a2c + e.a2)
            a2 = e.a2c / (2 * e.a2c + e.a2)
        Else
            a1 = 0
            a2 = e.a2c / (2 * e.a2c)
        End If

        ' b2 is the width of the vertical member: two edge distances, plus the row spacing e.a2
        ' when there are two screw rows.
        If M07.SrParallel Then
            b2 = 2 * e.a2c
        Else
            b2 = 2 * e.a2c + e.a2
        End If

        If a1c < b2 Then a1c = b2

        ' t1 starts as the drawn length of the inclined member on each side of the crossing point.
        ' It is converted to a horizontal extent further down.
        t1 = 2.5 * b2

        ' Height above the origin: the largest of the screw half-length with edge distance, the
        ' screw midpoint, and the upper corner of the inclined member.
        h_oben = AllgemeineRoutinen.AllgemeineRoutinenClass.Max(2 * e.a1c + 0.5 * l_2 * Cos(d), PointY, t1 * Sin(teta) + 0.5 * a1c * Cos(teta))

        If M07.SrParallel Then
            h_unten = Max(Max(e.a1c, Abstand * Cos(d)) + l_3 * Cos(d), t1 * Sin(teta) + 0.5 * a1c * Cos(teta))
        Else
            ' Height below the origin. For two rows the lower screw is shifted by half the row
            ' spacing along the slope tan(teta).
            h_unten = Max(0.5 * e.a2 * IIf(teta = CSng(PI / 2), 0, Tan(teta)) + Max(e.a1c, Abstand * Cos(d)) + l_3 * Cos(d), t1 * Sin(teta) + 0.5 * a1c * Cos(teta))
        End If
        ' Adds the lower half of the projected screw length. The result is never less than the
        ' middle layer width h.
        h_unten = Max(h_unten, e.a1c) + 0.5 * l_2 * Cos(d)
        If h_unten < h Then h_unten = h

        ' Converts t1 to the horizontal half extent of the inclined member, including its width
        ' a1c.
        t1 = t1 * Cos(teta) + 0.5 * a1c * Sin(teta)

        ' Length of the inclined member as drawn, so that it spans at least the full height and
        ' the horizontal extent.
        Offset = Max(2 * t1, h_oben + h_unten)

        ' Usable page width and height after 124 * PicScale of margins.
        s = PageProperties.BruttoWidth - PicScale * 124
        snorm = PageProperties.BruttoHeight - PicScale * 124

        ' Separate fits for width (side view plus stack) and height. The smaller one is used for
        ' both axes so the shapes keep their proportions. For example, width fit 20 and height fit
        ' 16 give 16.
        Dim _d As Single = s / (2 * t1 + B_Aussen)
        Dim _d1 As Single = snorm / (h_unten + h_oben)
        PicScaleTmp = Min(_d, _d1)
        _d = PicScaleTmp
        _d1 = PicScaleTmp

        ' Splits the page width between the views in proportion to the side-view width 2 * t1.
        OffsetX = PicScale * 54 + 2 * t1 / (2 * t1 + B_Aussen) * s

        ' The side-view origin is the crossing point. Y counts up from the bottom margin, so
        ' h_unten fits below it.
        Pkt.X = OffsetX - (PicScale * PIC_DistanceMiddleLeft + t1 * _d)
        Pkt.Y = PageProperties.BruttoHeight - (PicScale * PIC_DistanceBottom + h_unten * _d1)

        ReDim PktS(3)

        ' Corners of the inclined member: a rectangle Offset long and a1c wide, rotated by teta. Y
        ' is negated because screen Y grows downward. Points 0 and 1 form the upper end and points
        ' 2 and 3 the lower end.
        PktS(0).X = 0.5 * (Offset * Cos(teta) - a1c * Sin(teta)) * _d
        PktS(0).Y = -0.5 * (Offset * Sin(teta) + a1c * Cos(teta)) * _d1

        PktS(1).X = 0.5 * (Offset * Cos(teta) + a1c * Sin(teta)) * _d
        PktS(1).Y = -0.5 * (Offset * Sin(teta) - a1c * Cos(teta)) * _d1

        PktS(2).X = -0.5 * (Offset * Cos(teta) - a1c * Sin(teta)) * _d
        PktS(2).Y = 0.5 * (Offset * Sin(teta) + a1c * Cos(teta)) * _d1

        PktS(3).X = -0.5 * (Offset * Cos(teta) + a1c * Sin(teta)) * _d
        PktS(3).Y = 0.5 * (Offset * Sin(teta) - a1c * Cos(teta)) * _d1

        Call draw_Balkenabschnitt(Display, Pkt, 0, PktS, "S2S2", MyColorTimberSH, MyColorBlack)

        ' The chain along the upper end of the inclined member uses the fractions a2 and a1 of the
        ' edge from PktS(0) to PktS(1). The text is fraction times a1c, for example 0.5 * a1c when
        ' the member is inclined.
        If LKetten(0) > 0 Then
            iM = 0
            BemKetten(iM).NameOfTextBox = ""
            BemKetten(iM).BasePnt1.X = Pkt.X + PktS(0).X
            BemKetten(iM).BasePnt1.Y = Pkt.Y + PktS(0).Y
            BemKetten(iM).BasePnt2.X = BemKetten(iM).BasePnt1.X + a2 * (PktS(1).X - PktS(0).X)
            BemKetten(iM).BasePnt2.Y = BemKetten(iM).BasePnt1.Y + a2 * (PktS(1).Y - PktS(0).Y)
            BemKetten(iM).BemText = (a2 * a1c).ToString("0.0")
            ' Turns the text to lie along the member end.
            BemKetten(iM).Angle = teta / PI * 180 - 90
            BemKetten(iM).Distance = -PicScale * BEM_Distance
            BemKetten(iM).AltPos = "L"

            If LKetten(0) = 3 Then
                iO = 1
                BemKetten(iO).NameOfTextBox = ""
                BemKetten(iO).BasePnt1 = BemKetten(0).BasePnt2
                BemKetten(iO).BasePnt2.X = BemKetten(iO).BasePnt1.X + a1 * (PktS(1).X - PktS(0).X)
                BemKetten(iO).BasePnt2.Y = BemKetten(iO).BasePnt1.Y + a1 * (PktS(1).Y - PktS(0).Y)
                BemKetten(iO).BemText = (a1 * a1c).ToString("0.0")
                BemKetten(iO).Angle = teta / PI * 180 - 90
                BemKetten(iO).Distance = -PicScale * BEM_Distance
                BemKetten(iO).AltPos = "C"
            End If

            ' The last entry starts where the previous entry ended and runs to corner PktS(1).
            iO = LKetten(0) - 1
            BemKetten(iO).NameOfTextBox = ""
            BemKetten(iO).BasePnt1 = BemKetten(LKetten(0) - 2).BasePnt2
            BemKetten(iO).BasePnt2.X = Pkt.X + PktS(1).X
            BemKetten(iO).BasePnt2.Y = Pkt.Y + PktS(1).Y
            BemKetten(iO).BemText = (a2 * a1c).ToString("0.0")
            BemKetten(iO).Angle = teta / PI * 180 - 90
            BemKetten(iO).Distance = -PicScale * BEM_Distance
            BemKetten(iO).AltPos = "R"
        End If

        ' Vertical member: b2 wide and centred on the origin, from h_oben above the origin down to
        ' the lower screw end computed next.
        ReDim PktH(3)

        PktH(0).X = 0.5 * b2 * _d
        PktH(0).Y = -h_oben * _d1

        PktH(1).X = PktH(0).X
        If M07.SrParallel Then
            PktH(1).Y = (Max(e.a1c, Abstand * Cos(d)) - l_3 * Cos(d)) * _d1
            ' h_Sr is the real-length distance from the bottom of the vertical member up to Y_Sr,
            ' which is the screw midpoint plus the Setztiefe projected vertically.
            h_Sr = PointY + (Max(e.a1c, Abstand * Cos(d)) - l_3 * Cos(d)) + l_s_Wrl * Cos(d)
        Else
            PktH(1).Y = (0.5 * e.a2 * IIf(teta = CSng(PI / 2), 0, Tan(teta)) + Max(e.a1c, Abstand * Cos(d)) + l_3 * Cos(d)) * _d1

            h_Sr = PointY + (0.5 * e.a2 * IIf(teta = CSng(PI / 2), 0, Tan(teta)) + Max(e.a1c, Abstand * Cos(d)) + l_3 * Cos(d)) + l_s_Wrl * Cos(d)
        End If


        PktH(2).X = PktH(0).X - b2 * _d
        PktH(2).Y = PktH(1).Y
        PktH(3).X = PktH(2).X
        PktH(3).Y = PktH(0).Y

        Call draw_Balkenabschnitt(Display, Pkt, 0, PktH, "222S", MyColorTimberSH, MyColorBlack)

        Dim Pen As New Pen(System.Drawing.Color.Black)

        With Pen
            .DashStyle = Drawing2D.DashStyle.Dash
            .Width = 1
        End With

        ' Dashed joint line through the vertical member, sloped by teta. It is skipped when teta
        ' is a right angle, where Tan would blow up.
        If teta <> CSng(PI / 2) Then
            temp = 0.5 * b2 * Tan(teta) * _d1
            Display.DrawLine(Pen, Pkt.X + PktH(2).X, Pkt.Y + temp, Pkt.X + PktH(0).X, Pkt.Y - temp)
        End If
        Pen.Dispose()

        ' Parallel screws are drawn as one screw on the axis. Otherwise two screws are offset by
        ' half the row spacing, the second one mirrored downward for two-part types and drawn
        ' upward again for three-part types.
        If M07.SrParallel Then
            Mitten.X = Pkt.X
            Mitten.Y = Pkt.Y - PointY * PicScaleTmp

            Call draw_SchraubenAnsicht(Display, Mitten, 90, l_2 * Cos(d) * PicScaleTmp, VMOffset2 * PicScaleTmp, 1, iK, 1)

            Y_Sr = Mitten.Y - l_s_Wrl * Cos(d) * _d1
            a1 = 0
        Else
            Mitten.X = Pkt.X + 0.5 * e.a2 * _d
            Mitten.Y = Pkt.Y - (PointY + 0.5 * e.a2c * IIf(teta = CSng(PI / 2), 0, Tan(teta))) * _d1

            Call draw_SchraubenAnsicht(Display, Mitten, 90, l_2 * Cos(d) * PicScaleTmp, VMOffset2 * PicScaleTmp, 1, iK, 1)

            Y_Sr = Mitten.Y - l_s_Wrl * Cos(d) * _d1
            ' a1 now holds the half row spacing. It shortens the edge-distance dimensions so they
            ' end on each screw axis.
            a1 = 0.5 * e.a2

            If Len(M07.V_Typ) = 2 Then
                Mitten.X = Pkt.X - 0.5 * e.a2 * _d
                Mitten.Y = Pkt.Y + (PointY + 0.5 * e.a2c * IIf(teta = CSng(PI / 2), 0, Tan(teta))) * _d1

                Call draw_SchraubenAnsicht(Display, Mitten, -90, l_2 * Cos(d) * PicScaleTmp, VMOffset2 * PicScaleTmp, 1, iK, 1)
            Else
                Mitten.X = Pkt.X - 0.5 * e.a2 * _d
                Mitten.Y = Pkt.Y - (PointY - 0.5 * e.a2c * IIf(teta = CSng(PI / 2), 0, Tan(teta))) * _d1

                Call draw_SchraubenAnsicht(Display, Mitten, 90, l_2 * Cos(d) * PicScaleTmp, VMOffset2 * PicScaleTmp, 1, iK, 1)
            End If
        End If

        ' The screw chain starts at index LKetten(0). It holds the vertical h_Sr dimension at the
        ' left corner of the inclined member, then edge distances from both sides of the vertical
        ' member, then the row spacing when 4 entries were reserved.
        If LKetten(1) > 0 Then
            iM = 0
            BemKetten(LKetten(iM)).NameOfTextBox = ""
            BemKetten(LKetten(iM)).BasePnt1.X = Pkt.X + PktS(3).X
            BemKetten(LKetten(iM)).BasePnt1.Y = Pkt.Y + PktH(2).Y
            BemKetten(LKetten(iM)).BasePnt2.X = BemKetten(LKetten(iM)).BasePnt1.X
            BemKetten(LKetten(iM)).BasePnt2.Y = Y_Sr
            BemKetten(LKetten(iM)).BemText = (h_Sr).ToString("0.0")
            BemKetten(LKetten(iM)).Angle = 90
            BemKetten(LKetten(iM)).Distance = -PicScale * BEM_Distance
            BemKetten(LKetten(iM)).AltPos = "R"

            iO = LKetten(iM) + 1
            BemKetten(iO).NameOfTextBox = ""
            BemKetten(iO).BasePnt1.X = Pkt.X + PktH(2).X
            ' Uses the lower of the two bottom edges, which has the larger screen Y, so the
            ' dimension sits below both members.
            BemKetten(iO).BasePnt1.Y = Pkt.Y + Max(PktH(2).Y, PktS(2).Y)
            BemKetten(iO).BasePnt2.X = BemKetten(iO).BasePnt1.X + (PktH(1).X - PktH(2).X) / 2 - a1 * _d
            BemKetten(iO).BasePnt2.Y = BemKetten(iO).BasePnt1.Y
            BemKetten(iO).BemText = (e.a2c).ToString("0.0")
            BemKetten(iO).Angle = 0
            BemKetten(iO).Distance = PicScale * BEM_Distance
            BemKetten(iO).AltPos = "L"

            iO = LKetten(iM) + 2
            BemKetten(iO).NameOfTextBox = ""
            BemKetten(iO).BasePnt2.X = Pkt.X + PktH(1).X
            BemKetten(iO).BasePnt2.Y = BemKetten(LKetten(iM) + 1).BasePnt1.Y
            BemKetten(iO).BasePnt1.X = BemKetten(iO).BasePnt2.X - (PktH(1).X - PktH(2).X) / 2 + a1 * _d
            BemKetten(iO).BasePnt1.Y = BemKetten(iO).BasePnt2.Y
            BemKetten(iO).BemText = (e.a2c).ToString("0.0")
            BemKetten(iO).Angle = 0
            BemKetten(iO).Distance = PicScale * BEM_Distance
            BemKetten(iO).AltPos = "R"

            If LKetten(1) = 4 Then
                iO = LKetten(0) + 3
                BemKetten(iO).NameOfTextBox = ""
                BemKetten(iO).BasePnt1 = BemKetten(LKetten(0) + 1).BasePnt2
                BemKetten(iO).BasePnt2 = BemKetten(LKetten(0) + 2).BasePnt1
                BemKetten(iO).BemText = (e.a2).ToString("0.0")
                BemKetten(iO).Angle = 0
                BemKetten(iO).Distance = PicScale * BEM_Distance
                BemKetten(iO).AltPos = "C"
            End If
        End If

        ' The member angle is marked when it is non-zero or its input box has focus.
        If M07.ALFA_Bauteile_RAD <> 0 Or (NameOfCurTBox = "txt_ALFA1") Then
            'Winkelbemassung
            WinkelBemassung(Display, Pkt, 90 - M07.ALFA_Bauteile_RAD / PI * 180, M07.ALFA_Bauteile_RAD / PI * 180, Min(h_oben, Offset / 2) * PicScaleTmp, (M07.ALFA_Bauteile_RAD / PI * 180).ToString("0") & "°", IIf(NameOfCurTBox = "txt_ALFA1", MyColorHighlight, MyColorBlack))
        End If

        ' The force arrow sits at the top centre of the vertical member.
        Mitten.X = Pkt.X + (PktH(0).X + PktH(3).X) / 2
        Mitten.Y = Pkt.Y + PktH(0).Y

        If M07.N_d <> 0 Or (NameOfCurTBox = "txt_N_d") Then
            Call draw_SingleForce(Display, Mitten, PicScale * 38, 90, IIf(NameOfCurTBox = "txt_N_d", MyColorHighlight, MyColorBlack))
        End If

        ' Moves the origin right by a margin plus b + h / 2 so the left outer layer fits. Only X
        ' values are recomputed; Y values are kept from the side view so both views share the same
        ' heights.
        Pkt.X = OffsetX + (PicScale * PIC_DistanceMiddleRight + (b + 0.5 * h) * _d)
        PktH(0).X = -0.5 * h * _d
        PktH(1).X = PktH(0).X
        PktH(1).Y = PktH(2).Y
        PktH(2).X = PktH(0).X - b * _d
        PktH(2).Y = PktH(1).Y
        PktH(3).X = PktH(2).X
        PktH(3).Y = PktH(0).Y

        Call draw_Balkenabschnitt(Display, Pkt, 0, PktH, "222S", MyColorTimberHH, MyColorBlack)

        ' The middle layer is h wide and centred on the new origin. It keeps the inclined member's
        ' top and the vertical member's bottom.
        PktS(0).X = 0.5 * h * _d
        PktS(1).X = PktS(0).X
        PktS(1).Y = PktS(2).Y
        PktS(2).X = -0.5 * h * _d
        PktS(2).Y = PktS(1).Y
        PktS(3).X = PktS(2).X
        PktS(3).Y = PktS(0).Y

        Call draw_Balkenabschnitt(Display, Pkt, 0, PktS, "2222", MyColorTimberSH, MyColorBlack)

        ' Cross-section widths follow both side-view chains. These entries carry input box names,
        ' while the side-view entries have empty names.
        iM = LKetten(0) + LKetten(1)
        BemKetten(iM).NameOfTextBox = PosT2
        BemKetten(iM).BasePnt1.X = Pkt.X + PktH(2).X
        BemKetten(iM).BasePnt1.Y = Pkt.Y + Max(PktH(2).Y, PktS(2).Y)
        BemKetten(iM).BasePnt2.X = Pkt.X + PktH(1).X
        BemKetten(iM).BasePnt2.Y = BemKetten(iM).BasePnt1.Y
        BemKetten(iM).BemText = BemT2
        BemKetten(iM).Angle = 0
        BemKetten(iM).Distance = PicScale * BEM_Distance
        BemKetten(iM).AltPos = "L"

        iM = LKetten(0) + LKetten(1) + 1
        BemKetten(iM).NameOfTextBox = PosT
        BemKetten(iM).BasePnt1 = BemKetten(LKetten(0) + LKetten(1)).BasePnt2
        BemKetten(iM).BasePnt2.X = Pkt.X + PktS(1).X
        BemKetten(iM).BasePnt2.Y = BemKetten(iM).BasePnt1.Y
        BemKetten(iM).BemText = BemT
        BemKetten(iM).Angle = 0
        BemKetten(iM).Distance = PicScale * BEM_Distance
        BemKetten(iM).AltPos = "C"

        Mitten.X = Pkt.X + (PktH(0).X + PktH(3).X) / 2
        Mitten.Y = Pkt.Y + PktH(0).Y

        If M07.N_d <> 0 Or (NameOfCurTBox = "txt_N_d") Then
            Call draw_SingleForce(Display, Mitten, PicScale * 38, 90, IIf(NameOfCurTBox = "txt_N_d", MyColorHighlight, MyColorBlack))
        End If

        ' For two outer layers, a mirrored layer of width b is drawn right of the middle, with a
        ' third width dimension and a force arrow.
        If NSteile = 2 Then
            PktH(0).X = 0.5 * h * _d
            PktH(1).X = PktH(0).X
            PktH(2).X = PktH(0).X + b * _d
            PktH(3).X = PktH(2).X

            Call draw_Balkenabschnitt(Display, Pkt, 0, PktH, "222S", MyColorTimberHH, MyColorBlack)

            iM = LKetten(0) + LKetten(1) + 2
            BemKetten(iM).NameOfTextBox = PosT2
            BemKetten(iM).BasePnt1 = BemKetten(LKetten(0) + LKetten(1) + 1).BasePnt2
            BemKetten(iM).BasePnt2.X = Pkt.X + PktH(2).X
            BemKetten(iM).BasePnt2.Y = BemKetten(iM).BasePnt1.Y
            BemKetten(iM).BemText = BemT2
            BemKetten(iM).Angle = 0
            BemKetten(iM).Distance = PicScale * BEM_Distance
            BemKetten(iM).AltPos = "R"

            Mitten.X = Pkt.X + (PktH(0).X + PktH(3).X) / 2
            Mitten.Y = Pkt.Y + PktH(0).Y

            If M07.N_d <> 0 Or (NameOfCurTBox = "txt_N_d") Then
                Call draw_SingleForce(Display, Mitten, PicScale * 38, 90, IIf(NameOfCurTBox = "txt_N_d", MyColorHighlight, MyColorBlack))
            End If
        End If


        '*****Draw Schraube Außeneinbindung Ansicht
        If M07.SrParallel Then
            ' The screw starts at the outer face of the left layer, moved inward by the Setztiefe
            ' times sin(d), and is rotated 90 - d degrees. The mirrored screw uses 180 minus that
            ' angle, so d = 45 degrees gives 45 and 135.
            Mitten.X = Pkt.X - (0.5 * h + b - l_s_Wrl * Sin(d)) * _d
            Mitten.Y = Pkt.Y - PointY * PicScaleTmp
            ' Remembers the first screw start as the vertex for the screw angle dimension.
            MittenSr = Mitten
            Call draw_SchraubenAnsicht(Display, Mitten, 90 - d / PI * 180, l_2 * PicScaleTmp, VMOffset2 * PicScaleTmp, 1, iK, 1)

            If NSteile = 2 Then
                Mitten.X = Pkt.X + (0.5 * h + b - l_s_Wrl * Sin(d)) * _d
                Call draw_SchraubenAnsicht(Display, Mitten, 180 - (90 - d / PI * 180), l_2 * PicScaleTmp, VMOffset2 * PicScaleTmp, 1, iK, 1)
            End If
        Else
            Mitten.X = Pkt.X - (0.5 * h + b - l_s_Wrl * Sin(d)) * _d
            Mitten.Y = Pkt.Y - (PointY + 0.5 * e.a2c * IIf(teta = CSng(PI / 2), 0, Tan(teta))) * _d1
            MittenSr = Mitten
            Call draw_SchraubenAnsicht(Display, Mitten, 90 - d / PI * 180, l_2 * PicScaleTmp, VMOffset2 * PicScaleTmp, 1, iK, 1)

            If NSteile = 2 Then
                Mitten.X = Pkt.X + (0.5 * h + b - l_s_Wrl * Sin(d)) * _d
                Call draw_SchraubenAnsicht(Display, Mitten, 180 - (90 - d / PI * 180), l_2 * PicScaleTmp, VMOffset2 * PicScaleTmp, 1, iK, 1)
            End If

            ' Two-part types also get the lower screw, mirrored below with negated angles.
            If Len(M07.V_Typ) = 2 Then
                Mitten.X = Pkt.X - (0.5 * h + b - l_s_Wrl * Sin(d)) * _d
                Mitten.Y = Pkt.Y + (PointY + 0.5 * e.a2c * IIf(teta = CSng(PI / 2), 0, Tan(teta))) * _d1
                Call draw_SchraubenAnsicht(Display, Mitten, -(90 - d / PI * 180), l_2 * PicScaleTmp, VMOffset2 * PicScaleTmp, 1, iK, 1)

                If NSteile = 2 Then
                    Mitten.X = Pkt.X + (0.5 * h + b - l_s_Wrl * Sin(d)) * _d
                    Call draw_SchraubenAnsicht(Display, Mitten, 180 + (90 - d / PI * 180), l_2 * PicScaleTmp, VMOffset2 * PicScaleTmp, 1, iK, 1)
                End If
            End If
        End If



        ' The screw angle is marked around the first screw start, with half the screw length as
        ' radius.
        If M07.Sr.ALFA_VM_GRAD <> 0 Or (NameOfCurTBox = "txt_BetaSr") Then
            WinkelBemassung(Display, MittenSr, -90, M07.Sr.ALFA_VM_GRAD, l_2 / 2 * PicScaleTmp, M07.Sr.ALFA_VM_GRAD.ToString("0") & "°", IIf(NameOfCurTBox = "txt_BetaSr", MyColorHighlight, MyColorBlack))
        End If


        ' Every BemKetten entry is filled before this call. NameOfCurTBox is passed on.
        Call draw_Bemassung(Display, NameOfCurTBox)

    End Sub
End Module
