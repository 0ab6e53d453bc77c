Namespace Grafix
    ''' <summary>
    ''' Interim (issue A): the load sketch of the Belastung tab. Issue D draws it.
    ''' </summary>
    Public Class LoadsDraw

        Public Sub Draw(ByVal Hbv As HbvTraeger, ByVal TargetPicSize As Size, ByVal Graphics As Graphics)
            Throw New NotImplementedException("issue D")
        End Sub

    End Class
End Namespace
