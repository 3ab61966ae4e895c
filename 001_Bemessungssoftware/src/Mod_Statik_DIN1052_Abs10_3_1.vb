Imports System.Math
Imports MyDBCom.DBCommands
Imports AllgemeineRoutinen

Module Mod_Statik_DIN1052_Abs10_3_1

    Public Structure StatikDIN1052Abs10_3_1
        Dim lamda As Single
        Dim lamda_relc As Single 'Schlankheitsgrad
        Dim k As Single
        Dim k_c As Single 'Abminderunsfaktor bei Druckbeanspruchung, z.B. Knicken
        Dim BETA_c As Single 'Influence of initial crokedness
    End Structure

    ''' <summary>
    ''' cNW.lamda must be set before the call; BETA_c, lamda_relc, k and k_c are overwritten.
    ''' </summary>
    Public Sub get_ParaDIN1052Abs10_3_1(ByVal charWerte As StatikCharakteristischeWerte, ByRef cNW As StatikDIN1052Abs10_3_1)
        'Der Beiwert BETA_c kann aus Tab. 14 oder Tab. 15 der DIN 1052-1988 enmommen werden. Er berücksichtigt den
        'Einfluss einer Anfangskrümmung.
        cNW.BETA_c = get_BETA_C_nach_DIN1052(charWerte.MatGrpIndex) 'Anfangskrümmung
        ' E_005 must be non-zero; e.g. lamda 100, f_c0k 21 and E_005 7400 give about 1.70.
        cNW.lamda_relc = cNW.lamda / PI * Sqrt(charWerte.f_c0k / charWerte.E_005) 'Seite 130f.
        cNW.k = 0.5 * (1 + cNW.BETA_c * (cNW.lamda_relc - 0.3) + cNW.lamda_relc ^ 2)
        ' Capped at 1, so a stocky member never gets a factor above full strength.
        cNW.k_c = AllgemeineRoutinenClass.Min(1, 1 / (cNW.k + Sqrt(cNW.k ^ 2 - cNW.lamda_relc ^ 2)))
    End Sub

    Private Function get_BETA_C_nach_DIN1052(ByVal IndexMatGrp As Integer) As Single
        Dim TableRow As DataRow
        'Write SELECT-String
        Dim SelectString As String
        ' IndexMatGrp is an Integer, so only digits are joined into the SQL.
        SelectString = "SELECT " & "BETA_KSL" &
                        " FROM " & "Materialklassen" &
                        " WHERE IndexMatGrp=" & IndexMatGrp & ";"
        Dim Tabelle As DataTable = getDataTableFromDB(SelectString, DBCom.ConNormDB)
        If Tabelle.Rows.Count > 0 Then TableRow = Tabelle.Rows(0)
        'get all Parameters
        If TableRow Is Nothing Then
            ' In a Single function Nothing becomes 0, so a missing material group yields BETA_c =
            ' 0.
            Return Nothing
        Else
            Return TableRow("BETA_KSL")
        End If
    End Function
End Module
