''' <summary>
''' Checks INIDatei on a temp file that each test rewrites first: lookups must respect section
''' bounds, key case and trimming, and writes must touch only the line concerned.
''' </summary>
Public Class INIDateiTests
    Private ReadOnly sDatei As String = Path.GetTempFileName()

    <Fact>
    Public Sub WertLesen_ReadsTheKeyOfTheNamedSectionElseTheDefault()
        ' Update sits in both sections, so a correct answer for each shows the search stops at the
        ' next header; the padded, lower-case key tests trimming and case.
        File.WriteAllLines(sDatei, {"[Folder]", "Update=in Folder", "[Option]", " update = True "})
        Dim oIniDatei As New INIDatei(sDatei)
        Assert.Equal("True", oIniDatei.WertLesen("Option", "Update", "", 1024))
        Assert.Equal("in Folder", oIniDatei.WertLesen("folder", "Update", "", 1024))
        Assert.Equal("False", oIniDatei.WertLesen("Option", "Panel", "False", 1024))
        Assert.Equal("False", oIniDatei.WertLesen("RestoreFile", "Update", "False", 1024))
        Assert.Equal("x", New INIDatei(sDatei & ".missing").WertLesen("Option", "Update", "x", 1024))
    End Sub

    <Fact>
    Public Sub WertSchreiben_ReplacesOrAddsTheKeyAndKeepsOtherLines()
        File.WriteAllLines(sDatei, {"; comment", "[Folder]", "FMGSFolder=old", "", "[Option]", "Update=False"})
        Dim oIniDatei As New INIDatei(sDatei)
        oIniDatei.WertSchreiben("Folder", "FMGSFolder", "new")
        oIniDatei.WertSchreiben("Option", "Panel", "True")
        oIniDatei.WertSchreiben("RestoreFile", "Starter", "True")
        ' Panel goes directly under [Option], above Update, the absent RestoreFile section is
        ' appended last, and the comment and blank lines stay.
        Assert.Equal({"; comment", "[Folder]", "FMGSFolder=new", "", "[Option]", "Panel=True", "Update=False", "[RestoreFile]", "Starter=True"},
                     File.ReadAllLines(sDatei))
    End Sub
End Class
