''' <summary>
''' Interim (issue A): name, version and copyright. Issue H shows them.
''' </summary>
Public Class InfoCopyrights
    Inherits Form

    Public Sub New()
        Throw New NotImplementedException("issue H")
    End Sub

End Class
