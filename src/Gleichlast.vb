' Models a uniform load over the whole span and samples its moment and shear at Rp + 1 points
' along it. The load has no start or length, so Position and Laenge report 0. The magnitude is
' kept here, while span and axis spacing come from Lastfall.
Imports BradaVan.Hbv.Enums

Public Class Gleichlast
    Inherits Lastfall

    Private _Betrag As Single

    Public Sub New(ByVal Nummer As Integer, ByVal Betrag As Single, ByVal MontageLast As Boolean, ByVal Kled As KLED, ByVal Kategorie As Int32, ByVal Psi0 As Single, ByVal Psi1 As Single, ByVal Psi2 As Single, ByVal Herkunft As String, ByVal Stuetzweite As Single, ByVal Achsabstand As Single)
        MyBase.New(Nummer, MontageLast, Kled, Kategorie, Psi0, Psi1, Psi2, Herkunft, Lastart.Gleichlast, Achsabstand, Stuetzweite)

        Me._Betrag = Betrag

    End Sub

    Public Overrides ReadOnly Property Betrag() As Single
        Get
            Return _Betrag
        End Get
    End Property
    Public Overrides ReadOnly Property BetragInkN() As Single
        Get
            Return _Betrag
        End Get
    End Property

    Public Overrides ReadOnly Property EinfeldtraegerSchnittgroessen As EinfeldtraegerSchnittgroessen
        Get
            Dim EFTS As EinfeldtraegerSchnittgroessen

            Dim dxi As Double
            Dim Auflagerkraft_Links As Double
            Dim Auflagerkraft_Rechts As Double
            Dim xiVektor(Rp) As Double
            Dim Q_Feld(Rp) As Double
            Dim M_Feld(Rp) As Double

            Dim Vxi(Rp) As Double
            Dim Nxi(Rp) As Double

            ' Each reaction is half the total line load q*L, where q is the stored value times the
            ' axis spacing scaled by 1/1000; q = 1 and L = 4000 give 2000 per side.
            Auflagerkraft_Links = _Betrag * Balkenachsbstand / 1000 * Stuetzweite / 2
            Auflagerkraft_Rechts = _Betrag * Balkenachsbstand / 1000 * Stuetzweite / 2
            dxi = Stuetzweite / Rp

            For i As Integer = 0 To Rp
                xiVektor(i) = i * dxi
                Q_Feld(i) = _Betrag * Balkenachsbstand / 1000
                ' Parabolic moment and linear shear: at midspan x = 2000 with the numbers above, M
                ' = 2000*2000 - 1*2000^2/2 = 2,000,000 and V = 0, which is the peak moment and the
                ' shear zero crossing.
                M_Feld(i) = xiVektor(i) * Auflagerkraft_Links - Q_Feld(i) * xiVektor(i) ^ 2 / 2
                Vxi(i) = Auflagerkraft_Links - Q_Feld(i) * xiVektor(i)
            Next
            EFTS = New EinfeldtraegerSchnittgroessen(Auflagerkraft_Links, Auflagerkraft_Rechts, xiVektor, M_Feld, Vxi)
            Return EFTS

        End Get
    End Property
    Public Overrides ReadOnly Property Position() As Single
        Get
            Return 0
        End Get
    End Property
    Public Overrides ReadOnly Property Laenge() As Single
        Get
            Return 0
        End Get
    End Property

    Public Overrides ReadOnly Property Bezeichnung As String
        Get
            Return MainForm.Sprache.String_Gleichlast
        End Get
    End Property

End Class
