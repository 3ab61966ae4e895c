' Renders an XML layout description into a TX Text Control document by walking the XML tree and
' calling formatting and insertion routines on TextControlAllgemeineRoutinen. A constructor loads
' the XML and creates a helper object that receives the database and language settings;
' BMPCollection, OutputVariables, SeitenBreite, MyPath and AnyPath are set through properties
' instead. behandleRoot starts rendering: DOC elements feed the behandle dispatcher, and LINE,
' TIEF, HOCH, IF and TAB descend into their children. Inside tables, TAB creates the table, COL
' records widths and alignments, and ROW and CELL fill cells. Overloads that take table, row and
' column write into one cell and then move the cursor to that cell's end, so later plain inserts
' continue inside it.
Imports System.Xml

Public Class XmlZuTextControl

    'members
    Private _textControl As TXTextControl.TextControl
    Private _xmlDoc As XmlDocument
    ''' <summary>
    ''' Passed to TabelleEinfuegen for each table. Nothing in this class assigns it, so every table
    ''' created here gets 11.
    ''' </summary>
    Private _tabID As Integer = 11

    'properties
    Private _dbCom As MyDBCom.DBCommands
    Private _sprache As MyDBCom.Spracheinstellungen
    ''' <summary>
    ''' Base for column widths given with EINHEIT="SB", where WIDTH is read as a percentage of this
    ''' value.
    ''' </summary>
    Private _seitenBreite As Single
    Private _MyPath As String
    Private _AnyPath As String
    Private _BMPCollection As ArrayList
    Private _outputVariables As Specialized.StringDictionary
    ''' <summary>
    ''' Helper instance created by both constructors. It receives DBCom and Sprache there, and
    ''' BMPCollection and OutputVariables through the property setters. The instance routines
    ''' TextElementEinfuegen, VariableEinfuegen, FormelEinfuegen and VariableValueForOutput are
    ''' called on it.
    ''' </summary>
    Private _textControlAllgemeineRoutinenObj As TextControlAllgemeineRoutinen


    ''' <summary>
    ''' Setting this after construction updates only this field; the helper keeps the value handed
    ''' over in the constructor.
    ''' </summary>
    Public Property DBCom() As MyDBCom.DBCommands
        Get
            Return _dbCom
        End Get
        Set(ByVal Value As MyDBCom.DBCommands)
            _dbCom = Value
        End Set
    End Property
    ''' <summary>
    ''' Like DBCom, a later assignment is not forwarded to the helper object.
    ''' </summary>
    Public Property Sprache() As MyDBCom.Spracheinstellungen
        Get
            Return _sprache
        End Get
        Set(ByVal Value As MyDBCom.Spracheinstellungen)
            _sprache = Value
        End Set
    End Property
    ''' <summary>
    ''' Read only in behandleCOL. If it is left at 0, every SB-based column width comes out as 0.
    ''' </summary>
    Public Property SeitenBreite() As Single
        Get
            Return _seitenBreite
        End Get
        Set(ByVal Value As Single)
            _seitenBreite = Value
        End Set
    End Property
    ''' <summary>
    ''' behandlePIC substitutes this when a PIC element's PATH attribute is the literal text MyPath.
    ''' It is joined directly with NAME, so it needs its own trailing separator.
    ''' </summary>
    Public Property MyPath() As String
        Get
            Return _MyPath
        End Get
        Set(ByVal Value As String)
            _MyPath = Value
        End Set
    End Property
    ''' <summary>
    ''' Same substitution as MyPath, used for PATH="AnyPath".
    ''' </summary>
    Public Property AnyPath() As String
        Get
            Return _AnyPath
        End Get
        Set(ByVal Value As String)
            _AnyPath = Value
        End Set
    End Property

    ''' <summary>
    ''' The setter also hands the list to the helper. This works because both constructors create
    ''' the helper before any property can be set.
    ''' </summary>
    Public Property BMPCollection() As ArrayList
        Get
            Return _BMPCollection
        End Get
        Set(ByVal Value As ArrayList)
            _BMPCollection = Value
            _textControlAllgemeineRoutinenObj.BMPCollection = Value
        End Set
    End Property

    ''' <summary>
    ''' Forwarded to the helper as well; behandleIF forwards it again before each variable lookup.
    ''' </summary>
    Public Property OutputVariables() As Specialized.StringDictionary
        Get
            Return _outputVariables
        End Get
        Set(ByVal Value As Specialized.StringDictionary)
            _outputVariables = Value
            _textControlAllgemeineRoutinenObj.OutputVariables = Value
        End Set
    End Property

    Public ReadOnly Property TextControlObj() As TXTextControl.TextControl
        Get
            Return _textControl
        End Get
    End Property

    Public ReadOnly Property XmlDoc() As XmlDocument
        Get
            Return _xmlDoc
        End Get
    End Property

    Public ReadOnly Property TextControlAllgemeineRoutinenObj() As TextControlAllgemeineRoutinen
        Get
            Return _textControlAllgemeineRoutinenObj
        End Get
    End Property
  
    Private Property TabID() As Integer
        Get
            Return _tabID
        End Get
        Set(ByVal Value As Integer)
            _tabID = Value
        End Set
    End Property

    ''' <summary>
    ''' Loads the XML from a file path. A missing file or malformed XML makes Load throw, so no
    ''' object is created.
    ''' </summary>
    Public Sub New(ByVal tc As TXTextControl.TextControl, ByVal path As String, ByVal dbCom As MyDBCom.DBCommands, ByVal sprache As MyDBCom.Spracheinstellungen)
        MyBase.New()
        _xmlDoc = New XmlDocument()
        ' With no resolver, external DTDs and entities referenced by the document are not fetched.
        _xmlDoc.XmlResolver = Nothing
        XmlDoc.Load(path)
        _textControl = tc
        _dbCom = dbCom
        _sprache = sprache
        ' The DBCom and Sprache fields are already set at this point, so the property getters used
        ' on the next lines return the constructor arguments.
        _textControlAllgemeineRoutinenObj = New TextControlAllgemeineRoutinen
        _textControlAllgemeineRoutinenObj.DBCom = DBCom
        _textControlAllgemeineRoutinenObj.Sprache = Sprache
    End Sub

    ''' <summary>
    ''' Parses XML given as a string. beliebig is not read; it only gives this overload a signature
    ''' different from the file-path constructor, since both start with a TextControl and a String.
    ''' </summary>
    Public Sub New(ByVal tc As TXTextControl.TextControl, ByVal text As String, ByVal beliebig As Integer, ByVal dbCom As MyDBCom.DBCommands, _
   ByVal sprache As MyDBCom.Spracheinstellungen)
        MyBase.New()
        _xmlDoc = New XmlDocument()
        _xmlDoc.XmlResolver = Nothing
        ' LoadXml throws XmlException on malformed text, so no instance is built from invalid
        ' markup.
        XmlDoc.LoadXml(text)
        _textControl = tc
        _dbCom = dbCom
        _sprache = sprache

        _dbCom = dbCom
        _sprache = sprache
        _textControlAllgemeineRoutinenObj = New TextControlAllgemeineRoutinen
        _textControlAllgemeineRoutinenObj.DBCom = DBCom
        _textControlAllgemeineRoutinenObj.Sprache = Sprache
    End Sub

    ''' <summary>
    ''' Public entry point. FirstChild is taken as the root element, so the markup has to start with
    ''' it directly. If an XML declaration or a leading comment comes first, FirstChild is that
    ''' node, the loop finds no children and nothing is rendered. Each DOC child is rendered in
    ''' document order; other children of the root are skipped.
    ''' </summary>
    Public Sub behandleRoot()
        Dim count, i As Integer
        ' The count is read once. The handlers write only to the text control and never change the
        ' XML tree, so the count stays valid for the whole loop.
        count = XmlDoc.FirstChild.ChildNodes.Count
        For i = 0 To count - 1
            If XmlDoc.FirstChild.ChildNodes.Item(i).Name.Equals("DOC") Then
                behandleDOC(XmlDoc.FirstChild.ChildNodes.Item(i))
            End If

        Next
    End Sub

    ''' <summary>
    ''' Sends every child of a DOC element through the top-level dispatcher, in order.
    ''' </summary>
    Private Sub behandleDOC(ByVal node As XmlNode)
        Dim count, i As Integer
        count = node.ChildNodes.Count
        For i = 0 To count - 1
            behandle(node.ChildNodes.Item(i))


        Next
    End Sub
    ''' <summary>
    ''' Top-level dispatcher used by DOC, THEN and ELSE. Names are compared case-sensitively.
    ''' Elements not listed here (PIC, KPOT, KLAMM, BRUCH, NENNER, FORM, text nodes) are skipped
    ''' silently at this level; PIC is handled only inside LINE.
    ''' </summary>
    Private Sub behandle(ByVal node As XmlNode)
        If node.Name.Equals("FONT") Then
            behandleFONT(node)
        ElseIf node.Name.Equals("MINLINE") Then
            behandleMINLINE(node)
        ElseIf node.Name.Equals("FIXLH") Then
            behandleFIXLH(node)
        ElseIf node.Name.Equals("NEWPAGE") Then
            behandleNEWPAGE(node)
        ElseIf node.Name.Equals("LINE") Then
            behandleLINE(node)
        ElseIf node.Name.Equals("TEXT") Then
            behandleTEXT(node)
        ElseIf node.Name.Equals("TXTID") Then
            behandleTXTID(node)
        ElseIf node.Name.Equals("VAR") Then
            behandleVAR(node)
        ElseIf node.Name.Equals("SYM") Then
            behandleSYM(node)
        ElseIf node.Name.Equals("TIEF") Then
            behandleTIEF(node)
        ElseIf node.Name.Equals("HOCH") Then
            behandleHOCH(node)
        ElseIf node.Name.Equals("IF") Then
            behandleIF(node)
        ElseIf node.Name.Equals("TAB") Then
            behandleTAB(node)

        End If

    End Sub
    ''' <summary>
    ''' Sets font name, size and bold state at the current cursor, so they apply to whatever is
    ''' inserted next. SIZE is parsed as Integer before the point-to-twip conversion, so a value
    ''' like 10.5 throws FormatException. BOLD goes through Boolean.Parse, which accepts True or
    ''' False in any letter case and throws on anything else, such as 1. A missing attribute gives a
    ''' NullReferenceException.
    ''' </summary>
    Private Sub behandleFONT(ByVal node As XmlNode)
        Dim groesse As Integer
        Dim name As String

        '(Groesse)
        groesse = AllgemeineRoutinen.AllgemeineRoutinenClass.PointToTwip(Integer.Parse(node.Attributes.GetNamedItem("SIZE").InnerText))

        'NAME
        name = node.Attributes.GetNamedItem("NAME").InnerText
        TextControlAllgemeineRoutinen.Schriftname(name, TextControlObj)

        TextControlAllgemeineRoutinen.Schriftgroesse(groesse, TextControlObj)
        TextControlAllgemeineRoutinen.TextFett(Boolean.Parse(node.Attributes.GetNamedItem("BOLD").InnerText), TextControlObj)


    End Sub

    ''' <summary>
    ''' Table variant: selects the whole table first, so the font applies to all its cells. TAB uses
    ''' it when its first child is FONT.
    ''' </summary>
    Private Sub behandleFONT(ByVal node As XmlNode, ByRef curTable As TXTextControl.Table)
        Dim groesse As Integer
        Dim name As String

        ' The selection must come first, because the three calls below act on whatever is
        ' selected.
        TextControlAllgemeineRoutinen.TabelleSelektieren(curTable)

        '(Groesse)
        groesse = AllgemeineRoutinen.AllgemeineRoutinenClass.PointToTwip(Integer.Parse(node.Attributes.GetNamedItem("SIZE").InnerText))

        'NAME
        name = node.Attributes.GetNamedItem("NAME").InnerText
        TextControlAllgemeineRoutinen.Schriftname(name, TextControlObj)

        TextControlAllgemeineRoutinen.Schriftgroesse(groesse, TextControlObj)
        TextControlAllgemeineRoutinen.TextFett(Boolean.Parse(node.Attributes.GetNamedItem("BOLD").InnerText), TextControlObj)


    End Sub

    ''' <summary>
    ''' Row variant: selects one 1-based row before applying the font. ROW uses it when its first
    ''' child is FONT.
    ''' </summary>
    Private Sub behandleFONT(ByVal node As XmlNode, ByRef curTable As TXTextControl.Table, ByVal row As Integer)
        Dim groesse As Integer
        Dim name As String

        TextControlAllgemeineRoutinen.TabellenZeileSelektieren(row, curTable)

        '(Groesse)
        groesse = AllgemeineRoutinen.AllgemeineRoutinenClass.PointToTwip(Integer.Parse(node.Attributes.GetNamedItem("SIZE").InnerText))

        'NAME
        name = node.Attributes.GetNamedItem("NAME").InnerText
        TextControlAllgemeineRoutinen.Schriftname(name, TextControlObj)

        TextControlAllgemeineRoutinen.Schriftgroesse(groesse, TextControlObj)
        TextControlAllgemeineRoutinen.TextFett(Boolean.Parse(node.Attributes.GetNamedItem("BOLD").InnerText), TextControlObj)


    End Sub
    ''' <summary>
    ''' Cell variant: selects the single cell at row and column. CELL uses it when its first child
    ''' is FONT, and the cell content inserted afterwards picks up this font.
    ''' </summary>
    Private Sub behandleFONT(ByVal node As XmlNode, ByRef curTable As TXTextControl.Table, ByVal row As Integer, ByVal col As Integer)
        Dim groesse As Integer
        Dim name As String

        TextControlAllgemeineRoutinen.TabellenZelleSelektieren(row, col, curTable)

        '(Groesse)
        groesse = AllgemeineRoutinen.AllgemeineRoutinenClass.PointToTwip(Integer.Parse(node.Attributes.GetNamedItem("SIZE").InnerText))

        'NAME
        name = node.Attributes.GetNamedItem("NAME").InnerText
        TextControlAllgemeineRoutinen.Schriftname(name, TextControlObj)

        TextControlAllgemeineRoutinen.Schriftgroesse(groesse, TextControlObj)
        TextControlAllgemeineRoutinen.TextFett(Boolean.Parse(node.Attributes.GetNamedItem("BOLD").InnerText), TextControlObj)


    End Sub
    ''' <summary>
    ''' Ignores the node's content and attributes; only the element name matters.
    ''' </summary>
    Private Sub behandleMINLINE(ByVal node As XmlNode)

        TextControlAllgemeineRoutinen.ZeilenumbruchMinimal(TextControlObj)

    End Sub
    ''' <summary>
    ''' Sets a fixed line spacing: the current selection's font size times 1.2 times the factor in
    ''' the element text. Example: font size 240 and text 1.5 give 240 * 1.2 * 1.5 = 432. CInt
    ''' rounds to the nearest integer, with halves going to the even number. An earlier FONT element
    ''' changes the base size.
    ''' </summary>
    Private Sub behandleFIXLH(ByVal node As XmlNode)
        Dim abstand, schrift As Integer
        schrift = TextControlObj.Selection.FontSize
        ' The factor text passes through PunktInKommaOrPunkt before Double.Parse, which uses the
        ' current culture's number format.
        abstand = CInt(schrift * 1.2 * Double.Parse(AllgemeineRoutinen.AllgemeineRoutinenClass.PunktInKommaOrPunkt(node.InnerText)))
        TextControlAllgemeineRoutinen.AbstandZwischenZeilen(abstand, TextControlObj)


    End Sub
    ''' <summary>
    ''' Like MINLINE, only the element name matters.
    ''' </summary>
    Private Sub behandleNEWPAGE(ByVal node As XmlNode)

        TextControlAllgemeineRoutinen.Seitenumbruch(TextControlObj)

    End Sub
    ''' <summary>
    ''' Starts a new line first and then renders the children in order, so the content of a LINE
    ''' always follows a line break. Children not listed below, such as a nested LINE, TAB, IF or a
    ''' plain text node, are skipped.
    ''' </summary>
    Private Sub behandleLINE(ByVal node As XmlNode)
        Dim anzahlKinder As Integer
        Dim i As Integer

        TextControlAllgemeineRoutinen.Zeilenumbruch(TextControlObj)

        If node.HasChildNodes Then
            'Kinder behandeln: 
            anzahlKinder = node.ChildNodes.Count
            For i = 0 To anzahlKinder - 1
                If node.ChildNodes.Item(i).Name.Equals("TXTID") Then
                    Me.behandleTXTID(node.ChildNodes.Item(i))
                ElseIf node.ChildNodes.Item(i).Name.Equals("VAR") Then
                    Me.behandleVAR(node.ChildNodes.Item(i))
                ElseIf node.ChildNodes.Item(i).Name.Equals("TEXT") Then
                    Me.behandleTEXT(node.ChildNodes.Item(i))
                ElseIf node.ChildNodes.Item(i).Name.Equals("PIC") Then
                    ' PIC is dispatched only from here; the top-level dispatcher and CELL skip it.
                    Me.behandlePIC(node.ChildNodes.Item(i))
                ElseIf node.ChildNodes.Item(i).Name.Equals("SYM") Then
                    Me.behandleSYM(node.ChildNodes.Item(i))
                ElseIf node.ChildNodes.Item(i).Name.Equals("TIEF") Then
                    Me.behandleTIEF(node.ChildNodes.Item(i))

                ElseIf node.ChildNodes.Item(i).Name.Equals("HOCH") Then
                    Me.behandleHOCH(node.ChildNodes.Item(i))

                ElseIf node.ChildNodes.Item(i).Name.Equals("FONT") Then
                    Me.behandleFONT(node.ChildNodes.Item(i))

                ElseIf node.ChildNodes.Item(i).Name.Equals("KPOT") Then
                    Me.behandleKPOT(node.ChildNodes.Item(i))
                ElseIf node.ChildNodes.Item(i).Name.Equals("KLAMM") Then
                    Me.behandleKLAMM(node.ChildNodes.Item(i))
                ElseIf node.ChildNodes.Item(i).Name.Equals("BRUCH") Then
                    Me.behandleBRUCH(node.ChildNodes.Item(i))
                ElseIf node.ChildNodes.Item(i).Name.Equals("NENNER") Then
                    Me.behandleNENNER(node.ChildNodes.Item(i))


                End If
            Next

        End If


    End Sub
    ''' <summary>
    ''' Inserts the value of the element's first attribute, whatever its name, so the text must be
    ''' the first attribute. If there are no attributes, Item(0) returns Nothing and reading
    ''' InnerText throws NullReferenceException.
    ''' </summary>
    Private Sub behandleTEXT(ByVal node As XmlNode)
        Dim text As String


        text = node.Attributes.Item(0).InnerText

        TextControlAllgemeineRoutinen.TextEinfuegen(text, TextControlObj)

    End Sub
    ''' <summary>
    ''' Cell variant: writes into the given 1-based cell, then moves the cursor to the cell's end. A
    ''' following plain insert therefore continues there, not where the cursor was before.
    ''' </summary>
    Private Sub behandleTEXT(ByVal node As XmlNode, ByVal curTable As TXTextControl.Table, ByVal row As Integer, ByVal col As Integer)
        Dim text As String

        Dim zelle As TXTextControl.TableCell
        text = node.Attributes.Item(0).InnerText

        TextControlAllgemeineRoutinen.TextInTabellenZelleEinfuegen(text, row, col, curTable, TextControlObj)
        zelle = curTable.Cells.GetItem(row, col)
        TextControlAllgemeineRoutinen.KursorAmEndeDerZelle(zelle, TextControlObj)


    End Sub
    ''' <summary>
    ''' The element text is handed unchanged to the helper instance, not to a shared routine.
    ''' Whatever the helper received in the constructor and the property setters is available to
    ''' that call.
    ''' </summary>
    Private Sub behandleTXTID(ByVal node As XmlNode)

        'In andere Klasse
        TextControlAllgemeineRoutinenObj.TextElementEinfuegen(node.InnerText, TextControlObj)


    End Sub
    
    ''' <summary>
    ''' Cell variant of TXTID, with the same cursor handling as the TEXT cell variant.
    ''' </summary>
    Private Sub behandleTXTID(ByVal node As XmlNode, ByVal curTable As TXTextControl.Table, ByVal row As Integer, ByVal col As Integer)
        Dim zelle As TXTextControl.TableCell
        'In andere Klasse
        TextControlAllgemeineRoutinenObj.TextElementInTabellenZelleEinfuegen(node.InnerText, row, col, curTable, TextControlObj)
        zelle = curTable.Cells.GetItem(row, col)
        TextControlAllgemeineRoutinen.KursorAmEndeDerZelle(zelle, TextControlObj)
    End Sub
    ''' <summary>
    ''' Passes the element text to the helper instance, which holds the OutputVariables dictionary
    ''' set through the property.
    ''' </summary>
    Private Sub behandleVAR(ByVal node As XmlNode)

        'In andere Klasse
        TextControlAllgemeineRoutinenObj.VariableEinfuegen(node.InnerText, TextControlObj)
    End Sub
    Private Sub behandleVAR(ByVal node As XmlNode, ByVal curTable As TXTextControl.Table, ByVal row As Integer, ByVal col As Integer)
        Dim zelle As TXTextControl.TableCell
        'In andere Klasse
        TextControlAllgemeineRoutinenObj.VariableInTabellenZelleEinfuegen(node.InnerText, row, col, curTable, TextControlObj)
        zelle = curTable.Cells.GetItem(row, col)
        TextControlAllgemeineRoutinen.KursorAmEndeDerZelle(zelle, TextControlObj)
    End Sub
    ''' <summary>
    ''' Shared routine; the element text is passed on unchanged.
    ''' </summary>
    Private Sub behandleSYM(ByVal node As XmlNode)

        'In andere Klasse
        TextControlAllgemeineRoutinen.SymbolEinfügen(node.InnerText, TextControlObj)
    End Sub
    ''' <summary>
    ''' Inserts into the cell, then fetches the cell to move the cursor to its end, as the other
    ''' cell variants do.
    ''' </summary>
    Private Sub behandleSYM(ByVal node As XmlNode, ByVal curTable As TXTextControl.Table, ByVal row As Integer, ByVal col As Integer)

        TextControlAllgemeineRoutinen.SymbolInTabellenZelleEinfuegen(node.InnerText, row, col, curTable)
        Dim zelle As TXTextControl.TableCell
        zelle = curTable.Cells.GetItem(row, col)
        TextControlAllgemeineRoutinen.KursorAmEndeDerZelle(zelle, TextControlObj)
    End Sub
    ''' <summary>
    ''' Reached only from CELL, where the element is named FORM; the DOC and LINE dispatchers do not
    ''' list it.
    ''' </summary>
    Private Sub behandleFORMEL(ByVal node As XmlNode)

        TextControlAllgemeineRoutinenObj.FormelEinfuegen(node.InnerText, TextControlObj)
    End Sub
    Private Sub behandleFORMEL(ByVal node As XmlNode, ByVal curTable As TXTextControl.Table, ByVal row As Integer, ByVal col As Integer)
        Dim zelle As TXTextControl.TableCell
        TextControlAllgemeineRoutinenObj.FormelInTabellenZelleEinfuegen(node.InnerText, row, col, curTable, TextControlObj)
        zelle = curTable.Cells.GetItem(row, col)
        TextControlAllgemeineRoutinen.KursorAmEndeDerZelle(zelle, TextControlObj)

    End Sub
    ''' <summary>
    ''' Switches to subscript, renders the children and switches back to normal, so the subscript
    ''' covers exactly this element. Any child not named TXTID, VAR, TEXT or SYM, including a plain
    ''' text node, is inserted as its InnerText. For example, &lt;TIEF&gt;2&lt;/TIEF&gt; inserts a
    ''' lowered 2.
    ''' </summary>
    Private Sub behandleTIEF(ByVal node As XmlNode)
        Dim anzKinder, i As Integer

        TextControlAllgemeineRoutinen.TextteilTiefgesetzt(TextControlObj)

        anzKinder = (node.ChildNodes.Count)
        For i = 0 To anzKinder - 1
            If node.ChildNodes.Item(i).Name.Equals("TXTID") Then
                Me.behandleTXTID(node.ChildNodes.Item(i))
            ElseIf node.ChildNodes.Item(i).Name.Equals("VAR") Then
                Me.behandleVAR(node.ChildNodes.Item(i))
            ElseIf node.ChildNodes.Item(i).Name.Equals("TEXT") Then
                Me.behandleTEXT(node.ChildNodes.Item(i))
            ElseIf node.ChildNodes.Item(i).Name.Equals("SYM") Then
                Me.behandleSYM(node.ChildNodes.Item(i))
            Else
                ' Fallback for text nodes and unknown elements: their InnerText is inserted as
                ' plain text while subscript is active.
                TextControlAllgemeineRoutinen.TextEinfuegen(node.ChildNodes.Item(i).InnerText, TextControlObj)
            End If


        Next
        ' The reset runs only after the loop completes. If a child throws, the control stays in
        ' subscript mode.
        TextControlAllgemeineRoutinen.TextteilNormalgesetzt(TextControlObj)

    End Sub
    ''' <summary>
    ''' Only the first child goes through a cell variant. That call places its content in the cell
    ''' and leaves the cursor at the cell's end, so later children use the plain variants and
    ''' continue from there. Unnamed children such as text nodes are always written into the cell
    ''' with TextInTabellenZelleEinfuegen.
    ''' </summary>
    Private Sub behandleTIEF(ByVal node As XmlNode, ByVal curTable As TXTextControl.Table, ByVal row As Integer, ByVal col As Integer)
        Dim anzKinder, i As Integer


        TextControlAllgemeineRoutinen.TextteilTiefgesetzt(TextControlObj)

        anzKinder = (node.ChildNodes.Count)
        For i = 0 To anzKinder - 1
            If node.ChildNodes.Item(i).Name.Equals("TXTID") Then
                ' XmlNode does not override Equals, so this is a reference check on whether the
                ' current child is the first one.
                If node.FirstChild.Equals(node.ChildNodes.Item(i)) Then

                    Me.behandleTXTID(node.ChildNodes.Item(i), curTable, row, col)
                Else
                    Me.behandleTXTID(node.ChildNodes.Item(i))
                End If

            ElseIf node.ChildNodes.Item(i).Name.Equals("VAR") Then
                If node.FirstChild.Equals(node.ChildNodes.Item(i)) Then

                    Me.behandleVAR(node.ChildNodes.Item(i), curTable, row, col)
                Else
                    Me.behandleVAR(node.ChildNodes.Item(i))
                End If
            ElseIf node.ChildNodes.Item(i).Name.Equals("TEXT") Then
                If node.FirstChild.Equals(node.ChildNodes.Item(i)) Then

                    Me.behandleTEXT(node.ChildNodes.Item(i), curTable, row, col)
                Else
                    Me.behandleTEXT(node.ChildNodes.Item(i))
                End If
            ElseIf node.ChildNodes.Item(i).Name.Equals("SYM") Then
                If node.FirstChild.Equals(node.ChildNodes.Item(i)) Then

                    Me.behandleSYM(node.ChildNodes.Item(i), curTable, row, col)
                Else
                    Me.behandleSYM(node.ChildNodes.Item(i))
                End If
            Else
                TextControlAllgemeineRoutinen.TextInTabellenZelleEinfuegen(node.ChildNodes.Item(i).InnerText, row, col, curTable, TextControlObj)

            End If


        Next
        TextControlAllgemeineRoutinen.TextteilNormalgesetzt(TextControlObj)
        Dim zelle As TXTextControl.TableCell
        zelle = curTable.Cells.GetItem(row, col)
        ' After switching back to normal, the cursor is put at the end of the cell, so the
        ' caller's next insert lands after the lowered text.
        TextControlAllgemeineRoutinen.KursorAmEndeDerZelle(zelle, TextControlObj)
    End Sub

    ''' <summary>
    ''' Same flow as TIEF but with superscript: &lt;HOCH&gt;2&lt;/HOCH&gt; inserts a raised 2, and
    ''' formatting then returns to normal.
    ''' </summary>
    Private Sub behandleHOCH(ByVal node As XmlNode)
        Dim anzKinder, i As Integer


        TextControlAllgemeineRoutinen.TextteilHochgesetzt(TextControlObj)

        anzKinder = (node.ChildNodes.Count)
        For i = 0 To anzKinder - 1
            If node.ChildNodes.Item(i).Name.Equals("TXTID") Then
                Me.behandleTXTID(node.ChildNodes.Item(i))
            ElseIf node.ChildNodes.Item(i).Name.Equals("VAR") Then
                Me.behandleVAR(node.ChildNodes.Item(i))
            ElseIf node.ChildNodes.Item(i).Name.Equals("TEXT") Then
                Me.behandleTEXT(node.ChildNodes.Item(i))
            ElseIf node.ChildNodes.Item(i).Name.Equals("SYM") Then
                Me.behandleSYM(node.ChildNodes.Item(i))
            Else
                TextControlAllgemeineRoutinen.TextEinfuegen(node.ChildNodes.Item(i).InnerText, TextControlObj)
            End If


        Next
        TextControlAllgemeineRoutinen.TextteilNormalgesetzt(TextControlObj)
    End Sub

    ''' <summary>
    ''' Cell variant that follows the same first-child rule as the TIEF cell variant.
    ''' </summary>
    Private Sub behandleHOCH(ByVal node As XmlNode, ByVal curTable As TXTextControl.Table, ByVal row As Integer, ByVal col As Integer)
        Dim anzKinder, i As Integer

        TextControlAllgemeineRoutinen.TextteilHochgesetzt(TextControlObj)

        anzKinder = (node.ChildNodes.Count)

        For i = 0 To anzKinder - 1
            If node.ChildNodes.Item(i).Name.Equals("TXTID") Then

                If node.FirstChild.Equals(node.ChildNodes.Item(i)) Then
                    Me.behandleTXTID(node.ChildNodes.Item(i), curTable, row, col)
                Else
                    Me.behandleTXTID(node.ChildNodes.Item(i))

                End If

            ElseIf node.ChildNodes.Item(i).Name.Equals("VAR") Then

                If node.FirstChild.Equals(node.ChildNodes.Item(i)) Then
                    Me.behandleVAR(node.ChildNodes.Item(i), curTable, row, col)
                Else
                    Me.behandleVAR(node.ChildNodes.Item(i))

                End If
            ElseIf node.ChildNodes.Item(i).Name.Equals("TEXT") Then

                If node.FirstChild.Equals(node.ChildNodes.Item(i)) Then
                    Me.behandleTEXT(node.ChildNodes.Item(i), curTable, row, col)
                Else
                    Me.behandleTEXT(node.ChildNodes.Item(i))

                End If
            ElseIf node.ChildNodes.Item(i).Name.Equals("SYM") Then
                If node.FirstChild.Equals(node.ChildNodes.Item(i)) Then

                    Me.behandleSYM(node.ChildNodes.Item(i), curTable, row, col)
                Else
                    Me.behandleSYM(node.ChildNodes.Item(i))
                End If
            Else
                TextControlAllgemeineRoutinen.TextInTabellenZelleEinfuegen(node.ChildNodes.Item(i).InnerText, row, col, curTable, TextControlObj)

            End If


        Next
        TextControlAllgemeineRoutinen.TextteilNormalgesetzt(TextControlObj)
        Dim zelle As TXTextControl.TableCell
        zelle = curTable.Cells.GetItem(row, col)
        TextControlAllgemeineRoutinen.KursorAmEndeDerZelle(zelle, TextControlObj)
    End Sub
   
    ''' <summary>
    ''' Child 0 is a condition whose first child holds a variable name and whose second child holds
    ''' the comparison value. Child 1 is the THEN branch, and the optional child 2 is the ELSE
    ''' branch. Element names of the condition and branches are not checked, only their positions.
    ''' The lookup runs before the child count is checked, so it happens even when no branch is
    ''' chosen.
    ''' </summary>
    Private Sub behandleIF(ByVal node As XmlNode)

        Dim variable, vergleichswert As String
        ' Hands over the current dictionary again, so VariableValueForOutput works with the one
        ' held by this object.
        Me.TextControlAllgemeineRoutinenObj.OutputVariables = OutputVariables
        ' The comparison below is String.Equals: ordinal and case-sensitive. If the returned value
        ' is ja and the comparison text is ja, THEN runs; a returned Ja would select ELSE or
        ' nothing.
        variable = TextControlAllgemeineRoutinenObj.VariableValueForOutput(node.ChildNodes.Item(0).ChildNodes.Item(0).InnerText)
        vergleichswert = node.ChildNodes.Item(0).ChildNodes.Item(1).InnerText
        ' Branch selection by child count: 2 means IF with THEN only, 3 adds ELSE. Any other count
        ' outputs nothing.
        If node.ChildNodes.Count = 2 Then
            If variable.Equals(vergleichswert) Then
                behandleTHEN(node.ChildNodes.Item(1))

            End If
        ElseIf node.ChildNodes.Count = 3 Then
            If variable.Equals(vergleichswert) Then
                behandleTHEN(node.ChildNodes.Item(1))
            Else
                behandleELSE(node.ChildNodes.Item(2))

            End If
        End If


    End Sub

    ''' <summary>
    ''' Branch children go through the top-level dispatcher. A branch can therefore hold LINE, TAB
    ''' or a nested IF, but a bare PIC is skipped.
    ''' </summary>
    Private Sub behandleTHEN(ByVal node As XmlNode)
        Dim anzKind, i As Integer

        anzKind = node.ChildNodes.Count
        For i = 0 To anzKind - 1
            behandle(node.ChildNodes.Item(i))
        Next
    End Sub

    ''' <summary>
    ''' Rendered only when the IF has three children and the values differ.
    ''' </summary>
    Private Sub behandleELSE(ByVal node As XmlNode)
        Dim anzKind, i As Integer
        anzKind = node.ChildNodes.Count
        For i = 0 To anzKind - 1
            behandle(node.ChildNodes.Item(i))
        Next


    End Sub

    ''' <summary>
    ''' Builds a table from the ROWS and COLS attributes, then reads children strictly by position:
    ''' an optional FONT, then exactly COLS COL elements, then ROWS ROW elements. Example: COLS=2
    ''' and ROWS=3 with a FONT put FONT at 0, COL at 1 and 2, and ROW at 3 to 5. Extra children
    ''' after these are ignored. If there are fewer, Item returns Nothing and the handlers throw.
    ''' </summary>
    Private Sub behandleTAB(ByVal node As XmlNode)
        'Anzahl Spalten und Zeilen für Tabelle
        Dim rows, cols, j As Integer
        rows = Integer.Parse(node.Attributes.GetNamedItem("ROWS").Value)
        cols = Integer.Parse(node.Attributes.GetNamedItem("COLS").Value)

        ' The array has cols+1 slots (0..cols) because VB array bounds give the upper index.
        ' Columns are 1-based, so slot 0 stays unused. COL fills a slot and CELL reads it, which
        ' is why every COL must come before the ROWs.
        Dim alignments(cols) As String
        Dim top, bottom, left, right As Integer
        Dim va As String = ""

        ' The table is created before any other attribute is read, so the border and alignment
        ' calls below all act on this table object.
        Dim curTable As TXTextControl.Table = TextControlAllgemeineRoutinen.TabelleEinfuegen(rows, cols, TabID, TextControlObj)

        ' The attribute count selects the border mode. 3 means ROWS and COLS plus BORDERS: NONE
        ' gives 0 on every side and ALL gives 2. Any other BORDERS value leaves the control's
        ' defaults.
        If node.Attributes.Count = 3 Then

            va = node.Attributes.GetNamedItem("BORDERS").InnerText

            If node.Attributes.GetNamedItem("BORDERS").InnerText.Equals("NONE") Then
                TextControlAllgemeineRoutinen.TabellenRaender(0, 0, 0, 0, curTable)
            ElseIf node.Attributes.GetNamedItem("BORDERS").InnerText.Equals("ALL") Then
                TextControlAllgemeineRoutinen.TabellenRaender(2, 2, 2, 2, curTable)

            End If

        End If
        ' 6 means ROWS and COLS plus TOP, BOTTOM, LEFT and RIGHT. CInt throws InvalidCastException
        ' on non-numeric text. Any other attribute count sets no borders.
        If node.Attributes.Count = 6 Then
            top = CInt(node.Attributes.GetNamedItem("TOP").Value)
            bottom = CInt(node.Attributes.GetNamedItem("BOTTOM").Value)
            left = CInt(node.Attributes.GetNamedItem("LEFT").Value)
            right = CInt(node.Attributes.GetNamedItem("RIGHT").Value)

            TextControlAllgemeineRoutinen.TabellenRaender(top, bottom, left, right, curTable)


        End If
        Dim zelle As TXTextControl.TableCell
        ' Every cell starts vertically centred; a VA attribute on a CELL can override this for
        ' that cell later.
        For Each zelle In curTable.Cells
            TextControlAllgemeineRoutinen.VerticalAlignment(TXTextControl.VerticalAlignment.Center, zelle)
        Next


        ' FONT must be the very first child to be recognised. Whitespace-only text between
        ' elements is dropped under XmlDocument's default whitespace handling, but a comment node
        ' takes a position and shifts every COL and ROW index.
        If node.ChildNodes.Item(0).Name.Equals("FONT") Then

            Me.behandleFONT(node.ChildNodes.Item(0), curTable)
            For j = 0 To cols - 1
                behandleCOL(node.ChildNodes.Item(j + 1), curTable, j + 1, alignments)
            Next
            For j = 0 To rows - 1
                behandleROW(node.ChildNodes.Item(cols + j + 1), curTable, j + 1, alignments)
            Next
        Else
            For j = 0 To cols - 1
                behandleCOL(node.ChildNodes.Item(j), curTable, j + 1, alignments)
            Next
            For j = 0 To rows - 1
                behandleROW(node.ChildNodes.Item(cols + j), curTable, j + 1, alignments)
            Next
        End If
        ' Ends the table with the same minimal break that a MINLINE element inserts.
        TextControlAllgemeineRoutinen.ZeilenumbruchMinimal(TextControlObj)

    End Sub
    ''' <summary>
    ''' WIDTH is passed on unchanged when EINHEIT is MM or missing. EINHEIT SB reads it as a
    ''' percentage of SeitenBreite. Any other EINHEIT value sets no width. ALIGNMENT is required in
    ''' every case, and its value is stored for the column's cells.
    ''' </summary>
    Private Sub behandleCOL(ByVal node As XmlNode, ByRef curTable As TXTextControl.Table, ByVal col As Integer, ByRef alignments() As String)
        Dim right, left, top, bottom As Integer
        Dim width As Single
        Dim einheit As String = "MM"

        width = Single.Parse(AllgemeineRoutinen.AllgemeineRoutinenClass.PunktInKommaOrPunkt(node.Attributes.GetNamedItem("WIDTH").Value))
        If node.Attributes.GetNamedItem("EINHEIT") IsNot Nothing Then
            einheit = node.Attributes.GetNamedItem("EINHEIT").Value
            If einheit.Equals("SB") Then
                ' Example: WIDTH 25 with SeitenBreite 160 gives 25 * 160 / 100 = 40.
                TextControlAllgemeineRoutinen.SpaltenbreiteSetzen(width * SeitenBreite / 100, col, curTable)
            ElseIf einheit.Equals("MM") Then
                TextControlAllgemeineRoutinen.SpaltenbreiteSetzen(width, col, curTable)
            End If
        Else
            TextControlAllgemeineRoutinen.SpaltenbreiteSetzen(width, col, curTable)

        End If
        ' More than three attributes are taken to include TOP, BOTTOM, LEFT and RIGHT, and all
        ' four must then be present. WIDTH, EINHEIT and ALIGNMENT alone make three and set no
        ' borders.
        If node.Attributes.Count > 3 Then
            top = CInt(node.Attributes.GetNamedItem("TOP").Value)
            bottom = CInt(node.Attributes.GetNamedItem("BOTTOM").Value)
            left = CInt(node.Attributes.GetNamedItem("LEFT").Value)
            right = CInt(node.Attributes.GetNamedItem("RIGHT").Value)

            TextControlAllgemeineRoutinen.SpaltenRaender(top, bottom, left, right, col, curTable)
        End If


        ' Stored by 1-based column for behandleCELL. The alignments array is shared with TAB, so
        ' this write is visible there. A missing ALIGNMENT throws NullReferenceException.
        alignments(col) = node.Attributes.GetNamedItem("ALIGNMENT").InnerText


    End Sub
    ''' <summary>
    ''' The attribute count picks the settings: 1 is MINHEIGHT only, 4 is TOP, BOTTOM, LEFT and
    ''' RIGHT, and 5 is both. Any other count leaves the row as created. After that, one CELL child
    ''' is read per table column, following an optional leading FONT that formats the whole row.
    ''' </summary>
    Private Sub behandleROW(ByVal node As XmlNode, ByRef curTable As TXTextControl.Table, ByVal row As Integer, ByVal alignments() As String)
        Dim right, left, top, bottom, cols, i As Integer
        Dim zelle As TXTextControl.TableCell
        Dim minheight As Single
        If node.Attributes.Count = 1 Then

            ' MINHEIGHT goes through PunktInKommaOrPunkt and Single.Parse in the same way as WIDTH
            ' in COL.
            minheight = Single.Parse(AllgemeineRoutinen.AllgemeineRoutinenClass.PunktInKommaOrPunkt(node.Attributes.GetNamedItem("MINHEIGHT").Value))
            TextControlAllgemeineRoutinen.TabellenZeilenMinimaleHoehe(minheight, row, curTable)
        End If
        If node.Attributes.Count = 4 Then
            top = CInt(node.Attributes.GetNamedItem("TOP").Value)
            bottom = CInt(node.Attributes.GetNamedItem("BOTTOM").Value)
            left = CInt(node.Attributes.GetNamedItem("LEFT").Value)
            right = CInt(node.Attributes.GetNamedItem("RIGHT").Value)

            TextControlAllgemeineRoutinen.ZeilenRaender(top, bottom, left, right, row, curTable)
        End If
        If node.Attributes.Count = 5 Then
            minheight = Single.Parse(AllgemeineRoutinen.AllgemeineRoutinenClass.PunktInKommaOrPunkt(node.Attributes.GetNamedItem("MINHEIGHT").Value))
            TextControlAllgemeineRoutinen.TabellenZeilenMinimaleHoehe(minheight, row, curTable)
            top = CInt(node.Attributes.GetNamedItem("TOP").Value)
            bottom = CInt(node.Attributes.GetNamedItem("BOTTOM").Value)
            left = CInt(node.Attributes.GetNamedItem("LEFT").Value)
            right = CInt(node.Attributes.GetNamedItem("RIGHT").Value)

            TextControlAllgemeineRoutinen.ZeilenRaender(top, bottom, left, right, row, curTable)

        End If

        ' The column count comes from the created table, not from the XML. A ROW therefore needs
        ' at least that many CELL children after the optional FONT.
        cols = curTable.Columns.Count


        If node.ChildNodes.Item(0).Name.Equals("FONT") Then
            Me.behandleFONT(node.ChildNodes.Item(0), curTable, row)
            For i = 0 To cols - 1
                zelle = curTable.Cells.GetItem(row, i + 1)
                ' Cells are fetched by 1-based row and column, matching the row number TAB passes
                ' as j + 1.
                behandleCELL(node.ChildNodes.Item(i + 1), curTable, zelle, alignments)
            Next
        Else
            For i = 0 To cols - 1
                zelle = curTable.Cells.GetItem(row, i + 1)
                behandleCELL(node.ChildNodes.Item(i), curTable, zelle, alignments)
            Next
        End If

    End Sub
    ''' <summary>
    ''' Renders the cell content, then applies alignment. The first content child (index 0, or 1
    ''' after a leading FONT) uses the overload that writes into this cell. Each later child uses
    ''' the plain overload at the cursor and is followed by a move to the cell's end, so content
    ''' builds up in order inside the cell. Child names not listed, including text nodes and PIC,
    ''' are skipped.
    ''' </summary>
    Private Sub behandleCELL(ByVal node As XmlNode, ByRef curTable As TXTextControl.Table, ByRef curCell As TXTextControl.TableCell, ByVal alignments() As String)
        Dim i As Integer
        Dim right, left, top, bottom As Integer
        Dim va, align As String

        If node.ChildNodes.Count > 0 Then
            If node.ChildNodes.Item(0).Name.Equals("FONT") Then
                ' i is still 0 here, so this reads the leading FONT; the loop below then starts at
                ' 1.
                Me.behandleFONT(node.ChildNodes.Item(i), curTable, curCell.Row, curCell.Column)
                For i = 1 To node.ChildNodes.Count - 1
                    If node.ChildNodes.Item(i).Name.Equals("TXTID") Then
                        If i = 1 Then
                            Me.behandleTXTID(node.ChildNodes.Item(i), curTable, curCell.Row, curCell.Column)
                        Else
                            Me.behandleTXTID(node.ChildNodes.Item(i))
                            ' After a plain insert the cursor is moved back to the end of this
                            ' cell, so the next sibling continues inside it.
                            TextControlAllgemeineRoutinen.KursorAmEndeDerZelle(curCell, TextControlObj)
                        End If
                    ElseIf node.ChildNodes.Item(i).Name.Equals("VAR") Then
                        If i = 1 Then
                            Me.behandleVAR(node.ChildNodes.Item(i), curTable, curCell.Row, curCell.Column)
                        Else
                            Me.behandleVAR(node.ChildNodes.Item(i))
                            TextControlAllgemeineRoutinen.KursorAmEndeDerZelle(curCell, TextControlObj)

                        End If
                    ElseIf node.ChildNodes.Item(i).Name.Equals("TEXT") Then
                        If i = 1 Then
                            Me.behandleTEXT(node.ChildNodes.Item(i), curTable, curCell.Row, curCell.Column)
                        Else
                            Me.behandleTEXT(node.ChildNodes.Item(i))
                            TextControlAllgemeineRoutinen.KursorAmEndeDerZelle(curCell, TextControlObj)

                        End If
                    ElseIf node.ChildNodes.Item(i).Name.Equals("TIEF") Then
                        If i = 1 Then
                            Me.behandleTIEF(node.ChildNodes.Item(i), curTable, curCell.Row, curCell.Column)

                        Else
                            Me.behandleTIEF(node.ChildNodes.Item(i))
                            TextControlAllgemeineRoutinen.KursorAmEndeDerZelle(curCell, TextControlObj)

                        End If
                    ElseIf node.ChildNodes.Item(i).Name.Equals("HOCH") Then
                        If i = 1 Then
                            Me.behandleHOCH(node.ChildNodes.Item(i), curTable, curCell.Row, curCell.Column)

                        Else
                            Me.behandleHOCH(node.ChildNodes.Item(i))
                            TextControlAllgemeineRoutinen.KursorAmEndeDerZelle(curCell, TextControlObj)

                        End If
                    ElseIf node.ChildNodes.Item(i).Name.Equals("SYM") Then
                        If i = 1 Then
                            Me.behandleSYM(node.ChildNodes.Item(i), curTable, curCell.Row, curCell.Column)

                        Else
                            Me.behandleSYM(node.ChildNodes.Item(i))
                            TextControlAllgemeineRoutinen.KursorAmEndeDerZelle(curCell, TextControlObj)

                        End If
                    ElseIf node.ChildNodes.Item(i).Name.Equals("FORM") Then
                        If i = 1 Then
                            Me.behandleFORMEL(node.ChildNodes.Item(i), curTable, curCell.Row, curCell.Column)

                        Else
                            Me.behandleFORMEL(node.ChildNodes.Item(i))
                            TextControlAllgemeineRoutinen.KursorAmEndeDerZelle(curCell, TextControlObj)

                        End If
                    ElseIf node.ChildNodes.Item(i).Name.Equals("KPOT") Then
                        If i = 1 Then
                            Me.behandleKPOT(node.ChildNodes.Item(i), curTable, curCell.Row, curCell.Column)

                        Else
                            Me.behandleKPOT(node.ChildNodes.Item(i))
                            TextControlAllgemeineRoutinen.KursorAmEndeDerZelle(curCell, TextControlObj)

                        End If
                    ElseIf node.ChildNodes.Item(i).Name.Equals("KLAMM") Then
                        If i = 1 Then
                            Me.behandleKLAMM(node.ChildNodes.Item(i), curTable, curCell.Row, curCell.Column)

                        Else
                            Me.behandleKLAMM(node.ChildNodes.Item(i))
                            TextControlAllgemeineRoutinen.KursorAmEndeDerZelle(curCell, TextControlObj)

                        End If
                    ElseIf node.ChildNodes.Item(i).Name.Equals("BRUCH") Then
                        If i = 1 Then
                            Me.behandleBRUCH(node.ChildNodes.Item(i), curTable, curCell.Row, curCell.Column)

                        Else
                            Me.behandleBRUCH(node.ChildNodes.Item(i))
                            TextControlAllgemeineRoutinen.KursorAmEndeDerZelle(curCell, TextControlObj)

                        End If
                    ElseIf node.ChildNodes.Item(i).Name.Equals("NENNER") Then
                        If i = 1 Then
                            Me.behandleNENNER(node.ChildNodes.Item(i), curTable, curCell.Row, curCell.Column)

                        Else
                            Me.behandleNENNER(node.ChildNodes.Item(i))
                            TextControlAllgemeineRoutinen.KursorAmEndeDerZelle(curCell, TextControlObj)

                        End If


                    End If
                Next
            Else
                ' Without a leading FONT the first content child is at index 0, so i = 0 selects
                ' the cell overload.
                For i = 0 To node.ChildNodes.Count - 1
                    If node.ChildNodes.Item(i).Name.Equals("TXTID") Then

                        If i = 0 Then
                            Me.behandleTXTID(node.ChildNodes.Item(i), curTable, curCell.Row, curCell.Column)
                        Else
                            Me.behandleTXTID(node.ChildNodes.Item(i))
                            TextControlAllgemeineRoutinen.KursorAmEndeDerZelle(curCell, TextControlObj)

                        End If
                    ElseIf node.ChildNodes.Item(i).Name.Equals("VAR") Then

                        If i = 0 Then
                            Me.behandleVAR(node.ChildNodes.Item(i), curTable, curCell.Row, curCell.Column)
                        Else
                            Me.behandleVAR(node.ChildNodes.Item(i))
                            TextControlAllgemeineRoutinen.KursorAmEndeDerZelle(curCell, TextControlObj)

                        End If
                    ElseIf node.ChildNodes.Item(i).Name.Equals("TEXT") Then

                        If i = 0 Then
                            Me.behandleTEXT(node.ChildNodes.Item(i), curTable, curCell.Row, curCell.Column)
                        Else
                            Me.behandleTEXT(node.ChildNodes.Item(i))
                            TextControlAllgemeineRoutinen.KursorAmEndeDerZelle(curCell, TextControlObj)

                        End If
                    ElseIf node.ChildNodes.Item(i).Name.Equals("TIEF") Then

                        If i = 0 Then
                            Me.behandleTIEF(node.ChildNodes.Item(i), curTable, curCell.Row, curCell.Column)
                        Else
                            Me.behandleTIEF(node.ChildNodes.Item(i))
                            TextControlAllgemeineRoutinen.KursorAmEndeDerZelle(curCell, TextControlObj)

                        End If
                    ElseIf node.ChildNodes.Item(i).Name.Equals("HOCH") Then

                        If i = 0 Then
                            Me.behandleHOCH(node.ChildNodes.Item(i), curTable, curCell.Row, curCell.Column)
                        Else
                            Me.behandleHOCH(node.ChildNodes.Item(i))
                            TextControlAllgemeineRoutinen.KursorAmEndeDerZelle(curCell, TextControlObj)

                        End If
                    ElseIf node.ChildNodes.Item(i).Name.Equals("SYM") Then

                        If i = 0 Then
                            Me.behandleSYM(node.ChildNodes.Item(i), curTable, curCell.Row, curCell.Column)
                        Else
                            Me.behandleSYM(node.ChildNodes.Item(i))
                            TextControlAllgemeineRoutinen.KursorAmEndeDerZelle(curCell, TextControlObj)

                        End If
                    ElseIf node.ChildNodes.Item(i).Name.Equals("FORM") Then

                        If i = 0 Then
                            Me.behandleFORMEL(node.ChildNodes.Item(i), curTable, curCell.Row, curCell.Column)
                        Else
                            Me.behandleFORMEL(node.ChildNodes.Item(i))
                            TextControlAllgemeineRoutinen.KursorAmEndeDerZelle(curCell, TextControlObj)

                        End If
                    ElseIf node.ChildNodes.Item(i).Name.Equals("KPOT") Then

                        If i = 0 Then
                            Me.behandleKPOT(node.ChildNodes.Item(i), curTable, curCell.Row, curCell.Column)

                        Else
                            Me.behandleKPOT(node.ChildNodes.Item(i))
                            TextControlAllgemeineRoutinen.KursorAmEndeDerZelle(curCell, TextControlObj)

                        End If

                    ElseIf node.ChildNodes.Item(i).Name.Equals("KLAMM") Then

                        If i = 0 Then
                            Me.behandleKLAMM(node.ChildNodes.Item(i), curTable, curCell.Row, curCell.Column)

                        Else
                            Me.behandleKLAMM(node.ChildNodes.Item(i))
                            TextControlAllgemeineRoutinen.KursorAmEndeDerZelle(curCell, TextControlObj)

                        End If


                    ElseIf node.ChildNodes.Item(i).Name.Equals("BRUCH") Then

                        If i = 0 Then
                            Me.behandleBRUCH(node.ChildNodes.Item(i), curTable, curCell.Row, curCell.Column)

                        Else
                            Me.behandleBRUCH(node.ChildNodes.Item(i))
                            TextControlAllgemeineRoutinen.KursorAmEndeDerZelle(curCell, TextControlObj)

                        End If
                    ElseIf node.ChildNodes.Item(i).Name.Equals("NENNER") Then

                        If i = 0 Then
                            Me.behandleNENNER(node.ChildNodes.Item(i), curTable, curCell.Row, curCell.Column)

                        Else
                            Me.behandleNENNER(node.ChildNodes.Item(i))
                            TextControlAllgemeineRoutinen.KursorAmEndeDerZelle(curCell, TextControlObj)

                        End If

                    End If
                Next

            End If
        End If


        ' The column alignment from COL is applied first. Letters other than L, C, R and J leave
        ' the cell's horizontal alignment unchanged.
        If alignments(curCell.Column).Equals("L") Then
            TextControlAllgemeineRoutinen.TabellenzelleEinrichten(TXTextControl.HorizontalAlignment.Left, curCell, TextControlObj)
        ElseIf alignments(curCell.Column).Equals("C") Then
            TextControlAllgemeineRoutinen.TabellenzelleEinrichten(TXTextControl.HorizontalAlignment.Center, curCell, TextControlObj)
        ElseIf alignments(curCell.Column).Equals("R") Then
            TextControlAllgemeineRoutinen.TabellenzelleEinrichten(TXTextControl.HorizontalAlignment.Right, curCell, TextControlObj)
        ElseIf alignments(curCell.Column).Equals("J") Then
            TextControlAllgemeineRoutinen.TabellenzelleEinrichten(TXTextControl.HorizontalAlignment.Justify, curCell, TextControlObj)

        End If
        ' Cell attributes are selected by count. With 1 or 2 attributes VA wins, taking B, C or T.
        ' ALIGNMENT is read only when VA is absent, so a cell with both gets its vertical
        ' alignment set and keeps the column's horizontal one.
        If node.Attributes.Count = 1 Then

            If node.Attributes.GetNamedItem("VA") IsNot Nothing Then
                va = node.Attributes.GetNamedItem("VA").InnerText
                If va.Equals("B") Then
                    TextControlAllgemeineRoutinen.VerticalAlignment(TXTextControl.VerticalAlignment.Bottom, curCell)
                ElseIf va.Equals("C") Then
                    TextControlAllgemeineRoutinen.VerticalAlignment(TXTextControl.VerticalAlignment.Center, curCell)
                ElseIf va.Equals("T") Then
                    TextControlAllgemeineRoutinen.VerticalAlignment(TXTextControl.VerticalAlignment.Top, curCell)

                End If
            ElseIf node.Attributes.GetNamedItem("ALIGNMENT") IsNot Nothing Then

                align = node.Attributes.GetNamedItem("ALIGNMENT").InnerText
                If align.Equals("L") Then
                    TextControlAllgemeineRoutinen.TabellenzelleEinrichten(TXTextControl.HorizontalAlignment.Left, curCell, TextControlObj)
                ElseIf align.Equals("C") Then
                    TextControlAllgemeineRoutinen.TabellenzelleEinrichten(TXTextControl.HorizontalAlignment.Center, curCell, TextControlObj)
                ElseIf align.Equals("R") Then
                    TextControlAllgemeineRoutinen.TabellenzelleEinrichten(TXTextControl.HorizontalAlignment.Right, curCell, TextControlObj)
                ElseIf align.Equals("J") Then
                    TextControlAllgemeineRoutinen.TabellenzelleEinrichten(TXTextControl.HorizontalAlignment.Justify, curCell, TextControlObj)

                End If

            End If
        End If
        If node.Attributes.Count = 2 Then

            If node.Attributes.GetNamedItem("VA") IsNot Nothing Then
                va = node.Attributes.GetNamedItem("VA").InnerText
                If va.Equals("B") Then
                    TextControlAllgemeineRoutinen.VerticalAlignment(TXTextControl.VerticalAlignment.Bottom, curCell)
                ElseIf va.Equals("C") Then
                    TextControlAllgemeineRoutinen.VerticalAlignment(TXTextControl.VerticalAlignment.Center, curCell)
                ElseIf va.Equals("T") Then
                    TextControlAllgemeineRoutinen.VerticalAlignment(TXTextControl.VerticalAlignment.Top, curCell)

                End If
            ElseIf node.Attributes.GetNamedItem("ALIGNMENT") IsNot Nothing Then

                align = node.Attributes.GetNamedItem("ALIGNMENT").InnerText
                If align.Equals("L") Then
                    TextControlAllgemeineRoutinen.TabellenzelleEinrichten(TXTextControl.HorizontalAlignment.Left, curCell, TextControlObj)
                ElseIf align.Equals("C") Then
                    TextControlAllgemeineRoutinen.TabellenzelleEinrichten(TXTextControl.HorizontalAlignment.Center, curCell, TextControlObj)
                ElseIf align.Equals("R") Then
                    TextControlAllgemeineRoutinen.TabellenzelleEinrichten(TXTextControl.HorizontalAlignment.Right, curCell, TextControlObj)
                ElseIf align.Equals("J") Then
                    TextControlAllgemeineRoutinen.TabellenzelleEinrichten(TXTextControl.HorizontalAlignment.Justify, curCell, TextControlObj)

                End If

            End If
        End If
        ' 4 attributes are read as TOP, BOTTOM, LEFT and RIGHT. Integer.Parse throws on missing or
        ' non-numeric values.
        If node.Attributes.Count = 4 Then
            top = Integer.Parse(node.Attributes.GetNamedItem("TOP").InnerText)
            bottom = Integer.Parse(node.Attributes.GetNamedItem("BOTTOM").InnerText)
            left = Integer.Parse(node.Attributes.GetNamedItem("LEFT").InnerText)
            right = Integer.Parse(node.Attributes.GetNamedItem("RIGHT").InnerText)

            TextControlAllgemeineRoutinen.ZellenRaender(top, bottom, left, right, curCell)

        End If

        ' 5 attributes are the four borders plus VA or ALIGNMENT. The values reach ZellenRaender
        ' in TOP, BOTTOM, LEFT, RIGHT order, whatever the local variable names suggest.
        If node.Attributes.Count = 5 Then
            Dim [to], ri, bo, he As Integer
            bo = Integer.Parse(node.Attributes.GetNamedItem("TOP").InnerText)
            he = Integer.Parse(node.Attributes.GetNamedItem("BOTTOM").InnerText)
            [to] = Integer.Parse(node.Attributes.GetNamedItem("LEFT").InnerText)
            ri = Integer.Parse(node.Attributes.GetNamedItem("RIGHT").InnerText)
            TextControlAllgemeineRoutinen.ZellenRaender(bo, he, [to], ri, curCell)

            If node.Attributes.GetNamedItem("VA") IsNot Nothing Then
                va = node.Attributes.GetNamedItem("VA").InnerText
                If va.Equals("B") Then
                    TextControlAllgemeineRoutinen.VerticalAlignment(TXTextControl.VerticalAlignment.Bottom, curCell)
                ElseIf va.Equals("C") Then
                    TextControlAllgemeineRoutinen.VerticalAlignment(TXTextControl.VerticalAlignment.Center, curCell)
                ElseIf va.Equals("T") Then
                    TextControlAllgemeineRoutinen.VerticalAlignment(TXTextControl.VerticalAlignment.Top, curCell)

                End If
            ElseIf node.Attributes.GetNamedItem("ALIGNMENT") IsNot Nothing Then
                align = node.Attributes.GetNamedItem("ALIGNMENT").InnerText
                If align.Equals("L") Then
                    TextControlAllgemeineRoutinen.TabellenzelleEinrichten(TXTextControl.HorizontalAlignment.Left, curCell, TextControlObj)
                ElseIf align.Equals("C") Then
                    TextControlAllgemeineRoutinen.TabellenzelleEinrichten(TXTextControl.HorizontalAlignment.Center, curCell, TextControlObj)
                ElseIf align.Equals("R") Then
                    TextControlAllgemeineRoutinen.TabellenzelleEinrichten(TXTextControl.HorizontalAlignment.Right, curCell, TextControlObj)
                ElseIf align.Equals("J") Then
                    TextControlAllgemeineRoutinen.TabellenzelleEinrichten(TXTextControl.HorizontalAlignment.Justify, curCell, TextControlObj)

                End If

            End If
        End If


        ' Same as the 5-attribute case. The sixth attribute lets a cell carry both VA and
        ' ALIGNMENT, but VA still takes precedence and ALIGNMENT is then not read.
        If node.Attributes.Count = 6 Then
            Dim [to], ri, bo, bt As Integer
            bt = Integer.Parse(node.Attributes.GetNamedItem("TOP").InnerText)
            bo = Integer.Parse(node.Attributes.GetNamedItem("BOTTOM").InnerText)
            [to] = Integer.Parse(node.Attributes.GetNamedItem("LEFT").InnerText)
            ri = Integer.Parse(node.Attributes.GetNamedItem("RIGHT").InnerText)
            TextControlAllgemeineRoutinen.ZellenRaender(bt, bo, [to], ri, curCell)

            If node.Attributes.GetNamedItem("VA") IsNot Nothing Then
                va = node.Attributes.GetNamedItem("VA").InnerText
                If va.Equals("B") Then
                    TextControlAllgemeineRoutinen.VerticalAlignment(TXTextControl.VerticalAlignment.Bottom, curCell)
                ElseIf va.Equals("C") Then
                    TextControlAllgemeineRoutinen.VerticalAlignment(TXTextControl.VerticalAlignment.Center, curCell)
                ElseIf va.Equals("T") Then
                    TextControlAllgemeineRoutinen.VerticalAlignment(TXTextControl.VerticalAlignment.Top, curCell)

                End If
            ElseIf node.Attributes.GetNamedItem("ALIGNMENT") IsNot Nothing Then
                align = node.Attributes.GetNamedItem("ALIGNMENT").InnerText
                If align.Equals("L") Then
                    TextControlAllgemeineRoutinen.TabellenzelleEinrichten(TXTextControl.HorizontalAlignment.Left, curCell, TextControlObj)
                ElseIf align.Equals("C") Then
                    TextControlAllgemeineRoutinen.TabellenzelleEinrichten(TXTextControl.HorizontalAlignment.Center, curCell, TextControlObj)
                ElseIf align.Equals("R") Then
                    TextControlAllgemeineRoutinen.TabellenzelleEinrichten(TXTextControl.HorizontalAlignment.Right, curCell, TextControlObj)
                ElseIf align.Equals("J") Then
                    TextControlAllgemeineRoutinen.TabellenzelleEinrichten(TXTextControl.HorizontalAlignment.Justify, curCell, TextControlObj)

                End If

            End If
        End If


    End Sub
    ''' <summary>
    ''' Attributes are read by position: PATH at 0, then NAME, SCALE and ALIGN at 1 to 3, each used
    ''' only if its name matches at that position. If the first attribute is not PATH, nothing is
    ''' inserted. With fewer than four attributes, Item returns Nothing and reading its Name throws.
    ''' </summary>
    Private Sub behandlePIC(ByVal node As XmlNode)

        If node.Attributes.Item(0).Name.Equals("PATH") Then
            Dim path As String = ""
            Dim name As String = ""
            Dim scale As Single = 100
            Dim al As String = "L"
            Dim pic As TXTextControl.Image
            path = node.Attributes.Item(0).Value
            ' PATH values MyPath and AnyPath are replaced by the properties of the same name; any
            ' other value is used literally.
            If path.Equals("MyPath") Then
                path = MyPath
            End If
            If path.Equals("AnyPath") Then
                path = AnyPath

            End If
            If node.Attributes.Item(1).Name.Equals("NAME") Then
                name = node.Attributes.Item(1).Value

            End If
            If node.Attributes.Item(2).Name.Equals("SCALE") Then
                ' SCALE is a percentage divided by 100: SCALE="50" passes 0.5.
                scale = CSng(CDbl(AllgemeineRoutinen.AllgemeineRoutinenClass.PunktInKommaOrPunkt(node.Attributes.Item(2).Value)) / 100)
            End If
            If node.Attributes.Item(3).Name.Equals("ALIGN") Then
                al = node.Attributes.Item(3).Value.ToString
            End If
            pic = New TXTextControl.Image

            ' Path and name are joined without a separator: PATH bilder/ and NAME logo.bmp give
            ' bilder/logo.bmp.
            TextControlAllgemeineRoutinen.BildNameSetzen(path & name, pic)
            TextControlAllgemeineRoutinen.BildSkalieren(scale, pic)
            pic.SaveMode = TXTextControl.ImageSaveMode.Original
            ' Without an ALIGN attribute at index 3 the default is L. ALIGN values other than L,
            ' R, C or J leave the image uninserted.
            If al.Equals("L") Then
                TextControlAllgemeineRoutinen.BildEinfuegen(pic, TXTextControl.HorizontalAlignment.Left, TextControlObj)
            ElseIf al.Equals("R") Then
                TextControlAllgemeineRoutinen.BildEinfuegen(pic, TXTextControl.HorizontalAlignment.Right, TextControlObj)

            ElseIf al.Equals("C") Then
                TextControlAllgemeineRoutinen.BildEinfuegen(pic, TXTextControl.HorizontalAlignment.Center, TextControlObj)
            ElseIf al.Equals("J") Then
                TextControlAllgemeineRoutinen.BildEinfuegen(pic, TXTextControl.HorizontalAlignment.Justify, TextControlObj)

            End If

        End If
    End Sub
    Private Sub behandleKPOT(ByVal node As XmlNode)

    End Sub
    Private Sub behandleKPOT(ByVal node As XmlNode, ByVal curTable As TXTextControl.Table, ByVal row As Integer, ByVal col As Integer)

    End Sub
    Private Sub behandleKLAMM(ByVal node As XmlNode)

    End Sub
    Private Sub behandleKLAMM(ByVal node As XmlNode, ByVal curTable As TXTextControl.Table, ByVal row As Integer, ByVal col As Integer)

    End Sub
    Private Sub behandleBRUCH(ByVal node As XmlNode)

    End Sub
    Private Sub behandleBRUCH(ByVal node As XmlNode, ByVal curTable As TXTextControl.Table, ByVal row As Integer, ByVal col As Integer)

    End Sub
    Private Sub behandleNENNER(ByVal node As XmlNode)

    End Sub
    Private Sub behandleNENNER(ByVal node As XmlNode, ByVal curTable As TXTextControl.Table, ByVal row As Integer, ByVal col As Integer)

    End Sub

End Class
