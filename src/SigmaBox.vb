' Draws the normal-stress diagram of a composite section for one selected index, and computes a
' utilisation percentage for the beam. Moment and normal-force arrays are kept per index alongside
' an HbvTraeger. The plate (BetonPlatte), the Schalung gap and the beam (Holzbalken) are drawn to
' scale, with a linear stress polygon beside the plate and the beam. HbvSystem, the three force
' arrays and NachweispunktIndex must all be set before the control paints or CreatePrintGraphic
' runs, because both read them directly. PicBx_Paint renders into a cached bitmap exposed by
' Grafik, while CreatePrintGraphic repeats the layout on an enlarged white bitmap for printing.
Imports System.Drawing.Drawing2D
Imports System.Math
Partial Public Class Sigmabox

    ''' <summary>
    ''' Supplies every thickness, section modulus and area used for scaling and stresses. While it
    ''' is Nothing, painting throws inside the Try and nothing reaches the control.
    ''' </summary>
    Property HbvSystem() As HbvTraeger
        Get
            Return hbvsys
        End Get
        Set(ByVal Value As HbvTraeger)
            hbvsys = Value
        End Set
    End Property
    ''' <summary>
    ''' Selects which entry of the force arrays is drawn and evaluated. It must lie within the
    ''' bounds of all three arrays, otherwise painting stops at the first access and the indexer
    ''' throws.
    ''' </summary>
    Property NachweispunktIndex() As Integer
        Get
            Return np
        End Get
        Set(ByVal Value As Integer)
            np = Value
        End Set
    End Property
    ''' <summary>
    ''' Arrays are kept by reference, so element changes the caller makes later appear at the next
    ''' paint. Beam moments feed sig(2), sig(3), the scale values and the indexer.
    ''' </summary>
    Property BiegemomentHolz() As Double()
        Get
            Return mh
        End Get
        Set(ByVal Value As Double())
            mh = Value
        End Set
    End Property
    ''' <summary>
    ''' Plate moments feed sig(0), sig(1) and the plate entries used to find the stress scale.
    ''' </summary>
    Property BiegemomentBeton() As Double()
        Get
            Return mb
        End Get
        Set(ByVal Value As Double())
            mb = Value
        End Set
    End Property
    ''' <summary>
    ''' One normal force per index serves both parts. It is subtracted in the plate stresses and
    ''' added in the beam stresses, each time divided by that part's area.
    ''' </summary>
    Property Gurtnormalkraft() As Double()
        Get
            Return ng
        End Get
        Set(ByVal Value As Double())
            ng = Value
        End Set
    End Property
    ''' <summary>
    ''' Shown only through LblBezeichnung, which both drawing methods refresh from this value.
    ''' </summary>
    Property Caption() As String
        Get
            Return Bezeichnung
        End Get
        Set(ByVal Value As String)
            Bezeichnung = Value
        End Set
    End Property
    ReadOnly Property Grafik() As System.Drawing.Bitmap
        Get
            Return bmp
        End Get
    End Property
    ''' <summary>
    ''' Used for the beam polygon outline, its vertical hatch and its value labels. It is read each
    ''' time a drawing method runs.
    ''' </summary>
    Property PolygonfarbeHolz() As Color
        Get
            Return PolColH
        End Get
        Set(ByVal Value As Color)
            PolColH = Value
        End Set
    End Property
    Property PolygonfarbeBeton() As Color
        Get
            Return PolColB
        End Get
        Set(ByVal Value As Color)
            PolColB = Value
        End Set
    End Property
    ''' <summary>
    ''' Returns the larger of the top and bottom beam ratios in percent. It reads the stored mh, ng
    ''' and np, but takes the section from the HbvSys argument rather than HbvSystem. Each ratio is
    ''' bending stress over bending strength plus axial stress over compression strength (top) or
    ''' tension strength (bottom).
    ''' </summary>
    Default ReadOnly Property SpannungsauslastungHolz(ByVal HbvSys As HbvTraeger, ByVal Norm As BradaVan.Hbv.Enums.Bemessungsnormen, ByVal kmod As Double) As Double
        Get
            Dim so, su As Double
            ' The DIN and SIA branches are identical and divide the strengths by 1.3 after
            ' multiplying by kmod. EC5 uses the values directly and ignores kmod. Any other Norm
            ' leaves so and su at 0, so the result is 0.
            Select Case Norm
                Case BradaVan.Hbv.Enums.Bemessungsnormen.DIN1052_2004
                    so = -mh(np) / HbvSys.Holzbalken.BalkenWiderstand_Wy_o / (kmod * HbvSys.Holzbalken.Sigma_Bk / 1.3) + ng(np) / HbvSys.Holzbalken.Balkenflaeche / (kmod * HbvSys.Holzbalken.Sigma_c_0_k / 1.3)
                    su = mh(np) / HbvSys.Holzbalken.BalkenWiderstand_Wy_u / (kmod * HbvSys.Holzbalken.Sigma_Bk / 1.3) + ng(np) / HbvSys.Holzbalken.Balkenflaeche / (kmod * HbvSys.Holzbalken.Sigma_t_0_k / 1.3)
                Case BradaVan.Hbv.Enums.Bemessungsnormen.SIA_265
                    so = -mh(np) / HbvSys.Holzbalken.BalkenWiderstand_Wy_o / (kmod * HbvSys.Holzbalken.Sigma_Bk / 1.3) + ng(np) / HbvSys.Holzbalken.Balkenflaeche / (kmod * HbvSys.Holzbalken.Sigma_c_0_k / 1.3)
                    su = mh(np) / HbvSys.Holzbalken.BalkenWiderstand_Wy_u / (kmod * HbvSys.Holzbalken.Sigma_Bk / 1.3) + ng(np) / HbvSys.Holzbalken.Balkenflaeche / (kmod * HbvSys.Holzbalken.Sigma_t_0_k / 1.3)
                Case BradaVan.Hbv.Enums.Bemessungsnormen.EC5
                    ' Example: mh = 10, Wy_o = Wy_u = 2, Sigma_Bk = 5, ng = 4, area = 2,
                    ' Sigma_c_0_k = 2, Sigma_t_0_k = 1 gives so = -1 + 1 = 0 and su = 1 + 2 = 3,
                    ' so the result is 300.
                    so = -mh(np) / HbvSys.Holzbalken.BalkenWiderstand_Wy_o / HbvSys.Holzbalken.Sigma_Bk + ng(np) / HbvSys.Holzbalken.Balkenflaeche / HbvSys.Holzbalken.Sigma_c_0_k
                    su = mh(np) / HbvSys.Holzbalken.BalkenWiderstand_Wy_u / HbvSys.Holzbalken.Sigma_Bk + ng(np) / HbvSys.Holzbalken.Balkenflaeche / HbvSys.Holzbalken.Sigma_t_0_k
            End Select
            Return Max(so, su) * 100
        End Get
    End Property

    Public Sub New()
        MyBase.New()

        'Dieser Aufruf ist für den Windows Form-Designer erforderlich.
        InitializeComponent()

    End Sub

    Dim Bezeichnung As String = "Normalspannungen"
    ''' <summary>
    ''' Default arrays have upper bound Lastfall.Rp. The loops in both drawing methods run to
    ''' Lastfall.Rp, so arrays assigned later need at least that many entries.
    ''' </summary>
    Dim ng(Lastfall.Rp) As Double
    Dim mh(Lastfall.Rp) As Double
    Dim mb(Lastfall.Rp) As Double
    ''' <summary>
    ''' Owned by this control. It is replaced and disposed on each paint and is never touched by
    ''' CreatePrintGraphic.
    ''' </summary>
    Dim bmp As Bitmap
    Dim PolColH As Color = System.Drawing.Color.Blue
    Dim PolColB As Color = System.Drawing.Color.Red
    Dim hbvsys As HbvTraeger
    Dim MaxMoment, MaxNormalkraft, MaxStelle, RandspHolz, RandspBeton As Double
    Dim sigR_Holz(200), sigR_Beton(Lastfall.Rp) As Double
    ''' <summary>
    ''' Defaults to 0, the first entry of each array.
    ''' </summary>
    Dim np As Integer

    ''' <summary>
    ''' Draws everything into bmp first and copies it to the control at the end. Any exception is
    ''' caught, so a failed paint leaves the control without the diagram.
    ''' </summary>
    Private Sub PicBx_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles PicBx.Paint
        Try
            ' A new bitmap is created on every paint and the previous one is released. Grafik
            ' returns the one from the last paint, and Nothing before the first.
            If bmp IsNot Nothing Then bmp.Dispose()
            ' Matches the PictureBox size; a zero width or height makes the Bitmap constructor
            ' throw.
            bmp = New Bitmap(PicBx.Width, PicBx.Height)
            LblBezeichnung.Text = Caption
            LblBezeichnung.BackColor = PicBx.BackColor
            Dim g As Graphics = Graphics.FromImage(bmp)
            ' A transparent clear lets the control's own background show through wherever nothing
            ' is drawn.
            g.Clear(Color.Transparent)
            Dim brush As New SolidBrush(Color.Black)
            Dim graybr As Brush = New SolidBrush(Color.Gray)
            Dim wdbr As Brush = New SolidBrush(Color.BurlyWood)
            Dim brushs As Brush = New SolidBrush(PolColH)
            Dim pens As Pen = New Pen(PolColH)
            Dim brushb As Brush = New SolidBrush(PolColB)
            Dim penb As Pen = New Pen(PolColB)
            Dim brushsv As Brush = New HatchBrush(HatchStyle.Vertical, PolColH, Color.Transparent)
            Dim brushbv As Brush = New HatchBrush(HatchStyle.Vertical, PolColB, Color.Transparent)
            Dim pen As New Pen(Color.Black)
            Dim penbackg As New Pen(PicBx.BackColor)
            Dim penaxis As New Pen(Color.Black)
            Dim sig(3) As Double
            Dim plg(4) As Drawing.Point
            Dim rect As New RectangleF(0, 0, bmp.Width - 5, bmp.Height - 5)
            Dim strf As New StringFormat
            strf.LineAlignment = StringAlignment.Far
            strf.Alignment = StringAlignment.Far
            ' "/" yields a Double that is rounded on assignment to Integer; for example, a width
            ' of 250 gives 25.
            Dim xstart As Integer = bmp.Width * 1 / 10
            Dim ystart As Integer = bmp.Height * 1 / 6
            ' Pixels per unit of thickness, so that plate, Schalung and beam together fill two
            ' thirds of the height. Example: height 300 and total thickness 0.3 give about 666.7,
            ' so a 0.1 plate is about 67 px tall.
            Dim mscl As Double = bmp.Height * 2 / 3 / (hbvsys.BetonPlatte.Plattendicke + hbvsys.Schalungsdicke + hbvsys.Holzbalken.Balkenhoehe)
            g.FillRectangle(graybr, xstart, ystart, CSng(bmp.Width * 1 / 8), CSng(mscl * hbvsys.BetonPlatte.Plattendicke))
            g.DrawRectangle(pen, xstart, ystart, CSng(bmp.Width * 1 / 8), CSng(mscl * hbvsys.BetonPlatte.Plattendicke))
            ' Skips the Schalung thickness, leaving a blank gap between the plate and beam
            ' rectangles.
            ystart += CInt(mscl * (hbvsys.BetonPlatte.Plattendicke + hbvsys.Schalungsdicke))
            g.FillRectangle(wdbr, xstart, ystart, CSng(bmp.Width * 1 / 8), CSng(mscl * hbvsys.Holzbalken.Balkenhoehe))
            g.DrawRectangle(pen, xstart, ystart, CSng(bmp.Width * 1 / 8), CSng(mscl * hbvsys.Holzbalken.Balkenhoehe))
            'Linke Achse
            penaxis.DashStyle = DashStyle.DashDot
            ' Resets the start values because ystart was moved down while drawing the beam.
            xstart = bmp.Width * 1 / 10
            ystart = bmp.Height * 1 / 6
            Dim XEnd As Integer = xstart
            Dim YEnd As Integer = ystart + CInt(mscl * (hbvsys.BetonPlatte.Plattendicke + hbvsys.Schalungsdicke + hbvsys.Holzbalken.Balkenhoehe))
            ' The background-coloured line blanks the rectangles' left edges, so the dash gaps of
            ' the axis drawn over it show background rather than border.
            g.DrawLine(penbackg, xstart, ystart - 5, XEnd, YEnd + 5)
            g.DrawLine(penaxis, xstart, ystart - 5, XEnd, YEnd + 5)
            'Obere y-Achse
            penaxis.DashStyle = DashStyle.Dash
            ' Four horizontal lines mark the section's level boundaries, reaching from the
            ' rectangles' right edge across 5/8 of the width.
            xstart = bmp.Width * 1 / 10 + bmp.Width * 1 / 8
            ystart = bmp.Height * 1 / 6
            XEnd = xstart + CInt(bmp.Width * 5 / 8)
            YEnd = ystart
            g.DrawLine(penaxis, xstart, ystart, XEnd, YEnd)
            ystart += CInt(mscl * hbvsys.BetonPlatte.Plattendicke)
            YEnd = ystart
            g.DrawLine(penaxis, xstart, ystart, XEnd, YEnd)
            ystart += CInt(mscl * hbvsys.Schalungsdicke)
            YEnd = ystart
            g.DrawLine(penaxis, xstart, ystart, XEnd, YEnd)
            ystart += CInt(mscl * hbvsys.Holzbalken.Balkenhoehe)
            YEnd = ystart
            g.DrawLine(penaxis, xstart, ystart, XEnd, YEnd)
            'Rechte Achse
            penaxis.DashStyle = DashStyle.DashDotDot
            ' Reference axis for the stress polygons, with an 8 px overhang at each end.
            xstart = bmp.Width * 1 / 10 + bmp.Width * 1 / 2
            ystart = bmp.Height * 1 / 6
            XEnd = xstart
            YEnd = ystart + CInt(mscl * (hbvsys.BetonPlatte.Plattendicke + hbvsys.Schalungsdicke + hbvsys.Holzbalken.Balkenhoehe))
            g.DrawLine(penaxis, xstart, ystart - 8, XEnd, YEnd + 8)

            ' For each index, a moment-plus-normal-force stress of plate and beam is computed;
            ' after sorting, the entries at ng's upper bound set the horizontal stress scale.
            Dim grenzSp(200), grenzSp_h(Lastfall.Rp) As Double
            For i As Integer = 0 To Lastfall.Rp
                grenzSp(i) = mb(i) / hbvsys.BetonPlatte.PlattenWiderstand_Wy + ng(i) / hbvsys.BetonPlatte.Eff_Plattenflaeche
                grenzSp_h(i) = mh(i) / hbvsys.Holzbalken.BalkenWiderstand_Wy_u + ng(i) / hbvsys.Holzbalken.Balkenflaeche
            Next
            System.Array.Sort(grenzSp)
            System.Array.Sort(grenzSp_h)
            ' Keeps the larger of the two sorted entries taken at ng's upper bound.
            Dim max As Double = Math.Max(grenzSp(ng.GetUpperBound(0)), grenzSp_h(ng.GetUpperBound(0)))

            'Werte
            sig(0) = -mb(np) / hbvsys.BetonPlatte.PlattenWiderstand_Wy - ng(np) / hbvsys.BetonPlatte.Eff_Plattenflaeche
            sig(1) = mb(np) / hbvsys.BetonPlatte.PlattenWiderstand_Wy - ng(np) / hbvsys.BetonPlatte.Eff_Plattenflaeche
            sig(2) = -mh(np) / hbvsys.Holzbalken.BalkenWiderstand_Wy_o + ng(np) / hbvsys.Holzbalken.Balkenflaeche
            sig(3) = mh(np) / hbvsys.Holzbalken.BalkenWiderstand_Wy_u + ng(np) / hbvsys.Holzbalken.Balkenflaeche

            'Polygone zeichnen wenn max.Biegespannungen<>0
            If Not max = 0 Then
                ' Maps a stress equal to max onto a quarter of the width, rounded to a whole
                ' number. Example: width 400 and max 5 give 20 px per unit.
                Dim sigscl As Double = CInt(bmp.Width * 1 / 4 / max)
                xstart = CInt(bmp.Width * 1 / 10) + CInt(bmp.Width * 1 / 2)
                ystart = bmp.Height * 1 / 6
                'Beton-Polygon OS
                plg(0).X = xstart : plg(0).Y = ystart
                ' Positive stresses extend left of the axis and negative ones right. With sigscl =
                ' 20 and sig(0) = -5, the corner lies 100 px right of xstart.
                plg(1).X = xstart - CInt(sigscl * sig(0)) : plg(1).Y = plg(0).Y
                ' The bottom corner lies at the plate's lower edge. plg(4) repeats plg(0) so the
                ' outline closes.
                plg(2).X = plg(0).X - CInt(sigscl * sig(1)) : plg(2).Y = plg(1).Y + CInt(mscl * hbvsys.BetonPlatte.Plattendicke)
                plg(3).X = xstart : plg(3).Y = plg(2).Y
                plg(4).X = plg(0).X : plg(4).Y = plg(0).Y
                ' The outline is drawn before the hatch fill, which covers the interior only.
                g.DrawPolygon(penb, plg)
                g.FillPolygon(brushbv, plg)
                ' Labels use "0.00" and fixed pixel offsets from the polygon corners.
                g.DrawString(sig(0).ToString("0.00"), Me.Font, brushb, plg(1).X, plg(1).Y - 10)
                g.DrawString(sig(1).ToString("0.00"), Me.Font, brushb, plg(2).X - 35, plg(2).Y - 5)
                'Holz-Polygon US
                plg(0).X = xstart : plg(0).Y = ystart + CInt(mscl * (hbvsys.BetonPlatte.Plattendicke + hbvsys.Schalungsdicke))
                plg(1).X = xstart - CInt(sigscl * sig(2)) : plg(1).Y = plg(0).Y
                plg(2).X = xstart - CInt(sigscl * sig(3)) : plg(2).Y = plg(0).Y + CInt(mscl * hbvsys.Holzbalken.Balkenhoehe)
                plg(3).X = xstart : plg(3).Y = plg(2).Y
                plg(4).X = plg(0).X : plg(4).Y = plg(0).Y
                g.DrawPolygon(pens, plg)
                g.FillPolygon(brushsv, plg)
                g.DrawString(sig(2).ToString("0.00"), Me.Font, brushs, plg(1).X, plg(1).Y - 5)
                g.DrawString(sig(3).ToString("0.00"), Me.Font, brushs, plg(2).X - 35, plg(2).Y)
            End If
            ' Skipped when an exception occurs earlier, as are the disposals that follow.
            e.Graphics.DrawImage(bmp, 0, 0)
            g.Dispose() : brush.Dispose() : graybr.Dispose() : wdbr.Dispose() : brushs.Dispose() : pens.Dispose() : brushb.Dispose() : penb.Dispose() : brushsv.Dispose() : brushbv.Dispose() : pen.Dispose() : penbackg.Dispose() : penaxis.Dispose() : strf.Dispose()
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Returns a new bitmap that the caller owns and must dispose. No Try is used here, so failures
    ''' such as an unset HbvSystem reach the caller.
    ''' </summary>
    Public Function CreatePrintGraphic(ByVal TargetPicSize As Size) As Bitmap
        ' Both sides are divided by the same constant and the quotient is rounded back into the
        ' integer field; 100 becomes 1181. Size is a structure passed ByVal, so the caller's value
        ' is unchanged.
        TargetPicSize.Width /= 0.08466666666666667
        TargetPicSize.Height /= 0.08466666666666667
        Dim prGraph As New Bitmap(TargetPicSize.Width, TargetPicSize.Height)
        Dim g As Graphics = Graphics.FromImage(prGraph)
        ' Refreshes the label as painting does; the label itself is not drawn into the returned
        ' bitmap.
        LblBezeichnung.Text = Caption
        LblBezeichnung.BackColor = PicBx.BackColor
        ' White background with antialiasing, unlike the transparent screen bitmap.
        g.Clear(Color.White)
        g.SmoothingMode = SmoothingMode.HighQuality
        Dim brush As New SolidBrush(Color.Black)
        Dim graybr As Brush = New SolidBrush(Color.Gray)
        Dim wdbr As Brush = New SolidBrush(Color.BurlyWood)
        Dim brushs As Brush = New SolidBrush(PolColH)
        Dim pens As Pen = New Pen(PolColH)
        Dim brushb As Brush = New SolidBrush(PolColB)
        Dim penb As Pen = New Pen(PolColB)
        Dim brushsv As Brush = New HatchBrush(HatchStyle.Vertical, PolColH, Color.Transparent)
        Dim brushbv As Brush = New HatchBrush(HatchStyle.Vertical, PolColB, Color.Transparent)
        Dim pen As New Pen(Color.Black)
        Dim penbackg As New Pen(Color.White)
        Dim sig(3) As Double
        Dim plg(4) As Drawing.Point

        Dim penaxis As New Pen(Color.Black)
        ' A fixed large font suits the enlarged bitmap, while the label offsets further down keep
        ' the same pixel values as on screen.
        Dim font As New Font("Arial", 36)
        Dim rect As New RectangleF(0, 0, TargetPicSize.Width - 5, TargetPicSize.Height - 5)
        Dim strf As New StringFormat
        strf.LineAlignment = StringAlignment.Far
        strf.Alignment = StringAlignment.Far
        Dim xstart As Integer = TargetPicSize.Width * 1 / 10
        Dim ystart As Integer = TargetPicSize.Height * 1 / 6
        Dim mscl As Double = TargetPicSize.Height * 2 / 3 / (hbvsys.BetonPlatte.Plattendicke + hbvsys.Schalungsdicke + hbvsys.Holzbalken.Balkenhoehe)
        g.FillRectangle(graybr, xstart, ystart, CSng(TargetPicSize.Width * 1 / 8), CSng(mscl * hbvsys.BetonPlatte.Plattendicke))
        g.DrawRectangle(pen, xstart, ystart, CSng(TargetPicSize.Width * 1 / 8), CSng(mscl * hbvsys.BetonPlatte.Plattendicke))
        ystart += CInt(mscl * (hbvsys.BetonPlatte.Plattendicke + hbvsys.Schalungsdicke))
        g.FillRectangle(wdbr, xstart, ystart, CSng(TargetPicSize.Width * 1 / 8), CSng(mscl * hbvsys.Holzbalken.Balkenhoehe))
        g.DrawRectangle(pen, xstart, ystart, CSng(TargetPicSize.Width * 1 / 8), CSng(mscl * hbvsys.Holzbalken.Balkenhoehe))
        'Linke Achse
        penaxis.DashStyle = DashStyle.DashDot
        xstart = TargetPicSize.Width * 1 / 10
        ystart = TargetPicSize.Height * 1 / 6
        Dim XEnd As Integer = xstart
        Dim YEnd As Integer = ystart + CInt(mscl * (hbvsys.BetonPlatte.Plattendicke + hbvsys.Schalungsdicke + hbvsys.Holzbalken.Balkenhoehe))
        ' Overhang of 20 px instead of the 5 px used on screen.
        g.DrawLine(penbackg, xstart, ystart - 20, XEnd, YEnd + 20)
        g.DrawLine(penaxis, xstart, ystart - 20, XEnd, YEnd + 20)
        'Obere y-Achse
        penaxis.DashStyle = DashStyle.Dash
        xstart = TargetPicSize.Width * 1 / 10 + TargetPicSize.Width * 1 / 8
        ystart = TargetPicSize.Height * 1 / 6
        XEnd = xstart + CInt(TargetPicSize.Width * 5 / 8)
        YEnd = ystart
        g.DrawLine(penaxis, xstart, ystart, XEnd, YEnd)
        ystart += CInt(mscl * hbvsys.BetonPlatte.Plattendicke)
        YEnd = ystart
        g.DrawLine(penaxis, xstart, ystart, XEnd, YEnd)
        ystart += CInt(mscl * hbvsys.Schalungsdicke)
        YEnd = ystart
        g.DrawLine(penaxis, xstart, ystart, XEnd, YEnd)
        ystart += CInt(mscl * hbvsys.Holzbalken.Balkenhoehe)
        YEnd = ystart
        g.DrawLine(penaxis, xstart, ystart, XEnd, YEnd)
        'Rechte Achse
        penaxis.DashStyle = DashStyle.DashDotDot
        xstart = TargetPicSize.Width * 1 / 10 + TargetPicSize.Width * 1 / 2
        ystart = TargetPicSize.Height * 1 / 6
        XEnd = xstart
        YEnd = ystart + CInt(mscl * (hbvsys.BetonPlatte.Plattendicke + hbvsys.Schalungsdicke + hbvsys.Holzbalken.Balkenhoehe))
        g.DrawLine(penaxis, xstart, ystart - 8, XEnd, YEnd + 8)

        Dim grenzSp(200), grenzSp_h(Lastfall.Rp) As Double
        ' Same scale computation as in PicBx_Paint, so both outputs are scaled from the same
        ' stress values.
        For i As Integer = 0 To Lastfall.Rp
            grenzSp(i) = mb(i) / hbvsys.BetonPlatte.PlattenWiderstand_Wy + ng(i) / hbvsys.BetonPlatte.Eff_Plattenflaeche
            grenzSp_h(i) = mh(i) / hbvsys.Holzbalken.BalkenWiderstand_Wy_u + ng(i) / hbvsys.Holzbalken.Balkenflaeche
        Next
        System.Array.Sort(grenzSp)
        System.Array.Sort(grenzSp_h)
        Dim max As Double = Math.Max(grenzSp(ng.GetUpperBound(0)), grenzSp_h(ng.GetUpperBound(0)))

        'Werte
        sig(0) = -mb(np) / hbvsys.BetonPlatte.PlattenWiderstand_Wy - ng(np) / hbvsys.BetonPlatte.Eff_Plattenflaeche
        sig(1) = mb(np) / hbvsys.BetonPlatte.PlattenWiderstand_Wy - ng(np) / hbvsys.BetonPlatte.Eff_Plattenflaeche
        sig(2) = -mh(np) / hbvsys.Holzbalken.BalkenWiderstand_Wy_o + ng(np) / hbvsys.Holzbalken.Balkenflaeche
        sig(3) = mh(np) / hbvsys.Holzbalken.BalkenWiderstand_Wy_u + ng(np) / hbvsys.Holzbalken.Balkenflaeche

        'Polygone zeichnen wenn max.Biegespannungen<>0
        If Not max = 0 Then
            ' The same quarter-width mapping applied to the enlarged width.
            Dim sigscl As Double = CInt(TargetPicSize.Width * 1 / 4 / max)
            xstart = CInt(TargetPicSize.Width * 1 / 10) + CInt(TargetPicSize.Width * 1 / 2)
            ystart = TargetPicSize.Height * 1 / 6
            'Beton-Polygon OS
            plg(0).X = xstart : plg(0).Y = ystart
            plg(1).X = xstart - CInt(sigscl * sig(0)) : plg(1).Y = plg(0).Y
            plg(2).X = plg(0).X - CInt(sigscl * sig(1)) : plg(2).Y = plg(1).Y + CInt(mscl * hbvsys.BetonPlatte.Plattendicke)
            plg(3).X = xstart : plg(3).Y = plg(2).Y
            plg(4).X = plg(0).X : plg(4).Y = plg(0).Y
            g.DrawPolygon(penb, plg)
            g.FillPolygon(brushbv, plg)
            g.DrawString(sig(0).ToString("0.00"), font, brushb, plg(1).X, plg(1).Y - 10)
            g.DrawString(sig(1).ToString("0.00"), font, brushb, plg(2).X - 35, plg(2).Y - 5)
            'Holz-Polygon US
            plg(0).X = xstart : plg(0).Y = ystart + CInt(mscl * (hbvsys.BetonPlatte.Plattendicke + hbvsys.Schalungsdicke))
            plg(1).X = xstart - CInt(sigscl * sig(2)) : plg(1).Y = plg(0).Y
            plg(2).X = xstart - CInt(sigscl * sig(3)) : plg(2).Y = plg(0).Y + CInt(mscl * hbvsys.Holzbalken.Balkenhoehe)
            plg(3).X = xstart : plg(3).Y = plg(2).Y
            plg(4).X = plg(0).X : plg(4).Y = plg(0).Y
            g.DrawPolygon(pens, plg)
            g.FillPolygon(brushsv, plg)
            g.DrawString(sig(2).ToString("0.00"), font, brushs, plg(1).X, plg(1).Y - 5)
            g.DrawString(sig(3).ToString("0.00"), font, brushs, plg(2).X - 35, plg(2).Y)
        End If
        ' Releases every drawing object except prGraph, which is returned.
        g.Dispose() : brush.Dispose() : graybr.Dispose() : wdbr.Dispose() : brushs.Dispose() : pens.Dispose() : brushb.Dispose() : penb.Dispose() : brushsv.Dispose() : brushbv.Dispose() : pen.Dispose() : penbackg.Dispose() : penaxis.Dispose() : font.Dispose() : strf.Dispose()
        Return prGraph
    End Function
End Class
