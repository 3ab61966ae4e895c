<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_ProjektVerwaltung01
	Inherits System.Windows.Forms.Form

	'Die Form überschreibt den Löschvorgang der Basisklasse, um Komponenten zu bereinigen.
	Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
		If disposing Then
			If Not (components Is Nothing) Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(disposing)
	End Sub

	'Wird vom Windows Form-Designer benötigt.
	Private components As System.ComponentModel.IContainer

	'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
	'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
	'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
	Friend WithEvents btn_ProjektNeu As System.Windows.Forms.Button
	Friend WithEvents btn_ProjektOeffnen As System.Windows.Forms.Button
	Friend WithEvents btn_ProjektListe As System.Windows.Forms.Button
	Friend WithEvents btn_ProjektEnde As System.Windows.Forms.Button
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.btn_ProjektNeu = New System.Windows.Forms.Button()
		Me.btn_ProjektOeffnen = New System.Windows.Forms.Button()
		Me.btn_ProjektListe = New System.Windows.Forms.Button()
		Me.btn_ProjektEnde = New System.Windows.Forms.Button()
		Me.SuspendLayout()
		'
		'btn_ProjektNeu
		'
		Me.btn_ProjektNeu.Location = New System.Drawing.Point(16, 16)
		Me.btn_ProjektNeu.Name = "btn_ProjektNeu"
		Me.btn_ProjektNeu.Size = New System.Drawing.Size(512, 32)
		Me.btn_ProjektNeu.TabIndex = 0
		Me.btn_ProjektNeu.Text = "btn_ProjektNeu"
		'
		'btn_ProjektOeffnen
		'
		Me.btn_ProjektOeffnen.Location = New System.Drawing.Point(16, 56)
		Me.btn_ProjektOeffnen.Name = "btn_ProjektOeffnen"
		Me.btn_ProjektOeffnen.Size = New System.Drawing.Size(512, 32)
		Me.btn_ProjektOeffnen.TabIndex = 1
		Me.btn_ProjektOeffnen.Text = "btn_ProjektOeffnen"
		'
		'btn_ProjektListe
		'
		Me.btn_ProjektListe.Location = New System.Drawing.Point(16, 96)
		Me.btn_ProjektListe.Name = "btn_ProjektListe"
		Me.btn_ProjektListe.Size = New System.Drawing.Size(512, 32)
		Me.btn_ProjektListe.TabIndex = 2
		Me.btn_ProjektListe.Text = "btn_ProjektListe"
		'
		'btn_ProjektEnde
		'
		Me.btn_ProjektEnde.Location = New System.Drawing.Point(16, 136)
		Me.btn_ProjektEnde.Name = "btn_ProjektEnde"
		Me.btn_ProjektEnde.Size = New System.Drawing.Size(512, 32)
		Me.btn_ProjektEnde.TabIndex = 3
		Me.btn_ProjektEnde.Text = "btn_ProjektEnde"
		'
		'frm_ProjektVerwaltung01
		'
		Me.AutoScale = False
		Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
		Me.ClientSize = New System.Drawing.Size(544, 182)
		Me.ControlBox = False
		Me.Controls.Add(Me.btn_ProjektEnde)
		Me.Controls.Add(Me.btn_ProjektListe)
		Me.Controls.Add(Me.btn_ProjektOeffnen)
		Me.Controls.Add(Me.btn_ProjektNeu)
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "frm_ProjektVerwaltung01"
		Me.ShowInTaskbar = False
		Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
		Me.Text = "frm_ProjektVerwaltung01"
		Me.ResumeLayout(False)

	End Sub

End Class
