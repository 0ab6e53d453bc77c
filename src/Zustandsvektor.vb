Option Strict On

''' <summary>
''' The internal forces and the deflection at one calculation point, split into the timber and
''' the concrete part. Rechenpunkt is the x of the point in mm; the operators scale or add the
''' forces and carry Rechenpunkt through: from the left operand, or from the right one where the
''' left one is still 0 (a combination being summed up).
''' </summary>
Public Structure Zustandsvektor

    Public Moment_Holz As Double
    Public Moment_Beton As Double
    Public Normalkraft_Holz As Double
    Public Normalkraft_Beton As Double
    Public Querkraft_Holz As Double
    Public Querkraft_Beton As Double
    Public Schubfluss As Double
    Public Verformung As Double
    Public Rechenpunkt As Double

    Public Shared Operator *(ByVal Skalar As Double, ByVal Vektor As Zustandsvektor) As Zustandsvektor
        Dim temp As Zustandsvektor = Vektor
        temp.Moment_Holz = Skalar * Vektor.Moment_Holz
        temp.Moment_Beton = Skalar * Vektor.Moment_Beton
        temp.Normalkraft_Holz = Skalar * Vektor.Normalkraft_Holz
        temp.Normalkraft_Beton = Skalar * Vektor.Normalkraft_Beton
        temp.Querkraft_Holz = Skalar * Vektor.Querkraft_Holz
        temp.Querkraft_Beton = Skalar * Vektor.Querkraft_Beton
        temp.Schubfluss = Skalar * Vektor.Schubfluss
        temp.Verformung = Skalar * Vektor.Verformung
        Return temp
    End Operator

    Public Shared Operator +(ByVal z1 As Zustandsvektor, ByVal z2 As Zustandsvektor) As Zustandsvektor
        Return z1 - (-1.0 * z2)
    End Operator

    Public Shared Operator -(ByVal z1 As Zustandsvektor, ByVal z2 As Zustandsvektor) As Zustandsvektor
        Dim temp As Zustandsvektor = z1
        ' A combination starts at Rechenpunkt 0 and takes the point of the load case added to it.
        If z1.Rechenpunkt = 0 Then temp.Rechenpunkt = z2.Rechenpunkt
        temp.Moment_Holz = z1.Moment_Holz - z2.Moment_Holz
        temp.Moment_Beton = z1.Moment_Beton - z2.Moment_Beton
        temp.Normalkraft_Holz = z1.Normalkraft_Holz - z2.Normalkraft_Holz
        temp.Normalkraft_Beton = z1.Normalkraft_Beton - z2.Normalkraft_Beton
        temp.Querkraft_Holz = z1.Querkraft_Holz - z2.Querkraft_Holz
        temp.Querkraft_Beton = z1.Querkraft_Beton - z2.Querkraft_Beton
        temp.Schubfluss = z1.Schubfluss - z2.Schubfluss
        temp.Verformung = z1.Verformung - z2.Verformung
        Return temp
    End Operator

End Structure
