''' <summary>
''' Opens the link label's own text as an address when clicked, and brings the form to the front
''' once it is shown.
''' </summary>
Public Class Frm_UpDate

    ''*
    ''* link zur update homepage öffnen
    ''*

Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
    Try
        System.Diagnostics.Process.Start(LinkLabel1.Text)
        ' Reached only when starting succeeded, so failures leave the link unvisited.
        LinkLabel1.LinkVisited = True
    Catch
        MsgBox("Internet connection error!", MsgBoxStyle.Exclamation)
    End Try
End Sub

Private Sub Frm_UpDate_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
    Me.BringToFront()   'set form to foreground
End Sub
End Class
