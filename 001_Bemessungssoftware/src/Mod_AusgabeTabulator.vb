' Holds the page geometry (PageProperties) and the column layout (SeitenTabs) shared by the output
' routines. One of the Initialisize routines sets the page size from a picture box or bitmap.
' After that, set_SeitenTabs parses a text code into absolute column edges, which depend on
' BruttoWidth and BorderLeft, so the page must be initialised first. PrintCell then uses a
' column's frame widths and alignment to draw cell borders and set the x position of the cell
' content. Read-only properties expose the column edges and the highest column index.
Option Explicit On

Imports MyMsgBox.AllgemeineDefinitionen
Imports System.Drawing.Printing
Imports System.Drawing
Module Mod_AusgabeTabulator

#Region "Structuren"
    ''' <summary>
    ''' One entry per column; xLeft and xRight are absolute x positions in page units, and each
    ''' Frame value is a line width where 0 means no line.
    ''' </summary>
    Structure PrivatePropertiesOfTabs

        Dim xLeft As Single         'linker Anfang des Tabulators
        Dim xRight As Single        'rechter Anfang des Tabulators
        Dim yTop As Single          'oberster Punkt des Tabulators
        Dim yBottom As Single       'untere Grenze des Tabulators
        Dim Width As Single       'Breite der Spalte
        Dim AlignmentHorizontal As String 'horizontale Ausrichtung
        'L=Links, R=Rechts, C = Zentriert
        Dim AlignmentVertical As String   'vertikale Ausrichtung
        'T=Top, M=Medium, B=Buttom
        Dim FrameLeft As Integer            'Linke Begrenzungslinie
        Dim FrameRight As Integer        'rechte Begrenzungslinie
        Dim FrameTop As Integer              'obere Begrenzungslinie
        Dim FrameButom As Integer         'untere Begrenzungslinie
        ''' <summary>
        ''' Indent added only for left or right alignment, and only when that side has a frame line.
        ''' </summary>
        Dim Space As Single                  'Abstand der Tabs nach links und rechts, jeweils erster und letzter eingerückt
    End Structure

    ''' <summary>
    ''' All extents come from the last Initialisize call; the borders are set to the full page, 0 to
    ''' width and 0 to height.
    ''' </summary>
    Structure PrivatePropertiesOfPage
        Dim BorderLeft As Single         'linker Anfang des Tabulators
        Dim BorderRight As Single        'rechter Anfang des Tabulators
        Dim BorderTop As Single          'oberster Punkt des Tabulators
        Dim BorderBottom As Single       'untere Grenze des Tabulators
        Dim BruttoWidth As Single
        Dim BruttoHeight As Single
        Dim PixWidth As Integer        'Anzahl der Pixel im Bild bzw. der PictureBox
    End Structure

#End Region

#Region "Variablen"
    ''' <summary>
    ''' Filled by set_SeitenTabs with one entry per column, index 0 first, and read by PrintCell and
    ''' the edge properties, so set_SeitenTabs must run before them.
    ''' </summary>
    Dim SeitenTabs() As PrivatePropertiesOfTabs
    Public PageProperties As PrivatePropertiesOfPage
#End Region

#Region "Initialisiert das Display der OutputPicBox"
    Public Sub InitialisizeDisplay(ByVal PicBox As System.Windows.Forms.PictureBox)

        ' Uses the client area in pixels, so the page matches the visible drawing area of the
        ' picture box.
        PageProperties.BruttoWidth = PicBox.ClientSize.Width
        PageProperties.BruttoHeight = PicBox.ClientSize.Height

        PageProperties.BorderLeft = 0
        PageProperties.BorderRight = PicBox.ClientSize.Width

        PageProperties.BorderTop = 0
        PageProperties.BorderBottom = PicBox.ClientSize.Height


    End Sub
#End Region

#Region "Initialisiert die Ausgabe in eine Bitmap"
    Public Sub InitialisizeBITMAP(ByVal BMP_Pic As System.Drawing.Bitmap)
        ' Uses the bitmap size in pixels as the page size.
        PageProperties.BruttoWidth = BMP_Pic.Width
        PageProperties.BruttoHeight = BMP_Pic.Height

        PageProperties.BorderLeft = 0
        PageProperties.BorderRight = BMP_Pic.Width

        PageProperties.BorderTop = 0
        PageProperties.BorderBottom = BMP_Pic.Height

    End Sub
#End Region

#Region "Initialisiert das Display der gesamten Druckseite im Preview oder als Grafik"
    'wegen der resolution müssen die Werte der Bitmaps umgerechnet werden 
    Public Sub InitialisizePrinterPicDisplay(ByVal CurBMP As System.Drawing.Bitmap)
        ' Takes the bitmap pixel size unchanged, exactly as InitialisizeBITMAP does.
        PageProperties.BruttoWidth = CurBMP.Width
        PageProperties.BruttoHeight = CurBMP.Height
        PageProperties.BorderLeft = 0
        PageProperties.BorderRight = CurBMP.Width
        PageProperties.BorderTop = 0
        PageProperties.BorderBottom = CurBMP.Height

    End Sub
#End Region

#Region "Zeichnet den Inhalt einer Zelle und die Umrandung"
    ''' <summary>
    ''' CellProperties supplies Y and Height for the frame lines and Width of the content for
    ''' positioning, while the frame x positions come from the column; only CurPnt.X is changed, and
    ''' with OutPut False only that position is computed.
    ''' </summary>
    Public Sub PrintCell(ByVal Display As Graphics, ByVal cnt_Tab As Integer, ByRef CurPnt As System.Drawing.Point, ByVal CellProperties As System.Drawing.Rectangle, ByVal OutPut As Boolean)

#Region "Zeichnen der Rahmen, wenn FrameLeft, FrameRight, FrameTop oder FrameButtom ungleich 0, Werte: Linienstärke"
        If OutPut Then
            Dim NewPen As New Pen(Color.Black)
            Dim NewBrush As New SolidBrush(Color.Black)
            ' A frame value counts as True when non-zero and also becomes the pen width.
            If SeitenTabs(cnt_Tab).FrameLeft Then
                NewPen.Width = SeitenTabs(cnt_Tab).FrameLeft
                Display.DrawLine(NewPen, CInt(SeitenTabs(cnt_Tab).xLeft), CellProperties.Y, CInt(SeitenTabs(cnt_Tab).xLeft), CellProperties.Y + CellProperties.Height)
            End If
            If SeitenTabs(cnt_Tab).FrameRight Then
                NewPen.Width = SeitenTabs(cnt_Tab).FrameRight
                Display.DrawLine(NewPen, CInt(SeitenTabs(cnt_Tab).xRight), CellProperties.Y, CInt(SeitenTabs(cnt_Tab).xRight), CellProperties.Y + CellProperties.Height)
            End If
            If SeitenTabs(cnt_Tab).FrameTop Then
                NewPen.Width = SeitenTabs(cnt_Tab).FrameTop
                Display.DrawLine(NewPen, CInt(SeitenTabs(cnt_Tab).xLeft), CellProperties.Y, CInt(SeitenTabs(cnt_Tab).xRight), CellProperties.Y)
            End If
            If SeitenTabs(cnt_Tab).FrameButom Then
                NewPen.Width = SeitenTabs(cnt_Tab).FrameButom
                Display.DrawLine(NewPen, CInt(SeitenTabs(cnt_Tab).xLeft), CellProperties.Y + CellProperties.Height, CInt(SeitenTabs(cnt_Tab).xRight), CellProperties.Y + CellProperties.Height)
            End If
            NewPen.Dispose()
            NewBrush.Dispose()
        End If
#End Region

#Region "Verschieben des Koordinaten Ursprunges auf die gewünschte Position im Tabulator"
        ' Alignment values other than L, C and R leave CurPnt.X unchanged.
        Select Case SeitenTabs(cnt_Tab).AlignmentHorizontal
            Case "L"
                ' E.g. xLeft 100, Space 5, FrameLeft 1 gives X 105; without a left frame X is 100.
                CurPnt.X = SeitenTabs(cnt_Tab).xLeft + IIf(SeitenTabs(cnt_Tab).FrameLeft, SeitenTabs(cnt_Tab).Space, 0)
            Case "C"
                ' Centres the content in the column; e.g. xLeft 100, xRight 300, width 60 gives X
                ' 170.
                CurPnt.X = CInt((SeitenTabs(cnt_Tab).xLeft + SeitenTabs(cnt_Tab).xRight) / 2 - CellProperties.Width / 2)

            Case "R"
                ' E.g. xRight 300, width 60, Space 5, FrameRight 2 gives X 235.
                CurPnt.X = SeitenTabs(cnt_Tab).xRight - (CellProperties.Width + IIf(SeitenTabs(cnt_Tab).FrameRight > 0, SeitenTabs(cnt_Tab).Space, 0))

        End Select
#End Region

    End Sub
#End Region

#Region "Einstellen der Seitenstruktur aus übergebenen Text-Code"
    ''' <summary>
    ''' Expects a code such as "SPACE=5,[COL]25/L,50/C,25/R[/COL],FRAME=1010,0101": each column is a
    ''' percentage of BruttoWidth, a slash and an alignment letter.
    ''' </summary>
    Public Sub set_SeitenTabs(ByVal TextCode As String)
        Dim CurSpace As Single
        Dim cnt As Integer
        'Bestimmen des Werte für die Position des einzurückenden Textes in der Zelle
        cnt = InStr(TextCode, "SPACE=")
        If cnt Then
            Dim CurStartIndex As Integer = cnt + 6

            Dim CurSpaceEndIndex As Integer = InStr(CurStartIndex, TextCode, ",")
            ' The SPACE value ends at the next comma, so it must be followed by one.
            CurSpace = CType(Mid(TextCode, CurStartIndex, CurSpaceEndIndex - CurStartIndex), Single)
        Else
            CurSpace = 0
        End If

        ' Resetting to one element discards the previous layout before the columns are rebuilt.
        ReDim SeitenTabs(0)
        'Bestimmen der Struktur der Spalten und Zeilen
        Dim CurStartIndex1 As Integer = InStr(TextCode, "[COL]") + 5
        Dim CurEndIndex1 As Integer = InStr(TextCode, "[/COL]") - 1
        ' Temp holds only the column list between [COL] and [/COL].
        Dim Temp As String = Mid(TextCode, CurStartIndex1, CurEndIndex1 - CurStartIndex1 + 1)
        Dim cnt1 As Integer = 0
        ' Starting at -1 makes the first start index 1; later passes start just after the previous
        ' comma.
        Dim CurEndIndex As Integer = -1
        'in dieser SChleife wird für jede Spalte der Tab eingestellt
        Do

            CurStartIndex1 = CurEndIndex + 2
            cnt = InStr(CurStartIndex1, Temp, ",")
            ' The loop ends after the entry that has no comma after it.
            If cnt = 0 Then
                CurEndIndex = Len(Temp)
            Else
                CurEndIndex = cnt - 1
            End If

            Dim Temp1 As String = Mid(Temp, CurStartIndex1, CurEndIndex - CurStartIndex1 + 1)
            ReDim Preserve SeitenTabs(cnt1)
            With SeitenTabs(cnt1)
                'Bestimmen der Breite der Spalte
                .Width = CType(Left(Temp1, InStr(Temp1, "/") - 1) / 100 * PageProperties.BruttoWidth, Single)
                .AlignmentHorizontal = Right(Temp1, 1)

                .Space = CurSpace

                ' Columns are contiguous: the first starts at BorderLeft and each later one at the
                ' previous xRight; e.g. 25/50/25 on 800 gives 0-200, 200-600, 600-800.
                If cnt1 = 0 Then
                    .xLeft = PageProperties.BorderLeft
                Else
                    .xLeft = SeitenTabs(cnt1 - 1).xRight
                End If
                .xRight = .xLeft + .Width
            End With
            cnt1 += 1
        Loop Until cnt = 0

        'Bestimmen der Eigenschaften für die obere, untere, linke und rechte Rahmenlinie
        cnt = InStr(TextCode, "FRAME=")
        If cnt <> 0 Then
            ' Each column takes five characters after "FRAME=": left, bottom, right and top digits
            ' plus one separator; e.g. "1010,0101" gives column 0 left 1 and right 1, and column 1
            ' starts at offset 5.
            Dim CurStartIndex2 As Integer = cnt + 6
            For cnt = 0 To UBound(SeitenTabs)
                With SeitenTabs(cnt)
                    .FrameLeft = CInt(Mid(TextCode, CurStartIndex2 + cnt * 5, 1))
                    .FrameButom = CInt(Mid(TextCode, CurStartIndex2 + cnt * 5 + 1, 1))
                    .FrameRight = CInt(Mid(TextCode, CurStartIndex2 + cnt * 5 + 2, 1))
                    .FrameTop = CInt(Mid(TextCode, CurStartIndex2 + cnt * 5 + 3, 1))
                End With
            Next cnt
        Else
            ' Without FRAME=, no column draws any border.
            For cnt = 0 To UBound(SeitenTabs)
                With SeitenTabs(cnt)
                    .FrameLeft = 0
                    .FrameButom = 0
                    .FrameRight = 0
                    .FrameTop = 0
                End With

            Next cnt

        End If
    End Sub
#End Region

#Region "get_xLeftOfTab"
    Public ReadOnly Property xLeftOfTab(ByVal Index As Integer) As Single
        Get
            ' Index is the zero-based column number.
            Return SeitenTabs(Index).xLeft
        End Get
    End Property
#End Region

#Region "get_xRightOfTab"
    Public ReadOnly Property xRightOfTab(ByVal Index As Integer) As Single
        Get
            Return SeitenTabs(Index).xRight
        End Get
    End Property
#End Region

#Region "Anzahl der Tabs"
    Public ReadOnly Property AnzahlTabs(ByVal Index As Integer) As Integer
        Get
            ' Returns the upper bound, not the count, and ignores Index; three columns give 2.
            Return UBound(SeitenTabs)
        End Get
    End Property
#End Region

End Module
