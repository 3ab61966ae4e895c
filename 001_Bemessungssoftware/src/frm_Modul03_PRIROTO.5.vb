' Clicking btn71 adds a new entry beside the selected tree node. It copies the SrListe record that
' the node's Tag points to, appends the copy to the array and overwrites its values from the
' form's inputs. The new node's Tag holds the new array index, which links the tree to the array.
' Afterwards btn_P05 is clicked in code and the new node is scrolled into view.
Imports AllgemeineRoutinen.AllgemeineRoutinenClass

Partial Public Class frm_Modul03_PRIROTO
    Inherits System.Windows.Forms.Form

#Region "Routinen für die Eingabesteuerung und Navigation"

    Private Sub btn71_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn71.Click
        Dim Satz As PrivateVM_Parameter
        Dim VM As TreeNode
        Dim NeuerVM As TreeNode
        ' Tag must hold an index into SrListe, and the selected node needs a Parent, because the
        ' new node is added to that parent.
        Satz = SrListe(CInt(Val(SelectedTreeNode.Tag)))
        VM = SelectedTreeNode.Parent
        NeuerVM = VM.Nodes.Add(txt_Bez.Text)
        NeuerVM.ImageIndex = 0

        ' Growing the array by one with Preserve keeps the existing indices, so the Tags of
        ' existing nodes still point to their records.
        ReDim Preserve SrListe(UBound(SrListe) + 1)
        SrListe(UBound(SrListe)) = Satz
        Dim i As Integer
        i = UBound(SrListe)
        SrListe(i).ArtNr = ""
        'd1
        If IsNumeric(txt_d1.Text) = True Then
            ' Non-numeric text gives 0. Numeric text is converted to a period decimal for Val and
            ' then divided by 10, so "25" becomes 2.5. The four fields below follow the same rule.
            SrListe(i).d_1 = Val(TextWithDecimalPoint(txt_d1.Text)) / 10
        Else
            SrListe(i).d_1 = 0
        End If
        'dk
        If IsNumeric(txt_dk.Text) = True Then
            SrListe(i).d_k = Val(TextWithDecimalPoint(txt_dk.Text)) / 10
        Else
            SrListe(i).d_k = 0
        End If
        'ls
        If IsNumeric(txt_ls.Text) = True Then
            SrListe(i).l_s = Val(TextWithDecimalPoint(txt_ls.Text)) / 10
        Else
            SrListe(i).l_s = 0
        End If
        'b
        If IsNumeric(txt_b.Text) = True Then
            SrListe(i).b = Val(TextWithDecimalPoint(txt_b.Text)) / 10
        Else
            SrListe(i).b = 0
        End If
        'fuk
        If IsNumeric(txt_fuk.Text) = True Then
            SrListe(i).f_uk = Val(TextWithDecimalPoint(txt_fuk.Text)) / 10
        Else
            SrListe(i).f_uk = 0
        End If
        'Moment
        SrListe(i).M_yk = 0
        ' Both moment values are reset to 0 rather than kept from the copied record.
        SrListe(i).M_yd = 0
        'Schaft
        SrListe(i).TFKSchaft = CStr(dd_TFKSchaft.SelectedItem)
        'Kopf
        SrListe(i).TFKKopf = CStr(dd_TFKKopf.SelectedItem)
        'TFK Schaft
        If IsNumeric(txt_TFKSchaft.Text) = True Then
            ' CInt rounds the entered value to an Integer before the lookup, and the Kopf value
            ' below is handled the same way.
            SrListe(i).xf1k = Get_xf1kNagel(CInt(Val(TextWithDecimalPoint(txt_TFKSchaft.Text))))
        Else
            SrListe(i).xf1k = 0
        End If
        'TFK Kopf
        If IsNumeric(txt_TFKKopf.Text) = True Then
            SrListe(i).xf2k = Get_xf2kNagel(CInt(Val(TextWithDecimalPoint(txt_TFKKopf.Text))))
        Else
            SrListe(i).xf2k = 0
        End If
        SrListe(i).VM_Node = NeuerVM
        SrListe(i).VM_Rund = opt71A.Checked
        NeuerVM.Tag = UBound(SrListe)
        ShowMyMessage(10301, NeuerVM.FullPath)

        ' Runs btn_P05's Click handler as if pressed, only after the new record is complete.
        btn_P05.PerformClick()
        NeuerVM.EnsureVisible()
    End Sub

#End Region

End Class
