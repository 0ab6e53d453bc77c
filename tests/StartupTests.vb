''' <summary>Start, language menu, norm menu, New, Quit, licence check.</summary>
Public Class StartupTests

    ' TestProgram sets the working directory to src/ when it starts the program.
    Private Shared ReadOnly Property UserData As String
        Get
            ' The path is built at each call, so it follows the working directory once TestProgram
            ' has set it.
            Return IO.Path.Combine(Environment.CurrentDirectory, "userdata")
        End Get
    End Property

    ''' <summary>A text of userdata\sprachdaten.xml (row Name, column language key).</summary>
    Private Shared Function Text(name As String, language As String) As String
        Dim ds As New DataSet
        ds.ReadXml(IO.Path.Combine(UserData, "sprachdaten.xml"))
        ' Select filters the Text table by Name and (0) takes the first match, so a name missing
        ' from the file throws; the name goes into the filter between quotes as it is, so it must
        ' not hold a quote itself.
        Return ds.Tables("Text").Select("Name = '" & name & "'")(0)(language).ToString
    End Function

    <Fact>
    Public Sub Start_ShowsMainWindowInConfiguredLanguageWithTables()
        ' Every value is read on the UI thread inside Run and compared later on the test thread.
        Dim s = TestProgram.Run(Function(f) New Object() {f.Visible, f.TabControl.TabPages.Count, f.MenuItem_new.Text,
            String.Join("|", f.Cbx_System_Materialnorm.Items.Cast(Of Object)), f.Cbx_System_Festigkeitsklasse.Text,
            f.Cbx_System_FestigkeitsklasseBeton.Items.Count, String.Join("|", f.Cbx_Belastung_Normauswahl.Items.Cast(Of Object)),
            f.Kategorie.Items.Count, f.Btn_Ausdruck_Drucken.Enabled})
        Dim config As New DataSet
        config.ReadXml(IO.Path.Combine(UserData, "config.xml"))
        ' The expected texts are looked up in the language config.xml names, so the test holds for
        ' whatever language the run starts in.
        Dim language As String = config.Tables("Defaultdaten").Rows(0)("Sprache").ToString

        Assert.Equal(True, s(0))
        Assert.Equal(11, s(1))
        Assert.Equal(Text("MenuItem_new", language), s(2))
        Assert.Equal("Eurocode 5|Eurocode 5 DE|" & Text("String_Benutzerwerkstoffe", language) & "|Kerto EN 1991", s(3))
        Assert.Equal("C24", s(4))
        Assert.Equal(7, s(5))
        Assert.Equal("DIN 1055-100|SIA 260|NTC 2008|Eurocode 0", s(6))
        Assert.Equal(12, s(7))
        ' Print stays disabled because the licence prompt was answered with an empty entry.
        Assert.Equal(False, s(8))
    End Sub

    <Fact>
    Public Sub LanguageMenu_EachItemSwitchesTheTexts()
        Dim items As New Dictionary(Of String, Func(Of MainForm, ToolStripMenuItem)) From {
            {"english", Function(f) f.EnglishToolStripMenuItem}, {"french", Function(f) f.FrenshToolStripMenuItem},
            {"italian", Function(f) f.ItalianToolStripMenuItem}, {"polish", Function(f) f.PolishToolStripMenuItem},
            {"spanish", Function(f) f.SpanishToolStripMenuItem}, {"german", Function(f) f.DeutschToolStripMenuItem}}
        For Each item In items
            Dim shown = TestProgram.Run(Function(f)
                                            item.Value(f).PerformClick()
                                            ' Every text of the language, not only this label, is filled.
                                            Dim leer = From p In GetType(Sprachdaten).GetProperties() Where String.IsNullOrWhiteSpace(CStr(p.GetValue(f.Sprache))) Select p.Name
                                            Return f.Sprache.Sprache & "|" & f.Lbl_System_Stuetzweite.Text & "|" & String.Join(",", leer)
                                        End Function)
            ' The key is both the language name the program reports and the column read from
            ' sprachdaten.xml.
            Assert.Equal(item.Key & "|" & Text("Lbl_System_Stuetzweite", item.Key) & "|", shown)
        Next
    End Sub

    <Fact>
    Public Sub LanguageSwitch_UserMaterialsEntryLoadsItsClasses()
        Dim klassen = TestProgram.Run(Function(f)
                                          f.PolishToolStripMenuItem.PerformClick()
                                          ' In Polish the user-materials entry is chosen by its
                                          ' translated text, and its class list must then be just
                                          ' "C24 *".
                                          f.Cbx_System_Materialnorm.SelectedItem = f.Sprache.String_Benutzerwerkstoffe
                                          Dim k = f.Cbx_System_Festigkeitsklasse.Items.Cast(Of String).ToList()
                                          ' Material norm index 1 and the German menu put the
                                          ' program back for the later tests.
                                          f.Cbx_System_Materialnorm.SelectedIndex = 1
                                          f.DeutschToolStripMenuItem.PerformClick()
                                          Return k
                                      End Function)
        Assert.Equal({"C24 *"}, klassen)
    End Sub

    <Fact>
    Public Sub NormMenu_RestartsWithTheNormsTables()
        ' Each tuple holds the expected norm label, first material norm, concrete norm and load
        ' norm, with the menu item that picks the norm; casting the first lambda fixes the array's
        ' element type.
        Dim norms = {({"DIN 1052:2008", "DIN 1052:2008", "DIN 1045-1:2008", "DIN 1055-100"}, CType(Function(f As MainForm) f.DIN10522008ToolStripMenuItem, Func(Of MainForm, ToolStripMenuItem))),
                     ({"SIA 265:2012", "SIA 265:2012", "SIA262:2003", "SIA 260"}, Function(f As MainForm) f.SIA2652003ToolStripMenuItem),
                     ({"NTC 2008", "NTC2008", "NTC2008", "NTC 2008"}, Function(f As MainForm) f.NTC2008ToolStripMenuItem),
                     ({"Eurocode 5", "Eurocode 5", "Eurocode2", "Eurocode 0"}, Function(f As MainForm) f.Eurocode5ToolStripMenuItem)}
        For Each n In norms
            Dim old = TestProgram.Run(Function(f)
                                          ' Picking a norm restarts the program: Run returns once
                                          ' the new main window is shown, and it hands back the
                                          ' old window so the next step can see it was replaced.
                                          n.Item2(f).PerformClick()
                                          Return f
                                      End Function)
            ' The restart asks a question first, and its text is looked up in German.
            Assert.Contains(Text("Dlg_Lastwechsel", "german"), String.Join("|", TestProgram.Dialogs))
            Dim shown = TestProgram.Run(Function(f)
                                            Dim s = {f.Lbl_System_Bemessungsnorm.Text, f.Cbx_System_Materialnorm.Items(0).ToString, f.Cbx_System_Beton_Materialnorm.Text, ""}
                                            f.TabControl.SelectedIndex = 1
                                            ' The load norm is read while tab 1 is shown, and then
                                            ' the System tab is selected again.
                                            s(3) = f.Cbx_Belastung_Normauswahl.Text
                                            f.TabControl.SelectedIndex = 0
                                            ' The window in use is a new one, not the one the menu
                                            ' item was clicked in.
                                            Assert.NotSame(old, f)
                                            Return s
                                        End Function)
            Assert.Equal(n.Item1, shown)
        Next
    End Sub

    <Fact>
    Public Sub New_RestartsClean()
        Dim old = TestProgram.Run(Function(f)
                                      ' The typed span of 8 must be gone after New, which shows
                                      ' the default 6 again.
                                      f.Tbx_System_Stuetzweite.Text = "8"
                                      f.MenuItem_new.PerformClick()
                                      Return f
                                  End Function)
        Assert.Contains(Text("Dlg_Neustart", "german"), String.Join("|", TestProgram.Dialogs))
        TestProgram.Run(Sub(f)
                            Assert.NotSame(old, f)
                            Assert.Equal("6", f.Tbx_System_Stuetzweite.Text)
                        End Sub)
    End Sub

    <Fact>
    Public Sub Quit_ClosesAndWritesConfig()
        Dim config As String = IO.Path.Combine(UserData, "config.xml")
        ' config.xml is kept as bytes and written back in Finally, whatever the asserts do.
        Dim saved As Byte() = IO.File.ReadAllBytes(config)
        Try
            Dim form = TestProgram.Run(Function(f)
                                           ' The file is reduced to an empty data set, so finding
                                           ' Defaultdaten in it later shows that quitting wrote
                                           ' it.
                                           IO.File.WriteAllText(config, "<NewDataSet />")
                                           f.MenuItem_quit.PerformClick()
                                           Return f
                                       End Function)
            ' Run handed back the form of the program that quit, and that form must be disposed.
            Assert.True(form.IsDisposed)
            ' A window started by a restart menu closes out of its modal loop: the hidden windows
            ' before it then close too, the last one writing config.xml.
            Dim written As New DataSet
            ' The loop polls up to 100 times at 100 ms, about ten seconds, for the write to
            ' arrive; if it never comes, the lookup of Defaultdaten afterwards fails.
            For i As Integer = 1 To 100
                If IO.File.ReadAllText(config).Contains("Defaultdaten") Then Exit For
                Threading.Thread.Sleep(100)
            Next
            written.ReadXml(config)
            ' The saved norm may be any of these four, since earlier tests switch norms.
            Assert.Contains(written.Tables("Defaultdaten").Rows(0)("Norm").ToString, {"DIN 1052:2008", "SIA 265:2012", "Eurocode 5", "NTC:2008"})
            Assert.Equal("german", written.Tables("Defaultdaten").Rows(0)("Sprache"))
        Finally
            IO.File.WriteAllBytes(config, saved)
        End Try
    End Sub

    <Fact>
    Public Sub Licence_EmptyEntryIsRefusedAndPrintStaysDisabled()
        Dim printEnabled = TestProgram.Run(Function(f)
                                               ' PasswordInit is private and is called by
                                               ' reflection; the prompt it shows is closed by the
                                               ' dialog watcher with an empty entry.
                                               GetType(MainForm).GetMethod("PasswordInit", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f, Nothing)
                                               Return f.Btn_Ausdruck_Drucken.Enabled
                                           End Function)
        ' The prompt must be among the first eleven dialogs recorded, and the very next one must
        ' be the wrong-password message.
        Dim asked = TestProgram.Dialogs.FindIndex(Function(d) d.Contains(Text("String_PasswordDlg_1", "german")))
        Assert.InRange(asked, 0, 10)
        Assert.Contains(Text("String_WrongPassword", "german"), TestProgram.Dialogs(asked + 1))
        Assert.False(printEnabled)
    End Sub

End Class
