''' <summary>
''' Interim (issue A): a curve along the beam. Issue D draws it.
''' </summary>
Public Class CurveSketching
    Inherits UserControl

    Public ReadOnly PicBoxCurve As New PictureBox
    Public Property Caption As String
    Public Property Curve As Double()
    Public Property CurveRange As Double
    Public Property Unit As String
    Public Property UnitFactor As Double
    Public Property TrackIndex As Integer
    Public Property Deckungslinie As Single()
    Public Property DeckungslinieEnable As Boolean
    Public Property ExtrempunkteEnabe As Boolean
    Public Property PolygonColor As Color
    Public Property PolygonColorDeckung As Color
    Public Property StartYFaktor As Single

    Public Sub CalcTurningPoints()
        Throw New NotImplementedException("issue D")
    End Sub

    Public Function CreatePrintGraphic(ByVal Size As Size) As Image
        Throw New NotImplementedException("issue D")
    End Function

End Class
