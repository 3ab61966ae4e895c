Imports System.Drawing
Imports System.IO
Imports System.IO.Compression
Imports System.Reflection
Imports System.Threading
Imports Bemessungssoftware
Imports TXTextControl
Imports TextDarstellungMitTXTextControl

' The output of a calculated position (print and preview): Modul08, C24 12/24 notched to h_e = 16 cm, c = 10 cm,
' NKL 1, LED mittel, V_d = 12 kN: alpha = 0,67, f_v,d = 0,8 · 0,20 / 1,3 = 0,123 kN/cm²,
' R_d = 0,123 · 12 · 16 / 1,5 = 15,75 kN, F_t,90,d = 1,3 · 12 · (3 · (1/3)² - 2 · (1/3)³) = 4,04 kN.
Public Class AusgabeTests
    Inherits ProgrammUmgebung

    ' The screen draws the module's template (ShowSolutions), the preview renders its <PrintKey>.xml and saves
    ' it as RTF; the words follow the language, the values are the calculated ones.
    <Fact>
    Public Sub ErgebnisDerPositionInZweiSprachen()
        SrListe = {StatikM10Tests.Schraube(20)}
        Dim AK As Statik_Ausklinkung
        With AK.Eingabe
            .b = 12 : .h = 24 : .h_e = 16 : .c = 10 : .eps = 90 : .MatIndex = 5 : .MatGrpIndex = 0
            .NKL = 1 : .LED = 3 : .NKL_Text = "NKL 1" : .LED_Text = "mittel" : .V_d = 12
        End With
        Nachweis_Ausklinkung(AK)
        set_OutputVariablesM08(AK, 0)
        Assert.Equal(15.75.ToString("0.00"), OutputVariables("R_d"))
        Assert.Equal(4.04.ToString("0.00"), OutputVariables("F_t90d"))
        Dim TextCode As String = CStr(MyDBCom.DBCommands.getDataTableFromDB(
            "SELECT TextCode FROM Tab_TextCodeForOutput WHERE TextKey='M08-D-DIN1052-08';", DBCom.ConProgrDB).Rows(0)("TextCode"))
        Using Skizze As New Bitmap(60, 30)
            Skizze.Save(Path.Combine(DatenbankenKopieren(), "pic0.bmp"))
        End Using

        Dim Bildschirm As New List(Of Byte())
        Dim tc As TextControl = Nothing
        For Each Sprachwort In {({"D", "Querzugkraft"}), ({"GB", "Tension force perpendicular to the grain"})}
            Sprache.LandesKennungInput = Sprachwort(0)
            Sprache.LandesKennungOutput = Sprachwort(0)
            Using Bild As New Bitmap(620, 260), Grafik As Graphics = Graphics.FromImage(Bild), Puffer As New MemoryStream()
                InitialisizeBITMAP(Bild)
                SendOutputToDisplay(Grafik, TextCode)
                Bild.Save(Puffer, Imaging.ImageFormat.Png)
                Bildschirm.Add(Puffer.ToArray())
            End Using

            tc = New TextControl()
            Dim Vorschau As New XmlZuTextControl(tc, MyPath & "M08-D-DIN1052-08.xml", DBCom, Sprache)
            Vorschau.OutputVariables = OutputVariables
            Vorschau.MyPath = MyPath
            Vorschau.behandleRoot()
            Dim Rtf As String = Gespeichert(tc, StreamType.RichTextFormat)
            Assert.Contains(Sprachwort(1), Rtf)
            Assert.Contains(OutputVariables("R_d"), Rtf)
            Assert.Contains(OutputVariables("F_t90d"), Rtf)
        Next
        Assert.NotEqual(Bildschirm(0), Bildschirm(1))
        ' The export's other types: PDF holds the one page the preview shows, Word the document as RTF.
        Dim Pdf As String = Gespeichert(tc, StreamType.AdobePDF)
        Assert.StartsWith("%PDF", Pdf)
        Assert.Equal(1, System.Text.RegularExpressions.Regex.Matches(Pdf, "/Type\s*/Page\b").Count)
        Assert.Contains(OutputVariables("F_t90d"), Gespeichert(tc, StreamType.MSWord))
    End Sub

    Private Shared Function Gespeichert(tc As TextControl, Typ As StreamType) As String
        Dim Datei As String = Path.GetTempFileName()
        tc.Save(Datei, Typ)
        Gespeichert = File.ReadAllText(Datei)
        File.Delete(Datei)
    End Function

    ' The preview (menu 0402) of a result R_d = 15.75, saved as RTF once it shows, and closed.
    Private Shared Function VorschauRtf() As String
        OutputVariables = New Specialized.StringDictionary()
        OutputVariables.Add("R_d", "15.75")
        Dim Rtf As String = Nothing
        Beantworte(Function(f) TypeOf f Is frm_DruckVorschauMitTXTextControl,
                   Sub(f)
                       Rtf = Gespeichert(CType(f, frm_DruckVorschauMitTXTextControl).xTextControl_Ausgabe, StreamType.RichTextFormat)
                       f.Close()
                   End Sub)
        GetType(frm_MainMDI).GetMethod("MenuItem6_Click", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(frmMainMDI, {Nothing, EventArgs.Empty})
        Return Rtf
    End Function

    ' A dialog such as the engineer's (menu 0301) loads its own module rows into CurModul; the preview (menu
    ' 0402) still renders the open calculation's output description (CurCalModul.PrintKey). The calculation's
    ' form is open, as in the program: its Load puts the sketch the preview saves as pic0.bmp into BMPCollection.
    <Fact>
    Public Sub VorschauNachEinemDialogZeigtDieOffeneBerechnung()
        ModulOeffnen(Of frm_Modul08)("Modul08")
        Beantworte(Function(f) TypeOf f Is frm_Sachbearbeiter, Sub(f) CType(f, frm_Sachbearbeiter).btn_Cancel.PerformClick())
        GetType(frm_MainMDI).GetMethod("SACHBEARBEITER_Click", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(frmMainMDI, {Nothing, EventArgs.Empty})
        ' The preview takes its size from the active window, as the main window is in the program: once it is
        ' this one, the window manager has no focus change left that could take it away during the preview's start.
        Dim Rtf As String
        Using Hauptfenster As New Form()
            Hauptfenster.Show()
            Dim Bis As Date = Now.AddSeconds(10)
            Do While Form.ActiveForm IsNot Hauptfenster AndAlso Now < Bis : Hauptfenster.Activate() : Application.DoEvents() : Loop
            Rtf = VorschauRtf()
        End Using
        Assert.Contains("15.75", Rtf)
    End Sub

    ' The preview opened while no window of the program is active (another program in the foreground).
    <Fact>
    Public Sub VorschauOhneAktivesFenster()
        Dim Modul = ModulOeffnen(Of frm_Modul08)("Modul08")
        ' The module and the windows a test before left shown (the project's) are hidden, so that none is active.
        For Each F As Form In Application.OpenForms.Cast(Of Form)().Where(Function(x) x.Visible).ToList() : F.Hide() : Next
        Dim Bis As Date = Now.AddSeconds(10)
        Do While Form.ActiveForm IsNot Nothing AndAlso Now < Bis : Application.DoEvents() : Loop
        Assert.Null(Form.ActiveForm)
        Dim Rtf As String = VorschauRtf()
        Assert.Contains("15.75", Rtf)
    End Sub

    ' A template whose footer holds a print date (a field without parameters) beside the page number.
    <Fact>
    Public Sub VorlageMitDruckdatum()
        Dim Vorlage As String = Path.Combine(DatenbankenKopieren(), "TemplateMELLENIA.docx")
        File.Copy(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "TemplateMELLENIA.docx"), Vorlage)
        Using Zip As New ZipArchive(File.Open(Vorlage, FileMode.Open), ZipArchiveMode.Update)
            Dim Fuss As String
            Using Leser As New StreamReader(Zip.GetEntry("word/footer1.xml").Open()) : Fuss = Leser.ReadToEnd() : End Using
            Zip.GetEntry("word/footer1.xml").Delete()
            Using Schreiber As New StreamWriter(Zip.CreateEntry("word/footer1.xml").Open())
                Schreiber.Write(Fuss.Replace("<w:fldSimple w:instr="" PAGE "">", "<w:fldSimple w:instr="" PRINTDATE ""><w:r><w:t>01.01.2026</w:t></w:r></w:fldSimple><w:fldSimple w:instr="" PAGE "">"))
            End Using
        End Using
        ModulOeffnen(Of frm_Modul08)("Modul08")
        Dim Rtf As String = VorschauRtf()
        Assert.Contains("PRINTDATE", Rtf)
        Assert.Contains("15.75", Rtf)
    End Sub

    ' Printing with no calculation open (no position, or one closed) stops at message 1008 and draws nothing.
    <Fact>
    Public Sub DruckenOhneBerechnungZeigtNurDenHinweis()
        CurCalModul = Nothing
        Dim Titel As String = Nothing
        Dim Fehler As Exception = Nothing
        Dim Leer As Boolean
        Dim UiThread As New Thread(
            Sub()
                Try
                    Dim Uhr As New Windows.Forms.Timer With {.Interval = 300}
                    AddHandler Uhr.Tick,
                        Sub()
                            For Each Box As Form In Application.OpenForms.OfType(Of Form)().Where(Function(f) f.Modal).ToList()
                                Titel = Box.Text
                                Box.Close()
                            Next
                        End Sub
                    Uhr.Start()
                    Using Seite As New Bitmap(100, 140), Grafik As Graphics = Graphics.FromImage(Seite)
                        Grafik.Clear(Color.White)
                        Dim e As New Printing.PrintPageEventArgs(Grafik, New Rectangle(0, 0, 100, 140), New Rectangle(0, 0, 100, 140), Nothing)
                        GetType(frm_MainMDI).GetMethod("PrintDoc_PrintPage", BindingFlags.NonPublic Or BindingFlags.Instance).
                            Invoke(frmMainMDI, New Object() {frmMainMDI.PrintDoc, e})
                        Leer = Not e.HasMorePages AndAlso Enumerable.Range(0, 100).All(Function(x) Seite.GetPixel(x, 70).ToArgb() = Color.White.ToArgb())
                    End Using
                    Uhr.Stop()
                Catch ex As Exception
                    Fehler = ex
                End Try
            End Sub)
        UiThread.SetApartmentState(ApartmentState.STA)
        UiThread.Start()
        Assert.True(UiThread.Join(TimeSpan.FromMinutes(1)), "the message was not closed")
        Assert.Null(Fehler)
        Assert.Equal("Hinweis", Titel)
        Assert.True(Leer)
    End Sub

    ' The paper print's scan of [IF] blocks: a paragraph right after [THEN] (value matches) and one right after
    ' [/IF] (value differs) print as on a page without the blocks.
    <Fact>
    Public Sub DruckseiteMitBedingtenAbsaetzen()
        DatenbankenKopieren()
        get_ModulProperties("Modul08")
        CurCalModul = CurModul
        OutputVariables = New Specialized.StringDictionary()
        OutputVariables.Add("Paare", "True")
        Dim Logo As New Bitmap(40, 20) : Logo.SetResolution(96, 96) : LogoBMP = Logo
        Dim A As String = "[PARA][TAB][COL]100/L[/COL][/TAB][LINE][FONT]NAME=Microsoft Sans Serif,SIZE=10[/FONT]Absatz A[/LINE][/PARA]"
        Dim B As String = A.Replace("Absatz A", "Absatz B")
        Dim Seiten As New List(Of Byte())
        For Each TextCode In {"[IF]Paare[IS]True[THEN]" & A & "[/IF][IF]Paare[IS]False[THEN]" & A & "[/IF]" & B, A & B}
            Dim Aendern As New OleDb.OleDbCommand("UPDATE Tab_TextCodeForOutput SET TextCode=? WHERE TextKey='M08-D-DIN1052-08';", DBCom.ConProgrDB)
            Aendern.Parameters.AddWithValue("@TextCode", TextCode)
            DBCom.ConProgrDB.Open() : Aendern.ExecuteNonQuery() : DBCom.ConProgrDB.Close()
            Using Seite As New Bitmap(800, 1130), Grafik As Graphics = Graphics.FromImage(Seite), Puffer As New MemoryStream()
                Grafik.Clear(Color.White)
                Dim e As New Printing.PrintPageEventArgs(Grafik, New Rectangle(0, 0, 800, 1130), New Rectangle(0, 0, 800, 1130), Nothing)
                GetType(frm_MainMDI).GetMethod("PrintDoc_PrintPage", BindingFlags.NonPublic Or BindingFlags.Instance).
                    Invoke(frmMainMDI, New Object() {frmMainMDI.PrintDoc, e})
                Seite.Save(Puffer, Imaging.ImageFormat.Png)
                Seiten.Add(Puffer.ToArray())
            End Using
        Next
        Assert.Equal(Seiten(1), Seiten(0))
    End Sub

End Class
