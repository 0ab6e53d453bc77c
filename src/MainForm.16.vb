''' <summary>
''' Interim (issue A): the MainForm Subs that MainForm calls and nothing defines. Issue G writes
''' the checks.
''' </summary>
Partial Public Class MainForm

    Private Sub Brandschutznachweis()
        Throw New NotImplementedException("issue G")
    End Sub

    Private Sub RefreshStahlbetonNachweis()
        Throw New NotImplementedException("issue G")
    End Sub

End Class
