' Code-behind for an input form that switches which of three component group boxes are shown,
' validates numeric entries, picks a screw from a tree and triggers the calculation, then draws
' the sketch and the result text. Text-box events flow through TextBoxesEnter/Change/Leave. Errors
' are stored in each box's ErrorNr, shown via SET_ErrorProvider and rolled up by continueCheck
' into the panel buttons' ImageIndex, which in turn enables btn_P04/btn_P05 and selects the
' drawing mode. CalculationDone, NachweisM03 and NameOfCurTBox are shared between the handlers.
' Any change outside the screw boxes clears the screw selection and resets CalculationDone, so the
' calculation runs again on the next complete selection.
Option Strict Off
Option Explicit On 

Partial Public Class frm_Modul03_SOLLAVO
    Inherits System.Windows.Forms.Form

#Region " Windows Form-Designer-generierter Code "

#End Region

#Region "Attribute und Eigenschaften"

#End Region

#Region "Subroutinen"

  ''' <summary>
  ''' Sets captions, visibility and position of the three component group boxes from the option
  ''' buttons opt11A, opt12A, opt13 and opt14. For each box, the BauteilNrTemp slot is a layout
  ''' slot: 0 puts the box left, 1 puts it right, and 2 hides it and clears its thickness input.
  ''' Each character of VeraName is a digit that indexes HeaderText for that box's caption. Each
  ''' character of FKLName becomes the text of an index label.
  ''' </summary>
  Private Sub BauteileSetzen()

    Dim BauteilNr As Integer
    Dim BauteilNrTemp(2) As Integer
    Dim VeraName As String
    Dim FKLName As String

    Dim PosGrpBoxDef(1) As Point


    Dim GrpBauteile(2) As System.Windows.Forms.GroupBox
    GrpBauteile(0) = grp21
    GrpBauteile(1) = grp22
    GrpBauteile(2) = grp23
		Dim GrpBauteileT() As MyControls.MyTextBox = New MyControls.MyTextBox(2) {txt_t1, txt_t2, txt_tSt}

		Dim GrpBauteileK() As System.Windows.Forms.Label = New System.Windows.Forms.Label(1) {lab_t21index, lab_t22index}

    Dim HeaderText() As String = New String(6) {"", lab_t25head.Text, lab_t26head.Text, lab_t27head.Text, _
                                       lab_t28head.Text, lab_t29head.Text, lab_t210head.Text}

    ' Slot 0 and slot 1 share Y=30 and sit side by side at X=10 and X=330.
    PosGrpBoxDef(0).X = 10 : PosGrpBoxDef(0).Y = 30
    PosGrpBoxDef(1).X = 330 : PosGrpBoxDef(1).Y = 30

    If (opt11A.Checked = True) Then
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

    If (opt11A.Checked = True) Then
      If (opt13.Checked = True) Then

        ' Example: opt11A with opt13 gives 0,1,2, so grp21 is left, grp22 is right and grp23 is
        ' hidden. With opt12A, VeraName "510" captions them HeaderText(5), HeaderText(1) and
        ' HeaderText(0).
        BauteilNrTemp(0) = 0 : BauteilNrTemp(1) = 1 : BauteilNrTemp(2) = 2
        If (opt12A.Checked = True) Then
          VeraName = "510" : FKLName = "12"
        Else
          VeraName = "560" : FKLName = "12"
        End If

      Else

        BauteilNrTemp(0) = 2 : BauteilNrTemp(1) = 1 : BauteilNrTemp(2) = 0
        If (opt12A.Checked = True) Then
          VeraName = "013" : FKLName = " 2"
        Else
          VeraName = "023" : FKLName = " 2"
        End If

      End If
    Else

      ' Without opt11A there are three layouts, because the neither-opt13-nor-opt14 case is
      ' handled separately in the final Else.
      If (opt13.Checked = True) Then

        BauteilNrTemp(0) = 1 : BauteilNrTemp(1) = 0 : BauteilNrTemp(2) = 2

        VeraName = "620" : FKLName = "21"
      Else
        If (opt14.Checked = True) Then

          BauteilNrTemp(0) = 2 : BauteilNrTemp(1) = 0 : BauteilNrTemp(2) = 1

          VeraName = "024" : FKLName = " 1"
        Else

          BauteilNrTemp(0) = 1 : BauteilNrTemp(1) = 2 : BauteilNrTemp(2) = 0

          VeraName = "603" : FKLName = "2 "
        End If

      End If
    End If

    For BauteilNr = 0 To 2

      ' Mid is 1-based, hence BauteilNr + 1. Val turns the single character into the HeaderText
      ' index, so each VeraName character must be a digit from 0 to 6.
      GrpBauteile(BauteilNr).Text = HeaderText(CInt(Val(Mid(VeraName, BauteilNr + 1, 1))))

      ' Only two index labels exist, so the third box gets none and the third FKLName character is
      ' never read.
      If (BauteilNr <> 2) Then
        GrpBauteileK(BauteilNr).Text = Mid(FKLName, BauteilNr + 1, 1)
      End If

      ' A hidden box has its text and error reset so that stale errors do not keep its panel
      ' marked as faulty. Visible boxes are re-validated instead.
      If (BauteilNrTemp(BauteilNr) = 2) Then

        GrpBauteile(BauteilNr).Visible = False
        GrpBauteileT(BauteilNr).Text = ""
        GrpBauteileT(BauteilNr).ErrorNr = 0
        SET_ErrorProvider(GrpBauteileT(BauteilNr), GrpBauteileT(BauteilNr).ErrorNr)
      Else
        GrpBauteile(BauteilNr).Location = PosGrpBoxDef(BauteilNrTemp(BauteilNr))
        GrpBauteile(BauteilNr).Visible = True
        Check_InputTextBox(GrpBauteileT(BauteilNr))
      End If
      ' Runs on every pass with txt_t1's group, so the panel button reflects each box's updated
      ' error state.
      continueCheck(txt_t1.GrpIndex)
    Next

  End Sub

  ''' <summary>
  ''' Refills the matching strength-class list for the chosen material and records the selected
  ''' index as text. Any ComboBox other than dd_MatBauteil1 is treated as component 2.
  ''' </summary>
  Private Sub MatBauteil_Selected(ByVal sender As Object, ByVal e As System.EventArgs)
    If Not TypeOf sender Is System.Windows.Forms.ComboBox Then
      Exit Sub
    End If

    Dim curBox As System.Windows.Forms.ComboBox
    curBox = CType(sender, System.Windows.Forms.ComboBox)


    If curBox.Name = "dd_MatBauteil1" Then
      Mod_MaterialVerwalten.listeFKLInitialisieren(Me.dd_FKLBauteil1, Mod_MaterialVerwalten.get_MaterialListIndex(CStr(curBox.SelectedItem)), 1)
      Me.txt_MatBauteil1.Text = CStr(curBox.SelectedIndex)
    Else
      Mod_MaterialVerwalten.listeFKLInitialisieren(dd_FKLBauteil2, Mod_MaterialVerwalten.get_MaterialListIndex(CStr(curBox.SelectedItem)), 2)
      Me.txt_MatBauteil2.Text = CStr(curBox.SelectedIndex)
    End If
  End Sub

  ''' <summary>
  ''' Stores the selected strength-class index as text, using the same two-way name split as the
  ''' material handler.
  ''' </summary>
  Private Sub FKLBauteil_Selected(ByVal sender As Object, ByVal e As System.EventArgs)
    If Not TypeOf sender Is System.Windows.Forms.ComboBox Then
      Exit Sub
    End If

    Dim curBox As System.Windows.Forms.ComboBox
    curBox = CType(sender, System.Windows.Forms.ComboBox)
    If curBox.Name = "dd_FKLBauteil1" Then
      Me.txt_FKLBauteil1.Text = CStr(curBox.SelectedIndex)
    Else
      Me.txt_FKLBauteil2.Text = CStr(curBox.SelectedIndex)
    End If

  End Sub

  ''' <summary>
  ''' Copies the selected screw node's data into the four info boxes, then forces the sketch to
  ''' redraw.
  ''' </summary>
  Private Sub Tree_VM_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles Tree_VM.AfterSelect
    Mod_VM_TreeVerwalten.set_SelectedTreeNodeIntoInfoBoxes(Me.Tree_VM.SelectedNode, Me.txt_SrTyp, Me.txt_Kopfform, Me.txt_dSr, Me.txt_lSr)
    Me.PicSystemImage.Invalidate()
  End Sub

  Private Sub frm_Modul03_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize

    ' The two branches meet at 650: 650 - 410 = 240. A form height of 800 therefore gives a
    ' picture height of 390.
    If Me.Height < 650 Then
      PicSystemImage.Height = 240
    Else
      PicSystemImage.Height = Me.Height - 405 - 5
    End If

  End Sub

  ''' <summary>
  ''' Records the focused box name, which the Paint handler passes to PaintGraphikM03, and then
  ''' redraws.
  ''' </summary>
  Private Sub TBoxM03Enter(ByVal sender As Object, ByVal e As System.EventArgs)

    Dim curTBox As MyControls.MyTextBox
    curTBox = CType(sender, MyControls.MyTextBox)
    NameOfCurTBox = curTBox.Name
    PicSystemImage.Invalidate()
    TextBoxesEnter(curTBox)

  End Sub

  ''' <summary>
  ''' Central validation for every M03 text box. TextBoxesChange runs first, then the cross-field
  ''' rules. In each rule only its own error code is set or cleared, and only when no other error is
  ''' present, so the first error found is kept.
  ''' </summary>
  Private Sub TBoxM03TextChanged(ByVal sender As Object, ByVal e As System.EventArgs)
    Dim CurTBox As MyControls.MyTextBox = CType(sender, MyControls.MyTextBox)

    TextBoxesChange(CurTBox)

    If Mod_FormInitialisierung.CheckCurrentTextBox Then

      If CurTBox.InputTyp = EINGABE_ZAHL Then

        If CurTBox.Name = "txt_V_d" Or CurTBox.Name = "txt_N_d" Then

          ' Both loads zero is rejected with 301 on both boxes. As soon as one is non-zero, both
          ' lose 301, and both indicators and group states are refreshed.
          If (Val(txt_V_d.Text) = 0.0#) And (Val(txt_N_d.Text) = 0.0#) Then
            If txt_V_d.ErrorNr = 0 Then txt_V_d.ErrorNr = 301
            If txt_N_d.ErrorNr = 0 Then txt_N_d.ErrorNr = 301

          Else
            If txt_V_d.ErrorNr = 301 Then txt_V_d.ErrorNr = 0
            If txt_N_d.ErrorNr = 301 Then txt_N_d.ErrorNr = 0
          End If

          Mod_TextBoxVerwaltung.SET_ErrorProvider(txt_N_d, txt_N_d.ErrorNr)
          continueCheck(txt_N_d.GrpIndex)

          Mod_TextBoxVerwaltung.SET_ErrorProvider(txt_V_d, txt_V_d.ErrorNr)
          continueCheck(txt_V_d.GrpIndex)

        End If

        ' When opt13 applies, txt_tSt is not needed, so any error on it is discarded together with
        ' its text.
        If CurTBox.Name = "txt_tSt" Then
          If opt13.Checked Then
            If txt_tSt.ErrorNr <> 0 Then
              txt_tSt.Text = ""
              txt_tSt.ErrorNr = 0
            End If
          End If
        End If

        If CurTBox.Name = "txt_t1" Then

          ' The material list index selects the thickness rule: indices 7, 8 and 11 require at
          ' least 0.8 (error 302), and 9 and 10 allow at most 1.0 (error 303). Other materials get
          ' no extra rule here.
          Select Case Mod_MaterialVerwalten.get_MaterialListIndex(CStr(dd_MatBauteil1.SelectedItem)).Index

            Case 7, 8, 11
              If Val(txt_t1.Text) < 0.8 Then
                If txt_t1.ErrorNr = 0 Then txt_t1.ErrorNr = 302
              Else
                If txt_t1.ErrorNr = 302 Then txt_t1.ErrorNr = 0
              End If

            Case 9, 10
              If Val(txt_t1.Text) > 1.0# Then
                If txt_t1.ErrorNr = 0 Then txt_t1.ErrorNr = 303
              Else
                If txt_t1.ErrorNr = 303 Then txt_t1.ErrorNr = 0
              End If
          End Select


          ' With opt14, txt_t1 is not used, so errors are dropped and the text cleared, matching
          ' the opt14 exit in check_Setztiefe.
          If opt14.Checked Then
            If txt_t1.ErrorNr <> 0 Then
              txt_t1.Text = ""
              txt_t1.ErrorNr = 0
            End If
          End If

          check_Setztiefe()

        End If

        If CurTBox.Name = "txt_t2" Then
          If opt15.Checked Then
            If txt_t2.ErrorNr <> 0 Then
              txt_t2.Text = ""
              txt_t2.ErrorNr = 0
            End If
          End If
        End If
        ' Every numeric change re-derives the txt_sVM limit, since it depends on t1 or t2.
        check_Setztiefe()

      End If

      If (CurTBox.Name = "txt_SrTyp" Or _
        CurTBox.Name = "txt_Kopfform" Or _
        CurTBox.Name = "txt_dSr" Or _
        CurTBox.Name = "txt_lSr") Then

        ' Acts only when all four screw fields are filled, and the matching node must exist in
        ' Tree_VM.
        If Not (txt_SrTyp.Text = "" Or txt_Kopfform.Text = "" Or txt_dSr.Text = "" Or txt_lSr.Text = "") Then

          Dim curTreeNode As System.Windows.Forms.TreeNode = Mod_VM_TreeVerwalten.get_TreeNodeToBeSelected(Tree_VM, txt_SrTyp, Me.txt_Kopfform, Me.txt_dSr, Me.txt_lSr)

          If IsNothing(curTreeNode) = False Then
            curTreeNode.EnsureVisible()
            Tree_VM.SelectedNode = curTreeNode

            ' The calculation runs once for all screws per input state. CalculationDone stays True
            ' until a non-screw input changes.
            If Me.CalculationDone = False Then

              Cursor = Cursors.WaitCursor

              'get the values of the textboxes
              NachweisM03 = get_EingabeParameter()

              ' ------------------ Statik Modul M03 durch führen ----------------------
              Mod_StatikM03_Berechnung.Nachweis_M03_ForAllScrews(NachweisM03)
              CalculationDone = True

              Cursor = Cursors.Default

            End If

          End If

        End If

      End If

    End If

    'Error Provider setzen
    Mod_TextBoxVerwaltung.SET_ErrorProvider(CurTBox, CurTBox.ErrorNr)

    'check the OK Buttons of the panel
    If Not (CurTBox.Name = "txt_dSr" Or _
      CurTBox.Name = "txt_lSr" Or _
      CurTBox.Name = "txt_SrTyp" Or _
      CurTBox.Name = "txt_Kopfform") Then

      ' Editing any non-screw box invalidates the screw choice and the results, so the screw
      ' fields and tree are reset.
      txt_dSr.Text = ""
      txt_lSr.Text = ""
      txt_Kopfform.Text = ""
      txt_SrTyp.Text = ""

      Tree_VM.CollapseAll()
      CalculationDone = False
    End If

    ' Group index 0 means the box belongs to no panel, so no button state is updated.
    If CurTBox.GrpIndex <> 0 Then
      continueCheck(CurTBox.GrpIndex)
    End If


  End Sub

  ''' <summary>
  ''' Clears the focus name so the sketch no longer highlights the box that was left.
  ''' </summary>
  Private Sub TBoxM03Leave(ByVal sender As Object, ByVal e As System.EventArgs)

    Dim curTBox As MyControls.MyTextBox
    curTBox = CType(sender, MyControls.MyTextBox)

    TextBoxesLeave(curTBox)

    NameOfCurTBox = ""
    PicSystemImage.Invalidate()


  End Sub

  ''' <summary>
  ''' Limits txt_sVM to the governing thickness minus 0.975, never below 0. Example: t1 = 5 gives
  ''' MaxDef 4.025, and t1 = 0.5 gives 0. opt11A uses t1 and otherwise t2. The limit is left
  ''' unchanged when opt14 or opt15 makes that thickness unused. txt_sVM is then re-validated
  ''' against the new limit.
  ''' </summary>
  Private Sub check_Setztiefe()

    If (opt11A.Checked) Then
      If opt14.Checked Then Exit Sub
      txt_sVM.MaxDef = Math.Max(0.0#, Val(txt_t1.Text) - 0.9750000000000001)
    Else
      If opt15.Checked Then Exit Sub
      txt_sVM.MaxDef = Math.Max(0.0#, Val(txt_t2.Text) - 0.9750000000000001)
    End If
    TextBoxesChange(txt_sVM)
    SET_ErrorProvider(txt_sVM, txt_sVM.ErrorNr)
    continueCheck(txt_sVM.GrpIndex)

  End Sub

  ''' <summary>
  ''' Sets a panel button's ImageIndex to 0 (group OK) or 1 (group has errors). An index with no
  ''' button, such as 0, raises in the cast or lookup and returns silently. btn_P04 needs the first
  ''' three buttons OK. btn_P05 additionally needs the fourth button OK.
  ''' </summary>
  Private Sub continueCheck(ByVal CurGrpindex As Integer)
    Dim curButton As System.Windows.Forms.Button

    Try
      curButton = CType(ColOfPanelButtons(CurGrpindex - 1), System.Windows.Forms.Button)
    Catch
      Exit Sub
    End Try

    If check_IfIndexGrpIsOK(CurGrpindex, ColOfMyControlInM03) Then
      curButton.ImageIndex = 0
    Else
      curButton.ImageIndex = 1
    End If

    Dim AllIsErrorfree As Boolean = True
    Dim AllButOwnSectionAreErrorfree As Boolean = True

    ' Leaving the loop early is fine because one faulty button already decides both flags.
    For index As Integer = 1 To 3
      curButton = CType(ColOfPanelButtons(index - 1), System.Windows.Forms.Button)
      If curButton.ImageIndex = 1 Then
        AllIsErrorfree = False
        AllButOwnSectionAreErrorfree = False
        Exit For
      End If
    Next

    curButton = CType(ColOfPanelButtons(3), System.Windows.Forms.Button)
    If curButton.ImageIndex = 1 Then AllButOwnSectionAreErrorfree = False

    btn_P04.Enabled = AllIsErrorfree
    btn_P05.Enabled = AllButOwnSectionAreErrorfree

  End Sub

  ''' <summary>
  ''' Only panel 5 shows results. Output variables are set for the screw in the selected node's Tag,
  ''' so a selected node is required. The result text template is loaded by key from the database
  ''' and taken from the first row, and it is drawn into SoluBMP before PicErgebnis is refreshed.
  ''' </summary>
  Private Sub ShowSolutions()

    If Me.CurPanelNr <> 5 Then
      Exit Sub
    End If

    Me.Cursor = Cursors.WaitCursor

    Dim SoluGrafik As System.Drawing.Graphics

    SoluGrafik = System.Drawing.Graphics.FromImage(Me.SoluBMP)
    InitialisizeBITMAP(Me.SoluBMP)

    Mod_StatikM03_Ausgabe.set_OutputVariablesM03(Me.NachweisM03, CInt(Me.Tree_VM.SelectedNode.Tag))

    Dim curDataTable As DataTable
    Dim curDataRow As DataRow
    Dim cQuery As String
    Dim TextToBeReturned As String

    'Text aus der Datenbank laden
    cQuery = "SELECT TextCode FROM Tab_TextCodeForOutput WHERE TextKey='M03-D-DIN1052-08';"
    curDataTable = MyDBCom.DBCommands.getDataTableFromDB(cQuery, Mod_FormInitialisierung.DBCom.ConProgrDB)
    curDataRow = curDataTable.Rows(0)
    TextToBeReturned = CStr(curDataRow.Item("TextCode"))

    SoluGrafik.Clear(PicErgebnis.BackColor)
    SendOutputToDisplay(SoluGrafik, TextToBeReturned)
    ' The Graphics from FromImage is disposed here because it is created for each call.
    SoluGrafik.Dispose()
    PicErgebnis.Refresh()

    Me.Cursor = Cursors.Default
  End Sub

#Region "Paint und Resize Ereignis der Bildfenster"

  ''' <summary>
  ''' Reads the inputs again on every repaint so the sketch always matches the current text.
  ''' </summary>
  Private Sub PicSystemImage_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles PicSystemImage.Paint
    Dim grafik As System.Drawing.Graphics
    grafik = e.Graphics

    '=== Grafik Initialisieren
    Mod_GrafikGrundeinstellungen.ModulGrafikInitialisieren((grafik))

    Mod_AusgabeTabulator.InitialisizeDisplay(PicSystemImage)

    'get the values of the textboxes
    NachweisM03 = get_EingabeParameter()


    Dim index As Integer

    Dim DrawVM As Boolean

    ' The screw is drawn only once a screw length has been filled in and a tree node is selected.
    ' The node's Tag is read only in that case.
    If Me.txt_lSr.Text = "" OrElse Tree_VM.SelectedNode Is Nothing Then
      DrawVM = False
    Else
      DrawVM = True
      index = CInt(Tree_VM.SelectedNode.Tag)
    End If

    grafik.Clear(System.Drawing.Color.FromName("Control"))

    ' The full-detail drawing is used only when buttons P01 and P02 both show ImageIndex 0,
    ' meaning their groups are error-free.
    If Me.btn_P01.ImageIndex = 0 And Me.btn_P02.ImageIndex = 0 Then
      PaintGraphikM03(grafik, Me.NachweisM03, Me.NameOfCurTBox, DrawVM, True, index, True)
    Else
      PaintGraphikM03(grafik, Me.NachweisM03, Me.NameOfCurTBox, DrawVM, False, index, False)
    End If

  End Sub
  ''' <summary>
  ''' Any size change of the picture box triggers a full redraw of the sketch.
  ''' </summary>
  Private Sub PicSystemImage_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles PicSystemImage.Resize
    Me.PicSystemImage.Invalidate()
  End Sub
#End Region
#End Region

End Class
