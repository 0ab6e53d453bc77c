' Models a single concentrated force at Position on a simply supported span, and samples its
' moment and shear at Rp + 1 evenly spaced points. Magnitude and position are kept here, while
' span and axis spacing live in Lastfall. The EinfeldtraegerSchnittgroessen getter clamps the
' position, derives the two reactions by the lever rule and builds the result object from the
' sampled arrays.
Imports BradaVan.Hbv.Enums

Public Class Einzellast
    Inherits Lastfall

    Private _Betrag As Single
    Private _Position As Single

    Public Sub New(ByVal Nummer As Integer, ByVal Betrag As Single, ByVal Position As Int32, ByVal Montage As Boolean, ByVal Kled As KLED, ByVal Kategorie As Int32, ByVal Psi0 As Single, ByVal Psi1 As Single, ByVal Psi2 As Single, ByVal Herkunft As String, ByVal Stuetzweite As Single, ByVal Achsabstand As Single)
        MyBase.New(Nummer, Montage, Kled, Kategorie, Psi0, Psi1, Psi2, Herkunft, Lastart.Einzellast, Achsabstand, Stuetzweite)
        Me._Betrag = Betrag
        Me._Position = Position

    End Sub
    ''' <summary>
    ''' Divides the stored magnitude by 1000, whereas Betrag and the sampled forces use it unscaled.
    ''' </summary>
    Public Overrides ReadOnly Property BetragInkN() As Single
        Get
            Return _Betrag / 1000
        End Get
    End Property
    Public Overrides ReadOnly Property Position() As Single
        Get
            Return _Position
        End Get
    End Property
    Public Overrides ReadOnly Property Betrag() As Single
        Get
            Return _Betrag
        End Get
    End Property


    Public Overrides ReadOnly Property Laenge() As Single
        Get
            Return 0
        End Get
    End Property

    Public Overrides ReadOnly Property EinfeldtraegerSchnittgroessen As EinfeldtraegerSchnittgroessen
        Get
            Dim EFTS As EinfeldtraegerSchnittgroessen

            ' Clamping writes back into the field, so Position reports the trimmed value
            ' afterwards.
            If Me._Position > Stuetzweite Then Me._Position = Stuetzweite


            Dim dxi As Double
            Dim Auflagerkraft_Links As Double
            Dim Auflagerkraft_rechts As Double
            Dim F As Double
            Dim a As Double
            Dim b As Double

            Dim xiVektor(Rp) As Double
            Dim QuerkraftVektor(Rp) As Double
            Dim MomentenVektor(Rp) As Double
            Dim Vxi(Rp) As Double
            Dim Nxi(Rp) As Double

            F = _Betrag
            a = _Position
            b = Stuetzweite - _Position
            ' Lever rule: F = 10, L = 4000, a = 1000 gives 10*3000/4000 = 7.5 on the left and
            ' 10*1000/4000 = 2.5 on the right.
            Auflagerkraft_Links = (F * b) / Stuetzweite
            Auflagerkraft_rechts = (F * a) / Stuetzweite

            dxi = Stuetzweite / Rp
            For i As Integer = 0 To Rp
                xiVektor(i) = i * dxi
                QuerkraftVektor(i) = 0.0
                ' A sample lying exactly at the load position falls into the second branch, so the
                ' shear there already shows the drop by F.
                If _Position > xiVektor(i) Then
                    MomentenVektor(i) = (Auflagerkraft_Links * xiVektor(i))
                    Vxi(i) = Auflagerkraft_Links
                Else
                    MomentenVektor(i) = (Auflagerkraft_Links * xiVektor(i) - F * (xiVektor(i) - a))
                    Vxi(i) = Auflagerkraft_Links - F
                End If
            Next

            EFTS = New EinfeldtraegerSchnittgroessen(Auflagerkraft_Links, Auflagerkraft_rechts, xiVektor, MomentenVektor, Vxi)

            Return EFTS
        End Get
    End Property


    Public Overrides ReadOnly Property Bezeichnung As String
        Get
            Return MainForm.Sprache.String_Einzellast
        End Get
    End Property


End Class
