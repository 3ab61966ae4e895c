' Collects the input for a connection check between two members (dimensions, angle, materials,
' strength classes, service class, load duration, forces), runs the check for all screws, and
' shows a sketch and a text result. Five stacked panels are opened by their buttons, and panels 4
' and 5 start the calculation if it has not been done. The CalculationDone flag ties the steps
' together: it is set after Nachweis_M05_ForAllScrews runs and is cleared when any input box other
' than the four screw boxes changes. get_EingabeParameter must run before every calculation or
' drawing, because it copies the boxes into NachweisM05.Eingabe.
Imports MyControls
Imports MyDBCom

Public Class frm_Modul05_SOLLAVO
    Dim ColOfPanels As New ArrayList
    Dim ColOfPanelButtons As New ArrayList
    ''' <summary>
    ''' Receives the form input in its Eingabe part through get_EingabeParameter and is handed to
    ''' the calculation, drawing and output routines.
    ''' </summary>
    Dim NachweisM05 As Statik_M05
    Dim ColOfMyControlInM05 As New ArrayList
    ''' <summary>
    ''' Name of the focused MyTextBox; set on Enter and cleared on Leave, then passed to
    ''' PaintGraphikM05 on each repaint.
    ''' </summary>
    Dim NameOfCurTBox As String
    Dim CurPanelNr As Integer
    ''' <summary>
    ''' Lets the panel buttons and the screw boxes reuse one calculation until a non-screw input
    ''' changes.
    ''' </summary>
    Dim CalculationDone As Boolean = False
    ''' <summary>
    ''' Sized to PicErgebnis at load; ShowSolutions draws the result text into it.
    ''' </summary>
    Dim SoluBMP As Bitmap
    ''' <summary>
    ''' Draws on CurSysBMP in point units for the panel 5 sketch; the paint handler uses its own
    ''' local of the same name instead.
    ''' </summary>
    Dim PrintArea As Graphics
    ''' <summary>
    ''' An 800 x 450 bitmap, which the load handler makes the only entry of BMPCollection.
    ''' </summary>
    Dim CurSysBMP As Image

    ''' <summary>
    ''' Handlers are attached before the defaults are set, so checking opt_NKL1 and opt_LED1 already
    ''' runs the change handlers; the explicit text assignments also cover a button that was already
    ''' checked and so raises no event.
    ''' </summary>
    Private Sub frm_Modul05_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.BackColor = GlobalBackroundColor
        Dim i As Integer, iLast As Integer
        Dim OneControl As Control
        Dim OneButton As Button
        Dim OneControlNKL As Control
        Dim OnePanel As Panel
        'Initialising choosing the connection type
        'NKL:
        For Each OneControlNKL In grp_NKL.Controls
            If TypeOf OneControlNKL Is RadioButton Then
                Dim OneOptNKL As RadioButton
                OneOptNKL = CType(OneControlNKL, RadioButton)
                AddHandler OneOptNKL.CheckedChanged, AddressOf optNKL_Changed
            End If
        Next
        Me.opt_NKL1.Checked = True
        Me.txt_NKL.Text = "opt_NKL1"
        'LED
        For Each OneControl In grp_LED.Controls
            If TypeOf OneControl Is RadioButton Then
                Dim OneOpt As RadioButton
                OneOpt = CType(OneControl, RadioButton)
                AddHandler OneOpt.CheckedChanged, AddressOf optLED_Changed
            End If
        Next
        Me.opt_LED1.Checked = True
        Me.txt_LED.Text = "opt_LED1"
        'initialise the different types of material
        AddHandler dd_MatBauteil1.SelectedIndexChanged, AddressOf MatBauteil_Selected
        AddHandler dd_MatBauteil2.SelectedIndexChanged, AddressOf MatBauteil_Selected
        AddHandler dd_FKLBauteil1.SelectedIndexChanged, AddressOf FKLBauteil_Selected
        AddHandler dd_FKLBauteil2.SelectedIndexChanged, AddressOf FKLBauteil_Selected

        ' The material handlers are attached first, so any selection made while a list is filled
        ' already refreshes the matching strength class list.
        ListeMaterialItialisieren(Me.dd_MatBauteil1, "Modul05-1")
        ListeMaterialItialisieren(Me.dd_MatBauteil2, "Modul05-2")

        'Add handler to initialise the textboxes
        For Each OneControl In Me.Controls
            DEFINE_LokalHandler(OneControl)
        Next
        'initialise treeviewcontrol:
        VM_TreeInitialisieren(Tree_VM, "")
        ColOfPanels.Add(P01)
        ColOfPanels.Add(P02)
        ColOfPanels.Add(P03)
        ColOfPanels.Add(P04)
        ColOfPanels.Add(P05)
        ' Panels start stacked 25 px apart (P01 at 5, P05 at 105); Tag 0 marks a panel that is not
        ' shifted down.
        For iLast = 0 To ColOfPanels.Count - 1
            OnePanel = CType(ColOfPanels(iLast), Panel)
            With OnePanel
                .Top = 5 + 25 * iLast
                .Left = 5
                .Tag = 0
            End With
        Next
        ColOfPanelButtons.Add(btn_P01)
        ColOfPanelButtons.Add(btn_P02)
        ColOfPanelButtons.Add(btn_P03)
        ColOfPanelButtons.Add(btn_P04)
        ColOfPanelButtons.Add(btn_P05)
        ' Every button starts with image 0, which continueCheck treats as a valid group.
        For i = 0 To ColOfPanelButtons.Count - 1
            OneButton = CType(ColOfPanelButtons(i), Button)
            AddHandler OneButton.Click, AddressOf PanelButtonClick
            OneButton.ImageList = frmMainMDI.imgList_TreeViewVM
            OneButton.ImageIndex = 0
        Next
        ' Runs PanelButtonClick with panel 1, which shifts panels 2 to 5 down to reveal P01 and
        ' disables the two menu items.
        btn_P01.PerformClick()
        'set position of image
        PicSystemImage.Left = 5
        PicSystemImage.Top = 405
        'Initialisize Drawing Areas:
        CurSysBMP = New Bitmap(800, 450)
        BMPCollection.Clear()
        BMPCollection.Add(CurSysBMP)
        PrintArea = Graphics.FromImage(CurSysBMP)
        PrintArea.PageUnit = GraphicsUnit.Point

        'Initalisizing Areas:
        SoluBMP = New Bitmap(PicErgebnis.ClientSize.Width, PicErgebnis.ClientSize.Height)
        PicErgebnis.Image = SoluBMP

    End Sub

#Region "Panel and Button behaviour"
    ''' <summary>
    ''' Opens the panel of the clicked button, and for panels 4 and 5 makes sure the calculation
    ''' exists; panel 5 also draws the sketch and the result text.
    ''' </summary>
    Private Sub PanelButtonClick(ByVal sender As Object, ByVal e As System.EventArgs)
        If TypeOf (sender) Is Button Then
            Dim j As Integer, i As Integer
            Dim OnePnl As Panel
            Dim clickedButton As Button = CType(sender, Button)
            'get the index of the clicked button
            CurPanelNr = CInt(Strings.Right(clickedButton.Name, 2))

            ' 54 steps of 5 px move a panel by 270 px. Panels up to the clicked one return up if
            ' their Tag is not 0, and later panels go down if their Tag is 0. Tags change only on
            ' the last step, so each panel moves the whole way. Example: after btn_P02, P03 goes
            ' from 55 to 325.
            For j = 1 To 54
                For i = 1 To ColOfPanels.Count
                    If i <= CurPanelNr Then
                        'close this panel
                        OnePnl = CType(ColOfPanels(i - 1), Panel)
                        If Not OnePnl.Tag = 0 Then
                            OnePnl.Top = OnePnl.Top - 5
                            If j = 54 Then
                                OnePnl.Tag = 0
                            End If
                        End If
                    Else
                        'Open this Panel
                        OnePnl = CType(ColOfPanels(i - 1), Panel)
                        If OnePnl.Tag = 0 Then
                            OnePnl.Top = OnePnl.Top + 5
                            If j = 54 Then
                                OnePnl.Tag = 1
                            End If
                        End If
                    End If
                Next
            Next
            ' Panel 4 also calls CheckMainNodes on the tree once the calculation has run.
            If CurPanelNr = 4 Then
                If Not CalculationDone Then
                    Me.Cursor = Cursors.WaitCursor
                    get_EingabeParameter()
                    Nachweis_M05_ForAllScrews(NachweisM05)
                    CalculationDone = True
                    CheckMainNodes(Me.Tree_VM)
                    Me.Cursor = Cursors.Default
                End If
            End If
            ' Panel 5 calculates without CheckMainNodes, then redraws CurSysBMP for the selected
            ' screw and fills the result bitmap.
            If CurPanelNr = 5 Then
                'first check wether a calculation for this cross section has been done
                If Not CalculationDone Then
                    Me.Cursor = Cursors.WaitCursor
                    get_EingabeParameter()
                    Nachweis_M05_ForAllScrews(NachweisM05)
                    CalculationDone = True
                    Me.Cursor = Cursors.Default
                End If
                ' Needs a selected tree node whose Tag converts to an Integer, else the drawing
                ' and the results are skipped.
                If Tree_VM.SelectedNode IsNot Nothing Then
                    Dim Screwnumber As Integer = CType(Tree_VM.SelectedNode.Tag, Integer)
                    ModulGrafikInitialisieren(PrintArea)
                    InitialisizePrinterPicDisplay(CurSysBMP)
                    PrintArea.Clear(Color.White)
                    PaintGraphikM05(PrintArea, NachweisM05, NameOfCurTBox, True, True, Screwnumber, True)
                    'anzeigen der Lösungen
                    ShowSolutions()
                End If
            End If
            ' The two main menu items are available only while panel 5 is open.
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
    ''' Val reads up to the first character it cannot use and gives 0 for empty text, so "12,5"
    ''' becomes 12. Both strength class lists need a selection, because SelectedIndex indexes
    ''' Liste1FKL and Liste2FKL directly.
    ''' </summary>
    Sub get_EingabeParameter()
        'Werte aus den Boxen übernehmen
        With NachweisM05.Eingabe
            .b_Sp = CSng(Val(txt_bSp.Text))
            .h_Sp = CSng(Val(txt_hSp.Text))
            .b_Kb = CSng(Val(txt_bKb.Text))
            .h_Kb = CSng(Val(txt_hKb.Text))
            .DN_GRAD = CSng(Val(txt_DN.Text))
            .Mat_Sp.Material = get_MaterialListIndex(CType(dd_MatBauteil1.SelectedItem, String))
            .Mat_Sp.FKL.Index = Liste1FKL(dd_FKLBauteil1.SelectedIndex).Index
            .Mat_Sp.FKL.Name = Liste1FKL(dd_FKLBauteil1.SelectedIndex).Name

            .Mat_Kb.Material = get_MaterialListIndex(CType(dd_MatBauteil2.SelectedItem, String))
            .Mat_Kb.FKL.Index = Liste2FKL(dd_FKLBauteil2.SelectedIndex).Index
            .Mat_Kb.FKL.Name = Liste2FKL(dd_FKLBauteil2.SelectedIndex).Name
            'Nutzungsklasse auswerten
            .Nutzung.NKL = get_NKL(txt_NKL.Text)
            If .Nutzung.NKL = 0 Then
                .Nutzung.NKL_Text = ""
            Else
                .Nutzung.NKL_Text = CStr((Get_Control(Me, txt_NKL.Text).Tag))
            End If
            'Lastfalldauer Auswerten
            .Nutzung.LED = get_LED(txt_LED.Text)
            If .Nutzung.LED = 0 Then
                .Nutzung.LED_Text = ""
            Else
                .Nutzung.LED_Text = Get_Control(Me, txt_LED.Text).Text
            End If
            .V_d = CSng(Val(txt_V_d.Text))
            .N_d = CSng(Val(txt_N_d.Text))
            .Kombinieren = False
        End With
    End Sub

#End Region

#Region "RadioButtonsEigenschaften"
    ''' <summary>
    ''' CheckedChanged fires for the button being unchecked as well, so only the checked one writes
    ''' its name; RadioButtonCheckedChanced runs for both.
    ''' </summary>
    Private Sub optNKL_Changed(ByVal sender As Object, ByVal e As System.EventArgs)
        If TypeOf (sender) Is RadioButton Then
            Dim OneRadioButton As RadioButton
            OneRadioButton = CType(sender, RadioButton)
            If OneRadioButton.Checked And Me.txt_NKL.Text <> OneRadioButton.Name Then
                Me.txt_NKL.Text = OneRadioButton.Name
            End If
            RadioButtonCheckedChanced(OneRadioButton)
        End If
    End Sub
    Private Sub optLED_Changed(ByVal sender As Object, ByVal e As System.EventArgs)
        If TypeOf (sender) Is RadioButton Then
            Dim OneRadioButton As RadioButton
            OneRadioButton = CType(sender, RadioButton)
            If OneRadioButton.Checked And Me.txt_LED.Text <> OneRadioButton.Name Then
                Me.txt_LED.Text = OneRadioButton.Name
            End If
            RadioButtonCheckedChanced(OneRadioButton)
        End If
    End Sub
#End Region

    ''' <summary>
    ''' Refills the strength class list of the same member for the chosen material (argument 1 or 2)
    ''' and stores the selected index as text, e.g. the third entry gives "2".
    ''' </summary>
    Private Sub MatBauteil_Selected(ByVal sender As Object, ByVal e As System.EventArgs)
        ' initialising material
        If TypeOf (sender) Is ComboBox Then
            Dim CurSender As ComboBox
            CurSender = CType(sender, ComboBox)
            If CurSender.Name = "dd_MatBauteil1" Then
                listeFKLInitialisieren(Me.dd_FKLBauteil1, get_MaterialListIndex(CType(CurSender.SelectedItem, String)), 1)
                Me.txt_MatBauteil1.Text = CType(CurSender.SelectedIndex, String)
            Else
                listeFKLInitialisieren(Me.dd_FKLBauteil2, get_MaterialListIndex(CType(CurSender.SelectedItem, String)), 2)
                Me.txt_MatBauteil2.Text = CType(CurSender.SelectedIndex, String)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Children are handled before the control itself; a non-zero child count counts as True.
    ''' </summary>
    Private Sub DEFINE_LokalHandler(ByVal CurControl As Control)
        Dim CurMyTBox As MyTextBox
        Dim NextControl As Control
        If CurControl.Controls.Count Then
            For Each NextControl In CurControl.Controls
                DEFINE_LokalHandler(NextControl)
            Next
        End If
        If TypeOf (CurControl) Is MyTextBox Then
            CurMyTBox = CType(CurControl, MyTextBox)
            AddHandler CurMyTBox.Enter, AddressOf TBoxM05Enter
            AddHandler CurMyTBox.TextChanged, AddressOf TBoxM05TextChanged
            AddHandler CurMyTBox.Leave, AddressOf TBoxM05Leave
            ColOfMyControlInM05.Add(CurMyTBox)
        End If
    End Sub

    ''' <summary>
    ''' Mirrors the selected strength class index into the member's text box.
    ''' </summary>
    Private Sub FKLBauteil_Selected(ByVal sender As Object, ByVal e As System.EventArgs)
        If TypeOf (sender) Is ComboBox Then
            Dim CurSender As ComboBox
            CurSender = CType(sender, ComboBox)
            If CurSender.Name = "dd_FKLBauteil1" Then
                Me.txt_FKLBauteil1.Text = CType(CurSender.SelectedIndex, String)
            Else
                Me.txt_FKLBauteil2.Text = CType(CurSender.SelectedIndex, String)
            End If
        End If
    End Sub
#Region "TreeViewFunctions"
    ''' <summary>
    ''' Writes the node's screw type, head form, diameter and length into the four screw boxes, then
    ''' repaints the sketch.
    ''' </summary>
    Private Sub Tree_VM_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles Tree_VM.AfterSelect
        set_SelectedTreeNodeIntoInfoBoxes(Tree_VM.SelectedNode, Me.txt_SrTyp, Me.txt_Kopfform, Me.txt_dSr, Me.txt_lSr)
        Me.PicSystemImage.Invalidate()
    End Sub
    ''' <summary>
    ''' LastNode keeps its value between calls, so the tooltip changes only when the pointer moves
    ''' onto another node. A numeric Tag indexes SrListe, and an empty tooltip text clears all
    ''' tooltips.
    ''' </summary>
    Private Sub tree_VM_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Tree_VM.MouseMove
        Static LastNode As TreeNode
        Dim OneNode As TreeNode
        Dim ScrewIndex As Integer
        OneNode = Tree_VM.GetNodeAt(Tree_VM.PointToClient(Control.MousePosition))
        If IsNothing(OneNode) Then
            If Not OneNode Is LastNode Then
                LastNode = OneNode
            End If
        ElseIf OneNode IsNot LastNode Then
            If IsNumeric(OneNode.Tag) Then
                ScrewIndex = CInt(OneNode.Tag)
                If Not SrListe(ScrewIndex).ToolTipText = "" Then
                    frmMainMDI.ToolTip.SetToolTip(Tree_VM, SrListe(ScrewIndex).ToolTipText)
                Else
                    frmMainMDI.ToolTip.RemoveAll()
                End If
                LastNode = OneNode
            Else
                frmMainMDI.ToolTip.RemoveAll()
                LastNode = OneNode
            End If
        End If
    End Sub
#End Region
#Region "Display Grafik"
    ''' <summary>
    ''' Below 650 px of form height the sketch stays 240 px high. Otherwise it fills the height
    ''' below its top of 405 less a 5 px margin; e.g. 800 gives 390.
    ''' </summary>
    Private Sub frm_Modul05_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        If Me.Height < 650 Then
            Me.PicSystemImage.Height = 240
        Else
            Me.PicSystemImage.Height = Me.Height - 405 - 5
        End If
    End Sub

#End Region

#Region "TextboxverwaltungM05"
    Private Sub TBoxM05Enter(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim OneTxtBox As MyTextBox = CType(sender, MyTextBox)
        NameOfCurTBox = OneTxtBox.Name
        Me.PicSystemImage.Invalidate()
        'Aufruf der allgemeinen TextBoxverwaltung
        TextBoxesEnter(OneTxtBox)
    End Sub
    ''' <summary>
    ''' Runs the shared box handling, then resolves a screw from the four screw boxes and runs the
    ''' check for it. Editing any other box drops the screw choice and the calculation.
    ''' </summary>
    Private Sub TBoxM05TextChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim OneTxtBox As MyTextBox = CType(sender, MyTextBox)
        Dim OneNode As TreeNode
        'Aufruf der allgemeinen TextBoxVerwaltung
        TextBoxesChange(OneTxtBox)

        If CheckCurrentTextBox Then
            If OneTxtBox.InputTyp = EINGABE_ZAHL Then

            End If
            'testen, ob ein Schraubenmaterial gewählt wurde
            If (OneTxtBox.Name = "txt_SrTyp" Or OneTxtBox.Name = "txt_Kopfform" Or OneTxtBox.Name = "txt_dSr" Or OneTxtBox.Name = "txt_lSr") And Not (txt_SrTyp.Text = "" Or txt_Kopfform.Text = "" Or txt_dSr.Text = "" Or txt_lSr.Text = "") Then
                OneNode = get_TreeNodeToBeSelected(Tree_VM, txt_SrTyp, txt_Kopfform, txt_dSr, txt_lSr)
                If Not IsNothing(OneNode) Then
                    get_EingabeParameter()          'Eingabewerte aus den eingebebenden Boxen übernehmen
                    OneNode.EnsureVisible()
                    Tree_VM.SelectedNode = OneNode
                    If Not CalculationDone Then
                        Me.Cursor = Cursors.WaitCursor
                        Nachweis_M05_ForAllScrews(NachweisM05)
                        Me.PicSystemImage.Invalidate()
                        CalculationDone = True
                        Me.Cursor = Cursors.Default
                    End If
                    ' For a node with image 1 (a main node) the boxes are refilled from the node;
                    ' any other node gets a check for that single screw.
                    Dim ScrewNumber As Integer = CType(Tree_VM.SelectedNode.Tag, Integer)
                    If SrListe(ScrewNumber).VM_Node.ImageIndex = 1 Then   'Hauptknoten wurde selektiert
                        set_SelectedTreeNodeIntoInfoBoxes(Tree_VM.SelectedNode, txt_SrTyp, txt_Kopfform, txt_dSr, txt_lSr)
                    Else    'Ein Nachweis muss durchgeführt werden
                        Nachweis_M05_SelectedScrew(SrListe(ScrewNumber), NachweisM05)
                    End If
                End If
            End If
        End If
        'Setzen des ErrorProviders, falls etwas falsch eingegeben wurde
        SET_ErrorProvider(OneTxtBox, OneTxtBox.ErrorNr)
        ' Clearing the screw boxes raises this handler again, but those boxes skip this block, so
        ' the reset runs only once.
        If Not (OneTxtBox.Name = "txt_dSr" Or OneTxtBox.Name = "txt_lSr" Or OneTxtBox.Name = "txt_SrTyp" Or OneTxtBox.Name = "txt_Kopfform") Then
            txt_dSr.Text = ""
            txt_lSr.Text = ""
            txt_Kopfform.Text = ""
            txt_SrTyp.Text = ""
            'Treeview auf die erste Ebene zurücksetzen
            Tree_VM.CollapseAll()
            CalculationDone = False
        End If

        'Weitergehende Prüfung der Textboxeingabe:
        If OneTxtBox.GrpIndex Then continueCheck(OneTxtBox.GrpIndex)

    End Sub
    Private Sub TBoxM05Leave(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim OneTxtBox As MyTextBox = CType(sender, MyTextBox)
        'Aufruf der allgemeinen TextBoxVerwaltung
        TextBoxesLeave(OneTxtBox)
        NameOfCurTBox = ""
        Me.PicSystemImage.Invalidate()
    End Sub

    ''' <summary>
    ''' Colours the group's button by its validity and enables the later panels. P04 needs groups 1
    ''' to 3 valid, and P05 also needs group 4; e.g. if only group 4 is wrong, P04 is on and P05 is
    ''' off.
    ''' </summary>
    Private Sub continueCheck(ByVal CurGrpindex As Integer)
        Dim CheckAfterLast As Boolean, CheckAnyPanel As Boolean
        Dim ii As Integer
        Dim ActButton As Button
        Try
            ' GrpIndex is 1-based; a group without a button ends the check here.
            ActButton = CType(ColOfPanelButtons(CurGrpindex - 1), Button)
        Catch
            Exit Sub
        End Try

        If check_IfIndexGrpIsOK(CurGrpindex, ColOfMyControlInM05) Then
            'alles in Ordnung: das Kontrollfeld grün färben
            ActButton.ImageIndex = 0
        Else
            ActButton.ImageIndex = 1
        End If

        CheckAfterLast = True
        CheckAnyPanel = True
        ' es muss geprüft werden, ob alle Gruppen, welche berechnet werden müssen ok sind
        For ii = 1 To 3
            ActButton = CType(ColOfPanelButtons(ii - 1), Button)
            If ActButton.ImageIndex = 1 Then
                CheckAfterLast = False
                CheckAnyPanel = False
                Exit For
            End If
        Next
        ActButton = CType(ColOfPanelButtons(3), Button)
        If ActButton.ImageIndex = 1 Then CheckAnyPanel = False
        'alle Gruppen interpretieren
        btn_P04.Enabled = CheckAfterLast
        btn_P05.Enabled = CheckAnyPanel

    End Sub


    ''' <summary>
    ''' Works only while panel 5 is open and needs a selected node. It loads the output template by
    ''' a fixed key and takes the first row, so that row must exist in the program database.
    ''' </summary>
    Private Sub ShowSolutions()
        If CurPanelNr <> 5 Then Exit Sub
        'Graphics auf Kontrolle ausgeben
        Me.Cursor = Cursors.WaitCursor
        Dim PrinterPort As Graphics
        PrinterPort = Graphics.FromImage(SoluBMP)
        InitialisizeBITMAP(SoluBMP)
        ' erst die Lösung bilden
        set_OutputVariablesM05(NachweisM05, CType(Tree_VM.SelectedNode.Tag, Integer))
        Dim SQL As String, tbl As DataTable, RowOne As DataRow
        SQL = "SELECT TextCode FROM Tab_TextCodeForOutput WHERE TextKey='M05-D-DIN1052-08s';"
        tbl = DBCommands.getDataTableFromDB(SQL, DBCom.ConProgrDB)
        RowOne = tbl.Rows(0)
        Dim TextCode As String = CStr(RowOne("TextCode"))

        'Senden der Ausgabe an den Bildschirm
        PrinterPort.Clear(PicErgebnis.BackColor)
        SendOutputToDisplay(PrinterPort, TextCode)
        ' The Graphics is created for each call and released here, while SoluBMP stays with
        ' PicErgebnis.
        PrinterPort.Dispose()
        ' Senden des Bitmap zur pictureBox
        PicErgebnis.Refresh()
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Repaints from the current box values on each Paint. The result message and screw number
    ''' apply only when a screw length is set, which then needs a selected tree node.
    ''' </summary>
    Private Sub PicSystemImage_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles PicSystemImage.Paint
        Dim PrintArea As Graphics = e.Graphics
        Dim ScrewNumber As Integer
        Dim DispSoluMessage As Boolean
        ModulGrafikInitialisieren(PrintArea)
        InitialisizeDisplay(PicSystemImage)
        'ÜbergabekriteriumInitialisieren
        If Me.txt_lSr.Text = "" Then
            DispSoluMessage = False
        Else
            DispSoluMessage = True
            ScrewNumber = CType(Tree_VM.SelectedNode.Tag, Integer)
        End If
        PrintArea.Clear(Color.FromName("Control"))
        'Eingabewerte aus den eingebebenden Boxen übernehmen
        get_EingabeParameter()
        ' testen, ob der Hintergrung eingezeichnet werden soll
        If Math.IEEERemainder(Me.btn_P01.ImageIndex, 2) = 0 And Math.IEEERemainder(Me.btn_P02.ImageIndex, 2) = 0 Then
            ' beides grün => Kalkulation wurde gerade abgeschlossen 
            PaintGraphikM05(PrintArea, NachweisM05, NameOfCurTBox, DispSoluMessage, True, ScrewNumber, True)
        Else
            PaintGraphikM05(PrintArea, NachweisM05, NameOfCurTBox, DispSoluMessage, False, ScrewNumber, False)
        End If
    End Sub

    ''' <summary>
    ''' Forces a full repaint so the sketch is rebuilt at the new size.
    ''' </summary>
    Private Sub PicSystemImage_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles PicSystemImage.Resize
        PicSystemImage.Invalidate()
    End Sub

#End Region
End Class
