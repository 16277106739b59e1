''' <summary>
''' Places a shell script named explorer.exe at the front of PATH, so the home-page button's process
''' start runs it instead. The script saves its arguments to a file, and the test reads that file
''' back to check the site address passed.
''' </summary>
Public Class HomePageTests
    <Fact>
    Public Sub HomePageStartsExplorerWithTheSite()
        Dim dir = NewFolder()
        Dim record = IO.Path.Combine(dir, "args")
        Dim recorder = IO.Path.Combine(dir, "explorer.exe")
        ' The script writes to a temporary file and then moves it, so the existence poll below
        ' never reads a half-written file.
        IO.File.WriteAllText(recorder, "#!/bin/sh" & vbLf & "echo ""$*"" > ""$0.tmp"" && mv ""$0.tmp"" """ & record & """" & vbLf)
        Process.Start("chmod", "+x """ & recorder & """").WaitForExit()
        Dim path = Environment.GetEnvironmentVariable("PATH")
        Environment.SetEnvironmentVariable("PATH", dir & IO.Path.PathSeparator & path)
        Try
            Using f = Open()
                f.Button4.PerformClick()
            End Using
            Dim waited = Stopwatch.StartNew()
            ' The started process runs apart from the click, so the test waits for it for up to
            ' ten seconds.
            While Not IO.File.Exists(record) AndAlso waited.Elapsed.TotalSeconds < 10
                Threading.Thread.Sleep(50)
            End While
            Assert.Equal("http://www.sampletools.example", IO.File.ReadAllText(record).Trim())
        Finally
            ' PATH is restored and the folder deleted even when the assertion fails.
            Environment.SetEnvironmentVariable("PATH", path)
            IO.Directory.Delete(dir, True)
        End Try
    End Sub
End Class
