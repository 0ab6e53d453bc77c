Imports System.Reflection

''' <summary>Pictures of the running program: each one is drawn, is not blank and
''' shows what its input says. Pictures are taken by letting the control paint into a bitmap.</summary>
Public Class DrawingFormTests

    ''' <summary>What the control's Paint handlers draw, on a magenta background.</summary>
    Private Shared Function Bild(c As Control) As Bitmap
        ' The bitmap takes the control's full Width and Height, and the magenta fill marks every
        ' pixel the handlers leave untouched, which Inhalt then skips.
        Dim b As New Bitmap(c.Width, c.Height)
        Using g = Graphics.FromImage(b)
            g.Clear(Color.Magenta)
            ' Calling the protected OnPaint through Ausloesen raises the control's Paint event
            ' with this Graphics, so the handlers draw into the bitmap rather than on screen, with
            ' the whole bitmap as clip rectangle.
            Ausloesen(c, "OnPaint", New PaintEventArgs(g, New Rectangle(0, 0, c.Width, c.Height)))
        End Using
        Return b
    End Function

    Private Shared Sub Ausloesen(c As Control, methode As String, Optional e As EventArgs = Nothing)
        ' GetMethod with NonPublic and Instance also finds protected methods inherited from base
        ' classes, so OnPaint, OnClick, OnScroll or OnValidating resolve on any control; a name
        ' that does not exist yields Nothing and the Invoke call fails. A missing argument is
        ' passed as EventArgs.Empty.
        c.GetType().GetMethod(methode, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(c, {If(e, EventArgs.Empty)})
    End Sub

    ''' <summary>Pixels that are neither background (magenta, white) nor transparent.</summary>
    Private Shared Function Inhalt(b As Bitmap, Optional passt As Func(Of Color, Boolean) = Nothing) As Integer
        ' Without a predicate a pixel counts when it is not fully transparent, not exactly magenta
        ' and not near-white: (250, 250, 250) is skipped as background, (250, 250, 100) counts.
        ' With a predicate only the predicate decides, so magenta or white pixels can count too.
        Dim n = 0
        For x = 0 To b.Width - 1
            For y = 0 To b.Height - 1
                Dim c = b.GetPixel(x, y)
                If passt IsNot Nothing Then
                    If passt(c) Then n += 1
                ElseIf c.A > 0 AndAlso c.ToArgb <> Color.Magenta.ToArgb AndAlso Not (c.R > 240 AndAlso c.G > 240 AndAlso c.B > 240) Then
                    n += 1
                End If
            Next
        Next
        Return n
    End Function

    ''' <summary>
    ''' Counts differing pixels only over the area both bitmaps share, so two pictures that differ
    ''' in size alone give 0.
    ''' </summary>
    Private Shared Function Unterschied(a As Bitmap, b As Bitmap) As Integer
        Dim n = 0
        For x = 0 To Math.Min(a.Width, b.Width) - 1
            For y = 0 To Math.Min(a.Height, b.Height) - 1
                If a.GetPixel(x, y) <> b.GetPixel(x, y) Then n += 1
            Next
        Next
        Return n
    End Function

    ''' <summary>The column with most dark pixels: the full-height dash-dot marker of a curve.</summary>
    Private Shared Function Marker(b As Bitmap) As Integer
        ' Only a strictly larger count replaces the best column, so the leftmost of equally dark
        ' columns wins; a bitmap with no dark pixel gives -1.
        Dim best = -1, bestN = 0
        For x = 0 To b.Width - 1
            Dim n = 0
            For y = 0 To b.Height - 1
                If DrawingTests.Dunkel(b.GetPixel(x, y)) Then n += 1
            Next
            If n > bestN Then best = x : bestN = n
        Next
        Return best
    End Function

    ''' <summary>Steps the tabs one by one, as the program lets its users, firing Enter/Leave.</summary>
    Friend Shared Sub Tab(f As MainForm, index As Integer)
        ' Moves one tab at a time toward the target: from tab 0 to tab 3 it selects 1, 2 and 3 in
        ' turn, and DoEvents lets each selection's handlers run before the next step.
        Do Until f.TabControl.SelectedIndex = index
            f.TabControl.SelectedIndex += Math.Sign(index - f.TabControl.SelectedIndex)
            Application.DoEvents()
        Loop
    End Sub

    ''' <summary>Span 6 m with or without the inner support at 3 m, as typed on the System tab;
    ''' leaving the tab takes the input, and the program is back on the System tab.</summary>
    Private Shared Sub System(f As MainForm, zweifeld As Boolean)
        ' The tab has to be left and re-entered for the input to be taken; on a single span the
        ' support position text is left as it was.
        Tab(f, 0)
        f.CheckBox_System_Innenlager1.Checked = zweifeld
        If zweifeld Then f.Tbx_System_Innenlager1.Text = "3"
        Tab(f, 1)
        Tab(f, 0)
    End Sub

    ''' <summary>The picture with the log-beam section; switching back to the rectangle sets a
    ''' 21 mm formwork and with it the connector type, so the ones the program had are put back.</summary>
    Private Shared Function MitDippelbaum(f As MainForm, c As Control) As Bitmap
        ' All three values are saved before the switch so the Finally block can restore them after
        ' the switch back has overwritten them, even when drawing throws.
        Dim dicke = f.Tbx_System_Schalungsdicke.Text, schalung = f.HbvTraeger.Schalungsdicke, typ = f.Cbx_Verbinder_Verbindertyp.SelectedIndex
        f.RadioBtn_System_Dippelbaum.Checked = True
        Try
            Return Bild(c)
        Finally
            ' The radio button is reset first because that switch overwrites the formwork and
            ' connector type; the three restores after it then win.
            f.RadioBtn_System_Rechteckquerschnitt.Checked = True
            f.Tbx_System_Schalungsdicke.Text = dicke
            f.HbvTraeger.Schalungsdicke = schalung
            f.Cbx_Verbinder_Verbindertyp.SelectedIndex = typ
        End Try
    End Function

    <Fact>
    Public Sub System_ElevationShowsInnerSupportAndSectionItsShape()
        TestProgram.Run(Sub(f)
                            ' The same elevation is drawn once per system, so the inner support is
                            ' the only expected change between the two pictures.
                            System(f, False)
                            Dim einfeld = Bild(f.PicBox_System)
                            System(f, True)
                            Dim zweifeld = Bild(f.PicBox_System)
                            ' A drawn elevation must fill more than 5000 non-background pixels,
                            ' and adding the inner support must change more than 50.
                            Assert.True(Inhalt(einfeld) > 5000)
                            Assert.True(Unterschied(einfeld, zweifeld) > 50)
                            ' The print picture has the page width and twice the height of the
                            ' on-screen picture.
                            Assert.Equal(New Size(MainForm.Seitenbreite, f.PicBox_System.Height * 2), f.print_Laengsschnitt.Size)

                            Dim rechteck = Bild(f.PicBox_SystemQuerschnitt)
                            Dim dippel = MitDippelbaum(f, f.PicBox_SystemQuerschnitt)
                            ' The single-span system is restored before any assertion, so a
                            ' failing check does not leave the two-span input set.
                            System(f, False)
                            Assert.True(Inhalt(rechteck) > 3000)
                            Assert.True(Inhalt(dippel) > 3000)
                            Assert.True(Unterschied(rechteck, dippel) > 1000)
                        End Sub)
    End Sub

    <Fact>
    Public Sub Belastung_SketchShowsAllThreeLoadTypes()
        TestProgram.Run(Sub(f)
                            ' Only the self-weight row to begin with (the tab rebuilds the loads on leaving).
                            System(f, False)
                            Tab(f, 1)
                            Dim g = f.DataGridView_Belastung
                            ' Removes rows from index 1 while more than two remain, keeping the
                            ' first row, the self weight, and the last row.
                            Do While g.Rows.Count > 2 : g.Rows.RemoveAt(1) : Loop
                            ' Leaving and re-entering the tab rebuilds the loads from the grid, so
                            ' the next picture shows the self weight alone.
                            Tab(f, 0)
                            Tab(f, 1)
                            Dim blau As Func(Of Color, Boolean) = AddressOf DrawingTests.Blau
                            Dim nurEigengewicht = Inhalt(Bild(f.PicBox_Belastung), blau)
                            ' The added rows reuse the first row's value in column 6, so they
                            ' differ from it in load type, values and position only.
                            Dim kat = g.Rows(0).Cells(6).Value
                            g.Rows.Add(Nothing, f.Sprache.String_Blocklast, 3.0, 1.5, 2.0, f.Sprache.String_mittel, kat, 0.7, 0.5, 0.3, "")
                            g.Rows.Add(Nothing, f.Sprache.String_Einzellast, 5.0, 4.5, Nothing, f.Sprache.String_kurz, kat, 0.7, 0.5, 0.3, "")
                            g.Rows.Add(Nothing, f.Sprache.String_Gleichlast, 2.0, Nothing, Nothing, f.Sprache.String_mittel, kat, 0.7, 0.5, 0.3, "")
                            Tab(f, 0)
                            Tab(f, 1)
                            Dim alle = Bild(f.PicBox_Belastung)
                            ' Read after the rebuild; the expected order follows the grid rows,
                            ' self weight first, then the three added loads.
                            Dim arten = f.HbvTraeger.Lastfaelle.Select(Function(l) l.Lastart).ToArray()
                            ' The added rows are removed and the tab left again so the model drops
                            ' them before the assertions run.
                            Do While g.Rows.Count > 2 : g.Rows.RemoveAt(1) : Loop
                            Tab(f, 0)

                            Assert.Equal({Enums.Lastart.Gleichlast, Enums.Lastart.Blocklast, Enums.Lastart.Einzellast, Enums.Lastart.Gleichlast}, arten)
                            ' The self weight alone must draw over 500 blue pixels; with the three
                            ' loads added the count must exceed 1.3 times that, for 600 pixels
                            ' more than 780.
                            Assert.True(nurEigengewicht > 500)
                            ' Where each load acts is checked in DrawingTests; here the three reach the sketch.
                            Assert.True(Inhalt(alle, blau) > 1.3 * nurEigengewicht)
                            Assert.NotNull(f.print_LastGrafik)
                        End Sub)
    End Sub

    <Fact>
    Public Sub Verbinderanordnung_PicturesDrawnAndLogBeamShowsRowChain()
        TestProgram.Run(Sub(f)
                            System(f, False)
                            Tab(f, 3)
                            ' These thresholds only check that something substantial is drawn:
                            ' more than 5000 and more than 2000 non-background pixels.
                            Assert.True(Inhalt(Bild(f.PicBox_Verbinderanordnung)) > 5000)
                            Assert.True(Inhalt(Bild(f.PicBox_Schubdeckung)) > 2000)
                            Dim rechteck = Bild(f.PictureBox_Verbinder_Queschnitt)
                            Dim dippel = MitDippelbaum(f, f.PictureBox_Verbinder_Queschnitt)
                            Tab(f, 0)

                            Assert.True(Inhalt(rechteck) > 3000)
                            Assert.True(Unterschied(rechteck, dippel) > 1000)
                            ' Just below the frame of the 1000 mm strip, the chain of row distances
                            ' (margin, 20, 40, ..., margin) adds its extension lines to the two of the
                            ' beam width's dimension.
                            Dim unten = 0
                            ' Later rows overwrite earlier ones, so unten ends as the lowest row
                            ' whose dark pixels span more than half the width.
                            For y = 0 To dippel.Height - 1
                                Dim zeile = DrawingTests.Spalten(dippel, y, y, AddressOf DrawingTests.Dunkel)
                                If zeile.Item2 - zeile.Item1 > dippel.Width / 2 Then unten = y
                            Next
                            Dim striche = 0
                            ' Counts starts of dark runs two rows below that edge: a dark pixel
                            ' whose left neighbour is not dark adds one, so each extension line
                            ' counts once however thick it is; starting at x = 1 keeps x - 1 in
                            ' range.
                            For x = 1 To dippel.Width - 1
                                If DrawingTests.Dunkel(dippel.GetPixel(x, unten + 2)) AndAlso Not DrawingTests.Dunkel(dippel.GetPixel(x - 1, unten + 2)) Then striche += 1
                            Next
                            ' More than three runs means lines beyond the two of the beam width's
                            ' dimension.
                            Assert.True(striche > 3)
                            ' Right of the strip, above its bottom edge, only the slab thickness
                            ' dimension is drawn.
                            Dim rechts = 0
                            ' Starts five columns right of the rightmost dark pixel in the bottom
                            ' row so the strip's own outline is not counted, and scans rows 0 to
                            ' unten.
                            For x = DrawingTests.Spalten(dippel, unten, unten, AddressOf DrawingTests.Dunkel).Item2 + 5 To dippel.Width - 1
                                For y = 0 To unten
                                    If DrawingTests.Dunkel(dippel.GetPixel(x, y)) Then rechts += 1
                                Next
                            Next
                            Assert.True(rechts > 20)
                        End Sub)
    End Sub

    <Fact>
    Public Sub Brandschutz_ResidualSectionForRectangleAndLogBeam()
        TestProgram.Run(Sub(f)
                            ' Strong red with little green and blue marks the charred layer.
                            Dim rot As Func(Of Color, Boolean) = Function(c) c.R > 200 AndAlso c.G < 50 AndAlso c.B < 50
                            Dim rechteck = Bild(f.PictureBox_BS_ideellerRestquerschnitt)
                            Dim dippel = MitDippelbaum(f, f.PictureBox_BS_ideellerRestquerschnitt)
                            ' Only the duration changes between rechteck and sechzig, and the text
                            ' is set back to 30 before the assertions.
                            f.Cbx_BS_Dauer.Text = "60"
                            Dim sechzig = Bild(f.PictureBox_BS_ideellerRestquerschnitt)
                            f.Cbx_BS_Dauer.Text = "30"
                            ' The charred layer is red in both, and deeper after 60 minutes.
                            Assert.True(Inhalt(rechteck, rot) > 100)
                            ' The 60-minute picture must hold more than half again as much red:
                            ' for 200 red pixels in rechteck, more than 300.
                            Assert.True(Inhalt(sechzig, rot) > 1.5 * Inhalt(rechteck, rot))
                            Assert.True(Inhalt(dippel, rot) > 100)
                            Assert.True(Unterschied(rechteck, dippel) > 1000)
                            Assert.NotNull(f.print_Querschnitt_BS)
                        End Sub)
    End Sub

    <Fact>
    Public Sub Brandschutz_DurationThatIsNoNumberKeepsTheDrawnDuration()
        TestProgram.Run(Sub(f)
                            ' Index 1 gives the 60-minute picture that the invalid text must not
                            ' replace.
                            f.Cbx_BS_Dauer.SelectedIndex = 1
                            Dim sechzig = Bild(f.PictureBox_BS_ideellerRestquerschnitt)
                            ' The check refuses the text with its message and keeps 60 minutes.
                            f.Cbx_BS_Dauer.Text = "x"
                            ' Raises Validating as when focus leaves the box, with a fresh
                            ' CancelEventArgs for the handler to set.
                            Ausloesen(f.Cbx_BS_Dauer, "OnValidating", New ComponentModel.CancelEventArgs)
                            Dim danach = Bild(f.PictureBox_BS_ideellerRestquerschnitt)
                            f.Cbx_BS_Dauer.SelectedIndex = 0
                            ' Not one pixel may differ between the picture before and after the
                            ' refused text.
                            Assert.Equal(0, Unterschied(sechzig, danach))
                        End Sub)
    End Sub

    <Fact>
    Public Sub Stahlbeton_LegendShowsTheBarDiameter()
        TestProgram.Run(Sub(f)
                            ' Opaque pixels with every channel below 30.
                            Dim schwarz As Func(Of Color, Boolean) = Function(c) c.A > 0 AndAlso c.R < 30 AndAlso c.G < 30 AndAlso c.B < 30
                            Dim alt = f.Cbx_Stb_StabdurchmesserLaengs.Text
                            ' The spacing is fixed so that only the diameter changes between the
                            ' two legends.
                            f.Tbx_Stb_StababstandLaengs.Text = "15"
                            f.Cbx_Stb_StabdurchmesserLaengs.Text = "8"
                            Dim duenn = Bild(f.PictureBox_LegendeStahlbeton)
                            f.Cbx_Stb_StabdurchmesserLaengs.Text = "20"
                            Dim dick = Bild(f.PictureBox_LegendeStahlbeton)
                            ' The saved diameter is put back before the assertions.
                            f.Cbx_Stb_StabdurchmesserLaengs.Text = alt

                            Assert.True(Inhalt(duenn) > 3000)
                            ' The legend with diameter 20 must draw more than 50 black pixels more
                            ' than the one with diameter 8.
                            Assert.True(Inhalt(dick, schwarz) > Inhalt(duenn, schwarz) + 50)
                            Assert.NotNull(f.print_StahlbetonGrafik)
                        End Sub)
    End Sub

    <Fact>
    Public Sub Tragfaehigkeit_SixCurvesMarkerFollowsPositionAndTimeSwitches()
        TestProgram.Run(Sub(f)
                            System(f, True)
                            ' The calculation runs on the two-span system before any curve is
                            ' read.
                            f.HbvTraeger.Berechnung()
                            ' The MomentBet curve is captured under too; switching to t0 must
                            ' replace its values, which the last assertion checks.
                            f.RadioButton_Tragfaehigkeit_too.Checked = True
                            Dim too = f.CurveMomentBet.Curve
                            f.RadioButton_Tragfaehigkeit_t0.Checked = True
                            Dim kurven = {f.CurveNormBet, f.CurveNormHolz, f.CurveMomentBet, f.CurveMomentHolz, f.CurveQuerkraftHolz, f.CurveBiegesteifigkeitBeton}
                            ' Setting Value in code does not raise Scroll, so OnScroll is called
                            ' directly each time the position changes.
                            f.TrackBar_Position.Value = 0
                            Ausloesen(f.TrackBar_Position, "OnScroll")
                            Dim vorher = kurven.Select(Function(k) Bild(k.PicBoxCurve)).ToArray()
                            f.TrackBar_Position.Value = 50
                            Ausloesen(f.TrackBar_Position, "OnScroll")
                            Dim nachher = kurven.Select(Function(k) Bild(k.PicBoxCurve)).ToArray()
                            ' Read at position 50, before the track bar and the system are reset.
                            Dim eta = f.EtaPanel_Tragfaehigkeit_Randspannung.Value, index = f.CurveNormBet.TrackIndex
                            f.TrackBar_Position.Value = 0
                            Ausloesen(f.TrackBar_Position, "OnScroll")
                            System(f, False)

                            ' Each of the six curves must show more than 300 pixels of its polygon
                            ' colour, named in the failure message, and its marker must move 0.25
                            ' × 0.8 = 0.2 of the width: for 400 px, 77 to 83 px.
                            For i = 0 To 5
                                Dim farbe = kurven(i).PolygonColor
                                Assert.True(Inhalt(nachher(i), Function(c) c.ToArgb = farbe.ToArgb) > 300, kurven(i).Name)
                                ' A quarter of the span over 4/5 of the width.
                                Assert.InRange(Marker(nachher(i)) - Marker(vorher(i)), 0.2 * nachher(i).Width - 3, 0.2 * nachher(i).Width + 3)
                            Next
                            Assert.Equal(50, index)
                            ' The panel shows the ratio as a percentage, so it must lie within 1
                            ' of the model's value at index 50 times 100.
                            Assert.InRange(eta, f.HbvTraeger.EtaRandspannung_t0(50) * 100 - 1, f.HbvTraeger.EtaRandspannung_t0(50) * 100 + 1)
                            ' xUnit compares the arrays by content, so the t0 values must differ
                            ' from the too values.
                            Assert.NotEqual(too, f.CurveMomentBet.Curve)
                        End Sub)
    End Sub

    <Fact>
    Public Sub Biegezug_RequiredAsWithCoverageLineAndTracker()
        TestProgram.Run(Sub(f)
                            System(f, True)
                            Tab(f, 2)
                            ' Provided reinforcement 3 from 2 to 4, taken over by the button's
                            ' click handler.
                            f.Tbx_Stuetzbewehrung_As1.Text = "3"
                            f.Tbx_Stuetzbewehrung_As1von.Text = "2"
                            f.Tbx_Stuetzbewehrung_As1bis.Text = "4"
                            Ausloesen(f.Btn_Stuetzbewehrung_As_uebernehmen, "OnClick")
                            ' OnScroll is raised on the inner HBVTracker after IndexPunkt is set,
                            ' as for the position track bar in the test above.
                            f.Tracker_Stuetzbewehrung.IndexPunkt = 100
                            Ausloesen(f.Tracker_Stuetzbewehrung.HBVTracker, "OnScroll")
                            Dim b = Bild(f.CurveErfAs.PicBoxCurve)
                            Dim erf = f.CurveErfAs.Curve
                            Dim index = f.CurveErfAs.TrackIndex
                            ' Setting the provided area back to 0 and accepting it, then the
                            ' single span, restores the input before the assertions.
                            f.Tbx_Stuetzbewehrung_As1.Text = "0"
                            Ausloesen(f.Btn_Stuetzbewehrung_As_uebernehmen, "OnClick")
                            System(f, False)

                            Dim rot = f.CurveErfAs.PolygonColor.ToArgb, blau = f.CurveErfAs.PolygonColorDeckung.ToArgb
                            Assert.True(erf.Max() > 0)
                            Assert.True(Inhalt(b, Function(c) c.ToArgb = rot) > 300)
                            ' The provided 3 cm² from 2 m to 4 m: a blue line off the base line over a third of the span.
                            Dim deckung = DrawingTests.Spalten(b, CInt(b.Height * 0.2) + 3, b.Height - 1, Function(c) c.ToArgb = blau)
                            ' A third of the span over 80 % of the width: for 600 px that is 160
                            ' px, accepted from 152 to 168.
                            Assert.InRange(deckung.Item2 - deckung.Item1, 0.8 * b.Width / 3 - 8, 0.8 * b.Width / 3 + 8)
                            Assert.Equal(100, index)
                            ' Index 100 must put the marker at mid-width, within 3 pixels.
                            Assert.InRange(Marker(b), b.Width / 2 - 3, b.Width / 2 + 3)
                        End Sub)
    End Sub

    <Fact>
    Public Sub PrintLists_TakeTheUlsCurvesAndTheDeflection()
        TestProgram.Run(Sub(f)
                            System(f, False)
                            f.HbvTraeger.Berechnung()
                            f.RadioButton_Tragfaehigkeit_too.Checked = True
                            f.RadioButton_Tragfaehigkeit_t0.Checked = True
                            ' The tab's Enter handler is private, so it is invoked by reflection
                            ' with the form as sender, without selecting the tab.
                            GetType(MainForm).GetMethod("TabPage_Gebrauchstauglichkeit_Enter", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f, {f, EventArgs.Empty})
                            f.ComboBox_Durchbiegungsanteile.SelectedIndex = 0
                            ' Counts taken before the two clicks; the first new element sits at
                            ' each old count when the lists append.
                            Dim gzt = f.PrintElementeGZT.Count, ggt = f.PrintElementeGGT.Count
                            Ausloesen(f.Btn_Tragfaehigkeit_InDruckliste, "OnClick")
                            Ausloesen(f.Btn_ErgebnisseGebrauchstauglichkeitUebernehmen, "OnClick")
                            Dim gztBilder = f.PrintElementeGZT.Count, ggtBilder = f.PrintElementeGGT.Count
                            ' PrintingImage keeps its bitmap in the private field _pic, read here
                            ' by reflection.
                            Dim bild = GetType(PrintingImage).GetField("_pic", BindingFlags.NonPublic Or BindingFlags.Instance)
                            Dim erstes = CType(bild.GetValue(f.PrintElementeGZT(gzt)), Bitmap)
                            Dim durchbiegung = CType(bild.GetValue(f.PrintElementeGGT(ggt)), Bitmap)
                            ' Both remove buttons are clicked before the assertions run.
                            Ausloesen(f.Btn_RemovePrintElementsGZT, "OnClick")
                            Ausloesen(f.Btn_RemovePrintElementsGGT, "OnClick")

                            ' The ULS button adds five pictures and the deflection button one.
                            Assert.Equal(gzt + 5, gztBilder)
                            ' The size check that follows comes from 300 dpi: 120 / 25.4 × 300 =
                            ' 1417.3 and 50 / 25.4 × 300 = 590.6, rounded to 1417 × 591.
                            Assert.Equal(ggt + 1, ggtBilder)
                            ' 120 x 50 mm at 300 dpi, drawn; then the deflection picture 120 x 60 mm.
                            Assert.Equal(New Size(1417, 591), erstes.Size)
                            ' Both the first ULS picture and the deflection picture must hold more
                            ' than 10000 drawn pixels.
                            Assert.True(Inhalt(erstes) > 10000)
                            Assert.True(Inhalt(durchbiegung) > 10000)
                        End Sub)
    End Sub

End Class
