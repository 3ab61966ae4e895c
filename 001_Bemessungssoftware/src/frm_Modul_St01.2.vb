' Drives a six-panel input form that fills NachweisSt01. Load builds the six member-length cells,
' wires the combo boxes, the radio-button groups and every MyTextBox, lays out the panels beside a
' column of selector buttons, and opens panel 1. Text and radio changes update derived values
' (static system string, wind pressure, snow load), refresh error marks and button images through
' continueCheck, clear CalculationDone and repaint the system picture. get_EingabeParameter copies
' all inputs into NachweisSt01 and regenerates the system and member loads; the Paint handler and
' BauteilRechnen both call it. The stiffness calculation runs only when panel 6 is selected, and
' btn_P06 is enabled only while none of the first five panel buttons shows its error image.
Partial Public Class frm_Modul_St01
    Inherits System.Windows.Forms.Form

#Region "Eingabedateneingabe"

    Private Sub frm_Modul_St01_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        With NachweisSt01
            ' LxStab gets indices 0 to 5, one per member cell; get_EingabeParameter writes exactly
            ' these six entries.
            ReDim .BeamProperties.LxStab(5)
        End With

        ' One character per member cell, read by StabFelderSchalten through Mid; here only the
        ' second position is non-zero. It is handed to LoadConfigControl1 below, so it must be set
        ' first.
        StringStatSys = "010000"


        'Laden der Kontrollbox für die LoadConfigControl1
        P04.Controls.Add(LoadConfigControl1)
        LoadConfigControl1.Width = 630 : LoadConfigControl1.Height = 260
        LoadConfigControl1.Top = 5 : LoadConfigControl1.Left = 5
        LoadConfigControl1.MyMaxL = 5
        LoadConfigControl1.DBCom = DBCom
        LoadConfigControl1.Sprache = Sprache
        LoadConfigControl1.InitializeControl(1, 11, StringStatSys)
        Dim CurControl As Windows.Forms.Control
        Dim CurRadioButton As Windows.Forms.RadioButton

        'Benutzeroberfläche wird nach der InitializeControl Routine eingestellt

        'Laden der noch nicht festgelegten Textboxen mit Arrays
        '********************************************************

        'Stab_Tabulator - Panel01_01
        Dim MyErrList As String = ""
        Dim dtTabel As System.Data.DataTable
        ' Reads the error texts with TextIndex up to 3 from the column named by the current
        ' language code, sorted so that their order is fixed.
        dtTabel = MyDBCom.DBCommands.getDataTableFromDB("SELECT " & Sprache.LandesKennungInput & " FROM Tab_ErrProvider " & _
                                                   "WHERE TextIndex<=3 ORDER BY TextIndex;", _
                                                   DBCom.ConProgrDB)
        ' Each row adds "|" plus its text, so rows A, B and C give "|A|B|C", and an empty table
        ' leaves the list empty; every member cell gets this same string.
        For ccount As Integer = 1 To dtTabel.Rows.Count
            MyErrList = MyErrList & "|" & dtTabel.Rows(ccount - 1).Item(Sprache.LandesKennungInput)
        Next
        For CurCL As Integer = 0 To UBound(ColTabStab)
            Dim CurTab As New TabCell.TabCell
            With CurTab
                ' Cells sit in one row starting at x = 320 and stepping by their 50-pixel width,
                ' so cell 2 starts at 420 and neighbouring cells touch.
                .Left = 320 + CurCL * 50 : .Width = 50
                .Top = 65 : .Height = 20
                .MyErrList = MyErrList
                .MyFormat = "0.00" : .MyMustInput = True
                .MyText = ""
                .MyInputType = TabCell.TabCell.MyInpType.NumInp_AllCharakterNeg
                .MyTextAlign = HorizontalAlignment.Right
                .FocusEnabled = True : .Highlight = False
                .Name = "Tab_Stab" & CurCL
            End With
            ' The array keeps the cells for get_EingabeParameter and StabFelderSchalten, which
            ' address them by index.
            ColTabStab(CurCL) = CurTab
            grp11.Controls.Add(CurTab)
        Next


#Region "Panel01 - Materialentwurf"
        '******************************************************
        'Laden der Comboboxen
        AddHandler dd_MatBauteil1.SelectedIndexChanged, AddressOf MatBauteil_Selected
        ' Both handlers are attached before the material list is filled, so any
        ' SelectedIndexChanged raised while filling already reaches MatBauteil_Selected and
        ' refreshes the FKL list.
        AddHandler dd_FKLBauteil1.SelectedIndexChanged, AddressOf FKLBauteil_Selected
        ListeMaterialItialisieren(dd_MatBauteil1, "ModulSt01")
        '******************************************************
#End Region

        'Laden der Auswahlknöpfe
        '******************************************************
#Region "Panel03 - Dachform, Schneeeinstellllung und Schneekante"
        '******************************************************
        'Dachform
        '------------------------------------------------------------------
        For Each CurControl In grp21.Controls
            ' Each radio button in the group gets the handler before a default is checked, so
            ' setting the default below runs the handler.
            If TypeOf (CurControl) Is Windows.Forms.RadioButton Then
                CurRadioButton = CType(CurControl, Windows.Forms.RadioButton)
                AddHandler CurRadioButton.CheckedChanged, AddressOf optDachForm_CheckedChanged
            End If
        Next
        ' The explicit text write also covers a button that was already checked, because setting
        ' Checked to its current value raises no CheckedChanged.
        opt21a.Checked = True : txt_optDachForm.Text = "opt21a"
        'Schneeanschammlung
        '------------------------------------------------------------------
        For Each CurControl In grp32.Controls
            If TypeOf (CurControl) Is Windows.Forms.RadioButton Then
                CurRadioButton = CType(CurControl, Windows.Forms.RadioButton)
                AddHandler CurRadioButton.CheckedChanged, AddressOf optSchneeAnsammlung_CheckedChanged
            End If
        Next
        opt31a.Checked = True : txt_optsAdd.Text = "opt31a"

        '******************************************************
#End Region
        '******************************************************

        '******************************************************
#Region "Panel04 - Windeinwirkung"
        '******************************************************
        'Windzone
        '------------------------------------------------------------------
        ListeStandortSituation(0) = get_ItemListForComboBox("01cbox-0")
        ' Four item lists, one per non-manual wind zone; optWLZ_Changed picks entry Tag - 1, so a
        ' button with Tag 1 uses index 0.
        ListeStandortSituation(1) = get_ItemListForComboBox("01cbox-1")
        ListeStandortSituation(2) = get_ItemListForComboBox("01cbox-2")
        ListeStandortSituation(3) = get_ItemListForComboBox("01cbox-3")
        For Each CurControl In grp22.Controls
            If TypeOf (CurControl) Is Windows.Forms.RadioButton Then
                CurRadioButton = CType(CurControl, Windows.Forms.RadioButton)
                AddHandler CurRadioButton.CheckedChanged, AddressOf optWLZ_Changed
            End If
        Next
        opt_WLZ1.Checked = True : txt_optWLZ.Text = "opt_WLZ1"
        ' The list is filled with entry 0 plus a trailing "0", the same form that optWLZ_Changed
        ' uses.
        set_ListContent(dd_Standort, ListeStandortSituation(0) & "0")


        '******************************************************
#End Region
        '******************************************************

        '******************************************************
#Region "Panel05 - Schneeeigenschaften"
        '******************************************************
        'SchneeeigenschaftenZone
        '------------------------------------------------------------------
        For Each CurControl In grp31.Controls
            If TypeOf (CurControl) Is Windows.Forms.RadioButton Then
                CurRadioButton = CType(CurControl, Windows.Forms.RadioButton)
                AddHandler CurRadioButton.CheckedChanged, AddressOf optSchneelast_Changed
            End If
        Next
        opt_s1.Checked = True : txt_opts.Text = "opt_s1"
        '******************************************************
#End Region
        '******************************************************


        '********************************************************

        'Initialisierung der DefLokalHandler
        '********************************************************

        For Each CurControl In Me.Controls
            ' Runs after all defaults above are set, so text written there does not pass through
            ' TBoxSt01TextChanged. The recursion also reaches text boxes nested in panels and
            ' groups.
            DEFINE_LokalHandler(CurControl)
        Next

        MainPanelSt01.Left = 0
        ' The bottom 270 pixels hold the input panel and the picture box takes the height above
        ' it; for example, a client height of 700 puts the panel top at 430.
        MainPanelSt01.Top = Me.ClientSize.Height - 270
        MainPanelSt01.Height = 270
        MainPanelSt01.Width = 765

        '********************************************************

        ColOfPanels.Add(P01) : ColOfPanels.Add(P02) : ColOfPanels.Add(P03) : _
                ColOfPanels.Add(P04) : ColOfPanels.Add(P05) : ColOfPanels.Add(P06)

        For CurPanelCount As Integer = 0 To ColOfPanels.Count - 1
            Dim CurPanel As Windows.Forms.Panel = CType(ColOfPanels.Item(CurPanelCount), Windows.Forms.Panel)
            With CurPanel
                ' All panels share one position right of the 125-pixel button column and start
                ' hidden; PanelButtonClick shows one at a time.
                .Top = 0 : .Left = 125
                .Visible = False
            End With
        Next

        ColOfPanelButtons.Add(btn_P01) : ColOfPanelButtons.Add(btn_P02) : ColOfPanelButtons.Add(btn_P03) : _
                ColOfPanelButtons.Add(btn_P04) : ColOfPanelButtons.Add(btn_P05) : ColOfPanelButtons.Add(btn_P06)
        'Laden der Auswahlknöpfe für die verschieden POS-ANsichten
        '********************************************************
        For CurCount As Integer = 0 To ColOfPanelButtons.Count - 1
            Dim CurButton As Windows.Forms.RadioButton = CType(ColOfPanelButtons.Item(CurCount), _
                                                     Windows.Forms.RadioButton)
            With CurButton
                AddHandler .Click, AddressOf PanelButtonClick
                AddHandler .MouseMove, AddressOf btn_MouseMove
                AddHandler .MouseLeave, AddressOf btn_MouseLeave
                .ImageList = frmMainMDI.imgList_Buttons
                ' Tag holds the image index of the OK state, and continueCheck uses Tag + 1 for
                ' the error state. A Tag of "NONE" leaves the image unchanged.
                If Not .Tag = "NONE" Then
                    .ImageIndex = Val(.Tag)
                End If
                ' Buttons stack 45 pixels apart, so the fourth one (index 3) sits at Top 135.
                .Top = CurCount * 45
                .Left = 0
            End With
        Next
        '********************************************************

        P01.Visible = True
        ' Runs PanelButtonClick for button 1, which gives it the checked color and hides every
        ' other panel.
        btn_P01.PerformClick()

        With PicSystemImage
            .Left = 0
            .Width = ClientSize.Width
            .Top = 0
            .Height = ClientSize.Height - 270
        End With

    End Sub

    ''' <summary>
    ''' Copies the form inputs into NachweisSt01 and rebuilds the derived model; Paint and
    ''' BauteilRechnen both call it, so every repaint regenerates the system and the loads. Val
    ''' reads only a period as decimal separator and stops at the first other character, so "4,5"
    ''' yields 4 and empty text yields 0.
    ''' </summary>
    Private Sub get_EingabeParameter()
        With NachweisSt01
            'Materialeigenschaften Beiwerte und Nachweiskonbentionen werden in dieser AnweisungsEbene festgelegt
            .BeamProperties.MyLastStabNr = ""

            .BeamProperties.MyStatSys = StringStatSys

            .BeamProperties.Querschnitt.QuerschnittsID = 1
            .BeamProperties.Querschnitt.b = Val(txt_bSp.Text)
            ' Height is always twice the width read from txt_bSp, e.g. b = 8 gives h = 16.
            .BeamProperties.Querschnitt.h = 2 * .BeamProperties.Querschnitt.b

            .BeamProperties.eSp = Val(txt_eSp.Text)
            .BeamProperties.tV = Val(txt_tvSp.Text)


            .BeamProperties.DN1_Grad = Val(txt_DN.Text)

            ' Degrees to radians, e.g. 30 degrees gives about 0.5236.
            .BeamProperties.DN1_Rad = .BeamProperties.DN1_Grad * Math.PI / 180

            'Einstellen der Stäbe und Knotenlänge
            Dim CurStabNr As Integer
            ' Loop bounds match the six LxStab entries dimensioned in Load.
            For CurCount As Integer = 0 To 5
                If ColTabStab(CurCount).MyText = "" Then
                    .BeamProperties.LxStab(CurCount) = 0
                    .BeamProperties.MyLastStabNr = .BeamProperties.MyLastStabNr & "0"
                Else
                    ' The cell value is scaled by 100 and divided by the cosine of the angle, e.g.
                    ' 4.00 at 30 degrees gives 400 / 0.866, about 461.9.
                    .BeamProperties.LxStab(CurCount) = Val(ColTabStab(CurCount).MyText) * 100 / Math.Cos(.BeamProperties.DN1_Rad)
                    ' The code string holds one character per cell, "0" for an empty cell. Cell 0
                    ' writes "1" without counting, cells 1 to 4 raise the counter first, and cell
                    ' 5 repeats the counter. With cells 0, 1, 2 and 5 filled the result is
                    ' "112002". CurStabNr restarts at 0 on each call.
                    If CurCount = 0 Then
                        .BeamProperties.MyLastStabNr = "1"
                    ElseIf CurCount = 5 Then
                        .BeamProperties.MyLastStabNr = .BeamProperties.MyLastStabNr & CStr(CurStabNr.ToString("0"))
                    Else
                        CurStabNr += 1
                        .BeamProperties.MyLastStabNr = .BeamProperties.MyLastStabNr & CStr(CurStabNr.ToString("0"))
                    End If
                End If
            Next
            .BeamProperties.MatProp.Material = get_MaterialListIndex(CStr(dd_MatBauteil1.SelectedItem))
            .BeamProperties.MatProp.FKL = Liste1FKL(dd_FKLBauteil1.SelectedIndex)

            ' Uses the FKL index and the section height set above, so h must be assigned before
            ' this call.
            .BeamProperties.MatProp.charWerte = get_charFestigkeiten(.BeamProperties.MatProp.FKL.Index, _
                                                                     .BeamProperties.Querschnitt.h)

            get_StandardQuerschnittsParameter(.BeamProperties.Querschnitt)

            ' Builds SystemDlt from the lengths and the static system; BauteilRechnen reads member
            ' and node data from it.
            SystemDltGenerieren(.BeamProperties)

            ' Shrinks the load array to one element, so loads from a previous call are discarded
            ' before StablastenGenerieren fills it from LoadConfigControl1.
            ReDim NachweisSt01.BeamLoads(0)

            StablastenGenerieren(.BeamProperties, LoadConfigControl1, _
                                 .BeamLoads)

        End With

    End Sub

#End Region

#Region "Eingabebuttonfunktionen"

    ''' <summary>
    ''' The button under the mouse turns light cyan unless it is checked; the previously hovered one
    ''' returns to its normal color, which is cyan if it is checked.
    ''' </summary>
    Private Sub btn_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        Dim CurButton As Windows.Forms.RadioButton = CType(sender, Windows.Forms.RadioButton)

        ' MouseMove fires repeatedly, and leaving early while the pointer stays on the same button
        ' avoids recoloring on every move.
        If CurButton Is OldButton Then
            Exit Sub
        End If

        'Eingabealle - Rücksetzen des alten Buttons
        If Not IsNothing(OldButton) Then
            If Not OldButton.Checked Then
                OldButton.BackColor = SystemColors.Control
            Else
                OldButton.BackColor = Color.FromArgb(0, 255, 255)
            End If
        End If


        If Not CurButton.Checked Then
            CurButton.BackColor = Color.FromArgb(192, 255, 255)
        End If

        OldButton = CurButton

    End Sub

    ''' <summary>
    ''' Restores the last hovered button's color and clears OldButton, so the next MouseMove treats
    ''' any button as new.
    ''' </summary>
    Private Sub btn_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs)
        If IsNothing(OldButton) Then
            Exit Sub
        End If

        If Not OldButton.Checked Then
            OldButton.BackColor = SystemColors.Control
        Else
            OldButton.BackColor = Color.FromArgb(0, 255, 255)
        End If

        OldButton = Nothing

    End Sub

    Private Sub PanelButtonClick(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim CurButton As Windows.Forms.RadioButton

        If TypeOf (sender) Is Windows.Forms.RadioButton Then
            CurButton = CType(sender, Windows.Forms.RadioButton)
        Else
            Exit Sub
        End If

        Dim CurPanelCount As Integer

        'Bearbeitungsbestätigung
        '********************************************************
        If Not IsNothing(CheckedButton) Then
            CheckedButton.BackColor = SystemColors.Control
        End If

        ' The clicked button takes the checked color and the previous one reverts, so only one
        ' panel button is cyan.
        CurButton.BackColor = Color.FromArgb(0, 255, 255)
        CheckedButton = CurButton
        'Aktivierung der Buttons
        '********************************************************

        CurPanelNr = CInt(Microsoft.VisualBasic.Right(CurButton.Name, 2))

        ' CurPanelNr comes from the last two characters of the button name, e.g. btn_P04 gives 4
        ' and panel index 3, so every panel button name must end in two digits.
        Dim CurPanel As Windows.Forms.Panel = CType(ColOfPanels.Item(CurPanelNr - 1), Windows.Forms.Panel)
        CurPanel.Visible = True

        'Sicherstellung, das nur eine Maske angezeigt wird
        '********************************************************
        For CurPanelCount = 0 To ColOfPanels.Count - 1
            ' Every other panel is hidden, so exactly one panel stays visible.
            If CurPanelCount <> CurPanelNr - 1 Then
                CType(ColOfPanels.Item(CurPanelCount), Windows.Forms.Panel).Visible = False
            End If
        Next

        ' Only panel 6 triggers the calculation. Once CalculationDone is set, returning to it does
        ' not recalculate until an input changes.
        If CurPanelNr = 6 AndAlso Not CalculationDone Then
            BauteilRechnen()
        End If


    End Sub

    ''' <summary>
    ''' Rebuilds the inputs, then passes the members, member count and node count produced by
    ''' SystemDltGenerieren to Steifigkeitsmatrix. CalculationDone stays set until
    ''' TBoxSt01TextChanged clears it.
    ''' </summary>
    Private Sub BauteilRechnen()
        Cursor = Cursors.WaitCursor
        get_EingabeParameter()
        Steifigkeitsmatrix(NachweisSt01.BeamProperties.SystemDlt.vvStaebe, _
                             NachweisSt01.BeamProperties.SystemDlt.nStaebe, _
                             NachweisSt01.BeamProperties.SystemDlt.nKnoten)

        CalculationDone = True
        Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Refills the FKL list for the chosen material and stores the selected index as text in
    ''' txt_MatBauteil1; senders that are not a ComboBox are ignored.
    ''' </summary>
    Private Sub MatBauteil_Selected(ByVal sender As Object, ByVal e As System.EventArgs)
        If TypeOf (sender) Is System.Windows.Forms.ComboBox Then
            Dim CurDropDown As Windows.Forms.ComboBox = CType(sender, Windows.Forms.ComboBox)
            listeFKLInitialisieren(dd_FKLBauteil1, _
                                get_MaterialListIndex(CStr(CurDropDown.SelectedItem)), 1)
            txt_MatBauteil1.Text = CurDropDown.SelectedIndex
        End If
    End Sub

    Private Sub FKLBauteil_Selected(ByVal sender As Object, ByVal e As System.EventArgs)
        If TypeOf (sender) Is Windows.Forms.ComboBox Then
            Dim CurDropDown As Windows.Forms.ComboBox = CType(sender, Windows.Forms.ComboBox)
            txt_FKLBauteil1.Text = CurDropDown.SelectedIndex
        End If

    End Sub

    ''' <summary>
    ''' Walks the control tree depth-first, children before the control itself. Each MyTextBox gets
    ''' Enter, TextChanged and Leave handlers and joins ColOfMyControlInSt01, which continueCheck
    ''' evaluates; running it twice on the same tree would attach the handlers twice.
    ''' </summary>
    Private Sub DEFINE_LokalHandler(ByVal CurControl As Windows.Forms.Control)
        If CurControl.Controls.Count <> 0 Then
            Dim LocalControl As Windows.Forms.Control
            For Each LocalControl In CurControl.Controls
                DEFINE_LokalHandler(LocalControl)
            Next
        End If
        If TypeOf (CurControl) Is MyControls.MyTextBox Then
            Dim CurTBox As MyControls.MyTextBox = CType(CurControl, MyControls.MyTextBox)
            AddHandler CurTBox.Enter, AddressOf TBoxSt01Enter
            AddHandler CurTBox.TextChanged, AddressOf TBoxSt01TextChanged
            AddHandler CurTBox.Leave, AddressOf TBoxSt01Leave
            ColOfMyControlInSt01.Add(CurTBox)
        End If
    End Sub

    Private Sub TBoxSt01TextChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim CurTBox As MyControls.MyTextBox = CType(sender, MyControls.MyTextBox)
        TextBoxesChange(CurTBox)

        ' txt_StSys holds an image index: empty text means 0, otherwise the text converts to the
        ' index. The static system string derived from it goes to the model, StringStatSys and
        ' LoadConfigControl1, and StabFelderSchalten then enables or clears the member cells.
        If CurTBox.Name = "txt_StSys" Then
            If CurTBox.Text = "" Then
                btn_StSys.ImageIndex = 0
            Else
                btn_StSys.ImageIndex = CurTBox.Text
            End If
            NachweisSt01.BeamProperties.MyStatSys = get_StringStatischesSystem(btn_StSys.ImageIndex)
            StringStatSys = NachweisSt01.BeamProperties.MyStatSys
            LoadConfigControl1.MyStaticSystem = StringStatSys
            StabFelderSchalten()
        End If

        ' Height and altitude feed computed values, so these are recomputed unless the manual wind
        ' zone or opt_s6 is selected. The snow handler gets the selected grp31 button as sender;
        ' if none is selected, TypeOf on Nothing is False and the handler does nothing.
        If CurTBox.Name = "txt_H" And Not opt_WLZ0.Checked Then qWind_schreiben()
        If CurTBox.Name = "txt_HueNN" And Not opt_s6.Checked Then optSchneelast_Changed(get_SelectedRadioButton(grp31), e)
        ' Any text change invalidates the last result, so panel 6 recalculates the next time it is
        ' selected.
        CalculationDone = False

        SET_ErrorProvider(CurTBox, _
                          CurTBox.ErrorNr)

        ' Re-evaluates the status image of this box's panel button and whether btn_P06 is enabled.
        continueCheck(CurTBox.GrpIndex)

        PicSystemImage.Invalidate()
    End Sub

    Private Sub TBoxSt01Enter(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim CurTBox As MyControls.MyTextBox = CType(sender, MyControls.MyTextBox)
        ' The name is passed to PaintGraphikSt01 on each repaint, and Invalidate schedules that
        ' repaint.
        NameOfCurTBox = CurTBox.Name
        PicSystemImage.Invalidate()
        TextBoxesEnter(CurTBox)
    End Sub

    Private Sub TBoxSt01Leave(ByVal sender As Object, ByVal e As System.EventArgs)
        TextBoxesLeave(CType(sender, MyControls.MyTextBox))
        ' Leave clears the name without invalidating, so PaintGraphikSt01 receives the empty name
        ' only at the next repaint.
        NameOfCurTBox = ""
    End Sub

    Private Sub continueCheck(ByVal CurGrpIndex As Integer)


        Dim CurButton As Windows.Forms.RadioButton
        Try
            ' GrpIndex selects panel button GrpIndex - 1; a value outside the list throws and is
            ' caught, so such boxes affect no button.
            CurButton = CType(ColOfPanelButtons.Item(CurGrpIndex - 1), Windows.Forms.RadioButton)
        Catch
            Exit Sub
        End Try


        ' A group that passes shows image Tag; otherwise the button shows Tag + 1.
        If check_IfIndexGrpIsOK(CurGrpIndex, ColOfMyControlInSt01) = True Then
            CurButton.ImageIndex = Val(CurButton.Tag)
        Else
            CurButton.ImageIndex = Val(CurButton.Tag) + 1
        End If

        'Bestimmen, ob noch eine komplette Prüfung durchgeführt werden kann
        '**********************************************************************
        Dim ButtonCountFine As Boolean = True
        Dim CurButtonCount As Integer

        ' Only buttons 1 to 5 are examined, and one of them showing its error image is enough to
        ' disable btn_P06, which starts the calculation.
        For CurButtonCount = 1 To 5
            CurButton = CType(ColOfPanelButtons.Item(CurButtonCount - 1), Windows.Forms.RadioButton)
            If CurButton.ImageIndex = Val(CurButton.Tag) + 1 Then
                ButtonCountFine = False
                Exit For
            End If
        Next

        btn_P06.Enabled = ButtonCountFine


    End Sub
    ''' <summary>
    ''' Opens the selector modally with the current index. Writing the result back to txt_StSys goes
    ''' through TBoxSt01TextChanged when the value differs, and Dispose runs only after
    ''' MyStaticSystem has been read.
    ''' </summary>
    Private Sub btn_StSys_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_StSys.Click
        Dim Dialog As New frm_SelStatSys
        Dialog.MyImageList = imgListSys
        Dialog.MyStaticSystem = txt_StSys.Text
        Dialog.ShowDialog()
        txt_StSys.Text = Dialog.MyStaticSystem
        Dialog.Dispose()
    End Sub

#Region "Panel03 - Dachform, Schneeeinstellllung und Schneekante"

    Private Sub optDachForm_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim CurRadio As Windows.Forms.RadioButton = CType(sender, Windows.Forms.RadioButton)
        ' Tags "0" to "3" each show one of four roof pictures, and any other tag leaves them as
        ' they are. This runs both for the button being unchecked and for the one being checked;
        ' only the name write below tests Checked.
        Select Case CurRadio.Tag
            Case "0" : picBox_Sattel.Visible = True : _
                        picBox_Pult.Visible = False : picBox_Walm.Visible = False : _
                        picBox_Flach.Visible = False
            Case "1" : picBox_Sattel.Visible = False : _
                        picBox_Pult.Visible = True : picBox_Walm.Visible = False : _
                        picBox_Flach.Visible = False
            Case "2" : picBox_Sattel.Visible = False : _
                        picBox_Pult.Visible = False : picBox_Walm.Visible = True : _
                        picBox_Flach.Visible = False
            Case "3" : picBox_Sattel.Visible = False : _
                        picBox_Pult.Visible = False : picBox_Walm.Visible = False : _
                        picBox_Flach.Visible = True
        End Select
        If CurRadio.Checked And txt_optDachForm.Text <> CurRadio.Name Then txt_optDachForm.Text = CurRadio.Name
        RadioButtonCheckedChanced(CurRadio)
    End Sub

#End Region

    Private Sub optWLZ_Changed(ByVal sender As Object, ByVal e As System.EventArgs)
        If TypeOf (sender) Is Windows.Forms.RadioButton Then
            Dim CurRadio As Windows.Forms.RadioButton = CType(sender, Windows.Forms.RadioButton)

            If CurRadio.Checked And txt_optWLZ.Text <> CurRadio.Name Then
                txt_optWLZ.Text = CurRadio.Name
            End If


            ' Tag 0 means manual pressure: the location list is emptied and disabled and txt_qWind
            ' must be typed. Other tags fill the list from ListeStandortSituation(Tag - 1), so Tag
            ' 2 uses index 1, and compute the pressure.
            If CInt(CurRadio.Tag) = 0 Then
                dd_Standort.Items.Clear() : dd_Standort.Enabled = False
                txt_qWind.Enabled = True : txt_qWind.MustInput = True
            Else
                dd_Standort.Enabled = True : txt_qWind.Enabled = False
                txt_qWind.MustInput = False
                set_ListContent(dd_Standort, ListeStandortSituation(CInt(CurRadio.Tag) - 1) & "0")
                qWind_schreiben()
            End If

            ' The enabled and required state of txt_qWind may have changed, so its error mark and
            ' its panel button status are refreshed.
            TextBoxesChange(txt_qWind)
            SET_ErrorProvider(txt_qWind, txt_qWind.ErrorNr)
            continueCheck(txt_qWind.GrpIndex)
            RadioButtonCheckedChanced(CurRadio)
        End If
    End Sub

    Private Sub qWind_schreiben()
        Dim AlfaInt As Integer
        Dim HDacForm As Double = Val(txt_H.Text)
        ' Height class from txt_H: up to 8 gives 1, above 8 up to 18 gives 2, and above 18 gives
        ' 3. For example, 12 gives 2, and empty text, read as 0, gives 1.
        If HDacForm <= 8 Then
            AlfaInt = 1
        ElseIf HDacForm <= 18 Then
            AlfaInt = 2
        Else
            AlfaInt = 3
        End If


        ' Zone is the Tag of the selected grp22 button and the location is SelectedIndex + 1, so
        ' an empty selection (-1) passes 0. The result is formatted with two decimals under the
        ' current culture before KommaInPunkt.
        txt_qWind.Text = AllgemeineRoutinen.AllgemeineRoutinenClass.KommaInPunkt(get_Geschwindigkeitsdruck( _
                        Val(get_SelectedRadioButton(grp22).Tag), dd_Standort.SelectedIndex + 1, _
                        AlfaInt).ToString("0.00"))

    End Sub

    Private Sub dd_Standort_Changed(ByVal sender As Object, ByVal e As System.EventArgs) Handles dd_Standort.SelectedIndexChanged
        ' Mirrors the location index as text and recomputes the pressure unless manual entry is
        ' selected.
        txt_ddOrt.Text = dd_Standort.SelectedIndex
        If Not opt_WLZ0.Checked Then qWind_schreiben()
    End Sub

    Private Sub optSchneeAnsammlung_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim CurButton As Windows.Forms.RadioButton = CType(sender, Windows.Forms.RadioButton)
        Dim TwoSnowFields As Boolean
        Dim ExtendSammlung As Boolean
        Dim higherPerson As Boolean
        ' Tag 1 enables txt_DN2 only, Tag 3 enables txt_DN2, txt_b1 and txt_dH, and Tags 0 and 2
        ' enable none. Any other tag leaves all three flags False and the pictures unchanged.
        Select Case CInt(CurButton.Tag)
            Case 0 : TwoSnowFields = False : ExtendSammlung = False : _
                       higherPerson = False : picBox_SamSattel.Visible = False : _
                       picBox_SamShed.Visible = False : picBox_SamSprung.Visible = False
            Case 1 : TwoSnowFields = True : ExtendSammlung = False : _
                        higherPerson = False : picBox_SamSattel.Visible = True : _
                        picBox_SamShed.Visible = False : picBox_SamSprung.Visible = False
            Case 2 : TwoSnowFields = False : ExtendSammlung = False : _
                        higherPerson = False : picBox_SamSattel.Visible = False : _
                        picBox_SamShed.Visible = True : picBox_SamSprung.Visible = False

            Case 3 : TwoSnowFields = True : ExtendSammlung = True : _
                        higherPerson = True : picBox_SamSattel.Visible = False : _
                        picBox_SamShed.Visible = False : picBox_SamSprung.Visible = True
        End Select

        With txt_DN2
            .Enabled = TwoSnowFields
            .MustInput = TwoSnowFields
            ' A disabled field is also cleared and marked optional, so its old value cannot count
            ' toward the group check.
            If Not TwoSnowFields Then .Text = ""
            TextBoxesChange(txt_DN2)
            SET_ErrorProvider(txt_DN2, txt_DN2.ErrorNr)
        End With

        With txt_b1
            .Enabled = ExtendSammlung
            .MustInput = ExtendSammlung
            If Not ExtendSammlung Then .Text = ""
            TextBoxesChange(txt_b1)
            SET_ErrorProvider(txt_b1, txt_b1.ErrorNr)
        End With

        With txt_dH
            .Enabled = higherPerson
            .MustInput = higherPerson
            If Not higherPerson Then .Text = ""
            TextBoxesChange(txt_dH)
            SET_ErrorProvider(txt_dH, txt_dH.ErrorNr)
        End With

        ' A single group check through txt_DN2's group follows the three field updates.
        continueCheck(txt_DN2.GrpIndex)
        If CurButton.Checked And txt_optsAdd.Text <> CurButton.Name Then txt_optsAdd.Text = CurButton.Name
        RadioButtonCheckedChanced(CType(sender, System.Windows.Forms.RadioButton))
    End Sub

    Private Sub optSchneelast_Changed(ByVal sender As Object, ByVal e As System.EventArgs)
        If TypeOf (sender) Is Windows.Forms.RadioButton Then
            Dim CurRadio As Windows.Forms.RadioButton = CType(sender, Windows.Forms.RadioButton)
            If CurRadio.Checked And txt_opts.Text <> CurRadio.Name Then
                txt_opts.Text = CurRadio.Name
            End If

            Dim SchneeLastText As String
            Dim SchneeLastReadOnly As Boolean
            ' opt_s6 leaves txt_sk empty and enabled for typing, while every other zone computes
            ' the value and disables the field; SchneeLastReadOnly is written to Enabled
            ' unchanged.
            If CurRadio.Name = "opt_s6" Then
                SchneeLastText = ""
                SchneeLastReadOnly = True
            Else
                With NachweisSt01
                    ' The angle from txt_DN, the altitude from txt_HueNN and the zone from the
                    ' button Tag, with Schneefanggitter off, go into
                    ' get_Schneelast_DIN1055T5_2005, which sets sk.
                    .SchneePara.DF_1.ALFA_Grad = Val(txt_DN.Text)
                    .SchneePara.DF_1.Schneefanggitter = False
                    .SchneePara.A = Val(txt_HueNN.Text)
                    .SchneePara.Zone = CStr(CurRadio.Tag)
                    get_Schneelast_DIN1055T5_2005(.SchneePara)
                    ' sk is scaled by 10000 and shown with two decimals, e.g. 0.000085 becomes
                    ' "0.85".
                    SchneeLastText = (10000 * .SchneePara.sk).ToString("0.00")
                    SchneeLastReadOnly = False
                End With
            End If
            txt_sk.Text = SchneeLastText
            txt_sk.Enabled = SchneeLastReadOnly
            RadioButtonCheckedChanced(CurRadio)
        End If
    End Sub

    Private Sub StabFelderSchalten()
        For CurCL As Integer = 0 To UBound(ColTabStab)
            ' Character n + 1 of StringStatSys governs cell n: "0" disables and clears the cell,
            ' and anything else enables it. With "010000" only cell 1 stays enabled.
            If Mid(StringStatSys, CurCL + 1, 1) = 0 Then
                ColTabStab(CurCL).FocusEnabled = False : ColTabStab(CurCL).MyText = ""
            Else
                ColTabStab(CurCL).FocusEnabled = True
            End If
        Next

    End Sub
#End Region

#Region "GraphischeBehandlung"
    ''' <summary>
    ''' Each repaint sets up graphics and display, rebuilds the whole input model through
    ''' get_EingabeParameter, clears to the control color and draws with the focused box name. Text
    ''' changes and entering a box reach this handler through Invalidate.
    ''' </summary>
    Private Sub PicSystemImage_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles PicSystemImage.Paint
        Dim CurDC = e.Graphics
        ModulGrafikInitialisieren(CurDC)
        InitialisizeDisplay(PicSystemImage)
        get_EingabeParameter()
        CurDC.Clear(Color.FromName("Control"))
        PaintGraphikSt01(CurDC, NachweisSt01, NameOfCurTBox)
    End Sub
#End Region


End Class
