''' <summary>
''' Merges the load compilations of modules rensavik901 to 903 from the project database into those
''' of the program database. It uses two DataTables and a list of position names held at module
''' level. AbgleichLastzusammenstellung fills them, and check_PositionNameFrei only gives a useful
''' answer after that.
''' </summary>
Module Mod_DatenAustausch
    Dim DB_TableProj As DataTable
    Dim DB_TableProgr As DataTable
    Dim ColOfPosNames As New ArrayList
    ''' <summary>
    ''' Merges the load compilations of modules rensavik901 to 903 from the project database. An
    ''' identical entry (same module, name and description) is skipped. A name clash with a
    ''' different description renames the project entry first. Every other entry is added.
    ''' </summary>
    Public Sub AbgleichLastzusammenstellung()
        ' Cleared so that names from an earlier run don't block names that are free now.
        ColOfPosNames.Clear()

        Dim CurQueryLastzusammenstellung As String = "SELECT * FROM Tab_LastZusammenstellung WHERE (ModulIndex='rensavik901' or ModulIndex='rensavik902' or ModulIndex='rensavik903');"
        DB_TableProj = MyDBCom.DBCommands.getDataTableFromDB(CurQueryLastzusammenstellung, DBCom.ConProjectDB)
        DB_TableProgr = MyDBCom.DBCommands.getDataTableFromDB(CurQueryLastzusammenstellung, DBCom.ConProgrDB)
        Dim CurRow As DataRow

        ' Names come from both databases and from every module, so a renamed entry avoids any name
        ' already present in either.
        For Each CurRow In DB_TableProj.Rows
            ColOfPosNames.Add(CurRow.Item("PositionName"))
        Next

        For Each CurRow In DB_TableProgr.Rows
            ColOfPosNames.Add(CurRow.Item("PositionName"))
        Next

        Dim CurValid As Boolean
        Dim CurDataRow As DataRow
        Dim CurLast As StructurenDefinieren.SructurenDefInterface.PrivateLastzusammenstellungProperties
        Dim CurNameIdx As Integer

        For Each CurDataRow In DB_TableProj.Rows
            CurValid = False
            CurLast.LastID = CurDataRow.Item("LastID")
            CurLast.ModulIndex = CurDataRow.Item("ModulIndex")
            CurLast.PostionName = CurDataRow.Item("PositionName")
            CurLast.Inhalt = IIf(IsDBNull(CurDataRow.Item("Beschreibung")), "", CurDataRow.Item("Beschreibung"))
            ' Each program row with the same module and name is compared. A matching description
            ' ends the search; otherwise the entry is renamed and the search goes on.
            For Each CurRow In DB_TableProgr.Rows
                If CurDataRow.Item("ModulIndex") = CurRow.Item("ModulIndex") And CurDataRow.Item("PositionName") = CurRow.Item("PositionName") Then
                    If CurLast.Inhalt = IIf(IsDBNull(CurRow.Item("Beschreibung")), "", CurRow.Item("Beschreibung")) Then
                        CurValid = True
                        Exit For
                    Else
                        CurNameIdx = 0
                        ' Tries the suffixes -01, -02 and so on in order. With "Dach" and
                        ' "Dach-01" taken, the loop stops at 2 and the entry becomes "Dach-02".
                        Do
                            CurNameIdx += 1
                        Loop Until check_PositionNameFrei(CurLast.PostionName & CurNameIdx.ToString("-00"))
                        CurLast.PostionName = CurLast.PostionName & CurNameIdx.ToString("-00")
                        DBCom.change_PosNameInLastzusammenstellung(CurLast, DBCom.ConProjectDB)
                    End If
                End If
            Next
            ' Adds every entry without an identical program row, renamed ones included.
            If Not CurValid Then DBCom.AddNewLastzusammenstellung(CurLast)
        Next
    End Sub

    ''' <summary>
    ''' Linear search that returns True when NewPosName matches none of the collected names,
    ''' including when the list is empty.
    ''' </summary>
    Function check_PositionNameFrei(ByVal NewPosName As String) As Boolean
        For CurIdx = 0 To ColOfPosNames.Count - 1
            If ColOfPosNames.Item(CurIdx) = NewPosName Then Return False
        Next
        Return True
    End Function
End Module
