' Checks which template version the open project database was built from and, if it differs from
' the program's own template, rebuilds the project file in the current layout. The two version
' properties return strings that double as column names in the mapping table Tab_KonvertPosData in
' the program database. The conversion saves the project file as a .bak copy, overwrites the
' project file with the untouched template, and reads the old data back from the .bak copy. It
' then copies old rows into the new file, renaming columns according to that mapping.
Imports MyDBCom

Module Mod_VersionsKonverter

#Region "Version identifizieren"
    ''' <summary>
    ''' A properties table with more than two columns marks the older layout and yields a fixed
    ''' version string. Otherwise the Wert of the TemplateVersion row is read and prefixed. Rows(0)
    ''' means that row must exist.
    ''' </summary>
    Public ReadOnly Property ProjectTemplateVersion() As String
        Get
            Dim Datatable_ As DataTable
            Dim SQLString_ As String

            SQLString_ = "SELECT * FROM Tab_ProjektEigenschaften"
            Datatable_ = DBCommands.getDataTableFromDB(SQLString_, DBCom.ConProjectDB)
            If Datatable_.Columns.Count > 2 Then
                Return "V-MELLENIA-30-07-2007"
            Else
                SQLString_ = "SELECT * FROM Tab_ProjektEigenschaften WHERE ProjektEigenschaft='TemplateVersion'"
                Datatable_ = DBCommands.getDataTableFromDB(SQLString_, DBCom.ConProjectDB)
                Return "V-MELLENIA-" & Datatable_.Rows(0).Item("Wert")
            End If
        End Get
    End Property
    ''' <summary>
    ''' Same lookup as ProjectTemplateVersion, but against the template database connection. When
    ''' both strings are equal, nothing is converted.
    ''' </summary>
    Public ReadOnly Property CurrentTemplateVersion() As String
        Get
            Dim Datatable_ As DataTable
            Dim SQLString_ As String

            SQLString_ = "SELECT * FROM Tab_ProjektEigenschaften WHERE ProjektEigenschaft='TemplateVersion'"
            Datatable_ = DBCommands.getDataTableFromDB(SQLString_, DBCom.ConTemplate_DB)
            Return "V-MELLENIA-" & Datatable_.Rows(0).Item("Wert")
        End Get
    End Property

#End Region
#Region "Konvertierung Projektdaten"

    Public Sub ProjektInAktuelleVersionKonvertieren()
        Dim Trennzeichen1_string As String
        Dim Trennzeichen2_string As String
        Dim ProjectTemplateVersion_string As String
        Dim CurrentTemplateVersion_string As String
        Dim ConvOleCommand_ As New OleDb.OleDbCommand
        Dim NullPkt_date As Date
        ProjectTemplateVersion_string = ProjectTemplateVersion
        CurrentTemplateVersion_string = CurrentTemplateVersion

        ' Wenn Version der aktuellen entspricht....
        If ProjectTemplateVersion_string = CurrentTemplateVersion_string Then Exit Sub
        Dim SQLString_ As String
        Dim Datatable_ As DataTable
        Dim Datatable_ProjData As DataTable
        Dim Datatable_Tab_KonvertPosData As DataTable
        Dim Datatable_KonvData As DataTable
        Dim ConvOleConnection_ As OleDb.OleDbConnection
        Dim DataRow_ As DataRow
        Dim DataRow_KonvData As DataRow
        Dim DataRow_ProjData As DataRow

        ' Lists each distinct table that has at least one non-empty mapping entry in the column
        ' named after the project's old version.
        SQLString_ = "SELECT Tabelle FROM Tab_KonvertPosData WHERE ([" & ProjectTemplateVersion_string & "]<>'') GROUP BY Tabelle;"
        Datatable_Tab_KonvertPosData = DBCommands.getDataTableFromDB(SQLString_, DBCom.ConProgrDB)

        ' Projektdatei sicherheitshalber sichern....
        System.IO.File.Copy(CurProject.FileName, CurProject.FileDirectory & "\" & CurProject.ProjectName & ".bak", True)
        ' Projektdatei durch unberühhrte Vorlage ersetzen....
        System.IO.File.Copy(MyPath & PROJECT_TEMPLATE, CurProject.FileName, True)
        ' Resets the file attributes so that a read-only flag copied over from the template file
        ' does not block the inserts that follow.
        System.IO.File.SetAttributes(CurProject.FileName, System.IO.FileAttributes.Normal)
        ConvOleCommand_.Connection = DBCom.ConProjectDB

        ' A separate connection opens the .bak copy, which is now the only source of the old data,
        ' while ConProjectDB points at the fresh template.
        ConvOleConnection_ = New OleDb.OleDbConnection("Data Source=" & CurProject.FileDirectory & "\" & CurProject.ProjectName & ".bak;" & DBCom.DB_PROVIDER)

#Region "Projekt eigenschaften eintragen..."
        ' Only these three versions keep their properties as columns of a single row. Their values
        ' are copied into the name/value scheme through ProjektEigenschaftSetzen.
        If ProjectTemplateVersion_string = "V-SOLLAVO-30-07-2007" Or ProjectTemplateVersion_string = "V-TORDETRO-30-07-2007" Or ProjectTemplateVersion_string = "V-PRIROTO-30-07-2007" Then
            ' Projekteigenschaften sind in der table "Tab_ProjektEigenschaften" abgelegt.

            SQLString_ = "SELECT * FROM Tab_ProjektEigenschaften"
            Datatable_ = DBCommands.getDataTableFromDB(SQLString_, ConvOleConnection_)
            ' Hier Projekteigenschaften eintragen...
            DBCom.ProjektEigenschaftSetzen("ProjektName", Datatable_.Rows(0).Item("ProjektName"))
            ' IIf evaluates both branches, and a DBNull description becomes an empty string.
            DBCom.ProjektEigenschaftSetzen("ProjektBeschreibung", IIf(IsDBNull(Datatable_.Rows(0).Item("ProjektBeschreibung")), "", Datatable_.Rows(0).Item("ProjektBeschreibung")))

            ' A missing creation date falls back to today. It is stored as dd.MM.yyyy, so day 5 of
            ' month 3 gives "05.03." followed by the four-digit year.
            NullPkt_date = IIf(IsDBNull(Datatable_.Rows(0).Item("ErstellungsDatum")), Today, Datatable_.Rows(0).Item("ErstellungsDatum"))
            DBCom.ProjektEigenschaftSetzen("ErstellungsDatum", NullPkt_date.ToString("dd.MM.yyyy"))

            DBCom.ProjektEigenschaftSetzen("ProjektBeschreibung", Today.ToString("dd.MM.yyyy"))
        End If

#End Region

#Region "Alle Tabellen mit Daten in die Konvertierungsdatei eintragen..."
        ' Each listed table is read in full from the backup, and its mapping pairs of new and old
        ' column names are read from the program database.
        For Each DataRow_ In Datatable_Tab_KonvertPosData.Rows


            ' Datatable_ enthält die in beiden Fassungen enthaltenen Positionen...
            SQLString_ = "SELECT * FROM " & DataRow_.Item("Tabelle") & ";"
            Datatable_ = DBCommands.getDataTableFromDB(SQLString_, ConvOleConnection_)
            ' Datatable_ProjData enthält die Konvertierung zwischen altem und neuem Bezeichner der Postionen
            SQLString_ = "SELECT [" & CurrentTemplateVersion_string & "], [" & ProjectTemplateVersion_string & "] " & _
            "FROM Tab_KonvertPosData " & _
            "WHERE (Tabelle='" & DataRow_.Item("Tabelle") & "' AND [" & ProjectTemplateVersion_string & "]<>'');"

            Datatable_ProjData = DBCommands.getDataTableFromDB(SQLString_, DBCom.ConProgrDB)
            ' Datatable_KonvData enthält die Tabelle in der neuen Projektdatei
            SQLString_ = "SELECT * FROM " & DataRow_.Item("Tabelle") & ";"
            Datatable_KonvData = DBCommands.getDataTableFromDB(SQLString_, DBCom.ConProjectDB)

            ' Nun alle Zeilen des Datatable_ durchlaufen
            For Each DataRow_ProjData In Datatable_.Rows
                ' For every old row, the column list and the placeholder list are built in step.
                ' For example, two mapping rows with new names A and B give "[A], [B]" and "?, ?".
                ' Clearing the parameters keeps values from the previous row out of this insert.
                Trennzeichen1_string = ""
                Trennzeichen2_string = ""
                ConvOleCommand_.Parameters.Clear()
                For Each DataRow_KonvData In Datatable_ProjData.Rows
                    If Trennzeichen1_string <> "" Then
                        Trennzeichen1_string = Trennzeichen1_string & ", "
                        Trennzeichen2_string = Trennzeichen2_string & ", "
                    End If
                    Trennzeichen1_string = Trennzeichen1_string & "[" & DataRow_KonvData.Item(CurrentTemplateVersion_string) & "]"
                    Trennzeichen2_string = Trennzeichen2_string & "?"
                    ' The old value is looked up by the old column name, and a DBNull there is
                    ' inserted as an empty string.
                    If IsDBNull(DataRow_ProjData.Item(DataRow_KonvData.Item(ProjectTemplateVersion_string))) Then
                        ConvOleCommand_.Parameters.AddWithValue("?", "")
                    Else
                        ' OleDb parameters bind by position, so they must be added in the same
                        ' order as the columns. That holds because both are built in this one
                        ' loop.
                        ConvOleCommand_.Parameters.AddWithValue("?", DataRow_ProjData.Item(DataRow_KonvData.Item(ProjectTemplateVersion_string)))
                    End If
                Next
                ConvOleCommand_.CommandText = "INSERT INTO " & DataRow_.Item("Tabelle") & _
                                        " (" & Trennzeichen1_string & ")" & _
                                        " VALUES (" & Trennzeichen2_string & ");"
                ' The connection is opened and closed for every row. Finally closes it even when
                ' an insert throws, and the exception still propagates. The project file is then
                ' left partly filled while the .bak copy stays intact.
                DBCom.ConProjectDB.Open()
                Try
                    ConvOleCommand_.ExecuteNonQuery()
                Finally
                    DBCom.ConProjectDB.Close()
                End Try
            Next
        Next
#End Region
    End Sub

#End Region

End Module
