' Chooses the active design code and connects to its databases. SetCurNormIntoDB marks one entry
' in the code table as active, then calls NormEinstellungenLesen. That routine reads the marked
' row into CurrentNorm and calls SetNormDB. SetNormDB builds new connections for the code database
' and the load-assumption database from those names.
Imports OleDb
Imports MyDBCom

Module Mod_NormEinstellungen

#Region "Struktur"
    Structure NormEinstellungen
        Dim NormKennung As String
        Dim NormDB As String
        Dim NameNormLastannahmenDB As String

        Dim TabEinwirkungen As String
    End Structure
#End Region

#Region "Variable"
    Public CurrentNorm As NormEinstellungen
#End Region

#Region "Methoden"
    ''' <summary>
    ''' All flags are cleared first and only then are rows with the given Kennung set, so no earlier
    ''' code stays marked; a Nothing ID is sent as an empty string.
    ''' </summary>
    Public Sub SetCurNormIntoDB(ByVal NormID As String)
        Dim Command As OleDbCommand
        Dim StrSQL As String

        StrSQL = "UPDATE Tab_Code SET Code=False WHERE Code=True;"
        Command = New OleDbCommand(StrSQL, DBCom.ConProgrDB)
        ' The connection is opened just for this command and closed in Finally, even when the
        ' update throws.
        DBCom.ConProgrDB.Open()
        ' wenn er rausgeht im Menue brcuht man bei Load ein Connection open!!!
        Try
            Command.ExecuteNonQuery()
        Finally
            DBCom.ConProgrDB.Close()
        End Try

        StrSQL = "UPDATE Tab_Code SET Code=True WHERE Kennung=?;"
        Command = New OleDbCommand(StrSQL, DBCom.ConProgrDB)
        Command.Parameters.AddWithValue("Kennung", If(NormID, ""))
        DBCom.ConProgrDB.Open()
        Try
            Command.ExecuteNonQuery()
        Finally
            DBCom.ConProgrDB.Close()
        End Try

        NormEinstellungenLesen()
    End Sub
    ''' <summary>
    ''' Takes the first flagged row; if there is no such row or a column is DBNull, the exception is
    ''' caught, message 1101 is shown and CurrentNorm may keep some old values.
    ''' </summary>
    Public Sub NormEinstellungenLesen()
        Dim DataTemp As DataTable
        Dim DBRow As DataRow
        Dim StrSQL As String

        StrSQL = "SELECT * FROM Tab_Code WHERE Code=TRUE"
        Try
            DataTemp = DBCommands.getDataTableFromDB(StrSQL, DBCom.ConProgrDB)

            DBRow = DataTemp.Rows(0)

            CurrentNorm.NormDB = CStr(DBRow.Item("DB_Name"))
            CurrentNorm.NameNormLastannahmenDB = CStr(DBRow.Item("DB_NameLastannahmen"))
            CurrentNorm.NormKennung = CStr(DBRow.Item("Kennung"))
            CurrentNorm.TabEinwirkungen = CStr(DBRow.Item("TabEinwirkungen"))

            SetNormDB(CurrentNorm.NormDB, CurrentNorm.NameNormLastannahmenDB)

        Catch ex As Exception
            ShowMyMessage(1101)
        End Try
    End Sub
    ''' <summary>
    ''' Each path is MyPath plus the database name plus the program database extension; the
    ''' connections are only created here, not opened.
    ''' </summary>
    Private Sub SetNormDB(ByVal NameNormDB As String, ByVal NameNormLastannahmenDB As String)
        Dim str_DB As String

        str_DB = "Data Source=" & MyPath & NameNormDB & DBCom.DateiEndungProgrammDB & ";" & _
        DBCom.DB_PROVIDER & ";" & _
        "Jet OLEDB:Database Password=<NORM_DB_PASSWORD>"
        DBCom.ConNormDB = New OleDbConnection(str_DB)

        str_DB = "Data Source=" & MyPath & NameNormLastannahmenDB & DBCom.DateiEndungProgrammDB & ";" & _
       DBCom.DB_PROVIDER & ";" & _
       "Jet OLEDB:Database Password=<LASTANNAHMEN_DB_PASSWORD>"
        DBCom.ConNormLastannahmenDB = New OleDbConnection(str_DB)
    End Sub
#End Region

End Module
