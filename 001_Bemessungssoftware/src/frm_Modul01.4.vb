' Handles the input controls of the frm_Modul01 form. Radio buttons copy the name of the checked
' button into hidden text boxes, and they enable or fill the input boxes that depend on them.
' Every MyTextBox found by DEFINE_LokalHandler gets Enter, TextChanged and Leave handlers. The
' TextChanged handler recomputes derived values such as snow load, area and wind, and it starts
' the calculation for all screws once the four screw fields name a node in Tree_VM. Any other
' numeric change clears that screw selection and CalculationDone, so the next selection calculates
' again. continueCheck turns error numbers into panel-button icons and decides whether btn_P05 and
' btn_P06 are enabled.
#Region "Imports"
Imports VB = Microsoft.VisualBasic
Imports OleDb
Imports TXTextControl
Imports Bemessungssoftware.UpdateVerwalten
Imports Bemessungssoftware.LoadCombinations
Imports Bemessungssoftware.MatrixAlgebra
Imports System.Drawing.Drawing2D
Imports AllgemeineRoutinen.AllgemeineRoutinenClass
Imports Bemessungssoftware.CSections
Imports Bemessungssoftware.Profile
Imports Bemessungssoftware.EinwirkungsKombi
Imports System.Runtime.CompilerServices
Imports Bemessungssoftware.DatenbankZugriff
Imports Bemessungssoftware.NachweiseMain
Imports Bemessungssoftware.EN1993_1_8_Tab
Imports MyDBCom.DBCommands
#End Region

Partial Public Class frm_Modul01
    Inherits System.Windows.Forms.Form


#Region "Control Ereignis"
#Region "optEigenlast_Changed-sometimes modified by system (original name: optEigenlast_changed)"
    ''' <summary>
    ''' Writes txt_gText and txt_g from the sender whether or not it is checked. opt_g4 empties and
    ''' enables both boxes for free entry. Any other button fills them from its caption and Tag and
    ''' locks them.
    ''' </summary>
    Private Sub optEigenlast_Changed(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim CurButton As System.Windows.Forms.RadioButton
        Dim txt As String
        Dim Tag As String
        Dim boo As Boolean

        If sender Is Nothing Then Exit Sub
        If Not TypeOf (sender) Is System.Windows.Forms.RadioButton Then Exit Sub

        CurButton = sender
        ' txt_optg is written only when the sender is checked and the name differs, so it always
        ' holds the name of the selected button.
        If CurButton.Checked = True And Not txt_optg.Text = CurButton.Name Then
            txt_optg.Text = CurButton.Name
        End If

        If CurButton.Name = "opt_g4" Then
            txt = ""
            Tag = ""
            boo = True
        Else
            txt = CurButton.Text
            ' Mid is 1-based, so this drops the first 16 characters of the caption; a 20-character
            ' caption leaves its last 4 characters.
            txt = Mid(txt, 17)
            Tag = CurButton.Tag
            boo = False
        End If

        txt_gText.Text = txt
        txt_gText.Enabled = boo

        txt_g.Text = Tag
        txt_g.Enabled = boo

        RadioButtonCheckedChanced(CurButton)
    End Sub
#End Region

#Region "optSchneelast_Changed-sometimes modified by system (original name: optSchneelast_Changed)"
    ''' <summary>
    ''' opt_s6 empties and unlocks txt_s for manual entry. Every other zone button recomputes the
    ''' snow parameters and shows the locked, scaled sk value.
    ''' </summary>
    Private Sub optSchneelast_Changed(ByVal sender As Object, ByVal e As System.EventArgs)


        Dim CurButton As System.Windows.Forms.RadioButton
        Dim Tag As String 'Wert des QuellObjekts
        Dim boo As Boolean

        If sender Is Nothing Then Exit Sub
        If Not TypeOf (sender) Is System.Windows.Forms.RadioButton Then Exit Sub

        CurButton = sender
        If CurButton.Checked = True And Not txt_opts.Text = CurButton.Name Then
            txt_opts.Text = CurButton.Name
        End If


        If CurButton.Name = "opt_s6" Then
            Tag = ""
            boo = True
        Else
            get_ParameterSchnee()
            ' sk is shown times 10,000,000 with no decimals: sk = 0.000000912 gives "9". The
            ' TextChanged handler divides by the same factor when it reads a manual value back.
            Tag = (NachweisM01.Berechnung.Schnee.sk * 10000000).ToString("0")
            boo = False
        End If

        txt_s.Text = Tag
        txt_s.Enabled = boo

        RadioButtonCheckedChanced(CurButton)
    End Sub

#End Region

#Region "optDaemmstoff_Changed-sometimes modified by system (original name: optDaemmstoff_Changed)"
    ''' <summary>
    ''' opt41 clears and locks the txt_E_Dae and txt_Sig10 inputs, forces material 1 and shows
    ''' picbox_V1B. Any other choice validates and unlocks both inputs, selects opt51A and shows
    ''' picbox_V2B. opt51A to opt51C are usable only while opt41 is checked. The chosen picture is
    ''' then scaled into PicSystemImage.
    ''' </summary>
    Private Sub optDaemmstoff_Changed(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim CurButton As System.Windows.Forms.RadioButton
        Dim boo As Boolean
        Dim PictureToShow As Bitmap
        Dim dummy_sizef As System.Drawing.Size

        If sender Is Nothing Then Exit Sub
        If Not TypeOf (sender) Is System.Windows.Forms.RadioButton Then Exit Sub

        Dim newWidth As Single
        Dim newHeight As Single

        CurButton = sender

        If CurButton.Checked = True And Not txt_opt4.Text = CurButton.Name Then
            txt_opt4.Text = CurButton.Name
        End If

        If opt41.Checked Then
            boo = False
            txt_E_Dae.Text = ""
            txt_Sig10.Text = ""
            txt_E_Dae.ErrorNr = 0
            txt_Sig10.ErrorNr = 0
            ' Material 1 is selected before opt_Mat2GL is disabled, so a disabled button cannot
            ' stay the selected material.
            If opt_Mat2GL.Checked Then opt_Mat1GL.Checked = True

            opt_Mat2GL.Enabled = False
            P_GL_OSB.Enabled = False

            PictureToShow = picbox_V1B.Image

        Else
            boo = True
            Call Check_InputTextBox(txt_E_Dae)
            Call Check_InputTextBox(txt_Sig10)

            opt_Mat2GL.Enabled = True

            PictureToShow = picbox_V2B.Image
            opt51A.Checked = True
        End If

        opt51A.Enabled = Not boo
        opt51B.Enabled = Not boo
        opt51C.Enabled = Not boo

        txt_E_Dae.Enabled = boo
        txt_Sig10.Enabled = boo
        SET_ErrorProvider(txt_E_Dae, txt_E_Dae.ErrorNr)
        SET_ErrorProvider(txt_Sig10, txt_Sig10.ErrorNr)
        ' Refreshes the panel button of the group that holds txt_E_Dae, since its error numbers
        ' may just have changed.
        Call continueCheck(txt_E_Dae.GrpIndex)

        RadioButtonCheckedChanced(CurButton)

        ' Scales by the smaller of the two ratios so the picture fits without distortion. A
        ' 765x355 box and a 1000x500 picture give ratios 0.765 and 0.71; 0.71 is used, giving
        ' 710x355.
        newWidth = PicSystemImage.Width / PictureToShow.Width
        newHeight = PicSystemImage.Height / PictureToShow.Height

        If newWidth < newHeight Then
            newHeight = newWidth
        Else
            newWidth = newHeight
        End If
        ' Size takes whole pixels, so the scaled Single values are converted to integers here.
        dummy_sizef.Width = newWidth * PictureToShow.Width
        dummy_sizef.Height = newHeight * PictureToShow.Height

        ' The picture is not redrawn while NachweisM01.Optimieren is set. The previous picture is
        ' disposed only when it is not one of the two source images, which stay in use by
        ' picbox_V1B and picbox_V2B.
        If Not NachweisM01.Optimieren Then
            Dim OldSystemImage As Drawing.Image = PicSystemImage.Image
            PicSystemImage.Image = New Bitmap(PictureToShow, dummy_sizef)
            If OldSystemImage IsNot Nothing AndAlso OldSystemImage IsNot picbox_V1B.Image AndAlso OldSystemImage IsNot picbox_V2B.Image Then OldSystemImage.Dispose()
            PicSystemImage.Refresh()
        End If
    End Sub
#End Region

    ''' <summary>
    ''' Material 1 enables P_GL_NH, disables P_GL_OSB and resets that panel to opt_GL21. Material 2
    ''' does the reverse and resets P_GL_NH to opt_GL11.
    ''' </summary>
    Private Sub optMatGL_Changed(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim CurButton As System.Windows.Forms.RadioButton

        If sender Is Nothing Then Exit Sub
        If Not TypeOf (sender) Is System.Windows.Forms.RadioButton Then Exit Sub

        CurButton = sender
        If CurButton.Checked = True And Not txt_optGLMat.Text = CurButton.Name Then
            txt_optGLMat.Text = CurButton.Name
        End If

        If opt_Mat1GL.Checked Then
            P_GL_OSB.Enabled = False
            opt_GL21.Checked = True
            P_GL_NH.Enabled = True
            ' Setting Checked to True on a button that is already checked raises no change event,
            ' so the selected font is applied directly in that case.
            If opt_GL11.Checked Then
                set_FontSelectedControl(opt_GL11, True)
            Else
                opt_GL11.Checked = True
            End If

        Else
            P_GL_NH.Enabled = False
            opt_GL11.Checked = True
            P_GL_OSB.Enabled = True
            If opt_GL21.Checked Then
                set_FontSelectedControl(opt_GL21, True)
            Else
                opt_GL21.Checked = True
            End If
        End If

        RadioButtonCheckedChanced(CurButton)
    End Sub

    ''' <summary>
    ''' Every button except opt_GL15 fills the two dimension boxes from its Tag and locks them.
    ''' Characters 1–3 go to txt_bGL and characters 5–7 go to txt_hGL, so a Tag of "080/160" gives
    ''' 80 and 160. opt_GL15 unlocks both boxes for free entry.
    ''' </summary>
    Private Sub optGL1_Changed(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim CurButton As System.Windows.Forms.RadioButton
        Dim boo As Boolean

        If sender Is Nothing Then Exit Sub
        If Not TypeOf (sender) Is System.Windows.Forms.RadioButton Then Exit Sub

        CurButton = sender

        If CurButton.Checked = True And Not txt_optGL1.Text = CurButton.Name Then
            txt_optGL1.Text = CurButton.Name
        End If

        RadioButtonCheckedChanced(CurButton)

        If Not CurButton.Name = "opt_GL15" Then
            boo = False
            txt_hGL.Text = Val(Mid(CurButton.Tag, 5, 3))
            txt_bGL.Text = Val(Mid(CurButton.Tag, 1, 3))
        Else
            boo = True
        End If
        txt_bGL.Enabled = boo
        txt_hGL.Enabled = boo
    End Sub

    ''' <summary>
    ''' Only records which button of this group is checked.
    ''' </summary>
    Private Sub optGL2_Changed(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim CurButton As System.Windows.Forms.RadioButton

        If sender Is Nothing Then Exit Sub
        If Not TypeOf (sender) Is System.Windows.Forms.RadioButton Then Exit Sub
        CurButton = sender

        If CurButton.Checked = True And Not txt_optGL2.Text = CurButton.Name Then
            txt_optGL2.Text = CurButton.Name
        End If
        RadioButtonCheckedChanced(CurButton)


    End Sub

#Region "Control Ereignis"
    ''' <summary>
    ''' Walks the control tree depth-first, children before the parent. Each MyTextBox gets the
    ''' three handlers and is added to ColOfMyControlInM01, which continueCheck checks. AddHandler
    ''' does not remove earlier handlers, so a second run over the same controls would attach every
    ''' handler twice.
    ''' </summary>
    Private Sub DEFINE_LokalHandler(ByVal CurControl As Control)

        Dim CurrentControl As Control
        Dim myTextBox As MyControls.MyTextBox

        ' A non-zero Count converts to True, so leaf controls skip the recursion.
        If CurControl.Controls.Count Then
            For Each CurrentControl In CurControl.Controls
                Call DEFINE_LokalHandler(CurrentControl)
            Next
        End If

        ' check if control is MyTextBox
        If TypeOf CurControl Is MyControls.MyTextBox Then
            myTextBox = CurControl
            AddHandler myTextBox.Enter, AddressOf TBoxM01Enter
            AddHandler myTextBox.TextChanged, AddressOf TBoxM01TextChanged
            AddHandler myTextBox.Leave, AddressOf TBoxM01Leave
            ColOfMyControlInM01.Add(myTextBox)
        End If


    End Sub
#End Region

#End Region

#Region "Tree_VM_AfterSelect-sometimes modified by system (original name: Tree_VM_AfterSelect)"
    ''' <summary>
    ''' The info boxes are filled only while CheckCurrentTextBox is True.
    ''' </summary>
    Private Sub Tree_VM_AfterSelect(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles Tree_VM.AfterSelect

        If CheckCurrentTextBox Then set_SelectedTreeNodeIntoInfoBoxes(Tree_VM.SelectedNode, txt_SrTyp, txt_Kopfform, txt_dSr, txt_lSr)

    End Sub
#End Region

#Region "tree_VM_MouseMove-sometimes modified by system (original name: tree_VM_MouseMove)"
    ''' <summary>
    ''' Holds the node last under the mouse, so the tooltip changes only when the pointer moves onto
    ''' a different node.
    ''' </summary>
    Private OldNode As TreeNode

    Private Sub tree_VM_MouseMove(sender As Object, e As MouseEventArgs) Handles Tree_VM.MouseMove
        Dim NewNode As TreeNode
        Dim ToolIndex As Integer

        ' MousePosition is in screen coordinates and is converted to tree coordinates first.
        ' GetNodeAt returns Nothing over empty space.
        NewNode = Me.Tree_VM.GetNodeAt(Me.Tree_VM.PointToClient(Control.MousePosition))

        If IsNothing(NewNode) Then
            If Not NewNode Is OldNode Then
                OldNode = NewNode
            End If

        Else
            If Not NewNode Is OldNode Then
                ' A numeric Tag is an index into SrListe. An empty ToolTipText, or a non-numeric
                ' Tag, removes all tooltips of the shared frmMainMDI.ToolTip.
                If IsNumeric(NewNode.Tag) Then
                    ToolIndex = NewNode.Tag
                    If Not SrListe(ToolIndex).ToolTipText = "" Then
                        frmMainMDI.ToolTip.SetToolTip(Me.Tree_VM, SrListe(ToolIndex).ToolTipText)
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
#End Region

#Region "frm_Modul01_Resize-sometimes modified by system (original name: frm_Modul01_Resize)"
    ''' <summary>
    ''' The picture takes the full client width, at least 765, and the client height minus 270, at
    ''' least 355. MainPanelM01 sits directly below it. A 1200x800 client gives 1200x530 with the
    ''' panel at 530; a height of 600 gives 330, which is raised to 355.
    ''' </summary>
    Private Sub frm_Modul01_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        PicSystemImage.Width = Math.Max(765, Me.ClientSize.Width)
        PicSystemImage.Height = Math.Max(355, Me.ClientSize.Height - 270)
        Me.MainPanelM01.Top = PicSystemImage.Height
        PicSystemImage.Invalidate()
    End Sub
#End Region

#Region "TBox Ereignis"
#Region "TBoxM01Enter-sometimes modified by system (original name: TBoxM01Enter)"
    ''' <summary>
    ''' NameOfCurTBox keeps the focused box's name until TBoxM01Leave clears it. The picture is
    ''' invalidated so it repaints with the new value.
    ''' </summary>
    Private Sub TBoxM01Enter(sender As Object, e As EventArgs)

        Dim CurMyTextBox As MyControls.MyTextBox
        CurMyTextBox = sender

        NameOfCurTBox = CurMyTextBox.Name

        PicSystemImage.Invalidate()
        TextBoxesEnter(CurMyTextBox)
    End Sub
#End Region

#Region "TBoxM01TextChanged-sometimes modified by system (original name: TBoxM01TextChanged)"
    Private Sub TBoxM01TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim boo As Boolean

        Dim CurMyTextBox As MyControls.MyTextBox
        CurMyTextBox = sender

        Dim EmptyPanelBtn As Boolean = True

        ' txt_Pakete is the only box kept out of TextBoxesChange.
        If Not CurMyTextBox.Name = "txt_Pakete" Then
            TextBoxesChange(CurMyTextBox)
        End If

        ' All recalculation below runs only while CheckCurrentTextBox is True. The flag is cleared
        ' while this handler rewrites a box itself.
        If CheckCurrentTextBox Then
            If CurMyTextBox.InputTyp = EINGABE_ZAHL Then

                If CurMyTextBox.Name = "txt_HueNN" Or CurMyTextBox.Name = "txt_s" Then
                    ' Zone "0" takes the typed txt_s value back into sk. Any other zone recomputes
                    ' sk and overwrites txt_s. That write raises this handler again for txt_s, but
                    ' it yields the same text, so the recursion stops.
                    If Not NachweisM01.Berechnung.Schnee.Zone = "0" Then
                        get_ParameterSchnee()
                        Call get_Schneelast_DIN1055T5_2005(NachweisM01.Berechnung.Schnee)
                        txt_s.Text = (NachweisM01.Berechnung.Schnee.sk * 10000000).ToString("0")
                    Else
                        NachweisM01.Berechnung.Schnee.sk = Val(txt_s.Text) / 10000000
                    End If

                    ' Above 1500, only manual entry (opt_s6) stays usable. An empty txt_s is then
                    ' flagged with error 101.
                    If Val(txt_HueNN.Text) > 1500 Then
                        opt_s6.Checked = True
                        If txt_s.Text = "" Then
                            txt_s.ErrorNr = 101
                            SET_ErrorProvider(txt_s, txt_s.ErrorNr)
                            Call continueCheck(txt_s.GrpIndex)
                        End If

                        boo = False

                    Else
                        boo = True
                    End If
                    opt_s1.Enabled = boo
                    opt_s2.Enabled = boo
                    opt_s3.Enabled = boo
                    opt_s4.Enabled = boo
                    opt_s5.Enabled = boo
                End If

                If CurMyTextBox.Name = "txt_lSp" Or CurMyTextBox.Name = "txt_lTraufe" Then

                    ' The area is txt_lSp times txt_lTraufe, doubled while opt24 is checked.
                    ' Values 10 and 5 give 50, or 100 with opt24. The result is formatted with
                    ' txt_A.Format.
                    If opt24.Checked Then
                        txt_A.Text = KommaInPunkt((Val(txt_lSp.Text) * 2 * Val(txt_lTraufe.Text)).ToString(txt_A.Format))
                    Else
                        txt_A.Text = KommaInPunkt((Val(txt_lSp.Text) * 1 * Val(txt_lTraufe.Text)).ToString(txt_A.Format))
                    End If
                End If

                If CurMyTextBox.Name = "txt_E_Dae" Then
                    If opt41.Checked Then
                        txt_E_Dae.ErrorNr = 0
                        SET_ErrorProvider(txt_E_Dae, txt_E_Dae.ErrorNr)
                        Call continueCheck(txt_E_Dae.GrpIndex)
                    End If
                End If

                If CurMyTextBox.Name = "txt_Sig10" Then
                    If opt41.Checked Then
                        CurMyTextBox.Text = ""
                    End If

                    ' With opt42, a value below 0.05 in a box that has no error yet gets error 2.
                    If EmptyPanelBtn = True And opt42.Checked And txt_Sig10.ErrorNr = 0 And Val(txt_Sig10.Text) < 0.05 Then
                        txt_Sig10.ErrorNr = 2
                        SET_ErrorProvider(txt_Sig10, txt_Sig10.ErrorNr)
                        Call continueCheck(txt_Sig10.GrpIndex)
                    End If

                    ' With opt41 these inputs are unused, so the box is emptied and its error is
                    ' cleared.
                    If opt41.Checked Then
                        txt_Sig10.ErrorNr = 0
                        SET_ErrorProvider(txt_Sig10, txt_Sig10.ErrorNr)
                        Call continueCheck(txt_Sig10.GrpIndex)
                    End If
                End If

                ' Emptying the box raises this handler again with empty text. The error was
                ' already cleared above.
                If (opt41.Checked And CurMyTextBox.Name = "txt_E_Dae") Then
                    CurMyTextBox.Text = ""
                End If

                ' Stores the package count in NachweisM01 and in the output variables as a whole
                ' number.
                If CurMyTextBox.Name = "txt_Pakete" Then
                    NachweisM01.nPakete = Val(txt_Pakete.Text)
                    OutputVariables("nPakete") = NachweisM01.nPakete.ToString("0")
                End If

                ' An emptied dimension box is refilled from the selected P_GL_NH button's Tag, at
                ' the same positions optGL1_Changed uses. With opt_GL15 (free entry) it stays
                ' empty.
                If CurMyTextBox.Name = "txt_bGL" Then
                    If CurMyTextBox.Text = "" And opt_GL15.Checked = False Then
                        CurMyTextBox.Text = Val(Mid(get_SelectedRadioButton(P_GL_NH).Tag, 1, 3))
                    End If
                End If

                If CurMyTextBox.Name = "txt_hGL" Then
                    If CurMyTextBox.Text = "" And opt_GL15.Checked = False Then
                        CurMyTextBox.Text = Val(Mid(get_SelectedRadioButton(P_GL_NH).Tag, 5, 3))
                    End If
                End If

                ' Wind is rewritten when a zone other than opt_WLZ0 is selected and qWind is empty
                ' or zero, and whenever txt_optHoehe changes.
                If CurMyTextBox.Name = "txt_qWind" Then
                    If opt_WLZ0.Checked = False And Val(txt_qWind.Text) = 0 Then
                        qWind_schreiben()
                    End If
                End If

                If CurMyTextBox.Name = "txt_optHoehe" And opt_WLZ0.Checked = False Then qWind_schreiben()

            Else

                ' Inputs that are not number boxes (EINGABE_ZAHL) are all read through
                ' get_TextEingabeParameter.
                Call get_TextEingabeParameter()

            End If

            ' The flag is cleared around the rewrite, so the nested TextChanged skips all
            ' recalculation.
            If CurMyTextBox.Name = "txt_Kopfform" Then
                CheckCurrentTextBox = False
                CurMyTextBox.Text = KopfFormUmschluesseln(CurMyTextBox.Text)
                CheckCurrentTextBox = True
            End If


            ' Runs only when one of the four screw fields changed and all four are filled. It then
            ' selects the matching node, if there is one.
            If (CurMyTextBox.Name = "txt_SrTyp" Or CurMyTextBox.Name = "txt_Kopfform" Or CurMyTextBox.Name = "txt_dSr" Or CurMyTextBox.Name = "txt_lSr") _
                    And Not (txt_SrTyp.Text = "" Or txt_Kopfform.Text = "" Or txt_dSr.Text = "" Or txt_lSr.Text = "") Then

                Dim node As TreeNode
                node = get_TreeNodeToBeSelected(Me.Tree_VM, txt_SrTyp, txt_Kopfform, txt_dSr, txt_lSr)
                If Not IsNothing(node) Then
                    node.EnsureVisible()
                    Me.Tree_VM.SelectedNode = node

                    ' CalculationDone makes the all-screws calculation run once per input state.
                    ' It is reset below whenever another number changes.
                    If Not CalculationDone Then
                        Cursor = Cursors.WaitCursor
                        ' The input parameters are gathered fresh before the calculation.
                        ' CheckMainNodes then updates the tree from the results.
                        NachweisM01.Eingabe = get_EingabeParameter()
                        Call Nachweis_M01_ForAllScrews(NachweisM01, "")
                        CalculationDone = True
                        CheckMainNodes(Tree_VM)
                        Cursor = Cursors.Default
                    End If

                End If
            End If
        End If

        ' Parameter boxes (EINGABE_PARA) do not get their error display updated here.
        If CurMyTextBox.InputTyp <> EINGABE_PARA Then
            SET_ErrorProvider(CurMyTextBox, CurMyTextBox.ErrorNr)
        End If

        ' Any change other than a text box, txt_Pakete or one of the four screw fields clears the
        ' screw selection and CalculationDone, so no result from older inputs remains selected.
        ' The cleared boxes are excluded themselves, so clearing them does not loop.
        If Not (CurMyTextBox.InputTyp = EINGABE_TEXT Or CurMyTextBox.Name = "txt_Pakete" Or CurMyTextBox.Name = "txt_dSr" Or CurMyTextBox.Name = "txt_lSr" _
            Or CurMyTextBox.Name = "txt_SrTyp" Or CurMyTextBox.Name = "txt_Kopfform") Then
            txt_dSr.Text = ""
            txt_lSr.Text = ""
            txt_Kopfform.Text = ""
            txt_SrTyp.Text = ""
            Me.Tree_VM.CollapseAll()
            CalculationDone = False
        End If

        ' Boxes with GrpIndex 0 update no panel button.
        If Not CurMyTextBox.GrpIndex = 0 Then
            Call continueCheck(CurMyTextBox.GrpIndex)
        End If

    End Sub
#End Region

#Region "TBoxM01Leave-sometimes modified by system (original name: TBoxM01Leave)"
    ''' <summary>
    ''' Clearing NameOfCurTBox leaves no box marked as current after focus leaves.
    ''' </summary>
    Private Sub TBoxM01Leave(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim CurMyTextBox As MyControls.MyTextBox
        CurMyTextBox = sender

        TextBoxesLeave(CurMyTextBox)


        NameOfCurTBox = ""


    End Sub
#End Region

#Region "continueCheck-sometimes modified by system (original name: continueCheck)"
    ''' <summary>
    ''' The group's button is ColOfPanelButtons(GrpIndex - 1); an index outside the list returns
    ''' silently. The ImageIndex comes from the numeric Tag: with Tag 4, a valid group shows 4, or 3
    ''' while its button is checked, and an invalid group shows 5. At least five buttons must be in
    ''' the list.
    ''' </summary>
    Private Sub continueCheck(ByVal CurGrpindex As Integer)
        Dim Start As Boolean
        Dim Fin As Boolean
        Dim i As Integer
        Dim ButtonControl As RadioButton

        Try
            ButtonControl = ColOfPanelButtons.Item(CurGrpindex - 1)
        Catch
            Exit Sub
        End Try


        If check_IfIndexGrpIsOK(CurGrpindex, ColOfMyControlInM01) Then
            If (Not ButtonControl.Checked) Then
                ButtonControl.ImageIndex = Val(ButtonControl.Tag)
            Else
                ButtonControl.ImageIndex = Val(ButtonControl.Tag) - 1
            End If
        Else
            ButtonControl.ImageIndex = Val(ButtonControl.Tag) + 1
        End If


        Start = True
        Fin = True
        ' An error icon on any of the first four buttons disables both btn_P05 and btn_P06.
        For i = 1 To 4
            ButtonControl = ColOfPanelButtons.Item(i - 1)
            If ButtonControl.ImageIndex = (Val(ButtonControl.Tag) + 1) Then
                Start = False
                Fin = False
                Exit For
            End If
        Next i

        ' An error on the fifth button disables only btn_P06.
        ButtonControl = ColOfPanelButtons.Item(4)
        If ButtonControl.ImageIndex = (Val(ButtonControl.Tag) + 1) Then Fin = False

        btn_P05.Enabled = Start
        btn_P06.Enabled = Fin
    End Sub

#End Region
#End Region

    ''' <summary>
    ''' Runs only on panel 6. It fills the output variables from the selected tree node and draws
    ''' the text template into SoluBMP for PicErgebnis. A node must be selected, and the query must
    ''' return at least one row, since Rows(0) is read directly.
    ''' </summary>
    Private Sub ShowSolutions()
        Dim GetS As Graphics
        Dim textbaustein As String
        Dim curDatarow As DataRow
        Dim curDataTable As DataTable
        Dim strSelect As String


        If CurPanelNr <> 6 Then Exit Sub

        Cursor = Cursors.WaitCursor

        GetS = Graphics.FromImage(SoluBMP)
        InitialisizeBITMAP(SoluBMP)

        ''get parameters from Variantenmanager
        set_OutputVariablesM01(NachweisM01, Tree_VM.SelectedNode.Tag)

        strSelect = "SELECT TextCode FROM Tab_TextCodeForOutput WHERE TextKey='M01-D-DIN1052-08';"
        curDataTable = getDataTableFromDB(strSelect, DBCom.ConProgrDB)
        curDatarow = curDataTable.Rows(0)

        textbaustein = curDatarow.Item("TextCode")

        GetS.Clear(PicErgebnis.BackColor)
        SendOutputToDisplay(GetS, textbaustein)
        GetS.Dispose()


        PicErgebnis.Refresh()

        Cursor = Cursors.Default


    End Sub

#Region "PicSystemImage-sometimes modified by system (original name: PicSystemImage)"
    Private Sub PicSystemImage_Resize(sender As Object, e As EventArgs) Handles PicSystemImage.Resize
        Dim PictureToShow As Bitmap
        Dim newWidth As Single
        Dim newHeight As Single

        Dim dummy_sizef As System.Drawing.Size

        If False And Not NachweisM01.Optimieren Then
            If PicSystemImage.Image Is Nothing Then Exit Sub

            If opt41.Checked Then
                PictureToShow = picbox_V1B.Image
            Else
                PictureToShow = picbox_V2B.Image
            End If

            newWidth = PicSystemImage.Width / PictureToShow.Width
            newHeight = PicSystemImage.Height / PictureToShow.Height

            If newWidth < newHeight Then
                newHeight = newWidth
            Else
                newWidth = newHeight
            End If
            dummy_sizef.Width = newWidth * PictureToShow.Width
            dummy_sizef.Height = newHeight * PictureToShow.Height

            PicSystemImage.Image = New Bitmap(PictureToShow, dummy_sizef)

        End If

    End Sub
#End Region

#Region "btn_MouseMove-sometimes modified by system (original name: btn_MouseMove)"
    ''' <summary>
    ''' OldButton holds the last hovered button. Repeated moves over the same button return at once.
    ''' The previous button gets back its normal or activated color, and the new one is highlighted
    ''' only if it is not checked.
    ''' </summary>
    Private Sub btn_MouseMove(sender As Object, e As MouseEventArgs)
        Dim CurButton As RadioButton

        CurButton = sender

        If CurButton Is OldButton Then Exit Sub

        If Not IsNothing(OldButton) Then
            If Not OldButton.Checked Then
                OldButton.BackColor = SystemColors.Control
            Else
                OldButton.BackColor = ActivatedButtonColor
            End If

        End If

        If Not CurButton.Checked Then
            CurButton.BackColor = MovingButtonColor
        End If

        OldButton = CurButton

    End Sub
#End Region

#Region "btn_MouseLeave-sometimes modified by system (original name: btn_MouseLeave)"
    ''' <summary>
    ''' Restores the last hovered button's color and forgets it, so the next hover starts clean.
    ''' </summary>
    Private Sub btn_MouseLeave(sender As Object, e As EventArgs)
        If IsNothing(OldButton) Then Exit Sub

        If Not OldButton.Checked Then
            OldButton.BackColor = SystemColors.Control
        Else
            OldButton.BackColor = ActivatedButtonColor
        End If
        OldButton = Nothing
    End Sub
#End Region

#Region "dd_Standort_Changed-sometimes modified by system (original name: dd_Standort_Changed)"
    Private Sub dd_Standort_Changed(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dd_Standort.SelectedIndexChanged
        ' The selected index is stored as text, giving "-1" when nothing is selected. Wind is
        ' recomputed unless opt_WLZ0 is checked.
        txt_ddOrt.Text = dd_Standort.SelectedIndex
        If opt_WLZ0.Checked = False Then qWind_schreiben()
    End Sub
#End Region

#Region "chk_31_CheckedChanged-sometimes modified by system (original name: chk_31_CheckedChanged)"
    Private Sub chk_31_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_31.CheckedChanged

        ' The check state is copied as "1" or "0" into txt_chk, and the font is updated to match.
        If chk_31.Checked = True Then
            txt_chk.Text = "1"
            set_FontSelectedControl(chk_31, True)
        Else
            txt_chk.Text = "0"
            set_FontSelectedControl(chk_31, False)
        End If

    End Sub
#End Region

    ''' <summary>
    ''' Clears PrintArea to white and draws the roof projection of the current NachweisM01 into it.
    ''' </summary>
    Private Sub DachflaechenProjektion()
        Dim p1 As Pen = New Pen(Color.Black, 2)
        InitialisizeDisplay(picbox_Projektion)
        Me.PrintArea.Clear(Color.White)
        Call ProjektionZeichnen(Me.PrintArea, Me.picbox_Projektion, NachweisM01)
        p1.Dispose()

    End Sub

    ''' <summary>
    ''' Draws the projection straight onto the paint Graphics, so every repaint shows the current
    ''' NachweisM01 state.
    ''' </summary>
    Private Sub picbox_Projektion_Paint(sender As Object, e As PaintEventArgs)
        Dim g3 As Graphics = e.Graphics
        Dim p1 As Pen = New Pen(Color.Black, 2)
        InitialisizeDisplay(picbox_Projektion)
        Call ProjektionZeichnen(g3, Me.picbox_Projektion, NachweisM01)
        p1.Dispose()

    End Sub


End Class
