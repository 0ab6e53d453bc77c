' Draws a to-scale cross-section of a 1000 mm wide strip: a gray slab band over a row of timber
' beams with rounded top corners, connector symbols on each beam, and labelled measures. Draw
' first derives one pixels-per-millimetre scale from the target size and the HbvTraeger depths,
' and every position after that is an origin plus scale times millimetres. The beams are laid out
' wider than the strip and centred on it. The overhang is then painted over with WhiteSmoke masks
' before the outline is redrawn. Draw writes back to HBV: Stuetzweite when it is zero, and
' RadiusDippelbaum when it is not below Balkenbreite.
Imports System.Data.OleDb
Imports System.Drawing
Imports BradaVan.Hbv.Enums
Imports System.Math
Imports System.Drawing.Text

Namespace Grafix
''' <summary>
''' Keeps no fields, so each Draw call repaints the whole surface from HBV alone.
''' </summary>
Public Class VerbinderQuerschnittDippelDraw


    ''' <summary>
    ''' Later steps overwrite earlier ones, so the order is fixed: outline and fill, beams,
    ''' connectors, masks, then measures. TargetPicSize should match the Graphics area, because the
    ''' centring and the masks are computed from it.
    ''' </summary>
    Public Sub Draw(ByVal HBV As HbvTraeger, ByVal TargetPicSize As Size, ByVal Graphics As Graphics)

        With Graphics
            .TextRenderingHint = Drawing.Text.TextRenderingHint.ClearTypeGridFit
            .Clear(Color.White)

            Dim BrushBauteil As New SolidBrush(Color.BurlyWood)

            Dim Brushbackground As New SolidBrush(Color.Gray)

            Dim PenLinien As New Pen(Color.Black)
            Dim PenLinien_dick As New Pen(Color.Black, 3)
            Dim WinkelFont As New Font("Arial", 7)

            ' The guard writes 1 into the caller's HBV, and nothing later in Draw reads
            ' Stuetzweite.
            If HBV.Stuetzweite = 0 Then
                HBV.Stuetzweite = 1
            End If
            ' The 1000 mm strip may take at most 70% of the width, and slab plus formwork plus
            ' beam at most 30% of the height. Example: an 800x600 target with depths 120+0+200
            ' gives min(0.56, 0.5625) = 0.56 px/mm.
            Dim scale As Double = System.Math.Min((0.7 * TargetPicSize.Width) / 1000, ((0.3 * TargetPicSize.Height) / (HBV.BetonPlatte.Plattendicke + HBV.Holzbalken.Balkenhoehe + HBV.Schalungsdicke)))

            Dim QuerschnittsOrigin As New Point
            ' Centres the strip horizontally. The fixed top margin of 70 px leaves room for the
            ' width measure drawn 20 px above it.
            QuerschnittsOrigin.X = CInt(TargetPicSize.Width / 2.0) - CInt(scale * 1000 / 2.0)
            QuerschnittsOrigin.Y = 70

            Dim PosX As Integer = QuerschnittsOrigin.X
            Dim PosY As Integer = QuerschnittsOrigin.Y

            .DrawRectangle(PenLinien, PosX, PosY, CInt(scale * 1000), CInt(scale * (HBV.BetonPlatte.Plattendicke + HBV.Holzbalken.Balkenhoehe)))
            ' The fill is inset by one pixel so the black outline stays visible.
            .FillRectangle(Brushbackground, PosX + 1, PosY + 1, CInt(scale * 1000) - 1, CInt(scale * (HBV.BetonPlatte.Plattendicke + HBV.Holzbalken.Balkenhoehe)) - 1)
            MaszLinie.show(Graphics, WinkelFont, PosX, PosY, PosX + scale * 1000, PosY, "b = 1000 mm", MaszLinie.Place.Oben, 20, Color.Black)

            ' Zeichne mittels for schleife soviel balken bis die werte größer als 1m
            'Liste von Eckpunkten erstellen
            Dim Points As New ArrayList
            Dim MIN As New PointF
            ' Only when the radius is below Balkenbreite is it used unchanged; otherwise the
            ' branch below caps it first.
            If HBV.Holzbalken.RadiusDippelbaum < HBV.Holzbalken.Balkenbreite Then
                ' Ceiling(1000 / b) beams span more than 1000 mm, so the row shifts left by half
                ' the excess. Example: b = 180 gives 6 beams = 1080 mm, a shift of 40 mm times
                ' scale.
                PosX -= CInt(scale * 0.5 * (Ceiling(1000 / HBV.Holzbalken.Balkenbreite) * HBV.Holzbalken.Balkenbreite - 1000))

                For i As Integer = 1 To Ceiling(1000 / HBV.Holzbalken.Balkenbreite)
                    'Holzbalken kreisbögen in der form eines Dippelbaums (links/rechts)
                    .FillEllipse(BrushBauteil, New RectangleF(PosX, PosY + CSng(scale * HBV.BetonPlatte.Plattendicke), 2 * CSng(scale * HBV.Holzbalken.RadiusDippelbaum), 2 * CSng(scale * HBV.Holzbalken.RadiusDippelbaum)))
                    ' The two circles and the two rectangles together fill each beam as a
                    ' rectangle with its top corners rounded by RadiusDippelbaum. When 2 * radius
                    ' exceeds Balkenhoehe, the circles reach below the beam, and the bottom mask
                    ' later hides that part.
                    .FillEllipse(BrushBauteil, New RectangleF(PosX + CSng(scale * (HBV.Holzbalken.Balkenbreite - 2 * HBV.Holzbalken.RadiusDippelbaum)), PosY + CSng(scale * HBV.BetonPlatte.Plattendicke), 2 * CSng(scale * HBV.Holzbalken.RadiusDippelbaum), 2 * CSng(scale * HBV.Holzbalken.RadiusDippelbaum)))
                    .FillRectangle(BrushBauteil, New RectangleF(PosX + CSng(scale * HBV.Holzbalken.RadiusDippelbaum), PosY + CSng(scale * HBV.BetonPlatte.Plattendicke), CSng(scale * (HBV.Holzbalken.Balkenbreite - 2 * HBV.Holzbalken.RadiusDippelbaum)), CSng(scale * HBV.Holzbalken.Balkenhoehe)))
                    .FillRectangle(BrushBauteil, New RectangleF(PosX, PosY + CSng(scale * (HBV.BetonPlatte.Plattendicke + HBV.Holzbalken.RadiusDippelbaum)), CSng(scale * HBV.Holzbalken.Balkenbreite), CSng(scale * (HBV.Holzbalken.Balkenhoehe - HBV.Holzbalken.RadiusDippelbaum))))

                    ' Records the beam's top centre at the slab underside as an anchor for the
                    ' connector symbols.
                    MIN.X = PosX + CInt(0.5 * scale * HBV.Holzbalken.Balkenbreite)
                    MIN.Y = PosY + CInt(scale * HBV.BetonPlatte.Plattendicke)
                    ' Add boxes a copy of the PointF structure, so reusing MIN on the next pass
                    ' leaves the stored points unchanged.
                    Points.Add(MIN)
                    ' Each step is rounded to whole pixels, so beam positions can drift by up to
                    ' half a pixel per beam.
                    PosX += CInt(scale * HBV.Holzbalken.Balkenbreite)
                Next

                Dim Verbinder As SOLLAVOVerbinderDraw
                ' The connector drawer is chosen from the screw type. One enum value gets the
                ' first class, and every other value falls to the second.
                Select Case HBV.Schubfuge.Verbindertyp.SchraubenTyp
                    Case Verbindertyp.SOLLAVO_VB_100
                        Verbinder = New SOLLAVOVerbinderDraw_VB100
                    Case Else
                        Verbinder = New SOLLAVOVerbinderDraw_VB165

                End Select

                ' Punkt is a copy of the stored point, so the two shifts only move this drawing.
                ' Each beam gets one symbol 10 mm left and one 10 mm right of its centre.
                For Each Punkt As PointF In Points
                    Punkt.X -= CSng(scale * 10)
                    Verbinder.Draw(Graphics, Punkt, scale, 1, 0, Color.Black)
                    Punkt.X += CSng(scale * 20)
                    Verbinder.Draw(Graphics, Punkt, scale, 1, 0, Color.Black)
                Next

                ' The three masks cover everything left, right and below the strip, hiding the
                ' overhanging beams and connectors.
                .FillRectangle(New SolidBrush(Color.WhiteSmoke), New RectangleF(0, 0, QuerschnittsOrigin.X, TargetPicSize.Height))
                .FillRectangle(New SolidBrush(Color.WhiteSmoke), New RectangleF(CSng(QuerschnittsOrigin.X + scale * 1000) + 1, 0, TargetPicSize.Width - CSng(QuerschnittsOrigin.X + scale * 1000), TargetPicSize.Height))
                .FillRectangle(New SolidBrush(Color.WhiteSmoke), New RectangleF(0, QuerschnittsOrigin.Y + CSng(scale * (HBV.BetonPlatte.Plattendicke + HBV.Holzbalken.Balkenhoehe)), TargetPicSize.Width, (TargetPicSize.Height - QuerschnittsOrigin.Y) + CSng(scale * (HBV.BetonPlatte.Plattendicke + HBV.Holzbalken.Balkenhoehe))))
                ' The masks overwrite the strip's edge pixels, so the outline is drawn again.
                .DrawRectangle(PenLinien, New Rectangle(QuerschnittsOrigin.X, QuerschnittsOrigin.Y, scale * 1000, scale * (HBV.BetonPlatte.Plattendicke + HBV.Holzbalken.Balkenhoehe)))

            Else
                ' The radius is capped at half the beam width and stored back on HBV, so the
                ' caller's object keeps the changed value.
                HBV.Holzbalken.RadiusDippelbaum = HBV.Holzbalken.Balkenbreite / 2.0
                ' Same layout as the first branch, now using the capped radius, so adjacent top
                ' arcs meet at the beam centre.
                PosX -= CInt(scale * 0.5 * (Ceiling(1000 / HBV.Holzbalken.Balkenbreite) * HBV.Holzbalken.Balkenbreite - 1000))
                For i As Integer = 1 To Ceiling(1000 / HBV.Holzbalken.Balkenbreite)
                    'Holzbalken kreisbögen in der form eines Dippelbaums (links/rechts)
                    .FillEllipse(BrushBauteil, New RectangleF(PosX, PosY + CSng(scale * HBV.BetonPlatte.Plattendicke), 2 * CSng(scale * HBV.Holzbalken.RadiusDippelbaum), 2 * CSng(scale * HBV.Holzbalken.RadiusDippelbaum)))
                    .FillEllipse(BrushBauteil, New RectangleF(PosX + CSng(scale * (HBV.Holzbalken.Balkenbreite - 2 * HBV.Holzbalken.RadiusDippelbaum)), PosY + CSng(scale * HBV.BetonPlatte.Plattendicke), 2 * CSng(scale * HBV.Holzbalken.RadiusDippelbaum), 2 * CSng(scale * HBV.Holzbalken.RadiusDippelbaum)))
                    .FillRectangle(BrushBauteil, New RectangleF(PosX + CSng(scale * HBV.Holzbalken.RadiusDippelbaum), PosY + CSng(scale * HBV.BetonPlatte.Plattendicke), CSng(scale * (HBV.Holzbalken.Balkenbreite - 2 * HBV.Holzbalken.RadiusDippelbaum)), CSng(scale * HBV.Holzbalken.Balkenhoehe)))
                    .FillRectangle(BrushBauteil, New RectangleF(PosX, PosY + CSng(scale * (HBV.BetonPlatte.Plattendicke + HBV.Holzbalken.RadiusDippelbaum)), CSng(scale * HBV.Holzbalken.Balkenbreite), CSng(scale * (HBV.Holzbalken.Balkenhoehe - HBV.Holzbalken.RadiusDippelbaum))))

                    MIN.X = PosX + CInt(0.5 * scale * HBV.Holzbalken.Balkenbreite)
                    MIN.Y = PosY + CInt(scale * HBV.BetonPlatte.Plattendicke)
                    Points.Add(MIN)
                    PosX += CInt(scale * HBV.Holzbalken.Balkenbreite)
                Next


                Dim Verbinder As SOLLAVOVerbinderDraw
                Select Case HBV.Schubfuge.Verbindertyp.SchraubenTyp
                    Case Verbindertyp.SOLLAVO_VB_100
                        Verbinder = New SOLLAVOVerbinderDraw_VB100
                    Case Else
                        Verbinder = New SOLLAVOVerbinderDraw_VB165
                End Select


                For Each Punkt As PointF In Points
                    ' Unlike the first branch, the ±10 mm offsets are rounded to whole pixels
                    ' here.
                    Punkt.X -= CInt(scale * 10)
                    Verbinder.Draw(Graphics, Punkt, scale, 1, 0, Color.Black)
                    Punkt.X += CInt(scale * 20)
                    Verbinder.Draw(Graphics, Punkt, scale, 1, 0, Color.Black)
                Next

                .FillRectangle(New SolidBrush(Color.WhiteSmoke), New RectangleF(0, 0, QuerschnittsOrigin.X, TargetPicSize.Height))
                .FillRectangle(New SolidBrush(Color.WhiteSmoke), New RectangleF(CSng(QuerschnittsOrigin.X + scale * 1000) + 1, 0, TargetPicSize.Width - CSng(QuerschnittsOrigin.X + scale * 1000), TargetPicSize.Height))
                .FillRectangle(New SolidBrush(Color.WhiteSmoke), New RectangleF(0, QuerschnittsOrigin.Y + CSng(scale * (HBV.BetonPlatte.Plattendicke + HBV.Holzbalken.Balkenhoehe)), TargetPicSize.Width, (TargetPicSize.Height - QuerschnittsOrigin.Y) + CSng(scale * (HBV.BetonPlatte.Plattendicke + HBV.Holzbalken.Balkenhoehe))))
                .DrawRectangle(PenLinien, New Rectangle(QuerschnittsOrigin.X, QuerschnittsOrigin.Y, scale * 1000, scale * (HBV.BetonPlatte.Plattendicke + HBV.Holzbalken.Balkenhoehe)))
            End If
            ' The slab thickness is dimensioned right of the strip, so it comes after the masks.
            MaszLinie.show(Graphics, WinkelFont, QuerschnittsOrigin.X + scale * 1000, QuerschnittsOrigin.Y, QuerschnittsOrigin.X + scale * 1000, QuerschnittsOrigin.Y + scale * HBV.BetonPlatte.Plattendicke, HBV.BetonPlatte.Plattendicke.ToString, MaszLinie.Place.Rechts, 20, Color.Black)
            Dim X1, Y1 As Integer
            'Holzbalken skizzieren und bemaßen
            PosX = QuerschnittsOrigin.X - CInt(scale * 0.5 * (Ceiling(1000 / HBV.Holzbalken.Balkenbreite) * HBV.Holzbalken.Balkenbreite - 1000))
            PosX += CInt(2 * (scale * HBV.Holzbalken.Balkenbreite))
            PosY = QuerschnittsOrigin.Y + CInt(scale * HBV.BetonPlatte.Plattendicke)
            X1 = PosX + CInt(scale * HBV.Holzbalken.Balkenbreite)
            Y1 = PosY
            ' The Balkenbreite measure starts at the slab underside and is drawn 50 px below it.
            MaszLinie.show(Graphics, WinkelFont, PosX, PosY, X1, Y1, HBV.Holzbalken.Balkenbreite.ToString("0"), MaszLinie.Place.Unten, 50, Color.Black)

            PosX = PosX + CInt(scale * HBV.Holzbalken.Balkenbreite)
            ' The Balkenhoehe measure is set on the right edge of that same beam.
            MaszLinie.show(Graphics, WinkelFont, PosX, PosY, PosX, PosY + scale * HBV.Holzbalken.Balkenhoehe, HBV.Holzbalken.Balkenhoehe.ToString, MaszLinie.Place.Rechts, 30, Color.Black)
            'Schalungsdicke
            PosY -= CInt(scale * HBV.Schalungsdicke)
            'Verbinder Positionieren
            Dim VerbinderReihe As Point
            Dim Step1 As Double
            ' Gives the edge distance that centres k rows, each 20 mm wide with 40 mm gaps, in the
            ' beam. Example: b = 200 and k = 2 give (200 - 80) / 2 = 60.
            Step1 = (HBV.Holzbalken.Balkenbreite - ((HBV.Schubfuge.VerbinderSpalte.Verbinderreihen) * 20 + (HBV.Schubfuge.VerbinderSpalte.Verbinderreihen - 1) * 40)) / 2.0
            PosX += CInt(scale * Step1)
            For x As Integer = 0 To HBV.Schubfuge.VerbinderSpalte.Verbinderreihen - 1
                VerbinderReihe.X = PosX
                VerbinderReihe.Y = PosY
                VerbinderReihe.X += CInt(scale * 20)
                PosX += CInt(scale * 60)
            Next
            Dim Dim1 As Double
            ' Offset, scaled like the geometry, at which every segment of the row chain is drawn.
            Dim1 = scale * 20

            'Maszkette Verbinderreihen 
            Dim Mcp As New PointF
            Dim Mch As New PointF

            ' The chain starts at the left edge of a beam-width span centred on the strip's
            ' middle, along the bottom of the full depth.
            Mcp.X = QuerschnittsOrigin.X + CSng(scale * (500 - HBV.Holzbalken.Balkenbreite / 2.0))
            Mcp.Y = QuerschnittsOrigin.Y + CSng(scale * (HBV.BetonPlatte.Plattendicke + HBV.Schalungsdicke + HBV.Holzbalken.Balkenhoehe))

            Mch.X = Mcp.X + CSng(scale * Step1)
            Mch.Y = Mcp.Y
            MaszLinie.show(Graphics, WinkelFont, Mcp.X, Mcp.Y, Mch.X, Mch.Y, Step1.ToString("0"), MaszLinie.Place.Unten, Dim1, Color.Black)

            ' Runs k - 1 times, adding a 20 mm row and a 40 mm gap each time. With a single row,
            ' the loop is skipped and the chain reads Step1, 20, Step1.
            For y As Integer = 0 To HBV.Schubfuge.VerbinderSpalte.Verbinderreihen - 2

                Mcp.X = Mch.X
                Mch.X = Mch.X + CSng(scale * 20)
                Mcp.Y = Mch.Y
                MaszLinie.show(Graphics, WinkelFont, Mcp.X, Mcp.Y, Mch.X, Mch.Y, "20", MaszLinie.Place.Unten, Dim1, Color.Black)
                Mcp.X = Mch.X
                Mch.X = Mch.X + CSng(scale * 40)
                MaszLinie.show(Graphics, WinkelFont, Mcp.X, Mcp.Y, Mch.X, Mch.Y, "40", MaszLinie.Place.Unten, Dim1, Color.Black)

            Next

            ' The last row and the closing edge distance finish the chain. Its parts add up to
            ' Balkenbreite, e.g. 60+20+40+20+60 = 200.
            Mcp.X = Mch.X
            Mch.X = Mch.X + CSng(scale * 20)
            Mcp.Y = Mch.Y
            MaszLinie.show(Graphics, WinkelFont, Mcp.X, Mcp.Y, Mch.X, Mch.Y, "20", MaszLinie.Place.Unten, Dim1, Color.Black)
            Mcp.X = Mch.X
            Mch.X = Mch.X + CSng(scale * Step1)
            MaszLinie.show(Graphics, WinkelFont, Mcp.X, Mcp.Y, Mch.X, Mch.Y, Step1.ToString("0"), MaszLinie.Place.Unten, Dim1, Color.Black)

            ' The bend shape needs Plattendicke above 100, so that its legs (Plattendicke - 60)
            ' have positive length with clearance to spare.
            If HBV.BetonPlatte.Plattendicke > 100 Then

                PosX = QuerschnittsOrigin.X + CInt(scale * 1000 / 2.0)
                ' The bottom bar sits 25 mm above the slab underside and is Balkenbreite wide,
                ' centred on the strip.
                PosY = QuerschnittsOrigin.Y + CInt(scale * (HBV.BetonPlatte.Plattendicke - 25))
                .DrawLine(PenLinien_dick, PosX, PosY, PosX - CInt(HBV.Holzbalken.Balkenbreite / 2.0 * scale), PosY)
                .DrawLine(PenLinien_dick, PosX, PosY, PosX + CInt(HBV.Holzbalken.Balkenbreite / 2.0 * scale), PosY)


                ' Moves by the same rounded half-width used for the bar, so the legs meet the bar
                ' ends exactly.
                PosX -= CInt(HBV.Holzbalken.Balkenbreite / 2.0 * scale)
                .DrawLine(PenLinien_dick, PosX, PosY, PosX, PosY - CInt((HBV.BetonPlatte.Plattendicke - 60) * scale))
                PosX += 2 * CInt(HBV.Holzbalken.Balkenbreite / 2.0 * scale)
                .DrawLine(PenLinien_dick, PosX, PosY, PosX, PosY - CInt((HBV.BetonPlatte.Plattendicke - 60) * scale))
                PosX -= 2 * CInt(HBV.Holzbalken.Balkenbreite / 2.0 * scale)
                ' The leg tops end 35 mm below the slab top. From there, arms run 200 mm outward
                ' on both sides, e.g. at 85 mm above the underside for Plattendicke 120.
                PosY -= CInt((HBV.BetonPlatte.Plattendicke - 60) * scale)
                .DrawLine(PenLinien_dick, PosX, PosY, PosX - CInt(scale * 200), PosY)
                PosX += 2 * CInt(HBV.Holzbalken.Balkenbreite / 2.0 * scale)
                .DrawLine(PenLinien_dick, PosX, PosY, PosX + CInt(scale * 200), PosY)

            End If

        End With

    End Sub

End Class
End Namespace
