' Event handlers for a form where the user picks a screw from a tree, fills input text boxes and
' sees a system drawing and a result sheet. Text box changes go through TBoxM14TextChanged: once
' all four screw boxes are filled, it selects the matching tree node, runs the all-screw
' calculation once, then checks the selected screw. Editing any other box clears the screw choice
' and resets CalculationDone, so the next screw choice recalculates. continueCheck turns group
' validity into button images, and those images both enable the next-step buttons and decide how
' PicSystemImage_Paint draws. CheckCurrentTextBox is the shared flag that stops re-entry while
' code writes into the boxes.
Option Strict Off

Partial Public Class frm_Modul14

    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Has no Handles clause, so it runs only where it is attached by AddHandler; any combo not
    ''' named dd_FKLBauteil1 writes to the second box, and with no selection the index -1 is written
    ''' as text.
    ''' </summary>
    Private Sub FKLBauteil_Selected(ByVal sender As Object, ByVal e As System.EventArgs)
        If TypeOf sender Is ComboBox Then
            Dim MyCombBox As ComboBox = sender
            If MyCombBox.Name = "dd_FKLBauteil1" Then
                txt_FKLBauteil1.Text = MyCombBox.SelectedIndex
            Else
                txt_FKLBauteil2.Text = MyCombBox.SelectedIndex
            End If
        End If
    End Sub

    Private Sub Tree_VM_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles Tree_VM.AfterSelect
        ' Copies the node's data into the four screw boxes, which raises their TextChanged
        ' handlers; the flag check keeps this from running while code is writing those boxes.
        If CheckCurrentTextBox Then
            set_SelectedTreeNodeIntoInfoBoxes(Tree_VM.SelectedNode, txt_SrTyp, txt_Kopfform, txt_dSr, txt_lSr)
            PicSystemImage.Invalidate()
        End If
    End Sub


    Private Sub tree_VM_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Tree_VM.MouseMove
        ' Static keeps the last hovered node between calls, so the tooltip is only rebuilt when
        ' the pointer reaches a different node.
        Static OldTreeNodeMouseMove As TreeNode
        Dim ExItem As TreeNode, ItemNumber As Integer
        ExItem = Tree_VM.GetNodeAt(Tree_VM.PointToClient(MousePosition))
        ' Over empty tree space the remembered node is set to Nothing, so moving back onto the
        ' same node afterwards shows its tooltip again.
        If IsNothing(ExItem) Then
            If Not ExItem Is OldTreeNodeMouseMove Then
                OldTreeNodeMouseMove = ExItem
            End If
            Exit Sub
        End If
        If ExItem Is OldTreeNodeMouseMove Then Exit Sub

        ' A numeric Tag is an index into SrListe; any other node clears the tooltips. RemoveAll
        ' clears every tooltip on the shared frmMainMDI.ToolTip, not only the tree's.
        If IsNumeric(ExItem.Tag) Then
            ItemNumber = ExItem.Tag
            If SrListe(ItemNumber).ToolTipText <> "" Then
                frmMainMDI.ToolTip.SetToolTip(Tree_VM, SrListe(ItemNumber).ToolTipText)
            Else
                frmMainMDI.ToolTip.RemoveAll()
            End If
            OldTreeNodeMouseMove = ExItem
        Else
            frmMainMDI.ToolTip.RemoveAll()
            OldTreeNodeMouseMove = ExItem
        End If

    End Sub


    Private Sub frm_Modul14_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize

        ' Example: a client size of 1000 x 800 gives a 1000 x 530 picture with the panel top at
        ' 530; at 600 x 500 the minimums give 765 x 355.
        PicSystemImage.Width = Math.Max(765, Me.ClientSize.Width)
        PicSystemImage.Height = Math.Max(355, Me.ClientSize.Height - 270)

        MainPanelM14.Top = PicSystemImage.Height

        PicSystemImage.Invalidate()

    End Sub

    Private Sub TBoxM14Enter(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim MyBox As MyControls.MyTextBox = sender
        ' The paint handler passes this name to PicSystemImage_Paint so the drawing can reflect
        ' the focused input.
        NameOfCurTBox = MyBox.Name
        PicSystemImage.Invalidate()

        TextBoxesEnter(MyBox)
    End Sub

    Private Sub TBoxM14TextChanged(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim MyBox As MyControls.MyTextBox = CType(sender, MyControls.MyTextBox)

        ' opt22A decides which pair of size boxes is ignored: the steel boxes while it is checked,
        ' b2 and h2 otherwise.
        If opt22A.Checked Then
            If MyBox.Name = "txt_bStahl" Or MyBox.Name = "txt_hStahl" Then
                Exit Sub
            End If
        Else
            If MyBox.Name = "txt_b2" Or MyBox.Name = "txt_h2" Then
                Exit Sub
            End If
        End If

        TextBoxesChange(MyBox)


        If CheckCurrentTextBox Then
            If MyBox.InputTyp = CalcMethoden.DirektEingabe Then
            End If

            If MyBox.Name = "txt_Kopfform" Then
                ' The flag is cleared so that writing the decoded head form back into the box does
                ' not run this block again from inside its own TextChanged.
                CheckCurrentTextBox = False
                CType(MyBox, TextBox).Text = KopfFormUmschluesseln(CType(MyBox, TextBox).Text)
                CheckCurrentTextBox = True

            End If

            ' Tree sync only happens when one of the four screw boxes changed and none of the four
            ' is empty.
            If (MyBox.Name = "txt_SrTyp" Or MyBox.Name = "txt_Kopfform" Or MyBox.Name = "txt_dSr" Or MyBox.Name = "txt_lSr") And Not (txt_SrTyp.Text = "" Or txt_Kopfform.Text = "" Or txt_dSr.Text = "" Or txt_lSr.Text = "") Then
                Dim SelectNode As TreeNode = get_TreeNodeToBeSelected(Tree_VM, txt_SrTyp, txt_Kopfform, txt_dSr, txt_lSr)
                If Not IsNothing(SelectNode) Then
                    get_EingabeParameter()
                    SelectNode.EnsureVisible()
                    Tree_VM.SelectedNode = SelectNode
                    If Not CalculationDone Then
                        Me.Cursor = Cursors.WaitCursor
                        Nachweis_M14_ForAllScrews(NachweisM14)
                        PicSystemImage.Invalidate()
                        CalculationDone = True
                        Me.Cursor = Cursors.Default
                    End If
                    ' Under Option Strict Off the node Tag is converted to Integer implicitly and
                    ' used as the SrListe index.
                    Dim ActSelectedNodeIndex As Integer = Tree_VM.SelectedNode.Tag
                    Nachweis_M14_SelectedScrew(SrListe(ActSelectedNodeIndex), NachweisM14)

                End If
            End If
        End If
        SET_ErrorProvider(MyBox, MyBox.ErrorNr)


        ' Any other input change makes the screw choice stale: the four boxes are cleared, the
        ' tree collapses and the full calculation must run again. Clearing the boxes raises their
        ' own TextChanged, which skips the tree sync because the fields are empty.
        If Not (MyBox.Name = "txt_dSr" Or MyBox.Name = "txt_lSr" Or MyBox.Name = "txt_SrTyp" Or MyBox.Name = "txt_Kopfform") Then
            txt_dSr.Text = ""
            txt_lSr.Text = ""
            txt_Kopfform.Text = ""
            txt_SrTyp.Text = ""
            Tree_VM.CollapseAll()
            CalculationDone = False
        End If


        ' GrpIndex 0 marks a box that belongs to no group, so there is no button state to update.
        If MyBox.GrpIndex = 0 Then Exit Sub
        continueCheck(MyBox.GrpIndex)
    End Sub

    Private Sub TBoxM14Leave(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim MyBox As MyControls.MyTextBox = sender
        TextBoxesLeave(MyBox)
        NameOfCurTBox = ""
        PicSystemImage.Invalidate()
    End Sub

    ''' <summary>
    ''' The button Tag holds a base image index: Tag means a valid unchecked group, Tag-1 a valid
    ''' checked one and Tag+1 an error. Example: Tag "3" gives 3, 2 or 4.
    ''' </summary>
    Private Sub continueCheck(ByVal CurGrpindex As Integer)

        Dim dummyRadBut As RadioButton
        Dim ShowNextGrp As Boolean
        Dim ShowNextPanel As Boolean
        Dim counter As Integer
        Try
            ' Buttons are zero-based, so group n maps to item n-1; an index with no button ends
            ' the check.
            dummyRadBut = ColOfPanelButtons.Item(CurGrpindex - 1)
        Catch
            Exit Sub
        End Try
        If check_IfIndexGrpIsOK(CurGrpindex, ColOfMyControlInM14) = True Then
            If Not dummyRadBut.Checked Then
                dummyRadBut.ImageIndex = Val(dummyRadBut.Tag)
            Else
                dummyRadBut.ImageIndex = Val(dummyRadBut.Tag) - 1
            End If
        Else
            dummyRadBut.ImageIndex = Val(dummyRadBut.Tag) + 1
        End If

        ShowNextGrp = True
        ShowNextPanel = True
        ' An error image on any of buttons 1 to 4 disables both next buttons; an error only on
        ' button 5 disables btn_P06 alone.
        For counter = 1 To 4
            dummyRadBut = ColOfPanelButtons.Item(counter - 1)
            If dummyRadBut.ImageIndex = Val(dummyRadBut.Tag) + 1 Then
                ShowNextGrp = False
                ShowNextPanel = False
                Exit For
            End If
        Next counter
        dummyRadBut = ColOfPanelButtons.Item(4)
        If dummyRadBut.ImageIndex = Val(dummyRadBut.Tag) + 1 Then
            ShowNextPanel = False
        End If

        btn_P05.Enabled = ShowNextGrp
        btn_P06.Enabled = ShowNextPanel
    End Sub


    Private Sub ShowSolutions()
        ' Results are drawn only while panel 6 is active.
        If CurPanelNr <> 6 Then Exit Sub
        Me.Cursor = Cursors.WaitCursor

        Dim AusgabeBild As Graphics = Graphics.FromImage(SoluBMP)
        InitialisizeBITMAP(SoluBMP)


        'Set Anfangswerte =========================================
        '==========================================================
        set_OutputVariablesM14(NachweisM14, Tree_VM.SelectedNode.Tag)

        'Ausgabe Nachweis
        Dim TmpRow As DataRow
        Dim TmpDatatable As DataTable
        Dim MySql As String = "SELECT TextCode FROM Tab_TextCodeForOutput WHERE TextKey='M14-D-DIN1052-08';"

        TmpDatatable = MyDBCom.DBCommands.getDataTableFromDB(MySql, DBCom.ConProgrDB)
        ' Only the first row's TextCode is used; it holds the formula text that
        ' SendOutputToDisplay renders into SoluBMP.
        TmpRow = TmpDatatable.Rows(0)
        Dim Formeln As String = CStr(TmpRow.Item("TextCode"))

        AusgabeBild.Clear(PicErgebnis.BackColor)
        SendOutputToDisplay(AusgabeBild, Formeln)
        AusgabeBild.Dispose()
        ' Refresh repaints PicErgebnis at once, so the new bitmap appears before the cursor is
        ' reset.
        PicErgebnis.Refresh()
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub PicSystemImage_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles PicSystemImage.Paint
        Dim gfx As Graphics = e.Graphics
        ModulGrafikInitialisieren(gfx)

        InitialisizeDisplay(PicSystemImage)
        ' Inputs are read again on every repaint, so the drawing follows the current text box
        ' values.
        get_EingabeParameter()

        Dim InCaseOfSelectedSrSystem As Integer
        Dim IsSelectedSrGood As Boolean


        ' An empty length or no selected node in the tree means no screw is chosen. Otherwise the
        ' Tag of the selected node is read.
        If txt_lSr.Text = "" OrElse IsNothing(Tree_VM.SelectedNode) Then
            IsSelectedSrGood = False
        Else
            IsSelectedSrGood = True
            InCaseOfSelectedSrSystem = Tree_VM.SelectedNode.Tag
        End If


        gfx.Clear(Color.FromName("Control"))
        ' If button 1 or 2 shows its error image (Tag+1), the drawing is made with both flags
        ' False.
        If Not (btn_P01.ImageIndex = CInt(btn_P01.Tag) + 1 Or btn_P02.ImageIndex = CInt(btn_P02.Tag) + 1) Then
            PaintGraphikM14(gfx, NachweisM14, NameOfCurTBox, IsSelectedSrGood, True, InCaseOfSelectedSrSystem, True)
        Else
            PaintGraphikM14(gfx, NachweisM14, NameOfCurTBox, IsSelectedSrGood, False, InCaseOfSelectedSrSystem, False)
        End If

    End Sub


    Private Sub PicSystemImage_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles PicSystemImage.Resize
        PicSystemImage.Invalidate()
    End Sub

    Private Sub btn_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        Dim MyRadBtn As RadioButton = sender
        ' OldButton is shared with btn_MouseLeave; the previous button goes back to its checked or
        ' unchecked color before the new one is highlighted.
        If MyRadBtn Is OldButton Then Exit Sub
        If Not IsNothing(OldButton) Then
            If Not OldButton.Checked Then
                OldButton.BackColor = SystemColors.Control
            Else
                OldButton.BackColor = ActivatedButtonColor
            End If

        End If
        If Not MyRadBtn.Checked Then
            MyRadBtn.BackColor = MovingButtonColor
        End If
        OldButton = MyRadBtn
    End Sub

    Private Sub btn_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs)
        If IsNothing(OldButton) Then Exit Sub

        If Not OldButton.Checked Then
            OldButton.BackColor = SystemColors.Control
        Else
            OldButton.BackColor = ActivatedButtonColor
        End If
        OldButton = Nothing
    End Sub

    Private Sub cbox_31_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbox_31.CheckedChanged

        If cbox_31.Checked Then
            ' The checkbox state is mirrored into txt_vorgebohrt as 1 or 0.
            txt_vorgebohrt.Text = 1
        Else
            txt_vorgebohrt.Text = 0
        End If

    End Sub


    'Wählt das aktuelle Bemessungsschema aus und überträgt den Wert auf die Graphik (PicSystemImage)
    Private Sub dd_ProfilStahl_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dd_ProfilStahl.SelectedIndexChanged
        ' The index is stored as text; with no selection it becomes -1.
        txt_SelProfilStahl.Text = dd_ProfilStahl.SelectedIndex
        PicSystemImage.Invalidate()
    End Sub

End Class
