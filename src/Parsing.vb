Imports System.Globalization

''' <summary>
''' Reads numbers and texts from controls and grid cells. A number may use "." or "," as its
''' decimal mark; empty text or Nothing gives 0.
''' </summary>
Public Module Parsing

    Public Function ParseDbl(ByVal Value As Object) As Double
        If Value Is Nothing OrElse TypeOf Value Is DBNull Then Return 0
        If TypeOf Value Is Double Then Return CDbl(Value)
        Dim text As String = Value.ToString.Trim.Replace(",", ".")
        If text = "" Then Return 0
        Return Double.Parse(text, NumberStyles.Float, CultureInfo.InvariantCulture)
    End Function

    Public Function ParseSng(ByVal Value As Object) As Single
        Return CSng(ParseDbl(Value))
    End Function

    Public Function ParseStr(ByVal Value As Object) As String
        If Value Is Nothing OrElse TypeOf Value Is DBNull Then Return ""
        Return Value.ToString
    End Function

    ''' <summary>
    ''' Turns the load-duration text of a grid cell back into its KLED, the inverse of the texts
    ''' the load tab writes. The SIA variable load is medium term; anything else, the SIA
    ''' permanent load included, is permanent.
    ''' </summary>
    Public Function CastKled(ByVal CellText As String, ByVal s_staendig As String, ByVal s_lang As String, ByVal s_mittel As String, ByVal s_kurz As String, ByVal s_sehr_kurz As String, ByVal s_VeraenderlicheLast As String) As Enums.KLED
        Select Case CellText
            Case s_lang : Return Enums.KLED.lang
            Case s_mittel, s_VeraenderlicheLast : Return Enums.KLED.mittel
            Case s_kurz : Return Enums.KLED.kurz
            Case s_sehr_kurz : Return Enums.KLED.sehr_kurz
            Case Else : Return Enums.KLED.staendig
        End Select
    End Function

End Module
