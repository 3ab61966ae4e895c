Imports System.IO
Imports System.Reflection
Imports Microsoft.VisualBasic.CompilerServices
Imports Bemessungssoftware

' The program as Sub MAIN sets it up for the MELLENIA edition, shared by the test classes of part 001 that
' inherit it. Each test starts on the databases beside the tests (or, after DatenbankenKopieren, on copies
' of its own), with the languages, norm, materials and screw key table read from them and no window of an
' earlier test open. It leaves the program as it found it: the windows it opened are closed, the windows it
' waited for are no longer answered, the globals of the program's modules and the current folder get their
' values back. xunit's order of the test classes changes from run to run.
Public MustInherit Class ProgrammUmgebung
    Implements IDisposable

    Private Shared ReadOnly Globale As FieldInfo() = GetType(frm_MainMDI).Assembly.GetTypes().
        Where(Function(t) t.IsDefined(GetType(StandardModuleAttribute), False)).
        SelectMany(Function(t) t.GetFields(BindingFlags.Public Or BindingFlags.NonPublic Or BindingFlags.Static)).
        Where(Function(f) Not f.IsLiteral AndAlso Not f.IsInitOnly).ToArray()
    Private Shared ReadOnly Antworten As New List(Of EventHandler)
    Private ReadOnly Werte As Object() = Globale.Select(Function(f) f.GetValue(Nothing)).ToArray()
    Private ReadOnly Verzeichnis As String = Environment.CurrentDirectory
    Private Kopie As String

    Protected Sub New()
        FensterSchliessen()
        ProgrammdatenOeffnen(AppDomain.CurrentDomain.BaseDirectory)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each H In Antworten : RemoveHandler Application.Idle, H : Next
        Antworten.Clear()
        FensterSchliessen()
        For i As Integer = 0 To Globale.Length - 1 : Globale(i).SetValue(Nothing, Werte(i)) : Next
        Environment.CurrentDirectory = Verzeichnis
        If Kopie IsNot Nothing Then Directory.Delete(Kopie, True)
    End Sub

    ' Every window but the main ones: left open, it would go on painting with another test's globals.
    Private Shared Sub FensterSchliessen()
        For Each F As Form In Application.OpenForms.Cast(Of Form)().Except({frmMainMDI, frmSTRUCTURE, frmPosVerwaltung}).ToList()
            F.Dispose()
        Next
    End Sub

    ' What Sub MAIN reads before its main window opens.
    Protected Shared Sub ProgrammdatenOeffnen(Ordner As String)
        MyPath = Ordner.TrimEnd("/"c, "\"c) & "\"
        DecimalChar = "."c : OpositDecimalChar = ","c
        DBTabModule = "MELLENIA_Tab_Module" : TabName_StandardDialog = "Tab_StandarddialogMELLENIA"
        TabNameDistribution = "MELLENIA_Tab_Distribution"
        DBCom = New MyDBCom.DBCommands
        DBCom.MyPath = MyPath : DBCom.Struc_DB = "struc_db" : DBCom.VM_DB = "VM_B1_0_0"
        DBCom.ProgrammDatenbankenInitialisieren()
        Sprache = New MyDBCom.Spracheinstellungen(DBCom)
        Sprache.SpracheinstellungenLesenKennungFuerEingabe()
        Sprache.SpracheinstellungenLesenKennungFuerAusgabe()
        MBox.DBCon = DBCom.ConProgrDB : MBox.LandesKennungInput = Sprache.LandesKennungInput
        NormEinstellungenLesen() : GlobaleMateriallisteEinlesen() : get_ListeKLED() : UmschluesselungsTabelleSchrauben()
        ReDim CurPosition.T10(50) : ReDim CurPosition.T50(25) : ReDim CurPosition.MEMO(4)
    End Sub

    ' For a test that writes to the databases: copies of them (and of the output descriptions) in a folder
    ' of its own, deleted at its end, which the program then reads as its folder.
    Protected Function DatenbankenKopieren() As String
        Kopie = Path.Combine(Path.GetTempPath(), [GetType]().Name & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(Kopie)
        For Each Datei As String In Directory.GetFiles(AppDomain.CurrentDomain.BaseDirectory).Where(Function(d) d.EndsWith(".pbdb") OrElse d.EndsWith(".xml"))
            File.Copy(Datei, Path.Combine(Kopie, Path.GetFileName(Datei)))
        Next
        ProgrammdatenOeffnen(Kopie)
        Return Kopie
    End Function

    ' ModulInitialisieren without placing the form in the main window's panel (no test shows that window,
    ' so the form would never load): the module's form with its rows, as a window of its own.
    Protected Shared Function ModulOeffnen(Of T As Form)(ModulIndex As String) As T
        get_ModulProperties(ModulIndex)
        CurCalModul = CurModul
        SteuerelementeInitialisieren()
        CurCalModul.CurForm.Show()
        Return CType(CurCalModul.CurForm, T)
    End Function

    ' SavePosition's (get_PositionDataSet) and PositionOeffnen's (set_PositionDataSet) transfer between the
    ' module's inputs and the project columns.
    Protected Shared Sub PositionUebertragen(Name As String)
        GetType(frm_MainMDI).Assembly.GetType("Bemessungssoftware.Mod_PositionenVerwalten").
            GetMethod(Name, BindingFlags.NonPublic Or BindingFlags.Static).Invoke(Nothing, Nothing)
    End Sub

    ' Answers the next window that Passt picks, once it shows (a modal one from inside its own loop).
    Friend Shared Sub Beantworte(Passt As Func(Of Form, Boolean), Antwort As Action(Of Form))
        Dim H As EventHandler = Nothing
        H = Sub(s, e)
                Dim F As Form = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(x) x.Visible AndAlso Passt(x))
                If F Is Nothing Then Return
                RemoveHandler Application.Idle, H
                Antworten.Remove(H)
                Antwort(F)
            End Sub
        Antworten.Add(H)
        AddHandler Application.Idle, H
    End Sub
End Class
