' Event handlers for a form partly defined elsewhere that keep radio buttons, combo boxes, a tree
' view and MyTextBox inputs in step. They check inputs through ErrorNr codes, enable the panel
' navigation buttons and repaint the system picture. Radio buttons and combo boxes copy their
' choice into linked text boxes. TBoxM07TextChanged runs checks across fields, selects the
' matching catalogue node and starts a calculation once, guarded by CalculationDone. Editing any
' field other than the four screw fields clears those fields and resets CalculationDone. Most
' handlers end with continueCheck or PicSystemImage.Invalidate, and the Paint handler then redraws
' from the current inputs.
Imports System.Drawing
Imports System.Windows.Forms
Imports TXTextControl

Partial Public Class frm_Modul07
    Inherits System.Windows.Forms.Form

#Region "Lokale Strukturen und Variablendeklaration"
    'allgemeine Steuerungsstrukturen in der Maske...

    'Maskenspezifische Eigenschaften im Modul...
#End Region

#Region "Ereignisbehandlungen zur Einstellung der Parameter"
    ''' <summary>
    ''' Runs for both the button being unchecked and the one being checked, so
    ''' RadioButtonCheckedChanced sees both. Only the checked button writes its Name into txt_SrVar.
    ''' </summary>
    Private Sub optSchraubeAnordnung_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Zuweisungen ausschließlich für die verlinkte TextBox
        If TypeOf (sender) Is RadioButton Then
            Dim MyRadioButton As RadioButton = CType(sender, RadioButton)

            If MyRadioButton.Checked = True Then
                ' The comparison skips the assignment when txt_SrVar already holds this name.
                If txt_SrVar.Text <> MyRadioButton.Name Then
                    txt_SrVar.Text = MyRadioButton.Name
                End If
            End If

            'setzt den RadioButtonIndex beim Checked-Wechsel um 
            Call RadioButtonCheckedChanced(MyRadioButton)

            Me.PicSystemImage.Invalidate()
        End If
    End Sub
    ''' <summary>
    ''' Same pattern as optSchraubeAnordnung_CheckedChanged but for txt_Stahlguete, and without a
    ''' repaint.
    ''' </summary>
    Private Sub optStahlguete_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Zuweisungen ausschließlich für die verlinkte TextBox
        If TypeOf (sender) Is RadioButton Then
            Dim MyRadioButton As RadioButton = CType(sender, RadioButton)

            If MyRadioButton.Checked = True And txt_Stahlguete.Text <> MyRadioButton.Name Then
                txt_Stahlguete.Text = MyRadioButton.Name
            End If

            'setzt den RadioButtonIndex beim Checked-Wechsel um 
            Call RadioButtonCheckedChanced(MyRadioButton)
        End If
    End Sub
    ''' <summary>
    ''' Lays out the three groups (grp21, grp22, grp23) from the radio buttons opt11A, opt12A, opt13
    ''' and opt14. SystemVariante holds one digit per group, and each digit indexes TextArray to
    ''' give the group's caption. AnordnungVariante holds one character per index label. Example:
    ''' opt11A, opt13 and opt12A checked gives "510" and flags 0,1,2. So grp21 is captioned with
    ''' lab_t29head and placed at (5,5), grp22 gets lab_t25head at (330,5), and grp23 is hidden.
    ''' </summary>
    Private Sub BauteileSetzen()
        ' über die Radiobuttons der Variablen werden die im System auftretenden Konstellationen
        ' für die Materialien gesetzt

        Const GruppenAnzahl As Integer = 3 ' Anzahl der Gruppen Bauteil1, Bauteil2 # Stahlteil
        ' Per group, a value of 0 or 1 is an index into KopfPosition, and 2 means the group is
        ' hidden.
        Dim FlagArray(GruppenAnzahl - 1) As Integer  ' Temp geführt - Anordnung 0-2 - 1-0-2 - 1-2-0
        Dim SystemVariante As String
        Dim AnordnungVariante As String
        Dim GruppenArray As GroupBox()
        Dim TbArray As MyControls.MyTextBox()
        Dim LabArray(1) As Label
        Dim TextArray As String()
        Dim KopfPosition(1) As Point
        Dim t As Integer
        ReDim GruppenArray(GruppenAnzahl - 1)
        GruppenArray(0) = Me.grp21
        GruppenArray(1) = Me.grp22
        GruppenArray(2) = Me.grp23

        ReDim TbArray(GruppenAnzahl - 1)
        TbArray(0) = Me.txt_t1
        TbArray(1) = Me.txt_t2
        TbArray(2) = Me.txt_tSt

        LabArray(0) = Me.lab_t21index
        LabArray(1) = Me.lab_t22index

        ' Index 0 is the empty caption, selected by the digit 0 or by a space, since Val(" ") is
        ' 0.
        ReDim TextArray(6)
        TextArray(0) = ""
        TextArray(1) = Me.lab_t25head.Text
        TextArray(2) = Me.lab_t26head.Text
        TextArray(3) = Me.lab_t27head.Text
        TextArray(4) = Me.lab_t28head.Text
        TextArray(5) = Me.lab_t29head.Text
        TextArray(6) = Me.lab_t210head.Text

        KopfPosition(0).X = 5 : KopfPosition(0).Y = 5
        KopfPosition(1).X = 330 : KopfPosition(1).Y = 5

        If Me.opt11A.Checked = True Then
            'Konstellationen mit Stahl aus Bauteil 2
            grp21.Text = lab_t29head.Text
            grp22.Text = lab_t25head.Text
            grp23.Text = lab_t27head.Text

            Me.opt13.Text = lab_t11head.Text
            Me.opt14.Text = lab_t12head.Text
        Else
            'Konstellationen mit Stahl aus Bauteil 1
            grp21.Text = Me.lab_t210head.Text
            grp22.Text = Me.lab_t26head.Text
            grp23.Text = Me.lab_t28head.Text

            Me.opt13.Text = lab_t13head.Text
            Me.opt14.Text = lab_t14head.Text
        End If

        ' In both opt13 branches FlagArray(2)=2 hides grp23 (txt_tSt), and in both of the other
        ' opt11A/opt14 branches FlagArray(0)=2 hides grp21 (txt_t1).
        If Me.opt11A.Checked = True Then
            If Me.opt13.Checked = True Then
                FlagArray(0) = 0 : FlagArray(1) = 1 : FlagArray(2) = 2

                If Me.opt12A.Checked = True Then
                    SystemVariante = "510"
                Else
                    SystemVariante = "560"
                End If
                AnordnungVariante = "12"
            Else
                FlagArray(0) = 2 : FlagArray(1) = 1 : FlagArray(2) = 0
                If Me.opt12A.Checked = True Then
                    SystemVariante = "013"
                Else
                    SystemVariante = "023"
                End If
                AnordnungVariante = " 2"
            End If
        Else
            If Me.opt13.Checked = True Then
                FlagArray(0) = 1 : FlagArray(1) = 0 : FlagArray(2) = 2
                SystemVariante = "620"
                AnordnungVariante = "21"
            ElseIf Me.opt14.Checked = True Then
                FlagArray(0) = 2 : FlagArray(1) = 0 : FlagArray(2) = 1
                SystemVariante = "024"
                AnordnungVariante = " 1"
            Else
                FlagArray(0) = 1 : FlagArray(1) = 2 : FlagArray(2) = 0
                SystemVariante = "603"
                AnordnungVariante = "2 "
            End If
        End If

        ' je nach dem welcher Fall vorhanden, wird die entsprechende Ziffer ausgelesen
        For t = 0 To GruppenAnzahl - 1
            ' Mid is 1-based, so group t reads character t+1. Example: "013" gives grp21 the empty
            ' caption, grp22 lab_t25head and grp23 lab_t27head.
            GruppenArray(t).Text = TextArray(CInt(Val(Mid(SystemVariante, t + 1, 1))))

            ' Only two index labels exist, so the third group gets no label.
            If t <> GruppenAnzahl - 1 Then
                LabArray(t).Text = Mid(AnordnungVariante, t + 1, 1)
            End If
            ' A hidden group has its box emptied and its error cleared, so that it cannot hold its
            ' panel group in the error state.
            If FlagArray(t) = 2 Then
                GruppenArray(t).Visible = False
                TbArray(t).Text = ""
                TbArray(t).ErrorNr = 0
                Call SET_ErrorProvider(TbArray(t), 0)
            Else
                ' The only positions are x=5 and x=330, so the two visible groups sit side by
                ' side.
                GruppenArray(t).Location = KopfPosition(FlagArray(t))
                GruppenArray(t).Visible = True
                Call Check_InputTextBox(TbArray(t))
            End If

            ' Called on every pass with txt_t1's group, because all three boxes are assumed to
            ' share the panel group that holds txt_t1.
            Call continueCheck(Me.txt_t1.GrpIndex)
        Next
    End Sub

    Private Sub MatBauteil_Selected(ByVal sender As Object, ByVal e As System.EventArgs)
        If TypeOf sender Is ComboBox Then
            Dim DDMat As ComboBox = CType(sender, ComboBox)

            ' Any combo box not named dd_MatBauteil1 is treated as the second part. The chosen
            ' material refills that part's strength-class list.
            If DDMat.Name = "dd_MatBauteil1" Then
                listeFKLInitialisieren(dd_FKLBauteil1, get_MaterialListIndex(CStr(DDMat.SelectedItem)), 1)
                ' The selected index is kept as text, which is "-1" when nothing is selected.
                txt_MatBauteil1.Text = CStr(DDMat.SelectedIndex)
            Else
                listeFKLInitialisieren(dd_FKLBauteil2, get_MaterialListIndex(CStr(DDMat.SelectedItem)), 2)
                txt_MatBauteil2.Text = CStr(DDMat.SelectedIndex)

            End If

        End If
    End Sub
    ''' <summary>
    ''' Same name-based split as MatBauteil_Selected, storing only the strength-class index.
    ''' </summary>
    Private Sub FKLBauteil_Selected(ByVal sender As Object, ByVal e As System.EventArgs)
        If TypeOf sender Is ComboBox Then
            Dim DDFKL As ComboBox = CType(sender, ComboBox)

            If DDFKL.Name = "dd_FKLBauteil1" Then
                txt_FKLBauteil1.Text = CStr(DDFKL.SelectedIndex)
            Else
                txt_FKLBauteil2.Text = CStr(DDFKL.SelectedIndex)
            End If
        End If
    End Sub

#Region "Auswahl aus dem Katalog - Treeview"
    ''' <summary>
    ''' Copies type, head form, diameter and length of the picked node into the four screw boxes.
    ''' </summary>
    Private Sub Tree_VM_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles Tree_VM.AfterSelect
        Call set_SelectedTreeNodeIntoInfoBoxes(Me.Tree_VM.SelectedNode, Me.txt_SrTyp, Me.txt_Kopfform, Me.txt_dSr, Me.txt_lSr)
        Me.PicSystemImage.Invalidate()
    End Sub
#End Region


    ''' <summary>
    ''' The picture keeps a minimum size of 765 × 355. Example: a client height of 700 gives a
    ''' height of 430, and the main panel starts directly below it.
    ''' </summary>
    Private Sub frm_Modul07_Resize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Resize
        'PicSystemImage
        Me.PicSystemImage.Width = Math.Max(765, Me.ClientSize.Width)
        Me.PicSystemImage.Height = Math.Max(355, Me.ClientSize.Height - 270)

        'MainPanel
        Me.MainPanelM07.Top = Me.PicSystemImage.Height

        Me.PicSystemImage.Invalidate()
    End Sub
#End Region

#Region "Eingabe überwachung der TextBoxen, als Ereignisse"
    Private Sub TBoxM07Enter(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim MyTB As MyControls.MyTextBox = CType(sender, MyControls.MyTextBox)

        ' Passed to PaintGraphikM07 in the Paint handler so that the drawing can mark the box
        ' being edited.
        Me.NameOfCurTBox = MyTB.Name

        'Invalidate: aktuelle Textbox, welche bearbeitet wird hinterlegen
        Me.PicSystemImage.Invalidate()

        ' Aufrufen der Übergeordneten Sub zur Behandlung der Aktivierung einer Textbox
        Call TextBoxesEnter(MyTB)
    End Sub

    ''' <summary>
    ''' Checks for numeric boxes and the screw lookup run only while CheckCurrentTextBox is True.
    ''' The error display, the clearing of screw fields and the group check below always run.
    ''' </summary>
    Private Sub TBoxM07TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim MyTB As MyControls.MyTextBox = CType(sender, MyControls.MyTextBox)

        Call TextBoxesChange(MyTB)

        If CheckCurrentTextBox = True Then
            If MyTB.InputTyp = EINGABE_ZAHL Then

                ' Design shear and normal force may not both be zero. Example: "0" and "" both
                ' give Val 0, so both get error 301. Only a zero error is raised to 301 and only
                ' 301 is cleared, so other error numbers stay.
                If MyTB.Name = "txt_V_d" Or MyTB.Name = "txt_N_d" Then
                    If (Val(txt_V_d.Text) = 0) And (Val(txt_N_d.Text) = 0) Then
                        If txt_V_d.ErrorNr = 0 Then txt_V_d.ErrorNr = 301
                        If txt_N_d.ErrorNr = 0 Then txt_N_d.ErrorNr = 301
                    Else
                        If txt_V_d.ErrorNr = 301 Then txt_V_d.ErrorNr = 0
                        If txt_N_d.ErrorNr = 301 Then txt_N_d.ErrorNr = 0
                    End If
                    Call SET_ErrorProvider(txt_N_d, txt_N_d.ErrorNr)
                    Call continueCheck(txt_N_d.GrpIndex)
                    Call SET_ErrorProvider(txt_V_d, txt_V_d.ErrorNr)
                    Call continueCheck(txt_V_d.GrpIndex)

                End If


                ' While opt13 is checked, grp23 is hidden, so an invalid entry there is emptied
                ' rather than reported.
                If MyTB.Name = "txt_tSt" Then
                    If Me.opt13.Checked = True And txt_tSt.ErrorNr <> 0 Then
                        txt_tSt.Text = ""
                        txt_tSt.ErrorNr = 0
                    End If
                End If

                If MyTB.Name = "txt_t1" Then
                    ' Material indices 7, 8 and 11 require a thickness of at least 0.8, otherwise
                    ' error 302. Indices 9 and 10 allow at most 1, otherwise error 303. Other
                    ' indices are not checked here.
                    Select Case get_MaterialListIndex(CStr(dd_MatBauteil1.SelectedItem)).Index
                        Case 7, 8, 11 'St37, St52, C60 ->

                            If Val(txt_t1.Text) < 0.8 Then
                                If txt_t1.ErrorNr = 0 Then txt_t1.ErrorNr = 302
                            Else
                                If txt_t1.ErrorNr = 302 Then txt_t1.ErrorNr = 0
                            End If

                        Case 9, 10 'B25, B35

                            If Val(txt_t1.Text) > 1 Then
                                If txt_t1.ErrorNr = 0 Then txt_t1.ErrorNr = 303
                            Else
                                If txt_t1.ErrorNr = 303 Then txt_t1.ErrorNr = 0
                            End If
                    End Select
                    ' While opt14 is checked, grp21 is hidden, so its invalid value is discarded.
                    If Me.opt14.Checked = True And txt_t1.ErrorNr <> 0 Then
                        txt_t1.Text = ""
                        txt_t1.ErrorNr = 0
                    End If

                    Call check_Setztiefe()

                End If

                If MyTB.Name = "txt_t2" Then
                    If Me.opt15.Checked = True And txt_t2.ErrorNr <> 0 Then
                        txt_t2.Text = ""
                        txt_t2.ErrorNr = 0
                    End If
                End If

                ' Runs for every numeric box, so the limit of txt_sVM follows any change of t1 or
                ' t2.
                Call check_Setztiefe()


            End If

            If MyTB.Name = "txt_Kopfform" Then
                ' Turned off because the assignment below raises TextChanged again, and that
                ' nested call must skip these checks.
                CheckCurrentTextBox = False

                MyTB.Text = KopfFormUmschluesseln(CStr(MyTB.Text))

                CheckCurrentTextBox = True
            End If
            ' The lookup runs only when one of the four screw fields changed and all four are
            ' non-empty.
            If (MyTB.Name = "txt_SrTyp" Or MyTB.Name = "txt_Kopfform" Or MyTB.Name = "txt_dSr" Or MyTB.Name = "txt_lSr") _
                And Not (txt_SrTyp.Text = "" Or txt_Kopfform.Text = "" Or txt_dSr.Text = "" Or txt_lSr.Text = "") Then

                Dim TreeNodeToSelect As TreeNode

                TreeNodeToSelect = get_TreeNodeToBeSelected(Tree_VM, txt_SrTyp, txt_Kopfform, txt_dSr, txt_lSr)

                If Not IsNothing(TreeNodeToSelect) Then

                    TreeNodeToSelect.EnsureVisible()
                    Tree_VM.SelectedNode = TreeNodeToSelect

                    ' The calculation for all screws runs once per complete selection.
                    ' CalculationDone is reset when another input changes.
                    If Me.CalculationDone = False Then
                        Me.Cursor = Cursors.WaitCursor
                        Call get_EingabeParameter()
                        Call Nachweis_M07_ForAllScrews(NachweisM07)
                        Me.CalculationDone = True
                        Me.Cursor = Cursors.Default
                    End If


                End If
            End If

        End If

        Call SET_ErrorProvider(MyTB, MyTB.ErrorNr)

        ' Any change to an input that is not a screw field makes the chosen screw invalid: the
        ' four fields are emptied and the tree collapsed so that a new selection forces a new
        ' calculation.
        If Not (MyTB.Name = "txt_dSr" Or MyTB.Name = "txt_lSr" Or MyTB.Name = "txt_SrTyp" Or MyTB.Name = "txt_Kopfform") Then
            txt_dSr.Text = ""
            txt_lSr.Text = ""
            txt_Kopfform.Text = ""
            txt_SrTyp.Text = ""
            Tree_VM.CollapseAll()
            Me.CalculationDone = False
        End If

        ' GrpIndex 0 marks a box that belongs to no panel group.
        If Not MyTB.GrpIndex = 0 Then Call continueCheck(MyTB.GrpIndex)
    End Sub
    ''' <summary>
    ''' Sets the largest allowed setting depth to the relevant part thickness minus 2.4, never below
    ''' 0. Example: t1 = 10 gives 7.6, and t1 = 2 gives 0. When the relevant part is switched off,
    ''' it exits without checking txt_sVM again.
    ''' </summary>
    Private Sub check_Setztiefe()
        If Me.opt11A.Checked = True Then
            If Me.opt14.Checked = False Then
                txt_sVM.MaxDef = Math.Max(0, Val(txt_t1.Text) - 2.4)
            Else
                Exit Sub
            End If
        Else
            If Me.opt15.Checked = False Then
                txt_sVM.MaxDef = Math.Max(0, Val(txt_t2.Text) - 2.4)
            Else
                Exit Sub
            End If
        End If

        ' txt_sVM is checked again against its new maximum even though its own text did not
        ' change.
        Call TextBoxesChange(txt_sVM)
        Call SET_ErrorProvider(txt_sVM, txt_sVM.ErrorNr)
        Call continueCheck(txt_sVM.GrpIndex)

    End Sub

    Private Sub TBoxM07Leave(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim MyTB As MyControls.MyTextBox = CType(sender, MyControls.MyTextBox)

        Call TextBoxesLeave(MyTB)

        ' Clearing the name removes the highlight on the next paint.
        Me.NameOfCurTBox = ""

        'Invalidate: aktuelle Textbox, welche bearbeitet wird aus der Markierung nehmen
        Me.PicSystemImage.Invalidate()
    End Sub
#End Region

#Region "Vorhandene Klassenfunktionen - siehe Basisdaten"
    ''' <summary>
    ''' Updates the image of the group's panel button and then enables the next-step buttons. Image
    ''' convention relative to Tag: Tag-1 means OK and checked, Tag means OK and not checked, Tag+1
    ''' means error. Example: Tag "4" with an invalid group gives ImageIndex 5.
    ''' </summary>
    Private Sub continueCheck(ByVal CurGrpindex As Integer)
        Dim BtnOK As Boolean
        Dim FolgeOK As Boolean
        Dim i As Integer

        Dim btnTemp As RadioButton

        'kann sein, dass der Button noch nicht geladen ist...
        Try
            ' Groups are numbered from 1 and the collection from 0. If the lookup fails, the
            ' method returns without changing anything.
            btnTemp = CType(Me.ColOfPanelButtons(CurGrpindex - 1), RadioButton)
        Catch
            Exit Sub
        End Try

        If check_IfIndexGrpIsOK(CurGrpindex, Me.ColOfMyControlInM07) = True Then
            If btnTemp.Checked = False Then
                btnTemp.ImageIndex = CInt(Val(btnTemp.Tag))
            Else
                btnTemp.ImageIndex = CInt(Val(btnTemp.Tag) - 1)
            End If
        Else
            btnTemp.ImageIndex = CInt(Val(btnTemp.Tag) + 1)
        End If

        ' btn_P05 requires panel buttons 1–4 to be free of errors. btn_P06 additionally requires
        ' button 5 (index 4).
        FolgeOK = True
        BtnOK = True
        For i = 1 To 4
            btnTemp = CType(Me.ColOfPanelButtons(i - 1), RadioButton)
            If btnTemp.ImageIndex = Val(btnTemp.Tag) + 1 Then
                FolgeOK = False
                BtnOK = False
                Exit For
            End If
        Next

        btnTemp = CType(Me.ColOfPanelButtons(4), RadioButton)
        If btnTemp.ImageIndex = Val(btnTemp.Tag) + 1 Then BtnOK = False

        Me.btn_P05.Enabled = FolgeOK
        Me.btn_P06.Enabled = BtnOK
    End Sub
    ''' <summary>
    ''' Draws the result text into SoluBMP, only while panel 6 is shown. Tree_VM must have a
    ''' selected node, whose Tag selects the screw.
    ''' </summary>
    Private Sub ShowSolutions()
        If Me.CurPanelNr <> 6 Then Exit Sub

        Me.Cursor = Cursors.WaitCursor

        Dim LO As Graphics = Graphics.FromImage(Me.SoluBMP)

        ' Ausgabe einstellen
        Call InitialisizeBITMAP(Me.SoluBMP)
        Call set_OutputVariablesM07(Me.NachweisM07, CInt(Me.Tree_VM.SelectedNode.Tag))

        Dim DR As DataRow
        Dim DT As DataTable
        ' The output template is read by a fixed key. The code uses the first row, so the query
        ' must return at least one row.
        Dim SQLString As String = "SELECT TextCode FROM Tab_TextCodeForOutput WHERE TextKey='M07-D-DIN1052-08';"
        DT = MyDBCom.DBCommands.getDataTableFromDB(SQLString, DBCom.ConProgrDB)
        DR = DT.Rows(0)

        'hier stehen die Daten drin, welche nun eingesetzt werden müssen
        Dim TextCode As String = CStr(DR("TextCode"))
        LO.Clear(Me.PicErgebnis.BackColor)
        Call SendOutputToDisplay(LO, TextCode)
        ' The Graphics object is disposed before the refresh, so later drawing must create a new
        ' one.
        LO.Dispose()

        Me.PicErgebnis.Refresh() 'Neu zeichnen Panel

        Me.Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' Hover highlight: OldButton remembers the last button that received the highlight. When the
    ''' mouse moves to another button, the previous one gets its normal colour back, depending on
    ''' whether it is checked.
    ''' </summary>
    Private Sub btn_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        Dim ActButton As RadioButton = CType(sender, RadioButton)

        If ActButton Is Me.OldButton Then Exit Sub

        If IsNothing(Me.OldButton) = False Then
            If Me.OldButton.Checked = False Then
                Me.OldButton.BackColor = SystemColors.Control
            Else
                Me.OldButton.BackColor = ActivatedButtonColor
            End If
        End If

        ' Checked buttons keep ActivatedButtonColor and are never given the hover colour.
        If ActButton.Checked = False Then
            ActButton.BackColor = MovingButtonColor
        End If

        Me.OldButton = ActButton
    End Sub
    ''' <summary>
    ''' Restores the last hovered button and forgets it, so that the next MouseMove starts fresh.
    ''' </summary>
    Private Sub btn_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs)
        If IsNothing(Me.OldButton) = True Then Exit Sub

        If Me.OldButton.Checked = False Then
            Me.OldButton.BackColor = SystemColors.Control
        Else
            Me.OldButton.BackColor = ActivatedButtonColor
        End If

        Me.OldButton = Nothing
    End Sub
#End Region


#Region "Ausgabedarstellung"

#Region "Grafikansteuerung im Allgemeinen"
    Private Sub PicSystemImage_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles PicSystemImage.Paint
        Dim LO As Graphics = e.Graphics

        'übergeordnete Einstellungen der Grafik...
        Call ModulGrafikInitialisieren(LO)
        Call InitialisizeDisplay(Me.PicSystemImage)

        ' Inputs are read again on every paint, so the drawing always reflects the current text
        ' boxes.
        Call get_EingabeParameter()

        ' Stays 0 when no output is shown.
        Dim OutPutOfObjectNr As Integer
        Dim IsOutPutShowing As Boolean

        If txt_lSr.Text = "" OrElse Me.Tree_VM.SelectedNode Is Nothing Then
            IsOutPutShowing = False
        Else
            IsOutPutShowing = True
            ' The screw output is drawn only when the length box is filled and a catalogue node
            ' is selected.
            OutPutOfObjectNr = CInt(Me.Tree_VM.SelectedNode.Tag)
        End If

        LO.Clear(Color.FromName("Control"))

        ' If panel button 1 or 2 is in the error state (ImageIndex = Tag + 1), the last two
        ' drawing flags are passed as False.
        If Me.btn_P01.ImageIndex = CInt(Me.btn_P01.Tag) + 1 Or Me.btn_P02.ImageIndex = CInt(Me.btn_P02.Tag) + 1 Then
            Call PaintGraphikM07(LO, Me.NachweisM07, Me.NameOfCurTBox, IsOutPutShowing, False, OutPutOfObjectNr, False)
        Else
            Call PaintGraphikM07(LO, Me.NachweisM07, Me.NameOfCurTBox, IsOutPutShowing, True, OutPutOfObjectNr, True)
        End If


    End Sub
    ''' <summary>
    ''' Repaints whenever the picture size changes, including the resizing done by
    ''' frm_Modul07_Resize.
    ''' </summary>
    Private Sub PicSystemImage_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles PicSystemImage.Resize
        Me.PicSystemImage.Invalidate()
    End Sub
#End Region

#End Region

End Class
