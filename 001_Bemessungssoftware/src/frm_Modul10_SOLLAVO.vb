Imports MyControls

Public Class frm_Modul10_SOLLAVO

    ''' <summary>
    ''' List positions are the panel number minus 1, for both panels and buttons.
    ''' </summary>
    Dim ColOfPanels As New ArrayList
    Dim ColOfPanelButtons As New ArrayList

    Dim NachweisM10 As Statik_M10
    Dim ColOfMyControlInM10 As New ArrayList
    Dim NameOfCurTBox As String
    Dim CurPanelNr As Integer
    Dim CalculationDone As Boolean = False

    Dim SoluBMP As Bitmap
    Dim PrintArea As Graphics
    Dim CurSysBMP As Image
    ''' <summary>
    ''' Index 0 holds the list base for one-sided connections and index 1 for two-sided ones.
    ''' </summary>
    Dim ListeAnschlussVM(1) As String


    ''' <summary>
    ''' Form laden
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub frm_Modul10_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        'Kopfdaten einlesen
        txt_b.Select(1, txt_b.TextLength) 'Initialisiert einen neuen Cursor um vom ErrorProvider das Ausrufezeichen durch ein Fehlerbild im TextFeld mit der Eintragung eines Wertes zu ersetzen
        Me.BackColor = GlobalBackroundColor

        Dim CurControl As Control

        'Radiobuttons als Enumerator in der Tabelle Tab_Konstruktionen ablegen
        For Each CurControl In Me.grp_NKL.Controls
            If TypeOf CurControl Is RadioButton Then
                AddHandler CType(CurControl, RadioButton).CheckedChanged, AddressOf optNKL_Changed
            End If
        Next
        Me.opt_NKL1.Checked = True
        Me.txt_NKL.Text = "opt_NKL1"

        'Radiobuttons als Enumerator in der Tabelle Tab_Konstruktionen ablegen
        For Each CurControl In Me.grp_LED.Controls
            If TypeOf CurControl Is RadioButton Then
                AddHandler CType(CurControl, RadioButton).CheckedChanged, AddressOf optLED_Changed
            End If
        Next
        Me.opt_LED1.Checked = True
        Me.txt_LED.Text = "opt_LED1"


        '-----------------------------------------------------------------------------
        'Initialisieren der ComboBoxen
        '-----------------------------------------------------------------------------
        ListeMaterialItialisieren(dd_MatTraeger, "Modul10")

        'ComboBox mit der Liste der Anschlussverbindungsmittel übergeben
        ListeAnschlussVM(0) = get_ItemListForComboBox("10cbox21-0")
        ListeAnschlussVM(1) = get_ItemListForComboBox("10cbox21-1")
        Call set_ListContent(dd_VM, ListeAnschlussVM(0) & "0")


        'Optionsfeld für die Anzahl der Bauteile
        For Each CurControl In Me.grp_AnzahlBauteil.Controls
            If TypeOf CurControl Is RadioButton AndAlso CurControl IsNot Me.opt_1s Then
                AddHandler CType(CurControl, RadioButton).CheckedChanged, AddressOf optAnzahlBauteil_CheckedChanged
            End If
        Next
        Me.opt_1s.Checked = True
        Me.txt_AnzahlBauteil.Text = "opt_1s"


        'Alle MyTextboxen mit einem EventHandler ausrüsten
        For Each CurControl In Me.Controls
            ' Handlers are attached only after the radio buttons, hidden fields and dd_VM list are
            ' filled. Those start-up text changes therefore never reach TBoxM10TextChanged and
            ' never clear the screw fields.
            Call DEFINE_LokalHandler(CurControl)
        Next

        'TreeView initialisieren
        Call VM_TreeInitialisieren(Me.Tree_VM, "")

        'ColOfPanels initialisieren
        ColOfPanels.Add(P01)
        ColOfPanels.Add(P02)
        ColOfPanels.Add(P03)
        ColOfPanels.Add(P04)
        ColOfPanels.Add(P05)

        For j = 0 To ColOfPanels.Count - 1
            With CType(ColOfPanels.Item(j), Panel)
                ' These are the collapsed home positions: 5, 30, 55, 80 and 105 px, a 20 px header
                ' plus a 5 px gap per panel. Tag 0 marks a panel as sitting at home.
                .Top = 5 + 25 * j
                .Left = 5
                .Tag = 0
            End With
        Next

        'ColOfPanelButtons initialisieren
        ColOfPanelButtons.Add(btn_P01)
        ColOfPanelButtons.Add(btn_P02)
        ColOfPanelButtons.Add(btn_P03)
        ColOfPanelButtons.Add(btn_P04)
        ColOfPanelButtons.Add(btn_P05)

        For i = 0 To ColOfPanelButtons.Count - 1
            With CType(ColOfPanelButtons.Item(i), Button)
                AddHandler .Click, AddressOf PanelButtonClick
                ' Image 0 marks a valid panel and image 1 an invalid one, as set in continueCheck.
                .ImageList = frmMainMDI.imgList_TreeViewVM
                .ImageIndex = 0
            End With
        Next
        ' This runs after all panels and handlers are set up, so panel 1 opens first with the
        ' others pushed below it.
        btn_P01.PerformClick()

        'Zeichenfeld der Systembilder definieren
        PicSystemImage.Left = 5
        ' This top of 405 is also assumed in frm_Modul10_Resize.
        PicSystemImage.Top = 405

        'GraficSpace initialisieren
        CurSysBMP = New Bitmap(PicSystemImage.Width, PicSystemImage.Height)
        BMPCollection.Add(CurSysBMP)
        PrintArea = Graphics.FromImage(CurSysBMP)
        ' Drawing into PrintArea uses points (1/72 inch), not pixels.
        PrintArea.PageUnit = GraphicsUnit.Point

        'GraphicSpace der Ergebnisse deklarieren
        SoluBMP = New Bitmap(PicErgebnis.ClientSize.Width, PicErgebnis.ClientSize.Height)
        PicErgebnis.Image = SoluBMP


        'Zeichnen des initionalen Impsystems
        PicSystemImage.Invalidate()

    End Sub

    ''' <summary>
    ''' Eventbehandlung der Panelbuttons um durch die Eingabeparameter zu scrollen
    ''' Besonderheit: bei Klick auf ein Panelbutton (im Sinne eines ANDWEITER) muss erst die Richtigkeit
    ''' der Eingabe überprüft werden
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub PanelButtonClick(ByVal sender As Object, ByVal e As System.EventArgs)

        'Nur eine Button kann die Methode als sender übermitteln
        If TypeOf (sender) Is Button Then
            Dim CurButton As Button = CType(sender, Button)

            'Aktuelle Panelnummer extrahieren um die Untergruppen
            'GrpIndex der Eingabeparameter zu ermitteln
            CurPanelNr = CInt(Microsoft.VisualBasic.Right(CurButton.Name, 2))

            ' Each click moves the panels in 54 steps of 5 px, 270 px in all, so a panel's 290 px
            ' height minus its 20 px header button is opened or closed. Panels up to the clicked
            ' one move up only if they are pushed down (Tag 1). Later panels move down only if
            ' they are at home (Tag 0). Tag changes only on the last step, so the same test holds
            ' for all 54 steps.
            For i = 1 To 54
                For j = 1 To ColOfPanels.Count
                    With CType(ColOfPanels.Item(j - 1), Panel)
                        If j <= CurPanelNr Then
                            If Not (.Tag = 0) Then
                                .Top = .Top - 5
                                If i = 54 Then .Tag = 0
                            End If
                        Else
                            If .Tag = 0 Then
                                .Top = .Top + 5
                                If i = 54 Then .Tag = 1
                            End If
                        End If
                    End With
                Next
            Next

            'Button Ergebnisse
            If CurPanelNr = 4 Then
                ' The check runs only once until an input change resets CalculationDone.
                If CalculationDone = False Then
                    Me.Cursor = Cursors.WaitCursor
                    NachweisM10.Eingabe = Get_EingabeParameter

                    Call Nachweis_M10(NachweisM10)
                    CalculationDone = True
                    'Tree_VM kontrollieren
                    Call CheckMainNodes(Me.Tree_VM)
                    Me.Cursor = Cursors.Default
                End If

                'Button Druck
            ElseIf CurPanelNr = 5 Then
                If CalculationDone = False Then
                    Me.Cursor = Cursors.WaitCursor
                    NachweisM10.Eingabe = Get_EingabeParameter
                    Call Nachweis_M10(NachweisM10)
                    CalculationDone = True
                    Me.Cursor = Cursors.Default
                End If

                ' This needs a selected tree node whose Tag holds an integer, else the drawing and
                ' the results are skipped. The value picks the column passed to the drawing and to
                ' the result output.
                If Tree_VM.SelectedNode IsNot Nothing Then
                    Dim CurColBIA As Integer = CType(Tree_VM.SelectedNode.Tag, Integer)

                    'Initialisieren des Modules auf die Grafik
                    Call ModulGrafikInitialisieren(PrintArea)

                    'Initialisieren des Tabulatorsystems für die Grafik
                    Call InitialisizePrinterPicDisplay(CType(CurSysBMP, Bitmap))

                    'Zeichenfeld löschen und weiß hinterlegen
                    PrintArea.Clear(Color.White)

                    'Ausgabe der Grafik
                    Call PaintGraphikM10(PrintArea, _
                                    NachweisM10.Eingabe, NameOfCurTBox, True, True, CurColBIA, True)

                    'Ausgabe der Lösungen
                    Call ShowSolutions()
                End If

            End If
            'Menüeinträge Drucken und Drucken-Vorschau aktivieren
            If CurPanelNr < 5 Then
                ' Print and print preview are offered only while the result panel (5) is open.
                frmMainMDI.MenuItem_0401.Enabled = False
                frmMainMDI.MenuItem_0402.Enabled = False
            Else
                frmMainMDI.MenuItem_0401.Enabled = True
                frmMainMDI.MenuItem_0402.Enabled = True
            End If
        End If

    End Sub

    Private Function get_EingabeParameter() As Statik_M10_Eingabe
        get_EingabeParameter = New Statik_M10_Eingabe

        'Material
        get_EingabeParameter.h = Val(Me.txt_h.Text)
        get_EingabeParameter.b = Val(Me.txt_b.Text)

        get_EingabeParameter.n = CInt(Val(txt_n.Text))
        get_EingabeParameter.h_1 = Val(txt_h1.Text)
        get_EingabeParameter.a_r = Val(txt_ar.Text)
        get_EingabeParameter.a_1 = Val(txt_a1.Text)

        get_EingabeParameter.NameAnschlussTyp = CStr(dd_VM.SelectedItem)
        ' The entered value is divided by 10 before it is stored. For example, 12 becomes 1.2.
        get_EingabeParameter.d_VM = CSng(Val(txt_dVM.Text) / 10)
        get_EingabeParameter.t_VM = CSng(Val(txt_tVM.Text))
        get_EingabeParameter.l_g = Val(txt_VMGrp.Text)

        If opt_1s.Checked = True Then
            get_EingabeParameter.einseitig = True
        Else
            get_EingabeParameter.einseitig = False
        End If

        ' txt_AnschlussTyp holds the SelectedIndex of dd_VM as text, written in
        ' dd_VM_SelectedIndexChanged.
        get_EingabeParameter.TypNrAnschluss = CInt(Me.txt_AnschlussTyp.Text)

        ' Liste1FKL is indexed by the position in dd_FKLTraeger, so both must keep the same order.
        get_EingabeParameter.MatIndex = Liste1FKL(dd_FKLTraeger.SelectedIndex).Index

        ' txt_LED holds the Name of the checked radio button. LED 0 gives an empty text; otherwise
        ' the button's caption is used.
        get_EingabeParameter.LED = get_LED(CStr(txt_LED.Text))
        If get_EingabeParameter.LED = 0 Then
            get_EingabeParameter.LED_Text = ""
        Else
            get_EingabeParameter.LED_Text = Get_Control(Me, CStr(Me.txt_LED.Text)).Text
        End If

        get_EingabeParameter.NKL = get_NKL(CStr(Me.txt_NKL.Text))
        If get_EingabeParameter.NKL = 0 Then
            get_EingabeParameter.NKL_Text = ""
        Else
            get_EingabeParameter.NKL_Text = Get_Control(Me, CStr(Me.txt_NKL.Text)).Text
        End If

        If dd_MatTraeger.SelectedIndex = -1 Then
            get_EingabeParameter.MatName = ""
        Else
            get_EingabeParameter.MatName = CStr(dd_MatTraeger.SelectedItem)
        End If

        If dd_FKLTraeger.SelectedIndex = -1 Then
            get_EingabeParameter.MatFKL = ""
        Else
            get_EingabeParameter.MatFKL = CStr(dd_FKLTraeger.SelectedItem)
        End If

        get_EingabeParameter.F_90d = Val(txt_V_d.Text)

        get_EingabeParameter.TabM1Grp = get_MaterialListIndex(CStr(dd_MatTraeger.SelectedItem)).IndexTabM1

    End Function

    Private Sub optNKL_Changed(ByVal sender As Object, ByVal e As System.EventArgs)
        'Nur eine RadioButton kann die Methode als sender übermitteln
        If TypeOf (sender) Is RadioButton Then
            Dim CurOpt As RadioButton = CType(sender, RadioButton)
            'wenn der Text im Textfeld nicht übereinstimmt, so wurde eine
            'optBut aus dem Programm heraus beeinflußt und muss übereinstimmend der CurOPt
            'gesetzt werden und wird somit nicht in der Tabelle TABKonstruktionen gsetzt
            If txt_NKL.Text <> CurOpt.Name Then txt_NKL.Text = CurOpt.Name
            RadioButtonCheckedChanced(CurOpt)
        End If
    End Sub

    Private Sub optLED_Changed(ByVal sender As Object, ByVal e As System.EventArgs)
        'Nur eine RadioButton kann die Methode als sender übermitteln
        If TypeOf (sender) Is RadioButton Then
            Dim CurOpt As RadioButton = CType(sender, RadioButton)
            'wenn der Text im Textfeld nicht übereinstimmt, so wurde eine
            'optBut aus dem Programm heraus beeinflußt und muss übereinstimmend der CurOPt
            'gesetzt werden und wird somit nicht in der Tabelle TABKonstruktionen gsetzt
            If txt_LED.Text <> CurOpt.Name Then txt_LED.Text = CurOpt.Name
            RadioButtonCheckedChanced(CurOpt)
        End If
    End Sub

    ''' <summary>
    ''' Aufsetzen der Durchsuchungssschleife der Steuerelemente des Form's, um alle MyTextBoxen mit Hilfe von Routinen dem UC-Grundelemente zu
    ''' versehen und mit dem allgemeinen Eventhandler auszurüsten. Je MyTextBox wird ein Eintrag in der ColOfMyTextboxes vorgenommen um im verlauf
    ''' der Nutzung ständige Überprüfungen vorzunehmen
    ''' </summary>
    ''' <param name="CurControl"></param>
    ''' <remarks>WICHTIG:dies Schleife wir mit jeder MyTextBox durchlaufen. Für jede MyTextBox muss eine weitere
    ''' verbundene aufprogrammiert sein. Somit kann der Tag-Eintrag zur Veränderung eingesetzt werden. Weitere Mytextboxen können
    ''' one Limits errechtnet werden, da die UserControl selbst keinen Bezug zur Statik hat </remarks>
    Private Sub DEFINE_LokalHandler(ByVal CurControl As Control)
        ' Recurses into every container, so nested MyTextBoxes are found. Each box gets three
        ' handlers and one entry in ColOfMyControlInM10, which continueCheck evaluates. Running
        ' this twice would attach duplicate handlers and add duplicate entries.
        Dim TextBox As MyTextBox
        If (CurControl.Controls.Count <> 0) Then

            For Each Tcontrol As Control In CurControl.Controls
                Call DEFINE_LokalHandler(Tcontrol)
            Next

        End If


        If TypeOf CurControl Is MyTextBox Then
            TextBox = CType(CurControl, MyTextBox) 'direkt den neuen Variablen zuweisen
            AddHandler TextBox.Enter, New System.EventHandler(AddressOf TBoxM10Enter)
            AddHandler TextBox.TextChanged, New System.EventHandler(AddressOf TBoxM10TextChanged)
            AddHandler TextBox.Leave, New System.EventHandler(AddressOf TBoxM10Leave)

            ColOfMyControlInM10.Add(TextBox) 'zuweisen an die Kollektion einer M10-Mytextbox
        End If

    End Sub

    ''' <summary>
    ''' Eventbehandlung vor Selektieren der aktuellen M10-Textbox
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub TBoxM10Enter(ByVal sender As Object, ByVal e As EventArgs)
        Dim TextBox As MyTextBox = CType(sender, MyTextBox)

        'Zugriffsvariable auf System überträgen
        NameOfCurTBox = TextBox.Name

        PicSystemImage.Invalidate()

        Call TextBoxesEnter(TextBox)
    End Sub

    ''' <summary>
    ''' Bei Textänderung der MyTextBox wird der Wert auf GÜLTIGKEIT geprüft 
    ''' </summary>
    ''' <param name="sender">Löser des Events kann nur MyTextBox sein, da der Eventhandler ausschließlich an diese Art
    ''' von Textfeld zugewiesen wird</param>
    ''' <param name="e">EventVariable (nicht verwendet, aber vorhanden)</param>
    ''' <remarks>Sobald der Text geändert wird, wird der Wert an die Mymybox als Double weitergeleitet. Diese selbst überprüft 
    ''' den Inhalt anhand der ZatenTypeVariablen</remarks>
    Private Sub TBoxM10TextChanged(ByVal sender As Object, ByVal e As EventArgs)

        'Definition der zu verändernden Textbox
        Dim TextBox As MyTextBox = CType(sender, MyTextBox)

        'Übergabe des Variableninhaltes
        TextBoxesChange(TextBox)


        '------------------------------------------------------------------------------------------
        '----------------------------Kontrolliere die Eingabe--------------------------------------
        '------------------------------------------------------------------------------------------------------------------
        If TextBox.InputTyp = InputTypes.NaturalNumber Then
            'Für alle möglichen geometrischen Eingaben--------------------------------
            If TextBox.Name = "txt_n" Then
                ' With a single fastener the spacing a1 is not needed, so it is cleared, disabled
                ' and made optional. Setting its Text re-enters this handler for txt_a1.
                If Val(txt_n.Text) = 1 Then
                    With txt_a1
                        .MustInput = False
                        .Text = ""
                        .Enabled = False
                    End With
                Else
                    With txt_a1
                        .MustInput = True
                        .Enabled = True
                    End With
                End If
                'Sonderfall da Mytextbox eine AbhängigeGröße verändert
                TextBoxesChange(txt_a1)
                Call SET_ErrorProvider(txt_a1, txt_a1.ErrorNr)
                Dim GrpNr As Integer = txt_a1.GrpIndex
                Call continueCheck(GrpNr)
            End If

            If _
                TextBox.Name = "txt_h" Or
                TextBox.Name = "txt_h1" Or
                TextBox.Name = "txt_n" Or
                TextBox.Name = "txt_a1" Then

                ' The tests run in order, and only the first failing one is reported: h1 not below
                ' h, then the fastener row h1 + n·a1 reaching h, then h1 at or above 0.7·h.
                ' Example: h = 30, h1 = 10, n = 3, a1 = 7 gives 10 + 21 = 31 ≥ 30, so a1 gets
                ' 1002. A code is set only if the box has no error yet, so the box's own error
                ' takes precedence.
                If Val(txt_h1.Text) >= Val(txt_h.Text) Then
                    If txt_h1.ErrorNr = 0 Then txt_h1.ErrorNr = 1001

                ElseIf (Val(txt_h1.Text) + Val(txt_n.Text) * Val(txt_a1.Text)) >= Val(txt_h.Text) Then
                    If txt_h1.ErrorNr = 1001 Or txt_h1.ErrorNr = 1004 Then txt_h1.ErrorNr = 0
                    If txt_a1.ErrorNr = 0 Then txt_a1.ErrorNr = 1002

                ElseIf Val(txt_h1.Text) >= 0.7 * Val(txt_h.Text) Then
                    If txt_a1.ErrorNr = 1002 Then txt_a1.ErrorNr = 0
                    If txt_h1.ErrorNr = 0 Or txt_h1.ErrorNr = 1001 Then txt_h1.ErrorNr = 1004

                Else
                    ' Only the codes this block can set are cleared, so errors that MyTextBox set
                    ' itself stay in place.
                    If txt_h1.ErrorNr = 1001 Or txt_h1.ErrorNr = 1004 Then txt_h1.ErrorNr = 0
                    If txt_a1.ErrorNr = 1002 Or txt_a1.ErrorNr = 1003 Then txt_a1.ErrorNr = 0
                End If
                'Sonderfall da Mytextbox eine AbhängigeGröße verändert
                Call SET_ErrorProvider(txt_h1, txt_h1.ErrorNr)
                Call SET_ErrorProvider(txt_a1, txt_a1.ErrorNr)
                Dim GrpNr As Integer = txt_h1.GrpIndex
                Call continueCheck(GrpNr)
            End If

            If _
                TextBox.Name = "txt_tVM" Or
                TextBox.Name = "txt_b" Then
                ' The fastener value tVM may not exceed the beam width b. Equal values are
                ' accepted.
                If Val(txt_tVM.Text) > Val(txt_b.Text) Then
                    If txt_tVM.ErrorNr = 0 Then txt_tVM.ErrorNr = 1005
                Else
                    If txt_tVM.ErrorNr = 1005 Then txt_tVM.ErrorNr = 0
                End If
                'Sonderfall da Mytextbox eine AbhängigeGröße verändert
                Call SET_ErrorProvider(txt_tVM, txt_tVM.ErrorNr)
                Dim GrpNr As Integer = txt_tVM.GrpIndex
                Call continueCheck(GrpNr)
            End If

        End If


        '------------------------------------------------------------------------------------------
        '------------------------------Aktualisieren des Treeview----------------------------------
        '------------------------------------------------------------------------------------------------------------------
        If TextBox.Name = "txt_SrTyp" Or
                TextBox.Name = "txt_Kopfform" Or
                TextBox.Name = "txt_dSr" Or
                TextBox.Name = "txt_lSr" Then
            ' The tree is searched only when all four screw fields are filled. If a matching node
            ' is found, it is selected and the check runs if it has not run yet.
            If Not (txt_SrTyp.Text = "" Or txt_Kopfform.Text = "" Or txt_dSr.Text = "" Or txt_lSr.Text = "") Then
                Dim CurTreeNode As TreeNode
                CurTreeNode = get_TreeNodeToBeSelected(Me.Tree_VM, Me.txt_SrTyp, Me.txt_Kopfform, Me.txt_dSr, Me.txt_lSr)
                If Not IsNothing(CurTreeNode) Then
                    CurTreeNode.EnsureVisible()
                    Tree_VM.SelectedNode = CurTreeNode
                    If CalculationDone = False Then
                        NachweisM10.Eingabe = get_EingabeParameter
                        Call Nachweis_M10(NachweisM10)
                        CalculationDone = True
                    End If

                End If
            End If
        End If

        '-------------------------------------
        'Nach jeder Veränderung wird der ErrorProvider bei Verlassen der Textbox komplett geprüft
        '-------------------------------------
        Call SET_ErrorProvider(TextBox, TextBox.ErrorNr)

        ' Any input change outside the four screw fields clears the screw choice and resets
        ' CalculationDone, so the next result or print runs the check again. Clearing these four
        ' fields re-enters this handler, but they are excluded here, so it does not recurse
        ' further.
        If Not (TextBox.Name = "txt_dSr" Or _
                TextBox.Name = "txt_lSr" Or _
                TextBox.Name = "txt_SrTyp" Or _
                TextBox.Name = "txt_Kopfform") Then
            'Sonderfall da Mytextbox eine VAbhängigden Wert auf null zurücksetzt
            txt_dSr.Text = ""
            txt_lSr.Text = ""
            txt_Kopfform.Text = ""
            txt_SrTyp.Text = ""
            'Reset der Treeviewknoten und der Berechnungsvariablen
            Tree_VM.CollapseAll()
            CalculationDone = False

        End If

        'Hier kann eine Kontrolle der Values der Textbox-Gruppen durchgeführt werden
        If TextBox.GrpIndex <> 0 Then
            Call continueCheck(TextBox.GrpIndex)
        End If
    End Sub


    ''' <summary>
    ''' Inhalt des aktuellen Textfeldes übertragen
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub TBoxM10Leave(ByVal sender As Object, ByVal e As EventArgs)
        Dim TextBox As MyTextBox = CType(sender, MyTextBox)

        Call TextBoxesLeave(TextBox)

        'Information über aktuelle Textbox aus System löschen
        NameOfCurTBox = ""
        PicSystemImage.Invalidate()

    End Sub

    ''' <summary>
    ''' Setzen der ImageIndexFunktion und in der Funktion freigabeButton wird De- und Aktivierung des Button
    ''' und damit der Zugriff geändert
    ''' </summary>
    ''' <param name="CurGrpindex">Variable wird von jeder Funktion weitergegeben und übernimmt eine Sonderrolle beim
    ''' Verändern der Steifigkeitstabelle. Die Variable wird nicht verändert sondern soll dazufühern, dass in der
    ''' Anzahl und Durchmesser-Konstellationen angepasst werden, da auszuwählende Tabellenlistenwerte angepasst werden müssen</param>
    ''' <remarks></remarks>
    Private Sub continueCheck(ByVal CurGrpindex As Integer)
        ' The group index selects the panel button by position, so it must be 1 to 5 in the order
        ' of ColOfPanelButtons.
        Dim freigabeButton As Button = CType(ColOfPanelButtons.Item(CurGrpindex - 1), Button)

        If check_IfIndexGrpIsOK(CurGrpindex, ColOfMyControlInM10) Then
            freigabeButton.ImageIndex = 0
        Else
            freigabeButton.ImageIndex = 1
        End If

        Dim Startfreigabe As Boolean = True
        Dim Druckfreigabe As Boolean = True

        ' ImageIndex 1 marks a panel whose inputs failed. The result button needs panels 1 to 3 to
        ' be valid. The print button needs panels 1 to 4.
        For i = 1 To 3

            freigabeButton = CType(ColOfPanelButtons.Item(i - 1), Button)

            If freigabeButton.ImageIndex = 1 Then
                Startfreigabe = False
                Druckfreigabe = False
                Exit For
            End If

        Next

        freigabeButton = CType(ColOfPanelButtons.Item(3), Button)

        If freigabeButton.ImageIndex = 1 Then
            Druckfreigabe = False
        End If

        btn_P04.Enabled = Startfreigabe
        btn_P05.Enabled = Druckfreigabe
    End Sub

    ''' <summary>
    ''' Auswahl eines Materialtypes. Dadurch wird an die Vars der Dropdown die Unterlisten angepasst
    ''' In der TextBox txt_Mat wird der MatIndex
    ''' </summary>
    ''' <param name="sender">Löser des Events kann nur Combo-Box sein, da der Eventhandler ausschließlich an diese Art
    ''' von Textfeld zugewiesen wird</param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub dd_MatTraeger_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles dd_MatTraeger.SelectedIndexChanged

        'Initialisieren der Festigkeitsklasse der gewählten Materialklasse
        'Hierzu Übertragug des Listenindex der gewählten MatKlasse und übergang
        Call listeFKLInitialisieren(Me.dd_FKLTraeger, get_MaterialListIndex(CStr(Me.dd_MatTraeger.SelectedItem)), 1)

        'Damit ErrorProvider funktioniert muss die Textbox Werte aufweisen
        Me.txt_Mat.Text = CStr(dd_MatTraeger.SelectedIndex)

    End Sub

    ''' <summary>
    ''' Zuweisung der Festigkeitsklasse. Die TextBox txt_FKL hält den Listenindex der gewählten FKL als Text fest.
    ''' </summary>
    ''' <param name="sender">Löser des Events kann nur Combo-Box sein, da der Eventhandler ausschließlich an diese Art
    ''' von Textfeld zugewiesen wird</param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub dd_FKLTraeger_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles dd_FKLTraeger.SelectedIndexChanged

        'Damit ErrorProvider funktioniert muss die Textbox Werte aufweisen
        Me.txt_FKL.Text = CStr(dd_FKLTraeger.SelectedIndex)

    End Sub

    ''' <summary>
    ''' Funktion wird bei Auswahl der Node im Treeview aufgerufen. 
    ''' - Übertragung der Werte der Nodes in die InfoBoxen
    ''' - Aktualisierung von txtIndex
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub Tree_VM_AfterSelect(ByVal sender As Object, ByVal e As TreeViewEventArgs) Handles Tree_VM.AfterSelect

        Call set_SelectedTreeNodeIntoInfoBoxes(Me.Tree_VM.SelectedNode, txt_SrTyp, txt_Kopfform, txt_dSr, txt_lSr)

        PicSystemImage.Invalidate()
    End Sub

    ''' <summary>
    ''' Sonderfall: größenveränderung der PIC um eine fixierte Position der Ergebnisse, des BMP
    ''' zu erhalten. Die Höhe des BMP muss immer ein Vielfaches von 100 sein, da such die Radien und Profilklammern
    ''' abstufen
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub frm_Modul10_Resize(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Resize
        ' Below 650 px form height the system picture keeps a fixed 240 px. Above that it fills
        ' the height from its top at 405 px, less a 5 px margin. For example, a height of 900
        ' gives 490.
        If Me.Height < 650 Then
            PicSystemImage.Height = 240
        Else
            PicSystemImage.Height = Me.Height - 405 - 5
        End If
    End Sub

    ''' <summary>
    ''' Auswahl der Ausbildung des Verbindungsmittels. Abruf der Werte aus der TABDIN1052.
    ''' In der TextBox txt_AnschlussTyp wird der Index gespeichert 
    ''' </summary>
    ''' <param name="sender">Löser des Events kann nur Combo-Box sein, da der Eventhandler ausschließlich An diese Art
    ''' von Textfeld zugewiesen wird</param>
    ''' <param name="e">EventVariable (nicht verwendet, aber vorhanden)</param>
    ''' <remarks></remarks>
    Private Sub dd_VM_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles dd_VM.SelectedIndexChanged

        'AuswertungsDropDown übergeben an abhängige Textbox
        Me.txt_AnschlussTyp.Text = CStr(Me.dd_VM.SelectedIndex)

    End Sub

    ''' <summary>
    ''' Auswahl der Anschlussrichtung 1-Seitig oder 2-Seitig
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub optAnzahlBauteil_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles opt_1s.CheckedChanged
        ' The dd_VM list key is the list base plus the current connection type index. For example,
        ' base & "2" selects the list for type 2.
        Dim VerbMTypNr As Object = Val(txt_AnschlussTyp.Text)

        'wenn bei optVM.SelectedIndex = 4 also bei der Bergkrapfen-/ passklammer, so muss der Index auf 0 gestellt werden, da kein Set verfügbar ist
        If VerbMTypNr = 4 Then VerbMTypNr = 0

        'Nur eine RadioButton kann die Methode als sender übermitteln
        Dim CurOpt As RadioButton = CType(sender, RadioButton)

        'Steuerfeld bebend vergewissen, um DoppelHandler zu vermeiden
        Me.txt_AnzahlBauteil.Text = CurOpt.Name

        If CurOpt.Name = "opt_1s" Then
            'Listeninhalt setzen
            Call set_ListContent(Me.dd_VM, ListeAnschlussVM(0) & VerbMTypNr)
        Else
            Call set_ListContent(Me.dd_VM, ListeAnschlussVM(1) & VerbMTypNr)
        End If

        RadioButtonCheckedChanced(CurOpt)
        PicSystemImage.Invalidate()
    End Sub

    ''' <summary>
    ''' Die Prozedir zeichnet eine Spalte der Tabelle im Detail! in PaintModul
    ''' </summary>
    ''' <remarks>Anpassung für neuen Import 0304,  keine Detailausbabe nur noch dir Ergebnisse</remarks>
    Private Sub ShowSolutions()
        ' Results are drawn only while panel 5 is open.
        If CurPanelNr <> 5 Then
            Exit Sub
        End If

        Me.Cursor = Cursors.WaitCursor

        Dim CurBeschriftung As Graphics
        CurBeschriftung = Graphics.FromImage(SoluBMP)

        'Initialisieren des Tabulatorsystems für den Ergebnisausdruck
        Call InitialisizeBITMAP(SoluBMP)

        'Übertragung der entsprechenden Ergebniswerte als Statik-Textitem je nach Brösinger-Wert
        Call set_OutputVariablesM10(NachweisM10, CType(Tree_VM.SelectedNode.Tag, Integer))
        'Variablen definieren
        Dim TextRow As DataRow
        Dim TextDatatable As DataTable
        Dim SearchF = "SELECT TextCode FROM Tab_TextCodeForOutput WHERE TextKey='M10-D-DIN1052-08';"

        'Setzen der Schrift und anderer Randbedingungen
        TextDatatable = MyDBCom.DBCommands.getDataTableFromDB(SearchF, DBCom.ConProgrDB)

        ' The query must return at least one row for this key.
        TextRow = TextDatatable.Rows(0)
        Dim CurFText As String = CStr(TextRow.Item("TextCode"))


        'Löschen der alten Ergebnisse
        CurBeschriftung.Clear(PicErgebnis.BackColor)

        'Ausgeben der Ergebnisse
        Call SendOutputToDisplay(CurBeschriftung, CurFText)
        CurBeschriftung.Dispose()

        'Erstellen der Grafik
        PicErgebnis.Refresh()

        'Zurückversetzen des Cursors
        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Darstellung des Bildes des Systembereiches
    ''' (wenn kein Textfeld ausgewählt ist Systembild 1 sonst Seitenansicht)
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub PicSystemImage_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles PicSystemImage.Paint
        Dim BildArea As Graphics = e.Graphics
        'Initialisieren des Modules auf die Grafik
        Call ModulGrafikInitialisieren(BildArea)

        'Initialisieren des Tabulatorsystems für die Grafik
        Call InitialisizeDisplay(PicSystemImage)

        ' Every paint rebuilds the input set from the controls, so the drawing always shows the
        ' current entries, even before a check has run.
        NachweisM10.Eingabe = get_EingabeParameter

        Dim CurCorrectPicArea As Integer

        'nachfolgede Kontrollstrukturen prüfen, ob sendor ein Tree ist
        '-> wenn ja, wird das UcImaPic-File dort 
        Dim CorrectGrafik As Boolean
        ' An empty screw length means no screw is selected, so the tree node Tag is not read.
        If txt_lSr.Text = "" OrElse Tree_VM.SelectedNode Is Nothing Then
            CorrectGrafik = False
        Else
            CorrectGrafik = True
            CurCorrectPicArea = CInt(Tree_VM.SelectedNode.Tag)
        End If

        ' BMPArea löschen
        BildArea.Clear(Color.FromName("Control"))

        ' The detailed drawing is used only when both the beam panel and the layout panel are
        ' marked valid.
        If btn_P01.ImageIndex = 0 And btn_P02.ImageIndex = 0 Then
            'in der Grafik-Klasse die Zeichnung der Impere
            Call PaintGraphikM10(BildArea, NachweisM10.Eingabe, NameOfCurTBox, CorrectGrafik, True, CurCorrectPicArea, True)
        Else
            'in der Grafik-Klasse die Zeichnung des Systems
            Call PaintGraphikM10(BildArea, NachweisM10.Eingabe, NameOfCurTBox, CorrectGrafik, False, CurCorrectPicArea, False)
        End If

    End Sub

    ''' <summary>
    ''' Erneuertes Bild darstellen
    ''' </summary>
    ''' <param name="sender">Löser des Events kann nur Combo-Box sein, da der Eventhandler ausschließlich An diese Art
    ''' von Textfeld zugewiesen wird</param>
    ''' <param name="e">EventVariable (nicht verwendet, aber vorhanden)</param>
    ''' <remarks></remarks>
    Private Sub PicSystemImage_Resize(ByVal sender As Object, ByVal e As EventArgs) Handles PicSystemImage.Resize
        PicSystemImage.Invalidate()
    End Sub
End Class
