Imports System.IO

Public Class SprachdatenTests

    <Fact>
    Public Sub EveryLanguageFillsEveryText()
        Dim dir As String = AppDomain.CurrentDomain.BaseDirectory
        Do Until Directory.Exists(Path.Combine(dir, "src", "userdata"))
            dir = Path.GetDirectoryName(dir.TrimEnd(Path.DirectorySeparatorChar))
        Loop
        For Each key In {"german", "english", "french", "italian", "polish", "spanish"}
            Dim texte As New Sprachdaten(key, Path.Combine(dir, "src", "userdata"))
            Assert.Equal(key, texte.Sprache)
            For Each p In GetType(Sprachdaten).GetProperties()
                Assert.False(String.IsNullOrWhiteSpace(CStr(p.GetValue(texte))), key & ": " & p.Name)
            Next
        Next
    End Sub

End Class
