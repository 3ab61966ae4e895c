<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Erinnerungsdialog
    Inherits System.Windows.Forms.Form

    Friend WithEvents lab_Tage As System.Windows.Forms.Label
    Friend WithEvents num_Tage As System.Windows.Forms.NumericUpDown
    Friend WithEvents btn_OK As System.Windows.Forms.Button

    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lab_Tage = New System.Windows.Forms.Label
        Me.num_Tage = New System.Windows.Forms.NumericUpDown
        Me.btn_OK = New System.Windows.Forms.Button
        '
        'lab_Tage
        '
        Me.lab_Tage.Location = New System.Drawing.Point(12, 12)
        Me.lab_Tage.Size = New System.Drawing.Size(360, 48)
        '
        'num_Tage
        '
        Me.num_Tage.Location = New System.Drawing.Point(12, 68)
        Me.num_Tage.Minimum = -1
        Me.num_Tage.Maximum = 365
        Me.num_Tage.Size = New System.Drawing.Size(80, 20)
        '
        'btn_OK
        '
        Me.btn_OK.Location = New System.Drawing.Point(297, 66)
        Me.btn_OK.Size = New System.Drawing.Size(75, 23)
        Me.btn_OK.Text = "OK"
        '
        'Erinnerungsdialog
        '
        Me.AcceptButton = Me.btn_OK
        Me.ClientSize = New System.Drawing.Size(384, 101)
        Me.Controls.Add(Me.lab_Tage)
        Me.Controls.Add(Me.num_Tage)
        Me.Controls.Add(Me.btn_OK)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
    End Sub
End Class
