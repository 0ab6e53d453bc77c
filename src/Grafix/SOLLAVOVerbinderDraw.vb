' Draws one connector figure as a filled outline in a single colour: an upper anchor, a rod, a
' lower anchor plate and a threaded screw with a pointed tip. The abstract base fixes the Draw
' signature. SOLLAVOVerbinderDraw_VB100 builds the shape from fixed coordinates in a local frame
' whose origin is the lower end of the anchor plate, with the rod above it (negative y) and the
' screw below it. Draw sets translate, scale and rotate on the passed Graphics, fills every part
' with one brush and then resets the transform.
Namespace Grafix

#Region "Exakte zhc Verbindung"

    ''' <summary>
    ''' Subclasses get a Graphics, an anchor point, a uniform scale, an extra factor for the local y
    ''' direction only, a rotation passed on to RotateTransform (degrees) and the fill colour.
    ''' </summary>
    Public MustInherit Class SOLLAVOVerbinderDraw
        'in der Zeichnung werden einzementierte schrauben darunterliegend

        Public MustOverride Sub Draw(ByVal Graphics As Graphics, ByVal Zeichenpunkt As PointF, ByVal Scale As Single, ByVal ScaleLenght As Single, ByVal Winkel As Single, ByVal Farbe As Color)

    End Class


    Public Class SOLLAVOVerbinderDraw_VB100
        Inherits SOLLAVOVerbinderDraw

        ''' <summary>
        ''' Set from the arguments at the start of each Draw; the drawing itself goes only through
        ''' _gfx.
        ''' </summary>
        Dim _gfx As Graphics
        Dim _scaleGlobal As Single
        Dim _scaleY As Single  'direction y achse
        Dim _angle As Single
        Dim _location As PointF


        ''' <summary>
        ''' Every shape is filled with the same brush, so overlapping parts merge into one
        ''' silhouette; only the outer outline is visible.
        ''' </summary>
        Public Overrides Sub Draw(ByVal Graphics As Graphics, ByVal Zeichenpunkt As PointF, ByVal Scale As Single, ByVal ScaleLenght As Single, ByVal Winkel As Single, ByVal Farbe As Color)

            _gfx = Graphics
            _scaleGlobal = Scale
            _scaleY = ScaleLenght
            _location = Zeichenpunkt
            _angle = Winkel
            _gfx.SmoothingMode = Drawing2D.SmoothingMode.HighQuality

            ' With GDI+'s default prepend order these calls combine so that each local point is
            ' first rotated by Winkel, then scaled (x by Scale, y by ScaleLenght*Scale), then
            ' moved to Zeichenpunkt. For example, Scale 2, ScaleLenght 1.5 and Winkel 0 map local
            ' (0, 10) to Zeichenpunkt + (0, 30).
            _gfx.TranslateTransform(Zeichenpunkt.X, Zeichenpunkt.Y)
            _gfx.ScaleTransform(Scale, ScaleLenght * Scale)
            _gfx.RotateTransform(Winkel)


            Dim BrushInnen As New SolidBrush(Farbe)

            ' polyPunkte is reused for four closed five-point outlines, and punkte_Rand_1 holds
            ' the eight points of one thread tooth.
            Dim polyPunkte(4) As PointF
            Dim punktschraubenobere(3) As PointF

            Dim punkte_Rand_1(7) As PointF

            ' Starting at y = -53.9 makes the lower anchor plate end exactly at y = 0 (-53.9 +
            ' 52.3 + 1.6), so Zeichenpunkt marks the top of the screw part.
            Dim ypositionverbinder As Single = -53.9

            Dim startXPos As Single = -6
            Dim startYPos As Single = ypositionverbinder

            ' The upper anchor block is 8 wide and centred on x = 0 (-4 to 4); the trapezoid below
            ' widens it to the full 12 units (-6 to 6).
            _gfx.FillRectangle(BrushInnen, startXPos + 2, startYPos, 8, 5) 'oberer anker die breite halbe

            polyPunkte(0).X = startXPos + 2
            polyPunkte(0).Y = startYPos + 5
            polyPunkte(1).X = startXPos
            polyPunkte(1).Y = startYPos + 6
            polyPunkte(2).X = startXPos + 12
            polyPunkte(2).Y = startYPos + 6
            polyPunkte(3).X = startXPos + 10
            polyPunkte(3).Y = startYPos + 5
            polyPunkte(4).X = polyPunkte(0).X
            polyPunkte(4).Y = polyPunkte(0).Y

            _gfx.FillPolygon(BrushInnen, polyPunkte)

            _gfx.FillRectangle(BrushInnen, startXPos, startYPos + 6, 12, 1) 'oberer anker die breite

            ' The rod is 6.1 wide and centred (-3.05 to 3.05), running from y = -46.9 down to the
            ' lower plate at y = -1.6.
            _gfx.FillRectangle(BrushInnen, startXPos + 2.95F, startYPos + 7, 6.1F, 45.3F)  'stangebreite schrauben

            _gfx.FillRectangle(BrushInnen, startXPos, startYPos + 52.3F, 12, 1.6F) 'unterer anker die breite
            ' Under the lower plate this trapezoid narrows from 12 to 6 units over 2 units,
            ' reaching y = 0.4 where the 6-wide block starts.
            polyPunkte(0).X = startXPos
            polyPunkte(0).Y = startYPos + 52.3
            polyPunkte(1).X = startXPos + 3
            polyPunkte(1).Y = polyPunkte(0).Y + 2
            polyPunkte(2).X = startXPos + 9
            polyPunkte(2).Y = polyPunkte(1).Y
            polyPunkte(3).X = startXPos + 12
            polyPunkte(3).Y = polyPunkte(0).Y
            polyPunkte(4).X = polyPunkte(0).X
            polyPunkte(4).Y = polyPunkte(0).Y

            _gfx.FillPolygon(BrushInnen, polyPunkte)

            _gfx.FillRectangle(BrushInnen, startXPos + 3, startYPos + 54.3F, 6, 5)  'scheiteltrapez

            ' Narrows from 6 to 4.3 units (x -2.15 to 2.15) between y = 5.4 and 7.4, the core
            ' width at which the thread starts.
            polyPunkte(0).X = startXPos + 3
            polyPunkte(0).Y = startYPos + 59.3
            polyPunkte(1).X = polyPunkte(0).X + 0.85
            polyPunkte(1).Y = polyPunkte(0).Y + 2
            polyPunkte(2).X = polyPunkte(0).X + 5.15
            polyPunkte(2).Y = polyPunkte(1).Y
            polyPunkte(3).X = startXPos + 9
            polyPunkte(3).Y = polyPunkte(0).Y
            polyPunkte(4).X = polyPunkte(0).X
            polyPunkte(4).Y = polyPunkte(0).Y

            _gfx.FillPolygon(BrushInnen, polyPunkte)  'scheiteltrapez

            ' Moves the start to x = -2.15, y = 7.0, the left edge of the thread core; the
            ' triangle drawn next bridges to the first tooth.
            startXPos += 3.85
            startYPos += 60.9

            punktschraubenobere(0).X = startXPos
            punktschraubenobere(0).Y = startYPos
            punktschraubenobere(1).X = startXPos
            punktschraubenobere(1).Y = punktschraubenobere(0).Y + 2
            punktschraubenobere(2).X = punktschraubenobere(0).X + 4.3
            punktschraubenobere(2).Y = punktschraubenobere(0).Y
            punktschraubenobere(3).X = punktschraubenobere(0).X
            punktschraubenobere(3).Y = punktschraubenobere(0).Y

            _gfx.FillPolygon(BrushInnen, punktschraubenobere)

            ' Teeth start from the right core edge at x = 2.15.
            startXPos += 4.3


            ' 22 teeth are spaced 3.9 units apart, the first at y = 7.0 and the last at y = 88.9.
            ' Each tooth spans 5.2 units in y, so neighbours overlap into a continuous thread
            ' reaching 5.8 left and 1.5 right of the start point.
            For i = 0 To 21  'alle schrauben
                punkte_Rand_1(0).X = startXPos
                punkte_Rand_1(0).Y = startYPos + (i * 3.9)
                punkte_Rand_1(1).X = punkte_Rand_1(0).X - 5.8
                punkte_Rand_1(1).Y = punkte_Rand_1(0).Y + 2.1
                punkte_Rand_1(2).X = punkte_Rand_1(0).X - 4.3
                punkte_Rand_1(2).Y = punkte_Rand_1(0).Y + 2.9
                punkte_Rand_1(3).X = punkte_Rand_1(0).X - 4.3
                punkte_Rand_1(3).Y = punkte_Rand_1(0).Y + 5.2
                punkte_Rand_1(4).X = punkte_Rand_1(0).X
                punkte_Rand_1(4).Y = punkte_Rand_1(0).Y + 3.6
                punkte_Rand_1(5).X = punkte_Rand_1(0).X
                punkte_Rand_1(5).Y = punkte_Rand_1(0).Y + 0.9
                punkte_Rand_1(6).X = punkte_Rand_1(0).X + 1.5
                punkte_Rand_1(6).Y = punkte_Rand_1(0).Y + 0.8
                punkte_Rand_1(7).X = punkte_Rand_1(0).X
                punkte_Rand_1(7).Y = punkte_Rand_1(0).Y

                _gfx.FillPolygon(BrushInnen, punkte_Rand_1)
            Next


            ' The tip reuses points 3 and 4 of the last tooth (x -2.15, y 94.1 and x 2.15, y 92.5)
            ' and closes 7.9 units below point 3 in a 0.4-wide point at about y = 102.
            polyPunkte(0) = punkte_Rand_1(3)
            polyPunkte(1).X = -0.2
            polyPunkte(1).Y = punkte_Rand_1(3).Y + 7.9
            polyPunkte(2).X = 0.2
            polyPunkte(2).Y = punkte_Rand_1(3).Y + 7.9
            polyPunkte(3) = punkte_Rand_1(4)
            polyPunkte(4) = polyPunkte(0)

            _gfx.FillPolygon(BrushInnen, polyPunkte)
            ' Clears the whole world transform, including any the caller had set before Draw, so a
            ' caller drawing more afterwards has to set its own transform again.
            _gfx.ResetTransform()

            BrushInnen.Dispose()

        End Sub

    End Class

#End Region
End Namespace
