Module Mod_AllgemeineFormFunktionen
    Public Sub BildschirmGroesseBerechnungsModulEinstellen(ByVal CurForm As System.Windows.Forms.Form)
        With CurForm
            ' Mono stacks an MDI child shown at its default location like the MDI client does.
            .StartPosition = FormStartPosition.Manual
            .MdiParent = frmMainMDI
            .Left = frmSTRUCTURE.Width
            .Height = frmMainMDI.MainMDI_Panel1.Height
            ' Fills the panel width left beside frmSTRUCTURE, e.g. panel 1000 minus structure 250
            ' gives 750.
            .Width = frmMainMDI.MainMDI_Panel1.Width - frmSTRUCTURE.Width
            frmMainMDI.MainMDI_Panel1.Controls.Add(CurForm)
            .Top = 0
        End With
    End Sub

End Module
