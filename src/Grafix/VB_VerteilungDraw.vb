' Draws a scaled side elevation of a supported span, with a gray slab over a wood-colored beam and
' support blocks at both ends. It then works out connector positions along the span and draws a
' symbol for each at the slab underside. Dimension lines below the beam label the spacing groups.
' Positions come from up to ten equal-length regions, each with its own spacing. The resulting row
' is centred in the span and, when the shear joint is symmetric, rebuilt as its left half plus a
' mirror image. Draw also stores the connector count that VerbinderStueckzahl returns, so the
' property is only meaningful after a Draw call.
Option Explicit On 
Imports System.Drawing
Imports System.Drawing.Drawing2D


Namespace Grafix
Public Class VB_VerteilungDraw

    Private anz As Integer
    ''' <summary>
    ''' Returns the count computed by the most recent Draw call, or 0 if Draw has not run yet on
    ''' this instance.
    ''' </summary>
    Public ReadOnly Property VerbinderStueckzahl() As Integer
        Get
            Return anz
        End Get
    End Property

    ''' <summary>
    ''' Draws everything into the given Graphics, scaled to TargetPicSize. Sprachdaten supplies only
    ''' the text placed in front of the connector count.
    ''' </summary>
    Public Sub Draw(ByVal Hbv As HbvTraeger, ByVal TargetPicSize As Size, ByVal Graphics As Graphics, ByRef Sprachdaten As Sprachdaten)
        With Graphics
            .TextRenderingHint = Text.TextRenderingHint.SingleBitPerPixelGridFit
            ' Clearing to transparent leaves everything outside the drawn shapes see-through.
            .Clear(Color.Transparent)
            Dim bsbreite As Integer
            Dim x, y, maszy As Integer

            Dim brushplatte As New SolidBrush(Color.Gray)
            Dim brushholz As New SolidBrush(Color.BurlyWood)
            Dim brushBeschriftung As New SolidBrush(Color.Black)
            Dim pen1 As New Pen(Color.Black)
            Dim pen11 As New Pen(Color.Black)
            Dim strf As New StringFormat
            Dim fontBeschriftungGross As New Font("Arial", 8)
            Dim maszxgr = 0

            Dim faktor As Double
            Dim faktor1 As Double
            Dim faktor11 As Double

            ' The dash-dot pen draws the axis lines: the formwork mid-line and the two vertical
            ' lines at the span ends.
            pen11.DashStyle = Drawing.Drawing2D.DashStyle.DashDot


            x = 80

            bsbreite = 20
            maszxgr = TargetPicSize.Width - 5

            ' One scale factor serves both axes, so the smaller of the two fits wins. Example:
            ' width 630 and span 600 give 1.0; height 300 with slab 10, formwork 2 and beam 18
            ' gives 100/40 = 2.5; faktor becomes 1.0.
            faktor1 = (TargetPicSize.Width - 30) / (Hbv.Stuetzweite)
            faktor11 = (TargetPicSize.Height / 3) / (Hbv.BetonPlatte.Plattendicke + Hbv.Schalungsdicke + Hbv.Holzbalken.Balkenhoehe + 10)
            faktor = Math.Min(faktor11, faktor1)

            'tragkonstruktion ************
            'beton
            y = CInt(TargetPicSize.Height / 10)

            ' The fill starts one pixel inside the outline and is one pixel smaller, so the black
            ' border stays visible.
            .DrawRectangle(pen1, bsbreite, y, CInt(faktor * Hbv.Stuetzweite), CInt(faktor * Hbv.BetonPlatte.Plattendicke))
            .FillRectangle(brushplatte, bsbreite + 1, y + 1, CInt(faktor * Hbv.Stuetzweite) - 1, CInt(faktor * Hbv.BetonPlatte.Plattendicke) - 1)
            ' maszy is the vertical middle of the formwork layer between slab and beam, where the
            ' dash-dot line is drawn.
            maszy = y + CInt(faktor * (Hbv.BetonPlatte.Plattendicke + Hbv.Schalungsdicke / 2))

            'Holzbalken
            y += CInt(faktor * (Hbv.BetonPlatte.Plattendicke + Hbv.Schalungsdicke))

            
            .DrawLine(pen11, bsbreite, maszy, CInt(faktor * Hbv.Stuetzweite + 3), maszy)

            Dim baupt As New RectangleF(bsbreite, y, CSng(faktor * (Hbv.Stuetzweite)), CSng(faktor * Hbv.Holzbalken.Balkenhoehe))
            strf.Alignment = StringAlignment.Center
            strf.LineAlignment = StringAlignment.Center

            .DrawRectangle(pen1, bsbreite, y, CInt(faktor * Hbv.Stuetzweite), CInt(faktor * Hbv.Holzbalken.Balkenhoehe))
            .FillRectangle(brushholz, bsbreite + 1, y + 1, CInt(faktor * Hbv.Stuetzweite) - 1, CInt(faktor * Hbv.Holzbalken.Balkenhoehe) - 1)

            ' y goes back to the slab top so the left and right support blocks line up with the
            ' slab band. The next step moves y to the beam band again.
            y -= CInt(faktor * (Hbv.BetonPlatte.Plattendicke + Hbv.Schalungsdicke))

            'Auflager
            .FillRectangle(brushplatte, bsbreite - CInt((faktor * 50)), y, CInt(faktor * 50), CInt(faktor * Hbv.BetonPlatte.Plattendicke))
            .FillRectangle(brushplatte, bsbreite + 1 + CInt((faktor * Hbv.Stuetzweite)), y, CInt(faktor * 50), CInt(faktor * Hbv.BetonPlatte.Plattendicke))

            y += CInt(faktor * (Hbv.BetonPlatte.Plattendicke + Hbv.Schalungsdicke))


            ' The beam-height support blocks are 50 span units wide, scaled. They sit left of the
            ' span start and right of the span end.
            .FillRectangle(brushholz, bsbreite - CInt((faktor * 50)), y, CInt(faktor * 50), CInt(faktor * Hbv.Holzbalken.Balkenhoehe))
            .FillRectangle(brushholz, bsbreite + 1 + CInt((faktor * Hbv.Stuetzweite)), y, CInt(faktor * 50), CInt(faktor * Hbv.Holzbalken.Balkenhoehe))


            .DrawLine(pen11, bsbreite, 0, bsbreite, TargetPicSize.Height - 10)
            .DrawLine(pen11, bsbreite + CInt(faktor * Hbv.Stuetzweite), 0, bsbreite + CInt(faktor * Hbv.Stuetzweite), TargetPicSize.Height - 10)

            ' y now marks the slab underside, the top of the formwork, which is where every
            ' connector symbol is anchored.
            y -= CInt(faktor * Hbv.Schalungsdicke)
            Dim verbindung As SOLLAVOVerbinderDraw


            'Verbindung Draw ***************************
            Dim verbinderNummer As Integer = 0

            'verbinder draw sollaVo
            Dim SpreizungTot As Double = 0

            Dim schrauben As VerbundSchraube

            Dim vb, vb11, vb12 As Integer
            Dim vbabstand As Double = 0

            Dim SchraubenReihe, SchraubenReihe1 As ArrayList
            SchraubenReihe = New ArrayList
            SchraubenReihe1 = New ArrayList
            Dim vb1A As Enums.Einschraubwinkel = Enums.Einschraubwinkel.SOLLAVO_135_45
            Dim vb2A As Enums.Einschraubwinkel = Enums.Einschraubwinkel.SOLLAVO_135_45
            SchraubenReihe.Clear()
            SchraubenReihe1.Clear()

            ' Only the first screw takes this end type. Later screws get their type from the
            ' position tests inside the loop.
            If Hbv.Schubfuge.AuflagerLinksAnders = True Then
                vb1A = Enums.Einschraubwinkel.SOLLAVO_90_45_links
            End If

            If Hbv.Schubfuge.AuflagerRechtsAnders = True Then
                vb2A = Enums.Einschraubwinkel.SOLLAVO_90_45_rechts
            End If

            'erste Schraube links:
            schrauben.VerbinderNummer = 1
            With Hbv.Schubfuge
                Select Case .Verbindertyp.SchraubenTyp
                    Case Enums.Verbindertyp.SOLLAVO_VB_165
                        x = 80 + 100
                    Case Else
                        x = 80
                End Select
                ' The first screw sits 80 from the left support, or 180 for SOLLAVO_VB_165. x keeps
                ' this value and is reused as the minimum distance from midspan when mirroring.
                schrauben.AbsolutPosition = x
                schrauben.Typ = vb1A
                SchraubenReihe.Add(schrauben)

                ' The span is walked in ten regions of length VB_Bereichlaenge, using spacing
                ' VB_Anordnung(B-1) in region B. A screw is added only if it lands strictly before
                ' the region's end, and the position carries over between regions. Example: first
                ' at 80, region length 100, spacing 25 in region 1: 105 is not below 100, so
                ' region 1 adds nothing.
                For B = 1 To 10

                    While (schrauben.AbsolutPosition + Hbv.Schubfuge.VB_Anordnung(B - 1) < (B * Hbv.Schubfuge.VB_Bereichlaenge))
                        schrauben.VerbinderNummer += 1
                        schrauben.AbsolutPosition += Hbv.Schubfuge.VB_Anordnung(B - 1)
                        ' The left zone is tested first. A screw lying in both the left and right
                        ' zones is typed as left.
                        If Hbv.Schubfuge.AuflagerLinksAnders And schrauben.AbsolutPosition < Hbv.Schubfuge.LaengeSenkrechtschraubung Then
                            schrauben.Typ = Enums.Einschraubwinkel.SOLLAVO_90_45_links
                        ElseIf (Hbv.Schubfuge.AuflagerRechtsAnders And schrauben.AbsolutPosition > (Hbv.Stuetzweite - Hbv.Schubfuge.LaengeSenkrechtschraubung)) Then
                            schrauben.Typ = Enums.Einschraubwinkel.SOLLAVO_90_45_rechts
                        Else
                            schrauben.Typ = Enums.Einschraubwinkel.SOLLAVO_135_45
                        End If
                        SchraubenReihe.Add(schrauben)
                    End While

                Next

                'spreizung bei symmetrisch dazurechnen:
                SpreizungTot = 0
                ' The shift makes both end distances equal, because it equals (span - last -
                ' first)/2. Example: span 1000, first 80, last 880 gives 20. After the shift the
                ' first screw is at 100 and the last at 900, each 100 from its end.
                vb = SchraubenReihe.Count - 1
                'auf halber Stuetzweite wieder bis zum ersten verbinder
                'spreizung letzte Rechnung
                SpreizungTot = (0.5 * (Hbv.Stuetzweite - CType(SchraubenReihe.Item(vb), VerbundSchraube).AbsolutPosition + CType(SchraubenReihe.Item(0), VerbundSchraube).AbsolutPosition)) - CType(SchraubenReihe.Item(0), VerbundSchraube).AbsolutPosition

                ' die Abstände durch die Spreizung Korrigieren
                For Each sc As VerbundSchraube In SchraubenReihe
                    ' Every screw is moved by the same amount, so spacing and numbering are
                    ' unchanged.
                    schrauben.AbsolutPosition = sc.AbsolutPosition + SpreizungTot
                    schrauben.Typ = sc.Typ
                    schrauben.VerbinderNummer = sc.VerbinderNummer
                    SchraubenReihe1.Add(schrauben)
                Next

                SchraubenReihe.Clear()
                SchraubenReihe = SchraubenReihe1
                ' The symmetric case keeps only the left half of the centred row and builds the
                ' right half by reflection about midspan.
                If Hbv.Schubfuge.Symmetrisch Then

                    ' Schrauben nochmals spigelbildlich ergänzen:
                    ' verschieben der Zulaufwerte
                    Dim SchraubenReihe2, SchraubenReihe12 As ArrayList
                    SchraubenReihe2 = New ArrayList
                    SchraubenReihe12 = New ArrayList
                    ' vb holds midspan converted to Integer, while the reflection below uses the
                    ' exact Stuetzweite / 2.
                    vb = (Hbv.Stuetzweite / 2)
                    SchraubenReihe2.Clear()
                    SchraubenReihe12.Clear()

                    'Schraubenreihe2.add soll die mittlere Schraube nicht enthalten
                    For Each sc As VerbundSchraube In SchraubenReihe
                        ' A screw is kept only if it is left of midspan and at least x from it, so
                        ' the middle gap is at least 2·x. Example: with x = 80 and midspan 500, a
                        ' screw at 450 is dropped and one at 400 is kept.
                        If sc.AbsolutPosition < vb And vb - sc.AbsolutPosition >= x Then
                            SchraubenReihe2.add(sc)
                        End If
                    Next

                    'hier muss die mittlere Schraube dabei sein
                    vb11 = (DirectCast(SchraubenReihe2.Item(SchraubenReihe2.Count - 1), VerbundSchraube)).VerbinderNummer
                    ' The loop runs from the kept screw nearest midspan outward, placing each at
                    ' span minus its position. Numbers continue upward from the last kept number.
                    ' Example: span 1000 with the last kept screw at 400 gives a mirror screw at
                    ' 600.
                    For vb12 = SchraubenReihe2.Count - 1 To 0 Step -1
                        Dim spiegelSchraube As New VerbundSchraube
                        SpreizungTot = (Hbv.Stuetzweite / 2) - (DirectCast(SchraubenReihe2.Item(vb12), VerbundSchraube).AbsolutPosition)
                        spiegelSchraube.VerbinderNummer = (vb11 + 1)
                        spiegelSchraube.AbsolutPosition = Hbv.Stuetzweite / 2 + SpreizungTot
                        ' Left vertical screws become right vertical. Every other type becomes
                        ' SOLLAVO_135_45.
                        If DirectCast(SchraubenReihe2.Item(vb12), VerbundSchraube).Typ = Enums.Einschraubwinkel.SOLLAVO_90_45_links Then
                            spiegelSchraube.Typ = Enums.Einschraubwinkel.SOLLAVO_90_45_rechts
                        Else
                            spiegelSchraube.Typ = Enums.Einschraubwinkel.SOLLAVO_135_45
                        End If

                        SchraubenReihe12.add(spiegelSchraube)
                        vb11 = (vb11 + 1)
                    Next
                    ' The final row is the kept left screws in order, followed by the mirrored
                    ' screws in ascending position.
                    SchraubenReihe.Clear()
                    For Each svb As VerbundSchraube In SchraubenReihe2
                        SchraubenReihe.Add(svb)
                    Next

                    For Each svb As VerbundSchraube In SchraubenReihe12
                        SchraubenReihe.Add(svb)
                    Next
                End If


                ' Only SOLLAVO_VB_100 gets the VB100 drawing. Every other type is drawn as VB165.
                Select Case .Verbindertyp.SchraubenTyp
                    Case Enums.Verbindertyp.SOLLAVO_VB_100
                        verbindung = New SOLLAVOVerbinderDraw_VB100
                    Case Else
                        verbindung = New SOLLAVOVerbinderDraw_VB165
                End Select


                Dim placePoint As New PointF
                placePoint.Y = y
                ' Each position gets two symbol strokes. Right vertical uses 45 and 0, the
                ' standard type uses 45 and -45, and left vertical uses -45 and 0.
                For Each sc As VerbundSchraube In SchraubenReihe
                    placePoint.X = CInt(bsbreite + sc.AbsolutPosition * faktor)

                    Select Case sc.Typ
                        Case Enums.Einschraubwinkel.SOLLAVO_90_45_rechts
                            verbindung.Draw(Graphics, placePoint, faktor, 1, 45, Color.Black)
                            verbindung.Draw(Graphics, placePoint, faktor, 1, 0, Color.Black)
                        Case Enums.Einschraubwinkel.SOLLAVO_135_45
                            verbindung.Draw(Graphics, placePoint, faktor, 1, 45, Color.Black)
                            verbindung.Draw(Graphics, placePoint, faktor, 1, -45, Color.Black)
                        Case Enums.Einschraubwinkel.SOLLAVO_90_45_links
                            verbindung.Draw(Graphics, placePoint, faktor, 1, -45, Color.Black)
                            verbindung.Draw(Graphics, placePoint, faktor, 1, 0, Color.Black)
                    End Select

                Next
            End With

            ' The count is two per position per connector row, matching the two strokes drawn at
            ' each position.
            anz = SchraubenReihe.Count * ((Hbv.Schubfuge.VerbinderSpalte.Verbinderreihen) * 2)

            .DrawString(Sprachdaten.Lbl_Verbinder_BeschriftungaktuelleAnzahl & " " & anz.ToString("0"), fontBeschriftungGross, brushBeschriftung, 0, 0)

            ' The positions are copied into an array so neighbours can be reached by index when
            ' grouping equal spacings.
            Dim SchraubenPosition(SchraubenReihe.Count - 1) As Double
            ' ermittlung der Schraubenposition aus absolut
            vb11 = 0

            For Each vbb As VerbundSchraube In SchraubenReihe
                SchraubenPosition(vb11) = vbb.AbsolutPosition
                vb11 += 1
            Next

            'beschriftung z.B.:
            '5 x 25cm = 125cm; 6 x 25cm = 150cm; usw.
            'symmetrisch 150 - 125 - 150;
            ' reihe der teilungsabstände
            Dim beschriftungteilung As New ArrayList
            Dim beschriftungabstand As New ArrayList

            Dim teilung0 As Double

            Dim aktuell As Integer

            ' With a single screw there is no second position, so the first spacing falls back to
            ' that screw's distance from the left end.
            Try
                teilung0 = SchraubenPosition(1) - SchraubenPosition(0)
            Catch
                teilung0 = SchraubenPosition(0)
            End Try

            aktuell = 1
            beschriftungteilung.Clear()
            beschriftungabstand.Clear()
            ' beschriftungteilung collects the break points along the span. beschriftungabstand
            ' holds one label per segment between consecutive break points. The span-start segment
            ' gets an empty label, and so does the final segment to the span end.
            beschriftungteilung.Add(0.0)
            beschriftungteilung.Add(SchraubenPosition(0))
            beschriftungabstand.Add("")

            ' Consecutive equal gaps are merged into runs, and a break point is written at the
            ' screw where the gap changes. Example: positions 100, 200, 300, 450, 600 give the
            ' breaks 0, 100, 300, 600 and span, labelled "", "2 x 100", "2 x 150", "". Gaps are
            ' compared for exact equality.
            For B = 1 To (SchraubenReihe.Count - 2)
                If (SchraubenPosition(B + 1) - SchraubenPosition(B)) <> teilung0 Then
                    beschriftungteilung.Add(SchraubenPosition(B))

                    beschriftungabstand.Add(aktuell.ToString("0") & " x " & teilung0.ToString("0"))
                    teilung0 = SchraubenPosition(B + 1) - SchraubenPosition(B)
                    aktuell = 1
                Else
                    aktuell += 1
                End If


            Next
            ' The last screw closes the final run, whose count and spacing are still pending in
            ' aktuell and teilung0.
            beschriftungteilung.Add(SchraubenPosition(SchraubenReihe.Count - 1))

            beschriftungabstand.Add(aktuell.ToString("0") & " x " & teilung0.ToString("0"))

            beschriftungteilung.Add(Hbv.Stuetzweite)
            beschriftungabstand.Add("")

            ' The dimension lines start from the beam underside.
            y = CInt(y + faktor * Hbv.Holzbalken.Balkenhoehe)
            For B = 0 To beschriftungteilung.Count - 2
                ' Each segment gets two dimension lines that differ only in text and offset. The
                ' run label uses 100 units and the segment length uses 300 units, both scaled by
                ' faktor.
                MaszLinie.show(Graphics, fontBeschriftungGross, bsbreite + faktor * CDbl(beschriftungteilung.Item(B)), y, bsbreite + faktor * CDbl(beschriftungteilung.Item(B + 1)), y, CStr(beschriftungabstand.Item(B)), MaszLinie.Place.Unten, 100 * faktor, Color.Black)
                MaszLinie.show(Graphics, fontBeschriftungGross, bsbreite + faktor * CDbl(beschriftungteilung.Item(B)), y, bsbreite + faktor * CDbl(beschriftungteilung.Item(B + 1)), y, (CDbl(beschriftungteilung.Item(B + 1)) - CDbl(beschriftungteilung.Item(B))).ToString("0"), MaszLinie.Place.Unten, 300 * faktor, Color.Black)
            Next


            ' All drawing objects created at the top are disposed here, after the last drawing
            ' call.
            brushplatte.Dispose()
            brushholz.Dispose()
            brushBeschriftung.Dispose()
            pen1.Dispose()
            pen11.Dispose()
            strf.Dispose()
            fontBeschriftungGross.Dispose()
        End With
    End Sub
End Class
End Namespace
