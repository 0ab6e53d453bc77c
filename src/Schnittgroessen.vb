' Fills each load case of a girder with characteristic internal forces, deflections and support
' reactions, and defines two value types for such results. For every load case, Berechnung builds
' several Verbundtraegerschnittgroessen results, each for time t0 or too and for Tragfaehigkeit or
' Gebrauchstauglichkeit, and copies them into the case. Forces come from the Tragfaehigkeit runs,
' and deflections (Verformung) from the Gebrauchstauglichkeit runs. When a case is a
' Montagelastfall and AbspriessungVorhanden is False, the t0 slab value on hbv is first set to a
' near-zero number for two extra runs, then put back. The slab value and both inner support
' settings are saved on entry and written back at the end.
Option Strict On

Imports System
Imports BradaVan.Hbv.Statik

''' <summary>
''' Four support reactions A, B1, B2 and C, handled as a vector so that results can be scaled and
''' superposed component by component.
''' </summary>
Public Structure Auflagerkraefte

    Public Sub New(ByVal A As Double, ByVal B1 As Double, ByVal B2 As Double, ByVal C As Double)
        _A = A
        _B1 = B1
        _B2 = B2
        _C = C
    End Sub

#Region "Eigenschaften"

    Public Property Auflager_A() As Double
        Get
            Return _A
        End Get
        Set(ByVal Value As Double)
            _A = Value
        End Set
    End Property
    Dim _A As Double

    Public Property Auflager_B1() As Double
        Get
            Return _B1
        End Get
        Set(ByVal Value As Double)
            _B1 = Value
        End Set
    End Property
    Dim _B1 As Double

    Public Property Auflager_B2() As Double
        Get
            Return _B2
        End Get
        Set(ByVal Value As Double)
            _B2 = Value
        End Set
    End Property
    Dim _B2 As Double

    Public Property Auflager_C() As Double
        Get
            Return _C
        End Get
        Set(ByVal Value As Double)
            _C = Value
        End Set
    End Property
    Dim _C As Double

#End Region

#Region "Operatoren"

    ''' <summary>
    ''' Scales every component, so 2 * (1, 2, 3, 4) gives (2, 4, 6, 8).
    ''' </summary>
    Public Shared Operator *(ByVal Skalar As Double, ByVal Vektor As Auflagerkraefte) As Auflagerkraefte
        Dim temp As Auflagerkraefte = New Auflagerkraefte(Skalar * Vektor.Auflager_A, _
                                                          Skalar * Vektor.Auflager_B1, _
                                                          Skalar * Vektor.Auflager_B2, _
                                                          Skalar * Vektor.Auflager_C)
        Return temp
    End Operator

    ''' <summary>
    ''' Mirror of the operator above, so scalar and vector may appear in either order with the same
    ''' result.
    ''' </summary>
    Public Shared Operator *(ByVal Vektor As Auflagerkraefte, ByVal Skalar As Double) As Auflagerkraefte
        Dim temp As Auflagerkraefte = New Auflagerkraefte(Skalar * Vektor.Auflager_A, _
                                                          Skalar * Vektor.Auflager_B1, _
                                                          Skalar * Vektor.Auflager_B2, _
                                                          Skalar * Vektor.Auflager_C)
        Return temp
    End Operator

    ''' <summary>
    ''' Adds component by component, e.g. (1, 0, 2, 0) + (3, 1, 0, 0) = (4, 1, 2, 0).
    ''' </summary>
    Public Shared Operator +(ByVal z1 As Auflagerkraefte, ByVal z2 As Auflagerkraefte) As Auflagerkraefte
        Dim temp As Auflagerkraefte = New Auflagerkraefte(z1.Auflager_A + z2.Auflager_A, _
                                                          z1.Auflager_B1 + z2.Auflager_B1, _
                                                          z1.Auflager_B2 + z2.Auflager_B2, _
                                                          z1.Auflager_C + z2.Auflager_C)
        Return temp
    End Operator

    ''' <summary>
    ''' Subtracts component by component, z1 minus z2, so operand order matters.
    ''' </summary>
    Public Shared Operator -(ByVal z1 As Auflagerkraefte, ByVal z2 As Auflagerkraefte) As Auflagerkraefte
        Dim temp As Auflagerkraefte = New Auflagerkraefte(z1.Auflager_A - z2.Auflager_A, _
                                                          z1.Auflager_B1 - z2.Auflager_B1, _
                                                          z1.Auflager_B2 - z2.Auflager_B2, _
                                                          z1.Auflager_C - z2.Auflager_C)
        Return temp
    End Operator

#End Region

End Structure

''' <summary>
''' Holds scalars A and B and the arrays x, M and V; nothing here checks that the three arrays have
''' matching lengths.
''' </summary>
Public Structure EinfeldtraegerSchnittgroessen

    ''' <summary>
    ''' The arrays are stored by reference, so later changes to the caller's arrays show up in this
    ''' structure.
    ''' </summary>
    Public Sub New(ByVal A As Double, ByVal B As Double, ByVal x() As Double, ByVal M() As Double, ByVal V() As Double)
        Me.A = A
        Me.B = B
        Me.M = M
        Me.V = V
        Me.x = x
    End Sub

    Public x() As Double
    Public M() As Double
    Public V() As Double
    Public A As Double
    Public B As Double


End Structure

Public Class LastfallSchnittgroessen

    ''' <summary>
    ''' Writes results into every Lastfall in hbv.Lastfaelle and changes the t0 slab value on hbv
    ''' only while it runs.
    ''' </summary>
    Public Shared Sub Berechnung(ByRef hbv As HbvTraeger)

        ' Kept because the construction branch overwrites the t0 slab value, which must be put
        ' back before the composite runs and again on exit.
        Dim dTempBP0 As Double = hbv.BetonPlatte(Enums.Zeitpunkt.t0)
        Dim dTempBPtoo As Double = hbv.BetonPlatte(Enums.Zeitpunkt.too)

        ' Separate Innenlager objects hold the entry flags and positions so that they can be
        ' written back after the loop.
        Dim oInnenLager1 As Innenlager = New Innenlager
        Dim oInnenLager2 As Innenlager = New Innenlager

        oInnenLager1.Lager_Existiert = hbv.InnenLager1.Lager_Existiert
        oInnenLager1.LagerPosition = hbv.InnenLager1.LagerPosition
        oInnenLager2.Lager_Existiert = hbv.InnenLager2.Lager_Existiert
        oInnenLager2.LagerPosition = hbv.InnenLager2.LagerPosition

        Dim gzt_t0 As BradaVan.Hbv.Statik.Verbundtraegerschnittgroessen
        Dim gzg_t0 As BradaVan.Hbv.Statik.Verbundtraegerschnittgroessen
        Dim montage_gzg_t0 As BradaVan.Hbv.Statik.Verbundtraegerschnittgroessen
        Dim montage_gzt_t0 As BradaVan.Hbv.Statik.Verbundtraegerschnittgroessen
        Dim gzt_too As BradaVan.Hbv.Statik.Verbundtraegerschnittgroessen
        Dim gzg_too As BradaVan.Hbv.Statik.Verbundtraegerschnittgroessen

        Dim i As Integer
        Dim j As Integer


        For Each Lastfall As Lastfall In hbv.Lastfaelle

            ' Both operands of And are always evaluated; only construction cases without the flag
            ' take the two-stage path.
            If Lastfall.Montagelastfall And hbv.AbspriessungVorhanden = False Then
                ' A tiny positive value rather than zero is used for the two construction runs
                ' that follow.
                hbv.BetonPlatte(Enums.Zeitpunkt.t0) = 0.0000001
                montage_gzt_t0 _
                    = New Statik.Verbundtraegerschnittgroessen(hbv, Lastfall, Enums.Zeitpunkt.t0, Enums.Grenzzustand.Tragfaehigkeit)
                montage_gzg_t0 _
                    = New Statik.Verbundtraegerschnittgroessen(hbv, Lastfall, Enums.Zeitpunkt.t0, Enums.Grenzzustand.Gebrauchstauglichkeit)

                ' Restored before the next four runs so that they use the real slab value.
                hbv.BetonPlatte(Enums.Zeitpunkt.t0) = dTempBP0
                gzt_t0 _
                    = New Statik.Verbundtraegerschnittgroessen(hbv, Lastfall, Enums.Zeitpunkt.t0, Enums.Grenzzustand.Tragfaehigkeit)
                gzg_t0 _
                    = New Statik.Verbundtraegerschnittgroessen(hbv, Lastfall, Enums.Zeitpunkt.t0, Enums.Grenzzustand.Gebrauchstauglichkeit)
                gzt_too _
                    = New Statik.Verbundtraegerschnittgroessen(hbv, Lastfall, Enums.Zeitpunkt.too, Enums.Grenzzustand.Tragfaehigkeit)
                gzg_too _
                    = New Statik.Verbundtraegerschnittgroessen(hbv, Lastfall, Enums.Zeitpunkt.too, Enums.Grenzzustand.Gebrauchstauglichkeit)

                ' Runs from 0 to Rp inclusive, so the result arrays need at least Rp + 1 entries.
                For j = 0 To Lastfall.Rp
                    Lastfall.CharakteristischeSchnittgroessen_t0(j) = montage_gzt_t0.Schnittgroessen(j)
                    ' The long-term value adds the t0-to-too change of the normal runs to the
                    ' construction result, e.g. 100 + (90 - 80) = 110.
                    Lastfall.CharakteristischeSchnittgroessen_too(j) = montage_gzt_t0.Schnittgroessen(j) + _
                            (gzt_too.Schnittgroessen(j) - gzt_t0.Schnittgroessen(j))
                    ' Must follow the whole-entry assignment above, which carries the
                    ' Tragfaehigkeit deflection; this line replaces it with the
                    ' Gebrauchstauglichkeit value.
                    Lastfall.CharakteristischeSchnittgroessen_t0(j).Verformung = montage_gzg_t0.Schnittgroessen(j).Verformung
                    ' The same shift is applied to deflection: construction t0 deflection plus the
                    ' too minus t0 difference of the serviceability runs.
                    Lastfall.CharakteristischeSchnittgroessen_too(j).Verformung = montage_gzg_t0.Schnittgroessen(j).Verformung + _
                            (gzg_too.Schnittgroessen(j).Verformung - gzg_t0.Schnittgroessen(j).Verformung)
                Next
            Else
                gzt_t0 = New Statik.Verbundtraegerschnittgroessen(hbv, Lastfall, Enums.Zeitpunkt.t0, Enums.Grenzzustand.Tragfaehigkeit)
                gzg_t0 _
                    = New Statik.Verbundtraegerschnittgroessen(hbv, Lastfall, Enums.Zeitpunkt.t0, Enums.Grenzzustand.Gebrauchstauglichkeit)
                gzt_too _
                    = New Statik.Verbundtraegerschnittgroessen(hbv, Lastfall, Enums.Zeitpunkt.too, Enums.Grenzzustand.Tragfaehigkeit)
                gzg_too _
                    = New Statik.Verbundtraegerschnittgroessen(hbv, Lastfall, Enums.Zeitpunkt.too, Enums.Grenzzustand.Gebrauchstauglichkeit)


                ' Without the construction stage, the t0 and too results are copied directly.
                For i = 0 To Lastfall.Rp
                    Lastfall.CharakteristischeSchnittgroessen_t0(i) = gzt_t0.Schnittgroessen(i)
                    Lastfall.CharakteristischeSchnittgroessen_too(i) = gzt_too.Schnittgroessen(i)
                    ' As in the other branch, the deflection is overwritten after the whole entry
                    ' is copied, so these two lines must stay after the two above.
                    Lastfall.CharakteristischeSchnittgroessen_t0(i).Verformung = gzg_t0.Schnittgroessen(i).Verformung
                    Lastfall.CharakteristischeSchnittgroessen_too(i).Verformung = gzg_too.Schnittgroessen(i).Verformung
                Next
            End If
            ' In both branches, support reactions come from gzt_t0, the t0
            ' ultimate run with the real slab value. They never come from the near-zero
            ' construction run.
            Lastfall.CharakteristischeAuflagerkraefte = gzt_t0.Auflagerkraefte

        Next

        ' Writes back the entry values so that hbv leaves with the same slab value and inner
        ' support settings it came in with.
        hbv.BetonPlatte(Enums.Zeitpunkt.t0) = dTempBP0
        hbv.InnenLager1.Lager_Existiert = oInnenLager1.Lager_Existiert
        hbv.InnenLager1.LagerPosition = oInnenLager1.LagerPosition
        hbv.InnenLager2.Lager_Existiert = oInnenLager2.Lager_Existiert
        hbv.InnenLager2.LagerPosition = oInnenLager2.LagerPosition

    End Sub

End Class
