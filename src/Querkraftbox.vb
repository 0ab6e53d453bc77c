''' <summary>
''' Draws a force diagram (values shown in kN) along a span shown in metres. Querkraftverlauf scales
''' the given values by 1/1000 and spaces them evenly over the current span. Each paint of PicBx
''' rebuilds the bitmap and draws a hatched polygon about a horizontal axis, with metre ticks,
''' markers for the largest-magnitude value, a dash-dot line at NachweispunktIndex and a caption
''' giving that value and its position. CreatePrintGraphic draws the same layout, without the
''' dash-dot line, on a separate larger white bitmap. Positions are fixed when Querkraftverlauf is
''' set, so Stuetzweite must be set before it.
''' </summary>
Public Class Querkraftbox

    Private Bezeichnung As String = "Querkraftverlauf"
    ''' <summary>
    ''' Curve values in kN, paired by index with x. Both arrays start sized by Lastfall.Rp until
    ''' Querkraftverlauf replaces them.
    ''' </summary>
    Private v(Lastfall.Rp) As Double
    ''' <summary>
    ''' Position of each value in the unit of l. The axis labels divide by 1000 to show metres, so
    ''' this is millimetres.
    ''' </summary>
    Private x(Lastfall.Rp) As Double
    ''' <summary>
    ''' Span length; the default of 4000 gives an axis running from 0.0 m to 4.0 m.
    ''' </summary>
    Private l As Double = 4000


    Private MaxIndex As Integer


    ''' <summary>
    ''' Rebuilt on every paint and exposed through Grafik. It keeps the last painted image until the
    ''' next paint replaces and disposes it.
    ''' </summary>
    Private bmp As System.Drawing.Bitmap


    Private PolCol As System.Drawing.Color

    ''' <summary>
    ''' Dash-dot line position as a fraction of the span out of 200, so 100 marks midspan.
    ''' </summary>
    Private np As Integer = 0

    Public Property Querkraftverlauf() As Double()
        Get
            Return Me.v
        End Get
        Set(ByVal ma As Double())
            ' An array with one element gives 0 and an empty array gives -1. Either fails the test
            ' below and leaves the previous curve in place, which also avoids dividing by zero
            ' when spacing x.
            MaxIndex = ma.GetUpperBound(0)

            If MaxIndex > 0 Then
                ReDim Me.v(MaxIndex)
                ReDim Me.x(MaxIndex)

                For i As Integer = 0 To MaxIndex
                    ' Example: five values with l = 4000 give MaxIndex 4, so x = 0, 1000, 2000,
                    ' 3000, 4000, and an input of 12000 is stored as 12. Changing Stuetzweite
                    ' later does not move these positions.
                    Me.v(i) = (ma(i) / 1000)
                    Me.x(i) = CDbl(i) * (l / CDbl(MaxIndex))
                Next i
            End If
        End Set
    End Property

    Public Property Stuetzweite() As Double
        Get
            Return l
        End Get
        Set(ByVal value As Double)
            l = value
        End Set
    End Property

    Public Property caption() As String
        Get
            Return Bezeichnung
        End Get
        Set(ByVal value As String)
            Bezeichnung = value
        End Set
    End Property

    Public ReadOnly Property Grafik() As Drawing.Bitmap
        Get
            Return bmp
        End Get
    End Property

    Public Property Polygonfarbe() As Drawing.Color
        Get
            Return PolCol
        End Get
        Set(ByVal value As Drawing.Color)
            PolCol = value
        End Set
    End Property

    Public ReadOnly Property MaximalWert() As Double
        Get
            ' Sorts a copy so that v keeps its order, which must still match x index for index.
            ' The result is the largest signed value, not the largest magnitude: for {-5, 3} it
            ' returns 3.
            Dim val(v.GetUpperBound(0)) As Double
            Dim max As Double
            For i As Integer = 0 To v.GetUpperBound(0)
                val(i) = v(i)
            Next i
            Array.Sort(val)
            max = val(v.GetUpperBound(0))
            Return max
        End Get
    End Property


    ''' <summary>
    ''' Index des Nachweispunktes
    ''' </summary>
    Public Property NachweispunktIndex() As Integer
        Get
            Return np
        End Get
        Set(ByVal value As Integer)
            np = value
        End Set
    End Property

    Private Sub PicBx_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles PicBx.Paint

        Dim g As Graphics
        ' Frees the previous image before replacing it. Any reference handed out by Grafik becomes
        ' unusable at this point.
        If bmp IsNot Nothing Then bmp.Dispose()
        bmp = New Bitmap(PicBx.Width, PicBx.Height)
        LblBezeichnung.Text = Me.caption
        g = Graphics.FromImage(bmp)

        g.Clear(Color.Transparent)

        Dim MaxArr(v.GetUpperBound(0)) As Double
        Dim fnt As System.Drawing.Font
        Dim Strecke As Double
        Dim MaxWert As Double
        Dim MaxOrt As Double

        Dim pr As System.Drawing.Brush
        Dim NullPunkt As Integer
        Dim schwarzerPinsel As System.Drawing.Brush
        Dim schwarzerStift As System.Drawing.Pen
        Dim RechteckMasse As System.Drawing.RectangleF

        Dim ysf As System.Drawing.StringFormat

        Dim wr As System.Drawing.Pen
        Dim startX As Integer
        Dim x1 As Integer
        Dim y1 As Integer
        Dim pl(v.GetUpperBound(0) + 2) As System.Drawing.Point
        Dim Kreuzschraff As System.Drawing.Brush

        schwarzerPinsel = New SolidBrush(Drawing.Color.Black)
        pr = New SolidBrush(PolCol)
        schwarzerStift = New Pen(Drawing.Color.Black)
        Kreuzschraff = New Drawing2D.HatchBrush(Drawing2D.HatchStyle.Vertical, PolCol, Color.Transparent)
        wr = New Pen(PolCol)
        ' Uses the control's own font, so it is not disposed with the other drawing objects below.
        fnt = Font
        ReDim MaxArr(v.GetUpperBound(0))

        RechteckMasse.X = 0
        RechteckMasse.Y = 0
        RechteckMasse.Width = CSng(Me.bmp.Width - 5)
        RechteckMasse.Height = CSng(Me.bmp.Height - 5)

        ysf = New StringFormat
        ysf.LineAlignment = StringAlignment.Far
        ysf.Alignment = StringAlignment.Far

        For i As Integer = 0 To v.GetUpperBound(0)
            MaxArr(i) = v(i)
        Next
        Array.Sort(MaxArr)
        ' Total range of the values, for example max 3 and min -5 give 8. It is zero only when
        ' every value is zero; nothing is drawn or shown in that case.
        MaxOrt = CDbl(Math.Abs(MaxArr(v.GetUpperBound(0))) + Math.Abs(MaxArr(0)))
        Me.LblBezeichnung.BackColor = PicBx.BackColor

        ' The dash-dot line is drawn at NullPunkt + Strecke*l*np/200 across the full height, so np
        ' = 200 reaches the right end of the span.
        Dim nachweisStift As Pen
        nachweisStift = New Pen(Color.Black)
        nachweisStift.DashStyle = Drawing2D.DashStyle.DashDot

        If Not MaxOrt = 0 Then
            ' Pixels per length unit, so that the span fills 4/5 of the width. Example: width 500
            ' and l = 4000 give 0.1, a beam 400 px long, and NullPunkt = 250 - 200 = 50.
            Strecke = CDbl(PicBx.Width * 4) / 5 / CDbl(Me.l)
            ' Pixels per kN, so that the whole range from min to max covers half the height.
            ' Example: height 300 and range 8 give 18.75.
            MaxWert = CDbl(PicBx.Height * 1) / 2.0# / CDbl(MaxOrt)
            NullPunkt = CInt((PicBx.Width / 2) - Strecke * Me.l / 2)
            ' Despite its name this is the vertical middle. It is the baseline of the curve, and
            ' positive values are drawn below it because screen y grows downwards.
            startX = CInt(PicBx.Height / 2)

            x1 = CInt(NullPunkt + Strecke * Me.l)
            y1 = startX

            '' Achsen-Skalierung
            g.DrawLine(schwarzerStift, NullPunkt - 3, startX, x1 + 3, y1)
            ' Five ticks at 0, 1/4, 1/2, 3/4 and the whole span, labelled in metres. For l = 4000
            ' the labels are 0.0, 1.0, 2.0, 3.0 and 4.0 m.
            For i As Integer = 0 To 4
                g.DrawLine(schwarzerStift, CInt((NullPunkt + i * Strecke * Me.l / 4)), startX - 3, CInt(NullPunkt + i * Strecke * Me.l / 4), startX + 3)
                g.DrawString((CDbl(i) * Me.l / 1000 / 4.0#).ToString("0.0") & " m", fnt, schwarzerPinsel, CSng(CInt(NullPunkt + i * Strecke * Me.l / 4) - 4), CSng(startX - 20))
            Next

            ' Nachweispunkt
            g.DrawLine(nachweisStift, CSng(NullPunkt + ((Strecke * Me.l * Me.np) / 200)), 0, CSng(NullPunkt + ((Strecke * Me.l * Me.np) / 200)), PicBx.Height)

            g.DrawLine(schwarzerStift, NullPunkt - 3, startX, x1 + 3, y1)
            For i As Integer = 0 To 4
                g.DrawLine(schwarzerStift, CInt((NullPunkt + i * Strecke * Me.l / 4)), startX - 3, CInt(NullPunkt + i * Strecke * Me.l / 4), startX + 3)
                g.DrawString((CDbl(i) * Me.l / 1000.0# / 4.0#).ToString("0.0") & " m", fnt, schwarzerPinsel, CSng(CInt(NullPunkt + i * Strecke * Me.l / 4) - 4), CSng(startX - 20))
            Next

            ' The polygon starts on the baseline at the left end, then passes through every value
            ' and returns to the baseline under the last point. This closes the area so that the
            ' fill lies between the curve and the axis.
            pl(0).X = NullPunkt
            pl(0).Y = y1

            For i As Integer = 1 To v.GetUpperBound(0) + 1
                pl(i).X = CInt(NullPunkt + Strecke * Me.x(i - 1))
                pl(i).Y = CInt(startX + MaxWert * Me.v(i - 1))
            Next
            pl(v.GetUpperBound(0) + 2).X = pl(v.GetUpperBound(0) + 1).X
            pl(v.GetUpperBound(0) + 2).Y = startX

            g.DrawPolygon(wr, pl)
            g.FillPolygon(Kreuzschraff, pl)

            ' Picks the signed value with the larger magnitude. With sorted values {-5, 3} this
            ' gives -5.
            If Math.Abs(MaxArr(0)) > Math.Abs(MaxArr(v.GetUpperBound(0))) Then
                MaxOrt = MaxArr(0)
            Else
                MaxOrt = MaxArr(v.GetUpperBound(0))
            End If

            NullPunkt = CInt((PicBx.Width / 2) - Strecke * Me.l / 2)
            x1 = NullPunkt
            startX = CInt(PicBx.Height / 2)
            ' Pixel height of that extreme value, rounded up in pixels. A tick at the left end of
            ' the axis reaches down to this height.
            y1 = CInt(System.Math.Ceiling(CDbl(MaxWert) * CDbl(MaxOrt))) + startX

            g.DrawLine(schwarzerStift, NullPunkt, startX - 3, x1, y1 + 3)
            g.DrawLine(schwarzerStift, NullPunkt - 2, y1, NullPunkt + 2, y1)
            ' The left marker is labelled with the extreme value rounded up to a whole number and
            ' negated.
            g.DrawString((-CDbl(System.Math.Ceiling(CDbl(MaxOrt)))).ToString("0.0"), fnt, schwarzerPinsel, CSng(NullPunkt - 20), CSng(y1 - 5))

            ' The right marker mirrors the left one above the baseline, with 3 px of extra length.
            ' It is labelled with the unnegated rounded-up value.
            y1 = CInt(PicBx.Height / 2) - CInt(System.Math.Ceiling(CDbl(MaxWert) * CDbl(MaxOrt))) - 3
            x1 = NullPunkt + CInt(Strecke * Me.l)
            g.DrawLine(schwarzerStift, x1, startX - 3, x1, y1)
            g.DrawLine(schwarzerStift, x1 - 2, y1, x1 + 2, y1)
            g.DrawString(CDbl(System.Math.Ceiling(CDbl(MaxOrt))).ToString("0.00"), fnt, schwarzerPinsel, CSng(x1 + 2), CSng(y1 + 3))
            startX = CInt(PicBx.Height - 30)
            If Math.Abs(MaxArr(0)) > Math.Abs(MaxArr(v.GetUpperBound(0))) Then
                MaxOrt = MaxArr(0)
            Else
                MaxOrt = MaxArr(v.GetUpperBound(0))
            End If
            ' Strecke is reused here as a position in metres. IndexOf finds the first exact match
            ' in v, which always exists because MaxOrt was copied from v. If the extreme value
            ' occurs more than once, the first position is shown.
            Strecke = CDbl(Me.x(Array.IndexOf(v, MaxOrt))) / CDbl(1000)
            Dim max1 As String = "max = " & MaxOrt.ToString("0.000") & " kN, x = " & Strecke.ToString("0.000") & " m"

            ' Both Far alignments put the caption in the bottom-right corner, kept 5 px from the
            ' edges, in the curve colour.
            g.DrawString(max1, fnt, pr, RechteckMasse, ysf)
            ' The picture box receives the image only in this branch, so an all-zero curve leaves
            ' the box empty.
            e.Graphics.DrawImage(Me.bmp, 0, 0)
        End If
        nachweisStift.Dispose()
        ysf.Dispose()
        wr.Dispose()
        Kreuzschraff.Dispose()
        schwarzerStift.Dispose()
        pr.Dispose()
        schwarzerPinsel.Dispose()
        g.Dispose()
    End Sub

    Public Function CreatePrintGraphic(ByVal TargetPicSize As System.Drawing.Size) As System.Drawing.Bitmap
        ' Converts the requested size into pixels. Example: 100 becomes 100 / 0.0846667, about
        ' 1181 pixels.
        TargetPicSize.Width = CInt(TargetPicSize.Width / 0.08466666666666667)
        TargetPicSize.Height = CInt(TargetPicSize.Height / 0.08466666666666667)

        ' This local bitmap hides the bmp field. The caller owns the result and must dispose it,
        ' and the image shown on screen is not affected.
        Dim bmp As New System.Drawing.Bitmap(TargetPicSize.Width, TargetPicSize.Height)
        Dim g As System.Drawing.Graphics = System.Drawing.Graphics.FromImage(bmp)

        ' Updates the on-screen label as a side effect, although the label is not part of the
        ' returned image.
        LblBezeichnung.Text = Me.caption
        g.Clear(Color.White)
        g.SmoothingMode = Drawing2D.SmoothingMode.HighQuality

        Dim MaxArr(v.GetUpperBound(0)) As Double
        Dim fnt As System.Drawing.Font
        Dim Strecke As Double
        Dim MaxWert As Double
        Dim MaxOrt As Double

        Dim pr As System.Drawing.Brush
        Dim NullPunkt As Integer
        Dim schwarzerPinsel As System.Drawing.Brush
        Dim schwarzerStift As System.Drawing.Pen
        Dim RechteckMasse As System.Drawing.RectangleF

        Dim ysf As System.Drawing.StringFormat

        Dim wr As System.Drawing.Pen
        Dim startX As Integer
        Dim x1 As Integer
        Dim y1 As Integer
        Dim pl(v.GetUpperBound(0) + 2) As System.Drawing.Point
        Dim Kreuzschraff As System.Drawing.Brush

        schwarzerPinsel = New SolidBrush(Drawing.Color.Black)
        pr = New SolidBrush(PolCol)
        schwarzerStift = New Pen(Drawing.Color.Black)
        Kreuzschraff = New Drawing2D.HatchBrush(Drawing2D.HatchStyle.Vertical, PolCol, Color.Transparent)
        wr = New Pen(PolCol)
        ' A fixed 36-point font sized for the large print bitmap, created here and therefore
        ' disposed at the end.
        fnt = New Font("Arial", 36)
        ReDim MaxArr(v.GetUpperBound(0))

        RechteckMasse.X = 0
        RechteckMasse.Y = 0
        RechteckMasse.Width = CSng(TargetPicSize.Width - 5)
        RechteckMasse.Height = CSng(TargetPicSize.Height - 5)

        ysf = New StringFormat
        ysf.LineAlignment = StringAlignment.Far
        ysf.Alignment = StringAlignment.Far

        For i As Integer = 0 To v.GetUpperBound(0)
            MaxArr(i) = v(i)
        Next
        Array.Sort(MaxArr)
        MaxOrt = CDbl(Math.Abs(MaxArr(v.GetUpperBound(0))) + Math.Abs(MaxArr(0)))
        Me.LblBezeichnung.BackColor = PicBx.BackColor


        ' Same scaling as PicBx_Paint, but based on the target size. If every value is zero, only
        ' a blank white bitmap is returned.
        If Not MaxOrt = 0 Then
            Strecke = CDbl(TargetPicSize.Width * 4) / 5 / CDbl(Me.l)
            MaxWert = CDbl(TargetPicSize.Height * 1) / 2.0# / CDbl(MaxOrt)
            NullPunkt = CInt((TargetPicSize.Width / 2) - Strecke * Me.l / 2)
            startX = CInt(TargetPicSize.Height / 2)

            x1 = CInt(NullPunkt + Strecke * Me.l)
            y1 = startX
            ' The thicker pen and the 15 px tick and marker lengths below keep the lines visible
            ' at print resolution.
            schwarzerStift.Width = 4
            '' Achsen-Skalierung
            g.DrawLine(schwarzerStift, NullPunkt - 3, startX, x1 + 3, y1)
            For i As Integer = 0 To 4
                g.DrawLine(schwarzerStift, CInt((NullPunkt + i * Strecke * Me.l / 4)), startX - 3, CInt(NullPunkt + i * Strecke * Me.l / 4), startX + 3)
                g.DrawString((CDbl(i) * Me.l / 1000 / 4.0).ToString("0.0") & " m", fnt, schwarzerPinsel, CSng(CInt(NullPunkt + i * Strecke * Me.l / 4) - 4), CSng(startX - 20))
            Next

            pl(0).X = NullPunkt
            pl(0).Y = y1

            For i As Integer = 1 To v.GetUpperBound(0) + 1
                pl(i).X = CInt(NullPunkt + Strecke * Me.x(i - 1))
                pl(i).Y = CInt(startX + MaxWert * Me.v(i - 1))
            Next
            pl(v.GetUpperBound(0) + 2).X = pl(v.GetUpperBound(0) + 1).X
            pl(v.GetUpperBound(0) + 2).Y = startX

            g.DrawPolygon(wr, pl)
            g.FillPolygon(Kreuzschraff, pl)

            If Math.Abs(MaxArr(0)) > Math.Abs(MaxArr(v.GetUpperBound(0))) Then
                MaxOrt = MaxArr(0)
            Else
                MaxOrt = MaxArr(v.GetUpperBound(0))
            End If

            NullPunkt = CInt((TargetPicSize.Width / 2) - Strecke * Me.l / 2)
            x1 = NullPunkt
            startX = CInt(TargetPicSize.Height / 2)
            y1 = CInt(System.Math.Ceiling(CDbl(MaxWert) * CDbl(MaxOrt))) + startX

            g.DrawLine(schwarzerStift, NullPunkt, startX - 15, x1, y1 + 15)
            g.DrawLine(schwarzerStift, NullPunkt - 15, y1, NullPunkt + 15, y1)
            g.DrawString((-CDbl(System.Math.Ceiling(CDbl(MaxOrt)))).ToString("0.0"), fnt, schwarzerPinsel, CSng(NullPunkt - 20), CSng(y1 - 5))
            y1 = CInt(TargetPicSize.Height / 2) - CInt(System.Math.Ceiling(CDbl(MaxWert) * CDbl(MaxOrt))) - 3
            x1 = NullPunkt + CInt(Strecke * Me.l)
            g.DrawLine(schwarzerStift, x1, startX - 15, x1, y1)
            g.DrawLine(schwarzerStift, x1 - 15, y1, x1 + 15, y1)
            g.DrawString(CDbl(System.Math.Ceiling(CDbl(MaxOrt))).ToString("0.00"), fnt, schwarzerPinsel, CSng(x1 + 2), CSng(y1 + 3))
            startX = CInt(TargetPicSize.Height - 120)
            If Math.Abs(MaxArr(0)) > Math.Abs(MaxArr(v.GetUpperBound(0))) Then
                MaxOrt = MaxArr(0)
            Else
                MaxOrt = MaxArr(v.GetUpperBound(0))
            End If
            ' Converts the position of the first exact match of the extreme value from millimetres
            ' to metres for the caption.
            Strecke = CDbl(Me.x(Array.IndexOf(v, MaxOrt))) / CDbl(1000)
            Dim max1 As String = "max = " & MaxOrt.ToString("0.000") & " kN, x = " & Strecke.ToString("0.000") & " m"

            g.DrawString(max1, fnt, pr, RechteckMasse, ysf)
        End If

        ysf.Dispose()
        fnt.Dispose()
        wr.Dispose()
        Kreuzschraff.Dispose()
        schwarzerStift.Dispose()
        pr.Dispose()
        schwarzerPinsel.Dispose()
        g.Dispose()

        ' Returned undisposed. Every other drawing object created in this method has been released
        ' by this point.
        Return bmp

    End Function

End Class
