' Event handlers for a calculation form. A mouse-over on a tree view shows tooltips taken from
' SrListe. Edits in the text boxes drive the rest: once four key fields are filled, the matching
' tree node is selected and the calculation runs. A change to any other box clears those four
' fields. NameOfCurTBox, CalculationDone, CheckCurrentTextBox and OldButton are shared state that
' the handlers read and set, and the paint handler uses them to redraw PicSystemImage.
Imports MyControls

Partial Public Class frm_Modul15
    Inherits System.Windows.Forms.Form


#Region " Eigene Variablendeklarationen "
#End Region

    Private Sub tree_VM_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Tree_VM.MouseMove

        ' Static keeps the last hovered node between events, so the tooltip is only changed when
        ' the pointer moves onto a different node, not on every pixel of movement.
        Static NodeAlt As TreeNode
        Dim aktNode As TreeNode
        Dim ID As Integer

        aktNode = Tree_VM.GetNodeAt(Tree_VM.PointToClient(Control.MousePosition))

        If IsNothing(aktNode) Then
            If aktNode IsNot NodeAlt Then
                NodeAlt = aktNode
            End If
            Exit Sub
        End If

        If aktNode IsNot NodeAlt Then

            ' Only leaf nodes with a numeric Tag index into SrListe; group nodes and other nodes
            ' clear all tooltips instead.
            If IsNumeric(aktNode.Tag) And aktNode.Nodes.Count = 0 Then
                ID = CInt(aktNode.Tag)
                If SrListe(ID).ToolTipText <> "" Then
                    frmMainMDI.ToolTip.SetToolTip(Tree_VM, SrListe(ID).ToolTipText)
                Else
                    frmMainMDI.ToolTip.RemoveAll()
                End If
                NodeAlt = aktNode
            Else
                frmMainMDI.ToolTip.RemoveAll()
                NodeAlt = aktNode
            End If

        End If

    End Sub

    Private Sub frm_Modul15_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize

        ' The image never shrinks below 765 by 355, and 270 pixels of height are left for the
        ' panel placed under it. A client height of 700 gives 430, while 500 gives the minimum of
        ' 355.
        PicSystemImage.Width = Math.Max(765, Me.ClientSize.Width)
        PicSystemImage.Height = Math.Max(355, Me.ClientSize.Height - 270)
        MainPanelM15.Top = PicSystemImage.Height
        PicSystemImage.Invalidate()

    End Sub

    Private Sub TBoxM15Enter(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Dim CurTBox As MyTextBox
        CurTBox = CType(sender, MyTextBox)

        ' The paint handler receives this name, so the drawing can react to which field has focus.
        NameOfCurTBox = CurTBox.Name
        PicSystemImage.Invalidate()

        TextBoxesEnter(CurTBox)

    End Sub

    Private Sub TBoxM15TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Dim CurTBox As MyTextBox
        CurTBox = CType(sender, MyTextBox)

        TextBoxesChange(CurTBox)

        If CheckCurrentTextBox Then

            If CurTBox.InputTyp = EINGABE_ZAHL Then
            End If

            If CurTBox.Name = "txt_Kopfform" Then
                ' Assigning Text raises TextChanged again; turning the flag off stops that nested
                ' call from repeating this block.
                CheckCurrentTextBox = False
                CurTBox.Text = KopfFormUmschluesseln(CurTBox.Text)
                CheckCurrentTextBox = True
            End If

            ' The tree lookup runs only when the edited box is one of the four key fields and none
            ' of the four is empty.
            If ((CurTBox.Name = "txt_SrTyp") Or (CurTBox.Name = "txt_Kopfform") Or (CurTBox.Name = "txt_dSr") Or (CurTBox.Name = "txt_lSr")) And _
               Not ((txt_SrTyp.Text = "") Or _
                    (txt_Kopfform.Text = "") Or _
                    (txt_dSr.Text = "") Or _
                    (txt_lSr.Text = "")) Then

                Dim NodeToBeSelected As TreeNode
                NodeToBeSelected = get_TreeNodeToBeSelected(Tree_VM, txt_SrTyp, txt_Kopfform, txt_dSr, txt_lSr)

                If Not IsNothing(NodeToBeSelected) Then
                    get_EingabeParameter()
                    With NodeToBeSelected
                        .EnsureVisible()
                        Tree_VM.SelectedNode = NodeToBeSelected
                    End With

                    ' The calculation for every entry runs once and is marked done. Later edits to
                    ' the key fields then only repeat the per-entry step for the newly selected
                    ' node, until CalculationDone is reset below.
                    If Not CalculationDone Then
                        Me.Cursor = Cursors.WaitCursor
                        Nachweis_M13_ForAllScrews(NachweisM15)
                        PicSystemImage.Invalidate()
                        CalculationDone = True
                        Me.Cursor = Cursors.Default
                    End If
                    Dim ID As Integer
                    ID = CInt(Tree_VM.SelectedNode.Tag)
                    Nachweis_M13_SelectedScrew(SrListe(ID), NachweisM15)
                End If
            End If

        End If

        SET_ErrorProvider(CurTBox, CurTBox.ErrorNr)

        ' Editing any other field invalidates the current selection, so the key fields and tree
        ' are cleared and the full calculation will rerun. Clearing them raises TextChanged for
        ' those boxes, which are excluded by this test, so this does not loop.
        If Not ((CurTBox.Name = "txt_dSr") Or (CurTBox.Name = "txt_lSr") Or (CurTBox.Name = "txt_SrTyp") Or (CurTBox.Name = "txt_Kopfform")) Then
            txt_dSr.Text = ""
            txt_lSr.Text = ""
            txt_Kopfform.Text = ""
            txt_SrTyp.Text = ""
            Tree_VM.CollapseAll()
            CalculationDone = False
        End If

        If CurTBox.GrpIndex <> 0 Then
            continueCheck(CurTBox.GrpIndex)
        End If

    End Sub

    Private Sub TBoxM15Leave(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Dim CurTBox As MyTextBox
        CurTBox = CType(sender, MyTextBox)
        TextBoxesLeave(CurTBox)

        NameOfCurTBox = ""
        PicSystemImage.Invalidate()
    End Sub

    Private Sub continueCheck(ByVal CurGrpindex As Integer)

        Dim CurPanelOK As Boolean
        Dim NxtPanelOK As Boolean
        Dim I As Integer
        Dim CurRbtn As RadioButton

        Try
            ' Group indices start at 1 while ColOfPanelButtons starts at 0; an index with no
            ' button ends the check silently.
            CurRbtn = CType(ColOfPanelButtons(CurGrpindex - 1), RadioButton)
        Catch
            Exit Sub
        End Try

        If check_IfIndexGrpIsOK(CurGrpindex, ColOfMyControlInM15) Then
            ' The button's Tag holds the base image index: the OK image is Tag and the error image
            ' is Tag + 1. A Tag of 4 gives 4 when the group passes and 5 when it fails.
            CurRbtn.ImageIndex = CInt(Val(CurRbtn.Tag))
        Else
            CurRbtn.ImageIndex = CInt(Val(CurRbtn.Tag) + 1)
        End If

        CurPanelOK = True

        NxtPanelOK = True

        ' An error image on any of the first three buttons disables both btn_P04 and btn_P05. An
        ' error on the fourth disables only btn_P05.
        For I = 1 To 3
            CurRbtn = CType(ColOfPanelButtons(I - 1), RadioButton)
            If CurRbtn.ImageIndex = Val(CurRbtn.Tag) + 1 Then
                CurPanelOK = False
                NxtPanelOK = False
                Exit For
            End If
        Next

        CurRbtn = CType(ColOfPanelButtons(3), RadioButton)
        If CurRbtn.ImageIndex = Val(CurRbtn.Tag) + 1 Then
            NxtPanelOK = False
        End If

        btn_P04.Enabled = CurPanelOK
        btn_P05.Enabled = NxtPanelOK

    End Sub

    Private Sub ShowSolutions()

        ' Output is produced only while panel 5 is active; it also needs a selected tree node,
        ' whose Tag is read below.
        If Not CurPanelNr = 5 Then
            Exit Sub
        End If
        Me.Cursor = Cursors.WaitCursor

        Dim g As Graphics
        g = Graphics.FromImage(SoluBMP)

        InitialisizeBITMAP(SoluBMP)
        set_OutputVariablesM15(NachweisM15, CInt(Tree_VM.SelectedNode.Tag))

        Dim ResultRow As DataRow
        Dim ErgDataTable As DataTable

        Dim sStr As String
        sStr = "SELECT TextCode FROM Tab_TextCodeForOutput WHERE TextKey='M15-D-DIN1052-08';"

        ErgDataTable = MyDBCom.DBCommands.getDataTableFromDB(sStr, DBCom.ConProgrDB)

        ' The query is expected to return at least one row; only the first row's text is used.
        ResultRow = ErgDataTable.Rows(0)

        Dim aText As String
        aText = CType(ResultRow.Item("TextCode"), String)

        g.Clear(PicErgebnis.BackColor)
        ' Drawing goes into SoluBMP through its own Graphics object, which is disposed before
        ' PicErgebnis is refreshed.
        SendOutputToDisplay(g, aText)
        g.Dispose()

        PicErgebnis.Refresh()
        Me.Cursor = Cursors.Default

    End Sub

    Private Sub PicSystemImage_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles PicSystemImage.Paint

        Dim g As Graphics
        g = e.Graphics

        ModulGrafikInitialisieren(g)
        InitialisizeDisplay(PicSystemImage)

        Dim SrDefined As Boolean
        Dim ID As Integer

        get_EingabeParameter()

        ' ID keeps its default of 0 whenever no length is entered or no node is selected, and
        ' SrDefined is then False.
        If txt_lSr.Text = "" Or IsNothing(Tree_VM.SelectedNode) Then
            SrDefined = False
        Else
            SrDefined = True
            ID = CInt(Tree_VM.SelectedNode.Tag)
        End If

        g.Clear(Color.FromName("Control"))

        ' Both first buttons showing even image indices selects the True flags; the other case
        ' passes False for those flags.
        If (btn_P01.ImageIndex Mod 2 = 0) And (btn_P02.ImageIndex Mod 2 = 0) Then
            PaintGraphikM13(g, NachweisM15, NameOfCurTBox, SrDefined, True, ID, True, True)
        Else
            PaintGraphikM13(g, NachweisM15, NameOfCurTBox, SrDefined, False, ID, False, True)
        End If

    End Sub

    Private Sub PicSystemImage_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles PicSystemImage.Resize

        PicSystemImage.Invalidate()

    End Sub

    Private Sub btn_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs)

        Dim CurButton As RadioButton
        CurButton = CType(sender, RadioButton)

        ' OldButton is the button currently shown as hovered; repeated moves over it need no
        ' repaint.
        If CurButton Is OldButton Then
            Exit Sub
        End If

        If Not IsNothing(OldButton) Then
            ' The previous button gets back its resting colour: full cyan if checked, the system
            ' control colour otherwise.
            If Not OldButton.Checked Then
                OldButton.BackColor = CType(SystemColors.Control, System.Drawing.Color)
            Else
                OldButton.BackColor = System.Drawing.Color.FromArgb(0, 255, 255)
            End If
        End If

        If Not CurButton.Checked Then
            ' The light-cyan hover colour is applied only to unchecked buttons, so a checked
            ' button keeps its colour.
            CurButton.BackColor = System.Drawing.Color.FromArgb(192, 255, 255)
        End If
        OldButton = CurButton
    End Sub

    Private Sub btn_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs)

        If IsNothing(OldButton) Then
            Exit Sub
        End If

        If Not OldButton.Checked Then
            OldButton.BackColor = CType(SystemColors.Control, System.Drawing.Color)
        Else
            OldButton.BackColor = System.Drawing.Color.FromArgb(0, 255, 255)
        End If
        ' Clearing OldButton lets the next MouseMove treat any button, including this one, as
        ' newly entered.
        OldButton = Nothing
    End Sub

End Class
