Imports System.IO
Imports TXTextControl
Imports TextDarstellungMitTXTextControl

' The print preview's chain (frm_DruckVorschauMitTXTextControl): load the shipped template, fill its
' header field, render an output description with XmlZuTextControl and save the document as RTF.
Public Class XmlZuTextControlTests

    ''' <summary>
    ''' Loads the template, sets the header field whose first parameter is PROJEKT_POSITION, renders
    ''' the description with the optional database and language settings, and returns the document
    ''' saved as RTF text.
    ''' </summary>
    Private Shared Function VorschauAlsRtf(beschreibung As String, Optional DBCom As MyDBCom.DBCommands = Nothing, Optional Sprache As MyDBCom.Spracheinstellungen = Nothing) As String
        Dim tc As New TextControl()
        Dim settings As New LoadSettings()
        ' Fields of these two Word types are loaded as ApplicationField objects, which lets the
        ' loop below find the header field by its parameter.
        settings.ApplicationFieldTypeNames = New String() {"MERGEFIELD", "PRINTDATE"}
        tc.Load(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "TemplateMELLENIA.docx"), StreamType.WordprocessingML, settings)
        ' Every header and footer of section 1 is searched, but only the PROJEKT_POSITION field
        ' gets text; the first test then expects it in the header group.
        For Each kopfFuss As HeaderFooter In tc.Sections(1).HeadersAndFooters
            For Each feld As ApplicationField In kopfFuss.ApplicationFields
                If feld.Parameters(0) = "PROJEKT_POSITION" Then feld.Text = "Halle [Pos 7]"
            Next
        Next
        Dim renderer As New XmlZuTextControl(tc, beschreibung, 0, DBCom, Sprache)
        ' VAR elements and [VAR] markers resolve against these values: V_d is used by the first
        ' test, Schraube and n by the German-culture test.
        renderer.OutputVariables = New Specialized.StringDictionary()
        renderer.OutputVariables.Add("V_d", "12.50")
        renderer.OutputVariables.Add("Schraube", "Vollgewindeschraube 8 x 240")
        renderer.OutputVariables.Add("n", "4")
        ' This writes into tc, so it must run after OutputVariables is filled and before the
        ' document is saved.
        renderer.behandleRoot()
        ' The RTF is read back through a temporary file, and Finally deletes it even if Save or
        ' ReadAllText throws.
        Dim datei As String = Path.GetTempFileName()
        Try
            tc.Save(datei, StreamType.RichTextFormat)
            Return File.ReadAllText(datei)
        Finally
            File.Delete(datei)
        End Try
    End Function

    <Fact>
    Public Sub TextTabelleUndKopfzeileStehenImGespeichertenRtf()
        Dim rtf As String = VorschauAlsRtf("<AUSGABE><DOC><LINE><TEXT T=""Auflager""/></LINE>" &
            "<TAB ROWS=""1"" COLS=""2"" BORDERS=""NONE""><COL WIDTH=""40"" ALIGNMENT=""L""/><COL WIDTH=""20"" ALIGNMENT=""R""/>" &
            "<ROW><CELL><TEXT T=""V[TIEF]d[/TIEF] =""/></CELL><CELL><VAR>V_d</VAR></CELL></ROW></TAB></DOC></AUSGABE>")

        ' Between the header group and the first footer group there must be a field result holding
        ' the filled text.
        Assert.Matches("(?s)\{\\header (?:(?!\{\\footer).)*\{\\fldrslt Halle \[Pos 7\]\}", rtf)
        Assert.Contains("Auflager}\par", rtf)
        ' One row: the symbol with only its index lowered, then the variable's value.
        Assert.Matches("\\trowd[^\n]*\n[^\n]*V\}\{[^ ]*\\dn7 d\}\{[^ ]*  =\}\\cell\n[^\n]*\\qr[^\n]*12\.50\}\\cell\n\\row", rtf)
    End Sub

    <Fact>
    Public Sub RaenderEinerRowGeltenNurIhrerZeile()
        Dim rtf As String = VorschauAlsRtf("<AUSGABE><DOC><TAB ROWS=""2"" COLS=""1"" BORDERS=""NONE""><COL WIDTH=""40"" ALIGNMENT=""L""/>" &
            "<ROW><CELL><TEXT T=""a""/></CELL></ROW>" &
            "<ROW TOP=""0"" BOTTOM=""3"" LEFT=""0"" RIGHT=""0""><CELL><TEXT T=""b""/></CELL></ROW></TAB></DOC></AUSGABE>")

        ' Splitting on \row puts the first row, with everything before it, in zeilen(0) and the
        ' second row in zeilen(1).
        Dim zeilen() As String = rtf.Split(New String() {"\row"}, StringSplitOptions.None)
        ' The first row has no cell borders of its own, so the second row's margins must not
        ' appear here.
        Assert.DoesNotContain("\clbrdr", zeilen(0))
        Assert.Contains("\clbrdrb\brdrs\brdrw30", zeilen(1))
    End Sub

    ' Under de-DE, with input German and output English: a text element with two variables in the output
    ' language, a subscript of plain text and a variable, a column 12.5 mm wide and a picture at 33.3 %.
    <Fact>
    Public Sub AusgabeRegelnUnterDeutscherKultur()
        ' A GUID-named folder keeps each run's database copy and picture apart.
        Dim Ordner As String = Path.Combine(Path.GetTempPath(), "XmlZuTextControlTests-" & Guid.NewGuid().ToString("N"))
        ' Saved so the thread's culture can be restored in Finally.
        Dim Kultur As Globalization.CultureInfo = Threading.Thread.CurrentThread.CurrentCulture
        Directory.CreateDirectory(Ordner)
        Try
            ' The copied database takes the insert below, leaving the file in the output directory
            ' unchanged.
            File.Copy(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "struc_db.pbdb"), Path.Combine(Ordner, "struc_db.pbdb"))
            Using Bild As New Drawing.Bitmap(60, 30) : Bild.Save(Path.Combine(Ordner, "pic0.bmp")) : End Using
            Dim DBCom As New MyDBCom.DBCommands() With {.MyPath = Ordner & "\", .Struc_DB = "struc_db"}
            DBCom.ProgrammDatenbankenInitialisieren()
            ' Text T-0001 gets a German and an English variant, each with two [VAR] markers.
            Dim Einfuegen As New OleDb.OleDbCommand("INSERT INTO Tab_Language (TextIndex, D, GB) VALUES ('T-0001', ?, ?);", DBCom.ConProgrDB)
            Einfuegen.Parameters.AddWithValue("@D", "[VAR]Schraube[/VAR], Anzahl = [VAR]n[/VAR]")
            Einfuegen.Parameters.AddWithValue("@GB", "[VAR]Schraube[/VAR], n = [VAR]n[/VAR]")
            DBCom.ConProgrDB.Open() : Einfuegen.ExecuteNonQuery() : DBCom.ConProgrDB.Close()
            ' Output GB means the TXTID line is rendered from the GB column.
            Dim Sprache As New MyDBCom.Spracheinstellungen(DBCom) With {.LandesKennungInput = "D", .LandesKennungOutput = "GB"}
            ' Under de-DE the comma is the decimal separator, while the description writes 12.5
            ' and 33.3 with points.
            Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("de-DE")

            Dim rtf As String = VorschauAlsRtf("<AUSGABE><DOC><LINE><TXTID>T-0001</TXTID></LINE><LINE><TEXT T=""l""/><TIEF>ef,<VAR>n</VAR></TIEF></LINE>" &
                "<LINE><PIC PATH=""" & Ordner & "/"" NAME=""pic0.bmp"" SCALE=""33.3"" ALIGN=""L""/></LINE>" &
                "<TAB ROWS=""1"" COLS=""1"" BORDERS=""NONE""><COL WIDTH=""12.5"" ALIGNMENT=""L""/><ROW><CELL><TEXT T=""a""/></CELL></ROW></TAB></DOC></AUSGABE>", DBCom, Sprache)

            ' The English variant with both variables filled in.
            Assert.Contains(" Vollgewindeschraube 8 x 240, n = 4}", rtf)
            Assert.Matches("\\dn\d+ ef,4\}", rtf)
            ' SCALE 33.3 is expected as a whole 33 percent on both axes.
            Assert.Contains("\picscalex33\picscaley33", rtf)
            ' A 12.5 mm column ends at 12.5 / 25.4 × 1440 ≈ 708.66, so 709 twips.
            Assert.Contains("\cellx709" & vbLf, rtf)
        Finally
            Threading.Thread.CurrentThread.CurrentCulture = Kultur
            Directory.Delete(Ordner, True)
        End Try
    End Sub
End Class
