''' <summary>
''' Interim (issue A): DXF export of the connector cross-section. Issue F writes it.
''' </summary>
Public Class DxfExport

    Public Sub ExportVerbinderQuerschnitt(ByVal Hbv As HbvTraeger, ByVal FileName As String)
        Throw New NotImplementedException("issue F")
    End Sub

End Class
