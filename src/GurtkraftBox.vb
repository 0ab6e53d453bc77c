' Draws a filled outline of a distribution along a span, scaling it into a picture box on paint
' and into a larger bitmap for printing. Callers set Stuetzweite first and then assign the
' distribution through Gurtkraftverlauf, which stores the scaled ordinates in m and their
' positions in x. MaximalWert scans m and caches the peak value, its position and its index in
' shared fields. Both drawing routines read those cached fields, so the printed graphic only shows
' data after MaximalWert has been read, for example by a paint.
Imports System.Drawing.Drawing2D

Public Class GurtkraftBox
    Private Bezeichnung As String = ""

    ''' <summary>
    ''' Holds the ordinates as assigned divided by 1000; the drawing code scales them so the largest
    ''' magnitude fills a third of the height.
    ''' </summary>
    Private m(Lastfall.Rp) As Double
    ''' <summary>
    ''' Positions of the ordinates along the span, filled only by the Gurtkraftverlauf setter.
    ''' </summary>
    Private x(Lastfall.Rp) As Double
    ''' <summary>
    ''' With the default 4000, the axis labels read 0.0, 1.0, 2.0, 3.0 and 4.0 m.
    ''' </summary>
    Private _stuetzweite As Double = 4000.0#

    Public Sub New()
        InitializeComponent()
        For i As Integer = 0 To Lastfall.Rp
            m(i) = 0.0#
            x(i) = 0.0#
        Next
    End Sub

    ''' <summary>
    ''' The getter returns the internal stored array, holding the divided values rather than the
    ''' array that was passed in.
    ''' </summary>
    Public Property Gurtkraftverlauf() As Double()

        Get
            Return m
        End Get
        Set(ByVal Value As Double())
            ' Arrays whose upper bound is not 200 are ignored silently and the old values are
            ' kept.
            If Value.GetUpperBound(0) = 200 Then
                For i As Integer = 0 To Lastfall.Rp
                    m(i) = Value(i) / 1000.0#
                    ' Uses the span in effect at assignment; changing Stuetzweite later does not
                    ' move these positions, so the span must be set first. With span 4000, index
                    ' 50 lands at 1000.
                    x(i) = i * (_stuetzweite / 200.0#)
                Next
            End If
        End Set
    End Property

    Public Property Stuetzweite() As Double
        Get
            Return _stuetzweite
        End Get
        Set(ByVal Value As Double)
            _stuetzweite = Value

        End Set
    End Property

    Private MaxIndex As Integer
    Private bmp As Bitmap

    Private HiResbmp As Bitmap

    Public Property caption() As String

        Get
            Return Me.Bezeichnung
        End Get
        Set(ByVal Value As String)
            Me.Bezeichnung = Value
        End Set
    End Property

    Public ReadOnly Property Grafik() As Bitmap
        Get
            Return Me.bmp
        End Get
    End Property

    Private PolCol As Color = Color.RosyBrown

    Public Property Polygonfarbe() As Color
        Get
            Return PolCol
        End Get
        Set(ByVal Value As Color)
            Me.PolCol = Value
        End Set
    End Property

    Private _maxstelle As Double

    ''' <summary>
    ''' Returns the signed value of largest magnitude and, as a side effect, overwrites _np and
    ''' _maxstelle. Because the comparison is strict, the first of equal magnitudes wins. When every
    ''' value is zero it returns 0 and leaves _np and _maxstelle as they were.
    ''' </summary>
    Public ReadOnly Property MaximalWert() As Double

        Get
            _maxwert = 0.0#
            For i As Integer = 0 To Lastfall.Rp
                If Math.Abs(_maxwert) < Math.Abs(m(i)) Then
                    _maxwert = m(i)
                    _np = i
                    _maxstelle = _stuetzweite / 200.0# * i
                End If
            Next
            Return _maxwert
        End Get
    End Property
    Private _maxwert As Double

    Public ReadOnly Property MaximalStelle() As Double
        Get
            Return _maxstelle
        End Get
    End Property
    Private _np As Integer = 0

    ''' <summary>
    ''' Any value set here is replaced on the next read of MaximalWert, which paint performs.
    ''' </summary>
    Public Property NachweispunktIndex() As Integer
        Get
            Return _np
        End Get
        Set(ByVal Value As Integer)
            _np = Value
        End Set
    End Property

    ''' <summary>
    ''' Builds a fresh bitmap on each paint, keeps it for Grafik, and copies it to the screen only
    ''' when the peak is nonzero.
    ''' </summary>
    Private Sub PicBxGurtkraft_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles PicBxGurtkraft.Paint
        Dim g As Graphics
        bmp = New Bitmap(Me.PicBxGurtkraft.Width, Me.PicBxGurtkraft.Height)
        Me.LblBezeichnung.Text = caption
        g = Graphics.FromImage(bmp)
        g.Clear(Color.Transparent)

        Dim blackBrush As New SolidBrush(Color.Black)
        Dim pol As New SolidBrush(PolCol)
        Dim blackPen As New Pen(Color.Black)
        Dim polbrush As HatchBrush = New HatchBrush(HatchStyle.Vertical, PolCol, Color.Transparent)
        Dim polpen As Pen = New Pen(PolCol)
        Dim tl As New Pen(Color.Black)
        tl.DashStyle = Drawing2D.DashStyle.DashDot
        Dim f As Font

        Dim xf As Integer
        Dim yf As Integer

        Dim skalierung_x As Double
        Dim skalierung_y As Double

        Dim L0 As Integer
        Dim L2 As Integer

        Dim orig_x As Integer
        Dim orig_y As Integer


        Dim pts(Lastfall.Rp) As Point
        f = Me.Font

        Dim RText As RectangleF = New RectangleF(0, 0, bmp.Width - 5, bmp.Height - 5)
        Dim format As StringFormat = New StringFormat
        format.LineAlignment = StringAlignment.Far
        format.Alignment = StringAlignment.Far

        Dim DrawStr As String
        ' Reading MaximalWert here refreshes _maxwert, _maxstelle and _np, which the lines below
        ' rely on.
        If (Not (Me.MaximalWert = 0.0#)) Then

            LblBezeichnung.BackColor = PicBxGurtkraft.BackColor

            ' The span takes 80% of the width. For a 500 px width and span 4000, the scale is 0.1
            ' px per unit and orig_x comes to 250 - 200 = 50.
            skalierung_x = bmp.Width * 4 / 5 / Stuetzweite
            ' Dividing by the signed peak makes the peak always plot a third of the height below
            ' the axis, even when it is negative. For a 300 px height, the axis sits at 120 and
            ' the peak at 220.
            skalierung_y = bmp.Height * 1 / 3 / _maxwert

            orig_x = bmp.Width / 2 - skalierung_x * Stuetzweite / 2
            orig_y = bmp.Height / 2.5

            xf = CInt((orig_x + skalierung_x * Stuetzweite))
            yf = CInt(orig_y)
            ' The dash-dot vertical marks index _np out of 200, which MaximalWert has just set to
            ' the peak's index.
            g.DrawLine(tl, CSng(orig_x + skalierung_x * Stuetzweite * _np / 200), 0, CSng(orig_x + skalierung_x * Stuetzweite * _np / 200), PicBxGurtkraft.Height)

            g.DrawLine(blackPen, orig_x - 3, orig_y, xf + 3, yf)

            ' Five ticks at quarter spans, each labelled in span units divided by 1000.
            For i2 As Integer = 0 To 4
                g.DrawLine(blackPen, CInt(orig_x + i2 * skalierung_x * Stuetzweite / 4), orig_y - 3, CInt(orig_x + i2 * skalierung_x * Stuetzweite / 4), orig_y + 3)
                g.DrawString((i2 * Stuetzweite / 1000 / 4).ToString("0.0") + " m", f, blackBrush, CInt(orig_x + i2 * skalierung_x * Stuetzweite / 4) - 4, orig_y - 20)
            Next

            L0 = orig_x
            ' Index i2 pairs each position with its ordinate; the polygon closes from the last
            ' point back to the first.
            For i2 As Integer = 0 To m.GetUpperBound(0)
                pts(i2).X = orig_x + skalierung_x * x(i2)
                pts(i2).Y = orig_y + skalierung_y * m(i2)
            Next

            g.DrawPolygon(polpen, pts)

            g.FillPolygon(polbrush, pts)

            L0 = bmp.Width / 2 - skalierung_x * Stuetzweite / 2
            L2 = bmp.Height / 2.5 - 3

            xf = L0
            ' Draws a short bracket at the left end of the axis, down to the peak's depth, with a
            ' small horizontal tick there.
            yf = CInt(Math.Ceiling(skalierung_y * _maxwert)) + L2
            g.DrawLine(blackPen, L0, L2, xf, yf + 3)
            g.DrawLine(blackPen, L0 - 2, yf, L0 + 2, yf)
            ' The label is rounded up before formatting, so a peak of 12.3 shows as 13.00.
            g.DrawString(Math.Ceiling(_maxwert).ToString("0.00"), f, blackBrush, L0 - 20, yf - 5)

            L2 = bmp.Height - 30

            ' Right- and bottom-aligned inside RText; for example, a peak of 12.345 at position
            ' 1500 gives "max = 12.345 kN, x = 1.500 m".
            DrawStr = "max = " + _maxwert.ToString("0.000") + " kN, x = " + (_maxstelle / 1000.0#).ToString("0.000") + " m"
            g.DrawString(DrawStr, f, pol, RText, format)

            e.Graphics.DrawImage(bmp, 0, 0)
        End If
        g.Dispose()
        blackBrush.Dispose()
        pol.Dispose()
        blackPen.Dispose()
        polbrush.Dispose()
        polpen.Dispose()
        tl.Dispose()
        format.Dispose()
    End Sub
    ''' <summary>
    ''' Repeats the paint layout on a bitmap with a white background, a 36 pt Arial font and a solid
    ''' marker line, and hands the bitmap to the caller.
    ''' </summary>
    Public Function CreatePrintGraphic(ByVal TargetPicSize As Size) As Bitmap
        Dim rval As Bitmap

        Dim g As Graphics
        Dim pts(Lastfall.Rp) As Point
        Dim xf As Integer
        Dim yf As Integer

        Dim skalierung_x As Double
        Dim skalierung_y As Double

        Dim L0 As Integer
        Dim L2 As Integer

        Dim orig_x As Integer
        Dim orig_y As Integer

        Dim pol As SolidBrush
        Dim polbrush As HatchBrush
        Dim polpen As Pen

        Dim f As Font

        ' The requested size is divided by a fixed factor, so a width of 100 becomes 1181 pixels.
        TargetPicSize.Width = TargetPicSize.Width / 0.08466666666666667

        TargetPicSize.Height = TargetPicSize.Height / 0.08466666666666667

        Dim blackBrush As New SolidBrush(Color.Black)

        pol = New SolidBrush(PolCol)

        Dim blackPen As New Pen(Color.Black)

        polbrush = New HatchBrush(HatchStyle.Vertical, PolCol, Color.Transparent)
        polpen = New Pen(PolCol)


        rval = New Bitmap(TargetPicSize.Width, TargetPicSize.Height)
        g = Graphics.FromImage(rval)


        f = New Font("Arial", 36)

        Me.LblBezeichnung.Text = caption
        g.Clear(Color.White)
        g.SmoothingMode = SmoothingMode.HighQuality
        Dim RText As RectangleF = New RectangleF(0, 0, TargetPicSize.Width - 5, TargetPicSize.Height - 5)
        Dim format As StringFormat = New StringFormat
        format.LineAlignment = StringAlignment.Far
        format.Alignment = StringAlignment.Far

        Dim DrawStr As String
        ' Uses the cached _maxwert without rescanning, so the result reflects the last MaximalWert
        ' read; if that value is zero, a blank white bitmap is returned.
        If (Not (_maxwert = 0.0#)) Then

            LblBezeichnung.BackColor = PicBxGurtkraft.BackColor

            skalierung_x = TargetPicSize.Width * 4 / 5 / Stuetzweite
            skalierung_y = TargetPicSize.Height * 1 / 3 / _maxwert

            orig_x = TargetPicSize.Width / 2 - skalierung_x * Stuetzweite / 2
            orig_y = TargetPicSize.Height / 2.5

            xf = CInt((orig_x + skalierung_x * Stuetzweite))
            yf = CInt(orig_y)
            g.DrawLine(blackPen, CSng(orig_x + skalierung_x * Stuetzweite * _np / 200), 0, CSng(orig_x + skalierung_x * Stuetzweite * _np / 200), TargetPicSize.Height)

            g.DrawLine(blackPen, orig_x - 3, orig_y, xf + 3, yf)

            For i2 As Integer = 0 To 4
                g.DrawLine(blackPen, CInt(orig_x + i2 * skalierung_x * Stuetzweite / 4), orig_y - 3, CInt(orig_x + i2 * skalierung_x * Stuetzweite / 4), orig_y + 3)
                g.DrawString((i2 * Stuetzweite / 1000 / 4).ToString("0.0") + " m", f, blackBrush, CInt(orig_x + i2 * skalierung_x * Stuetzweite / 4) - 4, orig_y - 20)
            Next

            L0 = orig_x
            For i2 As Integer = 0 To m.GetUpperBound(0)
                pts(i2).X = orig_x + skalierung_x * x(i2)
                pts(i2).Y = orig_y + skalierung_y * m(i2)
            Next

            g.DrawPolygon(polpen, pts)

            g.FillPolygon(polbrush, pts)

            L0 = TargetPicSize.Width / 2 - skalierung_x * Stuetzweite / 2
            L2 = TargetPicSize.Height / 2.5 - 3

            xf = L0
            yf = CInt(Math.Ceiling(skalierung_y * _maxwert)) + L2
            g.DrawLine(blackPen, L0, L2, xf, yf + 3)
            g.DrawLine(blackPen, L0 - 2, yf, L0 + 2, yf)
            g.DrawString(Math.Ceiling(_maxwert).ToString("0.00"), f, blackBrush, L0 - 20, yf - 5)

            L2 = TargetPicSize.Height - 120

            DrawStr = "max = " + _maxwert.ToString("0.000") + " kN, x = " + (_maxstelle / 1000.0#).ToString("0.000") + " m"
            g.DrawString(DrawStr, f, pol, RText, format)

        End If
        g.Dispose()
        f.Dispose()
        blackBrush.Dispose()
        pol.Dispose()
        blackPen.Dispose()
        polbrush.Dispose()
        polpen.Dispose()
        format.Dispose()
        Return rval
    End Function


End Class
