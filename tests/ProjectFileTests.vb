''' <summary>Project files (Save/Open) and the load grid (delete button, categories).</summary>
Public Class ProjectFileTests
    Implements IDisposable

    ''' <summary>Other tests expect the program as it starts: File > New after each test here.</summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        ' New restarts the program, and Run returns only once the new main window is shown, so the
        ' next test starts from the default inputs and not from the spans and loads typed here.
        TestProgram.Run(Sub(f) f.MenuItem_new.PerformClick())
    End Sub

    ''' <summary>Two spans (inner support at 3.5 m of 7.5 m) with a uniform, a point and a block
    ''' load entered in the load grid, committed by leaving the load tab.</summary>
    Private Shared Sub ZweifeldMitDreiLasten(f As MainForm)
        ' Tab 0 is the System tab and tab 1 the load grid; the span and the inner support are
        ' typed before the load tab is entered.
        f.TabControl.SelectedIndex = 0
        f.Tbx_System_Stuetzweite.Text = "7.500"
        f.CheckBox_System_Innenlager1.Checked = True
        f.Tbx_System_Innenlager1.Text = "3.500"
        ' With the list cleared, the grid alone supplies the load cases when the tab is left: the
        ' self-weight row plus the three rows added below, four in all.
        f.HbvTraeger.Lastfaelle.Clear()
        f.TabControl.SelectedIndex = 1
        ' Every row gets the same category, Items(1), together with the psi values 0.7, 0.5 and
        ' 0.3 that the Category test reads back for that category.
        Dim kat As Object = f.Kategorie.Items(1)
        ' Cells in order: case number, load type, amount, position and length (blank for a uniform
        ' load), load duration, category, three psi values and origin text; numbering starts at 2
        ' because row 0 is the self-weight, case 1.
        f.DataGridView_Belastung.Rows.Add(2, f.Sprache.String_Gleichlast, "1.50", "", "", f.Sprache.String_mittel, kat, 0.7, 0.5, 0.3, "Nutzlast")
        f.DataGridView_Belastung.Rows.Add(3, f.Sprache.String_Einzellast, "2.00", "2.000", "", f.Sprache.String_kurz, kat, 0.7, 0.5, 0.3, "Einzel")
        f.DataGridView_Belastung.Rows.Add(4, f.Sprache.String_Blocklast, "3.00", "1.000", "2.500", f.Sprache.String_lang, kat, 0.7, 0.5, 0.3, "Block")
        f.TabControl.SelectedIndex = 0
    End Sub

    ''' <summary>Three uniform loads (2, 3 and 4 kN/m²) typed below the self-weight row; the
    ''' load grid has the focus.</summary>
    Private Shared Function DreiGleichlasten(f As MainForm) As DataGridView
        f.TabControl.SelectedIndex = 1
        Dim grid As DataGridView = f.DataGridView_Belastung
        For Each betrag In {"2.00", "3.00", "4.00"}
            ' The case number is left as Nothing; the rows take indexes 1 to 3 under the
            ' self-weight row, and the delete tests pick rows by those indexes.
            grid.Rows.Add(Nothing, f.Sprache.String_Gleichlast, betrag, "", "", f.Sprache.String_mittel, f.Kategorie.Items(1), 0.7, 0.5, 0.3, "")
        Next
        ' Where the focus sits matters to the delete tests: one moves it to the delete button
        ' before clicking, the other clicks while the grid keeps it.
        grid.Focus()
        Return grid
    End Function

    Private Shared Function Lasten(f As MainForm) As String
        ' One entry per load case, with fields joined by commas and cases by semicolons, so the
        ' number of semicolon parts counts the cases and two states compare as plain strings.
        Return String.Join(";", From lf In f.HbvTraeger.Lastfaelle Select String.Join(",", lf.LastfallNummer, lf.Lastart, lf.Betrag, lf.Position, lf.Laenge, lf.KLED, lf.Lastkategorie, lf.psi0, lf.Herkunft))
    End Function

    Private Shared Function Datei(name As String) As String
        Dim file As String = IO.Path.Combine(IO.Path.GetTempPath(), name)
        ' Any file left by an earlier run is removed, so the later Open reads only what this test
        ' saved; File.Delete does not throw when the file is absent.
        IO.File.Delete(file)
        Return file
    End Function

    <Fact>
    Public Sub Save_ThenOpen_RestoresEveryTabsInput()
        Dim file As String = Datei("h_zweifeld.hbv")
        Dim s = TestProgram.Run(Function(f)
            ZweifeldMitDreiLasten(f)
            ' The inputs set from here to the project name sit on several tabs, so the final
            ' comparison covers more than the System tab.
            f.Cbx_Verbinderanordnung_OptiBereiche.SelectedIndex = 2
            f.NumUp02.Value = 240
            f.Tbx_Stuetzbewehrung_As1.Text = "3.50"
            f.Tbx_Stb_StababstandQuer.Text = "12"
            f.ImageCmbAufbauten.SelectedIndex = 3
            f.Cbx_BS_Dauer.SelectedIndex = 1
            f.Tbx_Ausdruck_Projekt.Text = "Projekt H"
            Dim vorher As String = Lasten(f)
            ' The dialog watcher clicks the save dialog's own OK button, and that is how this
            ' preset file name is taken.
            f.SaveFileDlg.FileName = file
            f.MenuItem_save.PerformClick()

            ' Another project on screen, then the saved one opened again.
            f.Tbx_System_Stuetzweite.Text = "5.000"
            f.CheckBox_System_Innenlager1.Checked = False
            f.HbvTraeger.Lastfaelle.Clear()
            f.Cbx_Verbinderanordnung_OptiBereiche.SelectedIndex = 4
            f.NumUp02.Value = 100
            f.Tbx_Stuetzbewehrung_As1.Text = "0"
            f.Tbx_Stb_StababstandQuer.Text = "15"
            f.ImageCmbAufbauten.SelectedIndex = 0
            f.Cbx_BS_Dauer.SelectedIndex = 0
            f.Tbx_Ausdruck_Projekt.Text = ""
            ' Dippelbaum and the fire-protection distribution are switched on here, so reading
            ' Rechteckquerschnitt and Gleichverteilung back as True shows that Open set them
            ' again.
            f.RadioBtn_System_Dippelbaum.Checked = True
            f.RadioButton_Verbinder_Brandschutzverteilung.Checked = True
            f.OpenFileDlg.FileName = file
            f.MenuItem_open.PerformClick()
            ' s(0) and s(1) are the load strings before Save and after Open; the remaining values
            ' are compared as one array.
            Return New Object() {vorher, Lasten(f), f.Tbx_System_Stuetzweite.Text, f.HbvTraeger.Stuetzweite,
                f.HbvTraeger.InnenLager1.Lager_Existiert, f.HbvTraeger.InnenLager1.LagerPosition,
                f.HbvTraeger.OptBereiche, f.NumUp02.Value, f.Tbx_Stuetzbewehrung_As1.Text, f.Tbx_Stb_StababstandQuer.Text,
                f.ImageCmbAufbauten.SelectedIndex, f.HbvTraeger.Feuerwiderstand, f.Tbx_Ausdruck_Projekt.Text, f.RadioBtn_System_Rechteckquerschnitt.Checked,
                f.HbvTraeger.Holzbalken.IsDippelbaum, f.RadioButton_Verbinder_Gleichverteilung.Checked, f.HbvTraeger.Schubfuge.VerbinderBrandschutzOptimiert}
        End Function)

        ' Four cases: the self-weight and the three grid rows.
        Assert.Equal(4, CStr(s(0)).Split(";"c).Length)
        Assert.Equal(s(0), s(1))
        ' The span comes back as the text "7.500" and as 7500 in the model, with the support at
        ' 3500; the optimisation box at index 2 is held as OptBereiche 4, the duration at index 1
        ' as Feuerwiderstand 60, and the typed "12" is shown as "12.0".
        Assert.Equal(New Object() {"7.500", 7500.0!, True, 3500.0, 4, 240D, "3.50", "12.0", 3, 60, "Projekt H", True, False, True, False}, s.Skip(2).ToArray())
    End Sub

    <Fact>
    Public Sub Open_FileOfAnotherNorm_IsRefused()
        Dim file As String = Datei("h_norm.hbv")
        Dim s = TestProgram.Run(Function(f)
            f.TabControl.SelectedIndex = 0
            f.SaveFileDlg.FileName = file
            f.MenuItem_save.PerformClick()
            Dim ds As New DataSet
            ds.ReadXml(file)
            ' The saved file is edited outside the program: its norm entry becomes SIA_265, and
            ' its span becomes 9999 so that any partial take-over of the file would show.
            ds.Tables("metadata").Rows(0)("timberconstructioncode") = Enums.Bemessungsnormen.SIA_265.ToString
            ds.Tables("geometry").Rows(0)("stuetzweite") = "9999"
            ds.WriteXml(file)
            Dim vorher As String = f.Tbx_System_Stuetzweite.Text
            f.OpenFileDlg.FileName = file
            f.MenuItem_open.PerformClick()
            ' The expected message is EM_OpenNorm, a line break and the file's norm name;
            ' FlagInitialized must still be True after the refused Open.
            Return New Object() {TestProgram.Dialogs.Last, f.Sprache.EM_OpenNorm & MainForm.nl & "SIA_265", vorher, f.Tbx_System_Stuetzweite.Text, f.FlagInitialized}
        End Function)

        Assert.Contains(CStr(s(1)), CStr(s(0)))
        ' The span text has not changed, so nothing from the refused file, not even the 9999 span,
        ' was taken over.
        Assert.Equal(s(2), s(3))
        Assert.Equal(True, s(4))
    End Sub

    <Fact>
    Public Sub Open_LoadRowThatIsNoNumber_IsReported()
        Dim file As String = Datei("h_last.hbv")
        Dim s = TestProgram.Run(Function(f)
            ZweifeldMitDreiLasten(f)
            f.SaveFileDlg.FileName = file
            f.MenuItem_save.PerformClick()
            Dim ds As New DataSet
            ds.ReadXml(file)
            ' Row 2 of the loadingcase table gets an amount that is no number; afterwards two load
            ' cases remain, as many as the rows before it.
            ds.Tables("loadingcase").Rows(2)("betrag") = "x"
            ds.WriteXml(file)
            f.OpenFileDlg.FileName = file
            f.MenuItem_open.PerformClick()
            Return New Object() {TestProgram.Dialogs.Last, f.Sprache.EM_LoadingFileFailed, f.HbvTraeger.Lastfaelle.Count}
        End Function)

        Assert.Contains(CStr(s(1)), CStr(s(0)))
        Assert.Equal(2, s(2))
    End Sub

    <Fact>
    Public Sub DeleteRow_RemovesTheLoadButNeverTheSelfWeight()
        Dim s = TestProgram.Run(Function(f)
            ZweifeldMitDreiLasten(f)
            f.TabControl.SelectedIndex = 1
            Dim grid As DataGridView = f.DataGridView_Belastung
            ' Row 0 is the self-weight row: clicking delete on it must leave all four cases, which
            ' the count after this click checks.
            grid.CurrentCell = grid.Rows(0).Cells(2)
            f.btn_Belastung_ZeileLoeschen.PerformClick()
            Dim nachZeile0 As String = Lasten(f)
            ' After the first click the point load is still at row 2; deleting it leaves the
            ' self-weight, the uniform load and the block load.
            grid.CurrentCell = grid.Rows(2).Cells(2)
            f.btn_Belastung_ZeileLoeschen.PerformClick()
            ' Case numbers as the grid shows them: the block load typed as 4 is renumbered to 3,
            ' so the numbers run 1, 2, 3 without a gap.
            Dim nummern As String = String.Join(",", From r As DataGridViewRow In grid.Rows Where Not r.IsNewRow Select r.Cells(0).Value)
            f.TabControl.SelectedIndex = 0
            Return New Object() {nachZeile0, Lasten(f), nummern}
        End Function)

        Assert.Equal(4, CStr(s(0)).Split(";"c).Length)
        ' Only the case number and the load type of each case are compared.
        Assert.Equal({"1,Gleichlast", "2,Gleichlast", "3,Blocklast"}, From l In CStr(s(1)).Split(";"c) Select String.Join(",", l.Split(","c).Take(2)))
        Assert.Equal("1,2,3", s(2))
    End Sub

    <Fact>
    Public Sub Category_GivesTheRowItsPsiForTheQuasiPermanentCombination()
        Dim s = TestProgram.Run(Function(f)
            f.TabControl.SelectedIndex = 1
            Dim grid As DataGridView = f.DataGridView_Belastung
            ' The row is added without a category or psi values; setting the category cell
            ' afterwards must fill cells 7 to 9.
            Dim zeile = grid.Rows(grid.Rows.Add(2, f.Sprache.String_Gleichlast, "3.00", "", "", f.Sprache.String_mittel, Nothing, Nothing, Nothing, Nothing, "Nutzlast"))
            zeile.Cells(6).Value = f.Kategorie.Items(1)
            Dim psi As String = String.Join(";", zeile.Cells(7).Value, zeile.Cells(8).Value, zeile.Cells(9).Value)
            f.TabControl.SelectedIndex = 0
            ' After the calculation, the governing quasi-permanent combination must be named as
            ' psi2 times case 2, e.g. "0.3*LF2", written with the decimal mark of the current
            ' culture as Single.ToString gives it.
            f.HbvTraeger.Berechnung()
            Return New Object() {psi, 0.3F.ToString & "*LF2", f.HbvTraeger.LFK_GGT_perm.MassgebendeKombination.Name}
        End Function)

        Assert.Equal("0.7;0.5;0.3", s(0))
        Assert.Equal(s(1), s(2))
    End Sub

    <Fact>
    Public Sub DeleteRow_SelectedByTheUser_LeavesTheOtherRowsAsTyped()
        Dim s = TestProgram.Run(Function(f)
            Dim grid As DataGridView = DreiGleichlasten(f)
            ' Row 2 is the 3.00 row; the focus moves to the button before the click, as with a
            ' user's click, and only that row may go.
            grid.CurrentCell = grid.Rows(2).Cells(2)
            f.btn_Belastung_ZeileLoeschen.Focus()
            f.btn_Belastung_ZeileLoeschen.PerformClick()
            ' Skip 1 leaves out the self-weight row, and Where leaves out the grid's new-row line.
            Return String.Join(";", From r As DataGridViewRow In grid.Rows Where Not r.IsNewRow Skip 1 Select r.Cells(2).Value)
        End Function)

        Assert.Equal("2.00;4.00", s)
    End Sub

    <Fact>
    Public Sub DeleteRow_TheLastLoad_TabThenMovesOnARowThatExists()
        Dim s = TestProgram.Run(Function(f)
            Dim grid As DataGridView = DreiGleichlasten(f)
            ' Row 3 holds the last load, 4.00; once it is deleted, rows 0 to 2 and the new-row
            ' line remain.
            grid.CurrentCell = grid.Rows(3).Cells(0)
            f.btn_Belastung_ZeileLoeschen.PerformClick()
            grid.Focus()
            ' The Tab key as the grid takes it from the message loop.
            GetType(DataGridView).GetMethod("ProcessDialogKey", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(grid, New Object() {Keys.Tab})
            Return String.Join(";", grid.CurrentCellAddress.Y, String.Join(",", From r As DataGridViewRow In grid.Rows Where Not r.IsNewRow Skip 1 Select r.Cells(2).Value))
        End Function)

        ' The Tab lands on Y 3, the new-row line right after the two remaining loads at rows 1 and
        ' 2.
        Assert.Equal("3;2.00,3.00", s)
    End Sub

End Class
