''' <summary>
''' Builds the inputs for a chain of members on one slope from a six-character system code and from
''' tabulated load rows. SystemDltGenerieren turns the code and LxStab into the nodes and members of
''' SystemDlt. GrundlastfaelleGenerieren numbers the node freedoms and sets up one unit vector per
''' freedom. The other routines read the rows of a LoadConfigControl and append entries to caller
''' arrays: member loads, one unit load case per position with the link string MyLinkLoadID, factors
''' that point to those cases, and point and trapezoid loads. EinheitslastfaelleVLastGenerieren must
''' run before GleichstreckenlastenGenerieren, which reads the link string it writes.
''' </summary>
Module Mod_StatikStDlt

    ''' <summary>
    ''' Character i of MyStatSys (1 to 6) is 1 where position i exists, and Val of any other
    ''' character is 0. LxStab holds the position lengths, with LxStab(0) read as the left overhang.
    ''' DN1_Rad is the slope in radians used for all node coordinates and load components.
    ''' </summary>
    Public Structure StatikBeamPropertiesDlt
        'Querschittsdaten
        Public MyStatSys As String
        ''' <summary>
        ''' Character j + 1 is the member number that EinzellastenGenerieren and
        ''' TrpezlastenGenerieren use for the position whose length is LxStab(j). It must be a digit
        ''' no greater than SystemDlt.nStaebe, because StabLasten is sized to that count.
        ''' </summary>
        Public MyLastStabNr As String
        ''' <summary>
        ''' Written by EinheitslastfaelleVLastGenerieren with one character per position 1 to 6: the
        ''' index of that position's unit load case, or 0 where the position is absent.
        ''' </summary>
        Public MyLinkLoadID As String
        Public LxStab() As Single
        ''' <summary>
        ''' Upper limit for load positions: the point and trapezoid routines stop reading rows at
        ''' the first row that lies beyond it.
        ''' </summary>
        Public LxGes As Single

        ''' <summary>
        ''' Count of numbered node freedoms; GrundlastfaelleGenerieren counts it on its own ByVal
        ''' copy of the structure.
        ''' </summary>
        Public SysFG As Integer
        ''' <summary>
        ''' Filled by SystemDltGenerieren; its node and member arrays are 1-based, and index 0 is
        ''' allocated but unused.
        ''' </summary>
        Public SystemDlt As Mod_Statik_VV_A.StatikVVSystemParameter

        Public DN1_Grad As Single
        Public DN2_Grad As Single
        Public DN3_Grad As Single
        Public DN_Schnee As Single
        Public DN1_Rad As Single

        Public tV As Single
        Public eSp As Single

        Public Querschnitt As Mod_Statik_StandardQuerschnittswerte.StatikParameterQuerschnitttswerte
        Public MatProp As Mod_MaterialVerwalten.PrivateMaterialeigenschaftenBauteil

    End Structure

    ''' <summary>
    ''' Position 2 is always a span, and positions 3 to 5 each add a span while their digits are 1
    ''' in an unbroken run. Positions 1 and 6 only affect the member types. Each node after the
    ''' first lies one member length further along the slope DN1_Rad.
    ''' </summary>
    Public Sub SystemDltGenerieren(ByRef BeamProperties As StatikBeamPropertiesDlt)

        BeamProperties.SystemDlt.nStaebe = 1
        BeamProperties.SystemDlt.nKnoten = 2

        ' Stops at the first digit that is not 1, so a later 1 is ignored: "011011" gives 2
        ' members and 3 nodes, and "011100" gives 3 members and 4 nodes.
        For i = 3 To 5

            If Val(Mid(BeamProperties.MyStatSys, i, 1)) = 1 Then
                BeamProperties.SystemDlt.nStaebe = BeamProperties.SystemDlt.nStaebe + 1
                BeamProperties.SystemDlt.nKnoten = BeamProperties.SystemDlt.nKnoten + 1
            Else
                Exit For
            End If
        Next

        ' The upper bounds equal the counts, so entries 1 to n are used and entry 0 keeps its
        ' default values.
        ReDim BeamProperties.SystemDlt.Knoten(BeamProperties.SystemDlt.nKnoten)
        ReDim BeamProperties.SystemDlt.vvStaebe(BeamProperties.SystemDlt.nStaebe)

        BeamProperties.SystemDlt.Knoten(1).ID = 1
        BeamProperties.SystemDlt.Knoten(1).KnotenNr = 1
        ' Node 1 is offset by LxStab(0) along the slope, so every node coordinate is measured from
        ' the start of the left overhang.
        BeamProperties.SystemDlt.Knoten(1).x = BeamProperties.LxStab(0) * Math.Cos(BeamProperties.DN1_Rad)
        BeamProperties.SystemDlt.Knoten(1).y = BeamProperties.LxStab(0) * Math.Sin(BeamProperties.DN1_Rad)
        ' Node 1 is the only node with H set; every node has V set and M cleared, which decides
        ' which freedoms GrundlastfaelleGenerieren numbers.
        BeamProperties.SystemDlt.Knoten(1).FG.H = 1
        BeamProperties.SystemDlt.Knoten(1).FG.V = 1
        BeamProperties.SystemDlt.Knoten(1).FG.M = 0

        Dim MyLastFeldNr As Integer = 2

        ' Each pass places node k and builds member k - 1 between nodes k - 1 and k, so node k
        ' must be set before KnotenK is assigned from it.
        For k = 2 To BeamProperties.SystemDlt.nKnoten

            BeamProperties.SystemDlt.Knoten(k).ID = k
            BeamProperties.SystemDlt.Knoten(k).KnotenNr = k
            BeamProperties.SystemDlt.Knoten(k).x = BeamProperties.SystemDlt.Knoten(k - 1).x + BeamProperties.LxStab(k - 1) * Math.Cos(BeamProperties.DN1_Rad)
            BeamProperties.SystemDlt.Knoten(k).y = BeamProperties.SystemDlt.Knoten(k - 1).y + BeamProperties.LxStab(k - 1) * Math.Sin(BeamProperties.DN1_Rad)
            BeamProperties.SystemDlt.Knoten(k).FG.H = 0
            BeamProperties.SystemDlt.Knoten(k).FG.V = 1
            BeamProperties.SystemDlt.Knoten(k).FG.M = 0

            'Knoten FG
            Select Case k - 1
                ' Type of the first member: 2 or 3 with a left overhang, 1 or 0 without one. The
                ' first value of each pair applies when a second span (digit 3) or a right
                ' overhang (digit 6) exists. This case is tested first, so a single-member system
                ' also lands here.
                Case 1

                    If Val(Mid(BeamProperties.MyStatSys, 1, 1)) = 1 Then
                        If Val(Mid(BeamProperties.MyStatSys, 3, 1)) = 1 Or _
                            Val(Mid(BeamProperties.MyStatSys, 6, 1)) = 1 Then

                            BeamProperties.SystemDlt.vvStaebe(k - 1).Grundstabtyp = 2

                        Else
                            BeamProperties.SystemDlt.vvStaebe(k - 1).Grundstabtyp = 3
                        End If

                    Else
                        If Val(Mid(BeamProperties.MyStatSys, 3, 1)) = 1 Or _
                            Val(Mid(BeamProperties.MyStatSys, 6, 1)) = 1 Then

                            BeamProperties.SystemDlt.vvStaebe(k - 1).Grundstabtyp = 1
                        Else
                            BeamProperties.SystemDlt.vvStaebe(k - 1).Grundstabtyp = 0
                        End If

                    End If

                ' The last member, when there are several, is type 2 with a right overhang and
                ' type 3 without one.
                Case BeamProperties.SystemDlt.nStaebe

                    If Val(Mid(BeamProperties.MyStatSys, 6, 1)) = 1 Then

                        BeamProperties.SystemDlt.vvStaebe(k - 1).Grundstabtyp = 2

                    Else
                        BeamProperties.SystemDlt.vvStaebe(k - 1).Grundstabtyp = 3

                    End If

                Case Else

                    ' Every inner member is type 2.
                    BeamProperties.SystemDlt.vvStaebe(k - 1).Grundstabtyp = 2

            End Select

            'Stäbe
            BeamProperties.SystemDlt.vvStaebe(k - 1).KnotenI = BeamProperties.SystemDlt.Knoten(k - 1)
            BeamProperties.SystemDlt.vvStaebe(k - 1).KnotenK = BeamProperties.SystemDlt.Knoten(k)

            ' Member k - 1 takes LxStab(k - 1), the same length used for its node coordinates, and
            ' shares the section and material of the whole chain.
            BeamProperties.SystemDlt.vvStaebe(k - 1).Laenge = BeamProperties.LxStab(k - 1)
            BeamProperties.SystemDlt.vvStaebe(k - 1).Neigung = BeamProperties.DN1_Rad
            BeamProperties.SystemDlt.vvStaebe(k - 1).Querschnitt = BeamProperties.Querschnitt

            BeamProperties.SystemDlt.vvStaebe(k - 1).MaterialParameter.Material = BeamProperties.MatProp.Material
            BeamProperties.SystemDlt.vvStaebe(k - 1).MaterialParameter.charWerte = BeamProperties.MatProp.charWerte

        Next


    End Sub

    ''' <summary>
    ''' Numbers the node freedoms in node order, H before V before M, and stores each number in the
    ''' node's H_ID, V_ID or M_ID. It then gives UnitLoads one entry per freedom, whose vector has 1
    ''' at its own index. With 4 nodes from SystemDltGenerieren, node 1 gets H 1 and V 2 and nodes 2
    ''' to 4 get V 3, 4 and 5, so SysFG is 5.
    ''' </summary>
    Public Sub GrundlastfaelleGenerieren(ByVal BeamProperties As StatikBeamPropertiesDlt, ByRef UnitLoads() As Mod_Statik_VV_A.StatikVVEinheitslastfaelle)

        'Knotenfreiheitsgradnummerierung
        BeamProperties.SysFG = 0

        'Anzahl der Freiheitsgrade bestimmen
        For k = 1 To BeamProperties.SystemDlt.nKnoten

            ' The IDs are written through the Knoten array, which the ByVal copy still shares with
            ' the caller, so they remain after return. SysFG reaches the caller only as
            ' UBound(UnitLoads).
            If BeamProperties.SystemDlt.Knoten(k).FG.H > 0 Then
                BeamProperties.SysFG = BeamProperties.SysFG + 1

                BeamProperties.SystemDlt.Knoten(k).FG.H_ID = BeamProperties.SysFG
            End If

            If BeamProperties.SystemDlt.Knoten(k).FG.V > 0 Then
                BeamProperties.SysFG = BeamProperties.SysFG + 1

                BeamProperties.SystemDlt.Knoten(k).FG.V_ID = BeamProperties.SysFG
            End If

            If BeamProperties.SystemDlt.Knoten(k).FG.M > 0 Then
                BeamProperties.SysFG = BeamProperties.SysFG + 1

                BeamProperties.SystemDlt.Knoten(k).FG.M_ID = BeamProperties.SysFG
            End If

        Next

        ' Index 0 stays unused; entries 1 to SysFG hold the unit vectors.
        ReDim UnitLoads(BeamProperties.SysFG)

        Dim i As Integer
        Dim j As Integer

        For i = 1 To BeamProperties.SysFG

            ' Each vector is sized SysFG + 1 and starts at zero, so setting element i gives column
            ' i of an identity matrix.
            ReDim UnitLoads(i).mtx_UnitLoad(BeamProperties.SysFG)

            UnitLoads(i).mtx_UnitLoad(i) = 1

        Next


    End Sub
    ''' <summary>
    ''' Turns each load row into member loads appended to MyLoads, which must already be allocated
    ''' because its UBound is read. LoadTyp picks the form: above 30 a point load at T(1), above 20
    ''' up to 30 a linear load from T(1),T(2) to T(4),T(5), and otherwise one constant value T(i)
    ''' per position i. Position starts run from 0 through the present positions only, each
    ''' advancing by LxStab(i - 1).
    ''' </summary>
    Public Sub StablastenGenerieren(ByVal BeamProperties As StatikBeamPropertiesDlt, ByVal CurLoadConfig As LoadConfig.LoadConfigControl, ByRef MyLoads() As StructurenDefinieren.SructurenDefInterface.PrivateStatikStablast)

        'Umsortierung der Lastbeschreibung nach Lastrichtungen
        'H,V,M,q,r,p,t 10000
        'Einzellast, Anfangs- und Endordinate k. lin., Anfangsmoment, 
        'TX, TY, TM, QX, QY, QZ, Temperatur(To + Tu); Querkraft V, n * MY, n * MZ


        'Last zu allererst pro Stab angeordnet, Lastkurve laden (ListIndex)
        'Dann je nach Lastart Laststab und Lastordinaten bilden

        Dim k As Integer
        Dim i As Integer, j As Integer
        Dim iStab As Integer

        Dim x1 As Single, x2 As Single

        Dim mx As Single
        Dim y1 As Single, y2 As Single

        Dim k2 As Integer
        Dim dx As Single
        Dim dy As Single
        Dim MyPosX As Single

        k2 = 0

        For k = 1 To CurLoadConfig.MyRowsCounter

            iStab = 0

            Select Case CurLoadConfig.MyTabLoadLine(k).LoadTyp

                Case Is > 30

                    'QZ, MY
                    x1 = Val(CurLoadConfig.MyTabLoadLine(k).T(1))
                    ' mx is where position i starts on the beam: the positions follow one another with their lengths LxStab.
                    mx = 0

                    For i = 1 To 6

                        If Val(Mid(BeamProperties.MyStatSys, i, 1)) = 1 Then

                            ' Position i lies on member i - 1 and an overhang on the member beside it, as in
                            ' EinheitslastfaelleVLastGenerieren: SystemDltGenerieren makes members of the spans only.
                            iStab = Math.Min(Math.Max(i - 1, 1), BeamProperties.SystemDlt.nStaebe)

                            ' Both ends are inclusive, and Exit For sends a point on a boundary to
                            ' the earlier position. For code "011100" with LxStab(1) = 4 and
                            ' LxStab(2) = 5, x1 = 6 fails position 2 (0 to 4) and matches position
                            ' 3 (4 to 9), giving member 2 at local coordinate 2.
                            If mx <= x1 And mx + BeamProperties.LxStab(i - 1) >= x1 Then

                                ReDim Preserve MyLoads(UBound(MyLoads) + 1)

                                k2 = UBound(MyLoads)

                                MyLoads(k2).LastBezeichnung = CurLoadConfig.MyTabLoadLine(k).T(0)
                                MyLoads(k2).KLED = CurLoadConfig.MyTabLoadLine(k).KLED_ListID
                                MyLoads(k2).Gruppe = CurLoadConfig.MyTabLoadLine(k).GrpID

                                MyLoads(k2).Direction = CurLoadConfig.MyTabLoadLine(k).LoadTyp

                                'y = ax + b
                                'bei lin. veränderlichen Lasten
                                MyLoads(k2).StabNr = iStab

                                ' This is the point's local coordinate on the member;
                                ' LastKoordinateRechts stays 0 for a point load.
                                MyLoads(k2).LastKoordinateLinks = Math.Max(0, x1 - mx)
                                MyLoads(k2).LastOrdinateLinks = Val(CurLoadConfig.MyTabLoadLine(k).T(2))

                                MyLoads(k2).LastKoordinateRechts = 0
                                MyLoads(k2).LastOrdinateRechts = 0

                                ' LastFaktor is -1 when the load value equals Val(T(7)) and 0
                                ' otherwise; the other two branches use the same test.
                                If MyLoads(k2).LastOrdinateLinks = Val(CurLoadConfig.MyTabLoadLine(k).T(7)) Then
                                    MyLoads(k2).LastFaktor = -1
                                Else
                                    MyLoads(k2).LastFaktor = 0
                                End If

                                MyLoads(k2).LastTyp = CurLoadConfig.MyTabLoadLine(k).LoadTyp

                                mx = mx + BeamProperties.SystemDlt.vvStaebe(iStab).Laenge

                                Exit For

                            End If

                            mx = mx + BeamProperties.LxStab(i - 1)

                        End If

                    Next

                Case Is > 20

                    x1 = Val(CurLoadConfig.MyTabLoadLine(k).T(1))
                    x2 = Val(CurLoadConfig.MyTabLoadLine(k).T(4))

                    ' If dx is 0 and a position overlaps, the Single division below gives infinite
                    ' or NaN ordinates instead of raising an error.
                    dx = x2 - x1

                    y1 = Val(CurLoadConfig.MyTabLoadLine(k).T(2))
                    y2 = Val(CurLoadConfig.MyTabLoadLine(k).T(5))

                    dy = y2 - y1

                    MyPosX = 0

                    For i = 1 To 6

                        If Val(Mid(BeamProperties.MyStatSys, i, 1)) = 1 Then

                            iStab = Math.Min(Math.Max(i - 1, 1), BeamProperties.SystemDlt.nStaebe)

                            ' The strict tests leave out a position that only touches an end of
                            ' the load. Each overlapping position gets the load clipped to it,
                            ' with ordinates taken from the global line: x1 = 2, x2 = 7, y1 = 1,
                            ' y2 = 6 over lengths 4 and 5 gives 2 to 4 with ordinates 1 to 3 on
                            ' the first, and 0 to 3 with ordinates 3 to 6 on the second.
                            If MyPosX < x2 And MyPosX + BeamProperties.LxStab(i - 1) > x1 Then

                                ReDim Preserve MyLoads(UBound(MyLoads) + 1)

                                k2 = UBound(MyLoads)

                                MyLoads(k2).LastBezeichnung = CurLoadConfig.MyTabLoadLine(k).T(0)
                                MyLoads(k2).KLED = CurLoadConfig.MyTabLoadLine(k).KLED_ListID
                                MyLoads(k2).Gruppe = CurLoadConfig.MyTabLoadLine(k).GrpID

                                MyLoads(k2).Direction = CurLoadConfig.MyTabLoadLine(k).LoadTyp

                                'y = ax + b
                                'bei lin. veränderlichen Lasten
                                MyLoads(k2).StabNr = iStab

                                MyLoads(k2).LastKoordinateLinks = Math.Max(0, x1 - MyPosX)
                                MyLoads(k2).LastOrdinateLinks = y1 + (MyLoads(k2).LastKoordinateLinks + MyPosX - x1) * dy / dx

                                MyLoads(k2).LastKoordinateRechts = Math.Min(BeamProperties.LxStab(i - 1), x2 - MyPosX)
                                MyLoads(k2).LastOrdinateRechts = y1 + (MyLoads(k2).LastKoordinateRechts + MyPosX - x1) * dy / dx

                                If MyLoads(k2).LastOrdinateLinks = Val(CurLoadConfig.MyTabLoadLine(k).T(7)) Then
                                    MyLoads(k2).LastFaktor = -1
                                Else
                                    MyLoads(k2).LastFaktor = 0
                                End If

                                MyLoads(k2).LastTyp = CurLoadConfig.MyTabLoadLine(k).LoadTyp

                            End If

                            ' Advances for every present position, matched or not, unlike the
                            ' point-load branch, which leaves at its match.
                            MyPosX = MyPosX + BeamProperties.LxStab(i - 1)

                        End If

                    Next

                    'ENDE 20er Lasten
                    'Gleichzeitig die punktulären Lasten
                Case Else

                    'H + V
                    For i = 1 To 6

                        If Val(Mid(BeamProperties.MyStatSys, i, 1)) = 1 Then

                            iStab = Math.Min(Math.Max(i - 1, 1), BeamProperties.SystemDlt.nStaebe)

                            ' Column T(i) holds the value for position i; a zero or non-numeric
                            ' entry adds nothing.
                            If Val(CurLoadConfig.MyTabLoadLine(k).T(i)) <> 0 Then

                                ReDim Preserve MyLoads(UBound(MyLoads) + 1)

                                k2 = UBound(MyLoads)

                                MyLoads(k2).LastBezeichnung = CurLoadConfig.MyTabLoadLine(k).T(0)
                                MyLoads(k2).KLED = CurLoadConfig.MyTabLoadLine(k).KLED_ListID
                                MyLoads(k2).Gruppe = CurLoadConfig.MyTabLoadLine(k).GrpID

                                MyLoads(k2).Direction = CurLoadConfig.MyTabLoadLine(k).LoadTyp

                                'y = ax + b
                                'bei lin. veränderlichen Lasten
                                MyLoads(k2).StabNr = iStab

                                MyLoads(k2).LastOrdinateLinks = Val(CurLoadConfig.MyTabLoadLine(k).T(i))
                                MyLoads(k2).LastOrdinateRechts = Val(CurLoadConfig.MyTabLoadLine(k).T(i))

                                MyLoads(k2).LastKoordinateLinks = 0
                                ' Both ordinates are the same value over member iStab from 0 to
                                ' its Laenge; for positions 1 and 6 this is the member they map
                                ' to.
                                MyLoads(k2).LastKoordinateRechts = BeamProperties.SystemDlt.vvStaebe(iStab).Laenge

                                If MyLoads(k2).LastOrdinateLinks = Val(CurLoadConfig.MyTabLoadLine(k).T(7)) Then
                                    MyLoads(k2).LastFaktor = -1
                                Else
                                    MyLoads(k2).LastFaktor = 0
                                End If


                                MyLoads(k2).LastTyp = CurLoadConfig.MyTabLoadLine(k).LoadTyp


                            End If

                        End If

                    Next

            End Select

        Next


    End Sub
    ''' <summary>
    ''' Appends one entry to BeamLoads per load row and leaves the entry's fields at their defaults;
    ''' BeamLoads must already be allocated.
    ''' </summary>
    Public Sub EinzellastfaelleGenerieren(ByVal BeamProperties As StatikBeamPropertiesDlt, ByVal CurLoadConfig As LoadConfig.LoadConfigControl, ByRef BeamLoads() As Mod_Statik_VV_A.StatikVVErgebnisseEinzellastfälle)
        'q
        Dim j As Integer
        Dim k As Integer
        Dim iStab As Integer

        'Following are based on element local system.
        'Assign given vertical load to the right element!

        For k = 1 To CurLoadConfig.MyRowsCounter

            'von Combis und Grundlastfällen
            ReDim Preserve BeamLoads(UBound(BeamLoads) + 1)

            Select Case CurLoadConfig.MyTabLoadLine(k).LoadTyp

                Case 0 To 30
                    'noch nichts
                Case 0 To 20
                    'noch nichts
                Case Else

            End Select

        Next

    End Sub
    ''' <summary>
    ''' Writes one unit load case per present position into BeamVLoads and records each position's
    ''' case index in MyLinkLoadID. Cases are numbered 0, 1, 2 and so on in position order.
    ''' BeamVLoads must already hold that many entries, each with StabLasten sized for the members
    ''' used, because nothing is resized here. For code "011100", positions 2, 3 and 4 get cases 0,
    ''' 1 and 2, and MyLinkLoadID becomes "001200".
    ''' </summary>
    Public Sub EinheitslastfaelleVLastGenerieren(ByRef BeamProperties As StatikBeamPropertiesDlt, ByRef BeamVLoads() As Mod_Statik_VV_A.StatikVVErgebnisseEinzellastfälle)
        'q
        Dim v As Integer
        ' k_Curr and k_1 start at 0. k_Curr counts the present positions handled so far, and k_1
        ' counts span positions 2 to 5, which makes it the member number of the latest span.
        Dim k_Curr As Integer
        Dim k_1 As Integer
        Dim k_All As Integer

        ' Cleared first so that the six characters appended below make up the whole string.
        BeamProperties.MyLinkLoadID = ""

        For k = 1 To 6

            If Val(Mid(BeamProperties.MyStatSys, k, 1)) = 1 Then

                'Following are based on element local system.
                'Assign given vertical load to the right element!

                v = k_Curr

                ' A left overhang acts on member 1 as end actions at its start. A unit load per
                ' length over L = LxStab(0) gives resultants L·sin and L·cos of the slope and a
                ' moment of cos·L²/2. With L = 2 on a flat slope, N is 0, F is 2 and M is 2.
                If k = 1 Then

                    'ABS. NX_NY_NG_Actual
                    BeamVLoads(v).StabLasten(1).N_i = 1 * BeamProperties.LxStab(0) * Math.Sin(BeamProperties.DN1_Rad)
                    BeamVLoads(v).StabLasten(1).aN_i = 0
                    BeamVLoads(v).StabLasten(1).bN_i = BeamProperties.LxStab(1)

                    'ABS. QX_QY_QG_Actual
                    BeamVLoads(v).StabLasten(1).F_i = 1 * Math.Cos(BeamProperties.DN1_Rad) * BeamProperties.LxStab(0)
                    BeamVLoads(v).StabLasten(1).aF_i = 0
                    BeamVLoads(v).StabLasten(1).bF_i = BeamProperties.LxStab(1)

                    'REL_MY_MZ_MG
                    BeamVLoads(v).StabLasten(1).M_i = 1 * Math.Cos(BeamProperties.DN1_Rad) * BeamProperties.LxStab(0) ^ 2 / 2
                    BeamVLoads(v).StabLasten(1).aM_i = 0
                    BeamVLoads(v).StabLasten(1).bM_i = BeamProperties.LxStab(1)

                ElseIf k = 6 Then

                    'ABS. NX_NY_NG_Actual
                    BeamVLoads(v).StabLasten(k_1).N_i = 1 * BeamProperties.LxStab(6) * Math.Sin(BeamProperties.DN1_Rad)
                    ' The right overhang acts on member k_1, the last span reached, at distance
                    ' LxStab(k_1) from its start. Its length is read from LxStab(6), and its
                    ' moment has the opposite sign to the left overhang's.
                    BeamVLoads(v).StabLasten(k_1).aN_i = BeamProperties.LxStab(k_1)
                    BeamVLoads(v).StabLasten(k_1).bN_i = 0

                    'ABS. QX_QY_QG_Actual
                    BeamVLoads(v).StabLasten(k_1).F_i = 1 * Math.Cos(BeamProperties.DN1_Rad) * BeamProperties.LxStab(6)
                    BeamVLoads(v).StabLasten(k_1).aF_i = BeamProperties.LxStab(k_1)
                    BeamVLoads(v).StabLasten(k_1).bF_i = 0

                    'REL_MY_MZ_MG
                    BeamVLoads(v).StabLasten(k_1).M_i = -1 * Math.Cos(BeamProperties.DN1_Rad) * BeamProperties.LxStab(6) ^ 2 / 2
                    BeamVLoads(v).StabLasten(k_1).aM_i = BeamProperties.LxStab(k_1)
                    BeamVLoads(v).StabLasten(k_1).bM_i = 0


                Else

                    ' The running count k_1 is the member of this span because spans follow one
                    ' another. The unit load is constant, with the slope's sine and cosine at both
                    ' ends, over length LxStab(k_1).
                    k_1 = k_1 + 1

                    'REL_NX_NY_NG_linear Singular Point Load

                    BeamVLoads(v).StabLasten(k_1).n__i = 1 * Math.Sin(BeamProperties.DN1_Rad)
                    BeamVLoads(v).StabLasten(k_1).an__i = 0
                    BeamVLoads(v).StabLasten(k_1).n__k = 1 * Math.Sin(BeamProperties.DN1_Rad)
                    BeamVLoads(v).StabLasten(k_1).bn__k = 0
                    BeamVLoads(v).StabLasten(k_1).cn = BeamProperties.LxStab(k_1)


                    'REL_QX_QY_QG_linear Singular Point Load

                    BeamVLoads(v).StabLasten(k_1).p_i = 1 * Math.Cos(BeamProperties.DN1_Rad)
                    BeamVLoads(v).StabLasten(k_1).ap_i = 0
                    BeamVLoads(v).StabLasten(k_1).p_k = 1 * Math.Cos(BeamProperties.DN1_Rad)
                    BeamVLoads(v).StabLasten(k_1).bp_k = 0
                    BeamVLoads(v).StabLasten(k_1).cp = BeamProperties.LxStab(k_1)


                End If

                'Allocate this linking array at totally first place (leftmost) the Elements number
                'to be linked... Each Element Nr stands for one boundary of a link.
                'Curr stab
                BeamProperties.MyLinkLoadID = BeamProperties.MyLinkLoadID & v.ToString("0")
                ' With at most six positions v stays below 6, so each position adds exactly one
                ' character.
                k_Curr = k_Curr + 1

            Else

                BeamProperties.MyLinkLoadID = BeamProperties.MyLinkLoadID & "0"

            End If

        Next

    End Sub

    ''' <summary>
    ''' Links each load row to the unit cases of EinheitslastfaelleVLastGenerieren, which must have
    ''' filled MyLinkLoadID first. For every position with a nonzero value it appends an entry that
    ''' scales case LinkID by that value. BeamLoads must already be allocated.
    ''' </summary>
    Public Sub GleichstreckenlastenGenerieren(ByVal BeamProperties As StatikBeamPropertiesDlt, ByVal CurLoadConfig As LoadConfig.LoadConfigControl, ByRef BeamLoads() As Mod_Statik_VV_A.StatikVVErgebnisseEinzellastfälle)

        Dim k As Integer
        Dim iStab As Integer
        Dim TempStr As Single


        For k = 1 To CurLoadConfig.MyRowsCounter


            ' An empty T(7) means factor 1; otherwise Val applies, so "0" or text yields 0 and
            ' drops the whole row.
            If CurLoadConfig.MyTabLoadLine(k).T(7) = "" Then
                TempStr = 1
            Else
                TempStr = Val(CurLoadConfig.MyTabLoadLine(k).T(7))
            End If

            For iStab = 1 To 6

                If TempStr * Val(CurLoadConfig.MyTabLoadLine(k).T(iStab)) <> 0 Then

                    ReDim Preserve BeamLoads(UBound(BeamLoads) + 1)

                    Dim p As Integer = UBound(BeamLoads)

                    ' Example: with T(7) empty, T(3) = 2.5 and MyLinkLoadID "001200", the entry
                    ' gets LinkFaktor 2.5 and LinkID 1, the case of position 3.
                    BeamLoads(p).LinkFaktor = TempStr * Val(CurLoadConfig.MyTabLoadLine(k).T(iStab))
                    BeamLoads(p).LinkID = Val(Mid(BeamProperties.MyLinkLoadID, iStab, 1))
                    BeamLoads(p).KLED_ID = CurLoadConfig.MyTabLoadLine(k).KLED_ID
                    BeamLoads(p).GrpID = CurLoadConfig.MyTabLoadLine(k).GrpID

                End If

            Next

        Next

    End Sub
    ''' <summary>
    ''' Appends one point-load entry per row, on the position whose running range from the start of
    ''' LxStab(0) contains T(1). The magnitude T(2), scaled by the T(7) factor, is split by the
    ''' slope into N_i and F_i for direction 0, or taken whole as F_i for direction 2. The entry's
    ''' StabLasten array has room for every member.
    ''' </summary>
    Public Sub EinzellastenGenerieren(ByVal BeamProperties As StatikBeamPropertiesDlt, ByVal CurLoadConfig As LoadConfig.LoadConfigControl, ByRef BeamLoads() As Mod_Statik_VV_A.StatikVVErgebnisseEinzellastfälle)
        Dim k As Integer
        Dim iStab As Integer
        Dim LastPos As Single
        Dim TempStr As Single
        Dim TempSingle As Single
        Dim j As Integer
        Dim sumX As Single = 0


        For k = 1 To CurLoadConfig.MyRowsCounter

            If CurLoadConfig.MyTabLoadLine(k).T(7) = "" Then
                TempStr = 1
            Else
                TempStr = Val(CurLoadConfig.MyTabLoadLine(k).T(7))
            End If

            TempSingle = Val(CurLoadConfig.MyTabLoadLine(k).T(1))

            ' Exit For leaves the row loop, so this row and every later row are skipped.
            If TempSingle > BeamProperties.LxGes Then Exit For

            sumX = 0


            ' Finds the first position whose running end reaches x; if none does, the loop ends
            ' with j = 6 and sumX equal to the total of LxStab(0 to 5).
            For j = 0 To 5

                sumX = sumX + BeamProperties.LxStab(j)

                If TempSingle <= sumX Then Exit For

            Next

            ReDim Preserve BeamLoads(UBound(BeamLoads) + 1)

            Dim p As Integer = UBound(BeamLoads)
            ReDim BeamLoads(p).StabLasten(BeamProperties.SystemDlt.nStaebe)

            ' The last digit of the load type is its direction: 1 vertical (case HN), 2 normal to the member (case MG).
            BeamLoads(p).Direction = If(CurLoadConfig.MyTabLoadLine(k).LoadTyp Mod 10 = 2, 2, 0)

            Select Case BeamLoads(p).Direction

                Case 0
                    'HN
                    Dim h As Integer
                    ' LxStab(j) is position j + 1, whose member number is that character of
                    ' MyLastStabNr. It is converted implicitly to Integer; a non-digit raises
                    ' InvalidCastException.
                    h = Mid(BeamProperties.MyLastStabNr, j + 1, 1)
                    ' The sine part of the slope goes to N_i and the cosine part to F_i.
                    BeamLoads(p).StabLasten(h).N_i = TempStr * Val(CurLoadConfig.MyTabLoadLine(k).T(2)) * Math.Sin(BeamProperties.DN1_Rad)
                    BeamLoads(p).StabLasten(h).F_i = TempStr * Val(CurLoadConfig.MyTabLoadLine(k).T(2)) * Math.Cos(BeamProperties.DN1_Rad)

                Case 1
                    'VN
                    Dim h As Integer
                    h = Mid(BeamProperties.MyLastStabNr, j + 1, 1)
                    BeamLoads(p).StabLasten(h).N_i = -TempStr * Val(CurLoadConfig.MyTabLoadLine(k).T(2)) * Math.Cos(BeamProperties.DN1_Rad)
                    BeamLoads(p).StabLasten(h).F_i = TempStr * Val(CurLoadConfig.MyTabLoadLine(k).T(2)) * Math.Sin(BeamProperties.DN1_Rad)

                Case 2
                    'MG

                    Dim h As Integer
                    h = Mid(BeamProperties.MyLastStabNr, j + 1, 1)
                    BeamLoads(p).StabLasten(h).F_i = TempStr * Val(CurLoadConfig.MyTabLoadLine(k).T(2))

            End Select

            Dim j2 As Integer
            j2 = Mid(BeamProperties.MyLastStabNr, j + 1, 1)

            ' b is the distance from the load to the end of the position and a the distance to its
            ' start: LxStab 1, 4, 5 with x = 3 stops at j = 1 with sumX 5, so b = 2 and a = 2.
            BeamLoads(p).StabLasten(j2).bN_i = sumX - TempSingle
            BeamLoads(p).StabLasten(j2).aN_i = BeamProperties.LxStab(j) - BeamLoads(p).StabLasten(j2).bN_i
            BeamLoads(p).StabLasten(j2).bF_i = sumX - TempSingle
            BeamLoads(p).StabLasten(j2).aF_i = BeamProperties.LxStab(j) - BeamLoads(p).StabLasten(j2).bF_i

            BeamLoads(p).KLED_ID = CurLoadConfig.MyTabLoadLine(k).KLED_ID
            BeamLoads(p).GrpID = CurLoadConfig.MyTabLoadLine(k).GrpID

        Next


    End Sub
    ''' <summary>
    ''' Appends one entry per position touched by the range T(1) to T(4) of each row. Each entry
    ''' carries the T(2) value, scaled by the T(7) factor and split by direction as for a point
    ''' load, on the member named in MyLastStabNr.
    ''' </summary>
    Public Sub TrpezlastenGenerieren(ByVal BeamProperties As StatikBeamPropertiesDlt, ByVal CurLoadConfig As LoadConfig.LoadConfigControl, ByRef BeamLoads() As Mod_Statik_VV_A.StatikVVErgebnisseEinzellastfälle)
        Dim k As Integer
        Dim iStab As Integer
        Dim LastPos As Single
        Dim TempStr As Single
        Dim TempSingle As Single
        Dim TempSingle2 As Single
        Dim j As Integer
        Dim j_1 As Integer
        Dim j_2 As Integer
        Dim sumX As Single = 0


        For k = 1 To CurLoadConfig.MyRowsCounter

            If CurLoadConfig.MyTabLoadLine(k).T(7) = "" Then
                TempStr = 1
            Else
                TempStr = Val(CurLoadConfig.MyTabLoadLine(k).T(7))
            End If

            TempSingle = Val(CurLoadConfig.MyTabLoadLine(k).T(1))
            TempSingle2 = Val(CurLoadConfig.MyTabLoadLine(k).T(4))

            ' As in EinzellastenGenerieren, a row ending beyond LxGes stops the whole row loop.
            If TempSingle2 > BeamProperties.LxGes Then Exit For

            sumX = 0

            For j = 0 To 5

                sumX = sumX + BeamProperties.LxStab(j)

                ' A start exactly on a boundary belongs to the next position, while the inclusive
                ' end test below keeps an end on a boundary in the earlier one. LxStab 1, 4, 5
                ' with the range 1 to 7 gives j_1 = 1 and j_2 = 2.
                If sumX > TempSingle Then
                    j_1 = j
                    Exit For
                End If
            Next

            sumX = 0

            For j = 0 To 5

                sumX = sumX + BeamProperties.LxStab(j)

                If TempSingle2 <= sumX Then
                    j_2 = j
                    Exit For
                End If
            Next

            ' If no position matched, j_1 or j_2 keeps its value from the previous row, or 0 on
            ' the first row; when j_1 exceeds j_2, no entries are added.
            For j = j_1 To j_2

                ReDim Preserve BeamLoads(UBound(BeamLoads) + 1)

                Dim p As Integer = UBound(BeamLoads)
                ReDim BeamLoads(p).StabLasten(BeamProperties.SystemDlt.nStaebe)

                ' Same direction rule as EinzellastenGenerieren: a last digit of 2 gives direction
                ' 2, and any other digit gives 0.
                BeamLoads(p).Direction = If(CurLoadConfig.MyTabLoadLine(k).LoadTyp Mod 10 = 2, 2, 0)

                Select Case BeamLoads(p).Direction
                    Case 0
                        'HN
                        Dim h As Integer
                        h = Mid(BeamProperties.MyLastStabNr, j + 1, 1)
                        BeamLoads(p).StabLasten(h).N_i = TempStr * Val(CurLoadConfig.MyTabLoadLine(k).T(2)) * Math.Sin(BeamProperties.DN1_Rad)
                        BeamLoads(p).StabLasten(h).F_i = TempStr * Val(CurLoadConfig.MyTabLoadLine(k).T(2)) * Math.Cos(BeamProperties.DN1_Rad)

                    Case 1
                        'VN
                        Dim h As Integer
                        h = Mid(BeamProperties.MyLastStabNr, j + 1, 1)
                        BeamLoads(p).StabLasten(h).N_i = -TempStr * Val(CurLoadConfig.MyTabLoadLine(k).T(2)) * Math.Cos(BeamProperties.DN1_Rad)
                        BeamLoads(p).StabLasten(h).F_i = TempStr * Val(CurLoadConfig.MyTabLoadLine(k).T(2)) * Math.Sin(BeamProperties.DN1_Rad)

                    Case 2
                        'MG

                        Dim h As Integer
                        h = Mid(BeamProperties.MyLastStabNr, j + 1, 1)
                        BeamLoads(p).StabLasten(h).F_i = TempStr * Val(CurLoadConfig.MyTabLoadLine(k).T(2))

                End Select

                Dim j2 As Integer
                j2 = Mid(BeamProperties.MyLastStabNr, j + 1, 1)

                BeamLoads(p).KLED_ID = CurLoadConfig.MyTabLoadLine(k).KLED_ID
                BeamLoads(p).GrpID = CurLoadConfig.MyTabLoadLine(k).GrpID

            Next

        Next


    End Sub

End Module
