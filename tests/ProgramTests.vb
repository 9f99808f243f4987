Imports System.Threading

Public Class FirstStartTests
    <Fact>
    Sub FirstStartWritesTheDefaultSettingsFile()
        ' A fresh folder holds only the program and its System assemblies, so no GALTEVIO.DAT
        ' exists and the program starts as on its first run.
        Dim folder = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
        Directory.CreateDirectory(folder)
        For Each name In Directory.GetFiles(Application.StartupPath, "System.*.dll").Append(Path.Combine(Application.StartupPath, "GALTEVIO.exe"))
            File.Copy(name, Path.Combine(folder, Path.GetFileName(name)))
        Next
        Dim dat = Path.Combine(folder, "GALTEVIO.DAT")

        Using program = Process.Start(New ProcessStartInfo("mono", "GALTEVIO.exe") With {.WorkingDirectory = folder, .UseShellExecute = False})
            Dim watch = Stopwatch.StartNew()
            ' TIMOR is the last line of Defaults, so waiting for it lets the file be compared
            ' whole; the loop gives up after a minute.
            Do Until (File.Exists(dat) AndAlso File.ReadAllText(dat).Contains("TIMOR")) OrElse watch.ElapsedMilliseconds > 60000
                Thread.Sleep(100)
            Loop
            program.Kill()
        End Using

        Assert.Equal(Defaults, File.ReadAllLines(dat))
    End Sub
End Class

Public Class Module1Tests
    <Theory>
    <InlineData(0, 0, 0.0)>
    <InlineData(1, 0, 0.0)>
    <InlineData(0, 1, 0.5)>
    <InlineData(-1, 0, 1.0)>
    <InlineData(0, -1, 1.5)>
    <InlineData(1, 1, 0.25)>
    <InlineData(-1, 1, 0.75)>
    <InlineData(-1, -1, 1.25)>
    <InlineData(1, -1, 1.75)>
    Sub Atn2GivesTheAngleInEachQuadrantAndOnEachAxis(x As Double, y As Double, timesPi As Double)
        ' Expected angles run from 0 toward 2π counterclockwise from the positive x axis, so (-1,
        ' -1) gives 1.25π.
        Assert.Equal(timesPi * Math.PI, Atn2(x, y), 12)
    End Sub

    <Theory>
    <InlineData("090", True)>
    <InlineData("9a0", False)>
    <InlineData("-5", False)>
    <InlineData("", True)>
    Sub IsAllDigitPassesOnlyDigits(text As String, expected As Boolean)
        ' The empty string counts as all digits, and a minus sign fails like any other non-digit.
        Assert.Equal(expected, IsAllDigit(text))
    End Sub
End Class
