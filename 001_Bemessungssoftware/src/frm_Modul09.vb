' Windows form that collects the inputs for a Statik_M09 check, checks them against each other,
' draws a preview of the system and shows the calculated results. Form_Load wires handlers onto
' the option groups, the panel buttons and every nested MyTextBox, then opens panel 1. Each text
' change runs the cross-field rules, sets error codes and calls continueCheck, which puts warning
' icons on the panel buttons and enables or disables panels 4 and 5. Opening panel 4 or 5 runs
' Nachweis_M09 once for each set of inputs, tracked by CalculationDone. Any input change outside
' the four tree info boxes clears that flag and the tree selection, so the next visit
' recalculates.
Imports MyControls

Public Class frm_Modul09

#Region "Deklarationen"


#Region "Deklarationen allgemein"

    ''' <summary>
    ''' Holds P01..P05 in this order. PanelButtonClick reads index CurPanelNr - 1 from it, so the
    ''' order must match the two-digit suffix of the button names.
    ''' </summary>
    Private ColOfPanels As New ArrayList
    ''' <summary>
    ''' Holds btn_P01..btn_P05 in the same order. continueCheck reads it at index GrpIndex - 1, so
    ''' input group n belongs to button n.
    ''' </summary>
    Private ColOfPanelButtons As New ArrayList

    ''' <summary>
    ''' Button under the mouse at the moment. btn_MouseLeave restores its colour and sets it back to
    ''' Nothing.
    ''' </summary>
    Private OldButton As RadioButton
    ''' <summary>
    ''' Last clicked panel button. It keeps the cyan highlight until another button is clicked.
    ''' </summary>
    Private CheckedButton As RadioButton

    ''' <summary>
    ''' Receives a fresh Eingabe before every calculation and every repaint. The same object is
    ''' passed to drawing and output.
    ''' </summary>
    Private NachweisM09 As Statik_M09
    ''' <summary>
    ''' Every MyTextBox found by DEFINE_LokalHandler. check_IfIndexGrpIsOK scans this list to decide
    ''' whether a group still has errors.
    ''' </summary>
    Private ColOfMyControlInM09 As New ArrayList

    ''' <summary>
    ''' Name of the focused input box, passed to PaintGraphikM09. TBoxM09Leave resets it to an empty
    ''' string.
    ''' </summary>
    Private NameOfCurTBox As String
    ''' <summary>
    ''' Number 1..5 of the visible panel. ShowSolutions only draws when it is 5.
    ''' </summary>
    Private CurPanelNr As Integer
    ''' <summary>
    ''' True once Nachweis_M09 has run for the current inputs. TBoxM09TextChanged resets it whenever
    ''' a geometry or load input changes.
    ''' </summary>
    Private CalculationDone As Boolean = False

    ''' <summary>
    ''' Result bitmap shown in PicErgebnis. ShowSolutions redraws it on each call.
    ''' </summary>
    Private SoluBMP As Bitmap
    ''' <summary>
    ''' Draws into CurSysBMP in points. Panel 5 uses it to build the printable picture.
    ''' </summary>
    Private PrintArea As Graphics
    ''' <summary>
    ''' Bitmap placed as the only entry in BMPCollection. It is drawn through PrintArea.
    ''' </summary>
    Private CurSysBMP As Image

#End Region

#End Region

#Region "Sub Form_Load()"

    ''' <summary>
    ''' The steps are ordered: handlers are attached before the defaults are checked, and the panels
    ''' exist before btn_P01 is clicked.
    ''' </summary>
    Private Sub frm_Modul09_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Selects the text of txt_b from the second character to the end.
        txt_b.Select(1, txt_b.TextLength)
        Me.BackColor = GlobalBackroundColor

        Dim i As Integer
        Dim NextPanel As Panel
        Dim NxtBtn As RadioButton

        'Cursur im NKL-Feld auf die 1
        For Each CurControl As Control In grp_NKL.Controls
            ' Only radio buttons get the handler. It then copies the sender's name into txt_NKL,
            ' which get_NKL and Get_Control resolve later.
            If TypeOf CurControl Is RadioButton Then
                Dim CurRadioButton As RadioButton = CurControl
                AddHandler CurRadioButton.CheckedChanged, AddressOf optNKL_Changed
            End If
        Next
        ' The handler is already attached, so checking the button raises optNKL_Changed. The next
        ' line still sets the name in case the button was already checked and no event fires.
        opt_NKL1.Checked = True
        txt_NKL.Text = "opt_NKL1"
        'Cursur im LED-Feld auf die 1
        For Each CurControl As Control In grp_LED.Controls
            If TypeOf CurControl Is RadioButton Then
                Dim CurRadioButton As RadioButton = CurControl
                AddHandler CurRadioButton.CheckedChanged, AddressOf optLED_Changed
            End If
        Next
        opt_LED1.Checked = True
        txt_LED.Text = "opt_LED1"
        'Cursur im Form-Feld auf die 1
        For Each CurControl As Control In grp_Form.Controls
            If TypeOf CurControl Is RadioButton Then
                Dim CurRadioButton As RadioButton = CurControl
                AddHandler CurRadioButton.CheckedChanged, AddressOf optForm_Changed
            End If
        Next
        ' Raises optForm_Changed, so txt_a starts enabled for the rectangular form.
        opt_Rec.Checked = True
        txt_Form.Text = "opt_Rec"

        'Auswahllisten vorbereiten
        ListeMaterialItialisieren(dd_MatTraeger, "Modul09")

        ' Behandlung jedes einzelnen Controls 
        For Each CurControl As Control In Me.Controls
            ' Recurses through every nested control. This must run before any continueCheck call,
            ' because that method relies on ColOfMyControlInM09.
            DEFINE_LokalHandler(CurControl)
        Next CurControl

        ' Verwaltung S-R-Daten
        VM_TreeInitialisieren(Tree_VM, "")

        'Panels und Buttons initialisieren
        MainPanelM09.Left = 0
        ' The lower 270 pixels of the client area hold the panel strip. PicSystemImage fills the
        ' area above it.
        MainPanelM09.Top = Me.ClientSize.Height - 270
        MainPanelM09.Height = 270
        MainPanelM09.Width = 765

        ColOfPanels.Add(P01)
        ColOfPanels.Add(P02)
        ColOfPanels.Add(P03)
        ColOfPanels.Add(P04)
        ColOfPanels.Add(P05)

        ' All five panels sit in the same place, right of the 125-pixel button column. Only the
        ' chosen one is made visible later.
        For i = 0 To ColOfPanels.Count - 1
            NextPanel = ColOfPanels(i)
            With NextPanel
                .Top = 0
                .Left = 125
                .Visible = False
            End With
        Next i
        ColOfPanelButtons.Add(btn_P01)
        ColOfPanelButtons.Add(btn_P02)
        ColOfPanelButtons.Add(btn_P03)
        ColOfPanelButtons.Add(btn_P04)
        ColOfPanelButtons.Add(btn_P05)
        For i = 0 To ColOfPanelButtons.Count - 1
            NxtBtn = ColOfPanelButtons(i)
            With NxtBtn
                'Aktion
                AddHandler .Click, AddressOf PanelButtonClick

                'Aussehen
                AddHandler .MouseMove, AddressOf btn_MouseMove
                AddHandler .MouseLeave, AddressOf btn_MouseLeave

                ' A Tag other than "NONE" gives the normal image index. continueCheck shows Tag +
                ' 1 as the warning image, so the image list needs that warning image right after
                ' each normal one.
                .ImageList = frmMainMDI.imgList_Buttons
                If Not .Tag = "NONE" Then
                    .ImageIndex = Val(.Tag)
                End If
                ' Buttons are stacked 45 pixels apart. For example, btn_P03 gets Top = 90.
                .Top = i * 45
                .Left = 0
            End With
        Next i
        ' Shows P01 and, because CurPanelNr is then 1, disables menu items 0401 and 0402.
        btn_P01.PerformClick()

        'Initialisierung PictureBox
        With PicSystemImage
            .Left = 0
            .Width = Me.ClientSize.Width
            .Top = 0
            .Height = Me.ClientSize.Height - 270
        End With

        ' Sized to the picture box as it is at load time. PrintArea draws into it in points.
        CurSysBMP = New Bitmap(PicSystemImage.Width, PicSystemImage.Height)
        BMPCollection.Clear()
        BMPCollection.Add(CurSysBMP)
        PrintArea = Graphics.FromImage(CurSysBMP)
        PrintArea.PageUnit = GraphicsUnit.Point

        ' Sized to the client area of PicErgebnis at load time. The PictureBox displays this same
        ' bitmap object.
        SoluBMP = New Bitmap(PicErgebnis.ClientSize.Width, PicErgebnis.ClientSize.Height)
        PicErgebnis.Image = SoluBMP

        PicSystemImage.Invalidate()
    End Sub

#End Region

#Region "Sub Form_Resize()"

    Private Sub frm_Modul09_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        ' Keeps a minimum of 765 by 355 pixels. For example, a client height of 500 gives a height
        ' of max(355, 230) = 355, and the panel strip starts at 355.
        PicSystemImage.Width = Math.Max(765, Me.ClientSize.Width)
        PicSystemImage.Height = Math.Max(355, Me.ClientSize.Height - 270)
        MainPanelM09.Top = PicSystemImage.Height

        PicSystemImage.Invalidate()
    End Sub

#End Region

#Region "Sub PanelButtonClick"

    ' Den angeklickten Button bunt Hervorheben
    ' Das Entsprechende Panel anzeigen
    ' Die Anderen Panels ausblenden

    Private Sub PanelButtonClick(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Only the five panel buttons are wired to this handler. The type test also guards against
        ' other senders.
        If TypeOf sender Is RadioButton Then
            Dim CurButton As RadioButton = sender
            Dim NextPanel As Panel
            Dim i As Integer

            If Not IsNothing(CheckedButton) Then
                CheckedButton.BackColor = SystemColors.Control
            End If
            ' Removes the highlight from the previous button before highlighting the clicked one.
            CurButton.BackColor = Color.FromArgb(0, 255, 255)

            CheckedButton = CurButton

            'Nummer des aktiven Panels bestimmen
            CurPanelNr = CInt(Microsoft.VisualBasic.Right(CurButton.Name, 2))

            ' The panel number comes from the last two characters of the name. For example,
            ' "btn_P04" gives "04", so CurPanelNr is 4 and the list index is 3.
            NextPanel = ColOfPanels(CurPanelNr - 1)
            NextPanel.Visible = True
            ' Hides every other panel, so exactly one panel stays visible.
            For i = 0 To ColOfPanels.Count - 1
                If Not i = CurPanelNr - 1 Then
                    NextPanel = ColOfPanels(i)
                    NextPanel.Visible = False
                End If
            Next i

            ' Panel 4 calculates only when the inputs changed since the last run. CheckMainNodes
            ' is called on the tree only right after that calculation.
            If CurPanelNr = 4 Then
                If Not CalculationDone Then
                    Me.Cursor = Cursors.WaitCursor

                    NachweisM09.Eingabe = Get_EingabeParameter()
                    Nachweis_M09(NachweisM09)
                    CalculationDone = True
                    CheckMainNodes(Tree_VM)
                    Me.Cursor = Cursors.Default
                End If
            ElseIf CurPanelNr = 5 Then
                ' Panel 5 also makes sure results exist for the current inputs before drawing.
                If Not CalculationDone Then
                    Me.Cursor = Cursors.WaitCursor

                    NachweisM09.Eingabe = Get_EingabeParameter()
                    Nachweis_M09(NachweisM09)
                    CalculationDone = True

                    Me.Cursor = Cursors.Default
                End If
                Dim CurTreeID As Integer
                ' Without a selected node in Tree_VM (SelectedNode is Nothing) the drawing and
                ' the results are skipped.
                If Tree_VM.SelectedNode IsNot Nothing Then
                    CurTreeID = CInt(Tree_VM.SelectedNode.Tag)

                    ' Clears the print bitmap to white and redraws the system with loads for the
                    ' selected node. ShowSolutions then draws the output text.
                    PrintArea.Clear(Color.White)
                    ModulGrafikInitialisieren(PrintArea)
                    InitialisizePrinterPicDisplay(CurSysBMP)
                    PaintGraphikM09(PrintArea, NachweisM09, NameOfCurTBox, True, True, CurTreeID, True)

                    ShowSolutions()
                End If

            End If
            ' The two main menu items are enabled only while panel 5 is shown.
            If CurPanelNr < 5 Then
                frmMainMDI.MenuItem_0401.Enabled = False
                frmMainMDI.MenuItem_0402.Enabled = False
            Else
                frmMainMDI.MenuItem_0401.Enabled = True
                frmMainMDI.MenuItem_0402.Enabled = True
            End If
        End If
    End Sub

#End Region

#Region "Sub optNKL_Changed, optLED_Changed, optForm_Changed"

    ' Die Änderung im entsprechenden Feld (NKL-, LED- oder Form-Index)
    ' übertragen
    Private Sub optNKL_Changed(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Runs for every CheckedChanged of the group and writes the sender's name. The comparison
        ' skips the assignment when the name is already stored.
        If TypeOf sender Is RadioButton Then
            Dim CurButton As RadioButton = sender
            If Not txt_NKL.Text = CurButton.Name Then
                txt_NKL.Text = CurButton.Name
            End If
            RadioButtonCheckedChanced(CurButton)
        End If
    End Sub

    Private Sub optLED_Changed(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Same pattern as optNKL_Changed, but for the LED group and txt_LED.
        If TypeOf sender Is RadioButton Then
            Dim CurButton As RadioButton = sender
            If Not txt_LED.Text = CurButton.Name Then
                txt_LED.Text = CurButton.Name
            End If
            RadioButtonCheckedChanced(CurButton)
        End If
    End Sub

    'Bei der Form Achtung! Neben dem Index (opt_Kreis oder opt_Rec) muß das
    'a - Feld gesetzt werden, bzw. ausgeschaltet werden
    Private Sub optForm_Changed(ByVal sender As Object, ByVal e As System.EventArgs)
        If TypeOf sender Is RadioButton Then
            Dim CurButton As RadioButton = sender
            If Not txt_Form.Text = CurButton.Name Then
                txt_Form.Text = CurButton.Name
            End If
            ' Only opt_Rec lets the user edit a. Any other form locks a and copies h_d into it,
            ' the same link TBoxM09TextChanged keeps for opt_Kreis.
            If CurButton.Name = "opt_Rec" Then
                txt_a.Enabled = True
            Else
                txt_a.Enabled = False
                txt_a.Text = txt_h_d.Text
            End If
            ' The shape in the preview depends on the form, so the picture is redrawn.
            PicSystemImage.Invalidate()

            RadioButtonCheckedChanced(CurButton)
        End If
    End Sub

#End Region

#Region "Sub DEFINE_LokalHandler(CurControl as Control)"
    Private Sub DEFINE_LokalHandler(ByVal CurControl As Control)
        ' Count is used as a Boolean here, so any nonzero number of children starts the recursion.
        If CurControl.Controls.Count Then
            For Each subControl As Control In CurControl.Controls
                DEFINE_LokalHandler(subControl)
            Next subControl
        End If
        If TypeOf CurControl Is MyTextBox Then
            Dim nextMyTextBox As MyTextBox
            nextMyTextBox = CurControl
            AddHandler nextMyTextBox.Enter, AddressOf TBoxM09Enter
            AddHandler nextMyTextBox.TextChanged, AddressOf TBoxM09TextChanged
            AddHandler nextMyTextBox.Leave, AddressOf TBoxM09Leave

            ' Each box is added once, because each control is visited once in the tree walk.
            ColOfMyControlInM09.Add(nextMyTextBox)
        End If
    End Sub
#End Region

#Region "Sub TBoxM09Enter"

    Private Sub TBoxM09Enter(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim CurTBox As MyTextBox = sender
        ' Stores the focused box name for the next repaint, which is requested right after.
        NameOfCurTBox = CurTBox.Name
        PicSystemImage.Invalidate()
        TextBoxesEnter(CurTBox)

    End Sub

#End Region

#Region "Sub TBoxM09TextChanged"

    ''' <summary>
    ''' Runs the shared checks first. The M09 cross-field rules below run only while
    ''' CheckCurrentTextBox is True.
    ''' </summary>
    Private Sub TBoxM09TextChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim CurTBox As MyTextBox = sender
        TextBoxesChange(CurTBox)

        If CheckCurrentTextBox Then

            ' Besonderer Fall M09
            If CurTBox.InputTyp = EINGABE_ZAHL Then
                ' txt_h{Gesamthöhe),  txt_h_ro  =>   txt_h_d (innerer Hebelsarm)
                If CurTBox.Name = "txt_h" Or CurTBox.Name = "txt_h_ro" Then
                    ' Each rule sets its own code only when the box has no other error, and clears
                    ' only its own code. For example, h = 40 and h_ro = 8 gives 8 < 10, so code
                    ' 901.
                    If Val(txt_h_ro.Text) < Val(txt_h.Text) / 4 Then
                        If txt_h_ro.ErrorNr = 0 Then txt_h_ro.ErrorNr = 901
                    Else
                        If txt_h_ro.ErrorNr = 901 Then txt_h_ro.ErrorNr = 0
                    End If
                    SET_ErrorProvider(txt_h_ro, txt_h_ro.ErrorNr)
                    continueCheck(txt_h_ro.GrpIndex)
                End If
                ' txt_h{Gesamthöhe),  txt_h_ru  =>   txt_h_d (innerer Hebelsarm)
                If CurTBox.Name = "txt_h" Or CurTBox.Name = "txt_h_ru" Then
                    ' Same rule for h_ru against a quarter of h, using code 902.
                    If Val(txt_h_ru.Text) < Val(txt_h.Text) / 4 Then
                        If txt_h_ru.ErrorNr = 0 Then txt_h_ru.ErrorNr = 902
                    Else
                        If txt_h_ru.ErrorNr = 902 Then txt_h_ru.ErrorNr = 0
                    End If
                    SET_ErrorProvider(txt_h_ru, txt_h_ru.ErrorNr)
                    continueCheck(txt_h_ru.GrpIndex)
                End If
                ' txt_h (Gesamthöhe),  txt_h_d

                If CurTBox.Name = "txt_h" Or CurTBox.Name = "txt_h_d" Then
                    ' For example, h = 40 and h_d = 13 gives 13 > 12, so code 905.
                    If Val(txt_h_d.Text) > 0.3 * Val(txt_h.Text) Then
                        If txt_h_d.ErrorNr = 0 Then txt_h_d.ErrorNr = 905
                    Else
                        If txt_h_d.ErrorNr = 905 Then txt_h_d.ErrorNr = 0
                    End If
                    SET_ErrorProvider(txt_h_d, txt_h_d.ErrorNr)
                    continueCheck(txt_h_d.GrpIndex)
                End If
                If CurTBox.Name = "txt_h" Or CurTBox.Name = "txt_a" Then
                    ' With h = 40, any a above 30 gets code 906.
                    If Val(txt_a.Text) > 0.75 * Val(txt_h.Text) Then
                        If txt_a.ErrorNr = 0 Then txt_a.ErrorNr = 906
                    Else
                        If txt_a.ErrorNr = 906 Then txt_a.ErrorNr = 0
                    End If
                    SET_ErrorProvider(txt_a, txt_a.ErrorNr)
                    continueCheck(txt_a.GrpIndex)
                End If
                ' txt_L_V und txt_h (Gesamthöhe)
                If CurTBox.Name = "txt_h" Or CurTBox.Name = "txt_L_V" Then
                    ' L_V must be at least h, otherwise code 903. This shares txt_L_V.ErrorNr with
                    ' rule 907 below, so only one of the two codes is held at a time.
                    If Val(txt_L_V.Text) < Val(txt_h.Text) Then
                        If txt_L_V.ErrorNr = 0 Then txt_L_V.ErrorNr = 903
                    Else
                        If txt_L_V.ErrorNr = 903 Then txt_L_V.ErrorNr = 0
                    End If
                    SET_ErrorProvider(txt_L_V, txt_L_V.ErrorNr)
                    continueCheck(txt_L_V.GrpIndex)
                End If
                ' txt_L_A und txt_L_V
                If CurTBox.Name = "txt_L_V" Or CurTBox.Name = "txt_L_A" Then
                    ' For example, L_V = 50 and L_A = 60 sets 907, but only when 903 is not
                    ' already set.
                    If Val(txt_L_V.Text) < Val(txt_L_A.Text) Then
                        If txt_L_V.ErrorNr = 0 Then txt_L_V.ErrorNr = 907
                    Else
                        If txt_L_V.ErrorNr = 907 Then txt_L_V.ErrorNr = 0
                    End If
                    SET_ErrorProvider(txt_L_V, txt_L_V.ErrorNr)
                    continueCheck(txt_L_V.GrpIndex)
                End If
                ' txt_L_A und txt_h (Gesamthöhe)
                If CurTBox.Name = "txt_h" Or CurTBox.Name = "txt_L_A" Then
                    ' For example, with h = 40, an L_A below 20 gets code 904.
                    If Val(txt_L_A.Text) < Val(txt_h.Text) / 2 Then
                        If txt_L_A.ErrorNr = 0 Then txt_L_A.ErrorNr = 904
                    Else
                        If txt_L_A.ErrorNr = 904 Then txt_L_A.ErrorNr = 0
                    End If
                    SET_ErrorProvider(txt_L_A, txt_L_A.ErrorNr)
                    continueCheck(txt_L_A.GrpIndex)
                End If
                ' txt_h_d über die Einschränkung von txt_h sowie txt_h_ro und txt_h_ru
                If CurTBox.Name = "txt_h" Or CurTBox.Name = "txt_h_ro" Or CurTBox.Name = "txt_h_ru" Then
                    Dim nenner As Single
                    ' h_d = h - (h_ro + h_ru). For example, 40 - (12 + 10) gives "18.0". A
                    ' negative result, or h_ro + h_ru <= 0, gives 0.
                    nenner = Val(txt_h.Text) - (Val(txt_h_ro.Text) + Val(txt_h_ru.Text))
                    If nenner < 0 Or nenner >= Val(txt_h.Text) Then nenner = 0
                    ' Writing txt_h_d raises its own TextChanged, so rule 905 is checked again for
                    ' the new value.
                    txt_h_d.Text = nenner.ToString("0.0")

                    ' fals Kreis dann "a"=h_d
                    If opt_Kreis.Checked Then
                        txt_a.Text = txt_h_d.Text
                    End If
                End If
            End If
            If CurTBox.Name = "txt_Kopfform" Then
                ' The flag is cleared while the text is rewritten, so the nested TextChanged from
                ' that assignment skips the M09 rules.
                CheckCurrentTextBox = False
                CType(CurTBox, TextBox).Text = KopfFormUmschluesseln(CType(CurTBox, TextBox).Text)
                CheckCurrentTextBox = True
            End If
            If (CurTBox.Name = "txt_SrTyp" Or CurTBox.Name = "txt_Kopfform" Or CurTBox.Name = "txt_dSr" Or CurTBox.Name = "txt_lSr") Then
                ' Only when all four info boxes are filled is the matching node looked up and
                ' selected, and the calculation run if needed.
                If Not (txt_SrTyp.Text = "" Or txt_Kopfform.Text = "" Or txt_dSr.Text = "" Or txt_lSr.Text = "") Then
                    Dim NextNode As TreeNode
                    NextNode = get_TreeNodeToBeSelected(Tree_VM, txt_SrTyp, txt_Kopfform, txt_dSr, txt_lSr)
                    If Not IsNothing(NextNode) Then
                        NextNode.EnsureVisible()
                        Tree_VM.SelectedNode = NextNode
                        If Not CalculationDone Then
                            NachweisM09.Eingabe = Get_EingabeParameter()
                            Nachweis_M09(NachweisM09)
                            CalculationDone = True
                        End If
                    End If
                End If
            End If
        End If

        ' Shows the current code of the edited box, whichever rule set it.
        SET_ErrorProvider(CurTBox, CurTBox.ErrorNr)
        ' Changing any other input clears the four info boxes, collapses the tree and resets
        ' CalculationDone. Clearing those boxes raises TextChanged with their own names, which
        ' skip this block.
        If Not (CurTBox.Name = "txt_dSr" Or CurTBox.Name = "txt_lSr" Or CurTBox.Name = "txt_SrTyp" Or CurTBox.Name = "txt_Kopfform") Then
            txt_dSr.Text = ""
            txt_lSr.Text = ""
            txt_Kopfform.Text = ""
            txt_SrTyp.Text = ""
            Tree_VM.CollapseAll()
            CalculationDone = False
        End If
        ' GrpIndex 0 means the box belongs to no panel group, so no button state is updated.
        If CurTBox.GrpIndex <> 0 Then
            continueCheck(CurTBox.GrpIndex)
        End If


    End Sub

#End Region

#Region "Sub TBoxM09Leave"

    Private Sub TBoxM09Leave(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim CurTBox As MyTextBox = sender
        TextBoxesLeave(CurTBox)
        ' The preview is redrawn without a focused box.
        NameOfCurTBox = ""
        PicSystemImage.Invalidate()
    End Sub

#End Region

#Region "Sub ContinueCheck"

    Private Sub continueCheck(ByVal CurGrpindex As Integer)

        ' Um zu sehen das TextBox innerhalb einer Gruppe die Fehler aufweisen
        ' Muß nachdem eine Textbox die Gruppe verlassen hat, die Gruppe erneut
        ' auf Korrektheit überprüft werden
        ' Wenn bereits in dieser Gruppe ein Fehler auftrat, erhält der zugehörige
        ' Button in der Auswahlleiste einen Warnschild (Gefahrensymbol)

        '============================================================================

        Dim CurButton As RadioButton
        Try
            ' A GrpIndex outside 1..5 makes the list access throw. The method then leaves without
            ' changing any button.
            CurButton = ColOfPanelButtons(CurGrpindex - 1)
        Catch
            Exit Sub
        End Try

        ' Testen ob Grp ohne Fehler wieder verlassen wird:
        ' Die Textfelder mit ihren zugeordneteten Fehlern stehen in der Liste ColofMyControl
        ' Diese Funktion testet nun ob innerhalb einer Gruppe noch ein Fehler besteht

        If check_IfIndexGrpIsOK(CurGrpindex, ColOfMyControlInM09) Then
            ' Gefahrsymbol auf Ursprungsbild zurücksetzen:
            CurButton.ImageIndex = Val(CurButton.Tag)
        Else
            ' Gefahrensymbol einsetzen
            CurButton.ImageIndex = Val(CurButton.Tag) + 1
        End If


        ' static und dynamisch weiterberechnen nur solange möglich wie keine vorherige Gruppe Fehler aufweist
        ' Wenn alle Gruppen Fehlerfrei sind, Berechnungsbutton freigeben
        '===========================================================================
        Dim IndexFreigeben As Boolean = True
        ' Errors in groups 1 to 3 disable both P04 and P05. An error in group 4 disables only P05.
        ' For example, a warning on btn_P02 disables both.
        Dim StaticFreigeben As Boolean = True
        Dim CurGrp As Integer

        For CurGrp = 1 To 3
            CurButton = ColOfPanelButtons(CurGrp - 1)
            ' A group counts as faulty when its button shows the warning image, Tag + 1, not from
            ' the text boxes themselves.
            If CurButton.ImageIndex = Val(CurButton.Tag) + 1 Then
                IndexFreigeben = False
                StaticFreigeben = False
                Exit For
            End If
        Next CurGrp

        CurButton = ColOfPanelButtons(3)
        If CurButton.ImageIndex = Val(CurButton.Tag) + 1 Then
            StaticFreigeben = False
        End If

        ' Freigabe der Buttons
        btn_P04.Enabled = IndexFreigeben
        btn_P05.Enabled = StaticFreigeben
    End Sub

#End Region

#Region "Sub dd_MatTraeger_ValueChanged, dd_FKLTraeger_ValueChanged"

    Private Sub dd_MatTraeger_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dd_MatTraeger.SelectedIndexChanged

        ' Rebuilds the FKL list for the chosen material. The material index is stored as text in
        ' txt_Mat, so that box goes through the usual text-change path.
        listeFKLInitialisieren(dd_FKLTraeger, get_MaterialListIndex(CStr(dd_MatTraeger.SelectedItem)), 1)
        txt_Mat.Text = dd_MatTraeger.SelectedIndex
    End Sub

    Private Sub dd_FKLTraeger_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dd_FKLTraeger.SelectedIndexChanged
        ' Stores the FKL index as text. Like txt_Mat, this triggers the text-change handling.
        txt_FKL.Text = dd_FKLTraeger.SelectedIndex
    End Sub

#End Region

#Region "Sub Tree_VM_AfterSelect"
    Private Sub Tree_VM_AfterSelect(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles Tree_VM.AfterSelect
        ' Writes the node's data into the four info boxes. Their TextChanged events do not clear
        ' the tree, because those names are excluded.
        set_SelectedTreeNodeIntoInfoBoxes(Tree_VM.SelectedNode, txt_SrTyp, txt_Kopfform, txt_dSr, txt_lSr)
        PicSystemImage.Invalidate()
    End Sub
#End Region

#Region "Function get_EingabeParameter()"

    Private Function Get_EingabeParameter() As Statik_M09_Eingabe
        ' Fills the function's implicit return value field by field from the current controls.
        With Get_EingabeParameter
            ' Indexes Liste1FKL directly with the FKL selection.
            .MatIndex = Liste1FKL(dd_FKLTraeger.SelectedIndex).Index
            If dd_MatTraeger.SelectedIndex = -1 Then
                .MatName = ""
            Else
                .MatName = CStr(dd_MatTraeger.SelectedItem)
            End If
            If dd_FKLTraeger.SelectedIndex = -1 Then
                .MatFKL = ""
            Else
                .MatFKL = CStr(dd_FKLTraeger.SelectedItem)
            End If
            .h = Val(txt_h.Text)
            .b = Val(txt_b.Text)
            .RechteckForm = opt_Rec.Checked
            .L_V = Val(txt_L_V.Text)
            .L_A = Val(txt_L_A.Text)
            .h_ro = Val(txt_h_ro.Text)
            .h_ru = Val(txt_h_ru.Text)
            .h_d = Val(txt_h_d.Text)
            .a = Val(txt_a.Text)
            ' The LED code comes from the stored button name. For a nonzero code, the caption of
            ' the radio button with that name is used as the text.
            .LED = get_LED(txt_LED.Text)
            If .LED = 0 Then
                .LED_Text = ""
            Else
                .LED_Text = Get_Control(Me, txt_LED.Text).Text
            End If
            .NKL = get_NKL(txt_NKL.Text)
            If .NKL = 0 Then
                .NKL_Text = ""
            Else
                .NKL_Text = Get_Control(Me, txt_NKL.Text).Text
            End If
            .V_d = Val(txt_V_d.Text)
            .M_d = Val(txt_M_d.Text)

            ' Group data for the selected material is looked up twice through
            ' get_MaterialListIndex.
            .TabM1Grp = get_MaterialListIndex(CStr(dd_MatTraeger.SelectedItem)).IndexTabM1
            .MatGrpIndex = get_MaterialListIndex(CStr(dd_MatTraeger.SelectedItem)).Index

        End With
    End Function

#End Region

#Region "Sub PicSystemImage_Paint"

    Private Sub PicSystemImage_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles PicSystemImage.Paint
        Dim GrafArea As Graphics = e.Graphics
        ModulGrafikInitialisieren(GrafArea)
        InitialisizeDisplay(PicSystemImage)

        ' Every repaint rebuilds the input from the fields, so the preview follows typed values
        ' before any calculation.
        NachweisM09.Eingabe = Get_EingabeParameter()

        ' Initialisierung falls Tree aufgebaut ist
        ' und ob schon ein Knoten aktiviert ist
        Dim CurTreeID As Integer
        Dim HasPreview As Boolean '  Boolean anzeigt ob Tree schon initialisiert wurde
        ' A preview for a tree entry is drawn only when a node is selected and lSr is filled.
        ' Otherwise CurTreeID stays 0.
        If txt_lSr.Text = "" OrElse Tree_VM.SelectedNode Is Nothing Then
            HasPreview = False
        Else
            HasPreview = True
            CurTreeID = CInt(Tree_VM.SelectedNode.Tag)
        End If

        GrafArea.Clear(Color.FromName("Control"))
        ' continueCheck shifts an index by one to show a warning, which flips its parity. Loads
        ' are drawn only when both btn_P01 and btn_P02 have even image indexes.
        If Math.IEEERemainder(btn_P01.ImageIndex, 2) = 0 And Math.IEEERemainder(btn_P02.ImageIndex, 2) = 0 Then
            ' Zeichnung mit Belastung
            PaintGraphikM09(GrafArea, NachweisM09, NameOfCurTBox, HasPreview, True, CurTreeID, True)
        Else
            'Nur die Grafik ohne Lastanzeige
            PaintGraphikM09(GrafArea, NachweisM09, NameOfCurTBox, HasPreview, False, CurTreeID, False)
        End If
    End Sub

#End Region

#Region "Sub PicSystemImage_Resize"
    Private Sub PicSystemImage_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles PicSystemImage.Resize
        PicSystemImage.Invalidate()
    End Sub
#End Region

#Region " Private Sub ShowSolutions()"

    Private Sub ShowSolutions()

        ' Nur anzeigen wenn der entsprechende Button St-Nachweise angeklickt wurde
        If CurPanelNr <> 5 Then
            ' Results are only drawn while panel 5 is shown.
            Exit Sub
        End If

        Me.Cursor = Cursors.WaitCursor

        Dim GrafArea As Graphics = Graphics.FromImage(SoluBMP)
        InitialisizeBITMAP(SoluBMP)

        Dim CurTreeID As Integer
        ' Uses the selected node without a check. The only caller here calls this method after
        ' checking SelectedNode.
        CurTreeID = CInt(Tree_VM.SelectedNode.Tag)

        set_OutputVariablesM09(NachweisM09, CurTreeID)

        Dim sqlText As String

        Dim TypedRow As DataRow
        Dim MyDataTable As DataTable

        Dim FKTextCode As String

        ' Text  und Formel laden
        sqlText = "SELECT TextCode FROM Tab_TextCodeForOutput WHERE TextKey='M09-D-DIN1052-08';"


        ' Loads the output template by its key. Rows(0) requires at least one matching row.
        MyDataTable = MyDBCom.DBCommands.getDataTableFromDB(sqlText, DBCom.ConProgrDB)

        TypedRow = MyDataTable.Rows(0)
        FKTextCode = CType(TypedRow("TextCode"), String)

        ' Ausgabe des Gleichgewichts als Formel auf dem Bildschirm


        GrafArea.Clear(PicErgebnis.BackColor)
        SendOutputToDisplay(GrafArea, FKTextCode)
        ' The Graphics object is disposed, but SoluBMP stays in use. Refresh makes PicErgebnis
        ' show the new drawing.
        GrafArea.Dispose()
        PicErgebnis.Refresh()


        Me.Cursor = Cursors.Default
    End Sub

#End Region

#Region "Sub btn_MouseMove, btn_MouseLeave"

    ' Bei Mouse Over Button einfärben, verlassen alte Farbe wiederherstellen
    Private Sub btn_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        Dim CurButton As RadioButton
        CurButton = sender

        ' MouseMove fires many times over the same button. Recolouring happens only when the
        ' pointer reaches a different button.
        If CurButton Is OldButton Then Exit Sub
        If Not IsNothing(OldButton) Then
            ' The previous button gets its resting colour back: cyan if checked, otherwise the
            ' system control colour.
            If Not OldButton.Checked Then
                OldButton.BackColor = SystemColors.Control
            Else
                OldButton.BackColor = Color.FromArgb(0, 255, 255)
            End If
        End If
        ' A lighter cyan marks hover on unchecked buttons. A checked button keeps its own
        ' highlight.
        If Not CurButton.Checked Then CurButton.BackColor = Color.FromArgb(192, 255, 255)

        OldButton = CurButton

    End Sub

    Private Sub btn_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs)

        ' Nothing is to be restored when the pointer was not over a panel button.
        If IsNothing(OldButton) Then Exit Sub

        If Not OldButton.Checked Then
            OldButton.BackColor = SystemColors.Control
        Else
            OldButton.BackColor = Color.FromArgb(0, 255, 255)
        End If


        OldButton = Nothing

    End Sub

#End Region


End Class
