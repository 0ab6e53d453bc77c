Public Class DrawingTests

    ''' <summary>Columns in rows y1..y2 holding a pixel that matches, as (first, last); (-1, -1) when none.</summary>
    Friend Shared Function Spalten(b As Bitmap, y1 As Integer, y2 As Integer, passt As Func(Of Color, Boolean)) As Tuple(Of Integer, Integer)
        Dim von = -1, bis = -1
        For x = 0 To b.Width - 1
            For y = y1 To y2
                If passt(b.GetPixel(x, y)) Then
                    If von < 0 Then von = x
                    bis = x
                    Exit For
                End If
            Next
        Next
        Return Tuple.Create(von, bis)
    End Function

    Friend Shared Function Blau(c As Color) As Boolean
        Return c.B > 200 AndAlso c.R < 100 AndAlso c.G < 100
    End Function

    Friend Shared Function Dunkel(c As Color) As Boolean
        Return c.A > 0 AndAlso c.R < 100 AndAlso c.G < 100 AndAlso c.B < 100
    End Function

    <Fact>
    Public Sub MaszLinieLiesOffsetPixelsOnTheNamedSide()
        Dim b As New Bitmap(200, 200)
        Dim g = Graphics.FromImage(b)
        g.Clear(Color.White)
        Dim f As New Font("Arial", 7)
        MaszLinie.show(g, f, 40, 50, 140, 50, "100", MaszLinie.Place.Unten, 20, Color.Black)
        Dim zeile = Spalten(b, 70, 70, AddressOf Dunkel)
        Assert.InRange(zeile.Item1, 36, 40)
        Assert.InRange(zeile.Item2, 140, 144)
        MaszLinie.show(g, f, 40, 100, 40, 180, "80", MaszLinie.Place.Links, 30, Color.Black)
        Assert.True(Dunkel(b.GetPixel(10, 140)))
        ' An empty text and a zero length are legal.
        MaszLinie.show(g, f, 150, 150, 150, 150, "", MaszLinie.Place.Oben, 0, Color.Black)
    End Sub

    <Fact>
    Public Sub LoadsDrawPutsEachLoadTypeWhereItActs()
        Dim extent = Function(lf As Lastfall)
                         Dim hbv As New HbvTraeger(New Holzbalken(Enums.Bemessungsnormen.DIN1052_2004), New Betonplatte(), 6000)
                         hbv.Lastfaelle.Add(lf)
                         Dim b As New Bitmap(880, 284)
                         Call New Grafix.LoadsDraw().Draw(hbv, b.Size, Graphics.FromImage(b))
                         ' Rows just above the beam hold the band and the arrow tips, not the label.
                         Return Spalten(b, 170, 190, AddressOf Blau)
                     End Function
        ' Span 6000 mm over 90 % of 880 px from x = 44: 0.132 px/mm.
        Dim gl = extent(New Gleichlast(1, 2.5, False, Enums.KLED.staendig, 0, 0, 0, 0, "", 6000, 1000))
        Assert.InRange(gl.Item1, 40, 46) : Assert.InRange(gl.Item2, 834, 840)
        Dim bl = extent(New Blocklast(2, 4, 1500, 2000, False, Enums.KLED.mittel, 0, 0, 0, 0, "", 6000, 1000))
        Assert.InRange(bl.Item1, 238, 246) : Assert.InRange(bl.Item2, 502, 510)
        Dim el = extent(New Einzellast(3, 5000, 4500, False, Enums.KLED.kurz, 0, 0, 0, 0, "", 6000, 1000))
        Assert.InRange(el.Item1, 628, 638) : Assert.InRange(el.Item2, 638, 648)
    End Sub

    <Fact>
    Public Sub CurveSketchingTakesTheDesignerDefault()
        ' The designer sets a one-value curve while the track index may already point further.
        Dim c As New CurveSketching With {.Curve = New Double() {0.0}, .TrackIndex = 100, .ExtrempunkteEnabe = True}
        Assert.NotNull(c.CreatePrintGraphic(New Size(120, 50)))
    End Sub

End Class
