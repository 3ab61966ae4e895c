Public Class frm_ProjektVerwaltung01

	Public Sub New()
		MyBase.New()

		'Dieser Aufruf ist für den Windows Form-Designer erforderlich.
		InitializeComponent()

		'Hinzufügen von Initialisierungen nach dem InitializeComponent()-Aufruf
	End Sub

    Private Sub frm_ProjektVerwaltung01_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.BackColor = GlobalBackroundColor
    End Sub

    Private Sub btn_ProjektEnde_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_ProjektEnde.Click

		' The literal fixes the edition; the update check runs only for "TORDETRO", otherwise the
		' program quits at once.
		Select Case "MELLENIA"
			Case "TORDETRO"
				If UpdateVerw.SaveAbgebrochen = True Then
					schliesseProgramm()
				Else
					If UpdateVerw.DownloadErfolgreich = False Then
						' The user may quit despite a failed download; No keeps this dialog open.
						If MBox.DiaResult(1027) = DialogResult.Yes Then
							schliesseProgramm()
						End If
					Else
						' Subscribe before DownloadsVorliegen, so an exit it raises closes the
						' program.
						AddHandler UpdateVerw.SchliesseProgramm, AddressOf schliesseProgramm
						UpdateVerw.DownloadsVorliegen(True)
					End If
				End If
			Case Else
				schliesseProgramm()
		End Select
	End Sub

	Private Sub schliesseProgramm()
		Application.Exit()
	End Sub

	Private Sub btn_ProjektNeu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_ProjektNeu.Click
		If ProjektNeu() = True Then
			Me.Close()
		End If
	End Sub

	Private Sub btn_ProjektOeffnen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_ProjektOeffnen.Click
		If ProjektOeffnen() = True Then
			Me.Close()
		End If
	End Sub
End Class
