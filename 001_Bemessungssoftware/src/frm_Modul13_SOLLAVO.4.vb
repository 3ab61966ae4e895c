' Manages the inputs of the Modul13 form and keeps the view in step with them. Three inputs are
' kept in sync: the Tree_VM entry tree, four entry text boxes (txt_SrTyp, txt_Kopfform, txt_dSr,
' txt_lSr) and two load-case buttons. Each tree node's Tag is an index into SrListe, and each
' load-case button's Tag is a "|"-separated string written in TBoxM13TextChanged and parsed in
' btnKLED_TextChanged and get_KLED_fromButton. The shared flags NameOfCurTBox and CalculationDone
' decide what the paint handler highlights and whether Nachweis_M13_ForAllScrews must run again.
' Panel buttons show each group's status through an even/odd ImageIndex convention that
' continueCheck sets.
Imports MyControls

Partial Public Class frm_Modul13_SOLLAVO
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Copies the selected index of a combo box into its paired text box. Any combo box not named
    ''' dd_FKLBauteil1 writes to txt_FKLBauteil2, and senders that are not combo boxes are ignored.
    ''' </summary>
    Private Sub FKLBauteil_Selected(ByVal sender As Object, ByVal e As System.EventArgs)

        If TypeOf sender Is ComboBox Then
            Dim cboCurSender As ComboBox = CType(sender, ComboBox)
            If cboCurSender.Name = "dd_FKLBauteil1" Then
                txt_FKLBauteil1.Text = CStr(cboCurSender.SelectedIndex)
            Else
                txt_FKLBauteil2.Text = CStr(cboCurSender.SelectedIndex)
            End If

        End If
    End Sub
#Region "TREEVIEW-CONTROL und Verbindungsmittelliste "

    Private Sub Tree_VM_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles Tree_VM.AfterSelect

        ' The info boxes are filled from the node only while CheckCurrentTextBox is True, and the
        ' system image is then redrawn.
        If CheckCurrentTextBox = True Then
            'Infobox mit Selektierten Informationen füllen
            SET_SelectedTreeNodeIntoInfoBoxes(Tree_VM.SelectedNode, txt_SrTyp, txt_Kopfform, txt_dSr, txt_lSr)
            PicSystemImage.Invalidate()
        End If
    End Sub
    Private Sub tree_VM_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Tree_VM.MouseMove
        ' Static keeps the last node under the pointer across MouseMove calls, so the tooltip is
        ' only reset when the hovered node changes rather than on every pixel of movement.
        Static OldSelTN As TreeNode
        Dim CurSelTree As TreeNode = Tree_VM.GetNodeAt(Tree_VM.PointToClient(MousePosition))
        ' Over empty tree space the remembered node becomes Nothing, so moving back onto the
        ' previous node later counts as a change again.
        If IsNothing(CurSelTree) Then
            If CurSelTree IsNot OldSelTN Then
                OldSelTN = CurSelTree
            End If
            Exit Sub
        End If
        ' The tooltip is touched only when the pointer moves to another node. Nodes without a
        ' numeric Tag clear it.
        If CurSelTree IsNot OldSelTN Then
            If IsNumeric(CurSelTree.Tag) Then
                ' The Tag is used as an index into SrListe to fetch that entry's tooltip text.
                Dim index As Integer = CType(CurSelTree.Tag, Integer)
                If SrListe(index).ToolTipText <> "" Then
                    frmMainMDI.ToolTip.SetToolTip(CType(Tree_VM, Control), SrListe(index).ToolTipText)
                Else
                    ' RemoveAll clears every tooltip of the shared frmMainMDI.ToolTip, not only
                    ' the one on Tree_VM.
                    frmMainMDI.ToolTip.RemoveAll()
                End If
                OldSelTN = CurSelTree
            Else
                frmMainMDI.ToolTip.RemoveAll()
                OldSelTN = CurSelTree
            End If
        End If
    End Sub

#End Region

    Private Sub frm_Modul13_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' Below a form height of 650 the image keeps a fixed 240, otherwise it takes height minus
        ' 410. For example 800 gives 390, and at exactly 650 both branches give 240.
        If Me.Height < 650 Then
            Me.PicSystemImage.Height = 240
        Else
            Me.PicSystemImage.Height = Me.Height - 405 - 5
        End If
    End Sub

    Private Sub TBoxM13Enter(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim myTxtBox As MyControls.MyTextBox = CType(sender, MyControls.MyTextBox)
        ' The name is stored so that the paint handler can pass it to PaintGraphikM13, and
        ' Invalidate triggers that paint.
        NameOfCurTBox = CType(myTxtBox, Control).Name
        PicSystemImage.Invalidate() 'Graphik aktualisieren
        TextBoxesEnter(myTxtBox)
    End Sub

    Private Sub TBoxM13TextChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim myTxtBox As MyControls.MyTextBox = CType(sender, MyControls.MyTextBox)
        TextBoxesChange(myTxtBox)
        If CheckCurrentTextBox = True Then

            'Beobachtung Tab4 besonderheiten Lastfall 1 und 2
            If CType(myTxtBox, Control).Name = "txt_btn31" Or CType(myTxtBox, Control).Name = "txt_btn32" Then
                ' An empty load-case box is replaced by 0 and the rest of this call is skipped,
                ' including the error provider and group check below.
                If CType(myTxtBox, TextBox).Text = "" Then
                    CType(myTxtBox, TextBox).Text = CStr(0)
                    Exit Sub
                End If
                Dim LKbtn As System.Windows.Forms.Button
                If CType(myTxtBox, Control).Name = "txt_btn31" Then
                    LKbtn = btn_31
                Else
                    LKbtn = btn_32
                End If

                ' The box value indexes PropertiesEinwirkungen. The Tag is built as
                ' "ID|LED|MenuItemText|ListNr", so for example field 3 (ListNr) is what
                ' btnKLED_TextChanged writes back into the box.
                Dim i As Integer = CType(CType(myTxtBox, TextBox).Text, Integer)
                With LKbtn
                    .Tag = CStr(PropertiesEinwirkungen(i).EinwirkungID) _
                        & "|" & CStr(PropertiesEinwirkungen(i).LED) _
                        & "|" & PropertiesEinwirkungen(i).MenuItemText _
                        & "|" & CStr(PropertiesEinwirkungen(i).ListNr)
                End With
                LKbtn.Text = "" 'Zwingt Buttontext automatisch zur Rechtsbündigkeit
                LKbtn.Text = PropertiesEinwirkungen(i).LED_Text

            End If


            ' The node search runs only when one of the four entry boxes changed and none of the
            ' four is empty.
            If (CType(myTxtBox, Control).Name = "txt_SrTyp" Or CType(myTxtBox, Control).Name = "txt_Kopfform" Or CType(myTxtBox, Control).Name = "txt_dSr" Or CType(myTxtBox, Control).Name = "txt_lSr") And
                Not (CType(txt_SrTyp, TextBox).Text = "" Or CType(txt_Kopfform, TextBox).Text = "" Or CType(txt_dSr, TextBox).Text = "" Or CType(txt_lSr, TextBox).Text = "") Then
                Dim NodeToBeSelected As TreeNode = get_TreeNodeToBeSelected(Tree_VM, txt_SrTyp, txt_Kopfform, txt_dSr, txt_lSr)
                If Not IsNothing(NodeToBeSelected) Then
                    get_EingabeParameter()
                    'FallsText z.B. eingegeben wird und somit die TreeSelection-Routine aufgerufen wird, obwohl diese danach erst weiter nach unten soll, wird dieser EnsureVisible-Aufruf zu einer "Fehlbedienung" für den User.
                    NodeToBeSelected.EnsureVisible()
                    Tree_VM.SelectedNode = NodeToBeSelected
                    ' The all-entries calculation runs once per selection. CalculationDone is only
                    ' reset when some other box is edited, while the selected entry is
                    ' recalculated every time.
                    If CalculationDone = False Then
                        Cursor = Cursors.WaitCursor
                        Nachweis_M13_ForAllScrews(NachweisM13)
                        PicSystemImage.Invalidate()
                        CalculationDone = True
                        Cursor = Cursors.Default
                    End If

                    ' The selected node's Tag gives the SrListe index of the entry to check
                    ' individually.
                    Dim index As Integer = CType(Tree_VM.SelectedNode.Tag, Integer)
                    Nachweis_M13_SelectedScrew(SrListe(index), NachweisM13)
                    PicSystemImage.Invalidate()
                End If
            End If
        End If

        ' The error provider is updated on every change, whether or not CheckCurrentTextBox is
        ' True.
        SET_ErrorProvider(myTxtBox, myTxtBox.ErrorNr)
        'Muss hier stehen, damit beim neu Auswählen einer Verbindung die letzte Eingabe verschwindet
        If Not (CType(myTxtBox, Control).Name = "txt_dSr" Or CType(myTxtBox, Control).Name = "txt_lSr" Or CType(myTxtBox, Control).Name = "txt_SrTyp" Or CType(myTxtBox, Control).Name = "txt_Kopfform") Then
            CType(txt_dSr, TextBox).Text = ""
            CType(txt_lSr, TextBox).Text = ""
            CType(txt_Kopfform, TextBox).Text = ""
            CType(txt_SrTyp, TextBox).Text = ""
            Tree_VM.CollapseAll()

            CalculationDone = False
        End If

        ' A GrpIndex of 0 means the box belongs to no panel group, so no status button is updated.
        If myTxtBox.GrpIndex <> 0 Then
            continueCheck(myTxtBox.GrpIndex)
        End If
    End Sub
    Private Sub TBoxM13Leave(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim myTxtBox As MyControls.MyTextBox = CType(sender, MyControls.MyTextBox)
        TextBoxesLeave(myTxtBox)
        NameOfCurTBox = ""      'Logisches Kriterium, dass gerade keine Box ausgewählt wurde
        PicSystemImage.Invalidate() 'Graphik aktualisieren
    End Sub
    ''' <summary>
    ''' Each panel button's Tag holds its base image index. ImageIndex equal to Tag marks the group
    ''' as valid and Tag+1 marks it as invalid, so with Tag "4" a valid group shows image 4 and an
    ''' invalid one image 5. A group index with no matching button (index GrpIndex-1) just returns.
    ''' </summary>
    Private Sub continueCheck(ByVal CurGrpindex As Integer)
        Dim CurButton As Button
        Try
            CurButton = CType(ColOfPanelButtons(CurGrpindex - 1), Button)
        Catch
            Exit Sub
        End Try

        If check_IfIndexGrpIsOK(CurGrpindex, ColOfMyControlInM13) = True Then
            CurButton.ImageIndex = CInt(Val(CurButton.Tag))
        Else
            CurButton.ImageIndex = CInt(Val(CurButton.Tag) + 1)
        End If

        ' An invalid group among the first three buttons disables both btn_P04 and btn_P05, while
        ' an invalid fourth group disables only btn_P05.
        Dim aktivButtons As Boolean = True
        Dim checkNextPanel As Boolean = True
        For i As Integer = 1 To 3
            CurButton = CType(ColOfPanelButtons(i - 1), Button)
            If CurButton.ImageIndex = Val(CurButton.Tag) + 1 Then
                aktivButtons = False
                checkNextPanel = False
                Exit For
            End If
        Next i

        CurButton = CType(ColOfPanelButtons(3), Button)
        If CurButton.ImageIndex = Val(CurButton.Tag) + 1 Then
            checkNextPanel = False

        End If

        btn_P04.Enabled = aktivButtons
        btn_P05.Enabled = checkNextPanel
    End Sub
    Private Sub ShowSolutions()
        ' Output is only drawn while panel 5 is the current panel.
        If CurPanelNr <> 5 Then Exit Sub
        Dim grafik As Graphics

        Cursor = Cursors.WaitCursor
        grafik = Graphics.FromImage(SoluBMP)
        'Ausgabetablulator-Initialisieren
        InitialisizeBITMAP(SoluBMP)

        ' The selected node's Tag picks the entry whose results are prepared for output.
        set_OutputVariablesM13(NachweisM13, CType(Tree_VM.SelectedNode.Tag, Integer))

        Dim Datarow As DataRow
        Dim DataTab As DataTable
        Dim SqlString As String
        Dim AusgabeString As String
        ' The output layout is read as a text template from the program database by its TextKey,
        ' and the first row's TextCode is rendered.
        SqlString = "SELECT TextCode FROM Tab_TextCodeForOutput WHERE TextKey='M13-D-DIN1052-08s';"

        DataTab = MyDBCom.DBCommands.getDataTableFromDB(SqlString, DBCom.ConProgrDB)
        Datarow = DataTab.Rows(0)
        AusgabeString = CType(Datarow("TextCode"), String)

        grafik.Clear(Me.PicErgebnis.BackColor)
        'Routine zum aufgliedern des Textes und und senden an SubProceduren zur Ausgabe am Bildschirm und an den Drucker
        SendOutputToDisplay(grafik, AusgabeString)
        grafik.Dispose()
        PicErgebnis.Refresh()
        Cursor = Cursors.Default

    End Sub
    Private Sub PicSystemImage_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles PicSystemImage.Paint
        'Graphik neu zeichnen
        Dim GrafikObj As Graphics = e.Graphics
        ModulGrafikInitialisieren(GrafikObj)

        InitialisizeDisplay(PicSystemImage)

        ' Input parameters are refreshed before drawing so the picture matches the current box
        ' contents.
        get_EingabeParameter()

        'Unterschied ob Verbindung ausgewählt worde oder nicht; Logische Größe
        Dim LogSr As Boolean
        Dim SrNr As Integer
        ' An empty length box or no selected node means no screw is selected and SrNr stays 0.
        If CType(txt_lSr, TextBox).Text = "" OrElse Tree_VM.SelectedNode Is Nothing Then
            LogSr = False
        Else
            LogSr = True
            SrNr = CType(Tree_VM.SelectedNode.Tag, Integer)
        End If
        GrafikObj.Clear(Color.FromName("Control"))

        'FallsOption - Alle Verbindungsmittel - gewählt dann bilde nur Kopfplatte als Zugsbeanspruchung ab.
        If (btn_P01.ImageIndex Mod 2 = 0) And (btn_P02.ImageIndex Mod 2 = 0) Then
            PaintGraphikM13(GrafikObj, NachweisM13, NameOfCurTBox, LogSr, True, SrNr, True, False)
        Else
            PaintGraphikM13(GrafikObj, NachweisM13, NameOfCurTBox, LogSr, False, SrNr, False, False)
        End If

    End Sub
    Private Sub PicSystemImage_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles PicSystemImage.Resize
        PicSystemImage.Invalidate()
    End Sub
    Private Sub btnKLED_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim CurBtn As System.Windows.Forms.Button = CType(sender, System.Windows.Forms.Button)
        ' The context menu opens at the button's right edge and top, in the button's own
        ' coordinates.
        Dim p As New System.Drawing.Point
        p.X = CurBtn.Width
        p.Y = 0
        frmMainMDI.ContextMenuEinwirkungen.Show(CurBtn, p)
    End Sub
    Private Sub btnKLED_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim CurBtn As System.Windows.Forms.Button = CType(sender, System.Windows.Forms.Button)
        Dim ListNr As Integer
        Dim LKArray As String()
        LKArray = Split(CType(CurBtn.Tag, String), "|")
        ' Field 0 of the Tag is the ID used to look up the matching load entry.
        Dim cmItem As PrivatePropertiesContextMenuEinwirkungen = get_EinwirkungByID(CType(LKArray(0), Integer))

        ' With at least four fields the button name sets ListNr: btn_31 gives 2 and any other
        ' button gives 3. Field 3 is also copied back into the paired text box. With fewer fields
        ' ListNr stays 0.
        If UBound(LKArray) > 2 Then
            If CurBtn.Name = "btn_31" Then
                txt_btn31.Text = LKArray(3)
                ListNr = 2
            Else
                txt_btn32.Text = LKArray(3)
                ListNr = 3
            End If

        End If
        ' The lookup's Xi0 to Xi2 values are copied into the PSI factors of the load case chosen
        ' by ListNr.
        With EinzelLastfall(ListNr)
            .PSI_0 = cmItem.Xi0
            .PSI_1 = cmItem.Xi1
            .PSI_2 = cmItem.Xi2
        End With
        frmMainMDI.ToolTip.SetToolTip(CType(CurBtn, Control), LKArray(2))
    End Sub
    ''' <summary>
    ''' Returns the second Tag field, or 1 when the Tag contains no "|". For example "7|2|text|3"
    ''' returns 2.
    ''' </summary>
    Private Function get_KLED_fromButton(ByVal CurBtn As Button) As Integer
        Dim LKArray As String()
        LKArray = Split(CType(CurBtn.Tag, String), "|")
        If UBound(LKArray) > 0 Then
            Return CInt(LKArray(1))
        Else
            Return 1
        End If

    End Function

End Class
