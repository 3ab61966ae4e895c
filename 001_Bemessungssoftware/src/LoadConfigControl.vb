Namespace Global.LoadConfig

    ''' <summary>
    ''' Load input of the beam statics module (frm_Modul_St01, panel P04), one line per load. A line
    ''' holds its load type (kind and direction, Tab_LoadConfigTyp), its load group (Tab_LoadGrp),
    ''' its action with its load-duration class (Tab_Einwirkungen) and the cells T(0) to T(7) as
    ''' Mod_StatikStDlt reads them: T(0) the name, T(1) to T(6) the ordinate for each position of the
    ''' static system, T(7) the factor. Point loads use T(1) and T(2), linear loads T(1), T(2), T(4)
    ''' and T(5), as the text of their load type says.
    ''' </summary>
    Public Class LoadConfigControl
        Inherits System.Windows.Forms.UserControl

        Public MyMaxL As Integer
        Public DBCom As MyDBCom.DBCommands
        Public Sprache As MyDBCom.Spracheinstellungen

        ''' <summary>
        ''' Column widths: load type, group, action, then the cells T(0) to T(7).
        ''' </summary>
        Private Shared ReadOnly ColWidth() As Integer = {110, 80, 90, 70, 40, 40, 40, 40, 40, 40, 40}
        Private Const RowHeight As Integer = 20
        Private Const HeaderHeight As Integer = 30

        Private Lines As New List(Of LoadLine)
        Private LoadTypList As New List(Of ListEntry)
        Private GrpList As New List(Of ListEntry)
        Private KLEDList As New List(Of ListEntry)
        Private DefaultLoadTyp As Integer
        Private _MyStaticSystem As String = ""
        Private WithEvents btn_Add As New Button
        Private WithEvents btn_Remove As New Button

        Private Class ListEntry
            Public ID As Integer
            ''' <summary>
            ''' Position of the row in its query, counted like PropertiesEinwirkungen.ListNr.
            ''' </summary>
            Public ListNr As Integer
            Public Text As String
            Public Overrides Function ToString() As String
                Return Text
            End Function
        End Class

        ''' <summary>
        ''' One load line. Its values are read from its controls at the time they are asked for.
        ''' </summary>
        Public Class LoadLine
            Friend cbo_Typ As New ComboBox
            Friend cbo_Grp As New ComboBox
            Friend cbo_KLED As New ComboBox
            Friend Cells(7) As TabCell.TabCell

            Public ReadOnly Property T(ByVal Index As Integer) As String
                Get
                    Return Cells(Index).MyText
                End Get
            End Property
            Public ReadOnly Property LoadTyp() As Integer
                Get
                    Return SelectedEntry(cbo_Typ).ID
                End Get
            End Property
            Public ReadOnly Property GrpID() As Integer
                Get
                    Return SelectedEntry(cbo_Grp).ID
                End Get
            End Property
            Public ReadOnly Property KLED_ID() As Integer
                Get
                    Return SelectedEntry(cbo_KLED).ID
                End Get
            End Property
            Public ReadOnly Property KLED_ListID() As Integer
                Get
                    Return SelectedEntry(cbo_KLED).ListNr
                End Get
            End Property
        End Class

        ''' <summary>
        ''' Load lines are counted from 1 to MyRowsCounter.
        ''' </summary>
        Public ReadOnly Property MyTabLoadLine(ByVal Index As Integer) As LoadLine
            Get
                Return Lines(Index - 1)
            End Get
        End Property

        Public ReadOnly Property MyRowsCounter() As Integer
            Get
                Return Lines.Count
            End Get
        End Property

        ''' <summary>
        ''' One character per position, "1" for a position that is present. For loads up to type 20
        ''' the cells T(1) to T(6) of absent positions are locked and emptied.
        ''' </summary>
        Public Property MyStaticSystem() As String
            Get
                Return _MyStaticSystem
            End Get
            Set(ByVal Value As String)
                _MyStaticSystem = Value
                For Each Line As LoadLine In Lines
                    SwitchCells(Line)
                Next
            End Set
        End Property

        ''' <summary>
        ''' Reads the lists and the header texts through DBCom in the input language and starts with
        ''' RowsCount lines of the given load type. DBCom and Sprache must be set before.
        ''' </summary>
        Public Sub InitializeControl(ByVal RowsCount As Integer, ByVal LoadTyp As Integer, ByVal StaticSystem As String)
            Dim Lang As String = Sprache.LandesKennungInput
            DefaultLoadTyp = LoadTyp
            FillList(LoadTypList, "SELECT Tab_LoadConfigTyp.LoadTyp, Tab_Language." & Lang & " FROM Tab_LoadConfigTyp INNER JOIN Tab_Language ON Tab_LoadConfigTyp.TextID = Tab_Language.TextIndex ORDER BY Tab_LoadConfigTyp.LoadTyp;")
            FillList(GrpList, "SELECT GrpID, " & Lang & " FROM Tab_LoadGrp ORDER BY GrpID;")
            FillList(KLEDList, "SELECT Tab_Einwirkungen.EinwirkungID, Tab_Language." & Lang & " FROM Tab_Einwirkungen INNER JOIN Tab_Language ON Tab_Einwirkungen.TextID = Tab_Language.TextIndex ORDER BY Tab_Einwirkungen.EinwirkungID;")

            ' The header is one list "text|text|...|" in Tab_Language, as the combo box lists are.
            Dim Header() As String = Split(DBCom.get_TextByTextID("LoadCfgHeader", Lang), "|")
            Dim x As Integer
            For i As Integer = 0 To UBound(ColWidth)
                Dim Lab As New Label
                Lab.SetBounds(x, 0, ColWidth(i), HeaderHeight)
                If i <= UBound(Header) Then Lab.Text = Header(i)
                Lab.TextAlign = ContentAlignment.MiddleCenter
                Lab.BorderStyle = BorderStyle.Fixed3D
                Controls.Add(Lab)
                x += ColWidth(i)
            Next
            btn_Add.Text = "+" : btn_Remove.Text = "-"
            btn_Add.SetBounds(0, HeaderHeight + MyMaxL * RowHeight + 5, 30, 23)
            btn_Remove.SetBounds(35, btn_Add.Top, 30, 23)
            Controls.Add(btn_Add) : Controls.Add(btn_Remove)

            For i As Integer = 1 To RowsCount
                AddLine()
            Next
            MyStaticSystem = StaticSystem
        End Sub

        ''' <summary>
        ''' Rows whose text is "-" are not offered in this language; they still count for ListNr.
        ''' </summary>
        Private Sub FillList(ByVal List As List(Of ListEntry), ByVal SQL As String)
            Dim dt As DataTable = MyDBCom.DBCommands.getDataTableFromDB(SQL, DBCom.ConProgrDB)
            List.Clear()
            For r As Integer = 0 To dt.Rows.Count - 1
                Dim Text As String = CStr(IIf(IsDBNull(dt.Rows(r)(1)), "---", dt.Rows(r)(1)))
                If Text <> "-" Then List.Add(New ListEntry With {.ID = CInt(dt.Rows(r)(0)), .ListNr = r, .Text = Text})
            Next
        End Sub

        Private Shared Function SelectedEntry(ByVal Box As ComboBox) As ListEntry
            If Box.SelectedItem Is Nothing Then Return New ListEntry
            Return CType(Box.SelectedItem, ListEntry)
        End Function

        Private Sub AddLine()
            Dim Line As New LoadLine
            Dim Top As Integer = HeaderHeight + Lines.Count * RowHeight
            Dim Boxes() As ComboBox = {Line.cbo_Typ, Line.cbo_Grp, Line.cbo_KLED}
            Dim Lists() As List(Of ListEntry) = {LoadTypList, GrpList, KLEDList}
            Dim x As Integer

            For i As Integer = 0 To 2
                With Boxes(i)
                    .DropDownStyle = ComboBoxStyle.DropDownList
                    .SetBounds(x, Top, ColWidth(i), RowHeight)
                    .Items.AddRange(Lists(i).ToArray())
                    If .Items.Count > 0 Then .SelectedIndex = 0
                End With
                Controls.Add(Boxes(i))
                x += ColWidth(i)
            Next
            Line.cbo_Typ.SelectedIndex = LoadTypList.FindIndex(Function(E) E.ID = DefaultLoadTyp)

            For i As Integer = 0 To 7
                Dim Cell As New TabCell.TabCell
                With Cell
                    .SetBounds(x, Top, ColWidth(i + 3), RowHeight)
                    If i = 0 Then
                        ' The name is text, also for the program's own text box check.
                        .MyInputType = 1 : .MyTBox.InputTyp = 1
                        .MyFormat = "10" : .MyTextAlign = HorizontalAlignment.Left
                    Else
                        .MyInputType = TabCell.TabCell.MyInpType.NumInp_AllCharakterNeg
                        .MyMinDef = -999.99F : .MyMaxDef = 999.99F : .MyFormat = "0.00"
                        .MyTextAlign = HorizontalAlignment.Right
                    End If
                    .MyText = ""
                    .FocusEnabled = True : .Highlight = False
                End With
                Line.Cells(i) = Cell
                Controls.Add(Cell)
                x += ColWidth(i + 3)
            Next

            AddHandler Line.cbo_Typ.SelectedIndexChanged, Sub() SwitchCells(Line)
            Lines.Add(Line)
            SwitchCells(Line)
            SwitchButtons()
        End Sub

        Private Sub SwitchCells(ByVal Line As LoadLine)
            For i As Integer = 1 To 6
                If Line.LoadTyp > 20 OrElse Mid(_MyStaticSystem, i, 1) = "1" Then
                    Line.Cells(i).FocusEnabled = True
                Else
                    Line.Cells(i).FocusEnabled = False : Line.Cells(i).MyText = ""
                End If
            Next
        End Sub

        Private Sub SwitchButtons()
            btn_Add.Enabled = Lines.Count < MyMaxL
            btn_Remove.Enabled = Lines.Count > 0
        End Sub

        Private Sub btn_Add_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_Add.Click
            AddLine()
        End Sub

        Private Sub btn_Remove_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_Remove.Click
            Dim Line As LoadLine = Lines(Lines.Count - 1)
            Dim LineControls As New List(Of Control) From {Line.cbo_Typ, Line.cbo_Grp, Line.cbo_KLED}
            LineControls.AddRange(Line.Cells)
            For Each CurControl As Control In LineControls
                Controls.Remove(CurControl)
                CurControl.Dispose()
            Next
            Lines.Remove(Line)
            SwitchButtons()
        End Sub

    End Class

End Namespace
