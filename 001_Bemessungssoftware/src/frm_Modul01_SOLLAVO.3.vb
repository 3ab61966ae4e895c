' Event handlers for an input form of a verification module. Radio button groups write the chosen
' button's name into mirror text boxes, switch dependent controls and pick which system drawing is
' shown. MyTextBox controls found by DEFINE_LokalHandler share one set of Enter, TextChanged and
' Leave handlers; these validate input, recompute the snow load, and clear the screw choice when
' another input changes. continueCheck turns per-group validity into the state of btn_P05 and
' btn_P06. The four screw fields, Tree_VM and the CalculationDone flag work together so the
' all-screws calculation runs once per complete selection.
Imports MyControls
Imports MyDBCom.DBCommands

Partial Public Class frm_Modul01_SOLLAVO
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Auswahl(ändern) der Schneelast-Parameter
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub optSchneelast_Changed(ByVal sender As Object, ByVal e As EventArgs)

        If TypeOf sender Is RadioButton Then

            Dim rb As RadioButton = CType(sender, RadioButton)

            ' Only the checked button writes its name, so the sibling being unchecked in the same
            ' group does not overwrite txt_opts.
            If rb.Checked And txt_opts.Text <> rb.Name Then
                txt_opts.Text = rb.Name
            End If

            'Höhe der Schneedecke vorbelegen
            Dim StrSchneehoehe As String
            Dim txt_hueNN_verriegeln As Boolean
            ' opt_s6 is the manual case: txt_s is emptied and enabled for typing. Every other
            ' option computes sk through get_ParameterSchnee, shows it multiplied by 10,000,000
            ' and rounded to an integer (sk = 0.000085 gives "850"), and locks the box.
            If rb.Name = "opt_s6" Then
                StrSchneehoehe = ""
                txt_hueNN_verriegeln = True
            Else

                get_ParameterSchnee()
                StrSchneehoehe = (10000000 * NachweisM01.Berechnung.Schnee.sk).ToString("0")
                txt_hueNN_verriegeln = False
            End If
            txt_s.Text = StrSchneehoehe
            txt_s.Enabled = txt_hueNN_verriegeln

            Call RadioButtonCheckedChanced(rb)

            ' txt_Zusatz holds text built by btnDiBT_Click from a dialog result, which no longer
            ' applies after a manual change.
            txt_Zusatz.Text = ""
        End If

    End Sub


    ''' <summary>
    ''' Auswahl(ändern) Dämmstoffauswahl/ Einbauzeichnungen
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub optDaemmstoff_Changed(ByVal sender As Object, ByVal e As EventArgs)

        Dim Faktor_X As Single
        Dim Faktor_Y As Single
        Dim VerfuegeNeueAuflast As Boolean
        Dim DummySize As Size

        Dim curBMP As Bitmap

        If TypeOf sender Is RadioButton Then

            Dim rb As RadioButton = CType(sender, RadioButton)

            If rb.Checked And txt_opt4.Text <> rb.Name Then
                txt_opt4.Text = rb.Name
            End If

            ' A disabled opt42 cannot stay selected, so opt41 is checked instead and the rest of
            ' this run is skipped.
            If rb.Name = "opt42" And opt42.Enabled = False Then
                opt41.Checked = True
                Exit Sub
            End If

            ' With opt41 the two material values are not needed: they are emptied, their errors
            ' reset, and the selection falls back to material 1 because materials 2 and 3 are
            ' disabled. Otherwise the values are re-validated and opt51A is forced on.
            If opt41.Checked Then
                VerfuegeNeueAuflast = False
                txt_E_Dae.Text = ""
                txt_Sig10.Text = ""
                txt_E_Dae.ErrorNr = 0
                txt_Sig10.ErrorNr = 0

                If opt_Mat2GL.Checked Or _
                   opt_Mat3GL.Checked Then

                    opt_Mat1GL.Checked = True
                End If

                opt_Mat2GL.Enabled = False
                opt_Mat3GL.Enabled = False
                curBMP = CType(picbox_V1B.Image, Bitmap)
            Else
                VerfuegeNeueAuflast = True

                Call Check_InputTextBox(txt_E_Dae)
                Call Check_InputTextBox(txt_Sig10)

                opt_Mat2GL.Enabled = True
                opt_Mat3GL.Enabled = True
                curBMP = CType(picbox_V2B.Image, Bitmap)

                opt51A.Checked = True

            End If

            ' opt51A to opt51C are locked whenever the opt42 branch ran; otherwise they follow
            ' NachweisM01.Optimieren.
            If VerfuegeNeueAuflast = True Then
                opt51A.Enabled = False
                opt51B.Enabled = False
                opt51C.Enabled = False

            Else
                opt51A.Enabled = NachweisM01.Optimieren
                opt51B.Enabled = NachweisM01.Optimieren
                opt51C.Enabled = NachweisM01.Optimieren

            End If


            txt_E_Dae.Enabled = VerfuegeNeueAuflast
            txt_Sig10.Enabled = VerfuegeNeueAuflast
            ' Error markers and the panel status are refreshed after the boxes were cleared or
            ' re-checked, because clearing alone does not update them.
            Call SET_ErrorProvider(txt_E_Dae, txt_E_Dae.ErrorNr)
            Call SET_ErrorProvider(txt_Sig10, txt_Sig10.ErrorNr)
            Call continueCheck(txt_E_Dae.GrpIndex)

            Call RadioButtonCheckedChanced(rb)

            ' One common factor, the smaller of the two ratios, keeps the aspect ratio while
            ' fitting the box. Example: box 400x300, bitmap 800x400 gives 0.5 and 0.75, so both
            ' become 0.5 and the size is 400x200.
            Faktor_X = CSng(PicSystemImage.Width / curBMP.Width)
            Faktor_Y = CSng(PicSystemImage.Height / curBMP.Height)


            If Faktor_X < Faktor_Y Then
                Faktor_Y = Faktor_X
            Else
                Faktor_X = Faktor_Y
            End If
            DummySize.Width = CInt(Faktor_X * curBMP.Width)
            DummySize.Height = CInt(Faktor_Y * curBMP.Height)

            Call SetSystemImage(curBMP, DummySize)

        End If

    End Sub


    ''' <summary>
    ''' Eingabe Korrosionsschutzklasse OSB-Daemmung
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub optMatGL_Changed(ByVal sender As Object, ByVal e As EventArgs)
        If TypeOf sender Is RadioButton Then

            Dim rb As RadioButton = CType(sender, RadioButton)

            If rb.Checked And txt_optGLMat.Text <> rb.Name Then
                txt_optGLMat.Text = rb.Name
            End If


            ' Exactly one of the panels P_GL_NH, P_GL_OSB and P_GL_P7 is shown, and the groups on
            ' the hidden panels are reset to their first option. If the first option of the shown
            ' group is already checked, no change event follows, so its font is set directly here.
            If opt_Mat1GL.Checked Then
                P_GL_OSB.Visible = False
                opt_GL21.Checked = True
                P_GL_P7.Visible = False
                opt_GL31.Checked = True
                P_GL_NH.Visible = True
                If opt_GL11.Checked Then
                    Call set_FontSelectedControl(opt_GL11, True)
                Else
                    opt_GL11.Checked = True
                End If

            ElseIf opt_Mat2GL.Checked Then
                P_GL_NH.Visible = False
                opt_GL11.Checked = True
                P_GL_P7.Visible = False
                opt_GL31.Checked = True
                P_GL_OSB.Visible = True
                If opt_GL21.Checked Then
                    Call set_FontSelectedControl(opt_GL21, True)
                Else
                    opt_GL21.Checked = True
                End If

            Else
                P_GL_NH.Visible = False
                opt_GL11.Checked = True
                P_GL_OSB.Visible = False
                opt_GL21.Checked = True
                P_GL_P7.Visible = True
                If opt_GL31.Checked Then
                    Call set_FontSelectedControl(opt_GL31, True)
                Else
                    opt_GL31.Checked = True
                End If
            End If


            Call RadioButtonCheckedChanced(rb)

        End If
    End Sub


    ''' <summary>
    ''' Eingabe der Größe der Gleitführung für NH und OSB
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub optGL1_Changed(ByVal sender As Object, ByVal e As EventArgs)

        If TypeOf sender Is RadioButton Then

            Dim rb As RadioButton = CType(sender, RadioButton)

            If rb.Checked And txt_optGL1.Text <> rb.Name Then
                txt_optGL1.Text = rb.Name
            End If
            Dim DummyStr As String
            Call RadioButtonCheckedChanced(rb)

            ' The Tag is read by fixed position: characters 1-3 are the height and 5-7 the width,
            ' both in tenths. A tag "120x080" gives h 12.0 and b 8.0. A missing Tag becomes "" and
            ' yields "0.0".
            DummyStr = CStr(rb.Tag)
            txt_bGL.Text = (Val(Mid(DummyStr, 5, 3)) / 10).ToString("0.0")
            txt_hGL.Text = (Val(Mid(DummyStr, 1, 3)) / 10).ToString("0.0")

        End If
    End Sub


    ''' <summary>
    ''' Eingabe Ausführung der Gleitreibungsgruppe für NH und OSB
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub optGL2_Changed(ByVal sender As Object, ByVal e As EventArgs)
        If TypeOf sender Is RadioButton Then

            Dim rb As RadioButton = CType(sender, RadioButton)

            If rb.Checked And txt_optGL2.Text <> rb.Name Then
                txt_optGL2.Text = rb.Name
            End If

            Call RadioButtonCheckedChanced(rb)

        End If
    End Sub

    ''' <summary>
    ''' Eingabe Gleitmittel für NH und OSB
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub optGL3_Changed(ByVal sender As Object, ByVal e As EventArgs)
        If TypeOf sender Is RadioButton Then

            Dim rb As RadioButton = CType(sender, RadioButton)

            If rb.Checked And txt_optGL3.Text <> rb.Name Then
                txt_optGL3.Text = rb.Name
            End If

            Call RadioButtonCheckedChanced(rb)

        End If
    End Sub

    ''' <summary>
    ''' Walks the control tree depth first. Each MyTextBox gets the three shared handlers and is
    ''' added to ColOfMyControlInM01, which continueCheck checks. A second call on the same tree
    ''' would attach the handlers twice and add duplicate entries.
    ''' </summary>
    Private Sub DEFINE_LokalHandler(ByVal CurControl As Control)


        If Not CurControl.Controls.Count = 0 Then
            For Each SubControl As Control In CurControl.Controls
                Call DEFINE_LokalHandler(SubControl)
            Next
        End If

        If TypeOf (CurControl) Is MyTextBox Then

            Dim LokalControl As MyTextBox = CType(CurControl, MyTextBox)

            AddHandler LokalControl.Enter, AddressOf TBoxM01Enter
            AddHandler LokalControl.TextChanged, AddressOf TBoxM01TextChanged
            AddHandler LokalControl.Leave, AddressOf TBoxM01Leave

            ColOfMyControlInM01.Add(LokalControl)

        End If
    End Sub


    ''' <summary>
    ''' Baumauswahl
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub Tree_VM_AfterSelect(ByVal sender As Object, ByVal e As TreeViewEventArgs) Handles Tree_VM.AfterSelect

        'Registerkarte VerankerungsMittel

        If CheckCurrentTextBox = True Then

            ' Copying the node into the four screw boxes raises their TextChanged events, which
            ' handle selecting the node and running the calculation.
            set_SelectedTreeNodeIntoInfoBoxes(Tree_VM.SelectedNode, txt_SrTyp, txt_Kopfform, txt_dSr, txt_lSr)

            Call PicSystemImage.Invalidate()
        End If

    End Sub

    ''' <summary>
    ''' Last node under the mouse, so the tooltip is only changed when the pointer reaches a
    ''' different node or leaves all nodes.
    ''' </summary>
    Private curNode As TreeNode
    Private Sub tree_VM_MouseMove(ByVal sender As Object, ByVal e As MouseEventArgs) Handles Tree_VM.MouseMove

        Dim x As Integer
        Dim Curntnode As TreeNode

        ' The position is taken from Control.MousePosition converted to tree coordinates, not from
        ' the event arguments.
        Curntnode = Tree_VM.GetNodeAt(Tree_VM.PointToClient(Control.MousePosition))

        If IsNothing(Curntnode) Then
            If Curntnode Is curNode = False Then
                curNode = Curntnode
            End If
        Else
            If Curntnode Is curNode = False Then

                ' A numeric Tag is an index into SrListe. Nodes without one, and entries with an
                ' empty text, clear every tooltip of the shared frmMainMDI.ToolTip, not just the
                ' tree's.
                If IsNumeric(Curntnode.Tag) Then
                    x = CInt(Curntnode.Tag)

                    If SrListe(x).ToolTipText <> "" Then
                        frmMainMDI.ToolTip.SetToolTip(Tree_VM, SrListe(x).ToolTipText)
                    Else
                        frmMainMDI.ToolTip.RemoveAll()
                    End If

                    curNode = Curntnode
                Else
                    frmMainMDI.ToolTip.RemoveAll()
                    curNode = Curntnode
                End If

            End If
        End If


    End Sub

    Private Sub frm_Modul01_Resize(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Resize

        ' Below 650 pixels of form height the picture stays at 240. Above that it grows with the
        ' form minus 410: at 650 both rules give 240, and at 800 it becomes 390.
        If Me.Height < 650 Then
            PicSystemImage.Height = 240
        Else
            PicSystemImage.Height = Me.Height - 405 - 5
        End If
    End Sub

    Private Sub TBoxM01Enter(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim curCTRL As MyTextBox = CType(sender, MyTextBox)

        ' TBoxM01Leave resets NameOfCurTBox to empty, so it names the focused box only while one
        ' has focus. The picture is invalidated so its next repaint happens after the name
        ' changed.
        NameOfCurTBox = curCTRL.Name
        PicSystemImage.Invalidate()

        Call TextBoxesEnter(curCTRL)
    End Sub

    Private Sub TBoxM01TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim curCTRL As MyTextBox = CType(sender, MyTextBox)

        Dim KoerperFlag As Boolean = True
        Dim SchneehoehePassendesDach As Boolean

        '--> Bereinigung Eingabe, wenn erlaubt
        If curCTRL.Name <> "txt_Pakete" Then
            Call TextBoxesChange(curCTRL)
        End If

        If CheckCurrentTextBox = True Then

            If curCTRL.InputTyp = EINGABE_ZAHL Then

                ' If a snow zone is set, sk is recomputed from the parameters and written back to
                ' txt_s, with the same 10,000,000 scaling as in optSchneelast_Changed. Writing
                ' txt_s raises this handler again, but the second pass writes the same text and
                ' stops. With zone "0", sk comes from the typed value divided by the same factor.
                If curCTRL.Name = "txt_HueNN" Or curCTRL.Name = "txt_s" Then

                    If NachweisM01.Berechnung.Schnee.Zone <> "0" Then
                        get_ParameterSchnee()

                        Call get_Schneelast_DIN1055T5_2005(NachweisM01.Berechnung.Schnee)

                        txt_s.Text = (10000000 * NachweisM01.Berechnung.Schnee.sk).ToString("0")
                    Else
                        NachweisM01.Berechnung.Schnee.sk = CSng(Val(txt_s.Text) / 10000000)
                    End If

                    ' Above 1500 the option is forced to manual entry (opt_s6) and opt_s1 to
                    ' opt_s5 are disabled. An empty txt_s is then flagged with error 101.
                    If Val(txt_HueNN.Text) > 1500 Then
                        opt_s6.Checked = True
                        If txt_s.Text = "" Then
                            txt_s.ErrorNr = 101
                            Call SET_ErrorProvider(txt_s, txt_s.ErrorNr)
                            Call continueCheck(txt_s.GrpIndex)
                        End If
                        SchneehoehePassendesDach = False
                    Else
                        SchneehoehePassendesDach = True
                    End If
                    opt_s1.Enabled = SchneehoehePassendesDach
                    opt_s2.Enabled = SchneehoehePassendesDach
                    opt_s3.Enabled = SchneehoehePassendesDach
                    opt_s4.Enabled = SchneehoehePassendesDach
                    opt_s5.Enabled = SchneehoehePassendesDach
                End If

                If curCTRL.Name = "txt_optHoehe" Then

                    If opt_WLZ0.Checked = False Then
                        Call Staudruck_Schreiben()
                    End If
                End If

                If curCTRL.Name = "txt_E_Dae" Then
                    If opt41.Checked = True Then
                        txt_E_Dae.ErrorNr = 0
                        Call SET_ErrorProvider(txt_E_Dae, txt_E_Dae.ErrorNr)
                        Call continueCheck(txt_E_Dae.GrpIndex)
                    End If
                End If

                ' With opt41 the text is erased. With opt42 a value below 0.05 is flagged as error
                ' 2, but only if no other error is already set. KoerperFlag is always True here.
                If curCTRL.Name = "txt_Sig10" Then
                    If opt41.Checked = True Then
                        curCTRL.Text = ""
                    End If

                    If KoerperFlag And _
                       opt42.Checked = True And _
                       txt_Sig10.ErrorNr = 0 And _
                       Val(txt_Sig10.Text) < 0.05 Then

                        txt_Sig10.ErrorNr = 2
                        Call SET_ErrorProvider(txt_Sig10, txt_Sig10.ErrorNr)
                        Call continueCheck(txt_Sig10.GrpIndex)
                    End If


                    If opt41.Checked Then
                        txt_Sig10.ErrorNr = 0
                        Call SET_ErrorProvider(txt_Sig10, txt_Sig10.ErrorNr)
                        Call continueCheck(txt_Sig10.GrpIndex)
                    End If
                End If


                If opt41.Checked = True Then
                    If curCTRL.Name = "txt_E_Dae" Then
                        curCTRL.Text = ""
                    End If

                End If


                ' Val of an empty box is 0. CInt rounds halves to even. The count is kept both in
                ' NachweisM01 and, as text, in OutputVariables.
                If curCTRL.Name = "txt_Pakete" Then
                    NachweisM01.nPakete = CInt(Val(txt_Pakete.Text))
                    OutputVariables("nPakete") = NachweisM01.nPakete.ToString("0")
                End If

                ' txt_lSp sets the upper limit of txt_lGL, so txt_lGL is validated again against
                ' the new limit.
                If curCTRL.Name = "txt_lSp" Then
                    txt_lGL.MaxDef = Val(txt_lSp.Text)

                    Call Check_InputTextBox(txt_lGL)
                    Call SET_ErrorProvider(txt_lGL, txt_lGL.ErrorNr)
                    Call continueCheck(txt_lGL.GrpIndex)
                End If


            Else

                get_TextEingabeParameter()

            End If

            ' Only when all four screw fields are filled is the matching node searched and
            ' selected. The all-screws calculation runs only while CalculationDone is False, and
            ' the reset block below sets it back to False.
            If curCTRL.Name = "txt_SrTyp" Or curCTRL.Name = "txt_Kopfform" Or curCTRL.Name = "txt_dSr" Or curCTRL.Name = "txt_lSr" Then
                If txt_SrTyp.Text <> "" And txt_Kopfform.Text <> "" And txt_dSr.Text <> "" And txt_lSr.Text <> "" Then

                    ' Search into a TreeView.

                    Dim selNode As TreeNode = Nothing
                    selNode = get_TreeNodeToBeSelected(Tree_VM, txt_SrTyp, txt_Kopfform, txt_dSr, txt_lSr)


                    ' If a node is found, select it.
                    If IsNothing(selNode) = False Then
                        selNode.EnsureVisible()
                        Tree_VM.SelectedNode = selNode

                        If CalculationDone = False Then

                            Me.Cursor = System.Windows.Forms.Cursors.WaitCursor

                            NachweisM01.Eingabe = EingabeParameter()

                            Call Nachweis_M01_ForAllScrews(NachweisM01, "")


                            CalculationDone = True
                            Call CheckMainNodes(Tree_VM)

                            Me.Cursor = System.Windows.Forms.Cursors.Default

                        End If

                    End If
                End If

            End If

        End If


        ' Parameter boxes (EINGABE_PARA) do not refresh their own error marker here.
        If curCTRL.InputTyp <> EINGABE_PARA Then
            Call SET_ErrorProvider(curCTRL, curCTRL.ErrorNr)
        End If


        ' Any edit outside the screw fields, txt_Pakete and text boxes (EINGABE_TEXT) invalidates the screw
        ' choice. It clears the four screw fields, collapses the tree and resets CalculationDone,
        ' so the next complete selection recalculates all screws.
        If curCTRL.InputTyp <> EINGABE_TEXT And _
            curCTRL.Name <> "txt_Pakete" And _
            curCTRL.Name <> "txt_dSr" And _
            curCTRL.Name <> "txt_lSr" And _
            curCTRL.Name <> "txt_SrTyp" And _
            curCTRL.Name <> "txt_Kopfform" Then

            txt_dSr.Text = ""
            txt_lSr.Text = ""
            txt_Kopfform.Text = ""
            txt_SrTyp.Text = ""


            Tree_VM.CollapseAll()
            CalculationDone = False


        End If

        ' GrpIndex 0 means the box belongs to no checked panel.
        If curCTRL.GrpIndex <> 0 Then
            Call continueCheck(curCTRL.GrpIndex)
        End If

    End Sub

    Private Sub TBoxM01Leave(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim curCTRL As MyTextBox = CType(sender, MyTextBox)

        Call TextBoxesLeave(curCTRL)

        NameOfCurTBox = ""

    End Sub


    ''' <summary>
    ''' Überprüfung aller mandatory Textboxen, ob deren Werte alle in gültigem Grenzbereich
    ''' </summary>
    ''' <param name="CurGrpindex">Nummer des vollständige geprüften Panels</param>
    ''' <remarks>enabled Berechnungs/Eingabe-Button in Panels 1 bis 4</remarks>
    Private Sub continueCheck(ByVal CurGrpindex As Integer)

        Dim StatusOfPnl1to4 As Boolean
        Dim StatusOfP5 As Boolean
        Dim BtnPanels1to4 As Button

        Dim PnlIn As Integer


        Try
            ' Group indices are 1-based, and the button collection is 0-based. Any lookup failure,
            ' for example group 0, ends the check without changes.
            BtnPanels1to4 = CType(ColOfPanelButtons.Item(CurGrpindex - 1), System.Windows.Forms.Button)

        Catch ex As Exception

            Return
        End Try


        ' The button's ImageIndex stores the group status (0 valid, 1 incomplete). The loop below
        ' reads this status back from the buttons.
        If check_IfIndexGrpIsOK(CurGrpindex, ColOfMyControlInM01) Then
            BtnPanels1to4.ImageIndex = 0
        Else
            BtnPanels1to4.ImageIndex = 1
        End If


        StatusOfPnl1to4 = True
        StatusOfP5 = True


        ' Any incomplete group among the first four disables both btn_P05 and btn_P06. The fifth
        ' button (index 4) blocks only btn_P06. Example: groups 1-4 valid and 5 incomplete gives
        ' btn_P05 enabled and btn_P06 disabled.
        For PnlIn = 1 To 4
            BtnPanels1to4 = CType(ColOfPanelButtons.Item(PnlIn - 1), System.Windows.Forms.Button)

            If BtnPanels1to4.ImageIndex = 1 Then
                StatusOfPnl1to4 = False
                StatusOfP5 = False
                Exit For
            End If
        Next



        BtnPanels1to4 = CType(ColOfPanelButtons.Item(4), System.Windows.Forms.Button)

        If BtnPanels1to4.ImageIndex = 1 Then
            StatusOfP5 = False
        End If


        btn_P05.Enabled = StatusOfPnl1to4
        btn_P06.Enabled = StatusOfP5
    End Sub

    Private Sub ShowSolutions()

        If CurPanelNr <> 6 Then
            Exit Sub 'damit ist sichergestellt, dass das Bild nur im richtigen Moment erzeugt wird
        End If

        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor

        ' The Graphics object is created on SoluBMP before InitialisizeBITMAP runs and is later
        ' cleared with PicErgebnis' background color.
        Dim Grafik As Graphics = Graphics.FromImage(CType(SoluBMP, Image))
        Call InitialisizeBITMAP(SoluBMP)

        ' This requires a selected node in Tree_VM whose Tag converts to an integer.
        Call set_OutputVariablesM01(NachweisM01, CInt(Tree_VM.SelectedNode.Tag))

        Dim curDR As DataRow      'Tabzeile
        Dim strSQL As String        'Eigabe-SQL Textstring
        Dim cTable As DataTable   'Tabelle
        Dim DGdaten As String       'Ausgabetext

        '------------Ausgabe Nachweisverfahren DIN1052
        strSQL = "SELECT TextCode FROM Tab_TextCodeForOutput WHERE TextKey='M01-D-DIN1052-08';"
        ' The first row of the result is used, so the TextKey must exist in the table.
        cTable = getDataTableFromDB(strSQL, DBCom.ConProgrDB)
        curDR = cTable.Rows(0)
        DGdaten = CStr(curDR.Item("TextCode"))


        Grafik.Clear(PicErgebnis.BackColor)
        SendOutputToDisplay(Grafik, DGdaten)
        Grafik.Dispose()

        ' Refresh repaints immediately, so the result appears before the cursor is reset.
        PicErgebnis.Refresh()
        Me.Cursor = System.Windows.Forms.Cursors.Default

    End Sub


    Private Sub PicSystemImage_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles PicSystemImage.Resize

        Dim curBMP As Bitmap
        Dim DummySize As Size

        ' Rescales only when not optimizing and an image is already shown. It uses the same source
        ' choice and aspect-ratio fit as optDaemmstoff_Changed.
        If NachweisM01.Optimieren = False Then


            If PicSystemImage.Image Is Nothing Then
                Exit Sub
            End If

            If opt41.Checked Then
                curBMP = CType(picbox_V1B.Image, Bitmap)
            Else
                curBMP = CType(picbox_V2B.Image, Bitmap)
            End If


            Dim Faktor_X As Single
            Dim Faktor_Y As Single

            Faktor_X = CSng(PicSystemImage.Width / curBMP.Width)
            Faktor_Y = CSng(PicSystemImage.Height / curBMP.Height)


            If Faktor_X < Faktor_Y Then
                Faktor_Y = Faktor_X
            Else
                Faktor_X = Faktor_Y
            End If

            DummySize.Width = CInt(Faktor_X * curBMP.Width)
            DummySize.Height = CInt(Faktor_Y * curBMP.Height)

            Call SetSystemImage(curBMP, DummySize)
        End If
    End Sub

    ''' <summary>
    ''' Shows a scaled copy of the source bitmap. The previous image is disposed unless it is one of
    ''' the two source bitmaps, which stay alive because later rescales read them again.
    ''' </summary>
    Private Sub SetSystemImage(ByVal curBMP As Bitmap, ByVal DummySize As Size)
        Dim oldImage As Image = PicSystemImage.Image
        PicSystemImage.Image = New Bitmap(curBMP, DummySize)
        If oldImage IsNot Nothing AndAlso oldImage IsNot picbox_V1B.Image AndAlso oldImage IsNot picbox_V2B.Image Then
            oldImage.Dispose()
        End If
    End Sub



    ''' <summary>
    ''' Befüllung verschiedener Textboxen im Vorbereitungsmenü
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnDiBT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Dim rb As RadioButton
        Dim DummyString As String
        Dim DialogResult As System.Windows.Forms.DialogResult
        Dim pos As Integer
        Dim btn As System.Windows.Forms.Button = CType(sender, System.Windows.Forms.Button)

        ' GlobalString01 carries the dialog's input ("4" or "5") and, after OK, its result.
        GLobalLocation = frmMainMDI.Location

        If btn.Name = "btn_21" Then
            GlobalString01 = "4"

            DialogResult = DialogInitialisieren("eksM910")
            If DialogResult = System.Windows.Forms.DialogResult.OK And GlobalString01 <> "" Then

                For Each ctl As Control In grp24.Controls

                    If TypeOf ctl Is RadioButton Then

                        rb = CType(ctl, RadioButton)

                        ' Checks the radio button in grp24 whose Tag equals the dialog result,
                        ' then leaves at the first match.
                        If rb.Tag = GlobalString01 Then
                            rb.Checked = True
                            Exit Sub
                        End If
                    End If
                Next
            End If
        Else

            GlobalString01 = "5"

            DialogResult = DialogInitialisieren("eksM911")
            ' The result has the form "tag|flags". The part before the bar picks the radio button
            ' in grp32.
            pos = InStr(GlobalString01, "|")
            If DialogResult = System.Windows.Forms.DialogResult.OK And GlobalString01 <> "" Then

                For Each ctl As Control In grp32.Controls

                    If TypeOf ctl Is RadioButton Then

                        rb = CType(ctl, RadioButton)

                        If rb.Tag = Mid(GlobalString01, 1, pos - 1) Then
                            rb.Checked = True

                            ' The flags after the bar: F1 checks chk_31 and adds a text, F2 adds
                            ' another text, and V followed by a value adds "sk=value N/m²".
                            ' Example: "3|F1V850" gives tag "3", chk_31 checked and "text of F1,
                            ' sk=850 N/m²".
                            DummyString = Mid(GlobalString01, pos + 1, Len(GlobalString01) - pos)

                            ' The text is built only after checking the radio button, because the
                            ' change events it raises may clear txt_Zusatz.
                            txt_Zusatz.Text = ""
                            If InStr(DummyString, "F1") > 0 Then
                                ' chk_31 is set before txt_Zusatz is filled, because
                                ' chk_31_CheckedChanged empties txt_Zusatz.
                                chk_31.Checked = True
                                txt_Zusatz.Text = DBCom.get_TextByTextID("01txt31F1", Sprache.LandesKennungInput)
                            Else
                                chk_31.Checked = False
                            End If
                            If InStr(DummyString, "F2") > 0 Then
                                txt_Zusatz.Text = IIf(txt_Zusatz.Text = "", "", txt_Zusatz.Text & ", ") & DBCom.get_TextByTextID("01txt31F2", Sprache.LandesKennungInput)
                            End If
                            If InStr(DummyString, "V") > 0 Then
                                txt_Zusatz.Text = IIf(txt_Zusatz.Text = "", "", txt_Zusatz.Text & ", ") & "sk=" & Mid(DummyString, InStr(DummyString, "V") + 1, Len(DummyString) - InStr(DummyString, "V")) & " N/m²" 'Zeichen Quadrat
                            End If
                            Exit Sub
                        End If
                    End If
                Next
            End If

        End If

    End Sub

    Private Sub chk_31_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk_31.CheckedChanged

        ' txt_chk mirrors the check box as "1" or "0". Any manual toggle also drops the
        ' dialog-built text in txt_Zusatz.
        If chk_31.Checked Then
            txt_chk.Text = "1"
        Else
            txt_chk.Text = "0"
        End If

        txt_Zusatz.Text = ""

    End Sub

End Class
