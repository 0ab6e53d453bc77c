' Draws a beam's deflection curve as a hatched polygon hanging below a scaled span axis, both on
' screen and into a bitmap for printing. The deflection array is set through a property that
' spreads its points evenly over the span, and the drawing code then reads those points. The Paint
' handler and CreatePrintGraphic lay out the picture the same way. Each finds the largest value
' from a sorted copy and scales so the span fills 4/5 of the width and the maximum fills a third
' of the height. Each then draws the axis, ticks, polygon, a height marker and a label with the
' maximum and its position.
Imports System.Windows.Forms
Imports System.Drawing
Imports System.Math
Imports System.Drawing.Drawing2D


Public Class Deflection
    Inherits System.Windows.Forms.UserControl
    Private Bezeichnung As String = ""
    ''' <summary>
    ''' Deflection values, kept the same length as x and index-matched with it; only the
    ''' Durchbiegung setter changes both.
    ''' </summary>
    Private f() As Double = {0.0}
    Private x() As Double = {0.0}
    ''' <summary>
    ''' Span length; the labels divide it by 1000 and print metres, so it is read as millimetres. It
    ''' defaults to 4000.
    ''' </summary>
    Private l As Double = 4000
    Private MaxIndex As Integer = 0
    ''' <summary>
    ''' Last bitmap built by Paint or CreatePrintGraphic; the old one is disposed whenever it is
    ''' replaced.
    ''' </summary>
    Private bmp As Bitmap

    ''' <summary>
    ''' Used for the polygon outline, its hatch and the maximum label.
    ''' </summary>
    Private PolCol As Color = Color.Red

#Region "Properties"


    Public Property Durchbiegung() As Double()
        Get
            Return f
        End Get
        Set(ByVal Value() As Double)
            ' A Nothing array throws here. An empty array gives -1, which leaves f and x empty.
            MaxIndex = Value.GetUpperBound(0)
            ReDim f(MaxIndex), x(MaxIndex)
            For i As Integer = 0 To MaxIndex
                f(i) = Value(i)
                ' Positions run evenly from 0 to the current span. For example, l = 4000 with five
                ' values gives 0, 1000, 2000, 3000 and 4000. Setting Stuetzweite later does not
                ' move existing positions, so the span must be set before the deflections.
                x(i) = If(MaxIndex > 0, i * (l / MaxIndex), 0)
            Next
        End Set
    End Property
    Public Property Stuetzweite() As Double
        Get
            Return l
        End Get
        Set(ByVal Value As Double)
            l = Value
        End Set
    End Property
    Public Property caption() As String
        Get
            Return Bezeichnung
        End Get
        Set(ByVal Value As String)
            Bezeichnung = Value
        End Set
    End Property

    ''' <summary>
    ''' Returns the stored bitmap itself, and it is disposed on the next redraw, so callers should
    ''' copy it rather than keep it.
    ''' </summary>
    Public ReadOnly Property Grafik() As Bitmap
        Get
            Return bmp
        End Get
    End Property
    Public Property Polygonfarbe() As Color
        Get
            Return PolCol
        End Get
        Set(ByVal value As Color)
            PolCol = value
        End Set
    End Property
#End Region

#Region "Methods"
    Public Function CreatePrintGraphic(ByVal TargetPicSize As Size) As Bitmap
        ' Size is a structure passed ByVal, so the caller's value is unchanged. The quotient is
        ' rounded into the Integer field, so a width of 100 becomes 1181.
        TargetPicSize.Width = TargetPicSize.Width / 0.08466666666666667
        TargetPicSize.Height = TargetPicSize.Height / 0.08466666666666667

        ' Returned to the caller, who owns and must dispose it.
        Dim prevbmp As New Bitmap(TargetPicSize.Width, TargetPicSize.Height)
        Dim e As Graphics = Graphics.FromImage(prevbmp)

        If bmp IsNot Nothing Then bmp.Dispose()
        bmp = New Bitmap(Me.Width, Me.Height)
        e.Clear(Color.White)
        e.SmoothingMode = Drawing2D.SmoothingMode.HighQuality

        Captionlabel.Text = caption

        Dim Labelbrush As Brush = New SolidBrush(Color.Black)
        Dim PolygonBrush As Brush = New SolidBrush(PolCol)
        Dim Labelpen As Pen = New Pen(Color.Black)

        Dim Polygonhatch As Brush = New Drawing2D.HatchBrush(Drawing2D.HatchStyle.Vertical, PolCol, Color.Transparent)
        Dim PolygonPen As Pen = New Pen(PolCol)

        ' A fixed large font used for print output; unlike Paint, which borrows Me.Font, this font
        ' is disposed at the end.
        Dim drawFont As Font = New Font("Arial", 36)

        ' The sorted copy keeps f in its original order for the polygon and the IndexOf lookup.
        Dim mflf(f.GetUpperBound(0)) As Double
        Dim Polygon(f.GetUpperBound(0)) As Point

        ' The bottom-right label box, inset 5 px. With the Far alignments below, the text sits in
        ' the bottom-right corner.
        Dim sizef As New RectangleF(0, 0, TargetPicSize.Width - 5, TargetPicSize.Height - 5)
        Dim strformat As New StringFormat
        strformat.LineAlignment = StringAlignment.Far
        strformat.Alignment = StringAlignment.Far

        For i As Integer = 0 To f.GetUpperBound(0)
            mflf(i) = f(i)
        Next
        Array.Sort(mflf)
        ' After the ascending sort the last entry is the largest deflection, so fmax holds the
        ' maximum. Nothing is drawn unless it is positive, and the print image then stays plain
        ' white.
        Dim fmax As Double = mflf(f.GetUpperBound(0))
        If fmax > 0 Then

            Dim xBeiMax As Double
            '   Hintergrundbeschriftung
            Captionlabel.BackColor = Me.BackColor


            Dim yOff As Double, xOff As Double
            '   größter Wert entspricht 1/3 der Höhe des Controls und
            '   4/5 der breite (x-Richtung solite wohl eine durchgehende Skalierung aufweisen
            '   darum auch hierfür der kleineste Wert)
            xOff = TargetPicSize.Width * 4 / 5 / Stuetzweite
            ' With width 1181 and span 4000, xOff is about 0.236 px per mm, so the beam spans
            ' about 945 px. yOff makes fmax reach exactly a third of the height.
            yOff = TargetPicSize.Height * 1 / 3 / fmax

            '   Zentrum der Durchbiegungsminima bzw. maxima beschreibt eine Linie in der Mitte
            '   des Controls
            Dim startpointXMin As Integer = TargetPicSize.Width / 2 - xOff * Stuetzweite / 2
            ' The baseline sits 40% down. Positive deflections go down from it, because screen Y
            ' grows downward.
            Dim startpointY As Integer = TargetPicSize.Height / 2.5
            Dim endpointX As Integer = startpointXMin + xOff * Stuetzweite
            Dim endpointY As Integer = startpointY

            '   zeichnen der Basislinie
            Labelpen.Width = 4
            e.DrawLine(Labelpen, startpointXMin - 3, startpointY, endpointX + 3, endpointY)
            ' dash (Strich)
            For i As Integer = 0 To 4
                ' Five ticks, at 0, ¼, ½, ¾ and the full span. With a span of 4000 they are
                ' labelled 0.0 m to 4.0 m, 20 px above the line.
                e.DrawLine(Labelpen, CInt(startpointXMin + i * xOff * Stuetzweite / 4), startpointY - 3, CInt(startpointXMin + i * xOff * Stuetzweite / 4), startpointY + 3)

                e.DrawString((i * Stuetzweite / 1000 / 4).ToString("0.0") & " m", drawFont, Labelbrush, CInt(startpointXMin + i * xOff * Stuetzweite / 4) - 4, (startpointY - 20))

            Next i
            For i As Integer = 0 To f.GetUpperBound(0)
                Polygon(i).X = startpointXMin + xOff * x(i)
                ' The polygon closes from the last point back to the first. That closing edge lies
                ' on the baseline only when both end deflections are zero.
                Polygon(i).Y = startpointY + yOff * f(i)
            Next
            e.DrawPolygon(PolygonPen, Polygon)
            ' The vertical hatch has a transparent background, so only its lines cover what is
            ' beneath.
            e.FillPolygon(Polygonhatch, Polygon)

            '   die maximum Beschriftung erfolgt Oben auf dem größten lokalen Extremwert
            startpointXMin = TargetPicSize.Width / 2 - xOff * Stuetzweite / 2
            startpointY = TargetPicSize.Height / 2.5 - 3
            ' The marker stands at the left end of the beam, not under the maximum. Its length,
            ' yOff*fmax, always comes out at a third of the height.
            endpointX = startpointXMin
            endpointY = CInt(Ceiling(yOff * fmax)) + startpointY
            e.DrawLine(Labelpen, startpointXMin, startpointY, endpointX, endpointY + 3)

            e.DrawLine(Labelpen, startpointXMin - 2, endpointY, startpointXMin + 2, endpointY)
            ' The value is rounded up before formatting, so a maximum of 2.3 is shown as 3.00.
            e.DrawString(Ceiling(fmax).ToString("0.00"), drawFont, Labelbrush, startpointXMin - 20, (endpointY - 5))
            startpointY = TargetPicSize.Height - 30
            ' Position of the first point equal to the maximum, converted from millimetres to
            ' metres. Exact equality holds because fmax was copied from f.
            xBeiMax = x(Array.IndexOf(f, fmax)) / 1000

            ' Unlike the marker, this label prints fmax unrounded to three decimals, e.g. "max =
            ' 2.300 mm, x = 1.500 m".
            Dim Label As String = "max = " & fmax.ToString("0.000") & " mm, x = " & xBeiMax.ToString("0.000") & " m"
            e.DrawString(Label, drawFont, PolygonBrush, sizef, strformat)

        End If
        e.Dispose()
        drawFont.Dispose()
        strformat.Dispose()
        Labelbrush.Dispose()
        PolygonBrush.Dispose()
        Polygonhatch.Dispose()
        Labelpen.Dispose()
        PolygonPen.Dispose()
        Return prevbmp
    End Function
    ''' <summary>
    ''' The curve is drawn into a fresh control-sized bitmap on every paint and then copied to the
    ''' screen. Any exception is swallowed, so a failed paint just shows nothing.
    ''' </summary>
    Private Sub Deflection_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        Try

            If bmp IsNot Nothing Then bmp.Dispose()
            bmp = New Bitmap(Me.Width, Me.Height)
            Captionlabel.Text = caption
            Dim g As Graphics = Graphics.FromImage(bmp)
            ' Transparent clearing lets the control background show around the curve when the
            ' bitmap is copied.
            g.Clear(Color.Transparent)


            Dim Labelbrush As Brush = New SolidBrush(Color.Black)
            Dim PolygonBrush As Brush = New SolidBrush(PolCol)
            Dim Labelpen As Pen = New Pen(Color.Black)

            Dim Polygonhatch As Brush = New Drawing2D.HatchBrush(Drawing2D.HatchStyle.Vertical, PolCol, Color.Transparent)
            Dim PolygonPen As Pen = New Pen(PolCol)

            ' Borrowed from the control, so it is not disposed.
            Dim drawFont As Font = Me.Font

            Dim mflf(f.GetUpperBound(0)) As Double
            Dim Polygon(f.GetUpperBound(0)) As Point

            Dim sizef As New RectangleF(0, 0, bmp.Width - 5, bmp.Height - 5)
            Dim strformat As New StringFormat
            strformat.LineAlignment = StringAlignment.Far
            strformat.Alignment = StringAlignment.Far

            For i As Integer = 0 To f.GetUpperBound(0)
                mflf(i) = f(i)
            Next
            Array.Sort(mflf)
            Dim fmax As Double = mflf(f.GetUpperBound(0))
            If fmax > 0 Then

                Dim xBeiMax As Double
                '   Hintergrundbeschriftung
                Captionlabel.BackColor = Me.BackColor


                Dim yOff As Double, xOff As Double
                '   größter Wert entspricht 1/3 der Höhe des Controls und
                '   4/5 der breite (x-Richtung solite wohl eine durchgehende Skalierung aufweisen
                '   darum auch hierfür der kleineste Wert)
                xOff = bmp.Width * 4 / 5 / Stuetzweite
                ' Uses the same scaling as the print path, but with the bitmap size and with
                ' default one-pixel pens.
                yOff = bmp.Height * 1 / 3 / fmax

                '   Zentrum der Durchbiegungsminima bzw. maxima beschreibt eine Linie in der Mitte
                '   des Controls
                Dim startpointXMin As Integer = bmp.Width / 2 - xOff * Stuetzweite / 2
                Dim startpointY As Integer = bmp.Height / 2.5
                Dim endpointX As Integer = startpointXMin + xOff * Stuetzweite
                Dim endpointY As Integer = startpointY

                '   zeichnen der Basislinie
                g.DrawLine(Labelpen, startpointXMin - 3, startpointY, endpointX + 3, endpointY)
                ' dash (Strich)
                For i As Integer = 0 To 4
                    g.DrawLine(Labelpen, CInt(startpointXMin + i * xOff * Stuetzweite / 4), startpointY - 3, CInt(startpointXMin + i * xOff * Stuetzweite / 4), startpointY + 3)

                    g.DrawString((i * Stuetzweite / 1000 / 4).ToString("0.0") & " m", drawFont, Labelbrush, CInt(startpointXMin + i * xOff * Stuetzweite / 4) - 4, (startpointY - 20))

                Next i
                For i As Integer = 0 To f.GetUpperBound(0)
                    Polygon(i).X = startpointXMin + xOff * x(i)
                    Polygon(i).Y = startpointY + yOff * f(i)
                Next
                g.DrawPolygon(PolygonPen, Polygon)
                g.FillPolygon(Polygonhatch, Polygon)

                '   die maximum Beschriftung erfolgt Oben auf dem größten lokalen Extremwert
                startpointXMin = bmp.Width / 2 - xOff * Stuetzweite / 2
                startpointY = bmp.Height / 2.5 - 3
                endpointX = startpointXMin
                endpointY = CInt(Ceiling(yOff * fmax)) + startpointY
                g.DrawLine(Labelpen, startpointXMin, startpointY, endpointX, endpointY + 3)

                g.DrawLine(Labelpen, startpointXMin - 2, endpointY, startpointXMin + 2, endpointY)
                g.DrawString(Ceiling(fmax).ToString("0.00"), drawFont, Labelbrush, startpointXMin - 20, (endpointY - 5))
                startpointY = bmp.Height - 30
                xBeiMax = x(Array.IndexOf(f, fmax)) / 1000

                Dim Label As String = "max = " & fmax.ToString("0.000") & " mm, x = " & xBeiMax.ToString("0.000") & " m"
                g.DrawString(Label, drawFont, PolygonBrush, sizef, strformat)
                ' Copied to the screen only when fmax is positive. With all deflections zero or
                ' negative, only the background appears.
                e.Graphics.DrawImage(bmp, 0, 0)
            End If
            g.Dispose()
            strformat.Dispose()
            Labelbrush.Dispose()
            PolygonBrush.Dispose()
            Polygonhatch.Dispose()
            Labelpen.Dispose()
            PolygonPen.Dispose()
        Catch ex As Exception

        End Try
    End Sub
#End Region

End Class
