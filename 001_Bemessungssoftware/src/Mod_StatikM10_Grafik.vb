' Draws the preview for the M10 connection check onto a Graphics surface: on the left a notched
' beam seen from the side, with the inserted member and its holes in the notch; on the right a
' section of width h with one or two side strips, the hole slots through them and the screws
' across the width. PaintGraphikM10 first settles the geometry, either as entered or with fallback
' defaults. It then picks screw data from SrListe or defaults and fits one uniform scale to the
' page before drawing through draw_Balkenabschnitt, draw_SchraubenAnsicht and draw_SingleForce.
' Along the way it fills the shared BemKetten array: the fixed geometry chains 0 to 5 first, then
' screw spacing chains whose number follows from the computed screw layout. draw_Bemassung is
' called last, once every entry is set. Screw spacing factors come from get_aVM_M10 and are then
' widened or stretched in the local Statik_VM_akt before being drawn and labelled.
Imports StructurenDefinieren.Mod_Statik_TordetroSchrauben
Imports StructurenDefinieren.Mod_AusgabeTabulator
Imports MyMsgBox.Mod_MyMsgBox
Imports AllgemeineRoutinen
Imports Bemessungssoftware.Mod_StatikM10_Berechnung
Imports Bemessungssoftware.Mod_GrafikGrundeinstellungen
Imports Bemessungssoftware.Mod_GrafikGrundelementeBauteileTeil1
Imports Bemessungssoftware.Mod_GrafikGrundelementeBauteileTeil2
Imports Bemessungssoftware.Mod_GrafikGrundelementeBauteileTeil3
Imports Bemessungssoftware.Mod_GrafikGrundelementeBauteileTeil4
Imports Bemessungssoftware.Mod_VM_TreeVerwalten
Imports Bemessungssoftware.Mod_StatikM20_Berechnung
''' <summary>
''' Holds the single M10 drawing routine; PageProperties, PicScale, BEM_Distance, SrListe and
''' BemKetten are used here but declared outside this module.
''' </summary>
Module Mod_StatikM10_Grafik

    ''' <summary>
    ''' NameOfCurTBox names the text box being edited and drives the a_r placeholder and the load
    ''' arrow colour. SelSr selects the SrListe(SrIndex) screw data and switches on the screw
    ''' spacing chains. GeoFromInput chooses raw input over defaulted geometry.
    ''' </summary>
    Public Sub PaintGraphikM10(ByVal Display As System.Drawing.Graphics, _
                               ByVal Geo As Statik_M10_Eingabe, _
                               ByVal NameOfCurTBox As String, _
                               ByVal SelSr As Boolean, _
                               ByVal PrintSrBem As Boolean, _
                               ByVal SrIndex As Integer, _
                               ByVal GeoFromInput As Boolean)

        'Strichstaerke definieren
        '------------------------
        Dim myPen As New Pen(System.Drawing.Color.Black)

        'Indexvariable definieren
        '------------------------
        Dim i As Integer

        'Koordinaten-Variablen definieren
        '---------------------------------

        Dim KPt1 As PointF                        'Variable fuer Koordinaten eines Punktes
        Dim KPt2 As PointF                        'Variable fuer Koordinaten eines Punktes
        Dim KPt3 As PointF                        'Variable fuer Koordinaten eines Punktes
        Dim KPt4 As PointF                        'Variable fuer Koordinaten eines Punktes

        'Geometrie-Variablen definieren
        '-------------------------------
        Dim d_VM, t_VM, d_1, a_r, a_1, a2, a2c, e, h, h_1, b, n As Single
        ' b_Sr is the drawn screw length and n_Sr the number of screws to lay out.
        Dim b_Sr As Single
        Dim n_Sr As Integer
        Dim Statik_VM_akt As PrivateVM_Abstaende
        Dim einseitig As Boolean

        '--------------------------------------------------------
        'Skalieren
        '--------------------------------------------------------
        Dim BaseHeight As Single = PageProperties.BruttoHeight - PicScale * (36 + 50)
        Dim BaseWidth As Single = PageProperties.BruttoWidth - PicScale * (124)

        ' With GeoFromInput the entered values are drawn as they are, with no range checks; only
        ' the a_r placeholder below applies.
        If GeoFromInput Then
            '----------------------------------------------------
            'Auslesen der Geometrie-Textboxen
            '----------------------------------------------------
            h = Geo.b
            b = Geo.h
            h_1 = Geo.h_1
            n = Geo.n
            ' While the a_r box is being edited and still holds 0, a gap of 10 is drawn so the
            ' notch keeps a width; the a_r label still shows Geo.a_r.
            If (Geo.a_r = 0 And NameOfCurTBox = "txt_ar") Then
                a_r = 10
            Else
                a_r = Geo.a_r
            End If
            a_1 = Geo.a_1
            d_VM = Geo.d_VM
            t_VM = Geo.t_VM
        Else
            '----------------------------------------------------
            'Geometrie auf Default-Werte setzen
            '----------------------------------------------------
            If Geo.b > 0 And Geo.h > 0 Then
                h = Geo.b
                b = Geo.h
            Else
                b = 24
                h = b / 2
            End If
            ' h_1 must exceed b/3; any value at or below it, including 0, is raised to b/3.
            If Geo.h_1 > 0 And Geo.h_1 > b / 3 Then
                h_1 = Geo.h_1
            Else
                h_1 = b / 3
            End If
            If Geo.n > 0 Then
                n = Geo.n
            Else
                n = 1
            End If
            ' a_1 is recomputed when the hole rows would run past the depth b, or when it is 0.
            ' The n spacings then share b − h_1 evenly; b = 24, h_1 = 8, n = 2 gives a_1 = 8.
            If h_1 + n * Geo.a_1 > b Or Geo.a_1 = 0 Then
                a_1 = (b - h_1) / n
            Else
                a_1 = Geo.a_1
            End If
            If (Geo.a_r = 0 And NameOfCurTBox = "txt_ar") Then
                a_r = 10
            Else
                a_r = Geo.a_r
            End If
            If Geo.d_VM > 0 Then
                d_VM = Geo.d_VM
            Else
                d_VM = 0.4
            End If
            ' t_VM must lie strictly between 0 and h, otherwise it becomes one third of h.
            If Geo.t_VM > 0 And Geo.t_VM < h Then
                t_VM = Geo.t_VM
            Else
                t_VM = h / 3
            End If
        End If
        einseitig = Geo.einseitig

        '-------------------------------------------------
        'e-Wert
        '-------------------------------------------------
        If a_r = 0 Then
            e = 0.2 * b
        Else
            e = 0.2 * a_r
        End If

        '---------------------------------------------------------------------------------------------
        'Schraubendaten in Abhaengigkeit, ob Schraube ausgewaehlt (Listing ist brutto) oder nicht
        '---------------------------------------------------------------------------------------------
        If SelSr Then
            '----------------------------------------------------
            'Daten der ausgewaehlten Schraube (Listing) auslesen
            '----------------------------------------------------
            d_1 = SrListe(SrIndex).d_1
            b_Sr = SrListe(SrIndex).b
            n_Sr = SrListe(SrIndex).Anzahl

        Else
            '----------------------------------------------------
            'Default Werte
            '----------------------------------------------------
            d_1 = 0.6
            b_Sr = 0.7 * b
            n_Sr = 4

        End If

        '-------------------------------------------------------------------------------------
        'Daten fuer Grafik-Ketten initialisieren - Groesse von der Anzahl der Masslinien abh.
        '-------------------------------------------------------------------------------------

        '--------------------------------------------------------------
        'Definition der Anzahl der Masslinien fuer Geometriekoordinaten
        '--------------------------------------------------------------
        Dim anzMasslinenGeo As Integer = 5
        ReDim BemKetten(anzMasslinenGeo)

        '-----------------------------------------------------
        'Globalen Skalierungsfaktor fuer die Grafik ermitteln
        '-----------------------------------------------------
        Dim PicScaleMin As Single
        ' The horizontal fit covers both views side by side. The vertical fit covers 1.5 b: the
        ' beam plus the member hanging 0.5 b below it. The smaller factor is copied into both, so
        ' x and y share one scale and the proportions hold.
        Dim PicScale1 As Single = (BaseWidth) / (1.4 * a_r + 1.5 * b + 1.5 * h)
        Dim PicScale2 As Single = (BaseHeight) / (1.5 * b)
        PicScaleMin = AllgemeineRoutinenClass.Min(PicScale1, PicScale2)
        PicScale1 = PicScaleMin
        PicScale2 = PicScaleMin

        '-----------------------------------------------
        'Anfangsverschiebung der Grafik auf 0-Punkt
        '-----------------------------------------------
        KPt1.X = 0
        KPt1.Y = 0
        ' Splits the width between the left view (2e + a_r + 1.5 b) and the right section (1.5 h)
        ' in proportion. With e = 2, a_r = 10, b = 24, h = 12 the boundary lies at 50/68 of
        ' BaseWidth, plus the fixed offset.
        Dim startx As Single = PicScale * (54) + (2 * e + a_r + 1.5 * b) / (2 * e + a_r + 1.5 * b + 1.5 * h) * BaseWidth
        '-----------------------------------------------------------------
        'Durchlauf 0
        '       Druck des Grundkoerpers des Nachweises, oberer Haelfte
        '-----------------------------------------------------------------
        '-----------------------------------------------------
        'Mastkoordinaten definieren
        '-----------------------------------------------------
        Dim Pkt(7) As PointF
        'Punkt 0
        Pkt(0).X = startx - PicScale * (16)
        ' The eight points trace the beam outline. From the lower right corner Pkt(0) it runs 0.75
        ' b left, then up into the notch to 0.9 h_1 below the top, across 2e + a_r, and back down.
        ' It then runs another 0.75 b left, up the full depth b, and back right along the top. The
        ' bottom edge lies 0.5 b above the baseline used below.
        Pkt(0).Y = PageProperties.BruttoHeight - PicScale * (36 + 12) - 0.5 * b * PicScale2
        'Punkt 1
        Pkt(1).X = Pkt(0).X - 0.75 * b * PicScale1
        Pkt(1).Y = Pkt(0).Y
        'Punkt 2
        Pkt(2).X = Pkt(1).X
        Pkt(2).Y = Pkt(1).Y - (b - 0.9 * h_1) * PicScale2
        'Punkt 3
        Pkt(3).X = Pkt(2).X - (2 * e + a_r) * PicScale1
        Pkt(3).Y = Pkt(2).Y
        'Punkt 4
        Pkt(4).X = Pkt(3).X
        Pkt(4).Y = Pkt(1).Y
        'Punkt 5
        Pkt(5).X = Pkt(4).X - 0.75 * b * PicScale1
        Pkt(5).Y = Pkt(4).Y
        'Punkt 6
        Pkt(6).X = Pkt(5).X
        Pkt(6).Y = Pkt(5).Y - b * PicScale2
        'Punkt 7
        Pkt(7).X = Pkt(0).X
        Pkt(7).Y = Pkt(6).Y

        'Mittelpunkt fuer bemassung Fuegeholzhoehe
        KPt3.X = (Pkt(3).X + Pkt(2).X) / 2
        KPt3.Y = Pkt(0).Y

        '------------------------------
        'Balkenabschnitt zeichnen
        '------------------------------
        Call draw_Balkenabschnitt(Display, KPt1, 0, Pkt, "22222S2S", MyColorTimberSH, MyColorBlack)

        'Bemassung des Nachweises im 1. Durchlauf
        '-------------------------------------------------------
        'Hoehe
        '-------------------------------------------------------
        BemKetten(0).NameOfTextBox = "txt_h"
        BemKetten(0).BasePnt1 = Pkt(0)
        BemKetten(0).BasePnt2 = Pkt(7)
        BemKetten(0).BemText = Geo.h.ToString("0.0")
        BemKetten(0).Angle = 90
        BemKetten(0).Distance = PicScale * BEM_Distance
        BemKetten(0).AltPos = "L"c

        '-------------------------------------------------------
        ' Randabstand a_r
        '-------------------------------------------------------
        BemKetten(1).NameOfTextBox = "txt_ar"
        ' The a_r chain spans the two hole centres, each e inside the notch edges, on the
        ' baseline.
        BemKetten(1).BasePnt1.X = Pkt(3).X + e * PicScale1
        BemKetten(1).BasePnt1.Y = PageProperties.BruttoHeight - PicScale * (36 + 12)
        BemKetten(1).BasePnt2.X = Pkt(2).X - e * PicScale1
        BemKetten(1).BasePnt2.Y = BemKetten(1).BasePnt1.Y
        BemKetten(1).BemText = Geo.a_r.ToString("0.0")
        BemKetten(1).Angle = 0
        BemKetten(1).Distance = PicScale * BEM_Distance
        BemKetten(1).AltPos = "L"c

        'Abstaende h_1 und a_1
        '----------------------------------------------------
        BemKetten(2).NameOfTextBox = "txt_h1"
        ' Pkt(3).Y is 0.9 h_1 below the beam top, so adding 0.1 h_1 puts BasePnt1 exactly h_1
        ' below the top; the chain runs from there up to Pkt(6) on the left edge.
        BemKetten(2).BasePnt1.X = Pkt(6).X
        BemKetten(2).BasePnt1.Y = Pkt(3).Y + 0.1 * h_1 * PicScale2
        BemKetten(2).BasePnt2 = Pkt(6)
        BemKetten(2).BemText = Geo.h_1.ToString("0.0")
        BemKetten(2).Angle = 90
        BemKetten(2).Distance = -PicScale * BEM_Distance
        BemKetten(2).AltPos = "R"c

        BemKetten(5).NameOfTextBox = "txt_a1"
        ' The a_1 chain continues downward by a_1 from the end of the h_1 chain, giving the
        ' distance from the first to the second hole row.
        BemKetten(5).BasePnt1.X = Pkt(6).X
        BemKetten(5).BasePnt1.Y = Pkt(3).Y + (0.1 * h_1 + a_1) * PicScale2
        BemKetten(5).BasePnt2 = BemKetten(2).BasePnt1
        BemKetten(5).BemText = Geo.a_1.ToString("0.0")
        BemKetten(5).Angle = 90
        BemKetten(5).Distance = -PicScale * BEM_Distance
        BemKetten(5).AltPos = "L"c

        'Ansicht des Nachweises im 1. Durchlauf
        '----------------------------------------------------
        ReDim Preserve Pkt(3)
        Pkt(0) = Pkt(2)
        Pkt(2) = Pkt(3)
        Pkt(3) = Pkt(0)
        Pkt(0).X = Pkt(3).X
        Pkt(0).Y = PageProperties.BruttoHeight - PicScale * (36 + 12)
        Pkt(1).X = Pkt(2).X
        Pkt(1).Y = Pkt(0).Y
        Call draw_Balkenabschnitt(Display, KPt1, 0, Pkt, "S222", MyColorTimberSH, MyColorBlack)


        'Bohrungen in der Ansicht
        '-------------------------------------------------------
        For i = 1 To n
            KPt4.X = Pkt(2).X + (e - d_VM / 2) * PicScale1
            KPt4.Y = Pkt(0).Y - (1.5 * b - h_1 - (i - 1) * a_1 + d_VM / 2) * PicScale2
            Display.DrawEllipse(myPen, KPt4.X, KPt4.Y, d_VM * PicScaleMin, d_VM * PicScaleMin)
            KPt4.X = KPt4.X + a_r * PicScale1
            Display.DrawEllipse(myPen, KPt4.X, KPt4.Y, d_VM * PicScaleMin, d_VM * PicScaleMin)
        Next

        'Loeschertruecke nach unten verschieben
        '-------------------------------------------------------
        ReDim Preserve Pkt(3)
        ' The right view starts 32 unscaled units plus one strip width (0.25 h) right of startx.
        ' The four points form the section, h wide and b tall, at the same height as the beam.
        Pkt(0).X = startx + 32 + 0.25 * h * PicScale1
        Pkt(0).Y = PageProperties.BruttoHeight - PicScale * (36 + 12) - 0.5 * b * PicScale2
        Pkt(1).X = Pkt(0).X
        Pkt(1).Y = Pkt(0).Y - b * PicScale2
        Pkt(2).X = Pkt(1).X + h * PicScale1
        Pkt(2).Y = Pkt(1).Y
        Pkt(3).X = Pkt(2).X
        Pkt(3).Y = Pkt(0).Y

        'Loeschertruecke zeichnen
        '------------------------------------------------------
        Call draw_Balkenabschnitt(Display, KPt1, 0, Pkt, "2222", MyColorTimberHH, MyColorBlack)

        'Bemassung der Loeschertruecke
        '------------------------------------------------------

        'Dicke der Truecke
        '------------------------------------------------------
        BemKetten(4).NameOfTextBox = "txt_tVM"
        ' The t_VM chain runs along the bottom edge of the section from its lower left corner.
        BemKetten(4).BasePnt1 = Pkt(0)
        BemKetten(4).BasePnt2.X = Pkt(0).X + t_VM * PicScale1
        BemKetten(4).BasePnt2.Y = Pkt(0).Y
        BemKetten(4).BemText = Geo.t_VM.ToString("0.0")
        BemKetten(4).Angle = 0
        BemKetten(4).Distance = PicScale * BEM_Distance
        BemKetten(4).AltPos = "L"c

        'Ueberstand/Auflager der Loeschertruecke
        '------------------------------------------------------
        Pkt(0).Y = PageProperties.BruttoHeight - PicScale * (36 + 12)
        Pkt(1).X = Pkt(0).X - 0.25 * h * PicScale1
        Pkt(1).Y = Pkt(0).Y
        Pkt(2).X = Pkt(1).X
        Pkt(2).Y = PageProperties.BruttoHeight - PicScale * (36 + 12) - (1.5 * b - 0.9 * h_1) * PicScale2
        Pkt(3).X = Pkt(0).X
        Pkt(3).Y = Pkt(2).Y

        Call draw_Balkenabschnitt(Display, KPt1, 0, Pkt, "S222", MyColorTimberSH, MyColorBlack)

        'Bohrungen im Auflager der Loeschertruecke
        '------------------------------------------------------

        'Variablen initialisieren
        '-------------------------------------------------------
        KPt4.X = Pkt(1).X

        ' Each slot starts at the strip's outer edge and reaches t_VM into the section (width 0.25
        ' h + t_VM), at the same row heights as the holes on the left, centred vertically by
        ' d_VM/2.
        For i = 1 To n
            KPt4.Y = Pkt(0).Y - (1.5 * b - h_1 - (i - 1) * a_1) * PicScale2 - d_VM / 2 * PicScaleMin
            Display.DrawRectangle(myPen, KPt4.X, KPt4.Y, (0.25F * h + t_VM) * PicScale1, d_VM * PicScaleMin)
        Next

        '---------------------------------------------------------------------------
        ' Breite der Loeschertruecke bemassen
        '--------------------------------------------------------------------------

        BemKetten(3).NameOfTextBox = "txt_b"
        ' Pkt(0) now sits on the baseline, so the b chain spans the section width h along the
        ' bottom; its label Geo.b is the value drawn as h.
        BemKetten(3).BasePnt1 = Pkt(0)
        BemKetten(3).BasePnt2.X = Pkt(0).X + h * PicScale1
        BemKetten(3).BasePnt2.Y = Pkt(0).Y
        BemKetten(3).BemText = Geo.b.ToString("0.0")
        BemKetten(3).Angle = 0
        BemKetten(3).Distance = PicScale * BEM_Distance
        BemKetten(3).AltPos = "L"c

        ' Two-sided: Pkt(0) moves to the section's right edge and the strip is mirrored there.
        ' Pkt(0) stays at that edge, which the screw placement further down takes into account.
        If einseitig = False Then
            'Ueberstand/Auflager der Loeschertruecke auf Seite 2
            '----------------------------------------------------
            Pkt(0).X = Pkt(0).X + h * PicScale1
            Pkt(1).X = Pkt(0).X + 0.25 * h * PicScale1
            Pkt(2).X = Pkt(1).X
            Pkt(3).X = Pkt(0).X
            Call draw_Balkenabschnitt(Display, KPt1, 0, Pkt, "S222", MyColorTimberSH, MyColorBlack)

            ' Bohrungen auf Seite 2
            '-------------------------------------------------------
            KPt4.X = KPt4.X + (1.25 * h - t_VM) * PicScale1

            ' Moving KPt4.X by 1.25 h − t_VM from the left strip's outer edge lands it t_VM inside
            ' the right section edge, so each slot ends at the right strip's outer edge.
            For i = 1 To n
                KPt4.Y = Pkt(0).Y - (1.5 * b - h_1 - (i - 1) * a_1) * PicScale2 - d_VM / 2 * PicScaleMin
                Display.DrawRectangle(myPen, KPt4.X, KPt4.Y, (0.25F * h + t_VM) * PicScale1, d_VM * PicScaleMin)
            Next
        End If

        'Einzelkraft zeichnen
        '------------------------------------------------------
        Call draw_SingleForce(Display, KPt3, 0.4 * b * PicScale2, -90, IIf(NameOfCurTBox = "txt_V_d", MyColorHighlight, MyColorBlack))

        'Abstaende der Schrauben ermitteln
        '-------------------------------------------------------

        Statik_VM_akt = get_aVM_M10(SrListe(SrIndex).VM_Typ)

        Dim n_Reihen1 As Integer

        If a_r = 0 Then
            n_Reihen1 = 2
        Else
            n_Reihen1 = Math.Floor((a_r - d_VM - d_1) / (Statik_VM_akt.a1 * d_1)) + 3
        End If

        ' a1, a2 and a2c are multiples of d_1. n_Spalten1 counts screws fitting across h with edge
        ' distance a2c·d_1 and spacing a2·d_1, at least 1. With h = 12, d_1 = 0.6, a2c = 3, a2 = 5
        ' this gives floor(8.4/3) + 1 = 3.
        Dim n_Spalten1 As Integer = Math.Max(1, Math.Floor((h - 2 * Statik_VM_akt.a2c * d_1) / (Statik_VM_akt.a2 * d_1)) + 1)
        ' n_Spalten2 is the number of screws along the beam in the left view: n_Sr over
        ' n_Spalten1, rounded up. The / is floating division, so 4 over 3 gives 2. It is raised to
        ' 2 when there is more than one screw, or when there is no gap a_r.
        Dim n_Spalten2 As Integer = Math.Ceiling(n_Sr / n_Spalten1)
        If n_Spalten2 = 1 And n_Sr > 1 Then n_Spalten2 = 2

        If a_r = 0 And n_Spalten2 = 1 Then n_Spalten2 = 2

        ' n_Reihen2 is the number of screws across the section in the right view; 4 screws in 2
        ' columns gives 2.
        Dim n_Reihen2 As Integer = Math.Ceiling(n_Sr / n_Spalten2)
        If n_Sr / n_Spalten2 - n_Reihen2 > 0 Then n_Reihen2 = n_Reihen2 + 1

        '------------------------------------
        'Redim Bemassungskette
        '------------------------------------
        ReDim Preserve BemKetten(anzMasslinenGeo + (n_Spalten2 - 1) + (n_Reihen2) + 1)

        ' BemKetten now ends at 5 + n_Spalten2 + n_Reihen2, with Preserve keeping chains 0 to 5.
        ' If the row spread (n_Spalten2 − 1)·a1·d_1 fits the clear width a_r − d_VM − d_1 between
        ' the holes, the row is centred on the a_r midpoint. a_r = 10, d_VM = 0.4, d_1 = 0.6
        ' leaves 9; two screws with a1 = 5 span 3 and sit 1.5 either side.
        If (n_Spalten2 - 1) * Statik_VM_akt.a1 * d_1 < a_r - d_VM - d_1 Then

            'Schraube
            '-------------
            For i = 0 To n_Spalten2 - 1
                ' i = 0 is the leftmost screw; stepping ((n_Spalten2 − 1)/2 − i) spacings from the
                ' midpoint also centres odd counts on it.
                KPt2.X = (BemKetten(1).BasePnt1.X + BemKetten(1).BasePnt2.X) / 2 - ((n_Spalten2 - 1) / 2 - i) * Statik_VM_akt.a1 * d_1 * PicScale1
                KPt2.Y = PageProperties.BruttoHeight - PicScale * (36 + 12) - 0.5 * b * PicScale2
                Call draw_SchraubenAnsicht(Display, KPt2, -90, b_Sr * PicScale1, d_1 * PicScale2, 1, -1, 1)

                'Bemassung Schraube
                '- Kette von Punkt zu Punkt x, Erste Schraube ohne Bemassung (daher i <> 0)
                '----------------------------------------------------

                If SelSr = True And i <> 0 Then
                    Dim ii As Integer = anzMasslinenGeo + i
                    BemKetten(ii).NameOfTextBox = ""
                    BemKetten(ii).BasePnt1.X = KPt2.X - Statik_VM_akt.a1 * d_1 * PicScale1
                    BemKetten(ii).BasePnt1.Y = PageProperties.BruttoHeight - PicScale * (36 + 12) - 1.5 * b * PicScale2
                    BemKetten(ii).BasePnt2 = KPt2
                    BemKetten(ii).BemText = Statik_VM_akt.a1.ToString("0.0")
                    BemKetten(ii).Angle = 0
                    BemKetten(ii).Distance = -PicScale * BEM_Distance
                    BemKetten(ii).AltPos = "C"c

                End If
            Next i

        Else
            'Anzahl der Schrauben ermitteln
            '-------------------------
            Dim n_Reihen3 As Integer
            ' Here the row would overlap the holes. n_Reihen3 counts the screws that fit the clear
            ' width, and is 0 without a gap. If the row has more screws than that, it becomes
            ' n_Spalten2 − 2, but not below 0.
            If a_r = 0 Then
                n_Reihen3 = 0
            Else
                n_Reihen3 = Math.Floor((a_r - d_VM - d_1) / (Statik_VM_akt.a1 * d_1)) + 1
            End If

            'Schnittpunkt zwischen Schraubenlinie und Vorholzlinie ermitteln 
            '-----------------------------------------------------------------
            If n_Spalten2 - n_Reihen3 > 0 Then n_Reihen3 = System.Math.Max(0, n_Spalten2 - 2)

            ' KPt2.X briefly holds an offset in model units from the notch middle, not a pixel
            ' position. If it falls within (d_VM + d_1)/2 of the left hole at −a_r/2, a1 is
            ' recomputed from a_r, d_VM and d_1. For n_Reihen3 > 0 the new offset then equals
            ' a_r/2 + (d_VM + d_1)/2 exactly.
            If n_Reihen3 = 0 Then
                KPt2.X = -Statik_VM_akt.a1 * d_1
            Else
                KPt2.X = -((n_Reihen3 - 1) / 2 + 1) * Statik_VM_akt.a1 * d_1
            End If
            If KPt2.X > -a_r / 2 - (d_VM + d_1) / 2 And KPt2.X < -a_r / 2 + (d_VM + d_1) / 2 Then
                If n_Reihen3 = 0 Then
                    Statik_VM_akt.a1 = 2 * (a_r / 2 + (d_VM + d_1) / 2)
                Else
                    Statik_VM_akt.a1 = (a_r / 2 + (d_VM + d_1) / 2) / (((n_Reihen3 - 1) / 2 + 1) * d_1)
                End If
            End If

            '------------------------------------------------------
            'Mittelpunkt der ersten Bohrung
            '------------------------------------------------------
            KPt3.X = (BemKetten(1).BasePnt1.X + BemKetten(1).BasePnt2.X) / 2 - (n_Spalten2 - 1) / 2 * Statik_VM_akt.a1 * d_1 * PicScale1
            KPt3.Y = PageProperties.BruttoHeight - PicScale * (36 + 12) - 0.5 * b * PicScale2
            KPt2.X = (BemKetten(1).BasePnt1.X + BemKetten(1).BasePnt2.X) / 2 - (n_Spalten2 - 1) / 2 * Statik_VM_akt.a1 * d_1 * PicScale1

            'Schrauben durchlaufen
            '------------------------------------------------------
            For i = 0 To n_Spalten2 - 1
                ' Screw i lies i spacings right of the first; its chain runs from screw i − 1 to
                ' screw i.
                KPt2.X = KPt3.X + i * (Statik_VM_akt.a1 * d_1) * PicScale1
                KPt2.Y = KPt3.Y
                Call draw_SchraubenAnsicht(Display, KPt2, -90, b_Sr * PicScale1, d_1 * PicScale2, 1, -1, 1)

                'Bemassung Schraube
                '- Kette von Punkt zu Punkt x, Erste Schraube ohne Bemassung (daher i <> 0)
                '----------------------------------------------------
                If SelSr = True And i <> 0 Then
                    Dim ii As Integer = anzMasslinenGeo + i
                    BemKetten(ii).NameOfTextBox = ""
                    BemKetten(ii).BasePnt1.X = KPt3.X + (i - 1) * (Statik_VM_akt.a1 * d_1) * PicScale1
                    BemKetten(ii).BasePnt1.Y = PageProperties.BruttoHeight - PicScale * (36 + 12) - 1.5 * b * PicScale2
                    BemKetten(ii).BasePnt2 = KPt2
                    BemKetten(ii).BemText = Statik_VM_akt.a1.ToString("0.0")
                    BemKetten(ii).Angle = 0
                    BemKetten(ii).Distance = -PicScale * BEM_Distance
                    BemKetten(ii).AltPos = "C"c

                End If
            Next

        End If

        '---------------------------
        'Neues a2c berechnen
        '---------------------------
        Dim h_0 As Single
        ' a2c and a2 are stretched to fill h exactly: the leftover h_0 is split in proportion to
        ' each term of S = 2·a2c + (n_Reihen2 − 1)·a2. Example: h = 12, d_1 = 0.6, a2c = 3, a2 =
        ' 5, two screws give S = 11, h_0 = 5.4, a2c' ≈ 5.45, a2' ≈ 9.09, and 2·5.45 + 9.09 = 20 =
        ' 12/0.6. A negative h_0 shrinks both.
        h_0 = h - (2 * Statik_VM_akt.a2c + (n_Reihen2 - 1) * Statik_VM_akt.a2) * d_1

        a2c = Statik_VM_akt.a2c + (Statik_VM_akt.a2c / (2 * Statik_VM_akt.a2c + (n_Reihen2 - 1) * Statik_VM_akt.a2) * h_0 / d_1)
        a2 = Statik_VM_akt.a2 + (Statik_VM_akt.a2 / (2 * Statik_VM_akt.a2c + (n_Reihen2 - 1) * Statik_VM_akt.a2) * h_0 / d_1)

        'Werte dem Struct uebergeben
        '----------------------------------------------------------
        Statik_VM_akt.a2 = a2
        Statik_VM_akt.a2c = a2c

        'Schrauben durchrollen
        '------------------------------------------------------
        'Mittelpunkt der ersten Bohrung
        '------------------------------------------------------
        If n_Reihen2 = 1 Then
            KPt2.X = Pkt(0).X - (IIf(einseitig, -1, 1) * h * PicScale1) / 2
        Else
            KPt2.X = Pkt(0).X - (IIf(einseitig, 0, h) * PicScale1) + Statik_VM_akt.a2c * d_1 * PicScale1
        End If

        Call draw_SchraubenAnsicht(Display, KPt2, -90, b_Sr * PicScale1, d_1 * PicScale2, 1, -1, 1)
        ' The first a2c chain runs at beam-top height from the section's left edge, computed as at
        ' the start of the right view, to the first screw.
        If SelSr = True Then
            Dim ii As Integer = anzMasslinenGeo + n_Spalten2
            BemKetten(ii).NameOfTextBox = ""
            BemKetten(ii).BasePnt1.X = startx + 32 + 0.25 * h * PicScale1
            BemKetten(ii).BasePnt1.Y = PageProperties.BruttoHeight - PicScale * (36 + 12) - 1.5 * b * PicScale2
            BemKetten(ii).BasePnt2.X = KPt2.X
            BemKetten(ii).BasePnt2.Y = BemKetten(ii).BasePnt1.Y
            BemKetten(ii).BemText = Statik_VM_akt.a2c.ToString("0.0")
            BemKetten(ii).Angle = 0
            BemKetten(ii).Distance = -PicScale * BEM_Distance
            BemKetten(ii).AltPos = "L"c

        End If

        'alle weiteren Bohrungen durchlaufen
        '----------------------------------------------------
        For i = 1 To n_Reihen2 - 1
            'Pointer verschieben
            KPt2.X = KPt2.X + Statik_VM_akt.a2 * d_1 * PicScale1
            Call draw_SchraubenAnsicht(Display, KPt2, -90, b_Sr * PicScale1, d_1 * PicScale2, 1, -1, 1)

            'Bemassung Schraube
            '- Kette von Punkt zu Punkt x
            '----------------------------------------------------
            If SelSr = True Then
                Dim ii As Integer = anzMasslinenGeo + n_Spalten2 + i
                BemKetten(ii).NameOfTextBox = ""
                ' Each a2 chain starts where the chain at the previous index ended, so the entries
                ' form one continuous chain across the section.
                BemKetten(ii).BasePnt1 = BemKetten(anzMasslinenGeo + n_Spalten2 - 1 + i).BasePnt2
                BemKetten(ii).BasePnt2.X = KPt2.X
                BemKetten(ii).BasePnt2.Y = BemKetten(ii).BasePnt1.Y
                BemKetten(ii).BemText = Statik_VM_akt.a2.ToString("0.0")
                BemKetten(ii).Angle = 0
                BemKetten(ii).Distance = -PicScale * BEM_Distance
                BemKetten(ii).AltPos = "C"c

            End If
        Next i

        'Bemassung Schraube
        '- Kette von Punkt zu Punkt x
        '----------------------------------------------------
        If SelSr = True Then
            ' The closing a2c chain runs from the last screw to the section's right edge. Because
            ' of the stretching, it is as long as the first a2c chain.
            Dim ii As Integer = anzMasslinenGeo + n_Spalten2 + n_Reihen2
            BemKetten(ii).NameOfTextBox = ""
            BemKetten(ii).BasePnt1 = BemKetten(anzMasslinenGeo + n_Spalten2 + n_Reihen2 - 1).BasePnt2
            BemKetten(ii).BasePnt2.X = startx + 32 + 1.25 * h * PicScale1
            BemKetten(ii).BasePnt2.Y = BemKetten(ii).BasePnt1.Y
            BemKetten(ii).BemText = Statik_VM_akt.a2c.ToString("0.0")
            BemKetten(ii).Angle = 0
            BemKetten(ii).Distance = -PicScale * BEM_Distance
            BemKetten(ii).AltPos = "R"c

        End If

        ' Runs last, once every BemKetten entry for this drawing is filled; the screw chains carry
        ' an empty NameOfTextBox.
        Call draw_Bemassung(Display, NameOfCurTBox)

        myPen.Dispose()

    End Sub

End Module
