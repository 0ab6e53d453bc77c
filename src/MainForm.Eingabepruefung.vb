Partial Public Class MainForm

    ''' <summary>
    ''' Validating handler of the System text boxes: a non-numeric entry is refused and keeps the
    ''' focus; otherwise the System values go into HbvTraeger as on leaving the System tab.
    ''' </summary>
    Private Sub Validate_SystemTab(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) _
        Handles Tbx_System_Stuetzweite.Validating, Tbx_System_Achsabstand.Validating, Tbx_System_Schalungsdicke.Validating, _
                Tbx_System_Schalungswichte.Validating, Tbx_System_Holzwichte.Validating, Tbx_System_Balkenbreite.Validating, _
                Tbx_System_Balkenhoehe.Validating, Tbx_System_Radius.Validating, Tbx_System_Plattendicke.Validating, _
                Tbx_System_Innenlager1.Validating, Tbx_System_Innenlager2.Validating

        If Not IsNumeric(CType(sender, TextBox).Text) Then
            MsgBox(Sprache.EM_NotNumeric, 64)
            e.Cancel = True
            Exit Sub
        End If
        If FlagInitialized = False Then Exit Sub
        TabPage_System_Leave(sender, e)

    End Sub

End Class
