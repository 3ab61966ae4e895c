''' <summary>
''' Renders a small tag markup for formulas and formatted text onto a Graphics surface by moving a
''' cursor point. PrintCode walks the top-level [PARA] and [BLOCK_VAR] blocks. PrintParagraph
''' evaluates conditions and draws each [LINE] as a row of cells. AusgabeFormel recursively draws
''' characters, fractions, sub- and superscripts, brackets, roots, images and text returned by
''' VariableValueForOutput, FormulaCodeFromDB or TextElement. Each drawing routine also runs with
''' OutPut False as a measuring pass that only advances the cursor and grows a bounding box, so
''' layout code measures first and draws second. Font, text height, line distance, fixed-height
''' setting and the previous row's bottom are module fields that carry over between calls until a
''' tag changes them; PrintCode resets only the row bottom and MemTextHeight.
''' </summary>
Module Mod_AusgabeFormel
    Public OutputVariables As New Collections.Specialized.StringDictionary
    ''' <summary>
    ''' Current drawing font. A [FONT] tag replaces it and disposes the old one; [TIEF], [HOCH] and
    ''' [SYM] swap it out while their content is drawn and restore it afterwards.
    ''' </summary>
    Private fnt As Font

    ''' <summary>
    ''' Two-entry table of tags and height increments read by get_dH_TAGs; the TmpPos array there
    ''' has the same size, so both must change together.
    ''' </summary>
    Private TagElement(1) As PrivatePropertiesOfLineHight

    Private Const dH_W As Integer = 2
    Private Const dH_Z As Integer = 2
    Private Const dH_N As Integer = 2
    Private Const dH_K As Integer = 2
    Private Const dX_K As Integer = 4
    ''' <summary>
    ''' Set by [FIXLH]: True when its factor is non-zero, and then [LINE] rows use
    ''' FixLineHeightFactor * CurTextHight instead of their measured height.
    ''' </summary>
    Private FixLineHeight As Boolean = False

    ''' <summary>
    ''' Ascent plus descent of the current font in device units, recomputed only at a [FONT] tag;
    ''' sub-, superscript and symbol content keeps the outer value, so their offsets scale with the
    ''' surrounding text.
    ''' </summary>
    Private CurTextHight As Single
    Private PntBottomRight As Point
    Private BasePnt As Point
    ''' <summary>
    ''' Extra gap below each [LINE] row, set by [LDIS] for all later rows; Val turns unreadable
    ''' content into 0.
    ''' </summary>
    Private LineDistance As Single
    Private FixLineHeightFactor As Single
    Private MemTextHeight As Single
    ''' <summary>
    ''' Bottom Y of the last row drawn by PrintParagraph; 0 means no row yet, so the next cell
    ''' starts half a row above its centre instead of at this value.
    ''' </summary>
    Private PrevButtomYPos As Single

#Region "Structs"
    ''' <summary>
    ''' Tag name plus the height increment get_dH_TAGs adds for each nesting level of that tag.
    ''' </summary>
    Public Structure PrivatePropertiesOfLineHight
        Public TAG As String
        Public dH As Double
        Public BasicH As Double
    End Structure
    ''' <summary>
    ''' Bounding box of drawn content; callers seed all four edges with the cursor, and
    ''' AusgabeFormel only pushes edges outward, except for images.
    ''' </summary>
    Public Structure PrivatePropertiesOfBox
        Dim Left As Single
        Dim Right As Single
        Dim Top As Single
        Dim Bottom As Single
    End Structure
#End Region

#Region "Ausgabe"
    ''' <summary>
    ''' Clears the row-bottom state so the first row sizes its cell from its own height, then
    ''' renders.
    ''' </summary>
    Public Sub SendOutputToDisplay(ByVal Display As Graphics, ByVal TextCode As String)
        MemTextHeight = 0
        PrevButtomYPos = 0
        PrintCode(Display, TextCode)
    End Sub
    ''' <summary>
    ''' Starts the cursor at (0, 15), hands each [PARA] block and the resolved value of each
    ''' [BLOCK_VAR] to PrintParagraph, and skips every other character; CurPnt is passed by
    ''' reference, so each block continues below the previous one.
    ''' </summary>
    Public Sub PrintCode(ByVal Display As Graphics, ByVal TextCode As String)
        Dim Pos1 As Integer
        Dim InpTxt As String
        Dim Pos2 As Integer
        Dim CurPnt As Point
        CurPnt.X = 0
        CurPnt.Y = 15
        MemTextHeight = 0
        PrevButtomYPos = 0
        For Pos1 = 1 To Len(TextCode)
            If (Mid(TextCode, Pos1, 6) = "[PARA]") Then
                Pos2 = InStr(Pos1, TextCode, "[/PARA]")
                InpTxt = Mid(TextCode, Pos1 + 6, Pos2 - (Pos1 + 6))
                Call PrintParagraph(Display, InpTxt, CurPnt, True)
                ' [/PARA] starts at Pos2 and is 7 characters long, so Pos2 + 6 is its last
                ' character; the For increment then steps past it.
                Pos1 = Pos2 + 6
            ElseIf Mid(TextCode, Pos1, 11) = "[BLOCK_VAR]" Then
                Pos2 = InStr(Pos1, TextCode, "[/BLOCK_VAR]")
                InpTxt = Mid(TextCode, Pos1 + 11, Pos2 - (Pos1 + 11))
                ' The variable's value is itself treated as paragraph markup.
                Dim CByOutTxt As String = VariableValueForOutput(InpTxt)
                Call PrintParagraph(Display, CByOutTxt, CurPnt, True)
                ' [/BLOCK_VAR] is 12 characters, so Pos2 + 11 is its last one.
                Pos1 = Pos2 + 11
            End If
        Next
    End Sub
    ''' <summary>
    ''' Lays out one paragraph: evaluates [IF], passes [TAB] content to set_SeitenTabs, expands
    ''' [BLOCK_VAR] recursively and draws each [LINE] as a row of '|'-separated cells; other text is
    ''' skipped. CurPnt returns below the last row, and a call with OutPut False restores
    ''' PrevButtomYPos at the end.
    ''' </summary>
    Public Sub PrintParagraph(ByVal Display As Graphics, ByVal TextCode As String, ByRef CurPnt As Point, ByVal OutPut As Boolean)
        Dim InpTxt, TextElement As String
        Dim Pos2, Pos1, TagPos1, TagPos2, i As Integer
        ' Local copy that hides the module field; holds the start of the current row or condition.
        Dim BasePnt As Point
        Dim CellCoord As Rectangle
        Dim LineHeight As Single
        ' Kept so a measuring call can put the shared row bottom back when it finishes.
        Dim InitialButtomYPos As Single = PrevButtomYPos

        Dim CurBox As PrivatePropertiesOfBox

        For Pos1 = 1 To Len(TextCode)
            If (Mid(TextCode, Pos1, 4) = "[IF]") Then
                ' Syntax is name[IS]value[THEN]text[ELSE]text[/IF] with [ELSE] optional, ending at
                ' the first [/IF]. Example: 'x[IS]1[THEN]A[ELSE]B' (20 characters) gives name 'x',
                ' compared value '1', THEN text 'A' at 13 and ELSE text 'B' at 20.
                InpTxt = Right(TextCode, Len(TextCode) - (Pos1 + 3))
                Pos2 = InStr(InpTxt, "[/IF]")
                InpTxt = Left(InpTxt, Pos2 - 1)
                TagPos1 = InStr(InpTxt, "[IS]") - 1
                Dim CurVariableToOutput As String = Left(InpTxt, TagPos1)
                Dim VariableValue As String = VariableValueForOutput(CurVariableToOutput)
                TagPos1 = TagPos1 + 5
                TagPos2 = InStr(InpTxt, "[THEN]") - 1
                Dim CheckValue As String = Mid(InpTxt, TagPos1, TagPos2 - TagPos1 + 1)
                TagPos2 = TagPos2 + 7
                TagPos1 = InStr(InpTxt, "[ELSE]") - 1
                ' Without [ELSE], TagPos1 is -1 here; the THEN text then runs to the end, and
                ' TagPos1 + 7 passes the length, so ElseText is empty.
                If TagPos1 = -1 Then
                    TagPos1 = Len(InpTxt)
                End If
                Dim ThenText As String = Mid(InpTxt, TagPos2, TagPos1 - TagPos2 + 1)
                TagPos1 = TagPos1 + 7
                Dim ElseText As String
                If TagPos1 <= Len(InpTxt) Then
                    TagPos2 = Len(InpTxt)
                    ElseText = Mid(InpTxt, TagPos1, TagPos2 - TagPos1 + 1)
                Else
                    ElseText = ""
                End If
                BasePnt = CurPnt
                ' Plain string comparison, so '1' and '1.0' count as different.
                If VariableValue = CheckValue Then
                    'Vergleichswert und Variablenwert gleich
                    If ThenText <> "" Then
                        Call PrintParagraph(Display, ThenText, CurPnt, OutPut)
                    End If
                Else
                    'Vergleichswert und Variablenwert ungleich
                    If ElseText <> "" Then
                        Call PrintParagraph(Display, ElseText, CurPnt, OutPut)
                    End If
                End If
                ' InpTxt starts at Pos1 + 4, so its [/IF] at Pos2 sits at Pos1 + 3 + Pos2 in
                ' TextCode; adding 4 reaches its last character.
                Pos1 = Pos1 + 3 + Pos2 + 4
            ElseIf Mid(TextCode, Pos1, 5) = "[TAB]" Then
                Pos2 = InStr(Pos1, TextCode, "[/TAB]")
                InpTxt = Mid(TextCode, Pos1 + 5, Pos2 - (Pos1 + 5))
                set_SeitenTabs(InpTxt)
                Pos1 = Pos2 + 5
            ElseIf Mid(TextCode, Pos1, 11) = "[BLOCK_VAR]" Then
                Pos2 = InStr(Pos1, TextCode, "[/BLOCK_VAR]")
                InpTxt = Mid(TextCode, Pos1 + 11, Pos2 - (Pos1 + 11))
                Dim CByOutTxt As String = VariableValueForOutput(InpTxt)
                Call PrintParagraph(Display, CByOutTxt, CurPnt, OutPut)
                Pos1 = Pos2 + 11
            ElseIf Mid(TextCode, Pos1, 6) = "[LINE]" Then
                Pos2 = InStr(Pos1, TextCode, "[/LINE]")
                ' Pass 1 measures every cell to find the tallest height (LineHeight) and how far
                ' the highest cell rises above the row start (BottomLineOffset). Pass 2 shifts the
                ' row down by that offset, builds each cell rectangle, calls PrintCell and draws
                ' the text.
                InpTxt = Mid(TextCode, Pos1 + 6, Pos2 - (Pos1 + 6))
                Pos1 = Pos2 + 6
                LineHeight = 0
                BasePnt = CurPnt
                Dim BottomLineOffset As Single = 0
                For i = 1 To 2
                    Dim StrPos As Integer = 1
                    Dim NextSLN As Integer = 0
                    Dim EndOfLineReached As Boolean = False
                    CurPnt = BasePnt
                    Do
                        ' Each cell starts from the row start; in pass 2 the text is drawn from
                        ' whatever CurPnt holds after PrintCell.
                        CurPnt = BasePnt
                        NextSLN = NextSLN + 1
                        Pos2 = InStr(StrPos, InpTxt, "|")
                        ' No further '|' means this is the last cell and takes the rest; 'a|b'
                        ' gives cells 'a' and 'b' with NextSLN 1 and 2.
                        If Pos2 = 0 Then
                            TextElement = Right(InpTxt, Len(InpTxt) - StrPos + 1)
                            EndOfLineReached = True
                        Else
                            TextElement = Mid(InpTxt, StrPos, Pos2 - StrPos)
                        End If
                        ' Reset to a zero-size box at the cell start so its extent covers only
                        ' this cell.
                        CurBox.Left = CurPnt.X : CurBox.Right = CurPnt.X : CurBox.Top = CurPnt.Y : CurBox.Bottom = CurPnt.Y
                        AusgabeFormel(Display, TextElement, CurPnt, False, CurBox)
                        ' LineHeight keeps the tallest cell box measured in either pass.
                        If System.Math.Abs((CurBox.Bottom - CurBox.Top)) > LineHeight Then : LineHeight = System.Math.Abs(CurBox.Bottom - CurBox.Top) : End If
                        If i = 2 Then
                            ' With a fixed height the row centre stays at the row start; otherwise
                            ' it moves down by BottomLineOffset so the tallest cell's top lines up
                            ' with the row start.
                            If FixLineHeight Then
                                CurPnt.Y = BasePnt.Y
                            Else
                                CurPnt.Y = BasePnt.Y + BottomLineOffset
                            End If
                            If FixLineHeight Then
                                ' The cell is centred on the row, half of FixLineHeightFactor *
                                ' CurTextHight + LineDistance above and below; after the first row
                                ' its top is the previous row's bottom, so rows join without gaps.
                                If PrevButtomYPos = 0 Then
                                    CellCoord.Y = CurPnt.Y - 0.5 * (FixLineHeightFactor * CurTextHight + LineDistance)
                                Else
                                    CellCoord.Y = PrevButtomYPos
                                End If
                                CellCoord.Height = CurPnt.Y - CellCoord.Y + 0.5 * (FixLineHeightFactor * CurTextHight + LineDistance)
                            Else
                                ' Example: centre 115, LineHeight 20, LineDistance 4 give a first
                                ' cell from 103 with height 24, bottom 127; the next row's cells
                                ' then start at 127.
                                If PrevButtomYPos = 0 Then
                                    CellCoord.Y = CurPnt.Y - 0.5 * (LineHeight + LineDistance)
                                Else
                                    CellCoord.Y = PrevButtomYPos
                                End If
                                CellCoord.Height = CurPnt.Y - CellCoord.Y + 0.5 * (LineHeight + LineDistance)
                            End If
                            ' Horizontal extent comes from the measurement just made in this pass;
                            ' CellCoord is an integer Rectangle, so the Single values are rounded
                            ' on assignment.
                            CellCoord.X = CurBox.Left
                            CellCoord.Width = CurBox.Right - CurBox.Left
                            ' NextSLN - 1 is the zero-based cell index.
                            Call PrintCell(Display, NextSLN - 1, CurPnt, CellCoord, OutPut)
                            AusgabeFormel(Display, TextElement, CurPnt, OutPut, CurBox)
                        End If
                        If i = 1 Then
                            ' Second measurement from the advanced cursor with the same box; only
                            ' the box top is used, giving how far this cell rises above the row
                            ' start.
                            AusgabeFormel(Display, TextElement, CurPnt, False, CurBox)
                            Dim TopLineOffsetForJustOneELemen As Single = BasePnt.Y - CurBox.Top
                            If TopLineOffsetForJustOneELemen > BottomLineOffset Then : BottomLineOffset = TopLineOffsetForJustOneELemen : End If
                        End If
                        StrPos = Pos2 + 1
                    Loop Until EndOfLineReached
                Next
                ' The last cell's bottom becomes the top of the next row's cells.
                PrevButtomYPos = CellCoord.Y + CellCoord.Height
                If FixLineHeight Then
                    ' Moves one row down, e.g. LineHeight 20 with LineDistance 4 moves the cursor
                    ' 24 below the row start.
                    CurPnt.Y = BasePnt.Y + FixLineHeightFactor * CurTextHight + LineDistance
                Else
                    CurPnt.Y = BasePnt.Y + LineHeight + LineDistance
                End If
            End If
        Next
        ' Otherwise a measuring call would leave the next real row starting from a bottom that was
        ' never drawn.
        If OutPut = False Then
            PrevButtomYPos = InitialButtomYPos
        End If
    End Sub
#End Region
    ''' <summary>
    ''' Public entry that draws or measures one markup string at CurPnt and grows Box.
    ''' </summary>
    Public Sub DirektausgabeFormel(ByVal Display As Graphics, ByVal TextCode As String, ByRef CurPnt As Point, ByVal OutPut As Boolean, ByRef Box As PrivatePropertiesOfBox)
        Call AusgabeFormel(Display, TextCode, CurPnt, OutPut, Box)
    End Sub
    ''' <summary>
    ''' Scans TextCode position by position; at each known tag it finds the end, handles the
    ''' content, often by calling itself, and sets Pos1 to the tag's last character. Any other
    ''' character except CR and LF is drawn, so an unknown tag appears as literal text. CurPnt is
    ''' the centre line: text sits half a text height above it, X advances by the measured width and
    ''' Box widens to cover it.
    ''' </summary>
    Private Sub AusgabeFormel(ByVal Display As Graphics, ByVal TextCode As String, ByRef CurPnt As Point, ByVal OutPut As Boolean, ByRef Box As PrivatePropertiesOfBox)
        Dim ThenPos, ElsePos As Integer
        Dim AusgabeFont As System.Drawing.SolidBrush
        Dim Pos2 As Integer
        Dim fPen As System.Drawing.Pen = New System.Drawing.Pen(System.Drawing.Color.Black)
        AusgabeFont = New System.Drawing.SolidBrush(System.Drawing.Color.Black)
        Dim Pos1 As Integer
        Dim WidthAbsatz, WidthNenner, WidthZaehler, dY_Brauch_Z, dY_Brauch_N As Single
        Dim mSize As SizeF
        Dim ZaehlerText, NennerText As String
        Dim KlammBox, WurzelBox As PrivatePropertiesOfBox
        Dim BasePnt, BottomRight As Point
        Dim CurSQRText As String
        Dim Width_SQRsym As Single
        Dim CurSQRSym As String
        Dim TmpTextCode As String
        Dim NewFont As Drawing.Font
        Dim CurText As String
        Dim CurExpText As String
        Dim VariableValue As String
        Dim CurTextElement, CurFontProperties, fFontProperties As String
        Dim NPolyLinePointArr(), PPolyLinePointArr() As PointF
        ' No default padding, and trailing spaces count in the width, so a space still advances
        ' the cursor.
        Dim StrngFormat As StringFormat = StringFormat.GenericTypographic
        StrngFormat.FormatFlags = StringFormatFlags.MeasureTrailingSpaces

        For Pos1 = 1 To Len(TextCode)
            'Ändern der Fonteigenschaften
            If Mid(TextCode, Pos1, 6) = "[FONT]" Then
                ' Content is a property list for set_FontProperties. Pos2 counts from Pos1 + 6, so
                ' Pos1 + 5 + Pos2 + 6 is the last character of [/FONT].
                TmpTextCode = Right(TextCode, Len(TextCode) - (Pos1 + 5))
                Pos2 = InStr(TmpTextCode, "[/FONT]")
                TmpTextCode = Left(TmpTextCode, Pos2 - 1)
                If fnt IsNot Nothing Then fnt.Dispose()
                fnt = set_FontProperties(TmpTextCode)
                Pos1 = Pos1 + 5 + Pos2 + 6
                CurTextHight = get_TextHight(Display, fnt)
            ElseIf Mid(TextCode, Pos1, 4) = "[IF]" Then
                'Ausgabe eines Bedingten Textes
                TmpTextCode = Right(TextCode, Len(TextCode) - (Pos1 + 3))
                ' Same [IF] syntax as in PrintParagraph, but the chosen text is drawn inline; X
                ' keeps its advance and Y returns to the centre line.
                Pos2 = InStr(TmpTextCode, "[/IF]")
                TmpTextCode = Left(TmpTextCode, Pos2 - 1)
                ThenPos = InStr(TmpTextCode, "[IS]") - 1
                Dim CurVariableToOutput As String = Left(TmpTextCode, ThenPos)
                VariableValue = VariableValueForOutput(CurVariableToOutput)
                ThenPos = ThenPos + 5
                ElsePos = InStr(TmpTextCode, "[THEN]") - 1
                Dim CheckValue As String = Mid(TmpTextCode, ThenPos, ElsePos - ThenPos + 1)
                ElsePos = ElsePos + 7
                ThenPos = InStr(TmpTextCode, "[ELSE]") - 1
                If ThenPos = -1 Then
                    ThenPos = Len(TmpTextCode)
                End If
                Dim ThenText As String = Mid(TmpTextCode, ElsePos, ThenPos - ElsePos + 1)
                ThenPos = ThenPos + 7
                Dim ElseText As String
                If ThenPos <= Len(TmpTextCode) Then
                    ElsePos = Len(TmpTextCode)
                    ElseText = Mid(TmpTextCode, ThenPos, ElsePos - ThenPos + 1)
                Else
                    ElseText = ""
                End If
                BasePnt = CurPnt
                If VariableValue = CheckValue Then
                    'Vergleichswert und Variablenwert gleich
                    If ThenText <> "" Then
                        Call AusgabeFormel(Display, ThenText, CurPnt, OutPut, Box)
                    End If
                Else
                    'Vergleichswert und Variablenwert ungleich
                    If ElseText <> "" Then
                        Call AusgabeFormel(Display, ElseText, CurPnt, OutPut, Box)
                    End If
                End If
                Pos1 = Pos1 + 3 + Pos2 + 4
                CurPnt.Y = BasePnt.Y
            ElseIf Mid(TextCode, Pos1, 6) = "[LDIS]" Then
                'EinstellelLineDistance
                TmpTextCode = Right(TextCode, Len(TextCode) - (Pos1 + 5))
                ' Sets the row gap for all later [LINE] rows, not just this string.
                Pos2 = InStr(TmpTextCode, "[/LDIS]")
                TmpTextCode = Left(TmpTextCode, Pos2 - 1)
                LineDistance = Val(TmpTextCode)
                Pos1 = Pos1 + 5 + Pos2 + 6
            ElseIf Mid(TextCode, Pos1, 7) = "[FIXLH]" Then
                'fixe LineHeight
                Pos2 = InStr(Pos1, TextCode, "[/FIXLH]")
                ' A factor of 0, or text Val cannot read, turns fixed row height off.
                TmpTextCode = Mid(TextCode, Pos1 + 7, Pos2 - (Pos1 + 7))
                FixLineHeightFactor = Val(TmpTextCode)
                If FixLineHeightFactor = 0 Then
                    FixLineHeight = False
                Else
                    FixLineHeight = True
                End If
                Pos1 = Pos2 + 7
            ElseIf Mid(TextCode, Pos1, 6) = "[FORM]" Then
                'Ausgabe einer Formel aus der DB
                TmpTextCode = Right(TextCode, Len(TextCode) - (Pos1 + 5))
                ' If the text from FormulaCodeFromDB is wrapped in [VAR]...[/VAR], the wrapper is
                ' stripped and the variable's value drawn instead: '[VAR]abc[/VAR]' has length 14,
                ' so Mid from 6 for 3 gives 'abc'.
                Pos2 = InStr(TmpTextCode, "[/FORM]")
                TmpTextCode = Left(TmpTextCode, Pos2 - 1)
                Pos1 = Pos1 + 5 + Pos2 + 6
                CurExpText = FormulaCodeFromDB(TmpTextCode)
                If Left(CurExpText, 5) = "[VAR]" Then
                    TmpTextCode = Mid(CurExpText, 6, Len(CurExpText) - 11)
                    CurExpText = VariableValueForOutput(TmpTextCode)
                End If
                BasePnt = CurPnt
                Call AusgabeFormel(Display, CurExpText, CurPnt, OutPut, Box)
                CurPnt.Y = BasePnt.Y
            ElseIf Mid(TextCode, Pos1, 7) = "[TXTID]" Then
                'Ausgabe eines Textelementes aus der DB
                TmpTextCode = Right(TextCode, Len(TextCode) - (Pos1 + 6))
                ' The returned text is drawn as markup, so it may hold further tags.
                Pos2 = InStr(TmpTextCode, "[/TXTID]")
                TmpTextCode = Left(TmpTextCode, Pos2 - 1)
                Pos1 = Pos1 + 6 + Pos2 + 7
                CurTextElement = TextElement(TmpTextCode)
                BasePnt = CurPnt
                Call AusgabeFormel(Display, CurTextElement, CurPnt, OutPut, Box)
                CurPnt.Y = BasePnt.Y
            ElseIf Mid(TextCode, Pos1, 5) = "[VAR]" Then
                'Ausgabe einer Variable
                TmpTextCode = Right(TextCode, Len(TextCode) - (Pos1 + 4))
                ' The value is drawn as markup, so tags inside it are rendered rather than
                ' printed.
                Pos2 = InStr(TmpTextCode, "[/VAR]")
                TmpTextCode = Left(TmpTextCode, Pos2 - 1)
                VariableValue = VariableValueForOutput(TmpTextCode)
                BasePnt = CurPnt
                Call AusgabeFormel(Display, VariableValue, CurPnt, OutPut, Box)
                Pos1 = Pos1 + 4 + Pos2 + 5
                CurPnt.Y = BasePnt.Y
            ElseIf Mid(TextCode, Pos1, 5) = "[PIC]" Then
                'Einfügen eines Bildes aus der DB
                TmpTextCode = Right(TextCode, Len(TextCode) - (Pos1 + 4))
                ' Box is overwritten, not extended: top-left is the cursor before
                ' draw_ImageFromList, bottom-right wherever that call leaves CurPnt.
                Pos2 = InStr(TmpTextCode, "[/PIC]")
                TmpTextCode = Left(TmpTextCode, Pos2 - 1)
                Box.Top = CurPnt.Y : Box.Left = CurPnt.X
                Call draw_ImageFromList(Display, CurPnt, TmpTextCode, OutPut)
                Box.Bottom = CurPnt.Y : Box.Right = CurPnt.X
                Pos1 = Pos1 + 4 + Pos2 + 5
            ElseIf Mid(TextCode, Pos1, 5) = "[WMF]" Then
                'Einfügen einer WMF-Datei
                TmpTextCode = Right(TextCode, Len(TextCode) - (Pos1 + 4))
                ' Same box handling as [PIC], with draw_WMFFromFile moving the cursor.
                Pos2 = InStr(TmpTextCode, "[/WMF]")
                TmpTextCode = Left(TmpTextCode, Pos2 - 1)
                Box.Top = CurPnt.Y : Box.Left = CurPnt.X
                Call draw_WMFFromFile(Display, CurPnt, TmpTextCode, OutPut)
                Box.Bottom = CurPnt.Y : Box.Right = CurPnt.X
                Pos1 = Pos1 + 4 + Pos2 + 5
            ElseIf Mid(TextCode, Pos1, 7) = "[BRUCH]" Then
                'Ausgabe  eines Bruchs
                BasePnt = CurPnt
                ' Fraction [BRUCH]numerator[NENNER]denominator[/BRUCH], nesting allowed; both
                ' parts are measured first, then each is centred over the wider one, numerator
                ' bottom 2 above and denominator top 2 below the line at the centre.
                TmpTextCode = Right(TextCode, Len(TextCode) - Pos1 + 1)
                Call get_StringToCurBRUCH(TmpTextCode, ZaehlerText, NennerText)
                ' Skips [BRUCH] (7), numerator, [NENNER] (8), denominator and [/BRUCH] (8), minus
                ' 1 to stop on the last character.
                Pos1 = Pos1 + 7 + Len(ZaehlerText) + 8 + Len(NennerText) + 8 - 1
                Dim TmpBox As PrivatePropertiesOfBox
                TmpBox.Left = CurPnt.X : TmpBox.Right = CurPnt.X : TmpBox.Top = CurPnt.Y : TmpBox.Bottom = CurPnt.Y
                Call AusgabeFormel(Display, ZaehlerText, CurPnt, False, TmpBox)
                WidthZaehler = CurPnt.X - BasePnt.X
                ' Absolute centre Y placing the numerator's bottom at BasePnt.Y - 2: centre 100
                ' with box bottom 108 gives 100 - (108 - 98) = 90, so the drawn bottom is 98.
                dY_Brauch_Z = BasePnt.Y - (TmpBox.Bottom - (BasePnt.Y - 2))
                CurPnt = BasePnt
                TmpBox.Left = CurPnt.X : TmpBox.Right = CurPnt.X : TmpBox.Top = CurPnt.Y : TmpBox.Bottom = CurPnt.Y
                Call AusgabeFormel(Display, NennerText, CurPnt, False, TmpBox)
                WidthNenner = CurPnt.X - BasePnt.X
                ' Offset from the line to the denominator centre: box top 92 with centre 100 gives
                ' 10, so it is drawn centred at 110 with its top at 102.
                dY_Brauch_N = (BasePnt.Y + 2) - TmpBox.Top
                CurPnt = BasePnt
                If WidthZaehler > WidthNenner Then
                    WidthAbsatz = WidthZaehler
                Else
                    WidthAbsatz = WidthNenner
                End If
                ' Example: numerator 30 wide, denominator 50 wide gives WidthAbsatz 50, so the
                ' numerator starts 10 in and the denominator at the left edge.
                CurPnt.X = BasePnt.X + (WidthAbsatz - WidthZaehler) / 2
                CurPnt.Y = dY_Brauch_Z
                Call AusgabeFormel(Display, ZaehlerText, CurPnt, OutPut, Box)
                CurPnt.X = BasePnt.X + (WidthAbsatz - WidthNenner) / 2
                CurPnt.Y = BasePnt.Y + dY_Brauch_N
                Call AusgabeFormel(Display, NennerText, CurPnt, OutPut, Box)
                BottomRight.X = BasePnt.X + WidthAbsatz
                BottomRight.Y = BasePnt.Y
                If OutPut Then
                    ' The line is not added to Box; the wider part drawn above already spans its
                    ' width.
                    Display.DrawLine(fPen, BasePnt.X, BottomRight.Y, BottomRight.X, BottomRight.Y)
                End If
                CurPnt = BottomRight
            ElseIf Mid(TextCode, Pos1, 6) = "[TIEF]" Then
                'Tiefzahl
                NewFont = fnt 'speichern der momentanen Schriftart
                ' Subscript font is 70 % of the size rounded by CInt (10 gives 7, 11 gives 8), and
                ' the centre drops 0.35 of the outer text height; the old font is kept in NewFont
                ' and restored, the temporary one disposed.
                TmpTextCode = Right(TextCode, Len(TextCode) - Pos1 + 1)
                CurText = get_StringToCurTAG("TIEF", TmpTextCode)
                ' Skips [TIEF] (6), the content and [/TIEF] (7), minus 1.
                Pos1 = Pos1 + 6 + Len(CurText) + 7 - 1
                CurFontProperties = "NAME=" & fnt.FontFamily.Name & ",SIZE=" & CStr(CInt(0.7 * fnt.Size))
                If fnt.Bold = True Then
                    CurFontProperties = CurFontProperties + ",BOLD"
                End If
                If fnt.Italic = True Then
                    CurFontProperties = CurFontProperties + ",ITALIC"
                End If
                fnt = set_FontProperties(CurFontProperties)
                BasePnt = CurPnt
                CurPnt.Y = CurPnt.Y + 0.35 * CurTextHight
                Call AusgabeFormel(Display, CurText, CurPnt, OutPut, Box)
                fnt.Dispose()
                fnt = NewFont : NewFont = Nothing
                CurPnt.Y = BasePnt.Y
            ElseIf Mid(TextCode, Pos1, 6) = "[HOCH]" Then
                'Hochzahl
                NewFont = fnt 'speichern der momentanen Schriftart
                ' Same font handling as [TIEF] but lifted: with text height 20 the superscript is
                ' centred 7 above the line.
                TmpTextCode = Right(TextCode, Len(TextCode) - Pos1 + 1)
                CurText = get_StringToCurTAG("HOCH", TmpTextCode)
                Pos1 = Pos1 + 6 + Len(CurText) + 7 - 1
                CurFontProperties = "NAME=" & fnt.FontFamily.Name & ",SIZE=" & CStr(CInt(0.7 * fnt.Size))
                If fnt.Bold = True Then
                    CurFontProperties = CurFontProperties + ",BOLD"
                End If
                If fnt.Italic = True Then
                    CurFontProperties = CurFontProperties + ",ITALIC"
                End If
                fnt = set_FontProperties(CurFontProperties)
                BasePnt = CurPnt
                CurPnt.Y = CurPnt.Y - 0.35 * CurTextHight
                Call AusgabeFormel(Display, CurText, CurPnt, OutPut, Box)
                fnt.Dispose()
                fnt = NewFont : NewFont = Nothing
                CurPnt.Y = BasePnt.Y
            ElseIf Mid(TextCode, Pos1, 5) = "[SYM]" Then
                'Symbolschrifteinfügung
                NewFont = fnt 'speichern der momentanen Schriftart
                ' Symbol font at the current size and style, on the same centre line.
                TmpTextCode = Right(TextCode, Len(TextCode) - Pos1 + 1)
                CurText = get_StringToCurTAG("SYM", TmpTextCode)
                Pos1 = Pos1 + 5 + Len(CurText) + 6 - 1
                CurFontProperties = "NAME=Symbol,SIZE=" & CStr(fnt.Size)
                If fnt.Bold = True Then
                    CurFontProperties = CurFontProperties + ",BOLD"
                End If
                If fnt.Italic = True Then
                    CurFontProperties = CurFontProperties + ",ITALIC"
                End If
                fnt = set_FontProperties(CurFontProperties)
                BasePnt = CurPnt
                Call AusgabeFormel(Display, CurText, CurPnt, OutPut, Box)
                fnt.Dispose()
                fnt = NewFont : NewFont = Nothing
                CurPnt.Y = BasePnt.Y
            ElseIf Mid(TextCode, Pos1, 6) = "[KLAM]" Then
                ' Content is measured first; each bracket is a vertical stroke with 4-wide hooks
                ' reaching 2 beyond the content box, the left at the start and the right 8 past
                ' the content width, with the content drawn 4 in.
                BasePnt = CurPnt
                'Ausgabe der Klammern
                KlammBox.Left = CurPnt.X : KlammBox.Right = CurPnt.X : KlammBox.Top = CurPnt.Y : KlammBox.Bottom = CurPnt.Y
                Dim KlammExpo, CurXYText As String
                KlammExpo = ""
                TmpTextCode = Right(TextCode, Len(TextCode) - Pos1 + 1)
                CurXYText = get_StringToCurTAG("KLAM", TmpTextCode)
                Pos1 = Pos1 + 6 + Len(CurXYText) + 7 - 1
                ' An optional [KPOT] prefix carries a one-character exponent at position 8; the
                ' first nine characters are removed from the content.
                If Left(CurXYText, 6) = "[KPOT]" Then
                    KlammExpo = Mid(CurXYText, 8, 1)
                    CurXYText = Right(CurXYText, Len(CurXYText) - 9)
                End If
                Call AusgabeFormel(Display, CurXYText, CurPnt, False, KlammBox)
                WidthAbsatz = CurPnt.X - BasePnt.X
                CurPnt = BasePnt
                ReDim NPolyLinePointArr(3)
                NPolyLinePointArr(0).X = CurPnt.X + 4 : NPolyLinePointArr(0).Y = KlammBox.Bottom + 2
                NPolyLinePointArr(1).X = CurPnt.X : NPolyLinePointArr(1).Y = NPolyLinePointArr(0).Y
                NPolyLinePointArr(2).X = CurPnt.X : NPolyLinePointArr(2).Y = KlammBox.Top - 2
                NPolyLinePointArr(3).X = CurPnt.X + 4 : NPolyLinePointArr(3).Y = NPolyLinePointArr(2).Y

                ReDim PPolyLinePointArr(3)
                PPolyLinePointArr(0).X = CurPnt.X + WidthAbsatz + 4 : PPolyLinePointArr(0).Y = KlammBox.Bottom + 2
                PPolyLinePointArr(1).X = PPolyLinePointArr(0).X + 4 : PPolyLinePointArr(1).Y = PPolyLinePointArr(0).Y
                PPolyLinePointArr(2).X = PPolyLinePointArr(1).X : PPolyLinePointArr(2).Y = KlammBox.Top - 2
                PPolyLinePointArr(3).X = PPolyLinePointArr(2).X - 4 : PPolyLinePointArr(3).Y = PPolyLinePointArr(2).Y

                CurPnt.X = NPolyLinePointArr(3).X
                Call AusgabeFormel(Display, CurXYText, CurPnt, OutPut, Box)
                If OutPut Then
                    Display.DrawLines(fPen, NPolyLinePointArr)
                    Display.DrawLines(fPen, PPolyLinePointArr)
                End If

                If KlammExpo <> "" Then
                    ' Exponent starts 2 right of the right bracket; its centre is set 0.75 text
                    ' height below the bracket top and [HOCH] lifts it 0.35, ending 0.4 below the
                    ' top.
                    CurPnt.X = PPolyLinePointArr(2).X + 2
                    CurPnt.Y = PPolyLinePointArr(2).Y + 0.75 * CurTextHight
                    Call AusgabeFormel(Display, "[HOCH]" & KlammExpo & "[/HOCH]", CurPnt, OutPut, Box)
                End If

                ' Total advance is the content width plus 4 per bracket, or the exponent's end if
                ' that lies further right.
                CurPnt.X = Math.Max(CurPnt.X, BasePnt.X + 4 + WidthAbsatz + 4)
                CurPnt.Y = BasePnt.Y
                'erweitern des umschliessenden Rechteckes
                If CurPnt.X > Box.Right Then : Box.Right = CurPnt.X : End If
                If NPolyLinePointArr(2).Y < Box.Top Then : Box.Top = NPolyLinePointArr(2).Y : End If
                If NPolyLinePointArr(1).Y > Box.Bottom Then : Box.Bottom = NPolyLinePointArr(1).Y : End If
            ElseIf Mid(TextCode, Pos1, 8) = "[WURZEL]" Then
                'Wurzelsymbol einfügen
                BasePnt = CurPnt
                ' The first three content characters form a prefix whose second character is the
                ' root index; the rest is the radicand, measured first and then drawn under a
                ' six-point root polyline, with the index drawn small at the upper left unless it
                ' is '2'.
                WurzelBox.Left = CurPnt.X : WurzelBox.Right = CurPnt.X : WurzelBox.Top = CurPnt.Y : WurzelBox.Bottom = CurPnt.Y
                TmpTextCode = Right(TextCode, Len(TextCode) - Pos1 + 1)
                CurSQRText = get_StringToCurTAG("WURZEL", TmpTextCode)
                Pos1 = Pos1 + 8 + Len(CurSQRText) + 9 - 1
                CurSQRSym = Mid(CurSQRText, 2, 1)
                CurSQRText = Right(CurSQRText, Len(CurSQRText) - 3)
                ' Index font is half the size plus 2, e.g. size 12 gives 8.
                fFontProperties = "NAME=" & fnt.FontFamily.Name & ",SIZE=" & CStr(CInt(fnt.Size / 2 + 2))
                If fnt.Bold = True Then
                    fFontProperties = fFontProperties + ",BOLD"
                End If
                If fnt.Italic = True Then
                    fFontProperties = fFontProperties + ",ITALIC"
                End If
                NewFont = set_FontProperties(fFontProperties)
                Call AusgabeFormel(Display, CurSQRText, CurPnt, False, WurzelBox)
                mSize = Display.MeasureString(CurSQRSym, NewFont, 0, StringFormat.GenericTypographic)
                Width_SQRsym = mSize.Width
                WidthAbsatz = CurPnt.X - BasePnt.X
                CurPnt = BasePnt
                ReDim PPolyLinePointArr(5)
                ' Tick of index width starting half an index width in, down stroke to the radicand
                ' bottom, up stroke to 2 above its top, overbar as wide as the radicand, short
                ' tail 4 down; slanted strokes run a fifth of their height sideways, e.g. 8 down
                ' gives 1.6.
                PPolyLinePointArr(0).X = CurPnt.X + 1 / 2 * Width_SQRsym : PPolyLinePointArr(0).Y = CurPnt.Y
                PPolyLinePointArr(1).X = PPolyLinePointArr(0).X + Width_SQRsym : PPolyLinePointArr(1).Y = PPolyLinePointArr(0).Y
                PPolyLinePointArr(2).X = PPolyLinePointArr(1).X + (WurzelBox.Bottom - CurPnt.Y) / 5 : PPolyLinePointArr(2).Y = WurzelBox.Bottom
                PPolyLinePointArr(3).X = PPolyLinePointArr(2).X + (WurzelBox.Bottom - WurzelBox.Top + 2) / 5 : PPolyLinePointArr(3).Y = WurzelBox.Top - 2
                PPolyLinePointArr(4).X = PPolyLinePointArr(3).X + WidthAbsatz : PPolyLinePointArr(4).Y = PPolyLinePointArr(3).Y
                PPolyLinePointArr(5).X = PPolyLinePointArr(4).X + 0.8 : PPolyLinePointArr(5).Y = PPolyLinePointArr(4).Y + 4

                ' The radicand starts at the top of the up stroke, under the overbar.
                CurPnt.X = PPolyLinePointArr(3).X
                Call AusgabeFormel(Display, CurSQRText, CurPnt, OutPut, Box)
                If OutPut Then
                    Display.DrawLines(fPen, PPolyLinePointArr)
                    If CurSQRSym <> "2" Then
                        Display.DrawString(CurSQRSym, NewFont, AusgabeFont, PPolyLinePointArr(0).X, PPolyLinePointArr(0).Y - CurTextHight / 2 - 2, StrngFormat)
                    End If
                End If

                NewFont.Dispose()

                ' The cursor continues after the tail, 0.8 past the overbar end.
                CurPnt.X = PPolyLinePointArr(5).X

                If CurPnt.X > Box.Right Then : Box.Right = CurPnt.X : End If
                If PPolyLinePointArr(3).Y < Box.Top Then : Box.Top = PPolyLinePointArr(3).Y : End If
                If PPolyLinePointArr(2).Y > Box.Bottom Then : Box.Bottom = PPolyLinePointArr(2).Y : End If

            ElseIf Not Mid(TextCode, Pos1, 1) = Chr(13) And Not Mid(TextCode, Pos1, 1) = Chr(13) & Chr(10) And Not Mid(TextCode, Pos1, 1) = Chr(10) Then
                BasePnt = CurPnt
                CurPnt.Y = CurPnt.Y - 0.5 * CurTextHight
                If OutPut Then : Display.DrawString(Mid(TextCode, Pos1, 1), fnt, Brushes.Black, CurPnt.X, CurPnt.Y, StrngFormat) : End If
                ' The advance is this one character's width; the Y change is undone below so the
                ' next element stays on the centre line.
                CurPnt.X = CurPnt.X + Display.MeasureString(Mid(TextCode, Pos1, 1), fnt, 0, StrngFormat).Width
                CurPnt.Y = BasePnt.Y

                If CurPnt.X > Box.Right Then : Box.Right = CurPnt.X : End If
                If CurPnt.Y - 0.5 * CurTextHight < Box.Top Then : Box.Top = CurPnt.Y - 0.5 * CurTextHight : End If
                If CurPnt.Y + 0.5 * CurTextHight > Box.Bottom Then : Box.Bottom = CurPnt.Y + 0.5 * CurTextHight : End If
            End If
        Next
        ' Each call, recursive ones included, creates and frees its own pen, brush and string format.
        fPen.Dispose()
        AusgabeFont.Dispose()
        StrngFormat.Dispose()
    End Sub
#Region "zweite Ebene"
    ''' <summary>
    ''' Splits text starting with [BRUCH] into numerator and denominator, counting nested [BRUCH]
    ''' tags so the matching [/BRUCH] and the outer [NENNER] are used. '[BRUCH]a[NENNER]b[/BRUCH]'
    ''' finds [NENNER] at 9 and [/BRUCH] at 18, giving 'a' (Mid from 8 for 1) and 'b' (Mid from 17
    ''' for 1).
    ''' </summary>
    Private Sub get_StringToCurBRUCH(ByVal TextCode As String, ByRef ZaehlerText As String, ByRef NennerText As String)
        Dim Pos1, Pos2, CurSLN As Integer
        Dim CurTAG As String
        CurTAG = "BRUCH"
        ' Search starts at the ']' of the opening tag, so that tag is not found again.
        Pos2 = Len(CurTAG) + 2
        CurSLN = 1
        Dim Klammer_Zu As Integer
        Dim Klammer_Auf As Integer
        Dim Position_Nenner As Integer
        Do
            Klammer_Zu = InStr(Pos2, TextCode, "[/" & CurTAG & "]")
            Klammer_Auf = InStr(Pos2, TextCode, "[" & CurTAG & "]")
            Position_Nenner = InStr(Pos2, TextCode, "[NENNER]")
            ' [NENNER] counts only at depth 1 and before the next nested [BRUCH]; one inside a
            ' nested fraction of the numerator is passed over, and the outer one is taken once
            ' that fraction has closed.
            If (Position_Nenner < Klammer_Auf Or Klammer_Auf = 0) And CurSLN = 1 And Pos1 = 0 Then
                Pos1 = Position_Nenner
                'Position des Nenners innerhalb des äussersten äusseren Tags
            End If
            ' An opening tag before the next closing one goes a level deeper; otherwise a closing
            ' tag ends a level, and at depth 1 it is the outer end.
            If Klammer_Auf < Klammer_Zu And Not Klammer_Auf = 0 Then
                Pos2 = Klammer_Auf + Len(CurTAG) + 2
                CurSLN = CurSLN + 1
            Else
                If CurSLN = 1 Then
                    Exit Do
                Else
                    Pos2 = Klammer_Zu + Len(CurTAG) + 3
                    CurSLN = CurSLN - 1
                End If
            End If
        Loop
        ZaehlerText = Mid(TextCode, Len(CurTAG) + 3, Pos1 - (Len(CurTAG) + 3))
        NennerText = Mid(TextCode, Pos1 + 8, Klammer_Zu - (Pos1 + 8))
    End Sub
    ''' <summary>
    ''' Returns the content between a leading [TAG] and its matching [/TAG], skipping nested pairs.
    ''' For HOCH, '[HOCH]a[HOCH]b[/HOCH][/HOCH]' meets the inner opening at 8 (depth 2), the inner
    ''' closing at 15 (depth 1, search from 22), then exits at 22, returning 15 characters from 7:
    ''' 'a[HOCH]b[/HOCH]'.
    ''' </summary>
    Private Function get_StringToCurTAG(ByVal CurTAG As String, ByVal TextCode As String) As String
        Dim Pos2, CurSLN, Klammer_Zu, Klammer_Auf As Integer
        Pos2 = Len(CurTAG) + 2
        CurSLN = 1
        Do
            Klammer_Zu = InStr(Pos2, TextCode, "[/" & CurTAG & "]")
            Klammer_Auf = InStr(Pos2, TextCode, "[" & CurTAG & "]")
            If Klammer_Auf < Klammer_Zu And Not Klammer_Auf = 0 Then
                Pos2 = Klammer_Auf + Len(CurTAG) + 2
                CurSLN = CurSLN + 1
            Else
                If CurSLN = 1 Then
                    Exit Do
                Else
                    Pos2 = Klammer_Zu + Len(CurTAG) + 3
                    CurSLN = CurSLN - 1
                End If
            End If
        Loop

        ' Content starts at Len(CurTAG) + 3, just after the opening tag, and ends before the
        ' matching closing tag.
        Return Mid(TextCode, Len(CurTAG) + 3, Klammer_Zu - (Len(CurTAG) + 3))
    End Function
    ''' <summary>
    ''' Builds a Font from a list such as 'NAME=Symbol,SIZE=12,ITALIC': name and size run from after
    ''' 'NAME=' and 'SIZE=' to the next comma or the end, and BOLD, ITALIC and UNDERLINE count when
    ''' they appear anywhere in the text. The caller owns the returned Font.
    ''' </summary>
    Public Function set_FontProperties(ByVal TextCode As String) As Font
        Dim Pos1, Pos2, PosStyle As Integer
        Dim NewFontFamilie As String
        Dim NewFontSize As String
        Dim NewFontStyle As FontStyle
        Dim NewFont As Font
        Pos2 = InStr(TextCode, "NAME=", CompareMethod.Binary) + 5
        Pos1 = InStr(Pos2, TextCode, ",")
        If Pos1 = 0 Then
            Pos1 = Len(TextCode) + 1
        End If
        NewFontFamilie = Mid(TextCode, Pos2, Pos1 - Pos2)

        Pos2 = InStr(TextCode, "SIZE=", CompareMethod.Binary) + 5
        Pos1 = InStr(Pos2, TextCode, ",")
        If Pos1 = 0 Then
            Pos1 = Len(TextCode) + 1
        End If
        NewFontSize = Mid(TextCode, Pos2, Pos1 - Pos2)

        ' Bold and italic are checked together so both flags combine when present.
        PosStyle = InStr(TextCode, "BOLD")
        If PosStyle = 0 Then
            PosStyle = InStr(TextCode, "ITALIC")
            If Not PosStyle = 0 Then
                NewFontStyle = FontStyle.Italic
            End If
        Else
            PosStyle = InStr(TextCode, "ITALIC")
            If PosStyle = 0 Then
                NewFontStyle = FontStyle.Bold
            Else
                NewFontStyle = FontStyle.Bold Or FontStyle.Italic
            End If
        End If

        PosStyle = InStr(TextCode, "UNDERLINE")
        If Not PosStyle = 0 Then
            If IsNothing(NewFontStyle) Then
                NewFontStyle = FontStyle.Underline
            Else
                NewFontStyle = NewFontStyle Or FontStyle.Underline
            End If
        End If

        If IsNothing(NewFontStyle) Then
            NewFont = New Drawing.Font(NewFontFamilie, CSng(NewFontSize), FontStyle.Regular)
        Else
            NewFont = New Drawing.Font(NewFontFamilie, CSng(NewFontSize), NewFontStyle)
        End If
        Return NewFont
    End Function
    ''' <summary>
    ''' Scales the family's cell ascent and descent from design units to device units by the font's
    ''' height on gObj over its line spacing. Height 20 with spacing 2000 gives 0.01 per unit, so
    ''' ascent 1500 and descent 300 give 18, less than the height by the line gap.
    ''' </summary>
    Public Function get_TextHight(ByVal gObj As Graphics, ByVal CurFont As Font) As Single
        Dim CurFontHight As Single = CurFont.GetHeight(gObj)
        Dim CurFACFactor As Single = CurFontHight / (CurFont.FontFamily.GetLineSpacing(CurFont.Style))
        Dim CellAscent As Single = CurFont.FontFamily.GetCellAscent(CurFont.Style) * CurFACFactor
        Dim CellDescent As Single = CurFont.FontFamily.GetCellDescent(CurFont.Style) * CurFACFactor
        Dim FontHight As Single = CellAscent + CellDescent
        Return FontHight
    End Function

    ''' <summary>
    ''' Returns the largest sum of dH along any chain of nested TagElement tags in CurText, or 0
    ''' without such tags. It takes the earliest opening tag of either entry, recurses into the text
    ''' up to the first matching closing tag, then continues after it. With A at dH 2 and B at dH 3,
    ''' '[A]x[B]y[/B][/A]z[B]w[/B]' gives 5 and then 3, so 5.
    ''' </summary>
    Private Function get_dH_TAGs(ByVal CurText As String) As Double
        Dim i As Integer
        Dim CurDH As Double
        Dim MaxDH As Double
        ' Sized to match TagElement's two entries.
        Dim TmpPos(1) As Integer
        Dim SmallestPos, SmallestPosIdx, Pos2 As Integer
        Dim TmpText As String
        Do
            SmallestPos = 0
            SmallestPosIdx = -1
            For i = 0 To UBound(TagElement)
                TmpPos(i) = InStr(CurText, "[" & TagElement(i).TAG & "]")
                If TmpPos(i) > 0 And (SmallestPos = 0 Or TmpPos(i) < SmallestPos) Then
                    SmallestPos = TmpPos(i)
                    SmallestPosIdx = i
                End If
            Next
            If SmallestPos <> 0 Then
                Pos2 = InStr(CurText, "[/" & TagElement(SmallestPosIdx).TAG & "]")
                TmpText = Mid(CurText, TmpPos(SmallestPosIdx) + Len(TagElement(SmallestPosIdx).TAG) + 2, Pos2 - (TmpPos(SmallestPosIdx) + Len(TagElement(SmallestPosIdx).TAG) + 2))
                CurDH = TagElement(SmallestPosIdx).dH + get_dH_TAGs(TmpText)
                If CurDH > MaxDH Then
                    MaxDH = CurDH
                End If
                CurText = Mid(CurText, Pos2 + Len(TagElement(SmallestPosIdx).TAG) + 3)
            End If
        Loop Until SmallestPos = 0
        Return MaxDH
    End Function
#End Region
End Module
