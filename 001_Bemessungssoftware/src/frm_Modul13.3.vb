' Drives the user interaction of this calculation form: input text boxes, the design-variant radio
' buttons, the material and strength-class combo boxes, the screw tree, the system drawing and the
' hover colours of the panel buttons. DEFINE_LokalHandler must run first so that every MyTextBox
' reports Enter, TextChanged and Leave to this code and sits in ColOfMyControlInM13, which the
' group validation in continueCheck reads. A text change revalidates its group and, once the four
' screw fields are filled, selects the matching tree node and runs the calculations into
' NachweisM13. The handlers share form-level state: NameOfCurTBox for the drawing,
' CheckCurrentTextBox to suppress nested lookups, CalculationDone to run the full calculation only
' once per input set, and OldButton for hover colours.
Imports Mod_StatikM13_Berechnung.StatikM13
Imports Mod_StatikM13_Berechnung.StatikM13.SchraubenDaten
Imports Mod_StatikBerechnungsVariablen
Imports MyControls
Imports MyDBCom
Partial Public Class frm_Modul13
    Inherits System.Windows.Forms.Form

    'Panel 1 holen:
    'Wenn auf eine Textbox "clickt" wird, dann wird an dieser Stelle der Name abgespeichert

    Private Sub BemessungsVariante_Changed(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' The three flags set which inputs apply: opt31A gives P31 only (g, q, LSys required),
        ' opt31B gives P32 and P33 (Md, Vd, nd enabled and required, plus L_ef), and the remaining
        ' option gives P33 only (L_ef).
        If TypeOf (sender) Is RadioButton Then
            Dim P31, P32, P33 As Boolean
            Dim RB As RadioButton = CType(sender, RadioButton)
            'Radiobutton überprüfen:
            If RB.Checked = True And Not (txt_BemVar.Text = RB.Name) Then
                txt_BemVar.Text = RB.Name
            End If
            'Radiobutton verwalten:
            RadioButtonCheckedChanced(RB)
            ' The layout is taken from the current state of opt31A and opt31B rather than from
            ' sender, so the unchecking and checking events both arrive at the same result.
            If opt31A.Checked = True Then
                'Panel-1 ist aktiv:
                panel31A.Visible = True
                panel31B.Visible = False
                P31 = True
                P32 = False
                P33 = False
                ' Inputs of the variant being left are cleared so stale values are neither
                ' validated nor used in the calculation.
                txt_Md.Text = ""
                txt_Vd.Text = ""
                txt_nd.Text = ""
                txt_L_ef.Text = ""
            Else
                'Panel-2 ist aktiv
                'Textboxen löschen:
                txt_g.Text = ""
                txt_q.Text = ""
                txt_LSys.Text = ""
                panel31A.Visible = False
                panel31B.Visible = True
                If opt31B.Checked = True Then
                    'Panel-2-1 ist aktiv
                    P31 = False
                    P32 = True
                    P33 = True
                Else
                    'Panel-2-2 ist aktiv
                    'Textboxen löschen:
                    txt_Md.Text = ""
                    txt_Vd.Text = ""
                    txt_nd.Text = ""
                    P31 = False
                    P32 = False
                    P33 = True
                End If
            End If
            ' Each requirement change is followed by an immediate revalidation, so error markers
            ' match the new MustInput state; continueCheck(3) then refreshes the status image of
            ' the third panel button.
            txt_g.MustInput = P31
            Check_CurrentTextBox(txt_g)
            txt_q.MustInput = P31
            Check_CurrentTextBox(txt_q)
            txt_LSys.MustInput = P31
            Check_CurrentTextBox(txt_LSys)
            txt_Md.Enabled = P32
            txt_Md.MustInput = P32
            Check_CurrentTextBox(txt_Md)
            txt_Vd.Enabled = P32
            txt_Vd.MustInput = P32
            Check_CurrentTextBox(txt_Vd)
            txt_nd.Enabled = P32
            txt_nd.MustInput = P32
            Check_CurrentTextBox(txt_nd)

            txt_L_ef.MustInput = P33
            Check_CurrentTextBox(txt_L_ef)
            continueCheck(3)
            PicSystemImage.Invalidate()
        End If
    End Sub
    ''' <summary>
    ''' Validates one box and shows or clears its error marker from the resulting ErrorNr.
    ''' </summary>
    Private Sub Check_CurrentTextBox(ByVal TBox As MyTextBox)
        Check_InputTextBox(TBox)
        SET_ErrorProvider(TBox, TBox.ErrorNr)
    End Sub
    ''' <summary>
    ''' Walks the control tree depth-first, children before the control itself. Running it again on
    ''' the same controls would attach the handlers a second time and add the boxes to the
    ''' collection again.
    ''' </summary>
    Private Sub DEFINE_LokalHandler(ByVal CurControl As Control)

        'Events der Textbox einfügen, falls es eine Textbox ist
        If CurControl.Controls.Count <> 0 Then
            For Each currentControl In CurControl.Controls
                DEFINE_LokalHandler(CType(currentControl, Control))
            Next
        End If

        If TypeOf CurControl Is MyTextBox Then
            'Enhält Events für TextBoxen:
            '   Events Enter, Leave, Changed
            Dim TBox As MyTextBox = CurControl
            AddHandler TBox.Enter, AddressOf TBoxM13Enter
            AddHandler TBox.TextChanged, AddressOf TBoxM13TextChanged
            AddHandler TBox.Leave, AddressOf TBoxM13Leave
            ColOfMyControlInM13.Add(TBox)
        End If
    End Sub

    ''' <summary>
    ''' The combo name picks component 1; any other combo is treated as component 2. The
    ''' strength-class list is refilled for the chosen material, and the selected index is stored as
    ''' text so it passes through the text box validation.
    ''' </summary>
    Private Sub MatBauteil_Selected(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If TypeOf (sender) Is System.Windows.Forms.ComboBox Then
            Dim dd As ComboBox = CType(sender, ComboBox)
            If dd.Name = "dd_MatBauteil1" Then
                '//Material 1 gewählt:
                '---------------------
                listeFKLInitialisieren(dd_FKLBauteil1, get_MaterialListIndex(CStr(dd.SelectedItem)), 1)
                '//TextBox aktualisieren:
                txt_MatBauteil1.Text = CStr(dd.SelectedIndex)
            Else
                '//Material 2 gewählt:
                '---------------------
                listeFKLInitialisieren(dd_FKLBauteil2, get_MaterialListIndex(CStr(dd.SelectedItem)), 2)
                '//TextBox aktualisieren:
                txt_MatBauteil2.Text = CStr(dd.SelectedIndex)

            End If

        End If
    End Sub

    ''' <summary>
    ''' Stores only the selected strength-class index, as text, in the text box of the matching
    ''' component.
    ''' </summary>
    Private Sub FKLBauteil_Selected(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If TypeOf (sender) Is System.Windows.Forms.ComboBox Then
            'Index der Festigkeitsklasse speichern!
            Dim dd As ComboBox = CType(sender, System.Windows.Forms.ComboBox)
            If dd.Name = "dd_FKLBauteil1" Then
                '//Material 1 gewählt:
                '---------------------
                '//TextBox aktualisieren:
                txt_FKLBauteil1.Text = CStr(dd.SelectedIndex)
            Else
                '//Material 2 gewählt:
                '---------------------
                '//TextBox aktualisieren:
                txt_FKLBauteil2.Text = CStr(dd.SelectedIndex)

            End If

        End If
    End Sub

    ''' <summary>
    ''' Copies the selected node's type, head form, diameter and length into the four fields and
    ''' redraws, unless a programmatic text update has switched CheckCurrentTextBox off.
    ''' </summary>
    Private Sub Tree_VM_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles Tree_VM.AfterSelect
        If CheckCurrentTextBox Then
            set_SelectedTreeNodeIntoInfoBoxes(Tree_VM.SelectedNode, txt_SrTyp, txt_Kopfform, txt_dSr, txt_lSr)
            PicSystemImage.Invalidate()
        End If
    End Sub

    ''' <summary>
    ''' The Static preNode persists between calls, so the tooltip is only touched when the pointer
    ''' moves onto a different node, not on every mouse move.
    ''' </summary>
    Private Sub tree_VM_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Tree_VM.MouseMove
        Static preNode As TreeNode
        Dim tmpNode As TreeNode
        tmpNode = Tree_VM.GetNodeAt(Tree_VM.PointToClient(MousePosition))
        If IsNothing(tmpNode) Then
            If tmpNode Is preNode Then
                '-do nothing
            Else
                preNode = tmpNode
            End If
        Else
            If tmpNode Is preNode Then
                '-do nothing
            Else
                ' Only screw nodes carry a numeric Tag. For other nodes the tooltip is removed.
                If IsNumeric(tmpNode.Tag) Then
                    ' The Tag is an index into SrListe; an empty tooltip text removes all tooltips
                    ' instead of showing a blank one.
                    Dim index As Integer = CInt(tmpNode.Tag)
                    If SrListe(index).ToolTipText <> "" Then
                        frmMainMDI.ToolTip.SetToolTip(Tree_VM, SrListe(index).ToolTipText)
                    Else
                        frmMainMDI.ToolTip.RemoveAll()
                    End If
                    preNode = tmpNode
                Else
                    frmMainMDI.ToolTip.RemoveAll()
                    preNode = tmpNode
                End If
            End If
        End If
    End Sub
    '----------------------------------------------------------
    '//Module -User-Interaction
    '//
    Private Sub frm_Modul13_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        ' Minimum sizes are 765 by 355, and 270 pixels of height are left for the main panel
        ' below. Example: client 900x700 gives 900x430 with the panel at top 430; client 600x500
        ' gives 765x355 because 500-270=230 is below the minimum.
        PicSystemImage.Width = Math.Max(765, Me.ClientSize.Width)
        PicSystemImage.Height = Math.Max(355, Me.ClientSize.Height - 270)
        MainPanelM13.Top = PicSystemImage.Height
        PicSystemImage.Invalidate()
    End Sub
    Private Sub TBoxM13Enter(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim tBox As MyTextBox
        tBox = CType(sender, MyTextBox)
        ' The stored name lets the drawing emphasise the field being edited.
        NameOfCurTBox = tBox.Name
        PicSystemImage.Invalidate()
        TextBoxesEnter(tBox)
    End Sub
    Private Sub TBoxM13TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim tBox As MyTextBox
        Dim preNode As TreeNode
        tBox = CType(sender, MyTextBox)
        TextBoxesChange(tBox)
        If CheckCurrentTextBox Then
            If tBox.Name = "txt_Kopfform" Then
                'Input überprüfen: Kopfform:
                '---------------------------
                'Workaround:
                CheckCurrentTextBox = False
                ' The assignment raises TextChanged again; switching CheckCurrentTextBox off makes
                ' that nested call skip the tree lookup and calculation.
                tBox.Text = KopfFormUmschluesseln(tBox.Text)
                CheckCurrentTextBox = True
            End If

            ' A lookup happens only when one of the four screw fields changed and all four are
            ' filled.
            If (tBox.Name = "txt_SrTyp" Or tBox.Name = "txt_Kopfform" Or tBox.Name = "txt_dSr" Or tBox.Name = "txt_lSr") And Not (txt_SrTyp.Text = "" Or txt_Kopfform.Text = "" Or txt_dSr.Text = "" Or txt_lSr.Text = "") Then
                preNode = get_TreeNodeToBeSelected(Tree_VM, txt_SrTyp, txt_Kopfform, txt_dSr, txt_lSr)
                If Not IsNothing(preNode) Then
                    'Einstellungen für die Berechnung holen:
                    '---------------------------------------
                    get_EingabeParameter()

                    preNode.EnsureVisible()
                    Tree_VM.SelectedNode = preNode
                    ' The full calculation runs once per input set; CalculationDone is reset
                    ' whenever any other input changes, and the selected screw is evaluated each
                    ' time.
                    If Not CalculationDone Then
                        Cursor = Cursors.WaitCursor
                        Nachweis_M13_ForAllScrews(NachweisM13)
                        PicSystemImage.Invalidate()
                        CalculationDone = True
                        Cursor = Cursors.Default
                    End If
                    Dim index As Integer = CType(Tree_VM.SelectedNode.Tag, Integer)
                    Nachweis_M13_SelectedScrew(SrListe(index), NachweisM13)
                    PicSystemImage.Invalidate()
                End If
            End If
        End If
        SET_ErrorProvider(tBox, tBox.ErrorNr)
        ' Changing any non-screw input makes the current screw choice stale: the four screw fields
        ' are cleared, the tree collapses and the full calculation is forced again. Clearing them
        ' raises their own TextChanged, which does not reach this branch because they are screw
        ' fields.
        If Not (tBox.Name = "txt_dSr" Or tBox.Name = "txt_lSr" Or tBox.Name = "txt_SrTyp" Or tBox.Name = "txt_Kopfform") Then
            txt_dSr.Text = ""
            txt_lSr.Text = ""
            txt_Kopfform.Text = ""
            txt_SrTyp.Text = ""
            Tree_VM.CollapseAll()
            CalculationDone = False
        End If
        'Validierung der Eingabe durchführen:
        '------------------------------------
        If tBox.GrpIndex <> 0 Then
            continueCheck(tBox.GrpIndex)
        End If

    End Sub
    Private Sub TBoxM13Leave(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim tBox As MyTextBox
        tBox = CType(sender, MyTextBox)
        Call TextBoxesLeave(tBox)

        NameOfCurTBox = ""
        'die Seite neu eingeben!
        PicSystemImage.Invalidate()
    End Sub
    ''' <summary>
    ''' ColOfPanelButtons is zero-based while group numbers start at 1; a group with no button, such
    ''' as 0, ends up in the Catch and changes nothing.
    ''' </summary>
    Private Sub continueCheck(ByVal CurGrpindex As Integer)
        Dim AllOKPrevPanel As Boolean
        Dim AllNotOKAfterCurPanel As Boolean
        Dim Pi_btn As RadioButton
        Try
            Pi_btn = CType(ColOfPanelButtons(CurGrpindex - 1), RadioButton)
        Catch
            Exit Sub
        End Try
        ' Image indices are offsets from the button's Tag: Tag for OK and unchecked, Tag-1 for OK
        ' and checked, Tag+1 for errors. Example with Tag 4: images 4, 3 and 5.
        If check_IfIndexGrpIsOK(CurGrpindex, ColOfMyControlInM13) Then
            '//Rüchtrittbuttons verwalten:
            If Not Pi_btn.Checked Then
                Pi_btn.ImageIndex = CInt(Val(Pi_btn.Tag))
            Else
                Pi_btn.ImageIndex = CInt(Val(Pi_btn.Tag) - 1)
            End If
        Else
            'Vorlage nicht OK!
            Pi_btn.ImageIndex = CInt(Val(Pi_btn.Tag) + 1)
        End If
        'Ueberpruefen, ob auf dieser Seite auch hinter dieser Seite nicht alle zahlen stimmen:
        AllOKPrevPanel = True
        AllNotOKAfterCurPanel = True
        ' btn_P04 is enabled only if none of buttons 1 to 3 shows the error image; btn_P05
        ' additionally needs button 4 free of errors.
        For i As Integer = 1 To 3
            Pi_btn = CType(ColOfPanelButtons(i - 1), RadioButton)
            If Pi_btn.ImageIndex = Val(Pi_btn.Tag) + 1 Then
                AllOKPrevPanel = False
                AllNotOKAfterCurPanel = False
                Exit For
            End If
        Next
        Pi_btn = CType(ColOfPanelButtons(4 - 1), RadioButton)
        If Pi_btn.ImageIndex = Val(Pi_btn.Tag) + 1 Then
            AllNotOKAfterCurPanel = False
        End If

        btn_P04.Enabled = AllOKPrevPanel
        btn_P05.Enabled = AllNotOKAfterCurPanel
    End Sub

    Private Sub ShowSolutions()
        ' Results are only drawn while panel 5 is shown.
        If Not CurPanelNr = 5 Then
            Exit Sub
        End If
        Cursor = Cursors.WaitCursor
        Using grafik As Graphics = Graphics.FromImage(SoluBMP)
            InitialisizeBITMAP(SoluBMP)
            'Ausgabegrößen einstellen:
            '-------------------------
            set_OutputVariablesM13(NachweisM13, CInt(Tree_VM.SelectedNode.Tag))

            Dim textCodeQuery As String
            Dim PrevItem As DataRow
            Dim table As DataTable
            Dim textCode As String

            textCodeQuery = "SELECT TextCode FROM Tab_TextCodeForOutput WHERE TextKey='M13-D-DIN1052-08';"

            ' The output layout text comes from the program database; the code expects at least
            ' one row for this key, since it reads Rows(0) directly.
            table = DBCommands.getDataTableFromDB(textCodeQuery, DBCom.ConProgrDB)
            PrevItem = table.Rows(0)
            textCode = CStr(PrevItem("TextCode"))

            grafik.Clear(PicErgebnis.BackColor)
            SendOutputToDisplay(grafik, textCode)
        End Using

        PicErgebnis.Refresh()
        Cursor = Cursors.Default
    End Sub

    Private Sub PicSystemImage_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles PicSystemImage.Paint
        Dim grafik As Graphics = e.Graphics
        'Grafik einstellen:
        '------------------
        ModulGrafikInitialisieren(grafik)
        InitialisizeDisplay(PicSystemImage)
        'Einstellungen für die Berechnung holen:
        '---------------------------------------
        get_EingabeParameter()

        Dim IndexTreeNode As Integer
        Dim AuswahlExist As Boolean
        ' A screw counts as selected only with a length entered and a tree node selected;
        ' otherwise IndexTreeNode stays 0.
        If txt_lSr.Text = "" Or IsNothing(Tree_VM.SelectedNode) Then
            AuswahlExist = False
        Else
            AuswahlExist = True
            IndexTreeNode = CType(Tree_VM.SelectedNode.Tag, Integer)
        End If

        grafik.Clear(Color.FromName("Control"))
        ' The two flag arguments are passed as True only when neither panel button 1 nor 2 shows
        ' its error image (Tag+1).
        If Not (btn_P01.ImageIndex = CInt(btn_P01.Tag) + 1 Or btn_P02.ImageIndex = CInt(btn_P02.Tag) + 1) Then
            PaintGraphikM13(grafik, NachweisM13, NameOfCurTBox, AuswahlExist, True, IndexTreeNode, True, False)
        Else
            PaintGraphikM13(grafik, NachweisM13, NameOfCurTBox, AuswahlExist, False, IndexTreeNode, False, False)
        End If
    End Sub

    Private Sub PicSystemImage_Resize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PicSystemImage.Resize

        PicSystemImage.Invalidate()
    End Sub
    '----------------------------------------------------------
    'Modul- Buttons:
    '---------------
    Private Sub btn_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        ' OldButton remembers the last hovered button; it gets its normal or activated colour back
        ' before the new one is highlighted, and a checked button keeps its colour.
        Dim RB As RadioButton = CType(sender, RadioButton)
        If RB Is OldButton Then
            Exit Sub
        End If
        If Not IsNothing(OldButton) Then
            If OldButton.Checked = False Then
                OldButton.BackColor = SystemColors.Control
            Else
                OldButton.BackColor = ActivatedButtonColor
            End If
        End If
        If RB.Checked = True Then
            'nothing must be changed
        Else
            RB.BackColor = MovingButtonColor
        End If
        OldButton = RB
    End Sub
    'OnMouseLeave: Farbe wieder auf grau zurücksetzen:
    '-------------------------------------------------
    Private Sub btn_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Clearing OldButton afterwards lets the next mouse move over the same button highlight it
        ' again.
        If IsNothing(OldButton) Then
            Exit Sub
        End If
        If OldButton.Checked = False Then
            OldButton.BackColor = SystemColors.Control
        Else
            OldButton.BackColor = ActivatedButtonColor
        End If
        OldButton = Nothing
    End Sub

End Class
