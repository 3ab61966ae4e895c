Module Mod_StatikM01_Grafik
    Dim PicBoxProperties As Mod_AusgabeTabulator.PrivatePropertiesOfPage
    ''' <summary>
    ''' Sets the page to the client area of the box with no margins, so the borders coincide with
    ''' the client edges.
    ''' </summary>
    Private Sub InitialisizeCurPicBox(ByVal PicBox As PictureBox)
        ' Initialisieren der PicBox-Eigenschaften
        PicBoxProperties.BruttoWidth = PicBox.ClientSize.Width
        PicBoxProperties.BruttoHeight = PicBox.ClientSize.Height
        PicBoxProperties.BorderLeft = 0
        PicBoxProperties.BorderRight = PicBox.ClientSize.Width
        PicBoxProperties.BorderTop = 0
        PicBoxProperties.BorderBottom = PicBox.ClientSize.Height
    End Sub

    ''' <summary>
    ''' Draws the outline and shaded areas of the roof panel directly onto CurDisplay and fills
    ''' BemKetten with the dimension chains, which draw_Bemassung renders at the end. Every index up
    ''' to the upper bound of the array is filled before that call.
    ''' </summary>
    Public Sub ProjektionZeichnen(ByVal CurDisplay As Graphics, ByVal CurPicBox As PictureBox, ByVal M01 As StatikM01)
        '-----------------------------------------------------------------------------------------------------------
        '      Prozedur zum Zeichnen der Umrisslinien der Dachflaechen und Randplaenkchen
        '-----------------------------------------------------------------------------------------------------------

        Dim PinselSchwarz As New Pen(Color.Black, 2)
        Dim PinselDunkelGrau, PinselHellGrau As Brush
        PinselDunkelGrau = New SolidBrush(Color.FromArgb(150, 150, 150))
        PinselHellGrau = New SolidBrush(Color.FromArgb(220, 220, 220))
        Try
        Dim Laenge_MasskettenArray As Single

        ' A gable roof is shown as two pitches stacked vertically. The drawn length is therefore
        ' twice L_Sp, and two extra chains (10 and 11) are needed for the ridge strips.
        If M01.Eingabe.SattelDach Then
            ReDim BemKetten(11)
            Laenge_MasskettenArray = 2 * M01.Eingabe.L_Sp
        Else
            ReDim BemKetten(9)
            Laenge_MasskettenArray = M01.Eingabe.L_Sp
        End If

        Dim Rand_left, Rand_top, Scale As Single
        Dim ScaleX, ScaleY As Single
        ' Fixed drawing area in pixels, independent of the PictureBox size. With the offsets
        ' below, the outline stays within x 57 to 579 and y 48 to 524.
        Dim Pic_W As Single = 522
        Dim Pic_H As Single = 476
        Dim j As Integer

        ' The left margin 57 and the top offset 48 are repeated as literals in every shape and
        ' chain below, so all of them must change together.
        Rand_left = 57

        ' Leaves before the divisions below, which would otherwise divide by zero. The ReDim above
        ' has already cleared BemKetten, so on this exit no dimension chains from an earlier call
        ' remain. Only an exact zero in either value leaves early.
        If M01.Berechnung.LTraufe = 0 Or M01.Eingabe.L_Sp = 0 Then Exit Sub

        ' Both scales are in pixels per input unit, and the smaller one is used for both axes so
        ' the plan keeps its proportions. For example, LTraufe 1000 and L_Sp 600 on a single-pitch
        ' roof give ScaleX 0.522 and ScaleY about 0.793. Scale is then 0.522 and the outline is
        ' 522 by about 313 pixels. As a gable the length is 1200, so ScaleY of about 0.397 wins
        ' and the outline becomes about 397 by 476.
        ScaleX = Pic_W / M01.Berechnung.LTraufe
        ScaleY = Pic_H / Laenge_MasskettenArray

        Scale = Math.Min(ScaleX, ScaleY)
        ScaleX = Scale
        ScaleY = Scale


        PicScale = 1

        ' Umrisslinien Dachflaeche links Rand
        CurDisplay.DrawRectangle(PinselSchwarz, Rand_left, 48, M01.Berechnung.LTraufe * Scale, Laenge_MasskettenArray * Scale)
        '-------------------------------------------
        ' Masskette A) Traufenbreite LTraufe
        '-------------------------------------------
        j = 0

        ' Zunaechst den Namen der Textbox loeschen
        BemKetten(j).NameOfTextBox = ""

        ' Lage von Anfangs- und Endpunkt der Masskette , Angaben in cm
        BemKetten(j).BasePnt1.X = Rand_left
        BemKetten(j).BasePnt1.Y = 48
        BemKetten(j).BasePnt2.X = BemKetten(j).BasePnt1.X + M01.Berechnung.LTraufe * Scale
        BemKetten(j).BasePnt2.Y = BemKetten(j).BasePnt1.Y

        ' Masstext -> abhaengig von der echten Daten
        BemKetten(j).BemText = (M01.Berechnung.LTraufe / 100).ToString("0.00")

        BemKetten(j).Angle = 0 'Winkel des Massstabes in Grad grad

        BemKetten(j).Distance = -24 ' Abstand in cm der Bemassungskettenlinie von der BemLinie
        BemKetten(j).AltPos = "C" ' Position des Bemassungstextes -> hier ist Mitte gemeint

        '-------------------------------------------
        ' Masskette B) Laenge L_sp
        '-------------------------------------------

        j = 1

        ' Zunaechst den Namen der Textbox loeschen
        BemKetten(j).NameOfTextBox = ""

        ' Takes the top-left corner from chain 0, so chain 0 must be filled before this block. The
        ' vertical chain then runs upwards from BasePnt1 at the bottom edge to that corner.
        BemKetten(j).BasePnt2 = BemKetten(0).BasePnt1 ' Lage von Anfangs- und Endpunkt der Masskette , Angaben in cm
        BemKetten(j).BasePnt1.X = BemKetten(j).BasePnt2.X
        BemKetten(j).BasePnt1.Y = BemKetten(j).BasePnt2.Y + Laenge_MasskettenArray * Scale

        ' Masstext -> abhaengig von der echten Daten
        BemKetten(j).BemText = (Laenge_MasskettenArray / 100).ToString("0.00")

        BemKetten(j).Angle = 90
        BemKetten(j).Distance = -24
        BemKetten(j).AltPos = "C" ' Position des Bemassungstextes -> hier ist Mitte gemeint

        ' Ueber L_Sp hinweg in einfacher Breite oberer Rand; bei Sattel versetzt
        CurDisplay.DrawRectangle(PinselSchwarz, Rand_left + M01.Berechnung.a4 * Scale, 48, (M01.Berechnung.LTraufe - 2 * M01.Berechnung.a4) * Scale, M01.Berechnung.a1 * Scale)
        ' Filling after outlining paints the light grey over the inner half of the 2-pixel border,
        ' because the pen is centred on the rectangle edge.
        CurDisplay.FillRectangle(PinselHellGrau, Rand_left + M01.Berechnung.a4 * Scale, 48, (M01.Berechnung.LTraufe - 2 * M01.Berechnung.a4) * Scale, M01.Berechnung.a1 * Scale)

        ' Unten in einfacher Breite; bei Sattel versetzt
        CurDisplay.DrawRectangle(PinselSchwarz, Rand_left + M01.Berechnung.a4 * Scale, 48 + (Laenge_MasskettenArray - M01.Berechnung.a1) * Scale, (M01.Berechnung.LTraufe - 2 * M01.Berechnung.a4) * Scale, M01.Berechnung.a1 * Scale)
        CurDisplay.FillRectangle(PinselHellGrau, Rand_left + M01.Berechnung.a4 * Scale, 48 + (Laenge_MasskettenArray - M01.Berechnung.a1) * Scale, (M01.Berechnung.LTraufe - 2 * M01.Berechnung.a4) * Scale, M01.Berechnung.a1 * Scale)

        ' -------------------------------------------
        '     Massketten  a3  in H1
        ' -------------------------------------------
        j = 2

        'Zunaechst den Namen der Textbox loeschen
        BemKetten(j).NameOfTextBox = ""

        'Lage von Anfangs- und Endpunkt der Masskett
        BemKetten(j).BasePnt1.X = Rand_left
        BemKetten(j).BasePnt1.Y = 48 + Laenge_MasskettenArray * Scale
        BemKetten(j).BasePnt2.X = BemKetten(j).BasePnt1.X + M01.Berechnung.a3 * Scale
        BemKetten(j).BasePnt2.Y = BemKetten(j).BasePnt1.Y

        'Masstext -> abhaengig von der echten Dat
        BemKetten(j).BemText = (M01.Berechnung.a3 / 100).ToString("0.00")

        BemKetten(j).Angle = 0
        ' Chains 2 to 5 sit along the bottom edge. Chains 2 and 4 are at Distance 24 and the a4
        ' chains 3 and 5 are at 48, so the two chains starting at the same corner lie at different
        ' offsets.
        BemKetten(j).Distance = 24
        BemKetten(j).AltPos = "C" 'Position des Bemassungstextes -> hier ist Mitte gemeint

        ' -------------------------------------------
        '     Massketten  a4         H2
        ' -------------------------------------------
        j = 3

        'Zunaechst den Namen der Textbox loeschen
        BemKetten(j).NameOfTextBox = ""

        'Lage von Anfangs- und Endpunkt der Masskett 
        BemKetten(j).BasePnt1.X = Rand_left
        BemKetten(j).BasePnt1.Y = 48 + Laenge_MasskettenArray * Scale
        BemKetten(j).BasePnt2.X = BemKetten(j).BasePnt1.X + M01.Berechnung.a4 * Scale
        BemKetten(j).BasePnt2.Y = BemKetten(j).BasePnt1.Y

        'Masstext -> abhaengig von der echten Dat
        BemKetten(j).BemText = (M01.Berechnung.a4 / 100).ToString("0.00")

        BemKetten(j).Angle = 0
        BemKetten(j).Distance = 48
        BemKetten(j).AltPos = "C" 'Position des Bemassungstextes -> hier ist Mitte gemeint

        '-------------------------------------------
        'Masskette c3) 'Masskette a3
        '-------------------------------------------

        j = 4

        'Zunaechst den Namen der Textbox loeschen
        BemKetten(j).NameOfTextBox = ""

        'Lage von Anfangs- und Endpunkt der Masskett 
        BemKetten(j).BasePnt1.X = Rand_left + (M01.Berechnung.LTraufe - M01.Berechnung.a3) * Scale
        BemKetten(j).BasePnt1.Y = 48 + Laenge_MasskettenArray * Scale
        BemKetten(j).BasePnt2.X = BemKetten(j).BasePnt1.X + M01.Berechnung.a3 * Scale
        BemKetten(j).BasePnt2.Y = BemKetten(j).BasePnt1.Y

        'Masstext -> abhaengig von der echten Dat
        BemKetten(j).BemText = (M01.Berechnung.a3 / 100).ToString("0.00")

        BemKetten(j).Angle = 0
        BemKetten(j).Distance = 24
        BemKetten(j).AltPos = "C" 'Position des Bemassungstextes -> hier ist Mitte gemeint

        '-------------------------------------------
        'Masskette c4) 'Masskette a4
        '-------------------------------------------

        j = 5

        'Zunaechst den Namen der Textbox loeschen
        BemKetten(j).NameOfTextBox = ""

        'Lage von Anfangs- und Endpunkt der Masskett 
        BemKetten(j).BasePnt1.X = Rand_left + (M01.Berechnung.LTraufe - M01.Berechnung.a4) * Scale
        BemKetten(j).BasePnt1.Y = 48 + Laenge_MasskettenArray * Scale
        BemKetten(j).BasePnt2.X = BemKetten(j).BasePnt1.X + M01.Berechnung.a4 * Scale
        BemKetten(j).BasePnt2.Y = BemKetten(j).BasePnt1.Y

        'Masstext -> abhaengig von der echten Dat
        BemKetten(j).BemText = (M01.Berechnung.a4 / 100).ToString("0.00")

        BemKetten(j).Angle = 0
        BemKetten(j).Distance = 48
        BemKetten(j).AltPos = "C" 'Position des Bemassungstextes -> hier ist Mitte gemeint

        If M01.Eingabe.SattelDach Then
            ' Seitenansichten eines Sattels zeichnen
            ' Unten in einfacher Breite; bei Sattel versetzt
            CurDisplay.DrawRectangle(PinselSchwarz, Rand_left, 48 + (Laenge_MasskettenArray / 2 - M01.Berechnung.a1) * Scale, M01.Berechnung.LTraufe * Scale, M01.Berechnung.a1 * Scale)
            CurDisplay.FillRectangle(PinselHellGrau, Rand_left, 48 + (Laenge_MasskettenArray / 2 - M01.Berechnung.a1) * Scale, M01.Berechnung.LTraufe * Scale, M01.Berechnung.a1 * Scale)
            CurDisplay.DrawRectangle(PinselSchwarz, Rand_left, 48 + (Laenge_MasskettenArray / 2) * Scale, M01.Berechnung.LTraufe * Scale, M01.Berechnung.a1 * Scale)
            CurDisplay.FillRectangle(PinselHellGrau, Rand_left, 48 + (Laenge_MasskettenArray / 2) * Scale, M01.Berechnung.LTraufe * Scale, M01.Berechnung.a1 * Scale)

            ' Obere Fuehrende Spitzen
            CurDisplay.DrawRectangle(PinselSchwarz, Rand_left, 48 + M01.Berechnung.a2 * Scale, M01.Berechnung.a3 * Scale, (Laenge_MasskettenArray / 2 - M01.Berechnung.a1 - M01.Berechnung.a2) * Scale)
            CurDisplay.FillRectangle(PinselHellGrau, Rand_left, 48 + M01.Berechnung.a2 * Scale, M01.Berechnung.a3 * Scale, (Laenge_MasskettenArray / 2 - M01.Berechnung.a1 - M01.Berechnung.a2) * Scale)
            CurDisplay.DrawRectangle(PinselSchwarz, Rand_left + (M01.Berechnung.LTraufe - M01.Berechnung.a3) * Scale, 48 + M01.Berechnung.a2 * Scale, M01.Berechnung.a3 * Scale, (Laenge_MasskettenArray / 2 - M01.Berechnung.a1 - M01.Berechnung.a2) * Scale)
            CurDisplay.FillRectangle(PinselHellGrau, Rand_left + (M01.Berechnung.LTraufe - M01.Berechnung.a3) * Scale, 48 + M01.Berechnung.a2 * Scale, M01.Berechnung.a3 * Scale, (Laenge_MasskettenArray / 2 - M01.Berechnung.a1 - M01.Berechnung.a2) * Scale)
            CurDisplay.DrawRectangle(PinselSchwarz, Rand_left, 48 + (Laenge_MasskettenArray / 2 + M01.Berechnung.a1) * Scale, M01.Berechnung.a3 * Scale, (Laenge_MasskettenArray / 2 - M01.Berechnung.a1 - M01.Berechnung.a2) * Scale)
            CurDisplay.FillRectangle(PinselHellGrau, Rand_left, 48 + (Laenge_MasskettenArray / 2 + M01.Berechnung.a1) * Scale, M01.Berechnung.a3 * Scale, (Laenge_MasskettenArray / 2 - M01.Berechnung.a1 - M01.Berechnung.a2) * Scale)
            CurDisplay.DrawRectangle(PinselSchwarz, Rand_left + (M01.Berechnung.LTraufe - M01.Berechnung.a3) * Scale, 48 + (Laenge_MasskettenArray / 2 + M01.Berechnung.a1) * Scale, M01.Berechnung.a3 * Scale, (Laenge_MasskettenArray / 2 - M01.Berechnung.a1 - M01.Berechnung.a2) * Scale)
            CurDisplay.FillRectangle(PinselHellGrau, Rand_left + (M01.Berechnung.LTraufe - M01.Berechnung.a3) * Scale, 48 + (Laenge_MasskettenArray / 2 + M01.Berechnung.a1) * Scale, M01.Berechnung.a3 * Scale, (Laenge_MasskettenArray / 2 - M01.Berechnung.a1 - M01.Berechnung.a2) * Scale)

            '-------------------------------------------
            ' Masskette a1)  (Hoehen-Balken rechts)
            '-------------------------------------------

            j = 6

            'Zunaechst den Namen der Textbox loeschen
            BemKetten(j).NameOfTextBox = ""

            'Lage von Anfangs- und Endpunkt der Masskett 
            BemKetten(j).BasePnt1.X = Rand_left + M01.Berechnung.LTraufe * Scale
            BemKetten(j).BasePnt1.Y = 48 + Laenge_MasskettenArray * Scale
            BemKetten(j).BasePnt2.X = BemKetten(j).BasePnt1.X
            BemKetten(j).BasePnt2.Y = BemKetten(j).BasePnt1.Y - M01.Berechnung.a1 * Scale

            'Masstext -> abhaengig von der echten Dat
            BemKetten(j).BemText = (M01.Berechnung.a1 / 100).ToString("0.00")

            BemKetten(j).Angle = 90
            BemKetten(j).Distance = 24
            BemKetten(j).AltPos = "C" 'Position des Bemassungstextes -> hier ist Mitte gemeint

            '-------------------------------------------
            ' Masskette a1)  (Hoehen-Balken rechts oben)
            '-------------------------------------------

            j = 10

            'Zunaechst den Namen der Textbox loeschen
            BemKetten(j).NameOfTextBox = ""

            'Lage von Anfangs- und Endpunkt der Masskett 
            BemKetten(j).BasePnt1.X = Rand_left + M01.Berechnung.LTraufe * Scale
            ' Chain 10 measures the ridge strip below the midline, from half + a1 up to the
            ' midline. Chain 11 measures the strip above it.
            BemKetten(j).BasePnt1.Y = 48 + (Laenge_MasskettenArray / 2 + M01.Berechnung.a1) * Scale
            BemKetten(j).BasePnt2.X = BemKetten(j).BasePnt1.X
            BemKetten(j).BasePnt2.Y = BemKetten(j).BasePnt1.Y - M01.Berechnung.a1 * Scale

            'Masstext -> abhaengig von der echten Dat
            BemKetten(j).BemText = (M01.Berechnung.a1 / 100).ToString("0.00")

            BemKetten(j).Angle = 90
            BemKetten(j).Distance = 24
            BemKetten(j).AltPos = "C" 'Position des Bemassungstextes -> hier ist Mitte gemeint

            '-------------------------------------------
            ' Masskette a1)  (Hoehen-Balken rechts unten)
            '-------------------------------------------

            j = 11

            'Zunaechst den Namen der Textbox loeschen
            BemKetten(j).NameOfTextBox = ""

            'Lage von Anfangs- und Endpunkt der Masskett 
            BemKetten(j).BasePnt1.X = Rand_left + M01.Berechnung.LTraufe * Scale
            BemKetten(j).BasePnt1.Y = 48 + Laenge_MasskettenArray / 2 * Scale
            BemKetten(j).BasePnt2.X = BemKetten(j).BasePnt1.X
            BemKetten(j).BasePnt2.Y = BemKetten(j).BasePnt1.Y - M01.Berechnung.a1 * Scale

            'Masstext -> abhaengig von der echten Dat
            BemKetten(j).BemText = (M01.Berechnung.a1 / 100).ToString("0.00")

            BemKetten(j).Angle = 90
            BemKetten(j).Distance = 24
            BemKetten(j).AltPos = "C" 'Position des Bemassungstextes -> hier ist Mitte gemeint

        Else
            ' Seitenansicht eines Pultdaches
            ' Raendchen in Laengsrichtung mit 
            '    Breite a3 
            '    a2 Abstand von oben, a2 Abstand von unten
            ' in H1 und H2 (links/rechts oben/unten)

            CurDisplay.DrawRectangle(PinselSchwarz, Rand_left, 48 + (M01.Berechnung.a2) * Scale, M01.Berechnung.a3 * Scale, (Laenge_MasskettenArray - 2 * M01.Berechnung.a2) * Scale)
            CurDisplay.FillRectangle(PinselHellGrau, Rand_left, 48 + (M01.Berechnung.a2) * Scale, M01.Berechnung.a3 * Scale, (Laenge_MasskettenArray - 2 * M01.Berechnung.a2) * Scale)
            CurDisplay.DrawRectangle(PinselSchwarz, Rand_left + (M01.Berechnung.LTraufe - M01.Berechnung.a3) * Scale, 48 + (M01.Berechnung.a2) * Scale, M01.Berechnung.a3 * Scale, (Laenge_MasskettenArray - 2 * M01.Berechnung.a2) * Scale)
            CurDisplay.FillRectangle(PinselHellGrau, Rand_left + (M01.Berechnung.LTraufe - M01.Berechnung.a3) * Scale, 48 + (M01.Berechnung.a2) * Scale, M01.Berechnung.a3 * Scale, (Laenge_MasskettenArray - 2 * M01.Berechnung.a2) * Scale)

        End If

        ' Quadrate mit Eckenraendchen links-rechts-oben-unten
        CurDisplay.DrawRectangle(PinselSchwarz, Rand_left, 48, M01.Berechnung.a4 * Scale, M01.Berechnung.a2 * Scale)
        CurDisplay.DrawRectangle(PinselSchwarz, Rand_left + (M01.Berechnung.LTraufe - M01.Berechnung.a4) * Scale, 48, M01.Berechnung.a4 * Scale, M01.Berechnung.a2 * Scale)
        CurDisplay.DrawRectangle(PinselSchwarz, Rand_left, 48 + (Laenge_MasskettenArray - M01.Berechnung.a2) * Scale, M01.Berechnung.a4 * Scale, M01.Berechnung.a2 * Scale)
        CurDisplay.DrawRectangle(PinselSchwarz, Rand_left + (M01.Berechnung.LTraufe - M01.Berechnung.a4) * Scale, 48 + (Laenge_MasskettenArray - M01.Berechnung.a2) * Scale, M01.Berechnung.a4 * Scale, M01.Berechnung.a2 * Scale)

        ' ... diese noch grau fuellen:
        CurDisplay.FillRectangle(PinselDunkelGrau, Rand_left, 48, M01.Berechnung.a4 * Scale, M01.Berechnung.a2 * Scale)
        CurDisplay.FillRectangle(PinselDunkelGrau, Rand_left + (M01.Berechnung.LTraufe - M01.Berechnung.a4) * Scale, 48, M01.Berechnung.a4 * Scale, M01.Berechnung.a2 * Scale)
        CurDisplay.FillRectangle(PinselDunkelGrau, Rand_left, 48 + (Laenge_MasskettenArray - M01.Berechnung.a2) * Scale, M01.Berechnung.a4 * Scale, M01.Berechnung.a2 * Scale)
        CurDisplay.FillRectangle(PinselDunkelGrau, Rand_left + (M01.Berechnung.LTraufe - M01.Berechnung.a4) * Scale, 48 + (Laenge_MasskettenArray - M01.Berechnung.a2) * Scale, M01.Berechnung.a4 * Scale, M01.Berechnung.a2 * Scale)

        '-------------------------------------------
        ' Masskette a1) (rechts ganz aussen)
        '-------------------------------------------

        j = 6

        'Zunaechst den Namen der Textbox loeschen
        BemKetten(j).NameOfTextBox = ""

        'Lage von Anfangs- und Endpunkt der Masskett 
        BemKetten(j).BasePnt1.X = Rand_left + M01.Berechnung.LTraufe * Scale
        BemKetten(j).BasePnt1.Y = 48 + Laenge_MasskettenArray * Scale
        BemKetten(j).BasePnt2.X = BemKetten(j).BasePnt1.X
        BemKetten(j).BasePnt2.Y = BemKetten(j).BasePnt1.Y - M01.Berechnung.a1 * Scale

        'Masstext -> abhaengig von der echten Dat
        BemKetten(j).BemText = (M01.Berechnung.a1 / 100).ToString("0.00")

        BemKetten(j).Angle = 90
        BemKetten(j).Distance = 24
        BemKetten(j).AltPos = "C" 'Position des Bemassungstextes -> hier ist Mitte gemeint

        '-------------------------------------------
        ' Masskette a2) (rechts versetzt) Breite
        '-------------------------------------------

        j = 7

        'Zunaechst den Namen der Textbox loeschen
        BemKetten(j).NameOfTextBox = ""

        'Lage von Anfangs- und Endpunkt der Masskett 
        BemKetten(j).BasePnt1.X = Rand_left + M01.Berechnung.LTraufe * Scale
        BemKetten(j).BasePnt1.Y = 48 + Laenge_MasskettenArray * Scale
        BemKetten(j).BasePnt2.X = BemKetten(j).BasePnt1.X
        BemKetten(j).BasePnt2.Y = BemKetten(j).BasePnt1.Y - M01.Berechnung.a2 * Scale

        'Masstext -> abhaengig von der echten Dat
        BemKetten(j).BemText = (M01.Berechnung.a2 / 100).ToString("0.00")

        ' Distance 48 places the a2 chain beyond the a1 chain at 24, which starts at the same
        ' lower-right corner.
        BemKetten(j).Angle = 90
        BemKetten(j).Distance = 48
        BemKetten(j).AltPos = "C" 'Position des Bemassungstextes -> hier ist Mitte gemeint

        '-------------------------------------------
        ' Masskette a1) (rechts ganz oben)
        '-------------------------------------------

        j = 8

        'Zunaechst den Namen der Textbox loeschen
        BemKetten(j).NameOfTextBox = ""

        'Lage von Anfangs- und Endpunkt der Masskett 
        BemKetten(j).BasePnt2.X = Rand_left + M01.Berechnung.LTraufe * Scale
        ' Top-right chains are built from the top corner downwards so that BasePnt1 is still the
        ' lower point, as in chains 6 and 7. All vertical chains run upwards from BasePnt1 to
        ' BasePnt2.
        BemKetten(j).BasePnt2.Y = 48
        BemKetten(j).BasePnt1.X = BemKetten(j).BasePnt2.X
        BemKetten(j).BasePnt1.Y = BemKetten(j).BasePnt2.Y + M01.Berechnung.a1 * Scale

        'Masstext -> abhaengig von der echten Dat
        BemKetten(j).BemText = (M01.Berechnung.a1 / 100).ToString("0.00")

        BemKetten(j).Angle = 90
        BemKetten(j).Distance = 24
        BemKetten(j).AltPos = "C" 'Position des Bemassungstextes -> hier ist Mitte gemeint

        '-------------------------------------------
        ' Masskette a2) (rechts oben) Breite
        '-------------------------------------------

        j = 9

        'Zunaechst den Namen der Textbox loeschen
        BemKetten(j).NameOfTextBox = ""

        'Lage von Anfangs- und Endpunkt der Masskett 
        BemKetten(j).BasePnt2.X = Rand_left + M01.Berechnung.LTraufe * Scale
        BemKetten(j).BasePnt2.Y = 48
        BemKetten(j).BasePnt1.X = BemKetten(j).BasePnt2.X
        BemKetten(j).BasePnt1.Y = BemKetten(j).BasePnt2.Y + M01.Berechnung.a2 * Scale

        'Masstext -> abhaengig von der echten Dat
        BemKetten(j).BemText = (M01.Berechnung.a2 / 100).ToString("0.00")

        BemKetten(j).Angle = 90
        BemKetten(j).Distance = 48
        BemKetten(j).AltPos = "C" 'Position des Bemassungstextes -> hier ist Mitte gemeint

        ' Massketten zeichnen
        draw_Bemassung(CurDisplay, "")

        Finally
            PinselSchwarz.Dispose()
            PinselDunkelGrau.Dispose()
            PinselHellGrau.Dispose()
        End Try

    End Sub
End Module
