<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_LastGruppen
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents WebClient1 As System.Net.WebClient
    Friend WithEvents lab_GrpName As System.Windows.Forms.Label
    Friend WithEvents lab_GrpNr As System.Windows.Forms.Label
    Friend WithEvents lab_Nr As System.Windows.Forms.Label
    Friend WithEvents lab_g1 As System.Windows.Forms.Label
    Friend WithEvents lab_g2 As System.Windows.Forms.Label
    Friend WithEvents lab_y1 As System.Windows.Forms.Label
    Friend WithEvents lab_y2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents btn_Save As System.Windows.Forms.Button
    Friend WithEvents btn_Leave As System.Windows.Forms.Button
    Friend WithEvents btn_Reset As System.Windows.Forms.Button

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.WebClient1 = New System.Net.WebClient()
        Me.lab_GrpName = New System.Windows.Forms.Label()
        Me.lab_GrpNr = New System.Windows.Forms.Label()
        Me.lab_Nr = New System.Windows.Forms.Label()
        Me.lab_g1 = New System.Windows.Forms.Label()
        Me.lab_g2 = New System.Windows.Forms.Label()
        Me.lab_y1 = New System.Windows.Forms.Label()
        Me.lab_y2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.btn_Save = New System.Windows.Forms.Button()
        Me.btn_Leave = New System.Windows.Forms.Button()
        Me.btn_Reset = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'WebClient1
        '
        Me.WebClient1.BaseAddress = ""
        Me.WebClient1.Credentials = Nothing
        '
        'lab_GrpName
        '
        Me.lab_GrpName.BackColor = System.Drawing.Color.Silver
        Me.lab_GrpName.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lab_GrpName.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lab_GrpName.Location = New System.Drawing.Point(30, 5)
        Me.lab_GrpName.Name = "lab_GrpName"
        Me.lab_GrpName.Size = New System.Drawing.Size(170, 50)
        Me.lab_GrpName.TabIndex = 22
        Me.lab_GrpName.Text = "Gruppenname / -Beschreibung"
        Me.lab_GrpName.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lab_GrpNr
        '
        Me.lab_GrpNr.BackColor = System.Drawing.Color.Silver
        Me.lab_GrpNr.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lab_GrpNr.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lab_GrpNr.Location = New System.Drawing.Point(200, 5)
        Me.lab_GrpNr.Name = "lab_GrpNr"
        Me.lab_GrpNr.Size = New System.Drawing.Size(400, 25)
        Me.lab_GrpNr.TabIndex = 24
        Me.lab_GrpNr.Text = "Lastgruppennummer"
        Me.lab_GrpNr.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lab_Nr
        '
        Me.lab_Nr.BackColor = System.Drawing.Color.Silver
        Me.lab_Nr.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lab_Nr.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lab_Nr.Location = New System.Drawing.Point(5, 5)
        Me.lab_Nr.Name = "lab_Nr"
        Me.lab_Nr.Size = New System.Drawing.Size(25, 50)
        Me.lab_Nr.TabIndex = 25
        Me.lab_Nr.Text = "Nr."
        Me.lab_Nr.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lab_g1
        '
        Me.lab_g1.BackColor = System.Drawing.Color.Lime
        Me.lab_g1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lab_g1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lab_g1.Location = New System.Drawing.Point(5, 475)
        Me.lab_g1.Name = "lab_g1"
        Me.lab_g1.Size = New System.Drawing.Size(25, 25)
        Me.lab_g1.TabIndex = 26
        Me.lab_g1.Text = "1"
        Me.lab_g1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lab_g2
        '
        Me.lab_g2.Location = New System.Drawing.Point(35, 475)
        Me.lab_g2.Name = "lab_g2"
        Me.lab_g2.Size = New System.Drawing.Size(400, 25)
        Me.lab_g2.TabIndex = 27
        Me.lab_g2.Text = "= Lasten wirken immer gleichzeitig"
        Me.lab_g2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lab_y1
        '
        Me.lab_y1.BackColor = System.Drawing.Color.Yellow
        Me.lab_y1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lab_y1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lab_y1.Location = New System.Drawing.Point(5, 505)
        Me.lab_y1.Name = "lab_y1"
        Me.lab_y1.Size = New System.Drawing.Size(25, 25)
        Me.lab_y1.TabIndex = 28
        Me.lab_y1.Text = "2"
        Me.lab_y1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lab_y2
        '
        Me.lab_y2.Location = New System.Drawing.Point(35, 505)
        Me.lab_y2.Name = "lab_y2"
        Me.lab_y2.Size = New System.Drawing.Size(400, 25)
        Me.lab_y2.TabIndex = 29
        Me.lab_y2.Text = "= Lasten können gleichzeitig wirken"
        Me.lab_y2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(35, 535)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(400, 25)
        Me.Label1.TabIndex = 31
        Me.Label1.Text = "= Lasten schließen sich immer gegenseitig aus"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Red
        Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(5, 535)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(25, 25)
        Me.Label2.TabIndex = 30
        Me.Label2.Text = "3"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btn_Save
        '
        Me.btn_Save.Location = New System.Drawing.Point(445, 475)
        Me.btn_Save.Name = "btn_Save"
        Me.btn_Save.Size = New System.Drawing.Size(155, 25)
        Me.btn_Save.TabIndex = 32
        Me.btn_Save.Text = "btn_Save"
        '
        'btn_Leave
        '
        Me.btn_Leave.Location = New System.Drawing.Point(445, 505)
        Me.btn_Leave.Name = "btn_Leave"
        Me.btn_Leave.Size = New System.Drawing.Size(155, 25)
        Me.btn_Leave.TabIndex = 33
        Me.btn_Leave.Text = "btn_Leave"
        '
        'btn_Reset
        '
        Me.btn_Reset.Location = New System.Drawing.Point(445, 535)
        Me.btn_Reset.Name = "btn_Reset"
        Me.btn_Reset.Size = New System.Drawing.Size(155, 25)
        Me.btn_Reset.TabIndex = 34
        Me.btn_Reset.Text = "btn_Reset"
        '
        'frm_LastGruppen
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(604, 566)
        Me.Controls.Add(Me.btn_Reset)
        Me.Controls.Add(Me.btn_Leave)
        Me.Controls.Add(Me.btn_Save)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.lab_y2)
        Me.Controls.Add(Me.lab_y1)
        Me.Controls.Add(Me.lab_g2)
        Me.Controls.Add(Me.lab_g1)
        Me.Controls.Add(Me.lab_Nr)
        Me.Controls.Add(Me.lab_GrpNr)
        Me.Controls.Add(Me.lab_GrpName)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "frm_LastGruppen"
        Me.ShowInTaskbar = False
        Me.Text = "frm_LastGruppen"
        Me.ResumeLayout(False)

    End Sub

End Class
