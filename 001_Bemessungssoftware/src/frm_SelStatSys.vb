''' <summary>
''' Lets the user pick a static system from the form's radio buttons, with each button's Tag serving
''' as both the selection value and its image index. Setting MyStaticSystem checks the matching
''' button, and setting MyImageList assigns the images. Load then wires the events, so checking a
''' button stores its Tag and closes the form. The hover handlers share OldButton to highlight the
''' button under the mouse and restore its color afterwards.
''' </summary>
Public Class frm_SelStatSys

    Public Property MyStaticSystem() As String
        Get
            Return _MyStaticSystem
        End Get
        Set(ByVal Value As String)
            _MyStaticSystem = Value

            Dim cn As Control

            For Each cn In Controls
                If TypeOf cn Is RadioButton Then
                    Dim btn As RadioButton = DirectCast(cn, RadioButton)

                    ' If this runs after Load has attached the handlers, checking a button raises
                    ' OptionButton_CheckedChanged and closes the form.
                    If btn.Tag = Value Then btn.Checked = True
                End If
            Next
        End Set
    End Property
    Private _MyStaticSystem As String

    Public Property MyImageList() As ImageList
        Get
            Return _MyImageList
        End Get
        Set(ByVal Value As ImageList)
            _MyImageList = Value

            Dim cn As Control
            For Each cn In Controls
                If TypeOf cn Is RadioButton Then
                    Dim btn As RadioButton = DirectCast(cn, RadioButton)

                    btn.ImageList = Value
                    ' Tag is converted to an integer, so each Tag must be numeric and a valid
                    ' index, e.g. Tag "2" shows the list's third image.
                    btn.ImageIndex = btn.Tag
                End If
            Next
        End Set
    End Property
    Private _MyImageList As ImageList

    Private Sub frm_SelStatSys_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Dim cn As Control
        For Each cn In Controls
            If TypeOf cn Is RadioButton Then
                Dim btn As RadioButton = DirectCast(cn, RadioButton)

                AddHandler btn.CheckedChanged, AddressOf OptionButton_CheckedChanged
                AddHandler btn.MouseMove, AddressOf btn_MouseMove
                AddHandler btn.MouseLeave, AddressOf btn_MouseLeave
            End If
        Next
    End Sub

    Private Sub OptionButton_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs)
        Dim btn As RadioButton = DirectCast(sender, RadioButton)
        _MyStaticSystem = btn.Tag

        Me.Close()
    End Sub

    Private OldButton As RadioButton
    Private Sub btn_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        Dim newBtn As RadioButton = CType(sender, RadioButton)

        ' MouseMove fires repeatedly within one button, so recoloring happens only on entering
        ' another button.
        If newBtn Is OldButton Then Exit Sub

        ' The previous button gets the plain control color again, or cyan if it is checked.
        If (Not IsNothing(OldButton)) Then
            If OldButton.Checked = False Then
                OldButton.BackColor = System.Drawing.SystemColors.Control
            Else
                OldButton.BackColor = System.Drawing.Color.FromArgb(0, 255, 255)
            End If
        End If

        If newBtn.Checked = False Then
            newBtn.BackColor = Color.FromArgb(192, 255, 255)
        End If

        OldButton = newBtn
    End Sub

    Private Sub btn_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs)
        If (IsNothing(OldButton)) Then Exit Sub

        If OldButton.Checked = False Then
            OldButton.BackColor = System.Drawing.SystemColors.Control
        Else
            OldButton.BackColor = System.Drawing.Color.FromArgb(0, 255, 255)
        End If

        ' With OldButton cleared, the next MouseMove treats any button, even this one, as newly
        ' entered.
        OldButton = Nothing
    End Sub
End Class
