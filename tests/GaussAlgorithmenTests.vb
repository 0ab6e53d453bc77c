Imports BradaVan.Hbv.Mathematik

Public Class GaussAlgorithmenTests

    <Fact>
    Public Sub OrdinaryGaussSolvesTwoByTwo()
        ' 2x + y = 3, x + 3y = 5  ->  x = 0.8, y = 1.4
        Dim x = GaussAlgorithmen.OrdinaryGauss(New Double(,) {{2, 1}, {1, 3}}, New Double() {3, 5})
        ' Checked to 12 decimal places.
        Assert.Equal(0.8, x(0), 12)
        Assert.Equal(1.4, x(1), 12)
        ' A right-hand side one entry short of the 2 × 2 matrix gives Nothing.
        Assert.Null(GaussAlgorithmen.OrdinaryGauss(New Double(,) {{2, 1}, {1, 3}}, New Double() {3}))
    End Sub

    <Fact>
    Public Sub TriDiagonalMatrixKeepsBoundsAtZero()
        ' Unknowns 1..3 of [2 -1 0; -1 2 -1; 0 -1 2] x = [1 0 1] are all 1.
        Dim x = GaussAlgorithmen.TriDiagonalMatrix(New Double() {99, 2, 2, 2, 99}, New Double() {99, 1, 0, 1, 99})
        ' The 99s at both ends lie outside unknowns 1 to 3, and the solution must stay 0 there.
        Assert.Equal(0.0, x(0))
        Assert.Equal(0.0, x(4))
        For i = 1 To 3
            Assert.Equal(1.0, x(i), 12)
        Next
    End Sub

    <Fact>
    Public Sub GaussAsObjectSolvesWhatItHolds()
        Dim g As New GaussAlgorithmen.GaussAsObject(1)
        g.KoMatrix = New Double(,) {{4, -2}, {1, 1}}
        g.ResultVek = New Double() {2, 3}
        ' 4x - 2y = 2, x + y = 3  ->  x = 4/3, y = 5/3
        Dim x = g.SolveVek
        Assert.Equal(4.0 / 3.0, x(0), 12)
        Assert.Equal(5.0 / 3.0, x(1), 12)
    End Sub

End Class
