''' <summary>
''' Manages the calculation positions of a project and keeps the on-screen form of the current
''' calculation module in step with the string arrays T10, T50 and MEMO of CurPosition. Shared state
''' lives in PositionenCol, CurPosition and CurCalModul. Opening a position is a two-step process:
''' set_CurPositionToVariable fills the arrays from Tab_PosDaten, and then set_PositionDataSet
''' writes them into the linked text boxes. Saving runs the other way: get_PositionDataSet reads the
''' boxes back into the arrays before the database writes. Opening, creating and closing a position
''' first call continue_AfterDataCheck, which compares the boxes with the arrays and asks whether to
''' save any changes.
''' </summary>
Module Mod_PositionenVerwalten

    ''' <summary>
    ''' Holds PrivateClassPositionenVerwalten objects, as the casts in the loops below show. The
    ''' lookup, delete and duplicate-name helpers search it by Name and stop at the first match.
    ''' </summary>
    Public PositionenCol As New ArrayList

    ''' <summary>
    ''' Calculation status values for StatusBerechnung. New, single and closed positions are reset
    ''' to NICHT_BERECHNET.
    ''' </summary>
    Public Const NICHT_BERECHNET As Integer = 0
    Public Const AKTUALISIERUNG_ERFORDERLICH As Integer = 1
    Public Const BERECHNET As Integer = 2

    ''' <summary>
    ''' Verification status values for StatusNachweis, a separate scale from the calculation status
    ''' above. New, single and closed positions are reset to NICHT_NACHGEWIESEN.
    ''' </summary>
    Public Const NICHT_NACHGEWIESEN As Integer = 0
    Public Const GEBRAUCHSTAUGLICHKEIT_NICHT_NACHGEWIESEN As Integer = 1
    Public Const TRAGFAEHIGKEIT_NICHT_NACHGEWIESEN As Integer = 2
    Public Const NACHWEISE_EINGEHALTEN As Integer = 3

    Sub ProjektStrukturLesen()
        ' ================================================================================
        ' Liest die Projektstruktur des Projektes aus und visualisiere diese im Projektbaum 
        ' ================================================================================
        Dim TmpDTable As DataTable
        ' Reads every row with no WHERE or ORDER BY, so tree order follows whatever order the
        ' database returns.
        Dim SqlStr As String = "SELECT * FROM Tab_ProjektVerwaltung"
        Dim TmpDRow As DataRow

        TmpDTable = MyDBCom.DBCommands.getDataTableFromDB(SqlStr, DBCom.ConProjectDB)
        For Each TmpDRow In TmpDTable.Rows()
            ' Passes False for each stored row. HandlePositionOfSimpleStructure passes True for
            ' the position it has just created.
            add_PositionIntoTree(TmpDRow, False)
        Next
        CurCalModul = Nothing
    End Sub

    Sub HandlePositionOfSimpleStructure()
        ' ====================================================================================================================
        ' Erstelle eine Position falls das Projekt als einzelnes Berechnungsmodul geöffnet worden ist 
        ' ====================================================================================================================

        CurPosition.CurPosProperties.PositionName = "SinglePosition"
        ' The single-module case always uses the fixed name "SinglePosition" and the module key in
        ' SingleModulKey.
        CurPosition.CurPosProperties.ModulIndex = SingleModulKey
        CurPosition.CurPosProperties.Description = ""
        CurPosition.CurPosProperties.StatusBerechnung = NICHT_BERECHNET
        CurPosition.CurPosProperties.StatusNachweis = NICHT_NACHGEWIESEN
        CurPosition.CurPosProperties.ErgebnisText = ""
        ' Both tables get a row for SinglePosition before SavePosition runs, so the data writes
        ' and the re-read below find an existing row.
        MyDBCom.DBCommands.AddTableRow("PositionName", "SinglePosition", "Tab_ProjektVerwaltung", DBCom.ConProjectDB)
        MyDBCom.DBCommands.AddTableRow("PositionName", "SinglePosition", "Tab_PosDaten", DBCom.ConProjectDB)

        ' Initialises the module only when none is loaded yet; an already loaded module is reused
        ' as it is.
        If CurCalModul.Key = "" Then ModulInitialisieren(CurPosition.CurPosProperties.ModulIndex)

        set_MyTextBoxeOnDefault()
        Set_FirstPanelOfCalModul()
        SavePosition(CurPosition)

        Dim TmpDTable As DataTable
        ' Single quotes in the name are doubled so they survive inside the SQL literal, e.g. Pos'A
        ' becomes Pos''A.
        Dim SqlStr As String = "SELECT * FROM Tab_ProjektVerwaltung WHERE PositionName='" & Replace(CurPosition.CurPosProperties.PositionName, "'", "''") & "';"
        TmpDTable = MyDBCom.DBCommands.getDataTableFromDB(SqlStr, DBCom.ConProjectDB)
        ' Rows(0) relies on the row inserted above; with no matching row this index would throw.
        add_PositionIntoTree(TmpDTable.Rows(0), True)
        set_ProgramName()
    End Sub

    Sub PositionNeu()
        ' =============================================================================================
        ' Erstellt eine neue Position im Projekt 
        ' =============================================================================================
        Dim ergebnis As DialogResult

        ' Unsaved changes of an open position are resolved first; Cancel in that prompt aborts
        ' before the dialog opens.
        If continue_AfterDataCheck() = False Then Exit Sub
        ergebnis = DialogInitialisieren("Dialog03")
        ' On Cancel the menus keep their previous state; only a confirmed dialog switches to the
        ' position-open state below.
        If ergebnis = DialogResult.Cancel Then Exit Sub

        ' Sets the same position-open state of menu items and buttons as PositionOeffnen.
        ' PositionSchliessen reverses it.
        frmMainMDI.MenuItem_0203.Enabled = True
        frmMainMDI.MenuItem_0204.Enabled = True
        frmMainMDI.MenuItem_0205.Enabled = False
        frmMainMDI.MenuItem_0206.Enabled = False
        frmSTRUCTURE.MenuItem03.Enabled = False
        frmSTRUCTURE.MenuItem04.Enabled = False
        frmMainMDI.MenuItem_0207.Enabled = True

        frmMainMDI.btn_MainMenu0203.Enabled = True
        frmMainMDI.btn_MainMenu0204.Enabled = True
        frmMainMDI.btn_MainMenu0205.Enabled = False
        frmMainMDI.btn_MainMenu0207.Enabled = True
        frmMainMDI.MenuItem_0100.Enabled = True
        set_ProgramName()
    End Sub

    Sub PositionOeffnen(ByVal SelectedPosition As PrivateClassPositionenVerwalten, Optional ByVal DataCheck As Boolean = True)
        ' =============================================================================================
        ' Öffnet ein vorhandene Position aus dem Projekt
        ' -> falls eine andere Position geöffnet ist, wird diese Geschlossen
        ' =============================================================================================
        If DataCheck Then If continue_AfterDataCheck() = False Then Exit Sub

        frmMainMDI.Cursor = Cursors.WaitCursor

        ' Must run before the module switch, because it loads ModulIndex and the T10/T50/MEMO
        ' arrays that the steps below depend on.
        set_CurPositionToVariable(SelectedPosition)
        ' --> öffnen der neuen Position, Positionsdaten auslesen

        If CurCalModul.Key <> CurPosition.CurPosProperties.ModulIndex Then

            ' A different module closes the old module, if one is loaded, and initialises the new
            ' one. The same module only resets its form to the first panel.
            If IsNothing(CurCalModul.Key) = False Then AktuellesBerechnungsModulSchliessen()
            ModulInitialisieren(CurPosition.CurPosProperties.ModulIndex)
        Else
            Set_FirstPanelOfCalModul()
        End If

        ' Runs after the module form exists, because it looks up controls on CurCalModul.CurForm
        ' by name.
        set_PositionDataSet()

        frmMainMDI.MenuItem_0203.Enabled = True
        frmMainMDI.MenuItem_0204.Enabled = True
        frmMainMDI.MenuItem_0205.Enabled = False
        frmMainMDI.MenuItem_0206.Enabled = False
        frmSTRUCTURE.MenuItem03.Enabled = False
        frmSTRUCTURE.MenuItem04.Enabled = False
        frmMainMDI.MenuItem_0207.Enabled = True


        frmMainMDI.Cursor = Cursors.Default


        frmMainMDI.btn_MainMenu0203.Enabled = True
        frmMainMDI.btn_MainMenu0204.Enabled = True
        frmMainMDI.btn_MainMenu0205.Enabled = False
        frmMainMDI.btn_MainMenu0207.Enabled = True
        frmMainMDI.MenuItem_0100.Enabled = True
        set_ProgramName()
    End Sub

    Sub PositionSpeichern()
        SavePosition(CurPosition)
    End Sub

    Sub PositionSpeichernUnter()
        ' The dialog result is not checked; the program name is refreshed in either case.
        DialogInitialisieren("Dialog05")

        set_ProgramName()
    End Sub

    Sub PositionUmbenennen()
        ' Same as a click on the rename check box of the position manager, which is enabled only
        ' while a position is selected; unchecking it applies the new name and description.
        If frmPosVerwaltung.check_PosUmbenennen.Enabled Then frmPosVerwaltung.check_PosUmbenennen.CheckState = CheckState.Checked
    End Sub

    Sub PositionLoeschen(ByVal SelectedPosition As PrivateClassPositionenVerwalten)
        Dim ergebnis As DialogResult
        Dim TmpTNodeAfter As TreeNode
        Dim TmpTNode As TreeNode


        ' Message 1004 asks for confirmation and shows the position name; Cancel leaves the
        ' database, tree and list untouched.
        ergebnis = ShowMyMessage(New Object() {1004, SelectedPosition.Name})
        If ergebnis = DialogResult.Cancel Then Exit Sub

        ' The position's rows are removed from both project tables, so neither keeps data for the
        ' deleted name.
        MyDBCom.DBCommands.DelTableRow("PositionName", SelectedPosition.Name, "Tab_ProjektVerwaltung", DBCom.ConProjectDB)
        MyDBCom.DBCommands.DelTableRow("PositionName", SelectedPosition.Name, "Tab_PosDaten", DBCom.ConProjectDB)

        ' Prüft, ob ein weiterer Knoten hinter dem zu löschenden Knoten liegt. Falls nicht wird der Elternknoten als weiterer angezeigter Knoten ausgelesen
        TmpTNode = frmSTRUCTURE.tree_Module.SelectedNode

        ' Der darüberliegende Knoten wird ausgelesen und in der TmpTNodeAfter - Variable gespeichert
        If TmpTNode.PrevNode Is Nothing Then
            TmpTNodeAfter = TmpTNode.Parent
        Else
            TmpTNodeAfter = TmpTNode.PrevNode
        End If

        ' Der ausgewählte Knoten wird entfernt
        TmpTNode.Remove()

        ' Removes the entry from PositionenCol by name before SelectedPosition itself is removed.
        delete_PositionByName(SelectedPosition.Name)
        SelectedPosition.Remove()
    End Sub

    Sub PositionSchliessen(Optional ByVal DataCheck As Boolean = True)
        ' =============================================================================================
        ' Schließt die aktuelle Position im Projekt
        ' ===============================================================================================
        If DataCheck Then If continue_AfterDataCheck() = False Then Exit Sub

        ' The module form is disposed and the module's key and table names are cleared. A later
        ' PositionOeffnen therefore sees a differing key and initialises the module again.
        CurCalModul.CurForm.Dispose()
        CurCalModul.CurForm = Nothing
        CurCalModul.Key = ""
        CurCalModul.TabName_Controls = ""
        CurCalModul.TabName_Labels = ""

        ' Empties the value arrays and the position properties, so continue_AfterDataCheck
        ' afterwards returns True at once because the position name is empty.
        set_PositionDataToNULL()
        CurPosition.CurPosProperties.PositionName = ""
        CurPosition.CurPosProperties.Description = ""
        CurPosition.CurPosProperties.ModulIndex = ""
        CurPosition.CurPosProperties.StatusBerechnung = NICHT_BERECHNET
        CurPosition.CurPosProperties.StatusNachweis = NICHT_NACHGEWIESEN
        CurPosition.CurPosProperties.ErgebnisText = ""

        ' Switches menus and buttons to the no-position state. Items 0401 and 0402 are disabled
        ' here but not re-enabled by the open routines in this module.
        frmMainMDI.MenuItem_0203.Enabled = False
        frmMainMDI.MenuItem_0204.Enabled = False
        frmMainMDI.MenuItem_0205.Enabled = True
        frmMainMDI.MenuItem_0206.Enabled = True
        frmSTRUCTURE.MenuItem03.Enabled = True
        frmSTRUCTURE.MenuItem04.Enabled = True
        frmMainMDI.MenuItem_0207.Enabled = False
        frmMainMDI.MenuItem_0401.Enabled = False
        frmMainMDI.MenuItem_0402.Enabled = False

        frmMainMDI.btn_MainMenu0203.Enabled = False
        frmMainMDI.btn_MainMenu0204.Enabled = False
        frmMainMDI.btn_MainMenu0205.Enabled = True
        frmMainMDI.btn_MainMenu0207.Enabled = False


        ' Shows the position manager so the user can pick the next position.
        frmPosVerwaltung.Show()

        set_ProgramName()
    End Sub

    Sub delete_PositionByName(ByVal SearchedPosition As String)
        Dim z As Integer
        ' The upper bound is evaluated once, so the loop must leave right after RemoveAt; going on
        ' would index past the shortened list. Only the first match is removed.
        For z = 1 To PositionenCol.Count
            ' Uses the = operator, unlike check_IfPositionNameAlreadyExist, which compares with
            ' case ignored.
            If CType(PositionenCol.Item(z - 1), PrivateClassPositionenVerwalten).Name = SearchedPosition Then
                PositionenCol.RemoveAt(z - 1)
                Exit Sub
            End If
        Next
    End Sub

    Function get_PositionByName(ByVal SearchedPosition As String) As PrivateClassPositionenVerwalten

        ' Returns the first entry whose Name matches; if none matches, the function ends without a
        ' Return and yields Nothing.
        For Each PosProp As PrivateClassPositionenVerwalten In PositionenCol
            If PosProp.Name = SearchedPosition Then
                Return PosProp
            End If
        Next
    End Function

    Sub SavePosition(ByVal CurProjData As StructurenDefinieren.SructurenDefInterface.PrivatePositionDataSet)
        ' =============================================================================================
        ' Speichere die aktuelle Position von CurProjData in die Datenbank
        ' =============================================================================================
        get_PositionDataSet()
        
        ' Project management data and position values go to their two tables in this order.
        DBCom.set_DataIntoProjektverwaltung(CurProjData)
        DBCom.set_DataIntoPositionen(CurProjData)

    End Sub

    Private Sub get_PositionDataSet()
        ' =============================================================================================
        ' Daten des Controls in die Variable übertragen
        ' =============================================================================================
        Dim i As Integer
        Dim CurCon As Control
        ' Lösche alle Variablen

        For i = 1 To UBound(CurPosition.T10)
            CurPosition.T10(i) = ""
        Next
        For i = 1 To UBound(CurPosition.T50)
            CurPosition.T50(i) = ""
        Next
        For i = 1 To UBound(CurPosition.MEMO)
            CurPosition.MEMO(i) = ""
        Next


        ' Only top-level controls are iterated here; set_ValueToVariable descends into containers
        ' itself.
        For Each CurCon In CurCalModul.CurForm.Controls
            set_ValueToVariable(CurCon)
        Next

    End Sub

    Private Sub set_PositionDataToNULL()
        ' =============================================================================================
        ' Lösche alle Variablen
        ' =============================================================================================
        Dim i As Integer

        ' Same clearing as in get_PositionDataSet, without reading the form afterwards.
        For i = 1 To UBound(CurPosition.T10)
            CurPosition.T10(i) = ""
        Next
        For i = 1 To UBound(CurPosition.T50)
            CurPosition.T50(i) = ""
        Next
        For i = 1 To UBound(CurPosition.MEMO)
            CurPosition.MEMO(i) = ""
        Next

    End Sub

    Private Sub set_ValueToVariable(ByVal CurCon As System.Windows.Forms.Control)
        ' =============================================================================================
        ' Aktulisiert die Werte des übergebenen Controls in den Variablenstrukturen T10, T50, MEMO
        ' =============================================================================================
        Dim CurTB As MyControls.MyTextBox
        Dim TmpIndex As Integer
        Dim CurChildCon As Control

        ' Falls Control eine Gruppe ist, werden die untergeordnten Steuerelemente gesucht und in die Variable geschrieben
        If CurCon.Controls.Count Then
            For Each CurChildCon In CurCon.Controls
                set_ValueToVariable(CurChildCon)
            Next
        End If

        If TypeOf CurCon Is MyControls.MyTextBox Then
            CurTB = CurCon
            If CurTB.Linked <> "" Then

                ' Linked is split by position: the first three characters choose the array and the
                ' last two give the index. For example, a Linked value ending in "T50-12" and
                ' starting with "T50" writes T50(12). The two-character text is converted
                ' implicitly to Integer.
                TmpIndex = Microsoft.VisualBasic.Right(CurTB.Linked, 2)
                Select Case Microsoft.VisualBasic.Left(CurTB.Linked, 3)
                    Case "T10"
                        ' Only the last 10 characters are stored, e.g. the 12-character
                        ' "123456789012" becomes "3456789012". T50 keeps the last 50, and MEMO
                        ' keeps the full text.
                        CurPosition.T10(TmpIndex) = Microsoft.VisualBasic.Right(CType(CurTB, TextBox).Text, 10)
                    Case "T50"
                        CurPosition.T50(TmpIndex) = Microsoft.VisualBasic.Right(CType(CurTB, TextBox).Text, 50)
                    Case "MEM"
                        CurPosition.MEMO(TmpIndex) = CType(CurTB, TextBox).Text
                End Select
            End If
        End If
    End Sub

    Private Sub set_PositionDataSet()
        ' =============================================================================================
        ' Lese die Datensätze der Tabellen Tab_Controls des Berechnungsmoduls aus und die Werte in
        ' die Textbox des entsprechenden Steuerelements
        ' =============================================================================================
        Dim SqlStr As String
        Dim CurDTable As DataTable
        Dim CurDRow As DataRow
        Dim CurTextBox As MyControls.MyTextBox
        Dim CurControl As Control
        Dim TmpIndex As Integer


        ' Lese die Savetexte der CtrolTabelle aus 
        SqlStr = "SELECT * FROM " & CurCalModul.TabName_Controls & " ORDER BY Linked"
        CurDTable = MyDBCom.DBCommands.getDataTableFromDB(SqlStr, DBCom.ConProgrDB)

        ' Durchsuchen aller Controls nach Textbox
        For Each CurDRow In CurDTable.Rows()

            ' Controls that are not found or are not MyTextBox fail the TypeOf test below and are
            ' skipped.
            CurControl = Get_Control(CurCalModul.CurForm, CStr(CurDRow("ControlName")))

            If TypeOf CurControl Is MyControls.MyTextBox Then
                ' Textbox gefunden -> Prüfen ob verknüpft
                CurTextBox = CType(CurControl, MyControls.MyTextBox)

                If CurTextBox.Linked <> "" Then
                    TmpIndex = Microsoft.VisualBasic.Right(CurTextBox.Linked, 2)
                    Select Case Microsoft.VisualBasic.Left(CurTextBox.Linked, 3)
                        Case "T10"
                            ' EINGABE_PARA also moves the value to the matching radio button or
                            ' combo box before the text is set.
                            If CurTextBox.InputTyp = EINGABE_PARA Then
                                set_ValueToSearchedControl(CurTextBox, CurPosition.T10(TmpIndex))
                            End If
                            ' aktualisiert fehler von Schleppzeiger
                            If CType(CurTextBox, TextBox).Text = CurPosition.T10(TmpIndex) Then
                                If CType(CurTextBox, TextBox).Text = "" Then
                                    CType(CurTextBox, TextBox).Text = "0"
                                Else
                                    CType(CurTextBox, TextBox).Text = ""
                                End If
                            End If
                            CType(CurTextBox, TextBox).Text = CurPosition.T10(TmpIndex)
                        Case "T50"
                            ' Same handling as the T10 case, applied to the T50 array.
                            If CurTextBox.InputTyp = EINGABE_PARA Then
                                set_ValueToSearchedControl(CurTextBox, CurPosition.T50(TmpIndex))
                            End If
                            If CType(CurTextBox, TextBox).Text = CurPosition.T50(TmpIndex) Then
                                If CType(CurTextBox, TextBox).Text = "" Then
                                    CType(CurTextBox, TextBox).Text = "0"
                                Else
                                    CType(CurTextBox, TextBox).Text = ""
                                End If
                            End If
                            CType(CurTextBox, TextBox).Text = CurPosition.T50(TmpIndex)
                        Case "MEM"
                            ' Same handling for MEMO values, which are never truncated.
                            If CurTextBox.InputTyp = EINGABE_PARA Then
                                set_ValueToSearchedControl(CurTextBox, CurPosition.MEMO(TmpIndex))
                            End If
                            If CType(CurTextBox, TextBox).Text = CurPosition.MEMO(TmpIndex) Then
                                If CType(CurTextBox, TextBox).Text = "" Then
                                    CType(CurTextBox, TextBox).Text = "0"
                                Else
                                    CType(CurTextBox, TextBox).Text = ""
                                End If
                            End If
                            CType(CurTextBox, TextBox).Text = CurPosition.MEMO(TmpIndex)
                    End Select
                End If
            End If
        Next
    End Sub

    Sub set_ValueToSearchedControl(ByVal Tbox As MyControls.MyTextBox, ByVal CurValue As String)
        Dim TmpString As String
        Dim TmpInt As Integer
        ' The Tag either holds the word "RadioButton" or, in the Else branch, the name of the
        ' combo box to update.
        Select Case CType(Tbox, Control).Tag
            Case "RadioButton"
                set_ActivRadioButton(CurValue)
            Case Else
                TmpString = CType(Tbox, Control).Tag
                ' An empty value selects index 0. Otherwise the text must be numeric, because CInt
                ' throws on text such as "abc". For example, "3" selects list index 3.
                If CurValue = "" Then
                    TmpInt = 0
                Else
                    TmpInt = CInt(CurValue)

                End If
                set_ListIndexOfComboBox(TmpString, TmpInt)
        End Select
    End Sub

    Function continue_AfterDataCheck() As Boolean
        Dim Result As DialogResult

        ' Nothing to check, so the caller may go on: no module loaded or no position open. Or
        ' evaluates both operands.
        If IsNothing(CurCalModul) Or CurPosition.CurPosProperties.PositionName = "" Then Return True


        ' Prüfung, ob die Daten der TextBoxen verändert wurde
        If check_IfTextboxValueHaveChanged() Then

            ' DataCheck Dialog anzeigen
            ' Ergebnis    : YES      -> Speicherung der Position
            '             : No       -> Position schließen ohne Speicherung der Daten
            '             : Cancle   -> Fenster wieder freigeben
            ' --------------------------------------------------------------------------

            Result = ShowMyMessage(New Object() {1002})
            Select Case Result
                Case Windows.Forms.DialogResult.Yes
                    If CurProject.ProjectName = "" Then
                        ' Falls Projekt neu, muss zuerst der Projektname abgefragt werden
                        ProjektSpeichernUnter()
                        If CurProject.ProjectName <> "" Then
                            SavePosition(CurPosition)
                        Else
                            Return False
                        End If
                    Else
                        SavePosition(CurPosition)
                    End If
                    Return True
                Case Windows.Forms.DialogResult.No
                    Return True
                Case Windows.Forms.DialogResult.Cancel
                    Return False
            End Select
        End If
        ' Reached when nothing changed, or when the message returns a result other than Yes, No or
        ' Cancel.
        Return True
    End Function

    Private Function check_IfTextboxValueHaveChanged() As Boolean
        ' =============================================================================================
        ' Prüft ob die Werte in den Textboxen verändert wurde
        ' =============================================================================================
        Dim CurCon As System.Windows.Forms.Control

        ' Stops at the first differing box; the recursion into containers happens in
        ' compare_ValueWithVariable.
        For Each CurCon In CurCalModul.CurForm.Controls
            If compare_ValueWithVariable(CurCon) Then Return True
        Next
        Return False
    End Function

    Private Function compare_ValueWithVariable(ByVal CurCon As System.Windows.Forms.Control) As Boolean
        '' =============================================================================================
        '' Prüft die Daten des Controls gegen die Variable
        '' =============================================================================================
        Dim CurChildCon As Control
        Dim TmpIndex As Integer
        Dim CurTB As MyControls.MyTextBox

        ' Falls Control eine Gruppe ist, werden die untergeordnten Steuerelemente gesucht und geprüft
        If CurCon.Controls.Count Then
            For Each CurChildCon In CurCon.Controls
                If compare_ValueWithVariable(CurChildCon) Then Return True
            Next
        End If

        If TypeOf CurCon Is MyControls.MyTextBox Then
            CurTB = CurCon
            If CurTB.Linked <> "" Then
                ' Uses the same Linked split and the same 10 and 50 character truncation as
                ' set_ValueToVariable. A box that was saved and not edited therefore compares
                ' equal even if its text is longer than the limit.
                TmpIndex = Microsoft.VisualBasic.Right(CurTB.Linked, 2)
                Select Case Microsoft.VisualBasic.Left(CurTB.Linked, 3)
                    Case "T10"
                        If CurPosition.T10(TmpIndex) <> Microsoft.VisualBasic.Right(CType(CurTB, TextBox).Text, 10) Then
                            Return True
                        End If
                    Case "T50"
                        If CurPosition.T50(TmpIndex) <> Microsoft.VisualBasic.Right(CType(CurTB, TextBox).Text, 50) Then
                            Return True
                        End If

                    Case "MEM"
                        If CurPosition.MEMO(TmpIndex) <> CType(CurTB, TextBox).Text Then
                            Return True
                        End If
                End Select
            End If
        End If

        ' Reached for non-text-box controls, unlinked boxes and boxes whose value matches.
        Return False
    End Function
    Public Sub set_CurPositionToVariable(ByVal SelectedPosition As PrivateClassPositionenVerwalten)
        ' =============================================================================================
        '   Aktualisiert die Variable 
        ' =============================================================================================
        Dim TmpDTbl As DataTable
        Dim SqlStr As String
        Dim i As Integer

        ' Copies the list entry's properties into CurPosition before the values are loaded, so
        ' ModulIndex is ready for PositionOeffnen.
        CurPosition.CurPosProperties.PositionName = SelectedPosition.Name
        CurPosition.CurPosProperties.Description = SelectedPosition.Description
        CurPosition.CurPosProperties.ModulIndex = SelectedPosition.ModulIndex
        CurPosition.CurPosProperties.StatusBerechnung = SelectedPosition.StatusBerechnung
        CurPosition.CurPosProperties.StatusNachweis = SelectedPosition.StatusNachweis
        CurPosition.CurPosProperties.ErgebnisText = SelectedPosition.ErgebnisText

        SqlStr = "SELECT * FROM Tab_PosDaten WHERE PositionName='" & Replace(CurPosition.CurPosProperties.PositionName, "'", "''") & "';"
        ' Rows(0) assumes Tab_PosDaten holds a row for this name, as the insert and save routines
        ' create.
        TmpDTbl = MyDBCom.DBCommands.getDataTableFromDB(SqlStr, DBCom.ConProjectDB)

        For i = 1 To UBound(CurPosition.T10)
            ' Column names are built with a two-digit index, e.g. i=7 reads "T10-07". DBNull
            ' becomes "", so empty database fields compare equal to empty text boxes.
            CurPosition.T10(i) = IIf(IsDBNull(TmpDTbl.Rows(0).Item("T10-" & String.Format("{0:00}", i))), "", TmpDTbl.Rows(0).Item("T10-" & String.Format("{0:00}", i)))
        Next
        For i = 1 To UBound(CurPosition.T50)
            CurPosition.T50(i) = IIf(IsDBNull(TmpDTbl.Rows(0).Item("T50-" & String.Format("{0:00}", i))), "", TmpDTbl.Rows(0).Item("T50-" & String.Format("{0:00}", i)))
        Next
        For i = 1 To UBound(CurPosition.MEMO)
            CurPosition.MEMO(i) = IIf(IsDBNull(TmpDTbl.Rows(0).Item("MEM-" & String.Format("{0:00}", i))), "", TmpDTbl.Rows(0).Item("Mem-" & String.Format("{0:00}", i)))


        Next
    End Sub

    Function check_IfPositionNameAlreadyExist(ByVal NewPosName As String) As Boolean
        For Each PosData As PrivateClassPositionenVerwalten In PositionenCol
            ' Ignores case, so "Pos1" and "POS1" count as the same name. The first match returns
            ' True at once.
            If String.Compare(PosData.Name, NewPosName, True) = 0 Then
                Return True
            End If
        Next
        Return False
    End Function

End Module
