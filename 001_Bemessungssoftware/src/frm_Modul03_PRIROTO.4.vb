' Wires the input form for this design check: option buttons choose which component groups show
' and where, material and class combos set thickness limits and class checks, and every text-box
' change is revalidated and rolled up into the panel status buttons. Four screw-describing boxes
' are tied to the screw tree: once all four are filled, the matching node is selected and all
' screws are calculated a single time, guarded by CalculationDone. Any other input change clears
' those boxes and resets that flag. NachweisM03 and NameOfCurTBox are shared with the paint
' handler, which redraws the system sketch from them. aa and OldButton remember the last hovered
' node and button so hover effects only run on change.
Option Strict Off
Option Explicit On

Partial Public Class frm_Modul03_PRIROTO
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Lays out the three component groups from the opt11A/opt12A/opt13/opt14 choices. Each digit
    ''' of BauteilNumber picks a GrpboxTexts entry as that group's caption, where 0 is an empty
    ''' caption. OrderOfGrp gives each group a position slot, and 2 means hidden. Each character of
    ''' LabelText becomes an index label. Example: opt11A, opt13 and opt12A give "510", so grp21 is
    ''' captioned lab_t29head at (5,5), grp22 is captioned lab_t25head at (330,5), and grp23 is
    ''' hidden.
    ''' </summary>
    Private Sub BauteileSetzen()
        Dim i As Integer
        Dim OrderOfGrp(2) As Integer
        Dim GrpboxTexts() As String
        Dim BauteilNumber As String
        Dim LabelText As String

        Dim Grp(2) As System.Windows.Forms.GroupBox
        Dim Txt(2) As MyControls.MyTextBox
        Dim indexlab(1) As System.Windows.Forms.Label
        Dim Pos(1) As Point

        Grp(0) = grp21
        Grp(1) = grp22
        Grp(2) = grp23
        Txt(0) = txt_t1
        Txt(1) = txt_t2
        Txt(2) = txt_tSt
        indexlab(0) = lab_t21index
        indexlab(1) = lab_t22index
        Pos(0).X = 5 : Pos(0).Y = 5
        Pos(1).X = 330 : Pos(1).Y = 5

        ReDim GrpboxTexts(6)
        GrpboxTexts(0) = "" : GrpboxTexts(1) = lab_t25head.Text
        GrpboxTexts(2) = lab_t26head.Text : GrpboxTexts(3) = lab_t27head.Text
        GrpboxTexts(4) = lab_t28head.Text : GrpboxTexts(5) = lab_t29head.Text
        GrpboxTexts(6) = lab_t210head.Text


        ' The captions of the two lower option buttons follow opt11A, so opt13/opt14 mean
        ' different cases in the two branches.
        If opt11A.Checked Then
            grp21.Text = lab_t29head.Text
            grp22.Text = lab_t25head.Text : grp23.Text = lab_t27head.Text
            opt13.Text = lab_t11head.Text : opt14.Text = lab_t12head.Text

        Else
            grp21.Text = lab_t210head.Text
            grp22.Text = lab_t26head.Text : grp23.Text = lab_t28head.Text
            opt13.Text = lab_t13head.Text : opt14.Text = lab_t14head.Text
        End If

        If opt11A.Checked Then
            If opt13.Checked Then
                OrderOfGrp(0) = 0 : OrderOfGrp(1) = 1 : OrderOfGrp(2) = 2
                If opt12A.Checked Then
                    BauteilNumber = "510"
                Else
                    BauteilNumber = "560"
                End If
                LabelText = "12"
            Else
                OrderOfGrp(0) = 2 : OrderOfGrp(1) = 1 : OrderOfGrp(2) = 0
                If opt12A.Checked Then
                    BauteilNumber = "013"
                Else
                    BauteilNumber = "023"
                End If
                LabelText = " 2"
            End If

        Else
            If opt13.Checked Then
                OrderOfGrp(0) = 1 : OrderOfGrp(1) = 0 : OrderOfGrp(2) = 2
                BauteilNumber = "620"
                LabelText = "21"
            ElseIf opt14.Checked Then
                OrderOfGrp(0) = 2 : OrderOfGrp(1) = 0 : OrderOfGrp(2) = 1
                BauteilNumber = "024"
                LabelText = " 1"
            Else
                OrderOfGrp(0) = 1 : OrderOfGrp(1) = 2 : OrderOfGrp(2) = 0
                BauteilNumber = "603"
                LabelText = "2 "
            End If
        End If

        For i = 0 To 2
            Grp(i).Text = GrpboxTexts(Val(Mid(BauteilNumber, i + 1, 1)))
            If i <> 2 Then indexlab(i).Text = Mid(LabelText, i + 1, 1)

            ' A hidden group's box is emptied and its error cleared, so a value nobody can see
            ' does not keep its panel marked as faulty.
            If OrderOfGrp(i) = 2 Then
                Grp(i).Visible = False

                CType(Txt(i), System.Windows.Forms.TextBox).Text = ""
                Txt(i).ErrorNr = 0
                Mod_TextBoxVerwaltung.SET_ErrorProvider(Txt(i), 0)
            Else
                ' Pos only has slots 0 and 1, which is why OrderOfGrp value 2 must never reach
                ' this line.
                Grp(i).Location = Pos(OrderOfGrp(i))
                Grp(i).Visible = True
                Mod_TextBoxVerwaltung.Check_InputTextBox(Txt(i))
            End If

            continueCheck(txt_t1.GrpIndex)
        Next

    End Sub


    ''' <summary>
    ''' Serves the three material combos, dispatched by control name; any other combo name falls
    ''' into the third component's branch. For the chosen material it rebuilds that component's
    ''' class list, mirrors the selected index as text, and sets the minimum thickness on the
    ''' matching thickness box.
    ''' </summary>
    Private Sub MatBauteil_Selected(ByVal sender As System.Object, ByVal e As System.EventArgs)

        If TypeOf (sender) Is System.Windows.Forms.ComboBox Then
            Dim dd As System.Windows.Forms.ComboBox
            dd = CType(sender, System.Windows.Forms.ComboBox)

            If dd.Name = "dd_MatBauteil1" Then

                Mod_MaterialVerwalten.listeFKLInitialisieren(dd_FKLBauteil1, Mod_MaterialVerwalten.get_MaterialListIndex(dd.SelectedItem), 1)
                CType(txt_MatBauteil1, System.Windows.Forms.TextBox).Text = dd.SelectedIndex
                DefBereichMindestbauteildicke(Mod_MaterialVerwalten.get_MaterialListIndex(dd_MatBauteil1.SelectedItem).Index, txt_t1)

            ElseIf dd.Name = "dd_MatBauteil2" Then

                Mod_MaterialVerwalten.listeFKLInitialisieren(dd_FKLBauteil2, Mod_MaterialVerwalten.get_MaterialListIndex(dd.SelectedItem), 2)
                CType(txt_MatBauteil2, System.Windows.Forms.TextBox).Text = dd.SelectedIndex
                DefBereichMindestbauteildicke(Mod_MaterialVerwalten.get_MaterialListIndex(dd_MatBauteil2.SelectedItem).Index, txt_t2)

            Else

                Mod_MaterialVerwalten.listeFKLInitialisieren(dd_FKLBauteil3, Mod_MaterialVerwalten.get_MaterialListIndex(dd.SelectedItem), 3)
                CType(txt_MatBauteil3, System.Windows.Forms.TextBox).Text = dd.SelectedIndex
                DefBereichMindestbauteildicke(Mod_MaterialVerwalten.get_MaterialListIndex(dd_MatBauteil3.SelectedItem).Index, txt_t3)

            End If
        End If
    End Sub


    ''' <summary>
    ''' Mirrors the chosen class index into its text box, then checks grp_NKL against the MaxMatNKL
    ''' of that entry in the list for the same component (Liste1FKL/2FKL/3FKL, filled by
    ''' listeFKLInitialisieren).
    ''' </summary>
    Private Sub FKLBauteil_Selected(ByVal sender As System.Object, ByVal e As System.EventArgs)

        If TypeOf (sender) Is System.Windows.Forms.ComboBox Then
            Dim dd As System.Windows.Forms.ComboBox
            dd = CType(sender, System.Windows.Forms.ComboBox)

            If dd.Name = "dd_FKLBauteil1" Then

                CType(txt_FKLBauteil1, System.Windows.Forms.TextBox).Text = dd.SelectedIndex
                Mod_MaterialVerwalten.check_If_NKL_is_Okay(grp_NKL, Mod_MaterialVerwalten.Liste1FKL(dd.SelectedIndex).MaxMatNKL)

            ElseIf dd.Name = "dd_FKLBauteil2" Then

                CType(txt_FKLBauteil2, System.Windows.Forms.TextBox).Text = dd.SelectedIndex
                Mod_MaterialVerwalten.check_If_NKL_is_Okay(grp_NKL, Mod_MaterialVerwalten.Liste2FKL(dd.SelectedIndex).MaxMatNKL)

            Else

                CType(txt_FKLBauteil3, System.Windows.Forms.TextBox).Text = dd.SelectedIndex
                Mod_MaterialVerwalten.check_If_NKL_is_Okay(grp_NKL, Mod_MaterialVerwalten.Liste3FKL(dd.SelectedIndex).MaxMatNKL)

            End If
        End If

    End Sub

    ''' <summary>
    ''' Sets an inclusive lower bound on TBox of the material's minimum thickness times 10; for
    ''' example, 2.4 gives MinDef 24. The change routine then reruns so text already in the box is
    ''' checked against the new bound, and the error icon and panel status follow.
    ''' </summary>
    Private Sub DefBereichMindestbauteildicke(ByVal MatIndex As Integer, ByVal TBox As MyControls.MyTextBox)
        Dim MinDefiniton As Single

        MinDefiniton = Bemessungssoftware.Mod_Statik_DIN_AnhangF.get_MaterialMindestdicke(MatIndex) * 10.0!
        TBox.MinDef = MinDefiniton
        TBox.MinDefInclude = True
        Mod_TextBoxVerwaltung.TextBoxesChange(TBox)
        Mod_TextBoxVerwaltung.SET_ErrorProvider(TBox, TBox.ErrorNr)
        continueCheck(TBox.GrpIndex)
    End Sub

    ''' <summary>
    ''' Copies the selected node's screw data into the four screw boxes, rebuilds the input
    ''' parameters, and runs the check for that single screw, whose SrListe index is the node Tag. A
    ''' node that leaves txt_lSr empty only triggers the repaint.
    ''' </summary>
    Private Sub Tree_VM_AfterSelect(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles Tree_VM.AfterSelect

        Mod_VM_TreeVerwalten.set_SelectedTreeNodeIntoInfoBoxes(Tree_VM.SelectedNode, txt_SrTyp, txt_Kopfform, _
                                                                 txt_dSr, txt_lSr)
        NachweisM03 = get_EingabeParameter()
        If CType(txt_lSr, System.Windows.Forms.TextBox).Text <> "" Then
            Mod_StatikM03_Berechnung.Nachweis_M03_ForSelectedScrew(NachweisM03, Mod_VM_TreeVerwalten.SrListe(CInt(Tree_VM.SelectedNode.Tag)))
        End If

        PicSystemImage.Invalidate()

    End Sub

    ''' <summary>
    ''' Keeps the sketch at least 765x355 and reserves 270 pixels below it for MainPanelM03. A
    ''' client area of 1000x700 gives 1000x430, with the panel top at 430; 600x500 gives 765x355.
    ''' </summary>
    Private Sub frm_Modul03_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize

        PicSystemImage.Width = Math.Max(765, ClientSize.Width)
        PicSystemImage.Height = Math.Max(355, ClientSize.Height - 270)
        MainPanelM03.Top = PicSystemImage.Height
        PicSystemImage.Invalidate()

    End Sub

    ''' <summary>
    ''' Stores the focused box's name so PaintGraphikM03 can mark the related dimension in the
    ''' sketch.
    ''' </summary>
    Private Sub TBoxM03Enter(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim curTBox As MyControls.MyTextBox

        curTBox = CType(sender, MyControls.MyTextBox)
        NameOfCurTBox = CType(curTBox, Control).Name
        PicSystemImage.Invalidate()

        Mod_TextBoxVerwaltung.TextBoxesEnter(curTBox)
    End Sub

    ''' <summary>
    ''' Central text-change handler for the module's MyTextBoxes. It runs the shared validation
    ''' first, so ErrorNr is current for every later test. Assigning Text inside it raises
    ''' TextChanged again and re-enters this method for that box.
    ''' </summary>
    Private Sub TBoxM03TextChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim curTBox As MyControls.MyTextBox

        curTBox = CType(sender, MyControls.MyTextBox)

        Mod_TextBoxVerwaltung.TextBoxesChange(curTBox)

        If Mod_FormInitialisierung.CheckCurrentTextBox Then

            ' Group 7 is the screw-definition panel; btn71 is enabled only while none of grp71's
            ' boxes has an error.
            If curTBox.GrpIndex = 7 Then
                If check_DefVMisOK() Then
                    btn71.Enabled = True
                Else
                    btn71.Enabled = False
                End If
            End If

            If curTBox.InputTyp = EINGABE_ZAHL Then

                ' With opt13, opt14 or opt15 checked, an erroneous value in txt_tSt, txt_t1 or
                ' txt_t2 respectively is wiped and its error reset rather than flagged.
                If CType(curTBox, Control).Name = "txt_tSt" Then
                    If opt13.Checked And txt_tSt.ErrorNr <> 0 Then
                        CType(txt_tSt, System.Windows.Forms.TextBox).Text = ""
                        txt_tSt.ErrorNr = 0
                    End If
                End If
                If CType(curTBox, Control).Name = "txt_t1" Then
                    If opt14.Checked And txt_t1.ErrorNr <> 0 Then
                        CType(txt_t1, System.Windows.Forms.TextBox).Text = ""
                        txt_t1.ErrorNr = 0
                    End If
                    check_Setztiefe()
                End If
                If CType(curTBox, Control).Name = "txt_t2" Then
                    If opt15.Checked And txt_t2.ErrorNr <> 0 Then
                        CType(txt_t2, System.Windows.Forms.TextBox).Text = ""
                        txt_t2.ErrorNr = 0
                    End If
                End If
                check_Setztiefe()
            End If

            If ((CType(curTBox, Control).Name = "txt_SrTyp" Or CType(curTBox, Control).Name = "txt_Kopfform" Or _
                 CType(curTBox, Control).Name = "txt_dSr" Or CType(curTBox, Control).Name = "txt_lSr")) Then

                ' The tree lookup only starts when all four screw boxes hold text.
                If Not (CType(txt_SrTyp, System.Windows.Forms.TextBox).Text = "" Or CType(txt_Kopfform, System.Windows.Forms.TextBox).Text = "" Or _
                    CType(txt_dSr, System.Windows.Forms.TextBox).Text = "" Or CType(txt_lSr, System.Windows.Forms.TextBox).Text = "") Then

                    Dim ScrewNode As TreeNode
                    ScrewNode = Mod_VM_TreeVerwalten.get_TreeNodeToBeSelected(Tree_VM, txt_SrTyp, txt_Kopfform, _
                                                                            txt_dSr, txt_lSr)
                    If Not IsNothing(ScrewNode) Then
                        ScrewNode.EnsureVisible()
                        Tree_VM.SelectedNode = ScrewNode

                        ' Selecting the node already ran the single-screw check through
                        ' AfterSelect; the all-screw calculation runs only once until
                        ' CalculationDone is reset below.
                        If Not CalculationDone Then
                            Cursor = Cursors.WaitCursor
                            NachweisM03 = get_EingabeParameter()
                            Mod_StatikM03_Berechnung.Nachweis_M03_ForAllScrews(NachweisM03)
                            CalculationDone = True
                            Cursor = Cursors.Default
                        End If
                    End If

                End If

            End If
        End If

        Mod_TextBoxVerwaltung.SET_ErrorProvider(curTBox, curTBox.ErrorNr)


        ' A change in any box other than the four screw boxes invalidates the screw result, so
        ' those boxes are emptied and the tree collapsed. Clearing them re-enters this handler
        ' with a screw-box name, which skips this block and prevents endless recursion.
        If Not (CType(curTBox, Control).Name = "txt_dSr" Or CType(curTBox, Control).Name = "txt_lSr" Or _
                CType(curTBox, Control).Name = "txt_SrTyp" Or CType(curTBox, Control).Name = "txt_Kopfform") Then
            CType(txt_dSr, System.Windows.Forms.TextBox).Text = ""
            CType(txt_lSr, System.Windows.Forms.TextBox).Text = ""
            CType(txt_Kopfform, System.Windows.Forms.TextBox).Text = ""
            CType(txt_SrTyp, System.Windows.Forms.TextBox).Text = ""
            Tree_VM.CollapseAll()
            CalculationDone = False
        End If

        ' Group 0 has no panel button and group 7 is handled above, so neither goes to
        ' continueCheck.
        If curTBox.GrpIndex <> 0 And curTBox.GrpIndex <> 7 Then continueCheck(curTBox.GrpIndex)

    End Sub

    ''' <summary>
    ''' Caps the screw setting depth txt_sVM at the governing thickness minus 2, never below 0:
    ''' txt_t1 with opt11A, otherwise txt_t2. Example: t1 = 12.5 gives MaxDef 10.5, t1 = 1 gives 0,
    ''' and non-numeric text gives 0. Returns early, leaving the cap unchanged, when opt14 (with
    ''' opt11A) or opt15 (without it) is checked.
    ''' </summary>
    Private Sub check_Setztiefe()

        If opt11A.Checked Then
            If opt14.Checked Then Exit Sub
            If IsNumeric(CType(txt_t1, System.Windows.Forms.TextBox).Text) Then
                ' The text passes through TextWithDecimalPoint before Val, because Val only reads
                ' a period as decimal separator.
                txt_sVM.MaxDef = Math.Max(0, Val(AllgemeineRoutinen.AllgemeineRoutinenClass.TextWithDecimalPoint(CType(txt_t1, System.Windows.Forms.TextBox).Text)) - 2)
            Else
                txt_sVM.MaxDef = 0
            End If
        Else
            If opt15.Checked Then Exit Sub
            If IsNumeric(CType(txt_t2, System.Windows.Forms.TextBox).Text) Then
                txt_sVM.MaxDef = Math.Max(0, Val(AllgemeineRoutinen.AllgemeineRoutinenClass.TextWithDecimalPoint(CType(txt_t2, System.Windows.Forms.TextBox).Text)) - 2)
            Else
                txt_sVM.MaxDef = 0
            End If
        End If

        Mod_TextBoxVerwaltung.TextBoxesChange(txt_sVM)
        Mod_TextBoxVerwaltung.SET_ErrorProvider(txt_sVM, txt_sVM.ErrorNr)
        continueCheck(txt_sVM.GrpIndex)

    End Sub

    ''' <summary>
    ''' Clearing NameOfCurTBox and repainting removes the focus highlight from the sketch.
    ''' </summary>
    Private Sub TBoxM03Leave(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim curTBox As MyControls.MyTextBox

        curTBox = CType(sender, MyControls.MyTextBox)

        Mod_TextBoxVerwaltung.TextBoxesLeave(curTBox)

        NameOfCurTBox = ""
        PicSystemImage.Invalidate()

    End Sub

    ''' <summary>
    ''' Marks the panel button of group CurGrpindex with image Tag when the group's inputs are OK,
    ''' and Tag+1 otherwise. Example: Tag "4" gives ImageIndex 4 or 5. A group without a button (for
    ''' instance index 0) makes the collection lookup throw, and the method quits. Afterwards, an
    ''' error on any of buttons 1 to 4 disables btn_P05 and btn_P06, while an error on button 5
    ''' disables only btn_P06.
    ''' </summary>
    Private Sub continueCheck(ByVal CurGrpindex As Integer)
        Dim MyRButton As System.Windows.Forms.RadioButton

        Try
            MyRButton = CType(ColOfPanelButtons.Item(CurGrpindex - 1), System.Windows.Forms.RadioButton)
        Catch
            Exit Sub
        End Try

        If Mod_TextBoxVerwaltung.check_IfIndexGrpIsOK(CurGrpindex, ColOfMyControlInM03) Then
            MyRButton.ImageIndex = CInt(Val(CType(MyRButton.Tag, String)))
        Else
            MyRButton.ImageIndex = CInt(Val(CType(MyRButton.Tag, String)) + 1)
        End If

        Dim ButtonToEnable1 As Boolean = True
        Dim ButtonToEnable2 As Boolean = True

        For MyNumber As Integer = 1 To 4      'In KontrolListe Panel07 nicht mit enthalten!!!
            MyRButton = CType(ColOfPanelButtons.Item(MyNumber - 1), System.Windows.Forms.RadioButton)
            If MyRButton.ImageIndex = Val(CType(MyRButton.Tag, String)) + 1 Then
                ButtonToEnable1 = False
                ButtonToEnable2 = False
                Exit For
            End If
        Next
        MyRButton = CType(ColOfPanelButtons.Item(4), System.Windows.Forms.RadioButton)
        If MyRButton.ImageIndex = Val(CType(MyRButton.Tag, String)) + 1 Then ButtonToEnable2 = False

        btn_P05.Enabled = ButtonToEnable1
        btn_P06.Enabled = ButtonToEnable2

    End Sub

    ''' <summary>
    ''' Renders the result text into SoluBMP, only when panel 6 is current. It needs a selected tree
    ''' node, whose Tag picks the screw result, and at least one row for the text key in
    ''' Tab_TextCodeForOutput, since Rows(0) is read unchecked.
    ''' </summary>
    Private Sub ShowSolutions()
        Dim g As Graphics

        If CurPanelNr <> 6 Then Exit Sub

        Cursor = Cursors.WaitCursor
        g = Graphics.FromImage(SoluBMP)
        Mod_AusgabeTabulator.InitialisizeBITMAP(SoluBMP)

        Mod_StatikM03_Ausgabe.set_OutputVariablesM03(NachweisM03, CInt(Tree_VM.SelectedNode.Tag))

        Dim SELECTString2 As String = "SELECT TextCode FROM Tab_TextCodeForOutput WHERE TextKey='M03-D-DIN1052-08';"
        Dim MyDataTable2 As DataTable = MyDBCom.DBCommands.getDataTableFromDB(SELECTString2, Mod_FormInitialisierung.DBCom.ConProgrDB)

        Dim row2 As DataRow = MyDataTable2.Rows(0)
        Dim MyString As String = CType(row2.Item("TextCode"), String)
        g.Clear(PicErgebnis.BackColor)
        Mod_AusgabeFormel.SendOutputToDisplay(g, MyString)
        g.Dispose()

        ' Refresh repaints PicErgebnis at once, so the new bitmap shows before the wait cursor is
        ' reset.
        PicErgebnis.Refresh()
        Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Updates the tree tooltip only when the pointer moves onto a different node than aa. A
    ''' numeric Tag is an SrListe index whose ToolTipText is shown; an empty tip or a non-screw node
    ''' clears all tooltips.
    ''' </summary>
    Private Sub tree_VM_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Tree_VM.MouseMove
        Dim myNode As TreeNode
        Dim myindex As Integer

        myNode = Tree_VM.GetNodeAt(Tree_VM.PointToClient(System.Windows.Forms.Control.MousePosition))

        If IsNothing(myNode) Then
            If myNode Is aa Then Exit Sub
            aa = myNode
            Exit Sub
        End If

        If myNode Is aa Then
            'Nothing to do
        Else
            'We are pointing to a new TreeNode 
            If IsNumeric(myNode.Tag) Then
                myindex = CInt(myNode.Tag)
                If Mod_VM_TreeVerwalten.SrListe(myindex).ToolTipText <> "" Then
                    Mod_FormInitialisierung.frmMainMDI.ToolTip.SetToolTip(Tree_VM, Mod_VM_TreeVerwalten.SrListe(myindex).ToolTipText)
                Else
                    Mod_FormInitialisierung.frmMainMDI.ToolTip.RemoveAll()
                End If

                aa = myNode
            Else
                Mod_FormInitialisierung.frmMainMDI.ToolTip.RemoveAll()
                aa = myNode
            End If
        End If
    End Sub
    ''' <summary>
    ''' Hover effect for the panel radio buttons. The previously hovered button gets its normal
    ''' colour back (cyan if checked, system colour if not), and an unchecked button under the
    ''' pointer turns light cyan. A checked button keeps its colour.
    ''' </summary>
    Private Sub btn_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        Dim MyButton As System.Windows.Forms.RadioButton

        MyButton = CType(sender, System.Windows.Forms.RadioButton)
        If MyButton Is OldButton Then Exit Sub

        If Not IsNothing(OldButton) Then
            If Not OldButton.Checked Then
                OldButton.BackColor = System.Drawing.SystemColors.Control
            Else
                OldButton.BackColor = Color.FromArgb(0, 255, 255)
            End If
        End If

        If Not MyButton.Checked Then
            MyButton.BackColor = Color.FromArgb(192, 255, 255)
        End If

        OldButton = MyButton

    End Sub

    ''' <summary>
    ''' Restores the last hovered button's colour and forgets it, so the next MouseMove treats any
    ''' button as new.
    ''' </summary>
    Private Sub btn_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs)

        If IsNothing(OldButton) Then Exit Sub

        If Not OldButton.Checked Then
            OldButton.BackColor = System.Drawing.SystemColors.Control
        Else
            OldButton.BackColor = Color.FromArgb(0, 255, 255)
        End If
        OldButton = Nothing

    End Sub

    ''' <summary>
    ''' Redraws the system sketch. An even ImageIndex is read as OK, which matches continueCheck's
    ''' Tag/Tag+1 scheme when those Tags are even. Only when panels 1 to 3 are all OK does
    ''' PaintGraphikM03 get True for its two extra flags.
    ''' </summary>
    Private Sub PicSystemImage_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles PicSystemImage.Paint
        Dim g As Graphics
        Dim ResultIndex As Integer
        Dim ShowSolutions As Boolean

        g = e.Graphics
        Mod_GrafikGrundeinstellungen.ModulGrafikInitialisieren(g)
        Mod_AusgabeTabulator.InitialisizeDisplay(PicSystemImage)

        ' Without a screw length or a selected node only the input system is drawn. Otherwise the
        ' selected node's Tag is the result index.
        If CType(txt_lSr, System.Windows.Forms.TextBox).Text = "" OrElse Tree_VM.SelectedNode Is Nothing Then
            NachweisM03 = get_EingabeParameter()
            ShowSolutions = False
        Else
            ShowSolutions = True
            ' With Option Strict Off the node Tag is converted to Integer implicitly here.
            ResultIndex = Tree_VM.SelectedNode.Tag
        End If

        g.Clear(System.Drawing.Color.FromName("Control"))

        If Math.IEEERemainder(btn_P01.ImageIndex, 2.0) = 0.0 And Math.IEEERemainder(btn_P02.ImageIndex, 2.0) = 0.0 And Math.IEEERemainder(btn_P03.ImageIndex, 2.0) = 0.0 Then
            Mod_StatikM03_Grafik.PaintGraphikM03(g, NachweisM03, NameOfCurTBox, ShowSolutions, True, ResultIndex, True)
        Else
            Mod_StatikM03_Grafik.PaintGraphikM03(g, NachweisM03, NameOfCurTBox, ShowSolutions, False, ResultIndex, False)
        End If

    End Sub

    Private Sub PicSystemImage_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles PicSystemImage.Resize

        PicSystemImage.Invalidate()

    End Sub

    ''' <summary>
    ''' Last tree node under the pointer, or Nothing; used by tree_VM_MouseMove to skip repeated
    ''' tooltip updates.
    ''' </summary>
    Private aa As TreeNode

    ''' <summary>
    ''' Right-clicking a node of level 4 or deeper opens ContextMenuVM and stores the node for
    ''' AddVM_Click. The whole handler only acts when get_MacAdressFromSystem returns one of four
    ''' fixed strings.
    ''' </summary>
    Private Sub Tree_VM_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Tree_VM.MouseDown
        Dim buttonId As String = Mod_LizenzVerwaltung.get_MacAdressFromSystem()
        If Not (buttonId = "020000000001" Or buttonId = "020000000002" Or _
                buttonId = "020000000002020000000003" Or buttonId = "020000000004020000000005") Then
            Exit Sub
        End If

        If e.Button = MouseButtons.Right Then
            SelectedTreeNode = Tree_VM.GetNodeAt(New System.Drawing.Point(e.X, e.Y))
            If Mod_VM_TreeVerwalten.get_LevelOfNode(SelectedTreeNode) < 4 Then Exit Sub
            ContextMenuVM.Show(CType(sender, System.Windows.Forms.TreeView), _
                    New System.Drawing.Point(e.X, e.Y))
        End If
    End Sub
    ''' <summary>
    ''' Opens the P07 definition panel for the right-clicked node. Its caption uses the three
    ''' ancestors, which exist because only nodes of level 4 or more open the menu. The geometry
    ''' option and both combos are restored from their mirror text boxes; empty text makes Val give
    ''' index 0.
    ''' </summary>
    Private Sub AddVM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AddVM.Click

        P07.Show()

        grp71.Text = Text_DefVM & " " & SelectedTreeNode.Parent.Parent.Parent.Text & " - " & SelectedTreeNode.Parent.Parent.Text & " - " & SelectedTreeNode.Parent.Text

        If CType(txt_VMGeo, System.Windows.Forms.TextBox).Text = "opt71B" Then opt71B.Checked = True Else opt71A.Checked = True
        dd_TFKSchaft.SelectedIndex = Val(CType(txt_TFKSchaft, System.Windows.Forms.TextBox).Text)
        dd_TFKKopf.SelectedIndex = Val(CType(txt_TFKKopf, System.Windows.Forms.TextBox).Text)

        If check_DefVMisOK() Then
            btn71.Enabled = True
        Else
            btn71.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' True unless some MyTextBox directly inside grp71 has a non-zero ErrorNr; a group without
    ''' such boxes counts as OK.
    ''' </summary>
    Private Function check_DefVMisOK() As Boolean

        check_DefVMisOK = True

        For Each ctrl As Control In grp71.Controls
            If TypeOf (ctrl) Is MyControls.MyTextBox Then
                If CType(ctrl, MyControls.MyTextBox).ErrorNr <> 0 Then
                    check_DefVMisOK = False
                End If
            End If
        Next
    End Function

    ''' <summary>
    ''' Mirrors the combo index into txt_TFKSchaft, which AddVM_Click reads back; no selection
    ''' stores "-1".
    ''' </summary>
    Private Sub dd_TFKSchaft_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dd_TFKSchaft.SelectedIndexChanged
        CType(txt_TFKSchaft, System.Windows.Forms.TextBox).Text = CStr(dd_TFKSchaft.SelectedIndex)
    End Sub

    ''' <summary>
    ''' Same mirroring for the head combo into txt_TFKKopf.
    ''' </summary>
    Private Sub dd_TFKKopf_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dd_TFKKopf.SelectedIndexChanged
        CType(txt_TFKKopf, System.Windows.Forms.TextBox).Text = CStr(dd_TFKKopf.SelectedIndex)

    End Sub

End Class
