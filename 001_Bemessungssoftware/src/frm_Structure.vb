''' <summary>
''' Hosts the module tree, from which project positions are opened, created or deleted, and a side
''' panel whose layout, logo and optional distribution text with links depend on a fixed variant
''' selector. On load the form is sized, the tree is filled, colours are set, the shared link
''' handler is wired, FromRefresh lays out the panel and sets the global LogoBMP, and only then is
''' the context menu initialised. Selecting a node stores its Tag in CurMarketModulKey and copies
''' the position's details into frmPosVerwaltung through set_CurInfo. Double-click and the context
''' menu look the position up by node text, and an empty ModulIndex marks a position that has not
''' been created yet. Most handlers reach the tree through frmSTRUCTURE rather than Me, so they act
''' on whatever instance that name refers to.
''' </summary>
Public Class frm_Structure

   Private _CountryID As String
   Private PrevSelectedNode As System.Windows.Forms.TreeNode
   Private MailLink As String
   Private WebLink As String

   ''' <summary>
   ''' Width must be set before FromRefresh, because its branches derive the tree width from
   ''' Me.Width minus twice the tree's left margin.
   ''' </summary>
   Private Sub frm_Structure_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
      ' ----------------------------------------------
      ' Bildschirmposition festlegen / initialisieren
      ' ----------------------------------------------
      Me.Width = StructureWidth
      ' Tree visibility comes from a global setting and is not changed again anywhere in this
      ' form.
      Me.tree_Module.Visible = StructureTreeVisible

      ' ------------------------------------------
      ' Kontrolle ob vorgefertigte Strukturen enthalten sind
      ' ------------------------------------------
      get_ModulStructureIntoProductTree()

      ' ----------------------------------
      ' Hintergrundfarbe festlegen
      ' ----------------------------------
      Me.BackColor = GlobalBackroundColor
      Me.pic_distribution.BackColor = GlobalBackroundColor

      ' ----------------------------------
      ' Verzweigung via Link in Internet
      ' ----------------------------------
      AddHandler llab_Mail.LinkClicked, AddressOf Link_Clicked
      ' Every label registered here goes to Link_Clicked, which opens whatever its Tag holds; only
      ' llab_Mail, llab_Web and llab_Web4 get a Tag in get_DistributionInformation.
      AddHandler llab_Mail2.LinkClicked, AddressOf Link_Clicked
      AddHandler llab_Mail3.LinkClicked, AddressOf Link_Clicked
      AddHandler llab_Web.LinkClicked, AddressOf Link_Clicked
      AddHandler llab_Web2.LinkClicked, AddressOf Link_Clicked
      AddHandler llab_Web3.LinkClicked, AddressOf Link_Clicked
      AddHandler llab_Web4.LinkClicked, AddressOf Link_Clicked

      ' ----------------------------
      ' Kontextmenüs initialisieren
      ' ----------------------------
      FromRefresh()
      ' Runs after FromRefresh, so the menu is built once the layout branch has finished.
      MenuInitialisieren(ContextMenuStructure, "Structure")

   End Sub

   ''' <summary>
   ''' Draws the MainText of the first active distribution row into a new bitmap below the logo,
   ''' shrinks the picture to the text, then stacks up to three link labels under it. The Y cursor
   ''' only advances for a label that is shown, so a hidden label leaves no gap and the next one
   ''' takes its place.
   ''' </summary>
   Public Sub get_DistributionInformation(Optional ByVal TextNr As Integer = 0)

      Me.pic_distribution.Top = Me.PicLogoSOLLAVO.Top + Me.PicLogoSOLLAVO.Height
      ' Starting height is 90 % of the space below the logo; for example Height 800, logo top 415
      ' and logo height 60 give top 475 and CInt(0.9 * 325) = CInt(292.5) = 292, since CInt rounds
      ' halves to even.
      Me.pic_distribution.Height = CInt(0.9 * (Me.Height - Me.pic_distribution.Top))

      ' -----------------------------------
      ' BITMAP-Graphic zuweisen
      ' -----------------------------------
      Dim BMPGraphic As New Bitmap(Me.pic_distribution.Width, Me.pic_distribution.Height)
      ' The old image is disposed before it is replaced, so repeated calls do not keep earlier
      ' bitmaps alive.
      If Me.pic_distribution.Image IsNot Nothing Then Me.pic_distribution.Image.Dispose()
      Me.pic_distribution.Image = BMPGraphic
      Dim G As Graphics = Graphics.FromImage(BMPGraphic)
      InitialisizeBITMAP(BMPGraphic)

      Dim linklab1 As LinkLabel = Me.llab_Mail
      ' -----------------------------------
      ' DB-Abfrage
      ' -----------------------------------
      Dim tmpSQL As String
      tmpSQL = "SELECT * FROM " & TabNameDistribution & " WHERE Aktiv=TRUE;"
      ' Only the first row with Aktiv=TRUE is used; if no row is active, Rows(0) throws and
      ' nothing is laid out.
      Dim TmpRow As DataRow = MyDBCom.DBCommands.getDataTableFromDB(tmpSQL, DBCom.ConProgrDB).Rows(0)
      Dim tmpPoint As Point

      ' tmpPoint starts at (0,0), and the following steps read its Y as the bottom of the drawn
      ' text in picture coordinates.
      PrintParagraph(G, CStr(TmpRow.Item("MainText")), tmpPoint, True)
      G.Dispose()
      ' The picture keeps half a label height below the text; text ending at Y=120 with a 20 px
      ' label gives height 130.
      Me.pic_distribution.Height = CInt(tmpPoint.Y + 0.5 * linklab1.Height)
      ' The Y is converted to form coordinates, and the next steps add half a label height as a
      ' gap, so with top 475 the first label sits at 120 + 475 + 10 = 605.
      tmpPoint.Y += Me.pic_distribution.Top

      ' Link1
      tmpPoint.X = Me.pic_distribution.Left
      tmpPoint.Y = CInt(tmpPoint.Y + 0.5 * linklab1.Height)
      linklab1.Location = tmpPoint

      ' Visibility depends only on the Mail column, while the click target is built from MailLink.
      If Not (IsDBNull(TmpRow.Item("Mail"))) Then
         linklab1.Text = TmpRow.Item("Mail")
         ' The Tag gets a mailto: prefix, so Process.Start hands it to the mail client.
         linklab1.Tag = "mailto:" & TmpRow.Item("MailLink")
         linklab1.Visible = True

         'Link-verkzettelung
         tmpPoint.Y += linklab1.Height
      Else
         linklab1.Visible = False
      End If

      Dim linklab2 As LinkLabel = Me.llab_Web

      ' Link2
      linklab2.Location = tmpPoint
      ' This label always moves to the cursor, even when it ends up hidden.
      If Not (IsDBNull(TmpRow.Item("Web1"))) Then
         linklab2.Text = TmpRow.Item("Web1")
         linklab2.Tag = "http://" & TmpRow.Item("WebLink1")
         linklab2.Visible = True

         'Link-verkzettelung
         tmpPoint.Y += linklab2.Height
      Else
         linklab2.Visible = False
      End If

      ' The third slot uses llab_Web4 and is fed from the Web2 and WebLink2 columns.
      Dim linklab3 As LinkLabel = Me.llab_Web4
      ' Link3
      linklab3.Location = tmpPoint
      If Not (IsDBNull(TmpRow.Item("Web2"))) Then
         linklab3.Text = TmpRow.Item("Web2")
         linklab3.Tag = "http://" & TmpRow.Item("WebLink2")
         linklab3.Visible = True

         'Link-verkzettelung
         tmpPoint.Y += linklab3.Height
      Else
         linklab3.Visible = False
      End If


   End Sub


   ''' <summary>
   ''' Remembers the node last under the mouse, so the tooltip is only set again when the pointer
   ''' moves onto a different node.
   ''' </summary>
   Private TmpNode As TreeNode
   Private Sub tree_Module_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles tree_Module.MouseMove
      ' Uses the global cursor position converted to tree coordinates instead of the event's
      ' coordinates.
      Dim NewNode As TreeNode = tree_Module.GetNodeAt(tree_Module.PointToClient(Control.MousePosition))
      ' Over empty space TmpNode becomes Nothing, so returning to the same node sets its tooltip
      ' again; the old tooltip text is not cleared.
      If IsNothing(NewNode) Then
         If Not (NewNode Is TmpNode) Then
            TmpNode = NewNode
         End If
         Exit Sub
      End If

      Dim SelectText As String
      If Not (NewNode Is TmpNode) Then
         ' The node text is the lookup key for the position, and its Description becomes the
         ' tooltip.
         SelectText = get_PositionByName(NewNode.Text).Description

         frmMainMDI.ToolTip.SetToolTip(tree_Module, SelectText)

         TmpNode = NewNode
      End If
   End Sub
   Private Sub tree_Module_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tree_Module.Click
   End Sub
   Private Sub tree_Module_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tree_Module.DoubleClick

      ' ---------------------------------
      ' Kontrolle ob Projekt offen
      ' ---------------------------------
      If CurProject.ProjectName Is Nothing Or CurProject.ProjectName = "" Then Exit Sub

      ' -------------------------------------
      ' Kontrolle ob neue Position
      ' -------------------------------------
      If frmSTRUCTURE.tree_Module.SelectedNode Is Nothing OrElse frmSTRUCTURE.tree_Module.SelectedNode.Tag = "XXXX" Then Exit Sub

      ' --------------------------
      ' Öffnen oder Neuaufnah,e
      ' --------------------------
      ' Kontrolle ob Unterpunkte
      If frmSTRUCTURE.tree_Module.SelectedNode.GetNodeCount(True) > 0 Then Exit Sub

      ' Leave rename mode before a position is opened or created. CheckState, not Checked: Mono raises
      ' CheckStateChanged, which applies the rename, only for a change of CheckState.
      If frmPosVerwaltung.check_PosUmbenennen.Checked = True Then frmPosVerwaltung.check_PosUmbenennen.CheckState = CheckState.Unchecked

      ' Only leaf nodes get here. An empty ModulIndex means the position has not been created yet,
      ' so a new one is started; otherwise the existing one is opened.
      Dim PosKlasse As PrivateClassPositionenVerwalten = get_PositionByName(frmSTRUCTURE.tree_Module.SelectedNode.Text)
      If PosKlasse.ModulIndex = "" Then
         PositionNeu()
      Else
         PositionOeffnen(PosKlasse, True)
      End If

   End Sub

   Private Sub tree_Module_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles tree_Module.AfterSelect
      ' The node Tag becomes the current module key before rename mode is left, so set_CurInfo
      ' then shows the newly selected node.
      CurMarketModulKey = frmSTRUCTURE.tree_Module.SelectedNode.Tag
      If frmPosVerwaltung.check_PosUmbenennen.Checked = True Then frmPosVerwaltung.check_PosUmbenennen.CheckState = CheckState.Unchecked
      set_CurInfo()
   End Sub

   ''' <summary>
   ''' Clears the detail boxes and disables renaming when no node is selected or
   ''' check_IfPositionHasBeenSelected is false; otherwise it fills them from the position found by
   ''' node text.
   ''' </summary>
   Private Sub set_CurInfo()
      If frmSTRUCTURE.tree_Module.SelectedNode Is Nothing _
      Or Not (check_IfPositionHasBeenSelected()) Then

         frmPosVerwaltung.check_PosUmbenennen.Enabled = False
         With frmPosVerwaltung
            .txt_CurPosName.Text = ""
            .txt_CurPosBeschreibung.Text = ""
            .txt_CurPosStatusBerechnung.Text = ""
            .txt_CurPosStatusNachweise.Text = ""
            .txt_CurPosErgebnisse.Text = ""
         End With
      Else
         frmPosVerwaltung.check_PosUmbenennen.Enabled = True
         Dim PosKlasse As PrivateClassPositionenVerwalten = get_PositionByName(frmSTRUCTURE.tree_Module.SelectedNode.Text)

         With frmPosVerwaltung
            .txt_CurPosName.Text = PosKlasse.Name
            .txt_CurPosBeschreibung.Text = PosKlasse.Description
            .txt_CurPosStatusBerechnung.Text = PosKlasse.StatusBerechnung
            .txt_CurPosStatusNachweise.Text = PosKlasse.StatusNachweis
            .txt_CurPosErgebnisse.Text = PosKlasse.ErgebnisText
         End With
      End If
   End Sub

   ''' <summary>
   ''' Needs no selection, unlike open and delete.
   ''' </summary>
   Private Sub ContextPositionNeu_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItem01.Click
      PositionNeu()
   End Sub

   Private Sub ContextPositionOeffnen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItem02.Click
      ' Open and delete share the same gate: a node must be selected, and a position with an empty
      ' ModulIndex is refused with message 1003.
      If tree_Module.SelectedNode Is Nothing Then Exit Sub
      Dim PosKlasse As PrivateClassPositionenVerwalten = get_PositionByName(frmSTRUCTURE.tree_Module.SelectedNode.Text)

      ' Kontrolle ob Sie bereits erstellt
      If PosKlasse.ModulIndex = "" Then
         ShowMyMessage(1003)
         Exit Sub
      End If

      PositionOeffnen(PosKlasse, True)
   End Sub

   Private Sub ContextPositionLoeschen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItem03.Click
      If tree_Module.SelectedNode Is Nothing Then Exit Sub
      Dim PosKlasse As PrivateClassPositionenVerwalten = get_PositionByName(frmSTRUCTURE.tree_Module.SelectedNode.Text)

      ' Kontrolle ob Sie bereits erstellt
      If PosKlasse.ModulIndex = "" Then
         ShowMyMessage(1003)
         Exit Sub
      End If

      ' Reached only for a position that already has a ModulIndex.
      PositionLoeschen(PosKlasse)
   End Sub

   ''' <summary>
   ''' A right-click first selects the node under the cursor, so the context menu actions, which
   ''' read SelectedNode, act on the clicked node.
   ''' </summary>
   Private Sub tree_Module_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles tree_Module.MouseDown
      ' ---------------------------------
      ' Kontrolle ob Projekt offen
      ' ---------------------------------
      If CurProject.ProjectName Is Nothing Or CurProject.ProjectName = "" Then Exit Sub

      ' Mausposition rückbestimmen
      If e.Button = MouseButtons.Right Then
         Dim curNode As TreeNode = tree_Module.GetNodeAt(e.X, e.Y)
         ' Überprüfung ob irgendwo neben der Node geklickt wurde
         If Not IsNothing(curNode) Then
            ' Ist ausgeführt falls auf Knoten geklickt
            tree_Module.SelectedNode = curNode
            ' A click beside every node opens no menu, and nothing happens at all while no project
            ' is open.
            ContextMenuStructure.Show(CType(sender, TreeView), New Point(e.X, e.Y))
         End If
      End If
   End Sub

   ''' <summary>
   ''' Opens the Tag as a mail or web target; any failure, such as an empty Tag or no registered
   ''' handler, is ignored without a message.
   ''' </summary>
   Private Sub Link_Clicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
      Dim linklab As LinkLabel = CType(sender, LinkLabel)
      Try
         Process.Start(linklab.Tag)
      Catch ex As Exception

      End Try
   End Sub


   ''' <summary>
   ''' Checked stretches the form to the MDI client bottom less 8 px, and unchecked collapses it to
   ''' a 50 px strip.
   ''' </summary>
   Private Sub chk_Structure_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk_Structure.CheckedChanged
      If Me.chk_Structure.Checked = True Then
         Me.Height = frmMainMDI.ClientSize.Height - Me.Top - 8
      Else
         Me.Height = 50
      End If
   End Sub

   Private Sub tree_Module_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles tree_Module.Resize
   End Sub

   ''' <summary>
   ''' This and the following label handlers open a fixed target each and ignore any failure in the
   ''' same way as Link_Clicked.
   ''' </summary>
   Private Sub llab_h11_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles llab_h11.LinkClicked
      Try
         Process.Start("mailto:info@fastener-vendor.example")
      Catch ex As Exception

      End Try
   End Sub

   Private Sub llab_h12_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles llab_h12.LinkClicked
      Try
         Process.Start("http://www.fastener-vendor.example")
      Catch ex As Exception

      End Try
   End Sub

   Private Sub llab_h21_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles llab_h21.LinkClicked
      Try
         Process.Start("http://www.vendor-pt.example")
      Catch ex As Exception

      End Try
   End Sub

   Private Sub llab_22_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles llab_22.LinkClicked
      Try
         Process.Start("http://www.vendor-cz.example")
      Catch ex As Exception

      End Try
   End Sub

   Private Sub llab_23_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles llab_23.LinkClicked
      Try
         Process.Start("http://www.vendor-nordic.example")
      Catch ex As Exception

      End Try
   End Sub

   Private Sub llab_24_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles llab_24.LinkClicked
      Try
         Process.Start("http://www.vendor-baltic.example")
      Catch ex As Exception

      End Try
   End Sub

   Private Sub llab_25_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles llab_25.LinkClicked
      Try
         Process.Start("http://www.vendor-fr.example")
      Catch ex As Exception

      End Try
   End Sub

   Private Sub llab_26_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles llab_26.LinkClicked
      Try
         Process.Start("http://www.vendor-it.example")
      Catch ex As Exception

      End Try
   End Sub

   Private Sub llab_27_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles llab_27.LinkClicked
      Try
         Process.Start("http://www.vendor-uk.example")
      Catch ex As Exception

      End Try
   End Sub

   ''' <summary>
   ''' The target is fixed here and does not come from the distribution table.
   ''' </summary>
   Private Sub llab_h32_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles llab_h32.LinkClicked
      Try
         Process.Start("http://www.software-maker.example")
      Catch ex As Exception

      End Try
   End Sub

   Private Sub frm_Structure_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
   End Sub

   ''' <summary>
   ''' The selector is a fixed literal, so only the branch whose label equals it runs. Each branch
   ''' sizes the form against frmMainMDI, shows or hides the logo pictures, the distribution panel
   ''' and the links, sizes the tree, and sets the global LogoBMP.
   ''' </summary>
   Private Sub FromRefresh()
      '***************************
      ' Topcontrol and Panelinformation
      '***************************
      Select Case "MELLENIA"
         Case "RENSAVIK"
            Me.pic_distribution.Visible = False
            Me.llab_Mail.Visible = False
            Me.llab_Web.Visible = False
            Me.llab_Web4.Visible = False
            Me.Top = 0
            ' Leaves 270 px of the MDI client free below the form.
            Me.Height = frmMainMDI.ClientSize.Height - Me.Top - 8 - 270
            ' ------------------------------------
            ' Baumstruktur anzeigen und Kopfdaten ausblenden
            ' ------------------------------------
            Me.chk11.Visible = True
            Me.chk12.Visible = True
            Me.chk13.Visible = True

            ' The tree is placed under chk11, and chk12 and chk13 are stacked under the tree in
            ' that order.
            Me.tree_Module.Top = Me.chk11.Top + Me.chk11.Height
            Me.tree_Module.Height = 195
            ' Checkbox-information festlegeb
            Me.chk12.Top = Me.tree_Module.Top + Me.tree_Module.Height
            Me.chk13.Top = Me.chk12.Top + Me.chk12.Height

            Me.PicLogoSOLLAVO.Visible = False
            Me.PicLogoPriroto.Visible = False
            Me.PicLogoTordetro.Visible = False
            LogoBMP = Me.PicLogoTordetro.Image
            Me.tree_Module.Width = Me.Width - 2 * Me.tree_Module.Left

         Case "SOLLAVO"
            Me.PicLogoTordetro.Visible = False
            Me.PicLogoPriroto.Visible = False

            Me.Top = 0
            Me.tree_Module.Top = 0
            Me.tree_Module.Height = 405
            Me.PicLogoSOLLAVO.Top = 415


            ' Called only after the logo has been placed at 415, because the distribution panel is
            ' laid out directly below that logo.
            get_DistributionInformation()

            ' SubFirmKey 1 to 7 chooses the logo; any other value leaves LogoBMP as it was.
            If SingleModulKey = "Modul01" Then
               Select Case SubFirmKey
                  Case 1
                     LogoBMP = Me.picLogo1.Image
                  Case 2
                     LogoBMP = Me.picLogo2.Image
                  Case 3
                     LogoBMP = Me.picLogo3.Image
                  Case 4
                     LogoBMP = Me.picLogo4.Image
                  Case 5
                     LogoBMP = Me.picLogo5.Image
                  Case 6
                     LogoBMP = Me.PicLogoSOLLAVO.Image
                  Case 7
                     LogoBMP = Me.picLogo7.Image
               End Select
            Else
               LogoBMP = Me.PicLogoSOLLAVO.Image
            End If
            Me.PicLogoSOLLAVO.Visible = True
            Me.tree_Module.Width = Me.Width - 2 * Me.tree_Module.Left
         Case "TORDETRO"
            Me.pic_distribution.Visible = False
            Me.llab_Mail.Visible = False
            Me.llab_Web.Visible = False
            Me.llab_Web4.Visible = False
            Me.Top = 0
            Me.Height = frmMainMDI.ClientSize.Height - Me.Top - 8
            Me.tree_Module.Height = Me.ClientSize.Height - Me.tree_Module.Top - 8

            Me.PicLogoSOLLAVO.Visible = False
            Me.PicLogoPriroto.Visible = False
            Me.PicLogoTordetro.Visible = True
            LogoBMP = Me.PicLogoTordetro.Image
            Me.tree_Module.Width = Me.Width - 2 * Me.tree_Module.Left

         Case "MELLENIA"
            Me.pic_distribution.Visible = False
            Me.llab_Mail.Visible = False
            Me.llab_Web.Visible = False
            Me.llab_Web4.Visible = False
            Me.Top = 0
            ' The footer label height is subtracted, and the tree fills the client area with 8 px
            ' top and bottom, so a client height of 650 gives a tree height of 650 - 8 - 8 = 634.
            Me.Height = frmMainMDI.ClientSize.Height - Me.Top - frmMainMDI.lab_MELLENIA_foot1.Height
            Me.tree_Module.Top = 8
            Me.tree_Module.Height = Me.ClientSize.Height - Me.tree_Module.Top - 8

            Me.PicLogoSOLLAVO.Visible = False
            Me.PicLogoPriroto.Visible = False
            Me.PicLogoTordetro.Visible = False
            LogoBMP = Me.pic_LogoMELLENIA.Image

            ' ----------------------------
            ' Breite der Positionsübersicht festlegen
            ' ----------------------------
            Me.tree_Module.Width = Me.Width - 2 * Me.tree_Module.Left
         Case "GALDETRA"
            Me.pic_distribution.Visible = False
            Me.llab_Mail.Visible = False
            Me.llab_Web.Visible = False
            Me.llab_Web4.Visible = False

            Me.Top = 0
            Me.Left = 0
            ' Fills Panel3 minus the height of frmPosVerwaltung and minus the width of Panel2.
            Me.Height = frmMainMDI.MainMDI_Panel3.Height - frmPosVerwaltung.Height
            Me.Width = frmMainMDI.MainMDI_Panel3.Width - frmMainMDI.MainMDI_Panel2.Width

            Dim tmpTreeView As TreeView = Me.tree_Module
            tmpTreeView.Top = 5
            tmpTreeView.Left = 5
            tmpTreeView.Height = Me.ClientSize.Height - 10
            tmpTreeView.Width = Me.ClientSize.Width - 10
            tmpTreeView.BackColor = Color.FromKnownColor(KnownColor.Control)
            tmpTreeView.BorderStyle = BorderStyle.None
            ' The bold font is built from the current font before that font is disposed, because
            ' the constructor reads it.
            Dim TmpFont As New Font(tmpTreeView.Font, FontStyle.Bold)
            tmpTreeView.Font.Dispose()
            tmpTreeView.Font = TmpFont
            tmpTreeView.ShowPlusMinus = False
            tmpTreeView = Nothing

            Me.PicLogoSOLLAVO.Visible = False
            Me.PicLogoPriroto.Visible = False
            Me.PicLogoTordetro.Visible = False
            LogoBMP = Me.PicLogoGALDETRA.Image

         Case "PRIROTO"
            Me.BackColor = Color.FromKnownColor(KnownColor.ActiveCaption)
            Me.Top = 0
            Me.Height = frmMainMDI.MainMDI_Panel1.ClientSize.Height - Me.Top

            Me.P_h01.Width = Me.ClientSize.Width
            Me.P_h01.Top = 0
            Me.P_h01.Left = 0
            Me.P_h01.Visible = True

            Me.P_h03.Width = Me.ClientSize.Width
            ' P_h03 sticks to the bottom but never starts above 495; client 600 with P_h03 at 150
            ' gives 450, so top 495, while client 800 gives top 650.
            If (Me.ClientSize.Height - Me.P_h03.Height < 495) Then
               Me.P_h03.Top = 495
            Else
               Me.P_h03.Top = Me.ClientSize.Height - Me.P_h03.Height
            End If
            Me.P_h03.Left = 0
            Me.P_h03.Visible = True

            Me.P_h02.Width = Me.ClientSize.Width
            ' P_h02 fills the space between the other panels with at least 260 px; client 800,
            ' P_h01 100 and P_h03 150 give 800 - 250 - 20 = 530.
            Me.P_h02.Height = Math.Max(260, Me.ClientSize.Height - (Me.P_h01.Height + Me.P_h03.Height) - 20)
            Me.P_h02.Top = Me.P_h01.Height + 10
            Me.P_h02.Left = 0
            Me.P_h02.Visible = True


            Me.pic_distribution.Visible = False
            Me.llab_Mail.Visible = False
            Me.llab_Web.Visible = False
            Me.llab_Web4.Visible = False
            Me.PicLogoSOLLAVO.Visible = False
            Me.PicLogoTordetro.Visible = False
            LogoBMP = Me.PicLogoPriroto.Image

      End Select
   End Sub
End Class
