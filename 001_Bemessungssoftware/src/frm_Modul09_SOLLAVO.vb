''' <summary>
''' Collects the input for one calculation on five stacked panels, checks it field by field, runs
''' Nachweis_M09 and draws both the system sketch and the result text. Load attaches handlers to the
''' radio groups and, recursively, to every MyTextBox, then builds the panel and button collections
''' and the two bitmaps. Each text change runs cross-field rules that set error numbers, and
''' continueCheck turns those into button images that enable btn_P04 and btn_P05. Clicking a panel
''' button slides the panels and, on panel 4 or 5, calculates once per input state, guarded by
''' CalculationDone. NachweisM09, CalculationDone, NameOfCurTBox and CurPanelNr are shared by all
''' these handlers.
''' </summary>
Public Class frm_Modul09_SOLLAVO

    ''' <summary>
    ''' Holds P01 to P05 in order, so list index i is panel number i + 1; PanelButtonClick relies on
    ''' this order when it decides which panels move up or down.
    ''' </summary>
    Private ColOfPanels As New ArrayList
    ''' <summary>
    ''' Parallel to ColOfPanels; continueCheck picks a button by GrpIndex - 1, so a text box with
    ''' GrpIndex 3 reports its state on btn_P03.
    ''' </summary>
    Private ColOfPanelButtons As New ArrayList
    ''' <summary>
    ''' Its Eingabe part is refilled from the controls by get_EingabeParameter before every call to
    ''' Nachweis_M09 and before every repaint; the panel 5 drawing and ShowSolutions read it
    ''' afterwards.
    ''' </summary>
    Private NachweisM09 As Mod_StatikM09_Berechnung.Statik_M09
    ''' <summary>
    ''' Every MyTextBox found by DEFINE_LokalHandler, in depth-first order; continueCheck passes it
    ''' to check_IfIndexGrpIsOK to judge a whole group.
    ''' </summary>
    Private ColOfMyControlInM09 As New ArrayList
    ''' <summary>
    ''' Name of the text box that has focus, set in TBoxM09Enter and cleared in TBoxM09Leave; it is
    ''' handed to PaintGraphikM09 and is empty while no box has focus.
    ''' </summary>
    Private NameOfCurTBox As String
    ''' <summary>
    ''' Indexes into frmMainMDI.imgList_TreeViewVM; continueCheck reads a button's ImageIndex back
    ''' as the OK/not OK state of its panel.
    ''' </summary>
    Private Const intImageIndex_IsOK As Integer = 0
    Private Const intImageIndex_NotOK As Integer = 1
    ''' <summary>
    ''' Parsed from the last two characters of the clicked button's name; ShowSolutions does nothing
    ''' unless it is 5.
    ''' </summary>
    Private CurPanelNr As Integer
    ''' <summary>
    ''' True after Nachweis_M09 has run for the current input; any text change outside txt_SrTyp,
    ''' txt_Kopfform, txt_dSr and txt_lSr sets it back to False so the next panel 4/5 click or node
    ''' selection calculates again.
    ''' </summary>
    Private CalculationDone As Boolean = False

    ''' <summary>
    ''' Used as PicErgebnis.Image, so ShowSolutions only has to draw into it and refresh the picture
    ''' box.
    ''' </summary>
    Private SoluBMP As Bitmap         'Anzeige der Lösungstexte 
    ''' <summary>
    ''' Graphics over CurSysBMP with page unit Point; the panel 5 branch of PanelButtonClick draws
    ''' through it, while PicSystemImage_Paint uses its own local of the same name.
    ''' </summary>
    Private PrintArea As Graphics
    Private CurSysBMP As Image


    '************************************************************************
    ' Laden des Forms 
    '     Initialisierung aller Variablen 
    '     Setzen der Eigenschaften aller im Formular befindlichen Steuerelemente 
    '     für das Arbeiten im Programm; d.h. 
    '       Bildung von Variablen, Collection, HashTable 
    '       nachladen von Datenfeldern 
    '       Vektoren und Felder initialiesieren 
    '************************************************************************
    Private Sub frm_Modul09_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Sets the selection of txt_b starting at character index 1 with a length of the whole
        ' text.
        txt_b.Select(1, txt_b.TextLength)
        Me.BackColor = GlobalBackroundColor

        Dim CurPanelIndex, CurButtonIndex As Integer
        Dim CurControl As System.Windows.Forms.Control
        Dim CurRadioButton As RadioButton
        Dim CurButton As Button
        Dim CurPanel As Panel

        '*****************************************
        'NKL 
        For Each CurControl In grp_NKL.Controls
            If TypeOf CurControl Is RadioButton Then
                CurRadioButton = CurControl
                AddHandler CurRadioButton.CheckedChanged, AddressOf optNKL_Changed
            End If
        Next
        ' Checked = True raises CheckedChanged only if the state actually changes, so txt_NKL is
        ' also set explicitly to be correct when opt_NKL1 was already checked.
        opt_NKL1.Checked = True
        txt_NKL.Text = "opt_NKL1"

        '*****************************************
        'LED 
        For Each CurControl In grp_LED.Controls
            If TypeOf CurControl Is RadioButton Then
                CurRadioButton = CurControl
                AddHandler CurRadioButton.CheckedChanged, AddressOf optLED_Changed
            End If
        Next
        opt_LED1.Checked = True
        txt_LED.Text = "opt_LED1"

        '*****************************************
        'Form 
        For Each CurControl In grp_Form.Controls
            If TypeOf CurControl Is RadioButton Then
                CurRadioButton = CurControl
                AddHandler CurRadioButton.CheckedChanged, AddressOf optForm_Changed
            End If
        Next
        opt_Rec.Checked = True
        txt_Form.Text = "opt_Rec"

        '*****************************************
        ' Initialisierung der Materialwerte für die RCMaterialverwaltung
        'Materialvariablen laden 
        Call ListeMaterialItialisieren(dd_MatTraeger, "Modul09")

        '**********************************************************************************
        'neue Textboxeigenschaften festlegen: Rückgabewert kann im Parent_Leave,Enter,TextChanged gesetzt werden
        For Each CurControl In Me.Controls
            ' Recurses into containers so boxes inside group boxes and panels get handlers too;
            ' the Text assignments made above happen before this, so they do not pass through
            ' TBoxM09TextChanged.
            DEFINE_LokalHandler(CurControl)
        Next

        ' Fills Tree_VM; its nodes carry the integer tags later read by the drawing and output
        ' code.
        Call VM_TreeInitialisieren(Tree_VM, "")

        '***************************************************************************
        ' Erstellen der Blätter-Collection 
        ColOfPanels.Add(P01)
        ColOfPanels.Add(P02)
        ColOfPanels.Add(P03)
        ColOfPanels.Add(P04)
        ColOfPanels.Add(P05)

        For CurPanelIndex = 0 To ColOfPanels.Count - 1
            CurPanel = ColOfPanels.Item(CurPanelIndex)
            With CurPanel
                ' Stacks the panels 25 apart, e.g. P03 at index 2 gets Top = 55; Tag 0 marks a
                ' panel in its raised position, which PanelButtonClick uses as its movement state.
                .Top = 5 + 25 * CurPanelIndex
                .Left = 5
                .Tag = 0
            End With
        Next

        ColOfPanelButtons.Add(btn_P01)
        ColOfPanelButtons.Add(btn_P02)
        ColOfPanelButtons.Add(btn_P03)
        ColOfPanelButtons.Add(btn_P04)
        ColOfPanelButtons.Add(btn_P05)


        For CurButtonIndex = 0 To ColOfPanelButtons.Count - 1
            CurButton = ColOfPanelButtons.Item(CurButtonIndex)
            ' All five buttons share PanelButtonClick and start with the OK image until
            ' continueCheck says otherwise.
            AddHandler CurButton.Click, AddressOf PanelButtonClick
            CurButton.ImageList = frmMainMDI.imgList_TreeViewVM
            CurButton.ImageIndex = intImageIndex_IsOK
        Next

        ' Runs PanelButtonClick with btn_P01, so CurPanelNr = 1, panels 2 to 5 slide down by 270
        ' and the two menu items are disabled.
        btn_P01.PerformClick()

        '**************************************************************************
        'Bitmap für die schnelle Ausgabe der Systembemaßung 
        '-----------------------------------------------------
        'Position ergibt sich aus Tabsetzung und Positionierung 
        PicSystemImage.Left = 5
        PicSystemImage.Top = 405

        'Größe des Bildes festlegen und als Bild festlegen und NICHT als Icon 
        'Achtung: Es wird eine horizontale Scroll-bar erstellt, wenn nicht 
        'zu der PictureBox dieselben Wert genommen werden wie für das angezeigte bmp 

        CurSysBMP = New Bitmap(PicSystemImage.Width, PicSystemImage.Height)
        BMPCollection.Add(CurSysBMP)
        PrintArea = Graphics.FromImage(CurSysBMP)

        PrintArea.PageUnit = GraphicsUnit.Point

        '**************************************************************************
        'Bitmap für die schnelle Ausgabe der Statik 
        'Dimensionierung der Statikdarstellung 

        SoluBMP = New Bitmap(PicErgebnis.ClientSize.Width, PicErgebnis.ClientSize.Height)
        PicErgebnis.Image = SoluBMP

        '********************************
        ' Einschränkungen für PicSystemImage 
        PicSystemImage.Invalidate()
        '***********************************

    End Sub

    '**************************************************
    ' Resize-Event (damit Größe des Systembmp auf dem Bildschirm angepasst wird)
    '--------------------------------------------------
    Private Sub frm_Modul09_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        ' Keeps a minimum height of 240; otherwise the box fills the form below its top of 405
        ' with a margin of 5, e.g. form height 800 gives 800 - 405 - 5 = 390.
        If Me.Height < 650 Then
            PicSystemImage.Height = 240
        Else
            PicSystemImage.Height = Me.Height - 405 - 5
        End If

        PicSystemImage.Invalidate()
    End Sub

    '**************************************************************************************
    ' Panel wird umgeschaltet 
    '  es darf nur auf Buttons reagiert werden ! 
    '---------------------------------------------------------------------------
    Private Sub PanelButtonClick(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim BtnIndex As Integer
        Dim PnlIndex As Integer
        Dim CurPanel As Panel
        Dim CurNodeTag As Integer

        ' Only the five panel buttons are wired to this handler; other senders are ignored.
        If TypeOf sender Is Button Then

            '***************************************************
            'Festlegung der aktiven Panel-Nr. 
            Dim CurButton As Button
            CurButton = sender
            ' Takes the panel number from the name, e.g. "btn_P03" gives "03" and 3; a name not
            ' ending in two digits would make CType throw.
            CurPanelNr = CType(Microsoft.VisualBasic.Strings.Right(CurButton.Name, 2), Integer)

            '***************************************************
            'Verschiebung der Panels
            ' Schleife für die weiter unten liegenden Panels ()      
            For BtnIndex = 1 To 54
                For PnlIndex = 1 To ColOfPanels.Count
                    If PnlIndex <= CurPanelNr Then
                        CurPanel = ColOfPanels.Item(PnlIndex - 1)
                        If Not (CurPanel.Tag = 0) Then
                            CurPanel.Top = CurPanel.Top - 5
                            If BtnIndex = 54 Then CurPanel.Tag = 0
                        End If
                    Else
                        CurPanel = ColOfPanels.Item(PnlIndex - 1)
                        If CurPanel.Tag = 0 Then
                            CurPanel.Top = CurPanel.Top + 5
                            If BtnIndex = 54 Then CurPanel.Tag = 1
                        End If
                    End If
                Next
            Next

            '******************************************************************************
            'Nachweisberechnung 
            If CurPanelNr = 4 Then

                'Berechnung
                If Me.CalculationDone = False Then
                    Me.Cursor = Cursors.WaitCursor

                    ' Input is read fresh from the controls so the calculation matches what the
                    ' user currently sees.
                    NachweisM09.Eingabe = get_EingabeParameter()
                    Call Nachweis_M09(NachweisM09)
                    CalculationDone = True

                    CheckMainNodes(Tree_VM)
                    Me.Cursor = Cursors.Default
                End If

            ElseIf CurPanelNr = 5 Then

                'Berechnung 
                If Me.CalculationDone = False Then
                    Me.Cursor = Cursors.WaitCursor
                    'Berechnung initialisieren 
                    NachweisM09.Eingabe = get_EingabeParameter()
                    Call Nachweis_M09(NachweisM09)
                    CalculationDone = True

                    Me.Cursor = Cursors.Default
                End If


                ' ShowSolutions reads SelectedNode.Tag without its own check, so this test also
                ' protects that call.
                If Tree_VM.SelectedNode IsNot Nothing Then
                    CurNodeTag = CType(Tree_VM.SelectedNode.Tag, Integer)

                    'Grafik initialisieren 
                    PrintArea.Clear(Color.White)
                    Call ModulGrafikInitialisieren(PrintArea)
                    Call InitialisizePrinterPicDisplay(CType(CurSysBMP, Bitmap))

                    PaintGraphikM09(PrintArea, NachweisM09, NameOfCurTBox, True, True, CurNodeTag, True)
                    ShowSolutions()
                End If

            End If

            ' The two menu items of the main window are usable only while panel 5 is shown.
            If CurPanelNr < 5 Then

                frmMainMDI.MenuItem_0401.Enabled = False
                frmMainMDI.MenuItem_0402.Enabled = False

            Else

                frmMainMDI.MenuItem_0401.Enabled = True
                frmMainMDI.MenuItem_0402.Enabled = True

            End If
        End If
    End Sub

    '**************************************************************************************
    ' Rückgabefeld für die Kontrolle einer anderen Textbox ---> siehe NKL 
    '----------------------------------------------------------------------------
    Private Sub optNKL_Changed(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim CurRadioButton As RadioButton

        If TypeOf sender Is RadioButton Then
            CurRadioButton = sender
            ' txt_NKL stores the radio button's name, which get_EingabeParameter later passes to
            ' get_NKL and Get_Control; comparing first avoids raising TextChanged when the name is
            ' unchanged.
            If txt_NKL.Text <> CurRadioButton.Name Then
                txt_NKL.Text = CurRadioButton.Name
            End If
        End If
    End Sub
    '**************************************************************************************
    ' Rückgabefeld für die Kontrolle einer anderen Textbox ---> siehe LED:cp_UpperLED in beton.vb, straehler.vb, tabellen.vb, modBaustahlHBS09x.vb
    '----------------------------------------------------------------------------
    Private Sub optLED_Changed(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim CurRadioButton As RadioButton

        If TypeOf sender Is RadioButton Then
            CurRadioButton = sender
            ' Same scheme as optNKL_Changed, with txt_LED read by get_LED and Get_Control in
            ' get_EingabeParameter.
            If txt_LED.Text <> CurRadioButton.Name Then
                txt_LED.Text = CurRadioButton.Name
            End If
        End If
    End Sub

    '**************************************************************************************
    ' Rückgabefeld für die die Kontrolle der Form :  Kreis oder Rechteck 
    '----------------------------------------------------------------------------
    Private Sub optForm_Changed(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim CurRadioButton As RadioButton

        If TypeOf sender Is RadioButton Then
            CurRadioButton = sender
            If txt_Form.Text <> CurRadioButton.Name Then
                txt_Form.Text = CurRadioButton.Name
            End If

            ' Only opt_Rec lets the user type txt_a; for any other form txt_a is locked and copies
            ' txt_h_d, which TBoxM09TextChanged keeps in step while opt_Kreis is checked.
            If CurRadioButton.Name = "opt_Rec" Then
                txt_a.Enabled = True
            Else
                txt_a.Enabled = False
                txt_a.Text = txt_h_d.Text
            End If

            ' The sketch depends on the form, so it is redrawn right away.
            PicSystemImage.Invalidate()
        End If
    End Sub
    '*****************************************************************
    ' Lokales Declarieren der Textbox-Handler  
    '----------------------------------------------------------------
    Private Sub DEFINE_LokalHandler(ByVal CurControl As Control)
        Dim CurTextBox As MyControls.MyTextBox
        Dim CurNextControl As Control

        ' Depth-first: the children of a container get their handlers before the container itself
        ' is checked.
        If CurControl.Controls.Count <> 0 Then
            For Each CurNextControl In CurControl.Controls
                DEFINE_LokalHandler(CurNextControl)
            Next
        End If

        'DESIGNER: TEXTBOX 
        If TypeOf CurControl Is MyControls.MyTextBox Then
            CurTextBox = CurControl
            AddHandler CurTextBox.Enter, AddressOf TBoxM09Enter
            AddHandler CurTextBox.TextChanged, AddressOf TBoxM09TextChanged         'soll Textänderungen auf Gültigkeit überprüfen 
            AddHandler CurTextBox.Leave, AddressOf TBoxM09Leave
            ' Registration order decides the order of boxes that check_IfIndexGrpIsOK later walks
            ' through.
            ColOfMyControlInM09.Add(CurTextBox)
        End If

    End Sub
    '**************************************************************************************
    ' Prozedur Enter-Event:  Some code run if the Text Box receives Focus 
    ' bei diesem Modul müssen spezielle Programmdurchläufe erfolgen. 
    ' hierzu werden zu einziger Selbstdefinierung diese auch hinzugenommen 
    '--------------------------------------------------------------------------
    Private Sub TBoxM09Enter(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim CurTextBoxM09 As MyControls.MyTextBox = sender

        ' Stored so PaintGraphikM09 knows which input is being edited.
        NameOfCurTBox = CurTextBoxM09.Name

        Call TextBoxesEnter(CurTextBoxM09)

    End Sub

    '**************************************************************************************
    ' Prozedur TextChanged-Event: wird bei jeder Veränderung der Box durchlaufen 
    '---------------------------------------------------------------------------
    Private Sub TBoxM09TextChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim CurTextBoxM09 As MyControls.MyTextBox = sender

        ' The shared handler runs first; the cross-field rules below run only when
        ' CheckCurrentTextBox is True afterwards.
        Call TextBoxesChange(CurTextBoxM09)

        If CheckCurrentTextBox Then
            '’’’’’’’’’’’’’’’’’’’’’’’’’’’’’’’’’’’’’’’’’’’’’’’’’’’’’’’’’’’’’’’’’’’’’’’’’’’’’
            'Abfrage der einzelnen Sachverhalte um Fehler aufzufangen (Siehe ErrorProvider) 
            '   0           Kein Fehler 
            '   1           Falsche Eingabe 
            '       901     übertragung h_ro < h/4
            '       902     übertragung h_ru < h/4
            '       903     übertragung L_V  < h
            '       904     übertragung L_A  < h/2 
            '       905     h_d > 0,3h
            '       906     ExzentrizitätA > 3/4h
            '       907     L_V < L_A   
            '’’’’’’’’’’’’’’’’’’’’’’’’’’’’’’’’’’’’’’’’’’’’’’’’’’’’’’’’’’’’’’’’’’’’’’’’’’’’’

            If CurTextBoxM09.InputTyp = EINGABE_ZAHL Then
                If CurTextBoxM09.Name = "txt_h" Or CurTextBoxM09.Name = "txt_h_ro" Then
                    ' Checked both when txt_h and when txt_h_ro changes, because either side of
                    ' the comparison can break the rule.
                    If Val(txt_h_ro.Text) < Val(txt_h.Text) / 4 Then
                        If txt_h_ro.ErrorNr = 0 Then txt_h_ro.ErrorNr = 901
                    ElseIf txt_h_ro.ErrorNr = 901 Then
                        txt_h_ro.ErrorNr = 0
                    End If
                    SET_ErrorProvider(txt_h_ro, txt_h_ro.ErrorNr)
                    continueCheck(txt_h_ro.GrpIndex)
                End If

                If CurTextBoxM09.Name = "txt_h" Or CurTextBoxM09.Name = "txt_h_ru" Then
                    If Val(txt_h_ru.Text) < Val(txt_h.Text) / 4 Then
                        If txt_h_ru.ErrorNr = 0 Then txt_h_ru.ErrorNr = 902
                    ElseIf txt_h_ru.ErrorNr = 902 Then
                        txt_h_ru.ErrorNr = 0
                    End If
                    SET_ErrorProvider(txt_h_ru, txt_h_ru.ErrorNr)
                    continueCheck(txt_h_ru.GrpIndex)
                End If

                If CurTextBoxM09.Name = "txt_h" Or CurTextBoxM09.Name = "txt_h_d" Then
                    ' With txt_h = 40 the limit is 0.3 * 40 = 12, so txt_h_d = 13 gets 905.
                    If Val(txt_h_d.Text) > 0.3 * Val(txt_h.Text) Then
                        If txt_h_d.ErrorNr = 0 Then txt_h_d.ErrorNr = 905
                    ElseIf txt_h_d.ErrorNr = 905 Then
                        txt_h_d.ErrorNr = 0
                    End If
                    SET_ErrorProvider(txt_h_d, txt_h_d.ErrorNr)
                    continueCheck(txt_h_d.GrpIndex)
                End If

                If CurTextBoxM09.Name = "txt_h" Or CurTextBoxM09.Name = "txt_a" Then
                    ' With txt_h = 40 the limit is 0.75 * 40 = 30, so txt_a = 31 gets 906.
                    If Val(txt_a.Text) > 0.75 * Val(txt_h.Text) Then
                        If txt_a.ErrorNr = 0 Then txt_a.ErrorNr = 906
                    ElseIf txt_a.ErrorNr = 906 Then
                        txt_a.ErrorNr = 0
                    End If
                    SET_ErrorProvider(txt_a, txt_a.ErrorNr)
                    continueCheck(txt_a.GrpIndex)
                End If


                If CurTextBoxM09.Name = "txt_h" Or CurTextBoxM09.Name = "txt_L_V" Then
                    ' txt_L_V carries both 903 and 907 in one ErrorNr; whichever rule trips first
                    ' keeps the number, and the other cannot set its own until that one is
                    ' cleared.
                    If Val(txt_L_V.Text) < Val(txt_h.Text) Then
                        If txt_L_V.ErrorNr = 0 Then txt_L_V.ErrorNr = 903
                    ElseIf txt_L_V.ErrorNr = 903 Then
                        txt_L_V.ErrorNr = 0
                    End If
                    SET_ErrorProvider(txt_L_V, txt_L_V.ErrorNr)
                    continueCheck(txt_L_V.GrpIndex)
                End If

                If CurTextBoxM09.Name = "txt_L_V" Or CurTextBoxM09.Name = "txt_L_A" Then
                    ' Example: txt_L_V = 20 and txt_L_A = 25 gives 907 when no other error is on
                    ' txt_L_V.
                    If Val(txt_L_V.Text) < Val(txt_L_A.Text) Then
                        If txt_L_V.ErrorNr = 0 Then txt_L_V.ErrorNr = 907
                    ElseIf txt_L_V.ErrorNr = 907 Then
                        txt_L_V.ErrorNr = 0
                    End If
                    SET_ErrorProvider(txt_L_V, txt_L_V.ErrorNr)
                    continueCheck(txt_L_V.GrpIndex)
                End If


                If CurTextBoxM09.Name = "txt_h" Or CurTextBoxM09.Name = "txt_L_A" Then
                    ' With txt_h = 40 the limit is 20, so txt_L_A = 15 gets 904.
                    If Val(txt_L_A.Text) < Val(txt_h.Text) / 2 Then
                        If txt_L_A.ErrorNr = 0 Then txt_L_A.ErrorNr = 904
                    ElseIf txt_L_A.ErrorNr = 904 Then
                        txt_L_A.ErrorNr = 0
                    End If
                    SET_ErrorProvider(txt_L_A, txt_L_A.ErrorNr)
                    continueCheck(txt_L_A.GrpIndex)
                End If


                '**************************************************************************************
                'Berechnung um txt_h_d automatisch festzulegen 
                If CurTextBoxM09.Name = "txt_h" Or CurTextBoxM09.Name = "txt_h_ro" Or _
                                        CurTextBoxM09.Name = "txt_h_ru" Then

                    Dim TempVariable As Single
                    TempVariable = Val(txt_h.Text) - (Val(txt_h_ro.Text) + Val(txt_h_ru.Text))

                    ' A negative rest, or one not below txt_h (only possible when h_ro + h_ru is
                    ' zero or negative), is replaced by 0.
                    If TempVariable < 0 Or TempVariable >= Val(txt_h.Text) Then TempVariable = 0

                    txt_h_d.Text = TempVariable.ToString("0.0")
                    ' Keeps the locked txt_a equal to txt_h_d while opt_Kreis is checked, matching
                    ' optForm_Changed.
                    If opt_Kreis.Checked Then
                        txt_a.Text = txt_h_d.Text
                    End If
                End If

            End If

            ' These four boxes are filled from Tree_VM through Tree_VM_AfterSelect; once all four
            ' hold text, the matching node is looked up and selected.
            If (CurTextBoxM09.Name = "txt_SrTyp" Or _
                CurTextBoxM09.Name = "txt_Kopfform" Or _
                CurTextBoxM09.Name = "txt_dSr" Or _
                CurTextBoxM09.Name = "txt_lSr") Then

                If txt_SrTyp.Text <> "" And _
                    txt_Kopfform.Text <> "" And _
                    txt_dSr.Text <> "" And _
                    txt_lSr.Text <> "" Then

                    Dim NewNodeToBeSelected As TreeNode = get_TreeNodeToBeSelected(Tree_VM, txt_SrTyp, txt_Kopfform, txt_dSr, txt_lSr)

                    If Not IsNothing(NewNodeToBeSelected) Then
                        NewNodeToBeSelected.EnsureVisible()
                        ' Setting SelectedNode raises Tree_VM_AfterSelect, which writes the four
                        ' boxes again and redraws the sketch.
                        Tree_VM.SelectedNode = NewNodeToBeSelected
                        ' Selecting a node without a current result runs the calculation here, so
                        ' later panel clicks find CalculationDone True.
                        If Not CalculationDone Then
                            'Initialisieren
                            NachweisM09.Eingabe = get_EingabeParameter()

                            'Rechenroutine aufrufen 
                            Call Nachweis_M09(NachweisM09)
                            CalculationDone = True
                        End If
                    End If

                End If


            End If

        End If

        '*************************************
        'Festlegung ErrorProvider 
        Call SET_ErrorProvider(CurTextBoxM09, CurTextBoxM09.ErrorNr)

        ' A change in any other box makes the selected node stale: the four boxes are cleared, the
        ' tree collapsed and CalculationDone reset. Clearing them raises their TextChanged, but
        ' those four names are excluded here, so this does not repeat.
        If Not (CurTextBoxM09.Name = "txt_dSr" Or _
                CurTextBoxM09.Name = "txt_lSr" Or _
                CurTextBoxM09.Name = "txt_SrTyp" Or _
                CurTextBoxM09.Name = "txt_Kopfform") Then

            txt_dSr.Text = ""
            txt_lSr.Text = ""
            txt_Kopfform.Text = ""
            txt_SrTyp.Text = ""
            Tree_VM.CollapseAll()
            Me.CalculationDone = False
        End If

        'Festlegung 
        If CurTextBoxM09.GrpIndex <> 0 Then
            Call continueCheck(CurTextBoxM09.GrpIndex)
        End If
    End Sub


    '**************************************************************************************
    ' Prozedur Leave-Event: some code to run when the Text Box loses Focus
    '--------------------------------------------------------------------------
    Private Sub TBoxM09Leave(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim CurTextBoxM09 As MyControls.MyTextBox = sender

        Call TextBoxesLeave(CurTextBoxM09)
        ' Cleared so the next repaint draws without a highlighted input.
        NameOfCurTBox = ""
        PicSystemImage.Invalidate()
    End Sub

    '****************************************************************************
    ' Prüfung ob ein Button grün oder rot gefärbt werden muss 
    '------------------------------------------------------
    Private Sub continueCheck(ByVal CurGrpindex As Integer)

        Dim CurButton As Button
        Dim IndexCanCalculate As Boolean
        Dim IndexCanGoOn As Boolean
        Dim PnlIndex As Integer

        ' CurGrpindex must be 1 to 5 to address one of the five buttons.
        CurButton = ColOfPanelButtons.Item(CurGrpindex - 1)

        '*********************************************
        'Button grün markieren 
        If Not check_IfIndexGrpIsOK(CurGrpindex, ColOfMyControlInM09) Then
            CurButton.ImageIndex = intImageIndex_NotOK '1
        Else
            CurButton.ImageIndex = intImageIndex_IsOK '0
        End If

        '*********************************************
        'Button frei geben 
        IndexCanCalculate = True
        IndexCanGoOn = True

        ' btn_P04 needs panels 1 to 3 OK, and btn_P05 needs panel 4 OK as well. Example: only P02
        ' not OK disables both; only P04 not OK enables btn_P04 and disables btn_P05.
        For PnlIndex = 1 To 3
            CurButton = ColOfPanelButtons.Item(PnlIndex - 1)
            If CurButton.ImageIndex = intImageIndex_NotOK Then
                IndexCanCalculate = False
                IndexCanGoOn = False
                Exit For
            End If
        Next

        CurButton = ColOfPanelButtons.Item(3)
        If CurButton.ImageIndex = intImageIndex_NotOK Then
            IndexCanGoOn = False
        End If

        btn_P04.Enabled = IndexCanCalculate  'berechnen 
        btn_P05.Enabled = IndexCanGoOn       'Weiter 

    End Sub

    '**************************************************************************************
    ' Neuen Materialschlüssel bestimmen:  MatIndex auf RC-Material bzw. Profilierung 
    '--------------------------------------------------------------------------
    Private Sub dd_MatTraeger_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dd_MatTraeger.SelectedIndexChanged
        ' Refills dd_FKLTraeger for the chosen material; txt_Mat receives the selected index as
        ' text.
        Call Mod_MaterialVerwalten.listeFKLInitialisieren(dd_FKLTraeger, Mod_MaterialVerwalten.get_MaterialListIndex(dd_MatTraeger.SelectedItem), 1)
        txt_Mat.Text = dd_MatTraeger.SelectedIndex
    End Sub

    Private Sub dd_FKLTraeger_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dd_FKLTraeger.SelectedIndexChanged
        ' txt_FKL receives the selected index as text.
        txt_FKL.Text = dd_FKLTraeger.SelectedIndex
    End Sub


    '**************************************************************************************
    ' Treeview 
    '--------------------------------------------------------------------------
    Private Sub Tree_VM_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles Tree_VM.AfterSelect
        ' Copies the node's data into the four info boxes, whose TextChanged then runs the node
        ' lookup in TBoxM09TextChanged.
        Call set_SelectedTreeNodeIntoInfoBoxes(Tree_VM.SelectedNode, txt_SrTyp, txt_Kopfform, txt_dSr, txt_lSr)
        PicSystemImage.Invalidate()
    End Sub


    '**************************************************************************************
    ' Prozedur: Eingabeparameter abrufen 
    '-----------------------------------------------------------------------
    Private Function get_EingabeParameter() As Mod_StatikM09_Berechnung.Statik_M09_Eingabe
        ' Built fresh from the controls on every call; numbers go through Val, so text that does
        ' not start with a number gives 0.
        Dim tempNachweisM09 As Mod_StatikM09_Berechnung.Statik_M09_Eingabe

        '******************************************************
        'Übertragung MatMaterialien, MatFKL  nur für andere Berechnungen 

        With tempNachweisM09
            ' MatIndex comes from Liste1FKL at the position selected in dd_FKLTraeger.
            .MatIndex = Mod_MaterialVerwalten.Liste1FKL(dd_FKLTraeger.SelectedIndex).Index
            ' SelectedIndex -1 means no selection, which is passed on as an empty name.
            If dd_MatTraeger.SelectedIndex = -1 Then
                .MatName = ""
            Else
                .MatName = dd_MatTraeger.SelectedItem
            End If
            If dd_FKLTraeger.SelectedIndex = -1 Then
                .MatFKL = ""
            Else
                .MatFKL = dd_FKLTraeger.SelectedItem
            End If


            '******************************************************
            'Übertragung Eingabevariablen: Querschnitt aus Datenbank 
            '     nur für andere Berechnungen 
            .h = Val(txt_h.Text)
            .b = Val(txt_b.Text)

            '******************************************************
            'Form  
            .RechteckForm = opt_Rec.Checked

            '******************************************************
            'Lage 

            .L_V = Val(txt_L_V.Text)
            .L_A = Val(txt_L_A.Text)

            '******************************************************
            'AbmessungDB 

            .h_ro = Val(txt_h_ro.Text)
            .h_ru = Val(txt_h_ru.Text)
            .h_d = Val(txt_h_d.Text)
            .a = Val(txt_a.Text)

            '******************************************************
            'LED  
            .LED = get_LED(txt_LED.Text)
            If .LED = 0 Then
                .LED_Text = ""
            Else
                .LED_Text = Get_Control(Me, txt_LED.Text).Text
            End If


            '******************************************************
            'NKL
            .NKL = get_NKL(txt_NKL.Text)
            If .NKL = 0 Then
                .NKL_Text = ""
            Else
                .NKL_Text = Get_Control(Me, txt_NKL.Text).Text
            End If


            '******************************************************
            'Belastung  
            .V_d = Val(txt_V_d.Text)
            .M_d = Val(txt_M_d.Text)

            ' TabM1Grp comes from the material list entry of the selected material name.
            .TabM1Grp = get_MaterialListIndex(CStr(dd_MatTraeger.SelectedItem)).IndexTabM1

        End With

        Return tempNachweisM09

    End Function

    '**************************************************************************************
    ' Prozedur: Paint-Event Bitmap für die Systemdarstellung 
    '-----------------------------------------------------------------------
    Private Sub PicSystemImage_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles PicSystemImage.Paint

        ' Draws directly on the screen graphics of each paint event; the field of the same name
        ' draws into CurSysBMP.
        Dim PrintArea As Graphics = e.Graphics
        Dim Plotten As Boolean
        Dim CurNodeTag As Integer

        Call ModulGrafikInitialisieren(PrintArea)
        Call InitialisizeDisplay(PicSystemImage)

        'AktualisierVariablen
        NachweisM09.Eingabe = get_EingabeParameter()

        '************************
        'Wird geplottet ? 
        If (txt_lSr.Text = "") OrElse Tree_VM.SelectedNode Is Nothing Then
            Plotten = False
        Else
            Plotten = True
            CurNodeTag = CType(Tree_VM.SelectedNode.Tag, Integer)
        End If

        PrintArea.Clear(Color.FromName("Control"))
        ' Only when panels 1 and 2 are both OK does the call pass True for the fifth and seventh
        ' arguments; otherwise both are False.
        If btn_P01.ImageIndex = intImageIndex_IsOK And btn_P02.ImageIndex = intImageIndex_IsOK Then

            PaintGraphikM09(PrintArea, NachweisM09, NameOfCurTBox, Plotten, True, CurNodeTag, True)

        Else
            'die Grafik bleibt so, bis alle Eingabedaten eingegeben worden sind
            '-------------------------------------------------------------------

            PaintGraphikM09(PrintArea, NachweisM09, NameOfCurTBox, Plotten, False, CurNodeTag, False)
        End If

    End Sub

    Private Sub PicSystemImage_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles PicSystemImage.Resize
        ' A size change from frm_Modul09_Resize triggers a fresh paint.
        PicSystemImage.Invalidate()
    End Sub

    '**************************************************************************************
    ' Prozedur: Ausgabe des Bitmaps für die Statik  
    '-----------------------------------------------------------------------
    Private Sub ShowSolutions()
        Dim TempPrintArea As Graphics
        Dim CheckText As String
        Dim CheckDataRow As DataRow
        Dim CheckDataTable As DataTable

        ' Output is only written while panel 5 is active; callers make sure a tree node is
        ' selected, since its Tag is read below.
        If CurPanelNr <> 5 Then Exit Sub

        '**************************************************************************
        ' Maus-Zeigen -------------------------------------------------------------
        Me.Cursor = Cursors.WaitCursor

        '**************************************************************************
        ' Klasse für die Lösungskommentare zuweisen -------------------------------
        TempPrintArea = Graphics.FromImage(SoluBMP)

        '**************************************************************************
        ' Dimensionieren des Bitmap - Format - Tabulator --------------------------
        Call InitialisizeBITMAP(SoluBMP)

        '**************************************************************************
        ' Statik-Variable erzeugen ------------------------------------------------
        Call set_OutputVariablesM09(NachweisM09, CType(Tree_VM.SelectedNode.Tag, Integer))

        '**************************************************************************
        ' Textübergreifend Eingaben -----------------------------------------------

        'Zeichenvariable festlegen 
        '--------------------------------------------------
        CheckText = "SELECT TextCode FROM Tab_TextCodeForOutput WHERE TextKey='M09-D-DIN1052-08';"

        'Datenbank festlegen 
        '--------------------------------------------------------------------------
        CheckDataTable = MyDBCom.DBCommands.getDataTableFromDB(CheckText, Mod_FormInitialisierung.DBCom.ConProgrDB)
        ' The first row's TextCode field becomes the text template passed to SendOutputToDisplay.
        CheckDataRow = CheckDataTable.Rows(0)
        CheckText = CheckDataRow("TextCode")

        '**************************************************************************
        ' Plotten -----------------------------------------------------------------
        TempPrintArea.Clear(PicErgebnis.BackColor)
        SendOutputToDisplay(TempPrintArea, CheckText)
        TempPrintArea.Dispose()

        '**************************************************************************
        ' Ausgabe -----------------------------------------------------------------
        PicErgebnis.Refresh()

        '**************************************************************************
        ' Maus-Zeigen -------------------------------------------------------------
        Me.Cursor = Cursors.Default

    End Sub

End Class
