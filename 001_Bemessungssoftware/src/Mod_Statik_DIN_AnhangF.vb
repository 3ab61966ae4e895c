''' <summary>
''' DIN 1052:2008, Anhang F: the characteristic values of the strength classes (norm database, tables
''' FestigkeitenTeil1 and, for panels whose values depend on the thickness, FestigkeitenTeil2), the
''' modification factor k_mod (Tab. F.1), the deformation factor k_def (Tab. F.2), and the service class
''' (NKL) and load-duration class (LED) that the module forms hand over as option button names.
''' </summary>
Module Mod_Statik_DIN_AnhangF

    ''' <summary>
    ''' Strengths and moduli in kN/cm² (the database holds N/mm²), ROH is rho_k in kg/m³.
    ''' </summary>
    Public Structure StatikCharakteristischeWerte
        Dim MatGrpIndex As Integer
        Dim f_mk As Single
        Dim f_t0k As Single
        Dim f_t90k As Single
        Dim f_c0k As Single
        Dim f_c90k As Single
        Dim f_vk As Single
        Dim E_0mean As Single
        Dim E_005 As Single
        Dim ROH As Single
    End Structure

    Public Structure PrivateParameterNutzungsEinstufung
        Dim NKL As Integer
        Dim NKL_Text As String
        Dim LED As Integer
        Dim LED_Text As String
    End Structure

    ''' <summary>
    ''' Strength class OSB/3 (FestigkeitenTeil1.IndexNr), the panel Modul01 offers.
    ''' </summary>
    Public Enum eMat
        spOSB = 136
    End Enum

    ''' <summary>
    ''' Tab. F.1, indexed (MaterialKlassen.IndexTabM1, NKL - 1, LED - 1); LED 1..5 = ständig, lang,
    ''' mittel, kurz, sehr kurz. 0 marks a service class the material is not allowed in.
    ''' Row 0: solid timber, glulam, LVL, plywood. Row 1: OSB. Row 2: resin-bonded particleboard.
    ''' </summary>
    Private ReadOnly Tab_F1(,,) As Single = {
        {{0.6, 0.7, 0.8, 0.9, 1.1}, {0.6, 0.7, 0.8, 0.9, 1.1}, {0.5, 0.55, 0.65, 0.7, 0.9}},
        {{0.4, 0.5, 0.7, 0.9, 1.1}, {0.3, 0.4, 0.55, 0.7, 0.9}, {0, 0, 0, 0, 0}},
        {{0.3, 0.45, 0.65, 0.85, 1.1}, {0.2, 0.3, 0.45, 0.6, 0.8}, {0, 0, 0, 0, 0}}}

    ''' <summary>
    ''' Tab. F.2, indexed (MaterialKlassen.IndexTabM2, NKL - 1). Row 0: solid timber, glulam, LVL.
    ''' Row 1: OSB. Row 2: resin-bonded particleboard.
    ''' </summary>
    Private ReadOnly Tab_F2(,) As Single = {{0.6, 0.8, 2.0}, {1.5, 2.25, 0}, {2.25, 3.0, 0}}

    ''' <summary>
    ''' Mean k_def of the cross-section parts; Modul13 and Modul14 set it, the load-case combination
    ''' reads it.
    ''' </summary>
    Public k_def_mean As Single

    ''' <summary>
    ''' The texts of the load-duration classes 1..5 in the output language (index 0 stays empty).
    ''' </summary>
    Public ListeKLED(5) As String

    Public Sub get_ListeKLED()
        For LED As Integer = 1 To UBound(ListeKLED)
            ListeKLED(LED) = DBCom.get_TextByTextID_Output("optLED" & LED, Sprache.LandesKennungOutput)
        Next
    End Sub

    ''' <summary>
    ''' k_mod of material group MatGrpIndex (MaterialKlassen.IndexMatGrp); 0 for an unknown group,
    ''' service class or load-duration class.
    ''' </summary>
    Public Function get_kMod(ByVal MatGrpIndex As Integer, ByVal NKL As Integer, ByVal LED As Integer) As Single
        Dim TabM1 As Integer = -1
        For Each Mat As PrivateDatensatzMaterial In MaterialListe
            If Mat.Index = MatGrpIndex Then TabM1 = Mat.IndexTabM1 : Exit For
        Next
        If TabM1 < 0 Or TabM1 > UBound(Tab_F1, 1) Or NKL < 1 Or NKL > 3 Or LED < 1 Or LED > 5 Then Return 0
        Return Tab_F1(TabM1, NKL - 1, LED - 1)
    End Function

    Public Function get_kdef(ByVal IndexTabM2 As Integer, ByVal NKL As Integer) As Single
        If IndexTabM2 < 0 Or IndexTabM2 > UBound(Tab_F2, 1) Or NKL < 1 Or NKL > 3 Then Return 0
        Return Tab_F2(IndexTabM2, NKL - 1)
    End Function

    ''' <summary>
    ''' The forms keep the name of the checked option button, "opt_NKL1" to "opt_NKL3". Any other
    ''' text gives 0.
    ''' </summary>
    Public Function get_NKL(ByVal OptName As String) As Integer
        Return get_KlassenNr(OptName, "opt_NKL", 3)
    End Function

    ''' <summary>
    ''' "opt_LED1" (ständig) to "opt_LED5" (sehr kurz); any other text gives 0.
    ''' </summary>
    Public Function get_LED(ByVal OptName As String) As Integer
        Return get_KlassenNr(OptName, "opt_LED", 5)
    End Function

    Private Function get_KlassenNr(ByVal OptName As String, ByVal Praefix As String, ByVal MaxNr As Integer) As Integer
        Dim Nr As Integer
        If OptName Is Nothing OrElse Not OptName.StartsWith(Praefix) Then Return 0
        If Not Integer.TryParse(OptName.Substring(Praefix.Length), Nr) OrElse Nr < 1 OrElse Nr > MaxNr Then Return 0
        Return Nr
    End Function

    ''' <summary>
    ''' Characteristic values of strength class FKL_Index (FestigkeitenTeil1.IndexNr). b is the member
    ''' thickness in cm; it selects the thickness range of a panel (Teil2), the thickest range beyond
    ''' the table. An unknown class gives all zeros.
    ''' </summary>
    Public Function get_charFestigkeiten(ByVal FKL_Index As Integer, ByVal b As Single) As StatikCharakteristischeWerte
        Dim Werte As StatikCharakteristischeWerte
        Dim Tabelle As DataTable = get_NormTabelle("SELECT * FROM FestigkeitenTeil1 WHERE IndexNr=?;", FKL_Index)
        If Tabelle.Rows.Count = 0 Then Return Werte
        Dim Zeile As DataRow = Tabelle.Rows(0)
        Werte.MatGrpIndex = Zeile("IndexMatGrp")

        If Zeile("Teil2") Then
            Tabelle = get_NormTabelle("SELECT * FROM FestigkeitenTeil2 WHERE IndexNr=? ORDER BY t_bis;", FKL_Index)
            If Tabelle.Rows.Count = 0 Then Return Werte
            For Each Zeile In Tabelle.Rows
                If Zeile("t_bis") >= b * 10 Then Exit For
            Next
        End If

        Werte.f_mk = Zeile("f_mk") / 10
        Werte.f_t0k = Zeile("f_t0k") / 10
        Werte.f_t90k = Zeile("f_t90k") / 10
        Werte.f_c0k = Zeile("f_c0k") / 10
        Werte.f_c90k = Zeile("f_c90k") / 10
        Werte.f_vk = Zeile("f_vk") / 10
        Werte.E_0mean = Zeile("E_0mean") / 10
        Werte.E_005 = Zeile("E_005") / 10
        Werte.ROH = Zeile("ROH")
        Return Werte
    End Function

    ''' <summary>
    ''' Minimum member thickness in cm of material group MatIndex (MaterialKlassen.Mindestdicke); 0
    ''' for an unknown group.
    ''' </summary>
    Public Function get_MaterialMindestdicke(ByVal MatIndex As Integer) As Single
        Dim Tabelle As DataTable = get_NormTabelle("SELECT Mindestdicke FROM MaterialKlassen WHERE IndexMatGrp=?;", MatIndex)
        If Tabelle.Rows.Count = 0 OrElse IsDBNull(Tabelle.Rows(0)("Mindestdicke")) Then Return 0
        Return Tabelle.Rows(0)("Mindestdicke")
    End Function

    Private Function get_NormTabelle(ByVal SQL As String, ByVal Wert As Integer) As DataTable
        Dim Cmd As New OleDb.OleDbCommand(SQL, DBCom.ConNormDB)
        Cmd.Parameters.AddWithValue("@Wert", Wert)
        Dim Adapter As New OleDb.OleDbDataAdapter()
        Adapter.SelectCommand = Cmd
        Dim Daten As New DataSet()
        DBCom.ConNormDB.Open()
        Adapter.Fill(Daten, "CurTable")
        DBCom.ConNormDB.Close()
        Return Daten.Tables("CurTable")
    End Function

End Module
