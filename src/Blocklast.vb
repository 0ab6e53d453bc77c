' Represents a partial uniform load of length Laenge starting at Position on a simply supported
' span, and samples its moment and shear at Rp + 1 evenly spaced points. The constructor passes
' the shared load-case data to Lastfall and keeps the magnitude, start and length here. The
' EinfeldtraegerSchnittgroessen getter first clamps start and length to the span held by the base
' class. It then derives the support reactions, samples moment and shear, and packs them into an
' EinfeldtraegerSchnittgroessen.
Imports BradaVan.Hbv.Enums

Public Class Blocklast
    Inherits Lastfall


    Private _Betrag As Single
    Private _Laenge As Single
    Private _Position As Single


    Public Sub New(ByVal Nummer As Integer, ByVal Betrag As Single, ByVal Position As Int32, ByVal Laenge As Int32, ByVal Montage As Boolean, ByVal Kled As KLED, ByVal Kategorie As Int32, ByVal Psi0 As Single, ByVal Psi1 As Single, ByVal Psi2 As Single, ByVal Herkunft As String, ByVal Stuetzweite As Single, ByVal Achsabstand As Single)
        MyBase.New(Nummer, Montage, Kled, Kategorie, Psi0, Psi1, Psi2, Herkunft, Lastart.Blocklast, Achsabstand, Stuetzweite)
        Me._Betrag = Betrag
        Me._Laenge = Laenge
        Me._Position = Position


    End Sub
    Public Overrides ReadOnly Property BetragInkN() As Single
        Get
            Return _Betrag
        End Get
    End Property
    Public Overrides ReadOnly Property Position() As Single
        Get
            Return _Position
        End Get
    End Property
    Public Overrides ReadOnly Property Laenge() As Single
        Get
            Return _Laenge
        End Get
    End Property

    Public Overrides ReadOnly Property Betrag() As Single
        Get
            Return _Betrag
        End Get
    End Property

    Public Overrides ReadOnly Property EinfeldtraegerSchnittgroessen As EinfeldtraegerSchnittgroessen
        Get
            Dim EFTS As EinfeldtraegerSchnittgroessen

            ' The clamping writes back into the fields, so later reads of Position and Laenge see
            ' the trimmed values; a start beyond the span leaves a length of zero.
            If Me._Position > Stuetzweite Then Me._Position = Stuetzweite
            If Me._Laenge + Me._Position > Stuetzweite Then Me._Laenge = Stuetzweite - Position

            Dim L As Double
            Dim dxi As Double
            Dim Auflagerkraft_Links As Double
            Dim Auflagerkraft_rechts As Double
            Dim Q_Feld As Double
            Dim a As Double
            Dim b As Double
            Dim c As Double

            Dim xiVektor(Rp) As Double
            Dim Q_FeldVektor(Rp) As Double
            Dim M_FeldVektor(Rp) As Double
            Dim Vxi(Rp) As Double
            Dim Nxi(Rp) As Double

            ' Line intensity is the stored value times the axis spacing from the base class,
            ' scaled by 1/1000.
            Q_Feld = _Betrag * Balkenachsbstand / 1000
            a = _Position
            b = Stuetzweite - _Position - _Laenge
            c = _Laenge
            L = Stuetzweite

            ' Reactions from the block's resultant: with q = 1, L = 4000, a = 0, c = 2000, b =
            ' 2000 the left side gets 1*2000*6000/2/4000 = 1500 and the right 500, summing to q*c.
            Auflagerkraft_Links = (Q_Feld * c * (2 * b + c)) / 2 / L
            Auflagerkraft_rechts = (Q_Feld * c * (2 * a + c)) / 2 / L
            dxi = Stuetzweite / Rp
            For i As Integer = 0 To Rp
                xiVektor(i) = i * dxi
                Q_FeldVektor(i) = Q_Feld
                ' Three zones: before the block only the left reaction acts, inside it the loaded
                ' stretch from a to x adds a parabolic term, and past it the whole resultant q*c
                ' acts at the block centre a + c/2.
                If xiVektor(i) < a Then
                    M_FeldVektor(i) = Auflagerkraft_Links * xiVektor(i)
                    Vxi(i) = Auflagerkraft_Links
                ElseIf xiVektor(i) < (a + c) Then
                    M_FeldVektor(i) = Auflagerkraft_Links * xiVektor(i) - (0.5 * Q_Feld * (xiVektor(i) - a) ^ 2)
                    Vxi(i) = Auflagerkraft_Links - Q_Feld * (xiVektor(i) - a)
                Else
                    M_FeldVektor(i) = Auflagerkraft_Links * xiVektor(i) - Q_Feld * c * (xiVektor(i) - a - 0.5 * c)
                    Vxi(i) = Auflagerkraft_Links - Q_Feld * c
                End If
            Next
            EFTS = New EinfeldtraegerSchnittgroessen(Auflagerkraft_Links, Auflagerkraft_rechts, xiVektor, M_FeldVektor, Vxi)

            Return EFTS
        End Get
    End Property


    Public Overrides ReadOnly Property Bezeichnung As String
        Get
            Return MainForm.Sprache.String_Blocklast
        End Get
    End Property

End Class
