' Draws the shear-coverage picture of an HbvTraeger into a Graphics. It shows a scaled
' cross-section with the concrete slab above and the timber beam below the joint line, red strips
' where the slab's Zustand is 2, and numbered sections with dimensions along the span. It also
' plots the shear-flow curves for t = 0 and t -> oo against an envelope mirrored from the joint's
' coverage line. One factor maps span and depth into the picture, and a second one scales every
' flow value about the joint line. Stations run from 0 to Lastfall.Rp, spaced Delta_X apart, and
' labels read stations up to index 200.
Imports System.Drawing.Drawing2D

Namespace Grafix

    Public Class SchubdeckungDraw

        ''' <summary>
        ''' Holds one entry per station, 0 to Lastfall.Rp. The property hands out this array itself,
        ''' so writes through it change the field.
        ''' </summary>
        Private _vbresist(Lastfall.Rp) As Double

        Public ReadOnly Property VerbinderWiderstand() As Double()
            Get
                Return _vbresist
            End Get
        End Property

        ''' <summary>
        ''' The whole body runs inside one Try with an empty Catch, so any exception ends drawing
        ''' silently, keeps whatever was already drawn and skips the disposals at the end.
        ''' </summary>
        Public Sub Draw(ByVal Hbv As HbvTraeger, ByVal TargetPicSize As Size, ByVal Graphics As Graphics)

            Try
                Dim grfx As Graphics
                grfx = Graphics
                grfx.TextRenderingHint = Drawing.Text.TextRenderingHint.SingleBitPerPixelGridFit

                Dim gelGndSchubdeckungslinie(Lastfall.Rp) As Double
                Dim schubflussMinMax(Lastfall.Rp) As Double
                Dim schubflussMaxMax(Lastfall.Rp) As Double
                Dim einteilung(9) As String
                einteilung(0) = "I"
                einteilung(1) = "II"
                einteilung(2) = "III"
                einteilung(3) = "IV"
                einteilung(4) = "V"
                einteilung(5) = "VI"
                einteilung(6) = "VII"
                einteilung(7) = "VIII"
                einteilung(8) = "IX"
                einteilung(9) = "X"
                ' Copies the governing timber-shear combination's flow at t0 and at too for each
                ' station, or 0 at every station when LFK_Tragfaehigkeit is Nothing; the coverage
                ' line is read without such a check.
                For i As Integer = 0 To Lastfall.Rp
                    If Not IsNothing(Hbv.LFK_Tragfaehigkeit) Then
                        schubflussMinMax(i) = Hbv.LFK_Tragfaehigkeit.MassgebendeKombinationHolz_Querkraft.Schnittgroessen_t0(i).Schubfluss
                    Else
                        schubflussMinMax(i) = 0
                    End If
                    If Not IsNothing(Hbv.LFK_Tragfaehigkeit) Then
                        schubflussMaxMax(i) = Hbv.LFK_Tragfaehigkeit.MassgebendeKombinationHolz_Querkraft.Schnittgroessen_too(i).Schubfluss
                    Else
                        schubflussMaxMax(i) = 0
                    End If
                    gelGndSchubdeckungslinie(i) = Hbv.Schubfuge.Schubdeckungslinie(i)
                Next
                grfx.Clear(Color.Transparent)
                Dim sf As New StringFormat()
                sf.Alignment = StringAlignment.Far
                sf.LineAlignment = StringAlignment.Near

                Dim rect As New RectangleF()

                ' Alpha 20 of 255 makes the timber and concrete fills only faintly tinted.
                Dim brushHolzHintergrund As Brush = New SolidBrush(Color.FromArgb(20, Color.BurlyWood))
                Dim brushZustand As Brush = New SolidBrush(Color.Red)
                Dim brushText As Brush = New SolidBrush(Color.Black)
                Dim brushBetonHintergrund As Brush = New SolidBrush(Color.FromArgb(20, Color.Gray))
                Dim hatchSchubabstützung As Drawing2D.HatchBrush = New Drawing2D.HatchBrush(Drawing2D.HatchStyle.DashedHorizontal, Color.Black)
                Dim penSchwarz As Pen = New Pen(Color.Black)
                Dim penSchubfuge As Pen = New Pen(hatchSchubabstützung)
                Dim fontMasszahlen As Font = New Font("Arial", 7)
                Dim masszahl As MaszLinie
                masszahl = New MaszLinie()

                Dim listeDerPunkte As ArrayList = New ArrayList()

                ' A span of 0 is replaced by 1 on the HbvTraeger object itself, which keeps the
                ' divisions by Stuetzweite below finite; the caller then sees the changed value.
                If Hbv.Stuetzweite = 0 Then Hbv.Stuetzweite = 1
                ' Gives pixels per model unit as the smaller of the span fit and the depth fit, so
                ' the section uses at most 90% of either side. For example, 800x400 pixels, a span
                ' of 5000 and a depth of 120 + 240 + 20 = 380 give min(0.144, 0.947) = 0.144.
                Dim factorZeichnung As Double = System.Math.Min(0.9 * TargetPicSize.Width / Hbv.Stuetzweite, 0.9 * TargetPicSize.Height / (Hbv.BetonPlatte.Plattendicke + Hbv.Holzbalken.Balkenhoehe + Hbv.Schalungsdicke))  'für das maszstab

                Dim padding = New Point()

                ' Centres the span horizontally (400 - 0.144*5000/2 = 40 in that example) and puts
                ' the joint line at mid-height; padding is a Point, so both values become whole
                ' pixels.
                padding.X = TargetPicSize.Width / 2 - (factorZeichnung * Hbv.Stuetzweite / 2)
                padding.Y = TargetPicSize.Height / 2

                Dim rectSize = New Size()

                rectSize.Width = factorZeichnung * Hbv.Stuetzweite
                rectSize.Height = factorZeichnung * Hbv.Holzbalken.Balkenhoehe
                ' The joint line is drawn with the hatched pen and reaches 5 pixels past each end
                ' of the span.
                grfx.DrawLine(penSchubfuge, padding.X - 5, padding.Y, CSng(padding.X + factorZeichnung * Hbv.Stuetzweite + 5), padding.Y)

                Dim rectLocation = New Point()

                rectLocation.X = padding.X
                ' The beam starts half a formwork thickness below the joint line and the slab ends
                ' half a thickness above it, so the formwork gap is centred on the line.
                rectLocation.Y = padding.Y + (factorZeichnung * 0.5 * Hbv.Schalungsdicke)

                Dim rechteck = New Rectangle(rectLocation, rectSize)

                grfx.DrawRectangle(penSchwarz, rechteck)
                grfx.FillRectangle(brushHolzHintergrund, rechteck)


                rectLocation.Y = padding.Y - (factorZeichnung * (0.5 * Hbv.Schalungsdicke + Hbv.BetonPlatte.Plattendicke))
                rectSize.Height = factorZeichnung * Hbv.BetonPlatte.Plattendicke

                rechteck.Location = rectLocation
                rechteck.Size = rectSize

                grfx.DrawRectangle(penSchwarz, rechteck)
                grfx.FillRectangle(brushBetonHintergrund, rechteck)

                ' Cuts the drawn span into 200 strips, one per station. Each station whose slab
                ' Zustand equals exactly 2.0 gets a red strip over the full slab height, with the
                ' x offset rounded to whole pixels.
                Dim width As Single = factorZeichnung * Hbv.Stuetzweite / 200

                Dim correctxPosition = padding.X
                Dim correctyPosition = padding.Y

                For i = 0 To Lastfall.Rp
                    rectLocation.X = correctxPosition + CInt(width * i)
                    rectLocation.Y = padding.Y - (factorZeichnung * (0.5 * Hbv.Schalungsdicke + Hbv.BetonPlatte.Plattendicke))
                    If Hbv.BetonPlatte.Zustand(i) = 2.0# Then
                        grfx.FillRectangle(brushZustand, New RectangleF(rectLocation, New SizeF(width, Hbv.BetonPlatte.Plattendicke * factorZeichnung)))
                    End If
                Next

                'einteilung
                width = factorZeichnung * Hbv.Stuetzweite / Hbv.OptBereiche

                correctxPosition = padding.X
                correctyPosition = padding.Y

                ' The section numerals sit one eighth of the height above the bottom, starting
                ' half a section width in from the left end, less 12 pixels.
                rectLocation.X = correctxPosition + CInt(width / 2.0#) - 12
                rectLocation.Y = TargetPicSize.Height - (TargetPicSize.Height / 8)
                Dim fontEinteilung As Font = New Font("Arial", 12, FontStyle.Bold)
                ' OptBereiche values 1, 2 and 5 give that many equal sections, and 4 gives a fixed
                ' split into 2, 3, 3 and 2 tenths. Any other value draws ten sections, each
                ' span/OptBereiche wide. Each section gets a MaszLinie with its length in model
                ' units; for example, a span of 5000 in 5 sections shows 1000 each, and every step
                ' advances by the rounded pixel width.
                Select Case Hbv.OptBereiche
                    Case 1
                        masszahl.show(grfx, fontMasszahlen, correctxPosition, correctyPosition, correctxPosition + CInt(width), correctyPosition, (width / factorZeichnung).ToString("0"), MaszLinie.Place.Unten, 30, Color.Black)
                        grfx.DrawString(einteilung(0), fontEinteilung, Brushes.Black, rectLocation)
                        correctxPosition += CInt(width)
                        rectLocation.X += CInt(width)
                    Case 2
                        For i = 0 To 1
                            masszahl.show(grfx, fontMasszahlen, correctxPosition, correctyPosition, correctxPosition + CInt(width), correctyPosition, (width / factorZeichnung).ToString("0"), MaszLinie.Place.Unten, 30, Color.Black)
                            grfx.DrawString(einteilung(i), fontEinteilung, Brushes.Black, rectLocation)
                            correctxPosition += CInt(width)
                            rectLocation.X += CInt(width)
                        Next
                    Case 4
                        ' Case 4 works in tenths of the span: with a span of 5000 the labels read
                        ' 1000, 1500, 1500 and 1000, and x moves on by 2, 3 and 3 rounded tenths.
                        width = factorZeichnung * Hbv.Stuetzweite / 10

                        masszahl.show(grfx, fontMasszahlen, correctxPosition, correctyPosition, correctxPosition + 2 * CInt(width), correctyPosition, (2 * Hbv.Stuetzweite / 10).ToString("0"), MaszLinie.Place.Unten, 30, Color.Black)
                        grfx.DrawString(einteilung(0), fontEinteilung, Brushes.Black, rectLocation)
                        correctxPosition += 2 * CInt(width)
                        rectLocation.X += 2 * CInt(width)

                        masszahl.show(grfx, fontMasszahlen, correctxPosition, correctyPosition, correctxPosition + 3 * CInt(width), correctyPosition, (3 * Hbv.Stuetzweite / 10).ToString("0"), MaszLinie.Place.Unten, 30, Color.Black)
                        grfx.DrawString(einteilung(1), fontEinteilung, Brushes.Black, rectLocation)
                        correctxPosition += 3 * CInt(width)
                        rectLocation.X += 3 * CInt(width)

                        masszahl.show(grfx, fontMasszahlen, correctxPosition, correctyPosition, correctxPosition + 3 * CInt(width), correctyPosition, (3 * Hbv.Stuetzweite / 10).ToString("0"), MaszLinie.Place.Unten, 30, Color.Black)
                        grfx.DrawString(einteilung(2), fontEinteilung, Brushes.Black, rectLocation)
                        correctxPosition += 3 * CInt(width)
                        rectLocation.X += 3 * CInt(width)

                        masszahl.show(grfx, fontMasszahlen, correctxPosition, correctyPosition, correctxPosition + 2 * CInt(width), correctyPosition, (2 * Hbv.Stuetzweite / 10).ToString("0"), MaszLinie.Place.Unten, 30, Color.Black)
                        grfx.DrawString(einteilung(3), fontEinteilung, Brushes.Black, rectLocation)
                    Case 5
                        'einteilung
                        For i = 0 To 4
                            masszahl.show(grfx, fontMasszahlen, correctxPosition, correctyPosition, correctxPosition + CInt(width), correctyPosition, (width / factorZeichnung).ToString("0"), MaszLinie.Place.Unten, 30, Color.Black)
                            grfx.DrawString(einteilung(i), fontEinteilung, Brushes.Black, rectLocation)
                            correctxPosition += CInt(width)
                            rectLocation.X += CInt(width)
                        Next
                    Case Else
                        For i = 0 To 9
                            masszahl.show(grfx, fontMasszahlen, correctxPosition, correctyPosition, correctxPosition + CInt(width), correctyPosition, (width / factorZeichnung).ToString("0"), MaszLinie.Place.Unten, 30, Color.Black)
                            grfx.DrawString(einteilung(i), fontEinteilung, Brushes.Black, rectLocation)
                            correctxPosition += CInt(width)
                            rectLocation.X += CInt(width)
                        Next

                End Select


                Dim factorZeichnungY As Double = TargetPicSize.Height * 0.25 / (Hbv.BetonPlatte.Plattendicke + Hbv.Schalungsdicke + Hbv.Holzbalken.Balkenhoehe)

                'Stifte für die Zeichnung erstellen
                Dim stiftBlau As Pen = New Pen(Color.Blue, 3.0F)
                Dim stiftBraun As Pen = New Pen(Color.Brown, 3.0F)
                Dim stiftGruen As Pen = New Pen(Color.Green, 3.0F)

                'strichart dash dot erstellen
                stiftBlau.DashStyle = DashStyle.DashDot
                stiftBraun.DashStyle = DashStyle.DashDot

                'nullpunkt für die schubflusslinien
                Dim ursprungX As Integer = padding.X
                Dim ursprungY As Integer = padding.Y

                'punkte für die schubflusslinien erstellen
                Dim punktMax(Lastfall.Rp) As PointF
                Dim punktMin(Lastfall.Rp) As PointF
                Dim punktGndMax(Lastfall.Rp) As PointF
                Dim punktGndMin(Lastfall.Rp) As PointF

                Dim anschlussVerbinderLinks As Enums.Einschraubwinkel
                If Hbv.Schubfuge.AuflagerLinksAnders = True Then
                    anschlussVerbinderLinks = Enums.Einschraubwinkel.SOLLAVO_90_45_links
                Else
                    anschlussVerbinderLinks = Enums.Einschraubwinkel.SOLLAVO_135_45
                End If
                Dim anschlussVerbinderRechts As Enums.Einschraubwinkel
                If Hbv.Schubfuge.AuflagerRechtsAnders = True Then
                    anschlussVerbinderRechts = Enums.Einschraubwinkel.SOLLAVO_90_45_rechts
                Else
                    anschlussVerbinderRechts = Enums.Einschraubwinkel.SOLLAVO_135_45
                End If


                'maximums erstellen
                Dim schubflussMaxMinPositiv As Double = Feldoperationen.Feldmaximum(schubflussMinMax)
                Dim schubflussMaxMaxPositiv As Double = Feldoperationen.Feldmaximum(gelGndSchubdeckungslinie)
                Dim maxAbsolutSchubfluss As Double

                Dim multiply As Double
                ' Sets the flow scale in pixels per unit: each maximum may take 70% of half the
                ' height and the smaller factor wins. A zero maximum yields an infinite ratio that
                ' Min passes over, and when both are zero the scale stays 1. For example, height
                ' 400 with maxima 50 and 40 gives min(140/50, 140/40) = 2.8.
                If Not schubflussMaxMinPositiv = 0.0# Or Not schubflussMaxMaxPositiv = 0.0# Then
                    multiply = System.Math.Min(0.7 * TargetPicSize.Height / 2 / System.Math.Abs(schubflussMaxMinPositiv), 0.7 * TargetPicSize.Height / 2 / System.Math.Abs(schubflussMaxMaxPositiv))
                Else
                    multiply = 1.0#
                End If


                Dim stiftStrichlinien = New Pen(Color.Black, 1.0F)
                ' The axis ticks use the larger of the two maxima: with scale 2.8 and maximum 50
                ' they sit 140 pixels above and below the joint line, and the vertical axis
                ' reaches 5 units further.
                maxAbsolutSchubfluss = System.Math.Max(schubflussMaxMinPositiv, schubflussMaxMaxPositiv)

                stiftStrichlinien.DashStyle = DashStyle.Dash

                grfx.DrawLine(stiftStrichlinien, ursprungX - 10, ursprungY, ursprungX + CInt(factorZeichnung * Hbv.Stuetzweite) + 10, ursprungY)
                grfx.DrawLine(stiftStrichlinien, ursprungX, ursprungY + CInt(((maxAbsolutSchubfluss + 5) * multiply)), ursprungX, ursprungY - CInt(((maxAbsolutSchubfluss + 5) * multiply)))
                grfx.DrawLine(stiftStrichlinien, ursprungX - 5, ursprungY + CInt(maxAbsolutSchubfluss * multiply), ursprungX + 5, ursprungY + CInt(maxAbsolutSchubfluss * multiply))
                grfx.DrawLine(stiftStrichlinien, ursprungX - 5, ursprungY - CInt(maxAbsolutSchubfluss * multiply), ursprungX + 5, ursprungY - CInt(maxAbsolutSchubfluss * multiply))

                'Maximum text einfügen
                grfx.DrawString(maxAbsolutSchubfluss.ToString("0"), fontMasszahlen, brushText, ursprungX - 50, ursprungY + CInt(maxAbsolutSchubfluss * multiply) - 3)
                grfx.DrawString(maxAbsolutSchubfluss.ToString("0"), fontMasszahlen, brushText, ursprungX - 50, ursprungY - CInt(maxAbsolutSchubfluss * multiply) - 3)

                ' Station i lies i*Delta_X along the span. Flows are added to the origin's y, so
                ' positive values plot below the joint line because screen y grows downward.
                For i = 0 To Lastfall.Rp
                    punktMin(i).X = ursprungX + i * CSng(factorZeichnung * Hbv.Delta_X)
                    punktGndMin(i).X = ursprungX + i * CSng(factorZeichnung * Hbv.Delta_X)

                    punktMin(i).Y = ursprungY + CSng(multiply * schubflussMinMax(i))
                    punktGndMin(i).Y = ursprungY + CSng(multiply * schubflussMaxMax(i))
                Next

                'schubflusslinien ziehen für t = 0
                grfx.DrawLines(stiftBlau, punktMin)
                grfx.DrawLines(stiftBraun, punktGndMin)

                Dim brushSchubflusslinieMin As SolidBrush
                brushSchubflusslinieMin = New SolidBrush(Color.Blue)
                Dim brushSchubflusslinieMax As SolidBrush
                brushSchubflusslinieMax = New SolidBrush(Color.Brown)
                ' Writes values at every 20th station from 0 to 200, blue above the t = 0 curve
                ' and brown below the t -> oo curve; this needs at least 201 entries per array.
                For i = 0 To 10
                    grfx.DrawString((schubflussMinMax(i * 20).ToString("0.0")), fontMasszahlen, brushSchubflusslinieMin, punktMin(i * 20).X - 5, punktMin(i * 20).Y - 15)
                    grfx.DrawString((schubflussMaxMax(i * 20).ToString("0.0")), fontMasszahlen, brushSchubflusslinieMax, punktGndMin(i * 20).X - 5, punktGndMin(i * 20).Y + 5)
                Next
                ' The legends use the curve colours, t = 0 near the bottom left and t -> oo near
                ' the bottom right.
                grfx.DrawString("t = 0", fontMasszahlen, brushSchubflusslinieMin, 10, TargetPicSize.Height - (TargetPicSize.Height / 9))
                grfx.DrawString("t -> oo", fontMasszahlen, brushSchubflusslinieMax, TargetPicSize.Width - (TargetPicSize.Width / 12), TargetPicSize.Height - (TargetPicSize.Height / 8))

                ursprungX = padding.X
                ursprungY = padding.Y

                'schubflusslinien für t -> oo erstellen
                For i = 0 To Lastfall.Rp
                    ' The coverage line is mirrored about the joint: punktGndMax lies above by the
                    ' same distance that punktMax lies below, giving a symmetric envelope for
                    ' positive and negative flow.
                    punktGndMax(i).X = ursprungX + i * CSng(factorZeichnung * Hbv.Delta_X)
                    punktMax(i).X = ursprungX + i * CSng(factorZeichnung * Hbv.Delta_X)

                    punktGndMax(i).Y = ursprungY - CSng(multiply * gelGndSchubdeckungslinie(i))
                    punktMax(i).Y = ursprungY + CSng(multiply * gelGndSchubdeckungslinie(i))
                Next

                'falls schubflusslinie oberhalb oder unterhalb der maximum linien fällt dann wird ein roter Stift eingesetzt
                sf.Alignment = StringAlignment.Near
                sf.LineAlignment = StringAlignment.Near
                Dim fehlerRect As New RectangleF(0, 0, TargetPicSize.Width, TargetPicSize.Height)

                For i = 0 To Lastfall.Rp

                    ' A station fails when either flow curve leaves the envelope. With origin y
                    ' 200, scale 2.8 and coverage 40, the envelope spans y 88 to 312, so a flow of
                    ' 45 (y 326) fails. A failure turns the pen for both envelope lines red and
                    ' writes the warning in the top-left corner, repeated at the same place for
                    ' each failing station.
                    If punktMin(i).Y > punktMax(i).Y Or punktMin(i).Y < punktGndMax(i).Y Then
                        stiftGruen.Color = Color.Red
                        grfx.DrawString("T > max. T!", fontMasszahlen, brushText, fehlerRect)
                    ElseIf punktGndMin(i).Y > punktMax(i).Y Or punktGndMin(i).Y < punktGndMax(i).Y Then
                        stiftGruen.Color = Color.Red
                        grfx.DrawString("T > max. T!", fontMasszahlen, brushText, fehlerRect)
                    End If
                Next

                'schubflusslinien ziehen für t -> oo
                grfx.DrawLines(stiftGruen, punktGndMax)
                grfx.DrawLines(stiftGruen, punktMax)

                'verbindermitte jetzt
                width = factorZeichnung * Hbv.Stuetzweite / 10

                correctxPosition = padding.X
                correctyPosition = padding.Y

                Dim masszahlXpostion As Single = 0
                Dim masszahlYPosition As Single = 0
                Dim masszahlWidth As Single = width
                Dim projection As Graphics
                projection = grfx
                Dim masszahl_width As SizeF
                ' Measuring a sample text gives the line height of the 7-point font, used as the
                ' height of the label boxes.
                masszahl_width = projection.MeasureString("Test", fontMasszahlen)
                Dim masszahlHeight As Single = masszahl_width.Height
                Dim rectMasszahl As New RectangleF(masszahlXpostion, masszahlYPosition, masszahlWidth, masszahlHeight)

                Dim masszahlXpostion2 As Single = 0
                Dim masszahlYPosition2 As Single = 0
                Dim masszahlWidth2 As Single = width
                Dim projection2 As Graphics
                projection2 = grfx
                Dim masszahl_width2 As SizeF
                masszahl_width2 = projection2.MeasureString("Test", fontMasszahlen)
                Dim masszahlHeight2 As Single = masszahl_width2.Height
                Dim rectMasszahl2 As New RectangleF(masszahlXpostion2, masszahlYPosition2, masszahlWidth2, masszahlHeight2)

                rectMasszahl.X = correctxPosition
                rectMasszahl.Y = punktGndMax(0).Y

                Dim hilfe As Integer = 20

                sf.LineAlignment = StringAlignment.Center
                sf.Alignment = StringAlignment.Center
                ' Ten labels, one per tenth of the span, show the coverage value at station j*20 +
                ' 10, the middle of each tenth when the span has 200 steps. Each box is one tenth
                ' wide with centred text and sits one text height plus 2 pixels above the upper
                ' envelope at that station.
                For j = 0 To 9
                    rectMasszahl.X = correctxPosition + (j * width)
                    rectMasszahl.Y = punktGndMax(j * hilfe + CInt(hilfe * 0.5)).Y - projection.MeasureString("Test", fontMasszahlen).Height - 2
                    grfx.DrawString(gelGndSchubdeckungslinie(j * hilfe + CInt(hilfe * 0.5)).ToString("0.0"), fontMasszahlen, Brushes.Green, rectMasszahl, sf)
                Next

                fontEinteilung.Dispose()
                brushHolzHintergrund.Dispose()
                brushZustand.Dispose()
                brushText.Dispose()
                brushBetonHintergrund.Dispose()
                penSchwarz.Dispose()
                penSchubfuge.Dispose()
                hatchSchubabstützung.Dispose()
                fontMasszahlen.Dispose()
                sf.Dispose()

            Catch

            End Try
        End Sub


    End Class

End Namespace
