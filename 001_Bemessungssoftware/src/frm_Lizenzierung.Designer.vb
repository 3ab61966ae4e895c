<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_Lizenzierung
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.grp11 = New System.Windows.Forms.GroupBox()
        Me.btn11 = New System.Windows.Forms.Button()
        Me.txtFirm = New System.Windows.Forms.TextBox()
        Me.lab_11 = New System.Windows.Forms.Label()
        Me.grp12 = New System.Windows.Forms.GroupBox()
        Me.btn12 = New System.Windows.Forms.Button()
        Me.lab13 = New System.Windows.Forms.Label()
        Me.lab12 = New System.Windows.Forms.Label()
        Me.txt_Lic2 = New System.Windows.Forms.TextBox()
        Me.txt_Lic1 = New System.Windows.Forms.TextBox()
        Me.btn13 = New System.Windows.Forms.Button()
        Me.btn14 = New System.Windows.Forms.Button()
        Me.grp11.SuspendLayout()
        Me.grp12.SuspendLayout()
        Me.SuspendLayout()
        '
        'grp11
        '
        Me.grp11.Controls.Add(Me.btn11)
        Me.grp11.Controls.Add(Me.txtFirm)
        Me.grp11.Controls.Add(Me.lab_11)
        Me.grp11.Location = New System.Drawing.Point(5, 10)
        Me.grp11.Name = "grp11"
        Me.grp11.Size = New System.Drawing.Size(480, 95)
        Me.grp11.TabIndex = 0
        Me.grp11.TabStop = False
        Me.grp11.Text = "Lizenz-Anfrage"
        '
        'btn11
        '
        Me.btn11.Enabled = False
        Me.btn11.Location = New System.Drawing.Point(5, 50)
        Me.btn11.Name = "btn11"
        Me.btn11.Size = New System.Drawing.Size(465, 30)
        Me.btn11.TabIndex = 2
        Me.btn11.Text = "zur Lizenz-Anforderung"
        '
        'txtFirm
        '
        Me.txtFirm.Location = New System.Drawing.Point(205, 15)
        Me.txtFirm.Name = "txtFirm"
        Me.txtFirm.Size = New System.Drawing.Size(265, 20)
        Me.txtFirm.TabIndex = 1
        '
        'lab_11
        '
        Me.lab_11.Location = New System.Drawing.Point(5, 20)
        Me.lab_11.Name = "lab_11"
        Me.lab_11.Size = New System.Drawing.Size(195, 20)
        Me.lab_11.TabIndex = 0
        Me.lab_11.Text = "Name der Firma"
        '
        'grp12
        '
        Me.grp12.Controls.Add(Me.btn12)
        Me.grp12.Controls.Add(Me.lab13)
        Me.grp12.Controls.Add(Me.lab12)
        Me.grp12.Controls.Add(Me.txt_Lic2)
        Me.grp12.Controls.Add(Me.txt_Lic1)
        Me.grp12.Location = New System.Drawing.Point(5, 125)
        Me.grp12.Name = "grp12"
        Me.grp12.Size = New System.Drawing.Size(480, 95)
        Me.grp12.TabIndex = 1
        Me.grp12.TabStop = False
        Me.grp12.Text = "Lizenz-Definition"
        '
        'btn12
        '
        Me.btn12.Enabled = False
        Me.btn12.Location = New System.Drawing.Point(5, 50)
        Me.btn12.Name = "btn12"
        Me.btn12.Size = New System.Drawing.Size(465, 30)
        Me.btn12.TabIndex = 4
        Me.btn12.Text = "Lizenz prüfen und speichern"
        '
        'lab13
        '
        Me.lab13.Location = New System.Drawing.Point(295, 20)
        Me.lab13.Name = "lab13"
        Me.lab13.Size = New System.Drawing.Size(15, 20)
        Me.lab13.TabIndex = 3
        Me.lab13.Text = "-"
        Me.lab13.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lab12
        '
        Me.lab12.Location = New System.Drawing.Point(5, 20)
        Me.lab12.Name = "lab12"
        Me.lab12.Size = New System.Drawing.Size(120, 20)
        Me.lab12.TabIndex = 2
        Me.lab12.Text = "Name der Firma"
        '
        'txt_Lic2
        '
        Me.txt_Lic2.Location = New System.Drawing.Point(310, 20)
        Me.txt_Lic2.MaxLength = 25
        Me.txt_Lic2.Name = "txt_Lic2"
        Me.txt_Lic2.Size = New System.Drawing.Size(165, 20)
        Me.txt_Lic2.TabIndex = 1
        Me.txt_Lic2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txt_Lic1
        '
        Me.txt_Lic1.Location = New System.Drawing.Point(130, 20)
        Me.txt_Lic1.MaxLength = 25
        Me.txt_Lic1.Name = "txt_Lic1"
        Me.txt_Lic1.Size = New System.Drawing.Size(165, 20)
        Me.txt_Lic1.TabIndex = 0
        Me.txt_Lic1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'btn13
        '
        Me.btn13.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btn13.Location = New System.Drawing.Point(495, 15)
        Me.btn13.Name = "btn13"
        Me.btn13.Size = New System.Drawing.Size(80, 205)
        Me.btn13.TabIndex = 3
        Me.btn13.Text = "OK"
        '
        'btn14
        '
        Me.btn14.Location = New System.Drawing.Point(495, 15)
        Me.btn14.Name = "btn14"
        Me.btn14.Size = New System.Drawing.Size(80, 40)
        Me.btn14.TabIndex = 4
        Me.btn14.Text = "get license"
        Me.btn14.Visible = False
        '
        'frm_Lizenzierung
        '
        Me.CancelButton = Me.btn13
        Me.ClientSize = New System.Drawing.Size(722, 231)
        Me.ControlBox = False
        Me.Controls.Add(Me.btn14)
        Me.Controls.Add(Me.btn13)
        Me.Controls.Add(Me.grp12)
        Me.Controls.Add(Me.grp11)
        Me.Name = "frm_Lizenzierung"
        Me.Text = "Software-Lizenzierung"
        Me.grp11.ResumeLayout(False)
        Me.grp11.PerformLayout()
        Me.grp12.ResumeLayout(False)
        Me.grp12.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents grp11 As System.Windows.Forms.GroupBox
    Friend WithEvents lab_11 As System.Windows.Forms.Label
    Friend WithEvents txtFirm As System.Windows.Forms.TextBox
    Friend WithEvents btn11 As System.Windows.Forms.Button
    Friend WithEvents grp12 As System.Windows.Forms.GroupBox
    Friend WithEvents txt_Lic1 As System.Windows.Forms.TextBox
    Friend WithEvents txt_Lic2 As System.Windows.Forms.TextBox
    Friend WithEvents lab12 As System.Windows.Forms.Label
    Friend WithEvents lab13 As System.Windows.Forms.Label
    Friend WithEvents btn12 As System.Windows.Forms.Button
    Friend WithEvents btn13 As System.Windows.Forms.Button
    Friend WithEvents btn14 As System.Windows.Forms.Button
End Class
