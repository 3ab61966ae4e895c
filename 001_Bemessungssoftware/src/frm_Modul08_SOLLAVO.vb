Imports Mod_StatikAusklinkung
Imports Mod_StatikM08_Grafik
Imports Mod_StatikM08_Ausgabe


Public Class frm_Modul08_SOLLAVO
    Private ColOfPanels As New ArrayList
    Private ColOfPanelButtons As New ArrayList
    Private NachweisM08 As Statik_Ausklinkung
    Private ColOfMyControlInM08 As New ArrayList
    ''' <summary>
    ''' Name of the text box that has focus, or "" when none has. It is passed to the drawing.
    ''' </summary>
    Private NameOfCurTBox As String
    Private CurPanelNr As Integer
    Private CalculationDone As Boolean = False
    Private SoluBMP As Bitmap                         'BMP-Objekt für Lösung
    Private PrintArea As Graphics
    Private CurSysBMP As Image



    Private Sub frm_Modul08_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Selektiert den Standard-Input im Eingabefeld der Trägerbreite
        txt_b.Select(1, txt_b.TextLength)


        'Allgemeine Form-Einstellungen für den Einsatz in der Modulverwaltung:
        Me.BackColor = GlobalBackroundColor

        'Objekt-spezifische Einstellungen für das aktuelle Modul:
        'In Anlehnung an die gestalterische Einheitlichkeit wird auf die Set-Routine des Mini-Textes
        'zugunsten einer übergreifenden Textrückgabe verzichtet.


        'Objekt-spezifische Einstellungen für das EIGENE Modul:
        'Radio-Button-Optionsgruppe: grp_NKL
        '------------------------------------------------------------------------------------------
        Dim X As System.Windows.Forms.Control
        For Each X In grp_NKL.Controls
            If TypeOf X Is System.Windows.Forms.RadioButton Then
                Dim opt As System.Windows.Forms.RadioButton = CType(X, System.Windows.Forms.RadioButton)
                AddHandler opt.CheckedChanged, AddressOf Me.optNKL_Changed
            End If
        Next
        'Initialisierung
        'In diesem Bsp.: Default-Einstellung -->Option 1:
        Me.opt_NKL1.Checked = True
        ' txt_NKL holds the Name of the checked radio button, not its Tag. Get_Control looks the
        ' button up again by this name.
        Me.txt_NKL.Text = "opt_NKL1"

        'Radio-Button-Optionsgruppe: grp_LED
        '------------------------------------------------------------------------------------------
        For Each X In grp_LED.Controls
            If TypeOf X Is System.Windows.Forms.RadioButton Then
                Dim opt As System.Windows.Forms.RadioButton = CType(X, System.Windows.Forms.RadioButton)
                AddHandler opt.CheckedChanged, AddressOf Me.optLED_Changed
            End If
        Next
        'Initialisierung
        'In diesem Bsp.: Default-Einstellung -->Option 1:
        Me.opt_LED1.Checked = True
        Me.txt_LED.Text = "opt_LED1"


        ListeMaterialItialisieren(dd_MatTraeger, "Modul08")

        '-----------------------------------------------------------------------------------------

        'Handler - Objektseitige Ereignisauslösung:
        'Belegung der Eingabe-Maske mit Benutzer-definierten Prozeduren
        'einheitlich für das gesamte Formular (mit allen zugehörigen Objekten)
        '-------------------------------------------------------------------------

        Dim Obj As Windows.Forms.Control
        ' Handlers are attached after the material list is filled, so the text changes made while
        ' filling it run no check.
        For Each Obj In Me.Controls
            DEFINE_LokalHandler(Obj)
        Next

        VM_TreeInitialisieren(Tree_VM, "")


        'Initialisierung der Panels und Verwaltung der Panel-Buttons
        '------------------------------------------------------------------------------------------
        'Festlegung der Scroll-Größe in der Laufvariable 'ColOfPanels'
        ColOfPanels.Add(P01)
        ColOfPanels.Add(P02)
        ColOfPanels.Add(P03)
        ColOfPanels.Add(P04)
        ColOfPanels.Add(P05)

        'Panels initialiseren
        Dim I As Integer
        Dim MyPanel As Panel
        For I = 0 To ColOfPanels.Count - 1
            MyPanel = ColOfPanels.Item(I)
            With MyPanel
                ' Closed panels are stacked 25 apart, which is the 20 of a button plus a gap of 5.
                ' For example, the third panel starts at 55 and, after sliding down 270 when the
                ' second opens, sits at 325, just below the second panel's bottom edge at 320.
                .Top = 5 + 25 * (I)                   'Initialisierung des Oberen Abstands zum Controlfeld
                .Left = 5                             'Initialisierung des Linken Abstands zum Controlfeld
                .Tag = 0                              'Variablen-Index: 0=blendet das Panel aus, 1=Zeigt das Panel an
            End With
        Next

        'Festlegung der Scroll-Größe in der Laufvariable 'ColOfPanelButtons'
        ColOfPanelButtons.Add(btn_P01)
        ColOfPanelButtons.Add(btn_P02)
        ColOfPanelButtons.Add(btn_P03)
        ColOfPanelButtons.Add(btn_P04)
        ColOfPanelButtons.Add(btn_P05)

        'Panel-Buttons initialiseren
        Dim x1 As Integer
        Dim MyButton As Button
        For x1 = 0 To ColOfPanelButtons.Count - 1
            MyButton = ColOfPanelButtons.Item(x1)
            AddHandler MyButton.Click, AddressOf PanelButtonClick
            MyButton.ImageList = frmMainMDI.imgList_TreeViewVM
            ' Index 0 marks a panel without error. continueCheck sets 1 on error.
            MyButton.ImageIndex = 0
        Next
        'Füllen der Panels durch die Panel-Button-Handler
        btn_P01.PerformClick()



        'Initialisierung der Graphik-Umgebung
        PicSystemImage.Left = 5
        PicSystemImage.Top = 405
        'Initialisierung der Bitmap-Grafik
        CurSysBMP = New Bitmap(800, 450)
        ' Cleared first so that the collection holds only this form's bitmap.
        BMPCollection.Clear()
        BMPCollection.Add(CurSysBMP)
        PrintArea = Graphics.FromImage(CurSysBMP)
        PrintArea.PageUnit = GraphicsUnit.Point


        'Initialisierung des Ergebnis-Bildes
        SoluBMP = New Bitmap(PicErgebnis.ClientSize.Width, PicErgebnis.ClientSize.Height)
        PicErgebnis.Image = CType(SoluBMP, Image)
    End Sub

    Private Sub PanelButtonClick(ByVal sender As Object, ByVal e As System.EventArgs)
        If TypeOf sender Is Button Then
            Dim MyButton As Button = CType(sender, Button)

            'Ermittlung der CurretPanelNr aus dem Namen des Panel-Buttons
            CurPanelNr = CType(Strings.Right(MyButton.Name, 2), Integer)
            'Animation des Panelaufbaus
            Dim I As Integer
            Dim MyPanel As Panel
            Dim x As Integer

            ' Each of the 54 steps moves a panel by 5, so a panel slides 270 in total. That is its
            ' height of 290 less the 20 of its header button, so a closed panel shows only its
            ' button. Tag is changed only on the last step, which keeps the test steady through
            ' all 54 steps.
            For x = 1 To 54

                For I = 1 To ColOfPanels.Count
                    If I <= CurPanelNr Then
                        MyPanel = CType(ColOfPanels.Item(I - 1), Panel)
                        If Not MyPanel.Tag = 0 Then
                            MyPanel.Top -= 5
                            If x = 54 Then MyPanel.Tag = 0
                        End If
                    Else
                        MyPanel = CType(ColOfPanels.Item(I - 1), Panel)
                        If MyPanel.Tag = 0 Then
                            MyPanel.Top += 5
                            If x = 54 Then MyPanel.Tag = 1
                        End If
                    End If

                Next
            Next
            ' Panel 4 runs the calculation before it marks the tree. Panel 5 runs it if it has not
            ' run yet, then draws and writes the result.
            If CurPanelNr = 4 Then
                If Not CalculationDone Then
                    Cursor = Cursors.WaitCursor
                    NachweisM08.Eingabe = get_EingabeParameter()
                    Nachweis_Ausklinkung(NachweisM08)
                    CalculationDone = True
                    CheckMainNodes(Tree_VM)
                    Cursor = Cursors.Default
                End If
            ElseIf CurPanelNr = 5 Then
                If Not CalculationDone Then
                    Cursor = Cursors.WaitCursor
                    NachweisM08.Eingabe = get_EingabeParameter()
                    Nachweis_Ausklinkung(NachweisM08)
                    CalculationDone = True
                    Cursor = Cursors.Default
                End If
                ' Needs a node selected in Tree_VM, else the drawing and the results are skipped.
                ' Its Tag is the screw number passed to the drawing.
                If Tree_VM.SelectedNode IsNot Nothing Then
                    Dim SrNr As Integer = Tree_VM.SelectedNode.Tag()
                    PrintArea.Clear(Color.White)
                    PaintGraphikM08(PrintArea, NachweisM08, NameOfCurTBox, True, True, SrNr, True)
                    ShowSolutions()
                End If
            End If

            'Setzen der LineHead-Menüeinträge in Anhängigkeit vom aktuellen Panel
            If CurPanelNr < 5 Then
                frmMainMDI.MenuItem_0401.Enabled = False
                frmMainMDI.MenuItem_0402.Enabled = False
            Else
                frmMainMDI.MenuItem_0401.Enabled = True
                frmMainMDI.MenuItem_0402.Enabled = True
            End If
        End If
    End Sub

    Private Function get_EingabeParameter() As Statik_Ausklinkung_Eingabe
        Dim EingabeParameter As Statik_Ausklinkung_Eingabe

        'Belegung der zentralen Benutzereingabe:
        '---------------------------------------
        EingabeParameter.h = Val(txt_h.Text)
        EingabeParameter.b = Val(txt_b.Text)
        EingabeParameter.h_e = Val(txt_h_e.Text)
        EingabeParameter.c = Val(txt_c.Text)
        EingabeParameter.eps = Val(txt_eps.Text)

        ' Needs a strength class to be selected. The check for -1 further down comes after this
        ' index is used.
        EingabeParameter.MatIndex = Liste1FKL(dd_FKLTraeger.SelectedIndex).Index     'Material-Eigenschaftsindex

        EingabeParameter.LED = get_LED(txt_LED.Text)
        ' Zero is taken to mean no selection, and the display text is then left empty.
        If EingabeParameter.LED = 0.0 Then
            EingabeParameter.LED_Text = ""
        Else
            EingabeParameter.LED_Text = Get_Control(Me, txt_LED.Text).Text
        End If

        EingabeParameter.NKL = get_NKL(txt_NKL.Text)
        If EingabeParameter.NKL = 0.0 Then
            EingabeParameter.NKL_Text = ""
        Else
            EingabeParameter.NKL_Text = Get_Control(Me, txt_NKL.Text).Text
        End If

        If dd_MatTraeger.SelectedIndex = -1 Then
            EingabeParameter.MatName = ""
        Else
            EingabeParameter.MatName = dd_MatTraeger.SelectedItem
        End If

        If dd_FKLTraeger.SelectedIndex = -1 Then
            EingabeParameter.MatFKL = ""
        Else
            EingabeParameter.MatFKL = dd_FKLTraeger.SelectedItem
        End If

        EingabeParameter.V_d = Val(txt_V_d.Text)

        'Ermittlung der Material-Gruppenindizes
        EingabeParameter.TabM1Grp = get_MaterialListIndex(dd_MatTraeger.SelectedItem).IndexTabM1
        EingabeParameter.MatGrpIndex = get_MaterialListIndex(dd_MatTraeger.SelectedItem).Index

        Return EingabeParameter
    End Function


    Private Sub optNKL_Changed(ByVal sender As Object, ByVal e As EventArgs)
        If TypeOf sender Is RadioButton Then
            Dim MyRadioButton As RadioButton = CType(sender, RadioButton)
            ' Text is written only when it differs. Every TextChanged on this box clears the screw
            ' selection and the calculation.
            If txt_NKL.Text <> MyRadioButton.Name Then
                txt_NKL.Text = MyRadioButton.Name
            End If
        End If

    End Sub
    Private Sub optLED_Changed(ByVal sender As Object, ByVal e As EventArgs)
        If TypeOf sender Is RadioButton Then
            Dim MyRadioButton As RadioButton = CType(sender, RadioButton)
            If txt_LED.Text <> MyRadioButton.Name Then
                txt_LED.Text = MyRadioButton.Name
            End If
        End If

    End Sub


    ''' <summary>
    ''' The child controls are handled first. Every MyTextBox gets the three handlers and joins
    ''' ColOfMyControlInM08, the list that check_IfIndexGrpIsOK evaluates. Running this twice would
    ''' attach each handler twice.
    ''' </summary>
    Private Sub DEFINE_LokalHandler(ByVal CurControl As Windows.Forms.Control)
        'Die aktuellen Steuerelemente des Formulars:
        'Rekursiver Funktionsaufruf für untergeordneten Container
        If CurControl.Controls.Count <> 0 Then
            Dim SubCurControl As Windows.Forms.Control
            For Each SubCurControl In CurControl.Controls
                DEFINE_LokalHandler(SubCurControl)
            Next
        End If

        If TypeOf CurControl Is MyControls.MyTextBox Then
            Dim MyTextBox As MyControls.MyTextBox = CType(CurControl, MyControls.MyTextBox)

            'Zuweisung von: Enter, TextChanged und Leave-Handler
            AddHandler MyTextBox.Enter, AddressOf TBoxM08Enter
            AddHandler MyTextBox.TextChanged, AddressOf TBoxM08TextChanged
            AddHandler MyTextBox.Leave, AddressOf TBoxM08Leave

            'Hinzufügen der aktuellen Steuerelemente in die Collection: ColOfMyControlInM08
            ColOfMyControlInM08.Add(MyTextBox)
        End If
    End Sub

    Private Sub TBoxM08Enter(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim curTextBox As MyControls.MyTextBox = CType(sender, MyControls.MyTextBox)
        NameOfCurTBox = curTextBox.Name
        PicSystemImage.Invalidate()  '--------> Funktion "PicSystemImage_Paint" wird erzwungen aktiviert

        'Siehe Prozedur TextBoxesEnter in Modul Mod_TextBoxVerwaltung
        TextBoxesEnter(curTextBox)
    End Sub
    Private Sub TBoxM08TextChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim curTextBox As MyControls.MyTextBox = CType(sender, MyControls.MyTextBox)
        Dim TreeNode As TreeNode

        TextBoxesChange(curTextBox)

        If CheckCurrentTextBox = True Then

            If curTextBox.InputTyp = EINGABE_ZAHL Then

                If curTextBox.Name = "txt_h" Or curTextBox.Name = "txt_h_e" Then
                    'Konsistenzprüfung  0.3 * h <= h_e < h 
                    If Val(txt_h_e.Text) < 0.3 * Val(txt_h.Text) Then
                        If txt_h_e.ErrorNr = 0 Or txt_h_e.ErrorNr = 802 Then txt_h_e.ErrorNr = 801
                    Else
                        If txt_h_e.ErrorNr = 801 Then txt_h_e.ErrorNr = 0
                    End If

                    If Not (Val(txt_h_e.Text) < Val(txt_h.Text)) Then
                        If txt_h_e.ErrorNr = 0 Then txt_h_e.ErrorNr = 802
                    Else
                        If txt_h_e.ErrorNr = 802 Then txt_h_e.ErrorNr = 0
                    End If
                    'Die Prozedur Set_ErrorProvider aus der Mod_ErrorProvider ordnet der TextBox den verursachten Fehler
                    'zu, der zur Anlage eines Indexes führt, der ausgewertet werden kann.
                    SET_ErrorProvider(txt_h_e, txt_h_e.ErrorNr)
                    continueCheck(txt_h_e.GrpIndex)
                End If

                If curTextBox.Name = "txt_h" Or curTextBox.Name = "txt_h_e" Or curTextBox.Name = "txt_eps" Then
                    If txt_h.ErrorNr = 0 And txt_h_e.ErrorNr = 0 And txt_eps.ErrorNr = 0 Then
                        ' A tangent of 90 degrees in floating point is a huge finite number rather
                        ' than infinity, so the formula would give a tiny nonzero length instead
                        ' of exactly 0.
                        If Val(txt_eps.Text) = 90.0 Then
                            txt_l_eps.Text = "0.0"
                        Else
                            ' l_eps = (h - h_e) / tan(eps), with eps in degrees. For example, h =
                            ' 30, h_e = 20 and eps = 45 give 10. KommaInPunkt turns a decimal
                            ' comma into a point, because Val stops reading at a comma.
                            txt_l_eps.Text = AllgemeineRoutinen.AllgemeineRoutinenClass.KommaInPunkt(String.Format("{0:" & txt_l_eps.Format & "}", (Val(txt_h.Text) - Val(txt_h_e.Text)) / Math.Tan(Val(txt_eps.Text) / 180.0 * Math.PI)))
                        End If
                    Else
                        txt_l_eps.Text = ""
                    End If
                End If

            End If

            'Änderung der Input-Daten Sr-Typ, Kopfform, dSr und lSr in Text-Eigenschaften (Vergleich zwischen Treeview und Info-Boxen)
            '-------------------------------------------------------------------------------------------------------------------------
            If (curTextBox.Name = "txt_SrTyp" Or curTextBox.Name = "txt_Kopfform" Or curTextBox.Name = "txt_dSr" Or curTextBox.Name = "txt_lSr") Then
                ' The four info boxes are filled one by one, so the tree lookup waits until none
                ' of them is empty.
                If txt_SrTyp.Text = "" Or txt_Kopfform.Text = "" Or txt_dSr.Text = "" Or txt_lSr.Text = "" Then
                    'Bei fehlender Eingabe wird keine Nachberechnung ausgeführt
                Else
                    TreeNode = get_TreeNodeToBeSelected(Tree_VM, txt_SrTyp, txt_Kopfform, txt_dSr, txt_lSr)
                    If Not IsNothing(TreeNode) Then 'Eine Struktur wurde im Baum gefunden (bei bestimmter Vollbelegung der Info-Boxen)
                        TreeNode.EnsureVisible()
                        ' Setting SelectedNode raises AfterSelect, which writes the node back into
                        ' the info boxes.
                        Tree_VM.SelectedNode = TreeNode
                        If Not CalculationDone Then
                            NachweisM08.Eingabe = get_EingabeParameter()
                            Nachweis_Ausklinkung(NachweisM08)
                            CalculationDone = True
                        End If
                    End If
                End If
            End If

        End If
        'Fehlerfarbgebung und Anzeige in Abhängingkeit vom Fehlerindex
        SET_ErrorProvider(curTextBox, curTextBox.ErrorNr)

        'Änderung der Input-Daten Sr-Typ, Kopfform, dSr und lSr
        'Zurücksetzen der Info-Boxen und des Tree-View
        If Not (curTextBox.Name = "txt_dSr" Or curTextBox.Name = "txt_lSr" _
        Or curTextBox.Name = "txt_SrTyp" Or curTextBox.Name = "txt_Kopfform") Then
            ' Any input other than the four screw boxes clears the screw choice and forces a new
            ' calculation. Clearing these boxes raises TextChanged again, but they are in the
            ' excluded set, so this block does not run again for them.
            txt_dSr.Text = "" : txt_lSr.Text = "" : txt_Kopfform.Text = "" : txt_SrTyp.Text = ""
            Tree_VM.CollapseAll()
            CalculationDone = False
        End If

        'Fortsetzungsprozedur - Überprüfung der vorliegenden Eingabewerte in der TextBoxen in Abhängigkeit von deren Index
        If curTextBox.GrpIndex <> Nothing Then continueCheck(curTextBox.GrpIndex)

    End Sub

    Private Sub TBoxM08Leave(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim curTextBox As MyControls.MyTextBox = CType(sender, MyControls.MyTextBox)

        'Siehe Prozedur TextBoxesLeave in Modul Mod_TextBoxVerwaltung
        TextBoxesLeave(curTextBox)

        NameOfCurTBox = ""
        PicSystemImage.Invalidate()  '--------> Funktion "PicSystemImage_Paint" wird erzwungen aktiviert
    End Sub

    Private Sub continueCheck(ByVal CurGrpindex As Integer)
        Dim buttonConti As Boolean
        Dim FindKoError As Boolean

        ' CurGrpindex is 1-based and must lie between 1 and 5.
        Dim MyButton As System.Windows.Forms.Button = CType(ColOfPanelButtons.Item(CurGrpindex - 1), System.Windows.Forms.Button)

        'Anzeige und Setzen des Fehlerstandes in Abhängigkeit vom aktuellen Group-Index
        'Der der aktuellen TextBox zugewiesene Group-Index wird abgefragt. Gleichzeitig findet eine Farbgebung statt.
        If check_IfIndexGrpIsOK(CurGrpindex, ColOfMyControlInM08) = True Then
            MyButton.ImageIndex = 0
        Else
            MyButton.ImageIndex = 1
        End If

        'Ermittlung der letzen ImageIndex Nr = 1 einschließlich aller vorgellagerten auf ImageIndex = 0
        buttonConti = True
        FindKoError = True

        Dim ii As Integer
        ' btn_P04 is enabled only when panels 1 to 3 show no error (ImageIndex 0). btn_P05 also
        ' needs panel 4 to show no error.
        For ii = 1 To 3
            MyButton = ColOfPanelButtons.Item(ii - 1)

            If MyButton.ImageIndex = 1 Then
                buttonConti = False
                FindKoError = False
                Exit For
            End If
        Next

        MyButton = ColOfPanelButtons.Item(3)
        If MyButton.ImageIndex = 1 Then
            FindKoError = False
        End If

        btn_P04.Enabled = buttonConti
        btn_P05.Enabled = FindKoError
    End Sub

    Private Sub dd_MatTraeger_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles dd_MatTraeger.SelectedIndexChanged
        listeFKLInitialisieren(dd_FKLTraeger, get_MaterialListIndex(dd_MatTraeger.SelectedItem), 1)
        'Eintrag des Materials in die Hilfe-TextBox aufgrund Variablentransvers
        txt_Mat.Text = dd_MatTraeger.SelectedIndex
    End Sub

    Private Sub dd_FKLTraeger_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles dd_FKLTraeger.SelectedIndexChanged
        'Eintrag der Festigkeitklasse in die Hilfe-TextBox aufgrund Variablentransvers
        txt_FKL.Text = dd_FKLTraeger.SelectedIndex
    End Sub

    Private Sub Tree_VM_AfterSelect(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles Tree_VM.AfterSelect
        set_SelectedTreeNodeIntoInfoBoxes(Tree_VM.SelectedNode, txt_SrTyp, txt_Kopfform, txt_dSr, txt_lSr)
        PicSystemImage.Invalidate()
    End Sub

    Private Sub frm_Modul08_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize

        'Setzt PicSystemImage.Height in Abhängigkeit des Formhandels (Vergrößerung oder Verkleinerung)
        If Me.Height < 650 Then
            ' Below a form height of 650 the picture stays at 240. Otherwise it fills the space
            ' from its top at 405 down to a margin of 5, so a height of 800 gives 390.
            PicSystemImage.Height = 240
        Else
            PicSystemImage.Height = Me.Height - 405 - 5
        End If
    End Sub

    Private Sub PicSystemImage_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles PicSystemImage.Paint
        ' This local Graphics draws on screen. It hides the field of the same name, which draws
        ' into CurSysBMP.
        Dim PrintArea As Graphics = e.Graphics
        ModulGrafikInitialisieren(PrintArea)

        InitialisizeDisplay(PicSystemImage)
        ' The input is read again from the text boxes on every repaint, so the drawing always
        ' follows the current fields.
        NachweisM08.Eingabe = get_EingabeParameter()

        Dim SrNr As Integer
        Dim SrBool As Boolean


        ' A screw is drawn only once txt_lSr is filled and a tree node is selected.
        If txt_lSr.Text = "" OrElse Tree_VM.SelectedNode Is Nothing Then
            SrBool = False
        Else
            SrBool = True
            SrNr = Tree_VM.SelectedNode.Tag
        End If

        PrintArea.Clear(Color.FromName("Control"))

        ' Even ImageIndex means no error. The last two flags are set only when panels 1 and 2 are
        ' both free of errors.
        If ((btn_P01.ImageIndex Mod 2 = 0) And (btn_P02.ImageIndex Mod 2 = 0)) Then
            PaintGraphikM08(PrintArea, NachweisM08, NameOfCurTBox, SrBool, True, SrNr, True)
        Else
            PaintGraphikM08(PrintArea, NachweisM08, NameOfCurTBox, SrBool, False, SrNr, False)
        End If
    End Sub
    Private Sub PicSystemImage_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles PicSystemImage.Resize
        PicSystemImage.Invalidate()
    End Sub

    Private Sub ShowSolutions()
        'Aktivierung des MDI-Child Ausdruckobjekts 
        '-----------------------------------------------------------------------------------
        If CurPanelNr <> 5 Then Exit Sub

        Cursor = Cursors.WaitCursor

        Dim MyGrafic As Graphics = Graphics.FromImage(SoluBMP)
        InitialisizeBITMAP(SoluBMP)

        'Initialisierung der Ausgabevariablen
        set_OutputVariablesM08(NachweisM08, Tree_VM.SelectedNode.Tag)

        'Schreiben der Lösungstexte ins Ergebnis-Control
        '----------------------------------------------------------
        Dim CurDataRow As DataRow
        Dim CurDataTable As DataTable
        Dim myCommand As String

        myCommand = "SELECT TextCode FROM Tab_TextCodeForOutput WHERE TextKey='M08-D-DIN1052-08';"
        CurDataTable = MyDBCom.DBCommands.getDataTableFromDB(myCommand, DBCom.ConProgrDB)

        ' Needs the row for this TextKey to exist. Its TextCode drives the whole output text.
        CurDataRow = CurDataTable.Rows(0)

        Dim Textcode As String = CurDataRow.Item("TextCode")
        MyGrafic.Clear(PicErgebnis.BackColor)
        SendOutputToDisplay(MyGrafic, Textcode)
        MyGrafic.Dispose()
        PicErgebnis.Refresh()

        Cursor = Cursors.Default
    End Sub

End Class
