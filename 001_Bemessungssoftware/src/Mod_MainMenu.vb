''' <summary>
''' Applies database-driven captions and states to an existing WinForms menu. Each row names a menu
''' item by its current text, and MenuInitialisieren finds that item by a recursive search. The item
''' then gets its caption from the column named by Sprache.LandesKennungInput, plus its visibility,
''' enabled and checked flags. There are two search styles. get_MenuItemByName also matches items
''' that have submenus, checking a parent before its children. get_MenuItemFromMenuByText and
''' get_MenuItemFromItemByText compare only leaf items.
''' </summary>
Module Mod_MainMenu
    Public Sub MenuInitialisieren(ByVal CurMenu As Menu, Optional ByVal MenuID As String = "")
        Dim curMenuitem As MenuItem
        Dim SQL As String
        Dim MyRS1 As DataTable
        ' With no MenuID, the main-menu table is read, and a non-empty SingleModulKey appends
        ' "Single" to the table name. With a MenuID, context-menu rows are filtered by that ID,
        ' with quotes doubled.
        If MenuID = "" Then
            SQL = "SELECT MenuItem, " & Sprache.LandesKennungInput & ", Aktiv, Enabled, Checked FROM " &
                    "MELLENIA" & "_Tab_MenuLanguage" &
                    IIf(SingleModulKey = "", "", "Single")
        Else
            SQL = "SELECT MenuItem, " & Sprache.LandesKennungInput & ", Aktiv, Enabled, Checked FROM " &
                    "Tab_ContextMenuLanguage WHERE MenuID='" & Replace(MenuID, "'", "''") & "';"
        End If
        MyRS1 = MyDBCom.DBCommands.getDataTableFromDB(SQL, DBCom.ConProgrDB)

        For Each RS1_Row As DataRow In MyRS1.Rows
            ' Items are matched by their current Text, which the next line replaces. A later call
            ' therefore only finds items whose caption still equals the database name. Every row
            ' must name an existing item.
            curMenuitem = get_MenuItemByName(RS1_Row.Item("MenuItem"), CurMenu.MenuItems)
            curMenuitem.Text = IIf(IsDBNull(RS1_Row.Item(Sprache.LandesKennungInput)), "", RS1_Row.Item(Sprache.LandesKennungInput))
            ' Aktiv can only hide an item and Checked can only tick it; neither restores the
            ' opposite state. Enabled, by contrast, is set in both directions.
            If Not RS1_Row.Item("Aktiv") = True Then curMenuitem.Visible = False
            If RS1_Row.Item("Enabled") = True Then
                curMenuitem.Enabled = True
            Else
                curMenuitem.Enabled = False
            End If

            If RS1_Row.Item("Checked") = True Then curMenuitem.Checked = True
        Next
    End Sub
    Public Function get_MenuItemByName(ByVal SelectedMenuItemName As String, ByVal MenuItemCol As Menu.MenuItemCollection) As MenuItem
        Dim CurMenuItem As MenuItem
        For Each mItem As MenuItem In MenuItemCol
            ' The first match in depth-first order wins. When nothing matches, the result is
            ' Nothing.
            If mItem.Text = SelectedMenuItemName Then
                get_MenuItemByName = mItem
                Exit Function
            Else

                If mItem.MenuItems.Count <> 0 Then
                    CurMenuItem = get_MenuItemByName(SelectedMenuItemName, mItem.MenuItems)
                    If Not IsNothing(CurMenuItem) Then
                        get_MenuItemByName = CurMenuItem
                        Exit Function
                    End If
                End If
            End If
        Next
    End Function
    Public Function get_MenuItemFromMenuByText(ByVal CurMenu As Menu, ByVal CurMenuText As String) As MenuItem
        For Each singleItem As MenuItem In CurMenu.MenuItems
            ' Items that have children are never compared themselves; only leaves can match.
            If singleItem.MenuItems.Count > 0 Then
                get_MenuItemFromMenuByText = get_MenuItemFromItemByText(singleItem, CurMenuText)
                ' The empty branch means no match was found below, so the search goes on with the
                ' next sibling.
                If IsNothing(get_MenuItemFromMenuByText) Then
                Else
                    Exit Function
                End If
            Else
                If singleItem.Text = CurMenuText Then
                    Return singleItem
                End If
            End If
        Next
    End Function
    Public Function get_MenuItemFromItemByText(ByVal ParentItem As MenuItem, ByVal CurMenuText As String) As MenuItem
        For Each singleItem As MenuItem In ParentItem.MenuItems
            If singleItem.MenuItems.Count > 0 Then
                get_MenuItemFromItemByText = get_MenuItemFromItemByText(singleItem, CurMenuText)
                If IsNothing(get_MenuItemFromItemByText) Then
                Else
                    Exit Function
                End If

            Else
                If singleItem.Text = CurMenuText Then
                    Return singleItem
                End If
            End If
        Next
    End Function

End Module
