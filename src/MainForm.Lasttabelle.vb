Partial Public Class MainForm

    ''' <summary>
    ''' Removes the load row of the current cell. Row 0, the self-weight, and the empty new row
    ''' stay. The current cell goes to the row that takes the removed one's place (Mono's grid left
    ''' it past the rows). The rows are renumbered, the load cases rebuilt and the sketch redrawn.
    ''' </summary>
    Private Sub btn_Belastung_ZeileLoeschen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_Belastung_ZeileLoeschen.Click
        Dim zeile As DataGridViewRow = DataGridView_Belastung.CurrentRow
        If zeile Is Nothing OrElse zeile.Index = 0 OrElse zeile.IsNewRow Then Exit Sub

        Dim zeilenIndex As Integer = zeile.Index, spalte As Integer = DataGridView_Belastung.CurrentCell.ColumnIndex
        DataGridView_Belastung.Rows.Remove(zeile)
        DataGridView_Belastung.CurrentCell = DataGridView_Belastung.Rows(zeilenIndex).Cells(spalte)
        For Each r As DataGridViewRow In DataGridView_Belastung.Rows
            If Not r.IsNewRow Then r.Cells(0).Value = r.Index + 1
        Next

        AktualisiereLastfaelle()
        PicBox_Belastung.Refresh()
    End Sub

    ''' <summary>
    ''' A category chosen in a row gives that row the ψ0, ψ1 and ψ2 of the category (the row of
    ''' the norm's table numbered by the category code, as TabPage_Belastung_Enter reads it). They
    ''' may be typed over afterwards.
    ''' </summary>
    Private Sub DataGridView_Belastung_CellValueChanged(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles DataGridView_Belastung.CellValueChanged
        If e.ColumnIndex <> 6 OrElse e.RowIndex < 0 Then Exit Sub
        Dim zeile As DataGridViewRow = DataGridView_Belastung.Rows(e.RowIndex)
        If zeile.Cells(6).Value Is Nothing Then Exit Sub
        Dim kategorie As DataRow = Lastbeiwerte.Tables(Cbx_Belastung_Normauswahl.Text).Rows(CInt(zeile.Cells(6).Value.ToString.Substring(0, 2)))
        zeile.Cells(7).Value = kategorie("psi0")
        zeile.Cells(8).Value = kategorie("psi1")
        zeile.Cells(9).Value = kategorie("psi2")
    End Sub

End Class
