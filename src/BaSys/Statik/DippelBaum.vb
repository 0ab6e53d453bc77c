' Computes cross-section values for a shape with three parts: a full-width lower rectangle, and on
' top of it a middle rectangle of width breite - 2*radius and a half circle side by side, both of
' height radius. The constructor fixes the part dimensions, and every property is recomputed on
' each read from those fields, with heights measured upward from the bottom edge. Part areas and
' centroids feed Schwerpunkt_z, and the parallel-axis sum Ib_Gesamt feeds Iy. Iy and the centroid
' then give WyO, WyU and Smax.
Namespace BaSys.Statik
Public Class DippelBaum

    Private _breite_Unterechteck As Double
    Private _breite_Zwischenrechteck As Double
    Private _hoehe_Unterechteck As Double
    Private _hoehe_Zwischenrechteck As Double
    Private _radius As Double
    Private _gesamthoehe As Double
    Private _gesamtbreite As Double

    ''' <summary>
    ''' The radius is capped at half the width so the middle rectangle's width is never negative,
    ''' e.g. breite 0.2 with radius 0.15 uses 0.1. The lower rectangle keeps height hoehe - radius.
    ''' </summary>
    Sub New(breite As Double, hoehe As Double, radius As Double)

        'Überprüfung des Radius
        If 2 * radius > breite Then radius = breite / 2
        'Festlegung der geometrischen Größen
        _breite_Unterechteck = breite
        _breite_Zwischenrechteck = breite - 2 * radius
        _hoehe_Unterechteck = hoehe - radius
        _hoehe_Zwischenrechteck = radius
        _radius = radius
        _gesamthoehe = hoehe
        _gesamtbreite = breite

    End Sub

    Private ReadOnly Property Schwerpunkt_Unterrechteck_z() As Double
        Get
            Return _hoehe_Unterechteck / 2
        End Get
    End Property

    Private ReadOnly Property Schwerpunkt_Zwischenrechteck_z() As Double
        Get
            Return _hoehe_Unterechteck + _hoehe_Zwischenrechteck / 2
        End Get
    End Property

    Private ReadOnly Property Schwerpunkt_Halbkreis_z() As Double
        Get
            ' The half circle's centroid lies 4r/(3π) above its flat edge, and that edge rests on
            ' top of the lower rectangle.
            Return _hoehe_Unterechteck + 4 * _radius / (System.Math.PI * 3)
        End Get
    End Property

    Private ReadOnly Property Flaeche_Unterrechteck_z() As Double
        Get
            Return _breite_Unterechteck * _hoehe_Unterechteck
        End Get
    End Property

    Private ReadOnly Property Flaeche_Zwischenrechteck_z() As Double
        Get
            Return _breite_Zwischenrechteck * _hoehe_Zwischenrechteck
        End Get
    End Property

    Private ReadOnly Property Flaeche_Halbkreis_z() As Double
        Get
            Return 0.5 * System.Math.PI * _radius ^ 2
        End Get
    End Property

    Private ReadOnly Property Iy_Unterrechteck() As Double
        Get
            Return _breite_Unterechteck * _hoehe_Unterechteck ^ 3 / 12
        End Get
    End Property

    Private ReadOnly Property Iy_Zwischenrechteck() As Double
        Get
            Return _breite_Zwischenrechteck * _hoehe_Zwischenrechteck ^ 3 / 12
        End Get
    End Property

    Private ReadOnly Property Iy_Halbkreis() As Double
        Get
            ' The half circle's own term scales with radius^4, like the rectangle terms taken
            ' about the part's own centroid; Ib_Gesamt adds the shift.
            Return 0.10975696064646578 * _radius ^ 4
        End Get
    End Property

    Public ReadOnly Property Flaeche_Gesamt() As Double
        Get
            Return Flaeche_Unterrechteck_z + Flaeche_Zwischenrechteck_z + Flaeche_Halbkreis_z
        End Get
    End Property

    Private ReadOnly Property Ib_Gesamt() As Double
        Get
            ' Parallel-axis sum about the bottom edge: each part's own moment plus its area times
            ' the squared height of its centroid.
            Return Iy_Unterrechteck + Flaeche_Unterrechteck_z * Schwerpunkt_Unterrechteck_z ^ 2 + Iy_Zwischenrechteck + Flaeche_Zwischenrechteck_z * Schwerpunkt_Zwischenrechteck_z ^ 2 + Iy_Halbkreis + Flaeche_Halbkreis_z * Schwerpunkt_Halbkreis_z ^ 2
        End Get
    End Property

    Public ReadOnly Property Schwerpunkt_z() As Double
        Get
            ' Example breite 2, hoehe 3, radius 1: the lower rectangle has area 4 at z 1, the
            ' middle rectangle has width 0, and the half circle has area 1.5708 at z 2.4244, so zs
            ' = 7.8083 / 5.5708 ≈ 1.4016.
            Return (Flaeche_Halbkreis_z * Schwerpunkt_Halbkreis_z + _
            Flaeche_Unterrechteck_z * Schwerpunkt_Unterrechteck_z + _
            Flaeche_Zwischenrechteck_z * Schwerpunkt_Zwischenrechteck_z) / _
            Flaeche_Gesamt
        End Get
    End Property

    Public ReadOnly Property Iy() As Double
        Get
            ' Shifts the bottom-edge moment to the centroidal axis by subtracting area times zs
            ' squared.
            Return Ib_Gesamt - Flaeche_Gesamt * Schwerpunkt_z ^ 2
        End Get
    End Property

    Public ReadOnly Property Smax() As Double
        Get
            ' First moment about the centroidal axis of the area on one side of it: the part below
            ' if the axis lies in the lower rectangle, otherwise the part above.
            Dim zs As Double = Schwerpunkt_z
            If zs <= _hoehe_Unterechteck Then Return _breite_Unterechteck * zs ^ 2 / 2
            ' t is the axis height above the half circle's flat edge and w the half chord at that
            ' height; because the centroid lies within the section, t stays at most radius and the
            ' square root is real.
            Dim t As Double = zs - _hoehe_Unterechteck
            Dim w As Double = System.Math.Sqrt(_radius ^ 2 - t ^ 2)
            ' The middle-rectangle strip above the axis gives width*(H - zs)^2/2. For the circular
            ' segment, 2w^3/3 is its first moment about the flat-edge level, and subtracting t
            ' times the segment area moves it to the axis.
            Return _breite_Zwischenrechteck * (_gesamthoehe - zs) ^ 2 / 2 + 2 * w ^ 3 / 3 -
            t * (System.Math.PI * _radius ^ 2 / 2 - t * w - _radius ^ 2 * System.Math.Asin(t / _radius))
        End Get
    End Property

    Public ReadOnly Property WyO() As Double
        Get
            ' Divides by the distance from the centroid to the top edge.
            Return Iy / (_gesamthoehe - Schwerpunkt_z)
        End Get
    End Property

    Public ReadOnly Property WyU() As Double
        Get
            ' Divides by the distance from the centroid to the bottom edge.
            Return Iy / Schwerpunkt_z
        End Get
    End Property

    Public ReadOnly Property DippelbaumHoehe() As Double
        Get
            Return _gesamthoehe
        End Get
    End Property

End Class
End Namespace
