''' <summary>
''' A five-step input form: it collects input for the Statik_M12 check, computes the check for all
''' screws, and draws the system graphic and the result text. Load wires every handler and opens
''' panel 1 through btn_P01. PanelButtonClick shows one panel; on panels 4 and 5 it copies the
''' inputs into NachweisM12 with get_EingabeParameter and runs Nachweis_M12_ForAllScrews, once until
''' CalculationDone is reset. Text changes validate the input, sync the screw boxes with Tree_VM,
''' clear results that are now out of date, and let continueCheck unlock btn_P04 and btn_P05. The
''' selected tree node's Tag serves as the screw index for drawing, for results and for SrListe.
''' </summary>
Public Class frm_Modul12
    ''' <summary>
    ''' Holds P01 to P05 in this order, so panel number n is item n-1; PanelButtonClick depends on
    ''' that order.
    ''' </summary>
    Dim ColOfPanels As New ArrayList
    ''' <summary>
    ''' Holds btn_P01 to btn_P05 in the same order; continueCheck maps group index n to item n-1 and
    ''' reads items 0 to 3 by position.
    ''' </summary>
    Dim ColOfPanelButtons As New ArrayList
    ''' <summary>
    ''' OldButton is the button currently hovered; CheckedButton is the one last clicked. Both are
    ''' kept so their colours and images can be restored when another button takes over.
    ''' </summary>
    Dim OldButton, CheckedButton As RadioButton
    ''' <summary>
    ''' Holds the inputs and results of the check. get_EingabeParameter, the calculation calls,
    ''' ShowSolutions and every repaint all use it.
    ''' </summary>
    Dim NachweisM12 As Mod_StatikM12_Berechnung.Statik_M12
    ''' <summary>
    ''' Every MyTextBox found by DEFINE_LokalHandler, at any nesting depth; continueCheck passes it
    ''' to check_IfIndexGrpIsOK.
    ''' </summary>
    Dim ColOfMyControlInM12 As New ArrayList
    ''' <summary>
    ''' Name of the focused input box, set on Enter and set to "" on Leave; it is passed to
    ''' PaintGraphikM12 on every drawing.
    ''' </summary>
    Dim NameOfCurTBox As String
    Dim CurPanelNr As Integer
    ''' <summary>
    ''' True once the all-screws calculation has run. Changing any input outside the four screw
    ''' boxes resets it, so the next visit to panel 4 or 5, or the next screw match, runs the
    ''' calculation again.
    ''' </summary>
    Dim CalculationDone As Boolean = False
    ''' <summary>
    ''' Backing image of PicErgebnis, sized at load; ShowSolutions redraws it.
    ''' </summary>
    Dim SoluBMP As Bitmap
    ''' <summary>
    ''' Draws into CurSysBMP with the page unit set to points; the paint handler uses its own local
    ''' Graphics instead.
    ''' </summary>
    Dim PrintArea As Graphics
    Dim CurSysBMP As Image
    ''' <summary>
    ''' Order matters here: handlers are attached before the defaults are checked, the input boxes
    ''' are wired before btn_P01 is clicked, and the bitmaps are created last.
    ''' </summary>
    Private Sub frm_Modul12_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim i As Integer
        Dim TheControl As Control
        Dim TheButton As RadioButton

        Me.BackColor = GlobalBackroundColor
        '---------------------------------
        'RadioButtonHandler den Buttons zuordnen
        '---------------------------------

        For Each TheControl In grp_NKL.Controls
            If TypeOf TheControl Is RadioButton Then
                TheButton = TheControl
                ' Attaching before setting Checked means the default selection already runs
                ' through optNKL_Changed; the next line writes the same name again so txt_NKL is
                ' set in any case.
                AddHandler TheButton.CheckedChanged, AddressOf optNKL_Changed
            End If
        Next
        opt_NKL1.Checked = True
        ' txt_NKL stores the name of the checked button; get_EingabeParameter passes it to get_NKL
        ' and looks the control up by this name.
        txt_NKL.Text = "opt_NKL1"

        For Each TheControl In grp_LED.Controls
            If TypeOf TheControl Is RadioButton Then
                TheButton = TheControl
                AddHandler TheButton.CheckedChanged, AddressOf optLED_Changed
            End If
        Next
        opt_LED1.Checked = True
        txt_LED.Text = "opt_LED1"

        For Each TheControl In grp21.Controls
            If TypeOf TheControl Is RadioButton Then
                TheButton = TheControl
                AddHandler TheButton.CheckedChanged, AddressOf optLagerTyp_Changed
            End If
        Next
        opt21A.Checked = True
        txt_LagerTyp.Text = "opt21A"

        '-------------------------------------------
        'Eingabe Text in Combobox
        '-------------------------------------------
        AddHandler dd_MatBauteil1.SelectedIndexChanged, AddressOf MatBauteil_Selected
        AddHandler dd_FKLBauteil1.SelectedIndexChanged, AddressOf FKLBauteil_Selected

        '-------------------------------------------
        'Combobox Materialtyp füllen
        '-------------------------------------------
        ListeMaterialItialisieren(Me.dd_MatBauteil1, "Modul12-1")

        '--------------------------------
        'Handler zuordnen
        '--------------------------------
        For Each TheControl In Me.Controls
            ' Recurses through every child container, so input boxes inside panels and group boxes
            ' get the three handlers as well.
            DEFINE_LokalHandler(TheControl)
        Next

        '-----------------------------------------
        'Tree_VM initialisieren
        '-----------------------------------------
        VM_TreeInitialisieren(Tree_VM, "")

        '-----------------------------------------------
        'Panels verwalten
        '-----------------------------------------------
        MainPanelM12.Left = 0
        ' The button-and-panel strip is 270 px high and sits at the bottom; the same 270 is used
        ' for the image height here and in the Resize handler.
        MainPanelM12.Top = Me.ClientSize.Height - 270
        MainPanelM12.Height = 270
        MainPanelM12.Width = 765

        ColOfPanels.Add(P01)
        ColOfPanels.Add(P02)
        ColOfPanels.Add(P03)
        ColOfPanels.Add(P04)
        ColOfPanels.Add(P05)

        For i = 0 To ColOfPanels.Count - 1
            With DirectCast(ColOfPanels.Item(i), Panel)
                .Top = 0
                ' Panels are placed 125 px from the left, next to the button column at x 0, and
                ' stay hidden until their button is clicked.
                .Left = 125
                .Visible = False
            End With
        Next

        '--------------------------------------------
        'Button
        '--------------------------------------------
        ColOfPanelButtons.Add(btn_P01)
        ColOfPanelButtons.Add(btn_P02)
        ColOfPanelButtons.Add(btn_P03)
        ColOfPanelButtons.Add(btn_P04)
        ColOfPanelButtons.Add(btn_P05)

        For i = 0 To ColOfPanelButtons.Count - 1
            With DirectCast(ColOfPanelButtons.Item(i), RadioButton)
                AddHandler .Click, AddressOf PanelButtonClick
                AddHandler .MouseMove, AddressOf btn_MouseMove
                AddHandler .MouseLeave, AddressOf btn_MouseLeave
                .ImageList = frmMainMDI.imgList_ButtonsMELLENIA
                ' The Tag holds the button's base image index as text. Tag-1 is the active image
                ' and Tag+1 the incomplete one, as PanelButtonClick and continueCheck use them.
                ' "NONE" leaves the image unset.
                If Not .Tag = "NONE" Then
                    .ImageIndex = Val(.Tag)
                End If
                ' Stacks the buttons 45 px apart; btn_P03, for example, lands at Top 90.
                .Top = i * 45
                .Left = 0
            End With
        Next

        ' Runs PanelButtonClick, which shows P01 and sets up CheckedButton and the menu state.
        btn_P01.PerformClick()

        '----------------------------
        'PrintArea
        '----------------------------
        With Me.PicSystemImage
            .Left = 0
            .Width = Me.ClientSize.Width
            .Top = 0
            .Height = Me.ClientSize.Height - 270
        End With

        ' Fixed 800 x 450 drawing surface for the system graphic. It is the only entry put into
        ' BMPCollection after that collection is cleared.
        CurSysBMP = New Bitmap(800, 450)
        BMPCollection.Clear()
        BMPCollection.Add(CurSysBMP)
        PrintArea = Graphics.FromImage(CurSysBMP)
        PrintArea.PageUnit = GraphicsUnit.Point

        SoluBMP = New Bitmap(PicErgebnis.ClientSize.Width, PicErgebnis.ClientSize.Height)
        PicErgebnis.Image = SoluBMP
    End Sub
    ''' <summary>
    ''' Switches panels. It restores the old button's look and marks the new one, shows the matching
    ''' panel, and runs the calculation first when panel 4 or 5 is opened. It also enables the two
    ''' main-menu items only on panel 5.
    ''' </summary>
    Private Sub PanelButtonClick(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim i As Integer
        If TypeOf sender Is RadioButton Then
            Dim CurrentButton As RadioButton
            CurrentButton = DirectCast(sender, RadioButton)
            '--------------------------------
            If Not IsNothing(CheckedButton) Then
                With CheckedButton
                    .BackColor = SystemColors.Control
                    .ForeColor = SystemColors.ControlText
                    ' Puts the previous button back to its base image only if it showed the base
                    ' or active image; an incomplete image (Tag+1) is kept.
                    If .ImageIndex <= Val(.Tag) Then
                        .ImageIndex = Val(.Tag)
                    End If
                End With
            End If

            With CurrentButton
                .BackColor = ActivatedButtonColor
                .ForeColor = Color.White
                ' Uses the active image only when the base image is showing. With Tag "6", index 6
                ' becomes 5, but 7, the incomplete image, stays.
                If .ImageIndex = Val(.Tag) Then
                    .ImageIndex = Val(.Tag) - 1
                End If
            End With

            CheckedButton = CurrentButton
            ' The panel number comes from the last two characters of the button name: "btn_P04"
            ' gives 4, which selects ColOfPanels item 3.
            CurPanelNr = CInt(Microsoft.VisualBasic.Right(CurrentButton.Name, 2))
            '-----------------------------------------------------
            'Panelauswahl
            '-----------------------------------------------------
            Dim CurPanel As Panel
            CurPanel = DirectCast(ColOfPanels.Item(CurPanelNr - 1), Panel)
            CurPanel.Visible = True
            For i = 0 To ColOfPanels.Count - 1
                If i <> CurPanelNr - 1 Then
                    DirectCast(ColOfPanels.Item(i), Panel).Visible = False
                End If
            Next
            '---------------------------------------------
            If CurPanelNr = 4 Then
                If CalculationDone = False Then
                    'Berechnung aller Schrauben (gleiche Kontontrolle)
                    Me.Cursor = Cursors.WaitCursor
                    get_EingabeParameter()
                    Mod_StatikM12_Berechnung.Nachweis_M12_ForAllScrews(NachweisM12)
                    CalculationDone = True
                    '----------------------
                    'Ergebnis im VM_Tree
                    '----------------------
                    Mod_VM_TreeVerwalten.CheckMainNodes(Tree_VM)
                    Me.Cursor = Cursors.Default
                End If
            ElseIf CurPanelNr = 5 Then
                'Berechnung muss auch durchgeführt werden, wenn der Bauteil geändert wurde.
                'Dann muss auch der Bauteil übernommen werden.
                If CalculationDone = False Then
                    'Berechnung aller Schrauben (gleiche Kontontrolle)
                    Me.Cursor = Cursors.WaitCursor
                    get_EingabeParameter()
                    Mod_StatikM12_Berechnung.Nachweis_M12_ForAllScrews(NachweisM12)
                    CalculationDone = True
                    Me.Cursor = Cursors.Default
                End If
                Dim IndexOfCurSr As Integer
                ' The Tag of the selected node holds the screw's index. The same index is used
                ' with SrListe in TBoxM12TextChanged. Without a selected node the drawing and the
                ' results are skipped.
                If Tree_VM.SelectedNode IsNot Nothing Then
                    IndexOfCurSr = Tree_VM.SelectedNode.Tag

                    '-----------------------------------
                    'PrintPicForDisplay initialisieren
                    '-----------------------------------
                    ModulGrafikInitialisieren(PrintArea)
                    InitialisizePrinterPicDisplay(CurSysBMP)

                    PrintArea.Clear(Color.White)
                    PaintGraphikM12(PrintArea, NachweisM12, NameOfCurTBox, True, True, IndexOfCurSr, True)

                    '----------------------------
                    'Ergebnisse
                    '----------------------------
                    ShowSolutions()
                End If
            End If
            '----------------------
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
    ''' Copies the current form state into NachweisM12.Input. Val reads leading digits only, so ""
    ''' or non-numeric text gives 0, and "12,5" gives 12.
    ''' </summary>
    Private Sub get_EingabeParameter()
        NachweisM12.Input.bT = Val(Me.txt_bT.Text)
        NachweisM12.Input.hT = Val(Me.txt_hT.Text)

        ' The same material list entry is looked up three times to fill the group index, material
        ' index and name.
        NachweisM12.Input.TabM1Grp = get_MaterialListIndex(Me.dd_MatBauteil1.SelectedItem).IndexTabM1
        NachweisM12.Input.MatGrpIndex = get_MaterialListIndex(Me.dd_MatBauteil1.SelectedItem).Index
        NachweisM12.Input.MatName = get_MaterialListIndex(Me.dd_MatBauteil1.SelectedItem).Name

        NachweisM12.Input.MatFKLIndex = Liste1FKL(Me.dd_FKLBauteil1.SelectedIndex).Index
        NachweisM12.Input.MatFKL = Liste1FKL(Me.dd_FKLBauteil1.SelectedIndex).Name

        NachweisM12.Input.bLager = Val(Me.txt_bLager.Text)
        NachweisM12.Input.lLager = Val(Me.txt_lLager.Text)
        NachweisM12.Input.dl_Lager = Val(Me.txt_dl_Lager.Text)
        ' An empty l1 becomes -1, so it can be told apart from an entered 0.
        If Me.txt_l1.Text = "" Then
            NachweisM12.Input.L1 = -1
        Else
            NachweisM12.Input.L1 = Val(Me.txt_l1.Text)
        End If

        ' LagerTyp is 1 for opt21A and 2 for any other state of the group.
        If opt21A.Checked = True Then
            NachweisM12.Input.LagerTyp = 1
            NachweisM12.Input.LagerText = opt21A.Text
        Else
            NachweisM12.Input.LagerTyp = 2
            NachweisM12.Input.LagerText = opt21B.Text
        End If
        NachweisM12.Input.V_d = Val(Me.txt_V_d.Text)
        NachweisM12.Input.LED = get_LED(Me.txt_LED.Text)
        ' The LED text is the label of the button named in txt_LED; for NKL below the button's Tag
        ' is used instead of its Text.
        If NachweisM12.Input.LED = 0 Then
            NachweisM12.Input.LED_Text = ""
        Else
            NachweisM12.Input.LED_Text = Get_Control(Me, Me.txt_LED.Text).Text
        End If

        NachweisM12.Input.NKL = get_NKL(Me.txt_NKL.Text)
        If NachweisM12.Input.NKL = 0 Then
            NachweisM12.Input.NKL_Text = ""
        Else
            NachweisM12.Input.NKL_Text = Get_Control(Me, Me.txt_NKL.Text).Tag
        End If
    End Sub
#Region "RadioButtons"
    ''' <summary>
    ''' Raised both for the button that becomes unchecked and for the one that becomes checked; only
    ''' the checked one writes its name into txt_NKL, but RadioButtonCheckedChanced receives both.
    ''' </summary>
    Private Sub optNKL_Changed(ByVal sender As Object, ByVal e As System.EventArgs)
        If TypeOf sender Is RadioButton Then
            Dim CurrentOpt As RadioButton
            CurrentOpt = DirectCast(sender, RadioButton)

            If CurrentOpt.Checked And Not txt_NKL.Text = CurrentOpt.Name Then
                txt_NKL.Text = CurrentOpt.Name
            End If

            RadioButtonCheckedChanced(CurrentOpt)
        End If
    End Sub

    Private Sub optLED_Changed(ByVal sender As Object, ByVal e As System.EventArgs)
        If TypeOf sender Is RadioButton Then
            Dim CurrentOpt As RadioButton
            CurrentOpt = DirectCast(sender, RadioButton)

            If CurrentOpt.Checked And Not txt_LED.Text = CurrentOpt.Name Then
                txt_LED.Text = CurrentOpt.Name
            End If

            RadioButtonCheckedChanced(CurrentOpt)
        End If
    End Sub

    ''' <summary>
    ''' Besides recording the selection, this ties txt_dl_Lager to opt21A: the box is cleared and
    ''' disabled for the other bearing type, so get_EingabeParameter then reads dl_Lager as 0.
    ''' </summary>
    Private Sub optLagerTyp_Changed(ByVal sender As Object, ByVal e As System.EventArgs)
        If TypeOf sender Is RadioButton Then
            Dim CurrentOpt As RadioButton
            CurrentOpt = DirectCast(sender, RadioButton)

            If CurrentOpt.Checked And Not txt_LagerTyp.Text = CurrentOpt.Name Then
                txt_LagerTyp.Text = CurrentOpt.Name
            End If
            If Me.opt21A.Checked Then
                Me.txt_dl_Lager.Enabled = True
            Else
                Me.txt_dl_Lager.Text = ""
                Me.txt_dl_Lager.Enabled = False
            End If

            RadioButtonCheckedChanced(CurrentOpt)
            PicSystemImage.Invalidate()
        End If
    End Sub
#End Region
    ''' <summary>
    ''' Walks the control tree depth-first, children before their parent. Each MyTextBox gets the
    ''' Enter, TextChanged and Leave handlers and is added to ColOfMyControlInM12.
    ''' </summary>
    Private Sub DEFINE_LokalHandler(ByVal CurControl As Control)
        Dim CurControl1 As Control
        Dim CurTBox As MyControls.MyTextBox
        If CurControl.Controls.Count <> 0 Then
            For Each CurControl1 In CurControl.Controls
                DEFINE_LokalHandler(CurControl1)
            Next
        End If
        If TypeOf CurControl Is MyControls.MyTextBox Then
            CurTBox = CurControl
            AddHandler CurTBox.Enter, AddressOf TBoxM12Enter
            AddHandler CurTBox.TextChanged, AddressOf TBoxM12TextChanged
            AddHandler CurTBox.Leave, AddressOf TBoxM12Leave
            ColOfMyControlInM12.Add(CurTBox)
        End If
    End Sub

    Private Sub MatBauteil_Selected(ByVal sender As Object, ByVal e As System.EventArgs)
        If TypeOf sender Is ComboBox Then
            Dim theCBox As ComboBox
            theCBox = DirectCast(sender, ComboBox)
            ' A new material refills the strength class list for that material; the chosen index
            ' is also kept as text in txt_MatBauteil1.
            listeFKLInitialisieren(Me.dd_FKLBauteil1, get_MaterialListIndex(CStr(theCBox.SelectedItem)), 1)
            Me.txt_MatBauteil1.Text = CStr(theCBox.SelectedIndex)
        End If
    End Sub

    Private Sub FKLBauteil_Selected(ByVal sender As Object, ByVal e As System.EventArgs)
        If TypeOf sender Is ComboBox Then
            Dim theCBox As ComboBox
            theCBox = DirectCast(sender, ComboBox)
            Me.txt_FKLBauteil1.Text = CStr(theCBox.SelectedIndex)
        End If
    End Sub

    Private Sub Tree_VM_AfterSelect(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles Tree_VM.AfterSelect
        ' Runs only while CheckCurrentTextBox is set. It writes the selected screw's data into the
        ' four screw boxes and repaints the system image.
        If CheckCurrentTextBox Then
            set_SelectedTreeNodeIntoInfoBoxes(Me.Tree_VM.SelectedNode, Me.txt_SrTyp, Me.txt_Kopfform, Me.txt_dSr, Me.txt_lSr)
            Me.PicSystemImage.Invalidate()
        End If
    End Sub

    Private Sub frm_Modul12_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' Keeps the image at least 765 x 355 px and puts the input strip directly below it.
        Me.PicSystemImage.Width = Math.Max(765, Me.ClientSize.Width)
        Me.PicSystemImage.Height = Math.Max(355, Me.ClientSize.Height - 270)
        Me.MainPanelM12.Top = Me.PicSystemImage.Height
        PicSystemImage.Invalidate()
    End Sub
#Region "TextBoxes"
    Private Sub TBoxM12Enter(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim CurTBox As MyControls.MyTextBox
        CurTBox = sender
        Me.NameOfCurTBox = CurTBox.Name
        PicSystemImage.Invalidate()
        TextBoxesEnter(CurTBox)
    End Sub
    ''' <summary>
    ''' Runs for every MyTextBox. It validates the box, and while CheckCurrentTextBox is set it
    ''' applies the bT limit and matches the screw boxes to a tree node; it then clears the screw
    ''' selection when a non-screw input changed and refreshes the group's button state.
    ''' </summary>
    Private Sub TBoxM12TextChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim CurTBox As MyControls.MyTextBox
        CurTBox = DirectCast(sender, MyControls.MyTextBox)

        TextBoxesChange(CurTBox)
        If CheckCurrentTextBox Then
            '-------------------------------------
            'Sonderfall bTBox (Lager1 und 2)
            '-------------------------------------
            ' bLager grösser als bTbox
            '--------------------------------------
            If CurTBox.InputTyp = EINGABE_ZAHL AndAlso CurTBox.Name = "txt_bT" Then
                ' An empty or zero bT leaves bLager capped below 999.9, exclusive. Otherwise
                ' bLager may not exceed bT: with bT "20", a bLager of 20 passes and 20.5 fails.
                If Val(txt_bT.Text) = 0 Then
                    Me.txt_bLager.MaxDef = 999.9
                    Me.txt_bLager.MaxDefInclude = False
                Else
                    Me.txt_bLager.MaxDef = Val(Me.txt_bT.Text)
                    Me.txt_bLager.MaxDefInclude = True
                End If
                ' bLager is re-checked at once, because its limit changed even though its own text
                ' did not.
                Mod_TextBoxVerwaltung.Check_InputTextBox(txt_bLager)
                SET_ErrorProvider(Me.txt_bLager, Me.txt_bLager.ErrorNr)
                continueCheck(txt_bLager.GrpIndex)
            End If

            '--------------------------------------------------------
            'Tag bei Kopfform übertragen
            '--------------------------------------------------------
            If CurTBox.Name = "txt_Kopfform" Then
                'Kopfform
                CheckCurrentTextBox = False
                ' CheckCurrentTextBox is turned off while the converted text is written back, so
                ' the nested TextChanged skips this block.
                CurTBox.Text = KopfFormUmschluesseln(CurTBox.Text)
                CheckCurrentTextBox = True
            End If

            '----------------------------
            'TreeViewVM
            '----------------------------
            If (CurTBox.Name = "txt_SrTyp" Or CurTBox.Name = "txt_Kopfform" Or CurTBox.Name = "txt_dSr" Or CurTBox.Name = "txt_lSr") And Not (txt_SrTyp.Text = "" Or txt_Kopfform.Text = "" Or txt_dSr.Text = "" Or txt_lSr.Text = "") Then
                Dim ScrForM12 As TreeNode
                ScrForM12 = get_TreeNodeToBeSelected(Me.Tree_VM, Me.txt_SrTyp, Me.txt_Kopfform, Me.txt_dSr, Me.txt_lSr)
                If Not IsNothing(ScrForM12) Then
                    get_EingabeParameter()

                    ScrForM12.EnsureVisible()
                    Tree_VM.SelectedNode = ScrForM12

                    '-------------------------------------------
                    'Beim ersten Aufruf müssen alle Schrauben 
                    'gerechnet werden. Die Grafik wird als Hint angezeit
                    'Das Ergebinis wird in Tree_VM eingetragen
                    '---------------------------------------------
                    If CalculationDone = False Then
                        Me.Cursor = Cursors.WaitCursor
                        Nachweis_M12_ForAllScrews(NachweisM12)
                        '--------------------
                        'GrafikBild
                        '--------------------
                        PicSystemImage.Invalidate()
                        CalculationDone = True
                        Me.Cursor = Cursors.Default
                    End If
                    '--------------------------------
                    'Rechnen der ausgewählte Schrauben
                    '--------------------------------
                    Dim IDSelectedSr As Integer
                    ' The node Tag indexes SrListe, and that screw is then calculated on its own
                    ' on top of the all-screws run.
                    IDSelectedSr = Me.Tree_VM.SelectedNode.Tag
                    Nachweis_M12_SelectedScrew(SrListe(IDSelectedSr), NachweisM12)
                End If
            End If
        End If
        SET_ErrorProvider(CurTBox, CurTBox.ErrorNr)

        ' Any other input invalidates the screw results: the four screw boxes are emptied, the
        ' tree collapses and CalculationDone is reset. Clearing those boxes raises this handler
        ' again, but their names fall outside this branch.
        If Not (CurTBox.Name = "txt_dSr" Or CurTBox.Name = "txt_lSr" Or CurTBox.Name = "txt_SrTyp" Or CurTBox.Name = "txt_Kopfform") Then
            txt_dSr.Text = ""
            txt_lSr.Text = ""
            txt_Kopfform.Text = ""
            txt_SrTyp.Text = ""
            Me.Tree_VM.CollapseAll()
            CalculationDone = False
        End If

        ' GrpIndex 0 belongs to no panel, so no button state is updated.
        If Not CurTBox.GrpIndex = 0 Then
            continueCheck(CurTBox.GrpIndex)
        End If
    End Sub

    ''' <summary>
    ''' With NameOfCurTBox empty, the repaint draws the graphic without a current input box.
    ''' </summary>
    Private Sub TBoxM12Leave(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim CurMyTextBox As MyControls.MyTextBox
        CurMyTextBox = sender
        TextBoxesLeave(CurMyTextBox)

        NameOfCurTBox = ""
        PicSystemImage.Invalidate()
    End Sub
#End Region

    ''' <summary>
    ''' Sets a step button's image from its group's validation and then decides whether btn_P04 and
    ''' btn_P05 can be used.
    ''' </summary>
    Private Sub continueCheck(ByVal CurGrpindex As Integer)

        Dim CurButton As RadioButton
        Dim i As Integer
        Try
            ' Group n maps to button item n-1; an index outside 1 to 5 makes Item throw, and the
            ' method returns without changes.
            CurButton = DirectCast(Me.ColOfPanelButtons.Item(CurGrpindex - 1), RadioButton)
        Catch
            Exit Sub
        End Try

        '-------------------------------------------------------------
        '1. Check, ob alle InputRadioTextBoxen belegt sind
        If check_IfIndexGrpIsOK(CurGrpindex, ColOfMyControlInM12) Then
            '----------------------------------------------------------------
            '2. Check ob auf der Seite alle Inputfelder richtig ausgefüllt sind
            If Not CurButton.Checked = True Then
                ' Image rule: Tag means complete, Tag-1 complete and currently shown, Tag+1
                ' incomplete.
                CurButton.ImageIndex = Val(CurButton.Tag)
            Else
                CurButton.ImageIndex = Val(CurButton.Tag) - 1
            End If
        Else
            CurButton.ImageIndex = Val(CurButton.Tag) + 1
        End If
        '----------------------------------------------------------
        'Neuen Panel freischalten

        ' Button_P_03
        Dim ActivateP03, ActivateP02 As Boolean
        ActivateP03 = True : ActivateP02 = True

        ' btn_P04 is enabled only if none of btn_P01 to btn_P03 shows the incomplete image;
        ' btn_P05 also requires btn_P04 not to be incomplete. If btn_P02 is incomplete, both stay
        ' disabled.
        For i = 1 To 3
            CurButton = DirectCast(Me.ColOfPanelButtons.Item(i - 1), RadioButton)
            If CurButton.ImageIndex = Val(CurButton.Tag) + 1 Then
                ActivateP03 = False
                ActivateP02 = False
                Exit For
            End If
        Next

        'Button_P_02
        CurButton = DirectCast(Me.ColOfPanelButtons.Item(3), RadioButton)
        If CurButton.ImageIndex = Val(CurButton.Tag) + 1 Then
            ActivateP02 = False
        End If

        btn_P04.Enabled = ActivateP03
        btn_P05.Enabled = ActivateP02
    End Sub
#Region "Ergebnis berechnen und ausdrucken"
    ''' <summary>
    ''' Fills SoluBMP with the result text for the selected screw and refreshes PicErgebnis. It does
    ''' nothing outside panel 5.
    ''' </summary>
    Private Sub ShowSolutions()
        'Rechnen und anzeigen
        Dim Solugfx As Graphics
        Dim TextCode As String

        If CurPanelNr <> 5 Then Exit Sub

        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor

        '------------------------------
        'Solution
        '------------------------------
        Solugfx = Graphics.FromImage(SoluBMP)

        'Grafik initialisieren
        InitialisizeBITMAP(SoluBMP)

        '-----------------------------------------------------
        'Allgemeine Output
        '-----------------------------------------------------
        set_OutputVariablesM12(NachweisM12, Me.Tree_VM.SelectedNode.Tag)

        Dim TheRow As System.Data.DataRow
        Dim TheTab As System.Data.DataTable
        Dim sqlSelectCommand As String

        sqlSelectCommand = _
        "SELECT TextCode " & _
        "FROM Tab_TextCodeForOutput " & _
        "WHERE TextKey='M12-D-DIN1052-08';"
        ' Loads the output text template stored under this key and uses the first row returned.
        TheTab = MyDBCom.DBCommands.getDataTableFromDB(sqlSelectCommand, DBCom.ConProgrDB)

        TheRow = TheTab.Rows(0)
        TextCode = CStr(TheRow("TextCode"))

        Solugfx.Clear(PicErgebnis.BackColor)
        SendOutputToDisplay(Solugfx, TextCode)
        Solugfx.Dispose()
        PicErgebnis.Refresh()

        Me.Cursor = System.Windows.Forms.Cursors.Default
    End Sub
#End Region '------------------------------------------------------------------
#Region "Picture"

    ''' <summary>
    ''' Draws the system image on every paint from freshly read inputs. The local PrintArea hides
    ''' the field of the same name, so drawing goes to the screen, not to CurSysBMP.
    ''' </summary>
    Private Sub PicSystemImage_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles PicSystemImage.Paint
        Dim PrintArea As Graphics
        Dim IndexOfCurSr As Integer
        Dim Show_Nachweis As Boolean

        PrintArea = e.Graphics

        ModulGrafikInitialisieren(PrintArea)
        InitialisizeDisplay(Me.PicSystemImage)

        '-----------------------------
        'EingabeParameter übertragen
        '-----------------------------
        get_EingabeParameter()

        ' The check result is shown only once txt_lSr is filled and a tree node is selected.
        If Not Me.txt_lSr.Text = "" AndAlso Me.Tree_VM.SelectedNode IsNot Nothing Then
            Show_Nachweis = True
            ' When the check is not shown, IndexOfCurSr stays at its default of 0.
            IndexOfCurSr = Me.Tree_VM.SelectedNode.Tag
        Else
            Show_Nachweis = False
        End If

        '----------------------------------
        'GrafikSysImageBild
        '----------------------------------
        PrintArea.Clear(Color.FromName("Control"))
        ' If btn_P01 or btn_P02 shows its incomplete image (Tag+1), the two extra flags are passed
        ' as False.
        If Not (btn_P01.ImageIndex = CInt(btn_P01.Tag) + 1 Or btn_P02.ImageIndex = CInt(btn_P02.Tag) + 1) Then
            PaintGraphikM12(PrintArea, NachweisM12, NameOfCurTBox, Show_Nachweis, True, IndexOfCurSr, True)
        Else
            PaintGraphikM12(PrintArea, NachweisM12, NameOfCurTBox, Show_Nachweis, False, IndexOfCurSr, False)
        End If
    End Sub

    Private Sub PicSystemImage_Resize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PicSystemImage.Resize
        PicSystemImage.Invalidate()
    End Sub

#End Region

#Region "Grafik verwalten"

    ''' <summary>
    ''' MouseMove fires repeatedly, so it returns early while the pointer stays on the same button.
    ''' On a new button it restores the previous button's colour, hover-colours the new one unless
    ''' it is checked, and remembers it.
    ''' </summary>
    Private Sub btn_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        Dim ButtonGrafikSymbol_P02 As RadioButton
        'Grafik darstellen
        With Me
            ButtonGrafikSymbol_P02 = DirectCast(sender, RadioButton)

            If ButtonGrafikSymbol_P02 Is OldButton Then Exit Sub
            If Not IsNothing(OldButton) Then
                If Not OldButton.Checked Then
                    OldButton.BackColor = SystemColors.Control
                Else
                    OldButton.BackColor = ActivatedButtonColor
                End If
            End If
            If Not ButtonGrafikSymbol_P02.Checked Then
                ButtonGrafikSymbol_P02.BackColor = MovingButtonColor
            End If

            OldButton = ButtonGrafikSymbol_P02
        End With
    End Sub

    ''' <summary>
    ''' Restores the last hovered button to its default or active colour and forgets it, so the next
    ''' move over any button colours it again.
    ''' </summary>
    Private Sub btn_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs)
        If IsNothing(OldButton) Then Exit Sub

        If Not OldButton.Checked Then
            OldButton.BackColor = SystemColors.Control
        Else
            OldButton.BackColor = ActivatedButtonColor
        End If
        OldButton = Nothing
    End Sub
#End Region 'Button Grafiksymbol
End Class
