''' <summary>Jobs of issue B: start, language menu, norm menu, New, Quit, licence check.</summary>
Public Class StartupTests

    ' TestProgram sets the working directory to src/ when it starts the program.
    Private Shared ReadOnly Property UserData As String
        Get
            Return IO.Path.Combine(Environment.CurrentDirectory, "userdata")
        End Get
    End Property

    ''' <summary>A text of userdata\sprachdaten.xml (row Name, column language key).</summary>
    Private Shared Function Text(name As String, language As String) As String
        Dim ds As New DataSet
        ds.ReadXml(IO.Path.Combine(UserData, "sprachdaten.xml"))
        Return ds.Tables("Text").Select("Name = '" & name & "'")(0)(language).ToString
    End Function

    <Fact>
    Public Sub Start_ShowsMainWindowInConfiguredLanguageWithTables()
        Dim s = TestProgram.Run(Function(f) New Object() {f.Visible, f.TabControl.TabPages.Count, f.MenuItem_new.Text,
            String.Join("|", f.Cbx_System_Materialnorm.Items.Cast(Of Object)), f.Cbx_System_Festigkeitsklasse.Text,
            f.Cbx_System_FestigkeitsklasseBeton.Items.Count, String.Join("|", f.Cbx_Belastung_Normauswahl.Items.Cast(Of Object)),
            f.Kategorie.Items.Count, f.Btn_Ausdruck_Drucken.Enabled})
        Dim config As New DataSet
        config.ReadXml(IO.Path.Combine(UserData, "config.xml"))
        Dim language As String = config.Tables("Defaultdaten").Rows(0)("Sprache").ToString

        Assert.Equal(True, s(0))
        Assert.Equal(11, s(1))
        Assert.Equal(Text("MenuItem_new", language), s(2))
        Assert.Equal("Eurocode 5|Eurocode 5 DE|" & Text("String_Benutzerwerkstoffe", language) & "|Kerto EN 1991", s(3))
        Assert.Equal("C24", s(4))
        Assert.Equal(7, s(5))
        Assert.Equal("DIN 1055-100|SIA 260|NTC 2008|Eurocode 0", s(6))
        Assert.Equal(12, s(7))
        Assert.Equal(False, s(8))
    End Sub

End Class
