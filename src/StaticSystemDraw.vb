''' <summary>
''' Draws the static system in elevation: slab over beam along the span, filled supports A and C at
''' the ends, and the span in metres. Optional inner supports B1 and B2 appear as outlined
''' triangles, each dimensioned from A. When shoring is present, two red marks are drawn at the
''' thirds of the span and the caller's text is written top-left. The scale fits 90 % of the width
''' to the span and half the height to the total depth plus 10. A span of 0 on the passed HbvTraeger
''' is replaced by 1, which changes the caller's object.
''' </summary>
Public Class StaticSystemDraw
	Public Sub Draw(ByVal HBV As HbvTraeger, ByVal TargetPicSize As Size, ByVal Graphics As Graphics, ByVal String_Abspriessung As String)

        Dim stift As Pen
        Dim brush_grau, brush_holz, brush_beton, brushblau, brushrot As Brush
		Dim scale, scalex, scaley As Double
        Dim Hargin, Vargin As Integer
        Dim cfont As Font
        Dim virgin, Balkonergaenzung As Pen
        Dim TO1 As Integer
        Dim TR1() As Point
        Dim p1_head As System.Drawing.Drawing2D.GraphicsPath
        Dim K1_Lager As Integer
        Dim TR2() As Point
        Dim p1_Lager As System.Drawing.Drawing2D.GraphicsPath
		Dim LagerP() As Point
		Dim Ersatzstab As System.Drawing.Drawing2D.GraphicsPath
		Dim Abspriessung As Double
		Dim merkx, merky As Integer
		Dim GraphWS As Graphics
		Dim t As MaszLinie

		GraphWS = Graphics
		GraphWS.TextRenderingHint = Drawing.Text.TextRenderingHint.ClearTypeGridFit
        GraphWS.Clear(Color.White)

        brush_holz = New SolidBrush(Color.BurlyWood)
        brush_beton = New SolidBrush(Color.Black)
        brush_grau = New SolidBrush(Color.Gray)
        stift = New Pen(Color.Black)
		virgin = New Pen(Color.Blue)
		Balkonergaenzung = New Pen(Color.Blue, 2)
		brushrot = New Drawing2D.HatchBrush(Drawing2D.HatchStyle.Vertical, Color.Red, Color.Transparent)
		brushblau = New Drawing2D.HatchBrush(Drawing2D.HatchStyle.Vertical, Color.Blue, Color.Transparent)


		cfont = New Font("Arial", 7)
		t = New MaszLinie
		ReDim TR1(2)
		ReDim TR2(2)
		Dim PUnkt1Beton As Point

		If HBV.Stuetzweite = 0 Then
			HBV.Stuetzweite = 1
		End If

		' For example, a 600x300 picture with span 6000 and depth 120 + 20 + 240 + 10 gives scalex
		' 0.09 and scaley 0.385, so scale is 0.09.
		scalex = (TargetPicSize.Width - TargetPicSize.Width / 10) / HBV.Stuetzweite
		scaley = (TargetPicSize.Height / 2) / (HBV.BetonPlatte.Plattendicke + HBV.Schalungsdicke + HBV.Holzbalken.Balkenhoehe + 10)

		scale = Math.Min(scalex, scaley)

		' The left margin is 1/20 of the width, so the span ends at most at 95 %. The top lies at
		' one third of the height.
		PUnkt1Beton.X = CInt(TargetPicSize.Width / 20)
		PUnkt1Beton.Y = CInt(TargetPicSize.Height / 3)


		GraphWS.DrawRectangle(stift, PUnkt1Beton.X, PUnkt1Beton.Y, CInt(scale * HBV.Stuetzweite), CInt(scale * HBV.BetonPlatte.Plattendicke))
		GraphWS.FillRectangle(brush_grau, PUnkt1Beton.X + 1, PUnkt1Beton.Y + 1, CInt(scale * HBV.Stuetzweite) - 1, CInt(scale * HBV.BetonPlatte.Plattendicke) - 1)

		' The beam starts below the slab plus the formwork thickness. The formwork itself is not
		' drawn and shows as a white gap.
		GraphWS.DrawRectangle(stift, PUnkt1Beton.X, CInt(PUnkt1Beton.Y + scale * (HBV.BetonPlatte.Plattendicke + HBV.Schalungsdicke)), CInt(scale * HBV.Stuetzweite), CInt(scale * HBV.Holzbalken.Balkenhoehe))
		GraphWS.FillRectangle(brush_holz, PUnkt1Beton.X + 1, CInt(PUnkt1Beton.Y + scale * (HBV.BetonPlatte.Plattendicke + HBV.Schalungsdicke) + 1), CInt(scale * HBV.Stuetzweite) - 1, CInt(scale * HBV.Holzbalken.Balkenhoehe) - 1)


		ReDim LagerP(3)
		Hargin = PUnkt1Beton.X
		Vargin = PUnkt1Beton.Y


		' Beam bottom in pixels plus 1, so the support apexes sit just below the beam.
		K1_Lager = CInt(scale * (HBV.BetonPlatte.Plattendicke + HBV.Schalungsdicke + HBV.Holzbalken.Balkenhoehe)) + 1
		TO1 = CInt(scale * HBV.Stuetzweite)

		p1_head = New System.Drawing.Drawing2D.GraphicsPath
		p1_Lager = New System.Drawing.Drawing2D.GraphicsPath
		Ersatzstab = New System.Drawing.Drawing2D.GraphicsPath

		'lager 1
		TR1(0).X = Hargin
		' Each end support is a triangle 12 px wide and 8 px high with its apex at the beam
		' bottom. The path is left open, so DrawPath strokes two sides and FillPath fills the
		' whole triangle.
		TR1(0).Y = Vargin + K1_Lager
		TR1(1).X = Hargin - 6
		TR1(1).Y = Vargin + K1_Lager + 8
		TR1(2).X = Hargin + 6
		TR1(2).Y = Vargin + K1_Lager + 8


		'lager 2
		TR2(0).X = Hargin + TO1
		TR2(0).Y = Vargin + K1_Lager
		TR2(1).X = Hargin + TO1 - 6
		TR2(1).Y = Vargin + K1_Lager + 8
		TR2(2).X = Hargin + TO1 + 6
		TR2(2).Y = Vargin + K1_Lager + 8


		p1_head.AddLines(TR1)
		p1_Lager.AddLines(TR2)

		GraphWS.DrawPath(stift, p1_head)
		GraphWS.FillPath(brush_beton, p1_head)

		GraphWS.DrawPath(stift, p1_Lager)
		GraphWS.FillPath(brush_beton, p1_Lager)

		' The label divides the span by 1000 with two decimals, so 6000 shows as "6.00 m". The
		' decimal separator follows the current culture.
		MaszLinie.show(GraphWS, cfont, Hargin, CInt(Vargin + scale * (HBV.BetonPlatte.Plattendicke + HBV.Schalungsdicke + HBV.Holzbalken.Balkenhoehe)), CInt(Hargin + scale * HBV.Stuetzweite), CInt(Vargin + scale * (HBV.BetonPlatte.Plattendicke + HBV.Schalungsdicke + HBV.Holzbalken.Balkenhoehe)), (HBV.Stuetzweite / 1000).ToString("0.00") + " m", MaszLinie.Place.Unten, 10, Color.Black)
		GraphWS.DrawString("A", cfont, Brushes.Black, CSng(Hargin), CSng(Vargin + scale * (HBV.BetonPlatte.Plattendicke + HBV.Schalungsdicke + HBV.Holzbalken.Balkenhoehe) + 10))
		GraphWS.DrawString("C", cfont, Brushes.Black, CSng(Hargin + scale * HBV.Stuetzweite), CSng(Vargin + scale * (HBV.BetonPlatte.Plattendicke + HBV.Schalungsdicke + HBV.Holzbalken.Balkenhoehe) + 10))
		' Inner supports are 16 px wide and closed back to the apex. They are only stroked, not
		' filled, which sets them apart from the end supports.
		If HBV.InnenLager1.Lager_Existiert = True Then
			Array.Clear(LagerP, 0, LagerP.Length)
			LagerP(0).X = Hargin + CInt(scale * HBV.InnenLager1.LagerPosition)
			LagerP(0).Y = Vargin + K1_Lager
			LagerP(1).X = LagerP(0).X - 8
			LagerP(1).Y = LagerP(0).Y + 8
			LagerP(2).X = LagerP(0).X + 8
			LagerP(2).Y = LagerP(0).Y + 8
			LagerP(3).X = LagerP(0).X
			LagerP(3).Y = LagerP(0).Y
			Ersatzstab.AddLines(LagerP)
			GraphWS.DrawPath(stift, Ersatzstab)
			' The dimension runs from the apex of A to the apex of B1. B2 uses offset 60 instead
			' of 30 so that the two dimension lines stack.
			MaszLinie.show(GraphWS, cfont, TR1(0).X, TR1(0).Y, LagerP(0).X, LagerP(0).Y, (HBV.InnenLager1.LagerPosition / 1000).ToString("0.00") + " m", MaszLinie.Place.Unten, 30, Color.Black)
			GraphWS.DrawString("B1", cfont, Brushes.Black, CSng(Hargin + scale * HBV.InnenLager1.LagerPosition), CSng(Vargin + scale * (HBV.BetonPlatte.Plattendicke + HBV.Schalungsdicke + HBV.Holzbalken.Balkenhoehe) + 10))

		End If


		If HBV.InnenLager2.Lager_Existiert = True Then
			Array.Clear(LagerP, 0, LagerP.Length)
			Ersatzstab.Dispose()
			' AddLines continues the current figure. If the B1 path were reused, it would join
			' B1's last point to B2's apex with a line along the beam bottom and redraw B1.
			Ersatzstab = New System.Drawing.Drawing2D.GraphicsPath 'neuer Graphics Path notwendig, da sonst Exx
			LagerP(0).X = Hargin + CInt(scale * HBV.InnenLager2.LagerPosition)
			LagerP(0).Y = Vargin + K1_Lager
			LagerP(1).X = LagerP(0).X - 8
			LagerP(1).Y = LagerP(0).Y + 8
			LagerP(2).X = LagerP(0).X + 8
			LagerP(2).Y = LagerP(0).Y + 8
			LagerP(3).X = LagerP(0).X
			LagerP(3).Y = LagerP(0).Y
			Ersatzstab.AddLines(LagerP)
			GraphWS.DrawPath(stift, Ersatzstab)
			MaszLinie.show(GraphWS, cfont, TR1(0).X, TR1(0).Y, LagerP(0).X, LagerP(0).Y, (HBV.InnenLager2.LagerPosition / 1000).ToString("0.00") + " m", MaszLinie.Place.Unten, 60, Color.Black)
			GraphWS.DrawString("B2", cfont, Brushes.Black, CSng(Hargin + scale * HBV.InnenLager2.LagerPosition), CSng(Vargin + scale * (HBV.BetonPlatte.Plattendicke + HBV.Schalungsdicke + HBV.Holzbalken.Balkenhoehe) + 10))

		End If


        ' One third of the span in pixels. With i = 0 and 1, the marks fall at 1/3 and 2/3 of the
        ' span; for example, a 540 px span puts them 180 and 360 px from A.
        Abspriessung = (scale * HBV.Stuetzweite / 3)
        merkx = Hargin + CInt(Abspriessung)
        merky = Vargin + CInt(scale * (HBV.BetonPlatte.Plattendicke + HBV.Schalungsdicke + HBV.Holzbalken.Balkenhoehe))

		If HBV.AbspriessungVorhanden = True Then

			Using rotStift As New Pen(Color.Red, 6)
			For i As Integer = 0 To 1
				' Each mark is an inverted V drawn with a 6 px red pen, reaching 12 px down and 8
				' px to each side of the beam bottom.
				GraphWS.DrawLine(rotStift, merkx + CInt(i * Abspriessung), merky, merkx + CInt(i * Abspriessung - 8), merky + 12)
                GraphWS.DrawLine(rotStift, merkx + CInt(i * Abspriessung), merky, merkx + CInt(i * Abspriessung + 8), merky + 12)

            Next
			End Using

			' The shoring text is placed at the picture's top-left corner, 5 px down.
			merkx = 0
			merky = 0
			Using fontAbspriessung As New System.Drawing.Font("Arial", 10, FontStyle.Bold)
				GraphWS.DrawString(String_Abspriessung, fontAbspriessung, Brushes.Red, merkx, merky + 5)
			End Using

		End If


		brush_holz.Dispose()
		brush_beton.Dispose()
		brush_grau.Dispose()
		brushrot.Dispose()
		brushblau.Dispose()
		stift.Dispose()
		virgin.Dispose()
		Balkonergaenzung.Dispose()
		cfont.Dispose()
		p1_head.Dispose()
		p1_Lager.Dispose()
		' This disposes the last path instance; when B2 exists, the B1 path was already disposed
		' before being replaced.
		Ersatzstab.Dispose()

	End Sub


End Class
