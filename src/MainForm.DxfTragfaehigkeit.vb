' Drives the load-capacity view of the beam form and its A3 drawing export. The export click sets
' a standard label, page settings, project text and position text, then hands the form to a new
' KonstruktionSkizze to print. SetTragfaehigkeitsBoxen copies per-point results of the governing
' combinations into six curve controls and fills the utilisation panels for the chosen time state.
' The position slider's index is shared by those curves and panels, so the scroll handler moves
' every curve marker and rereads utilisation at that index. RefreshHBV recalculates HbvTraeger and
' shows the worst utilisation over both time states.
Option Strict On
Option Explicit On
Imports System
Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

    'Formular vollständig geladen
#Region " Designer "

#End Region

    Private Sub Btn_Export_Dxf_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_Export_Dxf.Click
        'Übergeben des ausgewählten Querschnitts

        Select Case HbvTraeger.Bemessungsnorm
            ' There is no Case Else, so for any other standard Normstring keeps whatever value it
            ' had before.
            Case Enums.Bemessungsnormen.DIN1052_2004
                Normstring = "  DIN 1052:2008"
            Case Enums.Bemessungsnormen.EC5
                Normstring = "  EN 1995-1-1 (Eurocode 5)"
            Case Enums.Bemessungsnormen.SIA_265
                Normstring = "  SIA 265:2012"
            Case Enums.Bemessungsnormen.NTC_2008
                Normstring = "  NTC 2008"
        End Select
        PlanPlot.Graph.PageUnit = System.Drawing.GraphicsUnit.Millimeter
        PlanPlot.PageSettings.Landscape = True
        PlanPlot.PageSettings.PaperKind = Drawing.Printing.PaperKind.A3
        PlanPlot.PageSettings.LeftMargin = 35
        PlanPlot.PageSettings.RightMargin = 30
        PlanPlot.PageSettings.TopMargin = 40
        PlanPlot.PageSettings.BottomMargin = 80
        ' Projekt and Pos are set before the sketch is built from this form, so they are already
        ' in place when PrintToPaper runs.
        Projekt = Sprache.String_Projekt & Tbx_Ausdruck_Projekt.Text
        Pos = Tbx_Ausdruck_Position.Text

        ' A new sketch object is created on each click and printed at once; none is kept on the
        ' form.
        Call (New KonstruktionSkizze(Me)).PrintToPaper()

    End Sub

#Region "Functions"

    'Aufbereitung des Tragfähigkeitsnachweises
    Private Sub SetTragfaehigkeitsBoxen()
        ' Both arrays are replaced by the combination results below, which must hold an entry per
        ' calculation point because the loops read indices 0 to Rechenpunkte.
        Dim Zustand() As Zustandsvektor = New Zustandsvektor(Rechenpunkte) {}
        ' Zustand comes from the combination governing timber moment and Querkraft from the one
        ' governing timber shear, so the shear curve can belong to a different load case than the
        ' other curves.
        Dim Querkraft() As Zustandsvektor = New Zustandsvektor(Rechenpunkte) {}

        ' One element per calculation point from 0 to Rechenpunkte.
        Dim ArrNormalkraftBeton() As Double = New Double(Rechenpunkte) {}
        Dim ArrnormalkraftHolz() As Double = New Double(Rechenpunkte) {}
        Dim ArrmomentBeton() As Double = New Double(Rechenpunkte) {}
        Dim ArrmomentHolz() As Double = New Double(Rechenpunkte) {}
        Dim ArrQuerkraftHolz() As Double = New Double(Rechenpunkte) {}
        Dim ArrEI() As Double = New Double(Rechenpunkte) {}

        'Parameter des Diagrammes anpassen!
        CurveNormBet.CurveRange = HbvTraeger.Stuetzweite
        CurveNormBet.Unit = "kN"
        CurveNormBet.UnitFactor = 1000
        CurveMomentBet.CurveRange = HbvTraeger.Stuetzweite
        CurveMomentBet.Unit = "kNm"
        CurveMomentBet.UnitFactor = 1000000

        CurveBiegesteifigkeitBeton.CurveRange = HbvTraeger.Stuetzweite
        CurveBiegesteifigkeitBeton.Unit = "kNm²"
        CurveBiegesteifigkeitBeton.UnitFactor = 1000000000

        CurveNormHolz.CurveRange = HbvTraeger.Stuetzweite
        CurveNormHolz.Unit = "kN"
        CurveNormHolz.UnitFactor = 1000
        CurveMomentHolz.CurveRange = HbvTraeger.Stuetzweite
        CurveMomentHolz.Unit = "kNm"
        CurveMomentHolz.UnitFactor = 1000000
        CurveQuerkraftHolz.CurveRange = HbvTraeger.Stuetzweite
        CurveQuerkraftHolz.Unit = "kN"
        CurveQuerkraftHolz.UnitFactor = 1000
        'Hinschreiben der massgebenden Kombinationen (nicht vergessen!)
        Lbl_Tragfaehigkeit_maxLFK_Moment.Text = HbvTraeger.LFK_Tragfaehigkeit.MassgebendeKombinationHolz_Moment.Name
        Lbl_Tragfaehigkeit_maxLFK_Querkraft.Text = HbvTraeger.LFK_Tragfaehigkeit.MassgebendeKombinationHolz_Querkraft.Name

        ' Both branches do the same copying and differ only in which result set (t0 or too) and
        ' which concrete stiffness values they read.
        If RadioButton_Tragfaehigkeit_t0.Checked Then
            Zustand = HbvTraeger.LFK_Tragfaehigkeit.MassgebendeKombinationHolz_Moment.Schnittgroessen_t0
            Querkraft = HbvTraeger.LFK_Tragfaehigkeit.MassgebendeKombinationHolz_Querkraft.Schnittgroessen_t0
            For I = 0 To Rechenpunkte
                ArrmomentHolz(I) = Zustand(I).Moment_Holz
                ArrnormalkraftHolz(I) = Zustand(I).Normalkraft_Holz
                ArrmomentBeton(I) = Zustand(I).Moment_Beton
                ArrQuerkraftHolz(I) = Querkraft(I).Querkraft_Holz
                ArrNormalkraftBeton(I) = Zustand(I).Normalkraft_Beton
                ' Concrete bending stiffness per point is the slab's effective Iy at that point
                ' times the modulus for the same time state.
                ArrEI(I) = HbvTraeger.BetonPlatte.effIy_t0(I) * HbvTraeger.BetonPlatte.E_t0

            Next
            CurveNormBet.Curve = ArrNormalkraftBeton
            CurveNormHolz.Curve = ArrnormalkraftHolz
            CurveMomentBet.Curve = ArrmomentBeton
            CurveMomentHolz.Curve = ArrmomentHolz
            CurveQuerkraftHolz.Curve = ArrQuerkraftHolz
            CurveBiegesteifigkeitBeton.Curve = ArrEI

            ' Utilisation ratios are stored as fractions and shown as percent, e.g. 0.85 becomes
            ' 85; they are read at the slider index, so the slider range must stay within the eta
            ' arrays.
            EtaPanel_Tragfaehigkeit_Randspannung.Value = HbvTraeger.EtaRandspannung_t0(TrackBar_Position.Value) * 100
            EtaPanel_Tragfaehigkeit_Randspannung.Refresh()
            EtaPanel_Tragfaehigkeit_Schubspannung.Value = HbvTraeger.EtaSchubspannung_t0(TrackBar_Position.Value) * 100
            EtaPanel_Tragfaehigkeit_Schubspannung.Refresh()
        Else
            Zustand = HbvTraeger.LFK_Tragfaehigkeit.MassgebendeKombinationHolz_Moment.Schnittgroessen_too
            Querkraft = HbvTraeger.LFK_Tragfaehigkeit.MassgebendeKombinationHolz_Querkraft.Schnittgroessen_too

            For I = 0 To Rechenpunkte
                ArrmomentHolz(I) = Zustand(I).Moment_Holz
                ArrnormalkraftHolz(I) = Zustand(I).Normalkraft_Holz
                ArrmomentBeton(I) = Zustand(I).Moment_Beton
                ArrQuerkraftHolz(I) = Querkraft(I).Querkraft_Holz
                ArrNormalkraftBeton(I) = Zustand(I).Normalkraft_Beton
                ArrEI(I) = HbvTraeger.BetonPlatte.effIy_too(I) * HbvTraeger.BetonPlatte.E_too
            Next
            CurveNormBet.Curve = ArrNormalkraftBeton
            CurveNormHolz.Curve = ArrnormalkraftHolz
            CurveMomentBet.Curve = ArrmomentBeton
            CurveMomentHolz.Curve = ArrmomentHolz
            CurveQuerkraftHolz.Curve = ArrQuerkraftHolz
            CurveBiegesteifigkeitBeton.Curve = ArrEI
            EtaPanel_Tragfaehigkeit_Randspannung.Value = HbvTraeger.EtaRandspannung_too(TrackBar_Position.Value) * 100
            EtaPanel_Tragfaehigkeit_Randspannung.Refresh()
            EtaPanel_Tragfaehigkeit_Schubspannung.Value = HbvTraeger.EtaSchubspannung_too(TrackBar_Position.Value) * 100
            EtaPanel_Tragfaehigkeit_Schubspannung.Refresh()
        End If
        ' All six curves are redrawn after both branches so that the newly assigned arrays appear.
        CurveNormBet.Refresh()
        CurveNormHolz.Refresh()
        CurveMomentBet.Refresh()
        CurveMomentHolz.Refresh()
        CurveQuerkraftHolz.Refresh()
        CurveBiegesteifigkeitBeton.Refresh()

    End Sub

    Private Sub RefreshHBV()
        ' Until FlagInitialized is set no calculation runs and the panels keep their values.
        If FlagInitialized = False Then Exit Sub
        ' Berechnung must run first because the maximum utilisations read below come from it.
        HbvTraeger.Berechnung()

        ' The panel shows the worse of the two time states, e.g. 0.72 at t0 and 0.91 at too gives
        ' 91.
        EtaPanel_Verbinder_RandSpannung.Value = Math.Max(HbvTraeger.MaxEtaRand_t0 * 100, HbvTraeger.MaxEtaRand_too * 100)
        EtaPanel_Verbinder_RandSpannung.Refresh()

        EtaPanel_Verbinder_SchubSpannung.Value = Math.Max(HbvTraeger.MaxEtaSchub_t0 * 100, HbvTraeger.MaxEtaSchub_too * 100)
        EtaPanel_Verbinder_SchubSpannung.Refresh()

        ' Here the maximum is taken before scaling, which gives the same percent as scaling each
        ' value first.
        EtaPanel_Verbinder_Schraubenumriss.Value = Math.Max(HbvTraeger.MaxEtaSchraubenumriss_t0, HbvTraeger.MaxEtaSchraubenumriss_too) * 100
        EtaPanel_Verbinder_Schraubenumriss.Refresh()
        PicBox_Schubdeckung.Refresh()
    End Sub


    Private Sub TrackBar_Position_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TrackBar_Position.Scroll
        ' The index is turned into a distance and divided by 1000, e.g. index 25 with Delta_X 200
        ' gives "5.000" (metres if Delta_X is in millimetres).
        Tbx_Tragfaehigkeit_Position.Text = (TrackBar_Position.Value * HbvTraeger.Delta_X / 1000).ToString("0.000")
        ' All six curves get the same index so their markers stay at the same point of the span.
        CurveNormBet.TrackIndex = TrackBar_Position.Value
        CurveNormHolz.TrackIndex = TrackBar_Position.Value
        CurveMomentBet.TrackIndex = TrackBar_Position.Value
        CurveMomentHolz.TrackIndex = TrackBar_Position.Value
        CurveQuerkraftHolz.TrackIndex = TrackBar_Position.Value
        CurveBiegesteifigkeitBeton.TrackIndex = TrackBar_Position.Value
        CurveNormBet.Refresh()
        CurveNormHolz.Refresh()
        CurveMomentBet.Refresh()
        CurveMomentHolz.Refresh()
        CurveQuerkraftHolz.Refresh()
        CurveBiegesteifigkeitBeton.Refresh()
        ' Only the utilisation panels are reread here; the curves keep the data loaded by
        ' SetTragfaehigkeitsBoxen and the time state comes from the same radio button.
        If RadioButton_Tragfaehigkeit_t0.Checked Then
            EtaPanel_Tragfaehigkeit_Randspannung.Value = HbvTraeger.EtaRandspannung_t0(TrackBar_Position.Value) * 100
            EtaPanel_Tragfaehigkeit_Randspannung.Refresh()
            EtaPanel_Tragfaehigkeit_Schubspannung.Value = HbvTraeger.EtaSchubspannung_t0(TrackBar_Position.Value) * 100
            EtaPanel_Tragfaehigkeit_Schubspannung.Refresh()
        Else
            EtaPanel_Tragfaehigkeit_Randspannung.Value = HbvTraeger.EtaRandspannung_too(TrackBar_Position.Value) * 100
            EtaPanel_Tragfaehigkeit_Randspannung.Refresh()
            EtaPanel_Tragfaehigkeit_Schubspannung.Value = HbvTraeger.EtaSchubspannung_too(TrackBar_Position.Value) * 100
            EtaPanel_Tragfaehigkeit_Schubspannung.Refresh()
        End If
    End Sub

#End Region

    Private Sub Tracker_Stuetzbewehrung_PositionChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tracker_Stuetzbewehrung.PositionChanged
        ' The marker is moved only after initialization, so position changes during setup leave
        ' CurveErfAs untouched.
        If FlagInitialized Then
            CurveErfAs.TrackIndex = Tracker_Stuetzbewehrung.IndexPunkt
            CurveErfAs.Refresh()
        End If
    End Sub

End Class
