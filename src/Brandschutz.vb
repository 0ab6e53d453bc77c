' Works out how much strength and stiffness the girder's timber beam keeps after a given fire
' duration, and how many connector rows stay outside the fire zones. The constructor stores the
' girder and reads its Feuerwiderstand. It then runs exactly one routine, chosen by
' Bemessungsnorm: DIN1052_2004 and SIA_265 have their own routines, and every other value goes to
' the Eurocode routine. That routine fills the private charring and strength fields, which the
' read-only properties only return, and writes the duration back onto the beam. The connector-row
' property instead recomputes its count from the charring depth on every read.
Imports BradaVan.Hbv.Enums
Public Class Brandschutz


    ''' <summary>
    ''' Girder passed to the constructor; every routine reads the beam data through it and writes
    ''' Feuerwiderstandsdauer back to its Holzbalken.
    ''' </summary>
    Dim Hbv As HbvTraeger
    Dim LK_BS As LastkombinationenTragfaehigkeit
    ''' <summary>
    ''' Fire duration in minutes; multiplied by a charring rate in mm/min it gives the charring
    ''' depth in mm.
    ''' </summary>
    Dim tf As Integer

    'Angaben der Holzbalkens nach gewählter Norm'
    Private _Abbrandrate, _Abbrandtiefe As Double 'mm / min
    ''' <summary>
    ''' ur is the residual perimeter in m and Ar the residual area in m², both of the section left
    ''' after charring; their ratio drives the DIN and Eurocode modification factors.
    ''' </summary>
    Private ur, Ar As Double
    ''' <summary>
    ''' k_fi multiplies every fire strength, while k_05 scales only the modulus; the SIA routine
    ''' sets neither and does not use them.
    ''' </summary>
    Private k_fi As Double
    Private k_05 As Double
    Private fd_fi As Double
    Private Gd_fi As Double
    ''' <summary>
    ''' One factor each for bending, tension and compression; shear and the modulus reuse the
    ''' tension factor.
    ''' </summary>
    Private kmod_fi_m, kmod_fi_t, kmod_fi_c As Double
    Private fd_m_d_fi, fd_c_0_d_fi, fd_c_90_d_fi, fd_t_0_d_fi, fd_t_90_d_fi, fd_v_d_fi As Double
    Private Ed_fi As Double
    ''' <summary>
    ''' Written only as a side effect of reading FunktionierendeVerbinderReihen, so both stay 0
    ''' until that property has been read.
    ''' </summary>
    Private _VerbinderreihenBrand, _VerbinderreihenAusfall As Integer
    ''' <summary>
    ''' Runs the whole calculation once, so all strengths reflect the girder as it was at
    ''' construction; only the connector-row count rereads the girder later.
    ''' </summary>
    Sub New(ByRef HolzBetonVerbundTraeger As HbvTraeger)
        Hbv = HolzBetonVerbundTraeger
        tf = HolzBetonVerbundTraeger.Feuerwiderstand
        Select Case Hbv.Bemessungsnorm
            Case Bemessungsnormen.DIN1052_2004
                Bs_Nachweis_DIN()
            Case Bemessungsnormen.SIA_265
                BS_Nachweis_SIA()
            ' EC5, NTC_2008 and any other value land here.
            Case Else
                BS_Nachweis_EC()
        End Select

    End Sub

    Private Sub Bs_Nachweis_DIN()
        Select Case Hbv.Holzbalken.Holzart
            Case HolzTyp.SW
                _Abbrandrate = 0.8
                k_fi = 1.25
                k_05 = 2 / 3
            Case HolzTyp.GL
                _Abbrandrate = 0.7
                k_fi = 1.15
                k_05 = 5 / 6
            Case HolzTyp.HW
                _Abbrandrate = 0.5
                k_fi = 1.1
                k_05 = 5 / 6
            ' A wood type other than the three listed gets the softwood values.
            Case Else
                _Abbrandrate = 0.8
                k_fi = 1.25
                k_05 = 2 / 3
        End Select
        ' Writes into the shared beam object, so every other holder of that beam sees the new
        ' duration.
        Hbv.Holzbalken.Feuerwiderstandsdauer = tf
        _Abbrandtiefe = _Abbrandrate * tf
        ' Perimeter exposed on three sides: the height loses the charring depth once and the width
        ' twice, and the top edge is not counted; for h = 200, b = 100 and d = 24 mm this gives
        ' (2·176 + 52) / 1000 = 0.404 m.
        ur = (((Hbv.Holzbalken.Balkenhoehe - _Abbrandtiefe) * 2 + Hbv.Holzbalken.Balkenbreite - 2 * _Abbrandtiefe)) / 1000
        ' Residual area in m², here 176 × 52 / 10^6 = 0.009152 m². Needs b > 2·d, otherwise Ar
        ' is zero or negative, the beam has burnt through and the factors below are set to 0.
        Ar = (Hbv.Holzbalken.Balkenhoehe - _Abbrandtiefe) * (Hbv.Holzbalken.Balkenbreite - 2 * _Abbrandtiefe) / 1000000

        'Einflussbeiwerte auf die Festigkeiten und Steifigkeiten
        kmod_fi_m = 1 - 16 / 3600 * ur / Ar
        ' With ur/Ar = 0.404 / 0.009152 ≈ 44.1 per m, the bending factor above is 1 − 44.1/225 ≈
        ' 0.80, this compression factor is 1 − 0.008·44.1 ≈ 0.65 and the tension factor is 1 −
        ' 44.1/333 ≈ 0.87.
        kmod_fi_c = 1 - 0.008 * ur / Ar
        kmod_fi_t = 1 - 1 / 333 * ur / Ar
        ' The quotients are evaluated before this check; Double division by a zero Ar gives
        ' Infinity or NaN rather than an exception, and this branch overwrites them with 0, which
        ' makes every strength below 0.
        If Ar <= 0 Then
            kmod_fi_m = 0
            kmod_fi_c = 0
            kmod_fi_t = 0
        End If

        'Nachzuweisende Festigkeiten [N/mm2]
        fd_m_d_fi = kmod_fi_m * k_fi * Hbv.Holzbalken.Sigma_Bk
        fd_c_0_d_fi = kmod_fi_c * k_fi * Hbv.Holzbalken.Sigma_c_0_k
        fd_c_90_d_fi = kmod_fi_c * k_fi * Hbv.Holzbalken.Sigma_c_90_k
        fd_t_0_d_fi = kmod_fi_t * k_fi * Hbv.Holzbalken.Sigma_t_0_k
        fd_t_90_d_fi = kmod_fi_t * k_fi * Hbv.Holzbalken.Sigma_t_90_k
        ' Shear and the modulus below both use kmod_fi_t, so changing the tension formula changes
        ' them too.
        fd_v_d_fi = kmod_fi_t * k_fi * Hbv.Holzbalken.Sigma_v_k
        ' Only the modulus carries k_05; for glulam with kmod_fi_t = 0.87 it comes to 0.87 · 1.15
        ' · 5/6 ≈ 0.83 times E_Mean_t0.
        Ed_fi = kmod_fi_t * k_fi * k_05 * Hbv.Holzbalken.E_Mean_t0
    End Sub

    ''' <summary>
    ''' Same steps as the DIN routine, apart from the hardwood rate (0.55 instead of 0.5) and the
    ''' bending and tension coefficients (1/200 and 1/330 instead of 1/225 and 1/333). Shared steps
    ''' therefore have to be changed in both routines; for the 176 × 52 section the bending factor
    ''' here becomes 1 − 44.1/200 ≈ 0.78.
    ''' </summary>
    Private Sub BS_Nachweis_EC()
        Select Case Hbv.Holzbalken.Holzart
            Case HolzTyp.SW
                _Abbrandrate = 0.8
                k_fi = 1.25
                k_05 = 2 / 3
            Case HolzTyp.GL
                _Abbrandrate = 0.7
                k_fi = 1.15
                k_05 = 5 / 6
            Case HolzTyp.HW
                _Abbrandrate = 0.55
                k_fi = 1.1
                k_05 = 5 / 6
            Case Else
                _Abbrandrate = 0.8
                k_fi = 1.25
                k_05 = 2 / 3
        End Select
        Hbv.Holzbalken.Feuerwiderstandsdauer = tf
        _Abbrandtiefe = _Abbrandrate * tf
        ur = (((Hbv.Holzbalken.Balkenhoehe - _Abbrandtiefe) * 2 + Hbv.Holzbalken.Balkenbreite - 2 * _Abbrandtiefe)) / 1000
        Ar = (Hbv.Holzbalken.Balkenhoehe - _Abbrandtiefe) * (Hbv.Holzbalken.Balkenbreite - 2 * _Abbrandtiefe) / 1000000

        'Einflussbeiwerte auf die Festigkeiten und Steifigkeiten
        kmod_fi_m = 1 - 0.005 * ur / Ar
        kmod_fi_c = 1 - 0.008 * ur / Ar
        kmod_fi_t = 1 - 1 / 330.0 * ur / Ar
        If Ar <= 0 Then
            kmod_fi_m = 0
            kmod_fi_c = 0
            kmod_fi_t = 0
        End If

        'Nachzuweisende Festigkeiten [N/mm2]
        fd_m_d_fi = kmod_fi_m * k_fi * Hbv.Holzbalken.Sigma_Bk
        fd_c_0_d_fi = kmod_fi_c * k_fi * Hbv.Holzbalken.Sigma_c_0_k
        fd_c_90_d_fi = kmod_fi_c * k_fi * Hbv.Holzbalken.Sigma_c_90_k
        fd_t_0_d_fi = kmod_fi_t * k_fi * Hbv.Holzbalken.Sigma_t_0_k
        fd_t_90_d_fi = kmod_fi_t * k_fi * Hbv.Holzbalken.Sigma_t_90_k
        fd_v_d_fi = kmod_fi_t * k_fi * Hbv.Holzbalken.Sigma_v_k
        Ed_fi = kmod_fi_t * k_fi * k_05 * Hbv.Holzbalken.E_Mean_t0
    End Sub

    ''' <summary>
    ''' Here only the charring rate depends on wood type, with hardwood charring like glulam at 0.7.
    ''' Every strength and the modulus are the characteristic value times a flat 1.8, so ur and Ar
    ''' have no influence on them.
    ''' </summary>
    Private Sub BS_Nachweis_SIA()
        Select Case Hbv.Holzbalken.Holzart
            Case HolzTyp.SW
                _Abbrandrate = 0.8
            Case HolzTyp.GL
                _Abbrandrate = 0.7
            Case HolzTyp.HW
                _Abbrandrate = 0.7
            Case Else
                _Abbrandrate = 0.8
        End Select
        Hbv.Holzbalken.Feuerwiderstandsdauer = tf
        _Abbrandtiefe = _Abbrandrate * tf
        ur = (((Hbv.Holzbalken.Balkenhoehe - _Abbrandtiefe) * 2 + Hbv.Holzbalken.Balkenbreite - 2 * _Abbrandtiefe)) / 1000
        Ar = (Hbv.Holzbalken.Balkenhoehe - _Abbrandtiefe) * (Hbv.Holzbalken.Balkenbreite - 2 * _Abbrandtiefe) / 1000000

        'Nachzuweisende Festigkeiten [N/mm2]
        fd_m_d_fi = 1.8 * Hbv.Holzbalken.Sigma_Bk
        fd_c_0_d_fi = 1.8 * Hbv.Holzbalken.Sigma_c_0_k
        fd_c_90_d_fi = 1.8 * Hbv.Holzbalken.Sigma_c_90_k
        fd_t_0_d_fi = 1.8 * Hbv.Holzbalken.Sigma_t_0_k
        fd_t_90_d_fi = 1.8 * Hbv.Holzbalken.Sigma_t_90_k
        fd_v_d_fi = 1.8 * Hbv.Holzbalken.Sigma_v_k
        Ed_fi = 1.8 * Hbv.Holzbalken.E_Mean_t0
    End Sub

    Public ReadOnly Property Abbrandrate() As Double
        Get
            Abbrandrate = _Abbrandrate
        End Get
    End Property
    Public ReadOnly Property BiegefestigkeitBrand() As Double
        Get
            BiegefestigkeitBrand = fd_m_d_fi
        End Get
    End Property
    Public ReadOnly Property Druckfestigkeit_0_Brand() As Double
        Get
            Druckfestigkeit_0_Brand = fd_c_0_d_fi
        End Get
    End Property
    Public ReadOnly Property Druckfestigkeit_90_Brand() As Double
        Get
            Druckfestigkeit_90_Brand = fd_c_90_d_fi
        End Get
    End Property
    Public ReadOnly Property Zugfestigkeit_0_Brand() As Double
        Get
            Zugfestigkeit_0_Brand = fd_t_0_d_fi
        End Get
    End Property
    Public ReadOnly Property Zugfestigkeit_90_Brand() As Double
        Get
            Zugfestigkeit_90_Brand = fd_t_90_d_fi
        End Get
    End Property
    Public ReadOnly Property SchubfestigkeitBrand() As Double
        Get
            SchubfestigkeitBrand = fd_v_d_fi
        End Get
    End Property
    Public ReadOnly Property EmodulBrand() As Double
        Get
            EmodulBrand = Ed_fi
        End Get
    End Property
    Public ReadOnly Property Abbrandtiefe() As Double
        Get
            Abbrandtiefe = _Abbrandtiefe
        End Get
    End Property

    ''' <summary>
    ''' Lays the connector rows out across the beam width and counts those clear of the fire zones;
    ''' each read recomputes the count and stores both the working and the failed count.
    ''' </summary>
    Public ReadOnly Property FunktionierendeVerbinderReihen() As Integer
        Get
            Dim tmpPointF As New PointF
            Dim AusfallNaehe As Boolean
            Dim AusgefallenReihen As Integer ' Anzahl > Nachweis mit 50% der Verbinder
            Dim p As New PointF
            Dim FunktionierendeReihen As Integer
            Dim plistBrand As New ArrayList
            Dim randabstand As Double
            AusgefallenReihen = 0
            Dim reihenabstand As Double
            'Mindestabstand der Verbinderspalier einhalten
            reihenabstand = (Hbv.Holzbalken.Balkenbreite - Hbv.Schubfuge.VerbinderSpalte.Verbinderreihen * 20) / (Hbv.Schubfuge.VerbinderSpalte.Verbinderreihen + 1)
            randabstand = reihenabstand
            ' An edge distance below 30 mm is raised to 30, and the inner gaps share what remains,
            ' (b − 60 − 20n)/(n − 1).
            If randabstand < 30 Then
                randabstand = 30
                reihenabstand = (Hbv.Holzbalken.Balkenbreite - 2 * randabstand - Hbv.Schubfuge.VerbinderSpalte.Verbinderreihen * 20) / (Hbv.Schubfuge.VerbinderSpalte.Verbinderreihen - 1)
            End If
            ' If the inner gap is still under 40 mm, the spacings become 30 and 40 whatever the
            ' width; for b = 100 and n = 2 the rows then span 30–50 and 90–110.
            If reihenabstand < 40 Then
                randabstand = 30
                reihenabstand = 40
            End If
            Dim x As Single
            x = 0
            Dim ausfallZone1, ausfallZone2 As Single

            ' A row fails if its left edge lies within 30 mm plus the charring depth of the left
            ' face, or its right edge lies within that distance of the right face; with d = 21 and
            ' b = 200 the zones end at 51 and begin at 149.
            ausfallZone1 = x + CSng(30 + Abbrandtiefe)
            ausfallZone2 = x + CSng(Hbv.Holzbalken.Balkenbreite - (30 + Abbrandtiefe))

            'Verbinderreihen eintragen'
            x = x + CInt(randabstand)
            For i = 0 To Hbv.Schubfuge.VerbinderSpalte.Verbinderreihen - 1
                ' PointF is a structure, so each Add boxes a copy, and changing tmpPointF
                ' afterwards leaves stored points unchanged; only X is used and Y stays 0.
                tmpPointF.X = x
                plistBrand.Add(tmpPointF)
                tmpPointF.X = tmpPointF.X + 20
                plistBrand.Add(tmpPointF)
                x = x + CSng(reihenabstand + 20)
            Next
            'Nachweis

            For i = 0 To plistBrand.Count - 1 Step 2
                p = plistBrand(i)
                AusfallNaehe = p.X < ausfallZone1 Or CType(plistBrand(i + 1), PointF).X > ausfallZone2
                If AusfallNaehe = True Then
                    AusgefallenReihen = AusgefallenReihen + 1
                Else
                    FunktionierendeReihen = FunktionierendeReihen + 1
                End If
            Next
            _VerbinderreihenBrand = FunktionierendeReihen
            _VerbinderreihenAusfall = AusgefallenReihen
            Return _VerbinderreihenBrand
        End Get

    End Property
End Class
