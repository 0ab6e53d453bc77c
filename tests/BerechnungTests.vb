Imports System.ComponentModel
Imports System.Reflection
Imports System.Linq

''' <summary>
''' The calculation as the program runs it: System tab, load grid, connector tab, Biegezug tab,
''' serviceability tab, through the form's own handlers.
''' </summary>
Public Class BerechnungTests

    ''' <summary>
    ''' Searches nested containers too, such as tab pages and panels, and takes the first control
    ''' with that name; if no control has the name, indexing the empty result throws, and a control
    ''' of another type fails the cast.
    ''' </summary>
    Private Shared Function Ctl(Of T As Control)(f As MainForm, name As String) As T
        Return CType(f.Controls.Find(name, True)(0), T)
    End Function

    ''' <summary>
    ''' Calls a form member by name through reflection, including private event handlers, so a test
    ''' can drive the form the way its wired events would.
    ''' </summary>
    Private Shared Sub Ruf(f As MainForm, name As String, ParamArray args() As Object)
        Try
            GetType(MainForm).GetMethod(name, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public).Invoke(f, args)
        Catch ex As TargetInvocationException
            ' Unwraps the reflection wrapper, so a test sees the handler's own exception type and
            ' message instead of a TargetInvocationException.
            Throw ex.InnerException
        End Try
    End Sub

    ''' <summary>
    ''' Span 6 m (inner support at Lager m if given), self-weight + Q1 3 kN/m² (mittel, psi 0.7/0.5/0.3)
    ''' + Q2 1 kN/m² (kurz, psi 0.6/0.2/0) entered through the System tab and the load grid.
    ''' </summary>
    Private Shared Sub Eingabe(f As MainForm, Optional Lager As String = Nothing)
        ' The first inner support is ticked only when a position is given, and the second is
        ' always off; the result is either a single span or two spans.
        Ctl(Of CheckBox)(f, "CheckBox_System_Innenlager1").Checked = Lager IsNot Nothing
        Ctl(Of CheckBox)(f, "CheckBox_System_Innenlager2").Checked = False
        ' A missing position leaves "0" in the box.
        Ctl(Of TextBox)(f, "Tbx_System_Innenlager1").Text = If(Lager, "0")
        Ctl(Of TextBox)(f, "Tbx_System_Stuetzweite").Text = "6"
        ' The span box is passed as the sender, but the validator also reads the tab's other
        ' boxes; SystemeingabeGehtInsModell shows the span being taken over while a different box
        ' is validated.
        Ruf(f, "Validate_SystemTab", Ctl(Of TextBox)(f, "Tbx_System_Stuetzweite"), New CancelEventArgs)
        Dim h = f.HbvTraeger
        h.Lastfaelle.Clear()
        ' The load cases are built after the validation because they are given the span and beam
        ' spacing that the validation has just set. The sixth to eighth arguments are psi0, psi1
        ' and psi2, as the assertion on Lastfaelle(1).psi0 confirms.
        h.Lastfaelle.Add(New Gleichlast(1, 0, True, Enums.KLED.staendig, 0, 1, 1, 1, "", h.Stuetzweite, h.BalkenAchsAbstand))
        h.Lastfaelle.Add(New Gleichlast(2, 3, False, Enums.KLED.mittel, 0, 0.7, 0.5, 0.3, "Q1", h.Stuetzweite, h.BalkenAchsAbstand))
        h.Lastfaelle.Add(New Gleichlast(3, 1, False, Enums.KLED.kurz, 0, 0.6, 0.2, 0, "Q2", h.Stuetzweite, h.BalkenAchsAbstand))
        ' Rebuilds the grid from the load cases and the load cases from the grid.
        Ruf(f, "TabPage_Belastung_Enter", f, EventArgs.Empty)
        ' Recalculates so the combinations match the load cases that came back from the grid.
        h.Berechnung()
    End Sub

    <Fact>
    Public Sub SystemeingabeGehtInsModell()
        TestProgram.Run(
            Sub(f)
                Dim tbx = Ctl(Of TextBox)(f, "Tbx_System_Holzwichte")
                tbx.Text = "6"
                Ctl(Of TextBox)(f, "Tbx_System_Stuetzweite").Text = "5"
                Dim e As New CancelEventArgs
                ' Only the density box is the sender, yet the span text "5" still reaches the
                ' model, as 5000 (metres become millimetres).
                Ruf(f, "Validate_SystemTab", tbx, e)
                Assert.False(e.Cancel)
                Assert.Equal(6.0, f.HbvTraeger.Holzwichte)
                Assert.Equal(5000.0F, f.HbvTraeger.Stuetzweite)

                tbx.Text = "sechs"
                e = New CancelEventArgs
                Ruf(f, "Validate_SystemTab", tbx, e)
                ' The box text is changed back without being validated again, so the model still
                ' holds the earlier density of 6.
                tbx.Text = "5"
                Assert.True(e.Cancel)
                ' The failure message lists every recorded dialog.
                Assert.True(TestProgram.Dialogs.Exists(Function(d) d.Contains(f.Sprache.EM_NotNumeric)), String.Join("|", TestProgram.Dialogs))
                Assert.Equal(6.0, f.HbvTraeger.Holzwichte)
            End Sub)
    End Sub

    <Fact>
    Public Sub LastenGebenKombinationenJeNorm()
        TestProgram.Run(
            Sub(f)
                Eingabe(f)
                Dim h = f.HbvTraeger
                Assert.Equal(3, h.Lastfaelle.Count)
                Assert.Equal(0.7F, h.Lastfaelle(1).psi0)
                ' Self-weight from the geometry: slab 25 kN/m³, timber Holzwichte.
                Assert.True(h.Lastfaelle(0).Betrag > 25 * h.BetonPlatte.Plattendicke / 1000)
                Dim N = Function(i As Integer) h.Lastfaelle(i).CharakteristischeSchnittgroessen_t0(100).Normalkraft_Holz
                Dim w = Function(i As Integer) h.Lastfaelle(i).CharakteristischeSchnittgroessen_t0(100).Verformung

                For Each norm In {Enums.Ueberlagerungsnorm.DIN1055_100, Enums.Ueberlagerungsnorm.SIA260, Enums.Ueberlagerungsnorm.NTC}
                    h.UeberlagerungsNorm = norm
                    h.Berechnung()
                    ' Permanent loads use a factor of 1.3 under NTC and 1.35 under the other
                    ' norms; variable loads use 1.5 under all of them.
                    Dim gG = If(norm = Enums.Ueberlagerungsnorm.NTC, 1.3, 1.35)
                    Dim lk = h.LFK_Tragfaehigkeit.Lastkombinationen
                    ' G; G+Q1; G+Q2; G+Q1+psi0·Q2; G+Q2+psi0·Q1
                    Assert.Equal(5, lk.Count)
                    Assert.Equal(gG * N(0), lk(0).Schnittgroessen_t0(100).Normalkraft_Holz, 3)
                    ' Combination 3 has Q1 as the leading load and Q2 with psi0 0.6; combination 4
                    ' swaps them and uses Q1's psi0 of 0.7. The tolerance is to whole units only.
                    Assert.Equal(gG * N(0) + 1.5 * N(1) + 1.5 * 0.6 * N(2), lk(3).Schnittgroessen_t0(100).Normalkraft_Holz, 0)
                    Assert.Equal(gG * N(0) + 1.5 * N(2) + 1.5 * 0.7 * N(1), lk(4).Schnittgroessen_t0(100).Normalkraft_Holz, 0)
                    ' The governing timber moment is the one with the largest long-term moment
                    ' divided by Kmod, so a combination of shorter duration with a higher Kmod
                    ' counts for less.
                    Dim maxM = lk.Max(Function(k) Math.Abs(k.Schnittgroessen_too(100).Moment_Holz / k.Kmod))
                    Dim mk = h.LFK_Tragfaehigkeit.MassgebendeKombinationHolz_Moment
                    Assert.Equal(maxM, Math.Abs(mk.Schnittgroessen_too(100).Moment_Holz / mk.Kmod), 3)
                Next

                ' The permanent-load deflection check is governed by the self-weight alone.
                Assert.Equal(w(0), h.LFK_GGT_g.MassgebendeKombination.Schnittgroessen_t0(100).Verformung, 6)
                ' A combination keeps the point x its deflection limit L/n is looked up with.
                Assert.Equal(4500.0, h.LFK_GGT_g.MassgebendeKombination.Schnittgroessen_t0(150).Rechenpunkt)
                ' The quasi-permanent result is psi2 times Q1, which is 0.3 times its deflection;
                ' Q2 has psi2 = 0 and adds nothing, and there is no self-weight part.
                Assert.Equal(0.3 * w(1), h.LFK_GGT_perm.MassgebendeKombination.Schnittgroessen_t0(100).Verformung, 6)
                ' In the rare combination, Q1 (3 kN/m²) leads and Q2 is added with psi0 0.6, again
                ' without self-weight.
                Assert.Equal(w(1) + 0.6 * w(2), h.LFK_GGT_rare.MassgebendeKombination.Schnittgroessen_t0(100).Verformung, 6)
            End Sub)
    End Sub

    <Fact>
    Public Sub VerbinderabstandRechnetSofort()
        TestProgram.Run(
            Sub(f)
                Eingabe(f)
                Ctl(Of ComboBox)(f, "Cbx_Verbinderanordnung_OptiBereiche").SelectedIndex = 0
                Dim nud = Ctl(Of NumericUpDown)(f, "NumUp01")
                ' Changing the spacing recalculates at once, with no button press; the first value
                ' is kept so the effect of a wider spacing can be compared.
                nud.Value = 100
                Dim rand = Ctl(Of EtaPanel)(f, "EtaPanel_Verbinder_RandSpannung")
                Dim eng = rand.Value
                nud.Value = 250
                Dim h = f.HbvTraeger
                ' Slot 5 of the arrangement array holds the value of this spin box.
                Assert.Equal(250.0, h.Schubfuge.VB_Anordnung(5))
                ' A softer joint loads the timber more.
                Assert.True(rand.Value > eng)
                ' Each panel shows the larger of the t0 and t∞ utilisations, times 100, rounded
                ' with CInt.
                Assert.Equal(CInt(Math.Max(h.MaxEtaRand_t0, h.MaxEtaRand_too) * 100), rand.Value)
                Assert.Equal(CInt(Math.Max(h.MaxEtaSchub_t0, h.MaxEtaSchub_too) * 100), Ctl(Of EtaPanel)(f, "EtaPanel_Verbinder_SchubSpannung").Value)
                Assert.Equal(CInt(Math.Max(h.MaxEtaSchraubenumriss_t0, h.MaxEtaSchraubenumriss_too) * 100), Ctl(Of EtaPanel)(f, "EtaPanel_Verbinder_Schraubenumriss").Value)
                Assert.True(h.MaxEtaSchraubenumriss_t0 > 0)
            End Sub)
    End Sub

    <Fact>
    Public Sub DurchbiegungsanteileUndNachweiseJeNorm()
        TestProgram.Run(
            Sub(f)
                Eingabe(f)
                Dim h = f.HbvTraeger
                ' The private bemessung norm is switched through reflection; the old value is
                ' stored and put back in Finally so later tests see the configured norm.
                Dim feld = GetType(MainForm).GetField("Norm", BindingFlags.Instance Or BindingFlags.NonPublic)
                Dim alt = feld.GetValue(f)
                ' A limit of L/300 on a 6000 mm span allows 20 mm, so the first panel shows
                ' 100·w/20; for example, w = 10 mm shows 50.
                Ctl(Of ComboBox)(f, "ComboBox_DurchbiegungsbegrenzungRare1").Text = "300"
                Dim cbx = Ctl(Of ComboBox)(f, "ComboBox_Durchbiegungsanteile")
                Dim w = Function(k As Statik.LastkombinationGebrauchstauglichkeit, t0 As Boolean) _
                            If(t0, k.MassgebendeKombination.Schnittgroessen_t0(100), k.MassgebendeKombination.Schnittgroessen_too(100)).Verformung
                ' Norm, number of components, w of the first eta panel at midspan.
                Dim Faelle = {Tuple.Create(Enums.Bemessungsnormen.DIN1052_2004, 8, w(h.LFK_GGT_rare, True)),
                              Tuple.Create(Enums.Bemessungsnormen.SIA_265, 8, w(h.LFK_GGT_g, False) + w(h.LFK_GGT_rare, False) - w(h.LFK_GGT_g, True)),
                              Tuple.Create(Enums.Bemessungsnormen.EC5, 7, w(h.LFK_GGT_g, True) + w(h.LFK_GGT_rare, True))}
                Try
                    For Each c In Faelle
                        feld.SetValue(f, c.Item1)
                        ' Entering the tab fills the component list and the panels for whichever
                        ' norm is set at that moment.
                        Ruf(f, "TabPage_Gebrauchstauglichkeit_Enter", f, EventArgs.Empty)
                        Assert.Equal(c.Item2, cbx.Items.Count)
                        Assert.Equal(CInt(100 * c.Item3 / (6000 / 300)), Ctl(Of EtaPanel)(f, "EtaPanel_Durchbiegungsnachweis1").Value)
                        Assert.True(Ctl(Of EtaPanel)(f, "EtaPanel_Durchbiegungsnachweis2").Value > 0)
                        cbx.SelectedIndex = 0
                        ' The first component in the list is the self-weight deflection at t0, and
                        ' it is drawn in the deflection diagram.
                        Assert.Equal(w(h.LFK_GGT_g, True), Ctl(Of Deflection)(f, "Durchbiegung").Durchbiegung(100), 6)
                    Next
                Finally
                    feld.SetValue(f, alt)
                End Try
            End Sub)
    End Sub

    <Fact>
    Public Sub DurchlauftraegerStuetzbewehrungUndIteration()
        TestProgram.Run(
            Sub(f)
                ' A support at 3 m gives two equal spans, so the end reactions A and C come out
                ' equal.
                Eingabe(f, "3")
                Dim h = f.HbvTraeger
                Dim A = h.LFK_Tragfaehigkeit.Lastkombinationen(4).Auflagerkraefte
                Assert.Equal(A.Auflager_A, A.Auflager_C, 3)

                ' Biegezug tab: required support reinforcement over the inner support only.
                f.Flag_StuetzbewehrungBerechnet = False
                Ruf(f, "CalStuetzeBewehrung_ZustandI")
                ' Point 100 lies over the inner support at 3000 mm and needs reinforcement; point
                ' 50, at 1500 mm in the field, needs none.
                Assert.True(h.BetonPlatte.ErfStuetzBew(100) > 0)
                Assert.Equal(0.0, h.BetonPlatte.ErfStuetzBew(50))
                ' 5 cm²/m placed from 2 m to 4 m covers point 100 (3000 mm) as 500 mm²/m, but not
                ' point 20 (600 mm). The zeros leave the second layer empty.
                Ctl(Of TextBox)(f, "Tbx_Stuetzbewehrung_As1").Text = "5"
                Ctl(Of TextBox)(f, "Tbx_Stuetzbewehrung_As1von").Text = "2"
                Ctl(Of TextBox)(f, "Tbx_Stuetzbewehrung_As1bis").Text = "4"
                Ctl(Of TextBox)(f, "Tbx_Stuetzbewehrung_As2").Text = "0"
                Ctl(Of TextBox)(f, "Tbx_Stuetzbewehrung_As2von").Text = "0"
                Ctl(Of TextBox)(f, "Tbx_Stuetzbewehrung_As2bis").Text = "0"
                Ruf(f, "Btn_Stuetzbewehrung_uebernehmen_Click", f, EventArgs.Empty)
                Assert.Equal(500.0, h.BetonPlatte.VorhStuetzBew(100))
                Assert.Equal(0.0, h.BetonPlatte.VorhStuetzBew(20))

                ' Stiffness iteration: converges, the slab over the support is cracked.
                f.Flag_IterationDone = False
                Ruf(f, "Btn_Verbinderanordnung_Berechnung_Click", f, EventArgs.Empty)
                Assert.True(f.Flag_IterationDone)
                ' State 2 marks the cracked slab over the support; the field stays in state 1.
                Assert.Equal(2.0, h.BetonPlatte.Zustand(100))
                Assert.Equal(1.0, h.BetonPlatte.Zustand(50))
                Assert.True(h.BetonPlatte.effIy_t0(100) < h.BetonPlatte.PlattenTraegheit_Iy)
                ' Converged: the secant stiffness under the final forces matches the smeared one.
                Dim p = h.BetonPlatte, z = h.LFK_Tragfaehigkeit.MassgebendeKombinationBeton.Schnittgroessen_t0(100)
                ' The lever arm is half the slab thickness less the reinforcement's zs, with the
                ' cracking stress taken as 0.7·fctm. The resulting stiffness must be within 4 % of
                ' the stiffness the iteration settled on.
                Dim EI = f.Get_Steifigkeit(p.EffPlattenbreite, p.Plattendicke, p.Plattendicke / 2 - p.VorhZsStuetzbewehrung(100), p.E_t0, 0.7 * p.fctm,
                                           p.VorhStuetzBew(100), z.Moment_Beton, z.Normalkraft_Beton, 1, p.fcd)
                Assert.InRange(EI / p.BiegeSteifigkeit_t0(100), 0.96, 1.04)

                ' An empty zs is refused with a message by both buttons, and the calculation
                ' button stays orange; so it does where the slab needs compression reinforcement.
                Dim zs = Ctl(Of TextBox)(f, "Tbx_zs1"), knopf = Ctl(Of Button)(f, "ZustandI_Btn_Berechnung")
                zs.Text = ""
                Ruf(f, "ZustandI_Btn_Berechnung_Click", f, EventArgs.Empty)
                Ruf(f, "Btn_Stuetzbewehrung_uebernehmen_Click", f, EventArgs.Empty)
                ' Each of the two buttons adds its own not-a-number message.
                Assert.Equal(2, TestProgram.Dialogs.Where(Function(d) d.Contains(f.Sprache.EM_NotNumeric)).Count)
                Assert.Equal(Color.Orange, knopf.BackColor)
                ' An extra load of 100 kN/m² makes the slab too small, so the check stops with the
                ' message about the concrete section.
                h.Lastfaelle.Add(New Gleichlast(4, 100, False, Enums.KLED.mittel, 0, 0.7, 0.5, 0.3, "Q3", h.Stuetzweite, h.BalkenAchsAbstand))
                h.Berechnung()
                zs.Text = "0"
                Ruf(f, "ZustandI_Btn_Berechnung_Click", f, EventArgs.Empty)
                Assert.Contains(f.Sprache.String_Betonquerschnitt_zu_gering, TestProgram.Dialogs.Last)
                Assert.Equal(Color.Orange, knopf.BackColor)
            End Sub)
    End Sub

End Class
