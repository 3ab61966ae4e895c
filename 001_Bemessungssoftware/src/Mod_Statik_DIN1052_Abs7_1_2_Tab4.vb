Module Mod_Statik_DIN1052_Abs7_1_2_Tab4

    Public Structure PrivatePropertiesContextMenuEinwirkungen
        Dim MenuItemName As String
        Dim MenuItemText As String
        Dim EinwirkungID As Integer
        Dim LED_Text As String
        Dim LED As Integer
        Dim Xi0 As Single
        Dim Xi1 As Single
        Dim Xi2 As Single
        Dim ListNr As Integer
        Dim MyMenuItem As System.Windows.Forms.MenuItem
    End Structure

    Public Structure PrivateContextMenuProperties
        Dim Name As String
        Dim Visible As Boolean
    End Structure

    Public Structure PrivateControlKombi_Einwirkungen
        Dim ID As Integer
        Dim SelectedItemLabel As System.Windows.Forms.Label
        Dim SelectedItemTextBox As MyControls.MyTextBox
        Dim LED As Integer
        Dim Xi0 As Single
        Dim Xi1 As Single
        Dim Xi2 As Single
        Dim Items() As String
    End Structure

    Public PropertiesEinwirkungen() As PrivatePropertiesContextMenuEinwirkungen


    Private SelectedControlKombi As PrivateControlKombi_Einwirkungen
    '----------------------------------------------------------------------------------------------------
    '                   C O N T E X T M E N   E R S T E L L U N G
    '----------------------------------------------------------------------------------------------------
    Sub InitialisizeEinwirkungen()
        Dim ListNrOfDt As Integer
        Dim DtData As DataTable
        Dim sqlSelect As String
        Dim Zeile As DataRow

        ' The text column is named by the current language code, and rows are read back under the
        ' same name below. Rows come sorted by EinwirkungID.
        sqlSelect = "SELECT Tab_Einwirkungen.EinwirkungID, Tab_Einwirkungen.LED, Tab_Einwirkungen.xi0, Tab_Einwirkungen.xi1, Tab_Einwirkungen.xi2, " &
                    "Tab_Language." & Sprache.LandesKennungInput & " " &
                    "FROM Tab_Einwirkungen " &
                    "INNER JOIN Tab_Language ON " &
                    "Tab_Einwirkungen.TextID = Tab_Language.TextIndex " &
                    "ORDER BY Tab_Einwirkungen.EinwirkungID;"
        DtData = MyDBCom.DBCommands.getDataTableFromDB(sqlSelect, DBCom.ConProgrDB)

        ' One slot per row. The index advances for skipped rows too, so ListNr always equals the
        ' row's position in the query result.
        ReDim PropertiesEinwirkungen(DtData.Rows.Count - 1)

        For Each Zeile In DtData.Rows
            ' A text of "-" marks an action type not offered in this language. Its slot keeps
            ' default values.
            If Not Zeile(Sprache.LandesKennungInput) = "-" Then
                PropertiesEinwirkungen(ListNrOfDt).EinwirkungID = Zeile("EinwirkungID")
                ' Four-digit zero-padded name, e.g. ID 7 gives "MenuItem0007". It must match the
                ' name of an existing item in frmMainMDI.ContextMenuEinwirkungen.
                PropertiesEinwirkungen(ListNrOfDt).MenuItemName = "MenuItem" & PropertiesEinwirkungen(ListNrOfDt).EinwirkungID.ToString("0000")
                PropertiesEinwirkungen(ListNrOfDt).MenuItemText = Zeile(Sprache.LandesKennungInput)
                PropertiesEinwirkungen(ListNrOfDt).LED = Zeile("LED")
                ' The text key is "optLED" followed by the LED number, e.g. LED 2 gives "optLED2".
                PropertiesEinwirkungen(ListNrOfDt).LED_Text = DBCom.get_TextByTextID("optLED" & PropertiesEinwirkungen(ListNrOfDt).LED, Sprache.LandesKennungInput)
                PropertiesEinwirkungen(ListNrOfDt).Xi0 = Zeile("xi0")
                PropertiesEinwirkungen(ListNrOfDt).Xi1 = Zeile("xi1")
                PropertiesEinwirkungen(ListNrOfDt).Xi2 = Zeile("xi2")
                PropertiesEinwirkungen(ListNrOfDt).ListNr = ListNrOfDt
                PropertiesEinwirkungen(ListNrOfDt).MyMenuItem = get_MenuItemByName(PropertiesEinwirkungen(ListNrOfDt).MenuItemName, frmMainMDI.ContextMenuEinwirkungen.MenuItems)
                PropertiesEinwirkungen(ListNrOfDt).MyMenuItem.Text = PropertiesEinwirkungen(ListNrOfDt).MenuItemText
            End If
            ListNrOfDt += 1
        Next
    End Sub
    '----------------------------------------------------------------------------------------------------
    '                            E I N S T E L L U N G
    '----------------------------------------------------------------------------------------------------
    Public Sub get_EinstellungenContextMenuEinwirkungen(ByRef CurControlKombi As PrivateControlKombi_Einwirkungen)
        Dim ListNr As Integer
        Dim DtData As DataTable
        Dim sqlSelect As String

        ' Single quotes in the module key are doubled for the SQL literal. The control ID is an
        ' Integer and goes in unquoted.
        sqlSelect = "SELECT * FROM Tab_ModulEinwirkungKombi WHERE (ModulID='" & Replace(CurCalModul.Key, "'", "''") &
                     "' AND ControlID=" & CurControlKombi.ID & ");"
        DtData = MyDBCom.DBCommands.getDataTableFromDB(sqlSelect, DBCom.ConProgrDB)


        ' Only the first row is used. At least one row must exist for this module and control,
        ' otherwise Rows(0) throws.
        CurControlKombi.SelectedItemLabel = Get_Control(CurCalModul.CurForm, DtData.Rows(0)("LabelName"))
        CurControlKombi.SelectedItemTextBox = Get_Control(CurCalModul.CurForm, DtData.Rows(0)("TextBoxName"))

        ' MenuItems holds IDs separated by ";". Each gets the "MenuItem" prefix so it can be
        ' matched against menu item names.
        CurControlKombi.Items = Split(DtData.Rows(0)("MenuItems"), ";")

        For ListNr = 0 To UBound(CurControlKombi.Items)
            CurControlKombi.Items(ListNr) = "MenuItem" & CurControlKombi.Items(ListNr)
        Next
    End Sub
    '----------------------------------------------------------------------------------------------------
    '   z E i g e   b e s t i m m t e   E i n w i r k u n g e n   i m    C o n t e x t m e n  ü 
    '----------------------------------------------------------------------------------------------------
    Public Sub Set_PropertiesOfContextMenuEinwirkungen(ControlID As Integer)
        Dim ListNr1, ListNr2 As Integer
        Dim sqlSelect As String
        Dim DtData As DataTable
        Dim Items() As String

        sqlSelect = "SELECT * FROM Tab_ModulEinwirkungKombi WHERE (ModulID='" & Replace(CurCalModul.Key, "'", "''") &
                     "' AND ControlID=" & ControlID & ");"
        DtData = MyDBCom.DBCommands.getDataTableFromDB(sqlSelect, DBCom.ConProgrDB)

        ' Same lookup as in get_EinstellungenContextMenuEinwirkungen, so at least one matching row
        ' is required.
        Items = Split(DtData.Rows(0)("MenuItems"), ";")

        'alle Menuitems unsichtbar
        For ListNr2 = 0 To UBound(PropertiesEinwirkungen)
            ' Everything is hidden first so items allowed for a previously selected control do not
            ' stay visible.
            If PropertiesEinwirkungen(ListNr2).MyMenuItem IsNot Nothing Then PropertiesEinwirkungen(ListNr2).MyMenuItem.Visible = False
        Next

        'Durchgehen der EinwirkungenIDs
        For ListNr1 = 0 To UBound(Items)
            'durchgehen der Einwirkungen (MyMenuItems)
            For ListNr2 = 0 To UBound(PropertiesEinwirkungen)
                'wenn ID im Item übereinstimmt
                If Items(ListNr1) = PropertiesEinwirkungen(ListNr2).EinwirkungID Then
                    'setze das entspr. Objekt sichtbar
                    PropertiesEinwirkungen(ListNr2).MyMenuItem.Visible = True
                End If
            Next
        Next

    End Sub
    '----------------------------------------------------------------------------------------------------
    '      W E R T E    A U S   DEM    C O N T E X T M E N Ü   GEWÄHLTEN    E I N W I R K U N G    aus
    '----------------------------------------------------------------------------------------------------
    Public Function get_SelectedKLEDfromContextMenu(SelectedItem As System.Windows.Forms.MenuItem) As PrivatePropertiesContextMenuEinwirkungen
        Dim ListNr As Integer

        ' The loop does not stop at a match. With duplicate texts the last match wins, and with no
        ' match the function returns an empty structure with EinwirkungID 0.
        For ListNr = 0 To UBound(PropertiesEinwirkungen)
            If SelectedItem.Text = PropertiesEinwirkungen(ListNr).MenuItemText Then
                get_SelectedKLEDfromContextMenu = PropertiesEinwirkungen(ListNr)
            End If
        Next
    End Function
    '----------------------------------------------------------------------------------------------------
    '           D E T E R M I N E    E I N W I R K U N G   B Y   I D
    '----------------------------------------------------------------------------------------------------
    Public Function get_EinwirkungByID(CurID As Integer) As PrivatePropertiesContextMenuEinwirkungen
        Dim ListNr As Integer

        For ListNr = 0 To UBound(PropertiesEinwirkungen)
            ' Returns the first match. An unknown ID returns an empty structure with EinwirkungID
            ' 0 and no menu item.
            If PropertiesEinwirkungen(ListNr).EinwirkungID = CurID Then Return PropertiesEinwirkungen(ListNr)
        Next
    End Function

End Module
