Imports MyDBCom.DBCommands
Imports MyMatrixCalculation
Imports MyMsgBox.DivMsgBox
Imports Mod_Statik_DIN1052_Abs7_1_2_Tab4
Imports Mod_StatikM14_Ausgabe
Imports Mod_LastfallKombination
Imports Mod_VM_TreeVerwalten
Imports Mod_AusgabeFormel
Imports Mod_StatikM14_Grafik
Imports Mod_GrafikGrundeinstellungen
Imports Mod_TextBoxVerwaltung
Imports Mod_FormInitialisierung
Imports Mod_AusgabeTabulator
Imports Mod_StatikM14_Berechnung
Imports Mod_ToolTip
Imports Mod_StatikAllgemein
Imports Mod_AblaufSteuerungM14

Partial Public Class frm_Modul14_SOLLAVO
    Inherits System.Windows.Forms.Form



#Region "Initialisierungen"
#Region "Eingabe Kontrolle"
    ''' <summary>
    ''' Springt zur nächsten Textbox, wenn die maximale länge erreicht ist und
    ''' übernimmt den Textboxinhalt in die ensprechende Variable der Klasse NachweisM14
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks>wird nur einmal hier deklariert damit es mit den drop down aktionen "funktioniert</remarks>
    Private Sub TBoxM14TextChanged(ByVal sender As Object, ByVal e As System.EventArgs)

#Region "Deklaration und Initialisierung der Variablen"
        '###########################################################################################
        ' deklariert die Textboxvariable, damit die in CollOfMyControl gespeicherte Textbox
        ' übergeben werden kann
        ' diese wird dann als Text an unterschiedliche Variable des Statikprogramms weitergegeben
        Dim CurTextBox As MyControls.MyTextBox

#End Region
        'sichert die Generalisierung der Textboxen

        CurTextBox = CType(sender, MyControls.MyTextBox)

        ' zwischenlösung für lastfallkombinationsboxen

        If CurTextBox.Name = "txt_bStahl" Or CurTextBox.Name = "txt_hStahl" Then Exit Sub

#Region "Datenübergabe an die Klasse"
        '###########################################################################################
        ' die gleiche Routine soll im LastKomb_Entry aufgerufen werden
        ' es wird eine Deklaration benötigt um den Index zu bekommen
        ' der Text

        Mod_TextBoxVerwaltung.TextBoxesChange(CurTextBox)

#End Region

#Region "Datenübergabe für die Komponentenoberfläche"
        'prüft ob die Werte geändert wurden, dann macht er das nicht
        If CheckCurrentTextBox = True Then

            Dim CurTextBoxLastfall As System.Windows.Forms.Button
            Dim Node As TreeNode
            Dim Index As Integer


            ' für die lastfälle LED aktualisieren
            '############################################################################################

            If CurTextBox.Name = "txt_btn31" Or CurTextBox.Name = "txt_btn32" Then

                ''' falls der Textbox leer ist, wird der Wert wieder auf Null gesetzt
                If CurTextBox.Text = "" Then
                    ' An empty load case box is reset to "0" and the rest of this pass is skipped.
                    ' The error provider and group button are left unchanged until the box's next
                    ' text change.
                    CurTextBox.Text = CStr(0)

                    Exit Sub

                ElseIf CurTextBox.Name = "txt_btn31" Then
                    CurTextBoxLastfall = btn_31

                Else
                    CurTextBoxLastfall = btn_32
                End If

                ' The text must be an integer index into PropertiesEinwirkungen. A non-numeric
                ' value makes CInt throw.
                Dim Index1 As Integer = CInt(CurTextBox.Text)

                'entsprechender buton bekommt text des Lasfalls

                CurTextBoxLastfall.Tag = PropertiesEinwirkungen(Index1).EinwirkungID & "|" & _
                            PropertiesEinwirkungen(Index1).LED & "|" & _
                            PropertiesEinwirkungen(Index1).MenuItemText & "|" & _
                            PropertiesEinwirkungen(Index1).ListNr
                ' TextChanged fires only when the text actually changes, so the text is blanked
                ' first. This way btnKLED_TextChanged runs even when the new LED text equals the
                ' old one. Tag is set above before this, so that handler reads the new tag and not
                ' the old one.
                CurTextBoxLastfall.Text = ""
                CurTextBoxLastfall.Text = PropertiesEinwirkungen(Index1).LED_Text


            End If

            ' für felder die Listen darstellen z.B DropDown felder und normale felder die einen Index angeben
            '############################################################################################
            '###########################################################################################

            If (CurTextBox.Name = "txt_SrTyp" Or CurTextBox.Name = "txt_Kopfform" Or CurTextBox.Name = "txt_dSr" _
               Or CurTextBox.Name = "txt_lSr") _
                 And (txt_SrTyp.Text <> "" And _
                    txt_Kopfform.Text <> "" And _
                    txt_dSr.Text <> "" And _
                    txt_lSr.Text <> "") Then

                ' sucht actNode und wählt diese aus

                Node = get_TreeNodeToBeSelected(Tree_VM, txt_SrTyp, txt_Kopfform, txt_dSr, txt_lSr)

                ' wenn treenode nicht "nothing" ist wird er selectiert und die daten auf die
                ' entsprechende Oberfläche übertragen

                If Not IsNothing(Node) Then

                    ' hier wird LED_text und Variable der Klasse gefüllt

                    get_EingabeParameter()

                    ' The node is scrolled into view before selecting it, so the user sees the
                    ' matched screw in the tree.
                    Node.EnsureVisible()

                    Tree_VM.SelectedNode = Node

                    ' rechnet nur
                    If CalculationDone = False Then

                        Cursor = Cursors.WaitCursor

                        Nachweis_M14_ForAllScrews(NachweisM14)

                        PicSystemImage.Invalidate()

                        CalculationDone = True

                        Cursor = Cursors.Default

                    End If

                    ' The selected node's Tag is the index into SrListe, so tree nodes and SrListe
                    ' must share the same numbering.
                    Index = CInt(Tree_VM.SelectedNode.Tag)

                    Nachweis_M14_SelectedScrew(SrListe(Index), NachweisM14)

                    PicSystemImage.Invalidate()

                End If

            End If

            '###########################################################################################

        End If

        SET_ErrorProvider(CurTextBox, CurTextBox.ErrorNr)

        ' ist leer und erst nach errorneinträgen geschehen das er funktioniert

        If CurTextBox.Name = "txt_dSr" Or CurTextBox.Name = "txt_lSr" Or _
            CurTextBox.Name = "txt_SrTyp" Or CurTextBox.Name = "txt_Kopfform" Then

        Else
            ' Any text box other than the four screw boxes clears the screw selection and
            ' collapses the tree. CalculationDone goes back to False, so the all-screw check runs
            ' again after the next complete entry. This also happens when CheckCurrentTextBox is
            ' False, and for txt_btn31 and txt_btn32.
            txt_dSr.Text = ""
            txt_lSr.Text = ""
            txt_Kopfform.Text = ""
            txt_SrTyp.Text = ""
            Tree_VM.CollapseAll()
            CalculationDone = False

        End If

#End Region

#Region " für die Buttons der jeweiligen Formulareinträge"

        ' GrpIndex 0 belongs to no panel group, so no group button is updated.
        If CurTextBox.GrpIndex <> 0 Then

            continueCheck(CurTextBox.GrpIndex)

        End If

#End Region

    End Sub

#End Region

#Region "Eingabe: bei verlassen der Daten wird die Databox leer gemacht und wechsel zu den Selectionen"
#Region "TextboxName=""txt_...""leave"""
    ''' <summary>
    ''' löscht nach verlassen die Information in der Anzeige unter dem Systembild 
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub TBoxM14Leave(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim CurTextBox As MyControls.MyTextBox

        ' Anzeigebox leer und wählt die Selectierrung

        CurTextBox = CType(sender, MyControls.MyTextBox)

        TextBoxesLeave(CurTextBox)

        'Anzeigetext löschen
        NameOfCurTBox = ""

        ' The sketch is redrawn without the detail display of the box just left, because
        ' NameOfCurTBox is now empty.
        PicSystemImage.Invalidate()

    End Sub

#End Region

    ''' <summary>In Abhängigkeit von der Eingabe wird der CurGrpIndex kontrolliert. Wenn alle korrekt sind, wird das entsprechende Panel
    ''' markiert, ist noch eine fehlerhafte oder fehlende Eingabe vorhanden, wird der Stern angezeigt</summary>
    ''' <remarks></remarks>
    Private Sub continueCheck(ByVal CurGrpindex As Integer)


        Dim Btn As System.Windows.Forms.Button

        Dim Item As Integer 'Schleifenindex 1 bis 3
        Dim IsOkForRequestedPanel, IsOkForRequestedPanelNegativ As Boolean 'Variable sagt, das für das gewünschte Panel alles i.O. ist. 
        'IsOkForRequestedPanelNegativ berücksichtigt zusätzlich den 4. Button

        ' # Sucht den fehlerhaften Button herraus, der im GrpIndex (1-3)
        Try
            ' A GrpIndex with no matching panel button leaves every button and both P04 and P05
            ' unchanged.
            Btn = CType(ColOfPanelButtons.Item(CurGrpindex - 1), Button)
        Catch
            Exit Sub
        End Try

        'Markiert den Gruppenbutton entsprechend wenn an der Änderung durch eine Textboxveränderung
        ' - Richtiger Wert: Häckchen
        ' - Fehlender/Falscher Wert: Fehlersymbol
        If check_IfIndexGrpIsOK(CurGrpindex, ColOfMyControlInM14) Then

            ' Btn.Tag holds the image index for "OK", and the next index is the error image. Val
            ' gives 0 for a non-numeric tag.
            Btn.ImageIndex = CInt(Val(Btn.Tag))

        Else

            Btn.ImageIndex = CInt(Val(Btn.Tag) + 1)

        End If

        IsOkForRequestedPanel = True ' Wenn kein Fehler erkannt wird, ist alles i.O.
        IsOkForRequestedPanelNegativ = True
        'Fehlerüberprüfung alle Buttons von 1 bis 3

        For Item = 1 To 3

            Btn = CType(ColOfPanelButtons.Item(Item - 1), Button)
            ' Only the error image (Tag + 1) counts as a failure. A button still showing any other
            ' index counts as OK. The loop stops at the first error because both flags are already
            ' False then.
            If Btn.ImageIndex = Val(Btn.Tag) + 1 Then ' Bei einem Fehler
                IsOkForRequestedPanel = False ' Ist das Gewünschte Panel falsch ausgewählt worden
                'setzt die werte entsprechend
                IsOkForRequestedPanelNegativ = False
                Exit For  ' beende die For-Schleife, sobald ein Fehler erkannt wird

            End If

        Next Item

        'prüft zusätzlich den 4. Button
        Btn = CType(ColOfPanelButtons.Item(3), Button)

        If Btn.ImageIndex = Val(Btn.Tag) + 1 Then ' wenn  Fehler

            IsOkForRequestedPanelNegativ = False

        End If

        ' P04 needs panels 1 to 3 free of the error image. P05 additionally needs the fourth
        ' button, e.g. an error on button 4 alone enables P04 but not P05.
        btn_P04.Enabled = IsOkForRequestedPanel 'P04 nur bei fehlerfreier Eingabe in den Panels 1 bis 3 aktivieren
        btn_P05.Enabled = IsOkForRequestedPanelNegativ


    End Sub
#End Region
#End Region

#Region "Interaktion mit Modul: Übergabe der Daten und Auslösung der Berechnung"
#End Region

#Region "Berechnung und Ergebnisanzeige"

#Region "Berechung"

#Region "Routine Anzeige im Bild"
    ''' <summary>
    ''' bei change von systemimage wird geprüft, ob grafikupdate notwendig ist
    ''' und dann in Grafikroutine aufgerufen
    ''' es erfolgt der Start der Grafikausgabe
    ''' die grafik muss sich auf den Zeichenbereich beziehen
    ''' d.h. die Domänenausgabe geschieht über Skalierung und Translation
    ''' der Nullpunkt wird zentriert an den Datenbereich
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub PicSystemImage_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles PicSystemImage.Paint

#Region "Grafikinitialisierung"
        '###########################################################################################
        Dim gr As Graphics

        Dim drawDC As Boolean 'schaltet Detailausgabe für Daten ein oder aus

        Dim SrNr As Integer


        gr = e.Graphics

        ' Stellt Grafikeinstellungen für das Formular ein
        ModulGrafikInitialisieren(gr)

        ' initialisiert die korrekten Verhältnisse für die Domänendarstellung im Bild
        InitialisizeDisplay(PicSystemImage)

        ' übergabe
        Call get_EingabeParameter()

        'prüft ob für das AufruDBfeld noch eine Berechnung notwendig ist
        'wird auch in Tab-Node-Selection benötigt

        If txt_lSr.Text = "" OrElse Tree_VM.SelectedNode Is Nothing Then

            drawDC = False

        Else

            drawDC = True

            ' The length box is non-empty and a node is selected here, so its Tag must hold
            ' an integer screw index.
            SrNr = CType(Tree_VM.SelectedNode.Tag, Integer)

        End If


#End Region

#Region "Grafikausgabe"
        '###########################################################################################

        ' leert die Grafik
        gr.Clear(Color.FromName("Control"))

        ' IEEERemainder(n, 2) is 0 only for even n. The first PaintGraphikM14 variant is drawn
        ' only when all three panel buttons show an even image index, and any odd index selects
        ' the second one.
        If Math.IEEERemainder(btn_P01.ImageIndex, 2) = 0 And _
        Math.IEEERemainder(btn_P02.ImageIndex, 2) = 0 And _
        Math.IEEERemainder(btn_P03.ImageIndex, 2) = 0 Then

            PaintGraphikM14(gr, NachweisM14, NameOfCurTBox, drawDC, True, SrNr, True)
        Else
            ' malt die Grafik
            PaintGraphikM14(gr, NachweisM14, NameOfCurTBox, drawDC, False, SrNr, False)
        End If

#End Region

    End Sub

    ''' <summary>
    ''' auch beim Resizeevent muss neu gemalt werden
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub PicSystemImage_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles PicSystemImage.Resize

        ' PictureBox does not repaint its whole area on resize by default, so the sketch is
        ' invalidated to be rescaled to the new size.
        PicSystemImage.Invalidate()

    End Sub
#End Region

#Region "Berechnung und Ausgabe Systembild und Select"
    ''' <summary>Berechnung und Ausgabe der Daten, Kontrolle der LED Index</summary>
    ''' <remarks></remarks>
    Private Sub ShowSolutions()
        ' beim Wechsel zur Overview kann immer selected werden
        ' daten nicht verändert wurden
        '###########################################################################################


        If CurPanelNr <> 5 Then Exit Sub


        ' The wait cursor is restored only when the method reaches its end.
        Cursor = Cursors.WaitCursor

        Dim gr As Graphics

        gr = Graphics.FromImage(SoluBMP)

        ' Initialisierung
        '###################################################################################

        ' initialisiert die Bitmap für die Ergebnisausgabe
        InitialisizeBITMAP(SoluBMP)

        'übergabe routine
        Call set_OutputVariablesM14(NachweisM14, CType(Tree_VM.SelectedNode.Tag, Integer))

#Region "DB Verbunden"

        Dim sqlStatikerror As String            'String der Sql Ausdruck für die Zuordnung
        'Textcode zu TextKey enthält
        Dim dtStatikError As DataTable          'Obligatorische Datatable für Datenauskundtaskt
        Dim drStatikError As DataRow            'Obligatorische Datatable für Datenauskundtaskt
        Dim TextCode As String                  'String zur Ausgabe. Enthält Statikertext. bzw. Formeln-Daten
        sqlStatikerror = "SELECT TextCode FROM Tab_TextCodeForOutput WHERE TextKey='M14-D-DIN1052-08s';"
        dtStatikError = getDataTableFromDB(sqlStatikerror, DBCom.ConProgrDB)
        'daten übergabe an Error Formel
        drStatikError = dtStatikError.Rows(0)
        TextCode = CType(drStatikError.Item("TextCode"), String)

        gr.Clear(PicErgebnis.BackColor)

        ' Ausgabe des Statikertextes
        Call SendOutputToDisplay(gr, TextCode)
        gr.Dispose()
        ' Refresh paints immediately instead of waiting for the next idle paint, so the text shows
        ' while the wait cursor is still up.
        PicErgebnis.Refresh()

#End Region

        Cursor = Cursors.Default

    End Sub

#End Region

#End Region

#End Region

#Region "Event Procedures"

#Region "Interaktion mit User: Eingabe der Formulardaten"

#Region "Einwirkungsauswahl von Lastfall"

    ''' <summary>Menüanzeige für die Lastfälle</summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnKLED_Click(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim btnK As Button

        btnK = CType(sender, Button)

        Dim pt As Point
        ' The point is relative to the button, so the menu opens at its right edge, level with its
        ' top.
        pt.X = btnK.Width
        pt.Y = 0

        frmMainMDI.ContextMenuEinwirkungen.Show(btnK, pt)

    End Sub

    ''' <summary>
    ''' zeichnet LED neu
    ''' wird durch Listener aufgerufen!, der auf die Listen der Klasse reagiert
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnKLED_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs)

        ' modulweise Verarbeitung notwendig

        Dim Btn As Button
        Dim ControlText() As String
        Dim EigeneEinw As PrivatePropertiesContextMenuEinwirkungen
        Dim IP As Integer

        Btn = CType(sender, Button)

        ' die IP nummer soll direkt übergeben werden können

        ControlText = Split(CType(Btn.Tag, String), "|")

        ' The action is looked up by the ID in field 0 before the field count is checked.
        EigeneEinw = get_EinwirkungByID(CInt(ControlText(0)))

        ' The Tag needs at least four fields for the list number to be copied back into the text
        ' box. With fewer, IP stays 0 and the factors below go to EinzelLastfall(0).
        ' ControlText(0) and ControlText(2) are read regardless, so the Tag needs at least three
        ' fields.
        If UBound(ControlText) > 2 Then

            ' trägt die Bezeichnung in die Textbox ein

            If Btn.Name = "btn_31" Then

                txt_btn31.Text = ControlText(3)

                ' Button ID und IP müssen getrennt werden. die ControlText wird getrennt

                IP = 2

            Else

                txt_btn32.Text = ControlText(3)

                IP = 3

            End If

        End If

        ' The combination factors of the chosen action go into slot 2 for btn_31 and slot 3 for
        ' btn_32.
        EinzelLastfall(IP).PSI_0 = EigeneEinw.Xi0
        EinzelLastfall(IP).PSI_1 = EigeneEinw.Xi1
        EinzelLastfall(IP).PSI_2 = EigeneEinw.Xi2

        'getLED-Text
        frmMainMDI.ToolTip.SetToolTip(Btn, ControlText(2))

    End Sub

#End Region

#Region "TreeSelection"

    ''' <summary>übergabefunktion</summary>
    ''' <param name="CurBtn"></param>
    ''' <returns>state Wert</returns>
    ''' <remarks>dient der Funtkion displayLED-State</remarks>
    Private Function get_KLED_fromButton(ByVal CurBtn As Button) As Integer

        ' trennung der Informationen im Tag eigenschaft des Buttons

        Dim ButtonTag() As String

        ButtonTag = Split(CType(CurBtn.Tag, String), "|")

        ' Tag layout is "EinwirkungID|LED|MenuItemText|ListNr", and the LED state is field 1. A
        ' tag without a separator, including an empty one, gives state 1.
        If UBound(ButtonTag) > 0 Then
            Return CInt(ButtonTag(1))
        Else
            Return 1 'state wert wird gleich eins gesetzt
        End If


    End Function

#End Region

    ''' <summary>setzt den Ansatz für eine Mehrfachberechnung</summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub cbox_31_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbox_31.CheckedChanged

        ' testet ob CheckBoxe aktiviert wurde. Wen ja wurde sie gesetzt, wen nein wurde sie gelöscht
        '##########################################################################################
        If cbox_31.Checked = True Then

            ' Mehfach Ansatz zugefügt
            txt_vorgebohrt.Text = CStr(1)

        Else

            ' Mehfach Ansatz zugefügt
            txt_vorgebohrt.Text = CStr(0)

        End If

    End Sub

#End Region

#End Region
#Region "erzeugt neue Dialoge aus Eingabe heraus"


#End Region

End Class
