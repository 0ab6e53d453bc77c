''' <summary>
''' Finds extreme values of one-dimensional Double or Integer arrays. The overloads taking an Index
''' argument, and Feldminimum, sort a copy and read its last or first element, giving the signed
''' maximum or minimum. The overloads without Index scan for the largest absolute value instead.
''' None of them reorders the caller's array.
''' </summary>
Public Class Feldoperationen

#Region "Eindimensionale Array- und Matrixoperationen"


    Public Shared Function Feldmaximum(ByRef feld() As Double, ByRef Index As Integer) As Double

        Dim x() As Double
        Dim n, i As Integer
        Dim Maximum As Double

        n = feld.GetUpperBound(0)
        ' Array.Sort works in place, so a copy is sorted to keep the caller's ByRef array in its
        ' order. An empty array gives n = -1, and reading x(n) then throws
        ' IndexOutOfRangeException.
        ReDim x(n)

        For i = 0 To n
            x(i) = feld(i)
        Next

        Array.Sort(x)
        ' Signed maximum: {3, -7, 5} returns 5.
        Maximum = x(n)

        Return Maximum

    End Function


    Public Shared Function Feldmaximum(ByRef feld() As Integer, ByRef Index As Integer) As Integer

        Dim x() As Integer
        Dim n, i As Integer
        Dim Maximum As Integer

        n = feld.GetUpperBound(0)
        ReDim x(n)

        For i = 0 To n
            x(i) = feld(i)
        Next

        Array.Sort(x)
        Maximum = x(n)

        Return Maximum

    End Function

    Public Shared Function Feldmaximum(ByRef feld() As Double) As Double
        ' bestimmung des max. Betrags eines Feldes
        Dim x() As Double
        Dim n, i As Integer
        Dim Maximum As Double

        n = feld.GetUpperBound(0)
        ReDim x(n)

        For i = 0 To n
            x(i) = feld(i)
        Next

        ' Largest magnitude: {3, -7, 5} returns 7. An empty array fails at x(0).
        Maximum = System.Math.Abs(x(0))
        For i = 1 To n
            If (System.Math.Abs(x(i)) > Maximum) Then
                Maximum = System.Math.Abs(x(i))
            End If
        Next

        Return Maximum

    End Function

    Public Shared Function Feldmaximum(ByRef feld() As Integer) As Integer
        ' bestimmung des max. Betrags eines Feldes
        Dim x() As Integer
        Dim n, i As Integer
        Dim Maximum As Integer

        n = feld.GetUpperBound(0)
        ReDim x(n)

        For i = 0 To n
            x(i) = feld(i)
        Next

        ' For Integer input, Math.Abs(Integer.MinValue) throws OverflowException.
        Maximum = System.Math.Abs(x(0))
        For i = 1 To n
            If (System.Math.Abs(x(i)) > Maximum) Then
                Maximum = System.Math.Abs(x(i))
            End If
        Next

        Return Maximum

    End Function
    Public Shared Function Feldminimum(ByRef feld() As Double) As Double

        Dim x() As Double
        Dim n, i As Integer
        Dim minimum As Double

        n = feld.GetUpperBound(0)
        ReDim x(n)

        For i = 0 To n
            x(i) = feld(i)
        Next

        Array.Sort(x)
        ' Signed minimum, taken from the sorted copy's first element.
        minimum = x(0)

        Return minimum

    End Function
#End Region

End Class
