' Builds a support-load compilation screen: a tree of main structures, modules and positions read
' from the program and project databases, plus twenty input cells in text/number pairs. Editing
' any cell recomputes the sum of the number cells and joins all twenty cell texts with "|" into
' txt_Inhalt. Setting txt_Inhalt from outside splits that string back into the cells. Clicking a
' tree node opens the position whose name matches the node text.
Imports MyControls
Public Class frm_LastZusammenstellung

    Public Sub New()
        MyBase.New()

        'Dieser Aufruf ist für den Windows Form-Designer erforderlich.
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' Holds the twenty cells, indexed by each cell's MyIndex. Even indexes are text fields and odd
    ''' indexes are number fields.
    ''' </summary>
    Private ColOfCells(19) As TabCell.TabCell
    ''' <summary>
    ''' Stores the last string composed from the cells, so txt_Inhalt_TextChanged can tell its own
    ''' writes apart from outside changes.
    ''' </summary>
    Private CurInhalt As String

    Private Sub frm_LastZusammenstellung_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim KeyTab As New DataTable
        Dim ModTab As New DataTable
        Dim key As String
        Dim I, J As Integer
        Dim Row As DataRow
        Dim Cell As Control
        Dim TCell, TCell2 As TabCell.TabCell

        ' The tree is filled in four passes. Each later pass finds its parent through a tag set by
        ' an earlier pass, so the order of the queries must stay as it is.
        Tree_LagerStruktur.Nodes.Clear()

        key = "SELECT Tab_MainStructure.*, Tab_Language." & LandesKennungInput & _
              " FROM Tab_MainStructure INNER JOIN Tab_Language ON Tab_MainStructure.TextIndex = Tab_Language.TextIndex WHERE Auflagerlast=TRUE;"
        KeyTab = Abfrage_Tabelle(key, ConProgrDB)
        For Each Row In KeyTab.Rows
            Dim treenode As TreeNode
            treenode = Tree_LagerStruktur.Nodes.Add(Row.Item(LandesKennungInput))
            ' Main nodes are tagged with ModulIndex, or with Lev1Key when ModulIndex is null.
            ' Module rows then look up their parent by Lev1Key.
            If IsDBNull(Row.Item("ModulIndex")) Then
                treenode.Tag = Row.Item("Lev1Key")
            Else
                treenode.Tag = Row.Item("ModulIndex")
            End If
        Next

        key = "SELECT " & DBTabModule & ".*, Tab_Language." & LandesKennungInput & _
              " FROM " & DBTabModule & " INNER JOIN Tab_Language ON " & DBTabModule & ".TextIndex = Tab_Language.TextIndex WHERE Auflagerlast=TRUE;"
        KeyTab = Abfrage_Tabelle(key, ConProgrDB)
        For Each Row In KeyTab.Rows
            Dim ParentNode As TreeNode = get_NodeFromTreeView(Tree_LagerStruktur, Row.Item("Lev1Key"))
            Dim treenode As TreeNode
            ' Rows whose parent node cannot be found are skipped without a message.
            If Not IsNothing(ParentNode) Then
                treenode = ParentNode.Nodes.Add(Row.Item(LandesKennungInput))
                treenode.Tag = Row.Item("ModulIndex")
            End If
        Next

        key = "SELECT * FROM Tab_LastZusammenstellung;"
        KeyTab = Abfrage_Tabelle(key, ConProgrDB)
        For Each Row In KeyTab.Rows
            Dim ParentNode As TreeNode = get_NodeFromTreeView(Tree_LagerStruktur, Row.Item("ModulIndex"))
            Dim treenode As TreeNode
            If Not IsNothing(ParentNode) Then
                ' Positions from the program database are attached under their module node and
                ' keep that module's ModulIndex as tag.
                treenode = ParentNode.Nodes.Add(Row.Item("PositionName"))
                treenode.Tag = Row.Item("ModulIndex")
            End If
        Next

        key = "SELECT * FROM Tab_PosErgebnisse;"
        KeyTab = Abfrage_Tabelle(key, ConProjectDB)
        For Each Row In KeyTab.Rows
            Dim ParentNode As TreeNode = get_NodeFromTreeView(Tree_LagerStruktur, Row.Item("ModulIndex"))
            Dim treenode As TreeNode
            If Not IsNothing(ParentNode) Then
                ' Project positions are added in the same way, after the program positions.
                treenode = ParentNode.Nodes.Add(Row.Item("PositionName"))
                treenode.Tag = Row.Item("ModulIndex")
            End If
        Next

        'Alle Tabcells in ein Array reinschreiben
        For Each Cell In P01.Controls
            ' Each cell is stored at its own MyIndex, which must lie between 0 and 19.
            If TypeOf Cell Is TabCell.TabCell Then
                TCell = CType(Cell, TabCell.TabCell)
                ColOfCells(TCell.MyIndex) = TCell
                AddHandler TCell.MyValueChanged, AddressOf Cells_MyValueChanged
            End If
        Next

        'Alle myTextBoxen bezüglich ihrer Eigenschaften initialisieren
        For J = 0 To 18 Step 2
            TCell = ColOfCells(J) 'MyTextBoxen
            TCell.MyTBox.InputTyp = EINGABE_TEXT
            TCell.MyTBox.TextAlign = HorizontalAlignment.Left
            TCell.MyLab.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
            TCell = Nothing

            TCell2 = ColOfCells(J + 1) 'Zahlenfelder
            TCell2.MyTBox.InputTyp = EINGABE_ZAHL
            TCell2.MyTBox.TextAlign = HorizontalAlignment.Right
            TCell2.MyLab.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
            TCell2 = Nothing
        Next

    End Sub

    Private Sub Cells_MyValueChanged(ByVal Obj As Object)
        Dim J As Integer
        Dim sum As Single

        For J = 1 To 19 Step 2
            ' Val reads only a leading number with a period as decimal sign, and text that is not
            ' a number counts as 0. For example, "2.5" and "3" give 5.5.
            sum = sum + Val(ColOfCells(J).MyText)
        Next
        ' Commas are replaced by periods so the shown sum uses the same decimal sign that Val
        ' reads.
        txt_Summe.Text = sum.ToString(txt_Summe.Format).Replace(",", ".")

        CurInhalt = ""
        For J = 0 To 19
            CurInhalt = CurInhalt & ColOfCells(J).MyText
            ' Twenty values joined this way give exactly nineteen separators.
            If J <> 19 Then CurInhalt = CurInhalt & "|"
        Next

        txt_Inhalt.Text = CurInhalt

    End Sub

    Private Sub txt_Summe_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_Summe.TextChanged
        lab_111u.Text = txt_Summe.Text
    End Sub

    Private Sub Tree_LagerStruktur_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles Tree_LagerStruktur.AfterSelect

    End Sub

    Private Sub Tree_LagerStruktur_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tree_LagerStruktur.Click

        Dim ClsPos As PrivateClassPositionenVerwalten

        If IsNothing(Tree_LagerStruktur.SelectedNode) Then Exit Sub
        ' The position is looked up by the node's display text. Clicking a structure or module
        ' node also passes its text to the lookup.
        ClsPos = get_PositionByName(Tree_LagerStruktur.SelectedNode.Text)
        PositionOeffnen(ClsPos, True)

    End Sub

    Private Sub txt_Inhalt_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_Inhalt.TextChanged
        Dim ArrVals() As String

        ' When the text equals CurInhalt, the change came from Cells_MyValueChanged, and the cells
        ' are left unchanged.
        If txt_Inhalt.Text <> CurInhalt Then
            ArrVals = Split(txt_Inhalt.Text, "|")
            ' With fewer than twenty parts, every cell is blanked. For example, "a|1" gives UBound
            ' 1, so all twenty cells become empty.
            If UBound(ArrVals) < 19 Then
                ReDim ArrVals(19)
                For I As Integer = 0 To 19
                    ArrVals(I) = ""
                Next
            End If

            For I As Integer = 0 To 19
                If Not IsNothing(ColOfCells(I)) Then
                    ColOfCells(I).MyText = ArrVals(I)
                End If
            Next
        End If

    End Sub
End Class
