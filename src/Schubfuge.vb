' Schubfuge splits the span into ten regions, each with its own connector spacing in
' _Verbinderanordnung. It turns these into per-point arrays of Lastfall.Rp + 1 entries: four
' slip-modulus lines (Tragfaehigkeit and Gebrauchstauglichkeit, each at t0 and too) and one
' shear-resistance line. For each point it first sets the screw-in angle on its single shared
' SollavoVerbinderPaar, depending on whether the point lies within the support length at either
' end, and only then reads that pair's stiffness or capacity. The angle is therefore state that
' each per-point step overwrites. VerbinderSpalte supplies how many connector rows fit across the
' beam width and how many pairs stay clear of a charring depth. Setters that change spacing,
' supports or the row object recompute the slip-modulus lines at once, and the line indexer
' recomputes them again on every read.
Option Explicit On 
Imports DevExpress.XtraPrinting

Public Class Schubfuge

    ''' <summary>
    ''' _minAbstand has three roles: it is the initial spacing of all ten regions, the edge value
    ''' handed to VerbinderSpalte, and the start index of the blocks that begin at point 80 in
    ''' VB_Abstaende. Changing it therefore also moves those block boundaries.
    ''' </summary>
    Public Const _minAbstand As Integer = 80

    ''' <summary>
    ''' This is the per-point shear resistance, rebuilt on every read of Schubdeckungslinie. Indices
    ''' 0 to 199 come in ten blocks of 20, one block per region, and index 200 reuses region 9.
    ''' </summary>
    Private _Schubdeckungslinie(Lastfall.Rp) As Double

    ''' <summary>
    ''' These arrays are filled only by Aktualisiere_Verschiebungsmodulinie, each entry as rows ×
    ''' pair modulus ÷ region spacing.
    ''' </summary>
    Private _Verschiebungsmodullinie_gzt_t0(Lastfall.Rp) As Double
    Private _Verschiebungsmodullinie_gzt_too(Lastfall.Rp) As Double

    Private _Verschiebungsmodullinie_ggt_t0(Lastfall.Rp) As Double
    Private _Verschiebungsmodullinie_ggt_too(Lastfall.Rp) As Double

    ''' <summary>
    ''' This holds the connector spacing of each of the ten span regions. Every per-point value
    ''' divides by one of these entries, so a zero entry yields an infinite value.
    ''' </summary>
    Private _Verbinderanordnung(9) As Double
    ''' <summary>
    ''' Per-point spacing cache, written by VB_Abstaende according to _hbv.OptBereiche.
    ''' </summary>
    Private _VB_Abstaende(Lastfall.Rp) As Double

    ''' <summary>
    ''' This is the one pair whose Einschraubwinkel is overwritten for each point during the line
    ''' computations.
    ''' </summary>
    Private _verbindertyp As SollavoVerbinderPaar

    Private _VerbinderSpalte As VerbinderSpalte
    Private _hbv As HbvTraeger

    Private _Symmetrisch As Boolean

    Private _AuflagerLinksAnders As Boolean = False
    Private _AuflagerRechtsAnders As Boolean = False
    ''' <summary>
    ''' Within this distance of each beam end, points get the 90/45 angle when the matching
    ''' AuflagerLinksAnders or AuflagerRechtsAnders flag is set. It is exposed as
    ''' LaengeSenkrechtschraubung.
    ''' </summary>
    Private _AuflagerLaenge As Double = 500

    Private _VerbinderBrandschutzoptimiert As Boolean = False


    Public Sub New(ByVal HbvTraeger As HbvTraeger)

        _hbv = HbvTraeger

        ' The row count comes from the beam width at this moment. The width is passed as a Double
        ' value, so a later width change on the beam does not reach this object.
        _VerbinderSpalte = New VerbinderSpalte(_hbv.Holzbalken.Balkenbreite, False, _minAbstand, Verbindertyp)

        For i As Integer = 0 To 9
            _Verbinderanordnung(i) = _minAbstand
        Next

        _verbindertyp = New SollavoVerbinderPaar(_hbv, Enums.Verbindertyp.SOLLAVO_VB_100)

        _Symmetrisch = False

        Aktualisiere_Verschiebungsmodulinie()

    End Sub

    Public Property Verbindertyp() As SollavoVerbinderPaar
        Get
            Return _verbindertyp
        End Get
        Set(ByVal Value As SollavoVerbinderPaar)
            _verbindertyp = Value
        End Set
    End Property

    ''' <summary>
    ''' Returns the outline width across the beam. It is made up of the rows' 20-wide footprints,
    ''' the gaps between rows, and on each side the overhang past the formwork (70.7 for VB_100,
    ''' 116.655 for VB_165, minus _hbv.Schalungsdicke). Any other connector type leaves the implicit
    ''' return value at 0.
    ''' </summary>
    Public ReadOnly Property Schraubenumrisslaenge() As Double

        Get
            'Diese Länge wird angesetzt, sobald mit der Bauhoreinrichtung
            '(wie Klemmen) gearbeitet wird.

            '70,7 mm dick soll sie sein, da sie hochkant bis auf 4 mm an die
            'Schalungskanten steht und bei 35 mm Schalung 31 mm übersteht
            'soll logischerweise nur die Schalungskante bis zur Schraubenkante
            'gedämmt sein. VB_Abmessungen sind so gewählt, dass 20mm
            'Abstand der Verbinderreihen inbegriffen sind und Brandschutz-
            'optimierung nur für 2 Reihen gedacht ist.

            'Berechnung der Schraubenumrisslänge im Grundriss.
            '20 mm Abstand ist eine sinnvolle Grösse, damit eine normale Bauhölzer-
            'klemme verwendet werden kann.

            Dim VB_Breite As Integer = 20
            ' This row gap is used only in the fire-optimised branch; the other branch spreads the
            ' rows across the width instead.
            Dim VB_Abstand As Integer = 20
            Dim Randabstand As Double

            ' Outline = rows*20 + (rows-1)*gap + 2*(overhang - formwork). Example with VB_100,
            ' 2 rows, ts 35 and fire optimisation: 40 + 20 + 71.4 = 131.4.
            If VerbinderBrandschutzOptimiert = True Then
                Select Case Verbindertyp.SchraubenTyp
                    Case Enums.Verbindertyp.SOLLAVO_VB_100
                        Schraubenumrisslaenge = _
                        (_VerbinderSpalte.Verbinderreihen * VB_Breite + _
                        (_VerbinderSpalte.Verbinderreihen - 1) * VB_Abstand) + 2 * (70.7 - _hbv.Schalungsdicke)

                    Case Enums.Verbindertyp.SOLLAVO_VB_165
                        Schraubenumrisslaenge = _
                        (_VerbinderSpalte.Verbinderreihen * VB_Breite + _
                        (_VerbinderSpalte.Verbinderreihen - 1) * VB_Abstand) + 2 * (116.655 - _hbv.Schalungsdicke)

                End Select
            Else
                'Berechnung der Randabstände... Reihen Anzahl ist bekannt
                'Also eine Reihe ABstand im Schnitt... Abstand der Verbinder dazu
                'nehmen... Dann ANzahl an Reihen minus 1 = anzahl der ABstände
                'Abziehen ... Durch NEUENxSchnitt +1 teielen
                'Es ist nicht möglich, von der maximalbelegung von 3 Spalten
                'auf die minimalbelegung von 2 Spalten zu wechseln.

                'Randabstand = Abstand zwischen den Reihen

                Randabstand = (_hbv.Holzbalken.Balkenbreite _
                - _hbv.Schubfuge.VerbinderSpalte.Verbinderreihen * 20.0F) _
                / (_hbv.Schubfuge.VerbinderSpalte.Verbinderreihen + 1)

                ' Neu tracks the edge distance, which becomes 30 once the equal-spacing value
                ' drops below that. Only Randabstand enters the outline. The row count here is
                ' read through _hbv.Schubfuge, while the formula below uses this object's
                ' _VerbinderSpalte.
                Dim Neu As Double = Randabstand

                ' If equal spacing leaves less than 30 at the edges, both edges are fixed at 30
                ' and the rest is shared among the rows-1 inner gaps. Example: width 160 with 3
                ' rows gives (160-60)/4 = 25, so the gap becomes (160-60-60)/2 = 20.
                If Neu < 30 Then
                    Neu = 30
                    Randabstand = (_hbv.Holzbalken.Balkenbreite _
                    - 2 * Neu _
                    - _hbv.Schubfuge.VerbinderSpalte.Verbinderreihen * 20.0F) _
                    / (_hbv.Schubfuge.VerbinderSpalte.Verbinderreihen - 1)
                End If

                ' Any gap under 20 is raised to 20 whatever the width. Example: width 140 with 3
                ' rows gives 20, then (140-120)/2 = 10, which is replaced by 20.
                If Randabstand < 20 Then
                    Neu = 30
                    Randabstand = 20
                End If

                ' Example: width 200, 2 rows, VB_100, ts 35 give a gap of (200-40)/3 ≈ 53.3 and an
                ' outline of 40 + 53.3 + 71.4 ≈ 164.7.
                Select Case Verbindertyp.SchraubenTyp
                    Case Enums.Verbindertyp.SOLLAVO_VB_100
                        Schraubenumrisslaenge = _
                        (_VerbinderSpalte.Verbinderreihen * VB_Breite + _
                        (_VerbinderSpalte.Verbinderreihen - 1) * Randabstand) + 2 * (70.7 - _hbv.Schalungsdicke)

                    Case Enums.Verbindertyp.SOLLAVO_VB_165
                        Schraubenumrisslaenge = _
                        (_VerbinderSpalte.Verbinderreihen * VB_Breite + _
                        (_VerbinderSpalte.Verbinderreihen - 1) * Randabstand) + 2 * (116.655 - _hbv.Schalungsdicke)

                End Select
            End If

            Return Schraubenumrisslaenge
        End Get

    End Property

    Public Property Symmetrisch() As Boolean
        Get
            Return _Symmetrisch
        End Get
        Set(ByVal Value As Boolean)
            _Symmetrisch = Value
        End Set
    End Property

    ''' <summary>
    ''' Length of one of the ten regions that _Verbinderanordnung indexes.
    ''' </summary>
    Public ReadOnly Property VB_Bereichlaenge() As Double
        Get
            Return _hbv.Stuetzweite / 10
        End Get
    End Property

    Public Property AuflagerLinksAnders() As Boolean
        Get
            Return _AuflagerLinksAnders
        End Get
        Set(ByVal Value As Boolean)
            _AuflagerLinksAnders = Value
            ' Either support flag changes the screw angle of points near that end, so the
            ' slip-modulus lines are recomputed immediately.
            Aktualisiere_Verschiebungsmodulinie()
        End Set
    End Property

    Public Property AuflagerRechtsAnders() As Boolean
        Get
            Return _AuflagerRechtsAnders
        End Get
        Set(ByVal Value As Boolean)
            _AuflagerRechtsAnders = Value
            Aktualisiere_Verschiebungsmodulinie()
        End Set
    End Property

    Public Property LaengeSenkrechtschraubung() As Double
        Get
            Return _AuflagerLaenge
        End Get
        Set(ByVal Value As Double)
            ' Nothing is recomputed here. The new length takes effect on the next
            ' Verschiebungsmodullinie or Schubdeckungslinie read, since both of those recompute.
            _AuflagerLaenge = Value

        End Set
    End Property

    Public Property VB_Anordnung() As Double()
        Get
            ' This hands out the internal array, so editing its elements changes the spacings
            ' without the immediate recompute that the setter performs.
            Return _Verbinderanordnung
        End Get
        Set(ByVal Value As Double())
            ' Stores the caller's array itself, not a copy.
            _Verbinderanordnung = Value
            Aktualisiere_Verschiebungsmodulinie()
        End Set
    End Property

    ''' <summary>
    ''' Expands the ten region spacings into the per-point cache according to _hbv.OptBereiche. A
    ''' value of 2 uses region 0 everywhere, 4 and 5 draw on a subset of regions in longer blocks,
    ''' and any other value gives each region its own block. The same cached array is returned each
    ''' time.
    ''' </summary>
    Public ReadOnly Property VB_Abstaende() As Double()
        Get


            Select Case _hbv.OptBereiche

                Case 2
                    'Ganze Länge
                    For i As Integer = 0 To Lastfall.Rp
                        _VB_Abstaende(i) = VB_Anordnung(0)
                    Next

                ' Blocks: points 0–39 from region 0, 40–99 from region 3, 100–159 from region 6,
                ' and 160 to the end from region 9.
                Case 4
                    'Sonderlösung für die 3ten, 4ten, 7ten und 8ten VB Spalten
                    'Diese Verbinder stehen tendaenziell etwas mehr als sonst, um
                    'einen besseren Uebergang zu schaffen.

                    'Erste 4m
                    For i As Integer = 0 To 39
                        _VB_Abstaende(i) = VB_Anordnung(0)
                    Next

                    'Nächste 2m
                    For i As Integer = 40 To 99
                        _VB_Abstaende(i) = VB_Anordnung(3)
                    Next

                    'Nächste 4m
                    For i As Integer = 100 To 159
                        _VB_Abstaende(i) = VB_Anordnung(6)
                    Next

                    'Letzte 4m
                    For i As Integer = 160 To Lastfall.Rp
                        _VB_Abstaende(i) = VB_Anordnung(9)
                    Next

                ' Blocks draw on regions 0, 2, 4, 6 and 9, in that order along the span.
                Case 5
                    'Sonderlösung für die 3., 4., 6., 7., und 9. VB Spalten
                    'Diese Verbinder stehen tendaenziell etwas mehr als sonst, um
                    'einen besseren Uebergang zu schaffen.

                    'Erste 4m
                    For i As Integer = 0 To 39
                        _VB_Abstaende(i) = VB_Anordnung(0)
                    Next

                    'Nächste 2m
                    For i As Integer = 40 To 79
                        _VB_Abstaende(i) = VB_Anordnung(2)
                    Next

                    'Nächste 2m
                    For i As Integer = _minAbstand To 119
                        ' This block starts at _minAbstand, i.e. 80, which meets the block ending
                        ' at 79.
                        _VB_Abstaende(i) = VB_Anordnung(4)
                    Next

                    'Nächste 4m
                    For i As Integer = 120 To 159
                        _VB_Abstaende(i) = VB_Anordnung(6)
                    Next

                    'Letzte 4m
                    For i As Integer = 160 To Lastfall.Rp
                        _VB_Abstaende(i) = VB_Anordnung(9)
                    Next

                ' Each region gets its own block, but region 0 takes points 0–20 and region 1 only
                ' 21–39. That split differs from the 20-point blocks used by Schubdeckungslinie
                ' and the slip-modulus lines.
                Case Else

                    'Erste 2m
                    For i As Integer = 0 To 20
                        _VB_Abstaende(i) = VB_Anordnung(0)
                    Next

                    For i As Integer = 21 To 39
                        _VB_Abstaende(i) = VB_Anordnung(1)
                    Next

                    For i As Integer = 40 To 59
                        _VB_Abstaende(i) = VB_Anordnung(2)
                    Next

                    'Nächste 2m
                    For i As Integer = 60 To 79
                        _VB_Abstaende(i) = VB_Anordnung(3)
                    Next

                    For i As Integer = _minAbstand To 99
                        _VB_Abstaende(i) = VB_Anordnung(4)
                    Next

                    'Nächste 2m
                    For i As Integer = 100 To 119
                        _VB_Abstaende(i) = VB_Anordnung(5)
                    Next

                    For i As Integer = 120 To 139
                        _VB_Abstaende(i) = VB_Anordnung(6)
                    Next

                    'Nächste 2m
                    For i As Integer = 140 To 159
                        _VB_Abstaende(i) = VB_Anordnung(7)
                    Next

                    For i As Integer = 160 To 179
                        _VB_Abstaende(i) = VB_Anordnung(8)
                    Next

                    'Letzte 2m
                    For i As Integer = 180 To Lastfall.Rp
                        _VB_Abstaende(i) = VB_Anordnung(9)
                    Next
            End Select

            Return _VB_Abstaende

        End Get

    End Property

    Public ReadOnly Property MaxVBAbstand() As Double
        '(10 Punkte .... 4 Massen) -> Max Abstand

        Get
            ' The spacings are copied before sorting so that the region order in
            ' _Verbinderanordnung stays untouched.
            Dim s(9) As Double
            Dim i As Integer

            For i = 0 To 9
                s(i) = _Verbinderanordnung(i)
            Next

            Array.Sort(s)

            ' After the ascending sort, s(0) is the smallest spacing. Example: spacings from 80 to
            ' 170 give 320.
            Return s(0) * 4

        End Get
    End Property

    Public Property VerbinderBrandschutzOptimiert() As Boolean
        Get
            Return _VerbinderBrandschutzoptimiert
        End Get
        Set(ByVal Value As Boolean)
            _VerbinderBrandschutzoptimiert = Value

            ' The flag is mirrored into the current VerbinderSpalte, where MoeglicheReihenBS uses
            ' it to choose its layout. Assigning a new VerbinderSpalte later does not carry the
            ' flag over.
            VerbinderSpalte.BrandschutzOptimiert = Value


        End Set
    End Property

    Public Property VerbinderSpalte() As VerbinderSpalte
        Get
            Return _VerbinderSpalte
        End Get
        Set(ByVal Value As VerbinderSpalte)
            _VerbinderSpalte = Value
            ' A new row object changes the rows factor in every slip-modulus value, hence the
            ' recompute.
            Aktualisiere_Verschiebungsmodulinie()
        End Set
    End Property

    ''' <summary>
    ''' Builds the design shear resistance per point as characteristic capacity × kmod × rows ÷
    ''' region spacing ÷ GammaM. Example: VB_100, ts 35, angle 135/45 (capacity 9600), kmod 0.8, 2
    ''' rows, spacing 80, GammaM 1.3 give 9600·0.8·2/80/1.3 ≈ 147.7.
    ''' </summary>
    Public ReadOnly Property Schubdeckungslinie() As Double()
        Get
            ' This is the distance between neighbouring points; point k lies at k times this from
            ' the left end.
            Dim Laengenabstand As Double = _hbv.Stuetzweite / Lastfall.Rp
            ' These defaults never reach the result. Without LFK_Tragfaehigkeit every point is 0,
            ' and with it the Select below overwrites both values.
            Dim GammaM As Single = 1.3
            Dim Kmod As Single = 0.8

            If IsNothing(_hbv.LFK_Tragfaehigkeit) = False Then
                ' NTC_2008 uses GammaM 1.5 and every other norm except SIA uses 1.3, each with
                ' kmod taken from the governing shear combination.
                Select Case _hbv.Bemessungsnorm
                    Case Enums.Bemessungsnormen.NTC_2008
                        GammaM = 1.5
                        Kmod = _hbv.LFK_Tragfaehigkeit.MassgebendeKombinationHolz_Querkraft.Kmod
                    Case Enums.Bemessungsnormen.DIN1052_2004
                        GammaM = 1.3
                        Kmod = _hbv.LFK_Tragfaehigkeit.MassgebendeKombinationHolz_Querkraft.Kmod
                    Case Enums.Bemessungsnormen.SIA_265
                        ' SIA ignores the load combination and uses the fixed values
                        ' kmod 1 and GammaM 1.7.
                        GammaM = 1.7
                        Kmod = 1
                    Case Else
                        GammaM = 1.3
                        Kmod = _hbv.LFK_Tragfaehigkeit.MassgebendeKombinationHolz_Querkraft.Kmod
                End Select
            End If

            For i As Integer = 0 To 9
                For j As Integer = 0 To 19

                    ' The angle is reset for each point before the support checks, because the
                    ' shared pair keeps whatever the previous point set.
                    Verbindertyp.Einschraubwinkel = Enums.Einschraubwinkel.SOLLAVO_135_45

                    ' The right-hand check runs after this one, so a point inside both zones on a
                    ' short span ends up with the right-hand angle. Example: point spacing 30 and
                    ' length 500 put points 0 to 16 in the left zone (480 ≤ 500, 510 > 500).
                    If AuflagerLinksAnders = True And (Laengenabstand * (i * 20 + j)) <= _AuflagerLaenge Then
                        Verbindertyp.Einschraubwinkel = Enums.Einschraubwinkel.SOLLAVO_90_45_links
                    End If

                    If AuflagerRechtsAnders = True And ((i * 20 + j) * Laengenabstand >= _hbv.Stuetzweite - _AuflagerLaenge) Then
                        Verbindertyp.Einschraubwinkel = Enums.Einschraubwinkel.SOLLAVO_90_45_rechts
                    End If

                    If IsNothing(_hbv.LFK_Tragfaehigkeit) = True Then
                        _Schubdeckungslinie(i * 20 + j) = 0
                    Else
                        ' CharakteristischeTragfähigkeit reads the angle just set, so this line
                        ' must follow the two checks. Region i supplies the spacing for its 20
                        ' points.
                        _Schubdeckungslinie(i * 20 + j) = _
                        Verbindertyp.CharakteristischeTragfähigkeit * Kmod * VerbinderSpalte.Verbinderreihen / VB_Anordnung(i) / GammaM

                    End If

                Next
            Next

            ' The last point has no block of its own: it reuses region 9 and keeps the angle left
            ' from point 199, without a support check of its own.
            If IsNothing(_hbv.LFK_Tragfaehigkeit) = True Then
                _Schubdeckungslinie(200) = 0
            Else
                _Schubdeckungslinie(200) = _
                Verbindertyp.CharakteristischeTragfähigkeit * Kmod * VerbinderSpalte.Verbinderreihen / VB_Anordnung(9) / GammaM

            End If

            ' Returns the internal array, which the next read rebuilds in place.
            Return _Schubdeckungslinie
        End Get

    End Property

    ''' <summary>
    ''' All four lines are recomputed on every read. The indexer then returns the internal array for
    ''' the requested state and time, shared with later reads.
    ''' </summary>
    Default Public ReadOnly Property Verschiebungsmodullinie(ByVal Grenzzustand As Enums.Grenzzustand, ByVal Zeitpunkt As Enums.Zeitpunkt) As Double()

        Get
            ' Aktualisiere sobald die Linie abgerufen wird.
            Aktualisiere_Verschiebungsmodulinie()

            Select Case Grenzzustand
                Case Enums.Grenzzustand.Tragfaehigkeit
                    Select Case Zeitpunkt
                        Case Enums.Zeitpunkt.t0
                            Return _Verschiebungsmodullinie_gzt_t0
                        Case Enums.Zeitpunkt.too
                            Return _Verschiebungsmodullinie_gzt_too
                    End Select
                Case Enums.Grenzzustand.Gebrauchstauglichkeit
                    Select Case Zeitpunkt
                        Case Enums.Zeitpunkt.t0
                            Return _Verschiebungsmodullinie_ggt_t0
                        Case Enums.Zeitpunkt.too
                            Return _Verschiebungsmodullinie_ggt_too
                    End Select
            End Select
            '(Ansonsten wird eine normale Signatur ein default zustand zugeordnet )
            'Das kein ASSERT ausgelöst wird.
            Return _Verschiebungsmodullinie_gzt_too
        End Get
    End Property

    ''' <summary>
    ''' Fills all four slip-modulus arrays in one pass over the points. For each point it sets the
    ''' angle on the shared pair, reads the pair's modulus for every state and time, and scales it
    ''' by rows ÷ region spacing. Example: VB_100, ts 35, angle 135/45 give KserMean 12750. With 2
    ''' rows at spacing 80, Gebrauchstauglichkeit/t0 is 2·12750/80 = 318.75 and Tragfaehigkeit/t0 is
    ''' two thirds of that, 212.5. Afterwards the pair is left holding the angle of point 200.
    ''' </summary>
    Private Sub Aktualisiere_Verschiebungsmodulinie()

        Dim Laengenabstand As Double = _hbv.Stuetzweite / Lastfall.Rp
        Dim Verschiebungsmodullinie() As Double

        ReDim Verschiebungsmodullinie(Lastfall.Rp)

        Dim Zaehler As Integer = 0

        For i As Integer = 0 To 9
            For j As Integer = 0 To 19

                ' Reset per point, because the pair still carries the previous point's angle.
                Verbindertyp.Einschraubwinkel = Enums.Einschraubwinkel.SOLLAVO_135_45

                If AuflagerLinksAnders = True And (Laengenabstand * (i * 20 + j)) <= _AuflagerLaenge Then
                    Verbindertyp.Einschraubwinkel = Enums.Einschraubwinkel.SOLLAVO_90_45_links
                End If

                If AuflagerRechtsAnders = True And ((i * 20 + j) * Laengenabstand >= _hbv.Stuetzweite - _AuflagerLaenge) Then
                    Verbindertyp.Einschraubwinkel = Enums.Einschraubwinkel.SOLLAVO_90_45_rechts
                End If

                ' Each indexer call on the pair also refreshes its _ts from the beam, so a changed
                ' formwork thickness takes effect on the next recompute.
                _Verschiebungsmodullinie_gzt_t0(i * 20 + j) = _
                (_VerbinderSpalte.Verbinderreihen * _verbindertyp(Enums.Grenzzustand.Tragfaehigkeit, Enums.Zeitpunkt.t0) / _Verbinderanordnung(i))

                _Verschiebungsmodullinie_gzt_too(i * 20 + j) = _
                (_VerbinderSpalte.Verbinderreihen * _verbindertyp(Enums.Grenzzustand.Tragfaehigkeit, Enums.Zeitpunkt.too) / _Verbinderanordnung(i))


                _Verschiebungsmodullinie_ggt_t0(i * 20 + j) = _
                (_VerbinderSpalte.Verbinderreihen * _verbindertyp(Enums.Grenzzustand.Gebrauchstauglichkeit, Enums.Zeitpunkt.t0) / _Verbinderanordnung(i))

                _Verschiebungsmodullinie_ggt_too(i * 20 + j) = _
                (_VerbinderSpalte.Verbinderreihen * _verbindertyp(Enums.Grenzzustand.Gebrauchstauglichkeit, Enums.Zeitpunkt.too) / _Verbinderanordnung(i))

            Next
        Next

            ' Point 200 repeats the support checks at position 200 × Laengenabstand before using
            ' region 9's spacing.
            Verbindertyp.Einschraubwinkel = Enums.Einschraubwinkel.SOLLAVO_135_45

            If AuflagerLinksAnders = True And (Laengenabstand * 200) <= _AuflagerLaenge Then
                Verbindertyp.Einschraubwinkel = Enums.Einschraubwinkel.SOLLAVO_90_45_links
            End If

            If AuflagerRechtsAnders = True And (200 * Laengenabstand >= _hbv.Stuetzweite - _AuflagerLaenge) Then
                Verbindertyp.Einschraubwinkel = Enums.Einschraubwinkel.SOLLAVO_90_45_rechts
            End If

            _Verschiebungsmodullinie_gzt_t0(200) = _
            (_VerbinderSpalte.Verbinderreihen * _verbindertyp(Enums.Grenzzustand.Tragfaehigkeit, Enums.Zeitpunkt.t0) / _Verbinderanordnung(9))

            _Verschiebungsmodullinie_gzt_too(200) = _
            (_VerbinderSpalte.Verbinderreihen * _verbindertyp(Enums.Grenzzustand.Tragfaehigkeit, Enums.Zeitpunkt.too) / _Verbinderanordnung(9))

            _Verschiebungsmodullinie_ggt_t0(200) = _
            (_VerbinderSpalte.Verbinderreihen * _verbindertyp(Enums.Grenzzustand.Gebrauchstauglichkeit, Enums.Zeitpunkt.t0) / _Verbinderanordnung(9))

            _Verschiebungsmodullinie_ggt_too(200) = _
            (_VerbinderSpalte.Verbinderreihen * _verbindertyp(Enums.Grenzzustand.Gebrauchstauglichkeit, Enums.Zeitpunkt.too) / _Verbinderanordnung(9))

    End Sub


End Class


''' <summary>
''' Represents one connector pair type: its catalogue name, plus a stiffness and a characteristic
''' capacity. Both values depend on the current screw-in angle and on the formwork thickness, which
''' is read from the beam at each query.
''' </summary>
Public Class SollavoVerbinderPaar

    Public Const _minRandabstand As Integer = 30
    Public Const _minAbstand_Senkrecht As Integer = 20
    Public Const _minAbstand_Paar As Integer = 20

    Private _Verbindertyp As Enums.Verbindertyp
    Private _HolzTyp As Enums.HolzTyp
    Private _SchraubenName As String

    Private _Winkel As Enums.Einschraubwinkel

    Private _zp As Enums.Zeitpunkt
    ''' <summary>
    ''' _zpFaktor and _KserMean are fields, so a Verschiebungsmodul read whose inputs match no case
    ''' returns the values left by the previous read.
    ''' </summary>
    Private _zpFaktor As Double
    Private _NklFaktor As Double
    Private _gz As Enums.Grenzzustand

    ''' <summary>
    ''' _ts stays 0 until Verschiebungsmodul or CharakteristischeTragfähigkeit first runs, and
    ''' Schalungsdicke reports this cached value.
    ''' </summary>
    Private _ts As Double

    'Eigenschaften pro verbinder
    Private _Kser05 As Double
    Private _KserMean As Double
    Private _zulTk As Double

    Private _hbv As HbvTraeger

    ''' <summary>
    ''' Only VB_100 and VB_165 get a name; for any other type Schraubenbezeichnung returns Nothing.
    ''' The angle keeps the enumeration's default value until a caller sets it.
    ''' </summary>
    Public Sub New(ByRef HbvTraeger As HbvTraeger, ByVal Verbindertyp As Enums.Verbindertyp)

        _hbv = HbvTraeger
        _gz = Enums.Grenzzustand.Tragfaehigkeit
        _HolzTyp = Enums.HolzTyp.SW

        _Verbindertyp = Verbindertyp

        Select Case _Verbindertyp
            Case Enums.Verbindertyp.SOLLAVO_VB_100
                _SchraubenName = "SOLLAVO VB-48-7.5 x 100"
            Case Enums.Verbindertyp.SOLLAVO_VB_165
                _SchraubenName = "SOLLAVO VB-48-7.5 x 165"
        End Select

    End Sub

    Public ReadOnly Property Schraubenbezeichnung() As String

        Get
            Return _SchraubenName
        End Get

    End Property

    Public ReadOnly Property SchraubenTyp() As Enums.Verbindertyp

        Get
            Return _Verbindertyp
        End Get

    End Property

    Public ReadOnly Property Schalungsdicke() As Double

        Get
            Return _ts
        End Get

    End Property


    ''' <summary>
    ''' The angle is stored as is. Both value properties read it, so set it before reading them.
    ''' </summary>
    Public Property Einschraubwinkel() As Enums.Einschraubwinkel

        Get
            Return _Winkel
        End Get
        Set(ByVal Value As Enums.Einschraubwinkel)
            _Winkel = Value
        End Set
    End Property

    ''' <summary>
    ''' Computes the modulus per pair as KserMean (from angle and formwork thickness) times a time
    ''' factor, with Tragfaehigkeit taking a further two thirds. Example: 90/45 at ts 35 gives 8000
    ''' - 3500 = 4500. At too in Nutzungsklasse 2 the factor 1/5 then yields 900 for
    ''' Gebrauchstauglichkeit and 600 for Tragfaehigkeit.
    ''' </summary>
    Default Public ReadOnly Property Verschiebungsmodul(ByVal GrenzZustand As Enums.Grenzzustand, ByVal Zeitpunkt As Enums.Zeitpunkt) As Double

        Get
            'Beim aufruf soll für ts ein Wert angegeben werden.
            'GZ und Zeitpunkt um in der Formel einsetzen zu kö bei aufruf
            _Winkel = Einschraubwinkel
            ' _ts is refreshed from the beam here and in CharakteristischeTragfähigkeit.
            ' CharakteristischeTragfähigkeit reads the same field.
            _ts = _hbv.Schalungsdicke

            ' Both connector types share the same KserMean formulas; only the capacity differs
            ' between them.
            Select Case _Verbindertyp

                Case Enums.Verbindertyp.SOLLAVO_VB_100

                    Select Case Einschraubwinkel
                        Case Enums.Einschraubwinkel.SOLLAVO_90_45_links
                            _KserMean = 8000 - 100 * _ts
                        Case Enums.Einschraubwinkel.SOLLAVO_90_45_rechts
                            _KserMean = 8000 - 100 * _ts
                        Case Enums.Einschraubwinkel.SOLLAVO_135_45
                            _KserMean = 25000 - 350 * _ts
                    End Select

                Case Enums.Verbindertyp.SOLLAVO_VB_165

                    Select Case Einschraubwinkel
                        Case Enums.Einschraubwinkel.SOLLAVO_90_45_links
                            _KserMean = 8000 - 100 * _ts
                        Case Enums.Einschraubwinkel.SOLLAVO_90_45_rechts
                            _KserMean = 8000 - 100 * _ts
                        Case Enums.Einschraubwinkel.SOLLAVO_135_45
                            _KserMean = 25000 - 350 * _ts
                    End Select

            End Select


            ' t0 uses factor 1. too uses 2/3 in Nutzungsklasse 1 and 1/5 in class 2; any other
            ' class keeps the factor from the previous call.
            Select Case Zeitpunkt
                Case Enums.Zeitpunkt.t0
                    _zpFaktor = 1
                Case Enums.Zeitpunkt.too
                    Select Case _hbv.Holzbalken.Nutzungsklasse  ' Autowert auf 2 gezwungen
                        Case 1
                            _zpFaktor = 2 / 3
                        Case 2
                            _zpFaktor = 1 / 5
                    End Select
            End Select

            ' Any other state falls off the end and returns 0.
            Select Case GrenzZustand
                Case Enums.Grenzzustand.Gebrauchstauglichkeit
                    Return _KserMean * _zpFaktor
                Case Enums.Grenzzustand.Tragfaehigkeit
                    Return _KserMean * 2 / 3 * _zpFaktor
            End Select
        End Get

    End Property


    ''' <summary>
    ''' Uses _Winkel as it was last set and refreshes _ts from the beam on every read, so set
    ''' Einschraubwinkel first. Example for VB_100 at ts
    ''' 35: 135/45 gives min(18100, 18100) = 18100, and 90/45 gives min(12800, 13700) = 12800.
    ''' </summary>
    Public ReadOnly Property CharakteristischeTragfähigkeit() As Double


        Get
            ' The thickness is refreshed here too, so reading the capacity alone still reflects
            ' the current formwork.
            _ts = _hbv.Schalungsdicke
            ' VB_100 is linear in ts with no cap: at ts 35 it gives 8500 for 90/45 and 9600 for
            ' 135/45. VB_165 is capped at 12800 and 18100. An unmatched type or angle returns 0.
            Select Case _Verbindertyp

                Case Enums.Verbindertyp.SOLLAVO_VB_100

                    Select Case _Winkel
                        Case Enums.Einschraubwinkel.SOLLAVO_90_45_links
                            Return 12000 - 100 * _ts

                        Case Enums.Einschraubwinkel.SOLLAVO_90_45_rechts
                            Return 12000 - 100 * _ts

                        Case Enums.Einschraubwinkel.SOLLAVO_135_45
                            Return 16600 - 200 * _ts
                    End Select

                Case Enums.Verbindertyp.SOLLAVO_VB_165
                    Select Case _Winkel

                        Case Enums.Einschraubwinkel.SOLLAVO_90_45_links
                            Return Math.Min(12800, 17200 - 100 * _ts)

                        Case Enums.Einschraubwinkel.SOLLAVO_90_45_rechts
                            Return Math.Min(12800, 17200 - 100 * _ts)

                        Case Enums.Einschraubwinkel.SOLLAVO_135_45
                            Return Math.Min(18100, 25100 - 200 * _ts)

                    End Select
            End Select

        End Get

    End Property

End Class

''' <summary>
''' Works out how many connector rows fit across the beam width and where their screws sit. Width
''' and row count are plain stored values, so changing Balkenbreite does not recount the rows until
''' MaximalBelegung or SetToMaxVerbinder is called.
''' </summary>
Public Class VerbinderSpalte

    Private _Verbindertyp As SollavoVerbinderPaar
    Private _Randabstand As Double
    Private _BrandschutzOpt As Boolean
    Private _Reihen As Integer = 0
    Private _Balkenbreite As Double


    ''' <summary>
    ''' Randabstand is only stored and reported by the Randabstand property; the layouts below
    ''' compute their own spacing. The row count is set from the width immediately.
    ''' </summary>
    Public Sub New(ByVal Balkenbreite As Double, ByVal BrandOpt As Boolean, ByVal Randabstand As Double, ByVal Verbindertyp As SollavoVerbinderPaar)

        _Balkenbreite = Balkenbreite
        _BrandschutzOpt = BrandOpt
        _Randabstand = Randabstand
        _Verbindertyp = Verbindertyp

        MaximalBelegung()

    End Sub

    ''' <summary>
    ''' Widths under 80 give no row, widths under 120 one row, and wider beams ceil((width - 60) /
    ''' 40). Example: 160 gives ceil(2.5) = 3, 200 gives ceil(3.5) = 4, and 120 gives 2.
    ''' </summary>
    Public Sub MaximalBelegung()
        If _Balkenbreite - 20 < 60 Then
            _Reihen = 0
        Else
            If _Balkenbreite - 60 < 60 Then
                _Reihen = 1
            Else
                _Reihen = Math.Ceiling((_Balkenbreite - 60) / 40)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Finds the smallest count, at least 1, for which 40·count + 40 reaches the width: two 30
    ''' edges plus 20 per row and 20 per gap. Example: width 160 stops at 3, since 160 &lt; 160
    ''' fails; width 200 gives 4.
    ''' </summary>
    Public Sub SetToMaxVerbinder()

        Dim max As Integer = 1
        While 60 + (max * 20) + ((max - 1) * 20) < _Balkenbreite
            max += 1
        End While
        _Reihen = max

    End Sub

    ''' <summary>
    ''' Uses the same test as SetToMaxVerbinder, but against width - 30 and without storing the
    ''' result. Example: width 160 needs 40·max + 40 ≥ 130, giving 3; width 200 gives 4.
    ''' </summary>
    Public ReadOnly Property MoeglicheReihen() As Integer

        Get
            Dim max As Integer = 0
            Do
                max += 1
            Loop Until 60 + (max * 20) + ((max - 1) * 20) >= _Balkenbreite - 30

            Return max
        End Get

    End Property

    ''' <summary>
    ''' Counts the screw pairs that lie clear of a charring depth on both sides. Without fire
    ''' optimisation the rows use the same edge/gap split as Schubfuge.Schraubenumrisslaenge. With
    ''' it, the rows are packed 20 apart and centred. Zero rows return 0.
    ''' </summary>
    Default Public ReadOnly Property MoeglicheReihenBS(ByVal Abbrandtiefe As Double) As Integer
        Get
            Dim SchraubenPunkt As PointF
            SchraubenPunkt = New PointF()

            Dim Randabstand As Double
            Dim Bestimmen_Neu As Double
            Dim VBNummer As Single = 0
            Dim pass As Integer = 0
            Dim nopass As Integer = 0
            Dim VBs As New ArrayList()

            'Berechnen der Randabstände für den Schnitt B/
            Dim ersterwert As Single
            Dim letzterwert As Single

            If _BrandschutzOpt = False Then

                Randabstand = (_Balkenbreite - (Verbinderreihen * 20.0F)) / (Verbinderreihen + 1)
                Bestimmen_Neu = Randabstand

                If Bestimmen_Neu < 30 Then
                    Bestimmen_Neu = 30
                    Randabstand = (_Balkenbreite - 2 * 30 - (Verbinderreihen * 20.0F)) / (Verbinderreihen - 1)
                End If

                If Randabstand < 20 Then
                    Bestimmen_Neu = 30
                    Randabstand = 20
                End If

            Else
                ' Fire-optimised layout: gap 20, with the edge distance chosen to centre the
                ' block. Example: width 160 and 3 rows give (160 - 60 - 40)/2 = 30, so pairs sit
                ' at 30–50, 70–90 and 110–130. A depth of 35 then leaves only the middle pair
                ' passing.
                Randabstand = 20

                If (Verbinderreihen = 1) Then
                    Bestimmen_Neu = (_Balkenbreite - Randabstand) / 2
                Else
                    Bestimmen_Neu = (_Balkenbreite - (Verbinderreihen * Randabstand) - ((Verbinderreihen - 1) * Randabstand)) / 2
                End If

            End If

            'Ersterwert ist der Punkt, bei dem die erste VB Reihe rechts von
            'der Abbrandlinie ist.
            ersterwert = VBNummer + Abbrandtiefe
            'Letzterwert ist der Punkt, bei dem die letzte VB Reihe rechts von
            'der Abbrandlinie ist
            letzterwert = VBNummer + (_Balkenbreite - Abbrandtiefe)

            ' CInt rounds the edge distance to an integer, sending halves to the even neighbour
            ' (27.5 becomes 28), while the gaps keep their fractions.
            VBNummer = VBNummer + CInt(Bestimmen_Neu)

            For i As Integer = 0 To (Verbinderreihen - 1)
                SchraubenPunkt.X = VBNummer
                ' PointF is a structure, so each Add stores a boxed copy, and the same variable
                ' can then be moved on for the second screw.
                VBs.Add(SchraubenPunkt)
                SchraubenPunkt.X = SchraubenPunkt.X + 20
                VBs.Add(SchraubenPunkt)
                ' The next pair starts one 20-wide screw plus the gap further along.
                VBNummer = VBNummer + (Randabstand + 20)
            Next


            'Hier wird ausgezählt, wieviele punktepaare komplett (pass) per
            'definitionem ausserhalb des Abbrandbereiches liegen
            '-> statisch akzeptabel

            ' Die Punkte liegen teilweise rechts oder links der Abbrandlinie.
            'wenn p1 links und p2 rechts von Abbrand -> statisch nicht akzeptabel
            '(bei symm. Abbrand könnte der Querschnitt für die Statistik gehalten
            'werden, doch braucht es in dieser Berechnungsweise nicht berchnet
            'werden.

            For j As Integer = 0 To (VBs.Count - 1) Step 2
                ' A pair passes only if both screws lie inside [Abbrandtiefe, Balkenbreite -
                ' Abbrandtiefe]. Example: width 170 with 3 rows and depth 24 puts pairs at 30–50,
                ' 75–95 and 120–140, all of which pass.
                Dim p1 As System.Drawing.PointF = VBs.Item(j)
                Dim p2 As System.Drawing.PointF = VBs.Item(j + 1)

                'Überprüfen, ob die VBs im Abbrandbereich liegen.
                If p1.X < ersterwert Or p2.X > letzterwert Then
                    nopass += 1
                Else
                    pass += 1
                End If
            Next
            Return pass
        End Get


    End Property

    Public Property Balkenbreite() As Double
        Get
            Return _Balkenbreite
        End Get
        Set(ByVal Value As Double)
            ' Only the width is stored here; the row count stays as it was.
            _Balkenbreite = Value
        End Set

    End Property

    Public Property Verbinderreihen() As Integer
        Get
            Return _Reihen
        End Get

        Set(ByVal Value As Integer)
            ' There is no range check; Schubfuge multiplies and divides by this count directly.
            _Reihen = Value
        End Set
    End Property

    Public ReadOnly Property Randabstand() As Double
        Get
            Return _Randabstand

        End Get

    End Property

    Public Property BrandschutzOptimiert() As Boolean
        Get
            Return _BrandschutzOpt
        End Get

        Set(ByVal Value As Boolean)
            ' MoeglicheReihenBS reads this flag to choose between the spread and the centred
            ' layout. Schubfuge keeps it in step through VerbinderBrandschutzOptimiert.
            _BrandschutzOpt = Value
        End Set

    End Property

End Class

''' <summary>
''' The values are AutoCAD Color Index numbers as written in DXF group code 62, where 0 stands for
''' ByBlock and 256 for ByLayer.
''' </summary>
Public Enum DxfColor
    Black = 249
    Green = 3
    Red = 1
    Brown = 34
    Wood = 15
    Yellow = 2
    Cyan = 4
    Magenta = 6
    Gray = 8
    Blue = 5
    LightBlue = 163
    LightGreen = 121
    LightCyan = 131
    LightRed = 23
    LightMagenta = 221
    LightGray = 252
    White = 7
    Bylayer = 256
    Byblock = 0
End Enum


'Ende DxfColor
Public Interface IPrintable
    ''' <summary>
    ''' PrintingSystem is passed ByRef, so an implementation can replace the caller's reference as
    ''' well as add to it. Offset and LastLocationY are both Single values.
    ''' </summary>
    Sub Print(ByRef PrintSystem As PrintingSystem, ByVal Offset As Single)
    ReadOnly Property LastLocationY() As Single
End Interface

''' <summary>
''' Records one screw: its running number, its position along the span, and in Typ the screw-in
''' angle, which comes from the same enumeration that Schubfuge assigns per point.
''' </summary>
Public Structure VerbundSchraube
    Dim VerbinderNummer As Integer
    Dim AbsolutPosition As Double
    Dim Typ As Enums.Einschraubwinkel
End Structure
