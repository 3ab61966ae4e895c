''' <summary>
''' Loads and saves the input and output language settings held in Tab_ProgrammParameter, keeping
''' the language codes in two public fields and reflecting the stored index as the checked item of
''' two submenus of frmMainMDI. Reading queries four parameter rows, and writing updates the same
''' four rows from the fields and from the first checked menu item. Each update opens and closes
''' ConProgrDB around its own command, so the connection must be closed before writing starts.
''' </summary>
Module Mod_Spracheinstellungen

    Public LandesKennungInput As String
    Public LandesKennungOutput As String

    Public Sub SpracheinstellungenLesen()
        Dim varTemp As DataTable
        Dim SQL_String As String
        Dim MItem_ones As System.Windows.Forms.MenuItem
        'Spracheinstellungen für Eingabe
        'SprachKennung einlesen
        SQL_String = "SELECT Parameter, Wert FROM Tab_ProgrammParameter WHERE Parameter='SpracheEingabe';"
        varTemp = Mod_DB_Commands.Abfrage_Tabelle(SQL_String, ConProgrDB)

        ' Each queried parameter row must exist, because Rows(0) is read without checking the row
        ' count.
        LandesKennungInput = CStr(varTemp.Rows(0).Item("Wert"))
        SQL_String = "SELECT Parameter, Wert FROM Tab_ProgrammParameter WHERE Parameter='SpracheEingabeID';"
        varTemp = Mod_DB_Commands.Abfrage_Tabelle(SQL_String, ConProgrDB)

        ' Checks only the item whose Index equals the stored ID and unchecks all others. For
        ' example, a stored "2" checks the third item, and a value outside the index range leaves
        ' every item unchecked.
        For Each MItem_ones In CType(frmMainMDI.MenuItem_050101, Menu).MenuItems
            If MItem_ones.Index = CInt(varTemp.Rows(0).Item("Wert")) Then
                MItem_ones.Checked = True
            Else
                MItem_ones.Checked = False
            End If
        Next

        'Spracheinstellungen für Ausgabe
        'SprachKennung einlesen
        SQL_String = "SELECT Parameter, Wert FROM Tab_ProgrammParameter WHERE Parameter='SpracheAusgabe';"
        varTemp = Mod_DB_Commands.Abfrage_Tabelle(SQL_String, ConProgrDB)

        LandesKennungOutput = CStr(varTemp.Rows(0).Item("Wert"))

        SQL_String = "SELECT Parameter, Wert FROM Tab_ProgrammParameter WHERE Parameter='SpracheAusgabeID';"
        varTemp = Mod_DB_Commands.Abfrage_Tabelle(SQL_String, ConProgrDB)

        For Each MItem_ones In CType(frmMainMDI.MenuItem_050102, Menu).MenuItems
            If MItem_ones.Index = CInt(varTemp.Rows(0).Item("Wert")) Then
                MItem_ones.Checked = True
            Else
                MItem_ones.Checked = False
            End If
        Next

    End Sub

    Public Sub SpracheinstellungenSchreiben()
        Dim SQL_String As String
        Dim cmdTemp As OleDb.OleDbCommand
        Dim MItem_ones As System.Windows.Forms.MenuItem
        Dim checked_Eingabe As Integer
        Dim checked_Ausgabe As Integer

        ' OleDb binds "?" placeholders by position, so the name "@Wert" serves only as a label.
        SQL_String = "UPDATE Tab_ProgrammParameter SET Wert=? WHERE Parameter='SpracheEingabe';"
        cmdTemp = New OleDb.OleDbCommand(SQL_String, ConProgrDB)
        ' If() passes an empty string instead of Nothing when the field was never set.
        cmdTemp.Parameters.AddWithValue("@Wert", If(LandesKennungInput, ""))
        ConProgrDB.Open()
        cmdTemp.ExecuteNonQuery()
        ConProgrDB.Close()

        ' Only the first checked item counts. If no item is checked, checked_Eingabe keeps its
        ' default of 0, so index 0 is stored.
        For Each MItem_ones In CType(frmMainMDI.MenuItem_050101, Menu).MenuItems
            If MItem_ones.Checked = True Then
                checked_Eingabe = MItem_ones.Index
                Exit For
            End If
        Next

        SQL_String = "UPDATE Tab_ProgrammParameter SET Wert=? WHERE Parameter='SpracheEingabeID';"
        cmdTemp = New OleDb.OleDbCommand(SQL_String, ConProgrDB)
        cmdTemp.Parameters.AddWithValue("@Wert", CType(checked_Eingabe, String))
        ConProgrDB.Open()
        cmdTemp.ExecuteNonQuery()
        ConProgrDB.Close()


        SQL_String = "UPDATE Tab_ProgrammParameter SET Wert=? WHERE Parameter='SpracheAusgabe';"
        cmdTemp = New OleDb.OleDbCommand(SQL_String, ConProgrDB)
        cmdTemp.Parameters.AddWithValue("@Wert", If(LandesKennungOutput, ""))
        ConProgrDB.Open()
        cmdTemp.ExecuteNonQuery()
        ConProgrDB.Close()

        ' The same rule applies here: with nothing checked, checked_Ausgabe stays 0 and index 0 is
        ' written.
        For Each MItem_ones In CType(frmMainMDI.MenuItem_050102, Menu).MenuItems
            If MItem_ones.Checked = True Then
                checked_Ausgabe = MItem_ones.Index
                Exit For
            End If
        Next

        SQL_String = "UPDATE Tab_ProgrammParameter SET Wert=? WHERE Parameter='SpracheAusgabeID';"
        cmdTemp = New OleDb.OleDbCommand(SQL_String, ConProgrDB)
        cmdTemp.Parameters.AddWithValue("@Wert", CType(checked_Ausgabe, String))
        ConProgrDB.Open()
        cmdTemp.ExecuteNonQuery()
        ConProgrDB.Close()

    End Sub

End Module
