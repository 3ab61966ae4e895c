Module Mod_FormInitialisierung

#Region "CONSTANTS --------------------------------------------------------------------------------------------------------------------------------"
    Public Const PROJECT_TEMPLATE As String = "file_temp.pbdb"             'Projekt Template, dass in Projektverwalten
    Public PROGRAMM_NAME As String = "Bemessungs-Software"    'Bezeichnung des Programmes
    ''' <summary>
    ''' Selects the edition. The Select Case blocks in MAIN set branding, colours, table and
    ''' database names from it.
    ''' </summary>
    Public Const FIRM As String = "MELLENIA"               'Kennung der aktuellen Version
    Public Const DEMOMODUS As Boolean = False               'Kennung, dass Programm im Demo-Modus läuft
    Public Const LicenseMakerSOLLAVO As Boolean = False
    ''' <summary>
    ''' VerwalteUpdate parses this with New Version, so it must stay in a form Version accepts;
    ''' "1.00.00" reads as 1.0.0.
    ''' </summary>
    Public Const CurProgramVersion As String = "1.00.00"
#End Region
#Region "GLOBAL VARIABLES --------------------------------------------------------------------------------------------------------------------------------"

    Public ANAHNG_G_CHAR As Boolean = False                'Kennung für Ausgabe des Anhanges
    Public M01_INTERN As Boolean = False

    Public SingleModulKey As String = ""                    'Kennung, welches Modul gestarted wurde

    Public FormsCollection As New ArrayList                 'Collection aller Forms

    Public frmMainMDI As New frm_MainMDI                          'Form MainMDI (MDI)
    Public frmSTRUCTURE As New frm_Structure                      'Form Structure

    Public frmPosVerwaltung As New frm_PositionVerwaltung     'Form PositionVerwalten

    Public BMPCollection As New ArrayList

    Public CheckCurrentTextBox As Boolean = True
    Public StructureVisible As Boolean = True
    Public StructureTreeVisible As Boolean = True
    Public StartUpEmptyProject As Boolean = False

    Public CurProject As StructurenDefinieren.SructurenDefInterface.PrivateProjectProperties        'Projektstruktur
    Public CurPosition As StructurenDefinieren.SructurenDefInterface.PrivatePositionDataSet     'Positionsstruktur
    Public CurSachbearbeiter As StructurenDefinieren.SructurenDefInterface.PrivatePropertiesSachbearbeiter   'Sachbearbeiterstruktur
    Public CurMarketModulKey As String                                  'Declaration - Aktuelle Moduinkey Vorbereiten
    Public LogoBMP As Image                         'Firmenlogo
    Public SubFirmKey As Integer                    'Teilfirmenkennung bei rensavik-modulen
    Public DefaultDataPath As String                'Default Path für die Daten  - Standard Mypath
    Public MyPath, ProjectPath As String            'Declaration - Speicherort für die Grafiken der Kopfdaten festlegen
#End Region

#Region "TOOL TIP BOX --------------------------------------------------------------------------------------------------------------------------------"
    Public MBox As MyMsgBox.ClassMyMsgBox = New MyMsgBox.ClassMyMsgBox             'ToolTipp-Klasse
    Public GlobalTextBox As MyControls.MyTextBox                 'Glabal TextBox Field
    Public GlobalString01 As String                              'Declaration - Text in der angeklickten TextBox (Globale Variable)
    Public GLobalLocation As Drawing.Point           'Declaration - Lage und Größe der aktuellen Textbox   in Bildschirmkordinaten   (Globale Variable)
    Public GlobalSize As Drawing.Size                'Declaration - Lage und Größe in langle und breite               (Globale Variable)
#End Region
#Region "INITIALISIERUNG DATEN BANKEN, Programmupdate-Verwaltung und Sprache --------------------------------------------------------------------------------------------------------------------------------"
    Public DBCom As MyDBCom.DBCommands                  'Database Verwaltung
    Public UpdateVerw As UpdateVerwalten.ProgrammUpdateVerwalten
    Public Sprache As MyDBCom.Spracheinstellungen
    Public GlobalBackroundColor As Drawing.Color = Drawing.Color.FromArgb(182, 172, 151)          '#B6AC97
    Public ActivatedButtonColor As Drawing.Color = Drawing.Color.FromArgb(0, 255, 255)
    Public MovingButtonColor As Drawing.Color = Drawing.Color.FromArgb(192, 255, 255)
    Public StructureWidth As Integer = 248

    Public DBTabModule As String                 'Tabellenname für Modulzuordnung aus db_struktur
    Public TabNameDistribution As String
    Public TabName_StandardDialog As String
    Public DecimalChar As Char
    Public OpositDecimalChar As Char
#End Region

    <STAThread()> _
    Public Sub MAIN() 'Die Form MAIN wird als erstes geöffnet

        Dim My_EXE_FullName As String = System.Reflection.Assembly.GetExecutingAssembly().Location   'Declaration - Aktuellen Assembly-Dateinamen ermitteln ("vollständiger Pfad")
        MyPath = System.IO.Path.GetDirectoryName(My_EXE_FullName) & "\"                              'Declaration - Aktuellen Pfad-Namen ermitteln (ohne assembly-name)
        DefaultDataPath = MyPath
        ' Probes the current culture. If "9.9" is accepted as a number, the point is the decimal
        ' separator, otherwise the comma. The choice also picks the startup template further down.
        ' Where the point groups digits (de-DE reads 99) the point is chosen too, as the text boxes
        ' hold what Val reads and KommaInPunkt writes there.
        If IsNumeric("9.9") = True Then
            DecimalChar = "."c
            OpositDecimalChar = ","c
        Else
            DecimalChar = ","c
            OpositDecimalChar = "."c
        End If
        DBCom = New MyDBCom.DBCommands

        Dim MenuItem0402Visible As Boolean

        ' Only the branch matching FIRM runs. Its table, colour and database settings are in place
        ' before ProgrammDatenbankenInitialisieren is called.
        Select Case FIRM
            Case "RENSAVIK"
                '--------------------------------------------------------- Standard-Dialog (TabName --------------------------------------------------
                GlobalBackroundColor = Color.FromKnownColor(KnownColor.Control)                         'Kennung RENSAVIK ('RENSAVIK = ControlBackround)
                TabName_StandardDialog = "Tab_StandarddialogRENSAVIK"
                DBTabModule = "rensavikTab_Module"         'Tabellenname für Modulzuordnung aus db_struktur 
                TabNameDistribution = "rensavikTab_Distribution"
                MyColorTimberSH = Color.FromArgb(254, 222, 126)   'RENSAVIK_FarbeNadelholzSH = {254-222-126}
                MyColorTimberHH = Color.FromArgb(194, 169, 96)    'RENSAVIK_FarbeNadelholzHH = {194-169-096}
                PROGRAMM_NAME = "TALLADEX Holzbaustatik (TESTVERSION xxxx - NICHT FREIGEGEBEN !)"
                DBCom.VM_DB = "VM_W1_0_0"
                DBCom.VM_PW = "<VM_DB_PASSWORD>"               'Password der VM_Datenbank
                DBCom.Struc_DB = "struc_db"        'RENSAVIK-Datenbank-Strukturdefinieren
                MenuItem0402Visible = True

            Case "SOLLAVO"
                GlobalBackroundColor = Color.FromArgb(182, 172, 151)
                TabName_StandardDialog = "Tab_StandarddialogSOLLAVO"
                DBTabModule = "sollavoTab_Module"         'Tabellenname für Modulzuordnung aus db_struktur
                TabNameDistribution = "sollavoTab_Distribution"
                MyColorTimberSH = Color.FromArgb(255, 190, 0)     'RENSAVIK_FarbeNadelholzSH = {255-190-000}
                MyColorTimberHH = Color.FromArgb(255, 190, 0)     'RENSAVIK_FarbeNadelholzHH = {255-190-000}
                DBCom.VM_DB = "VM_S1_0_0"
                DBCom.VM_PW = "<VM_DB_PASSWORD>"               'Password der VM_Datenbank
                DBCom.Struc_DB = "struc_dbs"
                MenuItem0402Visible = False
            Case "TORDETRO"
                GlobalBackroundColor = Color.FromKnownColor(KnownColor.Control)
                TabName_StandardDialog = "Tab_StandarddialogTORDETRO"
                DBTabModule = "tordetroTab_Module"         'Tabellenname für Modulzuordnung aus db_struktur
                TabNameDistribution = "tordetroTab_Distribution"
                MyColorTimberSH = Color.FromArgb(254, 222, 126)   'RENSAVIK_FarbeNadelholzSH = {254-222-126}
                MyColorTimberHH = Color.FromArgb(194, 169, 96)    'RENSAVIK_FarbeNadelholzHH = {194-169-096}
                DBCom.VM_DB = "VM_W1_0_0"
                DBCom.VM_PW = "<VM_DB_PASSWORD>"               'Password der VM_Datenbank
                DBCom.Struc_DB = "struc_db"      'RENSAVIK-Datenbank-Struktur
                MenuItem0402Visible = False
            ' Only the MELLENIA edition gets these
            ' MELLENIA settings.
            Case "MELLENIA"
                GlobalBackroundColor = Color.FromKnownColor(KnownColor.Control)
                TabName_StandardDialog = "Tab_StandarddialogMELLENIA"
                DBTabModule = "MELLENIA_Tab_Module"         'Tabellenname für Modulzuordnung aus db_struktur
                TabNameDistribution = "MELLENIA_Tab_Distribution"
                MyColorTimberSH = Color.FromArgb(254, 222, 126)   'RENSAVIK_FarbeNadelholzSH = {254-222-126}
                MyColorTimberHH = Color.FromArgb(194, 169, 96)    'RENSAVIK_FarbeNadelholzHH = {194-169-096}
                ActivatedButtonColor = Color.FromArgb(238, 121, 0)
                MovingButtonColor = Color.FromArgb(238, 200, 0)
                DBCom.VM_DB = "VM_B1_0_0"
                DBCom.VM_PW = "<VM_DB_PASSWORD>"               'Password der VM_Datenbank
                DBCom.Struc_DB = "struc_db" 'Datenbank-Struktur
                ' Throws when the icon file is missing from the program folder, before the main
                ' window is shown.
                frmMainMDI.MainErrProv.Icon = New Drawing.Icon(MyPath & "ERROR-ORANGE16.ICO")
                PROGRAMM_NAME = "MELLENIA-Bemessungssoftware (V1.00.01 - 21.11.2009)"
                MenuItem0402Visible = True

            Case "GALDETRA"
                StructureWidth = 340
                GlobalBackroundColor = Color.FromKnownColor(KnownColor.Control)
                TabName_StandardDialog = "Tab_StandarddialogGALDETRA"
                DBTabModule = "galdetraTab_Module"         'Tabellenname für Modulzuordnung aus db_struktur
                TabNameDistribution = "galdetraTab_Distribution"
                MyColorTimberSH = Color.FromArgb(254, 222, 126)   'RENSAVIK_FarbeNadelholzSH = {254-222-126}
                MyColorTimberHH = Color.FromArgb(194, 169, 96)    'RENSAVIK_FarbeNadelholzHH = {194-169-096}
                PROGRAMM_NAME = "Galdetra Bemessungsprogramm V1.00.00 (13.06.2008)"
                DBCom.VM_DB = "VM_SH1_0_0"
                DBCom.VM_PW = "<VM_DB_PASSWORD>"               'Password der VM_Datenbank
                DBCom.Struc_DB = "struc_db" 'Datenbank-Struktur
                MenuItem0402Visible = False
            Case "PRIROTO"
                GlobalBackroundColor = Color.FromKnownColor(KnownColor.Control)
                TabName_StandardDialog = "Tab_StandarddialogPRIROTO"
                DBTabModule = "prirotoTab_Module"         'Tabellenname für Modulzuordnung aus db_struktur
                TabNameDistribution = "prirotoTab_Distribution"
                MyColorTimberSH = Color.FromArgb(254, 222, 126)   'RENSAVIK_FarbeNadelholzSH = {254-222-126}
                MyColorTimberHH = Color.FromArgb(194, 169, 096)    'RENSAVIK_FarbeNadelholzHH = {194-169-096}
                MyColorTimberVSH = Color.FromArgb(185, 126, 58)
                MyColorTimberVHH = Color.FromArgb(145, 77, 0)
                StartUpEmptyProject = True
                DBCom.VM_DB = "VM_H1_0_0"
                DBCom.VM_PW = "<VM_DB_PASSWORD>"               'Password der VM_Datenbank
                DBCom.Struc_DB = "struc_dbh" 'Datenbank-Struktur
                MenuItem0402Visible = False
            Case "MIVEDOR"
                GlobalBackroundColor = Color.FromKnownColor(KnownColor.Control)
                TabName_StandardDialog = "Tab_StandarddialogMIVEDOR"
                DBTabModule = "mivedorTab_Module"         'Tabellenname für Modulzuordnung aus db_struktur
        End Select

        DBCom.FIRM = FIRM
        DBCom.MyPath = MyPath

        ' The language settings are read from the databases, so they come after this call. The
        ' per-language program names below depend on them.
        DBCom.ProgrammDatenbankenInitialisieren()
        Sprache = New MyDBCom.Spracheinstellungen(DBCom)
        Sprache.SpracheinstellungenLesenKennungFuerEingabe(frmMainMDI.MenuItem_050101.MenuItems)
        Sprache.SpracheinstellungenLesenKennungFuerAusgabe(frmMainMDI.MenuItem_050102.MenuItems)

        ' A language without a case here keeps the name set in the first Select.
        Select Case FIRM
            Case "TORDETRO"
                Select Case Sprache.LandesKennungInput
                    Case "D" : PROGRAMM_NAME = "Würth Holzbauschrauben Technik V1.00.00 (14.10.2009)"
                    Case "F" : PROGRAMM_NAME = "Technique de vissage Construction Bois V1.00.00 (14.10.2009)"
                End Select
            Case "SOLLAVO"
                If SingleModulKey = "Modul01" Then
                    Select Case Sprache.LandesKennungInput
                        Case "D" : PROGRAMM_NAME = "SOLLAVO Aufsparren-Bemessungssoftware TWIN UD (1.00.00 - 21.11.2009)"
                        Case "I" : PROGRAMM_NAME = "SOLLAVO Programma di dimensionamento - Listelli di copertura TWIN UD (1.00.00 - 21.11.2009)"

                    End Select
                Else
                    Select Case Sprache.LandesKennungInput
                        Case "D" : PROGRAMM_NAME = "SOLLAVO WT-Bemessungssoftware (1.00.00 - 11.11.2009)"
                        Case "I" : PROGRAMM_NAME = "SOLLAVO-WT Programma di dimensionamento (1.00.00 - 11.11.2009)"

                    End Select
                End If
            Case "PRIROTO"
                Select Case Sprache.LandesKennungInput
                    Case "D" : PROGRAMM_NAME = "CYNEZA Bemessungssoftware 1.00.00"
                    ' Every language other than German gets the English name.
                    Case Else : PROGRAMM_NAME = "CYNEZA Calculation Software 1.00.00"
                End Select
        End Select

        MBox.DBCon = DBCom.ConProgrDB
        MBox.LandesKennungInput = Sprache.LandesKennungInput

        Dim CurFrm As frm_Lizenzierung

        ' For this edition and module, the licence dialog repeats until check_License passes.
        ' Cancel ends the process at once through End.
        If FIRM = "RENSAVIK" And SingleModulKey = "Modul01" Then 'TMP_lizenz
            StructureVisible = False
            StructureTreeVisible = False
            CurFrm = New frm_Lizenzierung
            Do Until check_License()
                If CurFrm.ShowDialog() = DialogResult.Cancel Then End
            Loop
            CurFrm.Dispose()
        ElseIf FIRM = "RENSAVIK" And SingleModulKey = "Modul03" Then 'TMP_lizenz
            StructureVisible = True
            StructureTreeVisible = False
        End If

        ' ReDim takes upper bounds: T10 gets 51 elements, T50 gets 26 and MEMO gets 5.
        ReDim CurPosition.T10(50)              'Dimensions of the Text of the actual Position
        ReDim CurPosition.T50(25)               'Dimensions of the Text of the actual Position
        ReDim CurPosition.MEMO(4)

        FormsCollection.Add(frmMainMDI)                         'Forms hinzufügen
        ' Shown non-modally; the message loop only starts at Application.Run below.
        frmMainMDI.Show()                                'Anzeige MainMDI-Form
        frmMainMDI.Text = PROGRAMM_NAME
        frmMainMDI.MenuItem_0402.Visible = MenuItem0402Visible

        InitialisizeEinwirkungen()                      'Initialisiseren aller möglichen Einwirkungen und Calulate Einwirkungen welche im aktuellen Norm-Kollektiv enthalten sind    -
        GlobaleMateriallisteEinlesen()

        SachBearbeiterInitialisiseren()                   'Sachbearbeiter für die Bemessungen festlegen

        LastGruppenInitialisieren()
        get_ListeKLED()
        UmschluesselungsTabelleSchrauben()

        ' Editions with StartUpEmptyProject open the template project that matches the decimal
        ' separator, then its position "SinglePosition".
        If StartUpEmptyProject Then
            If DecimalChar = "." Then
                Call ProjectRead(MyPath & "xpro.pbdb")
            Else
                Call ProjectRead(MyPath & "xpro_.pbdb")
            End If

            Dim CurPosID As PrivateClassPositionenVerwalten
            CurPosID = get_PositionByName("SinglePosition")
            Call PositionOeffnen(CurPosID, True)
            ' The project name is cleared after the template has been opened.
            CurProject.ProjectName = ""
            set_ProgramName()
        ElseIf Not check_ExistCurrentProject() Then
            DialogInitialisieren("Dialog01")
        ElseIf SingleModulKey <> "" Then 'Aktuelle-Position öffnen (Single-Modul-Version
            Dim CurPosID As PrivateClassPositionenVerwalten
            CurPosID = get_PositionByName(CurProject.ProjectName)
            Call PositionOeffnen(CurPosID, True)
        End If

        DBCom.CurProject = CurProject

        ' Run without a form: closing the main window does not end the loop by itself. The program
        ' ends through Application.Exit, ExitThread or End.
        ' "Programm beenden" on the start-up dialog has already ended it (Application.Exit disposes every
        ' window): Windows hands the quit message of a modal loop on to the next loop, Mono's modal loop
        ' keeps it, so Run is not entered then.
        If Not frmMainMDI.IsDisposed Then Application.Run()

    End Sub

    ''' <summary>
    ''' Reads name, phone and fax, one per line. A missing or unreadable file is ignored and leaves
    ''' the fields unchanged. A file with fewer lines leaves the later fields Nothing.
    ''' </summary>
    Private Sub SachBearbeiterInitialisiseren() 'Lesen der Sachbearbeiter-Daten
        Try
            Dim FileSb As New System.IO.StreamReader(MyPath & "sb__01.pbd")
            CurSachbearbeiter.Name = FileSb.ReadLine
            CurSachbearbeiter.Tel = FileSb.ReadLine
            CurSachbearbeiter.Fax = FileSb.ReadLine
            FileSb.Close()
        Catch
        End Try
    End Sub

    Sub VerwalteUpdate(ByVal ManuellStart As Boolean)

        UpdateVerw = New UpdateVerwalten.ProgrammUpdateVerwalten(MyPath & "ver_id_upchkMELLENIA.xml", New Version(CurProgramVersion), FIRM)
        ' The handler is attached before startUpdate, so a finished download ends the program.
        AddHandler UpdateVerw.DownloadIsComplete, AddressOf DownloadIsComplete
        UpdateVerw.SaveAsDialog = True
        UpdateVerw.ManuellerStart = ManuellStart
        UpdateVerw.VersionsUrl = "http://updates.example/downloads/updateMELLENIA.dat"
        UpdateVerw.Remote = True
        UpdateVerw.get_UpdateVersion()
        UpdateVerw.schreibAktuelleVersionInXml()
        UpdateVerw.DBCom = DBCom
        UpdateVerw.MyPath = MyPath
        UpdateVerw.startUpdate()

    End Sub

    ''' <summary>
    ''' End terminates the process at once; form closing events do not run.
    ''' </summary>
    Private Sub DownloadIsComplete(ByVal Sender As Object)
        End
    End Sub

End Module
