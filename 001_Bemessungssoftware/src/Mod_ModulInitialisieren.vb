' Opens a calculation module or dialog from a module key. get_ModulProperties looks up the key's
' row in the module table, creates the matching form and fills the shared CurModul record with
' table names, print key and a caption in the input language. DialogInitialisieren shows that form
' modally. ModulInitialisieren instead copies CurModul into CurCalModul and shows it modelessly.
' The other routines act on CurCalModul, so they need a prior ModulInitialisieren: resetting
' linked text boxes to their defaults, clicking the first panel button, and closing and clearing
' the module.
Imports MyDBCom

Module Mod_ModulInitialisieren

#Region "Struktur"
''' <summary>
''' Holds the settings of one module row and the form built for it; being a structure, assigning it
''' copies the fields, but CurForm still refers to the same form.
''' </summary>
Structure PrivateModulProperties
    Dim Key As String
    Dim TabName_Controls As String
    Dim TabName_Labels As String
    Dim CurForm As Form
    Dim PrintKey As String
    Dim Bezeichnung As String
End Structure
#End Region

#Region "Variable"
''' <summary>
''' Filled anew by each get_ModulProperties call, including for plain dialogs.
''' </summary>
Public CurModul As PrivateModulProperties
''' <summary>
''' The open calculation module; it is set only by ModulInitialisieren and cleared by
''' AktuellesBerechnungsModulSchliessen.
''' </summary>
Public CurCalModul As PrivateModulProperties
#End Region

#Region "Methoden"
''' <summary>
''' The order matters: the form must exist in CurModul before its controls are set up and before it
''' gets its caption and is shown modally; the dialog's result is passed back.
''' </summary>
Public Function DialogInitialisieren(ByVal ModulIndex As String) As DialogResult

    get_ModulProperties(ModulIndex)
    SteuerelementeInitialisieren()
    DialogInitialisieren = DialogAnzeigen()

End Function
Public Sub ModulInitialisieren(ByVal ModulIndex As String)

    get_ModulProperties(ModulIndex)
    'Umschreiben der Modulproperties in Calculation Modul
    CurCalModul = CurModul
    SteuerelementeInitialisieren()
    ModulAnzeigen()

    frmPosVerwaltung.Hide()
End Sub

Public Sub get_ModulProperties(ByVal ModulIndex As String)
    Dim DataTemp As DataTable
    Dim StrSQL As String

    DataTemp = New DataTable

    ' Single quotes in the key are doubled so the key stays inside the SQL string literal.
    StrSQL = "SELECT * FROM " & DBTabModule & " WHERE ModulIndex='" & Replace(ModulIndex, "'", "''") & "';"
    DataTemp = DBCommands.getDataTableFromDB(StrSQL, DBCom.ConProgrDB)

    'Properties
    With DataTemp.Rows(0)
        CurModul.Key = CStr(.Item("ModulIndex"))
        Select Case ModulIndex
            Case "Dialog01"
                CurModul.CurForm = New frm_ProjektVerwaltung01
            Case "Dialog02"
                CurModul.CurForm = New frm_Dialog02
            Case "Dialog03"
                CurModul.CurForm = New frm_Dialog03
            Case "Dialog04"
                CurModul.CurForm = New frm_Dialog02
            Case "Dialog05"
                CurModul.CurForm = New frm_Dialog03
            Case "Dialog06"
                CurModul.CurForm = New frm_Sachbearbeiter
            Case "eks001"
                CurModul.CurForm = New frm_Modul_St01
            Case "eksM910"
                CurModul.CurForm = New frm_DIN1055LZ
            Case "eksM911"
                CurModul.CurForm = New frm_DIN1055LZ
            Case "Modul01"
                ' The inner Select Case tests a fixed string, so only the branches that list that
                ' same string take effect.
                Select Case "MELLENIA"
                    Case "TORDETRO", "MELLENIA"
                        CurModul.CurForm = New frm_Modul01
                    Case "SOLLAVO"
                        CurModul.CurForm = New frm_Modul01_SOLLAVO
                    Case "GALDETRA"
                        CurModul.CurForm = New frm_Modul01_GALDETRA
                End Select
            Case "Modul03"
                Select Case "MELLENIA"
                    Case "TORDETRO", "MELLENIA"
                        CurModul.CurForm = New frm_Modul03
                    Case "SOLLAVO"
                        CurModul.CurForm = New frm_Modul03_SOLLAVO
                    Case "PRIROTO"
                        CurModul.CurForm = New frm_Modul03_PRIROTO
                End Select
            Case "Modul05"
                Select Case "MELLENIA"
                    Case "SOLLAVO"
                        CurModul.CurForm = New frm_Modul05_SOLLAVO
                End Select
            Case "Modul06"
                CurModul.CurForm = New frm_Modul06
            Case "Modul07"
                CurModul.CurForm = New frm_Modul07
            Case "Modul08"
                ' The form is created before the inner Select Case, so it stays in place when none
                ' of the inner branches matches.
                CurModul.CurForm = New frm_Modul08
                Select Case "MELLENIA"
                    Case "TORDETRO"
                        CurModul.CurForm = New frm_Modul08
                    Case "SOLLAVO"
                        CurModul.CurForm = New frm_Modul08_SOLLAVO
                End Select

            Case "Modul09"
                Select Case "MELLENIA"
                    Case "TORDETRO"
                        CurModul.CurForm = New frm_Modul09
                    Case "SOLLAVO"
                        CurModul.CurForm = New frm_Modul09_SOLLAVO
                End Select

            Case "Modul10"
                CurModul.CurForm = New frm_Modul10
            Case "Modul12"
                Select Case "MELLENIA"
                    Case "TORDETRO", "MELLENIA"
                        CurModul.CurForm = New frm_Modul12
                    Case "SOLLAVO"
                        CurModul.CurForm = New frm_Modul12_SOLLAVO
                End Select

            Case "Modul13"
                Select Case "MELLENIA"
                    Case "TORDETRO", "MELLENIA"
                        CurModul.CurForm = New frm_Modul13
                    Case "SOLLAVO"
                        CurModul.CurForm = New frm_Modul13_SOLLAVO
                End Select
            Case "Modul14"
                Select Case "MELLENIA"
                    Case "TORDETRO", "MELLENIA"
                        CurModul.CurForm = New frm_Modul14
                    Case "SOLLAVO"
                        CurModul.CurForm = New frm_Modul14_SOLLAVO
                End Select

            Case "Modul15"
                Select Case "MELLENIA"
                    Case "TORDETRO"
                        CurModul.CurForm = New frm_Modul15
                    Case "SOLLAVO"
                End Select
            Case "PosVer01"
                CurModul.CurForm = frmPosVerwaltung
        End Select
        '***********************************************************************************
        CurModul.TabName_Controls = CStr(IIf(IsDBNull(.Item("TabControls")), "", (.Item("TabControls"))))
        CurModul.TabName_Labels = CStr(IIf(IsDBNull(.Item("TabLabels")), "", (.Item("TabLabels"))))
        CurModul.PrintKey = CStr((IIf(IsDBNull(.Item("PrintKey")), "", (.Item("PrintKey")))))

        '***********************************************************************************
        If Not IsDBNull(.Item("TextIndex")) Then

            ' The language column is picked by Sprache.LandesKennungInput, so the caption comes
            ' from the text row in the current input language.
            StrSQL = "SELECT " & Sprache.LandesKennungInput & " " & _
            "FROM Tab_Language " & _
            "WHERE TextIndex='" & Replace(CStr(.Item("TextIndex")), "'", "''") & "';"
            ' The With target was evaluated once at the start of the block, so reassigning
            ' DataTemp here does not change the module row that .Item still reads.
            DataTemp = DBCommands.getDataTableFromDB(StrSQL, DBCom.ConProgrDB)

            ' Rows(0) again requires a matching text row; an empty cell in the language column
            ' yields an empty caption.
            If IsDBNull(DataTemp.Rows(0).Item(Sprache.LandesKennungInput)) Then
                CurModul.Bezeichnung = ""
            Else
                CurModul.Bezeichnung = CStr(DataTemp.Rows(0).Item(Sprache.LandesKennungInput))
            End If
            '***********************************************************************************
        Else
            CurModul.Bezeichnung = ""
        End If
    End With

End Sub


Public Sub ModulAnzeigen()

    ' The window size is adjusted before Show so the form opens at its final size.
    BildschirmGroesseBerechnungsModulEinstellen(CurModul.CurForm)
    CurModul.CurForm.Show()
End Sub

Public Function DialogAnzeigen() As DialogResult

    CurModul.CurForm.Text = CurModul.Bezeichnung
    DialogAnzeigen = CurModul.CurForm.ShowDialog()
End Function

''' <summary>
''' Walks every control of the open calculation module and resets its linked text boxes.
''' </summary>
Public Sub set_MyTextBoxeOnDefault()
    Dim CurCon As Control
    For Each CurCon In CurCalModul.CurForm.Controls
        set_ControlOnDefault(CurCon)
    Next
End Sub
''' <summary>
''' Children are handled before the control itself, so text boxes nested at any depth inside panels
''' or group boxes are reached.
''' </summary>
Private Sub set_ControlOnDefault(ByVal CurCon As Control)
    Dim Con As MyControls.MyTextBox
    Dim CurCon01 As Control
    If CurCon.Controls.Count <> 0 Then
        For Each CurCon01 In CurCon.Controls
            set_ControlOnDefault(CurCon01)
        Next
    End If
    If TypeOf (CurCon) Is MyControls.MyTextBox Then
        Con = CType(CurCon, MyControls.MyTextBox)
        If Not Con.Linked Is Nothing Then
            If Con.InputTyp = EINGABE_PARA Then
                ' Parameter inputs also push their default value to the control they are linked
                ' to.
                set_ValueToSearchedControl(Con, Con.DefaultValue)
            End If
            ' When the text already equals the default, it is first switched to a different value,
            ' "0" for an empty default and "" otherwise, so that the assignment below is a real
            ' change and the box's change handling runs again.
            If Con.Text = Con.DefaultValue Then
                '<<ClearAll>>
                If Con.Text = "" Then
                    Con.Text = "0"
                Else
                    Con.Text = ""
                End If
                '<</ClearAll>>
            End If
            Con.Text = Con.DefaultValue
        End If
    End If
End Sub
''' <summary>
''' Can be called when no module is open; the fields are then just reset.
''' </summary>
Public Sub AktuellesBerechnungsModulSchliessen()
    If Not CurCalModul.CurForm Is Nothing Then
        CurCalModul.CurForm.Close()
        ' Mono leaves a form closed inside a modal dialog undisposed, and it would paint on.
        CurCalModul.CurForm.Dispose()
    End If
    CurCalModul.CurForm = Nothing

    CurCalModul.Key = ""
    CurCalModul.TabName_Controls = ""
    CurCalModul.TabName_Labels = ""
End Sub


''' <summary>
''' Opens the first panel by clicking the control named btn_P01, which may be a button or a radio
''' button, and then redraws the system picture; controls that are missing or of another type are
''' skipped.
''' </summary>
Public Sub Set_FirstPanelOfCalModul()
    Dim CurCon As Control
    CurCon = Get_Control(CurCalModul.CurForm, "btn_P01")

    If TypeOf CurCon Is Button Then
        CType(CurCon, Button).PerformClick()
    ElseIf TypeOf CurCon Is RadioButton Then
        CType(CurCon, RadioButton).PerformClick()
    End If

    CurCon = Get_Control(CurCalModul.CurForm, "PicSystemImage")
    If TypeOf CurCon Is PictureBox Then
        CType(CurCon, PictureBox).Invalidate()
    End If
End Sub

#End Region

End Module
