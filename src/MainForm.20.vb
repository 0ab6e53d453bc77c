Partial Public Class MainForm

    ''' <summary>
    ''' Removes the load row of the current cell. Row 0, the self-weight, and the empty new row
    ''' stay. The rows are renumbered, the load cases rebuilt from the grid and the sketch redrawn.
    ''' </summary>
    Private Sub btn_Belastung_ZeileLoeschen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_Belastung_ZeileLoeschen.Click
        Dim zeile As DataGridViewRow = DataGridView_Belastung.CurrentRow
        If zeile Is Nothing OrElse zeile.Index = 0 OrElse zeile.IsNewRow Then Exit Sub

        DataGridView_Belastung.Rows.Remove(zeile)
        For Each r As DataGridViewRow In DataGridView_Belastung.Rows
            If Not r.IsNewRow Then r.Cells(0).Value = r.Index + 1
        Next

        AktualisiereLastfaelle()
        PicBox_Belastung.Refresh()
    End Sub

End Class
