''' <summary>
''' Loads the load groups from the program database into the shared LastGruppen array, derives a
''' square integer matrix from each group's digit string, and labels the load-group context menu of
''' the main window. LastGruppenInitialisieren drives the sequence: it fills the array first, then
''' calls set_LastGruppenMatrix and ContextMenuInitialisieren, and both size or limit their loops by
''' UBound(LastGruppen), so they must run after the array is filled.
''' </summary>
Module Mod_LastGruppen

    Structure StatikPropertiesLastgruppe
        Dim ID As Integer
        Dim LGrpBed As Short
        Dim MatrixLine As String
        Dim Text As String
    End Structure
    Public LastGruppen() As StatikPropertiesLastgruppe
    Public LastGruppenMatrix(,) As Integer

    Public Sub LastGruppenInitialisieren()
        Dim RowLastGruppe As DataRow
        Dim dtLastGruppe As DataTable = MyDBCom.DBCommands.getDataTableFromDB("SELECT GrpID, LGrpBed, MatrixLine, " & _
                                                                              Sprache.LandesKennungInput & _
                                                                              " FROM Tab_LoadGrp ORDER BY GrpID", DBCom.ConProgrDB)
        ' The array is sized by row count, yet each row is stored at index GrpID, so the IDs must
        ' run from 0 to count-1 without gaps; a higher ID raises an index error and a gap leaves
        ' an empty slot.
        ReDim LastGruppen(dtLastGruppe.Rows.Count - 1)
        For Each RowLastGruppe In dtLastGruppe.Rows
            With LastGruppen(CInt(RowLastGruppe("GrpID")))
                .ID = CInt(RowLastGruppe("GrpID"))
                .LGrpBed = CShort(RowLastGruppe("LGrpBed"))
                .MatrixLine = CStr(RowLastGruppe("MatrixLine"))
                ' Text comes from the column named by the input language code; a database null
                ' shows as "---".
                .Text = CStr(IIf(IsDBNull(RowLastGruppe.Item(Sprache.LandesKennungInput)), "---", RowLastGruppe.Item(Sprache.LandesKennungInput)))
            End With
        Next
        set_LastGruppenMatrix()
        ContextMenuInitialisieren()
    End Sub

    Public Sub ContextMenuInitialisieren()
        Dim i_LastGrp As Integer

        For i_LastGrp = 0 To frmMainMDI.ContextMenuLastGrp.MenuItems.Count - 1
            ' Menu items beyond the last group are hidden, so surplus items never show stale text;
            ' groups beyond the item count get no entry.
            If i_LastGrp > UBound(LastGruppen) Then
                frmMainMDI.ContextMenuLastGrp.MenuItems.Item(i_LastGrp).Visible = False
            Else
                With frmMainMDI.ContextMenuLastGrp.MenuItems.Item(i_LastGrp)
                    .Text = LastGruppen(i_LastGrp).Text
                    .Visible = True
                End With
            End If
        Next
    End Sub

    Public Sub set_LastGruppenMatrix()
        Dim i_LG_X, i_LG_Y As Integer

        ReDim LastGruppenMatrix(UBound(LastGruppen), UBound(LastGruppen))

        For i_LG_X = 0 To UBound(LastGruppen)
            For i_LG_Y = 0 To UBound(LastGruppen)
                ' Cell (X, Y) is the digit at position Y of group X's MatrixLine, e.g. "0110"
                ' gives row X the values 0, 1, 1, 0; each string needs at least one digit per
                ' group, else Substring fails, and a non-digit fails CInt.
                LastGruppenMatrix(i_LG_X, i_LG_Y) = CInt(LastGruppen(i_LG_X).MatrixLine.Substring(i_LG_Y, 1))
            Next
        Next
    End Sub



End Module
