' Draws the sketch for a notched beam end with optional screw reinforcement. On the left is a side
' view of the notch and on the right a b × h cross section, both at one shared scale, with a
' vertical load arrow and screw views. Geometry comes from Geo.Eingabe or from fixed sample
' proportions, and screw data comes from SrListe when a screw is selected. Dimension lines are
' collected in the shared BemKetten array and drawn by the final draw_Bemassung call.
Imports AllgemeineRoutinen.AllgemeineRoutinenClass

Module Mod_StatikM08_Grafik
    Public Sub PaintGraphikM08(ByVal Display As System.Drawing.Graphics, ByVal Geo As Bemessungssoftware.Mod_StatikAusklinkung.Statik_Ausklinkung, _
                               ByVal NameOfCurTBox As String, ByVal SelSr As Boolean, ByVal PrintSrBem As Boolean, ByVal SrIndex As Integer, ByVal GeoFromInput As Boolean)

        Dim s_VM As Single, Abstand As Single, x_After As System.Drawing.PointF
        Dim PNT_Browse As System.Drawing.PointF, height_q As Single

        Dim b As Single, h As Single, h_e As Single, c As Single, eps As Single, a As Single
        Dim d_VM As Single, l_VM As Single, Anz_VM As Integer

        Dim s As Integer
        Dim PNT_Landsteg() As System.Drawing.PointF

        'Wenn genügend Platz zur Ausgabe vorhanden 
        Dim BruttoPapierBreite As Single = PageProperties.BruttoWidth - (PicScale * (30 + 27 + 32 + 32 + 3))
        Dim BruttoPapierHohe As Single = PageProperties.BruttoHeight - (PicScale * (29 + 24 + 10 + 23))
        If GeoFromInput = True Then
            With Geo
                b = CSng(.Eingabe.b)
                h = CSng(.Eingabe.h)
                h_e = CSng(.Eingabe.h_e)
                c = CSng(.Eingabe.c)
                eps = CSng(.Eingabe.eps)

            End With
        Else
            ' Sample proportions when there is no input: h = 24 gives b = 12, h_e = 16.8, c = 7.2
            ' and a square notch.
            h = 24 : b = CSng(h / 2) : h_e = CSng(0.7 * h) : c = CSng(0.3 * h)
            eps = 90
        End If
        ' a is the horizontal run of the sloped notch face over the height h − h_e. Zero is caught
        ' here because tan 0 would divide by zero. Example: h = 24, h_e = 16.8 and eps = 45 give a
        ' = 7.2.
        If eps = 90 Or eps = 0 Then
            a = 0
        Else
            a = CSng((h - h_e) / System.Math.Tan(eps / 180 * Math.PI))
        End If

        ' Horizontal extent of the side view: h plus a plus the reduced section 2c, matching the
        ' points built below.
        height_q = CSng(h + 2 * c + a)

        If SelSr = True Then
            Dim PNT As System.Drawing.PointF
            d_VM = SrListe(SrIndex).d_1
            l_VM = SrListe(SrIndex).l_s : Anz_VM = SrListe(SrIndex).Anzahl
            ' s_VM = h − h_e − l_s/2 is the screw's offset above the bottom edge. Example: h − h_e
            ' = 7.2 and l_s = 10 give 2.2. When half the screw exceeds the notch height, the
            ' offset is zero.
            If l_VM / 2 > h - h_e Then
                s_VM = 0
            Else
                s_VM = CSng(h - h_e - l_VM / 2)
            End If
            If s_VM < 0 Then s_VM = 0
        Else
            ' Without a selected screw, one placeholder screw is drawn, twice the notch height
            ' long but never longer than h.
            d_VM = 0.6F : l_VM = CSng(Min(2 * (h - h_e), h)) : Anz_VM = 1 : s_VM = 0
        End If

        ' Slots 0–3 hold geometry dimensions, 4 the end distance, 5 and 5 + Anz_VM the edge
        ' distances, and 6 … 4 + Anz_VM the spacings. Without a screw only slots 0–3 exist, so the
        ' higher slots are written only under SelSr.
        If SelSr = True Then
            ReDim BemKetten(4 + Anz_VM + 1)
        Else
            ReDim BemKetten(3)
        End If

        'Skalierfaktor
        Dim ScaleX As Single, ScaleY As Single, Scale_DrawPanelY As Single
        ' The width is shared by both views but the height only by h. The smaller factor is used
        ' on both axes so the proportions stay true.
        ScaleX = BruttoPapierBreite / (height_q + b)
        ScaleY = BruttoPapierHohe / h
        Scale_DrawPanelY = Min(ScaleX, ScaleY)

        ScaleX = Scale_DrawPanelY : ScaleY = Scale_DrawPanelY
        Dim Pnt0, Pnt1, Pnt2, Pnt3 As System.Drawing.PointF
        Dim PNT_OriginOfCrosssection As PointF

        Pnt0.X = 0
        Pnt0.Y = 0

        Dim x_Base, y_Base As Single
        ' x_Base splits the width in proportion to height_q and b. The side view is built
        ' leftwards from it and the cross section rightwards.
        x_Base = PicScale * 54 + (height_q / (height_q + b)) * BruttoPapierBreite
        ReDim PNT_Landsteg(5)
        ' Points run from the bottom-right corner left along the bottom, up the notch face, along
        ' the reduced bottom, up to the top and back right. Screen Y grows downwards.
        PNT_Landsteg(0).X = x_Base - PicScale * PIC_DistanceMiddleLeft : PNT_Landsteg(0).Y = PageProperties.BruttoHeight - PicScale * PIC_DistanceBottom
        PNT_Landsteg(1).X = PNT_Landsteg(0).X - h * ScaleX
        PNT_Landsteg(1).Y = PNT_Landsteg(0).Y
        PNT_Landsteg(2).X = PNT_Landsteg(1).X - a * ScaleX
        PNT_Landsteg(2).Y = PNT_Landsteg(1).Y - (h - h_e) * ScaleY
        PNT_Landsteg(3).X = PNT_Landsteg(2).X - 2 * c * ScaleX
        PNT_Landsteg(3).Y = PNT_Landsteg(2).Y
        PNT_Landsteg(4).X = PNT_Landsteg(3).X
        PNT_Landsteg(4).Y = PNT_Landsteg(3).Y - h_e * ScaleY
        PNT_Landsteg(5).X = PNT_Landsteg(0).X : PNT_Landsteg(5).Y = PNT_Landsteg(4).Y

        PNT_Browse.X = PNT_Landsteg(1).X + 5 * d_VM * ScaleX
        PNT_Browse.Y = PNT_Landsteg(1).Y - s_VM * ScaleY

        draw_Balkenabschnitt(Display, Pnt0, 0, PNT_Landsteg, "22222S", MyColorTimberSH, MyColorBlack)
        With BemKetten(0)
            .NameOfTextBox = "txt_h_e" : .BasePnt1 = PNT_Landsteg(3) : .BasePnt2 = PNT_Landsteg(4) : .BemText = Geo.Eingabe.h_e.ToString("0.0") : .Angle = 90 : .Distance = -PicScale * BEM_Distance : .AltPos = "L"
        End With
        With BemKetten(1)
            .NameOfTextBox = "txt_c" : .BasePnt1.X = (PNT_Landsteg(3).X + PNT_Landsteg(2).X) / 2 : .BasePnt1.Y = PNT_Landsteg(1).Y : .BasePnt2 = PNT_Landsteg(1) : .BemText = Geo.Eingabe.c.ToString("0.0") : .Angle = 0 : .Distance = PicScale * BEM_Distance : .AltPos = "L"
        End With
        With BemKetten(2)
            .NameOfTextBox = "txt_h" : .BasePnt1 = PNT_Landsteg(0) : .BasePnt2 = PNT_Landsteg(5) : .BemText = Geo.Eingabe.h.ToString("0.0") : .Angle = 90 : .Distance = PicScale * BEM_Distance : .AltPos = "C"
        End With
        If SelSr = True Then
            With BemKetten(4)
                .NameOfTextBox = "" : .BasePnt1 = PNT_Landsteg(1) : .BasePnt2 = PNT_Browse : .BemText = (Geo.SchraubenVerstaerkung.a_1c * d_VM).ToString("0.0") : .Angle = 0 : .Distance = PicScale * BEM_Distance : .AltPos = "R"
            End With
        End If

        '*****************************************************************************************************************
        '**********Bodenplatte
        '*****************************************************************************************************************
        PNT_OriginOfCrosssection.X = (PNT_Landsteg(3).X + PNT_Landsteg(2).X) / 2
        ' The load arrow is centred on the reduced bottom edge, and Abstand is its length up to
        ' that edge. Both are taken before the point array is reused below.
        PNT_OriginOfCrosssection.Y = PageProperties.BruttoHeight - 28

        x_After = PNT_OriginOfCrosssection
        Abstand = x_After.Y - PNT_Landsteg(3).Y

        ' Four points are kept and reused for the cross section. Point 0 keeps its Y, so both
        ' views share one bottom line.
        ReDim Preserve PNT_Landsteg(3)
        PNT_Landsteg(0).X = x_Base + PicScale * PIC_DistanceMiddleRight
        PNT_Landsteg(0).Y = PNT_Landsteg(0).Y
        PNT_Landsteg(1).X = PNT_Landsteg(0).X
        PNT_Landsteg(1).Y = PNT_Landsteg(0).Y - h * ScaleY
        PNT_Landsteg(2).X = PNT_Landsteg(1).X + b * ScaleX
        PNT_Landsteg(2).Y = PNT_Landsteg(1).Y
        PNT_Landsteg(3).X = PNT_Landsteg(2).X
        PNT_Landsteg(3).Y = PNT_Landsteg(0).Y
        With BemKetten(3)
            .NameOfTextBox = "txt_b" : .BasePnt1 = PNT_Landsteg(0) : .BasePnt2 = PNT_Landsteg(3) : .BemText = Geo.Eingabe.b.ToString("0.0") : .Angle = 0 : .Distance = PicScale * BEM_Distance : .AltPos = "C"
        End With

        draw_Balkenabschnitt(Display, Pnt0, 0, PNT_Landsteg, "2222", MyColorTimberHH, MyColorBlack)

        draw_SingleForce(Display, x_After, Abstand, 90, IIf(NameOfCurTBox = "txt_V_d", MyColorHighlight, MyColorBlack))
        ' This call still uses the side-view position. PNT_Browse.X moves to the cross section
        ' only afterwards.
        draw_SchraubenAnsicht(Display, PNT_Browse, -90, l_VM * ScaleX, d_VM * ScaleY, 1, -1, 1)
        Dim h_e_schraube As Single, h_e_rechts As Single, h_e_links As Single
        ' Both expressions reduce to a_2c·b/S and a_2·b/S with S = 2·a_2c + (Anz_VM − 1)·a_2, so
        ' two edge distances and Anz_VM − 1 spacings fill b exactly. Example: a_2c = 3, a_2 = 5,
        ' two screws and b = 12 give edges of 3.27 and a spacing of 5.45.
        h_e_schraube = (Geo.SchraubenVerstaerkung.a_2c * d_VM + (Geo.SchraubenVerstaerkung.a_2c * (b - (2 * Geo.SchraubenVerstaerkung.a_2c + (Anz_VM - 1) * Geo.SchraubenVerstaerkung.a_2) * d_VM) / (2 * Geo.SchraubenVerstaerkung.a_2c + (Anz_VM - 1) * Geo.SchraubenVerstaerkung.a_2))) * ScaleX
        h_e_links = (Geo.SchraubenVerstaerkung.a_2 * d_VM + (Geo.SchraubenVerstaerkung.a_2 * (b - (2 * Geo.SchraubenVerstaerkung.a_2c + (Anz_VM - 1) * Geo.SchraubenVerstaerkung.a_2) * d_VM) / (2 * Geo.SchraubenVerstaerkung.a_2c + (Anz_VM - 1) * Geo.SchraubenVerstaerkung.a_2))) * ScaleX

        If Anz_VM = 1 Then
            PNT_Browse.X = PNT_Landsteg(0).X + b * ScaleX / 2
        Else
            PNT_Browse.X = PNT_Landsteg(0).X + h_e_schraube
        End If
        If SelSr = True Then
            With BemKetten(5)
                ' Labels divide by ScaleX to show model lengths again.
                .NameOfTextBox = "" : .BasePnt1 = PNT_Landsteg(1) : .BasePnt2.X = PNT_Browse.X : .BasePnt2.Y = PNT_Landsteg(1).Y : .BemText = (h_e_schraube / ScaleX).ToString("0.0") : .Angle = 0 : .Distance = -PicScale * BEM_Distance : .AltPos = "L"
            End With
        End If
        draw_SchraubenAnsicht(Display, PNT_Browse, -90, l_VM * ScaleX, d_VM * ScaleY, 1, -1, 1)
        For s = 1 To Anz_VM - 1
            PNT_Browse.X = PNT_Browse.X + h_e_links
            draw_SchraubenAnsicht(Display, PNT_Browse, -90, l_VM * ScaleX, d_VM * ScaleY, 1, -1, 1)
            If SelSr = True Then
                With BemKetten(5 + s)
                    ' Each spacing chain starts where the previous one ended, so the chain runs
                    ' unbroken along the top edge up to the closing chain at the right corner.
                    .NameOfTextBox = "" : .BasePnt1 = BemKetten(4 + s).BasePnt2 : .BasePnt2.X = PNT_Browse.X : .BasePnt2.Y = BemKetten(4 + s).BasePnt2.Y : .BemText = (h_e_links / ScaleX).ToString("0.0") : .Angle = 0 : .Distance = -PicScale * BEM_Distance : .AltPos = "C"
                End With
            End If
        Next s
        If SelSr = True Then
            With BemKetten(5 + Anz_VM)
                .NameOfTextBox = "" : .BasePnt1 = BemKetten(4 + Anz_VM).BasePnt2 : .BasePnt2 = PNT_Landsteg(2) : .BemText = (h_e_schraube / ScaleX).ToString("0.0") : .Angle = 0 : .Distance = -PicScale * BEM_Distance : .AltPos = "R"
            End With
        End If
        draw_Bemassung(Display, NameOfCurTBox)
    End Sub
End Module
