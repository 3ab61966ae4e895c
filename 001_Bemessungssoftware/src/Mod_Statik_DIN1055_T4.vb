' Provides the wind load inputs: a height class, a hard-coded velocity pressure table and two ways
' of filling a StatikParameterWindbeiwerte set. get_cpWerte sets the scalar coefficients from step
' rules on DN alone. get_cpe_Werte instead reads the rows for one roof form from the norm database
' and interpolates them over DN. It then calls the get_cpe_* helpers, which reduce the 11-entry
' arrays to Normal, Rand, Eck, Sog and Druck. get_HoehenID returns the 1..3 class that
' get_Geschwindigkeitsdruck takes as HoehenID.
Imports MyDBCom
Imports AllgemeineRoutinen

Module Mod_Statik_DIN1055_T4
    Public Structure StatikParameterWindParameter
        Public qWind As Single
        Public cpWerte As StatikParameterWindbeiwerte
    End Structure

    ''' <summary>
    ''' The scalar fields are filled either by get_cpWerte or by the get_cpe_* helpers.
    ''' get_cpe_Werte sizes both arrays to indices 0..10, and the helpers read them by fixed index.
    ''' </summary>
    Public Structure StatikParameterWindbeiwerte
        Public Druck As Single
        Public Sog As Single
        Public Rand As Single
        Public Eck As Single
        Public Normal As Single
        Public c_pe01() As Single
        Public c_pe10() As Single
    End Structure

    ''' <summary>
    ''' Both bounds are inclusive: 10.0 gives 1, 12 gives 2 and 18.5 gives 3. Zero or negative
    ''' heights also give 1.
    ''' </summary>
    Public Function get_HoehenID(ByVal CurHeight As Single) As Integer
        If CurHeight <= 10.0 Then : Return 1
        ElseIf CurHeight <= 18.0 Then : Return 2
        Else : Return 3
        End If
    End Function

    ''' <summary>
    ''' Druck jumps at DN 25, from 0 below it to 0.02*(25-10) = 0.3. At DN 40 it is 0.6, and it
    ''' reaches 0.8 at DN 50, where the Else value continues without a step. Sog is fixed, and Rand
    ''' and Eck fall to 0 above DN 35.
    ''' </summary>
    Public Sub get_cpWerte(ByVal DN As Single, ByRef cp As StatikParameterWindbeiwerte)
        Select Case DN
            Case Is < 25 : cp.Druck = 0.0
            Case Is <= 50 : cp.Druck = 2.0 / 100.0 * (DN - 10.0F)
            Case Else : cp.Druck = 0.8
        End Select
        cp.Sog = -0.6
        Select Case DN
            Case Is <= 25 : cp.Rand = -1.2 : cp.Eck = -1.4
            Case Is <= 35 : cp.Rand = -0.5 : cp.Eck = -0.7
            Case Else : cp.Rand = 0.0 : cp.Eck = 0.0
        End Select
    End Sub

    ''' <summary>
    ''' WLZ 1 ignores StandortID, while WLZ 2 and 3 only distinguish StandortID 1 from any other
    ''' value. For example, WLZ 3 with StandortID 2 and HoehenID 2 gives 1.2. Any combination
    ''' without a Return, such as WLZ 5 or HoehenID 4, reaches End Function and yields 0, the same
    ''' as the explicit 0 for WLZ 4, site 3, heights 2 and 3.
    ''' </summary>
    Public Function get_Geschwindigkeitsdruck(ByVal WLZ As Integer, ByVal StandortID As Integer, ByVal HoehenID As Integer) As Single
        Select Case WLZ
            Case 1
                Select Case HoehenID
                    Case 1 : Return 0.5
                    Case 2 : Return 0.65
                    Case 3 : Return 0.75
                End Select
            Case 2
                If StandortID = 1 Then
                    Select Case HoehenID
                        Case 1 : Return 0.65
                        Case 2 : Return 0.8
                        Case 3 : Return 0.9
                    End Select
                Else
                    Select Case HoehenID
                        Case 1 : Return 0.85
                        Case 2 : Return 1.0
                        Case 3 : Return 1.1
                    End Select
                End If
            Case 3
                If StandortID = 1 Then
                    Select Case HoehenID
                        Case 1 : Return 0.8
                        Case 2 : Return 0.95
                        Case 3 : Return 1.1
                    End Select
                Else
                    Select Case HoehenID
                        Case 1 : Return 1.05
                        Case 2 : Return 1.2
                        Case 3 : Return 1.3
                    End Select
                End If
            Case 4
                Select Case StandortID
                    Case 1
                        Select Case HoehenID
                            Case 1 : Return 0.95
                            Case 2 : Return 1.15
                            Case 3 : Return 1.3
                        End Select
                    Case 2
                        Select Case HoehenID
                            Case 1 : Return 1.25
                            Case 2 : Return 1.4
                            Case 3 : Return 1.55
                        End Select
                    Case 3
                        Select Case HoehenID
                            Case 1 : Return 1.4
                            Case 2 : Return 0
                            Case 3 : Return 0
                        End Select
                End Select
        End Select
    End Function

    Public Sub get_cpe_Werte(ByVal DN As Single, ByVal DachFormID As Integer, ByRef cpe As StatikParameterWindbeiwerte)
        Dim i2 As Integer
        Dim curRow As DataRow
        Dim upperRow As DataRow
        Dim i3 As Integer
        Dim c1 As Single
        Dim c2 As Single

        ' Both arrays are reset to 11 zeros on every call. An empty query result therefore leaves
        ' all coefficients at 0, and the helpers derive 0 from them.
        ReDim cpe.c_pe01(10) : ReDim cpe.c_pe10(10)

        ' The ascending ORDER BY DN is required by the scan below, which treats the previous row
        ' as the lower bracket of the requested DN.
        Dim SearchString = "SELECT * FROM Tab_DIN1055_cp" & " WHERE Dachform=" & DachFormID & " ORDER BY DN;"
        Dim dt = DBCommands.getDataTableFromDB(SearchString, DBCom.ConNormDB)

        For Each curRow In dt.Rows
            i2 = i2 + 1
            ' The first row whose DN reaches the requested value ends the scan. If no earlier row
            ' exists, the requested DN is at or below the smallest table DN, and that row's values
            ' are copied unchanged.
            If curRow.Item("DN") >= DN Then
                If IsNothing(upperRow) Then
                    For i3 = 0 To 10
                        cpe.c_pe10(i3) = CSng(curRow.Item("c_pe" & i3 & "_10"))
                        cpe.c_pe01(i3) = CSng(curRow.Item("c_pe" & i3 & "_01"))
                    Next
                Else
                    For i3 = 0 To 10
                        c2 = CSng(upperRow.Item("c_pe" & i3 & "_10"))
                        c1 = CSng(curRow.Item("c_pe" & i3 & "_10"))
                        ' Linear interpolation between upperRow (smaller DN) and curRow happens
                        ' only when both signs match. Math.Sign(0) is 0, so a zero paired with a
                        ' nonzero value takes the Else branch. Example: -0.9 at DN 15 and -0.5 at
                        ' DN 30, requested DN 20, gives -0.9 + 0.4*5/15 ≈ -0.767.
                        If Math.Sign(c2) = Math.Sign(c1) Then
                            cpe.c_pe10(i3) = c2 + ((c1 - c2) * (DN - upperRow.Item("DN"))) / (curRow.Item("DN") - upperRow.Item("DN"))
                        Else
                            ' With differing signs, c_pe10 keeps the Max of the two values, while
                            ' c_pe01 further down keeps the Min.
                            cpe.c_pe10(i3) = AllgemeineRoutinenClass.Max(c1, c2)
                        End If


                        c2 = CSng(upperRow.Item("c_pe" & i3 & "_01"))
                        c1 = CSng(curRow.Item("c_pe" & i3 & "_01"))
                        If Math.Sign(c2) = Math.Sign(c1) Then
                            cpe.c_pe01(i3) = c2 + ((c1 - c2) * (DN - upperRow.Item("DN"))) / (curRow.Item("DN") - upperRow.Item("DN"))
                        Else
                            cpe.c_pe01(i3) = AllgemeineRoutinenClass.Min(c1, c2)
                        End If
                    Next
                End If
                Exit For
            Else
                upperRow = curRow
                ' Every row's DN lies below the requested one, so the last row's values are kept
                ' as they are, without extrapolation.
                If i2 = dt.Rows.Count Then
                    For i3 = 0 To 10
                        cpe.c_pe10(i3) = CSng(curRow.Item("c_pe" & i3 & "_10"))
                        cpe.c_pe01(i3) = CSng(curRow.Item("c_pe" & i3 & "_01"))
                    Next
                End If
            End If

        Next

        ' The three c_pe01 helpers do not depend on each other. get_cpe_MIN and get_cpe_MAX
        ' replace whatever Sog and Druck held before with values taken from c_pe10.
        get_cpe_Normal(DachFormID, cpe)
        get_cpe_Rand(DachFormID, cpe)
        get_cpe_Eck(DachFormID, cpe)
        get_cpe_MIN(cpe)
        get_cpe_MAX(cpe)


    End Sub


    ''' <summary>
    ''' Applies the Min to a roof-form-specific subset of c_pe01 indices. Any other DachFormID
    ''' leaves Rand unchanged and returns its current value, and the same holds for Eck and Normal
    ''' below.
    ''' </summary>
    Public Function get_cpe_Rand(ByVal DachFormID As Integer, ByRef cpe As StatikParameterWindbeiwerte) As Single
        Select Case DachFormID
            Case Tab_DIN1055T4_cp_DachformenID.SattelDach : cpe.Rand = AllgemeineRoutinenClass.Min(cpe.c_pe01(1), cpe.c_pe01(2), cpe.c_pe01(3), cpe.c_pe01(4), cpe.c_pe01(6), cpe.c_pe01(7), cpe.c_pe01(8))
            Case Tab_DIN1055T4_cp_DachformenID.VollWalm : cpe.Rand = AllgemeineRoutinenClass.Min(cpe.c_pe01(1), cpe.c_pe01(4), cpe.c_pe01(8), cpe.c_pe01(2), cpe.c_pe01(5), cpe.c_pe01(9), cpe.c_pe01(10))
        End Select
        Return cpe.Rand
    End Function
    Public Function get_cpe_Eck(ByVal DachFormID As Integer, ByRef cpe As StatikParameterWindbeiwerte) As Single
        Select Case DachFormID
            Case Tab_DIN1055T4_cp_DachformenID.SattelDach : cpe.Eck = AllgemeineRoutinenClass.Min(cpe.c_pe01(0), cpe.c_pe01(2), cpe.c_pe01(3), cpe.c_pe01(4), cpe.c_pe01(5), cpe.c_pe01(8))
            Case Tab_DIN1055T4_cp_DachformenID.VollWalm : cpe.Eck = AllgemeineRoutinenClass.Min(cpe.c_pe01(0), cpe.c_pe01(2), cpe.c_pe01(3), cpe.c_pe01(5), cpe.c_pe01(6), cpe.c_pe01(7), cpe.c_pe01(10))
        End Select
        Return cpe.Eck
    End Function
    Public Function get_cpe_Normal(ByVal DachFormID As Integer, ByRef cpe As StatikParameterWindbeiwerte) As Single
        Select Case DachFormID
            Case Tab_DIN1055T4_cp_DachformenID.SattelDach : cpe.Normal = AllgemeineRoutinenClass.Min(cpe.c_pe01(2), cpe.c_pe01(3), cpe.c_pe01(7), cpe.c_pe01(8))
            Case Tab_DIN1055T4_cp_DachformenID.VollWalm : cpe.Normal = AllgemeineRoutinenClass.Min(cpe.c_pe01(2), cpe.c_pe01(5), cpe.c_pe01(9), cpe.c_pe01(10))
        End Select
        Return cpe.Normal
    End Function

    ''' <summary>
    ''' Zero entries count as empty and are skipped, and the first nonzero entry seeds c1. Example:
    ''' {0, -0.5, 0.2, -1.1, 0…} gives -1.1. If all entries are zero, Sog becomes 0.
    ''' </summary>
    Public Function get_cpe_MIN(ByRef cpe As StatikParameterWindbeiwerte) As Single
        Dim iM As Integer
        Dim c1 As Single
        For iM = 0 To 10
            If cpe.c_pe10(iM) <> 0 And c1 = 0 Then c1 = cpe.c_pe10(iM)
            If cpe.c_pe10(iM) <> 0 And c1 > cpe.c_pe10(iM) Then
                c1 = cpe.c_pe10(iM)
            End If
        Next
        cpe.Sog = c1
        Return c1
    End Function
    ''' <summary>
    ''' Mirrors get_cpe_MIN with the largest nonzero entry. If every nonzero entry is negative,
    ''' Druck ends up negative: {-1.2, -0.4} gives -0.4.
    ''' </summary>
    Public Function get_cpe_MAX(ByRef cpe As StatikParameterWindbeiwerte) As Single
        Dim iM As Integer
        Dim c1 As Single
        For iM = 0 To 10
            If cpe.c_pe10(iM) <> 0 And c1 = 0 Then c1 = cpe.c_pe10(iM)
            If cpe.c_pe10(iM) <> 0 And c1 < cpe.c_pe10(iM) Then
                c1 = cpe.c_pe10(iM)
            End If
        Next
        cpe.Druck = c1
        Return c1
    End Function

End Module
