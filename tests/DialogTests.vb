''' <summary>The small dialogs and the user materials editor.</summary>
Public Class DialogTests

    <Fact>
    Public Sub EachDialog_OpensWithItsContent()
        ' Run passes back whatever the lambda returns; texts and language strings leave the form
        ' in one array so that the assertions run outside it.
        Dim s = TestProgram.Run(Function(f)
            Dim t As New List(Of String)
            ' The items are of different control types and are reached late-bound through
            ' PerformClick. Single requires exactly one dialog per click, and the list is cleared
            ' each time so the next click counts only its own.
            For Each c As Object In {f.Btn_EmpfehlungDurchbiegung, f.MenuItem_Info, f.Btn_update}
                c.PerformClick()
                t.Add(TestProgram.Dialogs.Single())
                TestProgram.Dialogs.Clear()
            Next
            Return New Object() {t, f.Sprache.Btn_EmpfehlungDurchbiegung, f.Sprache.Splash_Programmbezeichnung, f.Sprache.Msg_Update}
        End Function)
        Dim texte As List(Of String) = s(0)

        ' Eurocode 5 (the configured norm): table "ec" of empfehlungen.xml, label and three limits.
        Assert.Contains(CStr(s(1)), texte(0))
        Assert.Contains("l/300 - l/500", texte(0))
        Assert.Contains("l/75 - l/150", texte(0))
        Assert.Contains(CStr(s(2)), texte(1))
        ' The info dialog carries the program version.
        Assert.Contains(MainForm.Version, texte(1))
        Assert.Contains(CStr(s(3)), texte(2))
        Assert.Contains("update.htm", texte(2))
    End Sub

    <Fact>
    Public Sub UserMaterial_IsSavedAndListedInTheStrengthClassBox()
        Dim datei As String = IO.Path.Combine(Environment.CurrentDirectory, "userdata", "holzwerkstoffe.xml")
        Dim s = TestProgram.Run(Function(f)
            ' The real path comes from the running form; the backslash join matches how the
            ' program names the file.
            datei = f.UserData_Dir & "\holzwerkstoffe.xml"
            f.MenuItem_Benutzerwerkstoffe.PerformClick()
            ' The recorded dialogs are copied so that the returned list is not shared with
            ' TestProgram.Dialogs.
            Dim hinweisUndTitel As New List(Of String)(TestProgram.Dialogs)
            Return New Object() {hinweisUndTitel, f.Sprache.String_Hinweis_EigeneWerkstoffe, f.Sprache.Dlg_EigeneWerkstoffe_caption}
        End Function)
        Dim texte As List(Of String) = s(0)
        ' The hint shows, and the editor's title is the caption it is given.
        Assert.Contains(texte, Function(t) t.Contains(CStr(s(1))))
        ' A recorded dialog starts with its title followed by a line break.
        Assert.Contains(texte, Function(t) t.StartsWith(CStr(s(2)) & Environment.NewLine))

        ' The user-materials file is kept byte for byte and written back in Finally, so the added
        ' class does not outlast the test.
        Dim original As Byte() = IO.File.ReadAllBytes(datei)
        Try
            Dim klassen = TestProgram.Run(Function(f)
                ' The editor as the menu opens it, shown without waiting so the test can edit it.
                Using dlg As New Frm_UserMaterials(datei, f.Sprache.Dlg_EigeneWerkstoffe_caption, f.Sprache.Dlg_EigeneWerkstoffe_ButtonText, f.Sprache)
                    ' Show rather than ShowDialog, so the code can go on to fill the grid and
                    ' press the button itself.
                    dlg.Show()
                    Dim t As DataTable = dlg.DataGridView1.DataSource
                    ' Ten columns, with the class name first and E_Mean_t0 of 12000 eighth.
                    t.Rows.Add("H-Test", "30", "18", "0.4", "23", "2.7", "4.0", "12000", "0.67", "SW")
                    dlg.Button1.PerformClick()
                End Using
                ' Selecting another index first ensures the change event fires even if user
                ' materials were already selected, so the class list is read again from the file.
                f.Cbx_System_Materialnorm.SelectedIndex = 0
                f.Cbx_System_Materialnorm.SelectedItem = f.Sprache.String_Benutzerwerkstoffe
                Return f.Cbx_System_Festigkeitsklasse.Items.Cast(Of String).ToList()
            End Function)
            ' The list is the entry already in the file plus the new class.
            Assert.Equal({"C24 *", "H-Test"}, klassen)
        Finally
            IO.File.WriteAllBytes(datei, original)
            ' Material norm index 1 is set back for later tests.
            TestProgram.Run(Sub(f) f.Cbx_System_Materialnorm.SelectedIndex = 1)
        End Try
    End Sub

    <Fact>
    Public Sub UserMaterial_RowWithoutClassIsNeitherSavedNorListed()
        ' Both start as Nothing, so Finally restores the file only once it has actually been read.
        Dim datei As String = Nothing, original As Byte() = Nothing
        Try
            Dim klasse = TestProgram.Run(Function(f)
                datei = f.UserData_Dir & "\holzwerkstoffe.xml"
                original = IO.File.ReadAllBytes(datei)
                Using dlg As New Frm_UserMaterials(datei, "", "", f.Sprache)
                    dlg.Show()
                    ' As Mono's grid leaves it: an empty row committed, the filled-in row still open.
                    Dim t As DataTable = dlg.DataGridView1.DataSource
                    ' The save has to skip the committed empty row and still commit the row that
                    ' is open through the CurrencyManager.
                    t.Rows.Add()
                    Dim zeile = dlg.BindingContext(t)
                    zeile.AddNew()
                    CType(zeile.Current, DataRowView).Row.ItemArray = {"K-Test", "30", "18", "0.4", "23", "2.7", "4.0", "12000", "0.67", "SW"}
                    dlg.Button1.PerformClick()
                End Using
                f.Cbx_System_Materialnorm.SelectedItem = f.Sprache.String_Benutzerwerkstoffe
                f.Cbx_System_Festigkeitsklasse.SelectedItem = "K-Test"
                Return f.HbvTraeger.Holzbalken.Festigkeitsklasse & "|" & f.HbvTraeger.Holzbalken.E_Mean_t0
            End Function)
            ' Selecting the class loads its values into the beam, with 12000 taken from the saved
            ' row.
            Assert.Equal("K-Test|12000", klasse)
            Assert.DoesNotContain("<Benutzerwerkstoffe />", IO.File.ReadAllText(datei))
        Finally
            If original IsNot Nothing Then IO.File.WriteAllBytes(datei, original)
            TestProgram.Run(Sub(f) f.Cbx_System_Materialnorm.SelectedIndex = 1)
        End Try
    End Sub

End Class
