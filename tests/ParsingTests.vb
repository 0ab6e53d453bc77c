''' <summary>
''' Checks the parsing helpers: numbers are read with a comma or a point as decimal mark and with
''' surrounding blanks, an empty or Nothing text gives zero or an empty string, and CastKled turns
''' each grid text it is given back into its KLED value.
''' </summary>
Public Class ParsingTests

    <Fact>
    Public Sub NumbersTakeEitherDecimalMark()
        Assert.Equal(12.5, ParseDbl("12,5"))
        Assert.Equal(12.5, ParseDbl(" 12.5 "))
        Assert.Equal(0.0, ParseDbl(""))
        Assert.Equal(0.0, ParseDbl(Nothing))
        Assert.Equal(3.25!, Parsing.ParseSng("3,25"))
        Assert.Equal("", Parsing.ParseStr(Nothing))
    End Sub

    <Fact>
    Public Sub CastKledReadsBackTheGridTexts()
        Dim kled = Function(t As String) Parsing.CastKled(t, "st", "la", "mi", "ku", "sk", "ver")
        Assert.Equal(Enums.KLED.staendig, kled("st"))
        Assert.Equal(Enums.KLED.lang, kled("la"))
        Assert.Equal(Enums.KLED.mittel, kled("mi"))
        Assert.Equal(Enums.KLED.kurz, kled("ku"))
        Assert.Equal(Enums.KLED.sehr_kurz, kled("sk"))
        ' The sixth text handed to CastKled reads back as mittel, not as a class of its own, and
        ' Nothing gives staendig.
        Assert.Equal(Enums.KLED.mittel, kled("ver"))
        Assert.Equal(Enums.KLED.staendig, kled(Nothing))
    End Sub

End Class
