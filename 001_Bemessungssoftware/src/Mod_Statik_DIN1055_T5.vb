' Computes snow load values in one ByRef structure and builds a context menu from the load
' database. get_Schneelast_DIN1055T5_2005 derives sk from Zone and A and stores it scaled by
' 1/10000. It runs DF_1, DF_2 and then DF_M (whose pitch is the mean of the other two) through
' SchneelastTeilflaechen. Finally it derives the extra coefficients and lengths from the geometry
' fields. The caller must fill Zone, A, the pitches, snow guard data, heights and widths first,
' because every result is computed from them. LoadContextMenu works independently of the load
' calculation.
Imports MyDBCom

Module Mod_Statik_DIN1055_T5

    ''' <summary>
    ''' Serves as both input and output: geometry is set by the caller, while sk, mue3, mueW, mueS,
    ''' ls and each surface's results are written by get_Schneelast_DIN1055T5_2005.
    ''' </summary>
    Public Structure StatikParameterDIN1055T5_2005

        Public DachformID As Integer
        Public Zone As String
        Public A As Single

        Public sk As Single

        Public DF_1 As StatikParameterDIN1055T5_2005_Teilflaechen
        Public DF_2 As StatikParameterDIN1055T5_2005_Teilflaechen
        Public DF_M As StatikParameterDIN1055T5_2005_Teilflaechen

        Public mue3 As Single
        Public mue4 As Single
        Public mueW As Single
        Public mueS As Single

        Public b_Tonnendach As Single
        Public b1 As Single
        Public b2 As Single
        Public h_TraufFirst As Single
        Public h_Hoehensprung As Single
        Public h_Aufbau As Single
        Public ls As Single

    End Structure

    ''' <summary>
    ''' ALFA_Grad, Schneefanggitter and b_Fanggitter are inputs; mue1, mue2, si, Se and Fs are set
    ''' by SchneelastTeilflaechen.
    ''' </summary>
    Public Structure StatikParameterDIN1055T5_2005_Teilflaechen
        Public ALFA_Grad As Single
        Public mue1 As Single
        Public mue2 As Single
        Public si As Single
        Public Schneefanggitter As Boolean
        Public b_Fanggitter As Single
        Public Se As Single
        Public Fs As Single
    End Structure
    ''' <summary>
    ''' Berechnung der Schneelasten nach DIN 1055 T5 2005
    ''' </summary>
    Public Sub get_Schneelast_DIN1055T5_2005(ByRef Schnee As StatikParameterDIN1055T5_2005)


        ' The other formulas multiply sk back by 10000. Example: Zone "2" with A 300 gives 0.25 +
        ' 1.91*(440/760)² ≈ 0.890, above the 0.85 floor, so sk = 0.0000890.
        Schnee.sk = get_sk(Schnee.Zone, Schnee.A) / 10000.0F

        SchneelastTeilflaechen(Schnee.sk, Schnee.DF_1)
        SchneelastTeilflaechen(Schnee.sk, Schnee.DF_2)

        ' The mean is taken before DF_M is computed. For example, pitches of 20 and 40 give 30.
        Schnee.DF_M.ALFA_Grad = (Schnee.DF_1.ALFA_Grad + Schnee.DF_2.ALFA_Grad) / 2

        SchneelastTeilflaechen(Schnee.sk, Schnee.DF_M)

        ' Overwrites the mue2 that SchneelastTeilflaechen just set for DF_M. With h_TraufFirst 300
        ' and sk*10000 = 0.89, the cap is 6/0.89 + 0.8 ≈ 7.5, so 1.6 stays.
        Schnee.DF_M.mue2 = Math.Min(Schnee.DF_M.mue2, (2.0F * (Schnee.h_TraufFirst / 100.0F)) / (Schnee.sk * 10000.0F) + Schnee.DF_M.mue1)
        ' The two branches meet at a ratio of 0.18, where 0.2 + 1.8 = 2.0. A ratio of 0.1 gives
        ' 1.2.
        If Schnee.h_TraufFirst / Schnee.b_Tonnendach < 0.18 Then
            Schnee.mue3 = 0.2 + (10.0F * Schnee.h_TraufFirst / Schnee.b_Tonnendach)
        Else
            Schnee.mue3 = 2.0
        End If
        If Schnee.DF_1.ALFA_Grad <= 15 Then
            Schnee.mueS = 0.0
        Else
            Schnee.mueS = 0.5 * Schnee.DF_1.mue1
        End If
        Schnee.mueW = Math.Min((Schnee.b1 + Schnee.b2) / (2.0F * Schnee.h_Hoehensprung), (2.0F * (Schnee.h_Hoehensprung / 100.0F)) / (Schnee.sk * 10000.0F))
        ' 2*h_Hoehensprung/100 is clamped to 5..15: 400 gives 8, 200 gives 5 and 1000 gives 15.
        Schnee.ls = Math.Min(Math.Max((2.0F * Schnee.h_Hoehensprung) / 100.0F, 5.0F), 15.0F)


    End Sub

    ''' <summary>
    ''' Zone is compared as an exact string, so an unlisted value such as "1A" reaches End Function
    ''' and returns 0. Each formula is floored at its zone minimum: Zone "1" with A 0 gives max(0.19
    ''' + 0.91*0.034, 0.65) = 0.65.
    ''' </summary>
    Private Function get_sk(ByVal SchneelastZone As String, ByVal A As Single) As Single
        Select Case SchneelastZone
            Case "1" : Return CSng(Math.Max(0.19 + (0.91 * ((A + 140.0F) / 760.0F) ^ 2.0), 0.65))
            Case "1a" : Return CSng(Math.Max(1.25 * (0.19 + (0.91 * ((A + 140.0F) / 760.0F) ^ 2.0)), 0.81))
            Case "2" : Return CSng(Math.Max(0.25 + (1.91 * ((A + 140.0F) / 760.0F) ^ 2.0), 0.85))
            Case "2a" : Return CSng(Math.Max(1.25 * (0.25 + (1.91 * ((A + 140.0F) / 760.0F) ^ 2.0)), 1.06))
            Case "3" : Return CSng(Math.Max(0.31 + (2.91 * ((A + 140.0F) / 760.0F) ^ 2.0), 1.1))
        End Select
    End Function

    ''' <summary>
    ''' The form coefficients must come first, because si depends on mue1. Example: sk 0.0000890
    ''' with mue1 0.8 gives si*10000 = 0.712 and Se = 0.712²/3/100 ≈ 0.00169. With b_Fanggitter 1
    ''' and a pitch of 30, Fs = 0.712*1*0.5 = 0.356, since the *100 and /100 cancel.
    ''' </summary>
    Public Sub SchneelastTeilflaechen(ByVal sk As Single, ByRef TeilFlaeche As StatikParameterDIN1055T5_2005_Teilflaechen)

        get_DachflaechenFormbeiwerte(TeilFlaeche)

        TeilFlaeche.si = sk * TeilFlaeche.mue1
        TeilFlaeche.Se = ((TeilFlaeche.si * 10000.0F) ^ 2.0) / 3.0 / 100.0

        TeilFlaeche.Fs = TeilFlaeche.si * 10000.0F * TeilFlaeche.b_Fanggitter * 100.0F * (Math.Sin(TeilFlaeche.ALFA_Grad * Math.PI / 180.0)) / 100.0


    End Sub

    ''' <summary>
    ''' mue1 stays at 0.8 up to 30 and falls linearly to 0 at 60, so a pitch of 45 gives 0.4. mue2
    ''' rises from 0.8 to 1.6 over 0..30. A snow guard lifts both to at least 0.8.
    ''' </summary>
    Private Sub get_DachflaechenFormbeiwerte(ByRef Flaeche As StatikParameterDIN1055T5_2005_Teilflaechen)
        If Flaeche.ALFA_Grad <= 30.0 Then
            Flaeche.mue1 = 0.8
            Flaeche.mue2 = 0.8 + (0.8 * Flaeche.ALFA_Grad / 30.0)
        ElseIf Flaeche.ALFA_Grad <= 60.0 Then
            Flaeche.mue1 = 0.8 * (60.0F - Flaeche.ALFA_Grad) / 30.0
            Flaeche.mue2 = 1.6
        Else
            Flaeche.mue1 = 0.0
            Flaeche.mue2 = 1.6
        End If
        If Flaeche.Schneefanggitter Then
            Flaeche.mue1 = Math.Max(0.8, Flaeche.mue1)
            Flaeche.mue2 = Math.Max(0.8, Flaeche.mue2)
        End If

    End Sub

    ''' <summary>
    ''' Rebuilds the menu as three nested levels from table T5. The items only carry text, and no
    ''' handlers are attached here.
    ''' </summary>
    Public Sub LoadContextMenu(ByVal CurContextMenu As ContextMenu)

        CurContextMenu.MenuItems.Clear()

        Dim DT_Lev01, DT_Lev02, DT_Lev03 As New DataTable
        Dim sCmd As String
        Dim Lev01Row, Lev02Row, Lev03Row As DataRow
        Dim Level01 As MenuItem
        Dim Level02 As MenuItem
        Dim Level03 As MenuItem
        Dim Lev01ID, Lev02ID As String

        Dim CurT5Tablename = "T5"

        ' The ON clause names T5 directly, so CurT5Tablename has to stay "T5" for the join to
        ' match.
        sCmd = "SELECT Lev01.Lev01Text, " & CurT5Tablename & ".* FROM " & CurT5Tablename & " INNER JOIN Lev01 ON T5.Lev01ID = Lev01.Lev01ID WHERE Lev02ID=1;"
        DT_Lev01 = DBCommands.getDataTableFromDB(sCmd, DBCom.ConNormLastannahmenDB)

        For Each Lev01Row In DT_Lev01.Rows
            Level01 = CurContextMenu.MenuItems.Add(Lev01Row("Lev01Text"))


            Lev01ID = Lev01Row("Lev01ID").ToString
            ' Second-level rows for one Lev01ID are limited to Lev03ID 1 or Null, so each Lev02
            ' entry appears once, sorted by Lev02Text.
            sCmd = "SELECT * FROM " & CurT5Tablename & " WHERE (Lev01ID=" & Lev01ID & " AND (Lev03ID = 1 OR (Lev03ID Is Null))) ORDER BY Lev02Text;"
            DT_Lev02 = DBCommands.getDataTableFromDB(sCmd, DBCom.ConNormLastannahmenDB)
            For Each Lev02Row In DT_Lev02.Rows
                If DT_Lev02.Rows.Count <> 0 Then
                    Level02 = Level01.MenuItems.Add(Lev02Row("Lev02Text"))


                    Lev02ID = Lev02Row("Lev02ID").ToString
                    ' Third-level rows use the same pattern one level deeper: they are filtered by
                    ' both parent IDs and by Lev04ID 1 or Null.
                    sCmd = "SELECT * FROM " & CurT5Tablename & " WHERE (Lev01ID=" & Lev01ID & " AND Lev02ID=" & Lev02ID & " AND (Lev04ID = 1 OR (Lev04ID Is Null))) ORDER BY Lev03Text;"
                    DT_Lev03 = DBCommands.getDataTableFromDB(sCmd, DBCom.ConNormLastannahmenDB)
                    For Each Lev03Row In DT_Lev03.Rows
                        If DT_Lev03.Rows.Count <> 0 Then
                            Level03 = Level02.MenuItems.Add(Lev03Row("Lev03Text"))
                        End If
                    Next

                End If
            Next

        Next


    End Sub


End Module
