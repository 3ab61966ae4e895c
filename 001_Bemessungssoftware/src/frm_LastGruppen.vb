' Shows and edits a 16 by 16 matrix of load-group combinations, each cell holding 1, 2 or 3, plus
' a name for each group, all read from Tab_LoadGrp. Load builds the whole grid at runtime: grid
' row m comes from the m-th table row ordered by GrpID, and its column n from character n+1 of
' that row's MatrixLine. Clicking a cell cycles its value, and hovering highlights its two
' headers. Saving writes each grid row back as a 16-character string. Leaving or closing compares
' the grid with the stored strings and asks before discarding changes, while reset reloads from
' Tab_LoadGrpReset.
Imports OleDb
Imports MyDBCom

Public Class frm_LastGruppen

    ''' <summary>
    ''' Indexed as (row, column); a bound of 15 gives 16 slots per dimension, matching the 16 load
    ''' groups.
    ''' </summary>
    Private BtnCol(15, 15) As Button
    Private LabHeaderRow(15) As Label
    Private LabHeaderCol(15) As Label
    Private TBoxCol(15) As TabCell.TabCell

    ''' <summary>
    ''' Set once LeaveDialog has decided to leave, so the Closing handler does not ask a second
    ''' time.
    ''' </summary>
    Private LeavingDone As Boolean = False

    Private Sub frm_LastGruppen_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim sqlTxt As String
        Dim DTab As DataTable

        sqlTxt = "SELECT * FROM Tab_LoadGrp ORDER BY GrpID"
        DTab = DBCommands.getDataTableFromDB(sqlTxt, DBCom.ConProgrDB)

        ' The outer loop runs over columns; column n sits 25 pixels per step to the right, e.g.
        ' n=3 at lab_GrpNr.Left + 75.
        For n = 0 To 15
            Dim Lab As New Label
            Dim Btn As Button
            Dim Tbx As TabCell.TabCell
            Dim LY_Header As Label
            With Lab
                .Name = "lab_x" & n.ToString("00")
                .Text = n.ToString("00")
                .Left = lab_GrpNr.Left + n * 25
                .Top = lab_GrpNr.Top + lab_GrpNr.Height
                .Height = 25
                .Width = 25
                .BackColor = Color.FromKnownColor(KnownColor.Silver)
                .BorderStyle = BorderStyle.Fixed3D
                .TextAlign = ContentAlignment.MiddleCenter
                .Font = lab_GrpNr.Font
            End With
            Me.Controls.Add(Lab)
            LabHeaderRow(n) = Lab

            For m = 0 To 15
                Btn = New Button
                With Btn
                    .Name = "btn_" & m.ToString("00") & "-" & n.ToString("00")
                    .Left = Lab.Left
                    .Top = Lab.Top + Lab.Height + m * 25
                    .Height = 25
                    .Width = 25
                    ' Packs row and column as two 2-digit numbers, e.g. m=2, n=3 gives "0203"; the
                    ' mouse handlers split it back into these two numbers.
                    .Tag = m.ToString("00") & n.ToString("00")
                    .Font = lab_GrpNr.Font
                    ' The cell value is character n+1 of row m's MatrixLine, so every stored
                    ' MatrixLine needs at least 16 digits, or CInt gets an empty or non-numeric
                    ' character.
                    Call set_ButtonText(Btn, CInt(Mid(DTab.Rows(m).Item("MatrixLine"), n + 1, 1)))
                End With
                Me.Controls.Add(Btn)
                AddHandler Btn.Click, AddressOf MatrixButton_Click
                AddHandler Btn.MouseEnter, AddressOf MatrixButton_MouseEnter
                AddHandler Btn.MouseLeave, AddressOf MatrixButton_MouseLeave
                BtnCol(m, n) = Btn
                ' Row headers and name boxes are built only once per row, during the pass for the
                ' first column.
                If n = 0 Then
                    LY_Header = New Label
                    With LY_Header
                        .Name = "lab_y" & n.ToString("00")
                        .Text = m.ToString("00")
                        .Left = lab_Nr.Left
                        .Top = Btn.Top
                        .Height = 25
                        .Width = 25
                        .BackColor = Color.FromKnownColor(KnownColor.Silver)
                        .BorderStyle = BorderStyle.Fixed3D
                        .TextAlign = ContentAlignment.MiddleCenter
                        .Font = lab_GrpNr.Font
                    End With
                    Me.Controls.Add(LY_Header)
                    LabHeaderCol(m) = LY_Header

                    Tbx = New TabCell.TabCell
                    With Tbx
                        .Name = "txt_" & n.ToString("00")
                        ' The name column is picked by the current input language code, so each
                        ' language keeps its own group names in the same row.
                        .MyText = DTab.Rows(m).Item(Sprache.LandesKennungInput)
                        .Left = lab_GrpName.Left
                        .Top = Btn.Top
                        .Height = 25
                        .Width = 170
                        .MyErrList = "|||"
                        .MyFormat = "25"
                        .MyMustInput = False
                        .MyInputType = 1
                        .MyTextAlign = HorizontalAlignment.Left
                        'Focus nur auf die benutzerdefinierten Lastgruppen einstellen
                        If m > 7 Then
                            .FocusEnabled = True
                        Else
                            .FocusEnabled = False
                        End If

                        .Highlight = False
                    End With

                    Me.Controls.Add(Tbx)
                    TBoxCol(m) = Tbx

                End If
            Next m
        Next n
    End Sub

    Private Sub frm_LastGruppen_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        If Not LeavingDone Then
            Call LeaveDialog()
            e.Cancel = Not LeavingDone
        End If
    End Sub

    ''' <summary>
    ''' Val turns the shown digit into a number; "3" becomes 4 and wraps to 1, so the cycle is
    ''' 1→2→3→1, and a cell showing 0 moves to 1.
    ''' </summary>
    Private Sub MatrixButton_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim CurBtn As Button = sender
        Dim CurNr As Integer = Val(CurBtn.Text)

        CurNr += 1
        If CurNr > 3 Then CurNr = 1
        Call set_ButtonText(CurBtn, CurNr)

    End Sub

    ''' <summary>
    ''' Values outside 1 to 3 still show their digit but get the default control background.
    ''' </summary>
    Private Sub set_ButtonText(ByVal CurBtn As Button, ByVal Nr As Integer)
        CurBtn.Text = Nr.ToString("0")
        Select Case Nr
            Case 1
                CurBtn.BackColor = Color.FromKnownColor(KnownColor.Lime)
            Case 2
                CurBtn.BackColor = Color.FromKnownColor(KnownColor.Yellow)
            Case 3
                CurBtn.BackColor = Color.FromKnownColor(KnownColor.Red)
            Case Else
                CurBtn.BackColor = Color.FromKnownColor(KnownColor.Control)
        End Select

    End Sub

    Private Sub MatrixButton_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim CurBtn As Button = sender
        Dim x, y As Integer
        ' The first two Tag digits are the row (m) and the last two are the column (n), so the
        ' matching row and column headers turn red.
        x = Val(Mid(CurBtn.Tag, 1, 2))
        y = Val(Mid(CurBtn.Tag, 3, 2))
        LabHeaderRow(y).BackColor = Color.FromKnownColor(KnownColor.Red)
        LabHeaderCol(x).BackColor = Color.FromKnownColor(KnownColor.Red)
    End Sub

    Private Sub MatrixButton_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim CurBtn As Button = sender
        Dim x, y As Integer
        x = Val(Mid(CurBtn.Tag, 1, 2))
        y = Val(Mid(CurBtn.Tag, 3, 2))
        LabHeaderRow(y).BackColor = Color.FromKnownColor(KnownColor.Silver)
        LabHeaderCol(x).BackColor = Color.FromKnownColor(KnownColor.Silver)
    End Sub

    Private Sub btn_Save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Save.Click
        Call DatenSpeichern()
    End Sub
    ''' <summary>
    ''' Concatenates the 16 button texts of grid row n into its MatrixLine and updates the record
    ''' with GrpID n. The OleDb "?" parameters are positional, so the two AddWithValue calls must
    ''' stay in the same order as the placeholders.
    ''' </summary>
    Private Sub DatenSpeichern()
        Dim CurStr As String
        Dim sqlSTR As String
        Dim sqlBefehl As OleDbCommand

        For n = 0 To 15
            CurStr = ""
            For m = 0 To 15
                CurStr &= BtnCol(n, m).Text
            Next m
            sqlSTR = "UPDATE Tab_LoadGrp SET " & _
                                    Sprache.LandesKennungInput & "=?" & _
                                    ", MatrixLine=?" & _
                                    " WHERE GrpID=" & n & ";"
            sqlBefehl = New OleDbCommand(sqlSTR, DBCom.ConProgrDB)
            ' Appending "" turns a Nothing text into an empty string before it is stored.
            sqlBefehl.Parameters.AddWithValue("?", TBoxCol(n).MyText & "")
            sqlBefehl.Parameters.AddWithValue("?", CurStr)
            Try
                ' The connection is opened and closed once per row; Finally closes it even when
                ' ExecuteNonQuery throws.
                DBCom.ConProgrDB.Open()
                sqlBefehl.ExecuteNonQuery()
            Finally
                DBCom.ConProgrDB.Close()
            End Try
        Next
    End Sub

    Private Sub btn_Leave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Leave.Click
        Call LeaveDialog()
    End Sub


    ''' <summary>
    ''' Only the matrix strings are compared with the database, not the group names. The first row
    ''' that differs triggers the question, and the answer ends the loop.
    ''' </summary>
    Private Sub LeaveDialog()
        Dim CurStr As String
        Dim Ans As DialogResult
        Dim sqlTxt As String
        Dim DTab As DataTable

        sqlTxt = "SELECT * FROM Tab_LoadGrp ORDER BY GrpID;"

        DTab = DBCommands.getDataTableFromDB(sqlTxt, DBCom.ConProgrDB)

        For n = 0 To 15
            CurStr = ""
            For m = 0 To 15
                CurStr &= BtnCol(n, m).Text
            Next m

            If Not CurStr = DTab.Rows(n).Item("MatrixLine") Then
                Ans = ShowMyMessage(1002)
                If Ans = Windows.Forms.DialogResult.Yes Then
                    Call DatenSpeichern()
                    LeavingDone = True
                    Exit For
                ElseIf Ans = Windows.Forms.DialogResult.No Then
                    LeavingDone = True
                    Exit For
                Else
                    ' Cancel returns without setting LeavingDone, so a close started by the
                    ' Closing handler is cancelled and the form stays open.
                    Exit Sub
                End If
            End If
        Next n

        ' Also reached when no row differs, so an unchanged form closes without asking.
        LeavingDone = True
        Me.Close()
    End Sub

    Private Sub btn_Reset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Reset.Click
        Dim sqlTxt As String
        Dim DTab As DataTable

        sqlTxt = "SELECT * FROM Tab_LoadGrpReset ORDER BY GrpID"

        DTab = DBCommands.getDataTableFromDB(sqlTxt, DBCom.ConProgrDB)

        For n = 0 To 15
            TBoxCol(n).MyText = DTab.Rows(n).Item(Sprache.LandesKennungInput)
            For m = 0 To 15
                ' Diagonal cells (n = m) are skipped and keep their current value; every other
                ' cell takes character m+1 of the reset row's MatrixLine.
                If Not n = m Then Call set_ButtonText(BtnCol(n, m), CInt(Mid(DTab.Rows(n).Item("MatrixLine"), m + 1, 1)))
            Next m
        Next n
    End Sub
End Class
