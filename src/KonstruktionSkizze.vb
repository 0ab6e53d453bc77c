''' <summary>
''' Interim (issue A): the A3 construction sketch. Issue E builds it.
''' </summary>
Public Class KonstruktionSkizze

    Public Sub New(ByVal Form As MainForm)
    End Sub

    Public Sub PrintToPaper()
        Throw New NotImplementedException("issue E")
    End Sub

End Class
