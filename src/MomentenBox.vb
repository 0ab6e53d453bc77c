' A user control that draws a moment diagram for one span: moment values are scaled, spread evenly
' along the span length and drawn as a hatched polygon over an axis with quarter-point ticks.
' Paint rebuilds the cached bitmap returned by Grafik on every repaint, while CreatePrintGraphic
' draws a separate, larger bitmap with a bigger font. Both paths read the shared arrays m and x,
' and several property getters overwrite the shared field MaxWertFeld. Because x is filled inside
' the Momentenverlauf setter from the span length at that moment, Stuetzweite has to be set before
' Momentenverlauf.
Imports System.Math

Public Class MomentenBox

    Inherits System.Windows.Forms.UserControl

    Dim Bezeichnung As String = ""

    ' Memberfelder
    Dim m() As Double = {0}
    ''' <summary>
    ''' Position of each moment along the span, in the same unit as l; the display divides by 1000
    ''' and labels the result in metres.
    ''' </summary>
    Dim x() As Double = {0}
    Dim l As Double = 4000
    Dim MaxIndex As Integer
    Dim bmp As Bitmap

    Dim PolCol As Color = Color.Red
    Dim MaxStelle As Double
    Dim MaxWertFeld As Double
    Dim MaxWertStuetz As Double

    ''' <summary>
    ''' Position of the check line as a fraction of the span, read by Paint as np/200, so 100 is
    ''' midspan and 200 the right end.
    ''' </summary>
    Dim np As Integer = 0

    ' Eigenschaften
    Property Momentenverlauf() As Double()
        Get
            Return m
        End Get
        Set(ByVal values As Double())
            ' Spacing uses the current l, e.g. l = 4000 and five values give MaxIndex 4 and x = 0,
            ' 1000, 2000, 3000, 4000; changing Stuetzweite later does not move these points.
            MaxIndex = values.GetUpperBound(0)
            ReDim m(MaxIndex)
            ReDim x(MaxIndex)
            For i As Integer = 0 To MaxIndex
                ' Exponentiation binds tighter than division, so a value of 2,500,000 is stored as
                ' 2.5.
                m(i) = values(i) / 1000 ^ 2
                x(i) = i * (l / MaxIndex)
            Next
        End Set
    End Property

    Property Stuetzweite() As Double
        Get
            Return l
        End Get
        Set(ByVal value As Double)               ' [m]
            l = value                                ' [m]
        End Set
    End Property

    Property caption() As String
        Get
            Return Bezeichnung
        End Get
        Set(ByVal value As String)
            Bezeichnung = value
        End Set
    End Property

    ReadOnly Property Grafik() As Bitmap
        Get
            Return bmp
        End Get
    End Property

    Property Polygonfarbe() As Color
        Get
            Return PolCol
        End Get
        Set(ByVal value As Color)
            PolCol = value
        End Set
    End Property
    ' Eigenschaften
    ReadOnly Property MaximalWertFeld() As Double
        Get
            ' The local array hides the position field x inside this getter only.
            Dim x(m.GetUpperBound(0)) As Double
            For i As Integer = 0 To m.GetUpperBound(0)
                x(i) = m(i)
            Next

            Array.Sort(x)
            ' Returns the largest absolute moment, e.g. {-7, 2} gives 7 and {-3, 1, 5} gives 5,
            ' and leaves that value in MaxWertFeld for Paint to read afterwards.
            MaxWertFeld = Max(Abs(x(m.GetUpperBound(0))), Abs(x(0)))
            Return MaxWertFeld
        End Get
    End Property

    ''' <summary>
    ''' Signed minimum, e.g. -3 for {-3, 1, 5}. Paint calls this for its scale.
    ''' </summary>
    ReadOnly Property MaximalWertStuetz() As Double
        Get
            Dim x(m.GetUpperBound(0)) As Double
            For i As Integer = 0 To m.GetUpperBound(0)
                x(i) = m(i)
            Next

            ' y aufsteigend sortieren
            Array.Sort(x)
            ' kleinsten Wert auswählen
            MaxWertStuetz = x(0)
            Return MaxWertStuetz        ' [kNm]
        End Get
    End Property

    ''' <summary>
    ''' Also overwrites MaxWertFeld, here with the signed maximum rather than the absolute one, so a
    ''' caller reading the field must know which getter ran last.
    ''' </summary>
    ReadOnly Property MaximalStelle() As Double
        Get
            Dim y() As Double

            ReDim y(m.GetUpperBound(0))
            For i As Integer = 0 To m.GetUpperBound(0)
                y(i) = m(i)
            Next

            ' y aufsteigend sortieren
            Array.Sort(y)
            ' größten Wert auswählen
            MaxWertFeld = y(m.GetUpperBound(0))
            ' Index abfragen, benutze y für Suche in x
            MaxStelle = x(Array.IndexOf(m, MaxWertFeld)) / 1000  ' [m]
            ' Ausgabe
            Return MaxStelle
        End Get
    End Property

    ''' <summary>
    ''' Linear scan for the largest absolute moment; the strict comparison keeps the first index on
    ''' ties, so {-6, 2, 6} returns x(0) / 1000.
    ''' </summary>
    Private Function StelleBetragsMaximum() As Double
        Dim k As Integer = 0
        For i As Integer = 1 To m.GetUpperBound(0)
            If Abs(m(i)) > Abs(m(k)) Then k = i
        Next
        Return x(k) / 1000  ' [m]
    End Function

    Property NachweispunktIndex() As Integer
        Get
            Return np
        End Get
        Set(ByVal Value As Integer)
            np = Value
        End Set
    End Property

    ' Methoden
    Private Sub PicBxMomente_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles PicBxMomente.Paint
        Dim Schriftfarbe As Brush
        Dim Stift As Pen
        Dim Schriftfarbe_Polygon As Brush
        Dim Stift_Polygon As Pen

        Try


            ' Grafikpuffer füllen (noetig fuer Export z.B. nach Word)
            bmp = New Bitmap(PicBxMomente.Width, PicBxMomente.Height)

            LblBezeichnung.BackColor = PicBxMomente.BackColor
            LblBezeichnung.Text = caption

            Dim g As Graphics = Graphics.FromImage(bmp)
            g.Clear(Color.Transparent)

            Schriftfarbe = New SolidBrush(Color.Black)
            Schriftfarbe_Polygon = New SolidBrush(PolCol)
            Stift = New Pen(Color.Black)


            Dim Schraffur As Brush = New System.Drawing.Drawing2D.HatchBrush( _
                                  System.Drawing.Drawing2D.HatchStyle.Vertical, PolCol, _
                                  System.Drawing.Color.Transparent)
            Stift_Polygon = New Pen(PolCol)

            Dim NachweisPunkt As Pen = New Pen(Color.Black)
            NachweisPunkt.DashStyle = Drawing2D.DashStyle.DashDot

            Dim Schriftart As Font = MyBase.Font
            Const rbx As Double = 5 ' rechter Bildrand
            Const ubx As Double = 5 ' unterer Bildrand

            Dim MomPtKte(m.GetUpperBound(0)) As Drawing.Point
            Dim w As RectangleF = New RectangleF(0, 0, bmp.Width - rbx, bmp.Height - ubx)
            Dim ZeichenKette As String
            Dim s As Drawing.StringFormat = New Drawing.StringFormat
            s.LineAlignment = StringAlignment.Far
            s.Alignment = StringAlignment.Far
            LblBezeichnung.BackColor = PicBxMomente.BackColor

            '/*************************************
            'Diagrammmaßstab für x und y Achsen
            Dim Span_maßstab As Double = (bmp.Width * 4 / 5) / Stuetzweite                '[pix]/[m]
            ' Uses the current maximum and minimum. Example: height 150, max 5, min -3
            ' gives 50 / 8 = 6.25 px per kNm. All moments zero give a scale of 0.
            Dim Mom_Bereich As Double = MaximalWertFeld + Abs(MaximalWertStuetz)
            Dim Mom_maßstab As Double = If(Mom_Bereich > 0, (bmp.Height * 1) / 3 / Mom_Bereich, 0.0)
            Dim Rand_x As Integer = bmp.Width() / 2 - Span_maßstab * Stuetzweite / 2
            'momentanerPosition
            Dim Rand_y As Integer = bmp.Height / 2.5

            'Endpunkt x-Achse
            Dim XBonde_x As Integer = Rand_x + Span_maßstab * Stuetzweite
            Dim XBonde_y As Integer = Rand_y

            ' Position des Nachweispunktes
            g.DrawLine(NachweisPunkt, CSng(Rand_x + (Span_maßstab * Stuetzweite * np / 200)), 0, _
            CSng(Rand_x + (Span_maßstab * Stuetzweite * np / 200)), PicBxMomente.Height)

            'Zeichnung der x-Achse
            g.DrawLine(Stift, Rand_x - 3, Rand_y, _
                XBonde_x + 3, XBonde_y)

            Dim ix As Integer = 0
            ' Five ticks at 0, 1/4, 1/2, 3/4 and the full span; with l = 4000 the labels read 0.0
            ' to 4.0 m.
            Do
                g.DrawLine(Stift, CInt(Rand_x + ix * Span_maßstab * Stuetzweite / 4), Rand_y - 3, _
                    CInt(Rand_x + ix * Span_maßstab * Stuetzweite / 4), Rand_y + 3)
                g.DrawString((ix * Stuetzweite / 1000 / 4).ToString("0.0") & " m", Schriftart, Schriftfarbe, CInt(Rand_x + ix * Span_maßstab * Stuetzweite / 4) - 4, Rand_y - 20)
                ix += 1
            Loop Until ix > 4

            'Zeichnen des Polygons...
            ' Positive moments plot below the axis because screen Y grows downward. DrawPolygon
            ' closes from the last point back to the first, so the outline follows the axis only
            ' when both end moments are zero.
            For i As Integer = 0 To m.GetUpperBound(0)
                ' x(MaxIndex) equals l, so the last point lands exactly on the axis end XBonde_x.
                MomPtKte(i).X = CInt(Rand_x + Span_maßstab * x(i))
                MomPtKte(i).Y = CInt(Rand_y + Mom_maßstab * m(i))
            Next

            g.DrawPolygon(Stift_Polygon, MomPtKte)
            g.FillPolygon(Schraffur, MomPtKte)

            ' The y axis starts 3 px above the x axis and extends down by the scaled largest
            ' absolute moment, which is what MaxWertFeld holds after the MaximalWertFeld call
            ' above.
            Rand_x = bmp.Width() / 2 - Span_maßstab * Stuetzweite / 2
            'momentanerPosition
            Rand_y = bmp.Height / 2.5 - 3

            'Position y-Achse
            XBonde_x = Rand_x
            ' Example: scale 6.25 and MaxWertFeld 5 give 31.25, rounded up to 32, so with height
            ' 150 the tick sits at 57 + 32 = 89.
            XBonde_y = Math.Ceiling(Mom_maßstab * MaxWertFeld) + Rand_y

            'Zeichnung der y-Achse entsprechend Skalierung Wertebereich
            g.DrawLine(Stift, Rand_x, Rand_y, _
                XBonde_x, XBonde_y + 3)
            g.DrawLine(Stift, Rand_x - 2, XBonde_y, Rand_x + 2, XBonde_y)
            g.DrawString((Math.Ceiling(MaxWertFeld)).ToString("0.00"), Schriftart, Schriftfarbe, Rand_x - 20, XBonde_y - 5)

            'Ausgabe der Maxima
            Rand_y = bmp.Height - 40
            ' This call also refreshes MaxWertStuetz.
            ZeichenKette = "min = " & (MaximalWertStuetz()).ToString("0.000") & " kNm"
            ' Far alignment on both axes puts the min text in the bottom-right corner of w;
            ' switching only the horizontal alignment to Near puts the max text in the bottom-left
            ' corner on the same baseline.
            g.DrawString(ZeichenKette, Schriftart, Schriftfarbe_Polygon, w, s)
            s.Alignment = StringAlignment.Near
            ' The position is that of the largest absolute moment shown here.
            ZeichenKette = "max = " & (MaximalWertFeld()).ToString("0.000") & " kNm, x = " & _
                                StelleBetragsMaximum().ToString("0.000") & " m"
            g.DrawString(ZeichenKette, Schriftart, Schriftfarbe_Polygon, w, s)

            ' Only the finished bitmap reaches the screen, so screen and Grafik show the same
            ' image.
            e.Graphics.DrawImage(bmp, 0, 0)

            g.Dispose()
            Schriftfarbe.Dispose()
            Schriftfarbe_Polygon.Dispose()
            Stift.Dispose()
            Schraffur.Dispose()
            Stift_Polygon.Dispose()
            NachweisPunkt.Dispose()
            s.Dispose()

        Catch

        End Try

    End Sub

    ''' <summary>
    ''' Size is a structure passed by value, so rescaling it here does not change the caller's
    ''' value; each side is divided by the constant, e.g. 100 becomes 1181.
    ''' </summary>
    Function CreatePrintGraphic(ByVal TargetPicSize As Size) As Bitmap
        TargetPicSize.Width = CInt(TargetPicSize.Width / 0.08466666666666667)
        TargetPicSize.Height = CInt(TargetPicSize.Height / 0.08466666666666667)

        Dim Target As New Bitmap(TargetPicSize.Width, TargetPicSize.Height)

        Dim g As Graphics
        g = Graphics.FromImage(Target)
        g.Clear(Color.White)
        g.SmoothingMode = Drawing2D.SmoothingMode.HighQuality

        LblBezeichnung.BackColor = PicBxMomente.BackColor
        LblBezeichnung.Text = caption

        Dim Schriftfarbe As Brush
        Dim Stift As Pen
        Dim Schriftfarbe_Polygon As Brush
        Dim Stift_Polygon As Pen

        Schriftfarbe = New SolidBrush(Color.Black)
        Schriftfarbe_Polygon = New SolidBrush(PolCol)
        Stift = New Pen(Color.Black)

        Dim Schraffur As Brush = New System.Drawing.Drawing2D.HatchBrush( _
                             System.Drawing.Drawing2D.HatchStyle.Vertical, PolCol, _
                             System.Drawing.Color.Transparent)
        Stift_Polygon = New Pen(PolCol)

        ' Font created here, unlike Paint which borrows the control font, so it is disposed below.
        Dim Schriftart As New Font("Arial", 36)
        Const rbx As Double = 5 ' rechter Bildrand
        Const ubx As Double = 5 ' unterer Bildrand

        Dim MomPtKte(m.GetUpperBound(0)) As Drawing.Point
        Dim w As RectangleF = New RectangleF(0, 0, TargetPicSize.Width - rbx, TargetPicSize.Height - ubx)
        Dim ZeichenKette As String
        Dim s As Drawing.StringFormat = New Drawing.StringFormat
        s.LineAlignment = StringAlignment.Far
        s.Alignment = StringAlignment.Far

        ' Kopie erzeugen
        Dim His(m.GetUpperBound(0)) As Double
        For i As Integer = 0 To m.GetUpperBound(0)
            His(i) = m(i)
        Next

        Array.Sort(His)
        ' Signed maximum of the sorted copy; the If below calls MaximalWertFeld, which replaces it
        ' with the largest absolute value before any drawing uses it.
        MaxWertFeld = His(m.GetUpperBound(0))
        ' Index abfragen, benutze y für Suche in x
        MaxStelle = x(Array.IndexOf(m, MaxWertFeld)) / 1000  ' [m]

        ' Nur Skalierung und Zuordnung berechnen, wenn Wert im Diagramm auftaucht
        If MaximalWertFeld > 0 Then
            LblBezeichnung.BackColor = PicBxMomente.BackColor
            Dim Span_maßstab As Double = (TargetPicSize.Width * 4 / 5) / Stuetzweite               ' [pix]/[m]
            Dim Rand_x As Integer = TargetPicSize.Width() / 2 - Span_maßstab * Stuetzweite / 2
            'momentanerPosition
            Dim Rand_y As Integer = TargetPicSize.Height / 2.5
            'Endpunkt x-Achse
            Dim XBonde_x As Integer = Rand_x + Span_maßstab * Stuetzweite
            Dim XBonde_y As Integer = Rand_y
            Stift.Width = 4

            'Zeichnung der x-Achse
            g.DrawLine(Stift, Rand_x - 3, Rand_y, _
                XBonde_x + 3, XBonde_y)

            Dim ix As Integer = 0
            Do
                g.DrawLine(Stift, CInt(Rand_x + ix * Span_maßstab * Stuetzweite / 4), Rand_y - 3, _
                    CInt(Rand_x + ix * Span_maßstab * Stuetzweite / 4), Rand_y + 3)
                g.DrawString((ix * Stuetzweite / 1000 / 4).ToString("0.0") & " m", Schriftart, Schriftfarbe, CInt(Rand_x + ix * Span_maßstab * Stuetzweite / 4) - 4, Rand_y - 20)
                ix += 1
            Loop Until ix > 4

            'Zeichnen des Polygons...
            Dim ix_ As Integer
            For ix_ = 0 To m.GetUpperBound(0)
                MomPtKte(ix_).X = CInt(Rand_x + Span_maßstab * x(ix_))
                ' Vertical scale divides by the largest absolute moment, so that moment reaches
                ' one third of the height from the axis, unlike Paint which divides by max plus
                ' the absolute min.
                MomPtKte(ix_).Y = CInt(Rand_y + (TargetPicSize.Height * 1) / 3 / MaxWertFeld * m(ix_))
            Next

            g.DrawPolygon(Stift_Polygon, MomPtKte)
            g.FillPolygon(Schraffur, MomPtKte)

            Rand_x = TargetPicSize.Width() / 2 - Span_maßstab * Stuetzweite / 2
            'momentanerPosition
            Rand_y = TargetPicSize.Height / 2.5 - 3

            'Position y-Achse
            XBonde_x = Rand_x
            ' MaxWertFeld and MaximalWertFeld are equal here, so the tick always ends up at
            ' Ceiling(Height / 3) below Rand_y, e.g. 394 px for a height of 1181.
            XBonde_y = Math.Ceiling((TargetPicSize.Height * 1) / 3 / MaxWertFeld * MaximalWertFeld) + Rand_y

            'Zeichnung der y-Achse entsprechend Skalierung Wertebereich
            g.DrawLine(Stift, Rand_x, Rand_y, _
                XBonde_x, XBonde_y + 3)
            g.DrawLine(Stift, Rand_x - 2, XBonde_y, Rand_x + 2, XBonde_y)
            g.DrawString((Math.Ceiling(MaxWertFeld)).ToString("0.00"), Schriftart, Schriftfarbe, Rand_x - 20, XBonde_y - 5)

            'Ausgabe der Maxima
            Rand_y = TargetPicSize.Height - 120
            ' Only the max line is printed, bottom-right through s, with the position of the
            ' largest absolute moment.
            ZeichenKette = "max = " & _
                                MaxWertFeld.ToString("0.000") & " kNm, x = " & _
                                StelleBetragsMaximum().ToString("0.000") & " m"
            g.DrawString(ZeichenKette, Schriftart, Schriftfarbe_Polygon, w, s)

        End If

        g.Dispose()
        Schriftart.Dispose()
        Schriftfarbe.Dispose()
        Schriftfarbe_Polygon.Dispose()
        Stift.Dispose()
        Schraffur.Dispose()
        Stift_Polygon.Dispose()
        s.Dispose()

        ' The bitmap is not disposed here; the caller takes ownership of it.
        Return Target

    End Function


End Class
