#Region "Stahlbetonberechnung"

Public Class StbBem
    Public MEd As Double 'Bemessungs-Biegemoment
    Public NEd As Double 'Bemessungs-Längskraft
    Private b As Double 'Breite
    Private h As Double 'Höhe
    Private d As Double 'Statische Höhe
    Private ec As Double 'Stauchung im Beton
    Private ec2 As Double 'Prajektierte Betonstauchung
    Private ec2u As Double 'Betonstauchung bei Erreichung der Höchstspannung ≥ 2‰
    Private es As Double 'Stauchung im Stahl
    Private xsi As Double 'Höhe der Druckfläche im Beton in [mm]
    Private aR, ka As Double

    Private iBG As Integer 'Betongüte 
    Private fckBeton, fcd, FFcd As Double
    Private MRd As Double 'Bemessungsfestigkeit zur Berechnung des aufnehmbaren Biegemomentes
    Private dMd As Double
    Private alfa As Double
    Private gammac, gammacs As Double 'Materialsicherheitsbeiwerte
    Private fyk, fyd As Double 'Bemessungswert der Stahlstreckgrenze in [N/mm²]
    Private sigsd As Double 'Bemessungswert der Stahlspannung in [N/mm²]
    Private Emods As Double
    Private gammas As Single
    Private ksi As Double
    Private z As Double
    Private Tol As Single
    Public As1, As2 As Double
    Private blnEC2, blnVerfest, blnQuerschnitt As Boolean
    Public Druckbewehrung_erforderlich As Boolean = False

    Public Sub New(ByVal Breite As Double, ByVal Hoehe As Double, ByVal Fck As Double, ByVal StatischeHoehe As Double)

        b = Breite
        h = Hoehe
        d = StatischeHoehe
        fckBeton = Fck
        gammac = 1.5
        gammacs = 1.0
        gammas = 1.15
        fyk = 500
        Emods = 200000
        Tol = 1
        blnVerfest = False
    End Sub

    Public Sub Berechnen_EC2()
        Dim ess1 As Double
        Dim esx As Double
        'Berechnung der erforderlichen Sahlfläche
        Dim e As Double = MEd / NEd
        'Biegezug ist maßgebend
        If NEd > 0 And e < h / 2 - (h - d) Then
            'kleine Ausmitte: Querschnitt ganz gezogen, der Stahl fließt, keine Betondruckkraft
            es = 25.0
            FFcd = 0
            Stahlspannung(es)
            As1 = (NEd + FFcd) / sigsd
        Else
            blnQuerschnitt = False
            'Festlegung der Randdehnung in [‰]             
            ec = -3.5
            'Annahme der Stahldehnung in [‰]
            es = 25.0

            'Gleichsetzung der Resultierenden mit der Normalkraft aus der Belastung
            'Ersetzen des Parabel-Rechteckdiagramms mit der Höhe 2/3 xsi und der Breite b
            'durch ein Rechteckdiagramm mit der Höhe aR * ksi und der Breite b
            'ψ = Beiwert zur Ermittlung des vergrößerten Rechteckdiagramms, ggf. Diagramm abändern
            '------------------------------------------------------------------------------
            alfa = 0.85

            'Bemessungsspannung des Betons in [N/mm²] [3,3]
            fcd = alfa * fckBeton / gammac / gammacs

            Beiw_alfaR_ka(ec)
            ' Strains are in ‰ with compression negative. For example, ec = -3.5 and es = 25 give
            ' ksi = 3.5 / 28.5 ≈ 0.123.
            ksi = Math.Abs(ec) / (Math.Abs(ec) + es)
            Ber_MRd()
            ' Steel strain is raised from 0.01 ‰ in 0.01 steps until MRd is within Tol % of MEd,
            ' stopping past 25.01 ‰.
            If MRd < MEd Then
                ec = -3.5
                ess1 = 0
                Do
                    ess1 = ess1 + 0.01
                    ksi = Math.Abs(ec) / (Math.Abs(ec) + ess1)
                    Ber_MRd()
                Loop Until dMd / MRd * 100 < Tol Or ess1 > 25.01
                es = ess1
                'Warnung wenn d > 25 
                If dMd / MRd * 100 > Tol Or ess1 > 25.01 Then
                    ' Flags that no strain state matched MEd. As1 is then left unchanged.
                    blnQuerschnitt = True
                    Exit Sub
                End If
            Else
                ' Here the steel stays at 25 ‰ and the concrete strain is stepped from 0 toward
                ' -3.5 ‰.
                es = 25.0
                esx = 0
                Do
                    esx = esx - 0.01
                    Beiw_alfaR_ka(esx)
                    ksi = Math.Abs(esx) / (Math.Abs(esx) + es)
                    Ber_MRd()
                Loop Until dMd / Math.Abs(MRd) * 100 < Tol Or esx < -3.51
                ec = esx

                'Warnung wenn d > 3,5
                If dMd / Math.Abs(MRd) * 100 > Tol Or esx < -3.51 Then
                    blnQuerschnitt = True
                    Exit Sub
                End If
            End If
            'bezogene Druckzonenhöhe 
            If ksi > 0.45 Then
                MsgBox(MainForm.Sprache.String_bezogene_Druckzonenhoehe & " " & Format(ksi, "0.00") & " > 0,45: " & MainForm.Sprache.String_Betonquerschnitt_zu_gering)
                Druckbewehrung_erforderlich = True
            Else
                Stahlspannung(es)
                As1 = (NEd + FFcd) / sigsd
            End If
        End If
    End Sub

    Public Sub Stahlspannung(ByVal eps As Double)
        'Die Formeln sind für Querschnitte bzw. Tragwerke ohne oder mit max. 10 % Momentenumlagerung gedacht. 
        'Für die Stahlspannung in Abhängigkeit der Stahldehnung εs werden folgende Diagramme vorgegeben: 
        'b) waagrechtes Diagramm ("Verfestigung") für Stahldehnungen: 2,174 ‰ ≤ εsd ≤ 10,00 ‰ 

        If eps < 2.174 Then
            ' Elastic up to 500 / 1.15 / 200000 ≈ 2.174 ‰, e.g. 2.0 ‰ gives 400 N/mm².
            sigsd = Emods * eps / 1000
            Exit Sub
        End If
        If blnVerfest Then
            sigsd = (fyk + 1.0952422675895908 * (eps - 2.174)) / gammas
            Exit Sub
        End If
        sigsd = fyk / gammas
    End Sub

    Public Sub Beiw_alfaR_ka(ByVal ec As Double)
        Dim ecAbs As Double
        ecAbs = Math.Abs(ec)
        If ec = -3.5 Then
            aR = 0.81
            ka = 0.416
        End If
        ' At exactly -3.5 this also applies and replaces the fixed values with 0.8095 and 0.416.
        If ec >= -3.5 And ec < -2.0 Then
            aR = (3 * ecAbs - 2) / 3 / ecAbs
            ka = (ecAbs * (3 * ecAbs - 4) + 2) / 2 / ecAbs / (3 * ecAbs - 2)
        End If
        ' For ec > 0 no branch applies, so aR and ka keep their previous values.
        If ec >= -2.0 And ec <= 0.0 Then
            aR = ecAbs / 2 - (ecAbs * ecAbs) / 12
            ka = (8 - ecAbs) / (24 - 4 * ecAbs)
        End If
    End Sub
    ''' <summary>
    ''' Expects a positive strain in ‰. A negative value always takes the first branch.
    ''' </summary>
    Public Function Voelligkeitsbeiwert(ByVal ec As Double) As Double
        If ec < 2 Then
            Return 1 / 12 * Math.Abs(ec) * (6 - Math.Abs(ec))
        Else
            Return (3 * Math.Abs(ec) - 2) / (3 * Math.Abs(ec))
        End If
    End Function
    Public Function Beiwert_Ka(ByVal ec As Double) As Double
        If ec < 2 Then
            Return (8 - Math.Abs(ec)) / (4 * (6 - Math.Abs(ec)))
        Else
            Return (Math.Abs(ec) * (3 * Math.Abs(ec) - 4) + 2) / (2 * Math.Abs(ec) * (3 * Math.Abs(ec) - 2))
        End If
    End Function
    Public Sub Ber_MRd()
        FFcd = aR * ksi * d * b * fcd
        z = d * (1 - (ka * ksi))
        ' Moment about the tension steel. NEd acts at d - h/2 from it, e.g. h = 500, d = 450 gives
        ' 200.
        MRd = FFcd * z + NEd * (h / 2 - (h - d))
        dMd = Math.Abs(MEd - MRd)
    End Sub
End Class
#End Region
