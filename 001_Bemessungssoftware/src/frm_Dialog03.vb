' Lists the active modules from the program database in a drop-down, checks the MyTextBox fields
' as the user edits them, and on OK stores a new position in the project database. Load fills
' dd_ModulName together with the parallel SelModulIndex array and attaches the text box handlers.
' Each handler ends in ContinueCheck, which sets btn_OK.Enabled. The OK handler maps the selected
' list index to a module key, resets the position's status fields, adds rows, initializes or
' switches the module view, saves the position and adds it to the tree.
Option Strict Off
Option Explicit On
Imports MyControls
Imports MyDBCom
Public Class frm_Dialog03

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    ''' <summary>
    ''' Holds each drop-down entry's ModulIndex at that entry's position, so SelectedIndex maps
    ''' straight to a module key.
    ''' </summary>
    Private SelModulIndex() As String


    Private Sub frm_Dialog03_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.BackColor = GlobalBackroundColor
        btn_OK.Enabled = False


        Dim RowIndex As Integer

        Dim ctl As Control
        Dim dTable As DataTable

        Dim SQLCommand As String
        ' The text column is named by Sprache.LandesKennungInput, and the loop below reads each
        ' row by that same name.
        SQLCommand = "SELECT " & DBTabModule & ".ModulIndex, Tab_Language." & Sprache.LandesKennungInput & " FROM " & DBTabModule & " INNER JOIN Tab_Language ON " & DBTabModule & ".TextIndex = Tab_Language.TextIndex WHERE (((" & DBTabModule & ".Aktiv)=True));"

        dTable = DBCommands.getDataTableFromDB(SQLCommand, DBCom.ConProgrDB)

        ' Sized so slot i matches list item i; with zero rows the upper bound is -1, which gives
        ' an empty array.
        ReDim SelModulIndex(dTable.Rows.Count - 1)

        'INI Comboboxen

        Dim drow As DataRow

        For Each drow In dTable.Rows
            With dd_ModulName
                .Items.Add(drow(Sprache.LandesKennungInput))
                SelModulIndex(RowIndex) = drow("ModulIndex")

                If CurMarketModulKey = drow("ModulIndex") Then .SelectedItem = .Items(RowIndex)

                RowIndex = RowIndex + 1
            End With
        Next
        If dd_ModulName.SelectedIndex = -1 Then dd_ModulName.SelectedIndex = 0

        ' In Dialog05 mode the list is hidden and disabled, so the OK handler skips the
        ' module-change check and keeps the position's module.
        If CurModul.Key = "Dialog05" Then dd_ModulName.Visible = False : dd_ModulName.Enabled = False


        For Each ctl In Me.Controls
            If TypeOf (ctl) Is MyTextBox Then
                With DirectCast(ctl, MyTextBox)
                    AddHandler .TextChanged, AddressOf TBoxD03TextChanged
                    AddHandler .Leave, AddressOf TBoxD03Leave
                End With

            End If
        Next

    End Sub

    Private Sub btn_OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_OK.Click

        Dim NewPosition As Boolean = False
        ' A duplicate name shows message 1001 and returns before anything is written.
        If check_IfPositionNameAlreadyExist(txt_PositionBezeichnung.Text) = True Then
            ShowMyMessage(New Object() {1001})
            Exit Sub
        End If
        If dd_ModulName.Enabled = True Then
            ' Picking a module other than the position's current one closes the current
            ' calculation module first.
            If SelModulIndex(dd_ModulName.SelectedIndex) <> CurPosition.CurPosProperties.ModulIndex Then
                AktuellesBerechnungsModulSchliessen()
            End If
        End If


        CurPosition.CurPosProperties.PositionName = txt_PositionBezeichnung.Text
        If CurModul.Key = "Dialog03" Then
            ' Only in Dialog03 mode is the module taken from the list, and this also marks the
            ' position as new so its text boxes get defaults.
            CurPosition.CurPosProperties.ModulIndex = SelModulIndex(dd_ModulName.SelectedIndex)
            NewPosition = True
        End If

        CurPosition.CurPosProperties.Description = txt_PositionBeschreibung.Text

        CurPosition.CurPosProperties.StatusBerechnung = NICHT_BERECHNET
        CurPosition.CurPosProperties.StatusNachweis = NICHT_NACHGEWIESEN
        CurPosition.CurPosProperties.ErgebnisText = ""

        DBCommands.AddTableRow("PositionName", CurPosition.CurPosProperties.PositionName, "Tab_ProjektVerwaltung", DBCom.ConProjectDB)
        DBCommands.AddTableRow("PositionName", CurPosition.CurPosProperties.PositionName, "Tab_PosDaten", DBCom.ConProjectDB)
        ' With no calculation module loaded, one is initialized from the position's ModulIndex;
        ' otherwise the loaded module's first panel is shown.
        If CurCalModul.Key = "" Then
            ModulInitialisieren(CurPosition.CurPosProperties.ModulIndex)
        Else
            Set_FirstPanelOfCalModul()
        End If

        If NewPosition = True Then set_MyTextBoxeOnDefault()

        SavePosition(CurPosition)
        ' Single quotes in the name are doubled, and the first returned row is passed to the tree.
        Dim dTable As DataTable = DBCommands.getDataTableFromDB("SELECT * FROM Tab_ProjektVerwaltung WHERE PositionName='" & Replace(CurPosition.CurPosProperties.PositionName, "'", "''") & "';",
                                                         DBCom.ConProjectDB)
        add_PositionIntoTree(dTable.Rows(0), True)

    End Sub

    Private Sub TBoxD03TextChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim tBox As MyTextBox = DirectCast(sender, MyTextBox)

        ' After each edit the box is revalidated, its error marker is refreshed from ErrorNr, and
        ' the OK state is recomputed.
        TextBoxesChange(tBox)
        SET_ErrorProvider(tBox, tBox.ErrorNr)
        ContinueCheck()
    End Sub

    Private Sub TBoxD03Leave(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim tBox As MyTextBox = DirectCast(sender, MyTextBox)
        TextBoxesLeave(tBox)
        SET_ErrorProvider(tBox, tBox.ErrorNr)
        ContinueCheck()
    End Sub

    ''' <summary>
    ''' OK ends up enabled only when every MyTextBox has ErrorNr 0; if the form holds no MyTextBox,
    ''' the button keeps the disabled state set in Load.
    ''' </summary>
    Private Sub ContinueCheck()
        Dim ctl As Control
        For Each ctl In Me.Controls
            If TypeOf (ctl) Is MyTextBox Then
                With DirectCast(ctl, MyTextBox)
                    ' Each text box in turn sets the OK button; the first MyTextBox with an error
                    ' disables it and ends the check.
                    If .ErrorNr = 0 Then
                        btn_OK.Enabled = True

                    Else
                        btn_OK.Enabled = False
                        Exit For
                    End If

                End With
            End If
        Next
    End Sub

End Class
