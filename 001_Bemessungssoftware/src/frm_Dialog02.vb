' Runs a dialog that collects a project name, a description and a target file. It then either
' builds a new project database from a template or copies the current project's database to a new
' file, depending on whether CurModul.Key is "Dialog02". Every MyTextBox on the form shares
' TextChanged and Leave handlers that validate it, remap one error code for the directory box and
' enable OK only when no box reports a nonzero ErrorNr. The browse button fills SelectedFile and
' SelectedDirectory, which OK later writes into CurProject before the database is created and the
' project name row is stored.
Imports System.IO
Imports MyDBCom.DBCommands

Public Class frm_Dialog02

    Dim SelectedFile As String
    Dim SelectedDirectory As String

    Private Sub frm_Dialog02_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.BackColor = GlobalBackroundColor

        ' OK starts disabled and is enabled only by a successful save dialog in
        ' btn_Directory_Click or by ContinueCheck finding every text box free of errors.
        Me.btn_OK.Enabled = False

        Dim Ctrl As System.Windows.Forms.Control
        ' Only MyTextBox controls directly on the form get the handlers, because Me.Controls holds
        ' top-level controls only; ContinueCheck scans the same set.
        For Each Ctrl In Me.Controls
            If TypeOf Ctrl Is MyControls.MyTextBox Then
                Dim tBox As MyControls.MyTextBox = DirectCast(Ctrl, MyControls.MyTextBox)
                AddHandler tBox.TextChanged, AddressOf TBoxD02TextChanged
                AddHandler tBox.Leave, AddressOf TBoxD02Leave
            End If
        Next Ctrl


        txt_SelectedDirectory.Text = ""
        ' If ErrorNr is 3 at this point, LokalCheck turns it into 4 before SET_ErrorProvider
        ' displays it.
        LokalCheck(Me.txt_SelectedDirectory)
        SET_ErrorProvider(Me.txt_SelectedDirectory, Me.txt_SelectedDirectory.ErrorNr)

        SelectedDirectory = ""
        SelectedFile = ""

    End Sub

    Private Sub btn_Directory_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Directory.Click

        frmMainMDI.FolderBrowserDialog.RootFolder = System.Environment.SpecialFolder.MyComputer
        If frmMainMDI.FolderBrowserDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
            SelectedDirectory = frmMainMDI.FolderBrowserDialog.SelectedPath
            Me.txt_SelectedDirectory.Text = SelectedDirectory
        End If

        ' Both branches are the same except for the key passed to DialogDateiNeuOK.
        ' SelectedDirectory becomes the process's current directory, and the text box then shows
        ' the full file name instead of the folder.
        If CurModul.Key = "Dialog02" Then
            If DialogDateiNeuOK("ProjectNew") = True Then
                SelectedFile = frmMainMDI.SaveFileDialog.FileName
                SelectedDirectory = System.Environment.CurrentDirectory
                Me.txt_SelectedDirectory.Text = frmMainMDI.SaveFileDialog.FileName
                Me.btn_OK.Enabled = True
            End If
        Else
            If DialogDateiNeuOK("ProjectSaveAs") = True Then
                SelectedFile = frmMainMDI.SaveFileDialog.FileName
                SelectedDirectory = System.Environment.CurrentDirectory
                Me.txt_SelectedDirectory.Text = frmMainMDI.SaveFileDialog.FileName
                Me.btn_OK.Enabled = True
            End If
        End If

    End Sub

    Private Sub btn_OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_OK.Click

        ' If a project with this name exists and the user answers No to message 1000, nothing is
        ' changed.
        If check_ExistProject(Me.txt_ProjektBezeichnung.Text) = True Then
            If ShowMyMessage(1000) = DialogResult.No Then
                Exit Sub
            End If
        End If


        CurProject.ProjectName = Me.txt_ProjektBezeichnung.Text
        frmPosVerwaltung.grp_PositionProperties.Text = CurProject.ProjectName
        CurProject.Description = Me.txt_ProjektBeschreibung.Text

        Dim ProjNameTemp As String
        ' The old file name is kept because Save As copies from it after CurProject.FileName has
        ' been overwritten with the new target.
        ProjNameTemp = CurProject.FileName
        CurProject.FileName = SelectedFile
        CurProject.FileDirectory = SelectedDirectory

        If CurModul.Key = "Dialog02" Then
            'Neues Projekt
            NeueProjektDatenbankAnlegen(MyPath & PROJECT_TEMPLATE, CurProject.FileName)
            ' Resets the new file's attributes to Normal, which clears flags such as read-only.
            System.IO.File.SetAttributes(CurProject.FileName, FileAttributes.Normal)
        Else
            'Projekt Save As:
            NeueProjektDatenbankAnlegen(ProjNameTemp, CurProject.FileName)
        End If

        AddTableRow("ProjektName", CurProject.ProjectName, "Tab_ProjektEigenschaften", DBCom.ConProjectDB)

        ' Hands the updated project to DBCom only after the database exists and the name row has
        ' been written.
        DBCom.CurProject = CurProject

    End Sub

#Region "TextBox Behavior"
    Private Sub TBoxD02TextChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim TBox As MyControls.MyTextBox = CType(sender, MyControls.MyTextBox)
        TextBoxesChange(TBox)
        LokalCheck(TBox)
        SET_ErrorProvider(TBox, TBox.ErrorNr)
        ContinueCheck()
    End Sub

    Private Sub TBoxD02Leave(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim TBox As MyControls.MyTextBox = CType(sender, MyControls.MyTextBox)
        TextBoxesLeave(TBox)
        LokalCheck(TBox)
        SET_ErrorProvider(TBox, TBox.ErrorNr)
        ContinueCheck()
    End Sub

    ''' <summary>
    ''' Enables OK first and then disables it if any top-level MyTextBox has a nonzero ErrorNr; for
    ''' example, one box at ErrorNr 4 keeps OK disabled.
    ''' </summary>
    Private Sub ContinueCheck()
        Dim Ctrl As System.Windows.Forms.Control
        Me.btn_OK.Enabled = True
        For Each Ctrl In Me.Controls
            If TypeOf Ctrl Is MyControls.MyTextBox Then
                Dim TBox As MyControls.MyTextBox = DirectCast(Ctrl, MyControls.MyTextBox)
                If TBox.ErrorNr <> 0 Then
                    Me.btn_OK.Enabled = False
                End If
            End If
        Next Ctrl
    End Sub

    ''' <summary>
    ''' Only the directory box is remapped, from code 3 to 4; other codes and other boxes are left
    ''' unchanged.
    ''' </summary>
    Private Sub LokalCheck(ByVal TBox As MyControls.MyTextBox)
        If TBox Is Me.txt_SelectedDirectory Then
            If TBox.ErrorNr = 3 Then
                TBox.ErrorNr = 4
            End If
        End If
    End Sub
#End Region

End Class
