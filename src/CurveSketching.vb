Imports System.Linq

''' <summary>
''' Draws a curve along the beam, like MomentenBox, Querkraftbox and Deflection: the span over 4/5
''' of the width with ticks at quarters in m, the base line at StartYFaktor of the height, the
''' hatched polygon of Curve / UnitFactor (positive values downward), the optional coverage line
''' Deckungslinie, a dash-dot marker with the value at TrackIndex, the turning points found by
''' CalcTurningPoints, max and min with their place when ExtrempunkteEnabe, and the caption.
''' </summary>
Public Class CurveSketching
    Inherits UserControl

    Public WithEvents PicBoxCurve As New PictureBox
    Public Property Caption As String = ""
    ''' <summary>
    ''' Values at evenly spaced points from 0 to CurveRange; a single value (the designer's
    ''' default) sits at 0.
    ''' </summary>
    Public Property Curve As Double()
        Get
            Return _curve
        End Get
        Set(ByVal value As Double())
            _curve = value
            _turningPoints.Clear()
        End Set
    End Property
    ''' <summary>
    ''' Span in mm.
    ''' </summary>
    Public Property CurveRange As Double = 4000
    Public Property Unit As String = ""
    Public Property UnitFactor As Double = 1
    Public Property TrackIndex As Integer
    Public Property Deckungslinie As Single() = {0.0!}
    Public Property DeckungslinieEnable As Boolean
    Public Property ExtrempunkteEnabe As Boolean
    Public Property PolygonColor As Color = Color.Red
    Public Property PolygonColorDeckung As Color = Color.Blue
    Public Property StartYFaktor As Single = 0.5!

    Private _curve As Double() = {0.0}
    Private _turningPoints As New List(Of Integer)

    Public Sub New()
        PicBoxCurve.Dock = DockStyle.Fill
        PicBoxCurve.BackColor = SystemColors.Window
        Controls.Add(PicBoxCurve)
    End Sub

    ''' <summary>
    ''' Finds the indices where the curve changes sign or where a zone of zero values starts or
    ''' ends, e.g. the ends of the zones that need support reinforcement.
    ''' </summary>
    Public Sub CalcTurningPoints()
        _turningPoints.Clear()
        For i As Integer = 0 To _curve.Length - 2
            If Math.Sign(_curve(i)) <> Math.Sign(_curve(i + 1)) Then
                _turningPoints.Add(If(_curve(i) = 0, i, i + 1))
            End If
        Next
    End Sub

    ''' <summary>
    ''' A white picture of the given size in mm at 300 dpi (1 px = 0.0846667 mm), as MomentenBox.
    ''' </summary>
    Public Function CreatePrintGraphic(ByVal Size As Size) As Bitmap
        Dim bmp As New Bitmap(CInt(Size.Width / 0.08466666666666667), CInt(Size.Height / 0.08466666666666667))
        Dim g As Graphics = Graphics.FromImage(bmp)
        g.Clear(Color.White)
        g.SmoothingMode = Drawing2D.SmoothingMode.HighQuality
        Zeichne(g, bmp.Size, New Font("Arial", 36), 4)
        Return bmp
    End Function

    Private Sub PicBoxCurve_Paint(ByVal sender As Object, ByVal e As PaintEventArgs) Handles PicBoxCurve.Paint
        Zeichne(e.Graphics, PicBoxCurve.ClientSize, Font, 1)
    End Sub

    Private Sub Zeichne(ByVal g As Graphics, ByVal size As Size, ByVal font As Font, ByVal linie As Single)
        Dim n As Integer = _curve.Length
        Dim textH As Single = g.MeasureString("0", font).Height
        Dim stift As New Pen(Color.Black, linie)
        Dim polygonStift As New Pen(PolygonColor, linie)
        Dim schraffur As New Drawing2D.HatchBrush(Drawing2D.HatchStyle.Vertical, PolygonColor, Color.Transparent)
        Dim l As Double = If(CurveRange > 0, CurveRange, 1)
        Dim sx As Double = size.Width * 4 / 5 / l
        Dim x0 As Single = CSng(size.Width / 10)
        Dim y0 As Single = size.Height * StartYFaktor
        Dim deckung As Boolean = DeckungslinieEnable AndAlso Deckungslinie IsNot Nothing AndAlso Deckungslinie.Length > 1

        ' The largest values above and below the base line each fill the room on their side,
        ' leaving a text line at the top and one at the bottom for the labels.
        Dim werte As New List(Of Double)
        For Each v As Double In _curve
            werte.Add(v / UnitFactor)
        Next
        If deckung Then
            For Each v As Single In Deckungslinie
                werte.Add(v / UnitFactor)
            Next
        End If
        Dim maxWert As Double = Math.Max(werte.Max(), 0)
        Dim minWert As Double = Math.Min(werte.Min(), 0)
        Dim sy As Double = Double.MaxValue
        If maxWert > 0 Then sy = (size.Height - y0 - 1.5 * textH) / maxWert
        If minWert < 0 Then sy = Math.Min(sy, (y0 - 1.5 * textH) / -minWert)
        If sy = Double.MaxValue Then sy = 0

        Dim punkt = Function(i As Integer, anzahl As Integer, v As Double) New PointF(CSng(x0 + sx * l * If(anzahl > 1, i / (anzahl - 1), 0)), CSng(y0 + sy * v))

        ' Polygon from the base line along the curve and back to the base line.
        Dim polygon(n + 1) As PointF
        polygon(0) = punkt(0, n, 0)
        For i As Integer = 0 To n - 1
            polygon(i + 1) = punkt(i, n, _curve(i) / UnitFactor)
        Next
        polygon(n + 1) = punkt(n - 1, n, 0)
        g.FillPolygon(schraffur, polygon)
        g.DrawPolygon(polygonStift, polygon)

        If deckung Then
            Dim linieDeckung(Deckungslinie.Length - 1) As PointF
            For i As Integer = 0 To Deckungslinie.Length - 1
                linieDeckung(i) = punkt(i, Deckungslinie.Length, Deckungslinie(i) / UnitFactor)
            Next
            g.DrawLines(New Pen(PolygonColorDeckung, 2 * linie), linieDeckung)
        End If

        ' Base line with ticks at quarters of the span, labelled in m.
        g.DrawLine(stift, x0 - 3, y0, CSng(x0 + sx * l + 3), y0)
        For i As Integer = 0 To 4
            Dim x As Single = CSng(x0 + sx * l * i / 4)
            g.DrawLine(stift, x, y0 - 3, x, y0 + 3)
            g.DrawString((l / 1000 * i / 4).ToString("0.0") & " m", font, Brushes.Black, x - 4, y0 - textH - 3)
        Next

        For Each i As Integer In _turningPoints
            Dim p As PointF = punkt(i, n, 0)
            g.DrawLine(polygonStift, p.X, y0 - 6 * linie, p.X, y0 + 6 * linie)
            g.DrawString((l / 1000 * i / (n - 1)).ToString("0.00"), font, New SolidBrush(PolygonColor), p.X + 2, y0 + 2)
        Next

        ' Marker at TrackIndex with the value there.
        Dim k As Integer = Math.Max(Math.Min(TrackIndex, n - 1), 0)
        Dim marker As New Pen(Color.Black, linie)
        marker.DashStyle = Drawing2D.DashStyle.DashDot
        Dim pk As PointF = punkt(k, n, 0)
        g.DrawLine(marker, pk.X, 0, pk.X, size.Height)
        Dim text As String = (_curve(k) / UnitFactor).ToString("0.00") & Unit
        If deckung AndAlso k < Deckungslinie.Length Then text &= " / " & (Deckungslinie(k) / UnitFactor).ToString("0.00") & Unit
        ' The value stands beside the curve point, on the side away from the tick labels above
        ' the base line, kept clear of the label lines.
        Dim yText As Single = CSng(y0 + sy * _curve(k) / UnitFactor) + If(_curve(k) < 0, -textH, 2)
        g.DrawString(text, font, Brushes.Black, pk.X + 2, Math.Min(Math.Max(yText, textH), size.Height - 2.5! * textH))

        If ExtrempunkteEnabe Then
            Dim iMax As Integer = Array.IndexOf(_curve, _curve.Max())
            Dim iMin As Integer = Array.IndexOf(_curve, _curve.Min())
            Dim unten As New RectangleF(0, 0, size.Width - 5, size.Height - 2)
            Dim sf As New StringFormat
            sf.LineAlignment = StringAlignment.Far
            Dim maxText As String = "max = " & (_curve(iMax) / UnitFactor).ToString("0.00") & Unit & ", x = " & (l / 1000 * If(n > 1, iMax / (n - 1), 0)).ToString("0.000") & " m"
            Dim minText As String = "min = " & (_curve(iMin) / UnitFactor).ToString("0.00") & Unit & ", x = " & (l / 1000 * If(n > 1, iMin / (n - 1), 0)).ToString("0.000") & " m"
            ' Where the two do not fit side by side (narrow print pictures), max goes to the top right.
            If g.MeasureString(maxText & minText, font).Width > unten.Width Then sf.LineAlignment = StringAlignment.Near : sf.Alignment = StringAlignment.Far
            g.DrawString(maxText, font, New SolidBrush(PolygonColor), unten, sf)
            sf.LineAlignment = StringAlignment.Far
            sf.Alignment = StringAlignment.Far
            g.DrawString(minText, font, New SolidBrush(PolygonColor), unten, sf)
        End If

        ' The caption covers what lies under it, as the label of MomentenBox does.
        g.FillRectangle(Brushes.White, New RectangleF(New PointF(2, 2), g.MeasureString(Caption, font)))
        g.DrawString(Caption, font, Brushes.Black, 2, 2)
    End Sub

End Class
