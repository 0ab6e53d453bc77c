' Builds serviceability load combinations for a timber-concrete composite beam by scaling and
' summing its load cases' characteristic section forces, deformations and support reactions, then
' picks the combination with the largest absolute deformation. Lastkombination holds Rp+1 state
' vectors for t0 and for too, plus support reactions. The constructor of
' LastkombinationGebrauchstauglichkeit picks one superposition routine by design situation. Each
' routine fills the list through SuperPosition and, once it has added at least one combination,
' calls SetMaxKombiVerformung. If no load case matches, or the situation is none of the three, the
' list stays empty and MassgebendeKombination stays Nothing.
Imports System, System.Data, System.Diagnostics

Namespace Statik
Public Class Lastkombination
#Region "Members"

    ''' <summary>
    ''' Upper index of the point arrays: arrays declared with (Rp) have 201 entries, 0 to 200, and
    ''' every loop here runs To Rp inclusive.
    ''' </summary>
    Public Const Rp As Integer = 200

    Private _Name As String					'Name der Kombination
    Private _Lfk_Nummer As Integer			''Lastfall Nummer
    Private _kmod As Single					'kmod aus Namen
    ''' <summary>
    ''' The constructor never changes this default; only the Grenzzustand setter does.
    ''' </summary>
    Private _GrenzZustand As Enums.Grenzzustand = Enums.Grenzzustand.Tragfaehigkeit	'Grenzzustand

    '#### Aktuelle Werte aus iterativem Rechenverfahren (Bemessung) ####
    Private _Schnittgrossen_t0(Rp) As Zustandsvektor
    ''' <summary>
    ''' One state vector per point for each time state. SuperPosition accumulates into these arrays
    ''' in place, so they must start at zero.
    ''' </summary>
    Private _Schnittgrossen_too(Rp) As Zustandsvektor
    Private _Auflagerkraefte As Auflagerkraefte

#End Region

#Region "Constructors"
    Public Sub New(ByVal Name As String, ByVal Nummer As Integer, ByVal Kmod As Single)

        _Name = Name
        _Lfk_Nummer = Nummer
        _kmod = Kmod

        ' Zeroes every component at every point, so that later += additions start from zero.
        For i As Integer = 0 To Rp
            _Schnittgrossen_t0(i).Moment_Holz = 0.0
            _Schnittgrossen_t0(i).Moment_Beton = 0.0
            _Schnittgrossen_t0(i).Normalkraft_Holz = 0.0
            _Schnittgrossen_t0(i).Normalkraft_Beton = 0.0
            _Schnittgrossen_t0(i).Querkraft_Holz = 0.0
            _Schnittgrossen_t0(i).Querkraft_Beton = 0.0
            _Schnittgrossen_t0(i).Schubfluss = 0.0
            _Schnittgrossen_t0(i).Verformung = 0.0

            _Schnittgrossen_too(i).Moment_Holz = 0.0
            _Schnittgrossen_too(i).Moment_Beton = 0.0
            _Schnittgrossen_too(i).Normalkraft_Holz = 0.0
            _Schnittgrossen_too(i).Normalkraft_Beton = 0.0
            _Schnittgrossen_too(i).Querkraft_Holz = 0.0
            _Schnittgrossen_too(i).Querkraft_Beton = 0.0
            _Schnittgrossen_too(i).Schubfluss = 0.0
            _Schnittgrossen_too(i).Verformung = 0.0
        Next
    End Sub
#End Region

#Region "Properties"
    Public ReadOnly Property Name() As String
        Get
            Return _Name
        End Get
    End Property
    Public ReadOnly Property Kmod() As Single
        Get
            Return _kmod
        End Get
    End Property
    Public Property LfkNummer() As Integer
        Get
            Return _Lfk_Nummer
        End Get
        Set(ByVal value As Integer)
            _Lfk_Nummer = value
        End Set
    End Property
    Public Property Grenzzustand() As Enums.Grenzzustand
        Get
            Return _GrenzZustand
        End Get
        Set(ByVal value As Enums.Grenzzustand)
            _GrenzZustand = value
        End Set
    End Property

    ''' <summary>
    ''' The getter returns the array itself, not a copy. SuperPosition relies on this to write
    ''' element by element into the combination's own array.
    ''' </summary>
    Public Property Schnittgroessen_t0() As Zustandsvektor()
        Get
            Return _Schnittgrossen_t0
        End Get
        Set(ByVal value As Zustandsvektor())
            _Schnittgrossen_t0 = value
        End Set
    End Property
    Public Property Schnittgroessen_too() As Zustandsvektor()
        Get
            Return _Schnittgrossen_too
        End Get
        Set(ByVal value As Zustandsvektor())
            _Schnittgrossen_too = value
        End Set
    End Property
    Public Property Auflagerkraefte() As Auflagerkraefte
        Get
            Return _Auflagerkraefte
        End Get
        Set(ByVal value As Auflagerkraefte)
            _Auflagerkraefte = value
        End Set
    End Property
#End Region
End Class


Public Class LastkombinationGebrauchstauglichkeit

#Region "Members"

    Private _lastkombinationen As New List(Of Lastkombination)
    Private _hbv As HbvTraeger
    Private _maxkombi_verformung As Lastkombination
#End Region

#Region "Constructors"
    ''' <summary>
    ''' The list is cleared before dispatch. A situation not listed in the Select leaves it empty.
    ''' </summary>
    Public Sub New(ByRef HolzBetonVerbundtraeger As HbvTraeger, ByVal Bemessungssituation As Enums.Bemessungssituationen)

        _hbv = HolzBetonVerbundtraeger
        _lastkombinationen.Clear()
        Select Case Bemessungssituation
            Case Enums.Bemessungssituationen.g_staendig
                Ueberlagerung_DIN_EC_SIA_g()
            Case Enums.Bemessungssituationen.perm_quasistaendig
                Ueberlagerung_DIN_EC_SIA_perm()
            Case Enums.Bemessungssituationen.rare_selten
                Ueberlagerung_DIN_EC_SIA_rare()
        End Select

    End Sub
#End Region

#Region "Properties"
    Public ReadOnly Property Lastkombinationen() As List(Of Lastkombination)
        Get
            Return _lastkombinationen
        End Get
    End Property
    Public ReadOnly Property MassgebendeKombination() As Lastkombination
        Get
            Return _maxkombi_verformung
        End Get
    End Property

#End Region

#Region "Methods"

    ''' <summary>
    ''' Scans every point of both time states in every combination and keeps the one with the
    ''' largest absolute deformation. The comparison is strict, so ties go to the earlier
    ''' combination. If every deformation is zero, the first combination is kept. Example: A peaks
    ''' at 3.2 (too) and B at -4.1 (t0): maxV goes 3.2, then 4.1, and B is chosen. The list must
    ''' hold at least one entry because of the index 0 access.
    ''' </summary>
    Public Sub SetMaxKombiVerformung()

        Dim MaxKombi As Lastkombination
        MaxKombi = _lastkombinationen(0)
        Dim maxV As Double = 0.0
        For Each kombi As Lastkombination In _lastkombinationen
            For i As Integer = 0 To Lastkombination.Rp
                If (Math.Abs(kombi.Schnittgroessen_t0(i).Verformung) > maxV) Then
                    maxV = Math.Abs(kombi.Schnittgroessen_t0(i).Verformung)
                    MaxKombi = kombi
                End If
                If (Math.Abs(kombi.Schnittgroessen_too(i).Verformung) > maxV) Then
                    maxV = Math.Abs(kombi.Schnittgroessen_too(i).Verformung)
                    MaxKombi = kombi
                End If
            Next
        Next
        _maxkombi_verformung = MaxKombi
    End Sub

    ''' <summary>
    ''' Sums all load cases with KLED staendig at factor 1 into a single combination named like
    ''' LF1+LF3, with number 1 and kmod 1.
    ''' </summary>
    Friend Sub Ueberlagerung_DIN_EC_SIA_g()
        Dim LfListe As New List(Of Lastfall)
        Dim name As String = ""
        LfListe.Clear()
        For Each lf As Lastfall In _hbv.Lastfaelle
            If lf.KLED = Enums.KLED.staendig Then
                LfListe.Add(lf)
            End If
        Next
        If (LfListe.Count > 0) Then
            name = "LF" & LfListe(0).LastfallNummer.ToString

            For i As Integer = 1 To LfListe.Count - 1
                name &= "+LF" & LfListe(i).LastfallNummer.ToString
            Next

            ' Kombination hinzufügen
            Dim komb As New Lastkombination(name, 1, 1)
            For Each lastfall As Lastfall In LfListe
                SuperPosition(1, komb, lastfall)
            Next
            _lastkombinationen.Add(komb)
            SetMaxKombiVerformung()
        End If

    End Sub

    ''' <summary>
    ''' Only non-permanent load cases enter here, each scaled by its own psi2, into a single
    ''' combination. The name lists factor and case, e.g. psi2 of LF2, then +psi2 of LF4.
    ''' </summary>
    Friend Sub Ueberlagerung_DIN_EC_SIA_perm()

        Dim LfListe As New List(Of Lastfall)
        Dim name As String = ""
        LfListe.Clear()
        For Each lf As Lastfall In _hbv.Lastfaelle
            If Not lf.KLED = Enums.KLED.staendig Then
                LfListe.Add(lf)
            End If
        Next
        If (LfListe.Count > 0) Then
            Dim psi2 As Single = LfListe(0).psi2

            name = psi2.ToString & "*LF" & LfListe(0).LastfallNummer.ToString

            For i As Integer = 1 To LfListe.Count - 1
                name &= "+" & LfListe(i).psi2.ToString & "*LF" & LfListe(i).LastfallNummer.ToString
            Next

            ' Kombination hinzufügen
            Dim komb As New Lastkombination(name, 1, 1)
            For Each lastfall As Lastfall In LfListe
                SuperPosition(lastfall.psi2, komb, lastfall)
            Next
            _lastkombinationen.Add(komb)
            SetMaxKombiVerformung()
        End If
    End Sub

    ''' <summary>
    ''' Builds one combination per non-permanent load case. The case at the front of the list leads
    ''' with factor 1, and every other case is scaled by its psi0. All get number 3 and kmod 1.
    ''' </summary>
    Friend Sub Ueberlagerung_DIN_EC_SIA_rare()
        Dim LfListe As New List(Of Lastfall), index As Integer = 0

        Dim psi0 As Single = 0
        Dim name As String = ""
        Dim starter As Integer = 1
        LfListe.Clear()

        For Each lf As Lastfall In _hbv.Lastfaelle
            If Not lf.KLED = Enums.KLED.staendig Then
                LfListe.Add(lf)
            End If
        Next

        If (LfListe.Count > 0) Then
            For index = 0 To LfListe.Count - 1
                ' The name is rebuilt from scratch on every pass and follows the current list
                ' order.
                name = "LF" & LfListe(0).LastfallNummer.ToString
                If (LfListe.Count > 1) Then
                    For i As Integer = 1 To LfListe.Count - 1
                        name &= "+" & LfListe(i).psi0.ToString & "*LF" & LfListe(i).LastfallNummer.ToString
                    Next
                End If
                Dim komb As New Lastkombination(name, 3, 1)
                SuperPosition(1.0, komb, LfListe(0))
                For i As Integer = 1 To LfListe.Count - 1
                    SuperPosition(LfListe(i).psi0, komb, LfListe(i))
                Next
                ' Rotates the list by moving the leading case to the end, so each pass has a
                ' different leader. With LF2, LF3, LF4 the passes lead with LF2, then LF3, then
                ' LF4. After Count passes the list is back in its original order.
                Dim Lf As Lastfall = LfListe(0)
                LfListe.Add(Lf)
                LfListe.RemoveAt(0)
                _lastkombinationen.Add(komb)
            Next
            SetMaxKombiVerformung()
        End If
    End Sub

    ''' <summary>
    ''' Adds Lastfaktor times the load case's characteristic values at every point, for both t0 and
    ''' too, to the combination's running totals. This relies on the + and * operators of
    ''' Zustandsvektor and Auflagerkraefte.
    ''' </summary>
    Private Sub SuperPosition(ByVal Lastfaktor As Double, ByRef Lk As Lastkombination, ByRef Lf As Lastfall)
        For i As Integer = 0 To Lastkombination.Rp
            Lk.Schnittgroessen_t0(i) += Lastfaktor * Lf.CharakteristischeSchnittgroessen_t0(i)
            Lk.Schnittgroessen_too(i) += Lastfaktor * Lf.CharakteristischeSchnittgroessen_too(i)
        Next
        ' Support reactions are added once per load case, outside the point loop.
        Lk.Auflagerkraefte += Lastfaktor * Lf.CharakteristischeAuflagerkraefte
    End Sub
#End Region

End Class
End Namespace
