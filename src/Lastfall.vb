' Shared base for the load cases on a single-span beam. It stores the identification,
' load-duration class, category, combination factors, span and axis spacing. Magnitude, location,
' beam results and display name are left to each load type, which computes its results from the
' Stuetzweite, Balkenachsbstand and Rp kept here. The characteristic state vectors and support
' forces are held in fields that callers fill through the setters.
Imports BradaVan.Hbv.Enums

Namespace Statik
Public MustInherit Class Lastfall

    ''' <summary>
    ''' Number of intervals along the span; arrays declared with (Rp) hold Rp + 1 = 201 entries.
    ''' </summary>
    Public Const Rp As Integer = 200

    Private _Herkunft As String ' Beschreibung 
    Private _Lf_Nummer As Integer 'Laufende Nummerierung
    Private _Lastart As Lastart 'Lastart
    Private _Kled As KLED 'KLED
    Private _Montage As Boolean 'Lastfall ein Montagelastfall oder nicht
    Private _LastKategorie As Int32 'Lastkategorie
    ''' <summary>
    ''' These defaults are always replaced by the constructor arguments.
    ''' </summary>
    Private _psi0 As Single = 0.7 'Parameter für gleichzeitige Einwirkung 
    Private _psi1 As Single = 0.5 'Parameter für oft eingewirkte Einwirkungen
    Private _psi2 As Single = 0.3 'Parameter für ständig anhaftende Einwirkungen
    ''' <summary>
    ''' Preallocated with Rp + 1 slots, matching the 201 sample points the subclasses produce; the
    ''' setters replace the whole array.
    ''' </summary>
    Private _Schnittgroessen_t0(Rp) As Zustandsvektor 'FeldDatenArray
    Private _Schnittgroessen_too(Rp) As Zustandsvektor 'FeldDatenArray
    Private _Auflagerkraefte As Auflagerkraefte
    Private _Achsabstand As Single 'Achsabstand
    Private _Stuetzweite As Single

    ''' <summary>
    ''' Each subclass decides these; for instance Gleichlast reports 0 for Position and Laenge, and
    ''' Einzellast 0 for Laenge.
    ''' </summary>
    Public MustOverride ReadOnly Property Betrag As Single
    Public MustOverride ReadOnly Property BetragInkN As Single
    Public MustOverride ReadOnly Property Position As Single
    Public MustOverride ReadOnly Property Laenge As Single
    Public MustOverride ReadOnly Property EinfeldtraegerSchnittgroessen As EinfeldtraegerSchnittgroessen
    Public MustOverride ReadOnly Property Bezeichnung As String

    ''' <summary>
    ''' Argument order matters: Balkenabstand comes before Stuetzweite here, while the subclass
    ''' constructors take them the other way round and swap them when calling up. Both are Single,
    ''' so a mix-up still compiles.
    ''' </summary>
    Public Sub New(ByVal Nummer As Integer, ByVal MontageLast As Boolean, ByVal KLED As KLED, ByVal Kategorie As Int32, ByVal Psi0 As Single, ByVal Psi1 As Single, ByVal Psi2 As Single, ByVal Herkunft As String, ByVal Lastart As Lastart, ByVal Balkenabstand As Single, ByVal Stuetzweite As Single)

        Me._Herkunft = Herkunft
        Me._Lastart = Lastart
        Me._Lf_Nummer = Nummer
        Me._Kled = KLED
        Me._LastKategorie = Kategorie
        Me._Montage = MontageLast
        Me._psi0 = Psi0
        Me._psi1 = Psi1
        Me._psi2 = Psi2
        Me._Achsabstand = Balkenabstand
        Me._Stuetzweite = Stuetzweite


    End Sub

    Public ReadOnly Property Herkunft() As String
        Get
            Return _Herkunft
        End Get
    End Property
    Public ReadOnly Property Balkenachsbstand() As Single
        Get
            Return _Achsabstand
        End Get
    End Property

    Public ReadOnly Property Stuetzweite() As Single
        Get
            Return _Stuetzweite
        End Get
    End Property

    Public ReadOnly Property Lastart() As Lastart
        Get
            Return _Lastart
        End Get
    End Property
    Public ReadOnly Property KLED() As KLED
        Get
            Return _Kled
        End Get
    End Property
    ''' <summary>
    ''' Fixed factor per duration class, independent of service class, design code and Holzbalken's
    ''' matrix. It equals the class 1 row of the default KmodMatrix, and an unlisted value returns
    ''' 1.0.
    ''' </summary>
    Public ReadOnly Property Kmod() As Single
        Get
            Select Case KLED
                Case Enums.KLED.staendig
                    Return 0.6
                Case Enums.KLED.lang
                    Return 0.7
                Case Enums.KLED.mittel
                    Return 0.8
                Case Enums.KLED.kurz
                    Return 0.9
                Case Enums.KLED.sehr_kurz
                    Return 1.1
                Case Else
                    Return 1.0
            End Select

        End Get
    End Property
    Public Property LastfallNummer() As Integer
        Get
            Return Me._Lf_Nummer
        End Get
        Set(value As Integer)
            Me._Lf_Nummer = value
        End Set
    End Property
    Public ReadOnly Property Montagelastfall() As Boolean
        Get
            Return Me._Montage
        End Get
    End Property
    Public Property Lastkategorie() As Int32
        Get
            Return Me._LastKategorie
        End Get
        Set(value As Int32)
            Me._LastKategorie = value
        End Set
    End Property
    Public ReadOnly Property psi0() As Single
        Get
            Return Me._psi0
        End Get
    End Property
    Public ReadOnly Property psi1() As Single
        Get
            Return Me._psi1
        End Get
    End Property
    Public ReadOnly Property psi2() As Single
        Get
            Return Me._psi2
        End Get
    End Property

    ''' <summary>
    ''' Returns the array itself, so writes to its elements change this load case's stored results.
    ''' </summary>
    Public Property CharakteristischeSchnittgroessen_t0() As Zustandsvektor()
        Get
            Return Me._Schnittgroessen_t0
        End Get
        Set(value As Zustandsvektor())
            Me._Schnittgroessen_t0 = value
        End Set
    End Property
    Public Property CharakteristischeSchnittgroessen_too() As Zustandsvektor()
        Get
            Return Me._Schnittgroessen_too
        End Get
        Set(value As Zustandsvektor())
            Me._Schnittgroessen_too = value
        End Set
    End Property
    Public Property CharakteristischeAuflagerkraefte() As Auflagerkraefte
        Get
            Return Me._Auflagerkraefte
        End Get
        Set(value As Auflagerkraefte)
            Me._Auflagerkraefte = value
        End Set
    End Property

End Class
End Namespace
