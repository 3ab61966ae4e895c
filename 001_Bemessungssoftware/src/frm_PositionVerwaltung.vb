' Lets the user rename a position and edit its description. Load attaches text-box handlers to
' every nested control and sizes two arrays from the item counts of the main MDI menu and the
' structure context menu. Checking the rename box saves the current name and description and
' enables both text boxes. It also disables every menu item and the main toolbar, remembering each
' item's enabled state. Unchecking restores those states and, if either text changed, asks for
' confirmation and then reverts the texts or calls PositionUmbenennen to update the database, the
' position object and the tree node.
Imports System.Windows.Forms
Public Class frm_PositionVerwaltung

    ''' <summary>
    ''' Captured when rename mode starts; used to detect changes, to revert, and as the lookup key
    ''' for the database rows, the position object and the tree node.
    ''' </summary>
    Private MemOldPositionName As String
    Private MemOldPositionBeschreibung As String
    ''' <summary>
    ''' One saved Enabled flag per menu item, indexed by MenuItem.Index, so an index is valid only
    ''' while the menu keeps the item count it had at Load.
    ''' </summary>
    Private MainMenuStatus As Boolean()
    Private StructureMenuStatus As Boolean()

    Private Sub frm_PositionVerwaltung_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.BackColor = GlobalBackroundColor

        Dim CurControl As Control
        For Each CurControl In Me.Controls
            DEFINE_LokalHandler(CurControl)
        Next CurControl

        ' Count - 1 as upper bound gives exactly Count elements; a menu with no items yields an
        ' empty array.
        ReDim MainMenuStatus(frmMainMDI.MDIMenu.MenuItems.Count - 1)
        ReDim StructureMenuStatus(frmSTRUCTURE.ContextMenuStructure.MenuItems.Count - 1)

    End Sub

    '----------------------------------------------------------------------------------------------------------------------
    'GUI Funktionen
    'GUI-Handler / Messages

    Private Sub DEFINE_LokalHandler(ByVal CurControl As System.Windows.Forms.Control)

        ' Recurses depth-first so text boxes inside panels or group boxes also get handlers, not
        ' just top-level controls.
        If CurControl.Controls.Count <> 0 Then
            Dim CurControlT As System.Windows.Forms.Control
            For Each CurControlT In CurControl.Controls
                DEFINE_LokalHandler(CurControlT)
            Next CurControlT
        End If

        If TypeOf CurControl Is MyControls.MyTextBox Then
            Dim CurTextBox As MyControls.MyTextBox = CurControl
            AddHandler CurTextBox.TextChanged, AddressOf Me.TBoxV01TextChanged
            AddHandler CurTextBox.Leave, AddressOf Me.TBoxV01Leave
        End If


    End Sub

    Private Sub TBoxV01TextChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Curtbox As MyControls.MyTextBox = sender

        TextBoxesChange(Curtbox)

    End Sub

    Private Sub TBoxV01Leave(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Curtbox As MyControls.MyTextBox = sender

        TextBoxesLeave(Curtbox)

    End Sub

    '----------------------------------------------------------------------------------------------------------------------
    'Properties Page Funktionen

    Private Sub PositionUmbenennen()

        Dim CurBox As MyControls.MyTextBox

        CurBox = txt_CurPosName

        ' An empty name is replaced by the old one and the rename still proceeds: old "P1", typed
        ' "", restored to "P1", the duplicate check is skipped because it equals the old name, and
        ' only the description is written.
        If CurBox.Text = "" Then
            ShowMyMessage(1005)
            CurBox.Enabled = False
            CurBox.Text = MemOldPositionName
        End If
        ' Keeping the old name is allowed, so editing only the description does not raise the
        ' duplicate message 1001.
        If check_IfPositionNameAlreadyExist(CurBox.Text) And CurBox.Text <> MemOldPositionName Then
            ShowMyMessage(1001)
            CurBox.Enabled = False
            CurBox.Text = MemOldPositionName
        End If

        ' MemOldPositionName must stay unchanged until the database, the position object and the
        ' tree node have all been updated, since each lookup uses it.
        DBCom.change_PositionNameInProjektverwaltung(MemOldPositionName, CurBox.Text, txt_CurPosBeschreibung.Text)

        DBCom.change_PositionNameInPositionen(MemOldPositionName, CurBox.Text)

        Dim oldPosition As PrivateClassPositionenVerwalten = get_PositionByName(MemOldPositionName)

        oldPosition.Name = CurBox.Text
        oldPosition.Description = txt_CurPosBeschreibung.Text

        Dim oldPositionNode As TreeNode
        oldPositionNode = get_NodeFromTreeViewByPositionName(frmSTRUCTURE.tree_Module, MemOldPositionName)

        oldPositionNode.Text = CurBox.Text

        txt_CurPosName.Enabled = False
        txt_CurPosBeschreibung.Enabled = False
    End Sub

    Private Sub check_PosUmbenennen_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles check_PosUmbenennen.CheckStateChanged

        Dim aMenu As MenuItem
        Dim CurBox As MyControls.MyTextBox
        Dim Curcheckbox As CheckBox

        If check_PosUmbenennen.Checked = True Then

            MemOldPositionName = txt_CurPosName.Text
            MemOldPositionBeschreibung = txt_CurPosBeschreibung.Text

            CurBox = txt_CurPosName
            CurBox.Enabled = True
            CurBox.Focus()
            CurBox = Nothing
            txt_CurPosBeschreibung.Enabled = True

            Curcheckbox = check_PosUmbenennen
            Curcheckbox.ImageIndex = 1
            Curcheckbox = Nothing

            ' Each item's state is saved before disabling, so the restore loops below re-enable
            ' only items that were enabled before.
            For Each aMenu In frmMainMDI.MDIMenu.MenuItems
                MainMenuStatus(aMenu.Index) = aMenu.Enabled
                aMenu.Enabled = False
            Next
            For Each aMenu In frmSTRUCTURE.ContextMenuStructure.MenuItems
                StructureMenuStatus(aMenu.Index) = aMenu.Enabled
                aMenu.Enabled = False
            Next
            frmMainMDI.MainToolBar.Enabled = False
        Else

            CurBox = txt_CurPosName
            CurBox.Enabled = False
            CurBox = Nothing
            txt_CurPosBeschreibung.Enabled = False

            Curcheckbox = check_PosUmbenennen
            Curcheckbox.ImageIndex = 0
            Curcheckbox = Nothing

            Dim ErgMsg As DialogResult
            ' Or evaluates both comparisons; a change to either text asks message 1006, where No
            ' reverts both texts and any other answer renames.
            If frmPosVerwaltung.txt_CurPosName.Text <> MemOldPositionName Or frmPosVerwaltung.txt_CurPosBeschreibung.Text <> MemOldPositionBeschreibung Then ' Wenn Änderung vorgenommen wurde
                'Rückfrage
                ErgMsg = ShowMyMessage(1006)
                If ErgMsg = DialogResult.No Then
                    frmPosVerwaltung.txt_CurPosName.Text = MemOldPositionName
                    frmPosVerwaltung.txt_CurPosBeschreibung.Text = MemOldPositionBeschreibung
                Else
                    PositionUmbenennen()
                End If
            End If

            For Each aMenu In frmMainMDI.MDIMenu.MenuItems
                aMenu.Enabled = MainMenuStatus(aMenu.Index)
            Next
            For Each aMenu In frmSTRUCTURE.ContextMenuStructure.MenuItems
                aMenu.Enabled = StructureMenuStatus(aMenu.Index)
            Next
            frmMainMDI.MainToolBar.Enabled = True
        End If


    End Sub


End Class
