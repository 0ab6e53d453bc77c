Imports System.IO
Imports System.Linq
Imports System.Reflection

''' <summary>The Ausgabe tab: report, construction sketch, company logo, page header, print lists.</summary>
Public Class AusgabeTests
    Implements IDisposable

    Private Shared Answering As Timer

    ' Leaves no dialog answer or file-dialog timer to the next test, and the program on its first tab.
    Public Sub Dispose() Implements IDisposable.Dispose
        TestProgram.DialogAnswer = DialogResult.OK
        TestProgram.Run(
            Sub(F)
                Answering?.Dispose()
                Show(F, F.TabPage_System)
            End Sub)
    End Sub

    ' Report on the example the program starts with: the pictures of the visited tabs, the ULS
    ' print list, the vibration check (run) and the impact-sound check each when its box is
    ' checked; header (page x of n) and footer (company text) on every page.
    <Fact>
    Public Sub Report_HasTheChosenElementsAndHeaderAndFooterOnEveryPage()
        TestProgram.DialogAnswer = DialogResult.Cancel ' the print dialog: print nothing
        Dim Plain As List(Of Bitmap) = Report(False, False, False)
        Dim NoVibration As Integer = Ink(Report(True, False, True))
        Dim NoSound As Integer = Ink(Report(True, True, False))
        Dim WithList As List(Of Bitmap) = Report(True, True, True)
        Assert.True(Ink(WithList) > NoVibration, "vibration")
        Assert.True(Ink(WithList) > NoSound, "impact sound")
        Assert.True(Plain.Count >= 2, Plain.Count & " pages")
        Assert.True(WithList.Count > Plain.Count, WithList.Count & " pages")
        For Each Page As Bitmap In WithList
            Assert.True(Ink(Page, 0, 0.08) > 0, "header")
            Assert.True(Ink(Page, 0.1, 0.9) > 0, "body")
            Assert.True(Ink(Page, 0.92, 1) > 0, "footer")
        Next
    End Sub

    ' Konstruktionsskizze button: one A3 landscape page with the connector layout under the title block.
    <Fact>
    Public Sub Sketch_IsOneA3LandscapePageWithTheConnectorLayout()
        TestProgram.DialogAnswer = DialogResult.Cancel
        Dim Pdf As String = TempFile(".pdf")
        TestProgram.Run(
            Sub(F)
                Show(F, F.TabPage_Verbinderanordnung)
                Show(F, F.TabPage_Ausgabe)
                F.Btn_Export_Dxf.PerformClick()
                F.PlanPlot.ExportToPdf(Pdf)
            End Sub)
        Assert.Contains("Pages:           1", PdfInfo(Pdf))
        Assert.Contains("1190.88 x 841.68 pts (A3)", PdfInfo(Pdf))
        Dim Page As Bitmap = Pages(Pdf).Single()
        Assert.True(Ink(Page, 0, 0.06) > 0, "title block")
        Assert.True(Ink(Page, 0.15, 0.35) > 1000, "connector layout")
    End Sub

    <Fact>
    Public Sub CompanyLogo_IsShownAndItsPathStoredInConfig()
        Dim Logo As String = TempFile(".bmp")
        Using Bmp As New Bitmap(40, 20)
            Bmp.Save(Logo, Imaging.ImageFormat.Bmp)
        End Using
        Dim Config As String = Path.Combine("userdata", "config.xml")
        Dim Before As String = File.ReadAllText(Config)
        Try
            TestProgram.Run(
                Sub(F)
                    ' The program keeps the path in its config table and writes that table again later
                    ' (Quit, restarts): the old path goes back there too.
                    Dim Row As DataRow = CType(GetType(MainForm).GetField("Configs", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(F), DataSet).Tables(0).Rows(0)
                    Dim Old As Object = Row("logo_path")
                    Try
                        Show(F, F.TabPage_Ausgabe)
                        AnswerFileDialog(Logo)
                        F.Btn_Ausgabe_LogoLaden.PerformClick()
                        Assert.Same(F.Firmenlogo, F.PictureBox_Firmenlogo.Image)
                        Assert.Equal(40, F.Firmenlogo.Width)
                    Finally
                        Row("logo_path") = Old
                    End Try
                End Sub)
            Assert.Contains("<logo_path>" & Logo & "</logo_path>", File.ReadAllText(Config))
        Finally
            File.WriteAllText(Config, Before)
        End Try
    End Sub

    <Fact>
    Public Sub PageHeader_SavedAsRtfAndLoadedBack()
        Dim Rtf As String = TempFile(".rtf")
        TestProgram.Run(
            Sub(F)
                Show(F, F.TabPage_Ausgabe)
                F.RichTextBox_Seitenkopf.Text = "Ingenieurbüro Muster, Holzweg 1"
                AnswerFileDialog(Rtf)
                F.Btn_Ausdruck_SeitenkopfSpeichern.PerformClick()
                F.RichTextBox_Seitenkopf.Clear()
                AnswerFileDialog(Rtf)
                F.Btn_Ausdruck_SeitenkopfLaden.PerformClick()
                Assert.Equal("Ingenieurbüro Muster, Holzweg 1", F.RichTextBox_Seitenkopf.Text.TrimEnd())
            End Sub)
        Assert.StartsWith("{\rtf", File.ReadAllText(Rtf))
    End Sub

    <Fact>
    Public Sub PrintLists_AreClearedWithTheirEntries()
        TestProgram.Run(
            Sub(F)
                Show(F, F.TabPage_Ausgabe)
                F.ListViewPrintGZT.Items.Add("GZT")
                F.PrintElementeGZT.Add(New PrintingImage(New Bitmap(10, 10)))
                F.ListViewPrintGGT.Items.Add("GGT")
                F.PrintElementeGGT.Add(New PrintingImage(New Bitmap(10, 10)))
                F.Btn_RemovePrintElementsGZT.PerformClick()
                Assert.Empty(F.PrintElementeGZT)
                Assert.Equal(0, F.ListViewPrintGZT.Items.Count)
                Assert.Single(F.PrintElementeGGT)
                F.Btn_RemovePrintElementsGGT.PerformClick()
                Assert.Empty(F.PrintElementeGGT)
                Assert.Equal(0, F.ListViewPrintGGT.Items.Count)
            End Sub)
    End Sub

    ''' <summary>The report's pages (via its PDF), with or without the ULS print list and the checks.</summary>
    Private Function Report(ByVal Gzt As Boolean, ByVal Schwingung As Boolean, ByVal Schall As Boolean) As List(Of Bitmap)
        Dim Pdf As String = TempFile(".pdf")
        TestProgram.Run(
            Sub(F)
                Show(F, F.TabPage_System)
                Show(F, F.TabPage_Tragfaehigkeit)
                If F.PrintElementeGZT.Count = 0 Then F.Btn_Tragfaehigkeit_InDruckliste.PerformClick()
                Show(F, F.TabPage_Gebrauchstauglichkeit)
                F.Btn_Schwingungsnachweis.PerformClick()
                Show(F, F.TabPage_Ausgabe)
                F.RichTextBox_Seitenkopf.Text = "Ingenieurbüro Muster"
                F.CheckBox_Druck_DrucklisteGZT.Checked = Gzt
                F.CheckBox_SchwingungDrucken.Checked = Schwingung
                F.CheckBox_SchallschutzDrucken.Checked = Schall
                Call New Ausdruck(F).PrintToPaper()
                F.PrintSystem.ExportToPdf(Pdf)
            End Sub)
        Return Pages(Pdf)
    End Function

    ''' <summary>Goes to Tab one tab at a time, as the program allows, painting each on the way.</summary>
    Private Shared Sub Show(ByVal F As MainForm, ByVal Tab As TabPage)
        Dim Index As Integer = F.TabControl.TabPages.IndexOf(Tab)
        Do Until F.TabControl.SelectedIndex = Index
            F.TabControl.SelectedIndex += Math.Sign(Index - F.TabControl.SelectedIndex)
            F.TabControl.SelectedTab.Refresh()
            Application.DoEvents()
        Loop
    End Sub

    ''' <summary>
    ''' Answers the program's next file dialog with FileName (typed, then Open/Save pressed). Until
    ''' then the watcher leaves windows open (DialogAnswer None) and message boxes get OK here.
    ''' </summary>
    Friend Shared Sub AnswerFileDialog(ByVal FileName As String)
        TestProgram.DialogAnswer = DialogResult.None
        Dim T As New Timer With {.Interval = 50}
        Answering = T
        AddHandler T.Tick,
            Sub()
                For Each F As Form In Application.OpenForms.Cast(Of Form).Where(Function(W) W.Visible AndAlso W.Modal).ToList()
                    Dim Box As ComboBox = All(F).OfType(Of ComboBox).FirstOrDefault(Function(C) C.GetType() Is GetType(ComboBox) AndAlso C.DropDownStyle = ComboBoxStyle.DropDown)
                    If Box Is Nothing OrElse F.AcceptButton Is Nothing Then
                        F.DialogResult = DialogResult.OK
                    Else
                        T.Dispose()
                        TestProgram.DialogAnswer = DialogResult.OK
                        Box.Text = FileName
                        F.AcceptButton.PerformClick()
                    End If
                Next
            End Sub
        T.Start()
    End Sub

    Private Shared Function All(ByVal C As Control) As IEnumerable(Of Control)
        Return {C}.Concat(C.Controls.Cast(Of Control).SelectMany(Function(K) All(K)))
    End Function

    Private Shared Function TempFile(ByVal Ext As String) As String
        Return Path.Combine(Path.GetTempPath(), "hbv-" & Guid.NewGuid().ToString("N") & Ext)
    End Function

    Private Shared Function Tool(ByVal Name As String, ByVal Args As String) As String
        Using P As Process = Process.Start(New ProcessStartInfo(Name, Args) With {.UseShellExecute = False, .RedirectStandardOutput = True})
            Assert.True(P.WaitForExit(60000), Name & " did not end")
            Dim Output As String = P.StandardOutput.ReadToEnd()
            Assert.Equal(0, P.ExitCode)
            Return Output
        End Using
    End Function

    Private Shared Function PdfInfo(ByVal Pdf As String) As String
        Return Tool("pdfinfo", Pdf)
    End Function

    ''' <summary>The PDF's pages as pdftoppm renders them.</summary>
    Private Shared Function Pages(ByVal Pdf As String) As List(Of Bitmap)
        Tool("pdftoppm", "-r 60 -png " & Pdf & " " & Pdf)
        Return Directory.GetFiles(Path.GetDirectoryName(Pdf), Path.GetFileName(Pdf) & "-*.png").OrderBy(Function(P) P).
            Select(Function(P) New Bitmap(P)).ToList()
    End Function

    ''' <summary>Dark pixels in the bodies of all pages.</summary>
    Private Shared Function Ink(ByVal Pages As List(Of Bitmap)) As Integer
        Return Pages.Sum(Function(P) Ink(P, 0.1, 0.9))
    End Function

    ''' <summary>Dark pixels between the fractions From and Till of the page height.</summary>
    Private Shared Function Ink(ByVal Page As Bitmap, ByVal From As Double, ByVal Till As Double) As Integer
        Dim N As Integer
        For Y As Integer = CInt(From * Page.Height) To CInt(Till * Page.Height) - 1
            For X As Integer = 0 To Page.Width - 1
                If Page.GetPixel(X, Y).GetBrightness() < 0.8 Then N += 1
            Next
        Next
        Return N
    End Function

End Class
