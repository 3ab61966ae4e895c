' Builds formatted documents in a TX Text Control from plain calls and from tagged text. The text
' comes from the database, from formulas or from output variables, and uses tags such as [SYM],
' [TIEF], [HOCH], [VAR], [TXTID], [KLAM], [BRUCH]/[NENNER] and [WURZEL]. Each tagged string is
' first rewritten into plain text, and the start and length of every subscript, superscript or
' root-exponent span is recorded in arrays. The plain text is then inserted at the selection or
' into a table cell. Finally each recorded span is found again by counting back from the caret and
' gets its baseline and font size changed. The order is fixed: replace, insert, then format, with
' the caret still at the end of the inserted text.
Imports AllgemeineRoutinen
Imports MyDBCom
Imports System.Data

''' <summary>
''' Shared members work only on the control, table, cell, image or header/footer passed to them.
''' Instance members also read DBCom, Sprache and OutputVariables, so those must be assigned before
''' any text element, formula or variable is inserted.
''' </summary>
Public Class TextControlAllgemeineRoutinen
#Region "Eigenschaften"
    'Abbildungen
    Private _BMPCollection As ArrayList
    ''' <summary>
    ''' Supplies the stored texts through get_TextByTextID_Output and the connection ConNormDB for
    ''' the formula query; it must be set before any TextElement or Formel method is used.
    ''' </summary>
    Private _dbCom As DBCommands
    ''' <summary>
    ''' Its LandesKennungOutput goes with every text-ID lookup, so it decides the language of
    ''' inserted text elements, including those reached through a [TXTID] tag in a variable value.
    ''' </summary>
    Private _sprache As Spracheinstellungen

    ' Böglein belegen
    ' mit der Dictonary klappt es nicht im 32-bit Mode
    Private _outputVariables As Specialized.StringDictionary

    Public Property DBCom() As DBCommands
        Get
            Return _dbCom
        End Get
        Set(ByVal value As DBCommands)
            _dbCom = value
        End Set
    End Property
    Public Property Sprache() As Spracheinstellungen
        Get
            Return _sprache
        End Get
        Set(ByVal value As Spracheinstellungen)
            _sprache = value
        End Set
    End Property
    Public Property BMPCollection() As ArrayList
        Get
            Return _BMPCollection
        End Get
        Set(ByVal value As ArrayList)
            _BMPCollection = value
        End Set
    End Property
    ' Böglein belegen
    ' mit der Dictonary klappt es nicht im 32-bit Mode
    Public Property OutputVariables() As Specialized.StringDictionary
        Get
            Return _outputVariables
        End Get
        Set(ByVal value As Specialized.StringDictionary)
            _outputVariables = value
        End Set
    End Property
    ''' <summary>
    ''' Multiplier that ZellenRaender applies to every border argument, so an argument of 2 becomes
    ''' a border width of 20. The field is shared, so changing it affects every later border call in
    ''' the process.
    ''' </summary>
    Private Shared raenderFactor As Integer = 10

#End Region


#Region "Routinen für Allgemeine Zwecke"

    ''' <summary>
    ''' The millimetre value goes through MilimeterToTwip and CInt, which rounds to the nearest
    ''' integer with halves to even, and becomes the row's minimum height. The row's bottom text
    ''' distance is also set to 0.
    ''' </summary>
    Public Shared Sub TabellenZeilenMinimaleHoehe(ByVal minHoeheMilimeter As Single, ByVal row As Integer, ByRef curTable As TXTextControl.Table)
        Dim reinTwip As Integer = CInt(AllgemeineRoutinenClass.MilimeterToTwip(minHoeheMilimeter))
        curTable.Rows.GetItem(row).MinimumHeight = reinTwip
        curTable.Rows.GetItem(row).CellFormat.BottomTextDistance = 0
    End Sub
    ''' <summary>
    ''' Same conversion as the row height, applied to one column's Width; fractions of a millimetre
    ''' are allowed because the argument is a Single.
    ''' </summary>
    Public Shared Sub SpaltenbreiteSetzen(ByVal breiteMilimeter As Single, ByVal col As Integer, ByRef curTable As TXTextControl.Table)
        Dim reinTwip As Integer = CInt(AllgemeineRoutinenClass.MilimeterToTwip(breiteMilimeter))
        curTable.Columns.GetItem(col).Width = reinTwip
    End Sub
    ''' <summary>
    ''' These selection helpers move the control's selection. The Textteil methods further down read
    ''' tc.Selection immediately after such a call to compute their offsets.
    ''' </summary>
    Public Shared Sub TabelleSelektieren(ByRef curTable As TXTextControl.Table)
        curTable.Select()
    End Sub
    Public Shared Sub TabellenZeileSelektieren(ByVal row As Integer, ByRef curTable As TXTextControl.Table)
        curTable.Rows.GetItem(row).Select()
    End Sub
    Public Shared Sub TabellenZelleSelektieren(ByVal row As Integer, ByVal col As Integer, ByRef curTable As TXTextControl.Table)
        curTable.Cells.GetItem(row, col).Select()
    End Sub
    ''' <summary>
    ''' Applies the same four widths to every cell through ZellenRaender. ZeilenRaender and
    ''' SpaltenRaender run the same loop filtered by the cell's Row or Column, so all three scale by
    ''' raenderFactor.
    ''' </summary>
    Public Shared Sub TabellenRaender(ByVal top As Integer, ByVal bottom As Integer, ByVal left As Integer, ByVal right As Integer, ByRef curTable As TXTextControl.Table)
        For Each curCell As TXTextControl.TableCell In curTable.Cells
            ZellenRaender(top, bottom, left, right, curCell)
        Next

    End Sub
    Public Shared Sub ZeilenRaender(ByVal top As Integer, ByVal bottom As Integer, ByVal left As Integer, ByVal right As Integer, ByVal row As Integer, ByRef curTable As TXTextControl.Table)
        For Each curCell As TXTextControl.TableCell In curTable.Cells
            ' The row number is compared with TableCell.Row, so it must use the same numbering the
            ' control reports for its cells; a row that matches no cell changes nothing.
            If (curCell.Row = row) Then
                ZellenRaender(top, bottom, left, right, curCell)
            End If
        Next
    End Sub
    Public Shared Sub SpaltenRaender(ByVal top As Integer, ByVal bottom As Integer, ByVal left As Integer, ByVal right As Integer, ByVal col As Integer, ByRef curTable As TXTextControl.Table)
        For Each curCell As TXTextControl.TableCell In curTable.Cells
            If (curCell.Column = col) Then
                ZellenRaender(top, bottom, left, right, curCell)
            End If
        Next
    End Sub
    ''' <summary>
    ''' Each width is the argument times raenderFactor. For example top=1 and bottom=3 give 10 and
    ''' 30, and 0 gives a width of 0 on that side.
    ''' </summary>
    Public Shared Sub ZellenRaender(ByVal top As Integer, ByVal bottom As Integer, ByVal left As Integer, ByVal right As Integer, ByRef curCell As TXTextControl.TableCell)
        curCell.CellFormat.TopBorderWidth = raenderFactor * top
        curCell.CellFormat.BottomBorderWidth = raenderFactor * bottom
        curCell.CellFormat.LeftBorderWidth = raenderFactor * left
        curCell.CellFormat.RightBorderWidth = raenderFactor * right
    End Sub
    Public Shared Sub VerticalAlignment(ByVal vertAlignment As TXTextControl.VerticalAlignment, ByRef curCell As TXTextControl.TableCell)
        curCell.CellFormat.VerticalAlignment = vertAlignment
    End Sub
    ''' <summary>
    ''' Sets the cell's Text directly, without interpreting tags and without moving the selection.
    ''' TextInTabellenZelleEinfuegen calls this only after the tags have been stripped.
    ''' </summary>
    Public Shared Sub NurTextInTabellenZelleEinfuegen(ByVal text As String, ByVal row As Integer, ByVal col As Integer, ByRef curTable As TXTextControl.Table)
        curTable.Cells.GetItem(row, col).Text = text
    End Sub
    ''' <summary>
    ''' Maps a symbol name to its character through ErsetzenSymbol; a name it does not know returns
    ''' an empty string.
    ''' </summary>
    Public Shared Function SymbolZurueckgeben(ByVal text As String) As String
        Return ErsetzenSymbol(text)
    End Function
    Public Shared Sub SymbolInTabellenZelleEinfuegen(ByVal text As String, ByVal row As Integer, ByVal col As Integer, ByRef curTable As TXTextControl.Table)
        Dim TextToWrite As String
        TextToWrite = ErsetzenSymbol(text)
        NurTextInTabellenZelleEinfuegen(TextToWrite, row, col, curTable)
    End Sub
    ''' <summary>
    ''' Both axes are multiplied by the same factor, and the current scaling is the base. Two calls
    ''' with 0.5 turn 100 into 50 and then 25; CInt rounds each result.
    ''' </summary>
    Public Shared Sub BildSkalieren(ByVal scalFaktor As Double, ByRef img As TXTextControl.Image)
        BildHorizontalSkalieren(scalFaktor, img)
        BildVerticalSkalieren(scalFaktor, img)
    End Sub
    Public Shared Sub BildHorizontalSkalieren(ByVal scalFaktor As Double, ByRef img As TXTextControl.Image)
        img.HorizontalScaling = CInt(img.HorizontalScaling * scalFaktor)
    End Sub
    Public Shared Sub BildVerticalSkalieren(ByVal scalFaktor As Double, ByRef img As TXTextControl.Image)
        img.VerticalScaling = CInt(img.VerticalScaling * scalFaktor)
    End Sub
    Public Shared Sub BildNameSetzen(ByVal name As String, ByRef img As TXTextControl.Image)
        img.FileName = name
    End Sub
    Public Shared Sub GridLinesEinAus(ByVal eingeschaltet As Boolean, ByRef tc As TXTextControl.TextControl)
        tc.Tables.GridLines = eingeschaltet
    End Sub
    ''' <summary>
    ''' Replaces the current selection with the single character Chr(12), so any selected text is
    ''' overwritten.
    ''' </summary>
    Public Shared Sub Seitenumbruch(ByRef tc As TXTextControl.TextControl)
        tc.Selection.Text = Chr(12)
    End Sub
    Public Shared Sub Zeilenumbruch(ByRef tc As TXTextControl.TextControl)
        ' Inserts LF followed by CR, in that order, and replaces any selected text; the
        ' header/footer overload writes the same pair.
        tc.Selection.Text = ControlChars.Lf + ControlChars.Cr
    End Sub
    ''' <summary>
    ''' Appends a short blank line. The caret goes to the document end and the font size is set to
    ''' 10. A single space goes in through TextEinfuegen; it has no tags, so it is inserted
    ''' unchanged. Then an absolute line spacing of 20 is set on the current paragraph.
    ''' </summary>
    Public Shared Sub ZeilenumbruchMinimal(ByRef tc As TXTextControl.TextControl)
        KursorAmEnde(tc)
        Schriftgroesse(10, tc)
        TextEinfuegen(" ", tc)
        AbstandZwischenZeilen(20, tc)
    End Sub
    ''' <summary>
    ''' Selects all text to learn its length, then collapses the selection to that position. The
    ''' returned value is the caret position, so a 120-character text puts the caret at 120 and
    ''' returns 120.
    ''' </summary>
    Public Shared Function KursorAmEnde(ByRef tc As TXTextControl.TextControl) As Integer
        tc.SelectAll()
        Dim lenght As Integer = tc.Selection.Length
        tc.Select(lenght, 0)
        Return lenght
    End Function
    ''' <summary>
    ''' Selects the cell and puts the caret one position before the end of that selection; a
    ''' selection starting at 200 with length 5 leaves the caret at 204. The span formatting that
    ''' follows counts back from this caret by the inserted text length, so the cell text must end
    ''' here.
    ''' </summary>
    Public Shared Sub KursorAmEndeDerZelle(ByRef curCell As TXTextControl.TableCell, ByRef tc As TXTextControl.TextControl)
        curCell.Select()
        tc.Select(tc.Selection.Start + tc.Selection.Length - 1, 0)
    End Sub
    ''' <summary>
    ''' Builds a new ParagraphFormat with only AbsoluteLineSpacing set and assigns it to the
    ''' selection. The value is used as given, while the header/footer overload converts it from
    ''' points first.
    ''' </summary>
    Public Shared Sub AbstandZwischenZeilen(ByVal lineSpacingTwip As Integer, ByRef tc As TXTextControl.TextControl)
        Dim ppf As New TXTextControl.ParagraphFormat()
        ppf.AbsoluteLineSpacing = lineSpacingTwip
        tc.Selection.ParagraphFormat = ppf
    End Sub
    Public Shared Sub ParagraphHorizontalAlignment(ByVal alignment As TXTextControl.HorizontalAlignment, ByRef tc As TXTextControl.TextControl)
        tc.Selection.ParagraphFormat.Alignment = alignment
    End Sub
    Public Shared Sub TextFett(ByVal bold As Boolean, ByRef tc As TXTextControl.TextControl)
        tc.Selection.Bold = bold
    End Sub
    Public Shared Sub Schriftgroesse(ByVal size As Integer, ByRef tc As TXTextControl.TextControl)
        tc.Selection.FontSize = size
    End Sub
    Public Shared Sub Schriftname(ByVal name As String, ByRef tc As TXTextControl.TextControl)
        tc.Selection.FontName = name
    End Sub
    ''' <summary>
    ''' Subscript style: the baseline moves down by 70 and the font size becomes 150.
    ''' TextteilNormalgesetzt restores baseline 0 and size 200, not the size in force before, so
    ''' these helpers assume 200 as the normal size.
    ''' </summary>
    Public Shared Sub TextteilTiefgesetzt(ByRef tc As TXTextControl.TextControl)
        tc.Selection.Baseline = -70
        tc.Selection.FontSize = 150
    End Sub
    Public Shared Sub TextteilHochgesetzt(ByRef tc As TXTextControl.TextControl)
        tc.Selection.Baseline = +70
        tc.Selection.FontSize = 150
    End Sub
    Public Shared Sub TextteilNormalgesetzt(ByRef tc As TXTextControl.TextControl)
        tc.Selection.Baseline = 0
        tc.Selection.FontSize = 200
    End Sub
    ''' <summary>
    ''' The named argument tc:= matches only the overload whose parameter is called tc, so the
    ''' one-argument TextControl version does the lowering. TextteilSelectieren finds the text by
    ''' assuming it sits at the very end of the document.
    ''' </summary>
    Public Shared Sub TextteilTiefgesetzt(ByVal text As String, ByVal abstandVomAnfang As Integer, ByVal anzahl As Integer, ByRef tc As TXTextControl.TextControl)
        TextteilSelectieren(text, abstandVomAnfang, anzahl, tc)
        TextteilTiefgesetzt(tc:=tc)
    End Sub
    Public Shared Sub TextteilHochgesetzt(ByVal text As String, ByVal abstandVomAnfang As Integer, ByVal anzahl As Integer, ByRef tc As TXTextControl.TextControl)
        TextteilSelectieren(text, abstandVomAnfang, anzahl, tc)
        TextteilHochgesetzt(tc:=tc)
    End Sub
    ''' <summary>
    ''' Counts back from the document end. On a 50-character text, abstandVomEnde 3 and anzahl 1
    ''' select position 47.
    ''' </summary>
    Public Shared Sub TextteilTiefgesetzt(ByVal abstandVomEnde As Integer, ByVal anzahl As Integer, ByRef tc As TXTextControl.TextControl)
        TextteilSelectieren(abstandVomEnde, anzahl, tc)
        TextteilTiefgesetzt(tc:=tc)
    End Sub
    Public Shared Sub TextteilHochgesetzt(ByVal abstandVomEnde As Integer, ByVal anzahl As Integer, ByRef tc As TXTextControl.TextControl)
        TextteilSelectieren(abstandVomEnde, anzahl, tc)
        TextteilHochgesetzt(tc:=tc)
    End Sub
    ''' <summary>
    ''' Replaces the selection with the text exactly as given. Callers that format spans afterwards
    ''' rely on the caret being left right after the inserted text.
    ''' </summary>
    Public Shared Sub NurTextEinfuegen(ByVal text As String, ByRef tc As TXTextControl.TextControl)
        tc.Selection.Text = text
    End Sub
    ''' <summary>
    ''' Unlike the header/footer overload, this one uses the full name table of ErsetzenSymbol.
    ''' </summary>
    Public Shared Sub SymbolEinfügen(ByVal text As String, ByRef tc As TXTextControl.TextControl)
        Dim TextToWrite As String
        TextToWrite = ErsetzenSymbol(text)
        NurTextEinfuegen(TextToWrite, tc)
    End Sub
    ''' <summary>
    ''' Handles only [SYM] and [TIEF]; other tags such as [HOCH] or [VAR] are inserted literally.
    ''' Symbols are resolved before subscripts are stripped, so the recorded positions refer to the
    ''' final string.
    ''' </summary>
    Public Shared Sub TextEinfuegen(ByVal text As String, ByRef tc As TXTextControl.TextControl)
        Dim A, T As Integer
        Dim textCode As String
        textCode = text

        Dim TextLenght As Integer = textCode.Length
        A = FindenSymbolPosition(textCode)
        T = FindenTiefPosition(textCode)

        ' Presence is tested once on the raw text. The four branches cover no tags, symbols only,
        ' subscripts only, and both.
        If (T = -1 And A = -1) Then
            NurTextEinfuegen(textCode, tc)
        ElseIf (A <> -1 And T = -1) Then
            SymbolSuchenUndErsetzen(textCode)
            NurTextEinfuegen(textCode, tc)
        ElseIf (T <> -1 And A = -1) Then
            Dim AnzahlTiefeintraege As Integer = 0
            ' VB gives each array TextLenght+1 slots. A [TIEF]...[/TIEF] pair takes 13 characters,
            ' so the number of entries always stays below that size.
            Dim PosTiefarray(TextLenght) As Integer
            Dim lenTiefArray(TextLenght) As Integer

            AnzahlTiefeintraege = TiefSuchenUndErsetzen(textCode, PosTiefarray, lenTiefArray)
            NurTextEinfuegen(textCode, tc)
            ' This must follow NurTextEinfuegen directly. Each span is located by subtracting
            ' textCode.Length from the caret, which is right only while the caret sits at the end
            ' of the inserted text.
            TexteTiefsetzenUndWiederNormalsetzen(textCode, AnzahlTiefeintraege, PosTiefarray, lenTiefArray, tc)
        Else
            Dim AnzahlTiefeintraege As Integer = 0
            Dim PosTiefarray(TextLenght) As Integer
            Dim lenTiefArray(TextLenght) As Integer

            SymbolSuchenUndErsetzen(textCode)
            AnzahlTiefeintraege = TiefSuchenUndErsetzen(textCode, PosTiefarray, lenTiefArray)
            NurTextEinfuegen(textCode, tc)
            TexteTiefsetzenUndWiederNormalsetzen(textCode, AnzahlTiefeintraege, PosTiefarray, lenTiefArray, tc)
        End If
    End Sub
    ''' <summary>
    ''' Adds a table under the given id, fetches it back by that id and increments tabID for the
    ''' caller. For example tabID 5 returns table 5 and leaves the variable at 6 for the next table.
    ''' </summary>
    Public Shared Function TabelleEinfuegen(ByVal rows As Integer, ByVal cols As Integer, ByRef tabID As Integer, ByRef tc As TXTextControl.TextControl) As TXTextControl.Table
        tc.Tables.Add(rows, cols, tabID)
        TabelleEinfuegen = tc.Tables.GetItem(tabID)
        tabID += 1
    End Function
    ''' <summary>
    ''' Selects count characters starting abstandVomAnfang characters after the start of the cell's
    ''' selection, then lowers them.
    ''' </summary>
    Public Shared Sub TextteilInTabellenzelleTiefgesetzt(ByVal abstandVomAnfang As Integer, ByVal count As Integer, ByVal row As Integer, ByVal col As Integer, ByVal curTable As TXTextControl.Table, ByRef tc As TXTextControl.TextControl)
        TextteilInTabellenzelleSelectieren(abstandVomAnfang, count, row, col, curTable, tc)
        TextteilTiefgesetzt(tc:=tc)
    End Sub
    Public Shared Sub TextteilInTabellenzelleHochgesetzt(ByVal abstandVomAnfang As Integer, ByVal count As Integer, ByVal row As Integer, ByVal col As Integer, ByVal curTable As TXTextControl.Table, ByRef tc As TXTextControl.TextControl)
        TextteilInTabellenzelleSelectieren(abstandVomAnfang, count, row, col, curTable, tc)
        TextteilHochgesetzt(tc:=tc)
    End Sub
    ''' <summary>
    ''' Lowers the single character two positions before the end of the cell's selection.
    ''' </summary>
    Public Shared Sub TextteilInTabellenzelleTiefgesetzt(ByVal row As Integer, ByVal col As Integer, ByVal curTable As TXTextControl.Table, ByRef tc As TXTextControl.TextControl)
        TextteilInTabellenzelleSelectieren(row, col, curTable, tc)
        TextteilTiefgesetzt(tc:=tc)
    End Sub
    Public Shared Sub TextteilInTabellenzelleHochgesetzt(ByVal row As Integer, ByVal col As Integer, ByVal curTable As TXTextControl.Table, ByRef tc As TXTextControl.TextControl)
        TextteilInTabellenzelleSelectieren(row, col, curTable, tc)
        TextteilHochgesetzt(tc:=tc)
    End Sub
    ''' <summary>
    ''' Lowers the last count characters that end one position before the end of the cell selection.
    ''' </summary>
    Public Shared Sub TextteilInTabellenzelleTiefgesetzt(ByVal count As Integer, ByVal row As Integer, ByVal col As Integer, ByVal curTable As TXTextControl.Table, ByRef tc As TXTextControl.TextControl)
        TextteilInTabellenzelleSelectieren(count, row, col, curTable, tc)
        TextteilTiefgesetzt(tc:=tc)
    End Sub
    Public Shared Sub TextteilInTabellenzelleHochgesetzt(ByVal count As Integer, ByVal row As Integer, ByVal col As Integer, ByVal curTable As TXTextControl.Table, ByRef tc As TXTextControl.TextControl)
        TextteilInTabellenzelleSelectieren(count, row, col, curTable, tc)
        TextteilHochgesetzt(tc:=tc)
    End Sub
    Public Shared Sub TextteilInTabellenzelleTiefgesetzt(ByVal abstandVomAnfang As Integer, ByVal row As Integer, ByVal col As Integer, ByVal curTable As TXTextControl.Table, ByRef tc As TXTextControl.TextControl, ByVal BoolVal As Boolean)
        TextteilInTabellenzelleSelectieren(abstandVomAnfang, row, col, curTable, tc, BoolVal)
        TextteilTiefgesetzt(tc:=tc)
    End Sub
    Public Shared Sub TextteilInTabellenzelleHochgesetzt(ByVal abstandVomAnfang As Integer, ByVal row As Integer, ByVal col As Integer, ByVal curTable As TXTextControl.Table, ByRef tc As TXTextControl.TextControl, ByVal BoolVal As Boolean)
        TextteilInTabellenzelleSelectieren(abstandVomAnfang, row, col, curTable, tc, BoolVal)
        TextteilHochgesetzt(tc:=tc)
    End Sub
    ''' <summary>
    ''' Selects the whole cell and assigns a new paragraph format that carries only the alignment;
    ''' the selection stays on the cell afterwards.
    ''' </summary>
    Public Shared Sub TabellenzelleEinrichten(ByVal alignment As TXTextControl.HorizontalAlignment, ByVal curCell As TXTextControl.TableCell, ByRef tc As TXTextControl.TextControl)
        Dim ppf As New TXTextControl.ParagraphFormat()
        ppf.Alignment = alignment
        curCell.Select()
        tc.Selection.ParagraphFormat = ppf
    End Sub
    ''' <summary>
    ''' Cell counterpart of TextEinfuegen. The stripped text goes in through the cell's Text
    ''' property. KursorAmEndeDerZelle then sets the caret at the cell end, which the span offsets
    ''' count back from.
    ''' </summary>
    Public Shared Sub TextInTabellenZelleEinfuegen(ByVal text As String, ByVal row As Integer, ByVal col As Integer, ByRef curTable As TXTextControl.Table, ByRef tc As TXTextControl.TextControl)
        Dim A, T As Integer
        Dim textCode As String
        textCode = text

        Dim TextLenght As Integer = textCode.Length
        A = FindenSymbolPosition(textCode)
        T = FindenTiefPosition(textCode)

        If (T = -1 And A = -1) Then
            NurTextInTabellenZelleEinfuegen(textCode, row, col, curTable)
        ElseIf (A <> -1 And T = -1) Then
            SymbolSuchenUndErsetzen(textCode)
            NurTextInTabellenZelleEinfuegen(textCode, row, col, curTable)
        ElseIf (T <> -1 And A = -1) Then
            Dim AnzahlTiefeintraege As Integer = 0
            Dim PosTiefarray(TextLenght) As Integer
            Dim lenTiefArray(TextLenght) As Integer

            AnzahlTiefeintraege = TiefSuchenUndErsetzen(textCode, PosTiefarray, lenTiefArray)
            NurTextInTabellenZelleEinfuegen(textCode, row, col, curTable)
            Dim curCell As TXTextControl.TableCell
            curCell = curTable.Cells.GetItem(row, col)
            KursorAmEndeDerZelle(curCell, tc)
            TexteTiefsetzenUndWiederNormalsetzen(textCode, AnzahlTiefeintraege, PosTiefarray, lenTiefArray, tc)
        Else
            Dim AnzahlTiefeintraege As Integer = 0
            Dim PosTiefarray(TextLenght) As Integer
            Dim lenTiefArray(TextLenght) As Integer

            SymbolSuchenUndErsetzen(textCode)
            AnzahlTiefeintraege = TiefSuchenUndErsetzen(textCode, PosTiefarray, lenTiefArray)
            NurTextInTabellenZelleEinfuegen(textCode, row, col, curTable)
            Dim curCell As TXTextControl.TableCell
            curCell = curTable.Cells.GetItem(row, col)
            KursorAmEndeDerZelle(curCell, tc)
            TexteTiefsetzenUndWiederNormalsetzen(textCode, AnzahlTiefeintraege, PosTiefarray, lenTiefArray, tc)
        End If
    End Sub
    ''' <summary>
    ''' The text position comes from the caller as selSt. BildEinfuegen below passes -1 and a
    ''' different insertion mode instead.
    ''' </summary>
    Public Shared Sub BildAufGanzeZeileEinfuegen(ByVal img As TXTextControl.Image, ByVal selSt As Integer, ByRef tc As TXTextControl.TextControl)
        tc.Images.Add(img, CType(1, TXTextControl.HorizontalAlignment), selSt, CType(2, TXTextControl.ImageInsertionMode))
    End Sub
    Public Shared Sub BildAufGanzeZeileEinfuegen(ByVal img As TXTextControl.Image, ByVal alignment As TXTextControl.HorizontalAlignment, ByVal selSt As Integer, ByRef tc As TXTextControl.TextControl)
        tc.Images.Add(img, alignment, selSt, CType(2, TXTextControl.ImageInsertionMode))
    End Sub
    Public Shared Sub BildEinfuegen(ByVal img As TXTextControl.Image, ByRef tc As TXTextControl.TextControl)
        tc.Images.Add(img, CType(1, TXTextControl.HorizontalAlignment), -1, CType(3, TXTextControl.ImageInsertionMode))
    End Sub
    Public Shared Sub BildEinfuegen(ByVal img As TXTextControl.Image, ByVal alignment As TXTextControl.HorizontalAlignment, ByRef tc As TXTextControl.TextControl)
        tc.Images.Add(img, alignment, -1, CType(3, TXTextControl.ImageInsertionMode))
    End Sub
    ''' <summary>
    ''' Adds the header and returns it by looking it up again with GetItem and the same type.
    ''' FussZeileEinfuegen and KopfFussZeileEinfuegen follow the same add-then-fetch pattern.
    ''' </summary>
    Public Shared Function KopfZeileEinfuegen(ByRef tc As TXTextControl.TextControl) As TXTextControl.HeaderFooter
        tc.HeadersAndFooters.Add(TXTextControl.HeaderFooterType.Header)
        KopfZeileEinfuegen = tc.HeadersAndFooters.GetItem(TXTextControl.HeaderFooterType.Header)
    End Function
    Public Shared Function FussZeileEinfuegen(ByRef tc As TXTextControl.TextControl) As TXTextControl.HeaderFooter
        tc.HeadersAndFooters.Add(TXTextControl.HeaderFooterType.Footer)
        FussZeileEinfuegen = tc.HeadersAndFooters.GetItem(TXTextControl.HeaderFooterType.Footer)
    End Function
    Public Shared Function KopfFussZeileEinfuegen(ByVal hfType As TXTextControl.HeaderFooterType, ByRef tc As TXTextControl.TextControl) As TXTextControl.HeaderFooter
        tc.HeadersAndFooters.Add(hfType)
        KopfFussZeileEinfuegen = tc.HeadersAndFooters.GetItem(hfType)
    End Function
    ''' <summary>
    ''' The millimetre value is an Integer here, so whole millimetres only, unlike the Single-based
    ''' table helpers. It is converted through MilimeterToTwip into Distance.
    ''' </summary>
    Public Shared Sub KopfFussDistance(ByVal distanceMillimeter As Integer, ByRef kopfOrfuss As TXTextControl.HeaderFooter)
        Dim reinTwip As Integer = CInt(AllgemeineRoutinenClass.MilimeterToTwip(distanceMillimeter))
        kopfOrfuss.Distance = reinTwip
    End Sub
    Public Shared Sub GridLinesEinAus(ByVal eingeschaltet As Boolean, ByRef kopfOrfuss As TXTextControl.HeaderFooter)
        kopfOrfuss.Tables.GridLines = eingeschaltet
    End Sub
    Public Shared Sub Zeilenumbruch(ByRef kopfOrfuss As TXTextControl.HeaderFooter)
        kopfOrfuss.Selection.Text = ControlChars.Lf + ControlChars.Cr
    End Sub
    ''' <summary>
    ''' The header/footer version takes points and converts them through PointToTwip before setting
    ''' AbsoluteLineSpacing. The TextControl overload uses its value without conversion.
    ''' </summary>
    Public Shared Sub AbstandZwischenZeilen(ByVal lineSpacing As Integer, ByRef kopfOrfuss As TXTextControl.HeaderFooter)
        Dim ppf As New TXTextControl.ParagraphFormat()
        Dim lineSpacingTwip As Integer = AllgemeineRoutinenClass.PointToTwip(lineSpacing)
        ppf.AbsoluteLineSpacing = lineSpacingTwip
        kopfOrfuss.Selection.ParagraphFormat = ppf
    End Sub
    Public Shared Sub ParagraphHorizontalAlignment(ByVal alignment As TXTextControl.HorizontalAlignment, ByRef kopfOrfuss As TXTextControl.HeaderFooter)
        kopfOrfuss.Selection.ParagraphFormat.Alignment = alignment
    End Sub
    Public Shared Sub TextFett(ByVal bold As Boolean, ByRef kopfOrFuss As TXTextControl.HeaderFooter)
        kopfOrFuss.Selection.Bold = bold
    End Sub
    Public Shared Sub Schriftgroesse(ByVal size As Integer, ByRef kopfOrFuss As TXTextControl.HeaderFooter)
        kopfOrFuss.Selection.FontSize = size
    End Sub
    Public Shared Sub Schriftname(ByVal name As String, ByRef kopfOrFuss As TXTextControl.HeaderFooter)
        kopfOrFuss.Selection.FontName = name
    End Sub
    Public Shared Sub TextteilTiefgesetzt(ByRef kopfOrfuss As TXTextControl.HeaderFooter)
        kopfOrfuss.Selection.Baseline = -70
        kopfOrfuss.Selection.FontSize = 150
    End Sub
    Public Shared Sub TextteilHochgesetzt(ByRef kopfOrfuss As TXTextControl.HeaderFooter)
        kopfOrfuss.Selection.Baseline = 70
        kopfOrfuss.Selection.FontSize = 150
    End Sub
    Public Shared Sub TextteilNormalgesetzt(ByRef kopfOrfuss As TXTextControl.HeaderFooter)
        kopfOrfuss.Selection.Baseline = 0
        kopfOrfuss.Selection.FontSize = 200
    End Sub
    ''' <summary>
    ''' Adds a table with the given id to the header or footer and returns it by that id.
    ''' </summary>
    Public Shared Function TabelleInKopfOderFussEinfuegen(ByVal rows As Integer, ByVal cols As Integer, ByVal tabID As Integer, ByRef kopfOrfuss As TXTextControl.HeaderFooter) As TXTextControl.Table
        kopfOrfuss.Tables.Add(rows, cols, tabID)
        TabelleInKopfOderFussEinfuegen = kopfOrfuss.Tables.GetItem(tabID)
        tabID += 1
    End Function
    ''' <summary>
    ''' Same as TabellenzelleEinrichten, except that the paragraph format is applied through the
    ''' header or footer's Selection after the cell is selected.
    ''' </summary>
    Public Shared Sub TabellenZellenEinrichtungInKopfFuss(ByRef alignment As TXTextControl.HorizontalAlignment, ByRef curCell As TXTextControl.TableCell, ByRef kopfOrfuss As TXTextControl.HeaderFooter)
        Dim ppf As New TXTextControl.ParagraphFormat()
        ppf.Alignment = alignment
        curCell.Select()
        kopfOrfuss.Selection.ParagraphFormat = ppf
    End Sub
    ''' <summary>
    ''' Creates a page number field that starts at start, marks it as not editable and adds it to
    ''' the header or footer's PageNumberFields.
    ''' </summary>
    Public Shared Sub SeitenNumerierung(ByVal start As Integer, ByRef kopfOrfuss As TXTextControl.HeaderFooter)
        Dim seitenNumField As New TXTextControl.PageNumberField(start, CType(3, TXTextControl.NumberFormat))
        seitenNumField.Editable = False
        kopfOrfuss.PageNumberFields.Add(seitenNumField)
    End Sub
    Public Shared Sub NurTextEinfuegen(ByVal text As String, ByRef KopfOrFuss As TXTextControl.HeaderFooter)
        KopfOrFuss.Selection.Text = text
    End Sub
    ''' <summary>
    ''' Only the name "punkt" is mapped here, to a middle dot. Any other name inserts an empty
    ''' string, which still replaces the current selection.
    ''' </summary>
    Public Shared Sub SymbolEinfügen(ByVal text As String, ByRef KopfOrFuss As TXTextControl.HeaderFooter)
        Dim TextToWrite As String = ""
        If text.Equals("punkt") Then TextToWrite = "·"
        NurTextEinfuegen(TextToWrite, KopfOrFuss)
    End Sub
    Public Shared Sub BildInKopfFussEinfuegen(ByVal img As TXTextControl.Image, ByVal alignment As TXTextControl.HorizontalAlignment, ByRef kopfOrfuss As TXTextControl.HeaderFooter)
        kopfOrfuss.Images.Add(img, alignment, -1, CType(3, TXTextControl.ImageInsertionMode))
    End Sub

#End Region
#Region "Routinen für Files"
    ''' <summary>
    ''' Looks the name up in OutputVariables, and a missing name inserts an empty string. A value
    ''' containing [TXTID] has that tag swapped for the database text. The result then goes through
    ''' TextEinfuegen, so [SYM] and [TIEF] in the value or in the fetched text are resolved as well.
    ''' </summary>
    Public Sub VariableEinfuegen(ByVal var As String, ByRef tc As TXTextControl.TextControl)
        Dim VariablenText As String
        Dim T As Integer
        VariablenText = Me.VariableValueForOutput(var)

        If VariablenText Is Nothing Then
            VariablenText = ""
            TextEinfuegen(VariablenText, tc)
        Else
            T = FindenTextElementPosition(VariablenText)
            If (T = -1) Then
                TextEinfuegen(VariablenText, tc)
            Else
                TextElementSuchenUndErsetzen(VariablenText)
                TextEinfuegen(VariablenText, tc)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Loads a text element in the output language and resolves [SYM], [VAR] and [TIEF]. The branch
    ''' is chosen from tags in the stored text before any replacement. Symbols are always replaced
    ''' before variables, so a [SYM] inside a variable value reaches the output as it stands. [TIEF]
    ''' runs after variables, so its indexes count the inserted values.
    ''' </summary>
    Public Sub TextElementEinfuegen(ByVal textElement As String, ByRef tc As TXTextControl.TextControl)
        ' TextLenght is taken before any replacement, so the position arrays are sized from the
        ' longest form of the string.
        Dim textCode As String = Me.DBCom.get_TextByTextID_Output(textElement, Me.Sprache.LandesKennungOutput)
        Dim TextLenght As Integer = textCode.Length

        Dim A, T, V As Integer

        A = FindenSymbolPosition(textCode)
        T = FindenTiefPosition(textCode)
        V = FindenVariablenPosition(textCode)

        ' The seven explicit branches cover every combination of the three flags except all three,
        ' which is left to the final Else.
        If (T = -1 And A = -1 And V = -1) Then
            NurTextEinfuegen(textCode, tc)
        ElseIf (A <> -1 And T = -1 And V = -1) Then
            SymbolSuchenUndErsetzen(textCode)
            NurTextEinfuegen(textCode, tc)
        ElseIf (T <> -1 And A = -1 And V = -1) Then
            Dim AnzahlTiefeintraege As Integer = 0
            Dim PosTiefarray(TextLenght) As Integer
            Dim lenTiefArray(TextLenght) As Integer

            AnzahlTiefeintraege = TiefSuchenUndErsetzen(textCode, PosTiefarray, lenTiefArray)
            NurTextEinfuegen(textCode, tc)
            TexteTiefsetzenUndWiederNormalsetzen(textCode, AnzahlTiefeintraege, PosTiefarray, lenTiefArray, tc)
        ElseIf (V <> -1 And A = -1 And T = -1) Then
            VariableSuchenUndErsetzen(textCode)
            NurTextEinfuegen(textCode, tc)
        ElseIf (T <> -1 And A <> -1 And V = -1) Then
            Dim AnzahlTiefeintraege As Integer = 0
            Dim PosTiefarray(TextLenght) As Integer
            Dim lenTiefArray(TextLenght) As Integer

            SymbolSuchenUndErsetzen(textCode)
            AnzahlTiefeintraege = TiefSuchenUndErsetzen(textCode, PosTiefarray, lenTiefArray)
            NurTextEinfuegen(textCode, tc)
            TexteTiefsetzenUndWiederNormalsetzen(textCode, AnzahlTiefeintraege, PosTiefarray, lenTiefArray, tc)
        ElseIf (V <> -1 And A <> -1 And T = -1) Then
            SymbolSuchenUndErsetzen(textCode)
            VariableSuchenUndErsetzen(textCode)
            NurTextEinfuegen(textCode, tc)
        ElseIf (V <> -1 And T <> -1 And A = -1) Then
            Dim AnzahlTiefeintraege As Integer = 0
            Dim PosTiefarray(TextLenght) As Integer
            Dim lenTiefArray(TextLenght) As Integer

            VariableSuchenUndErsetzen(textCode)
            AnzahlTiefeintraege = TiefSuchenUndErsetzen(textCode, PosTiefarray, lenTiefArray)
            NurTextEinfuegen(textCode, tc)
            TexteTiefsetzenUndWiederNormalsetzen(textCode, AnzahlTiefeintraege, PosTiefarray, lenTiefArray, tc)
        Else
            Dim AnzahlTiefeintraege As Integer = 0
            Dim PosTiefarray(TextLenght) As Integer
            Dim lenTiefArray(TextLenght) As Integer

            SymbolSuchenUndErsetzen(textCode)
            VariableSuchenUndErsetzen(textCode)
            AnzahlTiefeintraege = TiefSuchenUndErsetzen(textCode, PosTiefarray, lenTiefArray)
            NurTextEinfuegen(textCode, tc)
            TexteTiefsetzenUndWiederNormalsetzen(textCode, AnzahlTiefeintraege, PosTiefarray, lenTiefArray, tc)
        End If
    End Sub
    Public Sub VariableInTabellenZelleEinfuegen(ByVal var As String, ByVal row As Integer, ByVal col As Integer, ByRef curTable As TXTextControl.Table, ByRef tc As TXTextControl.TextControl)
        Dim VariablenText As String
        Dim T As Integer

        VariablenText = Me.VariableValueForOutput(var)

        If VariablenText Is Nothing Then
            VariablenText = ""
            TextInTabellenZelleEinfuegen(VariablenText, row, col, curTable, tc)
        Else
            T = FindenTextElementPosition(VariablenText)
            If (T = -1) Then
                TextInTabellenZelleEinfuegen(VariablenText, row, col, curTable, tc)
            Else
                TextElementSuchenUndErsetzen(VariablenText)
                TextInTabellenZelleEinfuegen(VariablenText, row, col, curTable, tc)
            End If
        End If
    End Sub
    ''' <summary>
    ''' The cell variant checks only [SYM] and [TIEF]; [VAR] tags in the stored text reach the cell
    ''' as they stand.
    ''' </summary>
    Public Sub TextElementInTabellenZelleEinfuegen(ByVal textElement As String, ByVal row As Integer, ByVal col As Integer, ByRef curTable As TXTextControl.Table, ByRef tc As TXTextControl.TextControl)
        Dim textCode As String = Me.DBCom.get_TextByTextID_Output(textElement, Me.Sprache.LandesKennungOutput)
        Dim TextLenght As Integer = textCode.Length
        Dim A, T As Integer
        A = FindenSymbolPosition(textCode)
        T = FindenTiefPosition(textCode)

        If (T = -1 And A = -1) Then
            NurTextInTabellenZelleEinfuegen(textCode, row, col, curTable)

        ElseIf (A <> -1 And T = -1) Then
            SymbolSuchenUndErsetzen(textCode)
            NurTextInTabellenZelleEinfuegen(textCode, row, col, curTable)
        ElseIf (T <> -1 And A = -1) Then
            Dim AnzahlTiefeintraege As Integer = 0
            Dim PosTiefarray(TextLenght) As Integer
            Dim lenTiefArray(TextLenght) As Integer

            AnzahlTiefeintraege = TiefSuchenUndErsetzen(textCode, PosTiefarray, lenTiefArray)
            NurTextInTabellenZelleEinfuegen(textCode, row, col, curTable)
            Dim curCell As TXTextControl.TableCell
            curCell = curTable.Cells.GetItem(row, col)
            KursorAmEndeDerZelle(curCell, tc)
            TexteTiefsetzenUndWiederNormalsetzen(textCode, AnzahlTiefeintraege, PosTiefarray, lenTiefArray, tc)
        Else
            Dim AnzahlTiefeintraege As Integer = 0
            Dim PosTiefarray(TextLenght) As Integer
            Dim lenTiefArray(TextLenght) As Integer

            SymbolSuchenUndErsetzen(textCode)
            AnzahlTiefeintraege = TiefSuchenUndErsetzen(textCode, PosTiefarray, lenTiefArray)
            NurTextInTabellenZelleEinfuegen(textCode, row, col, curTable)
            Dim curCell As TXTextControl.TableCell
            curCell = curTable.Cells.GetItem(row, col)
            KursorAmEndeDerZelle(curCell, tc)
            TexteTiefsetzenUndWiederNormalsetzen(textCode, AnzahlTiefeintraege, PosTiefarray, lenTiefArray, tc)
        End If
    End Sub
    ''' <summary>
    ''' Loads the formula code and turns its tags into plain text in a fixed order: [SYM], [KLAM],
    ''' [BRUCH], then [TIEF], [HOCH] and [WURZEL]. The last three go through the routine that
    ''' matches the combination found. After insertion the recorded spans are formatted in up to
    ''' three passes.
    ''' </summary>
    Public Sub FormelEinfuegen(ByVal formelNr As String, ByRef tc As TXTextControl.TextControl)
        Dim textCode As String = Me.FormulaCodeFromDB(formelNr)
        Dim TextLenght As Integer = textCode.Length

        Dim A, T, H, B, W As Integer
        Dim K As Integer  'Klammer
        Dim AnzahlTiefeintraege As Integer = 0
        ' There is one position array and one length array per kind of span. Each is sized
        ' TextLenght+1, so every recorded index fits.
        Dim PosTiefarray(TextLenght) As Integer
        Dim lenTiefArray(TextLenght) As Integer
        Dim AnzahlIntraege As Integer = 0
        Dim PosHocharray(TextLenght) As Integer
        Dim lenHochArray(TextLenght) As Integer
        Dim AnzahlWuintraege As Integer = 0
        Dim PosWurarray(TextLenght) As Integer
        Dim lenWurArray(TextLenght) As Integer

        A = FindenSymbolPosition(textCode)
        T = FindenTiefPosition(textCode)
        H = FindenHochPosition(textCode)
        K = FindenKlamPosition(textCode)
        B = FindenBruchPosition(textCode)
        W = FindenWurzelPosition(textCode)

        ' No tag of any kind was found, so the code is inserted unchanged.
        If (T = -1 And H = -1 And A = -1 And K = -1 And B = -1 And W = -1) Then
            NurTextEinfuegen(textCode, tc)
        ElseIf (A <> -1) Then
            SymbolSuchenUndErsetzen(textCode)
            If (K <> -1) Then
                KlamSuchenUndErsetzen(textCode)
            End If
            If (B <> -1) Then
                BruchSuchenUndErsetzen(textCode)
            End If
            ' Without roots, subscripts and superscripts are stripped by the single-kind routine
            ' or together by TiefUndHochSuchenUndErsetzen. The combined routine corrects subscript
            ' positions for superscript tags removed before them.
            If (W = -1) Then
                If (T <> -1 And H = -1) Then
                    AnzahlTiefeintraege = TiefSuchenUndErsetzen(textCode, PosTiefarray, lenTiefArray)
                ElseIf (H <> -1 And T = -1) Then
                    AnzahlIntraege = HochSuchenUndErsetzen(textCode, PosHocharray, lenHochArray)
                ElseIf (H <> -1 And T <> -1) Then
                    ' Declares three elements, but the called routine returns its own array, which
                    ' replaces this one. Only index 0 (subscripts) and index 1 (superscripts) are
                    ' read.
                    Dim AnzahlTiefHochIntraege(2) As Integer
                    AnzahlTiefHochIntraege = TiefUndHochSuchenUndErsetzen(textCode, PosTiefarray, _
                                                                          lenTiefArray, PosHocharray, _
                                                                          lenHochArray)
                    AnzahlTiefeintraege = AnzahlTiefHochIntraege(0)
                    AnzahlIntraege = AnzahlTiefHochIntraege(1)
                End If
            Else
                ' With roots, each combination has its own routine. Every one strips [WURZEL],
                ' rewrites the root through WurzelPotenzSuchenUndErsetzen, and records the last
                ' three characters of the result as a span.
                If (T = -1 And H = -1) Then
                    AnzahlWuintraege = WurzelSuchenUndErsetzen(textCode, PosWurarray, lenWurArray)
                ElseIf (T <> -1 And H = -1) Then
                    Dim AnzahlTiefWurintraege(2) As Integer
                    AnzahlTiefWurintraege = TiefUndWurzelSuchenUndErsetzen(textCode, PosTiefarray, _
                                                                           lenTiefArray, PosWurarray, _
                                                                           lenWurArray)
                    AnzahlTiefeintraege = AnzahlTiefWurintraege(0)
                    AnzahlWuintraege = AnzahlTiefWurintraege(1)
                ElseIf (H <> -1 And T = -1) Then
                    Dim AnzahlHochWurintraege(2) As Integer
                    AnzahlHochWurintraege = HochUndWurzelSuchenUndErsetzen(textCode, PosHocharray, _
                                                                           lenHochArray, PosWurarray, _
                                                                           lenWurArray)
                    AnzahlIntraege = AnzahlHochWurintraege(0)
                    AnzahlWuintraege = AnzahlHochWurintraege(1)
                ElseIf (H <> -1 And T <> -1) Then
                    Dim AnzahlHochTiefWurintraege(3) As Integer
                    AnzahlHochTiefWurintraege = TiefHochUndWurzelSuchenUndErsetzen(textCode, PosTiefarray, _
                                                                                   lenTiefArray, PosHocharray, _
                                                                                   lenHochArray, PosWurarray, _
                                                                                   lenWurArray)
                    AnzahlTiefeintraege = AnzahlHochTiefWurintraege(0)
                    AnzahlIntraege = AnzahlHochTiefWurintraege(1)
                    AnzahlWuintraege = AnzahlHochTiefWurintraege(2)
                End If
            End If
            ' Inserts the plain text and leaves the caret after it. Each formatting pass below
            ' returns the caret to that point, so the passes can run one after another.
            NurTextEinfuegen(textCode, tc)

            If (T <> -1) Then
                TexteTiefsetzenUndWiederNormalsetzen(textCode, AnzahlTiefeintraege, PosTiefarray, _
                                                     lenTiefArray, tc)
            End If

            If (H <> -1) Then
                TexteHochsetzenUndWiederNormalsetzen(textCode, AnzahlIntraege, PosHocharray, _
                                                     lenHochArray, tc)
            End If

            ' Root exponents use the superscript routine, so the recorded three characters, for
            ' example 1/2, are raised.
            If (W <> -1) Then
                TexteHochsetzenUndWiederNormalsetzen(textCode, AnzahlWuintraege, PosWurarray, _
                                                     lenWurArray, tc)
            End If
        Else
            If (K <> -1) Then
                KlamSuchenUndErsetzen(textCode)
            End If
            If (B <> -1) Then
                BruchSuchenUndErsetzen(textCode)
            End If
            If (W = -1) Then
                If (T <> -1 And H = -1) Then
                    AnzahlTiefeintraege = TiefSuchenUndErsetzen(textCode, PosTiefarray, lenTiefArray)
                ElseIf (H <> -1 And T = -1) Then
                    AnzahlIntraege = HochSuchenUndErsetzen(textCode, PosHocharray, lenHochArray)
                ElseIf (H <> -1 And T <> -1) Then
                    Dim AnzahlTiefHochIntraege(2) As Integer
                    AnzahlTiefHochIntraege = TiefUndHochSuchenUndErsetzen(textCode, PosTiefarray, _
                                                                          lenTiefArray, PosHocharray, _
                                                                          lenHochArray)
                    AnzahlTiefeintraege = AnzahlTiefHochIntraege(0)
                    AnzahlIntraege = AnzahlTiefHochIntraege(1)
                End If
            Else
                If (T = -1 And H = -1) Then
                    AnzahlWuintraege = WurzelSuchenUndErsetzen(textCode, PosWurarray, lenWurArray)
                ElseIf (T <> -1 And H = -1) Then
                    Dim AnzahlTiefWurintraege(2) As Integer
                    AnzahlTiefWurintraege = TiefUndWurzelSuchenUndErsetzen(textCode, PosTiefarray, _
                                                                           lenTiefArray, PosWurarray, _
                                                                           lenWurArray)
                    AnzahlTiefeintraege = AnzahlTiefWurintraege(0)
                    AnzahlWuintraege = AnzahlTiefWurintraege(1)
                ElseIf (H <> -1 And T = -1) Then
                    Dim AnzahlHochWurintraege(2) As Integer
                    AnzahlHochWurintraege = HochUndWurzelSuchenUndErsetzen(textCode, PosHocharray, _
                                                                           lenHochArray, PosWurarray, _
                                                                           lenWurArray)
                    AnzahlIntraege = AnzahlHochWurintraege(0)
                    AnzahlWuintraege = AnzahlHochWurintraege(1)
                ElseIf (H <> -1 And T <> -1) Then
                    Dim AnzahlHochTiefWurintraege(3) As Integer
                    AnzahlHochTiefWurintraege = TiefHochUndWurzelSuchenUndErsetzen(textCode, PosTiefarray, _
                                                                                   lenTiefArray, PosHocharray, _
                                                                                   lenHochArray, PosWurarray, _
                                                                                   lenWurArray)
                    AnzahlTiefeintraege = AnzahlHochTiefWurintraege(0)
                    AnzahlIntraege = AnzahlHochTiefWurintraege(1)
                    AnzahlWuintraege = AnzahlHochTiefWurintraege(2)
                End If
            End If
            NurTextEinfuegen(textCode, tc)

            If (T <> -1) Then
                TexteTiefsetzenUndWiederNormalsetzen(textCode, AnzahlTiefeintraege, PosTiefarray, _
                                                     lenTiefArray, tc)
            End If

            If (H <> -1) Then
                TexteHochsetzenUndWiederNormalsetzen(textCode, AnzahlIntraege, PosHocharray, _
                                                     lenHochArray, tc)
            End If

            If (W <> -1) Then
                TexteHochsetzenUndWiederNormalsetzen(textCode, AnzahlWuintraege, PosWurarray, _
                                                     lenWurArray, tc)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Same conversion as FormelEinfuegen, but the result is written into a cell. The caret is
    ''' placed at the cell end before the spans are formatted.
    ''' </summary>
    Public Sub FormelInTabellenZelleEinfuegen(ByVal formelNr As String, ByVal row As Integer, ByVal col As Integer, ByRef curTable As TXTextControl.Table, ByRef tc As TXTextControl.TextControl)
        Dim textCode As String = Me.FormulaCodeFromDB(formelNr)
        Dim TextLenght As Integer = textCode.Length

        Dim A, T, H, B, W As Integer
        Dim K As Integer  'Klammer
        Dim AnzahlTiefeintraege As Integer = 0
        Dim PosTiefarray(TextLenght) As Integer
        Dim lenTiefArray(TextLenght) As Integer
        Dim AnzahlIntraege As Integer = 0
        Dim PosHocharray(TextLenght) As Integer
        Dim lenHochArray(TextLenght) As Integer
        Dim AnzahlWuintraege As Integer = 0
        Dim PosWurarray(TextLenght) As Integer
        Dim lenWurArray(TextLenght) As Integer

        A = FindenSymbolPosition(textCode)
        T = FindenTiefPosition(textCode)
        H = FindenHochPosition(textCode)
        K = FindenKlamPosition(textCode)
        B = FindenBruchPosition(textCode)
        W = FindenWurzelPosition(textCode)

        If (T = -1 And H = -1 And A = -1 And K = -1 And B = -1 And W = -1) Then
            NurTextInTabellenZelleEinfuegen(textCode, row, col, curTable)

        ElseIf (A <> -1) Then
            SymbolSuchenUndErsetzen(textCode)
            If (K <> -1) Then
                KlamSuchenUndErsetzen(textCode)
            End If
            If (B <> -1) Then
                BruchSuchenUndErsetzen(textCode)
            End If
            If (W = -1) Then
                If (T <> -1 And H = -1) Then
                    AnzahlTiefeintraege = TiefSuchenUndErsetzen(textCode, PosTiefarray, lenTiefArray)
                ElseIf (H <> -1 And T = -1) Then
                    AnzahlIntraege = HochSuchenUndErsetzen(textCode, PosHocharray, lenHochArray)
                ElseIf (H <> -1 And T <> -1) Then
                    Dim AnzahlTiefHochIntraege(2) As Integer
                    AnzahlTiefHochIntraege = TiefUndHochSuchenUndErsetzen(textCode, PosTiefarray, _
                                                                          lenTiefArray, PosHocharray, _
                                                                          lenHochArray)
                    AnzahlTiefeintraege = AnzahlTiefHochIntraege(0)
                    AnzahlIntraege = AnzahlTiefHochIntraege(1)
                End If
            Else
                If (T = -1 And H = -1) Then
                    AnzahlWuintraege = WurzelSuchenUndErsetzen(textCode, PosWurarray, lenWurArray)
                ElseIf (T <> -1 And H = -1) Then
                    Dim AnzahlTiefWurintraege(2) As Integer
                    AnzahlTiefWurintraege = TiefUndWurzelSuchenUndErsetzen(textCode, PosTiefarray, _
                                                                           lenTiefArray, PosWurarray, _
                                                                           lenWurArray)
                    AnzahlTiefeintraege = AnzahlTiefWurintraege(0)
                    AnzahlWuintraege = AnzahlTiefWurintraege(1)
                ElseIf (H <> -1 And T = -1) Then
                    Dim AnzahlHochWurintraege(2) As Integer
                    AnzahlHochWurintraege = HochUndWurzelSuchenUndErsetzen(textCode, PosHocharray, _
                                                                           lenHochArray, PosWurarray, _
                                                                           lenWurArray)
                    AnzahlIntraege = AnzahlHochWurintraege(0)
                    AnzahlWuintraege = AnzahlHochWurintraege(1)
                ElseIf (H <> -1 And T <> -1) Then
                    Dim AnzahlHochTiefWurintraege(3) As Integer
                    AnzahlHochTiefWurintraege = TiefHochUndWurzelSuchenUndErsetzen(textCode, PosTiefarray, _
                                                                                   lenTiefArray, PosHocharray, _
                                                                                   lenHochArray, PosWurarray, _
                                                                                   lenWurArray)
                    AnzahlTiefeintraege = AnzahlHochTiefWurintraege(0)
                    AnzahlIntraege = AnzahlHochTiefWurintraege(1)
                    AnzahlWuintraege = AnzahlHochTiefWurintraege(2)
                End If
            End If
            ' The caret is set to the end of the cell explicitly, because every span offset is
            ' measured back from it.
            NurTextInTabellenZelleEinfuegen(textCode, row, col, curTable)
            Dim curCell As TXTextControl.TableCell
            curCell = curTable.Cells.GetItem(row, col)
            KursorAmEndeDerZelle(curCell, tc)
            If (T <> -1) Then
                TexteTiefsetzenUndWiederNormalsetzen(textCode, AnzahlTiefeintraege, PosTiefarray, _
                                                     lenTiefArray, tc)
            End If

            If (H <> -1) Then
                TexteHochsetzenUndWiederNormalsetzen(textCode, AnzahlIntraege, PosHocharray, _
                                                     lenHochArray, tc)
            End If

            If (W <> -1) Then
                TexteHochsetzenUndWiederNormalsetzen(textCode, AnzahlWuintraege, PosWurarray, _
                                                     lenWurArray, tc)
            End If
        Else
            If (K <> -1) Then
                KlamSuchenUndErsetzen(textCode)
            End If
            If (B <> -1) Then
                BruchSuchenUndErsetzen(textCode)
            End If
            If (W = -1) Then
                If (T <> -1 And H = -1) Then
                    AnzahlTiefeintraege = TiefSuchenUndErsetzen(textCode, PosTiefarray, lenTiefArray)
                ElseIf (H <> -1 And T = -1) Then
                    AnzahlIntraege = HochSuchenUndErsetzen(textCode, PosHocharray, lenHochArray)
                ElseIf (H <> -1 And T <> -1) Then
                    Dim AnzahlTiefHochIntraege(2) As Integer
                    AnzahlTiefHochIntraege = TiefUndHochSuchenUndErsetzen(textCode, PosTiefarray, _
                                                                          lenTiefArray, PosHocharray, _
                                                                          lenHochArray)
                    AnzahlTiefeintraege = AnzahlTiefHochIntraege(0)
                    AnzahlIntraege = AnzahlTiefHochIntraege(1)
                End If
            Else
                If (T = -1 And H = -1) Then
                    AnzahlWuintraege = WurzelSuchenUndErsetzen(textCode, PosWurarray, lenWurArray)
                ElseIf (T <> -1 And H = -1) Then
                    Dim AnzahlTiefWurintraege(2) As Integer
                    AnzahlTiefWurintraege = TiefUndWurzelSuchenUndErsetzen(textCode, PosTiefarray, _
                                                                           lenTiefArray, PosWurarray, _
                                                                           lenWurArray)
                    AnzahlTiefeintraege = AnzahlTiefWurintraege(0)
                    AnzahlWuintraege = AnzahlTiefWurintraege(1)
                ElseIf (H <> -1 And T = -1) Then
                    Dim AnzahlHochWurintraege(2) As Integer
                    AnzahlHochWurintraege = HochUndWurzelSuchenUndErsetzen(textCode, PosHocharray, _
                                                                           lenHochArray, PosWurarray, _
                                                                           lenWurArray)
                    AnzahlIntraege = AnzahlHochWurintraege(0)
                    AnzahlWuintraege = AnzahlHochWurintraege(1)
                ElseIf (H <> -1 And T <> -1) Then
                    Dim AnzahlHochTiefWurintraege(3) As Integer
                    AnzahlHochTiefWurintraege = TiefHochUndWurzelSuchenUndErsetzen(textCode, PosTiefarray, _
                                                                                   lenTiefArray, PosHocharray, _
                                                                                   lenHochArray, PosWurarray, _
                                                                                   lenWurArray)
                    AnzahlTiefeintraege = AnzahlHochTiefWurintraege(0)
                    AnzahlIntraege = AnzahlHochTiefWurintraege(1)
                    AnzahlWuintraege = AnzahlHochTiefWurintraege(2)
                End If
            End If
            NurTextInTabellenZelleEinfuegen(textCode, row, col, curTable)
            Dim curCell As TXTextControl.TableCell
            curCell = curTable.Cells.GetItem(row, col)
            KursorAmEndeDerZelle(curCell, tc)

            If (T <> -1) Then
                TexteTiefsetzenUndWiederNormalsetzen(textCode, AnzahlTiefeintraege, PosTiefarray, _
                                                     lenTiefArray, tc)
            End If

            If (H <> -1) Then
                TexteHochsetzenUndWiederNormalsetzen(textCode, AnzahlIntraege, PosHocharray, _
                                                     lenHochArray, tc)
            End If

            If (W <> -1) Then
                TexteHochsetzenUndWiederNormalsetzen(textCode, AnzahlWuintraege, PosWurarray, _
                                                     lenWurArray, tc)
            End If
        End If
    End Sub
#End Region
#Region "Hilfsroutinen"
    ''' <summary>
    ''' Compares the whole name case-sensitively through String.Equals, so "d" and "D" give
    ''' different letters. "g" and "c" give the same character, and "£" and "³" are aliases of
    ''' kleinergleich and grossergleich. All checks run with no early exit, and an unmatched name
    ''' returns an empty string.
    ''' </summary>
    Private Shared Function ErsetzenSymbol(ByVal text As String) As String
        '≤ChrW(8804)
        '≥ChrW(8805) 
        '°ChrW(176)
        '∙ChrW(8729) 
        '·ChrW(8901)
        '  Small Greek Alphabet
        'ChrW(945) α alpha
        'ChrW(946) β beta
        'ChrW(947) γ gamma
        'ChrW(948) δ delta
        'ChrW(949) ε epsilon
        'ChrW(950) ζ zeta
        'ChrW(951) η eta
        'ChrW(952) θ theta
        'ChrW(953) ι iota
        'ChrW(954) κ kappa
        'ChrW(955) λ lambda
        'ChrW(956) μ mu
        'ChrW(957) ν nu
        'ChrW(958) ξ xi
        'ChrW(959) ο omicron
        'ChrW(960) π pi
        'ChrW(961) ρ rho
        'ChrW(963) σ sigma
        'ChrW(964) τ tau
        'ChrW(965) υ upsilon
        'ChrW(966) φ phi
        'ChrW(967) χ chi
        'ChrW(968) ψ psi
        'ChrW(969) ω omega
        '  CAPITAL GREEK ALPHABET
        'ChrW(913) Α alpha
        'ChrW(914) Β beta
        'ChrW(915) Γ gamma
        'ChrW(916) Δ delta
        'ChrW(917) Ε epsilon
        'ChrW(918) Ζ zeta
        'ChrW(919) Η eta
        'ChrW(920) Θ theta
        'ChrW(921) Ι iota
        'ChrW(922) Κ kappa
        'ChrW(923) Λ lambda
        'ChrW(924) Μ mu
        'ChrW(925) Ν nu
        'ChrW(926) Ξ xi
        'ChrW(927) Ο omicron
        'ChrW(928) Π pi
        'ChrW(929) Ρ rho
        'ChrW(931) Σ sigma
        'ChrW(932) Τ tau
        'ChrW(933) Υ upsilon
        'ChrW(934) Φ phi
        'ChrW(935) Χ chi
        'ChrW(936) Ψ psi
        'ChrW(937) Ω omega
        Dim TextToWrite As String = ""
        If text.Equals("kleinerals") Then TextToWrite = "<"
        If text.Equals("grosserals") Then TextToWrite = ">"
        If text.Equals("kleinergleich") Then TextToWrite = ChrW(8804)
        If text.Equals("grossergleich") Then TextToWrite = ChrW(8805)
        If text.Equals("£") Then TextToWrite = ChrW(8804)
        If text.Equals("³") Then TextToWrite = ChrW(8805)
        If text.Equals("grad") Then TextToWrite = ChrW(176)
        If text.Equals("multip") Then TextToWrite = ChrW(8729)
        If text.Equals("punkt") Then TextToWrite = "·"
        If text.Equals("a") Then TextToWrite = ChrW(945)
        If text.Equals("b") Then TextToWrite = ChrW(946)
        If text.Equals("g") Then TextToWrite = ChrW(947)
        If text.Equals("c") Then TextToWrite = ChrW(947)
        If text.Equals("d") Then TextToWrite = ChrW(948)
        If text.Equals("e") Then TextToWrite = ChrW(949)
        If text.Equals("m") Then TextToWrite = ChrW(956)
        If text.Equals("p") Then TextToWrite = ChrW(960)
        If text.Equals("r") Then TextToWrite = ChrW(961)
        If text.Equals("s") Then TextToWrite = ChrW(963)
        If text.Equals("t") Then TextToWrite = ChrW(964)
        If text.Equals("D") Then TextToWrite = ChrW(916)
        If text.Equals("S") Then TextToWrite = ChrW(931)
        Return TextToWrite
    End Function
    ''' <summary>
    ''' IndexOf returns the first occurrence or -1. All the Finden helpers work this way, and
    ''' callers compare the result with -1.
    ''' </summary>
    Private Shared Function FindenSymbolPosition(ByVal textCode As String) As Integer
        FindenSymbolPosition = textCode.IndexOf("[SYM]")
    End Function
    ''' <summary>
    ''' Repeats until no [SYM] is left. Each pass takes the name between the first [SYM] and the
    ''' first [/SYM], so tags must not be nested. Replace then swaps every identical [SYM]name[/SYM]
    ''' at once, so "[SYM]a[/SYM]+[SYM]a[/SYM]" loses both tags in one pass. An unknown name removes
    ''' the tag together with its content.
    ''' </summary>
    Private Shared Sub SymbolSuchenUndErsetzen(ByRef textCode As String)
        Dim A As Integer
        Dim Symaufrufstring As String
        Dim SymNeu As String
        Dim length As Integer = textCode.Length
        Dim S As Integer = FindenSymbolPosition(textCode)
        While (S <= length - 5 And Not S = -1) 'Es wurde ein Symbol gefunden
            A = textCode.IndexOf("[/SYM]")
            Symaufrufstring = textCode.Substring(S + 5, A - S - 5)

            'Symbol ersetzen
            SymNeu = ErsetzenSymbol(Symaufrufstring)

            textCode = textCode.Replace("[SYM]" + Symaufrufstring + "[/SYM]", SymNeu)
            'neue Länge des Strings ermitteln, um einen Durchgang zu realisieren
            length = length - 11
            S = FindenSymbolPosition(textCode)
        End While
    End Sub
    Private Shared Function FindenTiefPosition(ByVal textCode As String) As Integer
        FindenTiefPosition = textCode.IndexOf("[TIEF]")
    End Function
    ''' <summary>
    ''' Strips [TIEF]...[/TIEF] pairs from left to right. a() gets where each former content starts
    ''' in the stripped string, Len() gets its length, and the count is returned. Example
    ''' "H[TIEF]2[/TIEF]O": T=1, EndPos=8, content "2", result "H2O", a(0)=1, Len(0)=1, returns 1.
    ''' </summary>
    Private Shared Function TiefSuchenUndErsetzen(ByRef textCode As String, ByRef a() As Integer, ByRef Len() As Integer) As Integer
        Dim EndPos As Integer
        Dim Tiefaufruf As String
        Dim PostiefeintragesinAbhaengigkeitderEinbindung As Integer = 0

        Dim length As Integer = textCode.Length
        Dim T As Integer = FindenTiefPosition(textCode)

        While (T <= length - 6 And Not T = -1) 'Es wurde ein Symbol gefunden
            EndPos = textCode.IndexOf("[/TIEF]")
            Tiefaufruf = textCode.Substring(T + 6, EndPos - T - 6)
            Dim pretext As String = textCode.Substring(0, T)
            Dim nachtext As String
            nachtext = textCode.Substring(EndPos + 7, length - EndPos - 7)

            ' Earlier pairs are already gone when the next one is searched for. So
            ' "x[TIEF]1[/TIEF]y[TIEF]2[/TIEF]" first becomes "x1y[TIEF]2[/TIEF]" and then "x1y2",
            ' with positions 1 and 3, both valid in the final text.
            textCode = pretext + Tiefaufruf + nachtext

            Len(PostiefeintragesinAbhaengigkeitderEinbindung) = Tiefaufruf.Length
            a(PostiefeintragesinAbhaengigkeitderEinbindung) = T
            'neue Länge des Strings ermitteln, um einen Durchgang zu realisieren
            length = textCode.Length
            PostiefeintragesinAbhaengigkeitderEinbindung = _
                PostiefeintragesinAbhaengigkeitderEinbindung + 1
            T = FindenTiefPosition(textCode)
        End While
        Return PostiefeintragesinAbhaengigkeitderEinbindung
    End Function
    Private Shared Function FindenHochPosition(ByVal textCode As String) As Integer
        FindenHochPosition = textCode.IndexOf("[HOCH]")
    End Function
    ''' <summary>
    ''' Mirror of TiefSuchenUndErsetzen for [HOCH] and [/HOCH], which are 6 and 7 characters long.
    ''' It returns how many superscript spans were recorded.
    ''' </summary>
    Private Shared Function HochSuchenUndErsetzen(ByRef textCode As String, ByRef a() As Integer, ByRef Len() As Integer) As Integer
        Dim EndPos As Integer
        Dim Hochaufruf As String
        Dim PostiefeintragesinAbhaengigkeitderEinbindung As Integer = 0

        Dim length As Integer = textCode.Length
        Dim T As Integer = FindenHochPosition(textCode)

        While (T <= length - 6 And Not T = -1) 'Es wurde ein Symbol gefunden
            EndPos = textCode.IndexOf("[/HOCH]")
            Hochaufruf = textCode.Substring(T + 6, EndPos - T - 6)
            Hochaufruf = textCode.Substring(T + 6, EndPos - T - 6)
            Dim pretext As String = textCode.Substring(0, T)
            Dim nachtext As String
            nachtext = textCode.Substring(EndPos + 7, length - EndPos - 7)

            textCode = pretext + Hochaufruf + nachtext

            Len(PostiefeintragesinAbhaengigkeitderEinbindung) = Hochaufruf.Length
            a(PostiefeintragesinAbhaengigkeitderEinbindung) = T
            'neue Länge des Strings ermitteln, um einen Durchgang zu realisieren
            length = textCode.Length
            PostiefeintragesinAbhaengigkeitderEinbindung = _
                PostiefeintragesinAbhaengigkeitderEinbindung + 1
            T = FindenHochPosition(textCode)
        End While
        Return PostiefeintragesinAbhaengigkeitderEinbindung
    End Function
    ''' <summary>
    ''' For each [TIEF], the [HOCH] pairs in the text before it are stripped first; pretext is a
    ''' variable, so the ByRef call rewrites it. The subscript position then moves back 13 per
    ''' removed pair, the length of [HOCH] plus [/HOCH]. Example "a[HOCH]2[/HOCH]b[TIEF]1[/TIEF]":
    ''' T=16, pretext becomes "a2b" with a superscript at 1, the subscript lands at 16-13=3, and the
    ''' text is "a2b1".
    ''' </summary>
    Private Shared Function TiefUndHochSuchenUndErsetzen(ByRef textCode As String, ByRef aTief() As Integer, ByRef LenTief() As Integer, ByRef aHoch() As Integer, ByRef LenHoch() As Integer) As Integer()
        Dim A As Integer
        Dim CounterTiefHoch(2) As Integer
        CounterTiefHoch(0) = 0
        CounterTiefHoch(1) = 0
        Dim Aufruf As String
        Dim NachText As String
        Dim Zahlinnerhalb As Integer = 0
        Dim length As Integer = textCode.Length
        Dim inAH(length) As Integer
        Dim LenH(length) As Integer

        Dim i, T As Integer
        NachText = ""
        T = FindenTiefPosition(textCode)

        While (T <= length - 6 And Not T = -1) 'Es wurde ein Tiefeneintrag gefunden

            A = textCode.IndexOf("[/TIEF]")
            Aufruf = textCode.Substring(T + 6, A - T - 6)
            Dim pretext As String = textCode.Substring(0, T)

            NachText = textCode.Substring(A + 7, length - A - 7)
            Zahlinnerhalb = HochSuchenUndErsetzen(pretext, inAH, LenH)

            ' Appends the superscript spans found in this pretext after those already collected;
            ' CounterTiefHoch(1) is the next free slot.
            For i = 0 To Zahlinnerhalb - 1
                aHoch(CounterTiefHoch(1) + i) = inAH(i)
                LenHoch(CounterTiefHoch(1) + i) = LenH(i)
            Next i
            CounterTiefHoch(1) = CounterTiefHoch(1) + Zahlinnerhalb


            textCode = pretext + Aufruf + NachText
            LenTief(CounterTiefHoch(0)) = Aufruf.Length
            aTief(CounterTiefHoch(0)) = T - Zahlinnerhalb * 13
            'neue Länge des Strings ermitteln, um einen Durchgang zu realisieren
            length = textCode.Length
            CounterTiefHoch(0) = CounterTiefHoch(0) + 1
            T = FindenTiefPosition(textCode)
        End While
        ' Superscripts that follow the last [TIEF] are stripped here, against the final string.
        Zahlinnerhalb = HochSuchenUndErsetzen(textCode, inAH, LenH)

        For i = 0 To Zahlinnerhalb - 1

            aHoch(CounterTiefHoch(1) + i) = inAH(i)
            LenHoch(CounterTiefHoch(1) + i) = LenH(i)
        Next i
        CounterTiefHoch(1) = CounterTiefHoch(1) + Zahlinnerhalb
        Return CounterTiefHoch
    End Function
    Private Shared Function FindenVariablenPosition(ByVal textCode As String) As Integer
        FindenVariablenPosition = textCode.IndexOf("[VAR]")
    End Function
    ''' <summary>
    ''' Replaces every [VAR]name[/VAR] with its OutputVariables value until none is left, and
    ''' Replace handles identical occurrences in one pass. A name with no value (Nothing) makes
    ''' Replace drop the tag and its content.
    ''' </summary>
    Private Sub VariableSuchenUndErsetzen(ByRef textCode As String)
        Dim A As Integer
        Dim VariablenAufrufstring As String
        Dim VariablenwertString As String
        Dim length As Integer = textCode.Length
        Dim S As Integer = FindenVariablenPosition(textCode)
        While (S <= length - 5 And Not S = -1) 'Es wurde eine Variable gefunden
            A = textCode.IndexOf("[/VAR]")
            VariablenAufrufstring = textCode.Substring(S + 5, A - S - 5)

            'Variable ersetzen
            VariablenwertString = Me.VariableValueForOutput(VariablenAufrufstring)

            textCode = textCode.Replace("[VAR]" + VariablenAufrufstring + "[/VAR]", VariablenwertString)
            'neue Länge des Strings ermitteln, um einen Durchgang zu realisieren
            length = textCode.Length
            S = FindenVariablenPosition(textCode)
        End While
    End Sub
    Private Shared Function FindenTextElementPosition(ByVal textCode As String) As Integer
        FindenTextElementPosition = textCode.IndexOf("[TXTID]")
    End Function
    ''' <summary>
    ''' Replaces only the first [TXTID]id[/TXTID], using the text the database returns for that id
    ''' in the output language. Callers check FindenTextElementPosition first: without a tag, T is -1
    ''' and Substring(0, -1) throws.
    ''' </summary>
    Private Sub TextElementSuchenUndErsetzen(ByRef textCode As String)
        Dim A As Integer
        Dim Tiefaufruf As String
        Dim TiefstringInText As String
        Dim PreText As String
        Dim NachText As String
        Dim T As Integer = FindenTextElementPosition(textCode)

        PreText = textCode.Substring(0, T)
        A = textCode.IndexOf("[/TXTID]")
        Tiefaufruf = textCode.Substring(T + 7, A - T - 7)
        TiefstringInText = Me.DBCom.get_TextByTextID_Output(Tiefaufruf, Me.Sprache.LandesKennungOutput)
        NachText = textCode.Substring(A + 8, textCode.Length - A - 8)

        textCode = PreText & TiefstringInText & NachText
    End Sub
    Private Shared Function FindenKlamPosition(ByVal textCode As String) As Integer
        FindenKlamPosition = textCode.IndexOf("[KLAM]")
    End Function
    ''' <summary>
    ''' This tag needs no recorded positions: every [KLAM] becomes "(" and every [/KLAM] ")", so
    ''' "[KLAM]a+b[/KLAM]" turns into "(a+b)".
    ''' </summary>
    Private Shared Sub KlamSuchenUndErsetzen(ByRef textCode As String)
        textCode = textCode.Replace("[KLAM]", "(")
        textCode = textCode.Replace("[/KLAM]", ")")
    End Sub
    Private Shared Function FindenBruchPosition(ByVal textCode As String) As Integer
        FindenBruchPosition = textCode.IndexOf("[BRUCH]")
    End Function
    ''' <summary>
    ''' Rewrites each [BRUCH]...[/BRUCH] in place, keeping the text before and after it. Example
    ''' "x=[BRUCH]a[NENNER]b[/BRUCH]": S=2, A=19, Zaehler "a[NENNER]b" becomes "(a) / (b)", and the
    ''' result is "x=(a) / (b)".
    ''' </summary>
    Private Shared Sub BruchSuchenUndErsetzen(ByRef textCode As String)
        Dim A As Integer
        Dim Zaehler As String
        Dim Nenner As String
        Dim PreText As String
        Dim length As Integer = textCode.Length
        Dim S As Integer = FindenBruchPosition(textCode)
        While (S <= length - 7 And Not S = -1) 'Es wurde ein Bruch gefunden
            PreText = textCode.Substring(0, S)
            A = textCode.IndexOf("[/BRUCH]")
            Zaehler = textCode.Substring(S + 7, A - S - 7)

            'Nenner suchen
            NennerSuchenUndErsetzen(Zaehler)
            ' Here Nenner holds the text after [/BRUCH]; the denominator has already been merged
            ' into Zaehler by NennerSuchenUndErsetzen.
            Nenner = textCode.Substring(A + 8, textCode.Length - A - 8)
            textCode = PreText + Zaehler + Nenner
            'neue Länge des Strings ermitteln, um einen Durchgang zu realisieren
            length = textCode.Length
            S = FindenBruchPosition(textCode)
        End While
    End Sub
    Private Shared Function FindenNennerPosition(ByVal textCode As String) As Integer
        FindenNennerPosition = textCode.IndexOf("[NENNER]")
    End Function
    ''' <summary>
    ''' Splits at the first [NENNER], which is 8 characters long, so "a[NENNER]b" becomes "(a) /
    ''' (b)". Without the tag the text is left as it is, unbracketed.
    ''' </summary>
    Private Shared Sub NennerSuchenUndErsetzen(ByRef BruchText As String)
        Dim Zaehler As String
        Dim Nenner As String
        Dim S As Integer = FindenNennerPosition(BruchText)

        'Es wurde ein Nenner gefunden
        If (Not S = -1) Then
            Zaehler = BruchText.Substring(0, S)
            Nenner = BruchText.Substring(S + 8, BruchText.Length - S - 8)
            BruchText = "(" + Zaehler + ") / (" + Nenner + ")"
        End If
    End Sub
    Private Shared Function FindenWurzelPosition(ByVal textCode As String) As Integer
        FindenWurzelPosition = textCode.IndexOf("[WURZEL]")
    End Function
    ''' <summary>
    ''' Strips each root and records its exponent span. Example "y=[WURZEL](2)x[/WURZEL]": S=2,
    ''' EndPos=14, WurzelText "(2)x" becomes "(x)1/2", and textCode becomes "y=(x)1/2", so
    ''' a(0)=2+6-3=5 and Len(0)=3, the characters "1/2".
    ''' </summary>
    Private Shared Function WurzelSuchenUndErsetzen(ByRef textCode As String, ByRef a() As Integer, ByRef Len() As Integer) As Integer
        Dim preText As String
        Dim WurzelText As String
        Dim EndPos As Integer
        Dim AnzahlEintraege As Integer = 0
        Dim length As Integer = textCode.Length
        Dim S As Integer = FindenWurzelPosition(textCode)
        While (S <= length - 8 And Not S = -1) 'Es wurde eine Wurzel gefunden
            EndPos = textCode.IndexOf("[/WURZEL]")
            preText = textCode.Substring(0, S)
            WurzelText = textCode.Substring(S + 8, EndPos - S - 8)

            'Wurzel aufbereiten

            WurzelPotenzSuchenUndErsetzen(WurzelText)

            textCode = preText + WurzelText + textCode.Substring(EndPos + 9, textCode.Length - EndPos - 9)

            'Index zum Schreiben des Wurzelzeichens festhalten
            a(AnzahlEintraege) = preText.Length + WurzelText.Length - 3
            Len(AnzahlEintraege) = 3

            AnzahlEintraege = AnzahlEintraege + 1
            'neue Länge des Strings ermitteln, um einen Durchgang zu realisieren
            length = textCode.Length
            S = FindenWurzelPosition(textCode)
        End While
        Return AnzahlEintraege
    End Function
    ''' <summary>
    ''' Like WurzelSuchenUndErsetzen, but subscripts in each pretext and root are recorded too and
    ''' appended at CounterTiefWurzel(0). The root exponent position is reduced by 13 for each
    ''' subscript pair counted, the length of [TIEF] plus [/TIEF]. Result index 0 counts subscripts
    ''' and index 1 roots.
    ''' </summary>
    Private Shared Function TiefUndWurzelSuchenUndErsetzen(ByRef textCode As String, ByRef aTief() As Integer, ByRef LenTief() As Integer, ByRef aWurzel() As Integer, ByRef LenWurzel() As Integer) As Integer()
        Dim CounterTiefWurzel(2) As Integer
        CounterTiefWurzel(0) = 0
        CounterTiefWurzel(1) = 0
        Dim ZahlinnerhalbTief, S, P As Integer
        Dim pretext, WurzelText, NachText As String
        Dim A As Integer

        Dim length As Integer = textCode.Length
        Dim aWurzelneu(length) As Integer
        Dim lenWurzelneu(length) As Integer
        NachText = ""
        S = FindenWurzelPosition(textCode)


        While (S <= length - 8 And Not S = -1) 'Es wurde eine Wurzel gefunden
            A = textCode.IndexOf("[/WURZEL]")
            WurzelText = textCode.Substring(S + 8, A - S - 8)
            pretext = textCode.Substring(0, S)

            'Wurzel aufbereiten

            WurzelPotenzSuchenUndErsetzen(WurzelText)

            NachText = textCode.Substring(A + 9, textCode.Length - A - 9)

            ZahlinnerhalbTief = TiefSuchenUndErsetzen(pretext + WurzelText, aWurzelneu, lenWurzelneu)

            For P = 0 To ZahlinnerhalbTief - 1
                aTief(CounterTiefWurzel(0) + P) = aWurzelneu(P)
                LenTief(CounterTiefWurzel(0) + P) = lenWurzelneu(P)
            Next P
            CounterTiefWurzel(0) = CounterTiefWurzel(0) + ZahlinnerhalbTief

            textCode = pretext + WurzelText + NachText

            LenWurzel(CounterTiefWurzel(1)) = 3
            aWurzel(CounterTiefWurzel(1)) = pretext.Length + WurzelText.Length - 3 - ZahlinnerhalbTief * 13

            CounterTiefWurzel(1) = CounterTiefWurzel(1) + 1
            'neue Länge des Strings ermitteln, um einen Durchgang zu realisieren
            length = textCode.Length
            S = FindenWurzelPosition(textCode)
        End While
        ZahlinnerhalbTief = TiefSuchenUndErsetzen(textCode, aWurzelneu, lenWurzelneu)
        For P = 0 To ZahlinnerhalbTief - 1
            aTief(CounterTiefWurzel(0) + P) = aWurzelneu(P)
            LenTief(CounterTiefWurzel(0) + P) = lenWurzelneu(P)
        Next P
        CounterTiefWurzel(0) = CounterTiefWurzel(0) + ZahlinnerhalbTief
        Return CounterTiefWurzel
    End Function
    ''' <summary>
    ''' Same structure as TiefUndWurzelSuchenUndErsetzen, with [HOCH] in place of [TIEF]; 13 is
    ''' likewise the length of [HOCH] plus [/HOCH]. Index 0 of the result counts superscripts and
    ''' index 1 roots, which is how FormelEinfuegen reads it.
    ''' </summary>
    Private Shared Function HochUndWurzelSuchenUndErsetzen(ByRef textCode As String, ByRef aHoch() As Integer, ByRef LenHoch() As Integer, ByRef aWurzel() As Integer, ByRef LenWurzel() As Integer) As Integer()
        Dim CounterTiefWurzel(2) As Integer
        CounterTiefWurzel(0) = 0
        CounterTiefWurzel(1) = 0
        Dim WurzelText As String
        Dim A As Integer
        Dim length As Integer = textCode.Length
        Dim Zahlinnerhalb As Integer
        Dim preText As String
        Dim aWurzelneu(length) As Integer
        Dim lenWurzelneu(length) As Integer
        Dim S As Integer
        Dim NachText As String
        NachText = ""
        S = FindenWurzelPosition(textCode)
        While (S <= length - 8 And Not S = -1) 'Es wurde eine Wurzel gefunden
            A = textCode.IndexOf("[/WURZEL]")
            WurzelText = textCode.Substring(S + 8, A - S - 8)
            preText = textCode.Substring(0, S)

            'Wurzel aufbereiten

            WurzelPotenzSuchenUndErsetzen(WurzelText)

            NachText = textCode.Substring(A + 9, textCode.Length - A - 9)


            Zahlinnerhalb = HochSuchenUndErsetzen(preText + WurzelText, aWurzelneu, lenWurzelneu)

            For P As Integer = 0 To Zahlinnerhalb - 1
                aHoch(CounterTiefWurzel(0) + P) = aWurzelneu(P)
                LenHoch(CounterTiefWurzel(0) + P) = lenWurzelneu(P)
            Next P
            CounterTiefWurzel(0) = CounterTiefWurzel(0) + Zahlinnerhalb

            textCode = preText + WurzelText + NachText

            LenWurzel(CounterTiefWurzel(1)) = 3
            aWurzel(CounterTiefWurzel(1)) = preText.Length + WurzelText.Length - 3 - Zahlinnerhalb * 13

            CounterTiefWurzel(1) = CounterTiefWurzel(1) + 1
            'neue Länge des Strings ermitteln, um einen Durchgang zu realisieren
            length = textCode.Length
            S = FindenWurzelPosition(textCode)
        End While
        Zahlinnerhalb = HochSuchenUndErsetzen(textCode, aWurzelneu, lenWurzelneu)
        For P As Integer = 0 To Zahlinnerhalb - 1
            aHoch(CounterTiefWurzel(0) + P) = aWurzelneu(P)
            LenHoch(CounterTiefWurzel(0) + P) = lenWurzelneu(P)
        Next P
        CounterTiefWurzel(0) = CounterTiefWurzel(0) + Zahlinnerhalb
        Return CounterTiefWurzel
    End Function

    ''' <summary>
    ''' For each root, TiefUndHochSuchenUndErsetzen on pretext plus WurzelText supplies subscript
    ''' and superscript spans, appended at slots CounterTiefWurzel(0) and (1). The root position is
    ''' reduced by 13 for every pair of either kind. Result indexes: 0 subscripts, 1 superscripts, 2
    ''' roots.
    ''' </summary>
    Private Shared Function TiefHochUndWurzelSuchenUndErsetzen(ByRef textCode As String, ByRef aTief() As Integer, ByRef LenTief() As Integer, ByRef aHoch() As Integer, ByRef LenHoch() As Integer, ByRef aWurzel() As Integer, ByRef LenWurzel() As Integer) As Integer()
        Dim a(2) As Integer
        Dim CounterTiefWurzel(3) As Integer
        CounterTiefWurzel(0) = 0
        CounterTiefWurzel(1) = 0
        CounterTiefWurzel(2) = 0
        Dim S, P As Integer
        Dim pretext As String = ""
        Dim WurzelText As String
        Dim EndPos As Integer
        Dim length As Integer = textCode.Length
        Dim aWurzelneu(length) As Integer
        Dim lenWurzelneu(length) As Integer
        Dim aHochneu(length) As Integer
        Dim lenHochneu(length) As Integer
        Dim NachText As String = ""

        ' 13 is the length of an opening tag of 6 characters plus its closing tag of 7, which
        ' applies to both [TIEF] and [HOCH].
        Dim TieftextzeichenZahl As Integer = 13
        S = FindenWurzelPosition(textCode)
        While (S <= length - 8 And Not S = -1) 'Es wurde eine Wurzel gefunden
            EndPos = textCode.IndexOf("[/WURZEL]")
            WurzelText = textCode.Substring(S + 8, EndPos - S - 8)
            'Wurzel aufbereiten

            WurzelPotenzSuchenUndErsetzen(WurzelText)


            pretext = textCode.Substring(0, S)
            Dim wurzeltext2 As String = pretext + WurzelText

            NachText = textCode.Substring(EndPos + 9, textCode.Length - EndPos - 9)

            'Untereinträge von Tief & Hoch aufrufen

            a = TiefUndHochSuchenUndErsetzen(wurzeltext2, aWurzelneu, lenWurzelneu, _
                                             aHochneu, lenHochneu)

            For P = 0 To a(0) - 1
                aTief(CounterTiefWurzel(0) + P) = aWurzelneu(P)
                LenTief(CounterTiefWurzel(0) + P) = lenWurzelneu(P)
            Next P
            For P = 0 To a(1) - 1
                aHoch(CounterTiefWurzel(1) + P) = aHochneu(P)
                LenHoch(CounterTiefWurzel(1) + P) = lenHochneu(P)
            Next P
            CounterTiefWurzel(0) = CounterTiefWurzel(0) + a(0)
            CounterTiefWurzel(1) = CounterTiefWurzel(1) + a(1)

            textCode = pretext + WurzelText + NachText

            LenWurzel(CounterTiefWurzel(2)) = 3
            aWurzel(CounterTiefWurzel(2)) = pretext.Length + WurzelText.Length - 3 - _
                                            a(0) * TieftextzeichenZahl - a(1) * TieftextzeichenZahl

            CounterTiefWurzel(2) = CounterTiefWurzel(2) + 1
            'neue Länge des Strings ermitteln, um einen Durchgang zu realisieren
            length = textCode.Length
            S = FindenWurzelPosition(textCode)
        End While

        'Der letzte Wurzelausdruck
        a = TiefUndHochSuchenUndErsetzen(textCode, aWurzelneu, lenWurzelneu, _
                                         aHochneu, lenHochneu)
        For P = 0 To a(0) - 1
            aTief(CounterTiefWurzel(0) + P) = aWurzelneu(P)
            LenTief(CounterTiefWurzel(0) + P) = lenWurzelneu(P)
        Next P
        For P = 0 To a(1) - 1
            aHoch(CounterTiefWurzel(1) + P) = aHochneu(P)
            LenHoch(CounterTiefWurzel(1) + P) = lenHochneu(P)
        Next P
        CounterTiefWurzel(0) = CounterTiefWurzel(0) + a(0)
        CounterTiefWurzel(1) = CounterTiefWurzel(1) + a(1)
        Return CounterTiefWurzel
    End Function
    ''' <summary>
    ''' Takes the character at position 1 as the index and the text from position 3 on as the
    ''' radicand, so "(3)x+1" becomes "(x+1)1/3". Characters 0 and 2 are dropped whatever they are,
    ''' and a text shorter than three characters makes Substring throw.
    ''' </summary>
    Private Shared Sub WurzelPotenzSuchenUndErsetzen(ByRef WurzelText As String)
        Dim Potenz As String
        Dim preText As String
        Potenz = WurzelText.Substring(1, 1)
        preText = "(" + WurzelText.Substring(3, WurzelText.Length - 3)
        WurzelText = preText + ")1/" + Potenz
    End Sub


    ''' <summary>
    ''' Returns the dictionary entry for the name, or Nothing for a missing name, which the callers
    ''' treat as empty. OutputVariables must have been assigned first.
    ''' </summary>
    Public ReadOnly Property VariableValueForOutput(ByVal CurVarName As String) As String
        Get
            Return Me.OutputVariables.Item(CurVarName)
        End Get
    End Property

    ''' <summary>
    ''' Reads the row of Tab_Formeln for the number and returns its FormelCode as a string. Single
    ''' quotes in the number are doubled so they stay inside the literal. No matching row makes
    ''' Rows(0) throw, and a DBNull code makes CStr throw.
    ''' </summary>
    Private ReadOnly Property FormulaCodeFromDB(ByVal CurFormulaNr As String) As String
        Get
            Dim SQL As String = "SELECT * FROM Tab_Formeln WHERE FormelNr=" + "'" + Replace(CurFormulaNr, "'", "''") + "'" + ";"
            Dim dtFormula As DataTable = MyDBCom.DBCommands.getDataTableFromDB(SQL, Me.DBCom.ConNormDB)
            Dim drFormula As DataRow = dtFormula.Rows(0)
            Dim formelTxt As String = CStr(drFormula("FormelCode"))
            Return formelTxt
        End Get
    End Property

    ''' <summary>
    ''' Assumes the text is at the end of the document. With 50 characters and text "CO2", textSt is
    ''' 47, and abstandVomAnfang 2 with anzahl 1 selects (49, 1).
    ''' </summary>
    Private Shared Sub TextteilSelectieren(ByVal text As String, ByVal abstandVomAnfang As Integer, ByVal anzahl As Integer, ByRef tc As TXTextControl.TextControl)
        tc.SelectAll()
        Dim textSt As Integer = tc.Selection.Start + tc.Selection.Length - text.Length
        tc.Select(textSt + abstandVomAnfang, anzahl)
    End Sub
    Private Shared Sub TextteilSelectieren(ByVal abstandVomEnde As Integer, ByVal anzahl As Integer, ByRef tc As TXTextControl.TextControl)
        Dim start As Integer
        Dim length As Integer
        tc.SelectAll()
        start = tc.Selection.Start
        length = tc.Selection.Length
        tc.Select(start + length - abstandVomEnde, anzahl)
    End Sub
    ''' <summary>
    ''' Offsets are counted from the start of the cell's selection: start 100, abstandVomAnfang 2
    ''' and count 3 select (102, 3).
    ''' </summary>
    Private Shared Sub TextteilInTabellenzelleSelectieren(ByVal abstandVomAnfang As Integer, ByVal count As Integer, ByVal row As Integer, ByVal col As Integer, ByVal curTable As TXTextControl.Table, ByRef tc As TXTextControl.TextControl)
        curTable.Cells.GetItem(row, col).Select()
        Dim textSt As Integer = tc.Selection.Start
        tc.Select(textSt + abstandVomAnfang, count)
    End Sub
    ''' <summary>
    ''' A cell selection starting at 100 with length 6 selects (104, 1), the character two positions
    ''' before its end.
    ''' </summary>
    Private Shared Sub TextteilInTabellenzelleSelectieren(ByVal row As Integer, ByVal col As Integer, ByVal curTable As TXTextControl.Table, ByRef tc As TXTextControl.TextControl)
        Dim st, l As Integer
        curTable.Cells.GetItem(row, col).Select()
        st = tc.Selection.Start
        l = tc.Selection.Length
        tc.Select(st + l - 2, 1)
    End Sub
    ''' <summary>
    ''' A cell selection starting at 100 with length 6 and count 2 selects (103, 2), the count
    ''' characters ending one position before the end.
    ''' </summary>
    Private Shared Sub TextteilInTabellenzelleSelectieren(ByVal count As Integer, ByVal row As Integer, ByVal col As Integer, ByVal curTable As TXTextControl.Table, ByRef tc As TXTextControl.TextControl)
        Dim st, l As Integer
        curTable.Cells.GetItem(row, col).Select()
        st = tc.Selection.Start
        l = tc.Selection.Length
        tc.Select(st + l - 1 - count, count)
    End Sub
    ''' <summary>
    ''' A cell selection starting at 100 with length 6 and abstandVomAnfang 3 selects (102, 3): it
    ''' starts one position before the offset and runs to the end of the selection.
    ''' </summary>
    Private Shared Sub TextteilInTabellenzelleSelectieren(ByVal abstandVomAnfang As Integer, ByVal row As Integer, ByVal col As Integer, ByVal curTable As TXTextControl.Table, ByRef tc As TXTextControl.TextControl, ByVal BoolVal As Boolean)
        Dim st, l As Integer
        curTable.Cells.GetItem(row, col).Select()
        st = tc.Selection.Start
        l = tc.Selection.Length

        tc.Select(st + abstandVomAnfang - 1, l - abstandVomAnfang)
    End Sub
    ''' <summary>
    ''' The caret C must sit at the end of the inserted text, which starts at C minus
    ''' textCode.Length. For "H2O" with C=10, the text starts at 7, span a=1, Len=1 selects (8, 1).
    ''' The second Select works out to (10, 0), back at C, where the normal style is restored for
    ''' the next span and for later typing.
    ''' </summary>
    Private Shared Sub TexteTiefsetzenUndWiederNormalsetzen(ByVal textCode As String, ByVal Anzahl As Integer, ByRef a() As Integer, ByRef Len() As Integer, ByRef tc As TXTextControl.TextControl)
        For i As Integer = 0 To Anzahl - 1
            tc.Select(tc.Selection.Start - textCode.Length + a(i), Len(i))
            TextteilTiefgesetzt(tc:=tc)
            tc.Select(tc.Selection.Start + tc.Selection.Length - a(i) - Len(i) + textCode.Length, 0)
            TextteilNormalgesetzt(tc)
        Next i
    End Sub
    ''' <summary>
    ''' Uses the same caret arithmetic with the raised style. It also formats the root-exponent
    ''' spans recorded by the Wurzel routines.
    ''' </summary>
    Private Shared Sub TexteHochsetzenUndWiederNormalsetzen(ByVal textCode As String, ByVal Anzahl As Integer, ByRef a() As Integer, ByRef Len() As Integer, ByRef tc As TXTextControl.TextControl)
        For i As Integer = 0 To Anzahl - 1
            tc.Select(tc.Selection.Start - textCode.Length + a(i), Len(i))
            TextteilHochgesetzt(tc:=tc)
            tc.Select(tc.Selection.Start + tc.Selection.Length - a(i) - Len(i) + textCode.Length, 0)
            TextteilNormalgesetzt(tc)
        Next i
    End Sub

#End Region
End Class
