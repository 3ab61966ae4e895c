Imports System.Windows.Forms

Partial Public Class frm_Modul08
    '****************************************************************************
    '* Aufzählung aller benötigten Input-Größen
    '* 
    '*  h : Trägerhöhe
    '*  b : Trägerbreite
    '*  a : Durchbruchlänge
    '*  d : Durchbruchhöhe
    '*  ru: Resthöhe unten
    '*  ro: Resthöhe oben
    '*  c : Abstand Ausklinkungsrand vom Auflager
    '*  V : Auflagerkraft
    '****************************************************************************

#Region "Class Wide Variables"
    Private ColOfPanels As New ArrayList                        'Beinhaltet die verschiedenen Panels
    Private ColOfPanelButtons As New ArrayList                  'Beinhaltet die Buttons der verschiedenen Panels
    Private OldButton As RadioButton                            'Wird für den farblichen MouseOver-Effekt benötigt
    Private CheckedButton As RadioButton                        'Wird für den farblichen checked-Effekt benötigt
    Private NachweisM08 As Mod_StatikAusklinkung.Statik_Ausklinkung 'Nachweisstruktur
    Private ColOfMyControlInM08 As New ArrayList                'Enthält alle MyControl-Elemente aus dem Modul08
    Private NameOfCurTBox As String                             'Beinhaltet die aktuelle Textbox
    Private CurPanelNr As Integer                               'Beinhaltet die aktuelle Panelnummer
    Private CalculationDone As Boolean = False                  'Enthält die Info, ob die Berechnung bereits einmal gemacht wurde
    Private SoluBMP As Bitmap                                   'Bitmap für den Ergebnisausdruck
    Private PrintArea As System.Drawing.Graphics                'Graphik-Element für die Bitmap des Ergebnisausdrucks
    Private CurSysBMP As Drawing.Image
#End Region

#Region "Windows Form Designer generated code "
    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub
#End Region

    Private Sub frm_Modul08_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        '************************************************************************* 
        '  VB: Prozedur, die beim Laden des Forms ausgeführt wird
        '************************************************************************* 
        txt_b.Select(1, txt_b.TextLength)

        '****************************************************************
        ' Erstmalig wird die Back- und Fensterfarbe des Modus angeglichen.
        ' Dies geschieht mit Hilfe einer globalen Variablen, denn sie so
        ' für den gesamten Modulablauf benötigt wird.
        '*****************************************************************
        Me.BackColor = GlobalBackroundColor

        '********************************************************************************
        '* Anfügen der CheckedChanged-Event-Handler an alle RadioButtons der Gruppen NKL und LED
        '********************************************************************************
        Dim i, j As Integer
        Dim ctl As Control
        Dim ctlRadioButton As RadioButton
        Dim CurPanel As Panel
        For Each ctl In grp_NKL.Controls
            If TypeOf (ctl) Is RadioButton Then
                ctlRadioButton = ctl
                ' The MyTextBox handlers are attached only further down. Setting the default
                ' option here and writing txt_NKL therefore does not yet run the text box checks.
                AddHandler ctlRadioButton.CheckedChanged, AddressOf optNKL_Changed
            End If
        Next
        opt_NKL1.Checked = True
        ' txt_NKL holds the name of the checked radio button, not a number. get_NKL and
        ' Get_Control find the value and the label from that name.
        txt_NKL.Text = "opt_NKL1"

        For Each ctl In grp_LED.Controls
            If TypeOf (ctl) Is RadioButton Then
                ctlRadioButton = ctl
                AddHandler ctlRadioButton.CheckedChanged, AddressOf optLED_Changed
            End If
        Next
        opt_LED1.Checked = True
        txt_LED.Text = "opt_LED1"

        '********************************************************************************
        '* Materialliste initialisieren
        '********************************************************************************
        ListeMaterialItialisieren(dd_MatTraeger, "Modul08")

        '********************************************************************************
        '* Jedes Control durchlaufen und den MyTextBoxen die Ereignis-Handler anfügen
        '********************************************************************************
        Dim ctrl As Control
        ' This recurses through all nested panels and group boxes. Every MyTextBox on the form
        ' gets the handlers and is collected in ColOfMyControlInM08, which the panel error checks
        ' walk.
        For Each ctrl In Me.Controls
            DEFINE_LokalHandler(ctrl)
        Next ctrl

        '********************************************************************************
        '* Das Treeview mit deb Daten initialsieren
        '********************************************************************************
        VM_TreeInitialisieren(Tree_VM, "")

        '********************************************************************************
        '* Teilt jedem Panel die gleiche Größe zu
        '********************************************************************************
        MainPanelM08.Left = 0
        ' The button panel takes the bottom 270 pixels of the client area, and the sketch fills
        ' the space above it.
        MainPanelM08.Top = Me.ClientSize.Height - 270
        MainPanelM08.Height = 270
        MainPanelM08.Width = 765
        ColOfPanels.Add(P01)
        ColOfPanels.Add(P02)
        ColOfPanels.Add(P03)
        ColOfPanels.Add(P04)
        ColOfPanels.Add(P05)
        For j = 0 To ColOfPanels.Count - 1
            CurPanel = ColOfPanels(j)
            With CurPanel
                .Top = 0
                .Left = 125
                .Visible = False
            End With
        Next
        '********************************************************************************
        '* Fügt jeden Button einem Buttoncollecor hinzu
        '********************************************************************************
        ColOfPanelButtons.Add(btn_P01)
        ColOfPanelButtons.Add(btn_P02)
        ColOfPanelButtons.Add(btn_P03)
        ColOfPanelButtons.Add(btn_P04)
        ColOfPanelButtons.Add(btn_P05)
        Dim CurButton As RadioButton
        For i = 0 To ColOfPanelButtons.Count - 1
            CurButton = ColOfPanelButtons(i)
            With CurButton
                AddHandler .Click, AddressOf Me.PanelButtonClick
                AddHandler .MouseMove, AddressOf Me.btn_MouseMove
                AddHandler .MouseLeave, AddressOf Me.btn_MouseLeave
                .ImageList = frmMainMDI.imgList_Buttons
                ' A Tag of "NONE" leaves the button without an image. Otherwise Val(Tag) is the
                ' base image index that continueCheck works with.
                If Not .Tag = "NONE" Then
                    .ImageIndex = Val(.Tag)
                End If
                .Top = i * 45
                .Left = 0
            End With
        Next
        ' This must come after ColOfPanels is filled and the click handler is attached, since
        ' PanelButtonClick indexes ColOfPanels to show panel 1 at start.
        btn_P01.PerformClick()

        '****************************************************************
        ' Setzt die Größe der OD Graphik
        '*****************************************************************
        With PicSystemImage
            .Left = 0
            .Width = Me.ClientSize.Width
            .Top = 0
            .Height = Me.ClientSize.Height - 270
        End With
        '**************************************************
        'Initiallisierug der ersten Bitmap
        ' * Da die Größe der obere Grafik sich während des
        '   Moduls nicht mehr ändern wird wird die Initiallisierung
        '   der CurSysBMP nur hier gemacht.
        '**************************************************
        CurSysBMP = New Bitmap(PicSystemImage.Width, PicSystemImage.Height)
        ' The collection is cleared first, so it holds only this module's bitmap.
        BMPCollection.Clear()
        BMPCollection.Add(CurSysBMP)                                           'Fügt die BMP der BMP-Collection hinzu. 

        '**************************************************
        ' Die SolutionBitmap wird böse hin und her geschickt.
        ' Erstens für die Ausgabe am Screen
        ' Zweitens für den Ausdruck
        '**************************************************
        PrintArea = Graphics.FromImage(CurSysBMP)                              'Erstellt die BMP-Graphik für den Ausdruck
        ' Drawing units on this bitmap are points (1/72 inch), not pixels.
        PrintArea.PageUnit = System.Drawing.GraphicsUnit.Point

        ' The result bitmap matches the client area of PicErgebnis. ShowSolutions draws into it
        ' and refreshes the box to show it.
        SoluBMP = New Bitmap(PicErgebnis.ClientSize.Width, PicErgebnis.ClientSize.Height)
        PicErgebnis.Image = SoluBMP

        PicSystemImage.Invalidate()

    End Sub

#Region "Notwendige Before Changed / After Changed- bzw. Button-Routinen"
    Private Sub PanelButtonClick(ByVal sender As Object, ByVal e As EventArgs)
        '************************************************************************
        '  VB:       Prozedur, die den Hauptbuttonwechsel verwaltet
        '  Erstellt: 08.02.2008            letzte Änderung: 13.03.2008
        '************************************************************************
        Dim i As Integer
        Dim CurButton As RadioButton                                           'Hilfsvariable
        Dim CurPanel As Panel                                                  'Hilfsvariable
        Dim CurTreeNodeTag As Integer                                          'Hilfsvariable

        If TypeOf (sender) Is RadioButton Then

            '**************************************************
            '* Hole den ausgewählten Button und färbe ihn ein
            '**************************************************
            CurButton = sender

            ' Only one panel button carries the checked colour, so the previous one is reset
            ' first.
            If Not IsNothing(CheckedButton) Then
                CheckedButton.BackColor = SystemColors.Control
            End If

            CurButton.BackColor = Color.FromArgb(0, 255, 255)
            CheckedButton = CurButton
            '**************************************************
            '* Hole die Indexnummer des Buttons und zeige das 
            '* entsprechende Panel
            '**************************************************
            CurPanelNr = Microsoft.VisualBasic.Right(CurButton.Name, 2)
            CurPanel = ColOfPanels.Item(CurPanelNr - 1)
            CurPanel.Visible = True
            '**************************************************
            '* Verstecke alle anderen Panels
            '**************************************************
            For i = 0 To ColOfPanels.Count - 1
                If Not (i = CurPanelNr - 1) Then CType(ColOfPanels.Item(i), Panel).Visible = False
            Next i
            ' The calculation runs at most once until an input change resets CalculationDone, so
            ' switching between panels 4 and 5 does not recalculate. Only this path refreshes the
            ' tree check marks with CheckMainNodes.
            If CurPanelNr = 4 Then
                '**************************************
                '* PANEL04 = Verbindungsmittel
                '**************************************
                If Not CalculationDone Then
                    Me.Cursor = Cursors.WaitCursor                             'Mache aus dem Mauszeiger eine Stundenglas
                    NachweisM08.Eingabe = get_EingabeParameter()               'Hole die Eingabeparameter
                    Nachweis_Ausklinkung(NachweisM08)                             'Starte die Nachweisberechnung
                    CalculationDone = True                                     'Die Berechnung ist durchgelaufen
                    CheckMainNodes(Tree_VM)                                    'Stelle im Treeview fest, ob dort ein Häkchen gesetzt wird, oder nicht
                    Me.Cursor = Cursors.Default                                'Mache aus dem Mauszeiger einen Pfeil
                End If
            ElseIf CurPanelNr = 5 Then
                '**************************************
                '* PANEL05 = Ausgabeprotokoll
                '**************************************
                If Not CalculationDone Then
                    Me.Cursor = Cursors.WaitCursor                             'Mache aus dem Mauszeiger eine Stundenglas
                    NachweisM08.Eingabe = get_EingabeParameter()               'Hole die Eingabeparameter
                    Nachweis_Ausklinkung(NachweisM08)                             'Starte die Nachweisberechnung
                    CalculationDone = True                                     'Die Berechnung ist durchgelaufen
                    Me.Cursor = Cursors.Default                                'Mache aus dem Mauszeiger einen Pfeil
                End If
                ' The drawing and the results need a fastener node selected in Tree_VM, since its
                ' Tag is read directly. Without one they are skipped.
                If Tree_VM.SelectedNode IsNot Nothing Then
                    CurTreeNodeTag = Tree_VM.SelectedNode.Tag
                    ' The print sketch is drawn into CurSysBMP through the field PrintArea, not onto
                    ' the screen. The graphics are initialised, the bitmap is cleared to white and
                    ' then painted with all drawing flags set, before the result text is produced.
                    ModulGrafikInitialisieren(PrintArea)
                    InitialisizePrinterPicDisplay(CurSysBMP)
                    PrintArea.Clear(Color.White)
                    PaintGraphikM08(PrintArea, NachweisM08, NameOfCurTBox, True, True, CurTreeNodeTag, True)
                    ShowSolutions()
                End If
            End If

            '**************************************
            '* Menüs entsprechend freigeben oder sperren
            '**************************************
            If CurPanelNr < 5 Then
                ' The two main-menu items are enabled only while the output panel 5 is shown.
                frmMainMDI.MenuItem_0401.Enabled = False
                frmMainMDI.MenuItem_0402.Enabled = False
            Else
                frmMainMDI.MenuItem_0401.Enabled = True
                frmMainMDI.MenuItem_0402.Enabled = True
            End If
        End If
    End Sub
    Private Function get_EingabeParameter() As Mod_StatikAusklinkung.Statik_Ausklinkung_Eingabe
        '************************************************************************
        '  VB: Funktion zur Rückgabe der Eingabedaten für NachweisM08
        '************************************************************************
        With get_EingabeParameter
            .h = Val(txt_h.Text)
            .b = Val(txt_b.Text)
            .h_e = Val(txt_h_e.Text)
            .c = Val(txt_c.Text)
            .eps = Val(txt_eps.Text)
            ' A strength class must be selected, since its list index is used directly.
            .MatIndex = Liste1FKL(dd_FKLTraeger.SelectedIndex).Index

            .LED = get_LED(txt_LED.Text)
            ' A code of 0 means no option button matched. The label text is then left empty rather
            ' than looked up.
            If (.LED = 0) Then
                .LED_Text = ""
            Else
                .LED_Text = Get_Control(Me, txt_LED.Text).Text            'Text des gewählten RadioButtons
            End If

            .NKL = get_NKL(txt_NKL.Text)                               'Hier wird die Nutzungsklasse herausgefieselt
            If (.NKL = 0) Then
                .NKL_Text = ""
            Else
                .NKL_Text = Get_Control(Me, txt_NKL.Text).Text            'Text des gewählten RadioButtons
            End If
            If (dd_MatTraeger.SelectedIndex = -1) Then
                .MatName = ""                                         'Hole die Materialdaten.
            Else
                .MatName = dd_MatTraeger.SelectedItem
            End If
            If (dd_FKLTraeger.SelectedIndex = -1) Then
                .MatFKL = ""
            Else
                .MatFKL = dd_FKLTraeger.SelectedItem
            End If

            .V_d = Val(txt_V_d.Text)

            .TabM1Grp = get_MaterialListIndex(dd_MatTraeger.SelectedItem).IndexTabM1
            .MatGrpIndex = get_MaterialListIndex(dd_MatTraeger.SelectedItem).Index
        End With
    End Function              'Holt die Eingabeparameter für den Ausklinkungsnachweis
    Private Sub optNKL_Changed(ByVal sender As Object, ByVal e As EventArgs)

        '************************************************************************
        '  VB: Eigenschaftsfenster OptionNKL 
        '  Erstellt 04.04.2008           letzte Änderung 05.04.2008
        '  Geänderte lokale Variable die nun nicht mehr in der ersten Textbox
        '  die Info-Größe für den Value enthält, sondern den Tag.
        '************************************************************************
        If TypeOf (sender) Is RadioButton Then
            Dim currbutton As RadioButton
            currbutton = sender
            ' The names are compared first, so TextChanged, and with it the input check, is only
            ' raised when the stored name really changes. CheckedChanged fires both for the button
            ' being checked and for the one being unchecked.
            If (Not (txt_NKL.Text = currbutton.Name)) Then txt_NKL.Text = currbutton.Name

            RadioButtonCheckedChanced(currbutton)

        End If
    End Sub
    Private Sub optLED_Changed(ByVal sender As Object, ByVal e As EventArgs)

        '************************************************************************
        '  VB: Eigenschaftsfenster OptionLED 
        '  Erstellt 04.04.2008           letzte Änderung 05.04.2008
        '  Geänderte lokale Variable die nun nicht mehr in der ersten Textbox
        '  die Info-Größe für den Value enthält, sondern den Tag.
        '************************************************************************

        If TypeOf (sender) Is RadioButton Then
            Dim currbutton As RadioButton
            currbutton = sender
            If (Not (txt_LED.Text = currbutton.Name)) Then txt_LED.Text = currbutton.Name

            RadioButtonCheckedChanced(currbutton)

        End If
    End Sub

    Private Sub DEFINE_LokalHandler(ByVal CurControl As Control)
        '************************************************************************
        '  VB: Prozedur, die die eigenen MyControl-Ereignis-Handler belegt
        '  Erstellt: 20.08.2007        letzte Änderung: 08.02.2008
        '************************************************************************
        Dim tmptxt As MyControls.MyTextBox
        Dim subCtrl As Control                                                        'Hilfsvariable, die später durch eine rekursive Sub neu besetzt wird.
        '************************************************************************
        '  Falls das Control Elemente enthält, soll die Prozedur 
        '  mit der betreffenden Collection rekursive aufzerufen werden
        '************************************************************************
        If CurControl.Controls.Count Then
            For Each subCtrl In CurControl.Controls
                ' Rekursive Sub-Aufruf
                DEFINE_LokalHandler(subCtrl)
            Next
        End If


        If TypeOf (CurControl) Is MyControls.MyTextBox Then
            tmptxt = CurControl

            AddHandler tmptxt.Enter, AddressOf Me.TBoxM08Enter                      'Bei Eintritt
            AddHandler tmptxt.TextChanged, AddressOf Me.TBoxM08TextChanged            'Bei Veränderung
            AddHandler tmptxt.Leave, AddressOf Me.TBoxM08Leave                      'Bei Verlassen

            ColOfMyControlInM08.Add(tmptxt)                                     'Fügt die MyControls der Collection ColOfMyControlInM08 hinzu
        End If
    End Sub                          'Fügt die Ereignis-Handler an die MyControls an
    Private Sub TBoxM08Enter(ByVal sender As Object, ByVal e As EventArgs)
        '************************************************************************
        '  VB:       Sub, die als Reaktion auf einen Textbox-Enter die Anzeige der Bilder steuert.
        '  Erstellt: 20.08.2007      letzte Änderung 04.04.2008
        '*************************************************************************
        Dim tmpTBox As MyControls.MyTextBox
        Dim CurCtrl As Control = sender                                              'Übergebe die aktuelle TextBox

        tmpTBox = CType(sender, MyControls.MyTextBox)                           'Wandle das Control in eine TextBox um

        ' The name is kept so the sketch can mark the dimension being edited. Leave clears it
        ' again.
        NameOfCurTBox = CurCtrl.Name
        PicSystemImage.Invalidate()
        TextBoxesEnter(tmpTBox)                                                 'Bearbeite die aktuelle TextBox
    End Sub
    Private Sub TBoxM08TextChanged(ByVal sender As Object, ByVal e As EventArgs)

        '************************************************************************
        '  VB:       Sub, die als Reaktion auf eine Textbox-Änderung die Eingaben prüft
        '  Erstellt: 06.03.2007      letzte Änderung 08.03.2008
        '************************************************************************
        Dim tmpTBox As MyControls.MyTextBox

        tmpTBox = sender                                                                            'Wandle das Control in eine TextBox um
        TextBoxesChange(tmpTBox)

        If CheckCurrentTextBox Then

            If tmpTBox.InputTyp = EINGABE_ZAHL Then
                If ((tmpTBox.Name = "txt_h") Or (tmpTBox.Name = "txt_h_e")) Then                           'Checke, ob beide Höhen gültig sind
                    ' Error 801 marks a height h_e below 0.3·h, and error 802 marks an h_e that is
                    ' not smaller than h. Example: h = 40 needs h_e of at least 12 and below 40. A
                    ' number is only written when the box has no other error (801 takes the place
                    ' of a stale 802), and each branch clears only its own number.
                    If Val(txt_h_e.Text) < 0.3 * Val(txt_h.Text) Then
                        If (txt_h_e.ErrorNr = 0 Or txt_h_e.ErrorNr = 802) Then txt_h_e.ErrorNr = 801
                    Else
                        If (txt_h_e.ErrorNr = 801) Then txt_h_e.ErrorNr = 0
                    End If

                    If Not (Val(txt_h_e.Text) < Val(txt_h.Text)) Then
                        If (txt_h_e.ErrorNr = 0) Then txt_h_e.ErrorNr = 802
                    Else
                        If (txt_h_e.ErrorNr = 802) Then txt_h_e.ErrorNr = 0
                    End If

                    SET_ErrorProvider(txt_h_e, txt_h_e.ErrorNr)
                    continueCheck(txt_h_e.GrpIndex)
                End If

                ' The length only gets a value when h, h_e and eps are all free of errors.
                ' Otherwise it is emptied, so no length from invalid input is shown.
                If ((tmpTBox.Name = "txt_h") Or (tmpTBox.Name = "txt_h_e") Or (tmpTBox.Name = "txt_eps")) Then               'Berechnet die Länge l_eps neu
                    If ((txt_h.ErrorNr = 0) And (txt_h_e.ErrorNr = 0) And (txt_eps.ErrorNr = 0)) Then
                        ' At exactly 90 degrees the length is set to zero directly. The
                        ' floating-point tangent of pi/2 is very large but finite, so the formula
                        ' would give a tiny nonzero length instead.
                        If Val(txt_eps.Text) = 90 Then
                            txt_l_eps.Text = "0.0"
                        Else
                            ' l_eps = (h - h_e) / tan(eps), with eps given in degrees and
                            ' converted to radians. Example: h = 40, h_e = 30, eps = 45 gives 10 /
                            ' 1 = 10, and eps = 60 gives 10 / 1.732 ≈ 5.77. An eps of 0 divides by
                            ' tan(0) = 0, which in Double arithmetic gives Infinity rather than an
                            ' exception.
                            txt_l_eps.Text = AllgemeineRoutinen.AllgemeineRoutinenClass.KommaInPunkt(String.Format("{0:" + txt_l_eps.Format + "}", (Val(txt_h.Text) - Val(txt_h_e.Text)) / Math.Tan(Val(txt_eps.Text) / 180 * Math.PI)))
                        End If
                    Else
                        txt_l_eps.Text = ""
                    End If
                End If
            End If

            '*************************************************************** 
            '* Sonderbehandlung der TextBox "txt_Kopfform"
            '*************************************************************** 
            If (tmpTBox.Name = "txt_Kopfform") Then
                ' Setting Text below raises TextChanged again for this same box. With
                ' CheckCurrentTextBox off, that nested call skips this whole check block and only
                ' runs the error provider and group update further down. It is switched back on
                ' right after, so later edits are checked again.
                CheckCurrentTextBox = False
                tmpTBox.Text = KopfFormUmschluesseln(tmpTBox.Text)
                CheckCurrentTextBox = True
            End If

            If ((tmpTBox.Name = "txt_SrTyp") Or (tmpTBox.Name = "txt_Kopfform") Or (tmpTBox.Name = "txt_dSr") Or (tmpTBox.Name = "txt_lSr")) And (Not ((txt_SrTyp.Text = "") Or (txt_Kopfform.Text = "") Or (txt_dSr.Text = "") Or (txt_lSr.Text = ""))) Then
                Dim res As TreeNode = Get_TreeNodeToBeSelected(Tree_VM, txt_SrTyp, txt_Kopfform, txt_dSr, txt_lSr)
                If Not IsNothing(res) Then
                    res.EnsureVisible()                                 'Stelle sicher, das man den selektierten sehen kann.
                    Tree_VM.SelectedNode = res                          'Wähle es aus.
                    If Not CalculationDone Then
                        NachweisM08.Eingabe = get_EingabeParameter()             'Hole die Eingabeparameter
                        Nachweis_Ausklinkung(NachweisM08)                   'Starte die Nachweisberechnung
                        CalculationDone = True                           'Die Berechnung ist durchgelaufen
                    End If
                End If
            End If

        End If
        SET_ErrorProvider(tmpTBox, tmpTBox.ErrorNr)                                                     'Weise den Fehlertext anhand der Fehlernummer zu.
        ' Any edit outside the four fastener boxes makes the chosen fastener and the last
        ' calculation stale. The boxes are emptied, the tree is collapsed and CalculationDone is
        ' reset, so panels 4 and 5 calculate again on the next visit. This includes the hidden
        ' boxes txt_Mat, txt_FKL, txt_NKL and txt_LED, so changing material, strength class,
        ' service class or load duration has the same effect. Emptying the four boxes raises
        ' TextChanged for them, but they are excluded here, so this does not repeat.
        If Not (((tmpTBox.Name = "txt_dSr") Or (tmpTBox.Name = "txt_lSr") Or (tmpTBox.Name = "txt_SrTyp") Or (tmpTBox.Name = "txt_Kopfform"))) Then
            txt_dSr.Text = ""
            txt_lSr.Text = ""
            txt_Kopfform.Text = ""
            txt_SrTyp.Text = ""
            Tree_VM.CollapseAll()
            CalculationDone = False
        End If
        '***********************************************************************
        '* Fehlerindex für übergeordnetes Panel aktualisieren
        '***********************************************************************
        If Not tmpTBox.GrpIndex = 0 Then
            continueCheck(tmpTBox.GrpIndex)
        End If

    End Sub
    Private Sub TBoxM08Leave(ByVal sender As Object, ByVal e As EventArgs)
        '************************************************************************
        '  VB:       Sub, die als Reaktion auf einen Textbox-Verlassen die Bilder neu lädt
        '  Erstellt: 06.03.2007      letzte Änderung 05.01.2008
        '************************************************************************
        Dim tmpTBox As MyControls.MyTextBox

        tmpTBox = sender                                                                                'Übergebe die aktuelle TextBox
        TextBoxesLeave(tmpTBox)                                                               'Bearbeite die aktuelle TextBox
        NameOfCurTBox = ""
        PicSystemImage.Invalidate()
    End Sub
    Private Sub continueCheck(ByVal CurGrpindex As Integer)
        '*********************************************************************** 
        '  VB:       Sub überprüft ab, ob das Panel Fehler enthält 
        '  Erstellt: 07.02.2008      letzte Änderung 18.02.2008
        '*************************************************************************
        Dim CanConti, CanCalc As Boolean
        Dim myButton As RadioButton
        Dim i As Integer
        ' GrpIndex 1 to 5 selects btn_P01 to btn_P05. A button's Tag holds its base image index,
        ' which shows the panel as correct, and Tag + 1 shows it as faulty. Example: Tag "2" gives
        ' image 2 when correct and 3 when faulty.
        myButton = ColOfPanelButtons(CurGrpindex - 1)
        '*************************************************************************
        '* Das jeweilige Panel sperren, wenn ein Fehler vorliegt
        '* Ansonsten die richtige Anzahl der Fehler anzeigen
        '*************************************************************************
        If check_IfIndexGrpIsOK(CurGrpindex, ColOfMyControlInM08) Then
            myButton.ImageIndex = Val(myButton.Tag)
        Else
            myButton.ImageIndex = Val(myButton.Tag) + 1
        End If
        '*************************************************************************
        '*  Für das Sperren des 4. Panels beginnen
        '*************************************************************************
        CanConti = True
        CanCalc = True
        For i = 1 To 3                                                                          'Die Input-Schleifenzählr gehen dabei von i=1 bis 3
            myButton = ColOfPanelButtons(i - 1)                                                  'Dazu holt man sich aus der Panels-Collection die Buttons 01 bis 03
            If myButton.ImageIndex = Val(myButton.Tag) + 1 Then                        'Wenn ein Panel fehlerhaft ist, werden die folgenden Panels gesperrt
                CanConti = False
                CanCalc = False
                Exit For
            End If
        Next i
        '*************************************************************************
        '*  Für das Sperren des 5. Panel beginnen
        '*************************************************************************
        myButton = ColOfPanelButtons(3)
        If myButton.ImageIndex = Val(myButton.Tag) + 1 Then CanCalc = False
        btn_P04.Enabled = CanConti
        btn_P05.Enabled = CanCalc

    End Sub
#End Region

#Region "NON-Notwendige Before Changed / After Changed- bzw. Button-Routinen"
    Private Sub dd_MatTraeger_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles dd_MatTraeger.SelectedIndexChanged
        '************************************************************************
        '  VB: Funktion die beim Ändern der Materialauswahl aufgerufen wird.
        '************************************************************************
        listeFKLInitialisieren(dd_FKLTraeger, get_MaterialListIndex(dd_MatTraeger.SelectedItem), 1)
        txt_Mat.Text = dd_MatTraeger.SelectedIndex
    End Sub
    Private Sub dd_FKLTraeger_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles dd_FKLTraeger.SelectedIndexChanged
        '************************************************************************
        '  VB: Speichert den Index der gewählten Festigkeitsklasse
        '************************************************************************
        txt_FKL.Text = dd_FKLTraeger.SelectedIndex
    End Sub
    Private Sub Tree_VM_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles Tree_VM.AfterSelect
        '************************************************************************
        '* Übergibt den Trigger an VM_TREEverwalten weiter.
        '************************************************************************
        Set_SelectedTreeNodeIntoInfoBoxes(Tree_VM.SelectedNode, txt_SrTyp, txt_Kopfform, txt_dSr, txt_lSr)
        PicSystemImage.Invalidate()
    End Sub
    Private Sub frm_Modul08_Resize(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Resize
        '************************************************************************
        '  VB: Wenn das Form verkleinert wird, verkleinert sich auch das PicBox
        '  Erstellt: 12.10.2007           letzte Änderung 09.03.2007
        '************************************************************************
        PicSystemImage.Width = Math.Max(765, Me.ClientSize.Width)
        ' The sketch never gets smaller than 765 by 355 pixels, and the button panel is moved
        ' directly below it.
        PicSystemImage.Height = Math.Max(355, Me.ClientSize.Height - 270)
        MainPanelM08.Top = PicSystemImage.Height                                         'Schiebe das Buttonpanel gleich mit
        PicSystemImage.Invalidate()

    End Sub
    Private Sub PicSystemImage_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles PicSystemImage.Paint
        '************************************************************************** 
        '  VB: Prozedur zur Ausgabe der Grafik im PicSystemImage
        '  Erstellt 15.02.2007        letzte Änderung 14.03.2007 
        '  12.10.2007      Namensänderung der MultiGrundeinstellung
        '************************************************************************** 
        Dim PrintArea As Graphics = e.Graphics
        Dim CurTreeNodeTag As Integer                           'Hilfsvariable
        Dim TypePossible As Boolean                             'Hilfsvariable

        '********************************************************************
        '* Da die Initialisierung für jeden Programmablauf erforderlich ist
        '********************************************************************
        ModulGrafikInitialisieren(PrintArea)                    'Initialisiere die Modulgrafik
        InitialisizeDisplay(PicSystemImage)                     'Kleiner 1 Punkt, weil keine Umrandung

        '*******************************************************************
        '*  Holt die Eingabeparameter für die Nachweisgrafik
        '*******************************************************************
        NachweisM08.Eingabe = get_EingabeParameter()                            'Hole die Eingabeparameter

        ' A fastener can only be drawn once the length box is filled and a node is selected.
        ' CurTreeNodeTag is read from the selected node only then and stays 0 otherwise.
        If txt_lSr.Text = "" OrElse Tree_VM.SelectedNode Is Nothing Then
            TypePossible = False
        Else
            TypePossible = True
            CurTreeNodeTag = Tree_VM.SelectedNode.Tag
        End If
        PrintArea.Clear(Color.FromName("Control"))
        ' This relies on the even/odd image indices set in continueCheck. An even index on both
        ' btn_P01 and btn_P02 means both panels are correct, so the sketch is drawn with its
        ' checks. It assumes each button Tag is even.
        If (Math.IEEERemainder(btn_P01.ImageIndex, 2) = 0) And (Math.IEEERemainder(btn_P02.ImageIndex, 2) = 0) Then       'Falls die vorbedingung erfüllt sind wird die Graphik mit Prüfung gezeichnet
            PaintGraphikM08(PrintArea, NachweisM08, NameOfCurTBox, TypePossible, True, CurTreeNodeTag, True)
        Else
            PaintGraphikM08(PrintArea, NachweisM08, NameOfCurTBox, TypePossible, False, CurTreeNodeTag, False)
        End If

    End Sub
    Private Sub PicSystemImage_Resize(ByVal sender As Object, ByVal e As EventArgs) Handles PicSystemImage.Resize
        '************************************************************************
        '  VB:        Zeichnet die Grafik neu, wenn sich die Größe der PicBox ändert
        '  Erstellt:  09.03.2008               letzte Änderung  09.03.2008
        '************************************************************************
        PicSystemImage.Invalidate()
    End Sub
    Private Sub ShowSolutions()
        '************************************************************************
        ' VB - Funktion, die die Lösung ausgibt.
        '*************************************************************************
        Dim BoxGraphic As Graphics

        '************************************************************ 
        ' Die Funktion wird nur dann aufgerufen, falls es auch 
        ' berechtigt ist die Ausgabe am Bildschirm aufzurufen

        If Not (CurPanelNr = 5) Then Exit Sub
        Me.Cursor = Cursors.WaitCursor
        '************************************************************ 
        ' Mit FromImage kann die Graphik angesprochen werden,
        ' die in der Bitmap zwischengespeichert wurde.
        '*************************************************************

        BoxGraphic = Graphics.FromImage(SoluBMP)
        InitialisizeBITMAP(SoluBMP)
        ' Output variables are set before the template is rendered. This needs a selected tree
        ' node for its Tag.
        set_OutputVariablesM08(NachweisM08, Tree_VM.SelectedNode.Tag)

        Dim LocalRow As DataRow
        Dim LocalTabl As DataTable
        Dim CmdDbString As String = "SELECT TextCode " & _
                                    "FROM Tab_TextCodeForOutput WHERE TextKey='M08-D-DIN1052-08';"

        LocalTabl = MyDBCom.DBCommands.getDataTableFromDB(CmdDbString, DBCom.ConProgrDB)
        ' The text template is looked up by its TextKey, and at least one row must come back. Only
        ' the first row is used.
        LocalRow = LocalTabl.Rows(0)
        Dim TextCode As String = LocalRow("TextCode")
        BoxGraphic.Clear(PicErgebnis.BackColor)
        SendOutputToDisplay(BoxGraphic, TextCode)
        BoxGraphic.Dispose()
        PicErgebnis.Refresh()
        Me.Cursor = Cursors.Default
    End Sub
    Private Sub btn_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        '**************************************************************************
        ' VB - Routine, die einen Mouse-Over-Effect erzeugt. Die Routine erzeugt,
        ' dass wenn der Mauszeiger über einen Button fährt, der Item dabei die Farbe
        ' ändert.
        ' Die alte Farbe ist dabei die Orginalsystemfarbe bzw. die Checked-Farbe,
        ' die neue Farbe ist ein helles Türkis.
        '**************************************************************************
        Dim currentButton As RadioButton
        currentButton = sender
        ' Repeated MouseMove events on the same button change nothing, so they return early.
        If currentButton Is OldButton Then Exit Sub
        ' The previous button goes back to cyan if it is the checked panel button, and to the
        ' system colour otherwise. These values must match the ones set in PanelButtonClick and
        ' btn_MouseLeave.
        If Not IsNothing(OldButton) Then
            If OldButton.Checked = False Then
                OldButton.BackColor = SystemColors.Control
            Else
                OldButton.BackColor = Color.FromArgb(0, 255, 255)
            End If
        End If
        ' The light turquoise hover colour applies only to unchecked buttons, so the checked one
        ' keeps its marking.
        If Not currentButton.Checked = True Then
            currentButton.BackColor = Color.FromArgb(192, 255, 255)
        End If
        OldButton = currentButton
    End Sub
    Private Sub btn_MouseLeave(ByVal sender As Object, ByVal e As EventArgs)
        '**************************************************************************
        ' VB - Routine, die einen Mouse-Over-Effect erzeugt. Die Routine erzeugt,
        ' wenn der Mauszeiger von einem Button wegfährt, der Item dabei die Farbe
        ' wieder zurück geändert wird.
        ' Die Farbe ist dabei die Orginalsystemfarbe bzw. die Checked-Farbe.
        '**************************************************************************
        If IsNothing(OldButton) Then Exit Sub
        If OldButton.Checked = False Then
            OldButton.BackColor = SystemColors.Control
        Else
            OldButton.BackColor = Color.FromArgb(0, 255, 255)
        End If
        OldButton = Nothing
    End Sub
#End Region

End Class
