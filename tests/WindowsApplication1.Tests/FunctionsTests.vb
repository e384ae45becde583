Imports System.IO
Imports ICSharpCode.SharpZipLib.Zip

Public Class FunctionsTests

    <Fact>
    Public Sub CompressedContentsAreAZipOfTheFile()
        Dim file = Path.Combine(NewHome(), "tasks.xml")
        IO.File.WriteAllText(file, "<tasks>Aufträge</tasks>")
        ' The test expects a FILE.zip written beside the file, holding its text, umlaut intact, as
        ' one entry named data.xml.
        Functions.fileGetContentsCompressed(file)
        Using zip As New ZipFile(file & ".zip")
            Assert.Equal("<tasks>Aufträge</tasks>", New StreamReader(zip.GetInputStream(zip.GetEntry("data.xml"))).ReadToEnd())
        End Using
    End Sub

    <Fact>
    Public Sub LoggerWritesTimeLevelAndMessageToTheHomeFolder()
        Dim home = NewHome()
        ' Deleting the new home folder shows that log creates the folder again before appending.
        Directory.Delete(home)
        Logger.log(Logger.LogLevel.SyncLog, "hochgeladen")
        Dim line = IO.File.ReadAllText(Path.Combine(home, "log.txt"))
        Assert.EndsWith(" SyncLog hochgeladen" & Environment.NewLine, line)
        ' Everything before the level must parse as a date under the invariant culture that
        ' NewHome sets.
        Assert.True(Date.TryParse(line.Substring(0, line.IndexOf(" Sync")), Nothing))
    End Sub
End Class
