''' <summary>
''' Interim (issue A): the MainForm Subs that MainForm calls and nothing defines. Issue B writes
''' the start-up ones, issue C Validate_SystemTab.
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

    Private Sub Validate_SystemTab(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs)
        Throw New NotImplementedException("issue C")
    End Sub

End Class
