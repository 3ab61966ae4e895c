' Runs an input form for the check done by Nachweis_M10. The user fills MyTextBox fields and radio
' groups spread over five panels and picks an entry in Tree_VM. The form gathers everything into a
' Statik_M10_Eingabe, draws a system sketch and renders a results sheet. Five radio buttons on the
' left switch panels, and choosing panel 4 or 5 runs the calculation once, guarded by
' CalculationDone; an edit outside the four tree info boxes resets that flag. Text changes run
' cross-field checks, set error numbers and recolour the panel buttons through continueCheck,
' which also enables panels 4 and 5. Load must run first, because it builds the panel and button
' lists and the bitmaps that the other handlers use.
Imports MyControls

Public Class frm_Modul10

    '// List of Panels
    Private ColOfPanels As ArrayList = New ArrayList
    ''' <summary>
    ''' ColOfPanels holds P01 to P05 in order, so panel number n sits at index n - 1. The button
    ''' list below uses the same order, and continueCheck treats button index g - 1 as the button
    ''' for input group g.
    ''' </summary>
    Private ColOfPanelButtons As ArrayList = New ArrayList
    '// helpfunciton for buttons to deselect
    Private OldButton, CheckedButton As RadioButton
    '// Meine Controls in der Module10 form
    Private NachweisM10 As Statik_M10
    ''' <summary>
    ''' Holds each MyTextBox found by DEFINE_LokalHandler and is passed to check_IfIndexGrpIsOK to
    ''' judge a whole input group.
    ''' </summary>
    Private ColOfMyControlInM10 As ArrayList = New ArrayList
    ''' <summary>
    ''' Name of the text box that has focus, passed to PaintGraphikM10 for the sketch; it is empty
    ''' when TBoxM10Leave has cleared it.
    ''' </summary>
    Private NameOfCurTBox As String
    ''' <summary>
    ''' Number of the shown panel, 1 to 5, taken from the last two characters of the clicked
    ''' button's name.
    ''' </summary>
    Private CurPanelNr As Integer
    '// Berechnung durchgeführt
    Private CalculationDone As Boolean = False
    ''' <summary>
    ''' Bitmap shown in PicErgebnis; ShowSolutions clears it and draws into it.
    ''' </summary>
    Private SoluBMP As Bitmap
    ''' <summary>
    ''' Graphics on CurSysBMP measured in points, used when panel 5 renders the full sketch for
    ''' output.
    ''' </summary>
    Private PrintArea As Graphics
    Private CurSysBMP As Image
    ''' <summary>
    ''' Two elements: index 0 is the item-list prefix for the opt_1s case and index 1 for the other
    ''' buttons of the group. A digit is appended to the prefix before it is passed to
    ''' set_ListContent.
    ''' </summary>
    Private ListeAnschlussVM(1) As String

    ''' <summary>
    ''' Wires the handlers, fills the lists, lays out the panels and buttons, and creates the
    ''' bitmaps. The later handlers rely on these collections and bitmaps existing.
    ''' </summary>
    Private Sub frm_Modul10_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim m, i As Integer
        Dim item As Control
        Dim RB_button As RadioButton

        '// Cursor in das erste Textfeld positionieren
        txt_b.Select(1, txt_b.TextLength)

        '// =====================================================================
        '// Initialisierung der Inhalte der Form
        '// =====================================================================
        '// Hintergrundfarbe der Form festlegen
        Me.BackColor = GlobalBackroundColor

        '// Festlegen der Werte der Radio - Buttons
        For Each item In grp_NKL.Controls
            ' Handlers are attached before a default button is checked, so that setting runs
            ' through optNKL_Changed too. The hidden box is also set directly, so it holds the
            ' name even if the button was already checked and no change event fires.
            If TypeOf item Is RadioButton Then
                RB_button = CType(item, RadioButton)
                AddHandler RB_button.CheckedChanged, AddressOf optNKL_Changed
            End If
        Next item
        opt_NKL1.Checked = True
        txt_NKL.Text = "opt_NKL1"

        '// Festlegen der Werte der Radio - Buttons (Ständig, Lang, Mittel, Kurz, sehr kurz)
        For Each item In grp_LED.Controls
            ' Same scheme for this group: txt_LED stores the name of the checked button, and
            ' get_EingabeParameter turns it into a number with get_LED.
            If TypeOf item Is RadioButton Then
                RB_button = CType(item, RadioButton)
                AddHandler RB_button.CheckedChanged, AddressOf optLED_Changed
            End If
        Next item
        opt_LED1.Checked = True
        txt_LED.Text = "opt_LED1"

        '// ListeMaterialInitialisieren
        ListeMaterialItialisieren(dd_MatTraeger, "Modul10")

        ' Both prefixes are read once here. dd_VM starts with prefix 0 plus suffix 0, which
        ' matches opt_1s being checked below.
        ListeAnschlussVM(0) = get_ItemListForComboBox("10cbox21-0")
        ListeAnschlussVM(1) = get_ItemListForComboBox("10cbox21-1")
        set_ListContent(dd_VM, ListeAnschlussVM(0) & "0")

        '// Festlegen der Werte der Radio - Buttons
        For Each item In grp_AnzahlBauteil.Controls
            ' opt_1s is skipped because the Handles clause of optAnzahlBauteil_CheckedChanged
            ' already wires it; adding it here would run that handler twice per change.
            If TypeOf item Is RadioButton AndAlso item IsNot opt_1s Then
                RB_button = CType(item, RadioButton)
                AddHandler RB_button.CheckedChanged, AddressOf optAnzahlBauteil_CheckedChanged
            End If
        Next item
        opt_1s.Checked = True
        txt_AnzahlBauteil.Text = "opt_1s"

        '// Belegen der lokalen Handler
        For Each item In Me.Controls
            ' Walks the whole control tree, so text boxes nested in panels and group boxes also
            ' get their handlers.
            DEFINE_LokalHandler(item)
        Next

        '// Initialisieren des VM-Treeview
        VM_TreeInitialisieren(Tree_VM, "")

        '// =====================================================================
        '// Festlegen der Panels
        '// =====================================================================
        MainPanelM10.Left = 0
        ' The input area takes a fixed 270-pixel strip at the bottom, and the sketch box above it
        ' gets the rest, as in the Resize handler.
        MainPanelM10.Top = Me.ClientSize.Height - 270
        MainPanelM10.Height = 270
        MainPanelM10.Width = 765

        ColOfPanels.Add(P01)
        ColOfPanels.Add(P02)
        ColOfPanels.Add(P03)
        ColOfPanels.Add(P04)
        ColOfPanels.Add(P05)

        ' Every panel sits right of the button column at Left 125 and starts hidden;
        ' PanelButtonClick shows one at a time.
        For m = CType(0, Integer) To CType(ColOfPanels.Count() - 1, Integer)
            With CType(ColOfPanels.Item(m), Panel)
                .Top = 0
                .Left = 125
                .Visible = False
            End With
        Next m

        '// =====================================================================
        '// Festlegen der Buttons zur Anzeige der Panels
        '// und Belegung der Click-Ereignisse der Buttons
        '// =====================================================================
        ColOfPanelButtons.Add(btn_P01)
        ColOfPanelButtons.Add(btn_P02)
        ColOfPanelButtons.Add(btn_P03)
        ColOfPanelButtons.Add(btn_P04)
        ColOfPanelButtons.Add(btn_P05)

        ' Buttons stack 45 pixels apart, so index 2 lands at Top 90.
        For i = 0 To ColOfPanelButtons.Count - 1
            RB_button = CType(ColOfPanelButtons(i), RadioButton)

            '// Ereignishandler zuweisen
            With RB_button
                AddHandler .Click, AddressOf Me.PanelButtonClick
                AddHandler .MouseMove, AddressOf btn_MouseMove
                AddHandler .MouseLeave, AddressOf btn_MouseLeave

                .ImageList = frmMainMDI.imgList_Buttons
                ' Tag holds the image index for the valid state, and continueCheck switches to Tag
                ' + 1 for the error state. A Tag of NONE leaves the image index unset.
                If Not RB_button.Tag = "NONE" Then
                    .ImageIndex = Val(RB_button.Tag)
                End If
                .Top = i * 45
                .Left = 0

            End With
        Next i

        ' Shows panel 1 and sets its highlight through the same handler that a user click runs.
        btn_P01.PerformClick()

        With PicSystemImage
            .Left = 0
            .Width = Me.ClientSize.Width
            .Top = 0
            .Height = Me.ClientSize.Height - 270
        End With

        ' The sketch bitmap is sized to the picture box at load time and is put alone into
        ' BMPCollection after that collection is cleared. PrintArea draws on it.
        CurSysBMP = New Bitmap(PicSystemImage.Width, PicSystemImage.Height)
        BMPCollection.Clear()
        BMPCollection.Add(CurSysBMP)

        PrintArea = Graphics.FromImage(CurSysBMP)
        PrintArea.PageUnit = GraphicsUnit.Point

        '// BITMAP für Ausgabe vorbereiten
        SoluBMP = New Bitmap(PicErgebnis.ClientSize.Width, PicErgebnis.ClientSize.Height)
        ' The results bitmap is sized to the client area of PicErgebnis and becomes its image, so
        ' later drawing into SoluBMP shows up there.
        PicErgebnis.Image = SoluBMP

        PicSystemImage.Invalidate()


    End Sub

    ''' <summary>
    ''' Shows the panel that belongs to the clicked button and moves the highlight to it. It runs
    ''' the calculation on demand for panels 4 and 5 and enables two main menu items only on panel
    ''' 5.
    ''' </summary>
    Private Sub PanelButtonClick(ByVal sender As Object, ByVal e As EventArgs)
        '// ==============================================================================
        '// Anzeige der rechts!!! dazugehörigen Panels
        '// Den Index in der Collection der Panel finden und die entsprechende Variable
        '// auf sichtbar setzen, alle anderen Panels nicht sichtbar stellen.
        '// ==============================================================================
        Dim rButton As RadioButton
        Dim i As Integer

        If TypeOf sender Is RadioButton Then
            rButton = CType(sender, RadioButton)
            '// Buttonfarbe umsetzen
            If Not IsNothing(CheckedButton) Then
                CheckedButton.BackColor = SystemColors.Control
            End If
            rButton.BackColor = System.Drawing.Color.FromArgb(0, 255, 255)
            CheckedButton = rButton
            '// Inhalt eines Rbuttons mit Panel bestimmen
            CurPanelNr = Microsoft.VisualBasic.Right(rButton.Name, 2)
            '// Entsprechendes Panel finden
            With CType(ColOfPanels.Item(CurPanelNr - 1), Panel)
                ' CurPanelNr comes from the name through implicit conversion, e.g. btn_P04 gives 4
                ' and panel index 3. The loop then hides every other panel, which leaves exactly
                ' this one visible.
                .Visible = True
                For i = CType(0, Integer) To CType(ColOfPanels.Count - 1, Integer)
                    If i <> CType(CurPanelNr - 1, Integer) Then
                        CType(ColOfPanels.Item(i), Panel).Visible = False
                    End If
                Next
            End With

            '// --------------------------------------------------------------------------
            '// Abfrage ob Berechnungsparameter richtig sind
            '// --------------------------------------------------------------------------
            If CurPanelNr = 4 Then
                ' The calculation runs only while CalculationDone is False, so repeated visits
                ' reuse the results until TBoxM10TextChanged clears the flag. Panel 4 then updates
                ' the tree's main nodes with CheckMainNodes.
                If Not CalculationDone Then
                    Me.Cursor = Cursors.WaitCursor
                    NachweisM10.Eingabe = get_EingabeParameter()
                    Nachweis_M10(NachweisM10)
                    CalculationDone = True
                    CheckMainNodes(Tree_VM)
                    Me.Cursor = Cursors.Default
                End If
            ElseIf CurPanelNr = 5 Then
                '// Ausgabe der Bilder und Dokumente

                If Not CalculationDone Then
                    ' Panel 5 also needs results, so it calculates here if that has not been done
                    ' since the last input change.
                    Me.Cursor = Cursors.WaitCursor
                    NachweisM10.Eingabe = get_EingabeParameter()
                    Nachweis_M10(NachweisM10)
                    CalculationDone = True
                    Me.Cursor = Cursors.Default
                End If

                ' The drawing and the results need a selected tree node. Without one (SelectedNode
                ' is Nothing) they are skipped.
                If Tree_VM.SelectedNode IsNot Nothing Then
                    ' The node Tag holds the ID that is passed on to the drawing.
                    Dim ID As Integer = CType(Tree_VM.SelectedNode.Tag, Integer)
                    ' Order matters: the drawing module is initialised on PrintArea, the bitmap is
                    ' prepared, and the bitmap is cleared to white before the full sketch is drawn
                    ' into CurSysBMP.
                    ModulGrafikInitialisieren(PrintArea)
                    InitialisizePrinterPicDisplay(CType(CurSysBMP, Bitmap))
                    PrintArea.Clear(Color.White)
                    PaintGraphikM10(PrintArea, NachweisM10.Eingabe, NameOfCurTBox, True, True, ID, True)
                    ' ShowSolutions reads Tree_VM.SelectedNode.Tag, and this branch runs only when
                    ' a node is selected.
                    ShowSolutions()
                End If
            End If

            '// --------------------------------------------------------------------------
            If CurPanelNr < 5 Then
                ' Menu items 0401 and 0402 are enabled only while panel 5 is shown.
                frmMainMDI.MenuItem_0401.Enabled = False
                frmMainMDI.MenuItem_0402.Enabled = False
            Else
                frmMainMDI.MenuItem_0401.Enabled = True
                frmMainMDI.MenuItem_0402.Enabled = True
            End If
        End If

    End Sub

    '// ==================================================================================
    '// Funktion: Einsammeln aller Eingabedaten und als Struktur weitergeben
    '// ==================================================================================
    Private Function get_EingabeParameter() As Statik_M10_Eingabe

        ' Reads every input control into one structure. Val turns text it cannot parse into 0 and
        ' reads only leading digits, so an empty box gives 0 and "12abc" gives 12.
        Dim Eingabe As Statik_M10_Eingabe

        With Eingabe
            .h = Val(txt_h.Text)
            .b = Val(txt_b.Text)
            .n = Val(txt_n.Text)
            .h_1 = Val(txt_h1.Text)
            .a_r = Val(txt_ar.Text)
            .a_1 = Val(txt_a1.Text)
            .NameAnschlussTyp = dd_VM.SelectedItem
            ' The entered value is divided by 10, e.g. 12 becomes 1.2.
            .d_VM = Val(txt_dVM.Text) / 10

            .t_VM = Val(txt_tVM.Text)
            .l_g = Val(txt_VMGrp.Text)
            .Kragarm = False
            ' einseitig mirrors opt_1s; any other button of the group means False.
            If opt_1s.Checked Then
                .einseitig = True
            Else
                .einseitig = False
            End If
            .TypNrAnschluss = CType(txt_AnschlussTyp.Text, Integer)
            .AnschlussID = dd_VM.SelectedIndex
            .MatGrpIndex = get_MaterialListIndex(CType(dd_MatTraeger.SelectedItem, String)).Index
            ' Liste1FKL is indexed by the selected position of dd_FKLTraeger, so its order must
            ' match that list's items.
            .MatIndex = Liste1FKL(dd_FKLTraeger.SelectedIndex).Index
            ' get_LED maps the stored button name to a number. A result of 0 leaves LED_Text
            ' empty; otherwise Get_Control finds the named button and its caption is used. The NKL
            ' lines below follow the same pattern.
            .LED = get_LED(CType(txt_LED.Text, String))
            If .LED = 0 Then
                .LED_Text = ""
            Else
                .LED_Text = Get_Control(Me, CType(txt_LED.Text, String)).Text
            End If
            .NKL = get_NKL(CType(txt_NKL.Text, String))
            If .NKL = 0 Then
                .NKL_Text = ""
            Else
                .NKL_Text = Get_Control(Me, CType(txt_NKL.Text, String)).Text
            End If

            ' SelectedIndex -1 means nothing is chosen, which gives an empty name instead of the
            ' item.
            If CType(dd_MatTraeger.SelectedIndex, Integer) = -1 Then
                .MatName = ""
            Else
                .MatName = CType(dd_MatTraeger.SelectedItem, String)
            End If

            If CType(dd_FKLTraeger.SelectedIndex, Integer) = -1 Then
                .MatFKL = ""
            Else
                .MatFKL = CType(dd_FKLTraeger.SelectedItem, String)
            End If

            .F_90d = Val(txt_V_d.Text)
            ' The same material lookup supplies both MatGrpIndex and TabM1Grp.
            .TabM1Grp = get_MaterialListIndex(CType(dd_MatTraeger.SelectedItem, String)).IndexTabM1

        End With

        Return Eingabe

    End Function

    ''' <summary>
    ''' Runs for each button in grp_NKL and writes the button's name into the hidden txt_NKL, which
    ''' get_EingabeParameter later passes to get_NKL.
    ''' </summary>
    Private Sub optNKL_Changed(ByVal sender As Object, ByVal e As EventArgs)
        Dim RB_button As RadioButton

        If TypeOf sender Is RadioButton Then
            RB_button = CType(sender, RadioButton)

            ' The box is written only when the stored name differs.
            If txt_NKL.Text <> RB_button.Name Then
                txt_NKL.Text = RB_button.Name
            End If
            RadioButtonCheckedChanced(RB_button)
        End If

    End Sub

    ''' <summary>
    ''' Works the same as optNKL_Changed, but for grp_LED and txt_LED.
    ''' </summary>
    Private Sub optLED_Changed(ByVal sender As Object, ByVal e As EventArgs)
        Dim RB_button As RadioButton

        If TypeOf sender Is RadioButton Then
            RB_button = CType(sender, RadioButton)

            If txt_LED.Text <> RB_button.Name Then
                txt_LED.Text = RB_button.Name
            End If
            RadioButtonCheckedChanced(RB_button)
        End If

    End Sub

    ''' <summary>
    ''' Recurses depth-first through the child controls. For each MyTextBox it attaches the Enter,
    ''' TextChanged and Leave handlers and records the box in ColOfMyControlInM10. Calling it twice
    ''' on the same controls would attach every handler twice.
    ''' </summary>
    Private Sub DEFINE_LokalHandler(ByVal CurControl As Control)
        Dim TB As MyControls.MyTextBox
        Dim item As Control

        '// Lokale Handler definieren
        If CurControl.Controls.Count() <> 0 Then
            For Each item In CurControl.Controls
                DEFINE_LokalHandler(item)
            Next
        End If

        '// Für alle Textboxen den Focus-Handler zuweisen
        If TypeOf CurControl Is MyTextBox Then

            TB = CType(CurControl, MyTextBox)

            '// Setzen des Handlers für Enter Leave und Textchanged
            With TB
                AddHandler .Enter, AddressOf TBoxM10Enter '// TB_Enter
                AddHandler .TextChanged, AddressOf TBoxM10TextChanged '// TB_TextChanged
                AddHandler .Leave, AddressOf TBoxM10Leave
            End With

            '// Add control to a Collection of TextBoxes
            ColOfMyControlInM10.Add(TB)

        End If

    End Sub

    ''' <summary>
    ''' Stores the focused box's name and repaints, so PicSystemImage_Paint passes that name to
    ''' PaintGraphikM10; then the box goes to TextBoxesEnter.
    ''' </summary>
    Private Sub TBoxM10Enter(ByVal sender As Object, ByVal e As EventArgs)
        '// Routine löst das Invalidate-Ereignis aus
        '// und übergibt die Textbox, die den Focus erhalten hat

        Dim CurTB As MyTextBox = CType(sender, MyTextBox)

        NameOfCurTBox = CurTB.Name()
        PicSystemImage.Invalidate()

        Call TextBoxesEnter(CurTB)

    End Sub

    ''' <summary>
    ''' Checks the changed box and applies the cross-field rules between h, h1, n, a1, t_VM and b.
    ''' It then syncs Tree_VM with the four info boxes and resets the calculation when other input
    ''' changes.
    ''' </summary>
    Private Sub TBoxM10TextChanged(ByVal sender As Object, ByVal e As EventArgs)

        Dim CurTB As MyTextBox = CType(sender, MyTextBox)
        Dim CurNode As TreeNode
        '// TextBox auf Fehler checken und Einstellung von
        '// ErrNrToolTip und ErrNrProvider mit übergeben
        Call TextBoxesChange(CurTB)

        ' CheckCurrentTextBox is turned off while code rewrites a box's text, so the nested
        ' TextChanged call skips this whole block.
        If CheckCurrentTextBox Then
            '// Info-Grafik updaten
            '// Festlegen der Additional Error Numbers
            If CurTB.InputTyp = EINGABE_ZAHL Then

                ' With n = 1, a1 is cleared, made optional and disabled; for any other n it is
                ' required again. a1 is then rechecked, because its validity depends on n.
                If CurTB.Name = "txt_n" Then
                    If Val(txt_n.Text) = 1 Then
                        With txt_a1
                            .MustInput = False
                            .Text = ""
                            .Enabled = False
                        End With
                    Else
                        With txt_a1
                            .MustInput = True
                            .Enabled = True
                        End With
                    End If
                    '// Updaten aller Textboxen, da n beeinflusst a1
                    Call TextBoxesChange(txt_a1)
                    Call SET_ErrorProvider(txt_a1, txt_a1.ErrorNr)
                    Call continueCheck(txt_a1.GrpIndex)
                End If

                '// h1 + n * a_1 < h
                If CurTB.Name = "txt_h" Or CurTB.Name = "txt_h1" Or CurTB.Name = "txt_n" Or CurTB.Name = "txt_a1" Then

                    ' The rules are tested in order and the first hit wins. h1 must be below h
                    ' (1001 on h1), and h1 + (n - 1) * a1 must stay below h (1002 on a1). After
                    ' these, h - h1 >= 0.7 h sets 1004 on a1. Example: h = 100, h1 = 40, n = 3, a1
                    ' = 30 gives 40 + 2 * 30 = 100 >= 100, so 1002 is set.
                    If Val(txt_h1.Text) >= Val(txt_h.Text) Then
                        ' A rule sets its number only when the box holds no error, so an error
                        ' already set by TextBoxesChange is not overwritten.
                        If txt_h1.ErrorNr = 0 Then
                            txt_h1.ErrorNr = 1001
                        End If
                    ElseIf Val(txt_h1.Text) + (Val(txt_n.Text) - 1) * Val(txt_a1.Text) >= Val(txt_h.Text) Then
                        If txt_h1.ErrorNr = 1001 Then txt_h1.ErrorNr = 0
                        If txt_a1.ErrorNr = 0 Then
                            txt_a1.ErrorNr = 1002
                        End If
                    ElseIf Val(txt_h.Text) - Val(txt_h1.Text) >= 0.7 * Val(txt_h.Text) Then
                        ' Example: h = 100, h1 = 20 gives 80 >= 70, so 1004 goes on a1 and a
                        ' leftover 1001 on h1 is cleared.
                        If txt_h1.ErrorNr = 1001 Then txt_h1.ErrorNr = 0
                        If txt_a1.ErrorNr = 0 Then
                            txt_a1.ErrorNr = 1004
                        End If
                    Else
                        ' When every rule passes, only the numbers these rules own (1001 on h1;
                        ' 1002, 1003 and 1004 on a1) are cleared, and other errors stay.
                        If txt_h1.ErrorNr = 1001 Then
                            txt_h1.ErrorNr = 0
                        End If
                        If txt_a1.ErrorNr = 1002 Or txt_a1.ErrorNr = 1003 Or txt_a1.ErrorNr = 1004 Then
                            txt_a1.ErrorNr = 0
                        End If
                    End If
                    Call SET_ErrorProvider(txt_h1, txt_h1.ErrorNr)
                    Call SET_ErrorProvider(txt_a1, txt_a1.ErrorNr)
                    Call continueCheck(txt_h1.GrpIndex)
                End If

                ' t_VM may not exceed b. For example, t_VM 14 with b 12 sets 1005 on txt_tVM, and
                ' the number is cleared again once the values fit.
                If CurTB.Name = "txt_tVM" Or CurTB.Name = "txt_b" Then
                    '// t_VM <= b
                    If Val(txt_tVM.Text) > Val(txt_b.Text) Then
                        If txt_tVM.ErrorNr = 0 Then
                            txt_tVM.ErrorNr = 1005
                        End If
                    Else
                        If txt_tVM.ErrorNr = 1005 Then
                            txt_tVM.ErrorNr = 0
                        End If
                    End If
                    Call SET_ErrorProvider(txt_tVM, txt_tVM.ErrorNr)
                    Call continueCheck(txt_tVM.GrpIndex)
                End If

            End If

            '// Selection of the nodes in VM-Tree
            If CurTB.Name = "txt_Kopfform" Then
                '// Aufpassen wegen Rekursion!!!
                '// -------------------------------------------------------------
                CheckCurrentTextBox = False
                ' KopfFormUmschluesseln rewrites the text. The flag is off around the assignment,
                ' so the nested TextChanged call for this box skips the checks.
                CurTB.Text = KopfFormUmschluesseln(CurTB.Text)
                CheckCurrentTextBox = True
            End If

            ' The matching node is looked up only once all four info boxes hold text. If one is
            ' found, it is selected and the calculation runs if it has not been done.
            If (CurTB.Name = "txt_SrTyp" Or CurTB.Name = "txt_Kopfform" Or CurTB.Name = "txt_dSr" Or CurTB.Name = "txt_lSr") _
            And Not (txt_SrTyp.Text = "" Or txt_Kopfform.Text = "" Or txt_dSr.Text = "" Or txt_lSr.Text = "") Then

                '// Aufpassen wegen Rekursion!!!
                '// -------------------------------------------------------------
                CurNode = get_TreeNodeToBeSelected(Tree_VM, txt_SrTyp, txt_Kopfform, txt_dSr, txt_lSr)
                If Not IsNothing(CurNode) Then
                    CurNode.EnsureVisible()
                    Tree_VM.SelectedNode = CurNode

                    If Not CalculationDone Then
                        NachweisM10.Eingabe = get_EingabeParameter()
                        Nachweis_M10(NachweisM10)
                        CalculationDone = True
                    End If

                End If

            End If

        End If

        '// Set Control Error Message in ToolTip and Icon and set Property ErrorNr
        Call SET_ErrorProvider(CurTB, CurTB.ErrorNr)

        ' An edit in any box other than the four info boxes empties them, collapses Tree_VM and
        ' resets CalculationDone. Emptying them re-enters this handler for each of the four, and
        ' this name check stops those nested calls from clearing again.
        If Not (CurTB.Name = "txt_dSr" Or CurTB.Name = "txt_lSr" Or CurTB.Name = "txt_SrTyp" Or CurTB.Name = "txt_Kopfform") Then
            txt_dSr.Text = ""
            txt_lSr.Text = ""
            txt_Kopfform.Text = ""
            txt_SrTyp.Text = ""

            Tree_VM.CollapseAll()
            CalculationDone = False
        End If
        '// --------------------------------------------------------------
        If CurTB.GrpIndex <> 0 Then
            ' GrpIndex 0 means the box belongs to no panel group, so no button status is updated.
            Call continueCheck(CurTB.GrpIndex)
        End If

    End Sub

    ''' <summary>
    ''' Runs TextBoxesLeave, clears the focus name and repaints the sketch without it.
    ''' </summary>
    Private Sub TBoxM10Leave(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim CurTB As MyTextBox = CType(sender, MyTextBox)

        Call TextBoxesLeave(CurTB)

        NameOfCurTBox = ""
        PicSystemImage.Invalidate()
    End Sub

    ''' <summary>
    ''' Sets the group's button to the valid image (Tag) or the error image (Tag + 1). btn_P04 is
    ''' enabled only if buttons 1 to 3 show no error image, and btn_P05 only if buttons 1 to 4 show
    ''' none.
    ''' </summary>
    Private Sub continueCheck(ByVal CurGrpindex As Integer)

        Dim Eval_Txt_vis, Eval_dis As Boolean
        Dim i As Integer
        Dim Curbutton As RadioButton

        ' A group index with no button, such as 0 or anything above 5, throws on the ArrayList
        ' access and ends the check without changes.
        Try
            Curbutton = CType(ColOfPanelButtons(CurGrpindex - 1), RadioButton)
        Catch
            Exit Sub
        End Try

        If check_IfIndexGrpIsOK(CurGrpindex, ColOfMyControlInM10) Then
            Curbutton.ImageIndex = Val(Curbutton.Tag)
        Else
            Curbutton.ImageIndex = Val(Curbutton.Tag) + 1
        End If


        Eval_Txt_vis = True
        Eval_dis = True
        ' Example: an error image on button 2 disables both panel 4 and panel 5, while an error
        ' image only on button 4 disables panel 5 alone.
        For i = 1 To 3 Step 1
            Curbutton = CType(ColOfPanelButtons(i - 1), RadioButton)
            If Curbutton.ImageIndex = Val(Curbutton.Tag) + 1 Then
                Eval_Txt_vis = False
                Eval_dis = False
                Exit For
            End If
        Next

        Curbutton = CType(ColOfPanelButtons(3), RadioButton)
        If Curbutton.ImageIndex = Val(Curbutton.Tag) + 1 Then
            Eval_dis = False
        End If

        btn_P04.Enabled = Eval_Txt_vis
        btn_P05.Enabled = Eval_dis

    End Sub

    ''' <summary>
    ''' Refills dd_FKLTraeger for the chosen material and writes the selected index into txt_Mat as
    ''' text, which is -1 when nothing is selected.
    ''' </summary>
    Private Sub dd_MatTraeger_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dd_MatTraeger.SelectedIndexChanged

        listeFKLInitialisieren(dd_FKLTraeger, get_MaterialListIndex(CType(dd_MatTraeger.SelectedItem, String)), 1)

        '// Vorhangteil
        txt_Mat.Text = dd_MatTraeger.SelectedIndex()

    End Sub

    Private Sub dd_FKLTraeger_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dd_FKLTraeger.SelectedIndexChanged

        txt_FKL.Text = dd_FKLTraeger.SelectedIndex

    End Sub

    ''' <summary>
    ''' Hands the selected node and the four info boxes to set_SelectedTreeNodeIntoInfoBoxes, then
    ''' repaints the sketch.
    ''' </summary>
    Private Sub Tree_VM_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles Tree_VM.AfterSelect
        '// ================================================================
        '// Wenn nurt der selectierte Node ausgewählt wird, dann
        '// mit den Informationen in die Textboxen schreiben
        '// ================================================================
        set_SelectedTreeNodeIntoInfoBoxes(Tree_VM.SelectedNode, txt_SrTyp, txt_Kopfform, txt_dSr, txt_lSr)

        PicSystemImage.Invalidate()
    End Sub

    ''' <summary>
    ''' Keeps the sketch box at least 765 by 355 pixels and places the input panel directly below
    ''' it. For example, a client height of 500 gives a height of 355, not 230, so the panel then
    ''' reaches past the client area.
    ''' </summary>
    Private Sub frm_Modul10_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize

        '// --------------------------------------------------------------
        '// Change the sizes of the MDI-Childform
        '// --------------------------------------------------------------
        PicSystemImage.Width = Math.Max(765, Me.ClientSize.Width)
        PicSystemImage.Height = Math.Max(355, Me.ClientSize.Height - 270)
        MainPanelM10.Top = PicSystemImage.Height

        PicSystemImage.Invalidate()
    End Sub

    ''' <summary>
    ''' Stores the selected index as text. get_EingabeParameter reads it as TypNrAnschluss, and
    ''' optAnzahlBauteil_CheckedChanged uses it as the list suffix.
    ''' </summary>
    Private Sub dd_VM_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dd_VM.SelectedIndexChanged

        '// Vorhangteil
        txt_AnschlussTyp.Text = CType(dd_VM.SelectedIndex, Integer)

    End Sub

    ''' <summary>
    ''' Runs for each button in grp_AnzahlBauteil: opt_1s through Handles, the others through
    ''' AddHandler in Load. It reloads dd_VM from prefix 0 for opt_1s and from prefix 1 otherwise.
    ''' </summary>
    Private Sub optAnzahlBauteil_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles opt_1s.CheckedChanged
        '// =================================================================
        '// Routine wird aufgerufen, wenn die Checked-Eigenschaft eines
        '// Radiobuttons verändert wird
        '// =================================================================
        Dim RB_button As RadioButton
        Dim AuswahlBauteil As Object = Val(txt_AnschlussTyp.Text)

        ' The current selection becomes the list key's suffix, with 4 mapped to 0. For example,
        ' index 4 with opt_1s gives prefix 0 followed by 0.
        If AuswahlBauteil = 4 Then
            AuswahlBauteil = 0

        End If

        RB_button = CType(sender, RadioButton)

        txt_AnzahlBauteil.Text = RB_button.Name()
        If RB_button.Name = "opt_1s" Then
            set_ListContent(dd_VM, CType(ListeAnschlussVM(0) & AuswahlBauteil, String))
        Else
            set_ListContent(dd_VM, CType(ListeAnschlussVM(1) & AuswahlBauteil, String))
        End If

        Call RadioButtonCheckedChanced(RB_button)
        PicSystemImage.Invalidate()

    End Sub

    ''' <summary>
    ''' Runs only on panel 5. It passes the results for the selected node to set_OutputVariablesM10,
    ''' reads the output text code from Tab_TextCodeForOutput and renders it into SoluBMP.
    ''' </summary>
    Private Sub ShowSolutions()
        If CurPanelNr <> 5 Then Exit Sub

        Me.Cursor = Cursors.WaitCursor

        Dim SolutionGraphicObj As Graphics

        SolutionGraphicObj = Graphics.FromImage(SoluBMP)
        Call InitialisizeBITMAP(SoluBMP)

        '// --------------------------------------------------------------------------------
        '// Übergabe der Variablen
        '// --------------------------------------------------------------------------------
        Call set_OutputVariablesM10(NachweisM10, Tree_VM.SelectedNode.Tag)

        Dim rowDataObj As System.Data.DataRow
        Dim tableDataObj As System.Data.DataTable
        Dim StrSelect As String

        StrSelect = "SELECT TextCode FROM Tab_TextCodeForOutput WHERE TextKey='M10-D-DIN1052-08';"
        tableDataObj = MyDBCom.DBCommands.getDataTableFromDB(StrSelect, DBCom.ConProgrDB)

        ' Only the first returned row is used.
        rowDataObj = tableDataObj.Rows(0)
        Dim SequenzFormelText As String = rowDataObj("TextCode")

        '//---------------------------------------------------------------------------------
        '//  Ausgabe TextDokument
        '//---------------------------------------------------------------------------------

        '// --------------------------------------------------------------------------------
        '// Inhalte der Anzeigeform löschen
        '// --------------------------------------------------------------------------------
        SolutionGraphicObj.Clear(PicErgebnis.BackColor)

        Call SendOutputToDisplay(SolutionGraphicObj, SequenzFormelText)
        ' Only the Graphics object is disposed; SoluBMP stays in PicErgebnis, and Refresh shows
        ' the new content at once.
        SolutionGraphicObj.Dispose()

        PicErgebnis.Refresh()
        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Redraws the sketch from the current input on every paint. WithName and the ID are set only
    ''' when txt_lSr has text and a node is selected.
    ''' </summary>
    Private Sub PicSystemImage_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles PicSystemImage.Paint
        Dim DisplayGraphic As Graphics
        Dim ID As Integer
        Dim WithName As Boolean

        DisplayGraphic = e.Graphics
        Call ModulGrafikInitialisieren(DisplayGraphic)
        InitialisizeDisplay(PicSystemImage)
        ' The input is read again on each paint, so the sketch follows edits immediately; this
        ' also overwrites NachweisM10.Eingabe.
        NachweisM10.Eingabe = get_EingabeParameter()

        If txt_lSr.Text = "" OrElse Tree_VM.SelectedNode Is Nothing Then
            WithName = False
        Else
            WithName = True
            ID = CType(Tree_VM.SelectedNode.Tag, Integer)
        End If

        DisplayGraphic.Clear(Color.FromName("Control"))
        ' IEEERemainder by 2 is 0 for even values, e.g. 4 gives 0 and 5 gives 1. The call with
        ' both flags True runs only when btn_P01 and btn_P02 both show an even image index.
        If Math.IEEERemainder(CType(btn_P01.ImageIndex, Double), 2) = 0 And Math.IEEERemainder(CType(btn_P02.ImageIndex, Double), 2) = 0 Then
            PaintGraphikM10(DisplayGraphic, NachweisM10.Eingabe, NameOfCurTBox, WithName, True, ID, True)
        Else
            PaintGraphikM10(DisplayGraphic, NachweisM10.Eingabe, NameOfCurTBox, WithName, False, ID, False)
        End If

    End Sub

    Private Sub PicSystemImage_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles PicSystemImage.Resize
        PicSystemImage.Invalidate()
    End Sub

    ''' <summary>
    ''' The button under the mouse turns light cyan unless it is checked. The previous button gets
    ''' cyan back if it is checked, or the system colour if not. Further moves over the same button
    ''' change nothing.
    ''' </summary>
    Private Sub btn_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        Dim rButton As RadioButton

        rButton = CType(sender, RadioButton)
        If rButton Is OldButton Then
            'Schon als Aktueller Button im alten Bitmap verzeichnet
        Else
            If Not IsNothing(OldButton) Then
                If Not OldButton.Checked Then
                    OldButton.BackColor = SystemColors.Control
                Else
                    OldButton.BackColor = System.Drawing.Color.FromArgb(0, 255, 255)
                End If
            End If

            If Not rButton.Checked Then
                rButton.BackColor = System.Drawing.Color.FromArgb(192, 255, 255)
            End If
            OldButton = rButton
        End If
    End Sub

    ''' <summary>
    ''' Restores the last hovered button's colour and forgets that button, so the next MouseMove
    ''' treats whichever button it hits as new.
    ''' </summary>
    Private Sub btn_MouseLeave(ByVal sender As Object, ByVal e As EventArgs)
        If IsNothing(OldButton) Then Exit Sub

        If Not OldButton.Checked Then
            OldButton.BackColor = SystemColors.Control
        Else
            OldButton.BackColor = System.Drawing.Color.FromArgb(0, 255, 255)
        End If

        OldButton = Nothing
    End Sub

End Class
