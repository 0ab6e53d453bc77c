Imports System.Math

''' <summary>
''' Checks the timber-concrete composite beam against hand calculations and against equilibrium and
''' symmetry rules. Two shared helpers build a 6000 mm single-span beam and a uniform load of 10
''' N/mm. Each test builds its own beam, so stiffness changes made in one test cannot reach another.
''' Most tests build Verbundtraegerschnittgroessen directly from a beam, a load case, a time point
''' and a limit state. The assembly test instead runs LastfallSchnittgroessen.Berechnung over the
''' beam's load list. Point index 100 is midspan, as the Rechenpunkt assertion confirms.
''' </summary>
Public Class VerbundtraegerTests

    Private Shared Function Traeger() As HbvTraeger
        ' Span 6000, slab 1000 x 70 C20/25, timber 160 x 220 C24, spacing 1000.
        Return New HbvTraeger(New Holzbalken(Enums.Bemessungsnormen.EC5), New Betonplatte(), 6000)
    End Function

    Private Shared Function Last(hbv As HbvTraeger, Optional montage As Boolean = False) As Lastfall
        ' 10 kN/m² on 1 m spacing: q = 10 N/mm.
        Return New Gleichlast(1, 10, montage, Enums.KLED.staendig, 0, 1, 1, 1, "", hbv.Stuetzweite, hbv.BalkenAchsAbstand)
    End Function

    <Fact>
    Public Sub EinfeldtraegerWieGammaVerfahren()
        Dim hbv = Traeger()
        Dim lf = Last(hbv)
        Dim v As New Verbundtraegerschnittgroessen(hbv, lf, Enums.Zeitpunkt.t0, Enums.Grenzzustand.Gebrauchstauglichkeit)

        ' EN 1995-1-1 Annex B, uniform slip modulus k = K/s per mm.
        Dim k = hbv.Schubfuge(Enums.Grenzzustand.Gebrauchstauglichkeit, Enums.Zeitpunkt.t0)(100)
        Dim L = 6000.0, q = 10.0, a = hbv.Schwerpunktabstand
        Dim E1 = hbv.BetonPlatte(Enums.Zeitpunkt.t0), A1 = hbv.BetonPlatte.Eff_Plattenflaeche, I1 = hbv.BetonPlatte.PlattenTraegheit_Iy
        Dim E2 = hbv.Holzbalken.E_Mean_t0, A2 = hbv.Holzbalken.Balkenflaeche, I2 = hbv.Holzbalken.BalkenTraegheit_Iy
        ' Annex B connection factor for the slab: it is 1 for a rigid bond and falls toward 0 as
        ' the slip modulus k or the span shrinks.
        Dim g1 = 1 / (1 + PI ^ 2 * E1 * A1 / (k * L ^ 2))
        ' Distance from the timber centroid to the neutral axis of the composite section, so the
        ' slab centroid lies a - aH from that axis.
        Dim aH = g1 * E1 * A1 * a / (g1 * E1 * A1 + E2 * A2)
        Dim EIef = E1 * I1 + E2 * I2 + g1 * E1 * A1 * (a - aH) ^ 2 + E2 * A2 * aH ^ 2
        ' M = 10 · 6000² / 8 = 45e6 Nmm at midspan.
        Dim M = q * L ^ 2 / 8
        Dim w = 5 * q * L ^ 4 / (384 * EIef)
        ' The slab carries the opposite axial force, which the sign assertion below checks.
        Dim N2 = E2 * A2 * aH * M / EIef

        Assert.InRange(v.Durchbiegung(100) / w, 0.97, 1.03)
        Assert.InRange(v.Schnittgroessen(100).Normalkraft_Holz / N2, 0.97, 1.03)
        ' With no external axial load, the two parts' normal forces form a couple and cancel
        ' exactly.
        Assert.Equal(-v.Schnittgroessen(100).Normalkraft_Beton, v.Schnittgroessen(100).Normalkraft_Holz)
        Assert.Equal(3000.0, v.Schnittgroessen(100).Rechenpunkt)
        ' The slab stiffness per point acts: with E = 1e-7 the timber carries alone.
        hbv.BetonPlatte(Enums.Zeitpunkt.t0) = 0.0000001
        v = New Verbundtraegerschnittgroessen(hbv, lf, Enums.Zeitpunkt.t0, Enums.Grenzzustand.Gebrauchstauglichkeit)
        Assert.InRange(v.Durchbiegung(100) / (5 * q * L ^ 4 / (384 * E2 * I2)), 0.99, 1.01)
    End Sub

    <Fact>
    Public Sub MontagezustandOhneAbspriessung()
        Dim hbv = Traeger()
        hbv.AbspriessungVorhanden = False
        hbv.Lastfaelle.Add(Last(hbv, True))
        Dim Ecm = hbv.BetonPlatte(Enums.Zeitpunkt.t0)
        ' Berechnung fills the characteristic section forces at t0 and t∞ for each load case in
        ' hbv.Lastfaelle.
        LastfallSchnittgroessen.Berechnung(hbv)

        Dim lf = hbv.Lastfaelle(0)
        Dim wHolz = 5 * 10 * 6000.0 ^ 4 / (384 * hbv.Holzbalken.E_Mean_t0 * hbv.Holzbalken.BalkenTraegheit_Iy)
        ' Without props the assembly load acts on the bare timber, so midspan deflection and
        ' timber moment match the timber-only single-span values.
        Assert.InRange(lf.CharakteristischeSchnittgroessen_t0(100).Verformung / wHolz, 0.99, 1.01)
        Assert.InRange(lf.CharakteristischeSchnittgroessen_t0(100).Moment_Holz / (10 * 6000.0 ^ 2 / 8), 0.99, 1.01)
        Assert.True(lf.CharakteristischeSchnittgroessen_too(100).Verformung > lf.CharakteristischeSchnittgroessen_t0(100).Verformung)
        ' The calculation must leave the slab modulus unchanged.
        Assert.Equal(Ecm, hbv.BetonPlatte(Enums.Zeitpunkt.t0))
    End Sub

    <Fact>
    Public Sub ZweifeldtraegerImGleichgewicht()
        Dim hbv = Traeger()
        hbv.InnenLager1.Lager_Existiert = True
        hbv.InnenLager1.LagerPosition = 3000
        ' 90° screws at both ends: a softer joint there, placed symmetrically.
        hbv.Schubfuge.AuflagerLinksAnders = True
        hbv.Schubfuge.AuflagerRechtsAnders = True
        Dim v As New Verbundtraegerschnittgroessen(hbv, Last(hbv), Enums.Zeitpunkt.t0, Enums.Grenzzustand.Tragfaehigkeit)

        Dim R = v.Auflagerkraefte
        ' Total load is 10 N/mm × 6000 mm = 60000 N. Only the first inner support exists, so B2
        ' stays zero.
        Assert.Equal(60000.0, R.Auflager_A + R.Auflager_B1 + R.Auflager_B2 + R.Auflager_C, 6)
        Assert.Equal(R.Auflager_A, R.Auflager_C, 6)
        Assert.Equal(0.0, R.Auflager_B2)
        ' Continuous beam: more than the simply supported share on the middle support.
        Assert.InRange(R.Auflager_B1, 30000.0, 40000.0)
        ' The inner support fixes deflection at zero, and the symmetric end joints keep both spans
        ' mirror images.
        Assert.Equal(0.0, v.Durchbiegung(100), 6)
        Assert.Equal(v.Durchbiegung(50), v.Durchbiegung(150), 6)
        Assert.Equal(v.Schnittgroessen(0).Schubfluss, -v.Schnittgroessen(200).Schubfluss, 6)
        Dim s = v.Schnittgroessen(100)
        Assert.True(s.Moment_Beton < 0 AndAlso s.Moment_Holz < 0)
    End Sub

    <Fact>
    Public Sub StuetzbewehrungBeiKleinerAusmitte()
        ' Tension 100 kN with e = 1 mm < zs1 = 30 mm: the whole section is in tension, As1 = N/fyd.
        Dim b As New StbBem(1000, 100, 25, 80)
        b.MEd = 100000.0
        b.NEd = 100000.0
        b.Berechnen_EC2()
        ' 100000 / 230 ≈ 434.8, the design yield strength that the expected area implies.
        Assert.Equal(230.0, b.As1, 3)
    End Sub

    <Fact>
    Public Sub ZustandISetztAuchLangzeitsteifigkeitZurueck()
        Dim hbv = Traeger()
        hbv.BetonPlatte.effIy_too(100) = 1
        hbv.BetonPlatte.effA_too(100) = 1
        hbv.BetonPlatte.Zustand(100) = 2
        ' The reset must return state 2 to state 1 and restore the long-term effective area and
        ' inertia to the gross slab values.
        hbv.ResetSteifigkeit()
        Assert.Equal(1.0, hbv.BetonPlatte.Zustand(100))
        Assert.Equal(hbv.BetonPlatte.PlattenTraegheit_Iy, hbv.BetonPlatte.effIy_too(100), 6)
        Assert.Equal(hbv.BetonPlatte.Eff_Plattenflaeche, hbv.BetonPlatte.effA_too(100), 6)
    End Sub

End Class
