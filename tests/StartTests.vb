Imports RoboCop_RoboCopy

Public Class StartTests
    <Fact>
    Sub MainOpensWithItsVersionAndEmptyStatusLabels()
        UI.Run(Sub()
                   UI.Fresh()
                   Dim m = MainForm()
                   m.Show()
                   ' The group box shows the program's assembly version, which UI.Start made the
                   ' application's own.
                   Assert.Equal("Version " & GetType(Main).Assembly.GetName().Version.ToString(), m.GBMain.Text)
                   ' Every status label starts empty before any job.
                   For Each label In {m.lblFileName, m.lblDifPercentage, m.lblDirDiff, m.lblTimeKbps, m.lblEta}
                       Assert.Equal("", label.Text)
                   Next
                   ' RoboRC.bat, beside the program, leaves its PID where ReaderPID looks for it
                   Dim folder = IO.Path.GetDirectoryName(GetType(Main).Assembly.Location)
                   Dim lines = IO.File.ReadAllLines(folder & "\RoboRC.bat")
                   Dim pidLines = lines.Where(Function(l) l.ToLower().Contains("pid.ini"))
                   ' ToLower makes the search case-insensitive. All four lines that touch pid.ini
                   ' must use the same full path that ReaderPID reads.
                   Assert.Equal(4, pidLines.Count())
                   Assert.All(pidLines, Sub(l) Assert.Contains("c:\temp\RoboCopRoboCopy\pid.ini", l))
                   ' and starts the program from there, not from the shared c:\temp
                   Assert.Equal(2, lines.Where(Function(l) l.Contains("(""" & folder & "\RoboCopRoboCopy.exe"" -")).Count())
               End Sub)
    End Sub

    <Fact>
    Sub StartWithDashSEndsTheProcessNamedInPidIni()
        Dim folder = UI.NewFolder(1, 1024), run = UI.NewFolder()
        For i = 1 To 40 ' each folder scanned updates the size label from the worker
            IO.Directory.CreateDirectory(IO.Path.Combine(folder, "sub" & i))
        Next
        ' Combine keeps the Windows-style name as a folder under run, and run is the program's
        ' working folder, so pid.ini is read from there.
        IO.Directory.CreateDirectory(IO.Path.Combine(run, "c:\temp\RoboCopRoboCopy"))
        ' A sleeping process supplies a real id that the program can end.
        Dim launcher = Process.Start("sleep", "60")
        IO.File.WriteAllText(IO.Path.Combine(run, "c:\temp\RoboCopRoboCopy\pid.ini"), "PID=" & launcher.Id & vbCrLf)
        ' -s with the folder starts the mode that ends the process named in pid.ini.
        ' UseShellExecute is off so that the working folder applies.
        Dim program = Process.Start(New ProcessStartInfo("mono", """" & GetType(Main).Assembly.Location & """ -s """ & folder & """") With {
                                        .WorkingDirectory = run, .UseShellExecute = False})
        Try
            ' The sleeping process must end well before its 60 seconds run out.
            Assert.True(launcher.WaitForExit(30000))
            Assert.False(program.WaitForExit(3000)) ' sizing the folder must not end it
        Finally
            ' Both processes are ended even when an assertion fails, so none outlive the test.
            If Not launcher.HasExited Then launcher.Kill()
            program.Kill()
        End Try
    End Sub

    <Fact>
    Sub KillWorkerEndsTheLastPidOfPidIniAndNothingWithoutIt()
        UI.Run(Sub()
                   UI.Fresh()
                   Dim m = MainForm()
                   ' With no pid.ini, the worker must finish, end nothing and show no dialog.
                   IO.File.Delete("c:\temp\RoboCopRoboCopy\pid.ini")
                   m.BWKillPID.RunWorkerAsync()
                   Assert.True(UI.WaitFor(Function() Not m.BWKillPID.IsBusy))
                   Dim launcher = Process.Start("sleep", "60")
                   ' "PID=1=<id>" tests that the last value after '=' is taken as the id.
                   IO.File.WriteAllText("c:\temp\RoboCopRoboCopy\pid.ini", "PID=1=" & launcher.Id & vbCrLf)
                   m.BWKillPID.RunWorkerAsync()
                   Assert.True(launcher.WaitForExit(10000))
                   ' The file is removed so later tests start without a pid.ini.
                   IO.File.Delete("c:\temp\RoboCopRoboCopy\pid.ini")
                   Assert.Empty(UI.Dialogs)
               End Sub)
    End Sub

    <Fact>
    Sub ClosingDeletesTheJobScriptsAndAsksFirstWhileAJobRuns()
        UI.Run(Sub()
                   UI.Fresh()
                   Dim m = MainForm()
                   m.Show()
                   UI.RunJob(m, UI.NewFolder(1, 1024), UI.NewFolder())
                   Dim script = IO.Path.GetDirectoryName(GetType(Main).Assembly.Location) & "\RoboCopRoboCopy_JOB_0.bat"
                   Assert.True(UI.WaitFor(Function() m.lblTimeKbps.Text.StartsWith("Average: ")))
                   m.Close()
                   ' Closing after a finished job deletes its script and disposes the form.
                   Assert.False(IO.File.Exists(script))
                   Assert.True(m.IsDisposed)
                   ' a job still running: its process stands in the first job slot
                   m = MainForm()
                   m.Show()
                   Dim running = Process.Start("sleep", "60")
                   Dim flags = Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance
                   CType(GetType(Main).GetField("proc", flags).GetValue(m), Process())(0) = running
                   ' The private count intP is set to 1 alongside the filled slot.
                   GetType(Main).GetField("intP", flags).SetValue(m, 1)
                   UI.Dialogs.Clear()
                   ' No refuses to undock, so closing is cancelled and the form stays visible.
                   UI.Reply("No")
                   m.Close()
                   ' The sleep process is ended before the assertions, so a failure does not leave
                   ' it running.
                   running.Kill()
                   Assert.Equal("Robocopy Active - Undock?: Robocopy Active." & vbCrLf & "Would you like to undock the current running script and close?", UI.Dialogs.Single())
                   Assert.True(m.Visible)
               End Sub)
    End Sub

    <Fact>
    Sub ElapsedTimeNeedsBothTimesAndClearsThem()
        ' With no start time, ElapsedTime reports False.
        start_Time = Nothing : stop_Time = Now
        Assert.False(ElapsedTime())
        ' Starts and stops 2.5 seconds apart, which must give "2.500000" (six decimals), after
        ' which both times are cleared.
        start_Time = #1/1/2026 10:00:00 AM# : stop_Time = start_Time.AddSeconds(2.5)
        Assert.True(ElapsedTime())
        Assert.Equal("2.500000", strElapsedTime)
        Assert.True(start_Time = Nothing And stop_Time = Nothing)
    End Sub

    <Fact>
    Sub TimersStopOnlyAtExactly100Percent()
        UI.Run(Sub()
                   UI.Fresh()
                   Dim m = MainForm()
                   m.Show()
                   ' "100.00 %" with a space does not count as complete, so both timers keep
                   ' running while the ETA reads "0:0:0:00".
                   m.lblDifPercentage.Text = "100.00 %"
                   m.TimerEta.Start() : m.TimerFSW.Start()
                   Assert.True(UI.WaitFor(Function() m.lblEta.Text = "0:0:0:00"))
                   Assert.True(m.TimerEta.Enabled And m.TimerFSW.Enabled)
                   ' Only the exact text "100.00%" stops both timers and clears the ETA label.
                   m.lblDifPercentage.Text = "100.00%"
                   Assert.True(UI.WaitFor(Function() Not m.TimerEta.Enabled And Not m.TimerFSW.Enabled))
                   Assert.Equal("", m.lblEta.Text)
               End Sub)
    End Sub
End Class
