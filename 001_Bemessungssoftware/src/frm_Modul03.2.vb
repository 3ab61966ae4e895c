' Event logic for one input form. It arranges up to three group boxes according to the option
' buttons and keeps the material and class drop-downs in step with their text boxes. It validates
' numeric inputs with error numbers and turns panel-button images and the btn_P04/btn_P05 enable
' states into group status. Once all four fastener fields are filled, it picks the matching tree
' node and runs the calculation once. CalculationDone, NachweisM03, NameOfCurTBox and
' CheckCurrentTextBox link the handlers, and the picture redraws from fresh input parameters on
' every paint.
Imports System.Math
Imports MyDBCom.DBCommands
Imports MyControls

Partial Public Class frm_Modul03
    Inherits System.Windows.Forms.Form

    Private Sub optStahlguete_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If TypeOf sender Is RadioButton Then
            Dim CurRadiobutton As RadioButton
            CurRadiobutton = CType(sender, RadioButton)
            ' The button's Name is written to txt_Stahlguete only when it is checked and differs
            ' from the text already there; RadioButtonCheckedChanced runs for both checking and
            ' unchecking.
            If CurRadiobutton.Checked And txt_Stahlguete.Text <> CurRadiobutton.Name Then txt_Stahlguete.Text = CurRadiobutton.Name
            RadioButtonCheckedChanced(CurRadiobutton)
        End If
    End Sub

    ''' <summary>
    ''' Chooses which of grp21..grp23 are shown, where they sit and which captions and index letters
    ''' they carry, from opt11A, opt12A, opt13 and opt14.
    ''' </summary>
    Private Sub BauteileSetzen()
        ' Fläche: Positionsdefinition der GroupBoxen
        Dim i As Integer
        Dim LeftOffset As Integer = 5  ' Setzt Abstand vom linken Bildrand fest
        Dim TopOffset As Integer = 5   ' Setzt Abstand vom oberen Bildrand fest

        ' Per group i: 0 places it in the left slot, 1 in the slot at X 330, 2 hides it.
        Dim BauteilZuweisung() As Integer = New Integer(2) {}
        Dim LocOfGrp() As System.Drawing.Point
        ' Index 0 is empty, so a digit 0 in sBauteil gives a group an empty caption.
        Dim sZusi(6) As String
        Dim sBauteil As String
        Dim sFKL As String
        Dim GrpBX(2) As GroupBox
        Dim TxtBX(2) As myTextBox
        Dim IndexLab(1) As Label

        GrpBX(0) = grp21
        GrpBX(1) = grp22
        GrpBX(2) = grp23

        TxtBX(0) = txt_t1
        TxtBX(1) = txt_t2
        TxtBX(2) = txt_tSt

        IndexLab(0) = lab_t21index
        IndexLab(1) = lab_t22index

        ReDim LocOfGrp(1)

        sZusi(0) = ""
        sZusi(1) = lab_t25head.Text
        sZusi(2) = lab_t26head.Text
        sZusi(3) = lab_t27head.Text
        sZusi(4) = lab_t28head.Text
        sZusi(5) = lab_t29head.Text
        sZusi(6) = lab_t210head.Text

        LocOfGrp(0).X = LeftOffset
        LocOfGrp(0).Y = TopOffset
        LocOfGrp(1).X = 330
        LocOfGrp(1).Y = TopOffset

        If opt11A.Checked Then
            grp21.Text = lab_t29head.Text
            grp22.Text = lab_t25head.Text
            grp23.Text = lab_t27head.Text

            opt13.Text = lab_t11head.Text
            opt14.Text = lab_t12head.Text
        Else
            grp21.Text = lab_t210head.Text
            grp22.Text = lab_t26head.Text
            grp23.Text = lab_t28head.Text

            opt13.Text = lab_t13head.Text
            opt14.Text = lab_t14head.Text
        End If

        ' Example: opt11A, opt13 and opt12A checked give sBauteil "510" and slots 0,1,2, so grp21
        ' goes left with the lab_t29head caption, grp22 goes to X 330 with lab_t25head, and grp23
        ' is hidden; sFKL "12" sets the index labels to "1" and "2".
        If opt11A.Checked Then
            If opt13.Checked Then
                BauteilZuweisung(0) = 0
                BauteilZuweisung(1) = 1
                BauteilZuweisung(2) = 2

                If opt12A.Checked Then
                    sBauteil = "510"
                Else
                    sBauteil = "560"
                End If

                sFKL = "12"
            Else
                BauteilZuweisung(0) = 2
                BauteilZuweisung(1) = 1
                BauteilZuweisung(2) = 0

                If opt12A.Checked Then
                    sBauteil = "013"
                Else
                    sBauteil = "023"
                End If
                ' A leading space leaves the first index label blank.
                sFKL = " 2"
            End If
        Else
            If opt13.Checked Then
                BauteilZuweisung(0) = 1
                BauteilZuweisung(1) = 0
                BauteilZuweisung(2) = 2
                sBauteil = "620"
                sFKL = "21"
            ElseIf opt14.Checked Then
                BauteilZuweisung(0) = 2
                BauteilZuweisung(1) = 0
                BauteilZuweisung(2) = 1
                sBauteil = "024"
                sFKL = " 1"
            Else
                BauteilZuweisung(0) = 1
                BauteilZuweisung(1) = 2
                BauteilZuweisung(2) = 0
                sBauteil = "603"
                sFKL = "2 "
            End If

        End If

        For i = 0 To 2
            ' Mid is 1-based, so character i+1 of sBauteil is the digit for group i, and Val turns
            ' it into an sZusi index.
            GrpBX(i).Text = sZusi(Val(Mid(sBauteil, i + 1, 1)))
            ' Only grp21 and grp22 have index labels.
            If i <> 2 Then IndexLab(i).Text = Mid(sFKL, i + 1, 1)
            ' A hidden group's text box is emptied and its error cleared so it cannot hold its
            ' group in the error state.
            If BauteilZuweisung(i) = 2 Then
                GrpBX(i).Visible = False
                TxtBX(i).Text = ""
                TxtBX(i).ErrorNr = 0
            Else
                GrpBX(i).Location = LocOfGrp(BauteilZuweisung(i))
                GrpBX(i).Visible = True
                check_InputTextBox(TxtBX(i))
            End If
            SET_ErrorProvider(TxtBX(i), TxtBX(i).ErrorNr)
            ' Panel-button status is refreshed after each group, always with txt_t1's group index.
            continueCheck(txt_t1.GrpIndex)
        Next i
    End Sub
    ''' <summary>
    ''' Any combo not named dd_MatBauteil1 is treated as the second one; the material choice refills
    ''' the matching class list, and the selected index is stored as text in a text box.
    ''' </summary>
    Private Sub MatBauteil_Selected(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim CurDD As ComboBox

        If TypeOf sender Is ComboBox Then
            CurDD = CType(sender, ComboBox)
            If CurDD.Name = "dd_MatBauteil1" Then
                listeFKLInitialisieren(dd_FKLBauteil1, get_MaterialListIndex(CStr(CurDD.SelectedItem)), 1)
                txt_MatBauteil1.Text = CInt(CurDD.SelectedIndex)
            Else
                listeFKLInitialisieren(dd_FKLBauteil2, get_MaterialListIndex(CStr(CurDD.SelectedItem)), 2)
                txt_MatBauteil2.Text = CInt(CurDD.SelectedIndex)
            End If
        End If
    End Sub
    Private Sub FKLBauteil_Selected(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim CurDD As ComboBox

        If TypeOf sender Is ComboBox Then
            CurDD = CType(sender, ComboBox)
            If CurDD.Name = "dd_FKLBauteil1" Then
                txt_FKLBauteil1.Text = CurDD.SelectedIndex
            Else
                txt_FKLBauteil2.Text = CurDD.SelectedIndex
            End If
        End If
    End Sub
    Private Sub Tree_VM_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles Tree_VM.AfterSelect
        ' The picture is invalidated so the chosen fastener is redrawn.
        set_SelectedTreeNodeIntoInfoBoxes(Tree_VM.SelectedNode, txt_SrTyp, txt_Kopfform, txt_dSr, txt_lSr)
        PicSystemImage.Invalidate()
    End Sub
    Private Sub frm_Modul03_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' Keeps the picture at least 765 by 355 and leaves 270 pixels of height for the panel
        ' below; a client height of 700 gives 430, and 500 gives 355.
        PicSystemImage.Width = Max(765, Me.ClientSize.Width)
        PicSystemImage.Height = Max(355, Me.ClientSize.Height - 270)
        MainPanelM03.Top = PicSystemImage.Height
        PicSystemImage.Invalidate()
    End Sub
    Private Sub TBoxM03Enter(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim CurTBox As myTextBox

        CurTBox = CType(sender, myTextBox)
        ' PaintGraphikM03 receives this name on the next paint; TBoxM03Leave clears it again.
        NameOfCurTBox = CurTBox.Name
        PicSystemImage.Invalidate()
        TextBoxesEnter(CurTBox)
    End Sub
    Private Sub TBoxM03TextChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim CurTBox As myTextBox
        Dim DummyNode As TreeNode

        CurTBox = CType(sender, myTextBox)
        TextBoxesChange(CurTBox)

        ' Validation is skipped while CheckCurrentTextBox is False, as it is while txt_Kopfform is
        ' rewritten below.
        If CheckCurrentTextBox Then

            If CurTBox.InputTyp = EINGABE_ZAHL Then
                If CurTBox.Name = "txt_V_d" Or CurTBox.Name = "txt_N_d" Then
                    ' At least one of V_d and N_d must be non-zero. Error 301 is set only on a box
                    ' without another error and removed only where it is 301, so other errors
                    ' remain.
                    If Val(txt_V_d.Text) = 0 And Val(txt_N_d.Text) = 0 Then
                        If txt_V_d.ErrorNr = 0 Then txt_V_d.ErrorNr = 301
                        If txt_N_d.ErrorNr = 0 Then txt_N_d.ErrorNr = 301
                    Else
                        If txt_V_d.ErrorNr = 301 Then txt_V_d.ErrorNr = 0
                        If txt_N_d.ErrorNr = 301 Then txt_N_d.ErrorNr = 0
                    End If
                    SET_ErrorProvider(txt_N_d, txt_N_d.ErrorNr)
                    continueCheck(txt_N_d.GrpIndex)
                    SET_ErrorProvider(txt_V_d, txt_V_d.ErrorNr)
                    continueCheck(txt_V_d.GrpIndex)

                End If
                If CurTBox.Name = "txt_tSt" Then
                    ' When opt13 is checked, BauteileSetzen hides grp23, so a faulty tSt entry is
                    ' discarded.
                    If opt13.Checked = True And txt_tSt.ErrorNr <> 0 Then
                        txt_tSt.Text = ""
                        txt_tSt.ErrorNr = 0
                    End If
                End If
                If CurTBox.Name = "txt_t1" Then
                    ' Material indices 7, 8 and 11 need t1 of at least 0.8 (302), and 9 and 10
                    ' need at most 1 (303); "0.5" with index 7 sets 302 unless another error is
                    ' present.
                    Select Case get_MaterialListIndex(CStr(dd_MatBauteil1.SelectedItem)).Index
                        Case 7, 8, 11
                            If Val(txt_t1.Text) < 0.8 Then
                                If txt_t1.ErrorNr = 0 Then txt_t1.ErrorNr = 302
                            ElseIf txt_t1.ErrorNr = 302 Then
                                txt_t1.ErrorNr = 0
                            End If
                        Case 9, 10
                            If Val(txt_t1.Text) > 1 Then
                                If txt_t1.ErrorNr = 0 Then txt_t1.ErrorNr = 303
                            ElseIf txt_t1.ErrorNr = 303 Then
                                txt_t1.ErrorNr = 0
                            End If
                    End Select
                    ' When opt14 is checked, BauteileSetzen hides grp21, so a faulty t1 entry is
                    ' discarded.
                    If opt14.Checked = True And txt_t1.ErrorNr <> 0 Then
                        txt_t1.Text = ""
                        txt_t1.ErrorNr = 0
                    End If
                    check_Setztiefe()
                End If
                If CurTBox.Name = "txt_t2" Then
                    If opt15.Checked = True And txt_t2.ErrorNr <> 0 Then
                        txt_t2.Text = ""
                        txt_t2.ErrorNr = 0
                    End If
                End If
                ' The sVM limit is rechecked after every numeric change.
                check_Setztiefe()
            End If

            If CurTBox.Name = "txt_Kopfform" Then
                CheckCurrentTextBox = False
                ' The guard stops the nested TextChanged raised by this assignment from validating
                ' again.
                CurTBox.Text = KopfFormUmschluesseln(CurTBox.Text)
                CheckCurrentTextBox = True
            End If

            ' The tree lookup runs only when one of the four fastener fields changed and none of
            ' them is empty.
            If (CurTBox.Name = "txt_SrTyp" Or _
                CurTBox.Name = "txt_Kopfform" Or _
                CurTBox.Name = "txt_dSr" Or _
                CurTBox.Name = "txt_lSr") _
            And Not (txt_SrTyp.Text = "" Or _
                txt_Kopfform.Text = "" Or _
                txt_dSr.Text = "" Or _
                txt_lSr.Text = "") Then
                DummyNode = get_TreeNodeToBeSelected(Tree_VM, txt_SrTyp, txt_Kopfform, txt_dSr, txt_lSr)
                If Not IsNothing(DummyNode) Then
                    DummyNode.EnsureVisible()
                    Tree_VM.SelectedNode = DummyNode
                    ' The calculation over all screws runs once per set of inputs; CalculationDone
                    ' is reset below when any other box is edited.
                    If Not CalculationDone Then
                        Me.Cursor = Cursors.WaitCursor
                        NachweisM03 = get_EingabeParameter()
                        Nachweis_M03_ForAllScrews(NachweisM03)
                        CalculationDone = True
                        Me.Cursor = Cursors.Default
                    End If
                End If
            End If
        End If
        SET_ErrorProvider(CurTBox, CurTBox.ErrorNr)

        ' Editing any input other than the four fastener fields clears the fastener choice,
        ' collapses the tree and forces a new calculation.
        If CurTBox.Name <> "txt_dSr" And CurTBox.Name <> "txt_lSr" And CurTBox.Name <> "txt_SrTyp" And CurTBox.Name <> "txt_Kopfform" Then
            txt_dSr.Text = ""
            txt_lSr.Text = ""
            txt_Kopfform.Text = ""
            txt_SrTyp.Text = ""
            Tree_VM.CollapseAll()
            CalculationDone = False
        End If


        ' GrpIndex 0 means the box belongs to no panel group.
        If CurTBox.GrpIndex <> 0 Then continueCheck(CurTBox.GrpIndex)

    End Sub
    ''' <summary>
    ''' Sets the upper limit of txt_sVM to the governing thickness minus 2, floored at 0: t1 "10"
    ''' gives 8 and "1.5" gives 0. It returns without change when the thickness box is the discarded
    ''' one for the current options.
    ''' </summary>
    Private Sub check_Setztiefe()
        If opt11A.Checked = True Then
            If opt14.Checked Then Exit Sub
            txt_sVM.MaxDef = Max(0, Val(txt_t1.Text) - 2)
        Else
            If opt15.Checked Then Exit Sub
            txt_sVM.MaxDef = Max(0, Val(txt_t2.Text) - 2)
        End If
        TextBoxesChange(txt_sVM)
        SET_ErrorProvider(txt_sVM, txt_sVM.ErrorNr)
        continueCheck(txt_sVM.GrpIndex)
    End Sub
    Private Sub TBoxM03Leave(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim CurTBox As myTextBox
        CurTBox = CType(sender, myTextBox)
        TextBoxesLeave(CurTBox)
        NameOfCurTBox = ""
        PicSystemImage.Invalidate()
    End Sub
    ''' <summary>
    ''' Each panel button's Tag is its base image index: Tag-1 shows a valid group whose button is
    ''' checked, Tag a valid group whose button is unchecked, and Tag+1 a failing group. With Tag
    ''' "3" these are 2, 3 and 4.
    ''' </summary>
    Private Sub continueCheck(ByVal CurGrpindex As Integer)
        Dim i As Integer
        Dim bOk As Boolean
        Dim bAnyFalse As Boolean

        Dim CurRadioButton As RadioButton

        Try
            ' A group index with no panel button (for example 0) raises, and the method returns
            ' without changes.
            CurRadioButton = CType(ColOfPanelButtons.Item(CurGrpindex - 1), RadioButton)
        Catch
            Exit Sub
        End Try
        If check_IfIndexGrpIsOK(CurGrpindex, ColOfMyControlInM03) Then
            If 1 = 1 And CurRadioButton.Checked = False Then
                CurRadioButton.ImageIndex = Val(CurRadioButton.Tag)
            Else
                CurRadioButton.ImageIndex = Val(CurRadioButton.Tag) - 1
            End If
        Else
            CurRadioButton.ImageIndex = Val(CurRadioButton.Tag) + 1
        End If

        bOk = True
        bAnyFalse = True
        ' btn_P04 is enabled only if none of the first three buttons shows the error image.
        For i = 1 To 3
            CurRadioButton = CType(ColOfPanelButtons.Item(i - 1), RadioButton)
            If CurRadioButton.ImageIndex = Val(CurRadioButton.Tag) + 1 Then
                bOk = False
                bAnyFalse = False
                Exit For
            End If
        Next
        ' btn_P05 also needs the fourth button free of the error image.
        CurRadioButton = CType(ColOfPanelButtons.Item(3), RadioButton)
        If CurRadioButton.ImageIndex = Val(CurRadioButton.Tag) + 1 Then bAnyFalse = False
        btn_P04.Enabled = bOk
        btn_P05.Enabled = bAnyFalse
    End Sub
    ''' <summary>
    ''' Runs only on panel 5 and needs a selected tree node, whose Tag gives the screw.
    ''' </summary>
    Private Sub ShowSolutions()
        Dim G2 As Graphics
        Dim DbDat As DataTable, DbRow As DataRow, SqLstr As String
        Dim TextCode As String


        If CurPanelNr <> 5 Then Exit Sub

        Me.Cursor = Cursors.WaitCursor

        G2 = Graphics.FromImage(SoluBMP)

        InitialisizeBITMAP(SoluBMP)

        set_OutputVariablesM03(NachweisM03, CInt(Tree_VM.SelectedNode.Tag))

        SqLstr = "SELECT TextCode FROM Tab_TextCodeForOutput WHERE TextKey='M03-D-DIN1052-08';"
        ' The output text template is read from the program database by its key, taking the first
        ' row.
        DbDat = getDataTableFromDB(SqLstr, DBCom.ConProgrDB)
        DbRow = CType(DbDat.Rows(0), DataRow)
        TextCode = CType(DbRow("TextCode"), String)

        '***** TEXTAUSGABE *****
        G2.Clear(PicErgebnis.BackColor)

        ' The text is drawn into SoluBMP through G2, and PicErgebnis is then refreshed to show it.
        SendOutputToDisplay(G2, TextCode)
        G2.Dispose()
        PicErgebnis.Refresh()
        Me.Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' OldButton remembers the last hovered panel button; its colour goes back to the activated or
    ''' default colour when another button is entered.
    ''' </summary>
    Private Sub btn_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        Dim CurBtn As RadioButton
        CurBtn = CType(sender, RadioButton)
        ' Staying on the same button does no work on every mouse move.
        If CurBtn Is OldButton Then Exit Sub
        If Not IsNothing(OldButton) Then
            If Not OldButton.Checked Then
                OldButton.BackColor = SystemColors.Control
            Else
                OldButton.BackColor = ActivatedButtonColor
            End If
        End If
        If Not CurBtn.Checked Then
            CurBtn.BackColor = MovingButtonColor
        End If
        OldButton = CurBtn
    End Sub
    Private Sub btn_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Leaving with no remembered button does nothing.
        If IsNothing(OldButton) Then Exit Sub
        If Not OldButton.Checked Then
            OldButton.BackColor = SystemColors.Control
        Else
            OldButton.BackColor = ActivatedButtonColor
        End If
        OldButton = Nothing
    End Sub
    Private Sub PicSystemImage_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles PicSystemImage.Paint

        Dim CurScrew As Integer
        Dim shwAllInd As Boolean

        Dim G2 As Graphics = e.Graphics
        ModulGrafikInitialisieren(G2)

        InitialisizeDisplay(PicSystemImage)
        ' NachweisM03 is rebuilt from the current inputs on every paint.
        NachweisM03 = get_EingabeParameter()

        ' An empty length or no selected node means no fastener is chosen. CurScrew then keeps its
        ' default of 0, and the tree is not read.
        If txt_lSr.Text = "" OrElse Tree_VM.SelectedNode Is Nothing Then
            shwAllInd = False
        Else
            shwAllInd = True
            CurScrew = CInt(Tree_VM.SelectedNode.Tag)
        End If


        G2.Clear(Color.FromName("Control"))

        ' The full drawing mode is used only when neither btn_P01 nor btn_P02 shows its error
        ' image (Tag+1).
        If Not ((btn_P01.ImageIndex = CInt(btn_P01.Tag) + 1 Or _
                 btn_P02.ImageIndex = CInt(btn_P02.Tag) + 1)) Then

            PaintGraphikM03(G2, NachweisM03, NameOfCurTBox, shwAllInd, True, CurScrew, True)
        Else

            PaintGraphikM03(G2, NachweisM03, NameOfCurTBox, shwAllInd, False, CurScrew, False)

        End If

    End Sub
    Private Sub PicSystemImage_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles PicSystemImage.Resize
        PicSystemImage.Invalidate()
    End Sub
End Class
