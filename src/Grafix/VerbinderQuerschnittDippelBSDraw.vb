' Draws a to-scale cross section of a 1000 mm wide strip: a grey concrete band, a row of
' rounded-top logs under the slab with two connectors per log, and the charring depth, dimension
' lines and optional slab reinforcement. A single Draw call does all of it in a fixed order. It
' picks a scale, paints the concrete, tiles logs across the strip and places connectors. It then
' masks whatever spilled past the strip and overlays the charring depth from a Brandschutz built
' on the same HBV, plus the MaszLinie dimensions. HBV is modified in place: a span of 0 becomes 1,
' and an oversized log radius is clamped.
Option Strict On
Namespace Grafix
Public Class VerbinderQuerschnittDippelBSDraw
    Sub New()
    End Sub

    ''' <summary>
    ''' HBV lengths are handled as millimetres, matching the "b = 1000 mm" label. Every pixel
    ''' position is Ursprung plus millimetres times scale.
    ''' </summary>
    Public Sub Draw(ByVal HBV As HbvTraeger, ByVal TargetPicSize As Size, ByVal Graphics As Graphics, ByVal FeuerWiderstandsdauer As Integer)

        Dim FeuerWiderstandszeitBS As Integer
        With Graphics
            FeuerWiderstandszeitBS = FeuerWiderstandsdauer
            .TextRenderingHint = Drawing.Text.TextRenderingHint.ClearTypeGridFit
            .Clear(Color.White)
            Dim DippelbaumFarbe As Drawing.Brush = New Drawing.SolidBrush(Color.BurlyWood)
            Dim BetonFarbe As Brush = New SolidBrush(Color.Gray)


            Dim p As New Drawing.Pen(Color.Black)
            Dim pd As New Drawing.Pen(Color.Black, 3)
            Dim Ursprung As Point
            Dim SchubfugenKoord As Point
            Dim DippelbaumMitte As PointF
            Dim stuetzIpsi1 As PointF
            Dim stuetzIpsi2 As PointF

            Dim Font As New Drawing.Font("Arial", 7)
            Dim ML As New MaszLinie
            ' This writes 1 into the caller's object when the span is 0. Nothing else in this
            ' method reads Stuetzweite.
            If HBV.Stuetzweite = 0 Then HBV.Stuetzweite = 1

            Dim scale As Double

            ' The 1000 mm strip takes at most 70% of the width, and the slab, beam and formwork
            ' together take at most 30% of the height. Example: an 800x600 target with 100+200+0
            ' mm gives min(0.56, 0.6) = 0.56 px/mm.
            scale = Math.Min(0.7 * TargetPicSize.Width / 1000.0, 0.3 * TargetPicSize.Height / (HBV.BetonPlatte.Plattendicke + HBV.Holzbalken.Balkenhoehe + HBV.Schalungsdicke))

            ' Centres the strip horizontally. With the example above: 400 - CInt(280) = 120 px.
            ' The top is fixed at 70 px to leave room for the width dimension.
            Ursprung.X = CInt(TargetPicSize.Width / 2.0) - CInt(scale * 1000.0 / 2.0)
            Ursprung.Y = 70
            Dim xKoord As Integer = Ursprung.X
            Dim yKoord As Integer = Ursprung.Y

            .DrawRectangle(p, xKoord, yKoord, CInt(scale * 1000.0), CInt(scale * (HBV.BetonPlatte.Plattendicke + HBV.Holzbalken.Balkenhoehe)))
            ' The fill is inset by 1 px so the black outline stays visible. It covers slab and
            ' beam height, so any gap between logs shows as concrete.
            .FillRectangle(BetonFarbe, xKoord + 1, yKoord + 1, CInt(scale * 1000.0) - 1, CInt(scale * (HBV.BetonPlatte.Plattendicke + HBV.Holzbalken.Balkenhoehe)) - 1)

            ML.show(Graphics, Font, xKoord, yKoord, xKoord + scale * 1000.0, yKoord, "b = 1000 mm", MaszLinie.Place.Oben, 20, Color.Black)

            Dim DippelbaumPoint As New ArrayList
            'Dippelbaumquerschnitt einzeln vom linken Rand bis rechten Rand zeichnen
            If HBV.Holzbalken.RadiusDippelbaum < HBV.Holzbalken.Balkenbreite Then
                ' Whole logs are tiled, so the row overshoots 1000 mm, and the start is moved left
                ' by half the overshoot to centre it. Example: b = 180 gives Ceiling(5.56) = 6
                ' logs = 1080 mm, so the start moves 40 mm left.
                xKoord = xKoord - CInt(scale * 0.5 * (Math.Ceiling(1000 / HBV.Holzbalken.Balkenbreite) * HBV.Holzbalken.Balkenbreite - 1000))
                For i As Integer = 1 To CInt(Math.Ceiling(1000 / HBV.Holzbalken.Balkenbreite)) Step +1
                    'Obere zwei Radien
                    .FillEllipse(DippelbaumFarbe, New RectangleF(xKoord, yKoord + CSng(scale * HBV.BetonPlatte.Plattendicke), 2.0F * CSng(scale * HBV.Holzbalken.RadiusDippelbaum), 2.0F * CSng(scale * HBV.Holzbalken.RadiusDippelbaum)))
                    .FillEllipse(DippelbaumFarbe, New RectangleF(xKoord + CSng(scale * (HBV.Holzbalken.Balkenbreite - 2.0 * HBV.Holzbalken.RadiusDippelbaum)), yKoord + CSng(scale * HBV.BetonPlatte.Plattendicke), 2.0F * CSng(scale * HBV.Holzbalken.RadiusDippelbaum), 2.0F * CSng(scale * HBV.Holzbalken.RadiusDippelbaum)))
                    ' Together with the two corner circles of diameter 2r, this middle rectangle
                    ' and the full-width lower rectangle starting r below the slab form a log with
                    ' rounded top corners and a flat bottom.
                    .FillRectangle(DippelbaumFarbe, New RectangleF(xKoord + CSng(scale * HBV.Holzbalken.RadiusDippelbaum), yKoord + CSng(scale * HBV.BetonPlatte.Plattendicke), CSng(scale * (HBV.Holzbalken.Balkenbreite - 2.0 * HBV.Holzbalken.RadiusDippelbaum)), CSng(scale * HBV.Holzbalken.Balkenhoehe)))
                    .FillRectangle(DippelbaumFarbe, New RectangleF(xKoord, yKoord + CSng(scale * (HBV.BetonPlatte.Plattendicke + HBV.Holzbalken.RadiusDippelbaum)), CSng(scale * HBV.Holzbalken.Balkenbreite), CSng(scale * (HBV.Holzbalken.Balkenhoehe - HBV.Holzbalken.RadiusDippelbaum))))
                    ' The stored point is the top middle of the log at the slab underside.
                    ' Connectors are later placed around it.
                    DippelbaumMitte.X = xKoord + CInt(0.5 * scale * HBV.Holzbalken.Balkenbreite)
                    DippelbaumMitte.Y = yKoord + CInt(scale * HBV.BetonPlatte.Plattendicke)
                    DippelbaumPoint.Add(DippelbaumMitte)

                    ' Each step is rounded to whole pixels separately, so small rounding errors
                    ' add up across the row.
                    xKoord = xKoord + CInt(scale * HBV.Holzbalken.Balkenbreite)
                Next
                'Verbindermittel zeichnen
                Dim VerbinderDrawer As SOLLAVOVerbinderDraw
                ' SOLLAVO_VB_100 gets its own drawer, and every other connector type is drawn as
                ' VB165.
                Select Case HBV.Schubfuge.Verbindertyp.SchraubenTyp
                    Case Enums.Verbindertyp.SOLLAVO_VB_100
                        VerbinderDrawer = New SOLLAVOVerbinderDraw_VB100
                    Case Else
                        VerbinderDrawer = New SOLLAVOVerbinderDraw_VB165
                End Select

                ' Each log gets two connectors, 10 mm left and right of its centre. DippelPunkt is
                ' a structure copy, so shifting it does not change the stored list entries.
                For Each DippelPunkt As PointF In DippelbaumPoint

                    'Verbindermittel zeichnen
                    DippelPunkt.X = DippelPunkt.X - CSng(scale * 10.0)
                    VerbinderDrawer.Draw(Graphics, DippelPunkt, CSng(scale), 1, 0, Color.Black)
                    DippelPunkt.X = DippelPunkt.X + CSng(scale * 20.0)
                    VerbinderDrawer.Draw(Graphics, DippelPunkt, CSng(scale), 1, 0, Color.Black)
                Next
                'obere und untere schraffierung
                .FillRectangle(Brushes.WhiteSmoke, New RectangleF(0, 0, Ursprung.X, TargetPicSize.Height))
                .FillRectangle(Brushes.WhiteSmoke, New RectangleF(CSng(Ursprung.X + scale * 1000.0) + 1, 0, TargetPicSize.Width - CSng(Ursprung.X + scale * 1000.0), TargetPicSize.Height))
                .FillRectangle(Brushes.WhiteSmoke, New RectangleF(0, Ursprung.Y + CSng(scale * (HBV.BetonPlatte.Plattendicke + HBV.Holzbalken.Balkenhoehe)), TargetPicSize.Width, TargetPicSize.Height - Ursprung.Y + CSng(scale * (HBV.BetonPlatte.Plattendicke + HBV.Holzbalken.Balkenhoehe))))

                ' The outline is drawn again because the logs and masks painted over the first
                ' one.
                .DrawRectangle(p, New Rectangle(Ursprung.X, Ursprung.Y, CInt(scale * 1000.0), CInt(scale * (HBV.BetonPlatte.Plattendicke + HBV.Holzbalken.Balkenhoehe))))
            Else
                ' The radius is clamped to half the beam width and written back into HBV, so the
                ' Brandschutz built below sees the clamped value.
                HBV.Holzbalken.RadiusDippelbaum = HBV.Holzbalken.Balkenbreite / 2.0
                xKoord = xKoord - CInt(scale * 0.5 * (Math.Ceiling(1000 / HBV.Holzbalken.Balkenbreite) * HBV.Holzbalken.Balkenbreite - 1000))
                ' With the radius clamped to b/2, the middle rectangle has zero width and each log
                ' top becomes a half circle.
                For i As Integer = 1 To CInt(Math.Ceiling(1000 / HBV.Holzbalken.Balkenbreite)) Step +1
                    'Obere zwei Radien
                    .FillEllipse(DippelbaumFarbe, New RectangleF(xKoord, yKoord + CSng(scale * HBV.BetonPlatte.Plattendicke), 2.0F * CSng(scale * HBV.Holzbalken.RadiusDippelbaum), 2.0F * CSng(scale * HBV.Holzbalken.RadiusDippelbaum)))
                    .FillEllipse(DippelbaumFarbe, New RectangleF(xKoord + CSng(scale * (HBV.Holzbalken.Balkenbreite - 2.0 * HBV.Holzbalken.RadiusDippelbaum)), yKoord + CSng(scale * HBV.BetonPlatte.Plattendicke), 2.0F * CSng(scale * HBV.Holzbalken.RadiusDippelbaum), 2.0F * CSng(scale * HBV.Holzbalken.RadiusDippelbaum)))
                    .FillRectangle(DippelbaumFarbe, New RectangleF(xKoord + CSng(scale * HBV.Holzbalken.RadiusDippelbaum), yKoord + CSng(scale * HBV.BetonPlatte.Plattendicke), CSng(scale * (HBV.Holzbalken.Balkenbreite - 2.0 * HBV.Holzbalken.RadiusDippelbaum)), CSng(scale * HBV.Holzbalken.Balkenhoehe)))
                    .FillRectangle(DippelbaumFarbe, New RectangleF(xKoord, yKoord + CSng(scale * (HBV.BetonPlatte.Plattendicke + HBV.Holzbalken.RadiusDippelbaum)), CSng(scale * HBV.Holzbalken.Balkenbreite), CSng(scale * (HBV.Holzbalken.Balkenhoehe - HBV.Holzbalken.RadiusDippelbaum))))
                    DippelbaumMitte.X = xKoord + CInt(0.5 * scale * HBV.Holzbalken.Balkenbreite)
                    DippelbaumMitte.Y = yKoord + CInt(scale * HBV.BetonPlatte.Plattendicke)
                    DippelbaumPoint.Add(DippelbaumMitte)
                    xKoord = xKoord + CInt(scale * HBV.Holzbalken.Balkenbreite)
                Next
                Dim VerbinderDrawer As SOLLAVOVerbinderDraw
                Select Case HBV.Schubfuge.Verbindertyp.SchraubenTyp
                    Case Enums.Verbindertyp.SOLLAVO_VB_100
                        VerbinderDrawer = New SOLLAVOVerbinderDraw_VB100
                    Case Else
                        VerbinderDrawer = New SOLLAVOVerbinderDraw_VB165
                End Select
                For Each DippelPunkt As PointF In DippelbaumPoint

                    'Verbindermittel zeichnen
                    DippelPunkt.X = DippelPunkt.X - CInt(scale * 10)
                    VerbinderDrawer.Draw(Graphics, DippelPunkt, CSng(scale), 1, 0, Color.Black)
                    DippelPunkt.X = DippelPunkt.X + CInt(scale * 20)
                    VerbinderDrawer.Draw(Graphics, DippelPunkt, CSng(scale), 1, 0, Color.Black)
                Next

                'obere und untere schraffierung
                .FillRectangle(Brushes.WhiteSmoke, New RectangleF(0, 0, Ursprung.X, TargetPicSize.Height))
                .FillRectangle(Brushes.WhiteSmoke, New RectangleF(CSng(Ursprung.X + scale * 1000.0) + 1, 0, TargetPicSize.Width - CSng(Ursprung.X + scale * 1000.0), TargetPicSize.Height))
                .FillRectangle(Brushes.WhiteSmoke, New RectangleF(0, Ursprung.Y + CSng(scale * (HBV.BetonPlatte.Plattendicke + HBV.Holzbalken.Balkenhoehe)), TargetPicSize.Width, TargetPicSize.Height - Ursprung.Y + CSng(scale * (HBV.BetonPlatte.Plattendicke + HBV.Holzbalken.Balkenhoehe))))

                .DrawRectangle(p, New Rectangle(Ursprung.X, Ursprung.Y, CInt(scale * 1000.0), CInt(scale * (HBV.BetonPlatte.Plattendicke + HBV.Holzbalken.Balkenhoehe))))
            End If
            ' The slab thickness is dimensioned right of the strip, so it comes after the masks.
            ML.show(Graphics, Font, Ursprung.X + scale * 1000.0, Ursprung.Y, Ursprung.X + scale * 1000.0, Ursprung.Y + scale * HBV.BetonPlatte.Plattendicke, HBV.BetonPlatte.Plattendicke.ToString(), MaszLinie.Place.Rechts, 20, Color.Black)
            'Brandschutzschicht berechnen
            Dim brandschutz As New Brandschutz(HBV)
            'Brandbereich
            .FillRectangle(Brushes.Red, New Drawing.RectangleF(Ursprung.X, Ursprung.Y + CInt(scale * (HBV.BetonPlatte.Plattendicke + HBV.Holzbalken.Balkenhoehe - brandschutz.Abbrandtiefe)), CInt(scale * 1000.0), CInt(scale * brandschutz.Abbrandtiefe)))
            .DrawRectangle(Pens.Black, New Rectangle(Ursprung.X, Ursprung.Y + CInt(scale * (HBV.BetonPlatte.Plattendicke + HBV.Holzbalken.Balkenhoehe - brandschutz.Abbrandtiefe)), CInt(scale * 1000.0), CInt(scale * (brandschutz.Abbrandtiefe))))
            'vektor zeichenpunkt balkendruck
            xKoord = Ursprung.X - CInt(scale * 0.5 * (Math.Ceiling(1000 / HBV.Holzbalken.Balkenbreite) * HBV.Holzbalken.Balkenbreite - 1000))
            xKoord = xKoord + CInt(2.0 * (scale * HBV.Holzbalken.Balkenbreite))
            yKoord = Ursprung.Y + CInt(scale * (HBV.BetonPlatte.Plattendicke + HBV.Holzbalken.Balkenhoehe))
            'Balkenbreite darstellen
            Dim bisX As Integer = xKoord + CInt(scale * HBV.Holzbalken.Balkenbreite)
            Dim bisY As Integer = yKoord
            ' The beam width is dimensioned under that third log, 50 px below the section.
            ML.show(Graphics, Font, xKoord, yKoord, bisX, bisY, HBV.Holzbalken.Balkenbreite.ToString("0"), MaszLinie.Place.Unten, 50, Color.Black)
            'Abbrandtiefe darstellen
            xKoord = xKoord + CInt(scale * HBV.Holzbalken.Balkenbreite)
            ' The charring depth is dimensioned on the right edge of the same log, upward from the
            ' bottom of the section.
            ML.show(Graphics, Font, xKoord, yKoord, xKoord, yKoord - scale * brandschutz.Abbrandtiefe, brandschutz.Abbrandtiefe.ToString(), MaszLinie.Place.Rechts, 30, Color.Black)
            yKoord = yKoord - CInt(scale * HBV.Schalungsdicke)

            'Schraubenverteilung berechnen
            SchubfugenKoord = New Point
            ' Edge distance that centres the connector rows inside the beam width, assuming rows
            ' 20 mm wide with 40 mm gaps. Example: b = 180 with 2 rows gives (180 - (40 + 40)) / 2
            ' = 50.
            Dim randabstreihe As Double = (HBV.Holzbalken.Balkenbreite - ((HBV.Schubfuge.VerbinderSpalte.Verbinderreihen * 20) + (HBV.Schubfuge.VerbinderSpalte.Verbinderreihen - 1) * 40)) / 2
            xKoord = xKoord + CInt(scale * randabstreihe)

            For i As Integer = 0 To HBV.Schubfuge.VerbinderSpalte.Verbinderreihen - 1 Step +1
                SchubfugenKoord.X = xKoord
                SchubfugenKoord.Y = yKoord
                SchubfugenKoord.X = SchubfugenKoord.X + CInt(scale * 20)
                xKoord = xKoord + CInt(scale * 60)
            Next i

            'Ipsilonpkt Berechnen fuer verbinderdarstellung
            'Ipsilonstuetzpunkte und vektor defininieren
            'punkt1

            Dim Konstant_3tel As Double = scale * 20
            'Höhe der Verbinder vom Durchstanzpunkt aus nach oben
            stuetzIpsi1.X = Ursprung.X + CSng(scale * (500.0 - HBV.Holzbalken.Balkenbreite / 2.0))
            stuetzIpsi1.Y = Ursprung.Y + CSng(scale * (HBV.BetonPlatte.Plattendicke + HBV.Schalungsdicke + HBV.Holzbalken.Balkenhoehe))
            'punkt2
            stuetzIpsi2.X = stuetzIpsi1.X + CSng(scale * randabstreihe)
            stuetzIpsi2.Y = stuetzIpsi1.Y
            ML.show(Graphics, Font, stuetzIpsi1.X, stuetzIpsi1.Y, stuetzIpsi2.X, stuetzIpsi2.Y, randabstreihe.ToString("0"), MaszLinie.Place.Unten, Konstant_3tel, Color.Black)
            'Erzeugung Ipsilon-Linien
            For i As Integer = 0 To HBV.Schubfuge.VerbinderSpalte.Verbinderreihen - 2
                stuetzIpsi1.X = stuetzIpsi2.X
                stuetzIpsi2.X = stuetzIpsi2.X + CSng(scale * 20.0)


                stuetzIpsi1.Y = stuetzIpsi2.Y
                ML.show(Graphics, Font, stuetzIpsi1.X, stuetzIpsi1.Y, stuetzIpsi2.X, stuetzIpsi2.Y, "20", MaszLinie.Place.Unten, Konstant_3tel, Color.Black)
                stuetzIpsi1.X = stuetzIpsi2.X
                stuetzIpsi2.X = stuetzIpsi2.X + CSng(scale * 40.0)
                ML.show(Graphics, Font, stuetzIpsi1.X, stuetzIpsi1.Y, stuetzIpsi2.X, stuetzIpsi2.Y, "40", MaszLinie.Place.Unten, Konstant_3tel, Color.Black)
            Next
            ' This closes the chain with the last connector width and the right edge distance,
            ' mirroring the start.
            stuetzIpsi1.X = stuetzIpsi2.X
            stuetzIpsi2.X = stuetzIpsi2.X + CSng(scale * 20.0)
            stuetzIpsi1.Y = stuetzIpsi2.Y
            ML.show(Graphics, Font, stuetzIpsi1.X, stuetzIpsi1.Y, stuetzIpsi2.X, stuetzIpsi2.Y, "20", MaszLinie.Place.Unten, Konstant_3tel, Color.Black)
            stuetzIpsi1.X = stuetzIpsi2.X
            stuetzIpsi2.X = stuetzIpsi2.X + CSng(scale * randabstreihe)
            ML.show(Graphics, Font, stuetzIpsi1.X, stuetzIpsi1.Y, stuetzIpsi2.X, stuetzIpsi2.Y, randabstreihe.ToString("0"), MaszLinie.Place.Unten, Konstant_3tel, Color.Black)


            ' Reinforcement is drawn only for slabs thicker than 100 mm. A bar runs one beam
            ' width, centred on the strip, 25 mm above the slab underside. Legs rise by (d - 60)
            ' mm, so their tops sit 35 mm below the slab top. Example: d = 120 gives a bar at 95
            ' mm depth and 60 mm legs.
            If HBV.BetonPlatte.Plattendicke > 100.0 Then
                'Querbewehrung der Betonplatte bei Dicke > 100
                xKoord = Ursprung.X + CInt(scale * 1000.0 / 2.0)
                yKoord = Ursprung.Y + CInt(scale * (HBV.BetonPlatte.Plattendicke - 25.0))
                .DrawLine(pd, xKoord, yKoord, xKoord - CInt(HBV.Holzbalken.Balkenbreite / 2.0 * scale), yKoord)
                .DrawLine(pd, xKoord, yKoord, xKoord + CInt(HBV.Holzbalken.Balkenbreite / 2.0 * scale), yKoord)
                xKoord = xKoord - CInt(HBV.Holzbalken.Balkenbreite / 2.0 * scale)
                .DrawLine(pd, xKoord, yKoord, xKoord, yKoord - CInt((HBV.BetonPlatte.Plattendicke - 60.0) * scale))
                xKoord = xKoord + 2 * CInt(HBV.Holzbalken.Balkenbreite / 2.0 * scale)
                .DrawLine(pd, xKoord, yKoord, xKoord, yKoord - CInt((HBV.BetonPlatte.Plattendicke - 60.0) * scale))
                xKoord = xKoord - 2 * CInt(HBV.Holzbalken.Balkenbreite / 2.0 * scale)
                yKoord = yKoord - CInt((HBV.BetonPlatte.Plattendicke - 60.0) * scale)
                ' At the top of each leg, a 200 mm bar runs outward. The left one goes left and
                ' the right one goes right.
                .DrawLine(pd, xKoord, yKoord, xKoord - CInt(scale * 200.0), yKoord)
                xKoord = xKoord + (2 * CInt(HBV.Holzbalken.Balkenbreite / 2.0 * scale))
                .DrawLine(pd, xKoord, yKoord, xKoord + CInt(scale * 200.0), yKoord)
            End If

            ' Only the brushes, pens and font created in this method are disposed here. The shared
            ' Pens.Black and Brushes instances are left alone.
            DippelbaumFarbe.Dispose()
            BetonFarbe.Dispose()
            p.Dispose()
            pd.Dispose()
            Font.Dispose()
        End With
    End Sub

End Class
End Namespace
