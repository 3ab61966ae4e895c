' Builds and maintains the module tree in frmSTRUCTURE.tree_Module and keeps the shared
' PositionenCol list in step with its nodes. get_ModulStructureIntoProductTree rebuilds the tree
' from the program database: one top-level node per active main-structure row and, under it, one
' child per visible module row, with a PositionenCol entry for every node it creates.
' add_PositionIntoTree later hangs position nodes under the module node whose Tag matches, found
' by the recursive Tag search. The Text search and check_IfPositionHasBeenSelected link a node
' back to its PositionenCol entry by its caption.
Imports MyDBCom.DBCommands

Module Mod_ProjektTreeVerwalten

    Public Sub get_ModulStructureIntoProductTree()
        Dim tableStructure As New DataTable
        Dim tablePositions As New DataTable
        Dim FontActiv As Drawing.Font
        Dim FontInactiv As Drawing.Font
        ' Both fonts are created anew on each rebuild and become NodeFont of the new nodes, and
        ' the next rebuild collects and disposes them.
        FontActiv = New Drawing.Font(frmSTRUCTURE.tree_Module.Font.FontFamily, 9, FontStyle.Regular)
        FontInactiv = New Drawing.Font(frmSTRUCTURE.tree_Module.Font.FontFamily, 9, FontStyle.Regular)
        Dim OldFonts As New System.Collections.Generic.List(Of Drawing.Font)
        ' Fonts are collected before Clear because CollectNodeFonts reads Node.TreeView.Font,
        ' which is Nothing once a node is detached. Disposing waits until after Clear so no
        ' displayed node still uses a disposed font.
        CollectNodeFonts(frmSTRUCTURE.tree_Module.Nodes, OldFonts)
        frmSTRUCTURE.tree_Module.Nodes.Clear()
        For Each OldFont As Drawing.Font In OldFonts
            OldFont.Dispose()
        Next
        ' Each old entry gets Remove before the list is emptied, so PositionenCol starts empty and
        ' ends with one entry per node added below.
        For Each TempPosition As PrivateClassPositionenVerwalten In PositionenCol
            TempPosition.Remove()
        Next
        PositionenCol.Clear()

        'CurSql als String holen
        Dim CurSql As String
        ' The caption column is chosen by the current language code, and the same name is used to
        ' read it back from each row.
        CurSql = "SELECT Tab_MainStructure.Lev1Key, Tab_Language." & Sprache.LandesKennungInput _
        & ", Tab_MainStructure.Aktiv, Tab_MainStructure.Visible " _
        & "FROM Tab_MainStructure INNER JOIN Tab_Language ON Tab_MainStructure.TextIndex = Tab_Language.TextIndex;"
        'Tabelle ROHDATEN über die Datenbankverbindung aufbereiten und dem Tabellenobejkt zuweisen
        tableStructure = getDataTableFromDB(CurSql, DBCom.ConProgrDB)
        'Inhalte in Treeview eintragen
        Dim CurNode As TreeNode
        Dim ChildNode As TreeNode
        Dim drMain As DataRow
        Dim drSecond As DataRow
        For Each drMain In tableStructure.Rows
            ' Inactive main rows get no node, so none of their modules is shown.
            If drMain("Aktiv") = True Then
                CurNode = frmSTRUCTURE.tree_Module.Nodes.Add(drMain(Sprache.LandesKennungInput))
                CurNode.Tag = drMain("Lev1Key")
                CurNode.ImageIndex = 0
                CurNode.SelectedImageIndex = 0
                CurNode.NodeFont = FontActiv
                Dim MainPosition As New PrivateClassPositionenVerwalten(CurNode.Text, "")
                PositionenCol.Add(MainPosition)
                ' Single quotes in the key are doubled, so a key A'B becomes 'A''B' in the WHERE
                ' clause. tablePositions is replaced for each main node.
                CurSql = "SELECT " & DBTabModule & ".*, " & _
                         "Tab_Language." & Sprache.LandesKennungInput & " " & _
                         "FROM " & DBTabModule & " INNER JOIN Tab_Language ON " & DBTabModule & ".TextIndex = Tab_Language.TextIndex " & _
                         "WHERE " & DBTabModule & ".Lev1Key='" & Replace(Convert.ToString(CurNode.Tag), "'", "''") & "';"
                tablePositions = getDataTableFromDB(CurSql, DBCom.ConProgrDB)

                For Each drSecond In tablePositions.Rows
                    ' Invisible modules are skipped entirely, while visible but inactive ones
                    ' still appear, greyed out.
                    If drSecond("Visible") = True Then
                        ChildNode = CurNode.Nodes.Add(drSecond(Sprache.LandesKennungInput))
                        ChildNode.Tag = drSecond("ModulIndex")
                        If drSecond("Aktiv") = True Then
                            ChildNode.Tag = drSecond("ModulIndex")
                            ChildNode.NodeFont = FontActiv
                            ChildNode.ForeColor = Color.Black
                            ChildNode.ImageIndex = 1
                            ChildNode.SelectedImageIndex = 1
                        Else
                            ' Inactive modules get the tag XXXX instead of their ModulIndex, so
                            ' get_NodeFromTreeView does not find them by index and
                            ' add_PositionIntoTree cannot attach positions to them.
                            ChildNode.Tag = "XXXX"
                            ChildNode.NodeFont = FontInactiv
                            ChildNode.ForeColor = Color.Gray
                            ChildNode.ImageIndex = 2
                            ChildNode.SelectedImageIndex = 2
                        End If
                        Dim Position As New PrivateClassPositionenVerwalten(ChildNode.Text, "")
                        PositionenCol.Add(Position)
                    End If
                Next
            End If
        Next
    End Sub

    Private Sub CollectNodeFonts(ByVal Nodes As TreeNodeCollection, ByVal Fonts As System.Collections.Generic.List(Of Drawing.Font))
        For Each Node As TreeNode In Nodes
            ' A font that is the tree's own font is left out, so the control's font is not
            ' disposed.
            If Node.NodeFont IsNot Nothing AndAlso Node.NodeFont IsNot Node.TreeView.Font Then
                Fonts.Add(Node.NodeFont)
            End If
            CollectNodeFonts(Node.Nodes, Fonts)
        Next
    End Sub


    ''' <summary>
    ''' Adds a node for one position row under the module node with the same ModulIndex and records
    ''' the row in PositionenCol. Any error is swallowed. If no module node matches, CurNode is
    ''' Nothing, and the call returns without adding anything.
    ''' </summary>
    Public Sub add_PositionIntoTree(ByVal TableRow As DataRow, ByVal Higlight As Boolean)
        Try
            Dim CurNode As TreeNode
            Dim ChildNode As TreeNode
            CurNode = get_NodeFromTreeView(frmSTRUCTURE.tree_Module, TableRow("ModulIndex"))
            ChildNode = CurNode.Nodes.Add(TableRow("PositionName"))
            ' The child carries its module's ModulIndex too. Because the search is pre-order, the
            ' parent is met first, so later positions for the same module still land under the
            ' module node.
            ChildNode.Tag = TableRow("ModulIndex")
            ChildNode.ImageIndex = 3
            ChildNode.SelectedImageIndex = 3
            Dim Position As New PrivateClassPositionenVerwalten(TableRow)
            PositionenCol.Add(Position)
            If Higlight = True Then
                frmSTRUCTURE.tree_Module.SelectedNode = ChildNode
            End If
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Depth-first pre-order search over all levels comparing Tag with CurKey. The first match
    ''' wins, and Nothing is returned when none matches. The GetNodeCount check only skips leaves.
    ''' </summary>
    Public Function get_NodeFromTreeView(ByVal CurTreeView As TreeView, ByVal CurKey As String) As TreeNode
        Dim Node As TreeNode
        For Each Node In CurTreeView.Nodes
            If Node.Tag = CurKey Then
                Return Node
            ElseIf Node.GetNodeCount(True) > 0 Then
                Dim NewNode As TreeNode = SearchIntoSubNodes(Node, CurKey)
                If Not IsNothing(NewNode) Then
                    Return NewNode
                End If
            End If
        Next
    End Function
    Private Function SearchIntoSubNodes(ByVal MainNode As TreeNode, ByVal CurKey As String) As TreeNode
        Dim SubNode As TreeNode
        For Each SubNode In MainNode.Nodes
            If SubNode.Tag = CurKey Then
                Return SubNode
            ElseIf SubNode.GetNodeCount(True) > 0 Then
                Dim NewNode As TreeNode = SearchIntoSubNodes(SubNode, CurKey)
                If Not IsNothing(NewNode) Then
                    Return NewNode
                End If
            End If
        Next
    End Function


    ''' <summary>
    ''' Same search by node Text. With duplicate captions, e.g. two positions with the same name,
    ''' the one reached first in pre-order is returned.
    ''' </summary>
    Public Function get_NodeFromTreeViewByPositionName(ByVal CurTreeView As TreeView, ByVal CurPosName As String) As TreeNode
        Dim Node As TreeNode
        For Each Node In CurTreeView.Nodes
            If Node.Text = CurPosName Then
                Return Node
            ElseIf Node.GetNodeCount(True) > 0 Then
                Dim NewNode As TreeNode = SearchPositionNameInSubNodes(Node, CurPosName)
                If Not IsNothing(NewNode) Then
                    Return (NewNode)
                End If
            End If
        Next
    End Function
    Private Function SearchPositionNameInSubNodes(ByVal MainNode As TreeNode, ByVal CurPosName As String) As TreeNode
        Dim SubNode As TreeNode
        For Each SubNode In MainNode.Nodes
            If SubNode.Text = CurPosName Then
                Return SubNode
            ElseIf SubNode.GetNodeCount(True) > 0 Then
                Dim NewNode As TreeNode = SearchPositionNameInSubNodes(SubNode, CurPosName)
                If Not IsNothing(NewNode) Then
                    Return NewNode
                End If
            End If
        Next
    End Function


    ''' <summary>
    ''' A node must be selected, otherwise SelectedNode is Nothing and reading Text throws. Returns
    ''' False when the PositionenCol entry found by the node's caption has an empty ModulIndex.
    ''' </summary>
    Public Function check_IfPositionHasBeenSelected() As Boolean
        Dim CurPosition As PrivateClassPositionenVerwalten = get_PositionByName(frmSTRUCTURE.tree_Module.SelectedNode.Text)
        If CurPosition.ModulIndex = "" Then
            Return False
        End If
        Return True
    End Function

End Module
