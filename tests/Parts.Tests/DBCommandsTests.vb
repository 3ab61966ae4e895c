Imports System.IO
Imports MyDBCom
Imports PrivatePositionDataSet = StructurenDefinieren.SructurenDefInterface.PrivatePositionDataSet
Imports PrivateLastzusammenstellungProperties = StructurenDefinieren.SructurenDefInterface.PrivateLastzusammenstellungProperties

' 004's database access (DBCommands, Spracheinstellungen) on copies of the .pbdb files the build makes
' from 001_Bemessungssoftware/db, opened through the OleDb stand-in.
Public Class DBCommandsTests
    Implements IDisposable

    Private ReadOnly Ordner As String = Path.Combine(Path.GetTempPath(), "DBCommandsTests-" & Guid.NewGuid().ToString("N"))
    Private ReadOnly DBCom As New DBCommands()

    Public Sub New()
        Directory.CreateDirectory(Ordner)
        For Each Datei In Directory.GetFiles(AppDomain.CurrentDomain.BaseDirectory, "*.pbdb")
            File.Copy(Datei, Path.Combine(Ordner, Path.GetFileName(Datei)))
        Next
        ' As MAIN sets it up: the program folder plus a backslash, the database names without extension.
        DBCom.MyPath = Ordner & "\"
        DBCom.Struc_DB = "struc_db"
        DBCom.VM_DB = "VM_B1_0_0"
        DBCom.ProgrammDatenbankenInitialisieren()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Directory.Delete(Ordner, True)
    End Sub

    <Fact>
    Public Sub SpracheinstellungenLesenUndSchreiben()
        Dim Sprachen As New MenuItem()
        For Each Kennung In {"D", "GB", "I", "F"}
            Sprachen.MenuItems.Add(Kennung)
        Next
        Dim Sprache As New Spracheinstellungen(DBCom)
        Sprache.SpracheinstellungenLesenKennungFuerEingabe(Sprachen.MenuItems)
        Assert.Equal("D", Sprache.LandesKennungInput)
        Assert.True(Sprachen.MenuItems(0).Checked)

        ' The output language menu: English chosen, stored with its menu index.
        Sprachen.MenuItems(0).Checked = False
        Sprachen.MenuItems(1).Checked = True
        Sprache.LandesKennungOutput = "GB"
        Sprache.SpracheinstellungenSchreibenKennungFuerAusgabe(Sprachen.MenuItems)

        Dim Gelesen As New Spracheinstellungen(DBCom)
        Assert.Equal("1", Gelesen.SpracheinstellungenLesenKennungFuerAusgabe().Rows(0)("Wert"))
        Assert.Equal("GB", Gelesen.LandesKennungOutput)
        Gelesen.SpracheinstellungenLesenKennungFuerEingabe()
        Assert.Equal("D", Gelesen.LandesKennungInput)
    End Sub

    <Fact>
    Public Sub DateidialogTexteUeberDenJoin()
        ' The statement of DialogDateiNeuOK (Mod_Dateiverwaltung01) for the open dialog, in English.
        Dim Dialog = DBCommands.getDataTableFromDB("SELECT Tab_StandarddialogMELLENIA.DialogIndex, Tab_Language.GB, Tab_StandarddialogMELLENIA.Extension" &
            " FROM Tab_StandarddialogMELLENIA INNER JOIN Tab_Language ON Tab_StandarddialogMELLENIA.TextIndexTitel = Tab_Language.TextIndex" &
            " WHERE DialogIndex='ProjectOpen';", DBCom.ConProgrDB).Rows(0)
        Assert.Equal("Open project", Dialog("GB"))
        Assert.Equal("pbdb", Dialog("Extension"))
        Assert.Equal("Projektdateien", DBCom.get_TextByTextID("DlgProjectFiles", "D"))
    End Sub

    <Fact>
    Public Sub JaNeinSpaltenSindBoolean()
        ' NormEinstellungenLesen's statement: the active norm names a norm database the build made.
        Dim Norm = DBCommands.getDataTableFromDB("SELECT * FROM Tab_Code WHERE Code=TRUE", DBCom.ConProgrDB).Rows(0)
        Assert.IsType(Of Boolean)(Norm("Code"))
        Assert.True(File.Exists(Path.Combine(Ordner, Norm("DB_Name") & ".pbdb")))

        ' change_Distributor clears every Aktiv flag, then sets the one of the given country (a test row).
        DBCommands.AddTableRow("LandesID", "XX", "sollavoTab_Distribution", DBCom.ConProgrDB)
        DBCom.change_Distributor("sollavoTab_Distribution", "XX")
        Dim Aktiv = DBCommands.getDataTableFromDB("SELECT LandesID FROM sollavoTab_Distribution WHERE Aktiv=True;", DBCom.ConProgrDB)
        Assert.Equal(1, Aktiv.Rows.Count)
        Assert.Equal("XX", Aktiv.Rows(0)("LandesID"))
    End Sub

    <Fact>
    Public Sub NeuesProjektAusDerVorlage()
        ' As NeueProjektDatenbankAnlegen and SetNewProjectParas: copy file_temp, then write the name.
        Dim Projekt = Path.Combine(Ordner, "Halle.pbdb")
        File.Copy(Path.Combine(Ordner, "file_temp.pbdb"), Projekt)
        DBCom.ProjektDatenbankenInitialisieren(Projekt)
        DBCom.ProjektEigenschaftSetzen("ProjektName", "Halle")

        ' A new position (frm_Dialog03) and the saving of its values (SavePosition).
        DBCommands.AddTableRow("PositionName", "Pos 1", "Tab_ProjektVerwaltung", DBCom.ConProjectDB)
        DBCommands.AddTableRow("PositionName", "Pos 1", "Tab_PosDaten", DBCom.ConProjectDB)
        Dim Daten As PrivatePositionDataSet
        ReDim Daten.T10(50) : ReDim Daten.T50(25) : ReDim Daten.MEMO(4)
        Daten.CurPosProperties.PositionName = "Pos 1"
        Daten.CurPosProperties.ModulIndex = "Modul03"
        Daten.CurPosProperties.StatusBerechnung = 2
        Daten.T10(3) = "12,5" : Daten.T50(25) = "C24" : Daten.MEMO(4) = "Notiz"
        DBCom.set_DataIntoProjektverwaltung(Daten)
        DBCom.set_DataIntoPositionen(Daten)

        Dim Name = DBCommands.getDataTableFromDB("SELECT * FROM Tab_ProjektEigenschaften WHERE ProjektEigenschaft='ProjektName';", DBCom.ConProjectDB)
        Assert.Equal("Halle", Name.Rows(0)("Wert"))
        Dim Verwaltung = DBCommands.getDataTableFromDB("SELECT * FROM Tab_ProjektVerwaltung WHERE PositionName='Pos 1';", DBCom.ConProjectDB).Rows(0)
        Assert.Equal("Modul03", Verwaltung("ModulIndex"))
        Assert.Equal(2, CInt(Verwaltung("StatusBerechnung")))
        Dim Werte = DBCommands.getDataTableFromDB("SELECT * FROM Tab_PosDaten WHERE PositionName='Pos 1';", DBCom.ConProjectDB).Rows(0)
        Assert.Equal("12,5", Werte("T10-03"))
        Assert.Equal("C24", Werte("T50-25"))
        Assert.Equal("Notiz", Werte("Mem-04"))
        ' The template itself stays blank.
        Name = DBCommands.getDataTableFromDB("SELECT * FROM Tab_ProjektEigenschaften WHERE ProjektEigenschaft='ProjektName';", DBCom.ConTemplate_DB)
        Assert.Equal("", Name.Rows(0)("Wert"))
    End Sub

    <Fact>
    Public Sub FehlendeProjektdateiWirdNichtAngelegt()
        Dim Projekt = Path.Combine(Ordner, "fehlt.pbdb")
        DBCom.ProjektDatenbankenInitialisieren(Projekt)
        Assert.ThrowsAny(Of Exception)(Function() DBCommands.getDataTableFromDB("SELECT * FROM Tab_PosDaten;", DBCom.ConProjectDB))
        Assert.False(File.Exists(Projekt))
    End Sub

    ' Mod_DatenAustausch's load compilation: a row is added, then renamed with its description. The
    ' shipped databases hold no Tab_LastZusammenstellung, so it is made here with the columns the code uses.
    <Fact>
    Public Sub LastzusammenstellungUmbenennen()
        Dim Tabelle As New OleDb.OleDbCommand("CREATE TABLE Tab_LastZusammenstellung (LastID INTEGER PRIMARY KEY, ModulIndex TEXT, PositionName TEXT, Beschreibung TEXT);", DBCom.ConProgrDB)
        DBCom.ConProgrDB.Open() : Tabelle.ExecuteNonQuery() : DBCom.ConProgrDB.Close()
        Dim Last As New PrivateLastzusammenstellungProperties With {.ModulIndex = "rensavik901", .PostionName = "Dach", .Inhalt = "Sparren"}
        DBCom.AddNewLastzusammenstellung(Last)

        Last.LastID = DBCommands.getDataTableFromDB("SELECT LastID FROM Tab_LastZusammenstellung;", DBCom.ConProgrDB).Rows(0)(0)
        Last.PostionName = "Dach-01" : Last.Inhalt = "Pfette"
        DBCom.change_PosNameInLastzusammenstellung(Last, DBCom.ConProgrDB)
        Dim Zeile = DBCommands.getDataTableFromDB("SELECT * FROM Tab_LastZusammenstellung;", DBCom.ConProgrDB).Rows(0)
        Assert.Equal("Dach-01", Zeile("PositionName"))
        Assert.Equal("Pfette", Zeile("Beschreibung"))
    End Sub
End Class
