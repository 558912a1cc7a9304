''' <summary>The program started as a process, the way the README and its launcher start it.</summary>
Public Class ProgramProcessTests
    <Fact>
    Public Sub WithTheLauncherArgumentTheLoginWindowOpens()
        ' Starts IncomeTracker.exe through Mono with the "launcher" argument, so the program
        ' should go straight to its login window instead of looking for a launcher.
        Using program As Process = Mono(Path.Combine(Bin, "IncomeTracker.exe"), "launcher")
            Try
                ' Windows matches titles against a regular expression, so the anchors require the
                ' title to be exactly "Income Tracker Login"; WaitFor keeps checking for up to 30.
                Assert.True(WaitFor(Function() Windows("^Income Tracker Login$").Length > 0, 30), "no login window")
                Assert.False(program.HasExited)
            Finally
                ' Stopping in Finally ends the program even when an assertion above fails.
                [Stop](program)
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub WithoutTheArgumentTheLauncherBesideItIsStartedAndTheProgramEnds()
        ' A private copy of the program is used because the launcher started from it writes
        ' update.log into that folder.
        Dim folder As String = CopyOfProgram()
        ' update.exe is copied under the launcher's file name, so update.log appearing shows that
        ' the launcher was started.
        File.Copy(Path.Combine(Bin, "update.exe"), Path.Combine(folder, "Income Tracker Launcher.exe"))
        Using program As Process = Mono(Path.Combine(folder, "IncomeTracker.exe"), "")
            ' WaitForExit takes milliseconds, so the program has 30 seconds to end.
            Assert.True(program.WaitForExit(30000), "the program did not end")
        End Using
        ' This is checked only after the program has ended, because the launcher runs as a
        ' separate process and may write its log later.
        Assert.True(WaitFor(Function() File.Exists(Path.Combine(folder, "update.log")), 30), "the launcher was not started")
    End Sub

    <Fact>
    Public Sub ClickingTheUpdateLabelFetchesAndStartsTheUpdaterAndEnds()
        Dim folder As String = CopyOfProgram()
        ' The server offers ".9.9b", which differs from the program's version, so the update label
        ' should appear.
        Using server As Process = UpdateServer(".9.9b"), program As Process = Mono(Path.Combine(folder, "IncomeTracker.exe"), "launcher")
            Try
                Assert.True(WaitFor(Function() Windows("^Click here to update Income Tracker$").Length > 0, 30), "no update label")
                ' xdotool moves the pointer 5,5 into the first matching window and clicks mouse
                ' button 1.
                Process.Start("xdotool", "mousemove --window " & Windows("^Click here to update Income Tracker$")(0) & " 5 5 click 1").WaitForExit()
                Assert.True(program.WaitForExit(30000), "the program did not end")
                Assert.True(WaitFor(Function() File.Exists(Path.Combine(folder, "update.log")), 30), "the updater was not started")
                ' After the click, update.exe must be present in the copied folder.
                Assert.True(File.Exists(Path.Combine(folder, "update.exe")))
            Finally
                ' The server is stopped even when an assertion fails.
                [Stop](server)
                [Stop](program)
            End Try
        End Using
    End Sub
End Class
