''' <summary>
''' Draws building-part symbols by moving the origin to an insertion point, rotating, drawing in
''' local coordinates and then putting back the caller's transform. draw_Balkenabschnitt fills a
''' polygon with borders set per edge. Draw_SchnittSymbol draws a dashed line that ends in a filled
''' arrow head.
''' </summary>
Module Mod_GrafikGrundelementeBauteileTeil1
    ''' <summary>
    ''' Pnts are relative to InsPnt. Angle is in degrees and turns clockwise on a y-down surface.
    ''' </summary>
    Public Sub draw_Balkenabschnitt(ByVal Graph As Drawing.Graphics, ByVal InsPnt As PointF, ByVal Angle As Double, ByVal Pnts() As PointF, ByVal Border As String, ByVal FillColor As Drawing.Color, ByVal BorderColor As Drawing.Color)

        Dim CurBrush As New System.Drawing.SolidBrush(FillColor)                       'Zeichestift - Farbe festlegen 
        Dim BackRoundColor As New Pen(BorderColor, 2)
        Dim TransformHold As Drawing.Drawing2D.Matrix
        TransformHold = Graph.Transform
        With Graph
            ' The caller's transform is not applied to InsPnt; it is restored at the end.
            .ResetTransform()
            .TranslateTransform(InsPnt.X, InsPnt.Y)
            .RotateTransform(CSng(Angle))                    'Zeichnung um angegebenenwinkle rote
            .FillPolygon(CurBrush, Pnts)                                               'Polygonausgabe (Darstellung)
        End With
        For I = 1 To Len(Border)
            If Mid(Border, I, 1) <> "0" Then
                If Mid(Border, I, 1) = "S" Then
                    BackRoundColor.DashStyle = Drawing.Drawing2D.DashStyle.Dash
                Else
                    BackRoundColor.DashStyle = Drawing.Drawing2D.DashStyle.Solid
                    BackRoundColor.Width = Val(Mid(Border, I, 1))
                End If

                If I <> Len(Border) Then Graph.DrawLine(BackRoundColor, Pnts(I - 1).X, Pnts(I - 1).Y, Pnts(I).X, Pnts(I).Y) Else Graph.DrawLine(BackRoundColor, Pnts(I - 1).X, Pnts(I - 1).Y, Pnts(0).X, Pnts(0).Y)
            End If
        Next

        Graph.Transform = TransformHold
        TransformHold.Dispose()

        CurBrush.Dispose()                                          'Löschen Schreibstift
        BackRoundColor.Dispose()
    End Sub

    Public Sub Draw_SchnittSymbol(ByVal Graph As System.Drawing.Graphics, ByVal InsPnt As System.Drawing.PointF, ByVal Angle As Double, ByVal Length As Single, ByVal Direction As Integer)
        Dim BackRoundColor As New Pen(Color.Black, 2)                               'Zeichenstift  definieren
        Dim CurBrush As New SolidBrush(Color.Black)                                        'Zeichestift - Farbe festlegen 

        Dim PntArY As System.Drawing.PointF()
        Dim PntArX As System.Drawing.PointF()
        Dim TransformOriginal As System.Drawing.Drawing2D.Matrix
        TransformOriginal = Graph.Transform

        With Graph
            BackRoundColor.DashStyle = System.Drawing.Drawing2D.DashStyle.Dash

            ReDim PntArY(1)
            PntArY(0).X = 0
            PntArY(0).Y = 0
            PntArY(1).X = Length
            PntArY(1).Y = 0

            .ResetTransform()
            .TranslateTransform(InsPnt.X, InsPnt.Y)
            ' The sign is the opposite of draw_Balkenabschnitt's, so Angle turns counterclockwise
            ' on screen.
            .RotateTransform(CSng(-Angle))                    'Zeichnung um angegebenenwinkle rote
            .DrawLine(BackRoundColor, PntArY(0), PntArY(1))                                  'Polygonausgabe (Darstellung)

            ' Arrow head at the line end: Length 40 and Direction 1 give (40,4), (30,19), (20,4),
            ' and Direction -1 mirrors it across the line.
            ReDim PntArX(2)
            PntArX(0).X = Length
            PntArX(0).Y = CSng(Direction * 0.1 * Length)
            PntArX(1).X = CSng(PntArX(0).X - 0.5 * Length / 2)
            PntArX(1).Y = CSng(Direction * 0.95 * Length / 2)
            PntArX(2).X = PntArX(0).X - Length / 2
            PntArX(2).Y = PntArX(0).Y

            .FillPolygon(CurBrush, PntArX)                                  'Polygonausgabe (Darstellung)

            .Transform = TransformOriginal
        End With
        TransformOriginal.Dispose()

        CurBrush.Dispose()                                          'Löschen Schreibstift
        BackRoundColor.Dispose()
    End Sub

End Module
