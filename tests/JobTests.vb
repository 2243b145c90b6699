' One test a job. Copy and exit end with End, so each job runs on pt.exe as a process of its own,
' started by its compiler-written Main and clicked through xdotool; the tests of a class run one after another.
Public Class JobTests

    ''' <summary>
    ''' The program is started from the test's own output folder, and ptFolder is where the tests
    ''' look for the logfiles_ folders it creates.
    ''' </summary>
    Private Shared ReadOnly ptExe As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "pt.exe")
    Private Shared ReadOnly ptFolder As String = Path.GetDirectoryName(ptExe)

    <Fact>
    Public Sub StartShowsTheNewFolderBesideTheProgram()
        Using pt As Process = StartPt(Path.GetTempPath())
            Find("xFer2USB")
            Dim label As String = Xdo("getwindowname " & Find(".*logfiles_.*"))
            ' The program is killed before the assertion, so a mismatch cannot leave it running.
            pt.Kill()
            ' The expected label is ptFolder, then \logfiles_, today's date as MMddyy, an
            ' underscore and six digits. Regex.Escape keeps the backslashes and dots of the path
            ' literal.
            Assert.Matches("^" & Text.RegularExpressions.Regex.Escape(ptFolder & "\logfiles_" & Now.ToString("MMddyy") & "_") & "\d{6}$", label)
        End Using
    End Sub

    <Fact>
    Public Sub ExitApplicationEndsTheProgram()
        Using pt As Process = StartPt(Path.GetTempPath())
            Click("EXIT APPLICATION")
            Assert.True(pt.WaitForExit(20000))
        End Using
    End Sub

    ' A file already in the new folder can't be copied: the rest still are, and the transfer is reported as partial.
    <Theory>
    <InlineData(True, "")>
    <InlineData(False, "")>
    <InlineData(True, "cycles.csv")>
    <InlineData(True, "process.log")>
    Public Sub CopyTakesEveryFileOfTheLinePcAndEnds(withCycleFolder As Boolean, alreadyThere As String)
        ' A fresh random folder holds a mock file tree and is given to the program as its working
        ' directory.
        Dim drive As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
        Dim cycles As String = Path.Combine(drive, "C:", "_Files", "Excel", "WELSAVEX")
        Dim logs As String = Path.Combine(drive, "C:", "Program Files", "Contoso Coating Works", "Logfile")
        Directory.CreateDirectory(logs)
        File.WriteAllText(Path.Combine(logs, "process.log"), "line start")
        File.WriteAllText(Path.Combine(Path.GetDirectoryName(logs), "MVSdataLog.mdb"), "final data")
        If withCycleFolder Then
            Directory.CreateDirectory(cycles)
            File.WriteAllText(Path.Combine(cycles, "cycles.csv"), "1,182")
            File.WriteAllText(Path.Combine(cycles, "maintenance.csv"), "nozzle")
        End If
        Dim before As String() = Directory.GetDirectories(ptFolder, "logfiles_*")

        Using pt As Process = StartPt(drive)
            Try
                If alreadyThere <> "" Then
                    ' The folder named in the window's label is created ahead of the copy with one
                    ' clashing file, which forces the "Sorry!" path.
                    Dim label As String = Xdo("getwindowname " & Find(".*logfiles_.*"))
                    Dim folder As String = Directory.CreateDirectory(Path.Combine(ptFolder, label.Split("\"c).Last())).FullName
                    File.WriteAllText(Path.Combine(folder, alreadyThere), "earlier")
                End If
                Click("Copy files to specified location")
                Find(If(alreadyThere = "", "...success...", "Sorry!"))
                Click("OK")
                ' After a partial transfer, closing the message does not end the program, so exit
                ' is clicked.
                If alreadyThere <> "" Then Click("EXIT APPLICATION")
                Assert.True(pt.WaitForExit(20000))
            Finally
                If Not pt.HasExited Then pt.Kill() ' a failing step leaves it open
            End Try
        End Using

        Dim made As String = Directory.GetDirectories(ptFolder, "logfiles_*").Except(before).Single()
        ' The ordinal order puts the uppercase MVSdataLog.mdb before the lowercase names, matching
        ' the expected arrays.
        Dim copied = Directory.GetFiles(made).Select(AddressOf Path.GetFileName).OrderBy(Function(n) n, StringComparer.Ordinal)
        ' A pre-pasted file keeps its name, so the expected lists are the same whatever
        ' alreadyThere holds.
        Assert.Equal(If(withCycleFolder, {"MVSdataLog.mdb", "cycles.csv", "maintenance.csv", "process.log"}, {"MVSdataLog.mdb", "process.log"}), copied)
        Directory.Delete(made, True)
        Directory.Delete(drive, True)
    End Sub

    Private Function StartPt(workingDirectory As String) As Process
        Dim start As New ProcessStartInfo("mono", """" & ptExe & """") With {.UseShellExecute = False, .WorkingDirectory = workingDirectory}
        ' With MONO_IOMAP set to all, Mono maps the program's Windows-style paths and letter case
        ' onto this file system.
        start.EnvironmentVariables("MONO_IOMAP") = "all"
        Return Process.Start(start)
    End Function

    ' Under Mono each control is an X window named by its text.
    Private Shared Sub Click(text As String)
        ' The pointer moves 5 pixels into the found window and clicks the left button.
        Xdo("mousemove --window " & Find(text) & " 5 5 click 1")
    End Sub

    Private Shared Function Find(text As String) As String
        ' The text becomes an anchored regex, so dots in "...success..." match any character.
        ' --sync waits until a visible window matches.
        Return Xdo("search --sync --onlyvisible --name ""^" & text & "$""")
    End Function

    Private Shared Function Xdo(arguments As String) As String
        Using xdotool As Process = Process.Start(New ProcessStartInfo("xdotool", arguments) With {.UseShellExecute = False, .RedirectStandardOutput = True})
            ' Each xdotool call is capped at 20 seconds, and on failure the message names the
            ' command. Only the first output line, one window id, is returned.
            Assert.True(xdotool.WaitForExit(20000), "xdotool " & arguments)
            Return xdotool.StandardOutput.ReadLine()
        End Using
    End Function
End Class
