Imports MyControls

''' <summary>
''' Input form for a screwed timber connection, with five fold-out panels: member, bearing, load,
''' screw choice and result. Panel 4 and panel 5 start the calculation, and CalculationDone caches
''' its result until an input other than the four screw fields changes.
''' </summary>
Public Class frm_Modul12_SOLLAVO

    Public Sub New()
        MyBase.New()

        'Dieser Aufruf ist für den Windows Form-Designer erforderlich.
        InitializeComponent()

        'Fügen Sie die Initialisierungen nach dem Aufruf InitializeComponent() hinzu

    End Sub

#Region " Variablendeklarierung "
    ''' <summary>
    ''' Panels in opening order. The position in this list must match the two-digit number at the
    ''' end of each button name.
    ''' </summary>
    Dim ColOfPanels As New ArrayList
    Dim ColOfPanelButtons As New ArrayList
    Dim NachweisM12 As Statik_M12
    ''' <summary>
    ''' Every MyTextBox on the form, nested ones included. continueCheck needs this list to judge
    ''' whether an input group is complete.
    ''' </summary>
    Dim ColOfMyControlInM12 As New ArrayList
    Dim NameOfCurTBox As String
    Dim CurPanelNr As Integer

    Dim CalculationDone As Boolean = False
    Dim SoluBMP As Bitmap
    Dim PrintArea As Graphics
    Dim CurSysBMP As Image

#End Region

    Private Sub frm_Modul12_Load(ByVal sender As System.Object, _
                                 ByVal e As System.EventArgs) Handles MyBase.Load
        Dim CurPanel As Panel
        Dim CurButton As Button
        Dim CurControl As Control
        Dim i As Integer

        Me.BackColor = Mod_FormInitialisierung.GlobalBackroundColor

        For Each CurControl In Me.grp_NKL.Controls
            If TypeOf CurControl Is RadioButton Then
                Dim CurOption As RadioButton = CType(CurControl, RadioButton)
                AddHandler CurOption.CheckedChanged, AddressOf optNKL_Changed
            End If
        Next
        ' The handler runs only when the state actually changes, so the text is also set directly
        ' below for the case where the option was already checked.
        Me.opt_NKL1.Checked = True
        Me.txt_NKL.Text = "opt_NKL1"

        For Each CurControl In Me.grp_LED.Controls
            If TypeOf CurControl Is RadioButton Then
                Dim CurOption As RadioButton = CType(CurControl, RadioButton)
                AddHandler CurOption.CheckedChanged, AddressOf optLED_Changed
            End If
        Next
        Me.opt_LED1.Checked = True
        Me.txt_LED.Text = "opt_LED1"

        For Each CurControl In Me.grp21.Controls 'Kein Variablen-Array notwendig!
            If TypeOf CurControl Is RadioButton Then
                Dim CurOption As RadioButton = CType(CurControl, RadioButton)
                AddHandler CurOption.CheckedChanged, AddressOf optLagerTyp_Changed
            End If
        Next
        Me.opt21A.Checked = True
        Me.txt_LagerTyp.Text = "opt21A"

        ' The handlers are attached before the list is filled. If filling the list selects an
        ' item, the strength class list and the hidden index box are filled too.
        AddHandler Me.dd_MatBauteil1.SelectedIndexChanged, AddressOf MatBauteil_Selected
        AddHandler Me.dd_FKLBauteil1.SelectedIndexChanged, AddressOf FKLBauteil_Selected
        ListeMaterialItialisieren(Me.dd_MatBauteil1, "Modul12-1")

        'Hier wird ein Handler für alle Steuerelemente definiert, außer für die buttons
        'Die RadioButtons werden von dieser Subroutine nicht umfaßt.
        For Each CurControl In Me.Controls
            ' Every MyTextBox gets the shared handlers, the hidden ones too. So changing the NKL,
            ' LED or bearing type box also clears the screw choice.
            DEFINE_LokalHandler(CurControl)
        Next
        VM_TreeInitialisieren(Me.Tree_VM, "")


        Me.ColOfPanels.Add(P01)
        Me.ColOfPanels.Add(P02)
        Me.ColOfPanels.Add(P03)
        Me.ColOfPanels.Add(P04)
        Me.ColOfPanels.Add(P05)

        ' Folded panels are stacked 25 px apart, so their 20 px buttons stay visible. Tag 0 marks
        ' a panel in its upper position.
        For i = 0 To Me.ColOfPanels.Count - 1
            CurPanel = CType(Me.ColOfPanels(i), Panel)

            With CurPanel
                .Top = 5 + 25 * i
                .Left = 5
                .Tag = 0
            End With
        Next

        Me.ColOfPanelButtons.Add(Me.btn_P01)
        Me.ColOfPanelButtons.Add(Me.btn_P02)
        Me.ColOfPanelButtons.Add(Me.btn_P03)
        Me.ColOfPanelButtons.Add(Me.btn_P04)
        Me.ColOfPanelButtons.Add(Me.btn_P05)

        For i = 0 To Me.ColOfPanelButtons.Count - 1
            CurButton = CType(Me.ColOfPanelButtons(i), Button)
            AddHandler CurButton.Click, AddressOf PanelButtonClick
            CurButton.ImageList = Mod_FormInitialisierung.frmMainMDI.imgList_TreeViewVM
            CurButton.ImageIndex = 0
        Next i

        ' This must come after the panel and button lists are filled, because PanelButtonClick
        ' reads both. With panel 1 open, panels 2 to 5 move down and get Tag 1.
        Me.btn_P01.PerformClick() 'ermöglicht, daß Systemskizze direkt sichtbar ist, und das picHilfe richtig gesetzt wird
        'Zuweisung des PictureBox der Systemskizze
        'Initialisierung des PictureBoxes für die Ergebnisausgabe

        PicSystemImage.Left = 5
        ' Resize uses the same 405 to size the sketch.
        PicSystemImage.Top = 405

        ' BMPCollection is cleared first so this sketch bitmap is its only entry.
        CurSysBMP = New Bitmap(800, 450)
        Mod_FormInitialisierung.BMPCollection.Clear()
        Mod_FormInitialisierung.BMPCollection.Add(CurSysBMP)

        PrintArea = Graphics.FromImage(CurSysBMP)
        PrintArea.PageUnit = GraphicsUnit.Point

        'Hier wird eine Bitmap definiert und initialisiert, da jedes Hilfsbild
        'pixelgleich sein soll, um eventuelle Projektionsfehler zu vermeiden
        SoluBMP = New Bitmap(PicErgebnis.ClientSize.Width, PicErgebnis.ClientSize.Height)
        PicErgebnis.Image = SoluBMP
    End Sub
    ''' <summary>
    ''' Opens the panel whose button was clicked and closes the others. Panel 4 starts the
    ''' calculation, and panel 5 also draws the sketch bitmap and the verification.
    ''' </summary>
    Private Sub PanelButtonClick(ByVal sender As Object, ByVal e As System.EventArgs)
        'Prozedur ermöglicht das Auf- und Zuklappen der Panels
        'In dieser Prozedur wird auch die Berechnung durchgeführt
        If TypeOf sender Is Button Then
            Dim j, i As Integer


            Dim CurButton As Button = CType(sender, Button)

            ' Example: "btn_P04" gives 4.
            Me.CurPanelNr = CInt(Microsoft.VisualBasic.Right(CurButton.Name, 2))

            ' 54 steps of 5 px move a panel 270 px in total. Tag is flipped only in the last step,
            ' so every step sees the same state.
            For j = 1 To 54
                'Dies ist (leider) notwendig, da eine "flüssige" Bewegung der Panels ermögliert werden soll

                For i = 1 To ColOfPanels.Count

                    Dim Panelz As Panel

                    ' Panels up to the clicked one go to their upper position, and all later ones
                    ' are pushed down.
                    If i <= CurPanelNr Then

                        Panelz = CType(Me.ColOfPanels(i - 1), Panel)

                        If Not Panelz.Tag = 0 Then 'Die Panels sollen ein- bzw ausgefahren werden
                            Panelz.Top -= 5.0
                            If j = 54 Then Panelz.Tag = 0
                        End If
                    Else
                        Panelz = CType(Me.ColOfPanels(i - 1), Panel)

                        If Panelz.Tag = 0 Then
                            Panelz.Top += 5.0
                            If j = 54 Then Panelz.Tag = 1
                        End If
                    End If
                Next
            Next j

            If Me.CurPanelNr = 4 Then
                'Hier wird die Berechnung angestrengt
                'Es wird nur dann eine Berechnung durchgeführt, wenn das Ergebnis noch nicht vorliegt
                If Me.CalculationDone = False Then
                    Me.Cursor = Cursors.WaitCursor
                    'Berechnung durchführen
                    'Zunächst die Eingabeparamater aus dem Formular lesen
                    get_EingabeParameter()
                    Nachweis_M12_ForAllScrews(Me.NachweisM12)
                    Me.CalculationDone = True
                    CheckMainNodes(Me.Tree_VM)
                    Me.Cursor = Cursors.Default
                End If
            ElseIf Me.CurPanelNr = 5 Then
                If Me.CalculationDone = False Then
                    Me.Cursor = Cursors.WaitCursor
                    'Berechnung durchführen
                    'Zunächst die Eingabeparamater aus dem Formular lesen
                    get_EingabeParameter()
                    Nachweis_M12_ForAllScrews(Me.NachweisM12)
                    Me.CalculationDone = True
                    Me.Cursor = Cursors.Default
                End If
                'Hier werden diese Annahmen getroffen, die jedoch auch im Hauptmenuen im
                'Ansichtsverlauf möglich sein soll
                'Achtung. Hierbei werden die Angaben in der Systemskizze gelöscht
                If Tree_VM.SelectedNode IsNot Nothing Then
                    Dim SrListIndex As Integer = CInt(Tree_VM.SelectedNode.Tag)
                    Mod_GrafikGrundeinstellungen.ModulGrafikInitialisieren(Me.PrintArea)
                    'Initialisierung des Bildschirmausgabebereiches
                    '------------------------------------------------------
                    Mod_AusgabeTabulator.InitialisizePrinterPicDisplay(CurSysBMP)
                    Me.PrintArea.Clear(Color.White)

                    PaintGraphikM12(Me.PrintArea, NachweisM12, _
                               Me.NameOfCurTBox, _
                               True, True, SrListIndex, True)

                    ShowSolutions()
                End If
            End If
            ' The menu items 0401 and 0402 are enabled only while the result panel is open.
            If Me.CurPanelNr < 5 Then
                Mod_FormInitialisierung.frmMainMDI.MenuItem_0401.Enabled = False
                Mod_FormInitialisierung.frmMainMDI.MenuItem_0402.Enabled = False
            Else
                Mod_FormInitialisierung.frmMainMDI.MenuItem_0401.Enabled = True
                Mod_FormInitialisierung.frmMainMDI.MenuItem_0402.Enabled = True
            End If
        End If
    End Sub
    ''' <summary>
    ''' Copies the form inputs into NachweisM12.Input. Val gives 0 for empty or non-numeric text.
    ''' </summary>
    Private Sub get_EingabeParameter()
        'Es folgt eine lokale Einlesung der Eingabeparameter aus dem Formular
        Me.NachweisM12.Input.bT = CSng(Val(Me.txt_bT.Text))
        Me.NachweisM12.Input.hT = CSng(Val(Me.txt_hT.Text))
        Me.NachweisM12.Input.TabM1Grp = _
             Mod_MaterialVerwalten.get_MaterialListIndex(Me.dd_MatBauteil1.SelectedItem).IndexTabM1

        Me.NachweisM12.Input.MatGrpIndex = _
            Mod_MaterialVerwalten.get_MaterialListIndex(Me.dd_MatBauteil1.SelectedItem).Index

        Me.NachweisM12.Input.MatName = _
        Mod_MaterialVerwalten.get_MaterialListIndex(Me.dd_MatBauteil1.SelectedItem).Name

        'Der Materialindex des Bauteiles kann nicht direkt aus dem Feld der Klasse entnommen werden!
        'Schreiben ==> Material ist zweimal angewählt! (und READONLY!)

        Me.NachweisM12.Input.MatFKLIndex = _
        Mod_MaterialVerwalten.Liste1FKL(Me.dd_FKLBauteil1.SelectedIndex).Index
        Me.NachweisM12.Input.MatFKL = _
        Mod_MaterialVerwalten.Liste1FKL(Me.dd_FKLBauteil1.SelectedIndex).Name

        Me.NachweisM12.Input.bLager = CSng(Val(Me.txt_bLager.Text))
        Me.NachweisM12.Input.lLager = CSng(Val(Me.txt_lLager.Text))
        Me.NachweisM12.Input.dl_Lager = CSng(Val(Me.txt_dl_Lager.Text))
        'Annahme: Die Steckverbindung geht sofort vom Lager aus!
        If Me.txt_l1.Text = "" Then
            ' -1 stands for an empty field, so a typed 0 can still be told apart and reported.
            Me.NachweisM12.Input.L1 = -1.0F 'damit der Fall l1=0 zu einem Fehler führt
        Else
            Me.NachweisM12.Input.L1 = CSng(Val(Me.txt_l1.Text)) 'kann , muß aber nicht, gew. "" sein!
        End If

        ' LagerTyp is 1 for opt21A and 2 for every other state of the group.
        If Me.opt21A.Checked Then
            Me.NachweisM12.Input.LagerTyp = 1
            Me.NachweisM12.Input.LagerText = Me.opt21A.Text
        Else
            Me.NachweisM12.Input.LagerTyp = 2
            Me.NachweisM12.Input.LagerText = Me.opt21B.Text
        End If

        Me.NachweisM12.Input.V_d = CSng(Val(Me.txt_V_d.Text))
        Me.NachweisM12.Input.LED = get_LED(Me.txt_LED.Text)
        If Me.NachweisM12.Input.LED = 0 Then
            Me.NachweisM12.Input.LED_Text = ""
        Else
            Me.NachweisM12.Input.LED_Text = _
            (Get_Control(Me, Me.txt_LED.Text)).Text
        End If

        Me.NachweisM12.Input.NKL = get_NKL(Me.txt_NKL.Text)
        If Me.NachweisM12.Input.NKL = 0 Then
            Me.NachweisM12.Input.NKL_Text = ""
        Else
            ' The class text comes from the Tag of the option, while the LED text above comes from
            ' its Text.
            Me.NachweisM12.Input.NKL_Text = CStr((Get_Control(Me, Me.txt_NKL.Text)).Tag)
        End If
    End Sub

#Region "Handler eigener Steuerelemente"

    Private Sub optNKL_Changed(ByVal sender As Object, _
                               ByVal e As System.EventArgs)
        If TypeOf sender Is RadioButton Then
            Dim CurRB As RadioButton = CType(sender, RadioButton)

            ' The text is written only when it differs, so no needless TextChanged event is
            ' raised.
            If CurRB.Checked And (Me.txt_NKL.Text <> CurRB.Name) Then
                'Hinweis: this geht hier nicht, da in der Prozedur auf die SteuerelementArrays zugegriffen werden muß
                Me.txt_NKL.Text = CurRB.Name
            End If
            Mod_RadioButtonsVerwalten.RadioButtonCheckedChanced(CurRB)
        End If
    End Sub
    Private Sub optLED_Changed(ByVal sender As Object, _
                               ByVal e As System.EventArgs)
        If TypeOf sender Is RadioButton Then
            Dim CurRB As RadioButton = CType(sender, RadioButton)
            If CurRB.Checked And (Me.txt_LED.Text <> CurRB.Name) Then
                'Hinweis: this geht hier nicht, da in der Prozedur auf die SteuerelementArrays zugegriffen werden muß
                Me.txt_LED.Text = CurRB.Name
            End If
            Mod_RadioButtonsVerwalten.RadioButtonCheckedChanced(CurRB)
        End If
    End Sub
    Private Sub optLagerTyp_Changed(ByVal sender As Object, _
                                    ByVal e As System.EventArgs)
        If TypeOf sender Is RadioButton Then
            Dim CurRB As RadioButton = CType(sender, RadioButton)
            If CurRB.Checked And (Me.txt_LagerTyp.Text <> CurRB.Name) Then
                'Hinweis: this geht hier nicht, da in der Prozedur auf die SteuerelementArrays zugegriffen werden muß
                Me.txt_LagerTyp.Text = CurRB.Name
            End If
            ' Only bearing type A uses dl_Lager. Clearing it raises TextChanged, which also clears
            ' the screw choice.
            If Me.opt21A.Checked = True Then
                Me.txt_dl_Lager.Enabled = True
            Else
                Me.txt_dl_Lager.Text = ""
                Me.txt_dl_Lager.Enabled = False
            End If
            Mod_RadioButtonsVerwalten.RadioButtonCheckedChanced(CurRB)
            PicSystemImage.Invalidate()
        End If
    End Sub
    ''' <summary>
    ''' Walks the control tree recursively, so text boxes inside panels and group boxes get the
    ''' handlers too.
    ''' </summary>
    Private Sub DEFINE_LokalHandler(ByVal CurControl As Control)
        'Ohne diese Funtkion könnte man auch eine Me_Enter und Me_Leave - Handler definieren,
        'die in Abhängigkeit der Form-Eigenschaften der aufrufenden Instanzen die "Before" und
        'After-Zuweisungen auslesen.
        'Dies würde zu durchaus komplexen Programmcodes und schlecht lesbare Programmablaufstrukturen führen,
        'so daß man eine Sprungtabelle anlegt, die diese Informationen für gewisse Instanz "bindet"

        If CurControl.Controls.Count <> 0 Then 'für Instanzen optimieren, da RadioButtons (ohne Controls) ohne Auswirkungen durchlaufen werden
            For Each ControlElement As Control In CurControl.Controls
                DEFINE_LokalHandler(ControlElement)
            Next
        End If

        If TypeOf CurControl Is MyTextBox Then
            Dim LocalInputTBox As MyTextBox = CType(CurControl, MyTextBox)

            AddHandler LocalInputTBox.Enter, AddressOf TBoxM12Enter
            AddHandler LocalInputTBox.TextChanged, AddressOf TBoxM12TextChanged
            AddHandler LocalInputTBox.Leave, AddressOf TBoxM12Leave

            Me.ColOfMyControlInM12.Add(LocalInputTBox)
        End If
    End Sub
    Private Sub MatBauteil_Selected(ByVal sender As Object, _
                                    ByVal e As System.EventArgs)
        If TypeOf sender Is ComboBox Then
            Dim CurDD As ComboBox = CType(sender, ComboBox)
            'Zum Füllen des entsprechenden Feldes:
            Mod_MaterialVerwalten.listeFKLInitialisieren(Me.dd_FKLBauteil1, get_MaterialListIndex(CStr(CurDD.SelectedItem)), 1)

            'Hinzufügen des Indexes
            Me.txt_MatBauteil1.Text = CurDD.SelectedIndex
        End If
    End Sub
    Private Sub FKLBauteil_Selected(ByVal sender As Object, _
                                    ByVal e As System.EventArgs)
        If TypeOf sender Is ComboBox Then
            Dim CurDD As ComboBox = CType(sender, ComboBox)
            'Hinzufügen des Indexes
            Me.txt_FKLBauteil1.Text = CurDD.SelectedIndex
        End If
    End Sub

    Private Sub Tree_VM_AfterSelect(ByVal sender As Object, _
                                    ByVal e As System.Windows.Forms.TreeViewEventArgs) _
        Handles Tree_VM.AfterSelect
        ' Copying the node into the four screw boxes raises TextChanged. That handler then selects
        ' the screw and runs the check.
        If Mod_FormInitialisierung.CheckCurrentTextBox = True Then
            set_SelectedTreeNodeIntoInfoBoxes(Me.Tree_VM.SelectedNode, Me.txt_SrTyp, _
                               Me.txt_Kopfform, Me.txt_dSr, Me.txt_lSr)
            PicSystemImage.Invalidate()
        End If
    End Sub

    Private Sub frm_Modul12_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        ' Below a form height of 650 the sketch keeps 240 px. Otherwise it fills the height below
        ' its top of 405 with a 5 px margin, for example 800 - 405 - 5 = 390.
        If Me.Height < 650 Then
            Me.PicSystemImage.Height = 240
        Else
            Me.PicSystemImage.Height = Me.Height - 405 - 5
        End If
    End Sub

#Region "Handler der Standard-Eingabefelder"

    Private Sub TBoxM12Enter(ByVal sender As Object, _
                             ByVal e As System.EventArgs)
        Dim CurTBox As MyTextBox
        CurTBox = CType(sender, MyTextBox)
        Me.NameOfCurTBox = CurTBox.Name
        PicSystemImage.Invalidate()
        TextBoxesEnter(CurTBox)
    End Sub

    Private Sub TBoxM12TextChanged(ByVal sender As Object, _
                                   ByVal e As System.EventArgs)
        Dim CurTBox As MyTextBox
        CurTBox = CType(sender, MyTextBox)
        'Inhaltsparamter setzen:
        Mod_TextBoxVerwaltung.TextBoxesChange(CurTBox)

        'Sofern gerade getextet wurde, werden folgende Funktionen ausgeführt:
        If Mod_FormInitialisierung.CheckCurrentTextBox = True Then
            If CurTBox.InputTyp = EINGABE_ZAHL Then 'zahleingabe
                ' The bearing width may not exceed the member width. Example: bT = 120 allows
                ' bLager up to 120 inclusive. With bT empty or 0 the limit is 999.9, exclusive.
                If CurTBox.Name = "txt_bT" Then
                    If Val(Me.txt_bT.Text) = 0 Then
                        Me.txt_bLager.MaxDef = 999.9
                        Me.txt_bLager.MaxDefInclude = False
                    Else
                        Me.txt_bLager.MaxDef = CDbl(Val(Me.txt_bT.Text))
                        Me.txt_bLager.MaxDefInclude = True
                    End If
                    ' The bearing width is checked again right away, because its limit has just
                    ' changed.
                    Mod_TextBoxVerwaltung.Check_InputTextBox(Me.txt_bLager)
                    Mod_TextBoxVerwaltung.SET_ErrorProvider(Me.txt_bLager, Me.txt_bLager.ErrorNr)
                    continueCheck(Me.txt_bLager.GrpIndex)
                End If
            End If

            ' The check runs only when all four screw fields are filled, and only for changes to
            ' those fields.
            If (CurTBox.Name = "txt_SrTyp" Or CurTBox.Name = "txt_Kopfform" Or CurTBox.Name = "txt_dSr" Or CurTBox.Name = "txt_lSr") And _
            Not (Me.txt_SrTyp.Text = "" Or Me.txt_Kopfform.Text = "" Or _
                 Me.txt_dSr.Text = "" Or Me.txt_lSr.Text = "") Then
                Dim TNode As TreeNode = get_TreeNodeToBeSelected(Me.Tree_VM, Me.txt_SrTyp, _
                      Me.txt_Kopfform, Me.txt_dSr, Me.txt_lSr)

                If IsNothing(TNode) = False Then
                    ' The inputs are read before the node is selected, so the calculation uses the
                    ' current form values.
                    get_EingabeParameter()
                    TNode.EnsureVisible()
                    Me.Tree_VM.SelectedNode = TNode
                    If Me.CalculationDone = False Then
                        Me.Cursor = Cursors.WaitCursor

                        Nachweis_M12_ForAllScrews(Me.NachweisM12)
                        PicSystemImage.Invalidate()
                        Me.CalculationDone = True

                        Me.Cursor = Cursors.Default
                    End If

                    Dim SrListIndex As Integer = CInt(Tree_VM.SelectedNode.Tag)
                    Nachweis_M12_SelectedScrew(SrListe(SrListIndex), Me.NachweisM12)

                End If
            End If
        End If

        SET_ErrorProvider(CurTBox, CurTBox.ErrorNr)

        'Folgender Code sichert, daß während der Eingabe nur noch die Systemskizze aktualisiert wird
        'und eine neue Berechnung durchgeführt werden muß
        If CurTBox.Name = "txt_dSr" Or CurTBox.Name = "txt_lSr" Or _
            CurTBox.Name = "txt_SrTyp" Or CurTBox.Name = "txt_Kopfform" Then
            'keinerlei Handlung notwendig!
        Else
            'Alle Eingabefelder, außer der Profilinformationen, bei welchem als Folge lediglich 
            'der Nachweis zu aktualisieren ist!
            Me.txt_dSr.Text = ""
            Me.txt_lSr.Text = ""
            Me.txt_Kopfform.Text = ""
            Me.txt_SrTyp.Text = ""
            Me.Tree_VM.CollapseAll()
            Me.CalculationDone = False
        End If

        If CurTBox.GrpIndex <> 0 Then
            'Freigabe der weiteren btn
            continueCheck(CurTBox.GrpIndex)
        End If
    End Sub

    Private Sub TBoxM12Leave(ByVal sender As Object, _
                             ByVal e As System.EventArgs)
        Dim CurTBox As MyTextBox
        CurTBox = CType(sender, MyTextBox)

        Mod_TextBoxVerwaltung.TextBoxesLeave(CurTBox)

        Me.NameOfCurTBox = ""
        PicSystemImage.Invalidate()
    End Sub

#End Region

#End Region
    ''' <summary>
    ''' Marks a panel button as complete (image 0) or incomplete (image 1) and enables the later
    ''' panels. GrpIndex is 1-based.
    ''' </summary>
    Private Sub continueCheck(ByVal CurGrpindex As Integer)
        Dim Button As Button
        Try
            ' An index outside the button list throws, and the catch ends the method. GrpIndex 0
            ' gives index -1 and also lands here.
            Button = CType(Me.ColOfPanelButtons(CurGrpindex - 1), Button)
        Catch
            'Gibt Abbruch zurück, da Button nicht definiert!
            Exit Sub
        End Try


        If Mod_TextBoxVerwaltung.check_IfIndexGrpIsOK(CurGrpindex, Me.ColOfMyControlInM12) Then
            Button.ImageIndex = 0
        Else
            Button.ImageIndex = 1
        End If

        Dim OkForC, OKForE As Boolean
        OkForC = True
        OKForE = True
        Dim k As Integer
        ' btn_P04 needs groups 1 to 3 complete. btn_P05 also needs group 4.
        For k = 1 To 3
            Button = CType(Me.ColOfPanelButtons(k - 1), Button)
            If Button.ImageIndex = 1 Then
                OkForC = False
                OKForE = False
                Exit For
            End If
        Next

        Button = CType(Me.ColOfPanelButtons(3), Button)
        If Button.ImageIndex = 1 Then
            OKForE = False
        End If

        Me.btn_P04.Enabled = OkForC
        Me.btn_P05.Enabled = OKForE

    End Sub

    Private Sub ShowSolutions()
        'Hilfsroutine:
        'dient zum Verständnis der Ausgabe und der Formeln des Eurocodes

        Const TextKey As String = "M12-D-DIN1052-08s"

        Dim CodeTable As DataTable
        Dim CodeRow As DataRow
        Dim SQlStr As String
        Dim CurText As String

        ' The output is drawn only while panel 5 is open.
        If Me.CurPanelNr <> 5 Then Exit Sub

        Me.Cursor = Cursors.WaitCursor

        ' This local Graphics draws into SoluBMP. It hides the field PrintArea, which belongs to
        ' the sketch.
        Dim PrintArea As Graphics = Graphics.FromImage(Me.SoluBMP)
        Mod_AusgabeTabulator.InitialisizeBITMAP(SoluBMP)

        'Es folgt die Berechnung und Ausgabe der entsprechenden Formeln
        Mod_StatikM12_Ausgabe.set_OutputVariablesM12(Me.NachweisM12, _
                                                     CInt(Me.Tree_VM.SelectedNode.Tag))


        SQlStr = "SELECT TextCode FROM Tab_TextCodeForOutput WHERE TextKey='" & TextKey & "';"

        CodeTable = MyDBCom.DBCommands.getDataTableFromDB(SQlStr, Mod_FormInitialisierung.DBCom.ConProgrDB)
        ' The table must hold a row for this key. An empty result makes Rows(0) throw.
        CodeRow = CodeTable.Rows(0) 'es kann nur einen Eintrag vorhanden sein!!!
        CurText = CStr(CodeRow("TextCode"))

        PrintArea.Clear(Me.PicErgebnis.BackColor)
        SendOutputToDisplay(PrintArea, CurText)
        PrintArea.Dispose()

        Me.PicErgebnis.Refresh()

        Me.Cursor = Cursors.Default
    End Sub

#Region " Handler des PictureBox'es PicSystemImage: "

    Private Sub PicSystemImage_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles PicSystemImage.Paint
        Dim PrintArea As Graphics = e.Graphics
        Dim SrListIndex As Integer

        Mod_GrafikGrundeinstellungen.ModulGrafikInitialisieren(PrintArea)

        'Initialisierung des Bildschirmausgabebereiches
        '------------------------------------------------------
        Mod_AusgabeTabulator.InitialisizeDisplay(Me.PicSystemImage)
        ' The inputs are read again on every repaint, so the sketch always shows the current form
        ' values.
        get_EingabeParameter() 'hier wird NachweisM12.Input besetzt
        Dim ShowHints As Boolean
        ' Screw hints are drawn only once a screw length is filled in. Only then is the selected
        ' node read.
        If Me.txt_lSr.Text = "" OrElse Me.Tree_VM.SelectedNode Is Nothing Then
            ShowHints = False
        Else
            ShowHints = True
            SrListIndex = CInt(Me.Tree_VM.SelectedNode.Tag)
        End If

        PrintArea.Clear(Color.FromName("Control"))

        ' The full sketch is drawn only when panels 1 and 2 both show the complete image.
        If (Me.btn_P01.ImageIndex Mod 2) = 0 And (Me.btn_P02.ImageIndex Mod 2) = 0 Then
            Mod_StatikM12_Grafik.PaintGraphikM12(PrintArea, NachweisM12, Me.NameOfCurTBox, _
                               ShowHints, True, SrListIndex, True)
        Else
            Mod_StatikM12_Grafik.PaintGraphikM12(PrintArea, NachweisM12, Me.NameOfCurTBox, _
                               ShowHints, False, SrListIndex, False)
        End If


    End Sub

    Private Sub PicSystemImage_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles PicSystemImage.Resize
        Me.PicSystemImage.Invalidate()
    End Sub

#End Region

End Class
