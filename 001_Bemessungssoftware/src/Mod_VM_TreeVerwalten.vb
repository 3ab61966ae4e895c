' Builds the screw selection tree in a TreeView from database tables and fills SrListe with one
' parameter record per leaf. Each leaf's Tag holds the index of its record in SrListe.
' VM_TreeInitialisieren builds the tree by recursing through screw type, head form, diameter and
' length, and carries type-level values to the leaves through module fields.
' VM_TreeInitialisierenNEW builds the tree from a module matrix instead. The lookup helpers find
' nodes from text, full paths or the info textboxes, and set_SelectedTreeNodeIntoInfoBoxes writes
' a selected path back into those boxes. UmschluesselungsTabelleSchrauben must fill
' SchraubenKopfMatrix before any head-form name is translated.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports MyTX = TXTextControl

Module Mod_VM_TreeVerwalten
    ''' <summary>
    ''' One record per leaf node, and a leaf's Tag is its index here. Both builders start with ReDim
    ''' SrListe(0), so the array holds one empty element even when no leaf is created. Records are
    ''' then added with ReDim Preserve.
    ''' </summary>
    Public SrListe() As PrivateVM_Parameter
    ''' <summary>
    ''' Next free index in SrListe for VM_TreeInitialisieren, which is also the count of leaves
    ''' written so far.
    ''' </summary>
    Private cnt_Sr As Integer

    ''' <summary>
    ''' VM_TreeInitialisieren sets these Cur fields from the current screw-type row before it
    ''' recurses. Every leaf written below that type copies them, so they must stay unchanged until
    ''' that type's subtree is finished.
    ''' </summary>
    Private CurVMGrp As Integer
    Private Cur_f1k As Single
    Private Cur_f2k As Single
    Private Cur_gM As Single
    Private Cur_Myk As Single
    Private Cur_fuk As Single
    Private Cur_Min_lad_ZU_d As Single
    Private Cur_a2c As Single
    Private Cur_TFKSchaft As Integer
    Private Cur_TFKKopf As Integer
    Private CurID As Integer
    Private CurSrName As String
    Private CurZulNr As String
    Private KopfformDeutsch As String
    ''' <summary>
    ''' Holds one row per language code, with the code in column 0. Columns 1 to n hold the
    ''' head-form names in that language, one column per Tab_Kopfform row, so the same column means
    ''' the same head form in every language.
    ''' </summary>
    Private SchraubenKopfMatrix As String(,)
    ''' <summary>
    ''' The length fields are stored at a tenth of the database value when loaded. The rest comes
    ''' either from the database row or from the screw-type values.
    ''' </summary>
    Public Structure PrivateVM_Parameter
        Dim ArtNr As String
        Dim VM_Typ As String
        Dim VM_Grp As Integer
        Dim VM_ID As Integer
        Dim Kopfform As String
        Dim d_s As Single
        Dim d_1 As Single
        Dim d_2 As Single
        Dim d_k As Single
        Dim k As Single
        Dim P As Single
        Dim b As Single
        Dim bKopf As Single
        Dim l_s As Single
        Dim l_ef As Single
        Dim Min_lad_ZU_d As Single
        Dim a2c As Single
        Dim t_1 As Single
        Dim Antrieb As String
        Dim VM_Node As TreeNode
        Dim xf1k As Single
        Dim xf2k As Single
        Dim f_1k As Single
        Dim f_2k As Single
        Dim f_uk As Single
        Dim M_yk As Single
        Dim M_yd As Single
        Dim R_axk As Single
        Dim R_axd As Single
        Dim g_Max As Single
        Dim R_axd_DEF As Single
        Dim TFK_Schaft As Integer
        Dim TFK_Kopf As Integer
        Dim TFKSchaft As String
        Dim TFKKopf As String
        Dim R_k As Single
        Dim R_d As Single
        Dim g_M As Single
        Dim Anzahl As Integer
        Dim VM_Name As String
        Dim ZulNr As String
        Dim ToolTipText As String
        Dim VM_Rund As Boolean
        Dim Beschichtung As Single
        Dim NKL As String
    End Structure
    ''' <summary>
    ''' Clears the tree, reads the screw types and builds each type's subtree through
    ''' SubLevelinitialisieren. With an empty SelStr the query is limited to the current module and
    ''' dAll is False. A caller's SelStr sets dAll True, which changes the diameter query. Any
    ''' SelStr must return SrTyp, VM_ID, f_1k, f_2k, TFK_Schaft, TFK_Kopf, g_M, Min_lad_ZU_d, a2c,
    ''' ZulNr, VM_Grp and the input-language column.
    ''' </summary>
    Public Sub VM_TreeInitialisieren(ByVal CurTree As TreeView, Optional ByVal SelStr As String = "")
        Dim CheckRSTyp As Boolean = True
        Dim CurRow As DataRow
        Dim CurTable As DataTable

        ReDim SrListe(0)
        cnt_Sr = 0

        With CurTree
            .Nodes.Clear()
            .ImageList = frmMainMDI.imgList_TreeViewVM_MELLENIA

        End With

        Dim CurNewRSTypNode As TreeNode

        If SelStr = "" Then
            CheckRSTyp = False
            ' Single quotes in the module key are doubled so the key stays inside the SQL string
            ' literal.
            SelStr = "SELECT Tab_Kombi_ModulTyp.ModulIndex, " & _
                      " Tab_SrTyp.* FROM Tab_Kombi_ModulTyp " & _
                  "INNER JOIN Tab_SrTyp ON Tab_Kombi_ModulTyp.SrTyp = Tab_SrTyp.SrTyp " & _
                  "WHERE Tab_Kombi_ModulTyp.ModulIndex='" & Replace(CurCalModul.Key, "'", "''") & "';"
        End If

        CurTable = MyDBCom.DBCommands.getDataTableFromDB(SelStr, DBCom.ConVM_DB)

        For Each CurRow In CurTable.Rows

            CurNewRSTypNode = CurTree.Nodes.Add(CurRow("SrTyp"))
            ' The Tag of a top node is its type name, and the level 2 and 3 queries read it back
            ' through Parent.Tag chains.
            CurNewRSTypNode.Tag = CurNewRSTypNode.Text
            CurNewRSTypNode.ImageIndex = 0
            ' These values must be stored before the recursion, because the leaves of this type
            ' copy them when they are created.
            CurID = CurRow("VM_ID")
            Cur_f1k = CurRow("f_1k")
            Cur_f2k = CurRow("f_2k")
            Cur_TFKSchaft = CurRow("TFK_Schaft")
            Cur_TFKKopf = CurRow("TFK_Kopf")
            Cur_gM = CurRow("g_M")
            Cur_Min_lad_ZU_d = CurRow("Min_lad_ZU_d")
            Cur_a2c = CurRow("a2c")
            CurZulNr = CurRow("ZulNr")
            CurSrName = CurRow(Sprache.LandesKennungInput)
            CurVMGrp = CurRow("VM_Grp")
            SubLevelinitialisieren(CurTree, CurNewRSTypNode, 2, CheckRSTyp)
        Next CurRow


    End Sub
    ''' <summary>
    ''' Builds the level below ParentNode: level 2 is the head form, level 3 the diameter and level
    ''' 4 the length. Inner nodes get the column value as their Tag and recurse with CurLev + 1.
    ''' Level 4 nodes are leaves that write a record into SrListe. Deeper queries rebuild their
    ''' filter from the Tags of the ancestors, so those Tags must hold raw column values and not
    ''' display text.
    ''' </summary>
    Private Sub SubLevelinitialisieren(ByVal CurTree As TreeView, ByVal ParentNode As TreeNode, ByVal CurLev As Integer, ByVal dAll As Boolean)
        Dim ColumnName As String
        Dim CurSQLStr As String = ""

        Dim CurNewTNode As TreeNode
        Dim Prefix As String, Suffix As String
        Select Case CurLev
            Case 2
                'Ebene 2: Kopfform
                CurSQLStr = "SELECT Tab_Kombi_ModulTypDurchmesser.ModulIndex, Tab_Kombi_ModulTypDurchmesser.SrTyp, " & _
                      "Tab_Kombi_ModulTypDurchmesser.Kopfform, Tab_Kopfform." & Sprache.LandesKennungInput & ", Tab_Kopfform." & Sprache.LandesKennungOutput & " " & _
                      "FROM Tab_Kombi_ModulTypDurchmesser " & _
                      "INNER JOIN Tab_Kopfform ON Tab_Kombi_ModulTypDurchmesser.Kopfform = Tab_Kopfform.Form " & " " & _
                      "GROUP BY Tab_Kombi_ModulTypDurchmesser.ModulIndex, Tab_Kombi_ModulTypDurchmesser.SrTyp, " & _
                      "Tab_Kombi_ModulTypDurchmesser.Kopfform, Tab_Kopfform." & Sprache.LandesKennungInput & ", Tab_Kopfform." & Sprache.LandesKennungOutput & " " & _
                      "HAVING (((Tab_Kombi_ModulTypDurchmesser.ModulIndex)='" & Replace(CurCalModul.Key, "'", "''") & "') AND " & _
                      "((Tab_Kombi_ModulTypDurchmesser.SrTyp)='" & Replace(CStr(ParentNode.Tag), "'", "''") & "'));"
                ColumnName = "Kopfform"
                Prefix = ""
                Suffix = ""
            Case 3
                'Ebene 3: Durchmesser
                If dAll = True Then
                    ' With dAll, diameters are listed for the whole type, ignoring module and head
                    ' form. Every head-form node therefore gets the same set of diameters, and
                    ' these rows have no M_yk or f_uk.
                    CurSQLStr = "SELECT Tab_Kombi_ModulTypDurchmesser.SrTyp, Tab_Kombi_ModulTypDurchmesser.Durchmesser " & _
                    "FROM(Tab_Kombi_ModulTypDurchmesser) GROUP BY Tab_Kombi_ModulTypDurchmesser.SrTyp, " & _
                    "Tab_Kombi_ModulTypDurchmesser.Durchmesser " & _
                    "HAVING (((Tab_Kombi_ModulTypDurchmesser.SrTyp)='" & Replace(CStr(ParentNode.Parent.Tag), "'", "''") & "')) " & _
                    "ORDER BY Tab_Kombi_ModulTypDurchmesser.Durchmesser;"
                Else
                    ' These rows also carry M_yk and f_uk for each diameter, which the loop reads
                    ' before it recurses.
                    CurSQLStr = "SELECT * FROM Tab_Kombi_ModulTypDurchmesser WHERE (SrTyp='" & Replace(CStr(ParentNode.Parent.Tag), "'", "''") & "' AND ModulIndex='" & Replace(CurCalModul.Key, "'", "''") & "' AND Kopfform='" & Replace(CStr(ParentNode.Tag), "'", "''") & "') ORDER BY Tab_Kombi_ModulTypDurchmesser.Durchmesser;"
                End If

                ColumnName = "Durchmesser"
                Prefix = "d="
                Suffix = "mm"
                'Ebene 4: Länge
            Case 4
                ' ParentNode.Tag is the raw diameter value. It goes through Val and KommaInPunkt
                ' before being placed in the SQL text as a number.
                CurSQLStr = "SELECT * FROM Tab_Schrauben WHERE (SrTyp='" & Replace(CStr(ParentNode.Parent.Parent.Tag), "'", "''") & "' " & _
                    "AND " & "Kopfform='" & Replace(CStr(ParentNode.Parent.Tag), "'", "''") & "' AND " & _
                    "d_1=" & AllgemeineRoutinen.AllgemeineRoutinenClass.KommaInPunkt(Val(ParentNode.Tag)) & ")" & _
                    "ORDER BY l_s;"
                ColumnName = "l_s"
                Prefix = "L="
                Suffix = "mm"
        End Select
        Dim CurTable As DataTable
        Dim CurRow As DataRow

        CurTable = MyDBCom.DBCommands.getDataTableFromDB(CurSQLStr, DBCom.ConVM_DB)

        For Each CurRow In CurTable.Rows
            ' Each diameter row sets these values just before its own length leaves are built, so
            ' every leaf gets the values of its own diameter. With dAll they keep whatever they
            ' held before.
            If CurLev = 3 And dAll = False Then
                Cur_Myk = CurRow.Item("M_yk")
                Cur_fuk = CurRow.Item("f_uk")
            End If

            If CurLev = 2 Then
                CurNewTNode = ParentNode.Nodes.Add(Prefix & CurRow(Sprache.LandesKennungInput) & Suffix)
                ' This is read before the recursion for this head form, so every leaf below it
                ' copies the German name, which the calculations and drawings compare, into Kopfform.
                KopfformDeutsch = KopfFormUmschluesseln(CurRow(Sprache.LandesKennungInput), "D")
            ElseIf CurLev = 3 Then
                ' Diameter nodes show the raw value with "d=" and "mm", for example "d=6mm", while
                ' the Tag keeps the value itself.
                If Val(CurRow(ColumnName)) < 10 Then
                    CurNewTNode = ParentNode.Nodes.Add(Prefix & CurRow(ColumnName) & Suffix)
                Else
                    CurNewTNode = ParentNode.Nodes.Add(Prefix & CurRow(ColumnName) & Suffix)
                End If
            Else
                CurNewTNode = ParentNode.Nodes.Add(Prefix & CurRow(ColumnName) & Suffix)
            End If
            CurNewTNode.ImageIndex = 0

            ' Non-leaf nodes recurse with their column value as Tag, and leaves write a record
            ' into SrListe instead.
            If CurLev <> 4 Then
                CurNewTNode.Tag = CurRow.Item(ColumnName)
                SubLevelinitialisieren(CurTree, CurNewTNode, CurLev + 1, dAll)
            Else
                ' The array grows by one each time. The first leaf reuses the element left by
                ' ReDim SrListe(0).
                ReDim Preserve SrListe(cnt_Sr)

                With SrListe(cnt_Sr)
                    .ArtNr = IIf(IsDBNull(CurRow("ArtNr")), "", CurRow("ArtNr"))
                    .VM_Typ = IIf(IsDBNull(CurRow("SrTyp")), "", CurRow("SrTyp"))
                    .VM_ID = CurID
                    .Kopfform = KopfformDeutsch
                    ' The tree shows the raw value with "mm", while the record keeps a tenth of
                    ' it, so "L=100mm" becomes l_s = 10. A NULL becomes 0.
                    .d_s = IIf(IsDBNull(CurRow("d_s")), 0, CurRow("d_s")) / 10
                    .d_1 = IIf(IsDBNull(CurRow("d_1")), 0, CurRow("d_1")) / 10
                    .d_2 = IIf(IsDBNull(CurRow("d_2")), 0, CurRow("d_2")) / 10
                    .d_k = IIf(IsDBNull(CurRow("d_k")), 0, CurRow("d_k")) / 10
                    .k = IIf(IsDBNull(CurRow("k")), 0, CurRow("k")) / 10
                    .P = IIf(IsDBNull(CurRow("P")), 0, CurRow("P")) / 10
                    .l_s = IIf(IsDBNull(CurRow("l_s")), 0, CurRow("l_s")) / 10
                    .b = IIf(IsDBNull(CurRow("b")), 0, CurRow("b")) / 10
                    .bKopf = IIf(IsDBNull(CurRow("bKopf")), 0, CurRow("bKopf")) / 10
                    .t_1 = IIf(IsDBNull(CurRow("t_1")), 0, CurRow("t_1")) / 10
                    .Antrieb = IIf(IsDBNull(CurRow("Antrieb")), "", CurRow("Antrieb"))
                    .xf1k = Cur_f1k
                    .xf2k = Cur_f2k
                    .M_yk = Cur_Myk
                    ' The design value is the characteristic value divided by 1.1, so M_yk = 11
                    ' gives M_yd = 10.
                    .M_yd = CType(.M_yk / 1.1, Single)
                    .f_uk = Cur_fuk
                    .Min_lad_ZU_d = Cur_Min_lad_ZU_d
                    .a2c = Cur_a2c
                    .TFK_Schaft = Cur_TFKSchaft
                    .TFK_Kopf = Cur_TFKKopf
                    .g_M = Cur_gM
                    .g_Max = Cur_gM
                    .VM_Node = CurNewTNode
                    .ZulNr = CurZulNr
                    .VM_Name = CurSrName
                    .VM_Grp = CurVMGrp
                    ' Without an NKL value this builder uses "110", while VM_TreeInitialisierenNEW
                    ' uses "100".
                    .NKL = IIf(IsDBNull(CurRow("NKL")), "110", CurRow("NKL"))
                    .Beschichtung = 0
                End With

                ' Displaywert ist gleich VM_Liste-Index.
                CurNewTNode.Tag = cnt_Sr
                ' Continue mit nächster Schraube
                cnt_Sr = cnt_Sr + 1
            End If
        Next CurRow

    End Sub
    ''' <summary>
    ''' Counts backslashes in FullPath and adds one, so a top node gives 1 and "A\B\C" gives 3. A
    ''' backslash inside a node's own text would be counted as another level.
    ''' </summary>
    Public Function get_LevelOfNode(ByVal CurNode As TreeNode) As Integer
        Dim CachePath As String = CurNode.FullPath
        get_LevelOfNode = 1
        Do While InStr(CachePath, "\") <> 0
            CachePath = Right(CachePath, Len(CachePath) - InStr(CachePath, "\"))
            get_LevelOfNode = get_LevelOfNode + 1
        Loop
    End Function
    ''' <summary>
    ''' Splits the path of the selected node into CachStr(0..3) by backslash, so the node may be at
    ''' most four levels deep. The type and head-form slots are then replaced by the Tags of the
    ''' matching ancestors, while the diameter and length slots keep the displayed text. If
    ''' ImageIndex is not 0, the path is not split, n stays 0 and only the type box gets the node's
    ''' Tag.
    ''' </summary>
    Public Sub set_SelectedTreeNodeIntoInfoBoxes(ByVal CurNode As TreeNode, ByVal TBoxSrTyp As MyControls.MyTextBox, ByVal TBoxSrForm As MyControls.MyTextBox, ByVal TBoxdSr As MyControls.MyTextBox, ByVal TBoxlSr As MyControls.MyTextBox)
        Dim n As Integer, CachePath As String = CurNode.FullPath
        Dim CachStr(3) As String
        If CurNode.ImageIndex = 0 Then
            Do While InStr(CachePath, "\") <> 0
                CachStr(n) = Left(CachePath, InStr(CachePath, "\") - 1)
                CachePath = Right(CachePath, Len(CachePath) - InStr(CachePath, "\"))
                n = n + 1
            Loop
            CachStr(n) = CachePath
        End If
        'Abhängig von der Kreuzungsart (Sr-Typ, Durchmesser, Länge...) wird der Tag in den entsprechenden Textbox geschrieben.
        If n = 3 Then
            'L
            CachStr(0) = CurNode.Parent.Parent.Parent.Tag
            CachStr(1) = CurNode.Parent.Parent.Tag
        ElseIf n = 2 Then
            'D
            CachStr(0) = CurNode.Parent.Parent.Tag
            CachStr(1) = CurNode.Parent.Tag
        ElseIf n = 1 Then
            'Sr-Typ
            CachStr(0) = CurNode.Parent.Tag
            CachStr(1) = CurNode.Tag
        ElseIf n = 0 Then
            CachStr(0) = CurNode.Tag
        End If

        ' Before each box is written, CheckCurrentTextBox is set True when that box is about to
        ' change while every box below it already matches. After the last box it is left True.
        If TBoxlSr.Text = CachStr(3) And TBoxdSr.Text = CachStr(2) And TBoxSrForm.Text = CachStr(1) And Not TBoxSrTyp.Text = CachStr(0) Then
            CheckCurrentTextBox = True
        Else
            CheckCurrentTextBox = False
        End If
        TBoxSrTyp.Text = CachStr(0)

        If TBoxlSr.Text = CachStr(3) And TBoxdSr.Text = CachStr(2) And Not TBoxSrForm.Text = CachStr(1) Then
            CheckCurrentTextBox = True
        Else
            CheckCurrentTextBox = False
        End If
        TBoxSrForm.Text = CachStr(1)

        If TBoxlSr.Text = CachStr(3) And Not TBoxdSr.Text = CachStr(2) Then
            CheckCurrentTextBox = True
        Else
            CheckCurrentTextBox = False
        End If
        TBoxdSr.Text = CachStr(2)

        If Not TBoxlSr.Text = CachStr(3) Then
            CheckCurrentTextBox = True
        Else
            CheckCurrentTextBox = False
        End If
        TBoxlSr.Text = CachStr(3)
        CheckCurrentTextBox = True
    End Sub
    ''' <summary>
    ''' Walks down the tree one level per textbox and returns the deepest node whose next box is
    ''' empty. It returns Nothing if the type box is empty or if a non-empty box finds no match.
    ''' Type and head form match Text or Tag, while diameter and length match Text only, which fits
    ''' what set_SelectedTreeNodeIntoInfoBoxes writes into each box.
    ''' </summary>
    Public Function get_TreeNodeToBeSelected(ByVal CurTree As TreeView, ByVal TBoxSrTyp As MyControls.MyTextBox, ByVal TBoxSrForm As MyControls.MyTextBox, ByVal TBoxdSr As MyControls.MyTextBox, ByVal TBoxlSr As MyControls.MyTextBox) As TreeNode

        Dim CurTreeNode As TreeNode
        Dim CachTreeNode As TreeNode
        If CStr(TBoxSrTyp.Text) = "" Then
            'Es wurde noch nichts eingegeben.
            Exit Function
        End If
        For Each CurTreeNode In CurTree.Nodes
            If CurTreeNode.Text = CStr(TBoxSrTyp.Text) Or CurTreeNode.Tag = CStr(TBoxSrTyp.Text) Then
                'Knoten Schraubentyp gefunden
                If TBoxSrForm.Text = "" Then
                    get_TreeNodeToBeSelected = CurTreeNode
                    Exit Function
                End If
                For Each CachTreeNode In CurTreeNode.Nodes
                    If CachTreeNode.Text = CStr(TBoxSrForm.Text) Or CachTreeNode.Tag = CStr(TBoxSrForm.Text) Then
                        'Knoten Kopfform gefunden
                        If TBoxdSr.Text = "" Then
                            get_TreeNodeToBeSelected = CachTreeNode
                            Exit Function
                        End If
                        For Each CXTreeNode As TreeNode In CachTreeNode.Nodes
                            If CXTreeNode.Text = CStr(TBoxdSr.Text) Then
                                'Knoten Durchmesser gefunden
                                If TBoxlSr.Text = "" Then
                                    get_TreeNodeToBeSelected = CXTreeNode
                                    Exit Function
                                End If
                                For Each CachXTreeNode As TreeNode In CXTreeNode.Nodes
                                    If CachXTreeNode.Text = CStr(TBoxlSr.Text) Then
                                        'Knoten Länge gefunden
                                        get_TreeNodeToBeSelected = CachXTreeNode
                                        Exit Function
                                    End If
                                Next CachXTreeNode
                            End If
                        Next CXTreeNode
                    End If
                Next CachTreeNode
            End If
        Next CurTreeNode
    End Function
    ''' <summary>
    ''' Depth-first search that returns the first node, in pre-order, whose Text equals NodeText, or
    ''' Nothing. Node texts that appear more than once always resolve to the first one found.
    ''' </summary>
    Public Function get_TreeNodeByName(ByVal CurTree As TreeView, ByVal NodeText As String) As TreeNode
        Dim CurNode As TreeNode
        For Each CurNode In CurTree.Nodes
            If CurNode.Text = NodeText Then
                get_TreeNodeByName = CurNode
                Exit Function
            Else
                Dim SubCurNode As TreeNode = get_TreeNodeByNameFromSubLevel(CurNode, NodeText)
                If Not IsNothing(SubCurNode) Then
                    get_TreeNodeByName = SubCurNode
                    Exit Function
                End If
            End If
        Next
    End Function
    ''' <summary>
    ''' Recursive step of get_TreeNodeByName: a child is tested before its own subtree and before
    ''' its later siblings.
    ''' </summary>
    Public Function get_TreeNodeByNameFromSubLevel(ByVal ParentNode As TreeNode, ByVal NodeText As String) As TreeNode
        Dim CurNode As TreeNode
        For Each CurNode In ParentNode.Nodes
            If CurNode.Text = NodeText Then
                get_TreeNodeByNameFromSubLevel = CurNode
                Exit Function
            Else
                Dim SubCurNode As TreeNode = get_TreeNodeByNameFromSubLevel(CurNode, NodeText)
                If Not IsNothing(SubCurNode) Then
                    get_TreeNodeByNameFromSubLevel = SubCurNode
                    Exit Function
                End If
            End If
        Next
    End Function
    ''' <summary>
    ''' Finds a node by its exact FullPath with the same depth-first walk. VM_TreeInitialisierenNEW
    ''' uses it to reuse nodes that already exist.
    ''' </summary>
    Public Function get_TreeNodeByFullPath(ByVal CurTree As TreeView, ByVal NodePath As String) As TreeNode
        Dim CurNode As TreeNode
        For Each CurNode In CurTree.Nodes
            If CurNode.FullPath = NodePath Then
                get_TreeNodeByFullPath = CurNode
                Exit Function
            Else
                Dim SubCurNode As TreeNode = get_TreeNodeByFullPathFromSubLevel(CurNode, NodePath)
                If Not IsNothing(SubCurNode) Then
                    get_TreeNodeByFullPath = SubCurNode
                    Exit Function
                End If
            End If
        Next
    End Function
    Public Function get_TreeNodeByFullPathFromSubLevel(ByVal ParentNode As TreeNode, ByVal NodePath As String) As TreeNode
        Dim CurNode As TreeNode
        For Each CurNode In ParentNode.Nodes
            If CurNode.FullPath = NodePath Then
                get_TreeNodeByFullPathFromSubLevel = CurNode
                Exit Function
            Else
                Dim SubCurNode As TreeNode = get_TreeNodeByFullPathFromSubLevel(CurNode, NodePath)
                If Not IsNothing(SubCurNode) Then
                    get_TreeNodeByFullPathFromSubLevel = SubCurNode
                    Exit Function
                End If
            End If
        Next
    End Function
    ''' <summary>
    ''' Updates the images of every top-level node and its subtree.
    ''' </summary>
    Public Sub CheckMainNodes(ByVal CurTree As TreeView)
        Dim CurMainNode As TreeNode
        For Each CurMainNode In CurTree.Nodes
            check_IfSubNodesAreOK(CurMainNode)
        Next
    End Sub
    ''' <summary>
    ''' A leaf counts as OK when its ImageIndex is 0. An inner node gets image 0 if at least one
    ''' child is OK and image 1 otherwise, and it returns that result. The loop visits every child
    ''' without stopping early, so the whole subtree is updated. Leaf images are never changed here.
    ''' </summary>
    Private Function check_IfSubNodesAreOK(ByVal xNode As TreeNode) As Boolean
        Dim OneSubNodeOK As Boolean = False
        If xNode.GetNodeCount(True) > 0 Then
            Dim CurNode As TreeNode
            For Each CurNode In xNode.Nodes
                If check_IfSubNodesAreOK(CurNode) Then
                    xNode.ImageIndex = 0
                    xNode.SelectedImageIndex = 0
                    OneSubNodeOK = True
                End If
            Next
            If OneSubNodeOK = False Then
                xNode.ImageIndex = 1
                xNode.SelectedImageIndex = 1
            End If
            Return OneSubNodeOK
        Else
            If xNode.ImageIndex = 0 Then
                Return True
            Else
                Return False
            End If
        End If
    End Function
    ''' <summary>
    ''' Reads the module matrix sorted by Lev1, Lev2 and Lev3, and creates or reuses the three upper
    ''' levels by full-path lookup. For each matrix row it queries the matching Tab_VM rows and adds
    ''' one leaf per row with VMBez as text. Every record comes only from that row and the matrix
    ''' row, so no Cur fields are used here.
    ''' </summary>
    Public Sub VM_TreeInitialisierenNEW(ByVal CurTree As TreeView)
        ' Counts the records written. After each addition it equals UBound(SrListe) + 1.
        Dim n As Integer = 0

        ReDim SrListe(0)
        cnt_Sr = 0

        With CurTree
            .Nodes.Clear()
            .ImageList = frmMainMDI.imgList_TreeViewVM_MELLENIA

        End With

        Dim CurRow As DataRow
        Dim CurTable As DataTable

        Dim VMTypeAsString As String
        Dim VMGrpAsString As String
        Dim KopfFormAsString As String

        Dim ID1 As Integer
        Dim NewNode As TreeNode
        Dim SubNode As TreeNode
        Dim LowestNode As TreeNode

        Dim sqlcommand1 As String = _
        "SELECT Tab_ModulMatrix.*, Tab_Lev1.VM_Grp, Tab_Lev1.VM_ID, Tab_Lev1.ZulNr, Tab_Lev1." & Sprache.LandesKennungInput & ", Tab_Lev2." & Sprache.LandesKennungInput & ", Tab_Lev3." & Sprache.LandesKennungInput & _
        " FROM ((Tab_ModulMatrix INNER JOIN Tab_Lev2 ON Tab_ModulMatrix.Lev2 = Tab_Lev2.Lev2) INNER JOIN Tab_Lev3 ON Tab_ModulMatrix.Lev3 = Tab_Lev3.Lev3) INNER JOIN Tab_Lev1 ON Tab_ModulMatrix.Lev1 = Tab_Lev1.VM_Typ" & _
        " WHERE (Tab_ModulMatrix.ModulID='" & Replace(CurCalModul.Key, "'", "''") & "')" & _
        " ORDER BY Tab_ModulMatrix.Lev1, Tab_ModulMatrix.Lev2, Tab_ModulMatrix.Lev3;"

        CurTable = MyDBCom.DBCommands.getDataTableFromDB(sqlcommand1, DBCom.ConVM_DB)

        For Each CurRow In CurTable.Rows

            ' The full path of a top node is its own text, so a type already added is found again
            ' and reused.
            NewNode = get_TreeNodeByFullPath(CurTree, CurRow("Tab_Lev1." & Sprache.LandesKennungInput))
            If NewNode Is Nothing Then
                NewNode = CurTree.Nodes.Add(CurRow("Tab_Lev1." & Sprache.LandesKennungInput))
                NewNode.Tag = NewNode.Text
                NewNode.ImageIndex = 0
            End If
            VMTypeAsString = NewNode.Text

            SubNode = get_TreeNodeByFullPath(CurTree, NewNode.FullPath & "\" & CurRow("Tab_Lev2." & Sprache.LandesKennungInput))
            If SubNode Is Nothing Then
                SubNode = NewNode.Nodes.Add(CurRow("Tab_Lev2." & Sprache.LandesKennungInput))
                SubNode.Tag = SubNode.Text
                SubNode.ImageIndex = 0
            End If
            VMGrpAsString = SubNode.Text

            LowestNode = get_TreeNodeByFullPath(CurTree, SubNode.FullPath & "\" & CurRow("Tab_Lev3." & Sprache.LandesKennungInput))
            If LowestNode Is Nothing Then
                LowestNode = SubNode.Nodes.Add(CurRow("Tab_Lev3." & Sprache.LandesKennungInput))
                LowestNode.Tag = LowestNode.Text
                LowestNode.ImageIndex = 0
            End If
            KopfFormAsString = LowestNode.Text

            ' Reads every screw of this Lev1, Lev2 and Lev3 combination together with its TFK and
            ' Statik rows. A combination listed twice in the matrix is queried again and its
            ' leaves are added again under the same node.
            Dim sqlcommand As String = "SELECT Tab_VM.Lev1, Tab_VM.Lev2, Tab_VM.Lev3, Tab_VM.*, Tab_TFK_Schaft.*, Tab_TFK_Kopf.*, Tab_Statik.* " & _
            "FROM ((Tab_VM INNER JOIN Tab_TFK_Kopf ON Tab_VM.TFK_Kopf = Tab_TFK_Kopf.TFK_Kopf) INNER JOIN Tab_TFK_Schaft ON Tab_VM.TFK_Schaft = Tab_TFK_Schaft.TFK_Schaft) INNER JOIN Tab_Statik ON Tab_VM.StatikID = Tab_Statik.StatikID " & _
            "WHERE (((Tab_VM.Lev1)='" & Replace(CStr(CurRow("Lev1")), "'", "''") & "') AND " & _
            "((Tab_VM.Lev2)='" & Replace(CStr(CurRow("Lev2")), "'", "''") & "') AND " & _
            "((Tab_VM.Lev3)='" & Replace(CStr(CurRow("Lev3")), "'", "''") & "'));"

            Dim TableNextLevel As DataTable
            Dim RowNextLevel As DataRow

            TableNextLevel = MyDBCom.DBCommands.getDataTableFromDB(sqlcommand, DBCom.ConVM_DB)

            For Each RowNextLevel In TableNextLevel.Rows

                If ID1 <= 4 Then
                    NewNode = LowestNode.Nodes.Add(RowNextLevel("VMBez"))
                    NewNode.ImageIndex = 0
                End If

                ' Since n starts at 0, the first record overwrites the empty element left by the
                ' reset.
                ReDim Preserve SrListe(n)

                With SrListe(UBound(SrListe))
                    .ArtNr = IIf(IsDBNull(RowNextLevel("ArtNr")), "", RowNextLevel("ArtNr"))
                    .VM_Typ = IIf(IsDBNull(RowNextLevel("Tab_VM.Lev1")), "", RowNextLevel("Tab_VM.Lev1"))
                    .VM_ID = CInt(CurRow("VM_ID"))
                    .VM_Grp = CInt(CurRow("VM_Grp"))
                    .Kopfform = IIf(IsDBNull(RowNextLevel("Kopfform")), "", RowNextLevel("Kopfform"))
                    .d_s = IIf(IsDBNull(RowNextLevel("d_s")), 0, RowNextLevel("d_s")) / 10
                    .d_1 = IIf(IsDBNull(RowNextLevel("d_1")), 0, RowNextLevel("d_1")) / 10
                    .d_2 = IIf(IsDBNull(RowNextLevel("d_2")), 0, RowNextLevel("d_2")) / 10
                    .d_k = IIf(IsDBNull(RowNextLevel("d_k")), 0, RowNextLevel("d_k")) / 10
                    .k = IIf(IsDBNull(RowNextLevel("k")), 0, RowNextLevel("k")) / 10
                    .P = IIf(IsDBNull(RowNextLevel("P")), 0, RowNextLevel("P")) / 10
                    .l_s = IIf(IsDBNull(RowNextLevel("l_s")), 0, RowNextLevel("l_s")) / 10
                    .b = IIf(IsDBNull(RowNextLevel("b")), 0, RowNextLevel("b")) / 10
                    .bKopf = IIf(IsDBNull(RowNextLevel("bKopf")), 0, RowNextLevel("bKopf")) / 10
                    .t_1 = IIf(IsDBNull(RowNextLevel("t_1")), 0, RowNextLevel("t_1")) / 10
                    .Antrieb = IIf(IsDBNull(RowNextLevel("Antrieb")), "", RowNextLevel("Antrieb"))
                    ' Unlike the lengths, the strength values are taken unscaled. f_uk comes from
                    ' the f_tensk column, and g_M and g_Max are fixed at 1.3.
                    .xf1k = IIf(IsDBNull(RowNextLevel("f_1k")), 0, RowNextLevel("f_1k"))
                    .xf2k = IIf(IsDBNull(RowNextLevel("f_2k")), 0, RowNextLevel("f_2k"))
                    .M_yk = IIf(IsDBNull(RowNextLevel("M_yk")), 0, RowNextLevel("M_yk"))
                    .M_yd = CType(.M_yk / 1.1, Single)
                    .f_uk = IIf(IsDBNull(RowNextLevel("f_tensk")), 0, RowNextLevel("f_tensk"))
                    .Min_lad_ZU_d = IIf(IsDBNull(RowNextLevel("Min_lad_ZU_d")), 0, RowNextLevel("Min_lad_ZU_d"))
                    .a2c = IIf(IsDBNull(RowNextLevel("a2c")), 0, RowNextLevel("a2c"))
                    .TFKSchaft = IIf(IsDBNull(RowNextLevel("Tab_TFK_Schaft.TFK_Schaft")), "", RowNextLevel("Tab_TFK_Schaft.TFK_Schaft"))
                    .TFKKopf = IIf(IsDBNull(RowNextLevel("Tab_TFK_Kopf.TFK_Kopf")), "", RowNextLevel("Tab_TFK_Kopf.TFK_Kopf"))
                    .g_M = 1.3
                    .g_Max = 1.3
                    .VM_Node = NewNode
                    .ZulNr = IIf(IsDBNull(RowNextLevel("PruefBescheinigung")), "", RowNextLevel("PruefBescheinigung"))
                    .VM_Name = IIf(IsDBNull(CurRow("Tab_Lev1." & Sprache.LandesKennungInput)), "", CurRow("Tab_Lev1." & Sprache.LandesKennungInput))
                    ' RundForm is read without a NULL check, so a NULL in that column fails the
                    ' conversion to Boolean.
                    .VM_Rund = RowNextLevel("RundForm")
                    .NKL = IIf(IsDBNull(RowNextLevel("NKL")), "100", RowNextLevel("NKL"))
                    .Beschichtung = IIf(IsDBNull(RowNextLevel("Beschichtung")), 0, RowNextLevel("Beschichtung"))
                    ' R_ax is divided by 1000, so 2500 becomes 2.5.
                    .R_axd_DEF = IIf(IsDBNull(RowNextLevel("R_ax")), 0, RowNextLevel("R_ax")) / 1000
                End With

                ' The leaf's Tag is the index of its record, because UBound equals n at this
                ' point.
                NewNode.Tag = UBound(SrListe)
                n = n + 1
            Next RowNextLevel
        Next CurRow

    End Sub
    ''' <summary>
    ''' Searches every language row for SrKopf and returns the name in the same column of the
    ''' input-language row (or of the row of Kennung, where given). Without a match, SrKopf comes
    ''' back unchanged.
    ''' UmschluesselungsTabelleSchrauben must have filled SchraubenKopfMatrix first, or UBound
    ''' fails.
    ''' </summary>
    Public Function KopfFormUmschluesseln(ByVal SrKopf As String, Optional ByVal Kennung As String = "") As String
        Dim x As Integer, y As Integer, i As Integer
        ' Column 0 holds the language codes, so the search starts at column 1. The first match,
        ' scanned by language row, decides the column. If the wanted language row is missing, the
        ' search goes on and can end by returning SrKopf.
        For x = 0 To UBound(SchraubenKopfMatrix, 1)
            For y = 1 To UBound(SchraubenKopfMatrix, 2)
                If SrKopf = SchraubenKopfMatrix(x, y) Then
                    For i = 0 To UBound(SchraubenKopfMatrix, 1)
                        ' For example, if SrKopf equals row "E", column 3 and Kennung is "D", this
                        ' returns row "D", column 3.
                        If SchraubenKopfMatrix(i, 0) = IIf(Kennung = "", Sprache.LandesKennungInput, Kennung) Then Return SchraubenKopfMatrix(i, y)
                    Next
                End If
            Next
        Next
        Return SrKopf
    End Function
    ''' <summary>
    ''' Reads the language codes from the program database and the head forms from the screw
    ''' database into SchraubenKopfMatrix. Tab_Kopfform needs a column named after each Kennung,
    ''' because every cell is read by that name.
    ''' </summary>
    Public Sub UmschluesselungsTabelleSchrauben()
        Dim x As Integer, y As Integer
        Dim CurRow As DataRow
        Dim CurCell As DataRow
        Dim CurTable, CurKTable As DataTable

        Dim SqlStr As String = "SELECT Kennung FROM Tab_SprachMatrix"
        CurTable = MyDBCom.DBCommands.getDataTableFromDB(SqlStr, DBCom.ConProgrDB)

        SqlStr = "SELECT * FROM Tab_Kopfform"
        CurKTable = MyDBCom.DBCommands.getDataTableFromDB(SqlStr, DBCom.ConVM_DB)

        ' This gives one row per language and one column more than there are head forms, with
        ' column 0 reserved for the code.
        ReDim SchraubenKopfMatrix(CurTable.Rows.Count - 1, CurKTable.Rows.Count)

        For Each CurRow In CurTable.Rows
            y = 0
            SchraubenKopfMatrix(x, y) = CurRow("Kennung")
            For Each CurCell In CurKTable.Rows
                y = y + 1
                ' A NULL name is stored as "", so a head form without a name in a language cannot
                ' be found by that name.
                SchraubenKopfMatrix(x, y) = IIf(IsDBNull(CurCell.Item(CurRow("Kennung"))), "", CurCell.Item(CurRow("Kennung")))
            Next CurCell
            x = x + 1
        Next CurRow
    End Sub
End Module
