Imports System.Math
Imports System.Linq
Imports System.Reflection

''' <summary>
''' Fire, reinforced-concrete, vibration and impact-sound checks, run on the started program.
''' </summary>
Public Class ChecksTests

    ' Worked example: the program's beam with g = 3 kN/m² permanent as its only load.
    Private Shared Sub Beispiel(f As MainForm)
        Dim hbv = f.HbvTraeger
        hbv.Lastfaelle.Clear()
        hbv.Lastfaelle.Add(New Gleichlast(1, 3, False, Enums.KLED.staendig, 0, 1, 1, 1, "g", hbv.Stuetzweite, hbv.BalkenAchsAbstand))
        hbv.Berechnung()
    End Sub

    Private Shared Sub Aufruf(f As MainForm, name As String, ParamArray args() As Object)
        GetType(MainForm).GetMethod(name, BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(f, args)
    End Sub

    ' Raises Click through the wiring even while the button's tab is not shown.
    Private Shared Sub Klick(b As Button)
        GetType(Button).GetMethod("OnClick", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(b, {EventArgs.Empty})
    End Sub

    ' Mono's file dialog reports OK only through its own Save/Open button: press it, then let the
    ' watcher answer the rest.
    Private Shared Sub MitDateidialog(aktion As Action)
        Dim t As New Timer With {.Interval = 20}
        AddHandler t.Tick, Sub()
                               For Each d As Form In Application.OpenForms
                                   For Each b In d.Controls.OfType(Of Button)()
                                       If d.Modal AndAlso (b.Text = "Save" OrElse b.Text = "Open") Then
                                           t.Stop()
                                           TestProgram.DialogAnswer = DialogResult.OK
                                           b.PerformClick()
                                           Return
                                       End If
                                   Next
                               Next
                           End Sub
        TestProgram.DialogAnswer = DialogResult.None
        t.Start()
        Try
            aktion()
        Finally
            t.Stop()
            TestProgram.DialogAnswer = DialogResult.OK
        End Try
    End Sub

    Private Shared Function Gruen(img As Image) As Boolean
        Dim c = CType(img, Bitmap).GetPixel(img.Width \ 2, img.Height \ 2)
        Return c.G > c.R
    End Function

    <Fact>
    Public Sub BrandschutzFuer30und60Minuten()
        TestProgram.Run(
            Sub(f)
                Beispiel(f)
                Dim hbv = f.HbvTraeger
                Dim q = hbv.LFK_Tragfaehigkeit.MassgebendeKombinationHolz_Querkraft
                Dim t0 = q.Schnittgroessen_t0
                Dim eta As New List(Of Double)
                For Each t In {30, 60}
                    f.Cbx_BS_Dauer.Text = t.ToString
                    Klick(f.Btn_BS_Nachweis_fuehren)
                    Assert.Equal(t, hbv.Feuerwiderstand)
                    ' Residual section b - 2d by h - d, d = rate · t; fire load 0.65 × the shear combination.
                    Dim d = ParseDbl(f.Lbl_BS_Abbrandrate.Text) * t
                    Dim b = hbv.Holzbalken.Balkenbreite - 2 * d, h = hbv.Holzbalken.Balkenhoehe - d
                    Dim M = CDbl(0.65!) * t0(100).Moment_Holz
                    Assert.Equal(M / (b * h ^ 2 / 6), hbv.Sigma_M_unten_Bs(100), 6)
                    Assert.Equal(CDbl(0.65!) * t0(100).Normalkraft_Holz / (b * h), hbv.Sigma_N_Bs(100), 6)
                    eta.Add(f.EtaPanel_BS_Randspannung.Value)
                    Assert.Equal(CInt(Max(Feldoperationen.Feldmaximum(hbv.Eta_Rand_oben_Bs), Feldoperationen.Feldmaximum(hbv.Eta_Rand_unten_Bs)) * 100), CInt(eta.Last))
                Next
                Assert.True(eta(1) > eta(0))
                Assert.True(f.FlagBS_made)
                Assert.NotNull(f.print_Schubdeckung_BS)
                ' The drawing put the beam back as it found it.
                Assert.Same(t0, q.Schnittgroessen_t0)

                ' A duration that is no number is refused with the program's message.
                f.Cbx_BS_Dauer.Text = "x"
                Aufruf(f, "Cbx_BS_Dauer_Validating", f.Cbx_BS_Dauer, New ComponentModel.CancelEventArgs)
                Assert.Contains(f.Sprache.EM_NotNumeric, String.Join(vbLf, TestProgram.Dialogs))
                Assert.Equal(60, hbv.Feuerwiderstand)

                ' 90 minutes char the 120 mm beam through (2 · 0.8 · 90 > 120): no strength is left
                ' and the shear check fails.
                f.Cbx_BS_Dauer.Text = "90"
                Klick(f.Btn_BS_Nachweis_fuehren)
                Assert.Equal("0.00", f.Lbl_BS_fm_d_fi.Text)
                Assert.True(f.EtaPanel_BS_Schubspannung.Value > 100)
                f.Cbx_BS_Dauer.Text = "30"
            End Sub)
    End Sub

    <Fact>
    Public Sub StahlbetonMitZweiStabdurchmessern()
        TestProgram.Run(
            Sub(f)
                Beispiel(f)
                f.Tbx_Stb_StababstandLaengs.Text = "15"
                f.Tbx_Stb_StababstandQuer.Text = "30"
                f.Cbx_Stb_StabdurchmesserQuer.Text = "6"
                f.Cbx_Stb_StabdurchmesserLaengs.Text = "10"
                Aufruf(f, "TabPage_Stahlbeton_Enter", f, EventArgs.Empty)
                ' π·10²/4 every 150 mm and π·6²/4 every 300 mm, in cm²/m.
                Assert.Equal("5.24", f.Tbx_Stb_vorhLaengsbewehrung.Text.Replace(",", "."))
                Assert.Equal("0.94", f.Tbx_Stb_vorhQuerbewehrung.Text.Replace(",", "."))
                ' Design point: the largest sagging slab moment of the governing combination.
                Dim k = f.HbvTraeger.LFK_Tragfaehigkeit.MassgebendeKombinationBeton
                Dim z = k.Schnittgroessen_t0(0)
                For i = 0 To 200
                    If k.Schnittgroessen_t0(i).Moment_Beton > z.Moment_Beton Then z = k.Schnittgroessen_t0(i)
                    If k.Schnittgroessen_too(i).Moment_Beton > z.Moment_Beton Then z = k.Schnittgroessen_too(i)
                Next
                Dim p = f.HbvTraeger.BetonPlatte
                Assert.Equal(k.Name, f.Lbl_Stahlbeton_MaszgLKStb.Text)
                Assert.Equal(z.Moment_Beton / 1000000.0, ParseDbl(f.Lbl_Stb_Med.Text), 2)
                Assert.Equal((z.Moment_Beton - z.Normalkraft_Beton * p.zs) / (p.EffPlattenbreite * p.StatischeHoehe ^ 2 * p.fcd), ParseDbl(f.Tbx_Stb_MuehEds.Text), 3)
                Assert.Equal(ParseDbl(f.Tbx_ErfAs.Text) <= 5.24, Gruen(f.Lbl_StahlbetonSmileyLaengsbewehrung.Image))

                f.Cbx_Stb_StabdurchmesserLaengs.Text = "14"
                Assert.Equal("10.26", f.Tbx_Stb_vorhLaengsbewehrung.Text.Replace(",", "."))
                Assert.Equal(14.0, f.HbvTraeger.BetonPlatte.Stabdurchmesser_laengs)
            End Sub)
    End Sub

    <Fact>
    Public Sub StahlbetonplatteUnterDruck()
        ' Slab 1000 x 70, d = 45, C20/25: N = -20 kN, M = 5 kNm. Rectangular block by hand:
        ' μ = (M + |N|·zs)/(b·d²·fcd) = 0.227, ω = 0.26, As = (ω·b·d·fcd - |N|)/fyd ≈ 260 mm².
        Dim b As New StbBem(1000, 70, 20, 45)
        b.MEd = 5000000.0
        b.NEd = -20000.0
        b.Berechnen_EC2()
        Assert.InRange(b.As1, 240.0, 280.0)
        ' M = 1 kNm, the usual slab in a composite beam: μ = 0.052, ω = 0.054, As ≈ 17 mm².
        b = New StbBem(1000, 70, 20, 45)
        b.MEd = 1000000.0
        b.NEd = -20000.0
        b.Berechnen_EC2()
        Assert.InRange(b.As1, 14.0, 20.0)
    End Sub

    <Fact>
    Public Sub SchwingungsnachweisAmBeispiel()
        TestProgram.Run(
            Sub(f)
                Beispiel(f)
                f.Tbx_Deckenbreite.Text = "4"
                f.Tbx_Grenz_Schwingung_Durchbiegung.Text = "100"
                f.Tbx_Grenz_Eigenfrequenz.Text = "1"
                f.Tbx_Grenz_Sondernachweis1.Text = "10"
                f.Tbx_Grenz_Sondernachweis2.Text = "100"
                Klick(f.Btn_Schwingungsnachweis)

                ' Hand calculation with the stiffness the check shows (kNm² per m of floor):
                ' w = 5·q·L⁴/(384·EI), f = π/(2·L²)·√(EI/m), q = 3 kN/m², m = 3000/9.81 kg/m².
                Dim EI = ParseDbl(f.Lbl_Schwingungen_Steifigkeit_Em.Text) * 1000.0
                Dim w = ParseDbl(f.Tbx_DurchbiegungSchwingung.Text)
                Dim f0 = ParseDbl(f.Tbx_Eigenfrequenz.Text)
                Dim L = f.HbvTraeger.Stuetzweite / 1000
                Assert.InRange(w / (5 * 3000 * L ^ 4 / (384 * EI) * 1000), 0.95, 1.05)
                Assert.InRange(f0 / (PI / (2 * L ^ 2) * Sqrt(EI / (3000 / 9.81))), 0.95, 1.05)
                Assert.Equal(4.0, f.HbvTraeger.Deckenbreite_m)
                For Each p In {f.PictureBox_SmileySchwingungDurchbiegung, f.PictureBox_SmileySchwingungEigenfrequenz, f.PictureBox_SmileySchwingungEinzelkraft, f.PictureBox_SmileySchwingungImpuls}
                    Assert.True(Gruen(p.Image))
                Next

                ' A stricter frequency limit fails that check alone.
                f.Tbx_Grenz_Eigenfrequenz.Text = "50"
                Klick(f.Btn_Schwingungsnachweis)
                Assert.False(Gruen(f.PictureBox_SmileySchwingungEigenfrequenz.Image))
                Assert.True(Gruen(f.PictureBox_SmileySchwingungDurchbiegung.Image))
            End Sub)
    End Sub

    <Fact>
    Public Sub TrittschallUebernehmenSpeichernOeffnen()
        Dim datei = IO.Path.Combine(IO.Path.GetTempPath(), "g_schall.hbv")
        TestProgram.Run(
            Sub(f)
                Dim tabelle = f.TsdMatrix.Tables("Trittschall")
                For Each k In {({1, 2}), ({3, 7})}
                    f.ImageCmbDeckentypen.SelectedIndex = k(0)
                    f.ImageCmbAufbauten.SelectedIndex = k(1)
                    Klick(f.Btn_SS_Uebernehmen)
                    Assert.Equal(tabelle.Rows(k(0))(k(1)).ToString, f.Tbx_Schall_Ln_w.Text)
                Next
                Dim lnw = f.Tbx_Schall_Ln_w.Text

                f.SaveFileDlg.FileName = datei
                MitDateidialog(Sub() Aufruf(f, "MenuItem_Save_Click", f, EventArgs.Empty))
                f.Tbx_Schall_Ln_w.Text = "0"
                f.ImageCmbAufbauten.SelectedIndex = 0
                f.OpenFileDlg.FileName = datei
                MitDateidialog(Sub() Aufruf(f, "MenuItem_Open_Click", f, EventArgs.Empty))
                Assert.Equal(lnw, f.Tbx_Schall_Ln_w.Text)
                Assert.Equal(7, f.ImageCmbAufbauten.SelectedIndex)
            End Sub)
    End Sub

End Class
