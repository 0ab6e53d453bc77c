''' <summary>
''' Interim (issue A): the printed report. Issue E builds it.
''' </summary>
Public Class Ausdruck

    Public Sub New(ByVal Form As MainForm)
    End Sub

    Public Sub PrintToPaper()
        Throw New NotImplementedException("issue E")
    End Sub

End Class
