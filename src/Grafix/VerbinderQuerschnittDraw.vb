' Draws a labelled composite-beam cross-section onto a caller-supplied Graphics: slab, formwork, a
' centred timber beam, the connector positions across the beam width, a chain of spacing
' dimensions and, for slabs thicker than 100 mm, a reinforcement bar outline. One scale factor and
' a fixed origin (Point) are computed first. Point serves later as the reference for dimensions,
' while a running corner is shifted step by step for the shapes. The connector spacing _du and
' edge distance _e1 are computed once and used both for the connector point list and for the
' dimension chain, so the drawn connectors and their dimensions stay in step. A connector drawer
' is picked by connector type before the points are drawn, and every GDI object created here is
' disposed at the end.
Imports System
Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing
Imports System.Drawing.Text


Namespace Grafix


    ''' <summary>
    ''' Zeichnet einen Querschnitt mit den Verbindern und ihren Abständen
    ''' </summary>
    Public Class VerbinderQuerschnittDraw

        Public Sub New()
        End Sub

        ''' <summary>
        ''' Zeichnet die Nagelabstände der Verbinder für SOLLAVO-VB
        ''' </summary>
        Public Sub Draw(ByVal HBV As HbvTraeger, ByVal TargetPicSize As Size, ByVal Graphics As Graphics)
            Dim g As Graphics = Graphics
            Dim BetonLeft As PointF
            Dim TextFormat As StringFormat
            Dim Font As Font
            Dim Point As Point
            Dim Scale As Double
            Dim BetonTop As PointF
            Dim TextFill As Brush
            Dim BetonFill As Brush
            Dim BetonBorder As Pen
            Dim HolzFill As Brush
            Dim SchalungFill As Brush
            Dim MaszLinie1 As MaszLinie
            Dim ptEnd As PointF
            Dim Str As String
            Dim Start As PointF
            Dim PenBewehrung As Pen
            Dim ptTemp As PointF
            Dim TargetArea As RectangleF 'Zielfläche

            'VBExtsSpalte
            Dim VBExtsSpalte As New List(Of PointF)

            g.TextRenderingHint = System.Drawing.Text.TextRenderingHint.ClearTypeGridFit
            g.Clear(Color.White)

            ' The format starts right-aligned and top-aligned for the slab label and is switched
            ' to centred before the beam label.
            TextFormat = New StringFormat
            TextFormat.Alignment = StringAlignment.Far
            TextFormat.LineAlignment = StringAlignment.Near

            TargetArea = New RectangleF()

            HolzFill = New SolidBrush(Color.BurlyWood)
            TextFill = New SolidBrush(Color.Black)
            BetonFill = New SolidBrush(Color.Gray)
            SchalungFill = New SolidBrush(Color.SaddleBrown)
            BetonBorder = New Pen(Color.Black)
            PenBewehrung = New Pen(Color.Black, 3)
            Font = New Font("Arial", 7)
            MaszLinie1 = New MaszLinie

            ' A zero span is set to 1 on the passed object itself, so the caller sees the change;
            ' the span is not read again here.
            If (HBV.Stuetzweite = 0) Then
                HBV.Stuetzweite = 1
            End If

            '******************************************************************************
            '*** Bestimmung des Maßstabes, damit alles ins vorgegebene Grafikfenster passt
            '******************************************************************************
            Scale = Math.Min(0.85 * TargetPicSize.Width / HBV.BetonPlatte.EffPlattenbreite, 0.55 * TargetPicSize.Height / (HBV.BetonPlatte.Plattendicke + HBV.Holzbalken.Balkenhoehe + HBV.Schalungsdicke))
            '******************************************************************************
            '*** Platzierung der Bildes so, dass der Plattenmittelpunkt auch mittig im Bild liegt
            '******************************************************************************
            Point.X = CInt(TargetPicSize.Width / 2) - CInt(Scale * HBV.BetonPlatte.EffPlattenbreite / 2)
            ' The scale above uses 85 % of the width and 55 % of the height. Y centres the
            ' section's total height plus 40 mm on 40 % of the picture height. For example, with a
            ' height of 300 px, scale 0.3 and 320 mm of section, Y is 120 - CInt(0.3*360/2) = 120
            ' - 54 = 66.
            Point.Y = CInt(TargetPicSize.Height / 2.5) - CInt(Scale * ((HBV.BetonPlatte.Plattendicke + HBV.Schalungsdicke + HBV.Holzbalken.Balkenhoehe + 40) / 2))

            'Die Koordinaten welche neu gesetzt werden
            BetonLeft.X = Point.X
            BetonLeft.Y = Point.Y
            '***************************************************
            '*** Zeichnung der Betonplatte 
            '***************************************************
            g.DrawRectangle(BetonBorder, BetonLeft.X, BetonLeft.Y, CInt(Scale * HBV.BetonPlatte.EffPlattenbreite), CInt(Scale * HBV.BetonPlatte.Plattendicke))
            g.FillRectangle(BetonFill, BetonLeft.X + 1, BetonLeft.Y + 1, CInt(Scale * HBV.BetonPlatte.EffPlattenbreite) - 1, CInt(Scale * HBV.BetonPlatte.Plattendicke) - 1)

            'Positionierung der Zielfläche
            TargetArea.X = BetonLeft.X
            TargetArea.Y = BetonLeft.Y
            TargetArea.Width = Scale * HBV.BetonPlatte.EffPlattenbreite
            TargetArea.Height = Scale * HBV.BetonPlatte.Plattendicke
            ' The label is drawn inside the slab rectangle, in its top-right corner, because of
            ' the format set earlier.
            Str = HBV.BetonPlatte.Festigkeitsklasse & " b/h = " & CStr(HBV.BetonPlatte.EffPlattenbreite) & "/" & CStr(HBV.BetonPlatte.Plattendicke) & " mm"

            g.DrawString(Str, Font, TextFill, TargetArea, TextFormat)
            '*******************************************************
            '*** die Schalung
            '*******************************************************
            g.DrawRectangle(BetonBorder, BetonLeft.X, BetonLeft.Y + CInt(Scale * HBV.BetonPlatte.Plattendicke), CInt(Scale * HBV.BetonPlatte.EffPlattenbreite), CInt(Scale * HBV.Schalungsdicke))
            g.FillRectangle(SchalungFill, BetonLeft.X + 1, BetonLeft.Y + 1 + CInt(Scale * HBV.BetonPlatte.Plattendicke), CInt(Scale * HBV.BetonPlatte.EffPlattenbreite) - 1, CInt(Scale * HBV.Schalungsdicke) - 1)
            '*******************************************************
            '*** Start- und Endpunkt des hervorgehobenen Holzquerschnittes
            '*******************************************************
            BetonLeft.X += CInt(Scale * (HBV.BetonPlatte.EffPlattenbreite / 2 - HBV.Holzbalken.Balkenbreite / 2))
            ' BetonTop tracks the beam's top-left, while BetonLeft keeps the slab-top Y for later
            ' reuse.
            BetonTop.X = BetonLeft.X
            BetonTop.Y = BetonLeft.Y + CInt(Scale * (HBV.BetonPlatte.Plattendicke + HBV.Schalungsdicke))
            g.DrawRectangle(BetonBorder, BetonTop.X, BetonTop.Y, CInt(Scale * HBV.Holzbalken.Balkenbreite), CInt(Scale * HBV.Holzbalken.Balkenhoehe))

            g.FillRectangle(HolzFill, BetonTop.X + 1, BetonTop.Y + 1, CInt(Scale * HBV.Holzbalken.Balkenbreite) - 1, CInt(Scale * HBV.Holzbalken.Balkenhoehe) - 1)

            TextFormat.Alignment = StringAlignment.Center
            TextFormat.LineAlignment = StringAlignment.Center

            'Positionierung der Zielfläche
            TargetArea.X = BetonTop.X - CInt(Scale * (HBV.BetonPlatte.EffPlattenbreite / 2 - HBV.Holzbalken.Balkenbreite / 2))
            ' The label box spans the full slab width at beam height, shifted back by the beam's
            ' centring offset. Because the beam is centred under the slab, centred text lands on
            ' the beam's middle.
            TargetArea.Y = BetonTop.Y
            TargetArea.Width = Scale * HBV.BetonPlatte.EffPlattenbreite
            TargetArea.Height = Scale * HBV.Holzbalken.Balkenhoehe
            ' This label has three lines: the timber class, b/h, and the connector designation.
            Str = HBV.Holzbalken.Festigkeitsklasse & vbCrLf & "b/h = " & CStr(HBV.Holzbalken.Balkenbreite) & "/" & CStr(HBV.Holzbalken.Balkenhoehe) & " mm" & vbCrLf & HBV.Schubfuge.Verbindertyp.Schraubenbezeichnung

            g.DrawString(Str, Font, TextFill, TargetArea, TextFormat)

            Dim SOLLAVOVerbinderDraw As SOLLAVOVerbinderDraw
            ' Any connector type other than SOLLAVO_VB_100 is drawn with the VB165 sketch.
            Select Case HBV.Schubfuge.Verbindertyp.SchraubenTyp
                Case Enums.Verbindertyp.SOLLAVO_VB_100
                    SOLLAVOVerbinderDraw = New SOLLAVOVerbinderDraw_VB100
                Case Else
                    SOLLAVOVerbinderDraw = New SOLLAVOVerbinderDraw_VB165
            End Select

            ' The Y is lifted by the formwork thickness from the beam top to the slab underside,
            ' which is where the connector points are placed.
            BetonTop.Y -= CInt(Scale * HBV.Schalungsdicke)

            VBExtsSpalte.Clear()

            Dim _du As Double
            'Kleinster Randabstand e1 der Verbinder
            Dim _e1 As Double

            ptTemp = New PointF

            'Wenn KEINE _BrandschutzOptimierte Positionierung der Verbinder
            If Not HBV.Schubfuge.VerbinderBrandschutzOptimiert Then
                ' Without fire optimisation, each connector row takes 20 mm and the rest of the
                ' width is split into n+1 equal gaps. For example, a 200 mm beam with 2 rows gives
                ' (200-40)/3 = 53.3 for both the edge distance and the spacing. If that edge
                ' distance is below 30, it is fixed at 30 and the remaining width is split over
                ' n-1 inner gaps instead.
                _du = (HBV.Holzbalken.Balkenbreite - HBV.Schubfuge.VerbinderSpalte.Verbinderreihen * 20) / (HBV.Schubfuge.VerbinderSpalte.Verbinderreihen + 1)
                _e1 = _du
                If _e1 < 30 Then
                    _e1 = 30
                    _du = (HBV.Holzbalken.Balkenbreite - 2 * _e1 - HBV.Schubfuge.VerbinderSpalte.Verbinderreihen * 20) / (HBV.Schubfuge.VerbinderSpalte.Verbinderreihen - 1)
                End If
                ' This is the final floor. For example, a 120 mm beam with 3 rows gives 15 mm,
                ' then (120-60-60)/2 = 0, and ends at an edge distance of 30 and a spacing of 20,
                ' whatever the beam width.
                If _du < 20 Then
                    _e1 = 30
                    _du = 20
                End If

            Else
                '#####################################################################################
                '############### Brandschutzoptimierung Du=20mm      ###################################
                '#####################################################################################
                'Leistende Verbinder haben den gleichen Abstand untereinander !!!
                _du = 20

                ' With fire optimisation the spacing is fixed at 20. The edge distance takes what
                ' is left of n 20 mm connectors and n-1 20 mm gaps, split over two sides. For
                ' example, b = 160 with 2 rows gives (160-40-20)/2 = 50.
                If HBV.Schubfuge.VerbinderSpalte.Verbinderreihen = 1 Then
                    _e1 = (HBV.Holzbalken.Balkenbreite - _du) / 2
                Else
                    _e1 = (HBV.Holzbalken.Balkenbreite - HBV.Schubfuge.VerbinderSpalte.Verbinderreihen * _du - (HBV.Schubfuge.VerbinderSpalte.Verbinderreihen - 1) * _du) / 2
                End If
            End If

            'Einrücken für die erste Verbinderzeile
            BetonTop.X += CInt(Scale * _e1)

            ' After indenting by the edge distance, each row adds two points 20 mm apart, one at
            ' each side of the connector width, and then steps by spacing plus 20. The list
            ' therefore ends with 2n points.
            For _nr As Integer = 0 To HBV.Schubfuge.VerbinderSpalte.Verbinderreihen - 1
                ptTemp.X = BetonTop.X
                ptTemp.Y = BetonTop.Y
                VBExtsSpalte.Add(ptTemp)

                'x-Richtung verschieben für  Verbinder X
                ptTemp.X = ptTemp.X + Scale * 20
                ' ptTemp is a structure, so Add stores a copy, and reusing the variable does not
                ' change earlier entries.
                VBExtsSpalte.Add(ptTemp)

                '1. Verbinderreihe auffüllen
                BetonTop.X += Scale * (_du + 20)
            Next


            ' Every stored point goes to the drawer chosen by connector type, together with the
            ' current scale.
            For Each PtV As PointF In VBExtsSpalte
                SOLLAVOVerbinderDraw.Draw(g, PtV, Scale, 0.707, 0, Color.Black)
            Next

            ' DuSch, 20 mm at the current scale, is the offset for most lower dimension lines, so
            ' they line up with the first edge distance dimension.
            Dim DuSch As Double = Scale * 20

            '*******************************************************
            '*** Bemaßung
            '*******************************************************
            'Obere Totalbreite
            MaszLinie1.show(g, Font, Point.X, Point.Y, Point.X + Scale * HBV.BetonPlatte.EffPlattenbreite, Point.Y, HBV.BetonPlatte.EffPlattenbreite.ToString, MaszLinie.Place.Oben, 30, Color.Black)
            'Plattendicke
            MaszLinie1.show(g, Font, Point.X + Scale * HBV.BetonPlatte.EffPlattenbreite, Point.Y, Point.X + Scale * HBV.BetonPlatte.EffPlattenbreite, Point.Y + Scale * HBV.BetonPlatte.Plattendicke, Format(HBV.BetonPlatte.Plattendicke, "0"), MaszLinie.Place.Rechts, 3, Color.Black)
            'Schalungsdicke
            MaszLinie1.show(g, Font, Point.X, Point.Y + Scale * HBV.BetonPlatte.Plattendicke, Point.X, Point.Y + Scale * (HBV.Schalungsdicke + HBV.BetonPlatte.Plattendicke), Format(HBV.Schalungsdicke, "0"), MaszLinie.Place.Rechts, 0, Color.Black)

            'Erste Bemaßung
            'Start
            Start.X = Point.X + (Scale * (HBV.BetonPlatte.EffPlattenbreite / 2 - HBV.Holzbalken.Balkenbreite / 2))
            ' The dimension chain starts at the beam's bottom-left, rebuilt from Point rather than
            ' from the running corner. It runs edge distance, then (20, spacing) n-1 times, then
            ' 20 and the edge distance again. For 200 mm and 2 rows this gives
            ' 53.3+20+53.3+20+53.3 = 200, matching the beam width when no floor applied.
            Start.Y = Point.Y + (Scale * (HBV.BetonPlatte.Plattendicke + HBV.Schalungsdicke + HBV.Holzbalken.Balkenhoehe))
            'Ende
            ptEnd.X = Start.X + (Scale * _e1)
            ptEnd.Y = Start.Y

            'Abstand e1
            MaszLinie.show(g, Font, Start.X, Start.Y, ptEnd.X, ptEnd.Y, Format(_e1, "0"), MaszLinie.Place.Unten, Scale * 20, Color.Black)
            ' With a single row this loop does not run, and the chain is just edge distance, 20,
            ' edge distance.
            For _nr As Integer = 0 To HBV.Schubfuge.VerbinderSpalte.Verbinderreihen - 2
                'Abstand 20
                Start.X = ptEnd.X
                ptEnd.X = ptEnd.X + Scale * 20
                Start.Y = ptEnd.Y
                MaszLinie.show(g, Font, Start.X, Start.Y, ptEnd.X, ptEnd.Y, "20", MaszLinie.Place.Unten, DuSch, Color.Black)
                'Abstand Du
                Start.X = ptEnd.X
                ptEnd.X = ptEnd.X + Scale * _du
                MaszLinie.show(g, Font, Start.X, Start.Y, ptEnd.X, ptEnd.Y, Format(_du, "0"), MaszLinie.Place.Unten, Scale * 20, Color.Black)
            Next

            'Abstand 20
            Start.X = ptEnd.X
            ' The closing pair adds the last connector width and the right edge distance, ending
            ' at the beam's right edge when the spacing was not floored.
            ptEnd.X = ptEnd.X + Scale * 20
            Start.Y = ptEnd.Y
            MaszLinie.show(g, Font, Start.X, Start.Y, ptEnd.X, ptEnd.Y, "20", MaszLinie.Place.Unten, DuSch, Color.Black)
            'Abstand e1
            Start.X = ptEnd.X
            ptEnd.X = ptEnd.X + Scale * _e1
            MaszLinie.show(g, Font, Start.X, Start.Y, ptEnd.X, ptEnd.Y, Format(_e1, "0"), MaszLinie.Place.Unten, DuSch, Color.Black)


            '**********************************************************************************
            '*** Zeichnen des 45°-Stabs
            '**********************************************************************************
            If (HBV.BetonPlatte.Plattendicke > 100) Then
                'Mitte der Balkenbreite
                'Dicke Linie von Mitte Betonplatte zur Mitte des Holzbalkens
                BetonLeft.X = Point.X + CInt(Scale * HBV.BetonPlatte.EffPlattenbreite / 2)
                ' The bar is drawn 25 mm above the slab underside across the beam width. It then
                ' has legs rising by (thickness - 60) mm and 200 mm arms pointing outward. For
                ' example, a 160 mm slab puts the bar 135 mm below the slab top and the arms 35 mm
                ' below it.
                BetonLeft.Y = Point.Y + CInt(Scale * (HBV.BetonPlatte.Plattendicke - 25))
                g.DrawLine(PenBewehrung, BetonLeft.X, BetonLeft.Y, BetonLeft.X - CInt(HBV.Holzbalken.Balkenbreite / 2 * Scale), BetonLeft.Y)
                g.DrawLine(PenBewehrung, BetonLeft.X, BetonLeft.Y, BetonLeft.X + CInt(HBV.Holzbalken.Balkenbreite / 2 * Scale), BetonLeft.Y)
                BetonLeft.X -= CInt(HBV.Holzbalken.Balkenbreite / 2 * Scale)
                g.DrawLine(PenBewehrung, BetonLeft.X, BetonLeft.Y, BetonLeft.X, BetonLeft.Y - CInt((HBV.BetonPlatte.Plattendicke - 60) * Scale))
                ' Doubling the rounded half-width means the later subtraction of the same amount
                ' returns exactly to the left leg, with no drift from rounding.
                BetonLeft.X += 2 * CInt(HBV.Holzbalken.Balkenbreite / 2 * Scale)
                g.DrawLine(PenBewehrung, BetonLeft.X, BetonLeft.Y, BetonLeft.X, BetonLeft.Y - CInt((HBV.BetonPlatte.Plattendicke - 60) * Scale))

                BetonLeft.X -= 2 * CInt(HBV.Holzbalken.Balkenbreite / 2 * Scale)
                BetonLeft.Y -= CInt((HBV.BetonPlatte.Plattendicke - 60) * Scale)
                g.DrawLine(PenBewehrung, BetonLeft.X, BetonLeft.Y, BetonLeft.X - CInt(Scale * 200), BetonLeft.Y)
                BetonLeft.X += 2 * CInt(HBV.Holzbalken.Balkenbreite / 2 * Scale)
                g.DrawLine(PenBewehrung, BetonLeft.X, BetonLeft.Y, BetonLeft.X + CInt(Scale * 200), BetonLeft.Y)
            End If

            ' Only the format, brushes, pens and font created here are disposed; the Graphics
            ' passed in stays open for the caller.
            TextFormat.Dispose()
            HolzFill.Dispose()
            TextFill.Dispose()
            BetonFill.Dispose()
            SchalungFill.Dispose()
            BetonBorder.Dispose()
            PenBewehrung.Dispose()
            Font.Dispose()
        End Sub

    End Class
End Namespace
