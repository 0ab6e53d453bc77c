''' <summary>
''' Dimension line: measures P1→P2 horizontally (Oben, Unten) or vertically (Links, Rechts). The
''' line lies offset pixels beyond the points on the named side, with extension lines from the
''' points, slanted end ticks and the text centred on its outer side.
''' </summary>
Public Class MaszLinie

    Public Enum Place
        Oben
        Unten
        Links
        Rechts
    End Enum

    Public Shared Sub show(ByVal g As Graphics, ByVal font As Font, ByVal x1 As Double, ByVal y1 As Double, ByVal x2 As Double, ByVal y2 As Double, ByVal text As String, ByVal place As Place, ByVal offset As Double, ByVal color As Color)
        Dim pen As New Pen(color)
        Dim brush As New SolidBrush(color)
        Dim textSize As SizeF = g.MeasureString(If(text = "", "0", text), font)
        ' Ticks and overshoot grow with the text, so print bitmaps get them as large as screen ones.
        Dim t As Single = textSize.Height / 4
        Dim sf As New StringFormat
        sf.Alignment = StringAlignment.Center
        sf.LineAlignment = StringAlignment.Center
        Dim a, b As PointF
        Dim textAt, textInnen As PointF

        Select Case place
            Case MaszLinie.Place.Oben, MaszLinie.Place.Unten
                Dim s As Integer = If(place = MaszLinie.Place.Oben, -1, 1)
                Dim y As Single = CSng(If(place = MaszLinie.Place.Oben, Math.Min(y1, y2), Math.Max(y1, y2)) + s * offset)
                a = New PointF(CSng(x1), y)
                b = New PointF(CSng(x2), y)
                g.DrawLine(pen, CSng(x1), CSng(y1), a.X, y + s * t)
                g.DrawLine(pen, CSng(x2), CSng(y2), b.X, y + s * t)
                textAt = New PointF((a.X + b.X) / 2, y + s * (textSize.Height / 2 + 1))
                textInnen = New PointF(textAt.X, y - s * (textSize.Height / 2 + 1))
            Case Else
                Dim s As Integer = If(place = MaszLinie.Place.Links, -1, 1)
                Dim x As Single = CSng(If(place = MaszLinie.Place.Links, Math.Min(x1, x2), Math.Max(x1, x2)) + s * offset)
                a = New PointF(x, CSng(y1))
                b = New PointF(x, CSng(y2))
                g.DrawLine(pen, CSng(x1), CSng(y1), x + s * t, a.Y)
                g.DrawLine(pen, CSng(x2), CSng(y2), x + s * t, b.Y)
                textAt = New PointF(x + s * (textSize.Width / 2 + 2), (a.Y + b.Y) / 2)
                textInnen = New PointF(x - s * (textSize.Width / 2 + 2), textAt.Y)
        End Select

        ' Text that would leave the picture goes to the inner side of the line instead.
        If Not g.VisibleClipBounds.Contains(New RectangleF(textAt.X - textSize.Width / 2, textAt.Y - textSize.Height / 2, textSize.Width, textSize.Height)) Then textAt = textInnen
        g.DrawLine(pen, a, b)
        For Each p As PointF In New PointF() {a, b}
            g.DrawLine(pen, p.X - t, p.Y + t, p.X + t, p.Y - t)
        Next
        If text <> "" Then g.DrawString(text, font, brush, textAt, sf)
    End Sub

End Class
