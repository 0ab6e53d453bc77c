' Builds factored load combinations for the beam passed to the constructor from its load cases,
' then picks the governing combination for timber moment, timber shear force, shear flow and
' concrete moment. The constructor chooses one of three superposition routines by the beam's
' UeberlagerungsNorm. Each routine splits the load cases into permanent (KLED.staendig) and
' non-permanent ones. It builds combinations by adding factored characteristic internal forces
' through SuperPosition, appends them to _lastkombinationen, and finally calls the four
' SetMaxKombi methods. The governing-combination fields and LastkombinationBrand are only
' meaningful after that list has been filled, which the constructor does once.
Option Strict On

Imports BradaVan.Hbv.Enums

Namespace Statik
Public Class LastkombinationenTragfaehigkeit

    ''' <summary>
    ''' Filled only by the superposition routine run from the constructor; numbering and order
    ''' follow the build order described in Ueberlagerung_DIN_EC.
    ''' </summary>
    Dim _lastkombinationen As New List(Of Lastkombination)
    ''' <summary>
    ''' Source of the load cases, the superposition norm, the design norm and the timber member's
    ''' kmod values.
    ''' </summary>
    Dim _hbv As HbvTraeger

    ' massgebende Kombination
    ' das groesste Biegemoment im Holz
    Dim _maxkombiHolz_Moment As Lastkombination
    ' die groesste Querkraft im Holz
    Dim _maxkombiHolz_Querkraft As Lastkombination
    ' der groesste Schubfluss
    Dim _maxkombiHolz_Schubfluss As Lastkombination
    ' das groesste Biegemoment in der Betondruckzone
    Dim _maxkombiBeton As Lastkombination

    ''' <summary>
    ''' The beam is kept by reference, so later reads of Bemessungsnorm in LastkombinationBrand see
    ''' its current state, not the state at construction.
    ''' </summary>
    Public Sub New(ByRef HolzBetonVerbundtraeger As HbvTraeger)
        _hbv = HolzBetonVerbundtraeger

        _lastkombinationen.Clear()
        Select Case _hbv.UeberlagerungsNorm
            Case Enums.Ueberlagerungsnorm.DIN1055_100 : Ueberlagerung_DIN_EC()
            Case Enums.Ueberlagerungsnorm.NTC : Ueberlagerung_NTC()
            Case Enums.Ueberlagerungsnorm.SIA260 : Ueberlagerung_SIA260()
            ' Any norm value other than the three listed falls back to the DIN/EC factors 1.35 and
            ' 1.5.
            Case Else : Ueberlagerung_DIN_EC()
        End Select


    End Sub

    ''' <summary>
    ''' Returns the internal list itself, so changes a caller makes to it are visible here, but the
    ''' governing fields are not recomputed.
    ''' </summary>
    Public ReadOnly Property Lastkombinationen() As List(Of Lastkombination)
        Get
            Return _lastkombinationen
        End Get
    End Property

    ''' <summary>
    ''' Stays Nothing when no load cases produced any combination, because SetMaxKombiHolz_Moment
    ''' exits early on an empty list.
    ''' </summary>
    Public ReadOnly Property MassgebendeKombinationHolz_Moment() As Lastkombination
        Get
            Return _maxkombiHolz_Moment
        End Get
    End Property
    Public ReadOnly Property MassgebendeKombinationHolz_Querkraft() As Lastkombination
        Get
            Return _maxkombiHolz_Querkraft
        End Get
    End Property
    Public ReadOnly Property MassgebendeKombinationHolz_Schubfluss() As Lastkombination
        Get
            Return _maxkombiHolz_Schubfluss
        End Get
    End Property
    Public ReadOnly Property MassgebendeKombinationBeton() As Lastkombination
        Get
            Return _maxkombiBeton
        End Get
    End Property

    ' Brandfall
    Public ReadOnly Property LastkombinationBrand() As Lastkombination
        Get
            Dim Brandkombination As Lastkombination

            ' Label "Brand", number 1 and kmod 1 are fixed; only the t0 internal forces are filled
            ' below.
            Brandkombination = New Lastkombination("Brand", 1, 1)

            ' psi1 comes out as 0.65 for every design norm, including the fallback branch.
            Dim psi1 As Single = 0.65
            Select Case _hbv.Bemessungsnorm
                Case Enums.Bemessungsnormen.DIN1052_2004 : psi1 = 0.65
                Case Enums.Bemessungsnormen.SIA_265 : psi1 = 0.65
                Case Else : psi1 = 0.65
            End Select

            ' Scales the t0 state of the governing timber shear combination for every index 0 to
            ' Lastfall.Rp, e.g. a value of 10 becomes 6.5. This needs SetMaxKombiHolz_Querkraft to
            ' have found a combination, otherwise the field is Nothing.
            For i As Integer = 0 To Lastfall.Rp
                Brandkombination.Schnittgroessen_t0(i) = psi1 * _maxkombiHolz_Querkraft.Schnittgroessen_t0(i)
            Next


            Return Brandkombination
        End Get
    End Property

    ''' <summary>
    ''' Picks the combination whose timber moment, divided by its Kmod, has the largest magnitude
    ''' over all indices and both the t0 and too states. Example: 100 with Kmod 0.6 gives 166.7,
    ''' while 120 with Kmod 0.9 gives 133.3, so the smaller moment governs. A strict greater-than
    ''' keeps the earlier combination on ties. If every value is zero, the first combination is
    ''' kept.
    ''' </summary>
    Public Sub SetMaxKombiHolz_Moment()
        Dim maxmom As Double = 0
        Dim pf_maxmom As Double
        Dim max_kombi As Lastkombination


        ' Indexing an empty list throws; the catch exits and leaves the previous value, Nothing on
        ' first use.
        Try
            max_kombi = _lastkombinationen(0)
        Catch
            Exit Sub
        End Try
        ' die Kriechfaktoren unterscheiden sich deutlich
        ' deshalb der Abgleich mitt dem Kriechfakter
        pf_maxmom = _lastkombinationen(0).Kmod

        ' Each combination is checked at every state index and at both times, so a peak at any
        ' single index is enough to make a combination governing.
        For Each maxkomb As Lastkombination In _lastkombinationen
            For i As Integer = 0 To Lastfall.Rp
                With maxkomb
                    If Math.Abs(.Schnittgroessen_t0(i).Moment_Holz / maxkomb.Kmod) > maxmom Then
                        maxmom = Math.Abs(maxkomb.Schnittgroessen_t0(i).Moment_Holz / maxkomb.Kmod)
                        max_kombi = maxkomb
                    End If

                    If Math.Abs(.Schnittgroessen_too(i).Moment_Holz / maxkomb.Kmod) > maxmom Then
                        maxmom = Math.Abs(maxkomb.Schnittgroessen_too(i).Moment_Holz / maxkomb.Kmod)
                        max_kombi = maxkomb
                    End If

                End With
            Next
        Next
        _maxkombiHolz_Moment = max_kombi
    End Sub
    ''' <summary>
    ''' Same selection scheme as SetMaxKombiHolz_Moment, applied to Querkraft_Holz divided by Kmod.
    ''' The result also feeds LastkombinationBrand.
    ''' </summary>
    Public Sub SetMaxKombiHolz_Querkraft()
        Dim maxquer As Double = 0
        Dim pf_maxquer As Double
        Dim max_kombi As Lastkombination


        ' An empty list leaves _maxkombiHolz_Querkraft untouched, which makes LastkombinationBrand
        ' unusable.
        Try
            max_kombi = _lastkombinationen(0)
        Catch
            Exit Sub
        End Try
        ' die Kriechfaktoren unterscheiden sich deutlich
        ' deshalb der Abgleich mitt dem Kriechfakter
        pf_maxquer = _lastkombinationen(0).Kmod

        For Each maxkomb As Lastkombination In _lastkombinationen
            For i As Integer = 0 To Lastfall.Rp
                With maxkomb
                    If Math.Abs(.Schnittgroessen_t0(i).Querkraft_Holz / maxkomb.Kmod) > maxquer Then
                        maxquer = Math.Abs(maxkomb.Schnittgroessen_t0(i).Querkraft_Holz / maxkomb.Kmod)
                        max_kombi = maxkomb
                    End If

                    If Math.Abs(.Schnittgroessen_too(i).Querkraft_Holz / maxkomb.Kmod) > maxquer Then
                        maxquer = Math.Abs(maxkomb.Schnittgroessen_too(i).Querkraft_Holz / maxkomb.Kmod)
                        max_kombi = maxkomb
                    End If

                End With
            Next
        Next
        _maxkombiHolz_Querkraft = max_kombi
    End Sub
    ''' <summary>
    ''' Same selection scheme as the timber moment, applied to Schubfluss divided by Kmod, over the
    ''' t0 and too states at every index.
    ''' </summary>
    Public Sub SetMaxKombiHolz_Schubfluss()
        Dim maxschub As Double = 0
        Dim pf_maxschub As Double
        Dim max_kombi As Lastkombination

        Try
            max_kombi = _lastkombinationen(0)
        Catch
            Exit Sub
        End Try
        ' die Kriechfaktoren unterscheiden sich deutlich
        ' deshalb der Abgleich mitt dem Kriechfakter

        pf_maxschub = _lastkombinationen(0).Kmod

        For Each maxkomb As Lastkombination In _lastkombinationen
            For i As Integer = 0 To Lastfall.Rp
                With maxkomb
                    If Math.Abs(.Schnittgroessen_t0(i).Schubfluss / maxkomb.Kmod) > maxschub Then
                        maxschub = Math.Abs(maxkomb.Schnittgroessen_t0(i).Schubfluss / maxkomb.Kmod)
                        max_kombi = maxkomb
                    End If

                    If Math.Abs(.Schnittgroessen_too(i).Schubfluss / maxkomb.Kmod) > maxschub Then
                        maxschub = Math.Abs(maxkomb.Schnittgroessen_too(i).Schubfluss / maxkomb.Kmod)
                        max_kombi = maxkomb
                    End If

                End With
            Next
        Next
        _maxkombiHolz_Schubfluss = max_kombi
    End Sub

    ''' <summary>
    ''' Unlike the timber checks, the concrete moment is compared without dividing by Kmod, so only
    ''' the raw magnitude of Moment_Beton decides.
    ''' </summary>
    Public Sub SetMaxKombiBeton()
        Dim max As Double = 0
        Dim max_kombi As Lastkombination

        Try
            max_kombi = _lastkombinationen(0)
        Catch
            Exit Sub
        End Try
        For Each maxkomb As Lastkombination In _lastkombinationen
            For i As Integer = 0 To Lastfall.Rp
                With maxkomb
                    If Math.Abs(.Schnittgroessen_t0(i).Moment_Beton) > max Then
                        max = Math.Abs(maxkomb.Schnittgroessen_t0(i).Moment_Beton)
                        max_kombi = maxkomb
                    End If

                    If Math.Abs(.Schnittgroessen_too(i).Moment_Beton) > max Then
                        max = Math.Abs(maxkomb.Schnittgroessen_too(i).Moment_Beton)
                        max_kombi = maxkomb
                    End If

                End With
            Next
        Next
        _maxkombiBeton = max_kombi
    End Sub

    ''' <summary>
    ''' Builds combinations with 1.35 on permanent and 1.5 on non-permanent cases. Example with
    ''' permanent LF1, LF2 and variable LF3, LF4: no. 1 is 1.35*(LF1+LF2); no. 2 adds 1.5*LF3 and
    ''' no. 3 adds 1.5*LF4; no. 4 adds 1.5*LF3+1.5*psi0*LF4 and no. 5 adds 1.5*LF4+1.5*psi0*LF3.
    ''' With n variable cases and any permanent case this gives 1+2n combinations.
    ''' </summary>
    Private Sub Ueberlagerung_DIN_EC()
        ' Lastfaelle nach staendig und nicht staendig
        ' aufteilen !!!!
        Dim lf_staendig As New List(Of Lastfall)

        ' Lastfaelle ohne staendig
        Dim lf_nicht_staendig As New List(Of Lastfall)

        Dim KmodMax As Single = 0.0
        Dim LastString_maxlasten As String

        Dim LastString_mitmaxlasten_fett As String

        Dim LastkombiNr As Integer

        Dim Lastkombi_maxlasten As Lastkombination

        Dim Lastkombi_mitmaxlastfall As Lastkombination

        LastString_maxlasten = ""

        LastString_mitmaxlasten_fett = ""

        LastkombiNr = 0

        Dim temp As Lastfall

        lf_staendig.Clear()
        lf_nicht_staendig.Clear()

        ' The partition keeps the order of _hbv.Lastfaelle, which fixes the label order and which
        ' case leads first in the rotation below.
        For Each Lastfall As Lastfall In _hbv.Lastfaelle
            If Lastfall.KLED = KLED.staendig Then
                lf_staendig.Add(Lastfall)
            Else
                lf_nicht_staendig.Add(Lastfall)
            End If
        Next

        ' The counter is advanced even without permanent cases, so numbering then starts at 2 and
        ' the labels start with "+".
        LastkombiNr = LastkombiNr + 1
        If lf_staendig.Count > 0 Then

            ' Concatenating a Double with & uses the current culture, so the factor may appear as
            ' 1,35 in the label.
            LastString_maxlasten = 1.35 & "*(LF" & lf_staendig.Item(0).LastfallNummer.ToString
            For l As Integer = 1 To lf_staendig.Count - 1
                LastString_maxlasten = LastString_maxlasten + "+LF" & lf_staendig.Item(l).LastfallNummer.ToString
            Next
            LastString_maxlasten = LastString_maxlasten & ")"
            KmodMax = lf_staendig.Item(0).Kmod
            ' The pure permanent combination uses the timber member's kmod for permanent duration,
            ' not a load case's own Kmod.
            Lastkombi_maxlasten = New Lastkombination(LastString_maxlasten, LastkombiNr, _hbv.Holzbalken.kmod(KLED.staendig))
            For Each staendig As Lastfall In lf_staendig
                SuperPosition(1.35, Lastkombi_maxlasten, staendig)
            Next
            _lastkombinationen.Add(Lastkombi_maxlasten)
        End If

       
        ' die ständigen Lasten zusammenfassen mit den nicht ständigen und dann ueberlagern

        KmodMax = 0
        If lf_nicht_staendig.Count > 0 Then


            ' One combination per variable case acting alone as leading action, each carrying that
            ' case's Kmod.
            For Each leitLastfall In lf_nicht_staendig

                ' das ist die Nummer der Kombination
                LastkombiNr = LastkombiNr + 1

                LastString_mitmaxlasten_fett = "+" & 1.5 & "*LF" & leitLastfall.LastfallNummer.ToString


                ' The permanent label is reused as a prefix, while the permanent forces are added
                ' again below, because each combination starts empty.
                Lastkombi_mitmaxlastfall = New Lastkombination(LastString_maxlasten & LastString_mitmaxlasten_fett, LastkombiNr, leitLastfall.Kmod)

                For Each lf As Lastfall In lf_staendig
                    SuperPosition(1.35, Lastkombi_mitmaxlastfall, lf)
                Next


                SuperPosition(1.5, Lastkombi_mitmaxlastfall, leitLastfall)

                _lastkombinationen.Add(Lastkombi_mitmaxlastfall)
            Next

            ' An indexed loop is needed here because the list is rotated inside it; a For Each
            ' would fail once the list changes. After n passes the list is back in its original
            ' order.
            For l As Integer = 0 To lf_nicht_staendig.Count - 1

                ' das ist die Nummer der Kombination
                LastkombiNr = LastkombiNr + 1

                ' hier wird der maximalkriechfaktor berechnet


                KmodMax = 0

                ' The case currently at index 0 leads with 1.5, and every other case is labelled
                ' with 1.5 times its psi0.
                LastString_mitmaxlasten_fett = "+" & 1.5 & "*LF" & lf_nicht_staendig.Item(0).LastfallNummer.ToString

                For i As Integer = 1 To lf_nicht_staendig.Count - 1
                    LastString_mitmaxlasten_fett = LastString_mitmaxlasten_fett & "+" & 1.5 & "*" & lf_nicht_staendig.Item(i).psi0.ToString & "*LF" & _
                                                    lf_nicht_staendig.Item(i).LastfallNummer.ToString
                Next

                ' Only the order changes between passes, never the set of cases, so this maximum
                ' Kmod is the same in every rotated combination.
                For Each lfall As Lastfall In lf_nicht_staendig
                    If KmodMax < lfall.Kmod Then
                        KmodMax = lfall.Kmod
                    End If
                Next

                Lastkombi_mitmaxlastfall = New Lastkombination(LastString_maxlasten & LastString_mitmaxlasten_fett, LastkombiNr, KmodMax)

                For Each lf As Lastfall In lf_staendig
                    SuperPosition(1.35, Lastkombi_mitmaxlastfall, lf)
                Next

                SuperPosition(1.5, Lastkombi_mitmaxlastfall, lf_nicht_staendig(0))

                For i As Integer = 1 To lf_nicht_staendig.Count - 1
                    ' The accompanying factor is the product, e.g. psi0 0.7 gives 1.05 on that
                    ' case's forces.
                    SuperPosition(1.5 * lf_nicht_staendig(i).psi0, Lastkombi_mitmaxlastfall, lf_nicht_staendig(i))
                Next

                _lastkombinationen.Add(Lastkombi_mitmaxlastfall)

                ' das ganze hinrollen
                temp = lf_nicht_staendig.Item(0)
                lf_nicht_staendig.Add(temp)
                lf_nicht_staendig.RemoveAt(0)
            Next
        End If

        ' The selection runs only after all combinations exist; the four calls are independent of
        ' one another.
        SetMaxKombiHolz_Moment()
        SetMaxKombiHolz_Querkraft()
        SetMaxKombiHolz_Schubfluss()
        SetMaxKombiBeton()
    End Sub
    ''' <summary>
    ''' Same structure and the same factors, 1.35 and 1.5, as Ueberlagerung_DIN_EC, so the two give
    ''' identical combinations for identical load cases.
    ''' </summary>
    Private Sub Ueberlagerung_SIA260()
        ' Lastfaelle nach staendig und nicht staendig
        ' aufteilen !!!!
        Dim lf_staendig As New List(Of Lastfall)

        ' Lastfaelle ohne staendig
        Dim lf_nicht_staendig As New List(Of Lastfall)

        Dim KmodMax As Single = 0.0
        Dim LastString_maxlasten As String

        Dim LastString_mitmaxlasten_fett As String

        Dim LastkombiNr As Integer

        Dim Lastkombi_maxlasten As Lastkombination

        Dim Lastkombi_mitmaxlastfall As Lastkombination

        LastString_maxlasten = ""

        LastString_mitmaxlasten_fett = ""

        LastkombiNr = 0

        Dim temp As Lastfall

        lf_staendig.Clear()
        lf_nicht_staendig.Clear()

        For Each Lastfall As Lastfall In _hbv.Lastfaelle

            If Lastfall.KLED = KLED.staendig Then
                lf_staendig.Add(Lastfall)
            Else
                lf_nicht_staendig.Add(Lastfall)
            End If

        Next

        LastkombiNr = LastkombiNr + 1
        If lf_staendig.Count > 0 Then

            LastString_maxlasten = 1.35 & "*(LF" & lf_staendig.Item(0).LastfallNummer.ToString
            For l As Integer = 1 To lf_staendig.Count - 1
                LastString_maxlasten = LastString_maxlasten + "+LF" & lf_staendig.Item(l).LastfallNummer.ToString
            Next
            LastString_maxlasten = LastString_maxlasten & ")"
            KmodMax = lf_staendig.Item(0).Kmod
            Lastkombi_maxlasten = New Lastkombination(LastString_maxlasten, LastkombiNr, _hbv.Holzbalken.kmod(KLED.staendig))
            For Each staendig As Lastfall In lf_staendig
                SuperPosition(1.35, Lastkombi_maxlasten, staendig)
            Next
            _lastkombinationen.Add(Lastkombi_maxlasten)
        End If

        ' die ständigen Lasten zusammenfassen mit den nicht ständigen und dann ueberlagern

        KmodMax = 0
        ' Produces n single-leading combinations and then n rotated combinations with psi0-reduced
        ' accompanying actions, as in the DIN/EC routine.
        If lf_nicht_staendig.Count > 0 Then


            For Each leitLastfall In lf_nicht_staendig

                ' das ist die Nummer der Kombination
                LastkombiNr = LastkombiNr + 1

                LastString_mitmaxlasten_fett = "+" & 1.5 & "*LF" & leitLastfall.LastfallNummer.ToString


                Lastkombi_mitmaxlastfall = New Lastkombination(LastString_maxlasten & LastString_mitmaxlasten_fett, LastkombiNr, leitLastfall.Kmod)

                For Each lf As Lastfall In lf_staendig
                    SuperPosition(1.35, Lastkombi_mitmaxlastfall, lf)
                Next


                SuperPosition(1.5, Lastkombi_mitmaxlastfall, leitLastfall)

                _lastkombinationen.Add(Lastkombi_mitmaxlastfall)
            Next

            ' Rotation by Add and RemoveAt needs this indexed loop rather than a For Each over the
            ' same list.
            For l As Integer = 0 To lf_nicht_staendig.Count - 1

                ' das ist die Nummer der Kombination
                LastkombiNr = LastkombiNr + 1

                ' hier wird der maximalkriechfaktor berechnet


                KmodMax = 0

                LastString_mitmaxlasten_fett = "+" & 1.5 & "*LF" & lf_nicht_staendig.Item(0).LastfallNummer.ToString

                For i As Integer = 1 To lf_nicht_staendig.Count - 1
                    LastString_mitmaxlasten_fett = LastString_mitmaxlasten_fett & "+" & 1.5 & "*" & lf_nicht_staendig.Item(i).psi0.ToString & "*LF" & _
                                                    lf_nicht_staendig.Item(i).LastfallNummer.ToString
                Next

                For Each lfall As Lastfall In lf_nicht_staendig
                    If KmodMax < lfall.Kmod Then
                        KmodMax = lfall.Kmod
                    End If
                Next

                Lastkombi_mitmaxlastfall = New Lastkombination(LastString_maxlasten & LastString_mitmaxlasten_fett, LastkombiNr, KmodMax)

                For Each lf As Lastfall In lf_staendig
                    SuperPosition(1.35, Lastkombi_mitmaxlastfall, lf)
                Next

                SuperPosition(1.5, Lastkombi_mitmaxlastfall, lf_nicht_staendig(0))

                For i As Integer = 1 To lf_nicht_staendig.Count - 1
                    SuperPosition(1.5 * lf_nicht_staendig(i).psi0, Lastkombi_mitmaxlastfall, lf_nicht_staendig(i))
                Next

                _lastkombinationen.Add(Lastkombi_mitmaxlastfall)

                ' das ganze hinrollen
                temp = lf_nicht_staendig.Item(0)
                lf_nicht_staendig.Add(temp)
                lf_nicht_staendig.RemoveAt(0)
            Next
        End If

        SetMaxKombiHolz_Moment()
        SetMaxKombiHolz_Querkraft()
        SetMaxKombiHolz_Schubfluss()
        SetMaxKombiBeton()
    End Sub
    ''' <summary>
    ''' Same scheme as Ueberlagerung_DIN_EC, except that permanent cases get 1.3 instead of 1.35 in
    ''' both the labels and the superposition; variable cases keep 1.5.
    ''' </summary>
    Private Sub Ueberlagerung_NTC()
        ' Lastfaelle nach staendig und nicht staendig
        ' aufteilen !!!!
        Dim lf_staendig As New List(Of Lastfall)

        ' Lastfaelle ohne staendig
        Dim lf_nicht_staendig As New List(Of Lastfall)

        Dim KmodMax As Single = 0.0
        Dim LastString_maxlasten As String

        Dim LastString_mitmaxlasten_fett As String

        Dim LastkombiNr As Integer

        Dim Lastkombi_maxlasten As Lastkombination

        Dim Lastkombi_mitmaxlastfall As Lastkombination

        LastString_maxlasten = ""

        LastString_mitmaxlasten_fett = ""

        LastkombiNr = 0

        Dim temp As Lastfall

        lf_staendig.Clear()
        lf_nicht_staendig.Clear()

        For Each Lastfall As Lastfall In _hbv.Lastfaelle

            If Lastfall.KLED = KLED.staendig Then
                lf_staendig.Add(Lastfall)
            Else
                lf_nicht_staendig.Add(Lastfall)
            End If

        Next

        LastkombiNr = LastkombiNr + 1
        If lf_staendig.Count > 0 Then

            ' The factor 1.3 here must match the 1.3 passed to every SuperPosition call for
            ' permanent cases, or the label would not describe the stored forces.
            LastString_maxlasten = 1.3 & "*(LF" & lf_staendig.Item(0).LastfallNummer.ToString
            For l As Integer = 1 To lf_staendig.Count - 1
                LastString_maxlasten = LastString_maxlasten + "+LF" & lf_staendig.Item(l).LastfallNummer.ToString
            Next
            LastString_maxlasten = LastString_maxlasten & ")"
            KmodMax = lf_staendig.Item(0).Kmod
            Lastkombi_maxlasten = New Lastkombination(LastString_maxlasten, LastkombiNr, _hbv.Holzbalken.kmod(KLED.staendig))
            For Each staendig As Lastfall In lf_staendig
                SuperPosition(1.3, Lastkombi_maxlasten, staendig)
            Next
            _lastkombinationen.Add(Lastkombi_maxlasten)
        End If

        ' die ständigen Lasten zusammenfassen mit den nicht ständigen und dann ueberlagern

        KmodMax = 0
        If lf_nicht_staendig.Count > 0 Then


            For Each leitLastfall In lf_nicht_staendig

                ' das ist die Nummer der Kombination
                LastkombiNr = LastkombiNr + 1

                LastString_mitmaxlasten_fett = "+" & 1.5 & "*LF" & leitLastfall.LastfallNummer.ToString

                Lastkombi_mitmaxlastfall = New Lastkombination(LastString_maxlasten & LastString_mitmaxlasten_fett, LastkombiNr, leitLastfall.Kmod)

                For Each lf As Lastfall In lf_staendig
                    SuperPosition(1.3, Lastkombi_mitmaxlastfall, lf)
                Next

                SuperPosition(1.5, Lastkombi_mitmaxlastfall, leitLastfall)

                _lastkombinationen.Add(Lastkombi_mitmaxlastfall)
            Next

            ' Rotated combinations: the leading case gets 1.5, the others 1.5*psi0, and Kmod is
            ' the largest among the variable cases.
            For l As Integer = 0 To lf_nicht_staendig.Count - 1

                ' das ist die Nummer der Kombination
                LastkombiNr = LastkombiNr + 1

                ' hier wird der maximalkriechfaktor berechnet


                KmodMax = 0

                LastString_mitmaxlasten_fett = "+" & 1.5 & "*LF" & lf_nicht_staendig.Item(0).LastfallNummer.ToString

                For i As Integer = 1 To lf_nicht_staendig.Count - 1
                    LastString_mitmaxlasten_fett = LastString_mitmaxlasten_fett & "+" & 1.5 & "*" & lf_nicht_staendig.Item(i).psi0.ToString & "*LF" & _
                                                    lf_nicht_staendig.Item(i).LastfallNummer.ToString
                Next

                For Each lfall As Lastfall In lf_nicht_staendig
                    If KmodMax < lfall.Kmod Then
                        KmodMax = lfall.Kmod
                    End If
                Next

                Lastkombi_mitmaxlastfall = New Lastkombination(LastString_maxlasten & LastString_mitmaxlasten_fett, LastkombiNr, KmodMax)

                For Each lf As Lastfall In lf_staendig
                    SuperPosition(1.3, Lastkombi_mitmaxlastfall, lf)
                Next

                SuperPosition(1.5, Lastkombi_mitmaxlastfall, lf_nicht_staendig(0))

                For i As Integer = 1 To lf_nicht_staendig.Count - 1
                    SuperPosition(1.5 * lf_nicht_staendig(i).psi0, Lastkombi_mitmaxlastfall, lf_nicht_staendig(i))
                Next

                _lastkombinationen.Add(Lastkombi_mitmaxlastfall)

                ' das ganze hinrollen
                temp = lf_nicht_staendig.Item(0)
                lf_nicht_staendig.Add(temp)
                lf_nicht_staendig.RemoveAt(0)
            Next
        End If

        ' Governing combinations are selected from the complete list, as in the other two
        ' routines.
        SetMaxKombiHolz_Moment()
        SetMaxKombiHolz_Querkraft()
        SetMaxKombiHolz_Schubfluss()
        SetMaxKombiBeton()
    End Sub

    ''' <summary>
    ''' The first argument, despite its name, receives the load factor, e.g. 1.35 or 1.5*psi0. The
    ''' forces are accumulated with +=, so each routine calls this exactly once per load case and
    ''' combination; a second call would double that case's share.
    ''' </summary>
    Private Sub SuperPosition(ByVal KmodMax As Double, ByRef Lk As Lastkombination, ByRef Lf As Lastfall)
        ' Indices run from 0 through Lastfall.Rp inclusive, the same range every method in this
        ' class scans.
        For i As Integer = 0 To Lastfall.Rp
            ' Fuer jeden Zustandsvektor (differential) die Ueberlagerung bestimmen
            Lk.Schnittgroessen_t0(i) += KmodMax * Lf.CharakteristischeSchnittgroessen_t0(i)
            ' The too state is superposed with the same factor as t0, so both times always stay in
            ' step for the selection methods.
            Lk.Schnittgroessen_too(i) += KmodMax * Lf.CharakteristischeSchnittgroessen_too(i)
        Next
    End Sub
End Class
End Namespace
