Imports RoboCop_RoboCopy

Public Class JobTests
    ''' <summary>The lines of job script n, as the program wrote it beside its folder.</summary>
    Private Function Script(n As Integer) As String()
        ' Job n is read from RoboCopRoboCopy_JOB_n.bat in the folder of the program's assembly, so
        ' job 2 is RoboCopRoboCopy_JOB_2.bat.
        Return IO.File.ReadAllLines(IO.Path.GetDirectoryName(GetType(Main).Assembly.Location) & "\RoboCopRoboCopy_JOB_" & n & ".bat")
    End Function

    <Fact>
    Sub BuildScriptAsksForMissingFoldersThenWritesTheJobAndNoTakesItsNumberBack()
        UI.Run(Sub()
                   UI.Fresh()
                   ' NewFolder names each folder after the count of folders already in the working
                   ' folder, so the two calls give two distinct empty folders.
                   Dim source = UI.NewFolder(), dest = UI.NewFolder()
                   Dim m = MainForm()
                   m.Show()
                   m.FBDSource.SelectedPath = source
                   UI.Reply("OK")
                   ' With no source chosen yet, the button opens the source browser; the preset
                   ' path plus the queued OK selects it, and the destination stays unset.
                   m.btnStartobocopy.PerformClick()
                   Assert.Equal(source, strSource)
                   Assert.False(boolDest)
                   m.FBDDestination.SelectedPath = dest
                   UI.Reply("OK")
                   m.btnStartobocopy.PerformClick()
                   Assert.Equal(dest, strDest)
                   ' Each pass declines to run with No. Both passes are then read from job 0,
                   ' which shows a declined job gives its number back.
                   For Each retries In {"3", "4"}
                       m.cmbRetries.SelectedItem = retries
                       UI.Reply("No")
                       m.btnStartobocopy.PerformClick()
                       Dim command = "Robocopy.exe """ & source & """ """ & dest & """ /MIR /XO /E /V /r:" & retries & " /w:5 /ETA"
                       ' Trim strips a byte-order mark and stray carriage returns, so the
                       ' comparison does not depend on encoding or line endings.
                       Assert.Equal({"", "@echo off", "mode con lines=11 cols=115", "title=RoboCop RoboCopy - Job: 0 : " & command, "color 0A",
                                     "pushd ""%~dp0""", "cls", "REM ************ Built by RoboCopRoboCopy.exe **********", command, "popd",
                                     "set /p nulx=------------------------------------------------------------------------------"},
                                    Script(0).Select(Function(l) l.Trim(ChrW(&HFEFF), vbCr(0))))
                   Next
                   ' Each browser opened once, and one run question was asked per pass of the
                   ' loop.
                   Assert.Equal(2, UI.Dialogs.Where(Function(d) d.StartsWith("Browse For Folder")).Count())
                   Assert.Equal(2, UI.Dialogs.Where(Function(d) d.StartsWith("Run the Script?")).Count())
               End Sub)
    End Sub

    <Fact>
    Sub CalculateRoboPutsTheOptionsInOrderQuotesTheFoldersAndKeepsTheCommandOnABadName()
        UI.Run(Sub()
                   UI.Fresh()
                   Dim m = MainForm()
                   m.Show()
                   ' A % in a batch file must be doubled to stay literal, so "Sales 100%" is
                   ' expected in the script as "Sales 100%%".
                   strSource = "/data/Sales 100%" : strDest = "/backup"
                   m.chkMir.Checked = False : m.chkV.Checked = False : m.chkETA.Checked = False
                   m.chkMon.Checked = True : m.cmbMon.SelectedItem = "3"
                   m.chkMot.Checked = True : m.cmbMot.SelectedItem = "40"
                   m.cmbRetries.SelectedItem = "2" : m.cmbWaitmins.SelectedItem = "9"
                   m.CalculateRobo() : m.RunRobo()
                   ' With MIR, V and ETA cleared, only the remaining options are expected, in the
                   ' fixed order /XO /E /MON /MOT /r /w.
                   Dim command = "Robocopy.exe ""/data/Sales 100%%"" ""/backup"" /XO /E /MON:3 /MOT:40 /r:2 /w:9"
                   ' Index 8 is the command line in the script layout shown in the previous test.
                   Assert.Equal(command, Script(0)(8))
                   m.chkMir.Checked = True
                   ' Checking MIR is expected to clear XO and E, which is why the next command
                   ' carries /MIR alone.
                   Assert.False(m.chkxo.Checked Or m.chkE.Checked)
                   ' a drive root's backslash must not escape its closing quote
                   strSource = "C:\"
                   m.CalculateRobo() : m.RunRobo()
                   ' The source C:\ is written as "C:\\", so the quote that follows is not
                   ' escaped.
                   command = "Robocopy.exe ""C:\\"" ""/backup"" /MIR /MON:3 /MOT:40 /r:2 /w:9"
                   Assert.Equal(command, Script(1)(8))
                   ' The NUL character makes the folder name invalid. OK answers the error box.
                   strSource = "/data/bad" & Chr(0)
                   UI.Reply("OK")
                   m.CalculateRobo() : m.RunRobo()
                   Assert.StartsWith("There has been an Error: There was an Internal error." & vbCrLf & "Error: The folder name contains characters that are not allowed", UI.Dialogs.Last())
                   ' Each RunRobo call takes the next job number (0, 1, 2), and job 2 still holds
                   ' the last good command from the drive-root case.
                   Assert.Equal(command, Script(2)(8))
               End Sub)
    End Sub

    <Fact>
    Sub BuildScriptYesRunsTheJobAndWatchesTheDestinationFill()
        UI.Run(Sub()
                   UI.Fresh()
                   ' Four files of 3 MiB each give the copy enough time for the speed and ETA
                   ' timers to tick.
                   Dim source = UI.NewFolder(4, 3 * 1024 * 1024), dest = UI.NewFolder()
                   Dim m = MainForm()
                   m.Show()
                   ' RunJob picks both folders, answers Yes to running, and waits until the
                   ' destination holds as many files as the source.
                   UI.RunJob(m, source, dest)
                   ' If the wait fails, the percentage label's text becomes the failure message.
                   Assert.True(UI.WaitFor(Function() m.lblTimeKbps.Text.StartsWith("Average: ")), m.lblDifPercentage.Text)
                   Assert.Matches("^Average: [0-9]+\.[0-9]{2} MB/s$", m.lblTimeKbps.Text)
                   Assert.Equal("100.00%", m.lblDifPercentage.Text)
                   Assert.Equal(100, m.PBTotal.Value)
                   ' Each file list line ends with " | " and the full destination path.
                   Assert.Contains(UI.Forms().FileList.lstFiles.Items.Cast(Of String), Function(line) line.EndsWith(" | " & IO.Path.Combine(dest, "file1.bin")))
                   ' Both timers must have stopped once the copy reached 100 %.
                   Assert.False(m.TimerKbps.Enabled Or m.TimerEta.Enabled)
               End Sub)
    End Sub

    <Fact>
    Sub LinksSwitchBetweenTwoJobs()
        UI.Run(Sub()
                   UI.Fresh()
                   ' The folders are made one after another, so the counts in their names keep
                   ' them distinct.
                   Dim source1 = UI.NewFolder(1, 1024), dest1 = UI.NewFolder(), source2 = UI.NewFolder(2, 1024), dest2 = UI.NewFolder()
                   Dim m = MainForm()
                   m.Show()
                   UI.RunJob(m, source1, dest1)
                   Assert.False(m.lnk1.Visible)
                   UI.RunJob(m, source2, dest2)
                   ' A link appears for each job once there are two, and not for a third job that
                   ' does not exist.
                   Assert.True(m.lnk1.Visible And m.lnk2.Visible And Not m.lnk3.Visible)
                   UI.ClickLink(m.lnk1)
                   ' Clicking a job's link restores its folders into the labels and the title,
                   ' which joins them with "  --  ".
                   Assert.Equal({source1, dest1, "RoboCop RoboCopy  " & source1 & "  --  " & dest1}, {m.lblSource.Text, m.lblDestination.Text, m.Text})
                   UI.ClickLink(m.lnk2)
                   ' The second link also sets the module's folder variables, not just the labels.
                   Assert.Equal({source2, dest2}, {strSource, strDest})
                   ' No dialog recorded while switching may contain that marker text.
                   Assert.Empty(UI.Dialogs.Where(Function(d) d.Contains("3rr0r")))
               End Sub)
    End Sub

    <Fact>
    Sub DockButtonsExplainThemselvesWithoutJobsAndMoveTheJobWindowsWithOne()
        UI.Run(Sub()
                   UI.Fresh()
                   Dim m = MainForm()
                   m.Show()
                   m.btnUnDock.PerformClick()
                   m.btnDock.PerformClick()
                   ' Without jobs, each button explains itself in a box that the UI timer closes
                   ' with OK.
                   Assert.Equal({"Undock Scripts: Click here to undock the running Robocop Robocopy scripts when they are active.",
                                 "Redock Scripts: Click here to redock the running Robocop Robocopy scripts when they are active and have been undocked."},
                                UI.Dialogs)
                   UI.RunJob(m, UI.NewFolder(1, 1024), UI.NewFolder())
                   ' Dialogs is cleared, so only the two clicks after a job are checked.
                   UI.Dialogs.Clear()
                   m.btnUnDock.PerformClick()
                   m.btnDock.PerformClick()
                   Assert.Empty(UI.Dialogs)
               End Sub)
    End Sub
End Class
