Imports System.IO
Imports TXTextControl
Imports TextDarstellungMitTXTextControl

' The print preview's chain (frm_DruckVorschauMitTXTextControl): load the shipped template, fill its
' header field, render an output description with XmlZuTextControl and save the document as RTF.
Public Class XmlZuTextControlTests

    Private Shared Function VorschauAlsRtf(beschreibung As String) As String
        Dim tc As New TextControl()
        Dim settings As New LoadSettings()
        settings.ApplicationFieldTypeNames = New String() {"MERGEFIELD", "PRINTDATE"}
        tc.Load(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "TemplateMELLENIA.docx"), StreamType.WordprocessingML, settings)
        For Each kopfFuss As HeaderFooter In tc.Sections(1).HeadersAndFooters
            For Each feld As ApplicationField In kopfFuss.ApplicationFields
                If feld.Parameters(0) = "PROJEKT_POSITION" Then feld.Text = "Halle [Pos 7]"
            Next
        Next
        Dim renderer As New XmlZuTextControl(tc, beschreibung, 0, Nothing, Nothing)
        renderer.OutputVariables = New Specialized.StringDictionary()
        renderer.OutputVariables.Add("V_d", "12.50")
        renderer.behandleRoot()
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

        Dim zeilen() As String = rtf.Split(New String() {"\row"}, StringSplitOptions.None)
        Assert.DoesNotContain("\clbrdr", zeilen(0))
        Assert.Contains("\clbrdrb\brdrs\brdrw30", zeilen(1))
    End Sub
End Class
