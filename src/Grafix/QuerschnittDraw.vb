' Draws a plain cross-section of a timber-concrete composite beam onto a caller-supplied Graphics,
' scaled to fit a target picture size. The section is a concrete slab, a formwork layer under it
' and a timber beam centred beneath, each with dimension lines drawn through MaszLinie.show. A
' running corner point (BetonLeft) starts at the slab's top-left and is shifted to the beam's
' top-left and then its top-right, so every later step depends on the offsets applied before it.
' The brushes, pen and font are created on each call and disposed at the end, while the Graphics
' stays with the caller.
Imports System
Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing
Imports System.Drawing.Text


Namespace Grafix

    ''' <summary>
    ''' Zeichnet einen blanken Querschnitt
    ''' </summary>
    Public Class QuerschnittDraw

        Public Sub New()
        End Sub

        Public Sub Draw(ByVal HBV As HbvTraeger, ByVal TargetPicSize As Size, ByVal Graphics As Graphics)
            Dim g As Graphics = Graphics
            Dim BetonLeft As PointF
            Dim Font As Font
            Dim Point As Point
            Dim Scale As Double
            Dim BetonFill As Brush
            Dim BetonBorder As Pen
            Dim HolzFill As Brush
            Dim SchalungFill As Brush
            Dim MaszLinie1 As MaszLinie

            g.TextRenderingHint = System.Drawing.Text.TextRenderingHint.ClearTypeGridFit
            g.Clear(Color.White)

            HolzFill = New SolidBrush(Color.BurlyWood)
            BetonFill = New SolidBrush(Color.Gray)
            SchalungFill = New SolidBrush(Color.SaddleBrown)
            BetonBorder = New Pen(Color.Black)
            Font = New Font("Arial", 7)
            MaszLinie1 = New MaszLinie

            ' A zero span is replaced with 1 on the passed object itself, so the caller sees the
            ' change, although this method never reads the span afterwards.
            If (HBV.Stuetzweite = 0) Then
                HBV.Stuetzweite = 1
            End If

            '******************************************************************************
            '*** Bestimmung des Maßstabes, damit alles ins vorgegebene Grafikfenster passt
            '******************************************************************************
            Scale = Math.Min(0.75 * TargetPicSize.Width / HBV.BetonPlatte.EffPlattenbreite, 0.5 * TargetPicSize.Height / (HBV.BetonPlatte.Plattendicke + HBV.Holzbalken.Balkenhoehe + HBV.Schalungsdicke))
            '******************************************************************************
            '*** Platzierung der Bildes so, dass der Plattenmittelpunkt auch mittig im Bild liegt
            '******************************************************************************
            Point.X = CInt(TargetPicSize.Width / 2) - CInt(Scale * HBV.BetonPlatte.EffPlattenbreite / 2) - 20
            ' The scale above is the smaller of two px-per-mm ratios, one for 75 % of the width
            ' and one for 50 % of the height. For example, with 400x300 px, b = 1000 mm and a
            ' total height of 100+200+20 = 320 mm, it is min(0.3, 0.47) = 0.3. X is then 200 - 150
            ' - 20 = 30, which puts the slab 20 px left of centre. Y is a fixed 70 px, which
            ' leaves room for the upper dimension line.
            Point.Y = 70

            'Die Koordinaten welche neu gesetzt werden
            BetonLeft.X = Point.X
            BetonLeft.Y = Point.Y
            '***************************************************
            '*** Zeichnung der Betonplatte 
            '***************************************************
            g.DrawRectangle(BetonBorder, BetonLeft.X, BetonLeft.Y, CInt(Scale * HBV.BetonPlatte.EffPlattenbreite), CInt(Scale * HBV.BetonPlatte.Plattendicke))
            ' The fill is inset by 1 px and shortened by 1 so the black border stays visible, and
            ' both use the same CInt-rounded sizes.
            g.FillRectangle(BetonFill, BetonLeft.X + 1, BetonLeft.Y + 1, CInt(Scale * HBV.BetonPlatte.EffPlattenbreite) - 1, CInt(Scale * HBV.BetonPlatte.Plattendicke) - 1)
            '**********************************************************************************
            '*** Bemaßung der Betonplatte
            '**********************************************************************************
            MaszLinie.show(g, Font, BetonLeft.X, BetonLeft.Y, BetonLeft.X + Scale * HBV.BetonPlatte.EffPlattenbreite, BetonLeft.Y, "eff. b = " & HBV.BetonPlatte.EffPlattenbreite.ToString("0") & " mm", MaszLinie.Place.Oben, 20, Color.Black)
            ' The slab thickness is dimensioned on the right edge, running from the top corner
            ' down by the scaled thickness.
            MaszLinie.show(g, Font, BetonLeft.X + Scale * HBV.BetonPlatte.EffPlattenbreite, BetonLeft.Y, BetonLeft.X + Scale * HBV.BetonPlatte.EffPlattenbreite, BetonLeft.Y + Scale * HBV.BetonPlatte.Plattendicke, HBV.BetonPlatte.Plattendicke.ToString, MaszLinie.Place.Rechts, 20, Color.Black)

            '*******************************************************
            '*** die Schalung
            '*******************************************************
            g.DrawRectangle(BetonBorder, BetonLeft.X, BetonLeft.Y + CInt(Scale * HBV.BetonPlatte.Plattendicke), CInt(Scale * HBV.BetonPlatte.EffPlattenbreite), CInt(Scale * HBV.Schalungsdicke))
            ' The formwork rectangle starts at the CInt-rounded slab bottom, so it joins the slab
            ' without a gap.
            g.FillRectangle(SchalungFill, BetonLeft.X + 1, BetonLeft.Y + 1 + CInt(Scale * HBV.BetonPlatte.Plattendicke), CInt(Scale * HBV.BetonPlatte.EffPlattenbreite) - 1, CInt(Scale * HBV.Schalungsdicke) - 1)
            '*******************************************************
            '*** Start- und Endpunkt des hervorgehobenen Holzquerschnittes
            '*******************************************************
            BetonLeft.X += CInt(Scale * HBV.BetonPlatte.EffPlattenbreite / 2 - Scale * HBV.Holzbalken.Balkenbreite / 2)
            ' The corner now moves to the beam's top-left. For example, at scale 0.3 with b = 1000
            ' and a beam width of 120, X shifts by 150 - 18 = 132 px, which centres the beam under
            ' the slab, and Y drops below the slab and the formwork.
            BetonLeft.Y += CInt(Scale * (HBV.BetonPlatte.Plattendicke + HBV.Schalungsdicke))

            'Bemaßung der Schalungsdicke
            If (HBV.Schalungsdicke <> 0) Then
                ' The dimension runs up from the beam top by the formwork thickness, on the beam's
                ' left side.
                MaszLinie.show(g, Font, BetonLeft.X, BetonLeft.Y - Scale * HBV.Schalungsdicke, BetonLeft.X, BetonLeft.Y, HBV.Schalungsdicke.ToString, MaszLinie.Place.Links, 30, Color.Black)
            End If

            g.DrawRectangle(BetonBorder, BetonLeft.X, BetonLeft.Y, CInt(Scale * HBV.Holzbalken.Balkenbreite), CInt(Scale * HBV.Holzbalken.Balkenhoehe))
            g.FillRectangle(HolzFill, BetonLeft.X + 1, BetonLeft.Y + 1, CInt(Scale * HBV.Holzbalken.Balkenbreite) - 1, CInt(Scale * HBV.Holzbalken.Balkenhoehe) - 1)

            ' The beam width is dimensioned along the beam's bottom edge, 5 px away.
            MaszLinie.show(g, Font, BetonLeft.X, BetonLeft.Y + Scale * HBV.Holzbalken.Balkenhoehe, BetonLeft.X + Scale * HBV.Holzbalken.Balkenbreite, BetonLeft.Y + Scale * HBV.Holzbalken.Balkenhoehe, HBV.Holzbalken.Balkenbreite.ToString, MaszLinie.Place.Unten, 5, Color.Black)

            'Bemaßung der Balkenhöhe
            BetonLeft.X += CInt(Scale * HBV.Holzbalken.Balkenbreite)
            ' The line above moved the corner to the beam's top-right, so the height dimension
            ' sits on the right side.
            MaszLinie.show(g, Font, BetonLeft.X, BetonLeft.Y, BetonLeft.X, BetonLeft.Y + Scale * HBV.Holzbalken.Balkenhoehe, HBV.Holzbalken.Balkenhoehe.ToString, MaszLinie.Place.Rechts, 30, Color.Black)

            ' Only objects created here are disposed; the Graphics passed in is left open for the
            ' caller.
            HolzFill.Dispose()
            BetonFill.Dispose()
            SchalungFill.Dispose()
            BetonBorder.Dispose()
            Font.Dispose()
        End Sub

    End Class
End Namespace
