' Fills and selects list controls on the current calculation form. Item lists are read from
' Tab_Language in the input language as a "|"-separated string. set_ListContent turns that string
' into items and uses its last segment as the index to select. set_ListIndexOfComboBox finds a
' control by name and selects an entry, also treating a CheckBox as a two-entry list.
Option Strict On
Option Explicit On
Imports System.Data
Imports MyMsgBox.AllgemeineDefinitionen
Module Mod_ComboBoxVerwalten

#Region "Aktuellen Listen Index setzen"
    Public Sub set_ListIndexOfComboBox(ByVal ComboBoxName As String, ByVal IndexNr As Integer)
        ' -2 means leave the control unchanged.
        If IndexNr = -2 Then
            Exit Sub
        End If
        Dim CurCon As System.Windows.Forms.Control = Get_Control(CurCalModul.CurForm, ComboBoxName)

#Region "Combobox"
        If TypeOf CurCon Is System.Windows.Forms.ComboBox Then
            Dim CBox As ComboBox = CType(CurCon, ComboBox)
            ' An index past the last item is ignored.
            If CBox.Items.Count - 1 < IndexNr Then
                Exit Sub
            End If
            CBox.SelectedIndex = IndexNr
#End Region

#Region "Checkbox"
        ElseIf TypeOf CurCon Is System.Windows.Forms.CheckBox Then
            Dim ChBox As CheckBox = CType(CurCon, CheckBox)
            ' For a CheckBox, 0 unchecks it and any other value checks it.
            If IndexNr = 0 Then
                ChBox.Checked = False
            Else
                ChBox.Checked = True
            End If
#End Region
        End If

    End Sub
#End Region

#Region "Liste als Listenfeld darstellen"
    Public Sub set_ListContent(ByVal CurCBox As ComboBox, ByVal ItemList As String)
        CurCBox.Items.Clear()
        Dim CurIndex As Integer
        Dim StartZeichen As Integer = 1
        ' E.g. "A|B|C|1" adds A, B and C and selects index 1; the part after the last "|" is never
        ' added as an item.
        CurIndex = InStr(ItemList, "|")
        Do While CurIndex <> 0
            CurCBox.Items.Add(Mid(ItemList, StartZeichen, CurIndex - StartZeichen))
            StartZeichen = CurIndex + 1
            CurIndex = InStr(StartZeichen, ItemList, "|")
        Loop
        CurCBox.SelectedIndex = CType(Right(ItemList, Len(ItemList) - StartZeichen + 1), Integer)
    End Sub
#End Region

#Region "Liste für ein Listenfeld als String aus Tab_Language holen"
    Public Function get_ItemListForComboBox(ByVal ListKey As String) As String
        Dim CurDat As DataTable
        Dim CurRow As System.Data.DataRow

        Dim SQLString As String = "SELECT " & Sprache.LandesKennungInput & " FROM Tab_Language WHERE TextIndex='" & Replace(ListKey, "'", "''") & "';"
        CurDat = DBCommands.getDataTableFromDB(SQLString, DBCom.ConProgrDB)
        ' Reads the first matching row; the column is named by the input language code.
        CurRow = DBCommands.getDataTableFromDB(SQLString, DBCom.ConProgrDB).Rows(0)
        Return CType(CurRow.Item(Sprache.LandesKennungInput), String)
    End Function
#End Region
End Module
