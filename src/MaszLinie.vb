''' <summary>
''' Interim (issue A): a dimension line. Issue D draws it.
''' </summary>
Public Class MaszLinie

    Public Enum Place
        Oben
        Unten
        Links
        Rechts
    End Enum

    Public Shared Sub show(ByVal g As Graphics, ByVal font As Font, ByVal x1 As Double, ByVal y1 As Double, ByVal x2 As Double, ByVal y2 As Double, ByVal text As String, ByVal place As Place, ByVal offset As Double, ByVal color As Color)
        Throw New NotImplementedException("issue D")
    End Sub

End Class
