' Builds the global stiffness matrix of a plane bar system by the displacement method, keeping
' every result in module fields. Statik_VV_Initialisize stores the node and bar counts and builds
' one rotation matrix per bar. It fills the compatibility matrix through get_mtx_Kompatibel and
' takes each bar's local stiffness from get_LokaleElementsteifigkeitsmatrix. It rotates each local
' stiffness to global axes and sets it on the block diagonal of mtx_GloK, then forms mtx_SysK.
' Bars, nodes and matrix entries are all used from index 1, so index 0 stays zero.
Option Explicit On

Imports MatrixVektorAlgebra.MatrizenRechnung

Module Mod_Statik_VV_B

' Allgemeine Variablen

    Structure MatrizenPaar
        Dim mtx(,) As Double
        Dim mtx_T(,) As Double
    End Structure
    ' Geometrie und Geometriebeziehungen
    Private nKn As Integer, nSt As Integer
    ''' <summary>
    ''' One rotation matrix and its transpose per bar, indexed 1 to nSt.
    ''' </summary>
    Private mtx_Transform() As MatrizenPaar                              ' Transformationsmatrix: lok./glob.
    Private mtx_GloS() As Double
    ' Arbeitsmatrixen
    Structure MatrizenKoordinatenBezug
        Dim mtx_Lokal(,) As Double
        Dim mtx_Global(,) As Double
    End Structure
    Private mtx_ElemK() As MatrizenKoordinatenBezug
    ''' <summary>
    ''' Holds every bar's global 6x6 block on the diagonal, so its size is 6·nSt square with no
    ''' coupling between bars.
    ''' </summary>
    Private mtx_GloK(,) As Double                            ' Elementsteifigkeitsmatrix
    ''' <summary>
    ''' Square of size 3·nKn: three freedoms per node, in the order H, V, M.
    ''' </summary>
    Private mtx_SysK(,) As Double                        ' Systemsteifigkeitsmatrix
    ''' <summary>
    ''' Maps node freedoms to bar-end freedoms: 6·nSt rows by 3·nKn columns.
    ''' </summary>
    Private mtx_Kompatibel As MatrizenPaar

    Sub Statik_VV_Initialisize(ByVal Knoten() As StatikVVKnotenKoordinaten, ByVal Staebe() As StatikVVStabParameter)
        ' Both counts are upper bounds; nodes and bars are expected at indices 1..nKn and 1..nSt.
        nKn = UBound(Knoten)
        nSt = UBound(Staebe)
        ReDim mtx_Transform(nSt)
        '! Transformationsmatrix :Lokal --> Global
        For i = 1 To nSt
            ReDim mtx_Transform(i).mtx(6, 6)
            ReDim mtx_Transform(i).mtx_T(6, 6)
            With mtx_Transform(i)
                ' j=0 fills rows and columns 1-3 (end i) and j=1 fills 4-6 (end k). Neigung is in
                ' radians. Neigung=0 gives the identity. With π/2, mtx(1,1)=0, mtx(2,1)=-1 and
                ' mtx(1,2)=1, while the rotation entry stays 1.
                For j = 0 To 1
                    .mtx(1 + j * 3, 1 + j * 3) = Math.Cos(Staebe(i).Neigung)
                    .mtx(1 + j * 3 + 1, 1 + j * 3) = -Math.Sin(Staebe(i).Neigung)
                    .mtx(1 + j * 3 + 2, 1 + j * 3) = 0.0#

                    .mtx(1 + j * 3, 1 + j * 3 + 1) = Math.Sin(Staebe(i).Neigung)
                    .mtx(1 + j * 3 + 1, 1 + j * 3 + 1) = Math.Cos(Staebe(i).Neigung)
                    .mtx(1 + j * 3 + 2, 1 + j * 3 + 1) = 0.0#

                    .mtx(1 + j * 3, 1 + j * 3 + 2) = 0.0#
                    .mtx(1 + j * 3 + 1, 1 + j * 3 + 2) = 0.0#
                    .mtx(1 + j * 3 + 2, 1 + j * 3 + 2) = 1.0#
                Next j
                MatrixTransponieren(.mtx, .mtx_T)
            End With
        Next i

        '! KompatibILitätsmatrix  [KMN]
        ReDim mtx_Kompatibel.mtx(6 * nSt, 3 * nKn)
        ReDim mtx_Kompatibel.mtx_T(3 * nKn, 6 * nSt)
        ' Kompatibilitätsmatrix erstellen
        Call get_mtx_Kompatibel(Staebe)
        MatrixTransponieren(mtx_Kompatibel.mtx, mtx_Kompatibel.mtx_T)
        '! Elementsteifigkeitsmatrix     [Kglobal]=[T]*[kLokal]*[T^T]
        ReDim mtx_ElemK(nSt)
        ReDim mtx_GloK(6 * nSt, 6 * nSt)
        For e = 1 To nSt
            ReDim mtx_ElemK(e).mtx_Lokal(6, 6)
            ReDim mtx_ElemK(e).mtx_Global(6, 6)
            Call get_LokaleElementsteifigkeitsmatrix(Staebe(e), mtx_ElemK(e).mtx_Lokal)
            Dim TMP1(6, 6) As Double ' Arbeitsmatrix für Matrizenmultiplikation
            ' TMP1 = Tᵀ·k_lokal, and the next line multiplies it by T to give the stiffness in
            ' global axes.
            MatrizenProdukt2D(mtx_Transform(e).mtx_T, mtx_ElemK(e).mtx_Lokal, TMP1)
            MatrizenProdukt2D(TMP1, mtx_Transform(e).mtx, mtx_ElemK(e).mtx_Global)
            For i = 1 To 6
                For j = 1 To 6
                    ' Bar e takes rows and columns 6(e-1)+1 to 6e; bar 2, for example, takes 7 to
                    ' 12.
                    mtx_GloK(i + (e - 1) * 6, j + (e - 1) * 6) = mtx_ElemK(e).mtx_Global(i, j)
                Next j
            Next i
        Next e

        '! Systemsteifigkeitsmatrix       [Ksys]=[KMN^T]*[Kglobal]*[KMN]  (nKn*nKn)
        Dim TMP2(,) As Double ' Arbeitsmatrix für Matrizenmultiplikation
        ' (3nKn x 6nSt)·(6nSt x 6nSt)·(6nSt x 3nKn) gives the 3nKn square system matrix. Bars that
        ' share a node are summed here.
        MatrizenProdukt2D(mtx_Kompatibel.mtx_T, mtx_GloK, TMP2)
        MatrizenProdukt2D(TMP2, mtx_Kompatibel.mtx, mtx_SysK)
    End Sub

    ''' <summary>
    ''' Bar j's rows 6(j-1)+1..+6 point to column 3(ID-1)+1..+3 of its start and end node. The entry
    ''' is that node's FG flag, so a zero entry takes the freedom out. Example: bar 1 starting at
    ''' node 2 writes FG.H into row 1, column 4.
    ''' </summary>
    Private Sub get_mtx_Kompatibel(ByVal vvStaebe() As StatikVVStabParameter)
        ' Knotenkompatibilität:Koordinatentransformation
        For j = 1 To nSt
            With vvStaebe(j)
                ' v_i
                mtx_Kompatibel.mtx(1 + (j - 1) * 6, 1 + (.KnotenI.ID - 1) * 3) = .KnotenI.FG.H
                ' H_i
                mtx_Kompatibel.mtx(2 + (j - 1) * 6, 2 + (.KnotenI.ID - 1) * 3) = -.KnotenI.FG.V
                ' M_i
                mtx_Kompatibel.mtx(3 + (j - 1) * 6, 3 + (.KnotenI.ID - 1) * 3) = .KnotenI.FG.M
                ' v_k
                mtx_Kompatibel.mtx(4 + (j - 1) * 6, 1 + (.KnotenK.ID - 1) * 3) = .KnotenK.FG.H
                ' H_k
                mtx_Kompatibel.mtx(5 + (j - 1) * 6, 2 + (.KnotenK.ID - 1) * 3) = -.KnotenK.FG.V
                ' M_k
                mtx_Kompatibel.mtx(6 + (j - 1) * 6, 3 + (.KnotenK.ID - 1) * 3) = .KnotenK.FG.M
            End With
        Next j
    End Sub

    ''' <summary>
    ''' K_e_L is freshly sized and zero, so only the entries set for the bar's Grundstabtyp become
    ''' nonzero, and an unknown type gives a zero matrix. Example for a Fachwerkstab: E_0mean=11000,
    ''' A=0.02 and L=4 give 55 on (1,1) and (4,4).
    ''' </summary>
    Private Sub get_LokaleElementsteifigkeitsmatrix(ByVal Stab As StatikVVStabParameter, ByRef K_e_L(,) As Double)
        Dim E_0mean As Single, A As Single, i_y As Single, L As Single
        E_0mean = Stab.MaterialParameter.charWerte.E_0mean
        A = Stab.Querschnitt.A
        i_y = Stab.Querschnitt.i_y
        L = Stab.Laenge
        With Stab
            Select Case .Grundstabtyp
                Case enmGrundstabtyp.FACHWERKSTAB
                    K_e_L(1, 1) = E_0mean * A / L
                    K_e_L(1, 4) = -E_0mean * A / L
                    K_e_L(4, 1) = -E_0mean * A / L
                    K_e_L(4, 4) = E_0mean * A / L
                ' Row and column 3 stay zero, so the rotation at end i has no stiffness and
                ' bending uses 3·E·i_y terms.
                Case enmGrundstabtyp.pendel_NEIGUNG
                    K_e_L(1, 1) = E_0mean * A / L
                    K_e_L(1, 4) = -E_0mean * A / L
                    K_e_L(2, 2) = (3 * E_0mean * i_y) / L ^ 3
                    K_e_L(2, 5) = (-3 * E_0mean * i_y) / L ^ 3
                    K_e_L(2, 6) = -(3 * E_0mean * i_y) / L ^ 2

                    K_e_L(4, 1) = -E_0mean * A / L
                    K_e_L(4, 4) = E_0mean * A / L
                    K_e_L(5, 2) = (-3 * E_0mean * i_y) / L ^ 3
                    K_e_L(5, 5) = (3 * E_0mean * i_y) / L ^ 3
                    K_e_L(5, 6) = (3 * E_0mean * i_y) / L ^ 2
                    K_e_L(6, 2) = -(3 * E_0mean * i_y) / L ^ 2
                    K_e_L(6, 5) = (3 * E_0mean * i_y) / L ^ 2
                    K_e_L(6, 6) = 3 * E_0mean * i_y / L
                ' With L=2 the factors are E·i_y times 1.5 (12/L³ and 6/L²), 2 (4/L) and 1 (2/L).
                Case enmGrundstabtyp.StabBeidseitigEingespannt
                    K_e_L(1, 1) = E_0mean * A / L
                    K_e_L(1, 4) = -E_0mean * A / L
                    K_e_L(2, 2) = (12 * E_0mean * i_y) / L ^ 3
                    K_e_L(2, 3) = (-6 * E_0mean * i_y) / L ^ 2
                    K_e_L(2, 5) = (-12 * E_0mean * i_y) / L ^ 3
                    K_e_L(2, 6) = (-6 * E_0mean * i_y) / L ^ 2

                    K_e_L(3, 2) = (-6 * E_0mean * i_y) / L ^ 2
                    K_e_L(3, 3) = (4 * E_0mean * i_y) / L
                    K_e_L(3, 5) = (6 * E_0mean * i_y) / L ^ 2
                    K_e_L(3, 6) = (2 * E_0mean * i_y) / L

                    K_e_L(4, 1) = -E_0mean * A / L
                    K_e_L(4, 4) = E_0mean * A / L
                    K_e_L(5, 2) = (-12 * E_0mean * i_y) / L ^ 3
                    K_e_L(5, 3) = (6 * E_0mean * i_y) / L ^ 2
                    K_e_L(5, 5) = (12 * E_0mean * i_y) / L ^ 3
                    K_e_L(5, 6) = (6 * E_0mean * i_y) / L ^ 2

                    K_e_L(6, 2) = (-6 * E_0mean * i_y) / L ^ 2
                    K_e_L(6, 3) = (2 * E_0mean * i_y) / L
                    K_e_L(6, 5) = (6 * E_0mean * i_y) / L ^ 2
                    K_e_L(6, 6) = (4 * E_0mean * i_y) / L
                ' Row and column 6 stay zero, so the rotation at end k is released and bending
                ' again uses 3·E·i_y terms.
                Case enmGrundstabtyp.STAB_BeidseitigEingespnnt_NEIGUNG
                    K_e_L(1, 1) = E_0mean * A / L
                    K_e_L(1, 4) = -E_0mean * A / L
                    K_e_L(2, 2) = 3 * E_0mean * i_y / L ^ 3
                    K_e_L(2, 3) = -3 * E_0mean * i_y / L ^ 2
                    K_e_L(2, 5) = -3 * E_0mean * i_y / L ^ 3

                    K_e_L(3, 2) = -3 * E_0mean * i_y / L ^ 2
                    K_e_L(3, 3) = 3 * E_0mean * i_y / L
                    K_e_L(3, 5) = 3 * E_0mean * i_y / L ^ 2

                    K_e_L(4, 1) = -E_0mean * A / L
                    K_e_L(4, 4) = E_0mean * A / L
                    K_e_L(5, 2) = -3 * E_0mean * i_y / L ^ 3
                    K_e_L(5, 3) = 3 * E_0mean * i_y / L ^ 2
                    K_e_L(5, 5) = 3 * E_0mean * i_y / L ^ 3
            End Select
        End With
    End Sub

End Module
