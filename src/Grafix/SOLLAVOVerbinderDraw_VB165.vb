' Draws a connector outline filled in one colour onto the caller's Graphics. It builds the shape
' in a local frame around the origin, in three parts: a head with flanges at the top, a straight
' shank, and a column of 32 overlapping tooth polygons ending in a narrow tip. Draw first stores
' its parameters in the fields and moves the Graphics to Zeichenpunkt, scales it and rotates it,
' so every later coordinate is in shape units. At the end it calls ResetTransform, which leaves
' the Graphics with the identity transform and not with whatever transform the caller had set.
Namespace Grafix
Public Class SOLLAVOVerbinderDraw_VB165
    Inherits SOLLAVOVerbinderDraw

    Private _gfx As System.Drawing.Graphics
    Private _scaleGlobal As Single
    Private _scaleY As Single
    Private _angle As Single
    Private _location As PointF
    Overrides Sub Draw(ByVal Graphics As System.Drawing.Graphics, ByVal Zeichenpunkt As System.Drawing.PointF, ByVal Scale As Single, ByVal ScaleLenght As Single, ByVal Winkel As Single, ByVal Farbe As System.Drawing.Color)
        _gfx = Graphics
        _scaleGlobal = Scale
        _scaleY = ScaleLenght
        _location = Zeichenpunkt
        _angle = Winkel

        _gfx.SmoothingMode = Drawing2D.SmoothingMode.HighQuality

        ' vorgabe zeichenpunkt, skalierung, Drehungswinkel, Farbe

        _gfx.TranslateTransform(Zeichenpunkt.X, Zeichenpunkt.Y)

		' The vertical factor is ScaleLenght times Scale, so ScaleLenght stretches only the length
		' axis. For example, Scale 2 with ScaleLenght 1.5 gives x factor 2 and y factor 3. Each
		' call prepends, so points are rotated first, then scaled, then moved to Zeichenpunkt.
		_gfx.ScaleTransform(Scale, ScaleLenght * Scale)
        _gfx.RotateTransform(Winkel)

        Dim BrushColor As SolidBrush

		'brush color
        BrushColor = New SolidBrush(Farbe)

		'declarn of 5 screen coordinates
        Dim poly(4) As PointF
		Dim poly1(3) As PointF
		Dim poly2(7) As PointF
		Dim nx, ny As Single
		Dim k As Integer
		'32 Teeth and 31 intervals
		'height of each tooth is 3.9 mm

		nx = -6.0
        ' The shape is 12 units wide from nx, so x = -6 centres it on the origin. The top edge
        ' lies 53.9 units above the origin.
        ny = -53.9


        ' Head block, 8 wide from x -4 to 4.
        _gfx.FillRectangle(BrushColor, nx + 2, ny, 8, 5)

        ' Trapezoid that widens from the 8-wide head at ny+5 to the full 12 width at ny+6. The
        ' fifth point repeats the first to close the outline.
        poly(0).X = nx + 2
        poly(0).Y = ny + 5
        poly(1).X = nx
        poly(1).Y = ny + 6
        poly(2).X = nx + 12
        poly(2).Y = ny + 6
        poly(3).X = nx + 10
        poly(3).Y = ny + 5
        poly(4).X = poly(0).X
        poly(4).Y = poly(0).Y
        _gfx.FillPolygon(BrushColor, poly)

		_gfx.FillRectangle(BrushColor, nx, ny + 6, 12, 1)
		' Shank of width 6.1 at nx+2.95, which keeps it centred on x = 0 (2.95 + 6.1/2 = 6).
		_gfx.FillRectangle(BrushColor, nx + 2.95F, ny + 7, 6.1F, 45.3F)
		_gfx.FillRectangle(BrushColor, nx, ny + 52.3F, 12, 1.6F)
		' Taper from the 12-wide collar at ny+52.3 down to 6 wide at ny+54.3, where the lower body
		' begins.
		poly(0).X = nx
        poly(0).Y = ny + 52.3
        poly(1).X = nx + 3
        poly(1).Y = poly(0).Y + 2
        poly(2).X = nx + 9
        poly(2).Y = poly(1).Y
        poly(3).X = nx + 12
        poly(3).Y = poly(0).Y
        poly(4).X = poly(0).X
        poly(4).Y = poly(0).Y
        _gfx.FillPolygon(BrushColor, poly)
        _gfx.FillRectangle(BrushColor, nx + 3, ny + 54.3F, 6, 33)
        ' Narrows the 6-wide body to 4.3 wide (x offsets 0.85 to 5.15) over 2 units, ending at
        ' ny+89.3.
        poly(0).X = nx + 3
        poly(0).Y = ny + 87.3
        poly(1).X = poly(0).X + 0.85
        poly(1).Y = poly(0).Y + 2
        poly(2).X = poly(0).X + 5.15
        poly(2).Y = poly(0).Y + 2
        poly(3).X = nx + 9
        poly(3).Y = poly(0).Y
        poly(4).X = poly(0).X
        poly(4).Y = poly(0).Y
        _gfx.FillPolygon(BrushColor, poly)
        ' annähernd spitze des Zackens


		nx = nx + 3.85
        ' This moves the origin of the teeth to x = -2.15 and y = 35 (-53.9 + 88.9), just below
        ' the narrowing.
        ny = ny + 88.9
		
		' Right triangle with its vertical edge at x -2.15 and its point at x 2.15. It starts the
		' tooth profile.
		poly1(0).X = nx
        poly1(0).Y = ny
        poly1(1).X = nx
        poly1(1).Y = poly1(0).Y + 2
        poly1(2).X = poly1(0).X + 4.3
        poly1(2).Y = poly1(0).Y
        poly1(3).X = poly1(0).X
        poly1(3).Y = poly1(0).Y
        _gfx.FillPolygon(BrushColor, poly1)
		
		'first tooth
		nx = nx + 4.3
		'All triangles
        For k = 0 To 31
            poly2(0).X = nx
            poly2(0).Y = ny + k * 3.9
			poly2(1).X = poly2(0).X - 5.8
            poly2(1).Y = poly2(0).Y + 2.1
			poly2(2).X = poly2(0).X - 4.3
            poly2(2).Y = poly2(0).Y + 2.9
			poly2(3).X = poly2(0).X - 4.3
			poly2(3).Y = poly2(0).Y + 5.2
			poly2(4).X = poly2(0).X
			poly2(4).Y = poly2(0).Y + 3.6
			poly2(5).X = poly2(0).X
			poly2(5).Y = poly2(0).Y + 0.9
			poly2(6).X = poly2(0).X + 1.5
			poly2(6).Y = poly2(0).Y + 0.8
			poly2(7).X = poly2(0).X
			poly2(7).Y = poly2(0).Y
			_gfx.FillPolygon(BrushColor, poly2)
		Next
		'last triangle
		poly(0) = poly2(3)
		poly(1).X = -0.2
		poly(1).Y = poly2(3).Y + 7.9
		poly(2).X = 0.2
		poly(2).Y = poly2(3).Y + 7.9
		poly(3) = poly2(4)
		poly(4) = poly(0)
        _gfx.FillPolygon(BrushColor, poly)


        ' Reset states
        _gfx.ResetTransform()
        BrushColor.Dispose()


    End Sub
End Class
End Namespace
