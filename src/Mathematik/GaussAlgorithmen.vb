' Solves linear systems by Gaussian elimination or by a tridiagonal recurrence. OrdinaryGauss and
' GaussAsObject's private Gauss run the same forward elimination and back substitution without row
' exchanges. TriDiagonalMatrix takes only a main diagonal and solves the interior unknowns.
' GaussAsObject keeps matrix and right-hand side in fields sized by Dimension, so Dimension must
' be set before KoMatrix and ResultVek, and it recomputes the solution on every read of SolveVek.
Namespace Mathematik
Public Class GaussAlgorithmen

    Public Shared Function OrdinaryGauss(ByVal KoMatrix(,) As Double, ByVal ResultVek() As Double) As Double()

        ' A non-square matrix or a vector of mismatched length yields Nothing instead of an
        ' exception.
        If KoMatrix.GetLength(0) <> KoMatrix.GetLength(1) Then Return Nothing
        If KoMatrix.GetLength(0) <> ResultVek.Length Then Return Nothing

        ' Arrays are reference types, so even though they are passed ByVal, the caller's KoMatrix
        ' and ResultVek are overwritten with the reduced system.
        Dim df As Integer = ResultVek.Length
        Dim factor As Double
        Dim i, j, k As Integer
        Dim sum As Double
        Dim SolveVek(df - 1) As Double

        'Vorwaertselimination

        For k = 0 To df - 2
            For i = k + 1 To df - 1
                ' Pivots are used as they stand, so a zero diagonal entry yields Infinity or NaN
                ' rather than an exception. Example [[2,1],[4,3]] with b [3,7]: factor 2 turns row
                ' 1 into [0,1] and b(1) into 1.
                factor = KoMatrix(i, k) / KoMatrix(k, k)
                ' Set to exactly zero instead of being computed, and no later step reads it.
                KoMatrix(i, k) = 0
                For j = k + 1 To df - 1
                    KoMatrix(i, j) -= factor * KoMatrix(k, j)
                Next
                ResultVek(i) -= factor * ResultVek(k)
            Next
        Next

        'Ruecksubstitution
        SolveVek(df - 1) = ResultVek(df - 1) / KoMatrix(df - 1, df - 1)
        For j = 1 To df - 1
            ' i runs from df-2 down to 0, and each row uses the solutions already found below it;
            ' in the example x(1) = 1, then x(0) = (3 - 1)/2 = 1.
            i = df - j - 1
            sum = 0
            For k = i + 1 To df - 1
                sum += KoMatrix(i, k) * SolveVek(k)
            Next
            SolveVek(i) = (ResultVek(i) - sum) / KoMatrix(i, i)
        Next

        Return SolveVek

    End Function

    Public Shared Function TriDiagonalMatrix(ByVal HauptDiagonale() As Double, ByVal ResultVek() As Double) As Double()

        ' triagonale Koeffizientenmatrix
        ' Dreieckszerlegung durchführen
        ' Algorithmus A = L*D*LT
        Dim j As Integer
        ' df is the upper bound. Indices 0 and df are boundary entries fixed at 0, and only
        ' indices 1 to df-1 are solved.
        Dim df As Integer = HauptDiagonale.GetLength(0) - 1
        Dim D(df) As Double
        Dim L(df) As Double
        Dim SolveVek(df) As Double
        If HauptDiagonale.GetLength(0) <> ResultVek.GetLength(0) Then Return Nothing

        D(1) = HauptDiagonale(1)
        L(1) = ResultVek(1)

        For j = 2 To df - 1
            ' The recurrences fit a symmetric tridiagonal matrix whose off-diagonal entries are
            ' all -1. D holds the factorised diagonal and L the forward-substituted right side.
            ' Example with diagonal 2, 2 and right side 1, 1 at indices 1 and 2: D(2) = 2 - 1/2 =
            ' 1.5 and L(2) = 1 + 1/2 = 1.5.
            D(j) = HauptDiagonale(j) - (1.0 / D(j - 1))

            L(j) = ResultVek(j) + (L(j - 1) / D(j - 1))
        Next

        ' Rückwärtseinsetzen
        SolveVek(0) = 0.0
        SolveVek(df) = 0.0
        SolveVek(df - 1) = L(df - 1) / D(df - 1)

        For j = (df - 2) To 1 Step -1
            ' Continuing the example, SolveVek(2) = 1.5/1.5 = 1 and SolveVek(1) = (1 + 1)/2 = 1,
            ' which satisfies 2*1 - 1 = 1.
            SolveVek(j) = (SolveVek(j + 1) + L(j)) / D(j)
        Next

        Return SolveVek
    End Function

    Public Class GaussAsObject

        ''' <summary>
        ''' The arrays are allocated with upper bound Dimension, so they hold Dimension + 1 rows;
        ''' the parameterless constructor gives 3 by 3.
        ''' </summary>
        Private A(,) As Double
        Private b() As Double
        Private x() As Double

        Private iDimension As Integer

        Sub New()

            A = New Double(2, 2) {}

            b = New Double(2) {}

            x = New Double(2) {}

            iDimension = 2

            Dim zeile, spalte As Integer

            For zeile = 0 To 2
                For spalte = 0 To 2
                    A(zeile, spalte) = 0
                Next
                b(zeile) = 0
                x(zeile) = 0
            Next zeile
        End Sub
        Sub New(ByVal Dimension As Integer)
            ReDim A(Dimension, Dimension)
            ReDim b(Dimension)
            ReDim x(Dimension)

            iDimension = Dimension

            Dim zeile, spalte As Integer

            For zeile = 0 To Dimension
                For spalte = 0 To Dimension
                    A(zeile, spalte) = 0
                Next
                b(zeile) = 0
                x(zeile) = 0
            Next zeile
        End Sub

        Public Property Dimension() As Integer
            Set(ByVal value As Integer)
                ' Reallocates and clears the arrays, so matrix and vector values set earlier are
                ' lost.
                ReDim A(value, value)
                ReDim b(value)
                ReDim x(value)
                iDimension = value
            End Set
            Get
                Return iDimension
            End Get
        End Property
        Public Property KoMatrix() As Double(,)
            Set(ByVal value As Double(,))
                Dim zeile, spalte As Integer
                ' Copies indices 0 to iDimension, so value must be at least that large in both
                ' directions or IndexOutOfRangeException is raised.
                For zeile = 0 To iDimension
                    For spalte = 0 To iDimension
                        A(zeile, spalte) = value(zeile, spalte)
                    Next
                Next zeile
            End Set
            Get
                ' Returns the internal array itself, which after a read of SolveVek holds the
                ' eliminated upper-triangular form.
                Return A
            End Get
        End Property

        Public Property ResultVek() As Double()
            Set(ByVal value As Double())
                Dim zeile As Integer
                For zeile = 0 To iDimension
                    b(zeile) = value(zeile)
                Next zeile
            End Set
            Get
                Return b
            End Get
        End Property
        Public ReadOnly Property SolveVek() As Double()
            Get
                ' Gauss receives the fields themselves and reduces them in place. A second read
                ' finds every below-diagonal entry already zero, so all factors are zero and the
                ' same solution results.
                Return Gauss(A, b)
            End Get
        End Property

        Private Function Gauss(ByVal A(,) As Double, ByVal b() As Double) As Double()

            If A.GetLength(0) <> A.GetLength(1) Then Return Nothing
            If A.GetLength(0) <> b.Length Then Return Nothing

            Dim df As Integer = b.Length
            Dim factor As Double
            Dim i, j, k As Integer
            Dim sum As Double
            Dim x(df - 1) As Double

            'Vorwärtselimination

            For k = 0 To df - 2
                For i = k + 1 To df - 1
                    factor = A(i, k) / A(k, k)
                    A(i, k) = 0
                    For j = k + 1 To df - 1
                        A(i, j) -= factor * A(k, j)
                    Next
                    b(i) -= factor * b(k)
                Next
            Next

            'Rücksubstitution
            x(df - 1) = b(df - 1) / A(df - 1, df - 1)
            For j = 1 To df - 1
                i = df - j - 1
                sum = 0
                For k = i + 1 To df - 1
                    sum += A(i, k) * x(k)
                Next
                x(i) = (b(i) - sum) / A(i, i)
            Next

            Return x


        End Function

    End Class


End Class
End Namespace
