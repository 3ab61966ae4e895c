' Draws a beam with a rectangular or elliptical hole and its reinforcing screws onto a Graphics
' object: a side elevation, then a cross-section to its right. It also fills the shared BemKetten
' dimension array, which draw_Bemassung renders at the end, so every chain must be set before that
' call. Geometry comes from M09.Eingabe, or from proportions derived from h = 24 when GeoFromInput
' is False. Screw data comes from SrListe when SelSr is True; otherwise defaults are written into
' M09.SchraubenVerstaerkung before they are read. One common scale is used for both views, and the
' myPoints array is reused for each successive shape.
Imports AllgemeineRoutinen

Module Mod_StatikM09_Grafik
    ''' <param name="Display">zu schreibendes Graphicsobjekt</param>
    ''' <param name="M09">Statikarray des Nachweises</param>
    ''' <param name="NameOfCurTBox">Dieser Name wird für die rote Kraft im Querschnittsprofil benötigt</param>
    ''' <param name="SelSr">Falls Lasche gewählt, muss Schraube gewählt sein (in PrintSrBem-> True)</param>
    ''' <param name="PrintSrBem">siehe SelSr</param>
    ''' <param name="SrIndex">Index der Schraube in der SchraubenListe</param>
    ''' <param name="GeoFromInput">Wenn True, dann wird die Geometrie nach Eingabeparametern gezeichnet bzw. falls False mit dummy-Maßen</param>
    Public Sub PaintGraphikM09(ByVal Display As Drawing.Graphics, ByVal M09 As Mod_StatikM09_Berechnung.Statik_M09, ByVal NameOfCurTBox As String, ByVal SelSr As Boolean, ByVal PrintSrBem As Boolean, ByVal SrIndex As Integer, ByVal GeoFromInput As Boolean)
        ' Two-unit black pen, used only for the outline of the hole.
        Dim myPen As New Drawing.Pen(Drawing.Color.Black, 2)
        '... Geometrieparameter, ...
        Dim b As Single
        Dim h As Single
        Dim h_ro As Single
        Dim h_ru As Single
        Dim h_d As Single
        Dim a As Single
        Dim L_V As Single
        Dim L_A As Single
        Dim L_ges As Single
        '... einzelne Schrauben
        Dim d_1 As Single
        Dim l_s As Single
        Dim a_1c As Single
        Dim a_2 As Single
        Dim AnzSr As Integer
        Dim Svmax As Single
        Dim Svmin As Single

        '... VMargin (für Bemaßungslinien), ...
        Dim VMargin As Single = Mod_AusgabeTabulator.PageProperties.BruttoWidth - 132 * Mod_GrafikGrundeinstellungen.PicScale
        ' Usable drawing width (VMargin) and height (HMargin), found by subtracting fixed strips,
        ' scaled by PicScale, from the page size; the scaled beam must fit inside both.
        Dim HMargin As Single = Mod_AusgabeTabulator.PageProperties.BruttoHeight - 129 * Mod_GrafikGrundeinstellungen.PicScale
        Dim scale As Single
        Dim scale_w As Single
        Dim scale_h As Single
        Dim Origo As Drawing.PointF
        Dim myReferencePoint As Drawing.PointF
        Dim myPoints() As Drawing.PointF
        Dim xMax As Single
        Dim Bohrloch As Drawing.Drawing2D.GraphicsPath 'Bohrloch (Hauptkreis)
        Dim BohrRect As Drawing.Rectangle
        Dim connectionPoint As Drawing.PointF 'Wichtiger Verbindungspunkt einzelner Formen
        Dim connectionPoint2 As Drawing.PointF
        Dim n As Integer

        '... Geometrieparameter einlesen ...
        If GeoFromInput = True Then 'Eingabeparameter
            b = M09.Eingabe.b
            h = M09.Eingabe.h
            h_ro = M09.Eingabe.h_ro
            h_ru = M09.Eingabe.h_ru
            h_d = M09.Eingabe.h_d
            a = M09.Eingabe.a
            L_V = M09.Eingabe.L_V
            L_A = M09.Eingabe.L_A
        Else 'Dummy-Maße
            ' Dummy geometry keeps the drawing readable without input: h = 24 gives b = 12, h_ro =
            ' h_ru = 6, h_d = a = 12, L_V = 24 and L_A = 12.
            h = 24 '[cm]
            b = h / 2
            h_ro = h / 4
            h_ru = h / 4
            h_d = h / 2
            a = h_d
            L_V = h
            L_A = h / 2
        End If
        ' Total elevation length: L_V before the hole, the hole width a, and h/2 after it; with
        ' the dummy values this is 24 + 12 + 12 = 48.
        L_ges = L_V + a + h / 2
        If SelSr = True Then
            d_1 = SrListe(SrIndex).d_1
            l_s = SrListe(SrIndex).l_s
            AnzSr = SrListe(SrIndex).Anzahl
            ' Offset of the screw tip from the beam edge, taken as the anchorage length minus half
            ' the screw length and clamped at 0; without a selected screw both offsets stay 0.
            Svmax = Math.Max(0, M09.SchraubenVerstaerkung.max_l_ad - l_s / 2)
            Svmin = Math.Max(0, M09.SchraubenVerstaerkung.min_l_ad - l_s / 2)
        Else
            d_1 = 0.6!
            ' Default screw length is twice the larger edge depth, capped at h; dummy values give
            ' min(2·6, 24) = 12.
            l_s = AllgemeineRoutinenClass.Min(2 * AllgemeineRoutinenClass.Max(h_ro, h_ru), h)
            AnzSr = 1
            ' Default spacing factors, in multiples of d_1 = 0.6: a_1c = 3.0, a_2 = 2.4, a_2c =
            ' 1.5. They are written into M09 because later lines read them from there.
            M09.SchraubenVerstaerkung.a_1c = 5 * d_1
            M09.SchraubenVerstaerkung.a_2 = 4 * d_1
            M09.SchraubenVerstaerkung.a_2c = 2.5 * d_1
        End If

        If SelSr = True Then
            ' Indices 0–7 hold the beam chains, 8–9 the elevation edge distances, 10 the first
            ' cross-section edge distance, 10+1 … 10+AnzSr−1 the screw spacings, and 10+AnzSr the
            ' closing edge distance.
            ReDim BemKetten(10 + AnzSr)
        Else
            ' Without a selected screw only chains 0–7 are filled; every higher index is written
            ' only inside SelSr branches.
            ReDim BemKetten(7)
        End If

        'Query for the dominant direction
        scale_w = VMargin / (L_ges + b)
        scale_h = HMargin / h
        ' The smaller scale wins, so the drawing fits in both directions; e.g. if
        ' VMargin/(L_ges+b) = 6.7 and HMargin/h = 12.5, both axes use 6.7.
        scale = AllgemeineRoutinenClass.Min(scale_w, scale_h)

        scale_w = scale
        scale_h = scale

        ' Right end of the elevation: a fixed PicScale offset plus the share of VMargin that L_ges
        ' takes of L_ges + b, leaving the rest for the cross-section.
        xMax = CSng(Mod_GrafikGrundeinstellungen.PicScale * 62 + L_ges / (L_ges + b) * VMargin)
        ReDim myPoints(3)
        ' Points run bottom-right, bottom-left, top-left, top-right; Y grows downward, so
        ' subtracting h moves up.
        myPoints(0).X = CSng(xMax - Mod_GrafikGrundeinstellungen.PicScale * 1.5 * 16)
        myPoints(0).Y = CSng(Mod_AusgabeTabulator.PageProperties.BruttoHeight - 1.5 * Mod_GrafikGrundeinstellungen.PicScale * 48)
        myPoints(1).X = myPoints(0).X - L_ges * scale_w
        myPoints(1).Y = myPoints(0).Y

        myPoints(2).X = myPoints(1).X
        myPoints(2).Y = myPoints(1).Y - h * scale_h

        myPoints(3).X = myPoints(0).X
        myPoints(3).Y = myPoints(2).Y

        Bohrloch = New Drawing.Drawing2D.GraphicsPath
        ' The hole starts L_V from the left end and h_ro below the top edge, with size a × h_d;
        ' CInt rounds it to whole pixels.
        BohrRect = New Drawing.Rectangle(CInt(myPoints(2).X + L_V * scale_w), CInt(myPoints(2).Y + h_ro * scale_h), CInt(a * scale_w), CInt(h_d * scale_h))
        If M09.Eingabe.RechteckForm = True Then
            Bohrloch.AddRectangle(BohrRect)
        Else
            Bohrloch.AddEllipse(BohrRect)
        End If
        ' Excluding the hole from the clip keeps the beam fill drawn next out of the hole area.
        Display.SetClip(Bohrloch, Drawing.Drawing2D.CombineMode.Exclude)

        '... Balken ...
        draw_Balkenabschnitt(Display, Origo, 0, myPoints, "222S", MyColorTimberSH, MyColorBlack)

        '... Bohrloch ...
        If M09.Eingabe.RechteckForm = True Then
            Display.DrawRectangle(myPen, BohrRect)
        Else
            Display.DrawEllipse(myPen, BohrRect)
        End If

        '... Schrauben ...
        'Anchor point of 1st screw
        connectionPoint.X = myPoints(1).X + (L_V - M09.SchraubenVerstaerkung.a_1c * d_1) * scale_w
        ' The first screw sits a_1c·d_1 left of the hole and starts at the bottom edge, raised by
        ' Svmax when the lower edge zone is the deeper one and by Svmin otherwise.
        If h_ru > h_ro Then
            connectionPoint.Y = myPoints(1).Y - Svmax * scale_h
        Else
            connectionPoint.Y = myPoints(1).Y - Svmin * scale_h
        End If

        'Anchor point of last screw
        connectionPoint2.X = myPoints(1).X + (L_V + a + M09.SchraubenVerstaerkung.a_1c * d_1) * scale_w
        ' Mirrors the first screw: a_1c·d_1 right of the hole, hanging from the top edge, with
        ' Svmax when the upper edge zone is deeper.
        If h_ro > h_ru Then
            connectionPoint2.Y = myPoints(2).Y + Svmax * scale_h
        Else
            connectionPoint2.Y = myPoints(2).Y + Svmin * scale_h
        End If

        '... Bemaßung, ...
        '... Länge L_A
        BemKetten(0).NameOfTextBox = "txt_L_A"
        ' The L_A chain ends at the left edge of the hole and reaches L_A back toward the support
        ' side; its start point is reused for the triangle drawn at the end.
        BemKetten(0).BasePnt1.X = myPoints(1).X + (L_V - L_A) * scale_w
        BemKetten(0).BasePnt1.Y = myPoints(1).Y
        BemKetten(0).BasePnt2.X = myPoints(1).X + L_V * scale_w
        BemKetten(0).BasePnt2.Y = myPoints(1).Y
        ' Dimension texts always show the M09.Eingabe values, including when dummy geometry is
        ' drawn.
        BemKetten(0).BemText = M09.Eingabe.L_A.ToString("0.0")
        BemKetten(0).Angle = 0
        BemKetten(0).Distance = 24 * Mod_GrafikGrundeinstellungen.PicScale
        BemKetten(0).AltPos = "L"c

        '... Abstand a
        BemKetten(1).NameOfTextBox = "txt_a"
        BemKetten(1).BasePnt1.X = myPoints(1).X + L_V * scale_w
        BemKetten(1).BasePnt1.Y = myPoints(1).Y
        BemKetten(1).BasePnt2.X = BemKetten(1).BasePnt1.X + a * scale_w
        BemKetten(1).BasePnt2.Y = myPoints(1).Y
        BemKetten(1).BemText = M09.Eingabe.a.ToString("0.0")
        BemKetten(1).Angle = 0
        BemKetten(1).Distance = 24 * Mod_GrafikGrundeinstellungen.PicScale
        BemKetten(1).AltPos = "R"c

        '... Abstand L_V
        BemKetten(2).NameOfTextBox = "txt_L_V"
        BemKetten(2).BasePnt1 = myPoints(1)
        BemKetten(2).BasePnt2.X = myPoints(1).X + (L_V) * scale_w
        BemKetten(2).BasePnt2.Y = myPoints(1).Y
        BemKetten(2).BemText = M09.Eingabe.L_V.ToString("0.0")
        BemKetten(2).Angle = 0
        ' Distance 48 puts the overall L_V chain outside the 24-offset chains for L_A and a.
        BemKetten(2).Distance = 48 * Mod_GrafikGrundeinstellungen.PicScale
        BemKetten(2).AltPos = "R"c

        '... Höhe h_ru
        BemKetten(3).NameOfTextBox = "txt_h_ru"
        ' h_ru, h_d and h_ro are stacked upward from the bottom-right corner; when they add up to
        ' h they match the outer h chain at distance 48 (dummy: 6 + 12 + 6 = 24).
        BemKetten(3).BasePnt1 = myPoints(0)
        BemKetten(3).BasePnt2.X = myPoints(0).X
        BemKetten(3).BasePnt2.Y = myPoints(0).Y - h_ru * scale_h
        BemKetten(3).BemText = M09.Eingabe.h_ru.ToString("0.0")
        BemKetten(3).Angle = 90
        BemKetten(3).Distance = 24 * Mod_GrafikGrundeinstellungen.PicScale
        BemKetten(3).AltPos = "L"c

        '... Höhe h_d
        BemKetten(4).NameOfTextBox = "txt_h_d"
        BemKetten(4).BasePnt1.X = myPoints(0).X
        BemKetten(4).BasePnt1.Y = myPoints(0).Y - h_ru * scale_h
        BemKetten(4).BasePnt2.X = myPoints(0).X
        BemKetten(4).BasePnt2.Y = myPoints(0).Y - (h_ru + h_d) * scale_h
        BemKetten(4).BemText = M09.Eingabe.h_d.ToString("0.0")
        BemKetten(4).Angle = 90
        BemKetten(4).Distance = 24 * Mod_GrafikGrundeinstellungen.PicScale
        BemKetten(4).AltPos = "C"c

        '... Höhe h_ro
        BemKetten(5).NameOfTextBox = "txt_h_ro"
        BemKetten(5).BasePnt1.X = myPoints(0).X
        BemKetten(5).BasePnt1.Y = myPoints(0).Y - (h_ru + h_d) * scale_h
        BemKetten(5).BasePnt2 = myPoints(3)
        BemKetten(5).BemText = M09.Eingabe.h_ro.ToString("0.0")
        BemKetten(5).Angle = 90
        BemKetten(5).Distance = 24 * Mod_GrafikGrundeinstellungen.PicScale
        BemKetten(5).AltPos = "R"c

        '... Höhe h
        BemKetten(6).NameOfTextBox = "txt_h"
        BemKetten(6).BasePnt1 = myPoints(0)
        BemKetten(6).BasePnt2 = myPoints(3)
        BemKetten(6).BemText = M09.Eingabe.h.ToString("0.0")
        BemKetten(6).Angle = 90
        BemKetten(6).Distance = 48 * Mod_GrafikGrundeinstellungen.PicScale
        BemKetten(6).AltPos = "L"c

        If SelSr = True Then
            '... Randabstand (LV) Verlasche
            BemKetten(8).NameOfTextBox = ""
            ' Edge distance from the left screw to the hole, drawn along the top edge with a
            ' negative Distance, the opposite side from the bottom chains.
            BemKetten(8).BasePnt1.X = connectionPoint.X
            BemKetten(8).BasePnt1.Y = myPoints(2).Y
            BemKetten(8).BasePnt2.X = myPoints(1).X + L_V * scale_w
            BemKetten(8).BasePnt2.Y = myPoints(2).Y
            BemKetten(8).BemText = (M09.SchraubenVerstaerkung.a_1c * d_1).ToString("0.0")
            BemKetten(8).Angle = 0
            BemKetten(8).Distance = -24 * Mod_GrafikGrundeinstellungen.PicScale
            BemKetten(8).AltPos = "L"c

            '... Randabstand (Verlängerung-LV) Verlasche
            BemKetten(9).NameOfTextBox = ""
            BemKetten(9).BasePnt1.X = myPoints(1).X + (L_V + a) * scale_w
            BemKetten(9).BasePnt1.Y = myPoints(2).Y
            BemKetten(9).BasePnt2.X = connectionPoint2.X
            BemKetten(9).BasePnt2.Y = myPoints(2).Y
            BemKetten(9).BemText = (M09.SchraubenVerstaerkung.a_1c * d_1).ToString("0.0")
            BemKetten(9).Angle = 0
            BemKetten(9).Distance = -24 * Mod_GrafikGrundeinstellungen.PicScale
            BemKetten(9).AltPos = "R"c
        End If

        '... Moment
        myReferencePoint.X = myPoints(0).X - (h / 2 - 5 * d_1) * scale_w
        myReferencePoint.Y = myPoints(0).Y - (h_ru + h_d / 2) * scale_h
        draw_SingleMoment(Display, myReferencePoint, h_d * scale_h, 90, CType(IIf(NameOfCurTBox = "txt_M_d", MyColorHighlight, MyColorBlack), Drawing.Color), False)

        '... Kraft
        myReferencePoint.Y = myPoints(0).Y - (h_ru + (h_d / 2) + (h_d / 3)) * scale_h
        draw_SingleForce(Display, myReferencePoint, 2 / 3 * h_d * scale_h, -90, CType(IIf(NameOfCurTBox = "txt_V_d", MyColorHighlight, MyColorBlack), Drawing.Color))

        '... Moment
        myReferencePoint.X = myPoints(0).X - (h / 2 + a + 5 * d_1) * scale_w
        myReferencePoint.Y = myPoints(0).Y - (h_ru + h_d / 2) * scale_h
        draw_SingleMoment(Display, myReferencePoint, h_d * scale_h, 90, CType(IIf(NameOfCurTBox = "txt_M_d", MyColorHighlight, MyColorBlack), Drawing.Color), True)

        '... Kraft
        myReferencePoint.Y = myPoints(0).Y - (h_ru + (h_d / 2) - (h_d / 3)) * scale_h
        draw_SingleForce(Display, myReferencePoint, 2 / 3 * h_d * scale_h, 90, CType(IIf(NameOfCurTBox = "txt_V_d", MyColorHighlight, MyColorBlack), Drawing.Color))

        '... Schraube
        myReferencePoint.X = (myPoints(3).X + myPoints(2).X) / 2
        myReferencePoint.Y = Mod_AusgabeTabulator.PageProperties.BruttoHeight - 28
        HMargin = myReferencePoint.Y - myPoints(3).Y

        '... Balkenquerschnitt zeichnen (myPoints neu belegen) ...
        ReDim Preserve myPoints(3)
        myPoints(0).X = xMax + Mod_GrafikGrundeinstellungen.PicScale * PIC_DistanceMiddleRight
        myPoints(0).Y = myPoints(0).Y
        myPoints(1).X = myPoints(0).X
        myPoints(1).Y = myPoints(0).Y - (h) * scale_h
        myPoints(2).X = myPoints(1).X + (b) * scale_w
        myPoints(2).Y = myPoints(1).Y
        myPoints(3).X = myPoints(2).X
        myPoints(3).Y = myPoints(0).Y

        '... Breite b
        BemKetten(7).NameOfTextBox = "txt_b"
        BemKetten(7).BasePnt1 = myPoints(0)
        BemKetten(7).BasePnt2 = myPoints(3)
        BemKetten(7).BemText = M09.Eingabe.b.ToString("0.0")
        BemKetten(7).Angle = 0
        BemKetten(7).Distance = 24 * Mod_GrafikGrundeinstellungen.PicScale
        BemKetten(7).AltPos = "C"c

        ' Origo is reset explicitly here, although an unassigned PointF is already (0,0) in the
        ' first draw_Balkenabschnitt call.
        Origo.X = 0
        Origo.Y = 0
        draw_Balkenabschnitt(Display, Origo, 0, myPoints, "2222", MyColorTimberHH, MyColorBlack)

        '... Schrauben in der Seitenansicht ...
        draw_SchraubenAnsicht(Display, connectionPoint, -90, l_s * scale_w, d_1 * scale_h, 1, -1, 1)
        draw_SchraubenAnsicht(Display, connectionPoint2, 90, l_s * scale_w, d_1 * scale_h, 1, -1, 1)

        ' With D = 2·a_2c + (AnzSr−1)·a_2, these expressions reduce to a_1c = a_2c·b/D and a_2 =
        ' a_2·b/D, so 2·a_1c + (AnzSr−1)·a_2 = b. For b = 12, AnzSr = 2, a_2c = 1.5 and a_2 = 4
        ' this gives D = 7, a_1c ≈ 2.57 and a_2 ≈ 6.86.
        a_1c = M09.SchraubenVerstaerkung.a_2c * d_1 + M09.SchraubenVerstaerkung.a_2c * (b - (2 * M09.SchraubenVerstaerkung.a_2c + (AnzSr - 1) * M09.SchraubenVerstaerkung.a_2) * d_1) / (2 * M09.SchraubenVerstaerkung.a_2c + (AnzSr - 1) * M09.SchraubenVerstaerkung.a_2) 'Randabstand
        a_2 = M09.SchraubenVerstaerkung.a_2 * d_1 + M09.SchraubenVerstaerkung.a_2 * (b - (2 * M09.SchraubenVerstaerkung.a_2c + (AnzSr - 1) * M09.SchraubenVerstaerkung.a_2) * d_1) / (2 * M09.SchraubenVerstaerkung.a_2c + (AnzSr - 1) * M09.SchraubenVerstaerkung.a_2) 'Schraubenabstand

        '... 1. Schraube
        If AnzSr = 1 Then
            ' For a single screw, b/2 is the same value that a_1c would give (a_2c·b / 2·a_2c).
            connectionPoint.X = myPoints(0).X + b * scale_w / 2
        Else
            connectionPoint.X = myPoints(0).X + a_1c * scale_w
        End If

        If SelSr = True Then
            '... Randabstand (LV), 1. Schraube ...
            BemKetten(10).NameOfTextBox = ""
            ' Chain from the top-left corner of the cross-section to the first screw; the spacing
            ' chains below continue from its end point.
            BemKetten(10).BasePnt1 = myPoints(1)
            BemKetten(10).BasePnt2.X = connectionPoint.X
            BemKetten(10).BasePnt2.Y = myPoints(1).Y
            BemKetten(10).BemText = a_1c.ToString("0.0")
            BemKetten(10).Angle = 0
            BemKetten(10).Distance = -24 * Mod_GrafikGrundeinstellungen.PicScale
            BemKetten(10).AltPos = "L"c
        End If

        draw_SchraubenAnsicht(Display, connectionPoint, -90, l_s * scale_w, d_1 * scale_h, 1, -1, 1)

        '... 2.Reihe bis last Reihe' Schraube
        For n = 1 To AnzSr - 1
            ' Each further screw moves a_2 to the right; nothing repeats when AnzSr = 1.
            connectionPoint.X = connectionPoint.X + a_2 * scale_w
            draw_SchraubenAnsicht(Display, connectionPoint, -90, l_s * scale_w, d_1 * scale_h, 1, -1, 1)

            If SelSr = True Then
                '... Schraubenabstand ...
                BemKetten(10 + n).NameOfTextBox = ""
                ' Each spacing chain starts where the previous chain ended, so chains 10 to 9+n
                ' must already be set.
                BemKetten(10 + n).BasePnt1 = BemKetten(9 + n).BasePnt2
                BemKetten(10 + n).BasePnt2.X = connectionPoint.X
                BemKetten(10 + n).BasePnt2.Y = BemKetten(9 + n).BasePnt2.Y
                BemKetten(10 + n).BemText = a_2.ToString("0.0")
                BemKetten(10 + n).Angle = 0
                BemKetten(10 + n).Distance = -24 * Mod_GrafikGrundeinstellungen.PicScale
                BemKetten(10 + n).AltPos = "C"c
            End If
        Next

        If SelSr = True Then
            '... Randabstand (Verlängerung, LV), last Schraube ...
            BemKetten(10 + AnzSr).NameOfTextBox = ""
            ' The closing chain runs from the last screw to the top-right corner; by construction
            ' its length equals a_1c.
            BemKetten(10 + AnzSr).BasePnt1 = BemKetten(9 + AnzSr).BasePnt2
            BemKetten(10 + AnzSr).BasePnt2 = myPoints(2)
            BemKetten(10 + AnzSr).BemText = a_1c.ToString("0.0")
            BemKetten(10 + AnzSr).Angle = 0
            BemKetten(10 + AnzSr).Distance = -24 * Mod_GrafikGrundeinstellungen.PicScale
            BemKetten(10 + AnzSr).AltPos = "R"c
        End If

        ReDim myPoints(2)
        ' A small triangle is drawn with its apex at the start of the L_A chain on the bottom
        ' edge, 16.8 wide and 14.4 deep in PicScale units, extending downward.
        myPoints(0) = BemKetten(0).BasePnt1
        myPoints(1).X = CSng(myPoints(0).X + 8.4 * PicScale)
        myPoints(1).Y = CSng(myPoints(0).Y + 14.4 * PicScale)
        myPoints(2).X = CSng(myPoints(0).X - 8.4 * PicScale)
        myPoints(2).Y = myPoints(1).Y

        draw_Balkenabschnitt(Display, Origo, 0, myPoints, "222", MyColorBlack, MyColorBlack)
        ' Renders every BemKetten entry filled above; NameOfCurTBox is passed on so the matching
        ' chain can be told apart.
        draw_Bemassung(Display, NameOfCurTBox)

        ' Frees the GDI objects created in this method.
        Bohrloch.Dispose()
        myPen.Dispose()

    End Sub

End Module
