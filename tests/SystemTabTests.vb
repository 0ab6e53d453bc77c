''' <summary>The System tab in the running program: the tab rule, the slab's bars for the
''' Stahlbeton tab, the slab's span with an inner support, the log-beam spacing and the
''' self-weight hint.</summary>
Public Class SystemTabTests

    <Fact>
    Public Sub Stahlbeton_ClickAfterSystemLeavesTheProgramRunning()
        TestProgram.Run(Sub(f)
                            ' Leaving the System tab builds a new slab, as at the start.
                            DrawingFormTests.Tab(f, 1)
                            DrawingFormTests.Tab(f, 0)
                            ' Tab 7 is the Stahlbeton tab; DoEvents lets its handlers run inside
                            ' the body, so any exception they raise is recorded before the check.
                            f.TabControl.SelectedIndex = 7
                            Application.DoEvents()
                            DrawingFormTests.Tab(f, 0)
                        End Sub)
        ' Exceptions of WinForms event handlers are recorded as dialog texts that start with
        ' "Exception", so none may appear.
        Assert.DoesNotContain(TestProgram.Dialogs, Function(d) d.StartsWith("Exception"))
    End Sub

    <Fact>
    Public Sub TabRule_SystemResetsTheTrackedTab()
        Dim shown = TestProgram.Run(Function(f)
                                        ' After a visit to tab 3, passing through the System tab
                                        ' resets the tracked tab, so the selection of tab 1 sticks
                                        ' and reads back as 1.
                                        DrawingFormTests.Tab(f, 3)
                                        f.TabControl.SelectedIndex = 0
                                        f.TabControl.SelectedIndex = 1
                                        Dim s = f.TabControl.SelectedIndex
                                        DrawingFormTests.Tab(f, 0)
                                        Return s
                                    End Function)
        Assert.Equal(1, shown)
    End Sub

    <Fact>
    Public Sub Dippelbaum_ChangedWidthSetsTheAxisSpacing()
        Dim s = TestProgram.Run(Function(f)
                                    Dim typ = f.Cbx_Verbinder_Verbindertyp.SelectedIndex
                                    f.RadioBtn_System_Dippelbaum.Checked = True
                                    ' A width of 20 gives an axis spacing of 0.20 in the text box
                                    ' and 200 in the model, as asserted.
                                    f.Tbx_System_Balkenbreite.Text = "20"
                                    DrawingFormTests.Tab(f, 1)
                                    Dim r = f.Tbx_System_Achsabstand.Text & "|" & f.HbvTraeger.BalkenAchsAbstand
                                    ' Back to the 12 cm rectangle without the formwork (and connector type) the switch sets.
                                    DrawingFormTests.Tab(f, 0)
                                    f.Tbx_System_Balkenbreite.Text = "12"
                                    f.RadioBtn_System_Rechteckquerschnitt.Checked = True
                                    f.Tbx_System_Schalungsdicke.Text = "0"
                                    f.Cbx_Verbinder_Verbindertyp.SelectedIndex = typ
                                    DrawingFormTests.Tab(f, 1)
                                    DrawingFormTests.Tab(f, 0)
                                    Return r
                                End Function)
        Assert.Equal("0.20|200", s)
    End Sub

    <Fact>
    Public Sub InnerSupport_SlabTakesTheLargerPartialSpan()
        Dim breite = TestProgram.Run(Function(f)
                                         ' The support at 3 m splits the default 6 m span into two
                                         ' equal parts, and it is set before the tab is left so
                                         ' that the slab built then sees both.
                                         f.Tbx_System_Innenlager1.Text = "3"
                                         f.CheckBox_System_Innenlager1.Checked = True
                                         DrawingFormTests.Tab(f, 1)
                                         Dim b = {f.HbvTraeger.BetonPlatte.EffPlattenbreite, 0.0}
                                         DrawingFormTests.Tab(f, 0)
                                         ' Another concrete class builds the slab anew.
                                         f.Cbx_System_FestigkeitsklasseBeton.SelectedIndex = 1
                                         ' The slab built on leaving the tab and the one rebuilt
                                         ' by the class change must both give 750 mm.
                                         b(1) = f.HbvTraeger.BetonPlatte.EffPlattenbreite
                                         ' Class index 0 and no inner support put the defaults
                                         ' back for later tests.
                                         f.Cbx_System_FestigkeitsklasseBeton.SelectedIndex = 0
                                         f.CheckBox_System_Innenlager1.Checked = False
                                         DrawingFormTests.Tab(f, 1)
                                         DrawingFormTests.Tab(f, 0)
                                         Return b
                                     End Function)
        ' Spans of 3 m either side of the support: a quarter of 3 m, 750 mm, is below the 1 m spacing.
        Assert.Equal({750.0, 750.0}, breite)
    End Sub

    <Fact>
    Public Sub Belastung_SelfWeightHintAddsUpToTheRow()
        Dim s = TestProgram.Run(Function(f)
                                    DrawingFormTests.Tab(f, 1)
                                    ' Row 0, cell 2 is the self-weight amount that the hint's
                                    ' terms should add up to.
                                    Dim r = {f.Lbl_Belastung_Hinweis_LF1.Text, CStr(f.DataGridView_Belastung.Rows(0).Cells(2).Value)}
                                    DrawingFormTests.Tab(f, 0)
                                    Return r
                                End Function)
        ' "... = 1.750 + 0.000 + 0.132 kN/m²"
        Dim teile = s(0).Substring(s(0).LastIndexOf("="c) + 1).Replace("kN/m²", "").Split("+"c)
        Assert.Equal(s(1), teile.Sum(Function(t) Double.Parse(t)).ToString("0.00"))
    End Sub

End Class
