''' <summary>
''' Notice form whose only handled event, the OK click, closes it.
''' </summary>
Public Class Frm_HinweisBrandschutz

    Private Sub Btn_OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_OK.Click
        Me.Close()
    End Sub
End Class
