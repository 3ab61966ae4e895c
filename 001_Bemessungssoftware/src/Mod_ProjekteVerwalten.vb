Imports TXTextControl
Imports System.IO
Imports MyDBCom

Module Mod_ProjekteVerwalten
    Public Function ProjektNeu() As Boolean
        '--------------------------------------------------------------------
        'Projekt speichern, neues Projekt erstellen und als aktives Projekt
        'einbinden
        '--------------------------------------------------------------------

        'Projekt sichern
        If Not continue_AfterDataCheck() Then
            Return False
        End If

        'Projektnamen vom Anwender festlegen lassen (Projektverzeichnis entspricht Bemessungsverzeichnis)
        If DialogDateiNeuOK(Right(SingleModulKey, 2) + "ProjectNew") Then
            'Position schließen, wenn Position gesetzt ist
            If Not (IsNothing(CurCalModul) Or CurPosition.CurPosProperties.PositionName = "") Then
                PositionSchliessen(False)
            End If

            'Projekteigenschaften zurücksetzen und anzeigen bzw. in DB schreiben 
            'Speichert alle Modulstrukturen!
            'Projektverzeichnis bezieht sich immer auf die Bemessungssoftware, nie auf bspw. den Ordner Stahlbetonstütze o.ä. !
            SetNewProjectParas(frmMainMDI.SaveFileDialog.FileName, Environment.CurrentDirectory, False)

            'Kopiert alle Modulstrukturen und Produktdatenbank und lädt sie in den Strukturbaum
            'Ändert den Strukturnamen in den Projektverzeichnisnamen
            get_ModulStructureIntoProductTree()
            'Falls die Bemessungssoftware im SingleModul lädt, die Position als SINGLE POSITION einrichten
        Else
            Return False
        End If
        If Not SingleModulKey = "" Then HandlePositionOfSimpleStructure()

        'Programmnamen mit Projektnamen ändern
        set_ProgramName()

        ' Same menu states as after opening a project; keep both blocks in step.
        With frmMainMDI
            .btn_MainMenu0104.Enabled = True

            .btn_MainMenu0201.Enabled = True
            .btn_MainMenu0202.Enabled = True
            .btn_MainMenu0203.Enabled = False
            .btn_MainMenu0204.Enabled = False
            .btn_MainMenu0205.Enabled = True

            frmSTRUCTURE.MenuItem03.Enabled = True
            frmSTRUCTURE.MenuItem04.Enabled = True

            .MenuItem_0207.Enabled = False
        End With

        Return True
    End Function
    Private Sub SetNewProjectParas(ByVal SelectedFile As String, ByVal SelectedDirectory As String, ByVal ProjectCopy As Boolean)
        '--------------------------------------------------------------------
        'Schreibt die wichtigsten Projektparameter in die Projektdatenbank
        '--------------------------------------------------------------------

        CurProject.ProjectName = Mid(SelectedFile, Len(SelectedDirectory) + 2, Len(SelectedFile) - (Len(SelectedDirectory) + 1) - (Len(SelectedFile) - InStrRev(SelectedFile, ".") + 1))
        frmPosVerwaltung.grp_PositionProperties.Text = CurProject.ProjectName

        CurProject.Description = ""

        Dim tmpPath As String

        ' Keep the old file path before FileName is overwritten; in copy mode it is the source for
        ' the new database.
        tmpPath = CurProject.FileName

        CurProject.FileName = SelectedFile
        CurProject.FileDirectory = SelectedDirectory

        If ProjectCopy = False Then
            'Neue Bemessungsverzeichnis-Datenbank erstellen 
            NeueProjektDatenbankAnlegen(MyPath + PROJECT_TEMPLATE, CurProject.FileName)
            ' Setting Normal clears every attribute, including read-only, that the copy may have
            ' taken over from the template.
            File.SetAttributes(CurProject.FileName, FileAttributes.Normal)
        Else
            'Neue Bemessungsverzeichnis-Datenbank erstellen 
            NeueProjektDatenbankAnlegen(tmpPath, CurProject.FileName)
        End If
       
        'Wichtige Parameter im Projekt speichern
        If SingleModulKey = "" Then
            DBCom.ProjektEigenschaftSetzen("ProjektName", CurProject.ProjectName)
            DBCom.ProjektEigenschaftSetzen("ErstellungsDatum", Today.ToString("dd-MM-yyyy"))
        Else
            DBCom.ProjektEigenschaftSetzen("ProjektName", CurProject.ProjectName)
            DBCom.ProjektEigenschaftSetzen("ErstellungsDatum", Today.ToString("dd-MM-yyyy"))
        End If
        ' Hand the project over only after its properties are written.
        DBCom.CurProject = CurProject
    End Sub
    Public Sub ProjektSpeichernUnter()
        '--------------------------------------------------------------------
        'Projekt speichern als und als aktives Projekt
        'einbinden
        '--------------------------------------------------------------------

        'Projekt sichern
        If CurProject.ProjectName <> "" Then
            If Not continue_AfterDataCheck() Then
                Return
            End If
        End If

        'Projektnamen vom Anwender festlegen lassen (Projektverzeichnis entspricht Bemessungsverzeichnis)
        If DialogDateiNeuOK(Right(SingleModulKey, 2) + "ProjectSaveAs") Then
            'Nur speichern, wenn sich Dateiname geändert hat!
            If Not frmMainMDI.SaveFileDialog.FileName = CurProject.FileName Then
                SetNewProjectParas(frmMainMDI.SaveFileDialog.FileName, Environment.CurrentDirectory, True)
                ' Only an open position is written into the new database.
                If Not (IsNothing(CurPosition.CurPosProperties.PositionName) Or CurPosition.CurPosProperties.PositionName = "") Then
                    'Alle Tabellen in die neue Projektdatenbank kopieren
                    SavePosition(CurPosition)
                End If
            Else
                Return
            End If
        End If

        'Programmnamen mit Projektnamen ändern
        set_ProgramName()

    End Sub
    Public Function ProjektOeffnen() As Boolean
        '--------------------------------------------------------------------
        'Projekt speichern und per Plausibilitätsprüfung (bspw. an einem TAB im Projekt) überprüfen und als aktives Projekt
        'einbinden
        '--------------------------------------------------------------------

        'Projekt sichern
        If Not continue_AfterDataCheck() Then
            Return False
        End If

        'Projektnamen vom Anwender festlegen lassen (Projektverzeichnis entspricht Bemessungsverzeichnis)
        If DialogDateiOpenOK(Right(SingleModulKey, 2) + "ProjectOpen") Then
            'Position schließen, wenn Position gesetzt ist
            If Not (IsNothing(CurCalModul) Or CurPosition.CurPosProperties.PositionName = "") Then
                PositionSchliessen(False)
            End If
            ProjectRead(frmMainMDI.OpenFileDialog.FileName)
            ' Remove the old flag first so that only the opened project stays flagged;
            ' check_ExistCurrentProject reads that flag.
            DBCom.ProjektFlagEntfernen()
            DBCom.ProjektFlagSetzen(CurProject.ProjectName)
        Else
            Return False
        End If

        If Not SingleModulKey = "" Then
            ' In single-module mode the project holds one position with the fixed name
            ' "SinglePosition".
            Dim tmp As PrivateClassPositionenVerwalten
            tmp = get_PositionByName("SinglePosition")
            PositionOeffnen(tmp, False)
        End If

        'Programmnamen mit Projektnamen ändern
        set_ProgramName()

        ' Same menu states as after creating a project; keep both blocks in step.
        With frmMainMDI
            .btn_MainMenu0104.Enabled = True

            .btn_MainMenu0201.Enabled = True
            .btn_MainMenu0202.Enabled = True
            .btn_MainMenu0203.Enabled = False
            .btn_MainMenu0204.Enabled = False
            .btn_MainMenu0205.Enabled = True

            frmSTRUCTURE.MenuItem03.Enabled = True
            frmSTRUCTURE.MenuItem04.Enabled = True

            .MenuItem_0207.Enabled = False
        End With

        Return True
    End Function
    Public Function ControledProgramExit() As Boolean
        '--------------------------------------------------------------------
        'Projekt sichern und Applikation schließen
        '--------------------------------------------------------------------

        'Projekt sichern
        Return continue_AfterDataCheck()
    End Function
    Public Sub set_ProgramName()
        ' In VB a Nothing string also equals "", so both tests match a missing name.
        If CurProject.ProjectName = "" Or CurProject.ProjectName Is Nothing Then
            frmMainMDI.Text = PROGRAMM_NAME + " - [---]"
        Else
            If SingleModulKey = "" Then
                If CurPosition.CurPosProperties.PositionName Is Nothing Or CurPosition.CurPosProperties.PositionName = "" Then
                    ' Title shows the file name with extension, e.g. "C:\P\Haus.pbdb" with
                    ' directory "C:\P" gives "Haus.pbdb". FileName must begin with FileDirectory
                    ' plus one separator.
                    frmMainMDI.Text = PROGRAMM_NAME + " - " + Right(CurProject.FileName, Len(CurProject.FileName) - Len(CurProject.FileDirectory) - 1) + " [---]"
                Else
                    frmMainMDI.Text = PROGRAMM_NAME + " - " + Right(CurProject.FileName, Len(CurProject.FileName) - Len(CurProject.FileDirectory) - 1) + " [" + CurPosition.CurPosProperties.PositionName + "]"
                End If
            Else
                If CurPosition.CurPosProperties.PositionName Is Nothing Or CurPosition.CurPosProperties.PositionName = "" Or CurProject.ProjectName = "" Then
                    frmMainMDI.Text = PROGRAMM_NAME + " - " + "[---]"
                Else
                    frmMainMDI.Text = PROGRAMM_NAME + " - " + Right(CurProject.FileName, Len(CurProject.FileName) - Len(CurProject.FileDirectory) - 1) + " [" + CurPosition.CurPosProperties.PositionName + "]"
                End If
            End If
        End If
        frmPosVerwaltung.grp_PositionProperties.Text = CurProject.ProjectName
    End Sub
    ''' <summary>
    ''' FileDirectory holds the full path of the project file, not a folder.
    ''' </summary>
    Public Sub ProjectRead(ByVal FileDirectory As String)
        '--------------------------------------------------------------------
        'Liest alle Projekteigenschaften aus der Projektdatenbank und 
        'allozirt die eigenschaften (Name, Verzeichnis, Beschreibung) entsprechend
        'Konvertiert ggf. Projektdatenbank in aktuelle Version
        '--------------------------------------------------------------------

        'Bemessungsverzeichnisdatenbank initialisieren
        DBCom.ProjektDatenbankenInitialisieren(FileDirectory)

        'Projekt ggf. anpassen wenn auf alter Version geführt
        Dim VersionsKonverter As String = ProjectTemplateVersion()

        'Datatable Projekt erstellen
        Dim ProjektEigenschaftenTab As DataTable
        Dim SqlString As String

        'Projekteigenschaften auf eigene Klasse übertragen
        If VersionsKonverter = "V-SOLLAVO-30-07-2007" Or VersionsKonverter = "V-TORDETRO-30-07-2007" Or VersionsKonverter = "V-PRIROTO-30-07-2007" Then
            'VALUE listet alle Eigenschaften wie ProjktName, Verzeichnis, ... auf
            SqlString = "SELECT * FROM Tab_ProjektEigenschaften;"

            'Tabelle Bauteilliste erstellen 
            ProjektEigenschaftenTab = DBCommands.getDataTableFromDB(SqlString, DBCom.ConProjectDB)

            CurProject.ProjectName = CStr(ProjektEigenschaftenTab.Rows(0).Item("ProjektName"))
            frmPosVerwaltung.grp_PositionProperties.Text = CurProject.ProjectName
            CurProject.FileDirectory = get_FileDirectoryByVal(FileDirectory)
            CurProject.FileName = FileDirectory
            ' A NULL description is read as an empty string.
            CurProject.Description = CStr(IIf(IsDBNull((ProjektEigenschaftenTab.Rows(0).Item("ProjektBeschreibung"))), "", (ProjektEigenschaftenTab.Rows(0).Item("ProjektBeschreibung"))))
        Else
            'VALUE listet alle Eigenschaften wie ProjktName, Verzeichnis, ... auf
            SqlString = "SELECT * FROM Tab_ProjektEigenschaften WHERE ProjektEigenschaft='ProjektName';"

            'Tabelle Bauteilliste erstellen 
            ProjektEigenschaftenTab = DBCommands.getDataTableFromDB(SqlString, DBCom.ConProjectDB)

            CurProject.ProjectName = CStr(ProjektEigenschaftenTab.Rows(0).Item("Wert"))
            frmPosVerwaltung.grp_PositionProperties.Text = CurProject.ProjectName
            CurProject.FileDirectory = get_FileDirectoryByVal(FileDirectory)
            CurProject.FileName = FileDirectory

            SqlString = "SELECT * FROM Tab_ProjektEigenschaften WHERE ProjektEigenschaft='ProjektBeschreibung';"

            'Tabelle Bauteilliste erstellen 
            ProjektEigenschaftenTab = DBCommands.getDataTableFromDB(SqlString, DBCom.ConProjectDB)

            ' A NULL description is read as an empty string.
            CurProject.Description = CStr(IIf(IsDBNull((ProjektEigenschaftenTab.Rows(0).Item("Wert"))), "", (ProjektEigenschaftenTab.Rows(0).Item("Wert"))))
        End If
        ' Conversion runs only after the properties are read, which is why the old layout is still
        ' handled above.
        ProjektInAktuelleVersionKonvertieren()

        'Für eine gesichertes und sauberes Arbeiten muss die Projektstruktur (wie Pf und Mob) untersucht werden und 
        'in den Projektstrukturbaum kopiert werden. Die Produktdaten werden auch im Projektordner bereitgestellt.
        get_ModulStructureIntoProductTree()

        'Alle Projektstrukturen eines Bauteils einlesen und Projekttree initialisieren
        ProjektStrukturLesen()

        ' The project dialog that opens the project (Dialog01) is still shown and closes itself
        ' afterwards; Mono leaves the other windows disabled when a dialog is disposed while shown.
        If Not IsNothing(CurModul.CurForm) AndAlso Not CurModul.CurForm.Modal Then
            'Alle Forms entladen
            CurModul.CurForm.Dispose()
        End If

        'Formtitle des Hauptformulars ändern
        frmMainMDI.Text = PROGRAMM_NAME + " - " + CurProject.ProjectName + "(" + Right(CurProject.FileName, Len(CurProject.FileName) - Len(CurProject.FileDirectory) - 1) + ")"

        'Formtitle (Projektname) in Captionbereich für die Positionsanzeige auch schreiben
        frmPosVerwaltung.grp_PositionProperties.Text = CurProject.ProjectName
        ' Hand the project over as SetNewProjectParas does; the project list is written from it.
        DBCom.CurProject = CurProject
    End Sub
    Public Function check_ExistCurrentProject() As Boolean
        'Datatable Projektliste erstellen und alle Inhalte in das ComboBox laden
        Dim ProjektListe As DataTable
        Dim SearchString As String
        Dim CurDirectory As String

        ' The flagged row is the project last marked by ProjektFlagSetzen.
        SearchString = "SELECT * FROM Tab_ProjektListe WHERE Flag=TRUE;"

        'Tabelle Entwurfsliste erstellen 
        ProjektListe = DBCommands.getDataTableFromDB(SearchString, DBCom.ConProgrDB)

        If ProjektListe.Rows.Count = 0 Then
            Return False
        End If

        ' Only the first flagged row is used.
        CurDirectory = CStr(ProjektListe.Rows(0).Item("ProjektVerzeichnis"))
        'Prüfen ob Projektdatei existiert
        If Not check_IfFileExists(CurDirectory) Then
            Return False
        End If

        ProjectRead(CurDirectory)

        Return True
    End Function
    Public Function check_ExistProject(ByVal ProjectName As String) As Boolean
        'Datatable Projektliste erstellen und alle Inhalte in das ComboBox laden
        Dim ProjektListe As DataTable
        Dim SearchString As String

        ' Single quotes in the name are doubled so the SQL literal stays closed.
        SearchString = "SELECT * FROM Tab_ProjektListe WHERE ProjektName='" + Replace(ProjectName, "'", "''") + "';"

        'Tabelle Entwurfsliste erstellen 
        ProjektListe = DBCommands.getDataTableFromDB(SearchString, DBCom.ConProgrDB)

        If ProjektListe.Rows.Count = 0 Then
            Return False
        End If

        Return True
    End Function
End Module
