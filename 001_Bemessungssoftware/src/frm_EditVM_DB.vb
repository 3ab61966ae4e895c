' Edits the screw table Tab_Schrauben behind DBCom.ConVM_DB through a tree of screw entries and a
' set of text boxes. On load, the module's SrListe is parked and the tree is read from Tab_SrTyp.
' Every MyTextBox on the form then gets the shared key, focus and change handlers, and on closing
' the parked list is put back. Picking a leaf node copies its SrListe entry into the boxes at ten
' times the stored value. Saving and deleting find the record by the key SrTyp, Kopfform, d_1, l_s
' taken from the boxes, write to the table, then update the tree and SrListe through get_NodeOfKey
' and WertZuweisung.
Imports OleDb
Imports AllgemeineRoutinen.AllgemeineRoutinenClass
Imports MyDBCom.DBCommands

Public Class frm_EditVM_DB
    ''' <summary>
    ''' Last leaf node shown in the boxes, set on each selection of a node at level 4 or deeper.
    ''' </summary>
    Private SelectedNode As TreeNode
    ''' <summary>
    ''' Name of the text box that has the focus; emptied again when that box loses the focus.
    ''' </summary>
    Private NameOfCurTBox As String
    ''' <summary>
    ''' Every MyTextBox found by DEFINE_LokalHandler, in the order it visits them.
    ''' </summary>
    Private ColOfMyControlInV9001 As New ArrayList
    ''' <summary>
    ''' SrListe of the calling module while this form is open; written back on closing.
    ''' </summary>
    Private SrListeModul() As PrivateVM_Parameter

    Public Sub New()
        MyBase.New()

        'Dieser Aufruf ist für den Windows Form-Designer erforderlich.
        InitializeComponent()

    End Sub

#Region "Form Laden"

    Private Sub frm_EditVM_DB_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim CurControl As Control

        ' The tree below fills SrListe anew; the open module's list, which its tree indexes, comes back on closing.
        SrListeModul = SrListe
        VM_TreeInitialisieren(Me.Tree_VM, "SELECT * FROM Tab_SrTyp;")

        ' Only top-level controls are passed here; DEFINE_LokalHandler descends into containers
        ' itself.
        For Each CurControl In Me.Controls
            DEFINE_LokalHandler(CurControl)
        Next CurControl

        ' Empty boxes make the guards of btn_11 and btn_12 exit until a node is picked or the key
        ' boxes are filled by hand.
        txt_ArtNr.Text = ""
        txt_Type.Text = ""
        txt_KopfForm.Text = ""
        txt_d1.Text = ""
        txt_ls.Text = ""
        txt_dk.Text = ""
        txt_k.Text = ""
        txt_NKL.Text = ""

        txt_b.Text = ""
        txt_bKopf.Text = ""

        txt_CurNr.Text = ""

    End Sub

    Private Sub frm_EditVM_DB_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        SrListe = SrListeModul
    End Sub

#End Region

#Region "Define des Handlers"

    ''' <summary>
    ''' Walks the control tree depth-first, children before the control itself, and wires the four
    ''' handlers to MyTextBox controls only; other controls are just passed through.
    ''' </summary>
    Private Sub DEFINE_LokalHandler(ByVal CurControl As Control)
        Dim CurCon As Control
        If CurControl.Controls.Count <> 0 Then
            For Each CurCon In CurControl.Controls
                DEFINE_LokalHandler(CurCon)
            Next CurCon
        End If
        If TypeOf (CurControl) Is MyControls.MyTextBox Then
            Dim CurCTb As MyControls.MyTextBox
            CurCTb = CType(CurControl, MyControls.MyTextBox)
            AddHandler CurCTb.KeyPress, AddressOf TBoxM9001KeySend
            AddHandler CurCTb.Enter, AddressOf TBoxM9001Enter
            AddHandler CurCTb.TextChanged, AddressOf TBoxM9001TextChanged
            AddHandler CurCTb.Leave, AddressOf TBoxM9001Leave
            ColOfMyControlInV9001.Add(CurCTb)
        End If
    End Sub

#End Region

#Region "Click des Treeviews"

    Private Sub Tree_VM_AfterSelect(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles Tree_VM.AfterSelect
        ' Only nodes at level 4 or deeper fill the boxes, as their Tag is an index into SrListe,
        ' while the upper nodes carry type, head form or diameter values.
        If get_LevelOfNode(Tree_VM.SelectedNode) < 4 Then Exit Sub

        Dim NrOfSrTyp As Integer
        NrOfSrTyp = CInt(Val(Tree_VM.SelectedNode.Tag))

        txt_ArtNr.Text = SrListe(NrOfSrTyp).ArtNr                                       'Artikel-Nummer
        txt_Type.Text = SrListe(NrOfSrTyp).VM_Typ                                       'Schrauben-Typ
        ' SrListe holds one tenth of the value shown, so a stored d_1 of 0.8 appears as 8;
        ' WertZuweisung divides by 10 again on the way back.
        txt_d1.Text = KommaInPunkt(CStr(SrListe(NrOfSrTyp).d_1 * 10))                   'Nenndurchmesser [mm]
        ' The head-form code (Tag of the level-2 node) keys Tab_Schrauben; SrListe holds the display name.
        txt_KopfForm.Text = CStr(Tree_VM.SelectedNode.Parent.Parent.Tag)               'Schrauben-Kopfform
        txt_ls.Text = KommaInPunkt(CStr(SrListe(NrOfSrTyp).l_s * 10))                   'Schrauben-Länge [mm]
        txt_dk.Text = KommaInPunkt(CStr(SrListe(NrOfSrTyp).d_k * 10))                   'Kopfdurchmesser [mm]
        txt_k.Text = KommaInPunkt(CStr(SrListe(NrOfSrTyp).k * 10))                      'Kopfhöhe [mm]
        txt_b.Text = KommaInPunkt(CStr(SrListe(NrOfSrTyp).b * 10))                      'Untere Gewindelänge [mm]
        txt_bKopf.Text = KommaInPunkt(CStr(SrListe(NrOfSrTyp).bKopf * 10))              'Obere Gewindelänge [mm]
        txt_NKL.Text = CStr(SrListe(NrOfSrTyp).NKL)                                     'NKL-Nr.

        txt_CurNr.Text = CStr(NrOfSrTyp)                                                'akt. Nummer von SrTyp

        SelectedNode = Tree_VM.SelectedNode

    End Sub

#End Region

#Region "Buttons links"
    Private Sub btn_11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_11.Click
        ' Type, head form, d_1 and l_s form the record key; if any of them is empty, nothing is
        ' looked up or written.
        If txt_Type.Text = "" Or txt_KopfForm.Text = "" Or _
         txt_d1.Text = "" Or txt_ls.Text = "" Then Exit Sub

        Dim CmdString As String
        ' The key uses the box numbers unscaled, so the table holds values as shown (d_1 = 8 for
        ' box text 8), unlike SrListe. Single quotes are doubled so they stay inside the SQL
        ' literal. Numbers pass through Val, which drops text after the first non-numeric
        ' character ("8x" gives 8).
        CmdString = "SELECT * FROM Tab_Schrauben WHERE (" & _
                    "SrTyp='" & Replace(txt_Type.Text, "'", "''") & "' AND " & _
                    "Kopfform='" & Replace(txt_KopfForm.Text, "'", "''") & "' AND " & _
                    "d_1=" & KommaInPunkt(CStr(Val(txt_d1.Text))) & " AND " & _
                    "l_s=" & KommaInPunkt(CStr(Val(txt_ls.Text))) & ");"
        Dim ReadData As DataTable
        ReadData = getDataTableFromDB(CmdString, DBCom.ConVM_DB)

        ' A matching row means the key exists: only Yes updates it, while No and Cancel change
        ' nothing. With no row, a new record is inserted instead.
        If ReadData.Rows.Count > 0 Then
            'Datensatz updaten
            Dim Answer As DialogResult = CType(MsgBox("Datensatz aktualisieren ?", MsgBoxStyle.YesNoCancel, ""), DialogResult)
            If Answer = DialogResult.Yes Then
                CmdString = "UPDATE Tab_Schrauben SET " & _
                            "ArtNR='" & Replace(txt_ArtNr.Text, "'", "''") & "', " & _
                            "NKL='" & Replace(txt_NKL.Text, "'", "''") & "', " & _
                            "d_k=" & KommaInPunkt(CStr(Val(txt_dk.Text))) & ", " & _
                            "k=" & KommaInPunkt(CStr(Val(txt_k.Text))) & ", " & _
                            "l_s=" & KommaInPunkt(CStr(Val(txt_ls.Text))) & ", " & _
                            "b=" & KommaInPunkt(CStr(Val(txt_b.Text))) & ", " & _
                            "bKopf=" & KommaInPunkt(CStr(Val(txt_bKopf.Text))) & " " & _
                            "WHERE (" & _
                            "SrTyp='" & Replace(txt_Type.Text, "'", "''") & "' AND " & _
                            "Kopfform='" & Replace(txt_KopfForm.Text, "'", "''") & "' AND " & _
                            "d_1=" & KommaInPunkt(CStr(Val(txt_d1.Text))) & " AND " & _
                            "l_s=" & KommaInPunkt(CStr(Val(txt_ls.Text))) & ");"
                Dim UpdateCommand As OleDbCommand
                UpdateCommand = New OleDbCommand(CmdString, DBCom.ConVM_DB)
                ' Try/Finally closes the shared connection even when the command throws, so a
                ' later Open does not meet an already open connection.
                DBCom.ConVM_DB.Open()
                Try
                    UpdateCommand.ExecuteNonQuery()
                Finally
                    DBCom.ConVM_DB.Close()
                End Try

                'Datensatz auch im akt. Eint. updaten
                Dim KeyNode As TreeNode = get_NodeOfKey(True)
                ' The SrListe entry behind the matching length node gets the box values, so the
                ' tree reflects the update without rereading; with no such node only the table
                ' changes.
                If KeyNode IsNot Nothing Then WertZuweisung(CInt(Val(KeyNode.Tag)))
            End If
        Else
            'Datensatz hinzufügen
            Dim AddCommand As New OleDbCommand
            AddCommand.Connection = DBCom.ConVM_DB
            AddCommand.CommandText = "INSERT INTO Tab_Schrauben (ArtNR, SrTyp, Kopfform, NKL, d_1, d_k, k, l_s, b, bKopf) VALUES (" & _
                                 "'" & Replace(txt_ArtNr.Text, "'", "''") & "', " & _
                                 "'" & Replace(txt_Type.Text, "'", "''") & "', " & _
                                 "'" & Replace(txt_KopfForm.Text, "'", "''") & "', " & _
                                 "'" & Replace(txt_NKL.Text, "'", "''") & "', " & _
                                 "" & KommaInPunkt(CStr(Val(txt_d1.Text))) & ", " & _
                                 "" & KommaInPunkt(CStr(Val(txt_dk.Text))) & ", " & _
                                 "" & KommaInPunkt(CStr(Val(txt_k.Text))) & ", " & _
                                 "" & KommaInPunkt(CStr(Val(txt_ls.Text))) & ", " & _
                                 "" & KommaInPunkt(CStr(Val(txt_b.Text))) & ", " & _
                                 "" & KommaInPunkt(CStr(Val(txt_bKopf.Text))) & "); "
            DBCom.ConVM_DB.Open()
            Try
                AddCommand.ExecuteNonQuery()
            Finally
                DBCom.ConVM_DB.Close()
            End Try

            'Neuer Node erstellen
            ' The new node goes under the diameter node of the key written. A key whose diameter the
            ' tree does not show gets no node and no SrListe entry, as the tree read anew shows it nowhere.
            Dim DNode As TreeNode = get_NodeOfKey(False)
            If DNode Is Nothing Then Exit Sub
            ' The label uses the length text as typed; the Tag set below links the node to its new
            ' SrListe entry.
            Dim NewNode As TreeNode = DNode.Nodes.Add("L=" & txt_ls.Text & "mm")
            NewNode.ImageIndex = 0

            'Array mit Schrauben vergrößern und neue Pos. aufnehmen
            ReDim Preserve SrListe(UBound(SrListe) + 1)

            'Neue SrNr auslesen
            WertZuweisung(UBound(SrListe))
            ' SrListe was grown by one before WertZuweisung filled the new last slot; the node
            ' reference and the Tag index now tie entry and node to each other.
            SrListe(UBound(SrListe)).VM_Node = NewNode
            NewNode.Tag = UBound(SrListe)

        End If

    End Sub
    Private Sub btn_12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_12.Click
        If txt_Type.Text = "" Or txt_KopfForm.Text = "" Or _
     txt_d1.Text = "" Or txt_ls.Text = "" Then Exit Sub

        Dim CmdString As String
        CmdString = "SELECT * FROM Tab_Schrauben WHERE (" & _
                    "SrTyp='" & Replace(txt_Type.Text, "'", "''") & "' AND " & _
                    "Kopfform='" & Replace(txt_KopfForm.Text, "'", "''") & "' AND " & _
                    "d_1=" & KommaInPunkt(CStr(Val(txt_d1.Text))) & " AND " & _
                    "l_s=" & KommaInPunkt(CStr(Val(txt_ls.Text))) & ");"
        Dim ReadData As DataTable
        ReadData = getDataTableFromDB(CmdString, DBCom.ConVM_DB)

        ' Deleting a key the table lacks only shows a message and leaves tree and list untouched.
        If ReadData.Rows.Count = 0 Then
            'Datensatz nicht gefunden
            MsgBox("Datensatz nicht in Datenbank gefunden !", MsgBoxStyle.OkOnly, "") : Exit Sub
        End If

        'Datensatz aus DB löschen
        Dim DelCommand As New OleDbCommand
        DelCommand.Connection = DBCom.ConVM_DB

        DelCommand.CommandText = "DELETE FROM Tab_Schrauben WHERE (" & _
                                "SrTyp='" & Replace(txt_Type.Text, "'", "''") & "' AND " & _
                                "Kopfform='" & Replace(txt_KopfForm.Text, "'", "''") & "' AND " & _
                                "d_1=" & KommaInPunkt(CStr(Val(txt_d1.Text))) & " AND " & _
                                "l_s=" & KommaInPunkt(CStr(Val(txt_ls.Text))) & ");"

        DBCom.ConVM_DB.Open()
        Try
            DelCommand.ExecuteNonQuery()
        Finally
            DBCom.ConVM_DB.Close()
        End Try

        'Node entfernen
        Dim KeyNode As TreeNode = get_NodeOfKey(True)
        ' Only the node goes; its SrListe entry stays, so the indices held in other nodes' Tags
        ' keep pointing at their entries.
        If KeyNode IsNot Nothing Then KeyNode.Remove()

    End Sub

    ''' <summary>
    ''' The tree node of the key in the boxes (SrTyp, Kopfform, d_1): with Laenge the node of the
    ''' length l_s, without it the diameter node; Nothing where the tree shows no such node.
    ''' </summary>
    Private Function get_NodeOfKey(ByVal Laenge As Boolean) As TreeNode
        Dim TypNode As TreeNode, FormNode As TreeNode, dNode As TreeNode, lNode As TreeNode
        For Each TypNode In Tree_VM.Nodes
            For Each FormNode In TypNode.Nodes
                For Each dNode In FormNode.Nodes
                    ' Type and head form are compared as text with the node tags, the diameter by
                    ' Val on both sides, so box text 8.0 matches a tag 8.
                    If CStr(TypNode.Tag) = txt_Type.Text And CStr(FormNode.Tag) = txt_KopfForm.Text And Val(dNode.Tag) = Val(txt_d1.Text) Then
                        If Not Laenge Then Return dNode
                        For Each lNode In dNode.Nodes
                            ' Lengths are compared in SrListe's scale: box 120 becomes 12 as a
                            ' Single, the same expression WertZuweisung stores, so an entry
                            ' written there matches again. Without a match, the search goes on
                            ' through the remaining diameter nodes.
                            If SrListe(CInt(lNode.Tag)).l_s = CSng(Val(txt_ls.Text) / 10) Then Return lNode
                        Next lNode
                    End If
                Next dNode
            Next FormNode
        Next TypNode
        ' Reached when no node matches, including when the tree is empty.
        Return Nothing
    End Function

#End Region

#Region "Datenübergabe von Formular an Klassenvariable"

    ''' <summary>
    ''' Copies all boxes into SrListe(SrNr), dividing each length by 10: box d_1 8 and l_s 120
    ''' become 0.8 and 12. SrNr must lie within SrListe, and VM_Node is left as it was.
    ''' </summary>
    Private Sub WertZuweisung(ByVal SrNr As Integer)
        With SrListe(SrNr)
            .ArtNr = txt_ArtNr.Text
            .VM_Typ = txt_Type.Text
            .Kopfform = txt_KopfForm.Text
            .NKL = txt_NKL.Text

            .d_1 = CSng(Val(txt_d1.Text) / 10)
            .d_k = CSng(Val(txt_dk.Text) / 10)
            .k = CSng(Val(txt_k.Text) / 10)
            .l_s = CSng(Val(txt_ls.Text) / 10)
            .b = CSng(Val(txt_b.Text) / 10)
            .bKopf = CSng(Val(txt_bKopf.Text) / 10)
        End With
    End Sub

#End Region

#Region "Buttons rechts"

    Private Sub btn_14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_14.Click
        Me.Close()
    End Sub

#End Region

#Region "Functions für TextBoxes allgemein"

    Private Sub TBoxM9001Enter(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim CurTb As MyControls.MyTextBox = CType(sender, MyControls.MyTextBox)
        ' Remembers the focused box by name before the shared enter handling runs.
        NameOfCurTBox = CurTb.Name
        TextBoxesEnter(CurTb)

    End Sub

    Private Sub TBoxM9001TextChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim CurTb As MyControls.MyTextBox = CType(sender, MyControls.MyTextBox)

        ' On a change in any box but txt_ls, both thread lengths get the current l_s value as
        ' their upper bound and are checked again, with the result shown by SET_ErrorProvider.
        ' With l_s 120 the bound is 120; an empty l_s gives 0.
        If CurTb.Name <> "txt_ls" Then
            'Begrenzen der unteren Gewindelänge (b) in Abhängigkeit der Schraubenlänge
            txt_b.MaxDef = Val(txt_ls.Text)
            TextBoxesChange(txt_b)
            SET_ErrorProvider(txt_b, txt_b.ErrorNr)

            'Begrenzen der oberen Gewindelänge (bKopf) in Abhängigkeit der Schraubenlänge
            txt_bKopf.MaxDef = Val(txt_ls.Text)
            TextBoxesChange(txt_bKopf)
            SET_ErrorProvider(txt_bKopf, txt_bKopf.ErrorNr)
        End If
    End Sub

    Private Sub TBoxM9001Leave(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim CurTb As MyControls.MyTextBox = CType(sender, MyControls.MyTextBox)

        TextBoxesLeave(CurTb)
        NameOfCurTBox = ""
    End Sub

    Public Sub TBoxM9001KeySend(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        Dim CurTb As MyControls.MyTextBox = CType(sender, MyControls.MyTextBox)

        ' A typed OpositDecimalChar is swallowed and DecimalChar is inserted in its place,
        ' replacing any selected text.
        If e.KeyChar = OpositDecimalChar Then
            e.Handled = True            'Damit wird die Standardverarbeitung des Zeichens unterdrückt
            CurTb.SelectedText = CStr(DecimalChar)
        End If
    End Sub
#End Region

End Class
