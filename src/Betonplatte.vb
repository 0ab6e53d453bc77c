' Holds the data of a rectangular concrete slab section: its geometry, strength values for one
' strength class, and per-load-case arrays for stiffness, section values and reinforcement. The
' main constructor first uses the chosen standard to pick the name of a DataTable and two safety
' factors. It then reads one row of that table for the strength class and seeds every load-case
' slot from 0 to Lastfall.Rp with the gross section of the effective width. Section values such as
' EffPlattenbreite, PlattenWiderstand_Wy, zs and the design strengths are computed from the
' current fields on each read. The array properties hand out the stored arrays themselves, so
' callers update per-load-case values in place or replace whole arrays.
Imports System.Data
Imports System.Math
Imports BradaVan.Hbv.Enums


Public Class Betonplatte

#Region "Eigenschaften"
    ''' <summary>
    ''' Only the parameterless constructor assigns _Material.
    ''' </summary>
    Dim _Material As String
    Dim _Festigkeitsklasse As String
    Dim _StbNorm As String
    ''' <summary>
    ''' Geometry read by EffPlattenbreite and the section properties; all three are compared and
    ''' multiplied directly, so they must share one length unit.
    ''' </summary>
    Dim _Dicke, _BalkenAchsAbstand, _Stuetzweite As Double
    ''' <summary>
    ''' Neither constructor sets these reinforcement values, so they stay 0 until assigned through
    ''' their properties; zs and StatischeHoehe then reduce to h/2 and h.
    ''' </summary>
    Dim _cnom, _stabdurchmesser_laengs, _stabdurchmesser_quer As Double
    Dim _stababstand_laengs, _stababstand_quer As Double
    ''' <summary>
    ''' Characteristic values; the main constructor parses them from one table row, and the
    ''' parameterless constructor types them in.
    ''' </summary>
    Dim _fck As Double
    Dim _fck_cube As Double
    Dim _fcm As Double
    Dim _fctm As Double
    Dim _fctk_0_05 As Double
    Dim _fctk_0_95 As Double
    Dim _fyk As Double
    Dim _Ecm As Double
    Dim _fcd As Double
    Dim _fcd_cube As Double
    Dim _fctd_0_05 As Double
    Dim _fctd_0_95 As Double
    Dim _fyd As Double
    ''' <summary>
    ''' fcd, fcd_cube, fctd_05 and fctd_95 each take their characteristic value times
    ''' _alpha_Betonart divided by _gamma_m; fyd uses its own fixed 1.15 instead.
    ''' </summary>
    Dim _alpha_Betonart As Double
    Dim _gamma_m As Double
    ''' <summary>
    ''' Both constructors write _Iy and _A with the gross values of the effective width, but
    ''' PlattenTraegheit_Iy and Eff_Plattenflaeche recompute those values on each read rather than
    ''' reading these fields.
    ''' </summary>
    Dim _Iy As Double
    Dim _A As Double
    ''' <summary>
    ''' Arrays indexed by load case. A bound of 200 gives indexes 0 to 200, and the other arrays are
    ''' bounded by Lastfall.Rp; the constructors fill indexes 0 to Lastfall.Rp.
    ''' </summary>
    Dim _erfAs_oben(200), _Zustand(Lastfall.Rp) As Double
    Dim _BiegeSteifigkeit_t0(200), _BiegeSteifigkeit_too(200), _DehnSteifigkeit_t0(200), _DehnSteifigkeit_too(Lastfall.Rp) As Double
    Dim _effIy_t0(200), _effIy_too(200), _effA_t0(200), _effA_too(Lastfall.Rp) As Double
    ''' <summary>
    ''' These three arrays are Single, while the other per-load-case arrays are Double.
    ''' </summary>
    Dim _vorhAsoben(200), _vorhZsOben(200), _vorhStatHoeheOben(Lastfall.Rp) As Single
    Dim _Schwindmass As Double
#End Region

#Region "Konstruktoren"
    ''' <summary>
    ''' Initialisierung mit den Werkstoffdaten der gewählten Stahlbetonnorm
    ''' </summary>
    Public Sub New(ByVal Fkl As Enums.Beton, ByRef Werkstoffdaten As DataSet, ByVal Stbnorm As Enums.StbNormen, ByVal Plattendicke As Double, ByVal BalkenAchsabstand As Double, _
                   ByVal PlattenStuetzweite As Double)
        ' A culture with "." as the decimal separator, so table strings are parsed the same way
        ' whatever the machine's regional settings are.
        Dim cnf As New Globalization.CultureInfo("")
        cnf.NumberFormat.NumberDecimalSeparator = "."
        Dim RowNr As Integer

        ' The span and beam spacing are assigned before the loop below because EffPlattenbreite
        ' reads them; this constructor leaves _Schwindmass at 0.
        _Stuetzweite = PlattenStuetzweite
        _BalkenAchsAbstand = BalkenAchsabstand
        ' fyk is fixed at 500 whatever the table holds; only the fyk property changes it.
        _fyk = 500
        _Dicke = Plattendicke

        ' The text put into _StbNorm is the name of the DataTable read below, so this Select must
        ' run before the lookups. All four standards give the same 0.85 and 1.5, so here they
        ' differ only by table.
        Select Case Stbnorm
            Case StbNormen.DIN1045
                _StbNorm = "DIN 1045-1:2008"
                _alpha_Betonart = 0.85
                _gamma_m = 1.5
            Case StbNormen.EC2
                _StbNorm = "Eurocode2"
                _alpha_Betonart = 0.85
                _gamma_m = 1.5
            Case StbNormen.SIA_261
                _StbNorm = "SIA262:2003"
                _alpha_Betonart = 0.85
                _gamma_m = 1.5
            Case StbNormen.NTC_2008
                _StbNorm = "NTC2008"
                _alpha_Betonart = 0.85
                _gamma_m = 1.5

        End Select


        ' Each class maps to a fixed row index from 0 (C20/25) to 6 (C50/60), so every standard's
        ' table must list the classes in that order. Each branch reads the same seven columns by
        ' name; a missing table, row or column, or an unparsable cell, throws out of the
        ' constructor.
        Select Case Fkl
            Case Beton.C20_25
                _Festigkeitsklasse = "C20/25"
                RowNr = 0
                _fck = Double.Parse(Werkstoffdaten.Tables(_StbNorm).Rows(RowNr).Item("fck"), cnf)
                _fck_cube = Double.Parse(Werkstoffdaten.Tables(_StbNorm).Rows(RowNr).Item("fck_cube"), cnf)
                _fcm = Double.Parse(Werkstoffdaten.Tables(_StbNorm).Rows(RowNr).Item("fcm"), cnf)
                _fctm = Double.Parse(Werkstoffdaten.Tables(_StbNorm).Rows(RowNr).Item("fctm"), cnf)
                _fctk_0_05 = Double.Parse(Werkstoffdaten.Tables(_StbNorm).Rows(RowNr).Item("fctk_0.05"), cnf)
                _fctk_0_95 = Double.Parse(Werkstoffdaten.Tables(_StbNorm).Rows(RowNr).Item("fctk_0.95"), cnf)
                _Ecm = Double.Parse(Werkstoffdaten.Tables(_StbNorm).Rows(RowNr).Item("Ecm"), cnf)
            Case Beton.C25_30
                _Festigkeitsklasse = "C25/30"
                RowNr = 1
                _fck = Double.Parse(Werkstoffdaten.Tables(_StbNorm).Rows(RowNr).Item("fck"), cnf)
                _fck_cube = Double.Parse(Werkstoffdaten.Tables(_StbNorm).Rows(RowNr).Item("fck_cube"), cnf)
                _fcm = Double.Parse(Werkstoffdaten.Tables(_StbNorm).Rows(RowNr).Item("fcm"), cnf)
                _fctm = Double.Parse(Werkstoffdaten.Tables(_StbNorm).Rows(RowNr).Item("fctm"), cnf)
                _fctk_0_05 = Double.Parse(Werkstoffdaten.Tables(_StbNorm).Rows(RowNr).Item("fctk_0.05"), cnf)
                _fctk_0_95 = Double.Parse(Werkstoffdaten.Tables(_StbNorm).Rows(RowNr).Item("fctk_0.95"), cnf)
                _Ecm = Double.Parse(Werkstoffdaten.Tables(_StbNorm).Rows(RowNr).Item("Ecm"), cnf)
            Case Beton.C30_37
                _Festigkeitsklasse = "C30/37"
                RowNr = 2
                _fck = Double.Parse(Werkstoffdaten.Tables(_StbNorm).Rows(RowNr).Item("fck"), cnf)
                _fck_cube = Double.Parse(Werkstoffdaten.Tables(_StbNorm).Rows(RowNr).Item("fck_cube"), cnf)
                _fcm = Double.Parse(Werkstoffdaten.Tables(_StbNorm).Rows(RowNr).Item("fcm"), cnf)
                _fctm = Double.Parse(Werkstoffdaten.Tables(_StbNorm).Rows(RowNr).Item("fctm"), cnf)
                _fctk_0_05 = Double.Parse(Werkstoffdaten.Tables(_StbNorm).Rows(RowNr).Item("fctk_0.05"), cnf)
                _fctk_0_95 = Double.Parse(Werkstoffdaten.Tables(_StbNorm).Rows(RowNr).Item("fctk_0.95"), cnf)
                _Ecm = Double.Parse(Werkstoffdaten.Tables(_StbNorm).Rows(RowNr).Item("Ecm"), cnf)
            Case Beton.C35_45
                _Festigkeitsklasse = "C35/45"
                RowNr = 3
                _fck = Double.Parse(Werkstoffdaten.Tables(_StbNorm).Rows(RowNr).Item("fck"), cnf)
                _fck_cube = Double.Parse(Werkstoffdaten.Tables(_StbNorm).Rows(RowNr).Item("fck_cube"), cnf)
                _fcm = Double.Parse(Werkstoffdaten.Tables(_StbNorm).Rows(RowNr).Item("fcm"), cnf)
                _fctm = Double.Parse(Werkstoffdaten.Tables(_StbNorm).Rows(RowNr).Item("fctm"), cnf)
                _fctk_0_05 = Double.Parse(Werkstoffdaten.Tables(_StbNorm).Rows(RowNr).Item("fctk_0.05"), cnf)
                _fctk_0_95 = Double.Parse(Werkstoffdaten.Tables(_StbNorm).Rows(RowNr).Item("fctk_0.95"), cnf)
                _Ecm = Double.Parse(Werkstoffdaten.Tables(_StbNorm).Rows(RowNr).Item("Ecm"), cnf)
            Case Beton.C40_45
                _Festigkeitsklasse = "C40/45"
                RowNr = 4
                _fck = Double.Parse(Werkstoffdaten.Tables(_StbNorm).Rows(RowNr).Item("fck"), cnf)
                _fck_cube = Double.Parse(Werkstoffdaten.Tables(_StbNorm).Rows(RowNr).Item("fck_cube"), cnf)
                _fcm = Double.Parse(Werkstoffdaten.Tables(_StbNorm).Rows(RowNr).Item("fcm"), cnf)
                _fctm = Double.Parse(Werkstoffdaten.Tables(_StbNorm).Rows(RowNr).Item("fctm"), cnf)
                _fctk_0_05 = Double.Parse(Werkstoffdaten.Tables(_StbNorm).Rows(RowNr).Item("fctk_0.05"), cnf)
                _fctk_0_95 = Double.Parse(Werkstoffdaten.Tables(_StbNorm).Rows(RowNr).Item("fctk_0.95"), cnf)
                _Ecm = Double.Parse(Werkstoffdaten.Tables(_StbNorm).Rows(RowNr).Item("Ecm"), cnf)
            Case Beton.C45_55
                _Festigkeitsklasse = "C45/55"
                RowNr = 5
                _fck = Double.Parse(Werkstoffdaten.Tables(_StbNorm).Rows(RowNr).Item("fck"), cnf)
                _fck_cube = Double.Parse(Werkstoffdaten.Tables(_StbNorm).Rows(RowNr).Item("fck_cube"), cnf)
                _fcm = Double.Parse(Werkstoffdaten.Tables(_StbNorm).Rows(RowNr).Item("fcm"), cnf)
                _fctm = Double.Parse(Werkstoffdaten.Tables(_StbNorm).Rows(RowNr).Item("fctm"), cnf)
                _fctk_0_05 = Double.Parse(Werkstoffdaten.Tables(_StbNorm).Rows(RowNr).Item("fctk_0.05"), cnf)
                _fctk_0_95 = Double.Parse(Werkstoffdaten.Tables(_StbNorm).Rows(RowNr).Item("fctk_0.95"), cnf)
                _Ecm = Double.Parse(Werkstoffdaten.Tables(_StbNorm).Rows(RowNr).Item("Ecm"), cnf)
            Case Beton.C50_60
                _Festigkeitsklasse = "C50/60"
                RowNr = 6
                _fck = Double.Parse(Werkstoffdaten.Tables(_StbNorm).Rows(RowNr).Item("fck"), cnf)
                _fck_cube = Double.Parse(Werkstoffdaten.Tables(_StbNorm).Rows(RowNr).Item("fck_cube"), cnf)
                _fcm = Double.Parse(Werkstoffdaten.Tables(_StbNorm).Rows(RowNr).Item("fcm"), cnf)
                _fctm = Double.Parse(Werkstoffdaten.Tables(_StbNorm).Rows(RowNr).Item("fctm"), cnf)
                _fctk_0_05 = Double.Parse(Werkstoffdaten.Tables(_StbNorm).Rows(RowNr).Item("fctk_0.05"), cnf)
                _fctk_0_95 = Double.Parse(Werkstoffdaten.Tables(_StbNorm).Rows(RowNr).Item("fctk_0.95"), cnf)
                _Ecm = Double.Parse(Werkstoffdaten.Tables(_StbNorm).Rows(RowNr).Item("Ecm"), cnf)

            ' Any other Beton value is treated as C20/25 and reads row 0.
            Case Else
                _Festigkeitsklasse = "C20/25"
                RowNr = 0
                _fck = Double.Parse(Werkstoffdaten.Tables(_StbNorm).Rows(RowNr).Item("fck"), cnf)
                _fck_cube = Double.Parse(Werkstoffdaten.Tables(_StbNorm).Rows(RowNr).Item("fck_cube"), cnf)
                _fcm = Double.Parse(Werkstoffdaten.Tables(_StbNorm).Rows(RowNr).Item("fcm"), cnf)
                _fctm = Double.Parse(Werkstoffdaten.Tables(_StbNorm).Rows(RowNr).Item("fctm"), cnf)
                _fctk_0_05 = Double.Parse(Werkstoffdaten.Tables(_StbNorm).Rows(RowNr).Item("fctk_0.05"), cnf)
                _fctk_0_95 = Double.Parse(Werkstoffdaten.Tables(_StbNorm).Rows(RowNr).Item("fctk_0.95"), cnf)
                _Ecm = Double.Parse(Werkstoffdaten.Tables(_StbNorm).Rows(RowNr).Item("Ecm"), cnf)

        End Select

        ' Seeds each load case with gross values: area b·h, Iy = b·h³/12 and stiffnesses = _Ecm
        ' times these. Example: h 200, span 8000, spacing 2500 gives b = min(2500, 2000) = 2000, A
        ' = 400 000 and Iy = 2000·8 000 000/12 ≈ 1.333e9.
        For i As Integer = 0 To Lastfall.Rp
            ' Both time points are built with _Ecm, not E_too, so the long-term arrays equal the
            ' short-term ones until a caller overwrites them.
            _BiegeSteifigkeit_t0(i) = _Ecm * (EffPlattenbreite * Pow(_Dicke, 3)) / 12
            _BiegeSteifigkeit_too(i) = _Ecm * (EffPlattenbreite * Pow(_Dicke, 3)) / 12
            _DehnSteifigkeit_t0(i) = _Ecm * (EffPlattenbreite * _Dicke)
            _DehnSteifigkeit_too(i) = _Ecm * (EffPlattenbreite * _Dicke)
            _effA_t0(i) = _Dicke * EffPlattenbreite
            _effIy_t0(i) = EffPlattenbreite * Pow(_Dicke, 3) / 12
            _effA_too(i) = _Dicke * EffPlattenbreite
            _effIy_too(i) = EffPlattenbreite * Pow(_Dicke, 3) / 12
            ' Every load case starts with _Zustand 1.0.
            _Zustand(i) = 1.0
            _Iy = EffPlattenbreite * Pow(_Dicke, 3) / 12
            _A = _Dicke * EffPlattenbreite
        Next

    End Sub


    ''' <summary>
    ''' Standard -Initialisierung
    ''' </summary>
    Public Sub New()


        ' With these defaults EffPlattenbreite = min(1000, 0.25·6000 = 1500) = 1000, so A = 70 000
        ' and Iy = 1000·70³/12 ≈ 28 583 333.
        _Material = "Stahlbeton"
        _Festigkeitsklasse = "C20/25"
        _Dicke = 70
        _Stuetzweite = 6000
        _BalkenAchsAbstand = 1000.0
        _fck = 20
        _fck_cube = 25
        _fcm = 28
        _fctm = 2.2
        _fctk_0_05 = 1.5
        _fctk_0_95 = 2.9
        ' These defaults are typed in here and do not come from a Werkstoffdaten table.
        ' _alpha_Betonart and _gamma_m take the values shared by all four standards.
        _alpha_Betonart = 0.85
        _gamma_m = 1.5
        ' _Ecm must be assigned before the loop because the stiffnesses multiply it in: 28 800 ·
        ' 28 583 333 ≈ 8.232e11 for bending and 28 800 · 70 000 = 2.016e9 for axial stiffness.
        _Ecm = 28800
        _fyk = 500
        ' Only this constructor gives shrinkage a nonzero default.
        _Schwindmass = -0.0005
        For i As Integer = 0 To Lastfall.Rp
            _effA_t0(i) = _Dicke * EffPlattenbreite
            _effIy_t0(i) = EffPlattenbreite * Math.Pow(_Dicke, 3) / 12
            _effA_too(i) = _Dicke * EffPlattenbreite
            _effIy_too(i) = EffPlattenbreite * Math.Pow(_Dicke, 3) / 12
            _Iy = EffPlattenbreite * Math.Pow(_Dicke, 3) / 12
            _A = _Dicke * EffPlattenbreite
            ' Only this constructor clears _erfAs_oben, and only for indexes 0 to Lastfall.Rp.
            _erfAs_oben(i) = 0.0
            _Zustand(i) = 1.0
            _BiegeSteifigkeit_t0(i) = _Ecm * (EffPlattenbreite * Math.Pow(_Dicke, 3)) / 12
            _BiegeSteifigkeit_too(i) = _Ecm * (EffPlattenbreite * Math.Pow(_Dicke, 3)) / 12
            _DehnSteifigkeit_t0(i) = _Ecm * (EffPlattenbreite * _Dicke)
            _DehnSteifigkeit_too(i) = _Ecm * (EffPlattenbreite * _Dicke)

        Next
    End Sub

#End Region

#Region "Querschnittswerte"
    ''' <summary>
    ''' Setting Plattendicke, BalkenAchsabstand or PlattenStuetzweite changes the computed section
    ''' properties at once. It does not change the per-load-case arrays, _Iy or _A that a
    ''' constructor already filled.
    ''' </summary>
    Public Property Plattendicke() As Double
        Get
            Return _Dicke
        End Get
        Set(ByVal Value As Double)
            _Dicke = Value
        End Set
    End Property
    ''' <summary>
    ''' Write-only; the spacing is read back only through EffPlattenbreite.
    ''' </summary>
    Public WriteOnly Property BalkenAchsabstand() As Double
        Set(ByVal Value As Double)
            _BalkenAchsAbstand = Value
        End Set
    End Property
    Public WriteOnly Property PlattenStuetzweite() As Double
        Set(ByVal Value As Double)
            _Stuetzweite = Value
        End Set
    End Property
    ''' <summary>
    ''' The effective width is the smaller of the beam spacing and a quarter of the span. Example:
    ''' spacing 2000 and span 6000 give 0.25·6000 = 1500 &lt; 2000, so the result is 1500; a spacing
    ''' of 1000 stays 1000. When the two are equal, the spacing is returned, which is the same
    ''' number.
    ''' </summary>
    Public ReadOnly Property EffPlattenbreite() As Double
        Get
            If _BalkenAchsAbstand > 0.25 * _Stuetzweite Then
                EffPlattenbreite = 0.25 * _Stuetzweite
            Else
                EffPlattenbreite = _BalkenAchsAbstand
            End If

        End Get
    End Property
    Public ReadOnly Property Eff_Plattenflaeche() As Double
        Get
            ' Reads the thickness through Plattendicke, so it always matches _Dicke.
            Eff_Plattenflaeche = EffPlattenbreite * Plattendicke
        End Get
    End Property
    Public ReadOnly Property PlattenWiderstand_Wy() As Double
        Get
            ' Elastic section modulus b·h²/6, which equals Iy/(h/2); with the defaults,
            ' 1000·4900/6 ≈ 816 667.
            PlattenWiderstand_Wy = EffPlattenbreite * Math.Pow(_Dicke, 2) / 6
        End Get
    End Property
    Public ReadOnly Property PlattenTraegheit_Iy() As Double
        Get
            PlattenTraegheit_Iy = EffPlattenbreite * Math.Pow(_Dicke, 3) / 12
        End Get
    End Property
    ''' <summary>
    ''' Betonfestigkeitsklasse z.B. "C20/25"
    ''' </summary>
    Public Property Festigkeitsklasse() As String
        Get
            Return _Festigkeitsklasse
        End Get
        Set(ByVal Value As String)
            _Festigkeitsklasse = Value
        End Set
    End Property
    Public Property Schwindmass() As Double
        Get
            Return _Schwindmass
        End Get
        Set(ByVal Value As Double)
            _Schwindmass = Value
        End Set
    End Property

#End Region

#Region "Spannungen in N/mm²"
    ''' <summary>
    ''' This is the default property, so an instance can be indexed with a Zeitpunkt directly. t0
    ''' returns _Ecm; too returns a fixed 9000 whatever the strength class; any other value leaves
    ''' ElasTeil at 0. The setter ignores its argument and overwrites _Ecm. That changes E(t0), but
    ''' neither E(too) nor the stiffness arrays already filled.
    ''' </summary>
    Default Public Property E(ByVal Zeitpunkt As Enums.Zeitpunkt) As Double
        Get
            Dim ElasTeil As Double
            Select Case Zeitpunkt
                Case BradaVan.Hbv.Enums.Zeitpunkt.t0
                    ElasTeil = _Ecm
                Case BradaVan.Hbv.Enums.Zeitpunkt.too
                    ElasTeil = 9000.0
            End Select
            Return ElasTeil
        End Get
        Set(ByVal Value As Double)
            _Ecm = Value
        End Set
    End Property

    ''' <summary>
    ''' Shorthand for E(t0), so it follows any later write through the E setter.
    ''' </summary>
    Public ReadOnly Property E_t0() As Double
        Get
            Return E(Enums.Zeitpunkt.t0)
        End Get
    End Property

    ''' <summary>
    ''' Always the fixed long-term value from E(too).
    ''' </summary>
    Public ReadOnly Property E_too() As Double
        Get
            Return E(Enums.Zeitpunkt.too)
        End Get
    End Property

    Public ReadOnly Property fck() As Double
        Get
            fck = _fck
        End Get
    End Property
    Public ReadOnly Property fcd() As Double
        Get
            ' Example for C20/25: 20 * 0.85 / 1.5 ≈ 11.33. _gamma_m is set by both
            ' constructors.
            fcd = (_fck * _alpha_Betonart) / _gamma_m
        End Get
    End Property
    Public ReadOnly Property fck_cube() As Double
        Get
            fck_cube = _fck_cube
        End Get
    End Property
    Public ReadOnly Property fcd_cube() As Double
        Get
            ' For the C20/25 defaults: 25·0.85/1.5 ≈ 14.17.
            fcd_cube = (_fck_cube * _alpha_Betonart) / _gamma_m
        End Get
    End Property
    Public ReadOnly Property fcm() As Double
        Get
            fcm = _fcm
        End Get
    End Property

    Public ReadOnly Property fctm() As Double
        Get
            fctm = _fctm
        End Get
    End Property
    ''' <summary>
    ''' Zugfestigkeit 5% Quantil
    ''' </summary>
    ''' <returns>5% Quantil der Zugfestigkeit</returns>
    Public ReadOnly Property fctk_05() As Double
        Get
            fctk_05 = _fctk_0_05
        End Get
    End Property

    ''' <summary>
    ''' Zugfestigkeit 5% Quantil(Bemessung)
    ''' </summary>
    ''' <returns>Bemessungswert der Zugfestigkeit</returns>
    Public ReadOnly Property fctd_05() As Double
        Get
            ' For the defaults: 1.5·0.85/1.5 = 0.85, because 1.5 is both the 5% quantile and
            ' _gamma_m.
            fctd_05 = _fctk_0_05 * _alpha_Betonart / _gamma_m
        End Get
    End Property
    ''' <summary>
    ''' Zugfestigkeit 95% Quantil
    ''' </summary>
    ''' <returns>95% Quantil der Zugfestigkeit</returns>
    Public ReadOnly Property fctk_95() As Double
        Get
            fctk_95 = _fctk_0_95
        End Get
    End Property
    ''' <summary>
    ''' Zugfestigkeit 95% Quantil(Bemessung)
    ''' </summary>
    ''' <returns>Bemessungswert der Zugfestigkeit</returns>
    Public ReadOnly Property fctd_95() As Double
        Get
            ' For the defaults: 2.9·0.85/1.5 ≈ 1.64.
            fctd_95 = _fctk_0_95 * _alpha_Betonart / _gamma_m
        End Get
    End Property
    ''' <summary>
    ''' Charakteristische Streckgrenze in N/mm²
    ''' </summary>
    Public Property fyk() As Double
        Get
            fyk = _fyk
        End Get
        Set(ByVal Value As Double)
            _fyk = Value
        End Set
    End Property
    ''' <summary>
    ''' Bemessungswert der Streckgrenze in N/mm²
    ''' </summary>
    Public ReadOnly Property fyd() As Double
        Get
            ' Divides the fyk property by a fixed 1.15, not by _gamma_m, so setting fyk changes
            ' fyd at once; 500/1.15 ≈ 434.8.
            fyd = fyk / 1.15
        End Get
    End Property
    ''' <summary>
    ''' A constant with no setter, unaffected by the standard or the table.
    ''' </summary>
    Public ReadOnly Property Es() As Double
        Get
            Es = 200000
        End Get
    End Property

    ''' <summary>
    ''' Each array getter returns this object's own array, so writing elements through the result
    ''' changes this object directly. Each setter swaps in a whole array, whose length then decides
    ''' which load-case indexes are valid.
    ''' </summary>
    Public Property BiegeSteifigkeit_t0() As Double()
        Get
            Return _BiegeSteifigkeit_t0
        End Get
        Set(ByVal value As Double())
            _BiegeSteifigkeit_t0 = value
        End Set
    End Property
    Public Property BiegeSteifigkeit_too() As Double()
        Get
            Return _BiegeSteifigkeit_too
        End Get
        Set(ByVal Value As Double())
            _BiegeSteifigkeit_too = Value
        End Set
    End Property
    Public Property DehnSteifigkeit_t0() As Double()
        Get
            Return _DehnSteifigkeit_t0
        End Get
        Set(ByVal value As Double())
            _DehnSteifigkeit_t0 = value
        End Set
    End Property
    Public Property DehnSteifigkeit_too() As Double()
        Get
            Return _DehnSteifigkeit_too
        End Get
        Set(ByVal Value As Double())
            _DehnSteifigkeit_too = Value
        End Set
    End Property
    Public Property effIy_t0() As Double()
        Get
            Return _effIy_t0
        End Get
        Set(ByVal value As Double())
            _effIy_t0 = value
        End Set
    End Property
    Public Property effIy_too() As Double()
        Get
            Return _effIy_too
        End Get
        Set(ByVal value As Double())
            _effIy_too = value
        End Set
    End Property
    Public Property effA_t0() As Double()
        Get
            Return _effA_t0
        End Get
        Set(ByVal value As Double())
            _effA_t0 = value
        End Set
    End Property
    Public Property effA_too() As Double()
        Get
            Return _effA_too
        End Get
        Set(ByVal value As Double())
            _effA_too = value
        End Set
    End Property

    ''' <summary>
    ''' VorhStuetzBew is backed by _vorhAsoben, a Single array.
    ''' </summary>
    Public Property VorhStuetzBew() As Single()
        Get
            Return _vorhAsoben
        End Get
        Set(ByVal value As Single())
            _vorhAsoben = value
        End Set
    End Property
    ''' <summary>
    ''' erforderliche As-Tragbewehrung Oben in cm²
    ''' </summary>
    Public Property ErfStuetzBew() As Double()
        Get
            Return _erfAs_oben
        End Get
        Set(ByVal Value As Double())
            _erfAs_oben = Value
        End Set
    End Property

    Public Property VorhZsStuetzbewehrung() As Single()
        Get
            Return _vorhZsOben
        End Get
        Set(ByVal value As Single())
            _vorhZsOben = value
        End Set
    End Property
    Public Property VorhStatHoeheStuetzbewehrung() As Single()
        Get
            Return _vorhStatHoeheOben
        End Get
        Set(ByVal value As Single())
            _vorhStatHoeheOben = value
        End Set
    End Property

    ''' <summary>
    ''' The cover is read by zs; it is 0 until set.
    ''' </summary>
    Public Property Betondeckung() As Double
        Get
            Return _cnom
        End Get
        Set(ByVal value As Double)
            _cnom = value
        End Set
    End Property
    Public Property Stabdurchmesser_laengs() As Double
        Get
            Return _stabdurchmesser_laengs
        End Get
        Set(ByVal value As Double)
            _stabdurchmesser_laengs = value
        End Set
    End Property
    Public Property Stabdurchmesser_quer() As Double
        Get
            Return _stabdurchmesser_quer
        End Get
        Set(ByVal value As Double)
            _stabdurchmesser_quer = value
        End Set
    End Property
    Public Property Stababstand_laengs() As Double
        Get
            Return _stababstand_laengs
        End Get
        Set(ByVal value As Double)
            _stababstand_laengs = value
        End Set
    End Property
    Public Property Stababstand_quer() As Double
        Get
            Return _stababstand_quer
        End Get
        Set(ByVal value As Double)
            _stababstand_quer = value
        End Set
    End Property

    ''' <summary>
    ''' Distance from mid-depth to the axis of the longitudinal bars: h/2 − cover − ds/2. Example: h
    ''' 200, cover 25, ds 10 gives 100 − 25 − 5 = 70. Transverse diameter and bar spacings do not
    ''' enter.
    ''' </summary>
    Public ReadOnly Property zs() As Double
        Get
            Return (_Dicke / 2.0) - _cnom - (_stabdurchmesser_laengs / 2.0)
        End Get
    End Property

    Public ReadOnly Property StatischeHoehe() As Double
        Get
            ' h/2 + zs simplifies to h − cover − ds/2, so the example gives 170; with the
            ' reinforcement values still 0, this equals h.
            Return (_Dicke / 2.0) + zs
        End Get
    End Property

    ''' <summary>
    ''' Per-load-case values that both constructors initialise to 1.0; like the other arrays, the
    ''' getter hands out the stored array itself.
    ''' </summary>
    Public Property Zustand() As Double()
        Get
            Return _Zustand
        End Get
        Set(ByVal value As Double())
            _Zustand = value
        End Set
    End Property


#End Region

End Class
