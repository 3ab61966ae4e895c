Imports Bemessungssoftware

Public Class LoadConfigTests
    Inherits ProgrammUmgebung

    ' Loads entered in the control as frm_Modul_St01 sets it up become member loads and load cases.
    <Fact>
    Public Sub LastzeilenWerdenStablastenUndLastfaelle()
        Dim Lasten As New LoadConfig.LoadConfigControl
        Lasten.MyMaxL = 5 : Lasten.DBCom = DBCom : Lasten.Sprache = Sprache
        ' Two spans, no cantilevers: positions 2 and 3 of the static system.
        Lasten.InitializeControl(2, 11, "011000")
        Dim Boxes As ComboBox() = Lasten.Controls.OfType(Of ComboBox)().ToArray()
        Dim Cells As TabCell.TabCell() = Lasten.Controls.OfType(Of TabCell.TabCell)().ToArray()
        ' Load group 2 and the second action of Tab_Einwirkungen (ID 301).
        Boxes(1).SelectedIndex = 2 : Boxes(2).SelectedIndex = 1
        Cells(0).MyText = "Schnee" : Cells(2).MyText = "2.5" : Cells(3).MyText = "1.5"
        Cells(8 + 3).MyText = "4" : Cells(8 + 7).MyText = "1.5"

        Dim Balken As New StatikBeamPropertiesDlt
        Balken.MyStatSys = "011000"
        Balken.LxStab = New Single() {0, 400, 300, 0, 0, 0, 0}
        SystemDltGenerieren(Balken)
        Dim Stablasten(0) As StructurenDefinieren.SructurenDefInterface.PrivateStatikStablast
        StablastenGenerieren(Balken, Lasten, Stablasten)

        Assert.Equal(3, UBound(Stablasten))
        With Stablasten(1)
            Assert.Equal("Schnee", .LastBezeichnung)
            Assert.Equal(1, .StabNr) : Assert.Equal(2.5F, .LastOrdinateLinks) : Assert.Equal(400.0F, .LastKoordinateRechts)
            Assert.Equal(2, .Gruppe) : Assert.Equal(11, .LastTyp)
            Assert.Equal(1, .KLED)
        End With
        Assert.Equal(2, Stablasten(2).StabNr) : Assert.Equal(1.5F, Stablasten(2).LastOrdinateLinks)
        Assert.Equal(2, Stablasten(3).StabNr) : Assert.Equal(4.0F, Stablasten(3).LastOrdinateLinks)
        Assert.Equal(0, Stablasten(3).Gruppe)

        ' One unit load case per span (cases 0 and 1); each load case links to the case of its span.
        Dim Einheitslasten(1) As Mod_Statik_VV_A.StatikVVErgebnisseEinzellastfälle
        For i As Integer = 0 To 1 : ReDim Einheitslasten(i).StabLasten(2) : Next
        EinheitslastfaelleVLastGenerieren(Balken, Einheitslasten)
        Assert.Equal("001000", Balken.MyLinkLoadID)
        Dim Lastfaelle(0) As Mod_Statik_VV_A.StatikVVErgebnisseEinzellastfälle
        GleichstreckenlastenGenerieren(Balken, Lasten, Lastfaelle)
        Assert.Equal(3, UBound(Lastfaelle))
        Assert.Equal(2.5F, Lastfaelle(1).LinkFaktor) : Assert.Equal(2, Lastfaelle(1).GrpID)
        Assert.Equal(301, Lastfaelle(1).KLED_ID)
        Assert.Equal(6.0F, Lastfaelle(3).LinkFaktor)
        Assert.Equal({0, 1, 1}, {Lastfaelle(1).LinkID, Lastfaelle(2).LinkID, Lastfaelle(3).LinkID})
    End Sub

    ' A point load (type 31: 1 x, 2 F) and a linear load (type 21: 1 x1, 2 q1, 4 x2, 5 q2) go to the members they
    ' lie on, at coordinates from the member start. Positions are measured along the beam from its left end, the
    ' positions following one another with their lengths: two spans 400 + 300, then the same with a left overhang
    ' of 100. The linear load runs from 2 at 150 to 6.5 at 600, so it is 4.5 where the spans meet at 400.
    <Fact>
    Public Sub EinzelUndLinienlastenLiegenAufIhrenStaeben()
        Dim Lasten As New LoadConfig.LoadConfigControl
        Lasten.MyMaxL = 5 : Lasten.DBCom = DBCom : Lasten.Sprache = Sprache
        Lasten.InitializeControl(2, 31, "011000")
        ' The load types are listed in the order of their numbers: 11, 12, 21, ...
        Lasten.MyTabLoadLine(2).cbo_Typ.SelectedIndex = 2
        Assert.Equal(21, Lasten.MyTabLoadLine(2).LoadTyp)
        Lasten.MyTabLoadLine(1).Cells(2).MyText = "10"
        With Lasten.MyTabLoadLine(2) : .Cells(2).MyText = "2" : .Cells(5).MyText = "6.5" : End With

        For Each Fall In {New With {.Sys = "011000", .Lx = New Single() {0, 400, 300, 0, 0, 0, 0}, .Versatz = 0.0F},
                          New With {.Sys = "111000", .Lx = New Single() {100, 400, 300, 0, 0, 0, 0}, .Versatz = 100.0F}}
            With Lasten.MyTabLoadLine(1) : .Cells(1).MyText = CStr(500 + Fall.Versatz) : End With
            With Lasten.MyTabLoadLine(2) : .Cells(1).MyText = CStr(150 + Fall.Versatz) : .Cells(4).MyText = CStr(600 + Fall.Versatz) : End With
            Dim Balken As New StatikBeamPropertiesDlt
            Balken.MyStatSys = Fall.Sys
            Balken.LxStab = Fall.Lx
            SystemDltGenerieren(Balken)
            Dim Stablasten(0) As StructurenDefinieren.SructurenDefInterface.PrivateStatikStablast
            StablastenGenerieren(Balken, Lasten, Stablasten)

            Assert.Equal(3, UBound(Stablasten))
            Assert.Equal(2, Stablasten(1).StabNr) : Assert.Equal(100.0F, Stablasten(1).LastKoordinateLinks) : Assert.Equal(10.0F, Stablasten(1).LastOrdinateLinks)
            Assert.Equal(1, Stablasten(2).StabNr) : Assert.Equal({150.0F, 400.0F}, {Stablasten(2).LastKoordinateLinks, Stablasten(2).LastKoordinateRechts})
            Assert.Equal(2, Stablasten(3).StabNr) : Assert.Equal({0.0F, 200.0F}, {Stablasten(3).LastKoordinateLinks, Stablasten(3).LastKoordinateRechts})
            Assert.Equal({"2.00", "4.50", "4.50", "6.50"}, {Stablasten(2).LastOrdinateLinks, Stablasten(2).LastOrdinateRechts, Stablasten(3).LastOrdinateLinks, Stablasten(3).LastOrdinateRechts}.Select(Function(q) q.ToString("0.00")))
        Next
    End Sub

    ' Point loads (type 31: 1 x, 2 F) become load cases on the member they lie on, numbered as frm_Modul_St01
    ' numbers them: left overhang 100 (on member 1), spans 400 + 300. A load of 10 at 50 on the overhang, one of
    ' 4 at 600 in the second span, 200 before its end; linear loads likewise.
    <Fact>
    Public Sub EinzellastenWerdenLastfaelleIhrerStaebe()
        Dim Lasten As New LoadConfig.LoadConfigControl
        Lasten.MyMaxL = 5 : Lasten.DBCom = DBCom : Lasten.Sprache = Sprache
        Lasten.InitializeControl(2, 31, "111000")
        With Lasten.MyTabLoadLine(1) : .Cells(1).MyText = "50" : .Cells(2).MyText = "10" : End With
        With Lasten.MyTabLoadLine(2) : .Cells(1).MyText = "600" : .Cells(2).MyText = "4" : End With
        Dim Balken As New StatikBeamPropertiesDlt
        Balken.MyStatSys = "111000" : Balken.MyLastStabNr = "112000"
        Balken.LxStab = New Single() {100, 400, 300, 0, 0, 0, 0} : Balken.LxGes = 800
        SystemDltGenerieren(Balken)
        Dim Lastfaelle(0) As Mod_Statik_VV_A.StatikVVErgebnisseEinzellastfälle
        EinzellastenGenerieren(Balken, Lasten, Lastfaelle)

        Assert.Equal(2, UBound(Lastfaelle))
        Assert.Equal(10.0F, Lastfaelle(1).StabLasten(1).F_i)
        With Lastfaelle(2).StabLasten(2) : Assert.Equal({4.0F, 100.0F, 200.0F}, {.F_i, .aF_i, .bF_i}) : End With

        ' The same rows as linear loads (type 21), from 50 to 80 and from 600 to 700.
        For k As Integer = 1 To 2 : Lasten.MyTabLoadLine(k).cbo_Typ.SelectedIndex = 2 : Next
        Lasten.MyTabLoadLine(1).Cells(4).MyText = "80" : Lasten.MyTabLoadLine(2).Cells(4).MyText = "700"
        Dim Linienlasten(0) As Mod_Statik_VV_A.StatikVVErgebnisseEinzellastfälle
        TrpezlastenGenerieren(Balken, Lasten, Linienlasten)
        Assert.Equal({10.0F, 4.0F}, {Linienlasten(1).StabLasten(1).F_i, Linienlasten(2).StabLasten(2).F_i})
    End Sub
End Class
