''' <summary>
''' Interim (issue A): the MainForm Subs that MainForm calls and nothing defines. Issue B writes
''' the start-up ones, issue G the checks.
''' </summary>
Partial Public Class MainForm

    Private Sub TextBoxInit()
        Throw New NotImplementedException("issue B")
    End Sub

    Private Sub NumericUpDownsInit()
        Throw New NotImplementedException("issue B")
    End Sub

    Private Sub SchubfugeInit()
        Throw New NotImplementedException("issue B")
    End Sub

    Private Sub InitDataGridViewBelastung()
        Throw New NotImplementedException("issue B")
    End Sub

    Private Sub TabPageSystemInit()
        Throw New NotImplementedException("issue B")
    End Sub

    Private Sub SeitenkopfInit()
        Throw New NotImplementedException("issue B")
    End Sub

    Private Sub InitSchallschutzCombos()
        Throw New NotImplementedException("issue B")
    End Sub

    Private Sub TrittschallschutzMatrixLaden()
        Throw New NotImplementedException("issue B")
    End Sub

    Private Sub Brandschutznachweis()
        Throw New NotImplementedException("issue G")
    End Sub

    Private Sub RefreshStahlbetonNachweis()
        Throw New NotImplementedException("issue G")
    End Sub

End Class
