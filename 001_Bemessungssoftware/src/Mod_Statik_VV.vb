' Computes a plane frame by the displacement method. Steifigkeitsmatrix fills the module-level
' compatibility matrix A, its transpose, the block-diagonal matrix of global member stiffnesses
' and the system stiffness A^T·K·A. LastMatrix must run after it because it reads those four
' arrays. LastMatrix assembles nodal and fixed-end loads, solves for node displacements through
' Gleichungssystem_Vorbereiten and the recursive elimination in Gleichungssysteme_Lösen, recovers
' member end forces, samples internal forces along each member with SS_ermitteln and sums support
' reactions. Matrices and load vectors are indexed from 1; node ID k owns degrees of freedom
' 3k-2..3k (H, V, M) and member i owns rows 6i-5..6i.
Imports MatrixVektorAlgebra

Module Mod_Statik_VV

    'Globale Variablen des Moduls
    Private A_Matrix As Double(,)
    ''' <summary>
    ''' A_Matrix and A_Matrix_T are sized and filled only by Steifigkeitsmatrix and read by
    ''' LastMatrix and Neue_Verträglichkeitsmatrix, so those must not run before it or with another
    ''' member or node count.
    ''' </summary>
    Private A_Matrix_T As Double(,)
    ''' <summary>
    ''' K_G is square with 6·members rows, one 6×6 global element block per member on its diagonal;
    ''' K_Sys is square with 3·nodes rows and is the system matrix solved in LastMatrix.
    ''' </summary>
    Private K_G As Double(,), K_Sys As Double(,)


    'Dies Konstante definiert die Anzahl der Intervalle, in die ein Stab zerlegt wird, um die maximalen/minimalen Schnittgrößen zu ermitteln.
    Public AnzIntervalle As Integer = 4

    ''' <summary>
    ''' Solves one load case. It gathers member-end point loads as nodal loads, turns each member's
    ''' fixed-end forces to global axes and sums them at the nodes, and solves K_Sys·r = S. It then
    ''' gets the member end forces K_G·A·r − S0 and turns them back to local axes, samples internal
    ''' forces per member into row i of SS_ELF, and writes the reactions of each node into
    ''' LR_ESL(1..AnzKnoten).
    ''' </summary>
    Public Sub LastMatrix(ByVal vvStaebe() As StatikVVStabParameter, ByVal AnzKnoten As Integer, ByVal StabLasten() As StatikVVStabLastParameter, ByRef SS_ELF As StatikVVStabSchnittgroessen(,), ByRef LR_ESL() As StatikVVLagerReaktionen)
        Dim AnzIntervalle As Integer
        ' UBound equals the member count only because element 0 is unused; StabLasten and the rows
        ' of SS_ELF follow the same 1-based numbering.
        Dim AnzStaebe As Integer = UBound(vvStaebe, 1)
        ' The local variable shadows the module field; it is read once here, so the sample count
        ' stays fixed for the whole call.
        AnzIntervalle = Mod_Statik_VV.AnzIntervalle
        Dim i As Integer, j As Integer
        ' Holds AnzIntervalle+1 sample points (indices 0..AnzIntervalle), the range SS_ermitteln
        ' writes.
        Dim Max_SS_Stab(AnzIntervalle) As StatikVVStabSchnittgroessen

        Dim T_Matrix(6, 6) As Double, T_Matrix_Über(6, 6) As Double
        Dim S0_e_L(6, 1) As Double, S0_e_G(6, 1) As Double
        Dim SS_reL(6, 1) As Double, WerteMatrix(6, 1) As Double
        ' Stacks the six global fixed-end forces of every member, member i in rows 6i-5..6i,
        ' matching the row layout of A_Matrix and K_G.
        Dim S0_Staebe_G(6 * AnzStaebe, 1) As Double
        Dim S0_System(AnzKnoten * 3, 1) As Double
        Dim Stabverdrehung(6 * AnzStaebe, 1) As Double
        Dim Rr_Rest_L(6 * AnzStaebe) As Double
        ' Filled only through Punktlast_Vektor, which adds to it, so it starts from the zeroed
        ' array created here.
        Dim S_Punkt(AnzKnoten * 3) As Double
        Dim S_System(AnzKnoten * 3) As Double
        Dim verschiebungen(AnzKnoten * 3, 1) As Double
        Dim G_Matrix(6 * AnzStaebe, AnzKnoten * 3) As Double
        Dim V_Gi_L(AnzStaebe * 6, 1) As Double
        Dim V_Gi_G(AnzKnoten * 3, 1) As Double
        Dim NA_Matrix_T(AnzKnoten * 3, AnzStaebe * 6) As Double
        Dim Stab_r(AnzStaebe) As StatikVVStabRandschnittgroessen

        'Knotenlasten und Lagerfeststellkräfte der Stäbe
        For i = 1 To AnzStaebe
            'Punktlast ermitteln und addieren
            Call Punktlast_Vektor(S_Punkt, StabLasten(i), vvStaebe(i))

            'Transformation
            Call Erstelle_Transformationsmatrix(vvStaebe(i), T_Matrix)
            ' T maps global to local components, so its transpose maps the local fixed-end vector
            ' to global axes.
            Call MatrizenRechnung.MatrixTransponieren(T_Matrix, T_Matrix_Über)

            'Lastvektor aus Lagerfeststellkräften
            Call Lokale_Elementlastvektoren(S0_e_L, StabLasten(i), vvStaebe(i))
            Call MatrizenRechnung.MatrizenProdukt2D(T_Matrix_Über, S0_e_L, S0_e_G)

            For j = 1 To 6
                ' Example: member 2 fills rows 7..12.
                S0_Staebe_G(j + (i - 1) * 6, 1) = S0_e_G(j, 1)
            Next j
        Next i

        'Systemlastvektor
        Call MatrizenRechnung.MatrizenProdukt2D(A_Matrix_T, S0_Staebe_G, S0_System)

        ' A^T·S0 sums the member fixed-end forces at the node DOFs; the point loads moved to nodes
        ' are added on top to form the right-hand side that is solved for the displacements.
        For i = 1 To AnzKnoten * 3
            S_System(i) = S0_System(i, 1) + S_Punkt(i)
        Next i

        'Verschiebungen und Lagerdrehwinkel berechnen
        Call Gleichungssystem_Vorbereiten(K_Sys, S_System, AnzKnoten * 3, AnzKnoten * 3, verschiebungen)

        'Stabendkräfte aus den Verschiebungen
        Call MatrizenRechnung.MatrizenProdukt2D(K_G, A_Matrix, G_Matrix)
        ' A picks each member's six end displacements out of r and K_G turns them into global end
        ' forces, giving K_G·A·r.
        Call MatrizenRechnung.MatrizenProdukt2D(G_Matrix, verschiebungen, Stabverdrehung)

        For i = 1 To 6 * AnzStaebe
            ' End forces are the elastic part minus the fixed-end part, still in global axes.
            Rr_Rest_L(i) = Stabverdrehung(i, 1) - S0_Staebe_G(i, 1)
        Next i

        'Rückrechnung auf die Schnittgrößen der Stäbe
        For i = 1 To AnzStaebe
            ' Rebuilt for each member because T_Matrix was overwritten in the first loop.
            Call Erstelle_Transformationsmatrix(vvStaebe(i), T_Matrix)

            For j = 1 To 6
                ' Copies member i's slice of the stacked vector; member 3 reads entries 13..18.
                SS_reL(j, 1) = Rr_Rest_L((i - 1) * 6 + j)
            Next j

            WerteMatrix = Nothing
            ' T·(global end forces) yields local axial, transverse and moment values at both ends.
            Call MatrizenRechnung.MatrizenProdukt2D(T_Matrix, SS_reL, WerteMatrix)

            For j = 1 To 6
                ' The negated global end forces are kept for the reaction sum below.
                V_Gi_L((i - 1) * 6 + j, 1) = -SS_reL(j, 1)
            Next j

            ' Projects node I's H and V displacements onto the member's transverse direction; with
            ' Neigung = 0 this is just the negated second DOF of node I.
            Stab_r(i).fi = -(verschiebungen((vvStaebe(i).KnotenI.ID - 1) * 3 + 1, 1) * System.Math.Sin(vvStaebe(i).Neigung) + verschiebungen((vvStaebe(i).KnotenI.ID - 1) * 3 + 2, 1) * System.Math.Cos(vvStaebe(i).Neigung))
            ' The third DOF of node I, stored unrotated.
            Stab_r(i).wi = verschiebungen((vvStaebe(i).KnotenI.ID - 1) * 3 + 3, 1)
            ' End forces are stored with flipped sign as the start values for SS_ermitteln.
            Stab_r(i).Ni = -WerteMatrix(1, 1)
            Stab_r(i).Qi = -WerteMatrix(2, 1)
            Stab_r(i).Mi = -WerteMatrix(3, 1)
            ' Same projection at node K.
            Stab_r(i).fk = -(verschiebungen((vvStaebe(i).KnotenK.ID - 1) * 3 + 1, 1) * System.Math.Sin(vvStaebe(i).Neigung) + verschiebungen((vvStaebe(i).KnotenK.ID - 1) * 3 + 2, 1) * System.Math.Cos(vvStaebe(i).Neigung))
            Stab_r(i).wk = verschiebungen((vvStaebe(i).KnotenK.ID - 1) * 3 + 3, 1)
            Stab_r(i).Nk = -WerteMatrix(4, 1)
            Stab_r(i).Qk = -WerteMatrix(5, 1)
            Stab_r(i).Mk = -WerteMatrix(6, 1)

            ' SS_ermitteln overwrites all AnzIntervalle+1 entries of Max_SS_Stab for each member,
            ' so the array can be reused; SS_ELF needs a second bound of at least AnzIntervalle.
            Call SS_ermitteln(Stab_r(i), Max_SS_Stab, StabLasten(i), vvStaebe(i))
            For j = 0 To AnzIntervalle
                SS_ELF(i, j) = Max_SS_Stab(j)
            Next j
        Next i

        'Neue Verträglichkeitsmatrix
        Call Neue_Verträglichkeitsmatrix(vvStaebe, NA_Matrix_T)

        ' NA_Matrix_T holds the same entries as A^T, so this sums the negated member end forces at
        ' each node DOF.
        Call MatrizenRechnung.MatrizenProdukt2D(NA_Matrix_T, V_Gi_L, V_Gi_G)

        For i = 1 To AnzKnoten * 3
            ' Point loads placed directly on nodes are added back, since they never passed through
            ' the member forces.
            V_Gi_G(i, 1) = V_Gi_G(i, 1) + S_Punkt(i)
        Next i

        'Lagerreaktionen
        For i = 1 To AnzKnoten
            ' Node i's reaction components are read from DOFs 3i-2, 3i-1 and 3i.
            LR_ESL(i).Lager_H = V_Gi_G((i - 1) * 3 + 1, 1)
            LR_ESL(i).Lager_V = V_Gi_G((i - 1) * 3 + 2, 1)
            LR_ESL(i).Lager_M = V_Gi_G((i - 1) * 3 + 3, 1)
        Next i
    End Sub

    ''' <summary>
    ''' Removes unknowns whose matrix row is entirely zero, solves the smaller square system that
    ''' remains, and writes the solution back into r(1..n, 1) with 0 for every removed unknown. A
    ''' DOF with no stiffness, such as a rotation reached only by type-0 members, thus yields 0
    ''' instead of a singular system. Example: with n = 6 and rows 1 and 2 zero, rows and columns
    ''' 3..6 form a 4×4 system whose solution lands in r(3..6).
    ''' </summary>
    Public Sub Gleichungssystem_Vorbereiten(ByVal K0 As Double(,), ByVal V0 As Double(), ByVal n As Integer, ByRef max_n As Integer, ByRef r As Double(,))


        'n = Reduzierte SystemDimension
        'max_n = eigentliche/ganze Systemdimension

        Dim zaehl_zeile As Integer
        Dim zaehl_spalte As Integer
        Dim group_mat_zaehl As Integer
        Dim zaehl_Matspalte As Integer

        Dim G_Ergebnis As Double(,)
        Dim ist_kleiner_null As Boolean()
        ' Indexed 1..n; sized by max_n, so max_n must be at least n.
        ReDim ist_kleiner_null(max_n)
        Dim max_wert_a As Double
        Dim UngSys As Double()
        Dim max_group_mat_zaehl As Integer
        Dim V_Ergebnis As Double()

        'Nullzeilen suchen
        For zaehl_zeile = 1 To n
            ' A row is treated as removable only if each of its first n entries is exactly 0; tiny
            ' nonzero values keep it.
            ist_kleiner_null(zaehl_zeile) = True
            For zaehl_spalte = 1 To n

                If K0(zaehl_zeile, zaehl_spalte) <> 0 Then
                    ist_kleiner_null(zaehl_zeile) = False
                    Exit For
                End If
            Next zaehl_spalte
            If ist_kleiner_null(zaehl_zeile) = False Then
                ' Counts the unknowns that remain, which sets the size of the reduced system.
                max_group_mat_zaehl = max_group_mat_zaehl + 1
            Else
                ' Removed unknowns get 0 here already, so an early exit still leaves them set.
                r(zaehl_zeile, 1) = 0
            End If
        Next zaehl_zeile


        ' With no nonzero row every r entry was zeroed above and nothing is solved.
        If max_group_mat_zaehl = 0 Then
            Exit Sub
        Else
            ReDim G_Ergebnis(max_group_mat_zaehl, max_group_mat_zaehl)
            ReDim V_Ergebnis(max_group_mat_zaehl)
            ReDim UngSys(max_group_mat_zaehl)

            For zaehl_zeile = 1 To n
                If ist_kleiner_null(zaehl_zeile) = False Then
                    group_mat_zaehl = group_mat_zaehl + 1
                    ' The right-hand side is compressed with the same row mask as the matrix.
                    V_Ergebnis(group_mat_zaehl) = V0(zaehl_zeile)
                    If Math.Abs(V_Ergebnis(group_mat_zaehl)) > max_wert_a Then
                        max_wert_a = V_Ergebnis(group_mat_zaehl)
                    End If
                    zaehl_Matspalte = 0
                    For zaehl_spalte = 1 To n
                        ' Columns use the same mask as rows, so the reduced matrix stays square
                        ' and row j still pairs with unknown j.
                        If ist_kleiner_null(zaehl_spalte) = False Then
                            zaehl_Matspalte = zaehl_Matspalte + 1
                            G_Ergebnis(group_mat_zaehl, zaehl_Matspalte) = K0(zaehl_zeile, zaehl_spalte)
                            If Math.Abs(G_Ergebnis(group_mat_zaehl, zaehl_Matspalte)) > max_wert_a Then
                                max_wert_a = Math.Abs(G_Ergebnis(group_mat_zaehl, zaehl_Matspalte))
                            End If
                        End If
                    Next zaehl_spalte
                End If
            Next zaehl_zeile

            'Gauß-Algorithmus über die reduzierte Matrix laufen lassen

            If max_group_mat_zaehl >= 2 Then
                ' Passing the reduced size as both n and max_n makes the recursive solver place
                ' its result in UngSys(1..m).
                Call Gleichungssysteme_Lösen(G_Ergebnis, V_Ergebnis, max_group_mat_zaehl, max_group_mat_zaehl, UngSys, max_n)
            Else
                ' A single remaining unknown is solved directly, because Gleichungssysteme_Lösen
                ' needs at least two.
                UngSys(1) = V_Ergebnis(1) / G_Ergebnis(1, 1)
            End If

            'r-Vektor generieren
            zaehl_spalte = 0
            For zaehl_zeile = 1 To n
                If ist_kleiner_null(zaehl_zeile) = False Then
                    zaehl_spalte = zaehl_spalte + 1
                    ' The j-th kept row receives the j-th reduced solution, reversing the
                    ' compression.
                    r(zaehl_zeile, 1) = UngSys(zaehl_spalte)
                Else
                    r(zaehl_zeile, 1) = 0
                End If
            Next zaehl_zeile

        End If

        'Für redundante Variablen gilt r(i, 1) = 0
    End Sub

    ''' <summary>
    ''' Solves K0·x = V0 of size n ≥ 2 by eliminating the first column, recursing on the (n-1)-sized
    ''' rest and back-substituting. Results go into R_Rest at the global positions max_n+1-n..max_n,
    ''' so max_n must be the size of the outermost call. A zero pivot that cannot be swapped away
    ''' yields 0 for that unknown. ABS_max_n is only passed on.
    ''' </summary>
    Public Sub Gleichungssysteme_Lösen(ByRef K0 As Double(,), ByRef V0 As Double(), ByRef n As Integer, ByRef max_n As Integer, ByRef R_Rest As Double(), ByRef ABS_max_n As Integer)

        'K0 und V0 enthalten das Gleichungssystem
        'n = Anzahl der Gleichungssystemunbekannten
        'Funktion liefert R_Rest


        Dim zaehl_zeile As Integer
        Dim zaehl_spalte As Integer
        Dim K As Double(,)
        ' Working copies keep the row swap below from changing the caller's arrays.
        ReDim K(n, n)
        Dim K_Rest As Double(,)
        Dim V_Rest As Double()
        Dim V As Double()
        ReDim V(n)

        ' Needs n ≥ 2; the reduced system has one row and column fewer.
        ReDim K_Rest(n - 1, n - 1)
        ReDim V_Rest(n - 1)

        For zaehl_zeile = 1 To n
            For zaehl_spalte = 1 To n
                K(zaehl_zeile, zaehl_spalte) = K0(zaehl_zeile, zaehl_spalte)
            Next
            V(zaehl_zeile) = V0(zaehl_zeile)
        Next zaehl_zeile

        ' Zero pivot: row 1 is exchanged with the first lower row that has a nonzero first entry;
        ' if none exists the pivot stays 0.
        If K(1, 1) = 0 Then
            For zaehl_zeile = 2 To n
                If K(zaehl_zeile, 1) <> 0 Then
                    For zaehl_spalte = 1 To n
                        ' Both swapped rows are read from K0, which still holds the unswapped
                        ' values.
                        K(1, zaehl_spalte) = K0(zaehl_zeile, zaehl_spalte)
                        K(zaehl_zeile, zaehl_spalte) = K0(1, zaehl_spalte)
                    Next zaehl_spalte
                    V(1) = V0(zaehl_zeile)
                    V(zaehl_zeile) = V0(1)
                    Exit For
                End If
            Next zaehl_zeile
        End If

        ' Each new row is row 1 minus row r+1 scaled by K(1,1)/K(r+1,1), which cancels column 1.
        ' Example: [[2,1],[4,3]]·x = [3,7] gives K_Rest = 1 − 3/4·2 = −0.5 and V_Rest = 3 − 7/4·2
        ' = −0.5, hence x2 = 1 and x1 = (3 − 1)/2 = 1.
        For zaehl_zeile = 1 To n - 1
            For zaehl_spalte = 1 To n - 1
                If (K(zaehl_zeile + 1, 1) = 0) Then
                    ' A row already zero in column 1 is copied without that column.
                    K_Rest(zaehl_zeile, zaehl_spalte) = K(zaehl_zeile + 1, zaehl_spalte + 1)
                    V_Rest(zaehl_zeile) = V(zaehl_zeile + 1)
                Else
                    K_Rest(zaehl_zeile, zaehl_spalte) = K(1, zaehl_spalte + 1) - K(zaehl_zeile + 1, zaehl_spalte + 1) / K(zaehl_zeile + 1, 1) * K(1, 1)
                    V_Rest(zaehl_zeile) = V(1) - V(zaehl_zeile + 1) / K(zaehl_zeile + 1, 1) * K(1, 1)
                End If
            Next zaehl_spalte
        Next zaehl_zeile

        ' Recursion shrinks n until the 2×2 base case below.
        If n > 2 Then
            'Rekursion über das Restsystem
            Call Gleichungssysteme_Lösen(K_Rest, V_Rest, n - 1, max_n, R_Rest, ABS_max_n)

            If K(1, 1) = 0 Then
                ' The first unknown of this level sits at global index max_n+1-n, e.g. 1 in the
                ' outermost call.
                R_Rest(max_n + 1 - n) = 0
            Else
                R_Rest(max_n + 1 - n) = V(1)
                For zaehl_zeile = 2 To n
                    ' Indices max_n-n+2..max_n are the unknowns already solved by the recursion.
                    R_Rest(max_n + 1 - n) = R_Rest(max_n + 1 - n) - K(1, zaehl_zeile) * R_Rest(max_n - n + zaehl_zeile)
                Next zaehl_zeile
                R_Rest(max_n + 1 - n) = R_Rest(max_n + 1 - n) / K(1, 1)
            End If
        Else
            ' Base case: the 1×1 remainder gives the last unknown and row 1 gives the one before
            ' it.
            If K_Rest(1, 1) = 0 Then
                R_Rest(max_n) = 0
            Else
                R_Rest(max_n) = V_Rest(1) / K_Rest(1, 1)
            End If

            If K(1, 1) = 0 Then
                R_Rest(max_n - 1) = 0
            Else
                R_Rest(max_n - 1) = (V(1) - K(1, 2) * R_Rest(max_n)) / K(1, 1)
            End If

        End If

    End Sub

    ''' <summary>
    ''' Builds the module-level matrices for a given member and node count. For each member it forms
    ''' the local stiffness and rotates it to global axes, K_e_G = T^T·K_e_L·T, and places it on the
    ''' diagonal of K_G. It then forms K_Sys = A^T·K_G·A. ReDim zeroes all arrays, so a repeated
    ''' call starts from an empty system.
    ''' </summary>
    Public Sub Steifigkeitsmatrix(ByRef vvStaebe() As StatikVVStabParameter, ByVal AnzStaebe As Integer, ByVal AnzKnoten As Integer)
        'Im Verschiebungsverfahren jeweils für einen Stab
        Dim i As Integer, j As Integer, k As Integer
        Dim K_e_G As Double(,), K_e_L As Double(,)
        Dim T_Matrix(6, 6) As Double, T_Matrix_L(6, 6) As Double, temp(6, 6) As Double
        ReDim K_e_L(6, 6)
        ReDim K_e_G(6, 6)

        'Gesamtmatrizen  
        ReDim A_Matrix(6 * AnzStaebe, AnzKnoten * 3)
        ReDim A_Matrix_T(AnzKnoten * 3, 6 * AnzStaebe)
        ReDim K_G(6 * AnzStaebe, 6 * AnzStaebe)
        ReDim K_Sys(AnzKnoten * 3, AnzKnoten * 3)
        Dim G_Matrix(AnzKnoten * 3, AnzStaebe * 6) As Double

        'Verträglichkeitsbedingung
        Call Erstelle_Verträglichkeitsmatrix(vvStaebe, A_Matrix)
        ' A_Matrix_T is kept because LastMatrix reuses it for the system load vector.
        Call MatrizenRechnung.MatrixTransponieren(A_Matrix, A_Matrix_T)

        'Assemblierung für alle Stäbe
        For i = 1 To AnzStaebe
            'Transformation lokal->global
            Call Erstelle_Transformationsmatrix(vvStaebe(i), T_Matrix)
            ' T_Matrix_L receives T^T.
            Call MatrizenRechnung.MatrixTransponieren(T_Matrix, T_Matrix_L)

            ' Re-zeroed for each member because the stiffness cases write different entry sets;
            ' without this a previous member's entries could remain.
            ReDim K_e_L(6, 6)

            'lokale Steifigkeitsmatrix bestimmen 
            Call Lokale_Elementsteifigkeitsmatrix(vvStaebe(i), K_e_L)

            'Transformation
            Call MatrizenRechnung.MatrizenProdukt2D(T_Matrix_L, K_e_L, temp)
            ' temp = T^T·K_e_L, then K_e_G = temp·T.
            Call MatrizenRechnung.MatrizenProdukt2D(temp, T_Matrix, K_e_G)

            'Elementsteifigkeitsmatrix einordnen
            For j = 1 To 6
                For k = 1 To 6
                    ' Member i occupies rows and columns 6i-5..6i; member 2 fills 7..12.
                    K_G(j + (i - 1) * 6, k + (i - 1) * 6) = K_e_G(j, k)
                Next k
            Next j

        Next i

        '	G = [[A.]T * [K.]gl] 
        Call MatrizenRechnung.MatrizenProdukt2D(A_Matrix_T, K_G, G_Matrix)

        '	K = [[G.] * [A.]]
        Call MatrizenRechnung.MatrizenProdukt2D(G_Matrix, A_Matrix, K_Sys)

    End Sub

    ''' <summary>
    ''' Writes one entry per member row, linking each end DOF to the matching DOF of its node. The
    ''' value comes from that node's FG fields, so an FG value of 0 leaves that coupling at zero. If
    ''' every member at a node has 0 there, the node's column of A and the matching row of K_Sys are
    ''' zero, and Gleichungssystem_Vorbereiten gives that DOF 0. Entries not written keep their
    ''' prior value.
    ''' </summary>
    Public Sub Erstelle_Verträglichkeitsmatrix(ByVal vvStaebe() As StatikVVStabParameter, ByRef A_Matrix As Double(,))
        Dim AnzStaebe As Integer
        ' The member count is taken from the row bound, so A_Matrix must be sized to 6·members
        ' rows.
        AnzStaebe = CInt(UBound(A_Matrix, 1) / 6)
        Dim i3 As Integer
        'Verträglichkeitsmatrix A                   
        For i3 = 1 To AnzStaebe
            With vvStaebe(i3)
                A_Matrix((i3 - 1) * 6 + 1, (.KnotenI.ID - 1) * 3 + 1) = .KnotenI.FG.H
                ' The vertical coupling carries a negated sign, so the vertical DOF of a node and
                ' the member's second end DOF point in opposite directions.
                A_Matrix((i3 - 1) * 6 + 2, (.KnotenI.ID - 1) * 3 + 2) = -.KnotenI.FG.V
                A_Matrix((i3 - 1) * 6 + 3, (.KnotenI.ID - 1) * 3 + 3) = .KnotenI.FG.M
                A_Matrix((i3 - 1) * 6 + 4, (.KnotenK.ID - 1) * 3 + 1) = .KnotenK.FG.H
                A_Matrix((i3 - 1) * 6 + 5, (.KnotenK.ID - 1) * 3 + 2) = -.KnotenK.FG.V
                A_Matrix((i3 - 1) * 6 + 6, (.KnotenK.ID - 1) * 3 + 3) = .KnotenK.FG.M
            End With
        Next i3
    End Sub

    ''' <summary>
    ''' Fills the same entries as Erstelle_Verträglichkeitsmatrix but at transposed positions,
    ''' giving A^T for the reaction sum in LastMatrix.
    ''' </summary>
    Public Sub Neue_Verträglichkeitsmatrix(ByVal vvStaebe() As StatikVVStabParameter, ByRef NA_Matrix_T As Double(,))
        Dim AnzStaebe As Integer
        ' The member count comes from the module field A_Matrix, so Steifigkeitsmatrix must have
        ' run for the same members.
        AnzStaebe = CInt(UBound(A_Matrix, 1) / 6)
        Dim i3 As Integer
        'Transponierte Verträglichkeitsmatrix A
        For i3 = 1 To AnzStaebe
            With vvStaebe(i3)
                NA_Matrix_T((.KnotenI.ID - 1) * 3 + 1, (i3 - 1) * 6 + 1) = .KnotenI.FG.H
                NA_Matrix_T((.KnotenI.ID - 1) * 3 + 2, (i3 - 1) * 6 + 2) = -.KnotenI.FG.V
                NA_Matrix_T((.KnotenI.ID - 1) * 3 + 3, (i3 - 1) * 6 + 3) = .KnotenI.FG.M
                NA_Matrix_T((.KnotenK.ID - 1) * 3 + 1, (i3 - 1) * 6 + 1 + 3) = .KnotenK.FG.H
                NA_Matrix_T((.KnotenK.ID - 1) * 3 + 2, (i3 - 1) * 6 + 2 + 3) = -.KnotenK.FG.V
                NA_Matrix_T((.KnotenK.ID - 1) * 3 + 3, (i3 - 1) * 6 + 3 + 3) = .KnotenK.FG.M
            End With
        Next i3

    End Sub

    ''' <summary>
    ''' Fills two identical 3×3 rotation blocks on the diagonal: rows (cos, sin, 0), (−sin, cos, 0),
    ''' (0, 0, 1) in Neigung radians. The off-diagonal blocks are not written and must already be
    ''' zero. Example: Neigung = π/2 gives a first row (0, 1, 0), so the local axial component
    ''' equals the global vertical one.
    ''' </summary>
    Public Sub Erstelle_Transformationsmatrix(ByVal Stab As StatikVVStabParameter, ByRef T_Matrix As Double(,))
        Dim i3 As Integer
        For i3 = 0 To 1
            T_Matrix(1 + i3 * 3, 1 + i3 * 3) = System.Math.Cos(Stab.Neigung)
            T_Matrix(1 + i3 * 3 + 1, 1 + i3 * 3) = -System.Math.Sin(Stab.Neigung)
            T_Matrix(1 + i3 * 3 + 2, 1 + i3 * 3) = 0

            T_Matrix(1 + i3 * 3, 1 + i3 * 3 + 1) = System.Math.Sin(Stab.Neigung)
            T_Matrix(1 + i3 * 3 + 1, 1 + i3 * 3 + 1) = System.Math.Cos(Stab.Neigung)
            T_Matrix(1 + i3 * 3 + 2, 1 + i3 * 3 + 1) = 0

            T_Matrix(1 + i3 * 3, 1 + i3 * 3 + 2) = 0
            T_Matrix(1 + i3 * 3 + 1, 1 + i3 * 3 + 2) = 0
            T_Matrix(1 + i3 * 3 + 2, 1 + i3 * 3 + 2) = 1
        Next i3
    End Sub

    ''' <summary>
    ''' Writes the local 6×6 stiffness by Grundstabtyp: 0 axial only, 1 with row and column 3 zero
    ''' (no moment at the start), 2 fully fixed, 3 with row and column 6 zero (no moment at the
    ''' end). Other values write nothing and rely on the caller's zeroed array. Example for type 2
    ''' with EI = 2 and L = 2: 12EI/L³ = 3, 6EI/L² = 3, 4EI/L = 4, 2EI/L = 2.
    ''' </summary>
    Public Sub Lokale_Elementsteifigkeitsmatrix(ByVal Stab As StatikVVStabParameter, ByRef K_e_L As Double(,))
        ' All section and material values are converted to Single before the arithmetic.
        Dim A As Single
        Dim E As Single = Stab.MaterialParameter.charWerte.E_0mean
        A = Stab.Querschnitt.A
        Dim I As Single = Stab.Querschnitt.Iy
        Dim lang As Single = CSng(Stab.Laenge)

        Select Case Stab.Grundstabtyp
            ' Only the axial DOFs 1 and 4 are stiff, so nodes joined only by such members get a
            ' zero rotation row in K_Sys.
            Case 0
                'Element nur Normalkraft
                K_e_L(1, 1) = E * A / lang
                K_e_L(1, 4) = -E * A / lang

                K_e_L(4, 1) = -E * A / lang
                K_e_L(4, 4) = E * A / lang
            Case 1
                K_e_L(1, 1) = E * A / lang
                K_e_L(1, 4) = -E * A / lang
                K_e_L(2, 2) = 3 * E * I / lang ^ 3
                K_e_L(2, 5) = (-3 * E * I) / lang ^ 3
                K_e_L(2, 6) = -3 * E * I / lang ^ 2

                K_e_L(4, 1) = (-E * A) / lang
                K_e_L(4, 4) = E * A / lang
                K_e_L(5, 2) = (-3 * E * I) / lang ^ 3
                K_e_L(5, 5) = 3 * E * I / lang ^ 3
                K_e_L(5, 6) = 3 * E * I / lang ^ 2

                K_e_L(6, 2) = (-3 * E * I) / lang ^ 2
                K_e_L(6, 5) = 3 * E * I / lang ^ 2
                K_e_L(6, 6) = 3 * E * I / lang
            Case 2

                K_e_L(1, 1) = E * A / lang
                K_e_L(1, 4) = -E * A / lang
                K_e_L(2, 2) = 12 * E * I / lang ^ 3
                K_e_L(2, 3) = (-6 * E * I) / lang ^ 2
                K_e_L(2, 5) = (-12 * E * I) / lang ^ 3
                K_e_L(2, 6) = (-6 * E * I) / lang ^ 2

                K_e_L(3, 2) = (-6 * E * I) / lang ^ 2
                K_e_L(3, 3) = 4 * E * I / lang
                K_e_L(3, 5) = 6 * E * I / lang ^ 2
                K_e_L(3, 6) = 2 * E * I / lang

                K_e_L(4, 1) = (-E * A) / lang
                K_e_L(4, 4) = E * A / lang

                K_e_L(5, 2) = (-12 * E * I) / lang ^ 3
                K_e_L(5, 3) = 6 * E * I / lang ^ 2
                K_e_L(5, 5) = 12 * E * I / lang ^ 3
                K_e_L(5, 6) = 6 * E * I / lang ^ 2

                K_e_L(6, 2) = (-6 * E * I) / lang ^ 2
                K_e_L(6, 3) = 2 * E * I / lang
                K_e_L(6, 5) = 6 * E * I / lang ^ 2
                K_e_L(6, 6) = 4 * E * I / lang
            Case 3
                K_e_L(1, 1) = E * A / lang
                K_e_L(1, 4) = -E * A / lang

                K_e_L(2, 2) = 3 * E * I / lang ^ 3
                K_e_L(2, 3) = (-3 * E * I) / lang ^ 2
                K_e_L(2, 5) = (-3 * E * I) / lang ^ 3

                K_e_L(3, 2) = (-3 * E * I) / lang ^ 2
                K_e_L(3, 3) = 3 * E * I / lang
                K_e_L(3, 5) = 3 * E * I / lang ^ 2


                K_e_L(4, 1) = (-E * A) / lang
                K_e_L(4, 4) = E * A / lang

                K_e_L(5, 2) = (-3 * E * I) / lang ^ 3
                K_e_L(5, 3) = 3 * E * I / lang ^ 2
                K_e_L(5, 5) = 3 * E * I / lang ^ 3
        End Select
    End Sub

    ''' <summary>
    ''' Returns the difference of two cut-force states component by component: N becomes H, Q
    ''' becomes V and M becomes the support moment.
    ''' </summary>
    Public Sub LagerReaktionenBerechnen(ByVal SS_ReAL As StatikVVStabSchnittgroessen, ByVal SS_LiAL As StatikVVStabSchnittgroessen, ByRef LR As StatikVVLagerReaktionen)
        'SS_ReAL: Schnittgrößen des realen Lastzustandes
        'SS_LiAL: Schnittgrößen des Vergleichszustandes
        'LR:      enthält die Lagerreaktion

        LR.Lager_H = SS_ReAL.N_Stab - SS_LiAL.N_Stab
        LR.Lager_V = SS_ReAL.Q_Stab - SS_LiAL.Q_Stab
        LR.Lager_M = SS_ReAL.M_Stab - SS_LiAL.M_Stab

    End Sub

    ''' <summary>
    ''' Samples AnzIntervalle+1 equally spaced points along the member and, starting from the end
    ''' values Qi, Mi, wi and fi, integrates the loads once for Q, twice for M, three times for w
    ''' and four times for f. SS_ES needs indices 0..AnzIntervalle. Point loads at distance 0 from
    ''' either end are skipped because Punktlast_Vektor treats them as nodal loads.
    ''' </summary>
    Public Sub SS_ermitteln(ByRef RS_ES As StatikVVStabRandschnittgroessen, ByRef SS_ES() As StatikVVStabSchnittgroessen, ByVal StabLasten As StatikVVStabLastParameter, ByVal vvStab As StatikVVStabParameter)

        'Der Stab wird in Intervalle zerlegt und die Schnittgrößen bestimmt...
        'x ist dabei die Stelle im Stab
        Dim i3 As Integer, i As Integer
        Dim F As Single, p_i As Single, p_k As Single, M As Single, N As Single

        Dim x, y_ges As Double
        p_i = CSng(StabLasten.p_i)
        p_k = CSng(StabLasten.p_k)

        i3 = Mod_Statik_VV.AnzIntervalle

        With StabLasten
            ' A zero distance on either side marks a load at a member end, handled as a nodal load
            ' instead.
            If .aF_i = 0 Or .bF_i = 0 Then
                F = 0
            Else
                F = CSng(.F_i)
            End If
            If .aN_i = 0 Or .bN_i = 0 Then
                N = 0
            Else
                N = CSng(.N_i)
            End If
            If .aM_i = 0 Or .bM_i = 0 Then
                M = 0
            Else
                M = CSng(.M_i)
            End If

            Dim y_Rest, f_Rest, M_Rest As Double
            Dim a_p, c_p, b_p As Single
            a_p = CSng(.ap_i)
            c_p = CSng(.cp)
            b_p = CSng(.bp_k)
            ' A zero load length means the distributed load spans the whole bar.
            If c_p = 0 Then
                ' With c_p = L the load spans from a_p to the far end.
                c_p = CSng(vvStab.Laenge)
            End If
            ' Slope of the trapezoidal load per unit length, e.g. p_i = 1, p_k = 3, c_p = 2 gives
            ' k_p = 1.
            Dim k_p As Double = (p_k - p_i) / c_p

            For i = 0 To i3
                ' Example: AnzIntervalle = 4 and L = 5 give x = 0, 1.25, 2.5, 3.75, 5.
                x = i / i3 * vvStab.Laenge

                ' The load is the linear load from a_p minus the same-slope load from a_p+c_p
                ' starting at p_k, which cancels it exactly beyond its end. Example: uniform p = 2
                ' over the whole bar at x = 1.25 subtracts 2.5, and the second term is 0 because
                ' its distance is negative.
                y_Rest = -RS_ES.Qi - Lastintegral(x - a_p, p_i, k_p, 1) + Lastintegral(x - a_p - c_p, p_k, k_p, 1)
                M_Rest = -RS_ES.Mi - RS_ES.Qi * x - Lastintegral(x - a_p, p_i, k_p, 2) + Lastintegral(x - a_p - c_p, p_k, k_p, 2)
                f_Rest = -RS_ES.Mi * x - RS_ES.Qi * (x ^ 2) / 2 - Lastintegral(x - a_p, p_i, k_p, 3) + Lastintegral(x - a_p - c_p, p_k, k_p, 3) + RS_ES.wi
                y_ges = -RS_ES.Mi * (x ^ 2) / 2 - RS_ES.Qi * (x ^ 3) / 6 - Lastintegral(x - a_p, p_i, k_p, 4) + Lastintegral(x - a_p - c_p, p_k, k_p, 4) + RS_ES.wi * x + RS_ES.fi

                If F <> 0 Then
                    ' The point load enters only behind its position; at x = aF_i the distance is
                    ' 0, so only Q jumps.
                    If x >= .aF_i Then
                        y_Rest -= F
                        M_Rest -= F * (x - .aF_i)
                        f_Rest -= F * (x - .aF_i) ^ 2 / 2
                        y_ges -= F * (x - .aF_i) ^ 3 / 6
                    End If
                End If


                If M <> 0 Then
                    ' The point moment changes M from aM_i on, but the sample at x = L is
                    ' excluded.
                    If x >= .aM_i And x < vvStab.Laenge Then
                        M_Rest -= M
                    End If
                End If

                Dim a_n, c_n, n_c, f_ges As Single
                a_n = CSng(.an__i)
                ' c_n is the end position of the distributed axial load, not its length.
                c_n = CSng(.an__i + .cn)
                ' Before the axial load, N is the negated start value; if cn is 0 the middle
                ' branch is never reached, so no division by zero occurs.
                If x < a_n Then
                    f_ges = CSng(-RS_ES.Ni)
                ElseIf x < c_n Then
                    ' Linear interpolation plus a trapezoid area. Example: n__i = 1, n__k = 3 from
                    ' 0 over 2 at x = 1 gives n_c = 2 and subtracts 0.5·1·3 = 1.5.
                    n_c = CSng(.n__i + (.n__k - .n__i) * (x - a_n) / (c_n - a_n))
                    f_ges = CSng(-RS_ES.Ni - 0.5 * (x - .an__i) * (.n__i + n_c))
                Else
                    f_ges = CSng(-RS_ES.Ni - 0.5 * (.n__i + .n__k) * (c_n - a_n))
                End If

                a_n = CSng(.aN_i)
                If N <> 0 Then
                    ' The point axial force acts from aN_i on, including that point.
                    If Not (x < a_n) Then
                        f_ges -= N
                    End If
                End If

                ' Mapping: N_Stab gets the axial sum, Q_Stab the first integral, w_Stab the third,
                ' M_Stab the second and f_Stab the fourth.
                SS_ES(i).N_Stab = f_ges
                SS_ES(i).Q_Stab = y_Rest
                SS_ES(i).w_Stab = f_Rest
                SS_ES(i).M_Stab = M_Rest
                SS_ES(i).f_Stab = y_ges
            Next i
        End With
    End Sub

    ''' <summary>
    ''' n-th integral of a linear load q0 + k·s starting at s = 0, taken at distance d; 0 for d &lt;= 0.
    ''' </summary>
    Private Function Lastintegral(ByVal d As Double, ByVal q0 As Double, ByVal k As Double, ByVal n As Integer) As Double
        If d <= 0 Then Return 0
        Dim fak As Double = 1
        Dim j As Integer
        ' fak ends as n!; for n = 1 the loop is skipped and fak stays 1.
        For j = 2 To n
            fak *= j
        Next j
        ' fak·(n+1) is (n+1)!. Example: d = 2, q0 = 3, k = 1, n = 2 gives 3·4/2 + 8/6 ≈ 7.33,
        ' which equals 3d²/2 + d³/6.
        Return q0 * d ^ n / fak + k * d ^ (n + 1) / (fak * (n + 1))
    End Function

    ''' <summary>
    ''' Adds point loads located at a member end (distance 0 from that end) to the end node's global
    ''' DOFs in S_Punkt, rotated by Neigung. Amounts are added to what S_Punkt already holds, so
    ''' loads of several members meeting at a node sum up. Loads with both distances nonzero are
    ''' left to Lokale_Elementlastvektoren and SS_ermitteln.
    ''' </summary>
    Public Sub Punktlast_Vektor(ByRef S_Punkt As Double(), ByVal StabLasten As StatikVVStabLastParameter, ByVal Stab As StatikVVStabParameter)
        'Einzel-Normalkraft
        If StabLasten.N_i <> 0 Then
            'am Anfangsknoten
            If StabLasten.aN_i = 0 Then
                ' Axial load in global axes: H gets N·cos, V gets −N·sin; for Neigung = 0 all of
                ' it goes to H.
                S_Punkt((Stab.KnotenI.ID - 1) * 3 + 1) = S_Punkt((Stab.KnotenI.ID - 1) * 3 + 1) + StabLasten.N_i * Math.Cos(Stab.Neigung)
                S_Punkt((Stab.KnotenI.ID - 1) * 3 + 2) = S_Punkt((Stab.KnotenI.ID - 1) * 3 + 2) + -StabLasten.N_i * Math.Sin(Stab.Neigung)
                ' Zeroing stops the end-node block below from adding the same load again when both
                ' aN_i and bN_i are 0. StabLasten is a ByVal structure, so only this copy changes.
                StabLasten.N_i = 0
            End If
            'am Endknoten
            If StabLasten.bN_i = 0 Then
                S_Punkt((Stab.KnotenK.ID - 1) * 3 + 1) = S_Punkt((Stab.KnotenK.ID - 1) * 3 + 1) + StabLasten.N_i * Math.Cos(Stab.Neigung)
                S_Punkt((Stab.KnotenK.ID - 1) * 3 + 2) = S_Punkt((Stab.KnotenK.ID - 1) * 3 + 2) + -StabLasten.N_i * Math.Sin(Stab.Neigung)
                StabLasten.N_i = 0
                StabLasten.aN_i = 0
            End If
        End If
        'Einzel-Querkraft
        If StabLasten.F_i <> 0 Then
            'am Anfangsknoten
            If StabLasten.aF_i = 0 Then
                ' Transverse load in global axes: H gets F·sin and V gets F·cos.
                S_Punkt((Stab.KnotenI.ID - 1) * 3 + 1) = S_Punkt((Stab.KnotenI.ID - 1) * 3 + 1) + StabLasten.F_i * Math.Sin(Stab.Neigung)
                S_Punkt((Stab.KnotenI.ID - 1) * 3 + 2) = S_Punkt((Stab.KnotenI.ID - 1) * 3 + 2) + StabLasten.F_i * Math.Cos(Stab.Neigung)
                StabLasten.F_i = 0
            End If
            'am Endknoten
            If StabLasten.bF_i = 0 Then
                S_Punkt((Stab.KnotenK.ID - 1) * 3 + 1) = S_Punkt((Stab.KnotenK.ID - 1) * 3 + 1) + StabLasten.F_i * Math.Sin(Stab.Neigung)
                S_Punkt((Stab.KnotenK.ID - 1) * 3 + 2) = S_Punkt((Stab.KnotenK.ID - 1) * 3 + 2) + StabLasten.F_i * Math.Cos(Stab.Neigung)
                StabLasten.F_i = 0
                StabLasten.aF_i = 0
            End If
        End If
        'Einzel-Moment
        If StabLasten.M_i <> 0 Then
            'am Anfangsknoten
            If StabLasten.aM_i = 0 Then
                ' Moments need no rotation and go straight to the node's third DOF.
                S_Punkt((Stab.KnotenI.ID - 1) * 3 + 3) = S_Punkt((Stab.KnotenI.ID - 1) * 3 + 3) + StabLasten.M_i
                StabLasten.M_i = 0
            End If
            'am Endknoten
            If StabLasten.bM_i = 0 Then
                S_Punkt((Stab.KnotenK.ID - 1) * 3 + 3) = S_Punkt((Stab.KnotenK.ID - 1) * 3 + 3) + StabLasten.M_i
                StabLasten.M_i = 0
                StabLasten.aM_i = 0
            End If
        End If
    End Sub

    ''' <summary>
    ''' Builds the local fixed-end force vector (axial, transverse, moment at each end) for one
    ''' member. The formulas depend on Grundstabtyp and the result is later rotated and summed into
    ''' the system load vector by LastMatrix. End point loads are excluded via the zero-distance
    ''' tests because Punktlast_Vektor already placed them on nodes.
    ''' </summary>
    Public Sub Lokale_Elementlastvektoren(ByRef S0_e_L As Double(,), ByVal StabLasten As StatikVVStabLastParameter, ByVal Stab As StatikVVStabParameter)

        Dim a, b, c As Double
        Dim i4 As Integer
        Dim Richtung As Boolean
        Dim ElementLast(5) As StatikVVElementLastPara
        Dim L_F As Single
        With StabLasten
            'Einzelquerkraft
            If .aF_i = 0 Or .bF_i = 0 Then
                ' L_F, L_n__l and L_N are the interior point transverse, axial and moment loads;
                ' each is 0 when the load sits at an end.
                L_F = 0
            Else
                L_F = CSng(.F_i)
            End If
            Dim AllgemeineLastLage As Double
            'Einzellängskraft
            Dim L_N As Single, L_n__l As Single
            If .aN_i = 0 Or .bN_i = 0 Then
                L_n__l = 0
            Else
                L_n__l = CSng(.N_i)
            End If
            'Einzelmoment
            If .aM_i = 0 Or .bM_i = 0 Then
                L_N = 0
            Else
                L_N = CSng(.M_i)
            End If

            Dim p As Double, AllgemeineLastGröße As Double, AllgemeineLastInt As Double, Knoten_1_M0_i As Double, Knoten_2_M0_i As Double

            Dim StRand As StatikVVElementRandSchnittgroessen

            ' The axial entries are identical in every case: a trapezoid share plus a lever-rule
            ' split of the point load. Example: N = 10 at aN = 1, bN = 3, L = 4 gives −7.5 at the
            ' start and −2.5 at the end.
            Select Case Stab.Grundstabtyp
                Case 0
                    'statisches System:   Fachwerkstab
                    S0_e_L(1, 1) = -(2 * .n__i + .n__k) / 6 * Stab.Laenge - .bN_i * L_n__l / Stab.Laenge
                    ' For a uniform load p this is pL/2, since L/6·3p = pL/2.
                    S0_e_L(2, 1) = -(-Stab.Laenge / 6 * (2 * .p_i + .p_k) + (-L_F * .bF_i / Stab.Laenge))
                    S0_e_L(3, 1) = 0
                    S0_e_L(4, 1) = -(.n__i + 2 * .n__k) / 6 * Stab.Laenge - .aN_i * L_n__l / Stab.Laenge
                    S0_e_L(5, 1) = -(-Stab.Laenge / 6 * (.p_i + 2 * .p_k) + (-L_F * .aF_i) / Stab.Laenge)
                    S0_e_L(6, 1) = 0
                Case 1

                    'statisches System:   ein Ende gelenkig, ein Ende eingespannt

                    S0_e_L(1, 1) = -(2 * .n__i + .n__k) / 6 * Stab.Laenge - .bN_i * L_n__l / Stab.Laenge
                    ' Coefficients for type 1, with no moment at the start, which matches the zero
                    ' row 3 of its stiffness matrix.
                    S0_e_L(2, 1) = -(-Stab.Laenge / 120 * (33 * .p_i + 12 * .p_k) + (-L_F / 2 * (2 - 3 * .aF_i / Stab.Laenge + .aF_i ^ 3 / Stab.Laenge ^ 3)))
                    S0_e_L(3, 1) = 0

                    S0_e_L(4, 1) = -(.n__i + 2 * .n__k) / 6 * Stab.Laenge - .aN_i * L_n__l / Stab.Laenge
                    S0_e_L(5, 1) = -(-Stab.Laenge / 120 * (48 * .p_k + 27 * .p_i) + (-L_F * .aF_i / (2 * Stab.Laenge) * (3 - .aF_i ^ 2 / Stab.Laenge ^ 2)))
                    S0_e_L(6, 1) = -(-Stab.Laenge ^ 2 / 120 * (7 * .p_i + 8 * .p_k) + (-L_F * .aF_i / 2 * (1 - .aF_i ^ 2 / Stab.Laenge ^ 2)))

                Case 2
                    If .cp = 0 Then
                        ' Changing cp alters only this ByVal copy; a zero length means the load
                        ' covers the whole bar.
                        .cp = Stab.Laenge
                    End If
                    'beidseitig eingespannter Stab mit Streckenlast, Einzellasten und Einzelmoment
                    a = .ap_i
                    b = .bp_k
                    c = .cp
                    S0_e_L(1, 1) = -(2 * .n__i + .n__k) / 6 * Stab.Laenge - .bN_i * L_n__l / Stab.Laenge
                    ' Fixed-fixed point-load terms. Example: F = 10, a = 1, b = 3, L = 4 give
                    ' shear −8.4375 and start moment 5.625.
                    S0_e_L(2, 1) = -(L_F * (.bF_i ^ 2) / Stab.Laenge ^ 3 * (Stab.Laenge + 2 * .aF_i)) - 6 * L_N / Stab.Laenge ^ 3 * .aM_i * .bM_i
                    S0_e_L(3, 1) = (L_F * .aF_i * (.bF_i ^ 2) / Stab.Laenge ^ 2) + L_N * .bM_i / Stab.Laenge * (3 * .aM_i / Stab.Laenge - 1)
                    S0_e_L(4, 1) = -(.n__i + 2 * .n__k) / 6 * Stab.Laenge - .aN_i * L_n__l / Stab.Laenge
                    S0_e_L(5, 1) = -(L_F * (.aF_i ^ 2) / Stab.Laenge ^ 3 * (Stab.Laenge + 2 * .bF_i)) + 6 * L_N / Stab.Laenge ^ 3 * .aM_i * .bM_i
                    S0_e_L(6, 1) = -(L_F * (.aF_i ^ 2) * .bF_i / Stab.Laenge ^ 2) + L_N * .aM_i / Stab.Laenge * (3 * .bM_i / Stab.Laenge - 1)

                    ' Equal end intensities are handled as one rectangle; otherwise the trapezoid
                    ' is split into triangles and rectangles.
                    If .p_i - .p_k = 0 Then
                        'rechteckige Streckenlast
                        With ElementLast(1)
                            ' AllgRechteckLast is given the distances to the load's midpoint. A
                            ' full-length load has A = b = L/2, which yields M1 = M2 = −qL²/12 and
                            ' V1 = V2 = −qL/2.
                            .A = a + c / 2       'Abstand bis zum Anfang der Belastung
                            .b = b + c / 2       'Abstand bis zum Ende der Belastung
                            .c = c                'Länge der Belastung

                            .q = StabLasten.p_i         'Intensität
                            .L = Stab.Laenge
                        End With
                        Call AllgRechteckLast(ElementLast(1), StRand)

                        S0_e_L(2, 1) += StRand.V1
                        S0_e_L(3, 1) += StRand.M1
                        S0_e_L(5, 1) += StRand.V2
                        ' The end-2 moment is added with flipped sign, the same convention as
                        ' WerteAnMatrix.
                        S0_e_L(6, 1) += -StRand.M2
                    Else
                        'trapezförmige Streckenlast, zerlegt in Dreiecks- und Rechteckslasten
                        If Math.Abs(.p_i) >= Math.Abs(.p_k) Then
                            ' The larger-magnitude end is always treated as the start; when it is
                            ' the far end, a and b are swapped and Richtung makes WerteAnMatrix
                            ' mirror the results.
                            Richtung = False
                            AllgemeineLastGröße = .p_i
                            AllgemeineLastInt = .p_k
                        Else
                            Richtung = True
                            AllgemeineLastLage = a
                            a = b
                            b = AllgemeineLastLage
                            AllgemeineLastGröße = .p_k
                            AllgemeineLastInt = .p_i
                        End If
                        'Berechnung der Werte und Bereiche
                        p = AllgemeineLastGröße - AllgemeineLastInt
                        ' The two values extend the linear load to the bar ends. Example: a = 1, c
                        ' = 2, b = 1 with intensities 3 and 1 give 4 at the start and 0 at the
                        ' end.
                        Knoten_1_M0_i = AllgemeineLastGröße + p / c * a
                        Knoten_2_M0_i = AllgemeineLastInt - p / c * b
                        If System.Math.Sign(Knoten_1_M0_i) = System.Math.Sign(Knoten_2_M0_i) Or System.Math.Sign(Knoten_2_M0_i) = 0 Then

                            With ElementLast(1)
                                .q = Knoten_1_M0_i - Knoten_2_M0_i       'Intensität
                                .A = Stab.Laenge
                                .b = 0          'Abstand bis zum Ende der Belastung
                                .c = 0                'Länge der Belastung
                            End With
                            With ElementLast(2)
                                .q = Knoten_2_M0_i       'Intensität
                                .A = a
                                .b = b          'Abstand bis zum Ende der Belastung
                                .c = c                'Länge der Belastung
                            End With
                            With ElementLast(3)
                                .q = -(Knoten_1_M0_i - AllgemeineLastGröße)       'Intensität
                                .A = a
                                .b = c + b          'Abstand bis zum Ende der Belastung
                                .c = 0                'Länge der Belastung
                            End With
                            With ElementLast(4)
                                .q = -(AllgemeineLastGröße - Knoten_2_M0_i)       'Intensität
                                .A = 0
                                .b = c + b         'Abstand bis zum Ende der Belastung
                                .c = a                'Länge der Belastung
                            End With
                            With ElementLast(5)
                                .q = -(AllgemeineLastInt - Knoten_2_M0_i)       'Intensität
                                .A = a + c
                                .b = b          'Abstand bis zum Ende der Belastung
                                .c = 0               'Länge der Belastung
                            End With
                        Else

                            With ElementLast(1)
                                .q = Knoten_1_M0_i - Knoten_2_M0_i       'Intensität
                                .A = Stab.Laenge
                                .b = 0          'Abstand bis zum Ende der Belastung
                                .c = 0                'Länge der Belastung
                            End With
                            With ElementLast(2)
                                .q = Knoten_2_M0_i       'Intensität
                                .A = a
                                .b = b          'Abstand bis zum Ende der Belastung
                                .c = c                'Länge der Belastung
                            End With
                            With ElementLast(3)
                                .q = -(Knoten_1_M0_i - AllgemeineLastGröße)       'Intensität
                                .A = a
                                .b = c + b          'Abstand bis zum Ende der Belastung
                                .c = 0                'Länge der Belastung
                            End With
                            With ElementLast(4)
                                .q = -(AllgemeineLastGröße - Knoten_2_M0_i)       'Intensität
                                .A = 0
                                .b = c + b         'Abstand bis zum Ende der Belastung
                                .c = a                'Länge der Belastung
                            End With
                            With ElementLast(5)
                                .q = -(AllgemeineLastInt - Knoten_2_M0_i)       'Intensität
                                .A = a + c
                                .b = b          'Abstand bis zum Ende der Belastung
                                .c = 0               'Länge der Belastung
                            End With
                        End If

                        ' The bar length is shared by all five pieces.
                        For i4 = 1 To 5
                            ElementLast(i4).L = Stab.Laenge
                        Next i4

                        ' Each piece's fixed-end results are added to S0_e_L right after it is
                        ' computed, because StRand is reused.
                        Call AllgDreiecksLastLinks(ElementLast(1), StRand)      'Dreieckslast links
                        Call WerteAnMatrix(S0_e_L, StRand, Richtung)

                        Call AllgRechteckLast(ElementLast(2), StRand)        'Rechteckslast
                        Call WerteAnMatrix(S0_e_L, StRand, Richtung)

                        Call AllgDreiecksLastLinks(ElementLast(3), StRand)      'Dreieckslast links
                        Call WerteAnMatrix(S0_e_L, StRand, Richtung)

                        Call AllgRechteckLast(ElementLast(4), StRand)        'Rechteckslast
                        Call WerteAnMatrix(S0_e_L, StRand, Richtung)

                        Call AllgDreiecksLastRechts(ElementLast(5), StRand)     'Dreieckslast rechts
                        Call WerteAnMatrix(S0_e_L, StRand, Richtung)

                    End If

                Case 3
                    'statisches System:   ein Ende eingespannt, ein Ende gelenkig
                    S0_e_L(1, 1) = -(2 * .n__i + .n__k) / 6 * Stab.Laenge - .bN_i * L_n__l / Stab.Laenge
                    S0_e_L(2, 1) = -(-Stab.Laenge / 120 * (48 * .p_i + 27 * .p_k) + (-L_F * .bF_i / (2 * Stab.Laenge)) * (3 - .bF_i ^ 2 / Stab.Laenge ^ 2))
                    S0_e_L(3, 1) = -(Stab.Laenge ^ 2 / 120 * (8 * .p_i + 7 * .p_k) + (L_F * .bF_i / 2) * (1 - .bF_i ^ 2 / Stab.Laenge ^ 2))
                    S0_e_L(4, 1) = -(.n__i + 2 * .n__k) / 6 * Stab.Laenge - .aN_i * L_n__l / Stab.Laenge
                    S0_e_L(5, 1) = -(-Stab.Laenge / 120 * (12 * .p_i + 33 * .p_k) + (-L_F / 2 * (2 - 3 * .bF_i / Stab.Laenge + .bF_i ^ 3 / Stab.Laenge ^ 3)))
                    S0_e_L(6, 1) = 0
            End Select
        End With
    End Sub

    ''' <summary>
    ''' Fixed-end forces for a triangular load over length A from end 1. For A = L: M1 = -qL²/20, M2
    ''' = -qL²/30, V1 = -0.35qL, V2 = -0.15qL. V1 + V2 always equals minus the resultant qA/2.
    ''' </summary>
    Private Sub AllgDreiecksLastLinks(ByVal ELaPara As StatikVVElementLastPara, ByRef RandSS As StatikVVElementRandSchnittgroessen)
        'statisches System:   Dreieckslast links
        Dim x As Double
        ' x is the loaded length as a fraction of the bar.
        x = ELaPara.A / ELaPara.L
        RandSS.M1 = -ELaPara.q * (ELaPara.A ^ 2) / 6 * (1 - x + 0.3 * x ^ 2)
        RandSS.M2 = -ELaPara.q * (ELaPara.A ^ 2) / 12 * x * (1 - 0.6 * x)
        ' Moment equilibrium about end 1, with the resultant qA/2 acting at A/3 from end 1.
        RandSS.V2 = -(RandSS.M1 - RandSS.M2 + 0.5 * ELaPara.q * (ELaPara.A ^ 2) / 3) / ELaPara.L
        RandSS.V1 = -0.5 * ELaPara.q * ELaPara.A - RandSS.V2
    End Sub

    ''' <summary>
    ''' Mirror case over length b; V1 + V2 equals minus the resultant q·b/2.
    ''' </summary>
    Private Sub AllgDreiecksLastRechts(ByVal ELaPara As StatikVVElementLastPara, ByRef RandSS As StatikVVElementRandSchnittgroessen)
        'statisches System:   Dreieckslast rechts
        Dim x As Double
        ' Uses the loaded length b as a fraction of the bar.
        x = ELaPara.b / ELaPara.L
        RandSS.M1 = -ELaPara.q * (ELaPara.b ^ 2) / 4 * x * (1 - 0.8 * x)
        RandSS.M2 = -ELaPara.q * (ELaPara.b ^ 2) / 3 * (1 - 1.5 * x + 0.6 * x ^ 2)
        ' The resultant q·b/2 acts at lever A + c + b/3 from end 1 in the moment equilibrium.
        RandSS.V2 = -(RandSS.M1 - RandSS.M2 + 0.5 * ELaPara.q * ELaPara.b * (ELaPara.A + ELaPara.c + ELaPara.b / 3)) / ELaPara.L
        RandSS.V1 = -0.5 * ELaPara.q * ELaPara.b - RandSS.V2
    End Sub

    ''' <summary>
    ''' Fixed-end moments and shears for a uniform load of intensity q and length c. Here A and b
    ''' are taken as distances from each end to the load's midpoint, as the uniform case in
    ''' Lokale_Elementlastvektoren supplies them.
    ''' </summary>
    Private Sub AllgRechteckLast(ByVal ELaPara As StatikVVElementLastPara, ByRef RandSS As StatikVVElementRandSchnittgroessen)
        'statisches System:   beidseitige Einspannung
        Dim alpha As Double, beta As Double, xsi As Double
        alpha = ELaPara.A / ELaPara.L
        beta = ELaPara.b / ELaPara.L
        xsi = ELaPara.c / ELaPara.L
        RandSS.M1 = -ELaPara.q * ELaPara.c * (ELaPara.A * (beta ^ 2) + (xsi ^ 2) / 12 * (ELaPara.L - 3 * ELaPara.b))
        RandSS.M2 = -ELaPara.q * ELaPara.c * (ELaPara.b * (alpha ^ 2) + (xsi ^ 2) / 12 * (ELaPara.L - 3 * ELaPara.A))
        ' Shears are the static share q·c·b/L plus the correction from the moment difference, so
        ' V1 + V2 = −2q·b·c/L.
        RandSS.V1 = -ELaPara.q * ELaPara.b * ELaPara.c / ELaPara.L - (RandSS.M2 - RandSS.M1) / ELaPara.L
        RandSS.V2 = -ELaPara.q * ELaPara.b * ELaPara.c / ELaPara.L + (RandSS.M2 - RandSS.M1) / ELaPara.L
    End Sub

    ''' <summary>
    ''' Adds one piece's end values into the transverse and moment entries 2, 3, 5 and 6; axial
    ''' entries are untouched.
    ''' </summary>
    Private Sub WerteAnMatrix(ByRef ElementMatrix As Double(,), ByVal RandSS As StatikVVElementRandSchnittgroessen, ByVal Drehen As Boolean)
        'Randschnittgrößen zum Elementlastvektor addieren
        If Drehen = False Then
            ElementMatrix(2, 1) = ElementMatrix(2, 1) + RandSS.V1
            ElementMatrix(3, 1) = ElementMatrix(3, 1) + RandSS.M1

            ElementMatrix(5, 1) = ElementMatrix(5, 1) + RandSS.V2
            ' The end-2 moment enters with opposite sign, the convention used throughout the
            ' element load vector.
            ElementMatrix(6, 1) = ElementMatrix(6, 1) + -RandSS.M2
        Else
            ' Mirrored piece: end-1 and end-2 results trade places.
            ElementMatrix(2, 1) = ElementMatrix(2, 1) + RandSS.V2
            ElementMatrix(3, 1) = ElementMatrix(3, 1) + RandSS.M2

            ElementMatrix(5, 1) = ElementMatrix(5, 1) + RandSS.V1
            ElementMatrix(6, 1) = ElementMatrix(6, 1) + -RandSS.M1
        End If

    End Sub

    Public Structure StatikVVAuflager
        ''' <summary>
        ''' H, V and M are used directly as entries of the compatibility matrix in
        ''' Erstelle_Verträglichkeitsmatrix.
        ''' </summary>
        Public H As Single          'zugeordnete Lagerkraft in H- Richtung
        Public V As Single          'zugeordnete Lagerkraft in V- Richtung
        Public M As Single          'zugeordnetes Lagermoment
        Public H_ID As Integer      'Auflager-Freiheitsgrad (H- Richtung)
        Public V_ID As Integer      'Auflager-Freiheitsgrad (V- Richtung)
        Public M_ID As Integer      'Auflager-Freiheitsgrad (M- Richtung)
        Public WinkelLokalRAD As Single
    End Structure

    Public Structure StatikVVKnotenKoordinaten
        Public KnotenNr As Integer   'KnotenNummer
        ''' <summary>
        ''' ID sets the node's DOF block 3·ID−2..3·ID, so IDs must run from 1 to the node count
        ''' without gaps.
        ''' </summary>
        Public ID As Integer         'Knoten ID
        Public x As Single
        Public y As Single
        Public FG As StatikVVAuflager
    End Structure

    Public Structure StatikVVMaterial
        Public ID As Integer
        Public charWerte As Mod_Statik_DIN_AnhangF.StatikCharakteristischeWerte
    End Structure

    Public Structure StatikVVQuerschnitt
        Public ID As Integer
        'Für Rechteck-Querschnitte                                 
        Public b As Single
        Public d As Single
        Public A As Single
        Public W_y As Single       'Widerstandsmoment
        Public W_z As Single
        Public I_y As Single       'Trägheitsmoment
        Public I_Z As Single
    End Structure

    Public Structure StatikVVStabParameter
        Public MaterialParameter As Mod_MaterialVerwalten.PrivateMaterialeigenschaftenBauteil
        Public Querschnitt As Mod_Statik_StandardQuerschnittswerte.StatikParameterQuerschnitttswerte
        Public KnotenI As StatikVVKnotenKoordinaten
        Public KnotenK As StatikVVKnotenKoordinaten

        ''' <summary>
        ''' Used in radians by the rotation matrix and by the projections in LastMatrix and
        ''' Punktlast_Vektor.
        ''' </summary>
        Public Neigung As Double      'Neigung des Balkens gegenüber der Horizontalen; gemessen in rad
        Public Laenge As Double       'Balkenlaenge
        ''' <summary>
        ''' Selects the stiffness and load formulas: 0 axial only, 1 no moment at the start, 2 fully
        ''' fixed, 3 no moment at the end.
        ''' </summary>
        Public Grundstabtyp As Integer
        Public BoxNr As Integer       'ID des Balkens

    End Structure

    ''' <summary>
    ''' For AllgRechteckLast A and b are midpoint distances; the triangle routines read A or b as
    ''' the loaded length.
    ''' </summary>
    Public Structure StatikVVElementLastPara
        Public A As Double        'Abstand bis zum Anfang der Belastung
        Public b As Double        'Abstand bis zum Ende der Belastung
        Public c As Double        'Länge der Belastung
        Public L As Double        'Stablänge
        Public q As Double        'Intensität der Last
    End Structure

    Public Structure StatikVVElementRandSchnittgroessen
        Public V1 As Double       'Querkräfte
        Public V2 As Double
        Public M1 As Double       'Momente
        Public M2 As Double
    End Structure

    Public Structure StatikVVLagerReaktionen
        Public Lager_H As Double
        Public Lager_V As Double
        Public Lager_M As Double

    End Structure

    ''' <summary>
    ''' For each point load, a zero distance from either end means it is treated as a nodal load; cp
    ''' = 0 means the distributed load covers the whole bar.
    ''' </summary>
    Public Structure StatikVVStabLastParameter
        Public F_i As Double
        Public aF_i As Double    'a: Abstand vom Stabanfang zur Last
        Public bF_i As Double    'b: Abstand vom Stabende zur Last
        Public p_i As Double
        Public ap_i As Double
        Public p_k As Double
        Public bp_k As Double
        Public cp As Double

        Public N_i As Double
        Public aN_i As Double
        Public bN_i As Double
        ''' <summary>
        ''' Distributed axial load varying from n__i to n__k, starting at an__i over length cn.
        ''' </summary>
        Public n__i As Double
        Public n__k As Double
        Public an__i As Double
        Public bn__k As Double
        Public cn As Double

        Public M_i As Double
        Public aM_i As Double
        Public bM_i As Double
    End Structure

    ''' <summary>
    ''' Filled per member in LastMatrix as start values for SS_ermitteln, with end forces stored at
    ''' negated sign.
    ''' </summary>
    Public Structure StatikVVStabRandschnittgroessen
        Public fi As Double
        Public fk As Double
        Public wi As Double
        Public wk As Double
        Public Ni As Double
        Public Nk As Double
        Public Qi As Double
        Public Qk As Double
        Public Mi As Double
        Public Mk As Double
    End Structure

    'Feldschnittgrößen 
    Public Structure StatikVVStabSchnittgroessen
        ''' <summary>
        ''' Filled per sample point by SS_ermitteln; see its mapping for which integral each field
        ''' holds.
        ''' </summary>
        Public f_Stab As Double
        Public w_Stab As Double
        Public N_Stab As Double
        Public Q_Stab As Double
        Public M_Stab As Double
    End Structure

    Public Structure StatikVVExtremaleSchnittgroessen
        Public MinSS As StatikVVStabSchnittgroessen
        Public MaxSS As StatikVVStabSchnittgroessen
    End Structure

    Public Structure StatikVVExtremaleLagerreaktionen
        Public MinLR As StatikVVLagerReaktionen
        Public MaxLR As StatikVVLagerReaktionen
    End Structure

End Module
