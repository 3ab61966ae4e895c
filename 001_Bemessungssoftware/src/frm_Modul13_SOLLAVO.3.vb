' Collects the input for checking the screws of a joint between two stacked timber parts, runs
' that check and shows its result graphics. On load, the form sizes the shared arrays and attaches
' handlers to radio button groups, combo boxes, buttons and every MyTextBox. It fills the material
' lists, stacks five input panels and prepares the drawing bitmaps. Clicking a panel button slides
' the panels like an accordion. Panels 4 and 5 first copy the form's input into NachweisM13
' through get_EingabeParameter and run Nachweis_M13_ForAllScrews, at most once while
' CalculationDone is False. Panel 5 then draws the image chosen in Tree_VM.
Option Strict Off
Option Explicit On

Imports TXTextControl
Imports MyMsgBox
Imports MyControls
Imports Bemessungssoftware.Mod_Statik_DIN1052_Abs8_6_2
Imports Bemessungssoftware.Mod_LastfallKombination

Partial Public Class frm_Modul13_SOLLAVO
    Inherits System.Windows.Forms.Form


    'Macht den Nachweis Aller Schrauben des Systems


    Private Sub frm_Modul13_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' die Größe des Field wird neu dimensioniert
        NachweisM13.QuerschnittsWerte_t0.TQS = New PrivateParameterVerbundTeilquerschnitt2(1) {}
        ' An array bound of 1 gives indices 0 and 1, which are the two cross-section parts that
        ' get_EingabeParameter fills.
        NachweisM13.Spannungen_t0 = New StatikSpannungenVerbundQuerschnitt(1) {}
        ' Bound 3 gives indices 0 to 3. get_EingabeParameter writes only indices 1 to 3, so index
        ' 0 keeps its default.
        EinzelLastfall = New StatikPropertiesLastfall(3) {}
        ' AnzIntervalle becomes the upper bound of the second dimension of each load case's SG
        ' array, giving indices 0 to 4.
        AnzIntervalle = 4


        ' Lokale Handler DEFINE; hier Farben etc...
        'Hintergrund Color der Form
        Me.BackColor = GlobalBackroundColor


        'RadioButtons instalieren
        '------------------------

        'Modul 1.1
        Dim tmpRadioButt As RadioButton

        ' Every radio button in grp_NKL gets the same handler, which copies the name of the
        ' checked button into txt_NKL.
        Dim CurControl As Control
        For Each CurControl In grp_NKL.Controls
            If TypeOf CurControl Is RadioButton Then
                tmpRadioButt = CType(CurControl, RadioButton)
                AddHandler tmpRadioButt.CheckedChanged, AddressOf Me.optNKL_Changed
            End If
        Next CurControl
        'Auf Standard-Radiobutton setzen
        opt_NKL1.Checked = True
        ' Setting Checked raises no event if opt_NKL1 was already checked, so txt_NKL is also set
        ' directly. get_NKL and Get_Control read the button name from it later.
        txt_NKL.Text = "opt_NKL1"

        ' Same pattern for grp_LED: txt_LED always holds the name of the checked button.
        Dim tmpRadioButt4 As RadioButton
        For Each CurControl In grp_LED.Controls
            If TypeOf CurControl Is RadioButton Then
                tmpRadioButt4 = CType(CurControl, RadioButton)
                AddHandler tmpRadioButt4.CheckedChanged, AddressOf Me.optLED_Changed
            End If
        Next CurControl
        'Auf Standard-Radiobutton setzen
        opt_LED1.Checked = True
        txt_LED.Text = "opt_LED1"


        '1.0
        'Radiobuttons für Einschraubtiefe initialisieren
        Dim tmpRadioButt0 As RadioButton
        ' Same pattern for grp21. Its handler also unlocks or clears txt_sSr.
        For Each CurControl In grp21.Controls
            If TypeOf CurControl Is RadioButton Then
                tmpRadioButt0 = CType(CurControl, RadioButton)
                AddHandler tmpRadioButt0.CheckedChanged, AddressOf Me.VarianteEinschraubTiefe_Changed
            End If
        Next CurControl
        'Standardradiobutton setzen 
        opt21A.Checked = True
        txt_sSrVar.Text = "opt21A"

        '1.0
        'Radiobuttons für EinschraubWinkel initialisieren
        Dim tmpRadioButt1 As RadioButton
        ' Same pattern for grp22. Its handler writes the Tag of the radio button into the locked
        ' txt_AlfaSr, which get_EingabeParameter reads as the screw angle.
        For Each CurControl In grp22.Controls
            If TypeOf CurControl Is RadioButton Then
                tmpRadioButt1 = CType(CurControl, RadioButton)
                AddHandler tmpRadioButt1.CheckedChanged, AddressOf Me.VarianteEinschraubWinkel_Changed
            End If
        Next CurControl
        'Standardradiobutton setzen 
        opt22A.Checked = True
        txt_AlfaSrVar.Text = "opt22A"


        '1.0
        'Radiobuttons für Vmittel-zu-Rand Abstand initialisieren
        Dim tmpRadioButt2 As RadioButton
        ' Same pattern for grp23. get_EingabeParameter reads the Tag of the selected button as
        ' Var_eVM.
        For Each CurControl In grp23.Controls
            If TypeOf CurControl Is RadioButton Then
                tmpRadioButt2 = CType(CurControl, RadioButton)
                AddHandler tmpRadioButt2.CheckedChanged, AddressOf Me.VarianteVMAbstand_Changed
            End If
        Next CurControl
        'Standardradiobutton setzen 
        opt23A.Checked = True
        txt_eSrVar.Text = "opt23A"

        '3.0
        'Bemessungsvariante initialisieren
        Dim tmpRadioButt3 As RadioButton
        ' Same pattern for grp31. Its handler switches between panel31A and panel31B and changes
        ' which boxes must be filled.
        For Each CurControl In grp31.Controls
            If TypeOf CurControl Is RadioButton Then
                tmpRadioButt3 = CType(CurControl, RadioButton)
                AddHandler tmpRadioButt3.CheckedChanged, AddressOf Me.BemessungsVariante_Changed
            End If
        Next CurControl
        'Standardradiobutton setzen 
        opt31A.Checked = True
        txt_BemVar.Text = "opt31A"


        '14.11.2007
        'Handler für KOMBIDIALOG hinzufügen
        AddHandler btn_31.Click, AddressOf Me.btnKLED_Click
        AddHandler btn_32.Click, AddressOf Me.btnKLED_Click
        AddHandler btn_31.TextChanged, AddressOf Me.btnKLED_TextChanged
        AddHandler btn_32.TextChanged, AddressOf Me.btnKLED_TextChanged

        'Materialien auswählen
        AddHandler dd_MatBauteil1.SelectedIndexChanged, AddressOf Me.MatBauteil_Selected
        AddHandler dd_MatBauteil2.SelectedIndexChanged, AddressOf Me.MatBauteil_Selected
        AddHandler dd_FKLBauteil1.SelectedIndexChanged, AddressOf Me.FKLBauteil_Selected
        AddHandler dd_FKLBauteil2.SelectedIndexChanged, AddressOf Me.FKLBauteil_Selected

        'MultiLayout-Bauteil 1 mit Materialien initialisieren
        'MultiLayout-Bauteil 2 mit Materialien initialisieren

        'Initialisierung der Holzauswahl
        '-------------------------------

        'Auswahl an Baumaterialien
        'Hier wird eingeschränkt auf die jeweilige Auswahl

        'Materialliste initialisieren
        ListeMaterialItialisieren(dd_MatBauteil1, "Modul13-1")
        ListeMaterialItialisieren(dd_MatBauteil2, "Modul13-2")

        ' Walks all controls recursively, so MyTextBoxes inside group boxes and panels also get
        ' the Enter, TextChanged and Leave handlers. It must run only once, or the handlers would
        ' be attached twice.
        For Each CurControl In Me.Controls
            DEFINE_LokalHandler(CurControl)
        Next CurControl


        'TreeView für "Varianten mit Materialdefinition und Lasten-VM-Kombinationen" verwalten 
        VM_TreeInitialisieren(Tree_VM, "")


        'Bemessungsbtn mit Panels initialisieren
        '------------------------------------

        'Eingabeformular mit dem Panel auffüllen
        ColOfPanels.Add(Me.P01)
        ColOfPanels.Add(Me.P02)
        ColOfPanels.Add(Me.P03)
        ColOfPanels.Add(Me.P04)
        ColOfPanels.Add(Me.P05)

        Dim i2 As Integer, tmpPanel As Panel
        ' Stacks the panels 25 units apart, for example P01 at Top 5, P02 at 30 and P05 at 105. A
        ' Tag of 0 marks a panel as in its upper position.
        For i2 = 0 To ColOfPanels.Count - 1
            tmpPanel = CType(ColOfPanels.Item(i2), Panel)
            With tmpPanel
                .Top = 5 + 25 * i2
                .Left = 5
                .Tag = 0
            End With
        Next

        'Bemessungsbtns zur Panelauswahl initialisieren
        'Eingabeformular mit dem Panel auffüllen
        ColOfPanelButtons.Add(btn_P01)
        ColOfPanelButtons.Add(btn_P02)
        ColOfPanelButtons.Add(btn_P03)
        ColOfPanelButtons.Add(btn_P04)
        ColOfPanelButtons.Add(btn_P05)

        'Definition der Handle Adresse erfolgt in Form_load!!!
        Dim CurBtn As Windows.Forms.Button
        Dim i5 As Integer
        ' Each panel button gets the same click handler and image 0 of the main window's image
        ' list.
        For i5 = 0 To ColOfPanelButtons.Count - 1
            CurBtn = CType(ColOfPanelButtons.Item(i5), Windows.Forms.Button)
            AddHandler CurBtn.Click, AddressOf Me.PanelButtonClick
            'Icon der Btns in Panels zuweisen
            CurBtn.ImageList = frmMainMDI.imgList_TreeViewVM
            CurBtn.ImageIndex = 0
        Next

        'Panel eins wird als Start eingebendfenster verwendet
        btn_P01.PerformClick()

        'Initialisierung
        'System in der Vorschau zeichnen
        PicSystemImage.Left = 5
        PicSystemImage.Top = 405

        'Neues Bitmap festlegen
        CurSysBMP = New Bitmap(800, 450)
        BMPCollection.Clear()
        'Bitmap in Array zuweisen
        BMPCollection.Add(CurSysBMP)

        ' Bitmap in Grafikobjekt einbetten
        PrintArea = Graphics.FromImage(CurSysBMP) 'das Image oder Bitmap-Objektvom Grafikobjekt eingebettet wird

        'Grösse des Graphicobject anpassen (Grösse in Points= 1/72 Zoll= 0.375mm)
        PrintArea.PageUnit = GraphicsUnit.Point

        'Solu.Bitmap auf Bildschirm legen in PicBox
        SoluBMP = New Bitmap(PicErgebnis.ClientSize.Width, PicErgebnis.ClientSize.Height)
        PicErgebnis.Image = SoluBMP


    End Sub

    ''' <summary>
    ''' Accordion switch between the five panels, followed by calculation and drawing for panels 4
    ''' and 5.
    ''' </summary>
    Private Sub PanelButtonClick(ByVal sender As Object, ByVal e As System.EventArgs)
        If TypeOf sender Is System.Windows.Forms.Button Then
            'Button wurde geclickt
            Dim CurButton As System.Windows.Forms.Button = CType(sender, System.Windows.Forms.Button)
            Dim i1 As Integer, i2 As Integer, tmpPanel As Panel

            ' The panel number is the last two characters of the button name converted to Integer,
            ' for example "btn_P03" gives 3.
            CurPanelNr = CType(Strings.Right(CurButton.Name, 2), Integer)
            'Alle Panels vor Curpanelnr verschieben
            For i1 = 1 To 54
                For i2 = 1 To ColOfPanels.Count
                    If i2 <= CurPanelNr Then
                        'nach oben schieben
                        tmpPanel = CType(ColOfPanels.Item(i2 - 1), Panel)
                        If Not (tmpPanel.Tag = 0) Then
                            tmpPanel.Top = tmpPanel.Top - 5
                            If i1 = 54 Then tmpPanel.Tag = 0
                        End If
                    Else
                        tmpPanel = CType(ColOfPanels.Item(i2 - 1), Panel)
                        If (tmpPanel.Tag = 0) Then
                            tmpPanel.Top = tmpPanel.Top + 5
                            If i1 = 54 Then tmpPanel.Tag = 1
                        End If
                    End If
                Next
            Next

            ' Panels 4 and 5 both need results. The check runs only while CalculationDone is
            ' False; afterwards the results already in NachweisM13 are reused.
            If CurPanelNr = 4 Then
                If CalculationDone = False Then
                    Me.Cursor = Cursors.WaitCursor

                    ' The input must be copied into NachweisM13 before the check, because the
                    ' check works only from that structure.
                    get_EingabeParameter()

                    'Nachweis der Verankerung
                    Nachweis_M13_ForAllScrews(NachweisM13)


                    ' The flag is set before the tree is checked, so CheckMainNodes and later
                    ' panel clicks see a finished calculation.
                    CalculationDone = True

                    'Damit der Baum geöffnet werden kann
                    CheckMainNodes(Tree_VM)

                    'Rückänderung Cursor
                    Me.Cursor = Cursors.Default
                End If

            ElseIf CurPanelNr = 5 Then
                ' Same calculation step as for panel 4, in case panel 5 is opened without visiting
                ' panel 4 first.
                If CalculationDone = False Then
                    Me.Cursor = Cursors.WaitCursor

                    get_EingabeParameter()
                    Nachweis_M13_ForAllScrews(NachweisM13)
                    CalculationDone = True
                    CheckMainNodes(Tree_VM)

                    'Rückänderung Cursor
                    Me.Cursor = Cursors.Default
                End If

                '14.04.08
                'Aktuellen Baumknoten einlesen und nur das Bild mit dem Tag ausgeben
                If Tree_VM.SelectedNode IsNot Nothing Then
                    ' The Tag of the selected tree node is the image index passed to
                    ' PaintGraphikM13. If no node is selected, nothing is drawn.
                    Dim CurImgIndex As Integer = CInt(Tree_VM.SelectedNode.Tag)

                    'Klassenübergreiffende Variablen Initialisieren
                    ModulGrafikInitialisieren(PrintArea)
                    ' Both initialisations run before the clear and the paint, so the drawing
                    ' routines work on this form's PrintArea and CurSysBMP.
                    InitialisizePrinterPicDisplay(CurSysBMP)

                    'Bild löschen
                    PrintArea.Clear(Color.White)

                    'Nur das aktuelle Bild anzeigen....
                    PaintGraphikM13(PrintArea, NachweisM13, NameOfCurTBox, True, True, CurImgIndex, True, False)
                    ShowSolutions()
                End If

            End If

            ' The two main menu items are enabled only while panel 5, the result panel, is open.
            If CurPanelNr < 5 Then
                frmMainMDI.MenuItem_0401.Enabled = False
                frmMainMDI.MenuItem_0402.Enabled = False
            Else
                frmMainMDI.MenuItem_0401.Enabled = True
                frmMainMDI.MenuItem_0402.Enabled = True
            End If
        End If

    End Sub

    ''' <summary>
    ''' Copies the form's input into NachweisM13 and, for variant 0, into EinzelLastfall. It
    ''' requires the arrays sized in Load and a selected entry in both FKL combo boxes, because
    ''' SelectedIndex indexes Liste1FKL and Liste2FKL directly. Val turns empty or non-numeric text
    ''' into 0.
    ''' </summary>
    Private Sub get_EingabeParameter()
        'Hier erfolgt die Definition der benötigten Rechenwerte für die Ermittlung der Biegemomente
        NachweisM13.ScherVerbindung.Connection.V_Typ = "HH"

        'Aktueller QuerschnittTeil
        Dim para01 As Integer = 1
        ' Part index 1 takes its geometry, material and FKL from the controls for part 1.
        NachweisM13.QuerschnittsWerte_t0.TQS(para01).QGeo.b = Val(txt_bT1.Text)
        NachweisM13.QuerschnittsWerte_t0.TQS(para01).QGeo.h = Val(txt_hT1.Text)
        NachweisM13.QuerschnittsWerte_t0.TQS(para01).QGeo.QuerschnittsID = 1
        ' Part 1's centroid distance is half its height, for example h = 10 gives z0i = 5.
        NachweisM13.QuerschnittsWerte_t0.TQS(para01).z0i = NachweisM13.QuerschnittsWerte_t0.TQS(para01).QGeo.h / 2
        'Benötigt zum Auslesen der Festigkeiten
        NachweisM13.QuerschnittsWerte_t0.TQS(para01).SelMat.Mat = get_MaterialListIndex(CStr(Me.dd_MatBauteil1.SelectedItem))
        ' Liste1FKL belongs to dd_FKLBauteil1, so both are indexed by the same SelectedIndex.
        NachweisM13.QuerschnittsWerte_t0.TQS(para01).SelMat.FKL_ID = Liste1FKL(Me.dd_FKLBauteil1.SelectedIndex).Index
        NachweisM13.QuerschnittsWerte_t0.TQS(para01).SelMat.NameFKL = Liste1FKL(Me.dd_FKLBauteil1.SelectedIndex).Name
        ' The angle comes from txt_AlfaSr, which VarianteEinschraubWinkel_Changed fills from a
        ' radio button Tag. Both parts get the same screw values.
        NachweisM13.QuerschnittsWerte_t0.TQS(para01).VM.VM_ParaM03.ALFA_VM_GRAD = Val(txt_AlfaSr.Text)
        NachweisM13.QuerschnittsWerte_t0.TQS(para01).VM.VM_ParaM03.VMKopf.ParaWT.ALFA_Grad = 0
        NachweisM13.QuerschnittsWerte_t0.TQS(para01).VM.VM_ParaM03.VMSchaft.ParaWT.ALFA_Grad = 0
        NachweisM13.QuerschnittsWerte_t0.TQS(para01).VM.eVM = Val(txt_eSr.Text)
        NachweisM13.QuerschnittsWerte_t0.TQS(para01).VM.VM_ParaM03.Setztiefe = Val(txt_sSr.Text)
        NachweisM13.QuerschnittsWerte_t0.TQS(para01).VM.VM_ParaM03.VM_Grp = 5
        NachweisM13.QuerschnittsWerte_t0.TQS(para01).VM.VM_ParaM03.MainParas.VM_ID = 472
        NachweisM13.QuerschnittsWerte_t0.TQS(para01).VM.VM_ParaM03.von1zu2 = True


        'Aktueller QuerschnittTeil
        Dim para02 As Integer = 0
        ' Part index 0 takes the controls for part 2.
        NachweisM13.QuerschnittsWerte_t0.TQS(para02).QGeo.b = Val(txt_bT2.Text)
        NachweisM13.QuerschnittsWerte_t0.TQS(para02).QGeo.h = Val(txt_hT2.Text)
        NachweisM13.QuerschnittsWerte_t0.TQS(para02).QGeo.QuerschnittsID = 1
        ' Part 2 sits below part 1, so its centroid distance is h1 + h2/2. For example, h1 = 10
        ' and h2 = 20 give 10 + 10 = 20.
        NachweisM13.QuerschnittsWerte_t0.TQS(para02).z0i = NachweisM13.QuerschnittsWerte_t0.TQS(para01).QGeo.h + NachweisM13.QuerschnittsWerte_t0.TQS(para02).QGeo.h / 2
        'Benötigt zum Auslesen der Festigkeiten
        NachweisM13.QuerschnittsWerte_t0.TQS(para02).SelMat.Mat = get_MaterialListIndex(CStr(Me.dd_MatBauteil2.SelectedItem))
        ' Liste2FKL belongs to dd_FKLBauteil2.
        NachweisM13.QuerschnittsWerte_t0.TQS(para02).SelMat.FKL_ID = Liste2FKL(Me.dd_FKLBauteil2.SelectedIndex).Index
        NachweisM13.QuerschnittsWerte_t0.TQS(para02).SelMat.NameFKL = Liste2FKL(Me.dd_FKLBauteil2.SelectedIndex).Name
        ' These screw values are the same as for part 1.
        NachweisM13.QuerschnittsWerte_t0.TQS(para02).VM.VM_ParaM03.ALFA_VM_GRAD = Val(txt_AlfaSr.Text)
        NachweisM13.QuerschnittsWerte_t0.TQS(para02).VM.VM_ParaM03.VMKopf.ParaWT.ALFA_Grad = 0
        NachweisM13.QuerschnittsWerte_t0.TQS(para02).VM.VM_ParaM03.VMSchaft.ParaWT.ALFA_Grad = 0
        NachweisM13.QuerschnittsWerte_t0.TQS(para02).VM.eVM = Val(txt_eSr.Text)
        NachweisM13.QuerschnittsWerte_t0.TQS(para02).VM.VM_ParaM03.Setztiefe = Val(txt_sSr.Text)
        NachweisM13.QuerschnittsWerte_t0.TQS(para02).VM.VM_ParaM03.VM_Grp = 5
        NachweisM13.QuerschnittsWerte_t0.TQS(para02).VM.VM_ParaM03.MainParas.VM_ID = 472
        NachweisM13.QuerschnittsWerte_t0.TQS(para02).VM.VM_ParaM03.von1zu2 = True

        'Bestimmung der Zusatzeingaben
        'Schalenseite ist oben
        NachweisM13.Eingabe.TopToBottom = True
        'Dicke der Schalung für Umrechnung zul Mv-werte
        NachweisM13.Eingabe.t_Schalung = 0

        'Variante der ein/zwei Schrauben einer Verbindung
        NachweisM13.Eingabe.Var_sVM = 0


        'Variante des Einschraubwinkels der Schrauben
        NachweisM13.Eingabe.Var_AlfaVM = CInt(Val(get_SelectedRadioButton(grp22).Tag))

        'Veriante der Biegemomentvariationen
        NachweisM13.Eingabe.Var_eVM = CInt(Val(get_SelectedRadioButton(grp23).Tag))

        'Biegemoment in Schraubenreihe (Schalungsdicke muss auf Null gesetzt werden)
        NachweisM13.Eingabe.e0_VM = Val(txt_eSr.Text)
        '******************************************************************************************************************************

        'Variante der Bemessungsvariante (31A / 31B bzw. aufgelöst)
        NachweisM13.Eingabe.Var_Bem = CInt(Val(get_SelectedRadioButton(grp31).Tag))


        'Einschraubtiefe SchraubReihe
        NachweisM13.Eingabe.sVM = Val(txt_sSr.Text)

        ' The span is multiplied by 100 and the loads are divided by 100. For example, 5 gives
        ' L_Sys = 500 and 2.5 gives g = 0.025.
        NachweisM13.Eingabe.L_Sys = Val(txt_LSys.Text) * 100
        NachweisM13.Eingabe.g = Val(txt_g.Text) / 100
        NachweisM13.Eingabe.q1 = Val(txt_q1.Text) / 100
        NachweisM13.Eingabe.q2 = Val(txt_q2.Text) / 100

        '*** Nutzungsklasse (NKL) 

        'Index
        NachweisM13.Eingabe.IndexNKL = get_NKL(txt_NKL.Text)

        ' IndexNKL 0 gives an empty NKL text. Otherwise the text is the Tag of the control whose
        ' name txt_NKL holds.
        If NachweisM13.Eingabe.IndexNKL = 0 Then
            NachweisM13.Eingabe.NKL_Text = ""
        Else
            NachweisM13.Eingabe.NKL_Text = Get_Control(Me, txt_NKL.Text).Tag
        End If


        NachweisM13.QuerschnittsWerte_t0.QuerschnittID = 103

        'Für Variante 31A_T (auch Varianten31A_T1, 31A_T2 ...)
        Select Case NachweisM13.Eingabe.Var_Bem
            ' Variant 0 builds three load cases at indices 1 to 3: the dead load with KLED 1, then
            ' two live loads whose KLED is read from btn_31 and btn_32. Each case gets a fresh SG
            ' array with bounds 1 and AnzIntervalle.
            Case 0
                'Variante 31A_T
                '----------------------------------
                Dim par0 As Integer = 1
                EinzelLastfall(par0).ID_LF = 0
                EinzelLastfall(par0).KLED = 1
                EinzelLastfall(par0).LGrp = 0
                EinzelLastfall(par0).Beschreibung = lab_t31head.Text
                ' The SG array is created new on each call, so results from an earlier input are
                ' not carried over.
                EinzelLastfall(par0).SG = New StatikVVStabSchnittgroessen(1, AnzIntervalle) {}
                EinzelLastfall(par0).Aussergew = False

                '1.Nutzlast
                '-----------------
                Dim par1 As Integer = 2
                EinzelLastfall(par1).ID_LF = 1
                EinzelLastfall(par1).KLED = get_KLED_fromButton(Me.btn_31)
                EinzelLastfall(par1).LGrp = 0
                EinzelLastfall(par1).Beschreibung = lab_t32head.Text
                EinzelLastfall(par1).SG = New StatikVVStabSchnittgroessen(1, AnzIntervalle) {}
                EinzelLastfall(par1).Aussergew = False


                '2.Nutzlast(Begleitlast)
                '---------------------------
                Dim par2 As Integer = 3
                EinzelLastfall(par2).ID_LF = 2
                EinzelLastfall(par2).KLED = get_KLED_fromButton(Me.btn_32)
                EinzelLastfall(par2).LGrp = 0
                EinzelLastfall(par2).Beschreibung = lab_t39head.Text
                EinzelLastfall(par2).SG = New StatikVVStabSchnittgroessen(1, AnzIntervalle) {}
                EinzelLastfall(par2).Aussergew = False
                ' The bar array is re-created with bound 1 and the effective length is set to the
                ' system span.
                ReDim StatischesSystem.Staebe(1)
                NachweisM13.QuerschnittsWerte_t0.L_ef = NachweisM13.Eingabe.L_Sys


            ' Variants 1 and 2 set nothing here, so EinzelLastfall and L_ef keep their earlier
            ' values.
            Case 1
                'Festlegung der Spannweite erfolgt nach DIN (Siehe Nachweis03)

            Case 2
                'Eingaben der Schnittgrössen erfolgt direkt

                'Normalkraft; Querkraft; Biegemoment

        End Select
    End Sub

    ''' <summary>
    ''' CheckedChanged fires for both the button losing and the button gaining the check. Only the
    ''' checked one writes its name, but RadioButtonCheckedChanced runs for both.
    ''' </summary>
    Private Sub optNKL_Changed(ByVal sender As Object, ByVal e As System.EventArgs)
        If TypeOf sender Is System.Windows.Forms.RadioButton Then
            Dim CurOpt As RadioButton = CType(sender, RadioButton)
            If CurOpt.Checked = True And Not txt_NKL.Text = CurOpt.Name Then
                txt_NKL.Text = CurOpt.Name
            End If
            RadioButtonCheckedChanced(CurOpt)
        End If
    End Sub

    ''' <summary>
    ''' Same pattern for the LED group, with txt_LED as the mirror box.
    ''' </summary>
    Private Sub optLED_Changed(ByVal sender As Object, ByVal e As System.EventArgs)
        If TypeOf sender Is System.Windows.Forms.RadioButton Then
            Dim CurOpt As RadioButton = CType(sender, RadioButton)
            If CurOpt.Checked = True And Not txt_LED.Text = CurOpt.Name Then
                txt_LED.Text = CurOpt.Name
            End If
            RadioButtonCheckedChanced(CurOpt)
        End If
    End Sub

    ''' <summary>
    ''' Mirrors the choice in txt_sSrVar and enables or clears the depth box.
    ''' </summary>
    Private Sub VarianteEinschraubTiefe_Changed(ByVal sender As Object, ByVal e As System.EventArgs)
        If TypeOf sender Is System.Windows.Forms.RadioButton Then
            Dim CurOpt As RadioButton = CType(sender, RadioButton)
            If CurOpt.Checked = True And Not txt_sSrVar.Text = CurOpt.Name Then
                txt_sSrVar.Text = CurOpt.Name
            End If
            RadioButtonCheckedChanced(CurOpt)
            ' Only opt21C opens the depth box; any other choice clears and locks txt_sSr.
            If Me.opt21C.Checked Then
                txt_sSr.Enabled = True
            Else
                txt_sSr.Text = ""
                'Textbox sperren
                txt_sSr.Enabled = False
            End If
            'in Grafkik umsetzen
            Me.PicSystemImage.Invalidate()
        End If

    End Sub

    ''' <summary>
    ''' Runs for the sender whether it was checked or unchecked. The angle box stays locked and
    ''' receives the sender's Tag as text.
    ''' </summary>
    Private Sub VarianteEinschraubWinkel_Changed(ByVal sender As Object, ByVal e As System.EventArgs)
        If TypeOf sender Is System.Windows.Forms.RadioButton Then
            Dim CurOpt As RadioButton = CType(sender, RadioButton)
            If CurOpt.Checked = True And Not txt_AlfaSrVar.Text = CurOpt.Name Then
                txt_AlfaSrVar.Text = CurOpt.Name
            End If
            RadioButtonCheckedChanced(CurOpt)
            txt_AlfaSr.Enabled = False
            txt_AlfaSr.Text = CStr(CurOpt.Tag)
            Me.PicSystemImage.Invalidate()
        End If
    End Sub

    ''' <summary>
    ''' Only mirrors the name into txt_eSrVar. The value used is read later from the Tag of the
    ''' selected radio button.
    ''' </summary>
    Private Sub VarianteVMAbstand_Changed(ByVal sender As Object, ByVal e As System.EventArgs)
        If TypeOf sender Is System.Windows.Forms.RadioButton Then
            Dim CurOpt As RadioButton = CType(sender, RadioButton)
            If CurOpt.Checked = True And Not txt_eSrVar.Text = CurOpt.Name Then
                txt_eSrVar.Text = CurOpt.Name
            End If
            RadioButtonCheckedChanced(CurOpt)
        End If
    End Sub

    ''' <summary>
    ''' Switches the input set. opt31A needs g, q1 and LSys. Any other option needs L_ef, and Md, Vd
    ''' and nd only with opt31B. Otherwise those three are cleared and locked.
    ''' </summary>
    Private Sub BemessungsVariante_Changed(ByVal sender As Object, ByVal e As System.EventArgs)
        If TypeOf sender Is System.Windows.Forms.RadioButton Then

            Dim CurOpt As RadioButton = CType(sender, RadioButton)
            If CurOpt.Checked = True And Not txt_BemVar.Text = CurOpt.Name Then
                txt_BemVar.Text = CurOpt.Name
            End If
            RadioButtonCheckedChanced(CurOpt)
            If Me.opt31A.Checked Then
                'Textbox freischalten
                panel31A.Visible = True
                panel31B.Visible = False

                With Me

                    Dim Enabled_31A As Boolean = True
                    Dim Enabled_31B As Boolean = False
                    Dim Enabled_31_Both As Boolean = False

                    'Leerung Textboxen von 31B
                    .txt_Md.Text = ""
                    .txt_Vd.Text = ""
                    .txt_nd.Text = ""
                    .txt_L_ef.Text = ""

                    ' Each MustInput change is followed by Check_CurrentTextBox, so the error
                    ' marker follows the new requirement at once.
                    .txt_g.MustInput = Enabled_31A
                    Check_CurrentTextBox(.txt_g)

                    .txt_q1.MustInput = Enabled_31A
                    Check_CurrentTextBox(.txt_q1)

                    .txt_LSys.MustInput = Enabled_31A
                    Check_CurrentTextBox(.txt_LSys)

                    .txt_Md.Enabled = Enabled_31B
                    .txt_Md.MustInput = Enabled_31B
                    Check_CurrentTextBox(.txt_Md)

                    .txt_Vd.Enabled = Enabled_31B
                    .txt_Vd.MustInput = Enabled_31B
                    Check_CurrentTextBox(.txt_Vd)

                    .txt_nd.Enabled = Enabled_31B
                    .txt_nd.MustInput = Enabled_31B
                    Check_CurrentTextBox(.txt_nd)

                    ' L_ef is optional in variant 31A and required in both other variants.
                    .txt_L_ef.MustInput = Enabled_31_Both
                    Check_CurrentTextBox(.txt_L_ef)

                End With


            Else
                ' Leaving variant 31A clears its load and span input.
                txt_g.Text = ""
                txt_q1.Text = ""
                txt_LSys.Text = ""

                'Eingabefenster umschalten
                panel31A.Visible = False
                panel31B.Visible = True

                With Me

                    Dim Enabled_31A As Boolean = False
                    Dim Enabled_31B As Boolean
                    Dim Enabled_31_Both As Boolean = True

                    ' Only opt31B takes section forces directly. The remaining option clears and
                    ' locks those boxes.
                    If .opt31B.Checked Then
                        Enabled_31B = True
                    Else
                        'Leerung Textboxen
                        '----------------------
                        .txt_Md.Text = ""
                        .txt_Vd.Text = ""
                        .txt_nd.Text = ""
                        Enabled_31B = False
                    End If

                    .txt_g.MustInput = Enabled_31A
                    Check_CurrentTextBox(.txt_g)

                    .txt_q1.MustInput = Enabled_31A
                    Check_CurrentTextBox(.txt_q1)

                    .txt_LSys.MustInput = Enabled_31A
                    Check_CurrentTextBox(.txt_LSys)

                    .txt_Md.Enabled = Enabled_31B
                    .txt_Md.MustInput = Enabled_31B
                    Check_CurrentTextBox(.txt_Md)

                    .txt_Vd.Enabled = Enabled_31B
                    .txt_Vd.MustInput = Enabled_31B
                    Check_CurrentTextBox(.txt_Vd)

                    .txt_nd.Enabled = Enabled_31B
                    .txt_nd.MustInput = Enabled_31B
                    Check_CurrentTextBox(.txt_nd)

                    .txt_L_ef.MustInput = Enabled_31_Both
                    Check_CurrentTextBox(.txt_L_ef)

                End With

            End If


            ' Runs after all boxes are rechecked, then the system preview is redrawn.
            continueCheck(3)
            Me.PicSystemImage.Invalidate()
        End If

    End Sub

    ''' <summary>
    ''' Validates the box first, then shows its ErrorNr through the error provider.
    ''' </summary>
    Private Sub Check_CurrentTextBox(ByVal TBox As MyTextBox)
        Check_InputTextBox(TBox)
        SET_ErrorProvider(TBox, TBox.ErrorNr)
    End Sub

    ''' <summary>
    ''' Depth first: children are handled before the control itself, so every MyTextBox at any
    ''' nesting depth gets the handlers and is added to ColOfMyControlInM13.
    ''' </summary>
    Private Sub DEFINE_LokalHandler(ByVal CurControl As Control)
        ' A nonzero Count converts to True, so leaf controls skip the recursion.
        If CurControl.Controls.Count Then
            Dim tmpCurControl As Control
            For Each tmpCurControl In CurControl.Controls
                DEFINE_LokalHandler(tmpCurControl)
            Next tmpCurControl
        End If

        If TypeOf CurControl Is MyTextBox Then
            Dim tmpTBox As MyTextBox = CType(CurControl, MyTextBox)
            AddHandler tmpTBox.Enter, AddressOf Me.TBoxM13Enter
            AddHandler tmpTBox.TextChanged, AddressOf Me.TBoxM13TextChanged
            AddHandler tmpTBox.Leave, AddressOf Me.TBoxM13Leave

            ColOfMyControlInM13.Add(tmpTBox)
        End If
    End Sub

    ''' <summary>
    ''' Any combo box whose name is not dd_MatBauteil1 is handled as part 2. Only the two material
    ''' combo boxes have this handler.
    ''' </summary>
    Private Sub MatBauteil_Selected(ByVal sender As Object, ByVal e As System.EventArgs)

        'Festigkeitsklasse Schraube anpassen
        'FKL anpassen

        If TypeOf sender Is ComboBox Then
            Dim CurListBox As ComboBox = CType(sender, ComboBox)
            If CurListBox.Name = "dd_MatBauteil1" Then
                'FKL Coombobox anpassen
                listeFKLInitialisieren(dd_FKLBauteil1, get_MaterialListIndex(CStr(CurListBox.SelectedItem)), 1)
                ' The FKL list for part 1 is refilled first with list number 1. Then the selected
                ' material index is stored as text in txt_MatBauteil1.
                txt_MatBauteil1.Text = CStr(CurListBox.SelectedIndex)

            Else
                'FKL Coombobox anpassen
                listeFKLInitialisieren(dd_FKLBauteil2, get_MaterialListIndex(CStr(CurListBox.SelectedItem)), 2)
                ' The same steps for part 2, with list number 2 and txt_MatBauteil2.
                txt_MatBauteil2.Text = CStr(CurListBox.SelectedIndex)

            End If
        End If
    End Sub

End Class
