' Holds a timber beam's cross-section and material data, and derives section values, design
' strengths and modification factors from them. The constructor seeds dimensions, strengths,
' partial factor and a KmodMatrix for one of four design codes, after which each value can be
' overwritten through its property. Design strengths and GammaM read the code currently set on
' MainForm.HbvTraeger rather than the one given to the constructor, so the two should agree.
' Innenlager snaps an intermediate support position onto a grid of Rechenpunkte intervals over the
' span. KmodMatrix stores fifteen factors covering three service classes by five load durations.
Imports BradaVan.Hbv.Enums

Public Class Holzbalken

    ''' <summary>
    ''' Width, height and radius feed the section properties below; the radius and the flag only
    ''' matter for the DippelBaum branch.
    ''' </summary>
    Private _Breite As Double
    Private _Hoehe As Double
    Private _Radius As Double
    Private _IsDippelbaum As Boolean

    Private _Materialnorm As String
    Private _Festigkeitsklasse As String
    Private _Holzart As Enums.HolzTyp


    ''' <summary>
    ''' Service class selects the row of the kmod matrix and the reduction applied in E_Mean_too.
    ''' </summary>
    Private _Nkl As Int32
    ''' <summary>
    ''' Characteristic strengths; the matching Sigma_*_d properties scale each of them by kmod /
    ''' Gamma_M.
    ''' </summary>
    Private _sig_bk As Double
    Private _sig_t0k As Double
    Private _sig_t90k As Double
    Private _sig_c0k As Double
    Private _sig_c90k As Double
    Private _sig_vk As Double

    Private _Emean_t0 As Double
    Private _Emean_too As Double

    Private _KmodMatrix As New KmodMatrix

    ''' <summary>
    ''' _GammaM is replaced in each of the four constructor branches; kcr, fire duration and E_d_fi
    ''' keep these start values until their properties are set.
    ''' </summary>
    Private _GammaM As Single = 1.3
    Private _Abbrandrate As Double = 0.8
    Private _Feuerwiderstandsdauer As Integer = 30
    Private _E_d_fi As Double = 0.0
    Private _kcr As Single = 1.0
    ''' <summary>
    ''' Public fields, set to 0.6 and 0.8 by all four constructor branches alike.
    ''' </summary>
    Public kdef_1, kdef_2 As Single

    ''' <summary>
    ''' Starts from a 160 by 220 rectangular softwood section in service class 1, then copies the
    ''' chosen code's strength values and kmod rows. A Norm outside the four cases leaves the
    ''' strengths and E_Mean_t0 at 0 and the matrix at its KmodMatrix defaults.
    ''' </summary>
    Public Sub New(ByVal Norm As Bemessungsnormen)

        _Breite = 160
        _Hoehe = 220
        _IsDippelbaum = False
        _Radius = 0.0

        Select Case Norm
            ' The DIN and Eurocode branches set identical values apart from the norm text.
            Case Bemessungsnormen.DIN1052_2004
                _Materialnorm = "DIN 1052:2008"
                _GammaM = 1.3
                _Festigkeitsklasse = "C24"
                _Nkl = 1
                _sig_bk = 24
                _sig_t0k = 14
                _sig_t90k = 0.4
                _sig_c0k = 21
                _sig_c90k = 2.5
                _sig_vk = 2.0
                _Emean_t0 = 11000


                _KmodMatrix.kmod_Nkl1_staendig = 0.6
                _KmodMatrix.kmod_Nkl1_lang = 0.7
                _KmodMatrix.kmod_Nkl1_mittel = 0.8
                _KmodMatrix.kmod_Nkl1_kurz = 0.9
                _KmodMatrix.kmod_Nkl1_sehrkurz = 1.1

                _KmodMatrix.kmod_Nkl2_staendig = 0.6
                _KmodMatrix.kmod_Nkl2_lang = 0.7
                _KmodMatrix.kmod_Nkl2_mittel = 0.8
                _KmodMatrix.kmod_Nkl2_kurz = 0.9
                _KmodMatrix.kmod_Nkl2_sehrkurz = 1.1

                _KmodMatrix.kmod_Nkl3_staendig = 0.5
                _KmodMatrix.kmod_Nkl3_lang = 0.55
                _KmodMatrix.kmod_Nkl3_mittel = 0.65
                _KmodMatrix.kmod_Nkl3_kurz = 0.7
                _KmodMatrix.kmod_Nkl3_sehrkurz = 0.9

                kdef_1 = 0.6
                kdef_2 = 0.8

            Case Bemessungsnormen.EC5
                _Materialnorm = "Eurocode 5"
                _Festigkeitsklasse = "C24"
                _Nkl = 1
                _GammaM = 1.3

                _sig_bk = 24
                _sig_t0k = 14
                _sig_t90k = 0.4
                _sig_c0k = 21
                _sig_c90k = 2.5
                _sig_vk = 2.0
                _Emean_t0 = 11000

                _KmodMatrix.kmod_Nkl1_staendig = 0.6
                _KmodMatrix.kmod_Nkl1_lang = 0.7
                _KmodMatrix.kmod_Nkl1_mittel = 0.8
                _KmodMatrix.kmod_Nkl1_kurz = 0.9
                _KmodMatrix.kmod_Nkl1_sehrkurz = 1.1

                _KmodMatrix.kmod_Nkl2_staendig = 0.6
                _KmodMatrix.kmod_Nkl2_lang = 0.7
                _KmodMatrix.kmod_Nkl2_mittel = 0.8
                _KmodMatrix.kmod_Nkl2_kurz = 0.9
                _KmodMatrix.kmod_Nkl2_sehrkurz = 1.1

                _KmodMatrix.kmod_Nkl3_staendig = 0.5
                _KmodMatrix.kmod_Nkl3_lang = 0.55
                _KmodMatrix.kmod_Nkl3_mittel = 0.65
                _KmodMatrix.kmod_Nkl3_kurz = 0.7
                _KmodMatrix.kmod_Nkl3_sehrkurz = 0.9


                kdef_1 = 0.6
                kdef_2 = 0.8

            ' Under SIA 265 the Sigma_*_d properties return these values unscaled, and the kmod
            ' rows here vary only by service class: 1.0, 0.8 and 0.6.
            Case Bemessungsnormen.SIA_265
                _Materialnorm = "SIA 265:2012"
                _Festigkeitsklasse = "C24"
                _Nkl = 1
                _GammaM = 1.0
                _sig_bk = 14
                _sig_t0k = 8
                _sig_t90k = 0.1
                _sig_c0k = 12
                _sig_c90k = 1.8
                _sig_vk = 1.5
                _Emean_t0 = 11000


                _KmodMatrix.kmod_Nkl1_staendig = 1
                _KmodMatrix.kmod_Nkl1_lang = 1
                _KmodMatrix.kmod_Nkl1_mittel = 1
                _KmodMatrix.kmod_Nkl1_kurz = 1
                _KmodMatrix.kmod_Nkl1_sehrkurz = 1

                _KmodMatrix.kmod_Nkl2_staendig = 0.8
                _KmodMatrix.kmod_Nkl2_lang = 0.8
                _KmodMatrix.kmod_Nkl2_mittel = 0.8
                _KmodMatrix.kmod_Nkl2_kurz = 0.8
                _KmodMatrix.kmod_Nkl2_sehrkurz = 0.8

                _KmodMatrix.kmod_Nkl3_staendig = 0.6
                _KmodMatrix.kmod_Nkl3_lang = 0.6
                _KmodMatrix.kmod_Nkl3_mittel = 0.6
                _KmodMatrix.kmod_Nkl3_kurz = 0.6
                _KmodMatrix.kmod_Nkl3_sehrkurz = 0.6

                kdef_1 = 0.6
                kdef_2 = 0.8

            ' NTC 2008 differs from the DIN and Eurocode rows only in GammaM 1.5 and a very-short
            ' factor of 1.0 in classes 1 and 2.
            Case Bemessungsnormen.NTC_2008
                _Materialnorm = "NTC:2008"
                _GammaM = 1.5
                _Festigkeitsklasse = "C24"
                _Nkl = 1
                _sig_bk = 24
                _sig_t0k = 14
                _sig_t90k = 0.4
                _sig_c0k = 21
                _sig_c90k = 2.5
                _sig_vk = 2.0
                _Emean_t0 = 11000


                _KmodMatrix.kmod_Nkl1_staendig = 0.6
                _KmodMatrix.kmod_Nkl1_lang = 0.7
                _KmodMatrix.kmod_Nkl1_mittel = 0.8
                _KmodMatrix.kmod_Nkl1_kurz = 0.9
                _KmodMatrix.kmod_Nkl1_sehrkurz = 1.0

                _KmodMatrix.kmod_Nkl2_staendig = 0.6
                _KmodMatrix.kmod_Nkl2_lang = 0.7
                _KmodMatrix.kmod_Nkl2_mittel = 0.8
                _KmodMatrix.kmod_Nkl2_kurz = 0.9
                _KmodMatrix.kmod_Nkl2_sehrkurz = 1.0

                _KmodMatrix.kmod_Nkl3_staendig = 0.5
                _KmodMatrix.kmod_Nkl3_lang = 0.55
                _KmodMatrix.kmod_Nkl3_mittel = 0.65
                _KmodMatrix.kmod_Nkl3_kurz = 0.7
                _KmodMatrix.kmod_Nkl3_sehrkurz = 0.9


                kdef_1 = 0.6
                kdef_2 = 0.8
        End Select

        ' Each code starts as softwood; GammaM depends on this under NTC 2008.
        Me._Holzart = Enums.HolzTyp.SW


    End Sub

    ''' <summary>
    ''' Only a label: changing it does not alter any strength value, which has to be set through the
    ''' Sigma_* properties.
    ''' </summary>
    Public Property Festigkeitsklasse() As String
        Get
            Return _Festigkeitsklasse
        End Get
        Set(value As String)
            _Festigkeitsklasse = value
        End Set
    End Property


    ''' <summary>
    ''' Under NTC 2008 the stored _GammaM is not read: glulam gets 1.45 and any other wood type 1.5.
    ''' Other codes return the stored value, so changing the code on MainForm.HbvTraeger changes the
    ''' result without touching this object.
    ''' </summary>
    Public ReadOnly Property GammaM() As Single
        Get
            Select Case MainForm.HbvTraeger.Bemessungsnorm
                Case Bemessungsnormen.NTC_2008
                    Select Case Me.Holzart
                        Case HolzTyp.GL
                            Return 1.45
                        Case Else
                            Return 1.5
                    End Select
                Case Else
                    Return _GammaM
            End Select
        End Get
    End Property


    Public Property MaterialNorm() As String
        Get
            Return _Materialnorm
        End Get
        Set(value As String)
            _Materialnorm = value
        End Set
    End Property
    Public Property Holzart As Enums.HolzTyp
        Get
            Return _Holzart
        End Get
        Set(value As Enums.HolzTyp)
            _Holzart = value
        End Set
    End Property
    ''' <summary>
    ''' Values outside 1 to 3 make kmod and E_Mean_too return 0.
    ''' </summary>
    Public Property Nutzungsklasse() As Integer
        Get
            Return _Nkl
        End Get
        Set(value As Integer)
            _Nkl = value
        End Set
    End Property

    ''' <summary>
    ''' Exposes the matrix object itself, so edits made through it change what kmod returns.
    ''' </summary>
    Public Property Kmod() As KmodMatrix
        Get
            Return _KmodMatrix
        End Get
        Set(value As KmodMatrix)
            _KmodMatrix = value
        End Set
    End Property

    ''' <summary>
    ''' Also the base for E_Mean_too, which is recomputed from it on every read.
    ''' </summary>
    Public Property E_Mean_t0() As Double
        Get
            Return _Emean_t0
        End Get
        Set(value As Double)
            _Emean_t0 = value
        End Set
    End Property
    ''' <summary>
    ''' Long-term modulus: class 1 gives two thirds and class 2 one third of E_Mean_t0, so 11000
    ''' becomes 7333.3 or 3666.7. Class 3 or any other value reaches the end of the getter and
    ''' yields 0.
    ''' </summary>
    Public ReadOnly Property E_Mean_too() As Double
        Get
            Select Case _Nkl
                Case 1
                    Return _Emean_t0 * 2 / 3
                Case 2
                    Return _Emean_t0 * 1 / 3
            End Select
        End Get
    End Property

    Public Property kcr() As Single
        Get
            Return _kcr
        End Get
        Set(value As Single)
            _kcr = value
        End Set
    End Property

    Public Property Sigma_Bk() As Double
        Get
            Return _sig_bk
        End Get
        Set(value As Double)
            _sig_bk = value
        End Set
    End Property
    Public Property Sigma_t_0_k() As Double
        Get
            Return _sig_t0k
        End Get
        Set(value As Double)
            _sig_t0k = value
        End Set
    End Property
    Public Property Sigma_t_90_k() As Double
        Get
            Return _sig_t90k
        End Get
        Set(value As Double)
            _sig_t90k = value
        End Set
    End Property
    Public Property Sigma_c_0_k() As Double
        Get
            Return _sig_c0k
        End Get
        Set(value As Double)
            _sig_c0k = value
        End Set
    End Property
    Public Property Sigma_c_90_k() As Double
        Get
            Return _sig_c90k
        End Get
        Set(value As Double)
            _sig_c90k = value
        End Set
    End Property
    Public Property Sigma_v_k() As Double
        Get
            Return _sig_vk
        End Get
        Set(value As Double)
            _sig_vk = value
        End Set
    End Property

    ''' <summary>
    ''' Default property taking kmod and GammaM as arguments, so callers choose which factors apply;
    ''' 24 * 0.8 / 1.3 = 14.77. Under SIA 265 both arguments are ignored and the characteristic
    ''' value is returned, the same pattern as the five properties after it.
    ''' </summary>
    Default Public ReadOnly Property Sigma_Bd(ByVal kmod As Single, ByVal Gamma_M As Single) As Double
        Get
            Select Case MainForm.HbvTraeger.Bemessungsnorm
                Case Bemessungsnormen.SIA_265
                    Return _sig_bk
                Case Else
                    Return _sig_bk * kmod / Gamma_M
            End Select

        End Get
    End Property
    Public ReadOnly Property Sigma_t_0_d(ByVal kmod As Single, ByVal Gamma_M As Single) As Double
        Get
            Select Case MainForm.HbvTraeger.Bemessungsnorm
                Case Bemessungsnormen.SIA_265
                    Return _sig_t0k
                Case Else
                    Return _sig_t0k * kmod / Gamma_M
            End Select

        End Get
    End Property
    Public ReadOnly Property Sigma_t_90_d(ByVal kmod As Single, ByVal Gamma_M As Single) As Double
        Get
            Select Case MainForm.HbvTraeger.Bemessungsnorm
                Case Bemessungsnormen.SIA_265
                    Return _sig_t90k
                Case Else
                    Return _sig_t90k * kmod / Gamma_M
            End Select
        End Get
    End Property
    Public ReadOnly Property Sigma_c_0_d(ByVal kmod As Single, ByVal Gamma_M As Single) As Double
        Get
            Select Case MainForm.HbvTraeger.Bemessungsnorm
                Case Bemessungsnormen.SIA_265
                    Return _sig_c0k
                Case Else
                    Return _sig_c0k * kmod / Gamma_M
            End Select
        End Get
    End Property
    Public ReadOnly Property Sigma_c_90_d(ByVal kmod As Single, ByVal Gamma_M As Single) As Double
        Get
            Select Case MainForm.HbvTraeger.Bemessungsnorm
                Case Bemessungsnormen.SIA_265
                    Return _sig_c90k
                Case Else
                    Return _sig_c90k * kmod / Gamma_M
            End Select

        End Get
    End Property
    Public ReadOnly Property Sigma_v_d(ByVal kmod As Single, ByVal Gamma_M As Single) As Double
        Get
            Select Case MainForm.HbvTraeger.Bemessungsnorm
                Case Bemessungsnormen.SIA_265
                    Return _sig_vk
                Case Else
                    Return _sig_vk * kmod / Gamma_M
            End Select
        End Get
    End Property

    ''' <summary>
    ''' Switches the area, both section moduli and the inertia to the DippelBaum branch.
    ''' </summary>
    Public Property IsDippelbaum() As Boolean
        Get
            Return _IsDippelbaum
        End Get
        Set(value As Boolean)
            _IsDippelbaum = value
        End Set
    End Property
    Public Property Balkenbreite() As Double
        Get
            Return _Breite
        End Get
        Set(value As Double)
            _Breite = value
        End Set
    End Property
    Public Property Balkenhoehe() As Double
        Get
            Return _Hoehe
        End Get
        Set(value As Double)
            _Hoehe = value
        End Set
    End Property
    Public Property RadiusDippelbaum() As Double
        Get
            Return _Radius
        End Get
        Set(value As Double)
            _Radius = value
        End Set
    End Property

    ''' <summary>
    ''' Each DippelBaum branch builds a fresh BaSys.Statik.DippelBaum from width, height and radius;
    ''' otherwise the plain rectangle b*h applies, giving 35200 for the default 160 by 220.
    ''' </summary>
    Public ReadOnly Property Balkenflaeche() As Double
        Get
            If IsDippelbaum = True Then
                Dim DB As New BaSys.Statik.DippelBaum(_Breite, _Hoehe, _Radius)
                Return DB.Flaeche_Gesamt
            Else
                Return _Breite * _Hoehe
            End If
        End Get
    End Property

    ''' <summary>
    ''' The rectangle gives one modulus for top and bottom, b*h^2/6 = 1,290,666.7 for 160 by 220;
    ''' separate top and bottom values come only from the DippelBaum branch.
    ''' </summary>
    Public ReadOnly Property BalkenWiderstand_Wy_o() As Double
        Get
            If IsDippelbaum = True Then
                Dim DB As New BaSys.Statik.DippelBaum(_Breite, _Hoehe, _Radius)
                Return DB.WyO
            Else
                Return _Breite * _Hoehe ^ 2 / 6
            End If
        End Get
    End Property
    Public ReadOnly Property BalkenWiderstand_Wy_u() As Double
        Get
            If IsDippelbaum = True Then
                Dim DB As New BaSys.Statik.DippelBaum(_Breite, _Hoehe, _Radius)
                Return DB.WyU
            Else
                Return _Breite * _Hoehe ^ 2 / 6
            End If
        End Get
    End Property
    ''' <summary>
    ''' b*h^3/12; for 160 by 220 this is 141,973,333.3.
    ''' </summary>
    Public ReadOnly Property BalkenTraegheit_Iy() As Double
        Get
            If IsDippelbaum = True Then
                Dim DB As New BaSys.Statik.DippelBaum(_Breite, _Hoehe, _Radius)
                Return DB.Iy
            Else
                Return _Breite * _Hoehe ^ 3 / 12
            End If
        End Get
    End Property
    ''' <summary>
    ''' Reads this beam's own matrix for the current service class. Classes 1 to 3 are looked
    ''' up; for any other class, or an unlisted KLED, the result is 0.
    ''' </summary>
    Public ReadOnly Property kmod(ByVal KLED As KLED) As Single
        Get
            ' Reads _KmodMatrix directly, so a matrix replaced or edited through Kmod is what this
            ' returns.
            Dim val As Single
            Select Case _Nkl
                Case 1
                    Select Case KLED
                        Case Enums.KLED.staendig
                            val = _KmodMatrix.kmod_Nkl1_staendig
                        Case Enums.KLED.lang
                            val = _KmodMatrix.kmod_Nkl1_lang
                        Case Enums.KLED.mittel
                            val = _KmodMatrix.kmod_Nkl1_mittel
                        Case Enums.KLED.kurz
                            val = _KmodMatrix.kmod_Nkl1_kurz
                        Case Enums.KLED.sehr_kurz
                            val = _KmodMatrix.kmod_Nkl1_sehrkurz
                    End Select
                Case 2
                    Select Case KLED
                        Case Enums.KLED.staendig
                            val = _KmodMatrix.kmod_Nkl2_staendig
                        Case Enums.KLED.lang
                            val = _KmodMatrix.kmod_Nkl2_lang
                        Case Enums.KLED.mittel
                            val = _KmodMatrix.kmod_Nkl2_mittel
                        Case Enums.KLED.kurz
                            val = _KmodMatrix.kmod_Nkl2_kurz
                        Case Enums.KLED.sehr_kurz
                            val = _KmodMatrix.kmod_Nkl2_sehrkurz
                    End Select
                Case 3
                    Select Case KLED
                        Case Enums.KLED.staendig
                            val = _KmodMatrix.kmod_Nkl3_staendig
                        Case Enums.KLED.lang
                            val = _KmodMatrix.kmod_Nkl3_lang
                        Case Enums.KLED.mittel
                            val = _KmodMatrix.kmod_Nkl3_mittel
                        Case Enums.KLED.kurz
                            val = _KmodMatrix.kmod_Nkl3_kurz
                        Case Enums.KLED.sehr_kurz
                            val = _KmodMatrix.kmod_Nkl3_sehrkurz
                    End Select
            End Select
            Return val
        End Get
    End Property
    Public Property Feuerwiderstandsdauer() As Integer
        Get
            Return _Feuerwiderstandsdauer
        End Get
        Set(value As Integer)
            _Feuerwiderstandsdauer = value
        End Set
    End Property

    Public Property E_d_fi() As Double
        Get
            Return _E_d_fi
        End Get
        Set(value As Double)
            _E_d_fi = value
        End Set
    End Property


End Class

''' <summary>
''' Optional intermediate support: an existence flag and a position along the span, plus two ways to
''' map that position onto the calculation grid.
''' </summary>
Public Class Innenlager

    Private _exists As Boolean
    Private _position As Double

    Public Property Lager_Existiert() As Boolean
        Get
            Return _exists
        End Get
        Set(value As Boolean)
            _exists = value
        End Set
    End Property
    Public Property LagerPosition() As Double
        Get
            Return _position
        End Get
        Set(value As Double)
            _position = value
        End Set
    End Property

    ''' <summary>
    ''' Nearest grid index is the position divided by the interval Stuetzweite / Rechenpunkte. With
    ''' span 4000 and 200 points the interval is 20, so position 1013 gives 50.65 and index 51.
    ''' Math.Round rounds halves to even, so 1010 (50.5) gives 50 while 1030 (51.5) gives 52.
    ''' </summary>
    Default Public ReadOnly Property InnenLagerIndex(ByVal Stuetzweite As Single, ByVal Rechenpunkte As Integer) As Integer
        Get
            Dim Laenge_RP_i As Double
            Dim LagerPos_Quantisiert As Double

            Laenge_RP_i = Stuetzweite / Rechenpunkte
            LagerPos_Quantisiert = _position / Laenge_RP_i
            Return CInt(System.Math.Round(LagerPos_Quantisiert))


        End Get
    End Property

    ''' <summary>
    ''' Same snapping, but returns the distance of that grid point, converted with CInt, which
    ''' rounds again when dx is fractional. Position 1013 on a 4000 span with 200 points becomes 51
    ''' * 20 = 1020. The span is an Integer here but a Single in InnenLagerIndex.
    ''' </summary>
    Public ReadOnly Property LagerpositionQuantisiert(ByVal Stuetzweite As Int32, ByVal Rechenpunkte As Integer) As Integer
        Get
            Dim dx As Double
            Dim Lx As Double

            dx = CDbl(Stuetzweite) / CDbl(Rechenpunkte)
            Lx = Me._position / dx
            Return CInt(Math.Round(Lx) * dx)

        End Get
    End Property


End Class

''' <summary>
''' Plain holder of fifteen public kmod factors, three service classes by five load durations; the
''' field defaults equal the DIN and Eurocode rows set in Holzbalken's constructor.
''' </summary>
Public Class KmodMatrix


    Public kmod_Nkl1_staendig As Single = 0.6
    Public kmod_Nkl1_lang As Single = 0.7
    Public kmod_Nkl1_mittel As Single = 0.8
    Public kmod_Nkl1_kurz As Single = 0.9
    Public kmod_Nkl1_sehrkurz As Single = 1.1

    Public kmod_Nkl2_staendig As Single = 0.6
    Public kmod_Nkl2_lang As Single = 0.7
    Public kmod_Nkl2_mittel As Single = 0.8
    Public kmod_Nkl2_kurz As Single = 0.9
    Public kmod_Nkl2_sehrkurz As Single = 1.1

    Public kmod_Nkl3_staendig As Single = 0.5
    Public kmod_Nkl3_lang As Single = 0.55
    Public kmod_Nkl3_mittel As Single = 0.65
    Public kmod_Nkl3_kurz As Single = 0.7
    Public kmod_Nkl3_sehrkurz As Single = 0.9


    ''' <summary>
    ''' Default property. Nkl 1 to 3 are read; any other service class, or an unlisted Kled,
    ''' returns 0.
    ''' </summary>
    Default Public ReadOnly Property Kmod(ByVal Norm As Bemessungsnormen, ByVal Nkl As Int32, ByVal Kled As KLED) As Single
        Get
            ' The Norm argument is not read; the result depends only on Nkl and Kled.
            Dim ret As Single
            Select Case Nkl
                Case 1
                    Select Case Kled
                        Case Enums.KLED.staendig
                            ret = kmod_Nkl1_staendig
                        Case Enums.KLED.lang
                            ret = kmod_Nkl1_lang
                        Case Enums.KLED.mittel
                            ret = kmod_Nkl1_mittel
                        Case Enums.KLED.kurz
                            ret = kmod_Nkl1_kurz
                        Case Enums.KLED.sehr_kurz
                            ret = kmod_Nkl1_sehrkurz
                    End Select
                Case 2
                    Select Case Kled
                        Case Enums.KLED.staendig
                            ret = kmod_Nkl2_staendig
                        Case Enums.KLED.lang
                            ret = kmod_Nkl2_lang
                        Case Enums.KLED.mittel
                            ret = kmod_Nkl2_mittel
                        Case Enums.KLED.kurz
                            ret = kmod_Nkl2_kurz
                        Case Enums.KLED.sehr_kurz
                            ret = kmod_Nkl2_sehrkurz
                    End Select
                Case 3
                    Select Case Kled
                        Case Enums.KLED.staendig
                            ret = kmod_Nkl3_staendig
                        Case Enums.KLED.lang
                            ret = kmod_Nkl3_lang
                        Case Enums.KLED.mittel
                            ret = kmod_Nkl3_mittel
                        Case Enums.KLED.kurz
                            ret = kmod_Nkl3_kurz
                        Case Enums.KLED.sehr_kurz
                            ret = kmod_Nkl3_sehrkurz
                    End Select
            End Select
            Return ret
        End Get
    End Property

End Class
