' Lets the user pick a value from a four-level tree loaded from table T4 or T5, and returns the
' choice through the shared GlobalString01. On entry, GlobalString01 picks the table: "4" selects
' T4 and anything else T5. Load fills the tree. Selecting a node splits its Tag into the text
' boxes. The OK button writes the result back into GlobalString01 and closes. Any other close
' clears GlobalString01, so the caller reads an empty string as a cancel.
Option Strict Off
Option Explicit On

Public Class frm_DIN1055LZ
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Set only by btn_01 just before Close, so the Closing handler keeps the result it wrote
    ''' instead of clearing it.
    ''' </summary>
    Private ClosingByOkay As Boolean = False
    Private FrmStatus As New frm_StatusAnzeige

    Private TabName As String
    Private DV1 As DataView
    Private DV2 As DataView
    Private DV3 As DataView
    Private DV4 As DataView


#Region "Windows Form-Designer generierter Code "

#End Region

    Private Sub frm_DIN1055LZ_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load


        ' GlobalString01 is passed to an Integer parameter below, which Option Strict Off allows;
        ' a non-numeric value there throws on conversion.
        If GlobalString01 = "4" Then
            MessageBox.Show(DBCom.get_TextByTextID("910capT4", Sprache.LandesKennungInput))
            Dim CaptionText As String = DBCom.get_TextByTextID("910capT4", Sprache.LandesKennungInput)
        Else
            TabName = "T5"
        End If

        Cursor = Cursors.WaitCursor

        'die TreeView befüllen
        get_LZStructureIntoTree(GlobalString01)

        Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' The handler runs for every close, so ending the dialog any way other than btn_01 leaves
    ''' GlobalString01 empty.
    ''' </summary>
    Private Sub frm_DIN1055LZ_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        If Not ClosingByOkay Then
            GlobalString01 = ""
        End If

    End Sub


    ''' <summary>
    ''' Rows arrive sorted by all four level IDs. Each running CurrentLevNNID counter starts a new
    ''' node when a row's ID exceeds it, and otherwise reuses a child by index ID-1. This needs IDs
    ''' under each parent to run 1, 2, 3 without gaps. For example, rows (1,1) then (1,2) add
    ''' level-1 node 1 with child 1, then reuse Nodes(0) and add child 2.
    ''' </summary>
    Public Sub get_LZStructureIntoTree(ByVal DinPart As Integer)
        Dim node As TreeNode
        Dim Table As New DataTable
        Dim Table1 As New DataTable
        Dim Table2 As New DataTable
        Dim Table3 As New DataTable

        Dim SqlCom As String
        Dim Row As DataRow
        Dim CurrentLev01ID As Integer
        Dim CurrentLev02ID As Integer
        Dim CurrentLev03ID As Integer
        Dim CurrentLev04ID As Integer

        Location = GLobalLocation
        If DinPart = 4 Then
            TabName = "T4"
        Else
            TabName = "T5"
        End If

        ' Suppresses redrawing until EndUpdate, so the whole tree appears at once.
        TreeLZ.BeginUpdate()
        TreeLZ.Nodes.Clear()

        SqlCom = "SELECT Lev01.Lev01Text, " & TabName & ".* FROM " & _
                    TabName & " INNER JOIN Lev01 ON " & _
                    TabName & ".Lev01ID = Lev01.Lev01ID " & _
                    "ORDER BY " & TabName & ".Lev01ID, Lev02ID, Lev03ID, Lev04ID;"
        Table = MyDBCom.DBCommands.getDataTableFromDB(SqlCom, DBCom.ConNormLastannahmenDB)


        For Each Row In Table.Rows

            If CurrentLev01ID < Row("Lev01ID") Then
                node = TreeLZ.Nodes.Add(Row("Lev01Text"))
                CurrentLev01ID = Row("Lev01ID")

                ' Only the deepest node named by a row gets the "LZ|Verweis" tag; intermediate
                ' nodes keep no Tag.
                If IsDBNull(Row("Lev02ID")) Then
                    node.Tag = Row("LZ") & "|" & Row("Verweis")
                End If

                ' Deeper counters drop to 0, so the first child under a new parent always counts
                ' as new.
                CurrentLev02ID = 0
                CurrentLev03ID = 0
                CurrentLev04ID = 0
            Else
                node = TreeLZ.Nodes.Item(CInt(Row("Lev01ID")) - 1)
            End If

            '#############################################
            If Not IsDBNull(Row("Lev02ID")) Then
                If CurrentLev02ID < Row("Lev02ID") Then
                    node = node.Nodes.Add(Row("Lev02Text"))
                    CurrentLev02ID = Row("Lev02ID")

                    If IsDBNull(Row("Lev03ID")) Then
                        node.Tag = Row("LZ") & "|" & Row("Verweis")
                    End If

                    CurrentLev03ID = 0
                    CurrentLev04ID = 0
                Else
                    node = node.Nodes.Item(CInt(Row("Lev02ID")) - 1)
                End If
            End If
            If Not IsDBNull(Row("Lev03ID")) Then


                If CurrentLev03ID < Row("Lev03ID") Then
                    node = node.Nodes.Add(Row("Lev03Text"))
                    CurrentLev03ID = Row("Lev03ID")

                    If IsDBNull(Row("Lev04ID")) Then
                        node.Tag = Row("LZ") & "|" & Row("Verweis")
                    End If

                    CurrentLev04ID = 0
                Else
                    node = node.Nodes.Item(CInt(Row("Lev03ID")) - 1)
                End If
            End If

            If Not IsDBNull(Row("Lev04ID")) Then

                If CurrentLev04ID < Row("Lev04ID") Then
                    node = node.Nodes.Add(Row("Lev04Text"))
                    CurrentLev04ID = Row("Lev04ID")
                    node.Tag = Row("LZ") & "|" & Row("Verweis")
                Else
                    node = node.Nodes.Item(CInt(Row("Lev04ID")) - 1)
                End If
            End If
        Next Row


        TreeLZ.EndUpdate()

    End Sub

    ''' <summary>
    ''' With "4" only the value is returned; otherwise value and reference are joined by "|", for
    ''' example "2.5|F1".
    ''' </summary>
    Private Sub btn_01_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_01.Click
        If GlobalString01 = "4" Then
            GlobalString01 = txt_02.Text
        Else
            GlobalString01 = txt_02.Text & "|" & lab_03.Text
        End If

        ClosingByOkay = True
        Close()
    End Sub

    ''' <summary>
    ''' The form stays open here; any later close also clears the value, because ClosingByOkay is
    ''' still False.
    ''' </summary>
    Private Sub btn_02_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_02.Click

        GlobalString01 = ""

    End Sub

    Private Sub TreeLZ_AfterSelect1(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles TreeLZ.AfterSelect
        Dim PosTrenner As Integer
        Dim LZ As String
        Dim Verweis As String
        ' A node without a Tag yields 0, so selecting it blanks the value and reference.
        PosTrenner = InStr(TreeLZ.SelectedNode.Tag, "|")
        If PosTrenner = 0 Then
            LZ = ""
            Verweis = ""
        Else
            ' For the Tag "2.5|F1V0.8", the separator is at 4, so LZ is "2.5" and Verweis is
            ' "F1V0.8". txt_03 then shows the F1 text followed by ", sk=0.8", the part taken from
            ' after the "V".
            LZ = Mid(TreeLZ.SelectedNode.Tag, 1, PosTrenner - 1)
            Verweis = Mid(TreeLZ.SelectedNode.Tag, PosTrenner + 1, _
                Len(TreeLZ.SelectedNode.Tag) - PosTrenner)
        End If

        txt_01.Text = TreeLZ.SelectedNode.FullPath
        txt_02.Text = LZ
        lab_03.Text = Verweis
        txt_03.Text = ""
        If InStr(Verweis, "F1") > 0 Then txt_03.Text = DBCom.get_TextByTextID("01txt31F1", Sprache.LandesKennungInput)
        If InStr(Verweis, "F2") > 0 Then txt_03.Text = CStr(IIf(txt_03.Text = "", "", _
            txt_03.Text & ", ") & _
            DBCom.get_TextByTextID("01txt31F2", Sprache.LandesKennungInput))
        If InStr(Verweis, "V") > 0 Then txt_03.Text = _
            CStr(IIf(txt_03.Text = "", "", _
            txt_03.Text & ", ") & "sk=" & Mid(Verweis, InStr(Verweis, "V") + 1, _
            Len(Verweis) - InStr(Verweis, "V")))

    End Sub


End Class
