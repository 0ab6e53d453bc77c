' Draws the cross-section of a reinforced concrete slab. It shows a grey slab outline with a width
' dimension, a dash-dot centre line, and a row of longitudinal bars centred across the width, each
' resting on the bottom cover. It adds spacing dimensions between bar centres, vertical dimensions
' for zs and StatischeHoehe at the right, and a full-width strip for the transverse bar directly
' above the longitudinal bars. Draw also stores the computed number of bar spacings, which
' Stababstaende returns afterwards.
Namespace Grafix
Public Class StahlbetonDraw

   
    ''' <summary>
    ''' Holds the number of spacings from the last Draw; Draw then draws anz + 1 bars. It stays 0
    ''' until Draw has run.
    ''' </summary>
    Private anz As Integer
	
	Public ReadOnly Property Stababstaende() As Integer
		Get
			Return anz
		End Get
	End Property

	''' <summary>
	''' zeichnet die Zeichnung
	''' </summary>
	''' <param name="Graphics">Graphics  Graphics-Objekt des Zieles</param>
    Public Sub Draw(ByVal Hbv As HbvTraeger, ByVal TargetPicSize As System.Drawing.Size, ByVal Graphics As Graphics)
		Dim Graph As Graphics = Graphics
		Dim hintbrush, vordbrush As SolidBrush
		hintbrush = New SolidBrush(Color.LightGray)
        vordbrush = New SolidBrush(Color.Black)
        Dim stift As New Pen(Color.Black)
        Dim scale, scaleX, scaleY As Double
        Dim merkx As Single
		Dim merky As Single
		Dim merkxF As Double
		' Vertical middle of the picture. The slab is centred on it, so it is both the centre line
		' and the lower end of the zs dimension.
		Dim mittey As Single = CSng(TargetPicSize.Height / 2)
		Dim t As New MaszLinie
		Dim cfont As New Font("Arial", 8)
		Dim stift2 As New Pen(Color.Black)

		stift2.DashStyle = Drawing2D.DashStyle.DashDot
		Graph.TextRenderingHint = Drawing.Text.TextRenderingHint.SingleBitPerPixelGridFit
		Graph.Clear(Color.Transparent)
        ' The smaller factor makes the slab fit both 80 % of the width and 60 % of the height. For
        ' example, a 400x300 picture with width 1000 and thickness 200 gives scaleX 0.32 and
        ' scaleY 0.9, so scale is 0.32.
        scaleX = (TargetPicSize.Width * 0.8) / Hbv.BetonPlatte.EffPlattenbreite
		scaleY = (TargetPicSize.Height * 0.6) / Hbv.BetonPlatte.Plattendicke
        scale = Math.Min(scaleX, scaleY)

        Graph.FillRectangle(hintbrush, CSng(TargetPicSize.Width / 2 - scale * Hbv.BetonPlatte.EffPlattenbreite / 2), CSng(TargetPicSize.Height / 2 - scale * Hbv.BetonPlatte.Plattendicke / 2), CSng(scale * Hbv.BetonPlatte.EffPlattenbreite), CSng(scale * Hbv.BetonPlatte.Plattendicke))
        Graph.DrawRectangle(stift, CSng(TargetPicSize.Width / 2 - scale * Hbv.BetonPlatte.EffPlattenbreite / 2), CSng(TargetPicSize.Height / 2 - scale * Hbv.BetonPlatte.Plattendicke / 2), CSng(scale * Hbv.BetonPlatte.EffPlattenbreite), CSng(scale * Hbv.BetonPlatte.Plattendicke))

		MaszLinie.show(Graph, cfont, TargetPicSize.Width / 2 - scale * Hbv.BetonPlatte.EffPlattenbreite / 2, TargetPicSize.Height / 2 - scale * Hbv.BetonPlatte.Plattendicke / 2, TargetPicSize.Width / 2 + scale * Hbv.BetonPlatte.EffPlattenbreite / 2, TargetPicSize.Height / 2 - scale * Hbv.BetonPlatte.Plattendicke / 2, Hbv.BetonPlatte.EffPlattenbreite.ToString("0"), MaszLinie.Place.Oben, 5, Color.Black)


        Graph.DrawLine(stift2, CSng(TargetPicSize.Width / 2 - scale * Hbv.BetonPlatte.EffPlattenbreite / 2), mittey, CSng(TargetPicSize.Width / 2 + scale * Hbv.BetonPlatte.EffPlattenbreite / 2), mittey)

		'Anzahl der Stäbe in Plattenlängsrichtung
		anz = CInt(Math.Floor(Hbv.BetonPlatte.EffPlattenbreite / Hbv.BetonPlatte.Stababstand_laengs))

		' On an exact fit, such as 1000 / 200 = 5, one spacing is removed. The 5 bars then span
		' 800 and do not land on both slab edges.
		If anz * Hbv.BetonPlatte.Stababstand_laengs = Hbv.BetonPlatte.EffPlattenbreite Then
			 anz = anz - 1
		End If

		'startposition der stäbe berechnen
		merkx = CSng(TargetPicSize.Width / 2 - anz * scale * Hbv.BetonPlatte.Stababstand_laengs / 2 - 0.5 * scale * Hbv.BetonPlatte.Stabdurchmesser_laengs)
		' Top of the bar circles: the bottom face minus the cover minus one diameter, so the bars
		' sit exactly on the cover.
		merky = CSng(TargetPicSize.Height / 2 + scale * Hbv.BetonPlatte.Plattendicke / 2 - scale * Hbv.BetonPlatte.Betondeckung - scale * Hbv.BetonPlatte.Stabdurchmesser_laengs)
		
		For i As Integer = 0 To anz
			Graph.FillEllipse(vordbrush, merkx, merky, CSng(scale * Hbv.BetonPlatte.Stabdurchmesser_laengs), CSng(scale * Hbv.BetonPlatte.Stabdurchmesser_laengs))
			merkx = merkx + CSng(scale * Hbv.BetonPlatte.Stababstand_laengs)
		Next

		' Reset to the first bar centre, without the half-diameter offset, so the anz dimension
		' segments run from centre to centre.
		merkx = CSng(TargetPicSize.Width / 2 - anz * scale * Hbv.BetonPlatte.Stababstand_laengs / 2)

		For i As Integer = 0 To anz - 1
			MaszLinie.show(Graph, cfont, merkx, merky, merkx + scale * Hbv.BetonPlatte.Stababstand_laengs, merky, Hbv.BetonPlatte.Stababstand_laengs.ToString("0"), MaszLinie.Place.Unten, 5 + scale * Hbv.BetonPlatte.Betondeckung, Color.Black)
            merkx = merkx + CSng(scale * Hbv.BetonPlatte.Stababstand_laengs)
        Next

		' Because scale never exceeds scaleX, the slab ends at or before 90 % of the width, so
		' these vertical dimensions sit to the right of it.
		merkxF = TargetPicSize.Width * 0.9

        ' Both dimensions start at the bar centre (merky plus half a diameter). The first ends at
        ' the centre line; the second ends at the top face with a larger offset so the two do not
        ' overlap.
        MaszLinie.show(Graph, cfont, merkxF, merky + scale * 0.5 * Hbv.BetonPlatte.Stabdurchmesser_laengs, merkxF, mittey, Hbv.BetonPlatte.zs.ToString("0"), MaszLinie.Place.Rechts, 0, Color.Black)
		MaszLinie.show(Graph, cfont, merkxF, merky + scale * 0.5 * Hbv.BetonPlatte.Stabdurchmesser_laengs, merkxF, mittey - scale * Hbv.BetonPlatte.Plattendicke / 2, Hbv.BetonPlatte.StatischeHoehe.ToString("0"), MaszLinie.Place.Rechts, 15, Color.Black)


		' Top of the strip is the bottom face minus the cover minus both bar diameters, so it lies
		' right above the longitudinal bars.
		Graph.FillRectangle(vordbrush, CSng(TargetPicSize.Width / 2 - scale * Hbv.BetonPlatte.EffPlattenbreite / 2), CSng(TargetPicSize.Height / 2 + scale * (Hbv.BetonPlatte.Plattendicke / 2 - Hbv.BetonPlatte.Betondeckung - Hbv.BetonPlatte.Stabdurchmesser_laengs - Hbv.BetonPlatte.Stabdurchmesser_quer)), CSng(scale * Hbv.BetonPlatte.EffPlattenbreite), CSng(scale * Hbv.BetonPlatte.Stabdurchmesser_quer))


		hintbrush.Dispose()
		vordbrush.Dispose()
		stift.Dispose()
		stift2.Dispose()
		cfont.Dispose()
	End Sub

End Class
End Namespace
