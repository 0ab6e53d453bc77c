Imports System.IO

Public Class DxfExportTests

    ''' <summary>
    ''' Exports the program's example (rectangular, then log beam) through the context menu of the
    ''' connector layout and reads the files back as group code / value pairs: the HEADER extents
    ''' and the solid hatches of slab, timber and connectors must match the section, and every hatch
    ''' loop must close (the logs cut at the strip edges end on arcs).
    ''' </summary>
    <Fact>
    Public Sub ExportWritesTheConnectorCrossSection()
        ' A GUID in N format gives each run its own file in the temp folder; both exports
        ' overwrite it, and it is deleted once Run returns.
        Dim f As String = Path.Combine(Path.GetTempPath(), "hbv-" & Guid.NewGuid().ToString("N") & ".dxf")
        ' Filled inside the form callback and checked only after Run has returned.
        Dim rechteck As DxfDatei = Nothing, dippel As DxfDatei = Nothing
        Dim bp, h, d, r As Double
        Dim fehler As String = Nothing
        TestProgram.Run(
            Sub(F0)
                Dim hbv As HbvTraeger = F0.HbvTraeger
                ' The saving error text, looked up later among all dialogs the program showed.
                fehler = F0.Sprache.EM_SavingError
                ' Queues the file name for the save dialog, then raises ItemClicked on the DXF
                ' context menu for the export item; OnItemClicked is looked up on ToolStrip, where
                ' it is declared, since the context menu derives from it.
                Dim export = Sub()
                                 AusgabeTests.AnswerFileDialog(f)
                                 GetType(ToolStrip).GetMethod("OnItemClicked", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).
                                     Invoke(F0.ContextMenuStrip_DXF, {New ToolStripItemClickedEventArgs(F0.export_dxf)})
                             End Sub
                bp = hbv.BetonPlatte.EffPlattenbreite : h = hbv.Holzbalken.Balkenhoehe : d = hbv.BetonPlatte.Plattendicke
                ' The checks below assume these example values: no formwork, beam width 120 and
                ' two connector rows.
                Assert.Equal({0.0, 120, 2}, {hbv.Schalungsdicke, hbv.Holzbalken.Balkenbreite, hbv.Schubfuge.VerbinderSpalte.Verbinderreihen})
                export()
                rechteck = Lesen(f)
                Dim dicke = F0.Tbx_System_Schalungsdicke.Text, typ = F0.Cbx_Verbinder_Verbindertyp.SelectedIndex
                F0.RadioBtn_System_Dippelbaum.Checked = True
                ' The log radius is capped at half the beam width: radius 80 with width 120 gives
                ' 60.
                r = Math.Min(hbv.Holzbalken.RadiusDippelbaum, hbv.Holzbalken.Balkenbreite / 2)
                Try
                    export()
                    dippel = Lesen(f)
                Finally
                    F0.RadioBtn_System_Rechteckquerschnitt.Checked = True
                    F0.Tbx_System_Schalungsdicke.Text = dicke
                    ' The model's formwork goes back to 0, the value asserted before the first
                    ' export.
                    hbv.Schalungsdicke = 0
                    F0.Cbx_Verbinder_Verbindertyp.SelectedIndex = typ
                End Try
            End Sub)
        File.Delete(f)
        ' The error text must not appear in any dialog; the dialogs are joined with a bar into one
        ' string.
        Assert.DoesNotContain(fehler, String.Join("|", TestProgram.Dialogs))

        ' The extents must enclose the section: x from at most 0 to at least bp, top at least h +
        ' d, and a y minimum below 0.
        Assert.True(rechteck.Ext(0) <= 0 AndAlso rechteck.Ext(2) >= bp AndAlso rechteck.Ext(1) < 0 AndAlso rechteck.Ext(3) >= h + d)
        Assert.Equal({0.0, h, bp, h + d}, rechteck.Hatches("BETON").Single)
        Assert.False(rechteck.Hatches.ContainsKey("SCHALUNG"))
        ' The timber hatch is centred on the slab: width 120 gives bp/2 - 60 to bp/2 + 60.
        Assert.Equal({bp / 2 - 60, 0, bp / 2 + 60, h}, rechteck.Hatches("HOLZ").Single)
        Assert.Equal(4, rechteck.Hatches("VERBINDER").Count)

        ' Nine logs 120 mm wide from x = -40 in the 1000 mm strip; concrete reaches down to the corner arcs.
        Assert.Equal({0.0, h - r, 1000, h + d}, dippel.Hatches("BETON").Single)
        Dim logs = dippel.Hatches("HOLZ")
        Assert.Equal(9, logs.Count)
        ' Logs start at -40 and repeat every 120: log 0 from -40 to 80 is cut to 0–80, log 2 runs
        ' 200–320, and log 8 from 920 to 1040 is cut at 1000.
        Assert.Equal({0.0, 0, 80, h}, logs(0))
        Assert.Equal({200.0, 0, 320, h}, logs(2))
        Assert.Equal({920.0, 0, 1000, h}, logs(8))
        Assert.Equal(18, dippel.Hatches("VERBINDER").Count)
    End Sub

    Private Class DxfDatei
        ''' <summary>
        ''' Holds the $EXTMIN x and y in 0 and 1 and the $EXTMAX x and y in 2 and 3.
        ''' </summary>
        Public Ext(3) As Double
        ''' <summary>Bounding box x0, y0, x1, y1 of each HATCH boundary, by layer.</summary>
        Public Hatches As New Dictionary(Of String, List(Of Double()))
    End Class

    Private Shared Function Lesen(ByVal f As String) As DxfDatei
        Dim z() As String = File.ReadAllLines(f)
        ' An ASCII DXF is pairs of lines, a group code and then its value, so the line count must
        ' be even.
        Assert.Equal(0, z.Length Mod 2)
        Dim p As New List(Of KeyValuePair(Of Integer, String))
        For i As Integer = 0 To z.Length - 1 Step 2
            ' Only the code is trimmed and parsed; values keep their spaces.
            p.Add(New KeyValuePair(Of Integer, String)(Integer.Parse(z(i).Trim), z(i + 1)))
        Next
        Assert.Equal("SECTION", p(0).Value)
        Assert.Equal("EOF", p(p.Count - 1).Value)
        Dim d As New DxfDatei
        ' Values are parsed in the invariant culture, so a dot is the decimal separator whatever
        ' the machine's locale.
        Dim zahl = Function(k As Integer) Double.Parse(p(k).Value, Globalization.CultureInfo.InvariantCulture)
        For k As Integer = 0 To p.Count - 1
            ' AC1015 is the AutoCAD 2000 DXF version.
            If p(k).Key = 9 AndAlso p(k).Value = "$ACADVER" Then Assert.Equal("AC1015", p(k + 1).Value)
            If p(k).Key = 9 AndAlso p(k).Value = "$EXTMIN" Then d.Ext(0) = zahl(k + 1) : d.Ext(1) = zahl(k + 2)
            If p(k).Key = 9 AndAlso p(k).Value = "$EXTMAX" Then d.Ext(2) = zahl(k + 1) : d.Ext(3) = zahl(k + 2)
            If p(k).Key = 0 AndAlso p(k).Value = "HATCH" Then
                ' The layer is taken from the fourth pair after HATCH, so the pairs must come in
                ' that fixed order.
                Dim layer As String = p(k + 4).Value
                ' The box starts inverted so the first edge sets it.
                Dim box() As Double = {Double.MaxValue, Double.MaxValue, Double.MinValue, Double.MinValue}
                Dim kanten As New List(Of Double())
                Dim j As Integer = k + 1
                ' Edges are read from code 93 up to code 97; each code 72 begins an edge, and type
                ' 1 is a line with start and end point.
                While p(j).Key <> 93 : j += 1 : End While
                While p(j).Key <> 97
                    If p(j).Key = 72 AndAlso p(j).Value.Trim = "1" Then
                        kanten.Add({zahl(j + 1), zahl(j + 2), zahl(j + 3), zahl(j + 4)})
                    ElseIf p(j).Key = 72 Then
                        ' Arc: centre, radius, start and end angle (counter-clockwise).
                        Dim w1 = zahl(j + 4) * Math.PI / 180, w2 = zahl(j + 5) * Math.PI / 180
                        ' Arc end points come from centre and radius: centre (0, 0), radius 10 and
                        ' 0° to 90° give (10, 0) to (0, 10).
                        kanten.Add({zahl(j + 1) + zahl(j + 3) * Math.Cos(w1), zahl(j + 2) + zahl(j + 3) * Math.Sin(w1),
                                    zahl(j + 1) + zahl(j + 3) * Math.Cos(w2), zahl(j + 2) + zahl(j + 3) * Math.Sin(w2)})
                    End If
                    j += 1
                End While
                ' Each edge's end must meet the next edge's start within 1e-9, the last edge
                ' wrapping to the first through Mod.
                For i As Integer = 0 To kanten.Count - 1
                    Dim e = kanten(i), n = kanten((i + 1) Mod kanten.Count)
                    Assert.True(Math.Abs(e(2) - n(0)) < 0.000000001 AndAlso Math.Abs(e(3) - n(1)) < 0.000000001, "open hatch loop on " & layer)
                    box = {Math.Min(box(0), Math.Min(e(0), e(2))), Math.Min(box(1), Math.Min(e(1), e(3))), Math.Max(box(2), Math.Max(e(0), e(2))), Math.Max(box(3), Math.Max(e(1), e(3)))}
                Next
                If Not d.Hatches.ContainsKey(layer) Then d.Hatches(layer) = New List(Of Double())
                ' Rounded to six decimals so coordinates from sines and cosines compare equal to
                ' whole numbers in Assert.Equal.
                d.Hatches(layer).Add(box.Select(Function(v) Math.Round(v, 6)).ToArray)
            End If
        Next
        Return d
    End Function

End Class
