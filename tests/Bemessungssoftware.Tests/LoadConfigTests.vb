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

        Dim Lastfaelle(0) As Mod_Statik_VV_A.StatikVVErgebnisseEinzellastfälle
        GleichstreckenlastenGenerieren(Balken, Lasten, Lastfaelle)
        Assert.Equal(3, UBound(Lastfaelle))
        Assert.Equal(2.5F, Lastfaelle(1).LinkFaktor) : Assert.Equal(2, Lastfaelle(1).GrpID)
        Assert.Equal(301, Lastfaelle(1).KLED_ID)
        Assert.Equal(6.0F, Lastfaelle(3).LinkFaktor)
    End Sub
End Class
