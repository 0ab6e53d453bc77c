' Draws a scaled cross-section of a composite beam onto a caller-supplied Graphics: the concrete
' slab, the formwork layer, the timber beam with its charred outer zone, the shear connectors, and
' the dimension chains. One scale factor fitted to the target size turns millimetres into pixels.
' A running x/y cursor moves from the slab corner down to the beam top and then back up to the
' slab underside, where the connectors sit. The connector spacing is worked out once and used both
' for the connector points and for the bottom dimension chain, so the two line up.
Option Strict On
Option Explicit On 

Imports System.Drawing.Drawing2D
Imports BradaVan.Hbv.Enums

Namespace Grafix
Public Class QuerschnittBSDraw

    ''' <summary>
    ''' Does nothing unless MainForm.FlagInitialized is set. The caller owns the Graphics and it is
    ''' not disposed here; every pen, brush, font and StringFormat created below is disposed at the
    ''' end. FeuerWiderstandsdauer is only copied into a local.
    ''' </summary>
    Sub Draw(ByVal HBV As HbvTraeger, ByVal TargetPicSize As Size, ByVal Graphics As Graphics, ByVal FeuerWiderstandsdauer As Integer)
        Dim gr As Graphics
        Dim Feuerwiderstand As Integer
        Dim text As String, scale As Double
        Dim Strich As MaszLinie, p As PointF, pText As PointF
        Dim breitenmassRechts As Double, massImBrandfall As Double, AbstandGesamt As Double, AbstandLeft As Single, AbstandRight As Single
        Dim x As Single, y As Single
        Dim ptnPlatte As Point

        Dim i As Integer
        Dim Anzahl As Integer
        Dim ptlist As ArrayList
        Dim pt0, pt1, pt2 As PointF
        Dim farbe As Color


        '
        '   Verbindertypen
        '
        Dim SOLLAVO_Verbinder As SOLLAVOVerbinderDraw

        If MainForm.FlagInitialized Then
            gr = Graphics
            With gr
                Feuerwiderstand = FeuerWiderstandsdauer


                '********************************************************
                '
                '   Ausgabegeraet initialisieren
                '

                ' Rendering-Mode einstellen
                .TextRenderingHint = Drawing.Text.TextRenderingHint.ClearTypeGridFit
                ' Hintergrundfarbe setzen
                .Clear(Color.White)

                '
                '   Textfeinstellung und -farbe
                '
                Dim fmt As StringFormat
                ' Far/Near places the slab label in the top-right corner of the slab rectangle;
                ' the same object is switched to Center/Center later for the beam label.
                fmt = New StringFormat
                fmt.Alignment = StringAlignment.Far
                fmt.LineAlignment = StringAlignment.Near

                Dim MswRec As New RectangleF

                '   Farben
                '
                Dim br As Brush = New SolidBrush(System.Drawing.Color.BurlyWood)
                Dim brSchwarz As Brush = New SolidBrush(System.Drawing.Color.Black)
                Dim brGray As Brush = New SolidBrush(System.Drawing.Color.Gray)
                Dim brBraun As Brush = New SolidBrush(System.Drawing.Color.SaddleBrown)
                Dim brRed As Brush = New SolidBrush(System.Drawing.Color.Red)

                Dim pn As Pen = New Pen(Color.Black)
                ' Despite its name, this pen is black; only its 3-pixel width sets it apart from
                ' pn.
                Dim pnDickRot As Pen = New Pen(Color.Black, 3.0F)
                Dim nFont As Font = New Font("Arial", 7.0F)


                '-----------------------------------------------------------------------
                Strich = New MaszLinie
                ptlist = New ArrayList

                ' Writes 1 back into the passed model when the span is zero, so the change
                ' persists after this call and is in place before Brandschutz is built from HBV.
                If HBV.Stuetzweite = 0 Then HBV.Stuetzweite = 1 'Of fehlt Stutzweite

                '---------------------------------------------
                'Size bestimmen

                scale = Math.Min(0.7 * TargetPicSize.Width / HBV.BetonPlatte.EffPlattenbreite, 0.5 * TargetPicSize.Height / (HBV.BetonPlatte.Plattendicke + HBV.Holzbalken.Balkenhoehe + HBV.Schalungsdicke))
                ' Centres the slab horizontally and places the whole stack, plus 40 mm of room,
                ' around height/2.3. With the numbers above this gives X = 300 - 210 = 90 and Y =
                ' 174 - 88 = 86.
                ptnPlatte.X = CInt(TargetPicSize.Width / 2) - CInt(scale * HBV.BetonPlatte.EffPlattenbreite / 2)
                ptnPlatte.Y = CInt(TargetPicSize.Height / 2.3) - CInt(scale * ((HBV.BetonPlatte.Plattendicke + HBV.Schalungsdicke + HBV.Holzbalken.Balkenhoehe + 40) / 2))

                '-------------------------------
                '   Plattenumriss
                '
                x = ptnPlatte.X
                y = ptnPlatte.Y

                .DrawRectangle(pn, x, y, CInt(scale * HBV.BetonPlatte.EffPlattenbreite), CInt(scale * HBV.BetonPlatte.Plattendicke))
                ' The fill is shifted by 1 px and shrunk by 1 px so it stays inside the black
                ' outline drawn just before.
                .FillRectangle(brGray, x + 1, y + 1, CInt(scale * HBV.BetonPlatte.EffPlattenbreite) - 1, CInt(scale * HBV.BetonPlatte.Plattendicke) - 1)

                '   Text
                MswRec.X = x
                MswRec.Y = y
                MswRec.Width = CSng(scale * HBV.BetonPlatte.EffPlattenbreite)
                MswRec.Height = CSng(scale * HBV.BetonPlatte.Plattendicke)
                text = HBV.BetonPlatte.Festigkeitsklasse & " b/h = " & HBV.BetonPlatte.EffPlattenbreite & "/" & HBV.BetonPlatte.Plattendicke & " mm"
                .DrawString(text, nFont, brSchwarz, MswRec, fmt)

                '-------------------------------
                '
                '   Schalung
                '
                .DrawRectangle(pn, x, y + CInt(scale * HBV.BetonPlatte.Plattendicke), CInt(scale * HBV.BetonPlatte.EffPlattenbreite), CInt(scale * HBV.Schalungsdicke))
                .FillRectangle(brBraun, x + 1, y + 1 + CInt(scale * HBV.BetonPlatte.Plattendicke), CInt(scale * HBV.BetonPlatte.EffPlattenbreite) - 1, CInt(scale * HBV.Schalungsdicke) - 1)

                '
                '   Balken - brand/optimiert
                '
                x += CInt(scale * (HBV.BetonPlatte.EffPlattenbreite / 2 - HBV.Holzbalken.Balkenbreite / 2))
                y += CInt(scale * (HBV.BetonPlatte.Plattendicke + HBV.Schalungsdicke))

                Dim Brandschutz As New Brandschutz(HBV)

                '-------------------------------
                '   Holzbalken - Abbrand rot
                '
                .DrawRectangle(pn, x, y, CInt(scale * HBV.Holzbalken.Balkenbreite), CInt(scale * HBV.Holzbalken.Balkenhoehe))
                ' The whole beam is first filled red. The inner fill then covers everything except
                ' a strip of Abbrandtiefe on the left, right and bottom sides, so only those three
                ' sides show the red charred layer and the top edge stays unburnt.
                .FillRectangle(brRed, x + 1, y + 1, CInt(scale * HBV.Holzbalken.Balkenbreite) - 1, CInt(scale * HBV.Holzbalken.Balkenhoehe) - 1)

                '   Innen - Braun
                .FillRectangle(br, x + 1 + CSng(scale * Brandschutz.Abbrandtiefe), y + 1, CInt(scale * (HBV.Holzbalken.Balkenbreite - 2 * Brandschutz.Abbrandtiefe)) - 1, CInt(scale * (HBV.Holzbalken.Balkenhoehe - Brandschutz.Abbrandtiefe)) - 1)

                '   Text
                fmt.Alignment = StringAlignment.Center
                fmt.LineAlignment = StringAlignment.Center
                ' The label rectangle spans the full slab width at beam height, so the centred
                ' text sits in the middle of the beam.
                MswRec.X = x - CInt(scale * (HBV.BetonPlatte.EffPlattenbreite / 2 - HBV.Holzbalken.Balkenbreite / 2))
                MswRec.Y = y
                MswRec.Width = CSng(scale * HBV.BetonPlatte.EffPlattenbreite)
                MswRec.Height = CSng(scale * HBV.Holzbalken.Balkenhoehe)
                text = HBV.Holzbalken.Festigkeitsklasse & ControlChars.NewLine & "b/h = " & HBV.Holzbalken.Balkenbreite & "/" & HBV.Holzbalken.Balkenhoehe & " mm"
                .DrawString(text, nFont, brSchwarz, MswRec, fmt)

                '---------------------------------------------------------------------
                '   Verbinderzeichnungsklasse initialisieren
                '---------------------------------------------------------------------
                Select Case HBV.Schubfuge.Verbindertyp.SchraubenTyp
                    Case Verbindertyp.SOLLAVO_VB_100
                        SOLLAVO_Verbinder = New SOLLAVOVerbinderDraw_VB100
                    Case Verbindertyp.SOLLAVO_VB_165
                        SOLLAVO_Verbinder = New SOLLAVOVerbinderDraw_VB165
                End Select

                ' Moves the cursor up from the beam top to the slab underside, the level at which
                ' the connectors are drawn.
                y -= CInt(scale * HBV.Schalungsdicke)

                ptlist.Clear()                      ' Listen resetten

                '   calculate
                Dim balken_offset_x As Integer
                pt0 = New System.Drawing.PointF
                farbe = Nothing
                balken_offset_x = 0
                Anzahl = HBV.Schubfuge.VerbinderSpalte.Verbinderreihen      'Anzahl Reihen

                ' Each connector row is treated as 20 mm wide. Edge distance (breitenmassRechts)
                ' and the clear gap between rows (AbstandGesamt) are chosen so that 2·edge + n·20
                ' + (n-1)·gap fills the beam width.
                If Not HBV.Schubfuge.VerbinderBrandschutzOptimiert Then
                    ' Berechnung des Abstandes der Verbinderreihen
                    ' Abstand von der Mitte in langsrichtung gezaehlt
                    '
                    AbstandGesamt = CDbl((HBV.Holzbalken.Balkenbreite - HBV.Schubfuge.VerbinderSpalte.Verbinderreihen * 20.0F) / (HBV.Schubfuge.VerbinderSpalte.Verbinderreihen + 1))

                    breitenmassRechts = AbstandGesamt

                    ' Wenn der Abstand kleiner ist als 3 cm wird der Abstand vom Rand auf 3 cm gemacht
                    '
                    If breitenmassRechts < 30.0 Then
                        breitenmassRechts = 30.0
                        ' When the equal space is under 30 mm, the edges are fixed at 30 and the
                        ' rest is shared among the n-1 inner gaps. Example: b = 120, n = 2 gives
                        ' (120 - 60 - 40) / 1 = 20 mm.
                        AbstandGesamt = CDbl((HBV.Holzbalken.Balkenbreite - 2 * breitenmassRechts - (HBV.Schubfuge.VerbinderSpalte.Verbinderreihen * 20.0F)) / (HBV.Schubfuge.VerbinderSpalte.Verbinderreihen - 1))
                    End If

                    ' Abstand zwischen den Verbindern unter 2cm => mindestens 2cm Zwischenraum 
                    ' Abstand von der Mitte in langsrichtung gezaehlt
                    '
                    If AbstandGesamt < 20.0 Then
                        breitenmassRechts = 30.0
                        AbstandGesamt = 20.0
                    End If
                Else
                    ' Abstand zwischen den Verbindern unter 2cm => mindestens 2cm Zwischenraum 
                    ' Abstand von der Mitte in langsrichtung gezaehlt
                    '
                    AbstandGesamt = 20.0

                    If HBV.Schubfuge.VerbinderSpalte.Verbinderreihen = 1 Then
                        breitenmassRechts = (HBV.Holzbalken.Balkenbreite - AbstandGesamt) / 2
                    Else
                        breitenmassRechts = (HBV.Holzbalken.Balkenbreite - HBV.Schubfuge.VerbinderSpalte.Verbinderreihen * AbstandGesamt - (HBV.Schubfuge.VerbinderSpalte.Verbinderreihen - 1) * AbstandGesamt) / 2
                    End If
                End If


                ' These are the x limits Abbrandtiefe + 24 mm in from each beam side. A connector
                ' row crossing either limit is drawn in a different colour below.
                AbstandLeft = x + CSng(scale * (Brandschutz.Abbrandtiefe + 24.0))
                AbstandRight = x + CSng(scale * (HBV.Holzbalken.Balkenbreite - (Brandschutz.Abbrandtiefe + 24.0)))

                x = x + CInt(scale * breitenmassRechts)

                ' Each row adds two points 20 mm apart (its left and right edges), then the cursor
                ' advances by one gap plus 20 mm. ptlist ends up holding 2·Anzahl points read in
                ' pairs. PointF is a structure, so every Add stores a boxed copy and changing pt0
                ' afterwards does not alter entries already stored.
                For i = 0 To Anzahl - 1
                    pt0.X = x
                    pt0.Y = y
                    ptlist.Add(pt0)
                    pt0.X = pt0.X + CSng(scale * 20.0)
                    ptlist.Add(pt0)
                    x = x + CSng(scale * (AbstandGesamt + 20.0))
                Next i

                '   draw the VerbinderBrennschicht
                For i = 0 To ptlist.Count - 1 Step 2
                    pt1 = CType(ptlist(i), PointF)
                    pt2 = CType(ptlist(i + 1), PointF)

                    If pt1.X < AbstandLeft Or pt2.X > AbstandRight Then
                        farbe = Color.SteelBlue
                    Else
                        farbe = Color.Black
                    End If
                    SOLLAVO_Verbinder.Draw(gr, CType(ptlist(i), PointF), CSng(scale), 0.707F, 0.0F, farbe)          'Verbinder zeichnen
                    SOLLAVO_Verbinder.Draw(gr, CType(ptlist(i + 1), PointF), CSng(scale), 0.707F, 0.0F, farbe)      'Verbinder zeichnen
                Next

                '------Lengenmasse-------
                'für alle Platten und Schalen
                massImBrandfall = scale * 20
                ' Top chain is the slab width; the right-hand chain is the slab thickness; the
                ' left-edge chain is the formwork thickness, starting at the slab underside.
                Strich.show(gr, nFont, ptnPlatte.X, ptnPlatte.Y, ptnPlatte.X + scale * HBV.BetonPlatte.EffPlattenbreite, ptnPlatte.Y, (HBV.BetonPlatte.EffPlattenbreite).ToString, MaszLinie.Place.Oben, 30, System.Drawing.Color.Black)
                Strich.show(gr, nFont, ptnPlatte.X + scale * HBV.BetonPlatte.EffPlattenbreite, ptnPlatte.Y, ptnPlatte.X + scale * HBV.BetonPlatte.EffPlattenbreite, ptnPlatte.Y + scale * HBV.BetonPlatte.Plattendicke, (HBV.BetonPlatte.Plattendicke).ToString("0"), MaszLinie.Place.Rechts, 3, System.Drawing.Color.Black)
                Strich.show(gr, nFont, ptnPlatte.X, ptnPlatte.Y + scale * HBV.BetonPlatte.Plattendicke, ptnPlatte.X, ptnPlatte.Y + scale * (HBV.Schalungsdicke + HBV.BetonPlatte.Plattendicke), (HBV.Schalungsdicke).ToString("0"), MaszLinie.Place.Rechts, 0, System.Drawing.Color.Black)

                'Masslinien unten mit Brennschicht z.B 30-x-20....20...20-x-30
                'BreitenmassRechts   : Masz von der Mitte aus
                'massImBrandfall     : Brandmasz am Rand
                pText.X = ptnPlatte.X + CSng(scale * (HBV.BetonPlatte.EffPlattenbreite / 2 - HBV.Holzbalken.Balkenbreite / 2))
                pText.Y = ptnPlatte.Y + CSng(scale * (HBV.BetonPlatte.Plattendicke + HBV.Schalungsdicke + HBV.Holzbalken.Balkenhoehe))
                p.X = pText.X + CSng(scale * breitenmassRechts)
                p.Y = pText.Y
                'von der Mitte zum ersten Rand
                Strich.show(gr, nFont, pText.X, pText.Y, p.X, p.Y, breitenmassRechts.ToString("0"), MaszLinie.Place.Unten, massImBrandfall, System.Drawing.Color.Black)

                ' For every row except the last, this adds a 20 mm segment followed by a gap
                ' segment. The last row's 20 mm and the right edge are added after the loop, so
                ' the chain reads edge, 20, gap, …, 20, edge. With Anzahl 0 or 1 the loop does not
                ' run and only one 20 mm segment is drawn between the two edges.
                For i = 0 To Anzahl - 2
                    pText.X = p.X
                    p.X = p.X + CSng(scale * 20.0)
                    pText.Y = p.Y
                    Strich.show(gr, nFont, pText.X, pText.Y, p.X, p.Y, "20", MaszLinie.Place.Unten, massImBrandfall, System.Drawing.Color.Black)
                    pText.X = p.X
                    p.X = p.X + (CSng((scale * AbstandGesamt)))
                    Strich.show(gr, nFont, pText.X, pText.Y, p.X, p.Y, (AbstandGesamt).ToString("0"), MaszLinie.Place.Unten, massImBrandfall, System.Drawing.Color.Black)
                Next

                pText.X = p.X
                p.X = p.X + CSng(scale * 20)
                pText.Y = p.Y
                Strich.show(gr, nFont, pText.X, pText.Y, p.X, p.Y, "20", MaszLinie.Place.Unten, massImBrandfall, System.Drawing.Color.Black)
                pText.X = p.X
                p.X = p.X + (CSng((scale * breitenmassRechts)))
                Strich.show(gr, nFont, pText.X, pText.Y, p.X, p.Y, (breitenmassRechts).ToString("0"), MaszLinie.Place.Unten, massImBrandfall, System.Drawing.Color.Black)

                ' Draws only for slabs thicker than 100 mm. A horizontal line spans the beam width
                ' 25 mm above the slab underside. Vertical lines at the beam edges rise
                ' (Plattendicke - 60) mm to about 35 mm below the slab top. From there, lines run
                ' 200 mm outward on each side. Example: Plattendicke 160 puts the horizontal line
                ' at 135 mm depth, with verticals 100 mm tall.
                If HBV.BetonPlatte.Plattendicke > 100 Then
                    x = ptnPlatte.X + CInt(scale * HBV.BetonPlatte.EffPlattenbreite / 2)
                    y = ptnPlatte.Y + CInt(scale * (HBV.BetonPlatte.Plattendicke - 25))

                    'horizontal
                    .DrawLine(pnDickRot, x, y, x - CInt(HBV.Holzbalken.Balkenbreite / 2.0 * scale), y)
                    .DrawLine(pnDickRot, x, y, x + CInt(HBV.Holzbalken.Balkenbreite / 2.0 * scale), y)

                    'vertikal
                    x = x - CInt(HBV.Holzbalken.Balkenbreite / 2.0 * scale)
                    .DrawLine(pnDickRot, x, y, x, y - CInt((HBV.BetonPlatte.Plattendicke - 60) * scale))
                    x = x + 2 * CInt(HBV.Holzbalken.Balkenbreite / 2.0 * scale)
                    .DrawLine(pnDickRot, x, y, x, y - CInt((HBV.BetonPlatte.Plattendicke - 60) * scale))

                    x = x - 2 * CInt(HBV.Holzbalken.Balkenbreite / 2.0 * scale)
                    y = y - CInt((HBV.BetonPlatte.Plattendicke - 60) * scale)

                    .DrawLine(pnDickRot, x, y, x - CInt(scale * 200), y)
                    x = x + 2 * CInt(HBV.Holzbalken.Balkenbreite / 2.0 * scale)
                    .DrawLine(pnDickRot, x, y, x + CInt(scale * 200), y)
                End If

                ' Only resources created in this method are released; the passed-in Graphics stays
                ' open for the caller.
                br.Dispose() : brSchwarz.Dispose() : brGray.Dispose() : brBraun.Dispose() : brRed.Dispose()
                pn.Dispose() : pnDickRot.Dispose() : nFont.Dispose() : fmt.Dispose()
            End With
        End If
    End Sub
End Class
End Namespace
