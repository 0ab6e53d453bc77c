' Models a composite girder made of a Holzbalken beam and a Betonplatte slab over one span, with
' up to two inner supports, a list of load cases and calculation settings. Berechnung drives the
' work: it hands this girder to LastfallSchnittgroessen, builds one ultimate and three
' serviceability combinations, and then fills per-section arrays (indices 0 to Lastfall.Rp) of
' beam stresses and utilisations at t0 and too. Many read-only properties rebuild edge
' utilisations and maxima from those arrays on each access, so they reflect the last Berechnung
' run. A further chain of properties derives floor-vibration values (deflection, frequency,
' stiffnesses, mass, velocity, acceleration) from the serviceability combinations and a midspan
' unit load.
Imports System.Math
Imports BradaVan.Hbv.Statik

Public Class HbvTraeger

  Private _BalkenAchsAbstand As Int32 ' [mm]
  Private _Betonplatte As Betonplatte
  Private _Holzbalken As Holzbalken
  Private _Norm As Enums.Bemessungsnormen

  '#########Grafische Anzeige ###########
  Private _Stuetzweite As Single
  Private _StuetzweiteF1 As Single = 0
  Private _StuetzweiteF2 As Single = 0
  Private _StuetzweiteF3 As Single = 0

  Private _DelX As Double
  ''' <summary>
  ''' Created in the constructor with a reference back to this girder; Berechnung divides the shear
  ''' flow by its Schraubenumrisslaenge for the screw-perimeter utilisation.
  ''' </summary>
  Private _Schubfuge As Schubfuge

  ''' <summary>
  ''' Layer between slab and beam; it adds directly to the centroid distance in Schwerpunktabstand,
  ''' and the constructor starts it at 0.
  ''' </summary>
  Private _Schalungsdicke As Double
  Private _Schalungswichte As Double
  Private _Holzwichte As Double
  Private _Abgespriesst As Boolean
  ''' <summary>
  ''' The constructor flags both inner supports as non-existent, so the span logic treats the girder
  ''' as a single field until a caller sets Lager_Existiert.
  ''' </summary>
  Private _InnenLager1 As New Innenlager
  Private _InnenLager2 As New Innenlager


  ' Variable für die Schnittgrößen
  '###############Zeitpunkt t0_ unterstempelt#########################    
  Private _vb_0 As New List(Of Statik.Verbundtraegerschnittgroessen)

  '###############Endwerte unterstempelt#############################
  Private _vb_oo As New List(Of Statik.Verbundtraegerschnittgroessen)



  ''' <summary>
  ''' QuasistaendingeMasse sums over this list; the Lastfaelle setter replaces the whole list rather
  ''' than its contents.
  ''' </summary>
  Private _LastFaelle As New List(Of Lastfall)
  Private _KombiNorm As Enums.Ueberlagerungsnorm = Enums.Ueberlagerungsnorm.DIN1055_100


  'Variablen zur Spannungsermittlung
  Private _lf_gzt As Statik.LastkombinationenTragfaehigkeit
  ''' <summary>
  ''' Assigned only in Berechnung; before that these and _lf_gzt are Nothing, and
  ''' VerformungSchwingungWinstQperm catches the resulting exception and uses zero deflection.
  ''' </summary>
  Private _lf_ggt_g As Statik.LastkombinationGebrauchstauglichkeit
  Private _lf_ggt_perm As Statik.LastkombinationGebrauchstauglichkeit
  Private _lf_ggt_rare As Statik.LastkombinationGebrauchstauglichkeit


  'Variablen zur Ermittlung der Tragfaehigkeit
  'private t0, t=0 und too
  Private _eft As Boolean = True

  ''' <summary>
  ''' Each result array has Lastfall.Rp + 1 entries, one per section, and Berechnung overwrites them
  ''' in place, so references handed out earlier see the new values.
  ''' </summary>
  Private _sigM_oben_t0(Lastfall.Rp) As Double
  Private _sigM_unten_t0(Lastfall.Rp) As Double
  Private _sigN_t0(Lastfall.Rp) As Double
  Private _sigV_t0(Lastfall.Rp) As Double
  Private _EtaM_oben_t0(Lastfall.Rp) As Double
  Private _EtaM_unten_t0(Lastfall.Rp) As Double
  Private _EtaN_t0(Lastfall.Rp) As Double
  Private _EtaV_t0(Lastfall.Rp) As Double


  'private too, , t->unendlich, Endwerte
  Private _sigM_oben_too(Lastfall.Rp) As Double
  Private _sigM_unten_too(Lastfall.Rp) As Double
  Private _sigN_too(Lastfall.Rp) As Double
  Private _sigV_too(Lastfall.Rp) As Double
  Private _EtaM_oben_too(Lastfall.Rp) As Double
  Private _EtaM_unten_too(Lastfall.Rp) As Double
  Private _EtaN_too(Lastfall.Rp) As Double
  Private _EtaV_too(Lastfall.Rp) As Double

  '########################Aussteifung Schubbeanspruchung des Verbundelementes ##########################
  Private _EtaSU_t0(Lastfall.Rp) As Double
  ''' <summary>
  ''' Screw-perimeter utilisation per section; MaxEtaSchraubenumriss_t0 and _too reduce these arrays
  ''' with Feldmaximum.
  ''' </summary>
  Private _EtaSU_too(Lastfall.Rp) As Double

  '######################## Tragfähigkeit der Betonschicht ############################
  Private _Sigma_M_oben_BS(Lastfall.Rp) As Double
  ''' <summary>
  ''' The concrete-layer arrays are reached only through the Sigma_*_Bs and Eta_*_Bs properties,
  ''' whose setters swap the whole array reference.
  ''' </summary>
  Private _Sigma_M_unten_BS(Lastfall.Rp) As Double
  Private _Sigma_N_BS(Lastfall.Rp) As Double
  Private _Sigma_V_BS(Lastfall.Rp) As Double

  '######################## ETA Werte ############################
  Private _Eta_Rand_oben_BS(Lastfall.Rp) As Double
  Private _Eta_Rand_unten_BS(Lastfall.Rp) As Double
  Private _Eta_Schub_BS(Lastfall.Rp) As Double

  Private _OptBereiche As Int32
  Private _Feuerwiderstand As Int32

  ''' <summary>
  ''' Sets the defaults: beam spacing 1000, no formwork thickness, formwork unit weight 7.5, propped
  ''' state, no inner supports, DIN1055_100 combinations, 10 optimisation zones and 30 minutes fire
  ''' duration. The Schubfuge is created only after beam, slab and supports are assigned, because it
  ''' receives this girder.
  ''' </summary>
  Sub New(ByVal Holzbalken As Holzbalken, ByVal Platte As Betonplatte, ByVal Stuetzweite As Int32)
    _Stuetzweite = Stuetzweite
    _StuetzweiteF1 = Stuetzweite
    _StuetzweiteF2 = 0
    _StuetzweiteF3 = 0
    Me.BalkenAchsAbstand = 1000
    _Holzbalken = Holzbalken
    _Betonplatte = Platte
    _Schalungsdicke = 0
    _Schalungswichte = 7.5
    _Abgespriesst = True
    _InnenLager1.Lager_Existiert = False
    _InnenLager2.Lager_Existiert = False
    _Schubfuge = New Schubfuge(Me)
    ' Derived from the span set just above, e.g. 6000 / 200 = 30 mm. It keeps this value when
    ' Stuetzweite changes later.
    Me._DelX = Me.Stuetzweite / Lastfall.Rp
    _KombiNorm = Enums.Ueberlagerungsnorm.DIN1055_100
    _OptBereiche = 10
    _Feuerwiderstand = 30
    _LastFaelle.Clear()

  End Sub
  ''' <summary>
  ''' Resets every section of the slab to its gross section for both t0 and too: for width 1000 and
  ''' thickness 100 this gives I = 1000·100³/12 ≈ 83 333 333 and A = 100 000, and Zustand is set to
  ''' 1. The slab's arrays must already hold indices 0 to Lastfall.Rp.
  ''' </summary>
  Sub ResetSteifigkeit()
    Dim i As Int32
    For i = 0 To Lastfall.Rp
      BetonPlatte.effIy_t0(i) = BetonPlatte.EffPlattenbreite * Math.Pow(BetonPlatte.Plattendicke, 3) / 12
      BetonPlatte.effA_t0(i) = BetonPlatte.EffPlattenbreite * BetonPlatte.Plattendicke

      BetonPlatte.effIy_too(i) = BetonPlatte.EffPlattenbreite * Math.Pow(BetonPlatte.Plattendicke, 3) / 12
      BetonPlatte.effA_too(i) = BetonPlatte.EffPlattenbreite * BetonPlatte.Plattendicke
      BetonPlatte.Zustand(i) = 1
    Next
  End Sub
#Region "Properties"

  Property Holzbalken() As Holzbalken
    Get
      Return _Holzbalken
    End Get
    Set(ByVal value As Holzbalken)
      _Holzbalken = value
    End Set
  End Property

  Property Bemessungsnorm() As Enums.Bemessungsnormen
    Get
      Return _Norm
    End Get
    Set(ByVal value As Enums.Bemessungsnormen)
      _Norm = value
    End Set
  End Property

  Property BetonPlatte() As Betonplatte
    Get
      Return _Betonplatte
    End Get
    Set(ByVal Platte As Betonplatte)
      _Betonplatte = Platte
    End Set
  End Property

  Property Stuetzweite() As Single
    Get
      Return _Stuetzweite
    End Get
    Set(ByVal value As Single)
      _Stuetzweite = value
    End Set
  End Property

  ''' <summary>
  ''' Returns the length of the field that contains position StelleX. A position that lies exactly
  ''' on a support counts toward the field on its left. Example: span 8000, supports at 3000 and
  ''' 5500, StelleX 4000 falls between them and gives 5500 − 3000 = 2500.
  ''' </summary>
  Default ReadOnly Property FeldStuetzweite(ByVal StelleX As Double) As Double
    Get
      Dim FS As Double
      If Not InnenLager1.Lager_Existiert And Not InnenLager2.Lager_Existiert Then
        FS = Stuetzweite
      ElseIf InnenLager1.Lager_Existiert And Not InnenLager2.Lager_Existiert Then
        If StelleX <= InnenLager1.LagerPosition Then
          FS = InnenLager1.LagerPosition
        Else
          FS = Stuetzweite - InnenLager1.LagerPosition
        End If
      ElseIf InnenLager2.Lager_Existiert And Not InnenLager1.Lager_Existiert Then
        If StelleX <= InnenLager2.LagerPosition Then
          FS = InnenLager2.LagerPosition
        Else
          FS = Stuetzweite - InnenLager2.LagerPosition
        End If
      ElseIf InnenLager1.Lager_Existiert And InnenLager2.Lager_Existiert Then
        If StelleX <= InnenLager1.LagerPosition Then
          FS = InnenLager1.LagerPosition
        ElseIf StelleX <= InnenLager2.LagerPosition And StelleX > InnenLager1.LagerPosition Then
          FS = InnenLager2.LagerPosition - InnenLager1.LagerPosition
        ElseIf StelleX > InnenLager2.LagerPosition Then
          FS = Stuetzweite - InnenLager2.LagerPosition
        Else

        End If
      Else

      End If
      Return FS
    End Get
  End Property

  Property Einfeldtraeger() As Boolean
    Get
      Return _eft
    End Get
    Set(ByVal value As Boolean)
      _eft = value
    End Set
  End Property

  ''' <summary>
  ''' Returns the longest single field length over all existing inner supports. Example: span 8000
  ''' with only InnenLager1 at 3000 gives Max(3000, 5000) = 5000. With both supports, the three
  ''' field lengths are passed to Feldmaximum.
  ''' </summary>
  ReadOnly Property EinzelStuetzweite() As Int32
    Get

      Dim eft As Boolean = True
      Dim Feld1 As Double
      Dim Feld2 As Double
      ' Declared Int32, so the Double result of Max is rounded to a whole number when it is
      ' assigned.
      Dim StuetzWeitenMax As Int32 = Stuetzweite
      If InnenLager1.Lager_Existiert Then
        Feld1 = InnenLager1.LagerPosition
        Feld2 = Stuetzweite - Feld1
        StuetzWeitenMax = Max(Feld1, Feld2)
      End If
      If InnenLager2.Lager_Existiert Then
        If Not InnenLager1.Lager_Existiert Then
          Feld1 = InnenLager2.LagerPosition
          Feld2 = Stuetzweite - Feld1
          StuetzWeitenMax = Max(Feld1, Feld2)
        ElseIf InnenLager1.Lager_Existiert = eft Then
          Dim FeldWerte(2) As Double
          FeldWerte(0) = InnenLager1.LagerPosition
          FeldWerte(1) = InnenLager2.LagerPosition - InnenLager1.LagerPosition
          FeldWerte(2) = Stuetzweite - InnenLager2.LagerPosition
          StuetzWeitenMax = Feldmaximum(FeldWerte)

        End If
      End If

      Return StuetzWeitenMax
    End Get
  End Property

  'Lesender Zugriff!
  ReadOnly Property Delta_X() As Double
    Get
      ' Recomputed from the current span on every read, whereas _DelX keeps the value from
      ' construction.
      Return _Stuetzweite / Lastfall.Rp
    End Get
  End Property


  ReadOnly Property Schwerpunktabstand() As Double
    Get
      ' Distance between the slab's mid-depth and the beam's mid-depth, e.g. 100/2 + 20 + 240/2 =
      ' 190 for slab 100, formwork 20 and beam 240.
      Return BetonPlatte.Plattendicke / 2 + _Schalungsdicke + Me.Holzbalken.Balkenhoehe / 2
    End Get
  End Property

  Property Schalungsdicke() As Double
    Get
      Return _Schalungsdicke
    End Get
    Set(ByVal value As Double)
      _Schalungsdicke = value
    End Set
  End Property

  Property Schalungswichte() As Double
    Get
      Return _Schalungswichte
    End Get
    Set(ByVal value As Double)
      _Schalungswichte = value
    End Set
  End Property

  Property Holzwichte() As Double
    Get
      Return _Holzwichte
    End Get
    Set(ByVal value As Double)
      _Holzwichte = value
    End Set
  End Property

  Property BalkenAchsAbstand() As Int32
    Get
      Return _BalkenAchsAbstand
    End Get
    Set(ByVal value As Int32)
      _BalkenAchsAbstand = value
    End Set
  End Property

  Property AbspriessungVorhanden() As Boolean
    Get
      Return _Abgespriesst
    End Get
    Set(ByVal value As Boolean)
      _Abgespriesst = value
    End Set
  End Property


  Property InnenLager1() As Innenlager
    Get
      Return _InnenLager1
    End Get
    Set(ByVal value As Innenlager)
      _InnenLager1 = value
    End Set
  End Property

  Property InnenLager2() As Innenlager
    Get
      Return _InnenLager2
    End Get
    Set(ByVal value As Innenlager)
      _InnenLager2 = value
    End Set
  End Property

#End Region

#Region "Eingabeparameter / Berechnungsparameter die reine Einstellungen darstellen"

  ''' <summary>
  ''' Anzahl der Optimierungsbereiche
  ''' </summary>
  Property OptBereiche() As Int32
    Get
      Return _OptBereiche
    End Get
    Set(ByVal value As Int32)
      _OptBereiche = value
    End Set
  End Property

  ''' <summary>
  ''' Bemessungsdauer der Brandsituation in Minuten
  ''' </summary>
  Property Feuerwiderstand() As Int32
    Get
      Return _Feuerwiderstand
    End Get
    Set(ByVal value As Int32)
      _Feuerwiderstand = value
    End Set
  End Property

#End Region
#Region "Sigma Spannungsdiagramme "
  '######################## Sigma Spannungen im Beton ##########################
  Property Sigma_M_oben_Bs() As Double()
    Get
      Return _Sigma_M_oben_BS
    End Get
    Set(ByVal value As Double())
      _Sigma_M_oben_BS = value
    End Set
  End Property

  Property Sigma_M_unten_Bs() As Double()
    Get
      Return _Sigma_M_unten_BS
    End Get
    Set(ByVal value As Double())
      _Sigma_M_unten_BS = value
    End Set
  End Property

  Property Sigma_N_Bs() As Double()
    Get
      Return _Sigma_N_BS
    End Get
    Set(ByVal value As Double())
      _Sigma_N_BS = value
    End Set
  End Property

  Property Sigma_V_Bs() As Double()
    Get
      Return _Sigma_V_BS
    End Get
    Set(ByVal value As Double())
      _Sigma_V_BS = value
    End Set
  End Property
#End Region

#Region "ETA Diagramme (Ausnutzungsgrad)"


  '######################## ETA aus der Spannungsverteilung ermittelt ############################
  Property Eta_Rand_oben_Bs() As Double()
    Get
      Return _Eta_Rand_oben_BS
    End Get
    Set(ByVal value As Double())
      _Eta_Rand_oben_BS = value
    End Set
  End Property

  Property Eta_Rand_unten_Bs() As Double()
    Get
      Return _Eta_Rand_unten_BS
    End Get
    Set(ByVal value As Double())
      _Eta_Rand_unten_BS = value
    End Set
  End Property

  Property Eta_Schub_Bs() As Double()
    Get
      Return _Eta_Schub_BS
    End Get
    Set(ByVal value As Double())
      _Eta_Schub_BS = value
    End Set
  End Property

#End Region


  Property Lastfaelle() As List(Of Lastfall)
    Get
      Return _LastFaelle
    End Get
    Set(ByVal value As List(Of Lastfall))
      _LastFaelle = value
    End Set
  End Property

  Property UeberlagerungsNorm() As Enums.Ueberlagerungsnorm
    Get
      Return _KombiNorm
    End Get
    Set(ByVal value As Enums.Ueberlagerungsnorm)
      _KombiNorm = value
    End Set
  End Property
  ReadOnly Property LFK_Tragfaehigkeit() As BradaVan.Hbv.Statik.LastkombinationenTragfaehigkeit
    Get
      Return _lf_gzt
    End Get
  End Property

  ReadOnly Property LFK_GGT_g() As BradaVan.Hbv.Statik.LastkombinationGebrauchstauglichkeit
    Get
      Return _lf_ggt_g
    End Get
  End Property
  ReadOnly Property LFK_GGT_perm() As BradaVan.Hbv.Statik.LastkombinationGebrauchstauglichkeit
    Get
      Return _lf_ggt_perm
    End Get
  End Property
  ReadOnly Property LFK_GGT_rare() As BradaVan.Hbv.Statik.LastkombinationGebrauchstauglichkeit
    Get
      Return _lf_ggt_rare
    End Get
  End Property

#Region "Property Spannungen"

  ReadOnly Property BiegeSpannungOben_t0() As Double()
    Get
      Return _sigM_oben_t0
    End Get
  End Property

  ReadOnly Property BiegeSpannungUnten_t0() As Double()
    Get
      Return _sigM_unten_t0
    End Get
  End Property

  ReadOnly Property NormalSpannung_t0() As Double()
    Get
      Return _sigN_t0
    End Get
  End Property

  ReadOnly Property SchubSpannung_t0() As Double()
    Get
      Return _sigV_t0
    End Get
  End Property


  ReadOnly Property BiegeSpannungOben_too() As Double()
    Get
      Return _sigM_oben_too
    End Get
  End Property

  ReadOnly Property BiegeSpannungUnten_too() As Double()
    Get
      Return _sigM_unten_too
    End Get
  End Property

  ReadOnly Property NormalSpannung_too() As Double()
    Get
      Return _sigN_too
    End Get
  End Property

  ReadOnly Property SchubSpannung_too() As Double()
    Get
      Return _sigV_too
    End Get
  End Property

#End Region

#Region "Property Ausnutzung Randspannungen"

  ''' <summary>
  ''' For each section, adds the normal-force utilisation to the bending utilisation at the top and
  ''' at the bottom edge, takes the absolute values and keeps the larger one. Example: EtaM_oben
  ''' 0.5, EtaM_unten −0.5 and EtaN 0.2 give 0.7 and 0.3, so the result is 0.7. A new array is built
  ''' on every read.
  ''' </summary>
  ReadOnly Property EtaRandspannung_t0() As Double()
    Get
      Dim eta_oben_t0(Lastfall.Rp) As Double
      Dim eta_unten_t0(Lastfall.Rp) As Double
      Dim EtaMax_t0(Lastfall.Rp) As Double
      For i As Int32 = 0 To Lastfall.Rp
        eta_oben_t0(i) = Abs(_EtaM_oben_t0(i) + _EtaN_t0(i))
        eta_unten_t0(i) = Abs(_EtaM_unten_t0(i) + _EtaN_t0(i))
        EtaMax_t0(i) = Max(eta_oben_t0(i), eta_unten_t0(i))
      Next
      Return EtaMax_t0
    End Get
  End Property

  ReadOnly Property EtaRandspannung_t0_oben() As Double()
    Get
      Dim eta_oben_t0(Lastfall.Rp) As Double

      For i As Int32 = 0 To Lastfall.Rp
        eta_oben_t0(i) = Abs(_EtaM_oben_t0(i) + _EtaN_t0(i))
      Next
      Return eta_oben_t0
    End Get
  End Property

  ReadOnly Property EtaRandspannung_t0_unten() As Double()
    Get
      Dim eta_unten_t0(Lastfall.Rp) As Double

      For i As Int32 = 0 To Lastfall.Rp
        eta_unten_t0(i) = Abs(_EtaM_unten_t0(i) + _EtaN_t0(i))
      Next
      Return eta_unten_t0
    End Get
  End Property

  ''' <summary>
  ''' Same per-section combination as EtaRandspannung_t0, but built from the too arrays.
  ''' </summary>
  ReadOnly Property EtaRandspannung_too() As Double()
    Get
      Dim eta_oben_too(Lastfall.Rp) As Double
      Dim eta_unten_too(Lastfall.Rp) As Double
      Dim EtaMax_too(Lastfall.Rp) As Double
      For i As Int32 = 0 To Lastfall.Rp
        eta_oben_too(i) = Abs(_EtaM_oben_too(i) + _EtaN_too(i))
        eta_unten_too(i) = Abs(_EtaM_unten_too(i) + _EtaN_too(i))
        EtaMax_too(i) = Max(eta_oben_too(i), eta_unten_too(i))
      Next
      Return EtaMax_too
    End Get
  End Property

  ReadOnly Property EtaRandspannung_too_oben() As Double()
    Get
      Dim eta_oben_too(Lastfall.Rp) As Double
      For i As Int32 = 0 To Lastfall.Rp
        eta_oben_too(i) = Abs(_EtaM_oben_too(i) + _EtaN_too(i))
      Next
      Return eta_oben_too
    End Get
  End Property

  ReadOnly Property EtaRandspannung_too_unten() As Double()
    Get
      Dim eta_unten_too(Lastfall.Rp) As Double
      For i As Int32 = 0 To Lastfall.Rp
        eta_unten_too(i) = Abs(_EtaM_unten_too(i) + _EtaN_too(i))
      Next
      Return eta_unten_too
    End Get
  End Property

#End Region

#Region "Property Ausnutzungsgrad Schubspannung"
  ReadOnly Property EtaSchubspannung_t0() As Double()
    Get
      Return _EtaV_t0
    End Get
  End Property

  ReadOnly Property EtaSchubspannung_too() As Double()
    Get
      Return _EtaV_too
    End Get
  End Property

#End Region

#Region "Property Max Ausnutzungsgrad Randspannung"


  ReadOnly Property MaxEtaRand_t0() As Double
    Get
      Dim eta(Lastfall.Rp) As Double

      For i As Int32 = 0 To Lastfall.Rp
        ' Each EtaRandspannung_t0(i) call rebuilds the whole array and then takes element i, so
        ' this loop builds it Lastfall.Rp + 1 times.
        eta(i) = EtaRandspannung_t0(i)
      Next
      System.Array.Sort(Of Double)(eta)
      ' After the ascending sort the largest value sits at the last index, so the fixed index 200
      ' returns the maximum as long as 200 equals Lastfall.Rp.
      Return eta(200)
    End Get
  End Property

  ReadOnly Property MaxEtaRand_too() As Double
    Get
      Dim eta(Lastfall.Rp) As Double

      For i As Int32 = 0 To Lastfall.Rp
        eta(i) = EtaRandspannung_too(i)
      Next
      System.Array.Sort(Of Double)(eta)
      Return eta(200)
    End Get
  End Property

  ''' <summary>
  ''' Copying into a local array first keeps the sort from reordering _EtaV_t0, which
  ''' EtaSchubspannung_t0 hands out by reference.
  ''' </summary>
  ReadOnly Property MaxEtaSchub_t0() As Double
    Get
      Dim eta(Lastfall.Rp) As Double

      For i As Int32 = 0 To Lastfall.Rp
        eta(i) = _EtaV_t0(i)
      Next
      System.Array.Sort(Of Double)(eta)
      Return eta(200)
    End Get
  End Property

  ReadOnly Property MaxEtaSchub_too() As Double
    Get
      Dim eta(Lastfall.Rp) As Double

      For i As Int32 = 0 To Lastfall.Rp
        eta(i) = _EtaV_too(i)
      Next
      System.Array.Sort(Of Double)(eta)
      Return eta(200)
    End Get
  End Property


#End Region

#Region "Property Max Ausnutzungsgrad Schraubenumriss"

  ReadOnly Property MaxEtaSchraubenumriss_t0() As Double
    Get
      Return Feldmaximum(_EtaSU_t0)
    End Get
  End Property

  ReadOnly Property MaxEtaSchraubenumriss_too() As Double
    Get
      Return Feldmaximum(_EtaSU_too)
    End Get
  End Property

#End Region

  ''' <summary>
  ''' The value is stored in the same units as Stuetzweite (mm) and exposed in metres, e.g. setting
  ''' 4.5 stores 4500.
  ''' </summary>
  Property Deckenbreite_m() As Double
    Get
      Return _Deckenbreite / 1000
    End Get
    Set(ByVal value As Double)
      _Deckenbreite = value * 1000
    End Set
  End Property

  ''' <summary>
  ''' The constructor does not set this field, so it stays 0 until Deckenbreite_m is assigned.
  ''' </summary>
  Private _Deckenbreite As Double


  ''' <summary>
  ''' For each section, adds the t0 deflections of the governing g and quasi-permanent combinations
  ''' and returns the maximum. If reading a combination throws, for example because Berechnung has
  ''' not run yet and the combination is Nothing, the whole array for that part becomes zero.
  ''' </summary>
  ReadOnly Property VerformungSchwingungWinstQperm() As Double
    Get
      Dim w_g(Lastfall.Rp) As Double
      Dim w_perm(Lastfall.Rp) As Double


      Try
        For i = 0 To Lastfall.Rp
          w_g(i) = LFK_GGT_g.MassgebendeKombination.Schnittgroessen_t0(i).Verformung
        Next
      Catch ex As Exception
        For i = 0 To Lastfall.Rp
          w_g(i) = 0
        Next
      End Try

      Try
        For i = 0 To Lastfall.Rp
          w_perm(i) = LFK_GGT_perm.MassgebendeKombination.Schnittgroessen_t0(i).Verformung
        Next
      Catch ex As Exception
        For i = 0 To Lastfall.Rp
          w_perm(i) = 0
        Next
      End Try

      Dim w(Lastfall.Rp) As Double
      For i As Int32 = 0 To Lastfall.Rp
        w(i) = w_g(i) + w_perm(i)
      Next
      Return Feldmaximum(w)

    End Get
  End Property

  'Eigenfrequenz
  'da die Verformung in cm ist, muss diese durch 10 geteilt werden... => 
  ReadOnly Property Eigenfrequenz_f0() As Double
    Get
      ' Example: w = 5 gives 5 / Sqrt(0.4) ≈ 7.9. With w = 0, Double division yields positive
      ' infinity.
      Return 5 / Sqrt(0.08 * VerformungSchwingungWinstQperm)
    End Get
  End Property

  'Biegesteifigkeit des Verbundelemente in Spannweitenrichtung
  ReadOnly Property EffSteifigkeitSpannrichtung() As Double
    Get
      Dim LastEinzelLast As Statik.Lastfall
      ' EinzellastFall aufbringen in Laengsrichtung
      ' Da das die maximale Verformung ergeben muss

      LastEinzelLast = New Einzellast(1, 10, Me.Stuetzweite / 2, False, Enums.KLED.kurz, 0, 1, 1, 1, "Einheitslast", Me.Stuetzweite, BalkenAchsAbstand)
      ' A single load at midspan is analysed at t0 for serviceability. The deflection at index
      ' 100, which is the midspan section when Lastfall.Rp is 200, is then inverted through the
      ' midspan formula w = F·L³/(48·EI).
      Dim V_LastEinzelLast = New Statik.Verbundtraegerschnittgroessen(Me, LastEinzelLast, Enums.Zeitpunkt.t0, Enums.Grenzzustand.Gebrauchstauglichkeit)

      'Hier den Wert in der Mitte des Trägers ermitteln
      Dim DurchbiegungMax As Double = V_LastEinzelLast.Durchbiegung(100)


      ' Solves EI = 10·L³/(48·w), rescales it by 1000², and divides by the beam spacing in metres
      ' to give stiffness per metre width. For example, a spacing of 625 divides by 0.625.
      Return (10 * _Stuetzweite ^ 3) / (48 * DurchbiegungMax) / 1000 ^ 2 / (BalkenAchsAbstand / 1000)
    End Get
  End Property

  'senkrecht zur Hauptrichtung => Querschnitt der Platte
  ReadOnly Property EffSteifigkeitSenkrechtSpannrichtung() As Double
    Get
      ' Uses the constant 30000000 times thickness³/12, rescaled by 1000², and does not depend on
      ' the load cases.
      Return (30000000 * BetonPlatte.Plattendicke ^ 3 / 12) / 1000 ^ 2
    End Get
  End Property


  'Einzellastverformung
  ReadOnly Property EinzellastSteifigkeit_w_F() As Double
    Get
      ' The effective width grows with the fourth root of the stiffness ratio between the two
      ' directions; the midspan deflection then uses that width and the span in metres.
      Dim b_frei As Double = Stuetzweite / 1000 / 1.1 * (EffSteifigkeitSpannrichtung / EffSteifigkeitSenkrechtSpannrichtung) ^ 0.25
      Return (Stuetzweite / 1000) ^ 3 / (48 * EffSteifigkeitSpannrichtung * b_frei)
    End Get
  End Property


  'Einheitsgeschwindigkeitsreaktion
  ReadOnly Property Einheitsgeschwindigkeitsreaktion(ByVal Deckenbreite_m As Double, ByVal Deckenmasse As Double) As Double
    Get
      ' The parameters Deckenbreite_m and Deckenmasse shadow the property of the same name, so the
      ' stored _Deckenbreite is not used here.
      Dim a As Double
      Dim b As Double
      a = Deckenbreite_m
      ' When Eigenfrequenz_f0 exceeds 40, the first bracket becomes negative and the fractional
      ' power returns NaN.
      Dim c As Double = (((40 / Eigenfrequenz_f0) ^ 2 - 1) * (a / (Stuetzweite / 1000)) ^ 4 * (EffSteifigkeitSpannrichtung / EffSteifigkeitSenkrechtSpannrichtung)) ^ 0.25
      b = Deckenmasse
      Return 4 * (0.4 + 0.6 * c) / (b * a * Stuetzweite / 1000 + 200)
    End Get
  End Property

  'Summe der möglichen Lasten auf der Decke
  ReadOnly Property QuasistaendingeMasse() As Double
    Get
      ' Adds BetragInkN · psi2 over the load cases whose KLED is staendig only, then converts kN
      ' to kg. Example: 2.5 kN with psi2 1.0 gives 2500 / 9.81 ≈ 254.8. With no such load case the
      ' result is 0.
      Dim listLastfallObject As New ArrayList
      Dim summePerm As Double = 0
      listLastfallObject.Clear()

      For Each itemLastfall As Lastfall In Lastfaelle
        If itemLastfall.KLED = Enums.KLED.staendig Then
          listLastfallObject.Add(itemLastfall.BetragInkN * itemLastfall.psi2)
        End If
      Next
      For Each item As Object In listLastfallObject
        ' The items are boxed Doubles in an ArrayList, so this addition is late-bound on Object.
        summePerm += item
      Next
      'Rechengroessen umwandeln in kg
      Return summePerm * 1000 / 9.81
    End Get
  End Property

  'Schwingbeiwert \alpha

  ReadOnly Property SchwingbeiwertAlpha() As Double
    Get
      Dim return_SchwingbeiwertAlpha As Double
      ' Both _Deckenbreite and Stuetzweite are held in the same units, so their ratio has no unit;
      ' a zero _Deckenbreite makes alpha 0.
      return_SchwingbeiwertAlpha = _Deckenbreite / Stuetzweite * ((EffSteifigkeitSpannrichtung / EffSteifigkeitSenkrechtSpannrichtung) ^ 0.25)

      Return return_SchwingbeiwertAlpha
    End Get
  End Property

  'Geschwindigkeit Fersenauftritt
  ReadOnly Property GeschwindigkeitFersenauftritt() As Double
    Get
      Dim geschbreite As Double
      ' Intermediate value π/2 / L² · √(EI/m), with L in metres, using the mass from
      ' QuasistaendingeMasse. QuasistaendingeMasse is evaluated again in the next line, so the
      ' load-case list is walked several times.
      geschbreite = PI / 2 / (Stuetzweite / 1000) ^ 2 * (EffSteifigkeitSpannrichtung / QuasistaendingeMasse) ^ 0.5
      Return 950 * SchwingbeiwertAlpha / geschbreite / QuasistaendingeMasse / Deckenbreite_m / (Stuetzweite / 1000)
    End Get
  End Property

  'Beschleundigung
  ReadOnly Property Beschleunigung(ByVal Deckenbreite_m As Double, ByVal Daempfungsmasz As Double) As Double
    Get
      ' As in Einheitsgeschwindigkeitsreaktion, the Deckenbreite_m parameter shadows the property,
      ' so the caller supplies the width directly.
      Return 56 / QuasistaendingeMasse / Deckenbreite_m / (Stuetzweite / 1000) / 0.912 / Daempfungsmasz
    End Get
  End Property

  ''' <summary>
  ''' First lets LastfallSchnittgroessen compute every load case for this girder. An exception there
  ''' is not caught and leaves all results unchanged. After that, the four combinations are rebuilt
  ''' and every per-section stress and utilisation array is refilled.
  ''' </summary>
  Sub Berechnung()
    'Neuberechnung aller Lastfälle für jeden Querschnitt der Tafel

    LastfallSchnittgroessen.Berechnung(Me)

    ' Any exception from here on is swallowed. Combination fields and array entries set before the
    ' failure keep their new values, and later entries keep their old ones.
    Try
      _lf_gzt = New Statik.LastkombinationenTragfaehigkeit(Me)
      _lf_ggt_g = New Statik.LastkombinationGebrauchstauglichkeit(Me, Enums.Bemessungssituationen.g_staendig)
      _lf_ggt_perm = New Statik.LastkombinationGebrauchstauglichkeit(Me, Enums.Bemessungssituationen.perm_quasistaendig)
      _lf_ggt_rare = New Statik.LastkombinationGebrauchstauglichkeit(Me, Enums.Bemessungssituationen.rare_selten)

      For i As Int32 = 0 To Lastfall.Rp

        ' Bending stress at each edge is the beam moment divided by that edge's section modulus;
        ' the normal stress is the normal force divided by the beam area. Both take their values
        ' from the combination governing the timber moment.
        _sigM_oben_t0(i) = _lf_gzt.MassgebendeKombinationHolz_Moment.Schnittgroessen_t0(i).Moment_Holz / Holzbalken.BalkenWiderstand_Wy_o
        _sigM_unten_t0(i) = _lf_gzt.MassgebendeKombinationHolz_Moment.Schnittgroessen_t0(i).Moment_Holz / Holzbalken.BalkenWiderstand_Wy_u

        _sigN_t0(i) = _lf_gzt.MassgebendeKombinationHolz_Moment.Schnittgroessen_t0(i).Normalkraft_Holz / Holzbalken.Balkenflaeche

        ' Shear stress is 1.5 · V / A / kcr. Example: V 20000, A 24000 and kcr 0.5 give 2.5. It
        ' uses the combination governing timber shear, not the moment one.
        _sigV_t0(i) = 1.5 * _lf_gzt.MassgebendeKombinationHolz_Querkraft.Schnittgroessen_t0(i).Querkraft_Holz / Holzbalken.Balkenflaeche / Holzbalken.kcr

        _sigM_oben_too(i) = _lf_gzt.MassgebendeKombinationHolz_Moment.Schnittgroessen_too(i).Moment_Holz / Holzbalken.BalkenWiderstand_Wy_o
        _sigM_unten_too(i) = _lf_gzt.MassgebendeKombinationHolz_Moment.Schnittgroessen_too(i).Moment_Holz / Holzbalken.BalkenWiderstand_Wy_u
        _sigN_too(i) = _lf_gzt.MassgebendeKombinationHolz_Moment.Schnittgroessen_too(i).Normalkraft_Holz / Holzbalken.Balkenflaeche
        _sigV_too(i) = 1.5 * _lf_gzt.MassgebendeKombinationHolz_Querkraft.Schnittgroessen_too(i).Querkraft_Holz / Holzbalken.Balkenflaeche / Holzbalken.kcr


        ' The divisor comes from Holzbalken's default indexed property with the governing Kmod and
        ' GammaM. The top value is sign-flipped relative to the bottom, so both can simply be
        ' added to EtaN in the edge utilisations.
        _EtaM_oben_t0(i) = -_sigM_oben_t0(i) / Holzbalken(_lf_gzt.MassgebendeKombinationHolz_Moment.Kmod, Holzbalken.GammaM)
        _EtaM_unten_t0(i) = _sigM_unten_t0(i) / Holzbalken(_lf_gzt.MassgebendeKombinationHolz_Moment.Kmod, Holzbalken.GammaM)
        If _sigN_t0(i) < 0 Then
          ' Compression enters squared and negative, since ^ binds before unary minus. Example: σ
          ' −6 against a strength of 12 gives −(0.5)² = −0.25. Tension enters linearly.
          _EtaN_t0(i) = -CDbl(_sigN_t0(i) / Holzbalken.Sigma_c_0_d(_lf_gzt.MassgebendeKombinationHolz_Moment.Kmod, Holzbalken.GammaM)) ^ 2
        Else
          _EtaN_t0(i) = _sigN_t0(i) / Holzbalken.Sigma_t_0_d(_lf_gzt.MassgebendeKombinationHolz_Moment.Kmod, Holzbalken.GammaM)
        End If

        ' Stored as an absolute value, so the sign of the shear force does not affect the maximum
        ' search.
        _EtaV_t0(i) = Abs(_sigV_t0(i) / Holzbalken.Sigma_v_d(_lf_gzt.MassgebendeKombinationHolz_Querkraft.Kmod, Holzbalken.GammaM))


        _EtaM_oben_too(i) = -_sigM_oben_too(i) / Holzbalken(_lf_gzt.MassgebendeKombinationHolz_Moment.Kmod, Holzbalken.GammaM)
        _EtaM_unten_too(i) = _sigM_unten_too(i) / Holzbalken(_lf_gzt.MassgebendeKombinationHolz_Moment.Kmod, Holzbalken.GammaM)
        If _sigN_too(i) < 0 Then
          _EtaN_too(i) = -CDbl(_sigN_too(i) / Holzbalken.Sigma_c_0_d(_lf_gzt.MassgebendeKombinationHolz_Moment.Kmod, Holzbalken.GammaM)) ^ 2
        Else
          _EtaN_too(i) = _sigN_too(i) / Holzbalken.Sigma_t_0_d(_lf_gzt.MassgebendeKombinationHolz_Moment.Kmod, Holzbalken.GammaM)
        End If

        _EtaV_too(i) = Abs(_sigV_too(i) / Holzbalken.Sigma_v_d(_lf_gzt.MassgebendeKombinationHolz_Querkraft.Kmod, Holzbalken.GammaM))
        ' Absolute shear flow per unit screw-perimeter length, divided by kcr times the design
        ' shear strength; computed for t0 here and for too in the next statement.
        _EtaSU_t0(i) = Abs(_lf_gzt.MassgebendeKombinationHolz_Querkraft.Schnittgroessen_t0(i).Schubfluss) / Schubfuge.Schraubenumrisslaenge _
                                                                         / (Holzbalken.kcr * Holzbalken.Sigma_v_d(_lf_gzt.MassgebendeKombinationHolz_Querkraft.Kmod, Holzbalken.GammaM))
        _EtaSU_too(i) = Abs(_lf_gzt.MassgebendeKombinationHolz_Querkraft.Schnittgroessen_too(i).Schubfluss) / Schubfuge.Schraubenumrisslaenge _
                                                                         / (Holzbalken.kcr * Holzbalken.Sigma_v_d(_lf_gzt.MassgebendeKombinationHolz_Querkraft.Kmod, Holzbalken.GammaM))

      Next

    Catch
    End Try

  End Sub

#Region "CharVerbundSchnittgrössen"

  ''' <summary>
  ''' Exposes the two lists by reference; the setters replace them, and this class itself does not
  ''' fill them.
  ''' </summary>
  Property CharVerbundSchnittgroessenT0() As List(Of Statik.Verbundtraegerschnittgroessen)
    Get
      Return _vb_0
    End Get
    Set(ByVal value As List(Of Statik.Verbundtraegerschnittgroessen))
      _vb_0 = value
    End Set
  End Property

  Property CharVerbundSchnittgroessenToo() As List(Of Statik.Verbundtraegerschnittgroessen)
    Get
      Return _vb_oo
    End Get
    Set(ByVal value As List(Of Statik.Verbundtraegerschnittgroessen))
      _vb_oo = value
    End Set
  End Property


#End Region

  ''' <summary>
  ''' Replacing the Schubfuge changes the Schraubenumrisslaenge used by the next Berechnung; the new
  ''' object is not linked to this girder here.
  ''' </summary>
  Property Schubfuge() As Schubfuge
    Get
      Return _Schubfuge
    End Get
    Set(ByVal value As Schubfuge)
      _Schubfuge = value
    End Set
  End Property


End Class
