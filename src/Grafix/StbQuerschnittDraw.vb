' Draws the composite cross-section as three stacked rectangles. A grey concrete slab sits on top,
' a brown formwork layer of the same width lies under it, and a timber beam is centred beneath
' that. Hargin and Vargin start at the slab's top-left corner and are moved to the beam's corner,
' so drawing order matters. A span of 0 on the passed HbvTraeger is replaced by 1, which changes
' the caller's object.
Namespace Grafix
Public Class StbQuerschnittDraw

    Public Sub Draw(ByVal HBV As HbvTraeger, ByVal TargetPicSize As Size, ByVal Graphics As Graphics)

        Dim Graph As Graphics = Graphics
        Dim stift As Pen
        Dim brush_grau, brush_holz, brush_beton As Brush
        Dim scale As Double
        Dim Hargin, Vargin As Integer
        Dim cfont As Font
        Dim Punkt1Beton As Point
        Dim schbrush As Brush

        Dim t As MaszLinie


        Graph.TextRenderingHint = Drawing.Text.TextRenderingHint.ClearTypeGridFit
        Graph.Clear(Color.White)


        brush_holz = New SolidBrush(Color.BurlyWood)
        brush_beton = New SolidBrush(Color.Black)
        brush_grau = New SolidBrush(Color.Gray)
        schbrush = New SolidBrush(Color.SaddleBrown)
        stift = New Pen(Color.Black)
        cfont = New Font("Arial", 7)
        t = New MaszLinie

        If HBV.Stuetzweite = 0 Then
            HBV.Stuetzweite = 1
        End If

        ' The scale fits the slab width into 85 % of the width and the full depth into half the
        ' height. For example, in a 500x400 picture with width 1000 and depth 120 + 20 + 240, the
        ' factors are 0.425 and 0.526, so scale is 0.425.
        scale = Math.Min(0.85 * TargetPicSize.Width / HBV.BetonPlatte.EffPlattenbreite, 0.5 * TargetPicSize.Height / (HBV.BetonPlatte.Plattendicke + HBV.Holzbalken.Balkenhoehe + HBV.Schalungsdicke))

        ' Left edge that centres the slab horizontally. Each half is rounded separately by CInt.
        Punkt1Beton.X = CInt(TargetPicSize.Width / 2) - CInt(scale * HBV.BetonPlatte.EffPlattenbreite / 2)
		
		' The top edge is fixed at 70 px whatever the picture height.
		Punkt1Beton.Y = 70
		Hargin = Punkt1Beton.X
		Vargin = Punkt1Beton.Y

        Graph.DrawRectangle(stift, Hargin, Vargin, CInt(scale * HBV.BetonPlatte.EffPlattenbreite), CInt(scale * HBV.BetonPlatte.Plattendicke))
		' The fill is inset by 1 px so the black outline stays visible.
		Graph.FillRectangle(brush_grau, Hargin + 1, Vargin + 1, CInt(scale * HBV.BetonPlatte.EffPlattenbreite) - 1, CInt(scale * HBV.BetonPlatte.Plattendicke) - 1)

		MaszLinie.show(Graph, cfont, Hargin + scale * HBV.BetonPlatte.EffPlattenbreite, Vargin, Hargin + scale * HBV.BetonPlatte.EffPlattenbreite, Vargin + scale * HBV.BetonPlatte.Plattendicke, HBV.BetonPlatte.Plattendicke.ToString, MaszLinie.Place.Rechts, 10, Color.Black)


		' Formwork sits directly under the slab, across the full width.
		Graph.DrawRectangle(stift, Hargin, Vargin + CInt(scale * HBV.BetonPlatte.Plattendicke), CInt(scale * HBV.BetonPlatte.EffPlattenbreite), CInt(scale * HBV.Schalungsdicke))
		Graph.FillRectangle(schbrush, Hargin + 1, Vargin + 1 + CInt(scale * HBV.BetonPlatte.Plattendicke), CInt(scale * HBV.BetonPlatte.EffPlattenbreite) - 1, CInt(scale * HBV.Schalungsdicke) - 1)

		' Moves Hargin to the beam's left edge, centred under the slab, and Vargin to the bottom
		' of the formwork, which is the top of the beam.
		Hargin = Hargin + CInt(scale * HBV.BetonPlatte.EffPlattenbreite / 2 - scale * HBV.Holzbalken.Balkenbreite / 2)
		Vargin = Vargin + CInt(scale * (HBV.BetonPlatte.Plattendicke + HBV.Schalungsdicke))
		' With zero formwork thickness there is no layer to dimension, so no dimension line is
		' drawn.
		If Not HBV.Schalungsdicke = 0 Then
			MaszLinie.show(Graph, cfont, Hargin, Vargin - scale * HBV.Schalungsdicke, Hargin, Vargin, (HBV.Schalungsdicke).ToString, MaszLinie.Place.Links, 30, Color.Black)
		End If
		Graph.DrawRectangle(stift, Hargin, Vargin, CInt(scale * HBV.Holzbalken.Balkenbreite), CInt(scale * HBV.Holzbalken.Balkenhoehe))
		Graph.FillRectangle(brush_holz, Hargin + 1, Vargin + 1, CInt(scale * HBV.Holzbalken.Balkenbreite) - 1, CInt(scale * HBV.Holzbalken.Balkenhoehe) - 1)

		brush_holz.Dispose()
		brush_beton.Dispose()
		brush_grau.Dispose()
		schbrush.Dispose()
		stift.Dispose()
		cfont.Dispose()

	End Sub

End Class
End Namespace
