Imports System.Math
Imports BradaVan.Hbv.Mathematik

Namespace Statik
    ''' <summary>
    ''' Internal forces and deflection of the composite beam with flexible shear connection for one
    ''' load case, at the 201 calculation points. Differential equation of the partially composite
    ''' beam in finite differences, with slip modulus, slab stiffness and timber stiffness per point:
    ''' -(N'/k)' + (1/EA_c + 1/EA_h + r²/EI0)·N = r/EI0·M, N = 0 at both ends (N = timber normal
    ''' force, k = slip modulus per length, EI0 = EI_c + EI_h). Inner supports are the redundant
    ''' forces of the simply supported beam, found from the deflection at the supports.
    ''' Units N and mm; sagging moments, tension and downward deflection are positive.
    ''' </summary>
    Public Class Verbundtraegerschnittgroessen

        Private _Schnittgroessen(Lastfall.Rp) As Zustandsvektor
        Private _Auflagerkraefte As Auflagerkraefte

        Private dx, r, EIh, EAh As Double
        Private EIc(Lastfall.Rp), EAc(Lastfall.Rp), k(Lastfall.Rp) As Double

        Public Sub New(ByVal hbv As HbvTraeger, ByVal Lastfall As Lastfall, ByVal Zeitpunkt As Enums.Zeitpunkt, ByVal Grenzzustand As Enums.Grenzzustand)

            Dim np As Integer = Lastfall.Rp
            Dim i, j As Integer
            dx = hbv.Delta_X
            r = hbv.Schwerpunktabstand

            'Steifigkeiten je Rechenpunkt
            Dim Eh As Double = If(Zeitpunkt = Enums.Zeitpunkt.t0, hbv.Holzbalken.E_Mean_t0, hbv.Holzbalken.E_Mean_too)
            EIh = Eh * hbv.Holzbalken.BalkenTraegheit_Iy
            EAh = Eh * hbv.Holzbalken.Balkenflaeche
            Dim Ec As Double = hbv.BetonPlatte(Zeitpunkt)
            Dim effIy() As Double = If(Zeitpunkt = Enums.Zeitpunkt.t0, hbv.BetonPlatte.effIy_t0, hbv.BetonPlatte.effIy_too)
            Dim effA() As Double = If(Zeitpunkt = Enums.Zeitpunkt.t0, hbv.BetonPlatte.effA_t0, hbv.BetonPlatte.effA_too)
            Dim kLinie() As Double = hbv.Schubfuge(Grenzzustand, Zeitpunkt)
            For i = 0 To np
                EIc(i) = Ec * effIy(i)
                EAc(i) = Ec * effA(i)
                k(i) = (kLinie(i) + kLinie(Min(i + 1, np))) / 2
            Next

            'Statisch bestimmtes Grundsystem: Einfeldträger
            Dim EFTS As EinfeldtraegerSchnittgroessen = Lastfall.EinfeldtraegerSchnittgroessen
            Dim M() As Double = CType(EFTS.M.Clone, Double())
            Dim V() As Double = CType(EFTS.V.Clone, Double())
            Dim A As Double = EFTS.A
            Dim C As Double = EFTS.B
            Dim X(1) As Double
            Dim N(np), w(np) As Double

            'Innenlager: Auflagerkräfte aus der Verträglichkeit w = 0 an den Lagern
            Dim Lager As New List(Of Integer)
            Dim LagerNr As New List(Of Integer)
            If hbv.InnenLager1.Lager_Existiert Then Lager.Add(hbv.InnenLager1(hbv.Stuetzweite, np)) : LagerNr.Add(0)
            If hbv.InnenLager2.Lager_Existiert Then Lager.Add(hbv.InnenLager2(hbv.Stuetzweite, np)) : LagerNr.Add(1)
            If Lager.Count > 0 Then
                Dim F(Lager.Count - 1, Lager.Count - 1), w0(Lager.Count - 1) As Double
                Loese(M, N, w)
                For j = 0 To Lager.Count - 1
                    w0(j) = w(Lager(j))
                Next
                For l As Integer = 0 To Lager.Count - 1
                    Loese(Einheitslast(Lager(l), False), N, w)
                    For j = 0 To Lager.Count - 1
                        F(j, l) = w(Lager(j))
                    Next
                Next
                Dim XL() As Double = GaussAlgorithmen.OrdinaryGauss(F, w0)
                For l As Integer = 0 To Lager.Count - 1
                    X(LagerNr(l)) = XL(l)
                    Dim Ml() As Double = Einheitslast(Lager(l), False)
                    Dim Vl() As Double = Einheitslast(Lager(l), True)
                    For i = 0 To np
                        M(i) -= XL(l) * Ml(i)
                        V(i) -= XL(l) * Vl(i)
                    Next
                    A -= XL(l) * (np - Lager(l)) / np
                    C -= XL(l) * Lager(l) / np
                Next
            End If
            _Auflagerkraefte = New Auflagerkraefte(A, X(0), X(1), C)

            Loese(M, N, w)

            'Aufteilung auf Holz und Beton, Schubfluss
            Dim hh As Double = hbv.Holzbalken.Balkenhoehe
            For i = 0 To np
                Dim EI0 As Double = EIc(i) + EIh
                Dim s As Double 'Schlupf
                If i = 0 Then
                    s = (N(1) - N(0)) / dx / k(0)
                ElseIf i = np Then
                    s = (N(np) - N(np - 1)) / dx / k(np - 1)
                Else
                    s = ((N(i + 1) - N(i)) / k(i) + (N(i) - N(i - 1)) / k(i - 1)) / (2 * dx)
                End If
                With _Schnittgroessen(i)
                    .Rechenpunkt = i * dx
                    .Normalkraft_Holz = N(i)
                    .Normalkraft_Beton = -N(i)
                    .Moment_Holz = EIh / EI0 * (M(i) - N(i) * r)
                    .Moment_Beton = EIc(i) / EI0 * (M(i) - N(i) * r)
                    .Schubfluss = k(i) * s
                    .Querkraft_Holz = EIh / EI0 * (V(i) - .Schubfluss * r) + .Schubfluss * hh / 2
                    .Querkraft_Beton = V(i) - .Querkraft_Holz
                    .Verformung = w(i)
                End With
            Next

        End Sub

        ''' <summary>
        ''' Moment (or shear) line of the simply supported beam under a unit load at point s.
        ''' </summary>
        Private Function Einheitslast(ByVal s As Integer, ByVal Querkraft As Boolean) As Double()
            Dim np As Integer = Lastfall.Rp
            Dim Linie(np) As Double
            For i As Integer = 0 To np
                If i < s Then
                    Linie(i) = If(Querkraft, (np - s) / np, (np - s) / np * i * dx)
                Else
                    Linie(i) = If(Querkraft, -s / np, s / np * (np - i) * dx)
                End If
            Next
            Return Linie
        End Function

        ''' <summary>
        ''' Timber normal force N and deflection w of the simply supported beam for the moment line
        ''' M. The slip modulus k(i) acts between points i and i+1. The equation for N is scaled
        ''' with D(i)·D(i+1) = k(i) so that its off-diagonals become -1 as TriDiagonalMatrix needs.
        ''' </summary>
        Private Sub Loese(ByVal M() As Double, ByRef N() As Double, ByRef w() As Double)
            Dim np As Integer = Lastfall.Rp
            Dim D(np), Diag(np), rhs(np), EI0 As Double
            D(0) = Sqrt(k(0))
            For i As Integer = 1 To np
                D(i) = k(i - 1) / D(i - 1)
            Next
            For i As Integer = 1 To np - 1
                EI0 = EIc(i) + EIh
                Diag(i) = D(i) ^ 2 * (1 / k(i - 1) + 1 / k(i) + (1 / EAc(i) + 1 / EAh + r ^ 2 / EI0) * dx ^ 2)
                rhs(i) = D(i) * r / EI0 * dx ^ 2 * M(i)
            Next
            Dim y() As Double = GaussAlgorithmen.TriDiagonalMatrix(Diag, rhs)
            For i As Integer = 0 To np
                N(i) = D(i) * y(i)
            Next

            'Biegelinie: -w'' = Krümmung
            For i As Integer = 1 To np - 1
                Diag(i) = 2
                rhs(i) = (M(i) - N(i) * r) / (EIc(i) + EIh) * dx ^ 2
            Next
            w = GaussAlgorithmen.TriDiagonalMatrix(Diag, rhs)
        End Sub

        Public ReadOnly Property Schnittgroessen As Zustandsvektor()
            Get
                Return _Schnittgroessen
            End Get
        End Property

        Public ReadOnly Property Auflagerkraefte As Auflagerkraefte
            Get
                Return _Auflagerkraefte
            End Get
        End Property

        Public ReadOnly Property Durchbiegung(ByVal Index As Integer) As Double
            Get
                Return _Schnittgroessen(Index).Verformung
            End Get
        End Property

    End Class
End Namespace
