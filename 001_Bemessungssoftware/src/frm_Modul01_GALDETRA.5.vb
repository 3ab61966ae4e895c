' Handles the form's option groups, its custom text boxes, the screw tree view, the result display
' and the scaled system picture. Each option handler stores the checked button's name in a hidden
' text box, fills, empties, locks or unlocks the input boxes that depend on it, and then calls
' RadioButtonCheckedChanced. DEFINE_LokalHandler must run over the control tree before any text
' box reacts: it wires Enter, TextChanged and Leave of every MyTextBox and collects them in
' ColOfMyControlInM01, which continueCheck scans to colour the panel buttons and to enable btn_P05
' and btn_P06. TBoxM01TextChanged writes edits into NachweisM01, clears the screw selection when
' other inputs change, and runs Nachweis_M01_ForAllScrews once all four screw boxes are filled;
' ShowSolutions then draws the output on panel 6. The CalculationDone flag stops the screw
' calculation from running again until another input changes.
Imports MyControls
Imports MyDBCom

Partial Public Class frm_Modul01_GALDETRA
    Inherits System.Windows.Forms.Form

#Region "optionButtonVerwaltung"
    ''' <summary>
    ''' The button named opt_g4 empties and unlocks txt_gText and txt_g for manual entry. Any other
    ''' button locks both boxes, copies its Tag into txt_g and shows its caption from the 17th
    ''' character on. Mid is 1-based, so the first 16 characters are dropped: a 20-character caption
    ''' leaves its last 4.
    ''' </summary>
    Private Sub optEigenlast_Changed(ByVal sender As Object, ByVal e As System.EventArgs)
        ' ###########################################################################################################################
        ' Change Text of Text Box and radio Butten
        '
        ' CHANGE Date: 15.05.2008

        Dim optb As RadioButton
        Dim CurText, CurString As String
        Dim trueIntE As Boolean


        If TypeOf (sender) Is RadioButton Then
            ' Initialize
            optb = CType(sender, RadioButton)
            ' Only the checked button writes its name, and the assignment is skipped when that
            ' name is already stored; the rest of the body does not test Checked.
            If optb.Checked And txt_optg.Text <> optb.Name Then txt_optg.Text = optb.Name
            If optb.Name = "opt_g4" Then
                CurText = ""
                CurString = ""
                trueIntE = True         ' enabled = true
            Else
                CurText = optb.Text
                CurText = Mid(CurText, 17)
                CurString = CType(optb.Tag, String)
                trueIntE = False        ' enabled = false
            End If

            txt_gText.Text = CurText                ' set textbox-text
            txt_gText.Enabled = trueIntE            ' set textbox-enable
            txt_g.Text = CurString                  ' set value in hidden textbox
            txt_g.Enabled = trueIntE                ' set textbox-enable

            Call RadioButtonCheckedChanced(optb)
        End If

    End Sub
    ''' <summary>
    ''' opt_s6 is the special case that empties txt_s and unlocks it for manual entry. Any other
    ''' button locks txt_s and fills it from the values get_ParameterSchnee leaves in NachweisM01.
    ''' txt_Zusatz is emptied on every call.
    ''' </summary>
    Private Sub optSchneelast_Changed(ByVal sender As Object, ByVal e As System.EventArgs)
        ' ###########################################################################################################################
        ' Change enabel/unable of textbox
        '
        ' CHANGE Date: 26.02.2008

        Dim optb As RadioButton
        Dim curString As String
        Dim trueIntE As Boolean


        If TypeOf (sender) Is RadioButton Then
            ' Initialize
            optb = CType(sender, RadioButton)
            If optb.Checked And txt_opts.Text <> optb.Name Then txt_opts.Text = optb.Name
            If optb.Name = "opt_s6" Then        '  (Sonderfall)
                curString = ""
                trueIntE = True
            Else
                Call get_ParameterSchnee()
                ' NachweisM01.Berechnung.Schnee.sk is scaled by 1.0E+07 and rounded to a
                ' whole-number string, e.g. 0.000085 gives "850". TBoxM01TextChanged divides by
                ' the same factor when it reads txt_s back, so both places must keep the same
                ' factor.
                curString = (1.0E+07F * NachweisM01.Berechnung.Schnee.sk).ToString("0")
                trueIntE = False
            End If

            txt_s.Text = curString                  ' set value in hidden textbox
            txt_s.Enabled = trueIntE                ' set textbox-enable

            Call RadioButtonCheckedChanced(optb)
            txt_Zusatz.Text = ""
        End If

    End Sub
    ''' <summary>
    ''' opt41 means "without insulation": the E and Sig10 boxes are emptied, their errors cleared
    ''' and they are locked, the thickness limit is 400, material option 2 is forced back to option
    ''' 1 and disabled, and picbox_V2 is the picture source. Otherwise the limit is 300, both boxes
    ''' are rechecked and unlocked, material option 2 is enabled, opt51A is checked and picbox_V0 is
    ''' the source. The chosen picture is then fitted into PicSystemImage.
    ''' </summary>
    Private Sub optDaemmstoff_Changed(ByVal sender As Object, ByVal e As System.EventArgs)
        ' ###########################################################################################################################
        ' Change enabel/unable of textbox
        '
        ' CHANGE Date: 26.02.2008

        Dim optb As RadioButton
        Dim trueIntE As Boolean
        Dim bmp As Bitmap
        Dim newBMPSize As New Size
        Dim ProportRatio, ProportRatioH As Single

        If TypeOf (sender) Is RadioButton Then
            optb = CType(sender, RadioButton)
            If optb.Checked And txt_opt4.Text <> optb.Name Then txt_opt4.Text = optb.Name

            ' A disabled opt42 cannot stay selected: the selection moves to opt41 and this call
            ' leaves without touching the boxes or the picture.
            If optb.Name = "opt42" And opt42.Enabled = False Then
                opt41.Checked = True
                Exit Sub
            End If

            If opt41.Checked = True Then        '  without Dämmung
                ' --- Für 'ohne Dämmung' ==> trueIntE = False
                trueIntE = False
                ' --------------

                txt_E_Dae.Text = ""
                txt_Sig10.Text = ""
                ' Clearing ErrorNr keeps the emptied boxes from staying marked; SET_ErrorProvider
                ' further down shows the new state.
                txt_E_Dae.ErrorNr = 0
                txt_Sig10.ErrorNr = 0

                ' ----- Max. Eingabewert für Komponentendicke = 400mm (ohne Dämmung)
                txt_d_Dae.MaxDef = 400
                txt_d_Dae.MaxDefInclude = True
                ' --------------
                If opt_Mat2GL.Checked = True Then opt_Mat1GL.Checked = True         ' Holz-glas-Verbund
                ' opt_Mat2GL is moved off before it is disabled, so no disabled material button is
                ' left checked.
                opt_Mat2GL.Enabled = False                                          ' Holz-glas-Verbund
                P_GL_OSB.Enabled = False                                            ' Holz-glas-Verbund

                bmp = CType(picbox_V2.Image, Bitmap)
            Else                                ' with Dämmung (WDVS aktiv)
                ' --- Für 'mit Dämmung' ==> trueIntE = True
                trueIntE = True
                ' --------------

                ' ----- Max. Eingabewert für Komponentendicke = 300mm (mit Dämmung)
                txt_d_Dae.MaxDef = 300
                txt_d_Dae.MaxDefInclude = True
                ' --------------

                Call Check_InputTextBox(txt_E_Dae)
                Call Check_InputTextBox(txt_Sig10)

                opt_Mat2GL.Enabled = True           ' Holz-glas-Verbund

                bmp = CType(picbox_V0.Image, Bitmap)

                ' set Default Werte:
                opt51A.Checked = True               ' ohne Dehnfugen
            End If

            ' --- Verbindungsmittelplatzierung vorschreiben, in dem die Radiobuttons disabled werden
            If trueIntE = True Then             ' mit Wärmedämmung
                ' With insulation, opt51A has just been checked and all three placement buttons
                ' are locked. Without insulation they are enabled only when NachweisM01.Optimieren
                ' is True.
                opt51A.Enabled = False
                opt51B.Enabled = False
                opt51C.Enabled = False
                ' --------------
            Else                                ' Falls Opt41 = ohne Dämmung
                opt51A.Enabled = NachweisM01.Optimieren
                opt51B.Enabled = NachweisM01.Optimieren
                opt51C.Enabled = NachweisM01.Optimieren
            End If

            txt_E_Dae.Enabled = trueIntE                        ' set textbox-enable
            txt_Sig10.Enabled = trueIntE                        ' set textbox-enable

            SET_ErrorProvider(txt_E_Dae, txt_E_Dae.ErrorNr)
            SET_ErrorProvider(txt_Sig10, txt_Sig10.ErrorNr)
            ' Recolours the panel button of the group that txt_E_Dae belongs to.
            continueCheck(txt_E_Dae.GrpIndex)

            Call RadioButtonCheckedChanced(optb)

            ' --- picSysml0.Image ---
            ProportRatio = CSng(PicSystemImage.Width / bmp.Width)
            ProportRatioH = CSng(PicSystemImage.Height / bmp.Height)
            If ProportRatio < ProportRatioH Then                                ' take smallest ratio
                ProportRatioH = ProportRatio
            Else
                ProportRatio = ProportRatioH
            End If
            newBMPSize.Width = CType(ProportRatio * bmp.Width, Int32)           '  New Width  of Picture
            newBMPSize.Height = CType(ProportRatioH * bmp.Height, Int32)        '  New Height of Picture

            ' A zero width or height would make the Bitmap constructor throw, so a collapsed
            ' picture box keeps its old image.
            If newBMPSize.Width = 0 Or newBMPSize.Height = 0 Then Exit Sub
            ' The old image is disposed only after the new one is assigned, so the PictureBox
            ' never shows a disposed image.
            Dim oldImage As Image = PicSystemImage.Image
            PicSystemImage.Image = New Bitmap(bmp, newBMPSize)
            If oldImage IsNot Nothing Then oldImage.Dispose()
            PicSystemImage.Refresh()
        End If

    End Sub
    ''' <summary>
    ''' opt_Mat1GL shows the P_GL_NH panel, hides P_GL_OSB and resets it to opt_GL21. The other
    ''' choice does the reverse and resets P_GL_NH to opt_GL11. Setting Checked to True on a button
    ''' that is already checked raises no change event, so in that case set_FontSelectedControl is
    ''' called directly to mark the visible panel's default button.
    ''' </summary>
    Private Sub optMatGL_Changed(ByVal sender As Object, ByVal e As System.EventArgs)
        ' ###########################################################################################################################
        '
        ' CHANGE Date: 0pt8.02.2008

        Dim optb As RadioButton

        If TypeOf (sender) Is RadioButton Then
            optb = CType(sender, RadioButton)
            If optb.Checked And txt_optGLMat.Text <> optb.Name Then txt_optGLMat.Text = optb.Name

            If opt_Mat1GL.Checked = True Then   ' Bauschnitholz
                P_GL_OSB.Visible = False
                opt_GL21.Checked = True
                P_GL_NH.Visible = True                  ' Get Visible
                If opt_GL11.Checked = True Then
                    Call set_FontSelectedControl(opt_GL11, True)
                Else
                    opt_GL11.Checked = True
                End If
            Else                                ' Bauholz
                P_GL_NH.Visible = False                 ' Get Unvisible
                opt_GL11.Checked = True
                P_GL_OSB.Visible = True
                If opt_GL21.Checked = True Then
                    Call set_FontSelectedControl(opt_GL21, True)
                Else
                    opt_GL21.Checked = True
                End If
            End If

            Call RadioButtonCheckedChanced(optb)
        End If

    End Sub
    ''' <summary>
    ''' Any button other than opt_GL17 writes the fixed width and height from its Tag into txt_bGL
    ''' and txt_hGL and locks them. opt_GL17 unlocks both boxes for free entry and leaves their
    ''' values as they are. Unlike the other handlers, RadioButtonCheckedChanced runs here before
    ''' the boxes are filled.
    ''' </summary>
    Private Sub optGL1_Changed(ByVal sender As Object, ByVal e As System.EventArgs)
        ' ###########################################################################################################################
        ' 
        ' CHANGE Date: 0pt8.02.2008

        Dim optb As RadioButton
        Dim trueIntE As Boolean

        If TypeOf (sender) Is RadioButton Then
            optb = CType(sender, RadioButton)
            If optb.Checked And txt_optGL1.Text <> optb.Name Then txt_optGL1.Text = optb.Name

            Call RadioButtonCheckedChanced(optb)

            If optb.Name <> "opt_GL17" Then
                trueIntE = False
                ' The Tag is read as text: characters 5 to 7 give the height and characters 1 to 3
                ' give the width. Val stops at the first non-numeric character, so a Tag such as
                ' "100x200" gives width 100 and height 200.
                txt_hGL.Text = CStr(Val(Mid(optb.Tag, 5, 3)))           ' M349
                txt_bGL.Text = CStr(Val(Mid(optb.Tag, 1, 3)))           ' M349
            Else
                trueIntE = True
            End If
            txt_bGL.Enabled = trueIntE                                  ' set textbox-enable
            txt_hGL.Enabled = trueIntE                                  ' set textbox-enable

        End If

    End Sub
    ''' <summary>
    ''' This group only records the checked name and calls the common routine; no input box depends
    ''' on it.
    ''' </summary>
    Private Sub optGL2_Changed(ByVal sender As Object, ByVal e As System.EventArgs)
        ' ###########################################################################################################################
        ' 
        ' CHANGE Date: 0pt8.02.2008

        Dim optb As RadioButton


        If TypeOf (sender) Is RadioButton Then
            optb = CType(sender, RadioButton)
            If optb.Checked And txt_optGL2.Text <> optb.Name Then txt_optGL2.Text = optb.Name

            Call RadioButtonCheckedChanced(optb)
        End If

    End Sub
#End Region


#Region "initListofControlArray / Answer define / Get user Input"
    ''' <summary>
    ''' Recurses into the children first and then handles the control itself, so a MyTextBox at any
    ''' nesting depth gets the three handlers and joins ColOfMyControlInM01. Calling this twice on
    ''' the same controls would attach every handler twice and add each box to the collection again.
    ''' </summary>
    Private Sub DEFINE_LokalHandler(ByVal CurControl As Windows.Forms.Control)

        ' A nonzero Count converts to True, so only controls with children are walked.
        If CurControl.Controls.Count Then           ' Falls CurControl welche Childcontrols hat
            Dim subControl As Control
            For Each subControl In CurControl.Controls          ' Call recurcie function
                DEFINE_LokalHandler(subControl)
            Next subControl
        End If

        ' --- Add to Collection ---
        If TypeOf CurControl Is MyTextBox Then
            Dim CurMyTextBox As MyTextBox = CType(CurControl, MyTextBox)

            AddHandler CurMyTextBox.Enter, AddressOf TBoxM01Enter
            AddHandler CurMyTextBox.TextChanged, AddressOf TBoxM01TextChanged
            AddHandler CurMyTextBox.Leave, AddressOf TBoxM01Leave

            ColOfMyControlInM01.Add(CurMyTextBox)
        End If

    End Sub
    ''' <summary>
    ''' Ignored while CheckCurrentTextBox is False. The selected node is written into the same four
    ''' screw boxes that TBoxM01TextChanged watches to select a node and start the calculation.
    ''' </summary>
    Private Sub Tree_VM_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles Tree_VM.AfterSelect

        If Not CheckCurrentTextBox Then Exit Sub
        Call set_SelectedTreeNodeIntoInfoBoxes(Tree_VM.SelectedNode, txt_SrTyp, txt_Kopfform, txt_dSr, txt_lSr)

    End Sub
    ''' <summary>
    ''' Holds the node last found under the mouse, so the tooltip is changed only when the pointer
    ''' moves to another node.
    ''' </summary>
    Private cNode As TreeNode
    Private Sub tree_VM_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Tree_VM.MouseMove
        ' ###########################################################################################################################
        ' Funktion zur Handhzabung des Tooltips des Treeviews
        ' '
        ' CHANGE Date: 07.04.2006

        Dim NodeIndex As Integer                            '
        Dim ClickedNode As TreeNode

        ClickedNode = Tree_VM.GetNodeAt(Tree_VM.PointToClient(Control.MousePosition))
        ' Off every node, cNode is only reset to Nothing and the tooltip currently shown is left
        ' as it is.
        If IsNothing(ClickedNode) Then
            If Not CBool(ClickedNode Is cNode) Then cNode = ClickedNode
        Else
            If Not CBool(ClickedNode Is cNode) Then
                ' A numeric Tag is an index into SrListe. A node with any other Tag clears every
                ' tooltip of frmMainMDI.ToolTip.
                If IsNumeric(ClickedNode.Tag) Then
                    ' The numeric Tag is converted implicitly to an Integer and must be a valid
                    ' index into SrListe.
                    NodeIndex = ClickedNode.Tag
                    If SrListe(NodeIndex).ToolTipText <> "" Then
                        frmMainMDI.ToolTip.SetToolTip(Me.Tree_VM, SrListe(NodeIndex).ToolTipText)
                    Else : frmMainMDI.ToolTip.RemoveAll()
                    End If

                    cNode = ClickedNode
                Else : frmMainMDI.ToolTip.RemoveAll()
                    cNode = ClickedNode
                End If
            End If
        End If

    End Sub
    ''' <summary>
    ''' The picture takes the full height of the main window's panel and its width less 325 pixels.
    ''' Changing its size raises PicSystemImage.Resize, which rescales the image.
    ''' </summary>
    Private Sub frm_Modul01_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        PicSystemImage.Height = frmMainMDI.MainMDI_Panel1.Height
        PicSystemImage.Width = frmMainMDI.MainMDI_Panel1.Width - 325
    End Sub
    ''' <summary>
    ''' NameOfCurTBox names the box being edited from Enter until TBoxM01Leave empties it again.
    ''' </summary>
    Private Sub TBoxM01Enter(ByVal sender As System.Object, ByVal e As System.EventArgs)
        '*******************************************************************************
        'Check Booleam variable bColorChanged to change back color to default
        'CHANGE : 10.02.2009 CODE-ÜBERARBEITUNG (Procedur von Tagangabe entkernt)
        '
        Dim CurControl As MyTextBox = CType(sender, MyTextBox)
        NameOfCurTBox = CurControl.Name
        TextBoxesEnter(CurControl)
    End Sub
    ''' <summary>
    ''' Order of work: TextBoxesChange for every box except txt_Pakete. Then, while
    ''' CheckCurrentTextBox is True, updates by input type, and a node selection and calculation
    ''' once all four screw boxes are filled. Then the error mark. Then the reset of the screw
    ''' selection for other edits. Last, the panel button colour of the box's group.
    ''' </summary>
    Private Sub TBoxM01TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' ###########################################################################################################################
        ' SET Value if Textbox or Link OptionButtons
        '
        ' CHANGE Date: 03.01.2008

        Dim CurControl As MyTextBox = CType(sender, MyTextBox)
        Dim trueInt As Boolean = True
        Dim isEnabled As Boolean

        If CurControl.Name <> "txt_Pakete" Then TextBoxesChange(CurControl)

        ' EINGABE_ZAHL is direct user input and updates the calculation. Every other type only
        ' rereads the text parameters.
        If CheckCurrentTextBox Then
            Select Case CurControl.InputTyp
                ' Nur für Benutzereingabe (updating berechnung), nicht für andere Controls
                Case EINGABE_ZAHL
                    ' ****  ACHTUNG ACHTUNG  ****
                    ' wenn opt42 gewählt ist und txt_Sig10 = a Then schreibe fehlermeldung
                    ' Fehlermeldung soll dann rot und blinkend im Ausgabefenster erscheinen
                    If (CurControl.Name = "txt_HueNN" Or CurControl.Name = "txt_s") Then
                        ' Outside zone "0", the snow value is computed again and written into
                        ' txt_s. In zone "0", the typed txt_s value is read back instead.
                        If NachweisM01.Berechnung.Schnee.Zone <> "0" Then           ' bei Zone 0 (manuelle eingabe) funktion überspung.
                            Call get_ParameterSchnee()
                            Call get_Schneelast_DIN1055T5_2005(NachweisM01.Berechnung.Schnee)      '  Schneelast Nach DIN 1055
                            txt_s.Text = (1.0E+07F * NachweisM01.Berechnung.Schnee.sk).ToString("0")
                        Else
                            ' This reverses the scaling in optSchneelast_Changed: "850" becomes
                            ' 0.000085.
                            NachweisM01.Berechnung.Schnee.sk = CSng(Val(txt_s.Text) / 1.0E+07)
                        End If


                        ' When txt_HueNN is above 1500, the special case opt_s6 is forced and
                        ' opt_s1 to opt_s5 are locked. If txt_s is empty, it gets error 101 so a
                        ' value must be typed in.
                        If Val(txt_HueNN.Text) > 1500 Then
                            opt_s6.Checked = True
                            If txt_s.Text = "" Then
                                txt_s.ErrorNr = 101
                                SET_ErrorProvider(txt_s, txt_s.ErrorNr)
                                Call continueCheck(txt_s.GrpIndex)
                            End If
                            isEnabled = False
                        Else
                            isEnabled = True
                        End If
                        opt_s1.Enabled = isEnabled
                        opt_s2.Enabled = isEnabled
                        opt_s3.Enabled = isEnabled
                        opt_s4.Enabled = isEnabled
                        opt_s5.Enabled = isEnabled

                    End If

                    ' Set qWind Value von Hoehenunterschied
                    If CurControl.Name = "txt_optHoehe" Then
                        ' Falls es kein Windprofil für eine Höhe 0m gibt, so gib es keine Windprofil, obwohl eine Höhe vorhanden ist
                        If Val(get_SelectedRadioButton(grp24).Tag) <> 0 Then Call qWind_schreiben()
                    End If

                    If CurControl.Name = "txt_E_Dae" Then
                        ' Without insulation, txt_E_Dae never keeps an error mark, whatever is
                        ' typed.
                        If opt41.Checked Then
                            txt_E_Dae.ErrorNr = 0
                            SET_ErrorProvider(txt_E_Dae, txt_E_Dae.ErrorNr)
                            continueCheck(txt_E_Dae.GrpIndex)
                        End If
                    End If
                    If CurControl.Name = "txt_Sig10" Then
                        If opt41.Checked Then
                            CurControl.Text = ""
                        End If

                        ' With insulation, a Sig10 value below 0.05 gets error 2, but only when no
                        ' other error is already set on the box.
                        If trueInt And opt42.Checked And txt_Sig10.ErrorNr = 0 And Val(txt_Sig10.Text) < 0.05 Then
                            txt_Sig10.ErrorNr = 2
                            SET_ErrorProvider(txt_Sig10, txt_Sig10.ErrorNr)
                            continueCheck(txt_Sig10.GrpIndex)
                        End If
                        If opt41.Checked = True Then
                            txt_Sig10.ErrorNr = 0
                            SET_ErrorProvider(txt_Sig10, txt_Sig10.ErrorNr)
                            continueCheck(txt_Sig10.GrpIndex)
                        End If
                    End If

                    ' Without insulation, txt_E_Dae is emptied again after every edit.
                    If opt41.Checked = True And CurControl.Name = "txt_E_Dae" Then
                        CurControl.Text = ""
                    End If

                    If CurControl.Name = "txt_Pakete" Then
                        ' Val keeps only the leading number. The same value is stored in
                        ' NachweisM01 and, as whole-number text, in OutputVariables under
                        ' "nPakete".
                        NachweisM01.nPakete = Val(txt_Pakete.Text)
                        OutputVariables("nPakete") = NachweisM01.nPakete.ToString("0")
                    End If

                    ' Default
                Case Else
                    ' Non-numeric input types only reread the text parameters and do not trigger
                    ' any of the updates above.
                    Call get_TextEingabeParameter()
            End Select


            ' check
            If (CurControl.Name = "txt_SrTyp" Or CurControl.Name = "txt_Kopfform" Or _
                CurControl.Name = "txt_dSr" Or CurControl.Name = "txt_lSr") And _
               Not (txt_SrTyp.Text = "" Or txt_Kopfform.Text = "" Or _
                    txt_dSr.Text = "" Or txt_lSr.Text = "") Then

                ' This local cNode hides the field of the same name; the tooltip field is not
                ' changed here.
                Dim cNode As TreeNode = get_TreeNodeToBeSelected(Tree_VM, txt_SrTyp, txt_Kopfform, txt_dSr, txt_lSr)
                If Not IsNothing(cNode) Then
                    cNode.EnsureVisible()
                    Tree_VM.SelectedNode = cNode

                    If Not CalculationDone Then
                        Cursor = Cursors.WaitCursor
                        NachweisM01.Eingabe = get_EingabeParameter()
                        ' The first entry of dd_SelVM passes an empty string; any other entry
                        ' passes the selected item itself.
                        Call Nachweis_M01_ForAllScrews(NachweisM01, IIf(dd_SelVM.SelectedIndex = 0, "", dd_SelVM.SelectedItem))
                        CalculationDone = True
                        Call CheckMainNodes(Tree_VM)
                        Cursor = Cursors.Default
                    End If
                End If
            End If

        End If     'IF  CheckCurrentTextBox = True Then

        ' EINGABE_PARA boxes get no error mark.
        If Not CurControl.InputTyp = EINGABE_PARA Then SET_ErrorProvider(CurControl, CurControl.ErrorNr)
        ' Any edit outside EINGABE_TEXT boxes, txt_Pakete and the four screw boxes clears the screw
        ' selection, collapses the tree and marks the results stale. The four boxes are exempt
        ' here, so clearing them on the next line does not start this reset again.
        If Not (CurControl.InputTyp = EINGABE_TEXT Or CurControl.Name = "txt_Pakete" Or _
            CurControl.Name = "txt_dSr" Or CurControl.Name = "txt_lSr" Or CurControl.Name = "txt_SrTyp" Or _
            CurControl.Name = "txt_Kopfform") Then
            txt_dSr.Text = "" : txt_lSr.Text = "" : txt_Kopfform.Text = "" : txt_SrTyp.Text = ""
            Tree_VM.CollapseAll()
            CalculationDone = False
        End If

        ' A GrpIndex of 0 means the box belongs to no group, so no panel button is recoloured.
        If CurControl.GrpIndex <> 0 Then continueCheck(CurControl.GrpIndex)

    End Sub
    Private Sub TBoxM01Leave(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' ###########################################################################################################################
        ' SET Value if Textbox or Link OptionButtons
        '
        ' CHANGE Date: 06.03.2008

        Dim CurControl As MyTextBox = CType(sender, MyTextBox)
        TextBoxesLeave(CurControl)
        ' Emptying NameOfCurTBox marks that no box is being edited.
        NameOfCurTBox = ""
    End Sub
    ''' <summary>
    ''' Group n uses entry n - 1 of ColOfPanelButtons; if that lookup fails, the method ends without
    ''' changes. The first four buttons must all be green to enable btn_P05, and btn_P06 also needs
    ''' the fifth one green. Example: buttons 1–4 green and 5 red enable btn_P05 but disable
    ''' btn_P06.
    ''' </summary>
    Private Sub continueCheck(ByVal CurGrpindex As Int32)
        Dim CurButton As Button
        Dim myDag As Int32
        Dim TrueCheck, TrueCheck01 As Boolean

        Try
            CurButton = CType(ColOfPanelButtons(CurGrpindex - 1), Button)
        Catch : Exit Sub
        End Try

        If check_IfIndexGrpIsOK(CurGrpindex, ColOfMyControlInM01) = True Then
            CurButton.ImageIndex = 0                        ' Grün -> Ergbnis ist OK
        Else
            CurButton.ImageIndex = 1                        ' Rot  -> Check Abschnitt noch nicht OK
        End If

        TrueCheck = True
        TrueCheck01 = True

        For myDag = 1 To 4
            CurButton = CType(ColOfPanelButtons(myDag - 1), Button)
            If CurButton.ImageIndex = 1 Then
                TrueCheck = False : TrueCheck01 = False
                Exit For
            End If
        Next myDag
        CurButton = CType(ColOfPanelButtons(4), Button)                 ' Dach/dacheindeckung
        If CurButton.ImageIndex = 1 Then TrueCheck01 = False

        btn_P05.Enabled = TrueCheck
        btn_P06.Enabled = TrueCheck01

    End Sub
#End Region


#Region "Output"
    ''' <summary>
    ''' Works only while panel 6 is shown. It fills the output values for the node selected in
    ''' Tree_VM, whose Tag must be numeric. It then loads one text template by a fixed key and draws
    ''' it into SoluBMP. With no node selected, or no row for that key, the lookups raise an
    ''' exception.
    ''' </summary>
    Private Sub ShowSolutions()
        If CurPanelNr = 6 Then
            Cursor = Cursors.WaitCursor
            Dim sg As Graphics = Graphics.FromImage(SoluBMP)
            Call InitialisizeBITMAP(SoluBMP)

            Call set_OutputVariablesM01(NachweisM01, CType(Tree_VM.SelectedNode.Tag, Int32))

            Dim sSql As String = "SELECT TextCode FROM Tab_TextCodeForOutput WHERE TextKey='M01-D-DIN1052-08sh';"
            Dim dTable As DataTable = DBCommands.getDataTableFromDB(sSql, DBCom.ConProgrDB)
            Dim CurRow As DataRow = dTable.Rows(0)
            Dim s As String = CType(CurRow("TextCode"), String)

            ' The bitmap is cleared with PicErgebnis's background before drawing, and the Graphics
            ' object is disposed once drawing is done.
            sg.Clear(PicErgebnis.BackColor)
            SendOutputToDisplay(sg, s)
            sg.Dispose()

            PicErgebnis.Refresh()
            Cursor = Cursors.Default
        End If

    End Sub
#End Region

    ''' <summary>
    ''' Rescales from the same source picture and in the same way as optDaemmstoff_Changed. It is
    ''' skipped while NachweisM01.Optimieren is True or before any image is set. The old image is
    ''' disposed only when it is not one of the two source images, which stay in use for later
    ''' rescaling.
    ''' </summary>
    Private Sub PicSystemImage_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles PicSystemImage.Resize
        ' ###########################################################################################################################
        ' change bitmap size of current Panel
        '
        Dim bmp As Bitmap
        Dim newBMPSize As New Size
        Dim ProportRatio, ProportRatioH As Single

        If NachweisM01.Optimieren = True Then Exit Sub
        If PicSystemImage.Image Is Nothing Then Exit Sub

        If opt41.Checked = True Then
            bmp = CType(picbox_V2.Image, Bitmap)
        Else
            bmp = CType(picbox_V0.Image, Bitmap)
        End If

        '--- picSysml.Image ---
        ProportRatio = CSng(PicSystemImage.Width / bmp.Width)
        ProportRatioH = CSng(PicSystemImage.Height / bmp.Height)
        If ProportRatio < ProportRatioH Then                                ' take smallest ratio
            ProportRatioH = ProportRatio
        Else
            ProportRatio = ProportRatioH
        End If

        newBMPSize.Width = CType(ProportRatio * bmp.Width, Int32) '  New Width  of Picture
        newBMPSize.Height = CType(ProportRatioH * bmp.Height, Int32) '  New Height of Picture

        If newBMPSize.Width = 0 Or newBMPSize.Height = 0 Then Exit Sub
        Dim oldImage As Image = PicSystemImage.Image
        PicSystemImage.Image = New Bitmap(bmp, newBMPSize)
        If oldImage IsNot picbox_V0.Image AndAlso oldImage IsNot picbox_V2.Image Then oldImage.Dispose()

    End Sub

    ''' <summary>
    ''' GlobalString01 carries a start value into DialogInitialisieren and brings its result back.
    ''' For btn_21, an OK with a non-empty result checks the grp24 button whose Tag equals that
    ''' result. For every other button, the result is split at the first "|": the part before it
    ''' picks the grp32 button by Tag, and the part after it sets chk_31 and builds txt_Zusatz.
    ''' </summary>
    Private Sub btnDiBT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' ###########################################################################################################################
        ' Show Dialog formula

        Dim CurButton As Button = CType(sender, Button)
        GLobalLocation = frmMainMDI.Location
        If CurButton.Name = "btn_21" Then
            GlobalString01 = "4"
            Dim myDialog As DialogResult = DialogInitialisieren("eksM910")

            If myDialog = System.Windows.Forms.DialogResult.OK And GlobalString01 <> "" Then
                Dim cCotnrol As Control
                For Each cCotnrol In grp24.Controls
                    If TypeOf cCotnrol Is RadioButton Then
                        Dim cRadioButton As RadioButton = CType(cCotnrol, RadioButton)
                        If cRadioButton.Tag = GlobalString01 Then
                            cRadioButton.Checked = True
                            Exit Sub
                        End If
                    End If
                Next cCotnrol
            End If

        Else
            '--- DOPPELWINKEL --- 
            GlobalString01 = "5"
            Dim myDialog As DialogResult = DialogInitialisieren("eksM911")
            ' The result must contain "|". With none, PosAbst is 0 and Mid gets a length of -1,
            ' which raises an exception.
            Dim PosAbst As Int32 = InStr(GlobalString01, "|")
            Dim CurString As String

            If myDialog = System.Windows.Forms.DialogResult.OK And GlobalString01 <> "" Then
                Dim cCotnrol As Control
                For Each cCotnrol In grp32.Controls
                    If TypeOf cCotnrol Is RadioButton Then
                        Dim cRadioButton As RadioButton = CType(cCotnrol, RadioButton)
                        If cRadioButton.Tag = Mid(GlobalString01, 1, PosAbst - 1) Then      ' M349  
                            cRadioButton.Checked = True
                            ' Takes everything after the "|", e.g. "A|F1V850" gives "F1V850".
                            CurString = Mid(GlobalString01, PosAbst + 1, Len(GlobalString01) - PosAbst)

                            txt_Zusatz.Text = ""
                            ' "F1" checks chk_31 and starts the text. "F2" and "V" each append
                            ' their part after ", ". The part after the first "V" is shown as a
                            ' value: "F1V850" gives the F1 text followed by ", sk=850 N/m²".
                            If InStr(CurString, "F1") > 0 Then              ' Tür in Fahrtrichtung offen
                                chk_31.Checked = True
                                txt_Zusatz.Text = DBCom.get_TextByTextID("01txt31F1", Sprache.LandesKennungInput)
                            Else
                                chk_31.Checked = False
                            End If
                            If InStr(CurString, "F2") > 0 Then
                                txt_Zusatz.Text = IIf(txt_Zusatz.Text = "", "", txt_Zusatz.Text & ", ") & DBCom.get_TextByTextID("01txt31F2", Sprache.LandesKennungInput)
                            End If

                            If InStr(CurString, "V") > 0 Then               ' Staueffekt von parallel zu Windrichtung stehenden Dächern
                                txt_Zusatz.Text = IIf(txt_Zusatz.Text = "", "", txt_Zusatz.Text & ", ") & "sk=" & Mid(CurString, InStr(CurString, "V") + 1, Len(CurString) - InStr(CurString, "V")) & " N/m²"
                            End If
                            Exit Sub
                        End If
                    End If
                Next cCotnrol
            End If
        End If

    End Sub
End Class
