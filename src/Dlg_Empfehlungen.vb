''' <summary>
''' Interim (issue A): the recommended deflection limits. Issue H shows them.
''' </summary>
Public Class Dlg_Empfehlungen
    Inherits Form

    Public Sub New(ByVal Empfehlungen As DataTable)
        Throw New NotImplementedException("issue H")
    End Sub

End Class
