' Holds the shared OleDb connections to the program, template, variant and project databases, plus
' the routines that read and write them through the Jet OLE DB provider. The two initializer
' routines only build connection objects. Each routine after that opens the shared connection
' itself, runs one command and closes it again, so a connection has to be closed whenever a
' routine is entered. Reads go through Abfrage_Tabelle, which returns a new DataTable. Writes use
' positional "?" parameters, whose order must match the placeholders in the SQL text. Position
' saves and renames touch Tab_ProjektVerwaltung and Tab_PosDaten in separate routines, and both
' tables are matched on PositionName.
Option Strict Off
Option Explicit On 
Module Mod_DB_Commands
    '------------------------------------------------- Datenbankvariablen -------------------------------------------------'
    ' Defintion der benötigen OleDb Datenbank - Connections
    Public ConProgrDB As OleDb.OleDbConnection
    Public ConProjectDB As OleDb.OleDbConnection
    Public ConNormDB As OleDb.OleDbConnection
    Public ConNormLastannahmenDB As OleDb.OleDbConnection
    Public ConVM_DB As OleDb.OleDbConnection
    Public ConMaste_DB As OleDb.OleDbConnection
    Public ConTemplate_DB As OleDb.OleDbConnection
    ' Temporäre Variablen für die Übergabewerte aus Datenbanken
    Public Tab_Module As System.Data.DataTable


    '------------------------------------------- Programmdatenbank Defintion-----------------------------------'
    Public Program_DataSet As New System.Data.DataSet
    '---- Definition der Programmdatenbank

    ' Definition der Dateiendung der Datenbank
    Public DateiEndungProjektDB As String = ".pbdb" 'set db file endung for project db
    ''' <summary>
    ''' Appended to each program database base name below, so every program, template and variant
    ''' database file ends in this extension.
    ''' </summary>
    Public DateiEndungProgrammDB As String = ".pbdb" 'set db file endung for program db

    '---- Definition der anzusprechenden Datenbank
    Public DB_PROVIDER As String = "Provider=Microsoft.Jet.OLEDB.4.0"

    ''' <summary>
    ''' Must run before any routine that uses ConProgrDB, ConTemplate_DB or ConVM_DB, because those
    ''' stay Nothing until this sub assigns them.
    ''' </summary>
    Public Sub ProgrammDatenbankenInitialisieren()
        Dim ConString As String
        ' MyPath is joined directly to the file name, so it has to end with a path separator. The
        ' file then becomes struc_db.pbdb inside that folder. The connection is only created here
        ' and is not opened.
        ConString = "Data Source=" & MyPath & "struc_db" & DateiEndungProgrammDB & ";" & DB_PROVIDER & ";Jet OLEDB:Database Password=<PROGRAM_DB_PASSWORD>"
        ConProgrDB = New OleDb.OleDbConnection(ConString)
        ' The template database connection string carries no password part.
        ConString = "Data Source=" & MyPath & "file_temp" & DateiEndungProgrammDB & ";" & DB_PROVIDER
        ConTemplate_DB = New OleDb.OleDbConnection(ConString)

        ' CurMasterDB is fixed here, so the Select below always takes the GALDETRA branch.
        Dim CurMasterDB As String = "GALDETRA"
        ' Each branch picks a different variant database file for ConVM_DB. Only the MIVEDOR
        ' branch creates ConMaste_DB, so after any other branch ConMaste_DB keeps whatever value
        ' it had before.
        Select Case CurMasterDB
            Case "SOLLAVO"
                ConString = "Data Source=" & MyPath & "VM_S1_0_0" & DateiEndungProgrammDB & ";" & DB_PROVIDER & ";Jet OLEDB:Database Password=<VM_S_DB_PASSWORD>"
            Case "TORDETRO"
                ConString = "Data Source=" & MyPath & "VM_W1_0_0" & DateiEndungProgrammDB & ";" & DB_PROVIDER & ";Jet OLEDB:Database Password=<VM_W_DB_PASSWORD>"
            Case "GALDETRA"
                ConString = "Data Source=" & MyPath & "VM_SH1_0_0" & DateiEndungProgrammDB & ";" & DB_PROVIDER & ";Jet OLEDB:Database Password=<VM_SH_DB_PASSWORD>"
            Case "PRIROTO"
                ConString = "Data Source=" & MyPath & "VM_H1_0_0" & DateiEndungProgrammDB & ";" & DB_PROVIDER & ";Jet OLEDB:Database Password=<VM_H_DB_PASSWORD>"
            Case "MIVEDOR"
                ConString = "Data Source=" & MyPath & "DIN48351" & DateiEndungProgrammDB & ";" & DB_PROVIDER
                ' ConMaste_DB has to be built from the first ConString before the next line
                ' overwrites it with the VM file.
                ConMaste_DB = New OleDb.OleDbConnection(ConString)
                ConString = "Data Source=" & MyPath & "VM_I1_0_0" & DateiEndungProgrammDB & ";" & DB_PROVIDER
        End Select
        ' Built after the Select so that it uses whichever ConString the chosen branch left
        ' behind.
        ConVM_DB = New OleDb.OleDbConnection(ConString)
    End Sub


    '------------------------------------------------------------------------------------------------------------------'
    '--------------------------------------- Projekteigenschaften initialisieren --------------------------------------'
    '------------------------------------------------------------------------------------------------------------------'

    Public Sub ProjektDatenbankenInitialisieren(ByVal DateiPfad As String)
        Dim ConString As String
        ' Unlike the program databases, DateiPfad is the complete path including file name and
        ' extension. Calling this again replaces ConProjectDB with a new connection object.
        ConString = "Data Source=" & DateiPfad & ";" & DB_PROVIDER
        ConProjectDB = New OleDb.OleDbConnection(ConString)
    End Sub


    '------------------------------------------------------------------------------------------------------------------'
    '----------------------------- Datenbanktabelle aus einer Datenbank auslesen ----------------------------------'
    '------------------------------------------------------------------------------------------------------------------'

    Public Function Abfrage_Tabelle(ByVal SelStr As String, ByVal DB_Con As OleDb.OleDbConnection) As System.Data.DataTable
        ' The adapter and DataSet are local, so every call returns a table that is not linked to
        ' any earlier call.
        Dim CurDataAdapter As New OleDb.OleDbDataAdapter
        Dim il As New System.Data.DataSet
        ' Connection& CommandObject für den Zugriff auf die Datenbank
        Dim CommandSel As New OleDb.OleDbCommand(SelStr)
        CommandSel.Connection = DB_Con
        ' Abfrage des DataSets
        CurDataAdapter.SelectCommand = CommandSel
        ' Fill would open and close a closed connection on its own. Opening it explicitly here
        ' means Open throws if the caller passes a connection that is already open. The Close
        ' afterwards leaves it closed, as the other routines expect.
        DB_Con.Open()
        CurDataAdapter.Fill(il, "CurTable")
        ' Rows added to or changed in the returned table are never written back, because no update
        ' command is configured on the adapter.
        Abfrage_Tabelle = il.Tables("CurTable")
        DB_Con.Close()
    End Function


    '------------------------------------------------------------------------------------------------------------------'
    '--------------------------------------- Bearbeitung von Projekteigenschaften -------------------------------------'
    '------------------------------------------------------------------------------------------------------------------'

    Public Sub ProjektEigenschaftSetzen(ByVal CurPropertyName As String, ByVal CurPropertyVal As String)
        Dim CurCommand As OleDb.OleDbCommand
        Dim CurSqlStr As String
        ' OleDb binds parameters by position, not by name. The first "?" receives Wert and the
        ' second receives the property name, so the AddWithValue calls must stay in this order.
        CurSqlStr = "UPDATE Tab_ProjektEigenschaften SET Wert=? WHERE ProjektEigenschaft=?;"
        CurCommand = New OleDb.OleDbCommand(CurSqlStr, ConProjectDB)
        ' If(..., "") replaces Nothing with an empty string, so the parameter always carries a
        ' string value.
        CurCommand.Parameters.AddWithValue("?", If(CurPropertyVal, ""))
        CurCommand.Parameters.AddWithValue("?", If(CurPropertyName, ""))
        ConProjectDB.Open()
        ' A property name with no matching row updates nothing, raises no error and inserts no
        ' row.
        CurCommand.ExecuteNonQuery()
        ConProjectDB.Close()
    End Sub


    '------------------------------------------------------------------------------------------------------------------'
    '----------------------------- Neue Tabellenzeile in Access Datenbank anlegen ---------------------------------'
    '------------------------------------------------------------------------------------------------------------------'
    Public Sub AddTableRow(ByVal KeyColumnName As String, ByVal NewKeyEntry As String, ByVal TableName As String, ByVal DB_Con As OleDb.OleDbConnection)
        ' SQL-Query zur Bestimmung der Komponenten berechnen 
        Dim ilData As New OleDb.OleDbDataAdapter("SELECT * FROM " & TableName & ";", DB_Con)
        Dim ilDataSet As New System.Data.DataSet
        Dim NewCommand As New OleDb.OleDbCommand()
        NewCommand.Connection = DB_Con
        ' TableName and KeyColumnName go into the SQL text exactly as given; only the key value is
        ' a parameter. All other columns of the new row get whatever the table supplies for
        ' omitted columns.
        NewCommand.CommandText = "INSERT INTO " & TableName & " (" & KeyColumnName & ") VALUES (?);"
        NewCommand.Parameters.AddWithValue("?", If(NewKeyEntry, ""))
        DB_Con.Open()
        NewCommand.ExecuteNonQuery()
        DB_Con.Close()
    End Sub

    '------------------------------------------------------------------------------------------------------------------'
    '----------------------------------------------- Neue Lastzusammenstellung anlegen ----------------------------------'
    '------------------------------------------------------------------------------------------------------------------'

    Public Sub AddNewLastzusammenstellung(ByVal CurLastData As PrivateLastzusammenstellungProperties)
        Dim CurSqlStr As String
        Dim CurDatatable As System.Data.DataTable
        Dim CurDatarow As System.Data.DataRow


        CurSqlStr = "SELECT * FROM Tab_LastZusammenstellung;"
        CurDatatable = Abfrage_Tabelle(CurSqlStr, ConProgrDB)
        ' Abfrage_Tabelle closes ConProgrDB before it returns, so this Open has to come after it.
        ' Opening the connection earlier would make the Open inside Abfrage_Tabelle throw.
        ConProgrDB.Open()
        CurDatarow = CurDatatable.NewRow
        CurDatarow("ModulIndex") = CurLastData.ModulIndex
        CurDatarow("PositionName") = CurLastData.PostionName
        CurDatarow("Beschreibung") = CurLastData.Inhalt
        ' The row is added only to the in-memory table. The database row is created by the INSERT
        ' command below.
        CurDatatable.Rows.Add(CurDatarow)
        Dim CurCommand As New OleDb.OleDbCommand("INSERT INTO Tab_LastZusammenstellung (ModulIndex, PositionName, Beschreibung) VALUES (?, ?, ?);", ConProgrDB)
        CurCommand.Parameters.AddWithValue("?", CurLastData.ModulIndex)
        CurCommand.Parameters.AddWithValue("?", CurLastData.PostionName)
        CurCommand.Parameters.AddWithValue("?", CurLastData.Inhalt)
        ' Runs on the connection opened above. The three parameters fill ModulIndex, PositionName
        ' and Beschreibung in placeholder order.
        CurCommand.ExecuteNonQuery()
        ConProgrDB.Close()
    End Sub


    '------------------------------------------------------------------------------------------------------------------'
    '-------------------------------------------- Löschen einer Tabellenzeile in Access Datenbank anlegen -------------'
    '------------------------------------------------------------------------------------------------------------------'
    Public Sub DelTableRow(ByVal KeyColumnName As String, ByVal SelKeyEntry As String, ByVal TableName As String, ByVal DB_Con As OleDb.OleDbConnection)
        ' SQL-Query zur Bestimmung der Komponenten berechnen 
        Dim ilData As New OleDb.OleDbDataAdapter("SELECT * FROM " & TableName & ";", DB_Con)
        Dim ilDataSet As New System.Data.DataSet
        Dim NewCommand As New OleDb.OleDbCommand()
        NewCommand.Connection = DB_Con
        ' Every row whose key column equals SelKeyEntry is deleted, not just the first one. A
        ' value that matches nothing deletes nothing.
        NewCommand.CommandText = "DELETE FROM " & TableName & " WHERE " & KeyColumnName & "=?;"
        NewCommand.Parameters.AddWithValue("?", If(SelKeyEntry, ""))

        DB_Con.Open()
        NewCommand.ExecuteNonQuery()
        DB_Con.Close()
    End Sub

    '------------------------------------------------------------------------------------------------'
    '------------------------ Ausgabe der Daten in Projektverwaltung --------------------------------'
    '------------------------------------------------------------------------------------------------'

    Public Sub set_DataIntoProjektverwaltung(ByVal CurProjData As PrivatePositionDataSet)
        Dim SelStr As String
        ' ***************************** Haupttabelle *****************************
        ' Verbindung zur Datenbank erstellen
        SelStr = "SELECT * FROM Tab_ProjektVerwaltung;"
        Dim ilData2 As New OleDb.OleDbDataAdapter(SelStr, ConProjectDB)

        '-- Projektverwaltung Position einfügen
        Dim CurCommand As OleDb.OleDbCommand
        Dim CurSqlStr As String
        ' StatusBerechnung and StatusNachweis are placed into the SQL text as literals. That
        ' leaves four placeholders, filled in this order: ModulIndex, PosBeschreibung,
        ' ErgebnisText, and PositionName for the WHERE clause.
        CurSqlStr = "UPDATE Tab_ProjektVerwaltung SET " &
            "ModulIndex=?" &
            ", PosBeschreibung=?" &
            ", StatusBerechnung=" & CurProjData.CurPosProperties.StatusBerechnung &
            ", StatusNachweis=" & CurProjData.CurPosProperties.StatusNachweis &
            ", ErgebnisText=?" &
            " WHERE PositionName=?;"

        CurCommand = New OleDb.OleDbCommand(CurSqlStr, ConProjectDB)
        ' The four parameters follow the placeholder order above. Moving one of them would write
        ' the value into the wrong column.
        CurCommand.Parameters.AddWithValue("?", If(CurProjData.CurPosProperties.ModulIndex, ""))
        CurCommand.Parameters.AddWithValue("?", If(CurProjData.CurPosProperties.Description, ""))
        CurCommand.Parameters.AddWithValue("?", If(CurProjData.CurPosProperties.ErgebnisText, ""))
        CurCommand.Parameters.AddWithValue("?", If(CurProjData.CurPosProperties.PositionName, ""))
        ConProjectDB.Open()
        CurCommand.ExecuteNonQuery()
        ConProjectDB.Close()
    End Sub

    Public Sub set_DataIntoPositionen(ByVal CurProjData As PrivatePositionDataSet)
        Dim SelStr As String
        ' ****************************** Position ********************************
        ' Verbindung zur Datenbank erstellen
        SelStr = "SELECT * FROM Tab_PosDaten;"
        Dim ilData2 As New OleDb.OleDbDataAdapter(SelStr, ConProjectDB)

        ' Erzeugen einer Kopplung über Command-Objekt zur Connection
        Dim CurCommand As New OleDb.OleDbCommand()

        '-- Text 10 einfügen
        Dim i As Integer
        ' --- Eingabe festen Text ---
        SelStr = "UPDATE Tab_PosDaten SET "
        ' The arrays are read from index 1, so index 0 is never written. Column names are built as
        ' prefix, dash and two-digit index. For example, a T10 array with UBound 3 adds
        ' "[T10-01]=?, [T10-02]=?, [T10-03]=?, ". The brackets are needed because the names
        ' contain a dash.
        For i = 1 To UBound(CurProjData.T10)
            SelStr = SelStr & "[T10" & "-" & String.Format("{0:00}", i) & "]=?, "
            CurCommand.Parameters.AddWithValue("?", If(CurProjData.T10(i), ""))
        Next
        For i = 1 To UBound(CurProjData.T50)
            SelStr = SelStr & "[T50" & "-" & String.Format("{0:00}", i) & "]=?, "
            CurCommand.Parameters.AddWithValue("?", If(CurProjData.T50(i), ""))
        Next
        ' The last MEMO entry is handled after the loop because it must not be followed by a comma
        ' before WHERE. With UBound(MEMO) = 1 the loop body never runs, and only [MEM-01] is set.
        For i = 1 To UBound(CurProjData.MEMO) - 1
            SelStr = SelStr & "[MEM" & "-" & String.Format("{0:00}", i) & "]=?, "
            CurCommand.Parameters.AddWithValue("?", If(CurProjData.MEMO(i), ""))
        Next
        SelStr = SelStr & "[MEM" & "-" & String.Format("{0:00}", UBound(CurProjData.MEMO)) & "]=? "
        CurCommand.Parameters.AddWithValue("?", If(CurProjData.MEMO(UBound(CurProjData.MEMO)), ""))
        ' Eingabe des Such-Textes

        SelStr = SelStr & "WHERE PositionName=?;"
        ' The WHERE parameter is added last because its placeholder comes last. Every earlier
        ' parameter was added at the same point where its column was appended to SelStr.
        CurCommand.Parameters.AddWithValue("?", If(CurProjData.CurPosProperties.PositionName, ""))

        ' CommandText is assigned only now, once the loops have finished building the complete
        ' statement.
        CurCommand.CommandText = SelStr
        CurCommand.Connection = ConProjectDB
        ConProjectDB.Open()
        CurCommand.ExecuteNonQuery()
        ConProjectDB.Close()
    End Sub


    '------------------------------------------------------------------------------------------------------------------'
    '-------------------------------- Position in Lastzusammenstellung ändern ---------------------------------------'
    '------------------------------------------------------------------------------------------------------------------'

    Public Sub change_PosNameInLastzusammenstellung(ByVal CurLastData As PrivateLastzusammenstellungProperties, ByVal ConDB As OleDb.OleDbConnection)
        Dim SelStr As String
        '-- Projektverwaltung Position einfügen !!!! Achtung verwendet NICHT ConProjectDB SONDERN ConDB zur Anpassung der Lastdatenbanken
        SelStr = "SELECT * FROM Tab_LastZusammenstellung;"
        Dim ilData2 As New OleDb.OleDbDataAdapter(SelStr, ConDB)


        ' LastID is written into the SQL text. The three parameters fill ModulIndex, PositionName
        ' and Beschreibung in that order.
        SelStr = "UPDATE Tab_LastZusammenstellung SET " &
           "ModulIndex=?" &
           ", PositionName=?" &
           ", Beschreibung=?" &
           " WHERE LastID=" & CurLastData.LastID & ";"
        ' Erzeugen einer Kopplung über Command-Objekt zur Connection
        Dim CurCommand As OleDb.OleDbCommand
        ' Runs on the ConDB passed by the caller rather than a module connection. ConDB must be
        ' closed on entry, since it is opened below.
        CurCommand = New OleDb.OleDbCommand(SelStr, ConDB)
        CurCommand.Parameters.AddWithValue("?", If(CurLastData.ModulIndex, ""))
        CurCommand.Parameters.AddWithValue("?", If(CurLastData.PostionName, ""))
        CurCommand.Parameters.AddWithValue("?", If(CurLastData.Inhalt, ""))
        ConDB.Open()
        CurCommand.ExecuteNonQuery()
        ConDB.Close()
    End Sub

    Public Sub ProjektFlagEntfernen()
    End Sub


    Public Sub ProjektFlagSetzen(ByVal ProjName As String)
    End Sub

    Public Sub set_DataIntoProjektListe()
    End Sub

    '--------------------------------------------------------------------------------------------------------------------'
    '------------------------- PositionName in Projektverwaltung und Positionsdaten ändern ------------------------------'
    '--------------------------------------------------------------------------------------------------------------------'

    Public Sub change_PositionNameInProjektverwaltung(ByVal OldPosName As String, ByVal NewPositionName As String, ByVal NewPositionBeschreibung As String)
        Dim SelStr As String
        ' ***************************** Haupttabelle *****************************
        ' Verbindung zur Datenbank erstellen
        SelStr = "SELECT * FROM Tab_ProjektVerwaltung;"
        Dim ilData2 As New OleDb.OleDbDataAdapter(SelStr, ConProjectDB)

        Dim CurCommand As OleDb.OleDbCommand

        ' Every row with OldPosName gets the new name and the new description. An old name that
        ' matches no row changes nothing.
        CurCommand = New OleDb.OleDbCommand("UPDATE Tab_ProjektVerwaltung SET PositionName=?, PosBeschreibung=? WHERE PositionName=?;", ConProjectDB)
        CurCommand.Parameters.AddWithValue("?", If(NewPositionName, ""))
        CurCommand.Parameters.AddWithValue("?", If(NewPositionBeschreibung, ""))
        CurCommand.Parameters.AddWithValue("?", If(OldPosName, ""))
        ConProjectDB.Open()
        CurCommand.ExecuteNonQuery()
        ConProjectDB.Close()

    End Sub

    Public Sub change_PositionNameInPositionen(ByVal OldPosName As String, ByVal NewPositionName As String)
        Dim SelStr As String
        ' ****************************** Position ********************************
        ' Verbindung zur Datenbank erstellen
        SelStr = "SELECT * FROM Tab_PosDaten;"
        Dim ilData2 As New OleDb.OleDbDataAdapter(SelStr, ConProjectDB)
        ' Eingabe des Such-Textes
        SelStr = "UPDATE Tab_PosDaten SET PositionName=? WHERE PositionName=?;"
        ' Erzeugen einer Kopplung über Command-Objekt zur Connection
        Dim CurCommand As OleDb.OleDbCommand
        ' Only PositionName changes here. The same position in Tab_ProjektVerwaltung is renamed by
        ' change_PositionNameInProjektverwaltung, and set_DataIntoPositionen and
        ' set_DataIntoProjektverwaltung find rows by this name.
        CurCommand = New OleDb.OleDbCommand(SelStr, ConProjectDB)
        CurCommand.Parameters.AddWithValue("?", If(NewPositionName, ""))
        CurCommand.Parameters.AddWithValue("?", If(OldPosName, ""))
        ConProjectDB.Open()
        CurCommand.ExecuteNonQuery()
        ConProjectDB.Close()
    End Sub
    Function get_TextByTextID(ByVal TextID As String) As String
        Dim CurDataTable As System.Data.DataTable
        Dim SelStr As String

        ' Connection & CommandObject für den Zugriff auf die Datenbank
        SelStr = "SELECT " & LandesKennungInput & " FROM Tab_Language WHERE TextIndex='" & Replace(TextID, "'", "''") & "';"
        CurDataTable = Abfrage_Tabelle(SelStr, ConProgrDB)
        ' Rows(0) expects TextID to exist in Tab_Language; if no row matches, indexing the empty
        ' table throws. A NULL cell returns an empty string.
        If IsDBNull(CurDataTable.Rows(0)(LandesKennungInput)) Then
            get_TextByTextID = ""
        Else
            ' Option Strict Off lets the cell value of type Object convert to String implicitly.
            get_TextByTextID = CurDataTable.Rows(0)(LandesKennungInput)
        End If
    End Function

    Function get_TextByTextID_Output(ByVal TextID As String) As String
        Dim CurDataTable As System.Data.DataTable
        Dim SelStr As String

        ' Connection & CommandObject für den Zugriff auf die Datenbank
        SelStr = "SELECT " & LandesKennungOutput & " FROM Tab_Language WHERE TextIndex='" & Replace(TextID, "'", "''") & "';"
        ' The same lookup as get_TextByTextID, except that it reads the column named by
        ' LandesKennungOutput. Input and output texts can therefore come from different columns of
        ' the same row.
        CurDataTable = Abfrage_Tabelle(SelStr, ConProgrDB)
        If IsDBNull(CurDataTable.Rows(0)(LandesKennungOutput)) Then
            get_TextByTextID_Output = ""
        Else
            get_TextByTextID_Output = CurDataTable.Rows(0)(LandesKennungOutput)
        End If
    End Function
End Module
