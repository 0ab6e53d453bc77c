''' <summary>
''' Interim (issue A): the MainForm Subs that MainForm calls and nothing defines. Issue C writes
''' Validate_SystemTab.
''' </summary>
Partial Public Class MainForm

    Private Sub Validate_SystemTab(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs)
        Throw New NotImplementedException("issue C")
    End Sub

End Class
