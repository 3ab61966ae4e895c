<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_StatusAnzeige
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents lab_SubStatus As System.Windows.Forms.Label
    Friend WithEvents lab_MainStatus As System.Windows.Forms.Label
    Friend WithEvents probar_SubStatus As System.Windows.Forms.ProgressBar
    Friend WithEvents probar_MainStatus As System.Windows.Forms.ProgressBar

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lab_SubStatus = New System.Windows.Forms.Label
        Me.lab_MainStatus = New System.Windows.Forms.Label
        Me.probar_SubStatus = New System.Windows.Forms.ProgressBar
        Me.probar_MainStatus = New System.Windows.Forms.ProgressBar
        Me.SuspendLayout()
        '
        'lab_SubStatus
        '
        Me.lab_SubStatus.Location = New System.Drawing.Point(5, 10)
        Me.lab_SubStatus.Name = "lab_SubStatus"
        Me.lab_SubStatus.Size = New System.Drawing.Size(410, 20)
        Me.lab_SubStatus.TabIndex = 0
        Me.lab_SubStatus.Text = "lab_SubStatus"
        Me.lab_SubStatus.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lab_MainStatus
        '
        Me.lab_MainStatus.Location = New System.Drawing.Point(5, 70)
        Me.lab_MainStatus.Name = "lab_MainStatus"
        Me.lab_MainStatus.Size = New System.Drawing.Size(410, 20)
        Me.lab_MainStatus.TabIndex = 1
        Me.lab_MainStatus.Text = "lab_MainStatus"
        Me.lab_MainStatus.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'probar_SubStatus
        '
        Me.probar_SubStatus.Location = New System.Drawing.Point(5, 35)
        Me.probar_SubStatus.Name = "probar_SubStatus"
        Me.probar_SubStatus.Size = New System.Drawing.Size(410, 15)
        Me.probar_SubStatus.TabIndex = 2
        '
        'probar_MainStatus
        '
        Me.probar_MainStatus.Location = New System.Drawing.Point(5, 95)
        Me.probar_MainStatus.Name = "probar_MainStatus"
        Me.probar_MainStatus.Size = New System.Drawing.Size(410, 15)
        Me.probar_MainStatus.TabIndex = 3
        '
        'frm_StatusAnzeige
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(422, 136)
        Me.ControlBox = False
        Me.Controls.Add(Me.probar_MainStatus)
        Me.Controls.Add(Me.probar_SubStatus)
        Me.Controls.Add(Me.lab_MainStatus)
        Me.Controls.Add(Me.lab_SubStatus)
        Me.Name = "frm_StatusAnzeige"
        Me.Text = "frm_StatusAnzeige"
        Me.ResumeLayout(False)

    End Sub
End Class
