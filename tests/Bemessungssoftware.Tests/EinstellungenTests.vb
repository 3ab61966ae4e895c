Imports System.IO
Imports System.Reflection
Imports Bemessungssoftware

' The settings on copies of the program's databases in a folder of their own, so that
' the languages, the norm, the country and the engineer's file the program keeps stay as they were.
Public Class EinstellungenTests
    Inherits ProgrammUmgebung

    Private ReadOnly Ordner As String = DatenbankenKopieren()

    Public Sub New()
        Neustart()
    End Sub

    ' What Sub MAIN reads at the start, with both languages checked in their menus.
    Private Sub Neustart()
        ProgrammdatenOeffnen(MyPath)
        Sprache.SpracheinstellungenLesenKennungFuerEingabe(frmMainMDI.MenuItem_050101.MenuItems)
        Sprache.SpracheinstellungenLesenKennungFuerAusgabe(frmMainMDI.MenuItem_050102.MenuItems)
    End Sub

    Private Function Aufruf(ByVal Ziel As Type, ByVal Name As String, ByVal Objekt As Object, ParamArray Werte() As Object) As Object
        Return Ziel.GetMethod(Name, BindingFlags.NonPublic Or BindingFlags.Instance Or BindingFlags.Static).Invoke(Objekt, Werte)
    End Function

    ' SpracheEingabeSetzen sets the code and checks the item, writes both settings and ends the
    ' program; at the next start tree, menus, dialog titles and messages come in that language.
    <Fact>
    Public Sub EingabespracheGiltBeimNaechstenStart()
        Sprache.LandesKennungInput = "GB"
        frmMainMDI.MenuItem_05010101.Checked = False : frmMainMDI.MenuItem_05010102.Checked = True
        Sprache.SpracheinstellungenSchreibenKennungFuerEingabe(frmMainMDI.MenuItem_050101.MenuItems)
        Sprache.SpracheinstellungenSchreibenKennungFuerAusgabe(frmMainMDI.MenuItem_050102.MenuItems)

        frmMainMDI.MenuItem_05010102.Checked = False
        Neustart()
        Assert.Equal("GB", Sprache.LandesKennungInput)
        Assert.True(frmMainMDI.MenuItem_05010102.Checked)
        get_ModulStructureIntoProductTree()
        Assert.Equal("Roof", frmSTRUCTURE.tree_Module.Nodes(0).Text)
        Dim Struktur As New frm_Structure
        MenuInitialisieren(Struktur.ContextMenuStructure, "Structure")
        Assert.Equal("New position", Struktur.MenuItem01.Text)
        get_ModulProperties("Dialog01")
        Assert.Equal("Project management", CurModul.Bezeichnung)
        Dim Meldung As New MyMsgBox.ClassMyMsgBox With {.DBCon = DBCom.ConProgrDB, .LandesKennungInput = Sprache.LandesKennungInput}
        Assert.StartsWith("The language setting", Meldung.get_MsgText("", Nothing, Nothing, 1031))
    End Sub

    ' The output language applies at once (load-duration texts; the head form a module's screw
    ' catalogue hands to its checks stays the German name) and is kept for the next start.
    <Fact>
    Public Sub AusgabespracheGiltSofortUndBleibt()
        Aufruf(GetType(frm_MainMDI), "SpracheAusgabeSetzen", frmMainMDI, frmMainMDI.MenuItem_05010203)
        Assert.Equal("permanente", ListeKLED(1))
        Dim AltesModul As String = CurCalModul.Key
        CurCalModul.Key = "Modul08"
        VM_TreeInitialisieren(New TreeView)
        CurCalModul.Key = AltesModul
        Assert.Equal("Senkkopf", SrListe(0).Kopfform)
        Neustart()
        Assert.Equal("I", Sprache.LandesKennungOutput)
        Assert.Equal("D", Sprache.LandesKennungInput)
    End Sub

    ' The norm item's text from the menu table (as MenuInitialisieren sets it) selects the Tab_Code row and its database.
    <Fact>
    Public Sub NormwahlSetztKennungUndDatenbank()
        Dim Text As String = MyDBCom.DBCommands.getDataTableFromDB("SELECT D FROM MELLENIA_Tab_MenuLanguage WHERE MenuItem='MenuItem_050202'", DBCom.ConProgrDB).Rows(0)(0)
        Aufruf(GetType(frm_MainMDI), "NormSelected", frmMainMDI, New MenuItem(Text), EventArgs.Empty)

        Dim Aktiv As DataTable = MyDBCom.DBCommands.getDataTableFromDB("SELECT Kennung FROM Tab_Code WHERE Code=TRUE", DBCom.ConProgrDB)
        Assert.Equal({"DIN 1052:2004"}, Aktiv.Rows.Cast(Of DataRow).Select(Function(r) CStr(r(0))))
        Assert.Equal("DIN 1052:2004", CurrentNorm.NormKennung)
        Assert.Equal("Norm_DIN1052_2004", CurrentNorm.NormDB)
        ' The materials now come from the second norm's database alone.
        File.Delete(Path.Combine(Ordner, "Norm_DIN1052_2008.pbdb"))
        GlobaleMateriallisteEinlesen()
        Assert.NotEmpty(MaterialListe)
    End Sub

    ' The start checks the current norm's item, found by its text in the norm menu as MenuInitialisieren
    ' fills it; any other item text finds its own item, in the norm menu and in the whole main menu. A main
    ' window of its own, without the structure and position windows (they are put back at the end).
    <Fact>
    Public Sub NormeintragWirdNachSeinemTextGefunden()
        frmSTRUCTURE = Nothing : frmPosVerwaltung = Nothing
        Dim Haupt As New frm_MainMDI
        MenuInitialisieren(Haupt.MDIMenu)
        Assert.Same(Haupt.MenuItem_050201, get_MenuItemFromItemByText(Haupt.MenuItem_0502, CurrentNorm.NormKennung))
        Assert.Same(Haupt.MenuItem_050202, get_MenuItemFromItemByText(Haupt.MenuItem_0502, "DIN 1052:2004"))
        Assert.Same(Haupt.MenuItem_050202, get_MenuItemFromMenuByText(Haupt.MDIMenu, "DIN 1052:2004"))
        Haupt.Dispose()
    End Sub

    ' A country button makes that country's distributor row active and shows its links; the
    ' languages of D are already set, so the program goes on.
    <Fact>
    Public Sub LandWaehltVertriebUndSprache()
        Aufruf(GetType(frm_MainMDI), "LaenderEinstellung", frmMainMDI, "D")
        Dim Aktiv As DataTable = MyDBCom.DBCommands.getDataTableFromDB("SELECT LandesID FROM MELLENIA_Tab_Distribution WHERE Aktiv=TRUE", DBCom.ConProgrDB)
        Assert.Equal({"D"}, Aktiv.Rows.Cast(Of DataRow).Select(Function(r) CStr(r(0))))
        Assert.Equal("info@mellenia.example", frmSTRUCTURE.llab_Mail.Text)
        Assert.Equal("D", Sprache.LandesKennungOutput)
    End Sub

    ' The engineer's dialog as Dialog06 sets it up; OK writes sb__01.pbd, the start reads it back.
    Private Function Bearbeiter(ByVal Name As String, ByVal Tel As String, ByVal Fax As String) As String()
        get_ModulProperties("Dialog06")
        SteuerelementeInitialisieren()
        Dim Dialog As frm_Sachbearbeiter = CurModul.CurForm
        Dialog.Show()
        Dialog.txt_Name.Text = Name : Dialog.txt_Tel.Text = Tel : Dialog.txt_Fax.Text = Fax
        Dialog.btn_OK.PerformClick()
        CurSachbearbeiter = Nothing
        Aufruf(GetType(Mod_FormInitialisierung), "SachBearbeiterInitialisiseren", Nothing)
        Return {CurSachbearbeiter.Name, CurSachbearbeiter.Tel, CurSachbearbeiter.Fax}
    End Function

    <Fact>
    Public Sub BearbeiterWirdGeschriebenUndGelesen()
        Assert.Equal({"B. Muster", "0711 123", "0711 124"}, Bearbeiter("B. Muster", "0711 123", "0711 124"))
        Assert.Equal({"B. Muster", "0711 123", "0711 124"}, File.ReadAllLines(Path.Combine(Ordner, "sb__01.pbd")))
    End Sub

    ' An empty name is written as an empty line: phone and fax keep their lines.
    <Fact>
    Public Sub LeererBearbeiterNameBleibtLeer()
        Assert.Equal({"", "0711 123", ""}, Bearbeiter("", "0711 123", ""))
    End Sub
End Class
