' Runs a screw-connection check through five stacked input panels, then draws the system and shows
' the results. On load, radio-button groups are wired so the name of the checked button is
' mirrored into hidden text boxes, and every MyTextBox is hooked recursively. The panels are
' stacked and a panel button slides them open. get_EingabeParameter copies all inputs into
' NachweisM06, which the calculation, the system drawing and the result output all read.
' Nachweis_M06_ForAllScrews runs at most once per input state: CalculationDone is set after a run
' and cleared whenever a text box outside the four screw boxes changes. Each panel button's
' ImageIndex (0 valid, 1 invalid) decides through continueCheck whether panels 4 and 5 can be
' opened.
Imports Microsoft.VisualBasic
Imports MyControls
Imports System.Drawing.Printing

Public Class frm_Modul06_SOLLAVO

    ' Untermodule des Funktion
    ' - Auswahl der Materialien für Bolzen, Bauteil 1 und Bauteil 2
    ' - Eingabe Schraubenbild, Geometrie, Einwirkungen
    ' - Baukasten (Lageranordnung)
    ' - Eingabe Schraube(n) (eine oder Gruppe mit n-Schrauben)
    ' - Auswerung (jede Schraube)
    ' - Grafik Ausgabe
    '
    Dim ColOfPanels As New ArrayList
    ''' <summary>
    ''' Panel buttons in the same order as ColOfPanels, so element GrpIndex-1 is the button of input
    ''' group GrpIndex; their ImageIndex 0 or 1 serves as the group's valid flag, which
    ''' continueCheck and the Paint handler read.
    ''' </summary>
    Dim ColOfPanelButtons As New ArrayList
    ''' <summary>
    ''' Holds every input read by get_EingabeParameter and is passed to the calculation, geometry
    ''' and drawing routines.
    ''' </summary>
    Dim NachweisM06 As Statik_M06
    ''' <summary>
    ''' Every MyTextBox found by DEFINE_LokalHandler; check_IfIndexGrpIsOK scans it to judge one
    ''' input group.
    ''' </summary>
    Dim ColOfMyControlInM06 As New ArrayList
    ''' <summary>
    ''' Name of the focused text box, set on Enter and emptied on Leave; PaintGraphikM06 receives it
    ''' with every drawing.
    ''' </summary>
    Dim NameOfCurTBox As String
    ''' <summary>
    ''' Number of the open panel, 1 to 5, taken from the last two characters of the clicked button's
    ''' name.
    ''' </summary>
    Dim CurPanelNr As Integer
    ''' <summary>
    ''' True once results match the current inputs; opening panel 4 or 5 or completing a screw entry
    ''' recalculates only while it is False.
    ''' </summary>
    Dim CalculationDone As Boolean = False
    ''' <summary>
    ''' Result bitmap sized to PicErgebnis's client area at load; ShowSolutions draws into it and it
    ''' is shown as that box's Image.
    ''' </summary>
    Dim SoluBMP As Bitmap
    ''' <summary>
    ''' Drawing surface over CurSysBMP in point units, used when panel 5 opens; the Paint handler
    ''' uses its own local of the same name instead.
    ''' </summary>
    Dim PrintArea As Graphics
    ''' <summary>
    ''' Fixed 800 x 450 bitmap, kept as the only entry of BMPCollection after load.
    ''' </summary>
    Dim CurSysBMP As Image

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Handlers are attached before each group's default button is checked, so setting Checked
    ''' already runs the handler and stores the button name in the hidden box; the explicit Text
    ''' assignment after it sets the same value.
    ''' </summary>
    Private Sub frm_Modul06_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.BackColor = GlobalBackroundColor

        'Initialisieren der Eingabefelder nkl, ledfür die verschiedenen Kategorien
        Dim i As Integer
        ' Every radio button of a group gets the same handler, which writes the name of the
        ' checked button into a hidden box that get_NKL, get_LED and Get_Control decode later.
        For Each ctr As Control In grp_NKL.Controls
            If TypeOf ctr Is RadioButton Then
                Dim rbCTR As RadioButton = ctr
                AddHandler rbCTR.CheckedChanged, AddressOf optNKL_Changed
            End If
        Next
        opt_NKL1.Checked = True
        txt_NKL.Text = "opt_NKL1"


        For Each ctr As Control In grp_LED.Controls
            If TypeOf ctr Is RadioButton Then
                Dim rbCTR As RadioButton = ctr
                AddHandler rbCTR.CheckedChanged, AddressOf optLED_Changed
            End If
        Next
        opt_LED1.Checked = True
        txt_LED.Text = "opt_LED1"


        ' Denfinieren der Eingabe für verschiedene Varianten der Schrauben Typen
        For Each ctr As Control In grp11.Controls
            If TypeOf ctr Is RadioButton Then
                Dim rbCTR As RadioButton = ctr
                AddHandler rbCTR.CheckedChanged, AddressOf optVarHT_Changed
            End If
        Next

        opt11A.Checked = True
        txt_AlfaSr.Text = "opt11A"

        For Each ctr As Control In Panel21.Controls
            If TypeOf ctr Is RadioButton Then
                Dim rbCTR As RadioButton = ctr
                AddHandler rbCTR.CheckedChanged, AddressOf optSchraubenAusrichtung_Changed
            End If
        Next
        opt23A.Checked = True
        txt_AlfaSr.Text = "opt23A"

        For Each ctr As Control In grp23.Controls
            If TypeOf ctr Is RadioButton Then
                Dim rbCTR As RadioButton = ctr
                AddHandler rbCTR.CheckedChanged, AddressOf optSchraubenbild_Changed
            End If
        Next
        opt21B.Checked = True
        txt_SrBild.Text = "opt21B"

        For Each ctr As Control In grp24.Controls
            If TypeOf ctr Is RadioButton Then
                Dim rbCTR As RadioButton = ctr
                AddHandler rbCTR.CheckedChanged, AddressOf optTrosionsLagerung_Changed
            End If
        Next
        opt22A.Checked = True
        txt_HTLager.Text = "opt22A"


        ' Both parts share one handler each; the handler tells them apart by control name.
        AddHandler dd_MatBauteil1.SelectedIndexChanged, AddressOf MatBauteil_Selected
        AddHandler dd_MatBauteil2.SelectedIndexChanged, AddressOf MatBauteil_Selected
        AddHandler dd_FKLBauteil1.SelectedIndexChanged, AddressOf FKLBauteil_Selected
        AddHandler dd_FKLBauteil2.SelectedIndexChanged, AddressOf FKLBauteil_Selected

        ' Filled after the handlers are attached, so any selection made while filling also refills
        ' the matching FKL list.
        ListeMaterialItialisieren(dd_MatBauteil1, "Modul06-1")
        ListeMaterialItialisieren(dd_MatBauteil2, "Modul06-2")

        ' Starts the recursive hook-up from each top-level control, so text boxes nested in panels
        ' and group boxes are reached as well.
        For Each CTR As Control In Me.Controls
            DEFINE_LokalHandler(CTR)
        Next

        VM_TreeInitialisieren(Tree_VM, "")

        ' Insertion order fixes panel numbering 1 to 5, which must match the last two digits of
        ' the button names.
        ColOfPanels.Add(P01)
        ColOfPanels.Add(P02)
        ColOfPanels.Add(P03)
        ColOfPanels.Add(P04)
        ColOfPanels.Add(P05)

        ' Stacks the panels 25 pixels apart (P01 at Top 5, P05 at Top 105); Tag 0 marks a panel as
        ' sitting at its stacked, upper position.
        For i = 0 To ColOfPanels.Count - 1
            Dim curPanel As Panel = ColOfPanels.Item(i)
            With curPanel
                .Top = 5 + 25 * i
                .Left = 5
                .Tag = 0
            End With
        Next i

        ColOfPanelButtons.Add(btn_P01)
        ColOfPanelButtons.Add(btn_P02)
        ColOfPanelButtons.Add(btn_P03)
        ColOfPanelButtons.Add(btn_P04)
        ColOfPanelButtons.Add(btn_P05)

        For i = 0 To ColOfPanelButtons.Count - 1
            Dim curButton As Button = ColOfPanelButtons.Item(i)
            ' All buttons start with image 0; continueCheck switches them to 1 when their group
            ' has missing or wrong input.
            AddHandler curButton.Click, AddressOf PanelButtonClick
            curButton.ImageList = frmMainMDI.imgList_TreeViewVM
            curButton.ImageIndex = 0
        Next


        ' Opens panel 1 through the normal click path: panels 2 to 5 still have Tag 0, so each
        ' moves down 54 x 5 = 270 pixels and gets Tag 1.
        btn_P01.PerformClick()

        PicSystemImage.Left = 5
        PicSystemImage.Top = 405
        ' Fixed-size off-screen picture; BMPCollection is cleared first so it holds only this
        ' bitmap.
        CurSysBMP = New Bitmap(800, 450)
        BMPCollection.Clear()
        BMPCollection.Add(CurSysBMP)
        PrintArea = Graphics.FromImage(CurSysBMP)
        PrintArea.PageUnit = GraphicsUnit.Point
        ' The heading label's text is handed to the check as extra text.
        NachweisM06.Eingabe.AddText = lab_t01head.Text

        ' Beim Laden sind alle Eingaben als neu zu berechnen
        ' damit bei NextNode nicht abgefragt wird ob schon berechnet worden ist
        ' setzen wir die Boolische Variable CalculationDone=False
        ' und begründen diese mit dem zeigen der einzelen Ausgabeseiten
        ' -----------------------------------------------------------------------
        SoluBMP = New Bitmap(PicErgebnis.ClientSize.Width, PicErgebnis.ClientSize.Height)
        ' Assigning the bitmap once lets ShowSolutions redraw the results by drawing into SoluBMP
        ' and refreshing the box.
        PicErgebnis.Image = SoluBMP
    End Sub

    ''' <summary>
    ''' Slides the panels in 54 steps of 5 pixels, 270 pixels in total: panels up to the chosen
    ''' number that are down (Tag not 0) move up, and panels after it that are up move down. Tag is
    ''' flipped only at the last step, so the test gives the same answer for all 54 steps. Example:
    ''' with panel 1 open, clicking button 3 moves P02 and P03 up 270 pixels each, while P04 and P05
    ''' stay down.
    ''' </summary>
    Private Sub PanelButtonClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If TypeOf sender Is Button Then
            Dim CurButton As Button = sender
            ' The two characters are converted implicitly to Integer, so the button names must end
            ' in two digits, for example "btn_P04" gives 4.
            CurPanelNr = Microsoft.VisualBasic.Right(CurButton.Name, 2)

            ' Top der Panels in Abhängikeit der angewiesenen CurPanelNr einstellen
            '######################################################################
            Dim i As Integer
            For j As Integer = 1 To 54
                For i = 1 To ColOfPanels.Count
                    If i <= CurPanelNr Then
                        Dim CurPanel As Panel = ColOfPanels.Item(i - 1)
                        If Not CurPanel.Tag = 0 Then
                            CurPanel.Top = CurPanel.Top - 5
                            If j = 54 Then CurPanel.Tag = 0
                        End If
                    Else
                        Dim CurPanel As Panel = ColOfPanels.Item(i - 1)
                        If CurPanel.Tag = 0 Then
                            CurPanel.Top = CurPanel.Top + 5
                            If j = 54 Then CurPanel.Tag = 1
                        End If
                    End If
                Next i
            Next j

            ' Einstellung vor verlassen der Eingabe Seite
            If CurPanelNr = 4 Then
                ' Leaving the input panels triggers the calculation once; CheckMainNodes then
                ' updates the screw tree from the new results.
                If Not CalculationDone Then
                    Me.Cursor = Cursors.WaitCursor
                    get_EingabeParameter()
                    Nachweis_M06_ForAllScrews(NachweisM06)
                    CalculationDone = True
                    CheckMainNodes(Tree_VM)
                    Me.Cursor = Cursors.Default
                End If


            ElseIf CurPanelNr = 5 Then
                ' Same calculation guard as for panel 4, but the tree is not rechecked here.
                If Not CalculationDone Then
                    Me.Cursor = Cursors.WaitCursor
                    get_EingabeParameter()
                    Nachweis_M06_ForAllScrews(NachweisM06)
                    CalculationDone = True
                    Me.Cursor = Cursors.Default
                End If
                ' -----------------------------------------------------------------------
                If Tree_VM.SelectedNode IsNot Nothing Then
                    Dim index As Integer = Tree_VM.SelectedNode.Tag
                    ' Draws the screw held in the selected tree node's Tag. Without a selected node
                    ' the drawing and the results are skipped.
                    ModulGrafikInitialisieren(PrintArea)
                    ' This drawing goes into CurSysBMP through the field PrintArea, not into the
                    ' on-screen PicSystemImage.
                    InitialisizePrinterPicDisplay(CurSysBMP)
                    PrintArea.Clear(Color.White)
                    PaintGraphikM06(PrintArea, NachweisM06, NameOfCurTBox, True, True, index, True)
                    ' ShowSolutions also reads the selected node's Tag, which the check above has
                    ' made sure exists.
                    ShowSolutions()
                End If
            End If

            ' Einstellung der ToolBar
            If CurPanelNr < 5 Then
                ' The two main-menu items are enabled only while the result panel is open.
                frmMainMDI.MenuItem_0401.Enabled = False
                frmMainMDI.MenuItem_0402.Enabled = False
            Else
                frmMainMDI.MenuItem_0401.Enabled = True
                frmMainMDI.MenuItem_0402.Enabled = True
            End If

        End If
    End Sub

    ''' <summary>
    ''' Copies every control value into NachweisM06. Val reads leading digits only and gives 0 for
    ''' non-numeric text: "12,5" gives 12 and "abc" gives 0. Called again before each calculation
    ''' and on every repaint of the system picture.
    ''' </summary>
    Private Sub get_EingabeParameter()
        NachweisM06.Geo.Alfa_H_GRAD = Val(txt_AlfaH.Text)
        NachweisM06.Geo.Alfa_V_GRAD = Val(txt_AlfaV.Text)
        NachweisM06.Eingabe.nSrGrp = Val(dd_nVMGrp.SelectedItem)
        ' Orientation choice: opt23A gives SrVar 1 and any other button gives 2.
        If opt23A.Checked Then
            NachweisM06.Eingabe.SrVar = 1
        Else
            NachweisM06.Eingabe.SrVar = 2
        End If

        ' Pairs are assumed unless opt21A is checked; opt21B is checked on load, so pairs is the
        ' starting state.
        If opt21A.Checked Then
            NachweisM06.Eingabe.SrPaare = False
        Else
            NachweisM06.Eingabe.SrPaare = True
        End If

        If opt22A.Checked Then
            NachweisM06.Eingabe.Torsionssteif = True
        Else
            NachweisM06.Eingabe.Torsionssteif = False
        End If

        NachweisM06.Eingabe.HtRiegel = opt11A.Checked

        NachweisM06.Eingabe.V_d = Val(txt_V_d.Text)
        ' The stored button name is decoded to a number; 0 means no match and leaves the text
        ' empty. LED takes the button's Text, while NKL below takes its Tag.
        NachweisM06.Eingabe.LED = get_LED(txt_LED.Text)
        If NachweisM06.Eingabe.LED = 0 Then
            NachweisM06.Eingabe.LED_Text = ""
        Else
            NachweisM06.Eingabe.LED_Text = Get_Control(Me, txt_LED.Text).Text
        End If

        NachweisM06.Eingabe.NKL = get_NKL(txt_NKL.Text)
        If NachweisM06.Eingabe.NKL = 0 Then
            NachweisM06.Eingabe.NKL_Text = ""
        Else
            NachweisM06.Eingabe.NKL_Text = Get_Control(Me, txt_NKL.Text).Tag
        End If

        ' Material data come from the material combo's selected item; the FKL entry is read from
        ' Liste1FKL by the FKL combo's SelectedIndex, so that list's order must match the combo's
        ' items.
        NachweisM06.Eingabe.MatHt.MatProp.Material.IndexTabM1 = get_MaterialListIndex(dd_MatBauteil1.SelectedItem).IndexTabM1
        NachweisM06.Eingabe.MatHt.MatProp.Material.HWS = get_MaterialListIndex(dd_MatBauteil1.SelectedItem).HWS
        NachweisM06.Eingabe.MatHt.MatProp.FKL.Index = Liste1FKL(dd_FKLBauteil1.SelectedIndex).Index
        NachweisM06.Eingabe.MatHt.MatProp.Material.Index = get_MaterialListIndex(dd_MatBauteil1.SelectedItem).Index
        ' Width and height of part 1 come from the t and h boxes; empty boxes give 0.
        NachweisM06.Eingabe.MatHt.t = Val(txt_bHT.Text)
        NachweisM06.Eingabe.MatHt.h = Val(txt_hHT.Text)
        ' SelectedIndex -1 means no selection; the name is then stored as an empty string.
        If dd_MatBauteil1.SelectedIndex = -1 Then
            NachweisM06.Eingabe.MatHt.MatProp.Material.Name = ""
        Else
            NachweisM06.Eingabe.MatHt.MatProp.Material.Name = dd_MatBauteil1.SelectedItem
        End If
        If dd_FKLBauteil1.SelectedIndex = -1 Then
            NachweisM06.Eingabe.MatHt.MatProp.FKL.Name = ""
        Else
            NachweisM06.Eingabe.MatHt.MatProp.FKL.Name = dd_FKLBauteil1.SelectedItem
        End If

        ' Same mapping for part 2 into MatNt, with Liste2FKL and the part-2 controls.
        NachweisM06.Eingabe.MatNt.MatProp.Material.IndexTabM1 = get_MaterialListIndex(dd_MatBauteil2.SelectedItem).IndexTabM1
        NachweisM06.Eingabe.MatNt.MatProp.Material.HWS = get_MaterialListIndex(dd_MatBauteil2.SelectedItem).HWS
        NachweisM06.Eingabe.MatNt.MatProp.FKL.Index = Liste2FKL(dd_FKLBauteil2.SelectedIndex).Index
        NachweisM06.Eingabe.MatNt.MatProp.Material.Index = get_MaterialListIndex(dd_MatBauteil2.SelectedItem).Index
        NachweisM06.Eingabe.MatNt.t = Val(txt_bNT.Text)
        NachweisM06.Eingabe.MatNt.h = Val(txt_hNT.Text)
        If dd_MatBauteil2.SelectedIndex = -1 Then
            NachweisM06.Eingabe.MatNt.MatProp.Material.Name = ""
        Else
            NachweisM06.Eingabe.MatNt.MatProp.Material.Name = dd_MatBauteil2.SelectedItem
        End If
        If dd_FKLBauteil2.SelectedIndex = -1 Then
            NachweisM06.Eingabe.MatNt.MatProp.FKL.Name = ""
        Else
            NachweisM06.Eingabe.MatNt.MatProp.FKL.Name = dd_FKLBauteil2.SelectedItem
        End If

    End Sub

    ''' <summary>
    ''' Runs for both the button being cleared and the one being checked; only the checked button
    ''' writes its name, and only when the stored name differs.
    ''' </summary>
    Private Sub optNKL_Changed(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If TypeOf sender Is RadioButton Then
            Dim CurRadioButton As RadioButton = sender
            If CurRadioButton.Checked And Not txt_NKL.Text = CurRadioButton.Name Then
                txt_NKL.Text = CurRadioButton.Name
            End If
            ' Called for both buttons of a change, so the helper sees the old and the new state.
            RadioButtonCheckedChanced(CurRadioButton)
        End If
    End Sub

    Private Sub optLED_Changed(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If TypeOf sender Is RadioButton Then
            Dim CurRadioButton As RadioButton = sender
            If CurRadioButton.Checked And Not txt_LED.Text = CurRadioButton.Name Then
                txt_LED.Text = CurRadioButton.Name
            End If
            RadioButtonCheckedChanced(CurRadioButton)
        End If
    End Sub

    ''' <summary>
    ''' Mirrors the choice into txt_VarHT and locks or unlocks the angle and orientation inputs to
    ''' match.
    ''' </summary>
    Private Sub optVarHT_Changed(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If TypeOf sender Is RadioButton Then
            Dim CurRadioButton As RadioButton = sender
            If CurRadioButton.Checked And Not txt_VarHT.Text = CurRadioButton.Name Then
                txt_VarHT.Text = CurRadioButton.Name
            End If
            RadioButtonCheckedChanced(CurRadioButton)
            ' Beinflusst gleichzeitig die Schrauben Ausrichtung
            If opt11A.Checked Then
                'Riegel Konstruktion
                txt_AlfaH.Enabled = True
                ' With opt11A (Riegel) both angles and both orientation buttons are editable.
                txt_AlfaV.Enabled = True
                opt23A.Enabled = True
                opt23B.Enabled = True
            Else
                ' Any other variant fixes the angles at 90 and 0 and forces orientation opt23A,
                ' which also raises the orientation handler and its repaint.
                txt_AlfaH.Text = "90.0"
                txt_AlfaH.Enabled = False
                txt_AlfaV.Text = "0.0"
                txt_AlfaV.Enabled = False
                opt23A.Checked = True
                opt23A.Enabled = False
                opt23B.Enabled = False
            End If

            ' The system picture is redrawn so the drawing matches the chosen variant.
            PicSystemImage.Invalidate()
        End If
    End Sub

    Private Sub optSchraubenAusrichtung_Changed(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If TypeOf sender Is RadioButton Then
            Dim CurRadioButton As RadioButton = sender
            If CurRadioButton.Checked And Not txt_AlfaSr.Text = CurRadioButton.Name Then
                txt_AlfaSr.Text = CurRadioButton.Name
            End If
            RadioButtonCheckedChanced(CurRadioButton)
            PicSystemImage.Invalidate()
        End If
    End Sub

    Private Sub optSchraubenbild_Changed(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If TypeOf sender Is RadioButton Then
            Dim CurRadioButton As RadioButton = sender
            If CurRadioButton.Checked And Not txt_SrBild.Text = CurRadioButton.Name Then
                txt_SrBild.Text = CurRadioButton.Name
            End If
            RadioButtonCheckedChanced(CurRadioButton)
            PicSystemImage.Invalidate()
        End If
    End Sub

    Private Sub optTrosionsLagerung_Changed(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If TypeOf sender Is RadioButton Then
            Dim CurRadioButton As RadioButton = sender
            If CurRadioButton.Checked And Not txt_HTLager.Text = CurRadioButton.Name Then
                txt_HTLager.Text = CurRadioButton.Name
            End If
            RadioButtonCheckedChanced(CurRadioButton)
        End If
    End Sub

    ''' <summary>
    ''' Walks the control tree depth-first, children before the control itself, hooking Enter,
    ''' TextChanged and Leave on every MyTextBox and collecting it. Each call adds handlers again,
    ''' so it must run only once per control; Load calls it once.
    ''' </summary>
    Private Sub DEFINE_LokalHandler(ByVal CurControl As Control)
        ' Durchlaufen des übergebene Controls und anhängen aller Kontrols
        ' unterhalb des übergebenen
        '##############################################################################################
        Dim CurTBox As MyTextBox
        If CurControl.Controls.Count <> 0 Then
            For Each Ctr1 As Control In CurControl.Controls
                DEFINE_LokalHandler(Ctr1)
            Next Ctr1
        End If
        If TypeOf CurControl Is MyTextBox Then
            CurTBox = CurControl
            AddHandler CurTBox.Enter, AddressOf TBoxM06Enter
            AddHandler CurTBox.TextChanged, AddressOf TBoxM06TextChanged
            AddHandler CurTBox.Leave, AddressOf TBoxM06Leave
            ColOfMyControlInM06.Add(CurTBox)
        End If
    End Sub

    ''' <summary>
    ''' Any combo not named "dd_MatBauteil1" is treated as part 2. Its FKL list is refilled for the
    ''' new material, and the selected index is kept as text, for example index 3 gives "3", or "-1"
    ''' after the selection is cleared.
    ''' </summary>
    Private Sub MatBauteil_Selected(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If TypeOf sender Is ComboBox Then
            Dim CurComboBox As ComboBox = sender
            If CurComboBox.Name = "dd_MatBauteil1" Then
                listeFKLInitialisieren(dd_FKLBauteil1, get_MaterialListIndex(CurComboBox.SelectedItem), 1)
                txt_MatBauteil1.Text = CurComboBox.SelectedIndex
            Else
                listeFKLInitialisieren(dd_FKLBauteil2, get_MaterialListIndex(CurComboBox.SelectedItem), 2)
                txt_MatBauteil2.Text = CurComboBox.SelectedIndex
            End If
        End If
    End Sub

    ''' <summary>
    ''' Stores the FKL combo's selected index as text in the matching hidden box; again any other
    ''' name counts as part 2.
    ''' </summary>
    Private Sub FKLBauteil_Selected(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If TypeOf sender Is ComboBox Then
            Dim CurComboBox As ComboBox = sender
            If CurComboBox.Name = "dd_FKLBauteil1" Then
                txt_FKLBauteil1.Text = CurComboBox.SelectedIndex
            Else
                txt_FKLBauteil2.Text = CurComboBox.SelectedIndex
            End If
        End If
    End Sub

    Private Sub Tree_VM_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles Tree_VM.AfterSelect
        ' Austausch der Informationen der ausgewählten Schraube in die
        ' Eingabefeld der Textboxen
        '#######################################################################
        set_SelectedTreeNodeIntoInfoBoxes(Tree_VM.SelectedNode, txt_SrTyp, txt_Kopfform, txt_dSr, txt_lSr)
        ' Repainting makes the system drawing pick up the newly selected screw through the node's
        ' Tag.
        PicSystemImage.Invalidate()
    End Sub

    ''' <summary>
    ''' OldNode is Static, so it survives between calls; the shared tooltip on the main form is set
    ''' or cleared only when the hovered node changes, not on every mouse move.
    ''' </summary>
    Private Sub tree_VM_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Tree_VM.MouseMove
        Static OldNode As TreeNode
        Dim i As Integer
        Dim NewNode As TreeNode = Tree_VM.GetNodeAt(Tree_VM.PointToClient(MousePosition))

        'Cursor gerade nicht über einem Knoten
        If IsNothing(NewNode) Then
            ' Leaving all nodes stores Nothing, so hovering the same node again later refreshes
            ' its tooltip.
            If NewNode IsNot OldNode Then
                OldNode = NewNode
            End If
            'Hovern über einem Knoten => aktuellen Knoten speichern
        Else
            If NewNode IsNot OldNode Then
                ' A numeric Tag is an index into SrListe; an empty tooltip text, or a node without
                ' a numeric Tag, clears all tooltips of the shared ToolTip.
                If IsNumeric(NewNode.Tag) Then
                    i = NewNode.Tag
                    If Not SrListe(i).ToolTipText = "" Then
                        frmMainMDI.ToolTip.SetToolTip(Tree_VM, SrListe(i).ToolTipText)
                    Else
                        frmMainMDI.ToolTip.RemoveAll()
                    End If
                    OldNode = NewNode
                Else
                    frmMainMDI.ToolTip.RemoveAll()
                    OldNode = NewNode
                End If
            End If
        End If
    End Sub

    Private Sub frm_Modul06_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        ' The system picture keeps Top 405, so it fills the height below that minus 5 pixels, for
        ' example 800 gives 390. Below a form height of 650 it stays at 240.
        If Me.Height < 650 Then
            PicSystemImage.Height = 240
        Else
            PicSystemImage.Height = Me.Height - 405 - 5
        End If
    End Sub

    ''' <summary>
    ''' Stores the focused box's name so the repaint can draw the system in the context of that
    ''' input.
    ''' </summary>
    Private Sub TBoxM06Enter(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim CurTBox As MyTextBox = sender
        ' NameOfCurTBox wird für Variable des Bausystems in der
        ' Bildersammlung abgelegt
        '##################################################################
        NameOfCurTBox = CurTBox.Name
        PicSystemImage.Invalidate()

        TextBoxesEnter(CurTBox)
    End Sub

    ''' <summary>
    ''' Runs on every keystroke in any hooked box. It may pick a screw in the tree and recalculate,
    ''' shows the box's error state, clears the screw choice when other input changes, and updates
    ''' the panel-group status.
    ''' </summary>
    Private Sub TBoxM06TextChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim CurTBox As MyTextBox = sender
        Dim CurTreewNode As TreeNode
        Dim CurIndex As Integer

        TextBoxesChange(CurTBox)

        ' Automatisches selektieren der Schraube im Baum
        ' Bedingung ist, dass alle erforderlichen Schraubenparameter
        ' - Typ
        ' - Kopfform
        ' - Durchmesser
        ' - Länge
        ' eingeben wurden bzw. vorhanden sind
        '##########################################################
        If CheckCurrentTextBox Then
            ' Horizontal angle 50 or less enables the orientation choice and anything larger
            ' disables it, for example 45 enables and 60 disables. opt23A is forced only when the
            ' enabled state actually flips.
            If CurTBox.InputTyp = EINGABE_ZAHL AndAlso CurTBox.Name = "txt_AlfaH" Then
                If Val(txt_AlfaH.Text) <= 50 Then
                    If Panel21.Enabled = False Then
                        Panel21.Enabled = True
                        opt23A.Checked = True
                    End If
                Else
                    If Panel21.Enabled = True Then
                        Panel21.Enabled = False
                        opt23A.Checked = True
                    End If
                End If
            End If

            ' A tree lookup happens only when one of the four screw boxes changed and all four are
            ' filled.
            If (CurTBox.Name = "txt_SrTyp" Or CurTBox.Name = "txt_Kopfform" Or CurTBox.Name = "txt_dSr" Or CurTBox.Name = "txt_lSr") _
           And Not (txt_SrTyp.Text = "" Or txt_Kopfform.Text = "" Or txt_dSr.Text = "" Or txt_lSr.Text = "") Then

                CurTreewNode = get_TreeNodeToBeSelected(Tree_VM, txt_SrTyp, txt_Kopfform, txt_dSr, txt_lSr)

                If Not IsNothing(CurTreewNode) Then
                    ' Inputs are refreshed before selecting the node, so a calculation triggered
                    ' below uses the current values.
                    get_EingabeParameter()
                    CurTreewNode.EnsureVisible()
                    Tree_VM.SelectedNode = CurTreewNode
                    If Not CalculationDone Then
                        Me.Cursor = Cursors.WaitCursor
                        Nachweis_M06_ForAllScrews(NachweisM06)
                        PicSystemImage.Invalidate()
                        CalculationDone = True
                        Me.Cursor = Cursors.Default
                    End If

                    ' The node's Tag indexes SrListe. With image 1 the node's data are written
                    ' back into the screw boxes; otherwise the check for this one screw is run.
                    CurIndex = Tree_VM.SelectedNode.Tag
                    If SrListe(CurIndex).VM_Node.ImageIndex = 1 Then
                        set_SelectedTreeNodeIntoInfoBoxes(Tree_VM.SelectedNode, txt_SrTyp, txt_Kopfform, txt_dSr, txt_lSr)
                    Else
                        Nachweis_M06_SelectedScrew(SrListe(CurIndex), NachweisM06)
                    End If
                End If
            End If
        End If


        ' Shows or clears the error icon for this box according to its ErrorNr.
        SET_ErrorProvider(CurTBox, CurTBox.ErrorNr)

        ' Any change outside the four screw boxes makes the earlier results stale: the screw entry
        ' is cleared, the tree is collapsed and CalculationDone is reset, so the next visit to
        ' panel 4 or 5 recalculates.
        If Not (CurTBox.Name = "txt_dSr" Or CurTBox.Name = "txt_lSr" Or CurTBox.Name = "txt_SrTyp" Or CurTBox.Name = "txt_Kopfform") Then
            txt_dSr.Text = ""
            txt_lSr.Text = ""
            txt_Kopfform.Text = ""
            txt_SrTyp.Text = ""
            Tree_VM.CollapseAll()
            CalculationDone = False
        End If


        ' GrpIndex 0 marks a box that belongs to no panel group, so no button status changes.
        If Not CurTBox.GrpIndex = 0 Then
            continueCheck(CurTBox.GrpIndex)
        End If

    End Sub

    Private Sub TBoxM06Leave(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim CurTBox As MyTextBox = sender
        TextBoxesLeave(CurTBox)
        NameOfCurTBox = ""
        PicSystemImage.Invalidate()
    End Sub

    ''' <summary>
    ''' Group n maps to button n-1; an index outside the button list makes ArrayList throw, and the
    ''' Catch ends the method without changing any status.
    ''' </summary>
    Private Sub continueCheck(ByVal CurGrpindex As Integer)
        Dim CurButton As Button
        Dim CheckOkToContinueP01_P03 As Boolean
        Dim CheckOkToContinue As Boolean
        Dim i As Integer

        Try
            CurButton = ColOfPanelButtons.Item(CurGrpindex - 1)
        Catch
            Exit Sub
        End Try

        If check_IfIndexGrpIsOK(CurGrpindex, ColOfMyControlInM06) Then
            ' alles OK
            CurButton.ImageIndex = 0
        Else
            ' es wurden falsche Eingaben gemacht
            ' oder nicht alle Eingaben gemacht
            CurButton.ImageIndex = 1
        End If

        ' Set the Status of the Main Groupe
        '####################################################################################
        CheckOkToContinueP01_P03 = True
        CheckOkToContinue = True
        ' Panel 4 opens only when groups 1 to 3 are valid, and panel 5 also needs group 4.
        ' Example: only group 4 invalid leaves btn_P04 enabled and btn_P05 disabled, while any
        ' invalid group among 1 to 3 disables both.
        For i = 1 To 3
            CurButton = ColOfPanelButtons.Item(i - 1)
            If CurButton.ImageIndex = 1 Then
                CheckOkToContinueP01_P03 = False
                CheckOkToContinue = False
                Exit For
            End If
        Next i

        CurButton = ColOfPanelButtons.Item(3)
        If CurButton.ImageIndex = 1 Then CheckOkToContinue = False

        btn_P04.Enabled = CheckOkToContinueP01_P03
        btn_P05.Enabled = CheckOkToContinue

    End Sub

    ''' <summary>
    ''' Draws the result text for the selected screw into SoluBMP; only the result panel shows it,
    ''' so other panel numbers return at once.
    ''' </summary>
    Private Sub ShowSolutions()
        If Not CurPanelNr = 5 Then Exit Sub
        Me.Cursor = Cursors.WaitCursor

        Dim SolutionGrafik As Graphics = Graphics.FromImage(SoluBMP)
        InitialisizeBITMAP(SoluBMP)

        ' Loads the output variables for the screw whose SrListe index is in the selected node's
        ' Tag; callers run this only with a selected node.
        set_OutputVariablesM06(NachweisM06, Tree_VM.SelectedNode.Tag)

        ' Ausgabe Parameter
        '############################################
        Dim RowProgr As DataRow
        Dim TableProgr As DataTable
        ' The text template is read from the program database by a fixed key, and the first row
        ' returned is used.
        Dim strsql As String = "SELECT TextCode FROM Tab_TextCodeForOutput WHERE TextKey='M06-D-DIN1052-08';"
        TableProgr = MyDBCom.DBCommands.getDataTableFromDB(strsql, DBCom.ConProgrDB)
        RowProgr = TableProgr.Rows(0)
        Dim TextCode As String = RowProgr("TextCode")

        SolutionGrafik.Clear(PicErgebnis.BackColor)

        ' The template is rendered with the values set just before; the Graphics object is
        ' disposed and Refresh shows the updated bitmap.
        SendOutputToDisplay(SolutionGrafik, TextCode)
        SolutionGrafik.Dispose()

        PicErgebnis.Refresh()

        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Redraws the system on screen on every paint, reading all inputs again through
    ''' get_EingabeParameter; the local PrintArea here is the screen's Graphics, not the field.
    ''' </summary>
    Private Sub PicSystemImage_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles PicSystemImage.Paint
        Dim PrintArea As Graphics = e.Graphics
        ModulGrafikInitialisieren(PrintArea)
        InitialisizeDisplay(PicSystemImage)
        Dim Index As Integer
        Dim Is_AlleEingabenAbgeschlossen As Boolean

        ' A filled length and a selected node mean a screw is chosen; only then is the node's Tag read.
        If txt_lSr.Text = "" OrElse Tree_VM.SelectedNode Is Nothing Then
            Is_AlleEingabenAbgeschlossen = False
        Else
            Is_AlleEingabenAbgeschlossen = True
            Index = Tree_VM.SelectedNode.Tag
        End If

        PrintArea.Clear(Color.FromName("Control"))

        get_EingabeParameter()

        ' wird die Vorgabe danach berechnet dann auch grafisch zusammenbauen
        ' Abfrage aller Varianten
        '#########################################################
        If Math.IEEERemainder(btn_P01.ImageIndex, 2) = 0 And Math.IEEERemainder(btn_P02.ImageIndex, 2) = 0 Then
            M06GeometrieRechnen(45, NachweisM06)
            PaintGraphikM06(PrintArea, NachweisM06, NameOfCurTBox, Is_AlleEingabenAbgeschlossen, True, Index, True)
        Else
            PaintGraphikM06(PrintArea, NachweisM06, NameOfCurTBox, Is_AlleEingabenAbgeschlossen, False, Index, False)
        End If
    End Sub

    Private Sub PicSystemImage_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles PicSystemImage.Resize
        ' A resize alone would not redraw the scaled drawing, so the picture is invalidated.
        PicSystemImage.Invalidate()
    End Sub


End Class
