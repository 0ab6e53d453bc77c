' Draws a scaled cross-section of a 1000 mm wide strip. A gray slab rectangle is drawn first, then
' a row of timber beams with rounded tops is laid over its lower part. WhiteSmoke masks then hide
' the beams that run past the strip, and dimension lines are added through MaszLinie.show. Xmin
' and Ymin act as a shared pixel cursor that each stage resets or advances, so the order of stages
' matters. Draw also writes corrected values back into the HbvTraeger it receives.
Imports System.Drawing
Imports System.Drawing.Text


Namespace Grafix


    Public Class QuerschnittDippelDraw

        ''' <summary>
        ''' Draws the cross-section of a 1000 mm wide strip into G, with all input lengths in mm. It
        ''' writes back into HBV: a zero Stuetzweite becomes 1, and a RadiusDippelbaum not smaller
        ''' than Balkenbreite is replaced by half of it.
        ''' </summary>
        Public Sub Draw(ByVal HBV As HbvTraeger, ByVal TargetPicSize As System.Drawing.Size, ByVal Graphics As System.Drawing.Graphics)
            Dim G As Graphics = Graphics
            ' Text is set to ClearType and the canvas is cleared to white, so nothing from an
            ' earlier drawing on the caller's Graphics stays visible.
            G.TextRenderingHint = TextRenderingHint.ClearTypeGridFit
            G.Clear(Color.White)

            Dim HolzFarbe As New SolidBrush(Color.BurlyWood)
            Dim HintergrundFarbe As New SolidBrush(Color.Gray)

            Dim RahmenStift As New Pen(Color.Black)

            Dim SchriftA As New Font("Arial", 7)

            Dim ML As New MaszLinie

            Dim MPPos As Point

            Dim Xmin, Ymin, Xmax, Ymax As Integer 'Größter und Kleinster X,Y-Wert im Bild

            Dim Skal As Double 'Skalierungsfaktor (Multiplikator)

            ' Stuetzweite is not read again in this method; the corrected value remains on HBV
            ' after the call.
            If HBV.Stuetzweite = 0.0 Then HBV.Stuetzweite = 1
            '-----------------------------------------------------------
            'Maximalen Skalierungsfaktor berechnen
            '-----------------------------------------------------------
            Skal = Math.Min( _
                                0.6 * TargetPicSize.Width / 1000, _
                                0.5 * TargetPicSize.Height / (HBV.BetonPlatte.Plattendicke + HBV.Holzbalken.Balkenhoehe + HBV.Schalungsdicke) _
                            )

            '-----------------------------------------------------------
            'Startpunkt (vor der Skalierung) festlegen (in mm)
            'Dies ist der Mittelpunkt der Trägerbalken (nur Holz) auf Auflager A
            '-----------------------------------------------------------
            MPPos.X = CInt(TargetPicSize.Width / 2) - CInt(Skal * 1000 / 2)
            ' The top margin is a fixed 70 px regardless of Skal, which leaves space for the upper
            ' dimension line drawn at offset 20.
            MPPos.Y = 70

            '-----------------------------------------------------------
            ' Furnieroteplatte zeichnen
            '-----------------------------------------------------------
            Xmin = MPPos.X
            Ymin = MPPos.Y
            ' The outline spans both slab and beam depth, so the gray fill shows between beams
            ' wherever timber is not drawn.
            G.DrawRectangle(RahmenStift, Xmin, Ymin, CInt(Skal * 1000), CInt(Skal * (HBV.BetonPlatte.Plattendicke + HBV.Holzbalken.Balkenhoehe)))
            ' The fill starts one pixel in and is one pixel smaller, which keeps the black outline
            ' visible.
            G.FillRectangle(HintergrundFarbe, Xmin + 1, Ymin + 1, CInt(Skal * 1000) - 1, CInt(Skal * (HBV.BetonPlatte.Plattendicke + HBV.Holzbalken.Balkenhoehe)) - 1)

            ' This is the horizontal 1000 mm dimension along the top edge.
            MaszLinie.show(G, SchriftA, Xmin, Ymin, Xmin + Skal * 1000, Ymin, _
                                "1000 mm", _
                                MaszLinie.Place.Oben, _
                                20, _
                                Color.Black)
            ' The slab thickness is dimensioned at the horizontal centre of the strip.
            MaszLinie.show(G, SchriftA, Xmin + Skal * 1000 / 2, Ymin, Xmin + Skal * 1000 / 2, Ymin + Skal * HBV.BetonPlatte.Plattendicke, _
                                HBV.BetonPlatte.Plattendicke.ToString, _
                                MaszLinie.Place.Rechts, _
                                20, _
                                Color.Black)

            '-----------------------------------------------------------
            'Dippelbäume zeichnen
            '-----------------------------------------------------------
            If HBV.Holzbalken.RadiusDippelbaum < HBV.Holzbalken.Balkenbreite Then

                ' The beam row is centred on the strip. With Balkenbreite 180, Ceiling(1000/180) =
                ' 6 beams span 1080 mm, so 40 mm hangs over each side; at Skal 0.36 the start
                ' moves 14 px left. A zero Balkenbreite gives an infinite count, and CInt throws
                ' OverflowException.
                Xmin = Xmin - CInt(Skal * 0.5 * (Math.Ceiling(1000 / HBV.Holzbalken.Balkenbreite) * HBV.Holzbalken.Balkenbreite - 1000))

                For i As Integer = 1 To CInt(Math.Ceiling(1000 / HBV.Holzbalken.Balkenbreite))

                    ' Each beam is built from two corner circles of radius RadiusDippelbaum, a
                    ' middle strip at full height, and a full-width block starting one radius
                    ' down. Together these give a profile with rounded top corners.
                    G.FillEllipse(HolzFarbe, New RectangleF(Xmin, Ymin + CSng(Skal * HBV.BetonPlatte.Plattendicke), 2 * CSng(Skal * HBV.Holzbalken.RadiusDippelbaum), 2 * CSng(Skal * HBV.Holzbalken.RadiusDippelbaum)))
                    G.FillEllipse(HolzFarbe, New RectangleF(Xmin + CSng(Skal * (HBV.Holzbalken.Balkenbreite - 2 * HBV.Holzbalken.RadiusDippelbaum)), Ymin + CSng(Skal * HBV.BetonPlatte.Plattendicke), 2 * CSng(Skal * HBV.Holzbalken.RadiusDippelbaum), 2 * CSng(Skal * HBV.Holzbalken.RadiusDippelbaum)))
                    G.FillRectangle(HolzFarbe, New RectangleF(Xmin + CSng(Skal * HBV.Holzbalken.RadiusDippelbaum), Ymin + CSng(Skal * HBV.BetonPlatte.Plattendicke), CSng(Skal * (HBV.Holzbalken.Balkenbreite - 2 * HBV.Holzbalken.RadiusDippelbaum)), CSng(Skal * (HBV.Holzbalken.Balkenhoehe))))
                    G.FillRectangle(HolzFarbe, New RectangleF(Xmin, Ymin + CSng(Skal * (HBV.BetonPlatte.Plattendicke + HBV.Holzbalken.RadiusDippelbaum)), CSng(Skal * HBV.Holzbalken.Balkenbreite), CSng(Skal * (HBV.Holzbalken.Balkenhoehe - HBV.Holzbalken.RadiusDippelbaum))))

                    ' Each step is rounded to whole pixels separately, so small rounding errors
                    ' add up across the row.
                    Xmin = Xmin + CInt(Skal * HBV.Holzbalken.Balkenbreite)
                Next

                'Weißes Fenster für überständige Träger einzeichnen
                G.FillRectangle(Brushes.WhiteSmoke, New RectangleF(0, 0, MPPos.X, TargetPicSize.Height))
                G.FillRectangle(Brushes.WhiteSmoke, New RectangleF(CSng(MPPos.X + Skal * 1000) + 1, 0, TargetPicSize.Width - CSng(MPPos.X + Skal * 1000), TargetPicSize.Height))
                G.FillRectangle(Brushes.WhiteSmoke, New RectangleF(0, MPPos.Y + CSng(Skal * (HBV.BetonPlatte.Plattendicke + HBV.Holzbalken.Balkenhoehe)), TargetPicSize.Width, TargetPicSize.Height - MPPos.Y + CSng(Skal * (HBV.BetonPlatte.Plattendicke + HBV.Holzbalken.Balkenhoehe))))

                'Platte nochmals zeichnen, um Dippel-Ecken abzudecken
                G.DrawRectangle(RahmenStift, New Rectangle(MPPos.X, MPPos.Y, CInt(Skal * 1000), CInt(Skal * (HBV.BetonPlatte.Plattendicke + HBV.Holzbalken.Balkenhoehe))))
            Else

                ' When the radius is at least the beam width, half the width is used instead. The
                ' middle strip then has zero width, and the two circles meet to form a
                ' semicircular top. The changed radius stays on HBV. The rest of this branch
                ' repeats the drawing above.
                HBV.Holzbalken.RadiusDippelbaum = HBV.Holzbalken.Balkenbreite / 2.0


                Xmin = Xmin - CInt(Skal * 0.5 * (Math.Ceiling(1000 / HBV.Holzbalken.Balkenbreite) * HBV.Holzbalken.Balkenbreite - 1000))

                For i As Integer = 1 To CInt(Math.Ceiling(1000 / HBV.Holzbalken.Balkenbreite))

                    G.FillEllipse(HolzFarbe, New RectangleF(Xmin, Ymin + CSng(Skal * HBV.BetonPlatte.Plattendicke), 2 * CSng(Skal * HBV.Holzbalken.RadiusDippelbaum), 2 * CSng(Skal * HBV.Holzbalken.RadiusDippelbaum)))
                    G.FillEllipse(HolzFarbe, New RectangleF(Xmin + CSng(Skal * (HBV.Holzbalken.Balkenbreite - 2 * HBV.Holzbalken.RadiusDippelbaum)), Ymin + CSng(Skal * HBV.BetonPlatte.Plattendicke), 2 * CSng(Skal * HBV.Holzbalken.RadiusDippelbaum), 2 * CSng(Skal * HBV.Holzbalken.RadiusDippelbaum)))
                    G.FillRectangle(HolzFarbe, New RectangleF(Xmin + CSng(Skal * HBV.Holzbalken.RadiusDippelbaum), Ymin + CSng(Skal * HBV.BetonPlatte.Plattendicke), CSng(Skal * (HBV.Holzbalken.Balkenbreite - 2 * HBV.Holzbalken.RadiusDippelbaum)), CSng(Skal * (HBV.Holzbalken.Balkenhoehe))))
                    G.FillRectangle(HolzFarbe, New RectangleF(Xmin, Ymin + CSng(Skal * (HBV.BetonPlatte.Plattendicke + HBV.Holzbalken.RadiusDippelbaum)), CSng(Skal * HBV.Holzbalken.Balkenbreite), CSng(Skal * (HBV.Holzbalken.Balkenhoehe - HBV.Holzbalken.RadiusDippelbaum))))

                    Xmin = Xmin + CInt(Skal * HBV.Holzbalken.Balkenbreite)
                Next

                'Weißes Fenster für überständige Träger einzeichnen
                G.FillRectangle(Brushes.WhiteSmoke, New RectangleF(0, 0, MPPos.X, TargetPicSize.Height))
                G.FillRectangle(Brushes.WhiteSmoke, New RectangleF(CSng(MPPos.X + Skal * 1000) + 1, 0, TargetPicSize.Width - CSng(MPPos.X + Skal * 1000), TargetPicSize.Height))
                G.FillRectangle(Brushes.WhiteSmoke, New RectangleF(0, MPPos.Y + CSng(Skal * (HBV.BetonPlatte.Plattendicke + HBV.Holzbalken.Balkenhoehe)), TargetPicSize.Width, TargetPicSize.Height - MPPos.Y + CSng(Skal * (HBV.BetonPlatte.Plattendicke + HBV.Holzbalken.Balkenhoehe))))

                'Platte nochmals zeichnen, um Dippel-Ecken abzudecken
                G.DrawRectangle(RahmenStift, New Rectangle(MPPos.X, MPPos.Y, CInt(Skal * 1000), CInt(Skal * (HBV.BetonPlatte.Plattendicke + HBV.Holzbalken.Balkenhoehe))))
            End If

            '-----------------------------------------------------------
            'Holzbalken
            '-----------------------------------------------------------
            Xmin = MPPos.X - CInt(Skal * 0.5 * (Math.Ceiling(1000 / HBV.Holzbalken.Balkenbreite) * HBV.Holzbalken.Balkenbreite - 1000)) 'Beginn links des Platte
            ' The cursor moves one beam to the right, so the width is dimensioned on the second
            ' beam rather than the partly masked first one.
            Xmin = Xmin + CInt(1 * (Skal * HBV.Holzbalken.Balkenbreite))
            ' Ymin is the top of the beams, which is the underside of the slab.
            Ymin = MPPos.Y + CInt(Skal * HBV.BetonPlatte.Plattendicke)

            Xmax = Xmin + CInt(Skal * HBV.Holzbalken.Balkenbreite)
            Ymax = Ymin
            ' The beam width is printed without decimals below the beam, at offset 60.
            MaszLinie.show(G, SchriftA, Xmin, Ymin, Xmax, Ymax, _
                            HBV.Holzbalken.Balkenbreite.ToString("0"), _
                            MaszLinie.Place.Unten, _
                            60, _
                            Color.Black)

            ' The cursor moves to the right edge of the same beam, where the beam height is
            ' dimensioned from the slab underside downward.
            Xmin = Xmin + CInt(Skal * HBV.Holzbalken.Balkenbreite)
            MaszLinie.show(G, SchriftA, Xmin, Ymin, Xmin, Ymin + Skal * HBV.Holzbalken.Balkenhoehe, _
                            HBV.Holzbalken.Balkenhoehe.ToString, _
                            MaszLinie.Place.Rechts, _
                            30, _
                            Color.Black)

            ' Only the brushes, pen and font created here are disposed; the Graphics passed in is
            ' left open for the caller.
            HolzFarbe.Dispose()
            HintergrundFarbe.Dispose()
            RahmenStift.Dispose()
            SchriftA.Dispose()

        End Sub


    End Class

End Namespace
