' Draws a two-view sketch of a screwed timber bearing connection onto a Graphics surface and fills
' the shared BemKetten array with the dimension chains that draw_Bemassung renders at the end. The
' geometry comes either from M12.Input or from default proportions. One scale factor is then
' chosen so that the total length plus the beam width fits the page width and 1.4 times the beam
' height fits the page height. The left view draws the end beam, the blocks above and below it,
' and the first screw row. The right view draws the load beam cross-section, its two blocks and
' the second screw row. BemKetten slots 0 to 5 hold the input dimensions tied to text boxes, so
' the array must be sized before either screw loop writes the higher slots.
Imports AllgemeineRoutinen.AllgemeineRoutinenClass
Module Mod_StatikM12_Grafik


    ''' <summary>
    ''' NameOfCurTBox names the text box currently being edited; a zero value in that box is
    ''' enlarged so its dimension stays visible. SelSr takes the screw at SrIndex in SrListe, with
    ''' counts and spacings from M12.Calcul; otherwise a single placeholder screw is drawn per view.
    ''' GeoFromInput takes the input values unchanged, even when they are zero.
    ''' </summary>
    Sub PaintGraphikM12(ByVal Display As Graphics, ByVal M12 As Statik_M12, ByVal NameOfCurTBox As String, _
                                 ByVal SelSr As Boolean, ByVal PrintSrBem As Boolean, ByVal SrIndex As Integer, ByVal GeoFromInput As Boolean)

        Dim bT As Single
        Dim hT As Single
        Dim a_Auflager As Single
        Dim l_Auflager As Single
        Dim a1_index0 As Integer
        Dim a1_index90 As Integer
        Dim d_l_Lager As Single
        Dim L1 As Single
        Dim dL As Single
        Dim lTot As Single
        Dim yTot As Single
        Dim dxTxtBox As Single
        Dim dyTxtBox As Single
        Dim ldeltaTot As Single
        Dim ldeltaNWS As Single
        Dim xPos As PointF
        Dim lTot_x As Single
        Dim yTot_y As Single
        Dim x_k_y_min As Single
        Dim BalkenPoints(3) As PointF
        Dim EdgePoint As PointF
        Dim d_S As Single
        Dim l_S As Single
        Dim j As Integer
        Dim LcBasePoint As PointF
        Dim x_BalkenLP As Single
        Dim SrSymMassInd As Integer
        Dim aSymSr As PrivateVM_Abstaende

        '**************************************************************************
        'Teil 1: Festlegen der Basisgeometrie für die grafischen Auschreibungen
        '**************************************************************************
        dxTxtBox = PageProperties.BruttoWidth - PicScale * 124
        ' The drawable area is the gross page size minus a margin of 124 scaled units in each
        ' direction.
        dyTxtBox = PageProperties.BruttoHeight - PicScale * 124

        If Not GeoFromInput Then

            ' A missing cross-section gives placeholder geometry: hT = 24, bT = 12, a 12 long
            ' block, L1 = 0 and d_l_Lager = 0.5 * Min(12, 24) = 6.
            If M12.Input.bT > 0 And M12.Input.hT > 0 Then
                'Benötigte Grössen aus den Eingabedaten auslesen
                bT = M12.Input.bT
                hT = M12.Input.hT
                ' If either bearing dimension is missing, both fall back to the beam width, so the
                ' block is drawn as a square of side bT.
                If M12.Input.bLager > 0 And M12.Input.lLager > 0 Then
                    a_Auflager = M12.Input.bLager
                    l_Auflager = M12.Input.lLager
                Else
                    a_Auflager = bT
                    l_Auflager = a_Auflager
                End If
                If M12.Input.dl_Lager > 0 Then
                    d_l_Lager = M12.Input.dl_Lager
                Else
                    d_l_Lager = 0.0!
                End If
                L1 = M12.Input.L1
            Else
                hT = 24
                bT = hT * 0.5
                a_Auflager = bT
                l_Auflager = 12
                L1 = 0
                d_l_Lager = 0.5 * Math.Min(l_Auflager, hT)
            End If
        Else
            bT = M12.Input.bT
            hT = M12.Input.hT

            a_Auflager = M12.Input.bLager
            l_Auflager = M12.Input.lLager
            L1 = M12.Input.L1
            ' With input geometry taken as is, only d_l_Lager is replaced, and only while its own
            ' box is being edited with the value 0.
            If M12.Input.dl_Lager = 0 And NameOfCurTBox = "txt_dl_Lager" Then
                d_l_Lager = 0.5 * Math.Min(l_Auflager, hT)
            Else
                d_l_Lager = M12.Input.dl_Lager
            End If

        End If

        'Falls noch kein Auflager eingegeben wurde und Berechnung erfolgt schrittweise
        If d_l_Lager = 0 And NameOfCurTBox = "txt_dl_Lager" Then d_l_Lager = 0.5 * Math.Min(l_Auflager, hT)

        ' While L1 is being edited with no positive value, it is drawn with length hT so its
        ' dimension is not collapsed.
        If (L1 <= 0 And NameOfCurTBox = "txt_l1") Then L1 = hT

        ' dL is how far the beam width exceeds the bearing width. Half of it is the side offset of
        ' the centred block in the right view and part of the first and last screw dimension texts
        ' there.
        dL = bT - a_Auflager

        ' A selected screw uses its stored diameter and length and the calculated row counts and
        ' edge distances. Otherwise one screw per row is drawn with diameter 0.6, length taken
        ' from half of hT, and edge distances of half the bearing dimensions.
        If SelSr Then
            d_S = Mod_VM_TreeVerwalten.SrListe(SrIndex).d_1
            l_S = Mod_VM_TreeVerwalten.SrListe(SrIndex).l_s
            a1_index0 = M12.Calcul.n0
            a1_index90 = M12.Calcul.n90
            aSymSr = M12.Calcul.aSr
        Else
            d_S = 0.6
            l_S = Min(hT * 0.5)
            a1_index0 = 1
            a1_index90 = 1
            aSymSr.a1c = l_Auflager * 0.5
            aSymSr.a1t = l_Auflager * 0.5
            aSymSr.a2c = a_Auflager * 0.5
        End If

        'Zuweisung des Arrays für MassUmrandungsArray für die Massketten

        If SelSr Then
            ' Slots 0 to 5 are the fixed input dimensions. Slots 6 to 5+n0 hold the first screw
            ' row, the next n90 slots hold the second row, and the last slot closes the second row
            ' to the beam side. Example: n0 = 3 and n90 = 2 give indices 0 to 11, with the rows in
            ' 6–8 and 9–10 and the closing chain in 11.
            ReDim BemKetten(5 + M12.Calcul.n0 + M12.Calcul.n90 + 1)
        Else
            ReDim BemKetten(4 + 1)
        End If

        'Gesamtlänge
        lTot = Max(M12.Input.LagerTyp * (0.5 * hT + l_Auflager + L1) + l_Auflager + d_l_Lager, 2 * hT, d_l_Lager + l_Auflager + M12.Input.LagerTyp * hT)
        'falls Balkenabschluss
        If M12.Input.LagerTyp = 2 Then d_l_Lager = (lTot - l_Auflager) * 0.5

        ' lTot already includes the LagerTyp-dependent lengths. Example: dxTxtBox = 600, lTot = 48
        ' and bT = 12 give 10 per unit. dyTxtBox = 300 with hT = 24 gives 300 / 33.6 ≈ 8.93, so
        ' the height limit wins.
        ldeltaTot = dxTxtBox / (lTot + bT)
        ldeltaNWS = CType(dyTxtBox / (1.4 * hT), Single)

        ' The same factor is used for x and y so the views keep their proportions; lTot_x and
        ' yTot_y are just copies of it.
        yTot = Min(ldeltaTot, ldeltaNWS)
        lTot_x = yTot
        yTot_y = yTot
        xPos.X = 0
        xPos.Y = 0
        ' This is the x at which the left view's right end is placed: a 54 unit margin plus the
        ' scaled total length.
        x_k_y_min = PicScale * 54 + lTot * lTot_x

        '**************************************************************************
        'Teil 2: Grafik erzeugen
        '**************************************************************************

        '**************************************************************************
        'Schritt 1: Balken zeichnen (1)
        'Addieren der Andreaskreuze für den Seitenbalken
        '**************************************************************************

        'Schritt 1A Abschlussbalken:
        'Setzen der Startkoord am linken unteren Punkt des Abschlussbalkens
        'Abschlussbalken wird als Teillast beschrieben
        BalkenPoints(0).X = x_k_y_min - PicScale * PIC_DistanceMiddleLeft
        ' Points run from the top-right corner downward, then left, then up. The top is 1.2 hT
        ' above the bottom margin line, so the 0.2 hT high block below the beam ends exactly on
        ' that line.
        BalkenPoints(0).Y = CType(PageProperties.BruttoHeight - PicScale * PIC_DistanceBottom - lTot_x * 1.2 * hT, Single)
        BalkenPoints(1).X = BalkenPoints(0).X
        BalkenPoints(1).Y = BalkenPoints(0).Y + lTot_x * hT
        BalkenPoints(2).X = BalkenPoints(1).X - lTot * yTot_y
        BalkenPoints(2).Y = BalkenPoints(1).Y
        BalkenPoints(3).X = BalkenPoints(2).X
        BalkenPoints(3).Y = BalkenPoints(0).Y

        EdgePoint = BalkenPoints(0)

        ' The reference point is raised by one block height (0.2 hT) above the beam top. The screw
        ' dimension chains of this view hang on its Y.
        If 0 <= L1 Then EdgePoint.Y = CType(EdgePoint.Y - lTot_x * 0.2 * hT, Single)


        ' Despite the name, this keeps the beam's top Y, which later anchors the L1 dimension.
        x_BalkenLP = BalkenPoints(0).Y

        ' The edge pattern string differs between LagerTyp 1 and the other bearing types.
        draw_Balkenabschnitt(Display, xPos, 0, BalkenPoints, IIf(M12.Input.LagerTyp = 1, "22S2", "S2S2"), MyColorTimberSH, MyColorBlack)


        ' Slot 3 is the vertical hT dimension, drawn from the bottom-right to the top-right corner
        ' of the beam.
        BemKetten(3).NameOfTextBox = "txt_hT"
        BemKetten(3).BasePnt1 = BalkenPoints(1)
        BemKetten(3).BasePnt2 = BalkenPoints(0)
        BemKetten(3).BemText = M12.Input.hT.ToString("0.0")
        BemKetten(3).Angle = 90.0!
        BemKetten(3).Distance = PicScale * BEM_Distance
        BemKetten(3).AltPos = "R"c


        'Schritt 1B: Abschlussbalken
        BalkenPoints(0).X = BalkenPoints(1).X - d_l_Lager * yTot_y
        ' The lower block starts d_l_Lager to the left of the beam end at the beam's underside. It
        ' is l_Auflager long and 0.2 hT high, and point 0 is its top-right corner.
        BalkenPoints(0).Y = BalkenPoints(1).Y
        BalkenPoints(1).X = BalkenPoints(0).X
        BalkenPoints(1).Y = CType(BalkenPoints(0).Y + lTot_x * 0.2 * hT, Single)
        BalkenPoints(2).X = BalkenPoints(1).X - l_Auflager * yTot_y
        BalkenPoints(2).Y = BalkenPoints(1).Y
        BalkenPoints(3).X = BalkenPoints(2).X
        BalkenPoints(3).Y = BalkenPoints(0).Y

        'Korrektur des EdgePoint Koordinaten:
        If M12.Input.LagerTyp <> 1 Then EdgePoint.X = BalkenPoints(0).X

        'Addieren der Andreaskreuze für den Nachfolgestab
        draw_Balkenabschnitt(Display, xPos, 0, BalkenPoints, "2S22", Color.Brown, MyColorBlack)

        ' Slot 0 dimensions the block length along its bottom edge.
        BemKetten(0).NameOfTextBox = "txt_lLager"
        BemKetten(0).BasePnt1 = BalkenPoints(2)
        BemKetten(0).BasePnt2 = BalkenPoints(1)
        BemKetten(0).BemText = M12.Input.lLager.ToString("0.0")
        BemKetten(0).Angle = 0.0!
        BemKetten(0).Distance = PicScale * BEM_Distance
        BemKetten(0).AltPos = "L"c

        BemKetten(1).NameOfTextBox = "txt_dl_Lager"

        BemKetten(1).BasePnt1 = BalkenPoints(1)
        ' For LagerTyp 1 the chain spans from the block's right edge to the beam end; for other
        ' types it has zero length. The text shows the stored input even when a placeholder length
        ' was drawn.
        If M12.Input.LagerTyp = 1 Then
            BemKetten(1).BasePnt2.X = BalkenPoints(1).X + yTot_y * d_l_Lager
            BemKetten(1).BasePnt2.Y = BalkenPoints(1).Y
        Else
            BemKetten(1).BasePnt2 = BalkenPoints(1)
        End If
        BemKetten(1).BemText = M12.Input.dl_Lager.ToString("0.0")
        BemKetten(1).Angle = 0.0!
        BemKetten(1).Distance = PicScale * BEM_Distance
        BemKetten(1).AltPos = "R"c


        'Schritt 2: Schrauben zeichnen (1)
        'Addieren der Schrauben

        'Zuweisung der Basispunktkoordinaten
        LcBasePoint.Y = BalkenPoints(0).Y

        'Schritt 2 vorbereiten:
        'Berechnung des ersten Scheraubenbasispunktlochs für das Gegengewichtsauflager
        'Basispunkt ist oben Mittig:

        For j = 1 To a1_index0
            ' For LagerTyp 1, screws start a1c in from the block's right edge and step a1
            ' leftwards. Example: a1c = 3, a1 = 4 and n0 = 3 put them at 3, 7 and 11.
            If M12.Input.LagerTyp = 1 Then
                LcBasePoint.X = BalkenPoints(0).X - yTot_y * (aSymSr.a1c + (j - 1) * aSymSr.a1)
            Else
                ' Type 2 centres the screw row in the drawn block length. With lLager=12, n0=3 and
                ' a1=4 the first offset is (12-8)/2=2, giving screws at 2, 6 and 10.
                LcBasePoint.X = BalkenPoints(0).X - yTot_y * ((l_Auflager - (a1_index0 - 1) * aSymSr.a1) * 0.5 + (j - 1) * aSymSr.a1)
            End If
            ' Each screw is drawn at -90 degrees from the beam/block interface, with its length
            ' and diameter scaled like the geometry.
            draw_SchraubenAnsicht(Display, LcBasePoint, -90.0, l_S * lTot_x, d_S * yTot_y, 1.0!, -1, 1.0!)

            'Zugehörige BemKetten:
            If SelSr Then
                ' The first chain runs from the reference point to the first screw; each later
                ' chain runs from the previous screw to this one with text a1. The negative
                ' distance places the chains on the opposite side from the input dimensions.
                BemKetten(5 + j).NameOfTextBox = ""
                BemKetten(5 + j).BasePnt1.X = LcBasePoint.X
                BemKetten(5 + j).BasePnt1.Y = EdgePoint.Y
                If j = 1 Then
                    BemKetten(5 + j).BasePnt2.X = EdgePoint.X
                    If M12.Input.LagerTyp = 1 Then
                        ' For LagerTyp 1 the reference point is the beam end, so the text adds the
                        ' beam overhang d_l_Lager to a1c.
                        BemKetten(5 + j).BemText = CType(d_l_Lager + aSymSr.a1c, Single).ToString("0.0")
                    Else
                        BemKetten(5 + j).BemText = CType((M12.Input.lLager - (a1_index0 - 1) * aSymSr.a1) * 0.5, Single).ToString("0.0")
                    End If

                Else
                    BemKetten(5 + j).BasePnt2.X = BemKetten(5 + j - 1).BasePnt1.X
                    BemKetten(5 + j).BemText = aSymSr.a1.ToString("0.0")
                End If
                BemKetten(5 + j).BasePnt2.Y = EdgePoint.Y
                BemKetten(5 + j).Angle = 0.0!
                BemKetten(5 + j).Distance = PicScale * BEM_Distance * -1
                BemKetten(5 + j).AltPos = "C"c
            End If
        Next

        '**************************************************************************
        'Schritt 3: Balken zeichnen unter Lager
        'Addieren der Andreaskreuze beider Balkenstäbe
        '**************************************************************************

        If 0 <= L1 Then

            'Linker Balken unterhalb in seinem Abschlussbereich
            BalkenPoints(0).X = BalkenPoints(0).X - L1 * yTot_y
            ' The upper block is placed L1 further left than the lower block's right edge, with
            ' its bottom on the beam top. It is l_Auflager long and rises 0.2 hT, and point 3 is
            ' its top-right corner.
            BalkenPoints(0).Y = CType(PageProperties.BruttoHeight - PicScale * PIC_DistanceBottom - lTot_x * 1.2 * hT, Single)
            BalkenPoints(1).X = BalkenPoints(0).X - l_Auflager * yTot_y
            BalkenPoints(1).Y = BalkenPoints(0).Y
            BalkenPoints(2).X = BalkenPoints(1).X
            BalkenPoints(2).Y = CType(BalkenPoints(1).Y - lTot_x * 0.2 * hT, Single)
            BalkenPoints(3).X = BalkenPoints(0).X
            BalkenPoints(3).Y = BalkenPoints(2).Y

            'Addieren der Andreaskreuze für den Nachfolgestab
            draw_Balkenabschnitt(Display, xPos, 0, BalkenPoints, "22S2", Color.Brown, MyColorBlack)
        End If

        ' Slot 5 measures L1 at the beam-top level, from the upper block's right edge to the right
        ' by L1. When L1 is not positive it has zero length and shows "0.0".
        BemKetten(5).NameOfTextBox = "txt_l1"

        BemKetten(5).BasePnt1 = BalkenPoints(3)
        BemKetten(5).BasePnt1.Y = x_BalkenLP
        If L1 > 0 Then
            BemKetten(5).BasePnt2.X = BalkenPoints(3).X + yTot_y * L1
            BemKetten(5).BasePnt2.Y = BalkenPoints(3).Y
        Else
            BemKetten(5).BasePnt2 = BalkenPoints(3)
        End If
        BemKetten(5).BasePnt2.Y = x_BalkenLP
        If M12.Input.L1 > 0.0! Then
            BemKetten(5).BemText = M12.Input.L1.ToString("0.0")
        Else
            BemKetten(5).BemText = "0.0"
        End If
        BemKetten(5).Angle = 0.0!
        BemKetten(5).Distance = -PicScale * BEM_Distance
        BemKetten(5).AltPos = "R"c

        '******************************************************************************
        'Schritt 4: Balken Variante 1 von oben (Lastbalken zeichnen)
        'Addieren der Andreaskreuze für beide Balkenstäbe
        '******************************************************************************

        'Schritt 4A: Setzen des Balkensbasepoints
        BalkenPoints(0).X = x_k_y_min + PicScale * PIC_DistanceMiddleRight
        ' The cross-section of the load beam starts PIC_DistanceMiddleRight right of the left view
        ' and shares its top Y, so both views stand on the same bottom line.
        BalkenPoints(0).Y = CType(PageProperties.BruttoHeight - PicScale * PIC_DistanceBottom - lTot_x * 1.2 * hT, Single)
        BalkenPoints(1).X = BalkenPoints(0).X + yTot_y * bT
        BalkenPoints(1).Y = BalkenPoints(0).Y
        BalkenPoints(2).X = BalkenPoints(1).X
        BalkenPoints(2).Y = CType(BalkenPoints(1).Y + lTot_x * hT, Single)
        BalkenPoints(3).X = BalkenPoints(0).X
        BalkenPoints(3).Y = BalkenPoints(2).Y

        ' Point 0 is the top-left corner; raised by 0.2 hT, it anchors the screw chains of this
        ' view.
        EdgePoint = BalkenPoints(0)

        If L1 >= 0 Then
            EdgePoint.Y = CType(EdgePoint.Y - lTot_x * 0.2 * hT, Single)
        End If
        draw_Balkenabschnitt(Display, xPos, 0, BalkenPoints, "2222", MyColorTimberHH, MyColorBlack)


        ' The block is centred under the beam by shifting it half the overhang. Example: bT = 16
        ' and a_Auflager = 12 leave 2 on each side.
        BalkenPoints(0).X = CType(BalkenPoints(0).X + yTot_y * (bT - a_Auflager) / 2, Single)
        BalkenPoints(0).Y = BalkenPoints(2).Y
        BalkenPoints(1).X = BalkenPoints(0).X + a_Auflager * yTot_y
        BalkenPoints(1).Y = BalkenPoints(0).Y
        BalkenPoints(2).X = BalkenPoints(1).X
        BalkenPoints(2).Y = CType(BalkenPoints(1).Y + lTot_x * 0.2 * hT, Single)
        BalkenPoints(3).X = BalkenPoints(0).X
        BalkenPoints(3).Y = BalkenPoints(2).Y
        draw_Balkenabschnitt(Display, xPos, 0, BalkenPoints, "22S2", Color.Brown, MyColorBlack)

        'Schritt 5: Schrauben zeichnen (2)
        'Addieren der Schrauben

        'Zuweisung der Basispunktkoordinaten
        LcBasePoint.Y = BalkenPoints(0).Y

        'Berechnung des ersten Scheraubenbasispunktlochs für das Gegengewichtsauflager
        'Basispunkt ist oben Mittig:


        For j = 1 To a1_index90
            ' Screws start a2c from the block's left edge and step a2 to the right.
            LcBasePoint.X = BalkenPoints(0).X + yTot_y * (aSymSr.a2c + (j - 1) * aSymSr.a2)
            draw_SchraubenAnsicht(Display, LcBasePoint, -90.0, l_S * lTot_x, d_S * yTot_y, 1.0!, -1, 1.0!)
            'Zugehörige BemKetten:
            If SelSr Then
                BemKetten(5 + M12.Calcul.n0 + j).NameOfTextBox = ""
                BemKetten(5 + M12.Calcul.n0 + j).BasePnt2.X = LcBasePoint.X
                BemKetten(5 + M12.Calcul.n0 + j).BasePnt2.Y = EdgePoint.Y
                If j = 1 Then
                    BemKetten(5 + M12.Calcul.n0 + j).BasePnt1.X = EdgePoint.X
                    ' The first chain starts at the beam's left side, so its text adds half the
                    ' overhang to a2c.
                    BemKetten(5 + M12.Calcul.n0 + j).BemText = (0.5 * dL + aSymSr.a2c).ToString("0.0")
                Else
                    BemKetten(5 + M12.Calcul.n0 + j).BasePnt1.X = BemKetten(5 + M12.Calcul.n0 + j - 1).BasePnt2.X
                    BemKetten(5 + M12.Calcul.n0 + j).BemText = aSymSr.a2.ToString("0.0")
                End If
                BemKetten(5 + M12.Calcul.n0 + j).BasePnt1.Y = EdgePoint.Y
                BemKetten(5 + M12.Calcul.n0 + j).Angle = 0.0!
                BemKetten(5 + M12.Calcul.n0 + j).Distance = -PicScale * BEM_Distance
                BemKetten(5 + M12.Calcul.n0 + j).AltPos = "C"c

                If j = a1_index90 Then
                    ' After the last screw, one more chain closes to the beam's right side. It
                    ' reuses the first chain's text, so it assumes symmetric edge distances, and
                    ' it fills the final slot of BemKetten.
                    SrSymMassInd = 5 + M12.Calcul.n0 + a1_index90 + 1
                    BemKetten(SrSymMassInd).NameOfTextBox = ""
                    BemKetten(SrSymMassInd).BasePnt1.X = LcBasePoint.X
                    BemKetten(SrSymMassInd).BasePnt1.Y = EdgePoint.Y
                    BemKetten(SrSymMassInd).BasePnt2.X = EdgePoint.X + yTot * bT
                    BemKetten(SrSymMassInd).BemText = (0.5 * dL + aSymSr.a2c).ToString("0.0")
                    BemKetten(SrSymMassInd).BasePnt2.Y = EdgePoint.Y
                    BemKetten(SrSymMassInd).Angle = 0.0!
                    BemKetten(SrSymMassInd).Distance = -PicScale * BEM_Distance
                    BemKetten(SrSymMassInd).AltPos = "C"c

                End If
            End If
        Next

        ' Slot 2 dimensions the block width along its bottom edge.
        BemKetten(2).NameOfTextBox = "txt_bLager"
        BemKetten(2).BasePnt1 = BalkenPoints(3)
        BemKetten(2).BasePnt2 = BalkenPoints(2)
        BemKetten(2).BemText = M12.Input.bLager.ToString("0.0")
        BemKetten(2).Angle = 0.0!
        BemKetten(2).Distance = PicScale * BEM_Distance
        BemKetten(2).AltPos = "R"c

        BemKetten(4).NameOfTextBox = "txt_bT"
        ' Subtracting half the overhang from the block's left edge recovers the beam's left side.
        ' The 1.75 times larger distance keeps this chain clear of the bLager chain on the same
        ' side.
        BemKetten(4).BasePnt1.X = BalkenPoints(0).X - yTot_y * (bT - a_Auflager) / 2
        BemKetten(4).BasePnt1.Y = BalkenPoints(3).Y
        BemKetten(4).BasePnt2.X = BemKetten(4).BasePnt1.X + yTot_y * bT
        BemKetten(4).BasePnt2.Y = BalkenPoints(3).Y
        BemKetten(4).BemText = M12.Input.bT.ToString("0.0")
        BemKetten(4).Angle = 0.0!
        BemKetten(4).Distance = 1.75 * PicScale * BEM_Distance
        BemKetten(4).AltPos = "R"c


        'Schritt 5: Balken unter Lager zeichnen
        'Setzen des Balkensbasepoints

        If L1 >= 0 Then

            BalkenPoints(0).X = BalkenPoints(0).X
            ' Moving up by hT from the beam underside reaches the beam top. A second block of
            ' width a_Auflager, aligned with the lower one, is drawn there 0.2 hT high.
            BalkenPoints(0).Y = CType(BalkenPoints(0).Y - lTot_x * hT, Single)
            BalkenPoints(1).X = BalkenPoints(0).X + yTot_y * a_Auflager
            BalkenPoints(1).Y = BalkenPoints(0).Y
            BalkenPoints(2).X = BalkenPoints(1).X
            BalkenPoints(2).Y = CType(BalkenPoints(1).Y - lTot_x * 0.2 * hT, Single)
            BalkenPoints(3).X = BalkenPoints(0).X
            BalkenPoints(3).Y = BalkenPoints(2).Y
            draw_Balkenabschnitt(Display, xPos, 0, BalkenPoints, "22S2", Color.Brown, MyColorBlack)

        End If

        ' Called last, after both views have filled every BemKetten slot the array was sized for.
        draw_Bemassung(Display, NameOfCurTBox)

    End Sub

End Module
