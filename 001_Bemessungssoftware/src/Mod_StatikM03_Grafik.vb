' Draws a to-scale elevation of a single-fastener connection onto a Graphics surface. The drawing
' shows the member at the fastener head, the layers in the joint, any reinforcement or
' intermediate layers, the fastener, the force arrows and the angle dimensions. Layer widths come
' either from the connection data or from fixed placeholder values. One uniform scale is derived
' so the geometry fits the page, then each part is drawn left to right while the module-level
' BemKetten array is filled with dimension chains. Those chains are only rendered by the final
' draw_Bemassung call, so every slot must be set before it runs.
Imports AllgemeineRoutinen

Module Mod_StatikM03_Grafik

''' <summary>
''' NameOfCurTBox selects which force, angle or setting-depth item is drawn in the highlight colour.
''' SelSr takes the fastener size from SrListe(SrIndex) instead of fixed values. PrintSrBem,
''' together with SelSr, adds two extra screw dimension chains. GeoFromInput False draws placeholder
''' widths while the labels still show the real values.
''' </summary>
Sub PaintGraphikM03(ByVal Display As Drawing.Graphics, ByVal CurCon As Statik_M03, ByVal NameOfCurTBox As String, ByVal SelSr As Boolean, ByVal PrintSrBem As Boolean, ByVal SrIndex As Integer, ByVal GeoFromInput As Boolean)

    ' gemeinsame Variablen
    Dim alfa, alfa_xy, x_rotbem, t_v As Single                '(Bemassungs)Winkel, Drehung der Klammer, Setztiefe
    Dim vert_sf_mult As Integer                               ' Multiplikator Verstaerkung
    Dim alfa_vm As Single                                     '(Bemassungs)Winkel (fuer texte) der Verbindungsmittel
    Dim SchraubenAussen As Boolean
    Dim IsHSH As Boolean = False
    Dim m_vm As Integer                                       'Multiplikator von Anzahl der Verbindungsmittel und Scherflaechen ' 1= 1Scherfuge;  2= 2Scherfugen
    Dim PosNrUp As Integer
    ' PosNrUp becomes 2 only when a screw is selected and its dimensions are printed. It reserves
    ' the last two BemKetten slots for those chains; otherwise it stays 0 and no slots are
    ' reserved.
    Dim SrBemZeichnen As Boolean = PrintSrBem                 ' Schraubenbemassung zeichnen
    If SelSr And SrBemZeichnen Then PosNrUp = 2               ' Platz fuer die Schrauben Massketten

    ' Variablen der Geometrie
    Dim s_erf, d_k, l_k As Single                             ' Gesamtdicke, Durchmesser und Laenge des Verbindungsmittels
    Dim dx_max, dx_sr, dx_uk As Single
    Dim l_x_kst, l_y_kst, l_yst, l_kst, l_ks As Single
    Dim t_Stahl, t_Holz1, t_Holz2, t_sv_x As Single

    ' Variablen der Darstellung
    Dim b_ip, h_ip As Single
    Dim persp_skal As Single                                   ' perspektivischer faktor
    Dim maximaleZeichnungBreite, maximaleZeichnungHoehe As Single
    Dim x_fuge As Single                                       ' Lage der Fuge
    Dim y_uk, y_uk1, y_uk2 As Single                           ' vermessungsYwerte fuer die Ketten
    Dim dx_breite, y_pos_sk As Single                          ' Skalierung der Kraftdarstellung

    Dim p2S1, p2S4, p3S1, p3S2 As PointF
    Dim p1, p2 As PointF                                       ' punkte zur klammerdarstellung
    Dim Null_Punkt As PointF
    Dim PPT() As PointF
    Dim PPTDummy() As PointF
    Dim AltFixPnt As PointF 'wird als alter punkt benoetigt um andere punkte als den ersten zu drehen bzw. zu verschieben

    ' Variable fuer die Bemassungsketten
    Dim cntr_ketten As Integer
    Dim Schr As Integer
    Dim J As Integer
    Dim Trans As Drawing2D.Matrix

    ' Formatierung für die Ausgabe in Word
    Dim myFormatText As String    'Formatierung der Zahlen
    Dim myFormatFaktor As Integer 'Formatfaktor punkt zu Zoll

    ' Texte und Namen der Textboxen der Bemassung
    Dim sName_t1, sName_t2 As String
    Dim sText_t1, sText_t2, sText_tV As String

    'Initialisierungswert
    SchraubenAussen = False

    Dim myPen As Pen = New Pen(Color.Black)

    ' Formatierung für die Ausgabe in Word
    myFormatFaktor = 1              'Faktor punkt / Zoll
    myFormatText = "0.0"            'Format der Textausgabe in Word

    Dim SchraubenIndex As Integer = -1
    SchraubenIndex = SrIndex

    ' Ändern der Textformatierung für die Berechnungsausgabe
    Select Case "MELLENIA"
        Case "SOLLAVO", "TORDETRO", "MELLENIA"
            myFormatFaktor = 1
            myFormatText = "0.0"
        Case "PRIROTO"
            myFormatFaktor = 10
            myFormatText = "0.0"
    End Select

    ' Zeichnungsbereich abzueglich der Raender
    maximaleZeichnungBreite = PageProperties.BruttoWidth - 131.6
    maximaleZeichnungHoehe = PageProperties.BruttoHeight - 86

    ' spezifizierung der dicken der bauteile je nach verbindungstyp
    Select Case CurCon.Connection.V_Typ
        Case "HH"
            If GeoFromInput Then
                t_Holz1 = CurCon.Connection.Holz1.t
            Else
                t_Holz1 = 8 ' Initialisierungswert für Positionsnachweis
            End If
            sText_t1 = CSng(myFormatFaktor * CurCon.Connection.Holz1.t).ToString(myFormatText)
            sName_t1 = "txt_t1"

            If GeoFromInput Then
                t_Holz2 = CurCon.Connection.Holz2.t
            Else
                t_Holz2 = 12 ' Initialisierungswert für Positionsnachweis
            End If
            sText_t2 = CSng(myFormatFaktor * CurCon.Connection.Holz2.t).ToString(myFormatText)
            sName_t2 = "txt_t2"

        Case "HHH"
            If GeoFromInput Then
                t_Holz1 = CurCon.Connection.Holz1.t
            Else
                t_Holz1 = 8                                         ' Initialisierungswert für Positionsnachweis
            End If
            sText_t1 = CSng(myFormatFaktor * CurCon.Connection.Holz1.t).ToString(myFormatText)
            sName_t1 = "txt_t2"

            If GeoFromInput Then
                t_Holz2 = CurCon.Connection.Holz2.t
            Else
                t_Holz2 = 12                                        ' Initialisierungswert für Positionsnachweis
            End If
            sText_t2 = CSng(myFormatFaktor * CurCon.Connection.Holz2.t).ToString(myFormatText)
            sName_t2 = "txt_t1"

        ' IsHSH (set for SH and SHS) and SchraubenAussen (set for HSH) later decide where
        ' reinforcement layers are omitted and how many are counted.
        Case "SH", "SHS"
            If GeoFromInput Then
                t_Holz1 = CurCon.Connection.Stahl.t
            Else
                t_Holz1 = 1                                         ' Initialisierungswert für Positionsnachweis
            End If
            sText_t1 = CSng(myFormatFaktor * CurCon.Connection.Stahl.t).ToString(myFormatText)
            sName_t1 = "txt_tSt"

            If GeoFromInput Then
                t_Holz2 = CurCon.Connection.Holz1.t
            Else
                t_Holz2 = 12                                        ' Initialisierungswert für Positionsnachweis
            End If
            sText_t2 = CSng(myFormatFaktor * CurCon.Connection.Holz1.t).ToString(myFormatText)
            sName_t2 = "txt_t2"

            IsHSH = True

        Case "HSH"
            If GeoFromInput Then
                t_Holz1 = CurCon.Connection.Holz1.t
            Else
                t_Holz1 = 8                                         ' Initialisierungswert für Positionsnachweis
            End If
            sText_t1 = CSng(myFormatFaktor * CurCon.Connection.Holz1.t).ToString(myFormatText)
            sName_t1 = "txt_t2"

            If GeoFromInput Then
                t_Holz2 = CurCon.Connection.Stahl.t
            Else
                t_Holz2 = 1                                         ' Initialisierungswert für Positionsnachweis
            End If
            sText_t2 = CSng(myFormatFaktor * CurCon.Connection.Stahl.t).ToString(myFormatText)
            sName_t2 = "txt_tSt"

            SchraubenAussen = True
    End Select

    ' t_v unterscheiden
    If GeoFromInput Then
        t_v = CurCon.Connection.VM.Setztiefe
    Else
        If CurCon.Connection.VM.Setztiefe = 0 Then
            t_v = 0
        Else
            t_v = 0.2 * t_Holz1
        End If
    End If

    ' Winkelwerte des Verbindungsmittels
    alfa = CurCon.Connection.ALFA_RAD
    alfa_xy = CurCon.Connection.ALFA_XY_RAD

    ' Dicke der Verstaerkung anpassen bzw. initialisieren
    If GeoFromInput Then
        t_sv_x = CurCon.Connection.Verstaerkung.t
        t_Stahl = CurCon.Connection.Stahl.t
        sText_tV = CSng(myFormatFaktor * t_sv_x).ToString(myFormatText)
    Else
        t_Stahl = 1                                             ' Initialisierungswert für Positionsnachweis
        If CurCon.Connection.Verstaerkung.t > 0 Then
            sText_tV = CSng(myFormatFaktor * CurCon.Connection.Verstaerkung.t).ToString(myFormatText)
        Else
            sText_tV = myFormatText
        End If
        If CurCon.Connection.ZwischenSchichtVorh Or CurCon.Connection.VerstaerkungVorh Then
            If CurCon.Connection.Verstaerkung.t > 0 Then
                t_sv_x = CurCon.Connection.Verstaerkung.t
            Else
                t_sv_x = 1                                      ' Initialisierungswert für Positionsnachweis
            End If
        Else
            t_sv_x = 0
        End If
    End If

    ' Muliplikation der Verstaerkung
    If CurCon.Connection.ZwischenSchichtVorh Then
        vert_sf_mult = 1
    Else
        If CurCon.Connection.VerstaerkungVorh Then
            If IsHSH Or SchraubenAussen Then
                vert_sf_mult = 1
            Else
                vert_sf_mult = 2
            End If
        Else
            vert_sf_mult = 0
        End If
    End If

    '########## Beginn Winkelfunktionstermini ##########
    If CurCon.Connection.VM.Klammer30Gedreht Then
        If alfa = 0 Then
            x_rotbem = Math.PI / 6             ' 30 Grad
            alfa_vm = x_rotbem
        ElseIf alfa < Math.PI / 3 Then
            x_rotbem = Math.PI / 1.2 ' grosser winkel ! ausnahme, da stumpfer Winkel
            alfa_vm = x_rotbem - alfa
        Else
            x_rotbem = alfa / 2
            alfa_vm = x_rotbem
        End If
    Else
        x_rotbem = 0
        alfa_vm = alfa
    End If
    '########## Ende Winkelfunktionstermini ##########

    ' Gesamtdicke je nach charakteristischem fall
    Select Case CurCon.Connection.V_Typ
        Case "HH", "SH"
            If CurCon.Connection.ScherflaechenMultiplikator = 1 Then
                s_erf = t_Holz1 + t_Holz2 + vert_sf_mult * t_sv_x
                m_vm = 1
            Else
                s_erf = 2 * (t_Holz1 + (t_Holz2 / 2) + vert_sf_mult * t_sv_x)
                m_vm = 2
            End If

        Case "HHH", "HSH", "SHS"
            s_erf = 2 * (t_Holz1 + (t_Holz2 / 2) + vert_sf_mult * t_sv_x)
            m_vm = 2
    End Select

    ' Without a selected screw, fixed values are used and SchraubenIndex is set to -1 for the
    ' screw view. The length is then one shear section minus the setting depth, e.g. 22 / 1 - 1.6
    ' = 20.4. dx_max = Max(6, 8, 12) = 12 sets the height of the head-side strip.
    If SelSr Then
        d_k = SrListe(SrIndex).d_1
        l_k = SrListe(SrIndex).l_s
        dx_max = AllgemeineRoutinenClass.Max(10 * d_k, t_Holz1, t_Holz2)
        dx_sr = dx_max
    Else
        d_k = 0.6
        SchraubenIndex = -1
        l_k = s_erf / CurCon.Connection.ScherflaechenMultiplikator - t_v
        dx_max = AllgemeineRoutinenClass.Max(10 * d_k, t_Holz1, t_Holz2)
        dx_sr = dx_max
    End If

    ' Anfangsparameter zur Schraubenlage
    l_x_kst = dx_sr + 15 * d_k * Math.Cos(alfa) + dx_max / 2 * Math.Sin(alfa)
    l_y_kst = dx_max / 2 * Math.Sin(alfa) + dx_sr

    ' Alfa 0 and exactly 90° (compared as Single) are handled apart because the general formula
    ' divides by Sin, Tan and Cos of alfa.
    Select Case alfa
        Case 0
            l_yst = 3 * dx_sr                                                              ' lage schraube 1
            l_y_kst = l_yst
        Case CSng(Math.PI / 2)                                                             '90 grad lage schraube 1
            l_yst = 1.5 * dx_sr
            l_y_kst = l_x_kst
        Case Else
            ' The head position is capped at 3 * dx_sr. Example at 45° with dx_sr 12: 16.97 +
            ' Min(8.49, 16.97) = 25.46, below the cap of 36.
            l_yst = Math.Min(3 * dx_sr, dx_sr / Math.Sin(alfa) + AllgemeineRoutinenClass.Min(dx_sr / (2 * Math.Cos(alfa)), dx_sr / Math.Sin(alfa))) ' lage schraube 1
            l_y_kst = Math.Min(l_y_kst + (dx_sr / Math.Tan(alfa)), l_yst)
    End Select                                                                             ' ende sonderfaelle

    l_kst = l_x_kst + l_y_kst                                                              ' gesamtlaenge oberer teil
    ' dx_uk is clamped to zero so a steep fastener never pushes the baseline below the drawing
    ' area.
    dx_uk = dx_max / 2 * Math.Cos(alfa) + 15 * d_k * Math.Sin(alfa) - dx_sr / 2             ' restabstand von unterem punkt
    If dx_uk < 0 Then
        dx_uk = 0
    End If
    ' l_ks is the total height needed. It combines the rotated head block and the larger bottom
    ' allowance of dx_uk, 15 * d_k and dx_sr / 2.
    l_ks = l_yst * Math.Sin(alfa) + dx_max * Math.Cos(alfa) + Math.Max(Math.Max(dx_uk, 15 * d_k), dx_sr / 2)

    ' skalierungs und perspektiv-Faktoren 1:1 Skalierung
    b_ip = maximaleZeichnungBreite / (s_erf + l_kst)
    h_ip = maximaleZeichnungHoehe / l_ks
    persp_skal = AllgemeineRoutinenClass.Min(b_ip, h_ip)
    b_ip = persp_skal
    h_ip = persp_skal

    ' Bemassungsketten anlegen
    ReDim BemKetten(PosNrUp + m_vm + CurCon.Connection.ScherflaechenMultiplikator * vert_sf_mult * (Len(CurCon.Connection.V_Typ) - 1) + 1)

    ' Startpunkt setzen
    Null_Punkt.X = 0
    Null_Punkt.Y = 0

    ' Lage der Fuge
    x_fuge = 61.6 + l_kst / (l_kst + s_erf) * maximaleZeichnungBreite

    ' Punkt S1 - Kopfpunkt der schraube
    p2S1.X = x_fuge - 16 - l_y_kst * b_ip
    p2S1.Y = PageProperties.BruttoHeight - 48 - (dx_uk + dx_sr / 2) * h_ip

    ' Ansatzpunkt des Verbindungsmittels in der Fuge
    p3S1.X = x_fuge + 32 + t_v * b_ip
    p3S1.Y = p2S1.Y

    ' Bauteil am Schraubenkopf
    ReDim PPT(3)
    PPT(0).X = p2S1.X + l_y_kst * b_ip
    PPT(0).Y = PageProperties.BruttoHeight - 48 - dx_uk * h_ip
    PPT(1).X = PPT(0).X - l_kst * b_ip
    PPT(1).Y = PPT(0).Y
    PPT(2).X = PPT(1).X
    PPT(2).Y = PPT(1).Y - dx_sr * h_ip
    PPT(3).X = PPT(0).X
    PPT(3).Y = PPT(2).Y

    ' Screen y grows downward, so the largest y seen is kept as the line the width chains hang
    ' from.
    y_uk = PPT(0).Y                                   ' vermessungsYwert für die Ketten

    ' This chain measures the strip height; an empty text box name draws only lines with the text
    ' ten times dx_sr.
    If SelSr And SrBemZeichnen Then               'Schrauben Massskette bei selektierter Schraube
        Schr = UBound(BemKetten, 1) - 1
        BemKetten(Schr).NameOfTextBox = ""                 'leerer Name, also keine Textdarstellung nur Masselinien
        BemKetten(Schr).BasePnt1 = PPT(1)
        BemKetten(Schr).BasePnt2 = PPT(2)
        BemKetten(Schr).BemText = (10 * dx_sr).ToString("0")
        BemKetten(Schr).Angle = 90
        BemKetten(Schr).Distance = -24
        BemKetten(Schr).AltPos = "C"c                      'Abstand mittig
    End If

    draw_Balkenabschnitt(Display, Null_Punkt, 0, PPT, "2S2S", MyColorTimberSH, MyColorBlack)

    ' Bereich um den Schraubenkopf
    PPT(0).X = p2S1.X + (dx_max / 2 * Math.Sin(alfa) + l_yst * Math.Cos(alfa)) * b_ip
    PPT(0).Y = p2S1.Y + (dx_max / 2 * Math.Cos(alfa) - l_yst * Math.Sin(alfa)) * h_ip
    PPT(1).X = PPT(0).X - (l_yst + 15 * d_k) * Math.Cos(alfa) * b_ip
    PPT(1).Y = PPT(0).Y + (l_yst + 15 * d_k) * Math.Sin(alfa) * h_ip
    y_uk1 = PPT(1).Y
    PPT(2).X = PPT(1).X - dx_max * Math.Sin(alfa) * b_ip
    PPT(2).Y = PPT(1).Y - dx_max * Math.Cos(alfa) * h_ip
    PPT(3).X = PPT(0).X - dx_max * Math.Sin(alfa) * b_ip
    PPT(3).Y = PPT(0).Y - dx_max * Math.Cos(alfa) * h_ip
    y_uk2 = PPT(3).Y

    ' bestimmung des maximalen punktwertes
    y_uk = Math.Max(y_uk, PPT(1).Y)

    ' zusätzliche variablen zur ueberpruefung der skalierung
    dx_breite = 0.9 * (p3S1.X + b_ip * t_Holz1 / 2 - (x_fuge - 16))
    y_pos_sk = p2S1.Y - PicScale * 38
    ' The longer arrow is shortened so the lengths keep the ratio V_d : N_d. With N_d zero the
    ' Single division yields infinity, the test fails, and dx_breite becomes 0 when V_d is
    ' nonzero.
    If y_pos_sk > (dx_breite / CurCon.N_d * CurCon.V_d) Then ' pruefung der skalierung bei den beiden kraftgroessen
        If dx_breite <> 0 Then
            y_pos_sk = dx_breite / CurCon.N_d * CurCon.V_d
        End If
    Else
        If y_pos_sk <> 0 Then
            dx_breite = y_pos_sk / CurCon.V_d * CurCon.N_d
        End If
    End If

    If SelSr And SrBemZeichnen Then              'Schrauben Massskette bei selektierter Schraube
        ' The second screw chain measures dx_max across the rotated block. It sits on the opposite
        ' side when alfa is 0 and is drawn at alfa − 90°.
        Schr = UBound(BemKetten, 1)
        BemKetten(Schr).NameOfTextBox = ""       'leerer Name, also keine Textdarstellung
        If alfa = 0 Then                         'setzen der Bemassungstiefe in Abhängigkeit vom Winkel
            BemKetten(Schr).BasePnt1 = PPT(3)
            BemKetten(Schr).BasePnt2 = PPT(0)
            BemKetten(Schr).Distance = -24
        Else
            BemKetten(Schr).BasePnt1 = PPT(2)
            BemKetten(Schr).BasePnt2 = PPT(1)
            BemKetten(Schr).Distance = +24
        End If
        BemKetten(Schr).BemText = (10 * dx_max).ToString("0")
        BemKetten(Schr).Angle = (alfa / Math.PI * 180) - 90       'Winkel der Bemassung -90 Grad zur Schraubendarstellung
        BemKetten(Schr).AltPos = "C"c                             'Abstand mittig
    End If

    draw_Balkenabschnitt(Display, Null_Punkt, 0, PPT, "222S", MyColorTimberSH, MyColorBlack)

    ' Kopfdarstellung des Verbindungsmittels
    If SrListe(SrIndex).VM_Grp = 6 Then
        Trans = Display.Transform
        Display.ResetTransform()
        Display.TranslateTransform(p2S1.X, p2S1.Y)
        Display.RotateTransform((-x_rotbem * 180) / Math.PI)
        Display.DrawEllipse(myPen, -SrListe(SrIndex).d_k / 2 * persp_skal, -d_k / 2 * persp_skal, d_k * persp_skal, d_k * persp_skal)
        Display.DrawEllipse(myPen, (SrListe(SrIndex).d_k / 2 - d_k) * persp_skal, -d_k / 2 * persp_skal, d_k * persp_skal, d_k * persp_skal)
        Display.DrawLine(myPen, (-SrListe(SrIndex).d_k / 2 + d_k / 2) * persp_skal, -d_k / 2 * persp_skal, (SrListe(SrIndex).d_k / 2 - d_k / 2) * persp_skal, -d_k / 2 * persp_skal)
        Display.DrawLine(myPen, (-SrListe(SrIndex).d_k / 2 + d_k / 2) * persp_skal, d_k / 2 * persp_skal, (SrListe(SrIndex).d_k / 2 - d_k / 2) * persp_skal, d_k / 2 * persp_skal)
        Display.Transform = Trans
    Else
        'Kopfform Schrauben
        If SrListe(SrIndex).Kopfform = "Sechskantkopf" Then
            ReDim PPTDummy(5)
            AltFixPnt.X = p2S1.X
            AltFixPnt.Y = p2S1.Y
            'Uebergabe Punkt, Breite, SkalierungFaktor, PPT Punkt array als Referenz
            get_PointsSechskant(AltFixPnt, 2 * SrListe(SrIndex).d_1, persp_skal, PPTDummy)
            Display.DrawPolygon(myPen, PPTDummy)
        Else
            ' Schraubendarstellung Kreis
            p2S4.X = p2S1.X - d_k * b_ip
            p2S4.Y = p2S1.Y - d_k * h_ip
            Display.DrawEllipse(myPen, p2S4.X, p2S4.Y, 2 * d_k * b_ip, 2 * d_k * h_ip)
        End If
    End If

    ' erstes Bauteil
    PPT(0).X = x_fuge + 32
    PPT(0).Y = y_uk1
    PPT(1).X = PPT(0).X
    PPT(1).Y = y_uk2
    PPT(2).X = PPT(1).X + (t_Holz1 * b_ip)
    PPT(2).Y = PPT(1).Y
    PPT(3).X = PPT(2).X
    PPT(3).Y = PPT(0).Y

    ' Ueberpruefung ob alfa null
    If alfa = 0 Then
        draw_Balkenabschnitt(Display, Null_Punkt, 0, PPT, "2222", MyColorTimberHH, MyColorBlack)
    Else
        draw_Balkenabschnitt(Display, Null_Punkt, 0, PPT, "2S22", MyColorTimberSH, MyColorBlack)
    End If

    ' Bemassung des ersten Bauteils
    J = 0
    BemKetten(J).NameOfTextBox = sName_t1
    BemKetten(J).BasePnt1.X = PPT(0).X
    BemKetten(J).BasePnt1.Y = y_uk
    BemKetten(J).BasePnt2.X = PPT(3).X
    BemKetten(J).BasePnt2.Y = y_uk
    BemKetten(J).BemText = sText_t1
    BemKetten(J).Angle = 0
    BemKetten(J).Distance = 24
    BemKetten(J).AltPos = "L"c

    ' Bemassung der Setztiefe txt_sVM
    J = UBound(BemKetten, 1) - PosNrUp
    BemKetten(J).NameOfTextBox = "txt_sVM"
    BemKetten(J).BasePnt1 = PPT(1)
    ' While its text box is active and the depth is zero, the chain spans half of t_Holz1 so the
    ' highlighted dimension is still visible.
    If NameOfCurTBox = "txt_sVM" And t_v = 0 Then
        BemKetten(J).BasePnt2.X = PPT(1).X + b_ip * t_Holz1 / 2
    Else
        BemKetten(J).BasePnt2.X = PPT(1).X + b_ip * t_v
    End If
    BemKetten(J).BasePnt2.Y = PPT(1).Y
    BemKetten(J).BemText = (myFormatFaktor * CurCon.Connection.VM.Setztiefe).ToString(myFormatText)
    BemKetten(J).Angle = 0
    BemKetten(J).Distance = -18
    BemKetten(J).AltPos = "L"c

    ' Verstaerkung am ersten Bauteil
    If CurCon.Connection.VerstaerkungVorh And Not IsHSH Then
        PPT(0).X = PPT(2).X
        PPT(1).X = PPT(0).X
        PPT(2).X = PPT(0).X + (t_sv_x * b_ip)
        PPT(3).X = PPT(2).X
        If alfa = 0 Then
            draw_Balkenabschnitt(Display, Null_Punkt, 0, PPT, "2222", MyColorTimberVHH, MyColorBlack)
        Else
            draw_Balkenabschnitt(Display, Null_Punkt, 0, PPT, "2S22", MyColorTimberVSH, MyColorBlack)
        End If

        J = m_vm + 1
        BemKetten(J).NameOfTextBox = "txt_t3"
        BemKetten(J).BasePnt1.X = PPT(0).X
        BemKetten(J).BasePnt1.Y = y_uk
        BemKetten(J).BasePnt2.X = PPT(3).X
        BemKetten(J).BasePnt2.Y = y_uk
        BemKetten(J).BemText = sText_tV
        BemKetten(J).Angle = 0
        BemKetten(J).Distance = 24
        BemKetten(J).AltPos = "C"c

        cntr_ketten = cntr_ketten + 1

    End If

    ' drittes Bauteil bei zweischnittigen Verbindungen
    If CurCon.Connection.V_Typ = "HHH" Or CurCon.Connection.V_Typ = "HSH" Or CurCon.Connection.V_Typ = "SHS" Or CurCon.Connection.ScherflaechenMultiplikator = 2 Then

        PPT(0).X = x_fuge + 32 + (t_Holz1 + t_Holz2 + 2 * vert_sf_mult * t_sv_x) * b_ip
        PPT(0).Y = y_uk1
        PPT(1).X = PPT(0).X
        PPT(1).Y = y_uk2
        PPT(2).X = PPT(1).X + (t_Holz1 * b_ip)
        PPT(2).Y = PPT(1).Y
        PPT(3).X = PPT(2).X
        PPT(3).Y = PPT(0).Y

        ' The second fastener starts inside the third part's outer edge, offset by the setting
        ' depth, and is drawn turned by 180°.
        p3S2.X = PPT(2).X - t_v * b_ip
        p3S2.Y = p3S1.Y

        ' Ueberpruefung ob alfa null
        If alfa = 0 Then
            draw_Balkenabschnitt(Display, Null_Punkt, 0, PPT, "2222", MyColorTimberHH, MyColorBlack)
        Else
            draw_Balkenabschnitt(Display, Null_Punkt, 0, PPT, "2S22", MyColorTimberSH, MyColorBlack)
        End If

        J = 2
        BemKetten(J).NameOfTextBox = sName_t1
        BemKetten(J).BasePnt1.X = PPT(0).X
        BemKetten(J).BasePnt1.Y = y_uk
        BemKetten(J).BasePnt2.X = PPT(3).X
        BemKetten(J).BasePnt2.Y = y_uk
        BemKetten(J).BemText = sText_t1
        BemKetten(J).Angle = 0
        BemKetten(J).Distance = 24
        BemKetten(J).AltPos = "R"c

        ' Verstaerkung am dritten Bauteil
        If CurCon.Connection.VerstaerkungVorh And Not IsHSH Then
            PPT(1).X = PPT(0).X
            PPT(2).X = PPT(0).X - (t_sv_x * b_ip)
            PPT(3).X = PPT(2).X
            If alfa = 0 Then
                draw_Balkenabschnitt(Display, Null_Punkt, 0, PPT, "2222", MyColorTimberVHH, MyColorBlack)
            Else
                draw_Balkenabschnitt(Display, Null_Punkt, 0, PPT, "2S22", MyColorTimberVSH, MyColorBlack)
            End If

            J = m_vm + 1 + cntr_ketten
            BemKetten(J).NameOfTextBox = "txt_t3"
            BemKetten(J).BasePnt1.X = PPT(3).X
            BemKetten(J).BasePnt1.Y = y_uk
            BemKetten(J).BasePnt2.X = PPT(0).X
            BemKetten(J).BasePnt2.Y = y_uk
            BemKetten(J).BemText = sText_tV
            BemKetten(J).Angle = 0
            BemKetten(J).Distance = 24
            BemKetten(J).AltPos = "C"c

            cntr_ketten = cntr_ketten + 1

        End If

    End If

    ' mittleres Bauteil
    PPT(0).X = x_fuge + 32 + (t_Holz1 + vert_sf_mult * t_sv_x) * b_ip
    PPT(0).Y = PageProperties.BruttoHeight - 48 - dx_uk * h_ip
    PPT(1).X = PPT(0).X
    PPT(1).Y = PPT(0).Y - dx_sr * h_ip
    PPT(2).X = PPT(1).X + t_Holz2 * b_ip
    PPT(2).Y = PPT(1).Y
    PPT(3).X = PPT(2).X
    PPT(3).Y = PPT(0).Y
    draw_Balkenabschnitt(Display, Null_Punkt, 0, PPT, "2222", MyColorTimberHH, MyColorBlack)

    J = 1
    BemKetten(J).NameOfTextBox = sName_t2
    BemKetten(J).BasePnt1.X = PPT(0).X
    ' BemKetten(0).BasePnt1.Y was set to y_uk, so all width chains share one line.
    BemKetten(J).BasePnt1.Y = BemKetten(0).BasePnt1.Y
    BemKetten(J).BasePnt2.X = PPT(3).X
    BemKetten(J).BasePnt2.Y = BemKetten(J).BasePnt1.Y
    BemKetten(J).BemText = sText_t2
    BemKetten(J).Angle = 0
    BemKetten(J).Distance = 24
    BemKetten(J).AltPos = "C"c

    ' Verstaerkung bzw. Zwischenschicht vor dem mittleren Bauteil
    If CurCon.Connection.VerstaerkungVorh And Not SchraubenAussen Or CurCon.Connection.ZwischenSchichtVorh Then
        PPT(1).X = PPT(0).X
        PPT(2).X = PPT(0).X - t_sv_x * b_ip
        PPT(3).X = PPT(2).X
        draw_Balkenabschnitt(Display, Null_Punkt, 0, PPT, "2222", MyColorTimberVHH, MyColorBlack)

        J = m_vm + 1 + cntr_ketten
        BemKetten(J).NameOfTextBox = "txt_t3"
        BemKetten(J).BasePnt1.X = PPT(3).X
        BemKetten(J).BasePnt1.Y = y_uk
        BemKetten(J).BasePnt2.X = PPT(0).X
        BemKetten(J).BasePnt2.Y = y_uk
        BemKetten(J).BemText = sText_tV
        BemKetten(J).Angle = 0
        BemKetten(J).Distance = 24
        BemKetten(J).AltPos = "C"c

        cntr_ketten = cntr_ketten + 1
    End If

    ' Verstaerkung bzw. Zwischenschicht hinter dem mittleren Bauteil
    If (Len(CurCon.Connection.V_Typ) = 3 Or CurCon.Connection.ScherflaechenMultiplikator = 2) And ((CurCon.Connection.ZwischenSchichtVorh Or CurCon.Connection.VerstaerkungVorh) And Not SchraubenAussen) Then
        PPT(0).X = PPT(0).X + t_Holz2 * b_ip
        PPT(1).X = PPT(0).X
        PPT(2).X = PPT(0).X + t_sv_x * b_ip
        PPT(3).X = PPT(2).X
        draw_Balkenabschnitt(Display, Null_Punkt, 0, PPT, "2222", MyColorTimberVHH, MyColorBlack)

        J = m_vm + 1 + cntr_ketten
        BemKetten(J).NameOfTextBox = "txt_t3"
        BemKetten(J).BasePnt1.X = PPT(0).X
        BemKetten(J).BasePnt1.Y = y_uk
        BemKetten(J).BasePnt2.X = PPT(3).X
        BemKetten(J).BasePnt2.Y = y_uk
        BemKetten(J).BemText = sText_tV
        BemKetten(J).Angle = 0
        BemKetten(J).Distance = 24
        BemKetten(J).AltPos = "C"c
    End If

    'Verbindungsmittel in der Ansicht, Schrauben oder Klammern
    If SrListe(SrIndex).VM_Grp = 6 Then
        p1 = p3S1
        p2 = p3S1
        p1.Y = p3S1.Y - SrListe(SrIndex).d_k / 2 * Math.Sin(x_rotbem) * h_ip
        p2.Y = p3S1.Y + SrListe(SrIndex).d_k / 2 * Math.Sin(x_rotbem) * h_ip
        draw_KlammerAnsicht(Display, p1, p2, 0, l_k * b_ip, d_k * h_ip, 1)

        If CurCon.Connection.ScherflaechenMultiplikator = 2 Then

            p1 = p3S2
            p2 = p3S2
            p1.Y = p3S2.Y - SrListe(SrIndex).d_k / 2 * Math.Sin(x_rotbem) * h_ip
            p2.Y = p3S2.Y + SrListe(SrIndex).d_k / 2 * Math.Sin(x_rotbem) * h_ip
            draw_KlammerAnsicht(Display, p1, p2, 180, l_k * b_ip, d_k * h_ip, 1)

        End If

    Else
        draw_SchraubenAnsicht(Display, p3S1, 0, l_k * b_ip, d_k * h_ip, 1, SchraubenIndex, persp_skal)
        If CurCon.Connection.ScherflaechenMultiplikator = 2 Then
            draw_SchraubenAnsicht(Display, p3S2, 180, l_k * b_ip, d_k * h_ip, 1, SchraubenIndex, persp_skal)
        End If
    End If

    ' Angriffspunkt der Normalkraft
    p3S1.X = p3S1.X + b_ip * t_Holz1 / 2

    ' Einzeichnen eines möglichen highlightes, ansonsten paintcolor
    If (CurCon.V_d <> 0) Or (NameOfCurTBox = "txt_V_d") Then
        draw_SingleForce(Display, p2S1, y_pos_sk, (alfa + alfa_xy) * 180 / Math.PI, IIf(NameOfCurTBox = "txt_V_d", MyColorHighlight, MyColorBlack))
    End If
    If (CurCon.N_d <> 0) Or (NameOfCurTBox = "txt_N_d") Then
        draw_SingleForce(Display, p3S1, dx_breite, 180, IIf(NameOfCurTBox = "txt_N_d", MyColorHighlight, MyColorBlack))
    End If

    ' winkel alfa und alfaxy einzeichnen und bemassen
    If (alfa <> 0) Or (NameOfCurTBox = "txt_ALFA1") Then
        WinkelBemassung(Display, p2S1, 0, alfa / Math.PI * 180, AllgemeineRoutinenClass.Max(l_y_kst, l_yst) * persp_skal + 24, (alfa / Math.PI * 180).ToString("0.0"), IIf(NameOfCurTBox = "txt_ALFA1", MyColorHighlight, MyColorBlack))
    End If
    If (alfa_xy <> 0) Or (NameOfCurTBox = "txt_ALFA_XY") Then
        WinkelBemassung(Display, p2S1, alfa / Math.PI * 180, alfa_xy / Math.PI * 180, AllgemeineRoutinenClass.Max(l_y_kst, l_yst) * persp_skal + 24, (alfa_xy / Math.PI * 180).ToString("0.0"), IIf(NameOfCurTBox = "txt_ALFA_XY", MyColorHighlight, MyColorBlack))
    End If

    ' Verfuegbare Bemassungen an das Bild anpassen
    draw_Bemassung(Display, NameOfCurTBox)

    ' The pen is created in this routine, so it is released here after its last use.
    myPen.Dispose()

End Sub

End Module
