Namespace Grafix
    ''' <summary>
    ''' Draws the load sketch of the Belastung tab: the beam over the span to scale with supports A
    ''' and C and the inner supports B1/B2 where they exist, and above it one row per load case,
    ''' stacked upward from the beam in list order: a uniform band over the span, a block from
    ''' Position over Laenge, or a point arrow at Position, each labelled with its number and
    ''' magnitude (kN/m² or kN).
    ''' </summary>
    Public Class LoadsDraw

        Public Sub Draw(ByVal Hbv As HbvTraeger, ByVal TargetPicSize As Size, ByVal Graphics As Graphics)
            Dim g As Graphics = Graphics
            g.TextRenderingHint = Drawing.Text.TextRenderingHint.ClearTypeGridFit
            g.Clear(Color.White)

            Dim cfont As New Font("Arial", 7)
            Dim stift As New Pen(Color.Black)
            Dim lastStift As New Pen(Color.Blue)
            Dim lastFlaeche As Brush = New Drawing2D.HatchBrush(Drawing2D.HatchStyle.Vertical, Color.Blue, Color.Transparent)
            Dim textH As Single = g.MeasureString("0", cfont).Height

            Dim l As Double = Math.Max(Hbv.Stuetzweite, 1)
            ' The span takes 90 % of the width from 1/20 on, as in StaticSystemDraw.
            Dim scale As Double = TargetPicSize.Width * 0.9 / l
            Dim x0 As Single = CSng(TargetPicSize.Width / 20)
            Dim x1 As Single = CSng(x0 + scale * l)
            Dim balkenOben As Single = CSng(TargetPicSize.Height * 0.68)
            Dim balkenH As Single = CSng(TargetPicSize.Height / 14)
            Dim balkenUnten As Single = balkenOben + balkenH
            Dim ts As Single = CSng(TargetPicSize.Height / 20)

            '*** Balken und Auflager
            g.FillRectangle(Brushes.BurlyWood, x0, balkenOben, x1 - x0, balkenH)
            g.DrawRectangle(stift, x0, balkenOben, x1 - x0, balkenH)
            Dim lager As New List(Of KeyValuePair(Of String, Double))
            lager.Add(New KeyValuePair(Of String, Double)("A", 0))
            If Hbv.InnenLager1.Lager_Existiert Then lager.Add(New KeyValuePair(Of String, Double)("B1", Hbv.InnenLager1.LagerPosition))
            If Hbv.InnenLager2.Lager_Existiert Then lager.Add(New KeyValuePair(Of String, Double)("B2", Hbv.InnenLager2.LagerPosition))
            lager.Add(New KeyValuePair(Of String, Double)("C", l))
            For Each la In lager
                Dim x As Single = CSng(x0 + scale * la.Value)
                Dim dreieck() As PointF = {New PointF(x, balkenUnten), New PointF(x - ts * 0.7!, balkenUnten + ts), New PointF(x + ts * 0.7!, balkenUnten + ts)}
                ' End supports filled, inner supports open, as in StaticSystemDraw.
                If la.Key.StartsWith("B") Then g.DrawPolygon(stift, dreieck) Else g.FillPolygon(Brushes.Black, dreieck)
                g.DrawString(la.Key, cfont, Brushes.Black, x + ts * 0.7!, balkenUnten + ts / 2)
            Next
            MaszLinie.show(g, cfont, x0, balkenUnten, x1, balkenUnten, (l / 1000).ToString("0.00") & " m", MaszLinie.Place.Unten, ts + textH, Color.Black)

            '*** Lasten: eine Zeile je Lastfall, vom Balken nach oben gestapelt
            If Hbv.Lastfaelle.Count = 0 Then Exit Sub
            Dim zeileH As Single = (balkenOben - 4) / Math.Max(Hbv.Lastfaelle.Count, 3)
            Dim pfeilH As Single = Math.Max(zeileH - textH - 2, 3)
            Dim spitze As Single = Math.Min(pfeilH / 2, ts / 2)
            For k As Integer = 0 To Hbv.Lastfaelle.Count - 1
                Dim lf As Lastfall = Hbv.Lastfaelle(k)
                Dim unten As Single = balkenOben - 2 - k * zeileH
                Dim oben As Single = unten - pfeilH
                Dim von, bis As Single
                Dim text As String = "LF " & lf.LastfallNummer & ": "
                Select Case lf.Lastart
                    Case Enums.Lastart.Einzellast
                        von = CSng(x0 + scale * Math.Min(Math.Max(lf.Position, 0), l))
                        bis = von
                        text &= "F = " & lf.BetragInkN.ToString("0.00") & " kN"
                    Case Enums.Lastart.Blocklast
                        von = CSng(x0 + scale * Math.Min(Math.Max(lf.Position, 0), l))
                        bis = CSng(x0 + scale * Math.Min(Math.Max(lf.Position + lf.Laenge, 0), l))
                        text &= "q = " & lf.BetragInkN.ToString("0.00") & " kN/m²"
                    Case Else
                        von = x0
                        bis = x1
                        text &= "q = " & lf.BetragInkN.ToString("0.00") & " kN/m²"
                End Select

                If bis > von Then
                    g.FillRectangle(lastFlaeche, von, oben, bis - von, pfeilH - spitze)
                    g.DrawRectangle(lastStift, von, oben, bis - von, pfeilH - spitze)
                End If
                ' Arrows about every 1/20 of the span, at least one at each end of a band.
                Dim n As Integer = If(bis > von, Math.Max(CInt((bis - von) / (x1 - x0) * 20), 1), 0)
                For i As Integer = 0 To n
                    Dim x As Single = If(n = 0, von, von + (bis - von) * i / n)
                    g.DrawLine(lastStift, x, oben, x, unten - spitze)
                    g.FillPolygon(Brushes.Blue, New PointF() {New PointF(x, unten), New PointF(x - spitze / 2, unten - spitze), New PointF(x + spitze / 2, unten - spitze)})
                Next
                ' The label sits above the load, kept inside the picture.
                Dim textW As Single = g.MeasureString(text, cfont).Width
                g.DrawString(text, cfont, Brushes.Blue, Math.Max(Math.Min(von, TargetPicSize.Width - textW), 0), oben - textH)
            Next
        End Sub

    End Class
End Namespace
