Imports RoboCop_RoboCopy

''' <summary>
''' Each test drives a fresh Main form on the UI thread and checks the labels it fills from the
''' folders it creates.
''' </summary>
Public Class FolderTests
    <Fact>
    Sub ClickingSourceLabelPicksTheFolderAndSizesItWithItsSubfolders()
        UI.Run(Sub()
                   UI.Fresh()
                   Dim source = UI.NewFolder(2, 1024 * 1024)
                   IO.Directory.CreateDirectory(IO.Path.Combine(source, "a", "b"))
                   IO.File.WriteAllBytes(IO.Path.Combine(source, "a", "b", "deep.bin"), New Byte(512 * 1024 - 1) {})
                   Dim m = MainForm()
                   m.Show()
                   UI.Pick(m.FBDSource, source, Sub() UI.Click(m.lblSource))
                   Assert.Equal(source, m.lblSource.Text)
                   Assert.True(UI.WaitFor(Function() Not m.picLoadcirc.Visible))
                   ' 2560 KB is the root files' 2048 KB plus the 512 KB of deep.bin two levels
                   ' down, so the subfolders must be counted. 2560 / 1024 gives 2.50 MB, and 2.50
                   ' / 1024 gives 0.0024 GB.
                   Assert.Equal("2560 KB   2.50 MB   0.0024 GB", m.lblDirSize1.Text)
               End Sub)
    End Sub

    <Fact>
    Sub PickingTheDestinationShowsSizeDifferencePercentageAndProgress()
        UI.Run(Sub()
                   UI.Fresh()
                   Dim source = UI.NewFolder(4, 256 * 1024), dest = UI.NewFolder(1, 128 * 1024)
                   IO.Directory.CreateDirectory(IO.Path.Combine(dest, "a", "b"))
                   IO.File.WriteAllBytes(IO.Path.Combine(dest, "a", "b", "deep.bin"), New Byte(128 * 1024 - 1) {})
                   Dim m = MainForm()
                   m.Show()
                   UI.Pick(m.FBDSource, source, Sub() UI.Click(m.picSource))
                   ' The source size must be in place first. With decDir1 still 0, the destination
                   ' completion divides by zero and only sets boolDestFail.
                   Assert.True(UI.WaitFor(Function() Not m.picLoadcirc.Visible))
                   UI.Pick(m.FBDDestination, dest, Sub() UI.Click(m.picDest))
                   Assert.Equal(dest, m.lblDestination.Text)
                   ' The destination holds 128 KB at the root and 128 KB in a/b, 256 KB in all.
                   ' The source holds 1024 KB, so 256 / 1024 shows as 25.00%.
                   Assert.True(UI.WaitFor(Function() m.lblDifPercentage.Text = "25.00%"))
                   Assert.Equal("256 KB   0.25 MB   0.0002 GB", m.lblDirSize2.Text)
                   ' The gap is 1024 − 256 = 768 KB and 1.00 − 0.25 = 0.75 MB. In GB it is 0.00098
                   ' − 0.00024, shown as 0.0007.
                   Assert.Equal("768 KB   0.75 MB   0.0007 GB", m.lblDirDiff.Text)
                   ' StepPB receives the rounded percentage, 25.
                   Assert.Equal(25, m.PBTotal.Value)
               End Sub)
    End Sub

    <Fact>
    Sub TypedFolderIsTakenAndAMissingOneIsRefused()
        UI.Run(Sub()
                   UI.Fresh()
                   Dim source = UI.NewFolder(1, 2048)
                   Dim m = MainForm()
                   m.Show()
                   UI.Reply("OK", source)
                   m.EnterSourceURLToolStripMenuItem.PerformClick()
                   Assert.Equal(source, m.lblSource.Text)
                   ' A 2048 byte file rounds to 2 KB.
                   Assert.True(UI.WaitFor(Function() m.lblDirSize1.Text.StartsWith("2 KB ")))
                   UI.Reply("OK", source & "-missing")
                   m.EnterDestinationURLToolStripMenuItem.PerformClick()
                   Assert.Contains("Error - Could not find the Directory: Dir: " & source & "-missing" & vbCrLf & "Could not be located.", UI.Dialogs)
                   ' A refused destination leaves strDest as Nothing, so no percentages are
                   ' computed.
                   Assert.Null(strDest)
               End Sub)
    End Sub

    <Fact>
    Sub SourceIniWrittenByTheRightClickMenuIsTakenOverAndDeleted()
        UI.Run(Sub()
                   UI.Fresh()
                   Dim source = UI.NewFolder(1, 4096), dest = UI.NewFolder()
                   Dim m = MainForm()
                   m.Show()
                   IO.File.WriteAllText("c:\temp\RoboCopRoboCopy\source.ini", "SOURCE=" & source & vbCrLf)
                   IO.File.WriteAllText("c:\temp\RoboCopRoboCopy\dest.ini", "DEST=" & dest & vbCrLf)
                   ' TimerRC takes source.ini first when both files exist. The destination comes
                   ' on a later tick, hence the longer wait.
                   Assert.True(UI.WaitFor(Function() m.lblSource.Text = source AndAlso m.lblDestination.Text = dest, 10))
                   Assert.True(UI.WaitFor(Function() m.lblDirSize1.Text.StartsWith("4 KB ")))
                   Assert.False(IO.File.Exists("c:\temp\RoboCopRoboCopy\source.ini") Or IO.File.Exists("c:\temp\RoboCopRoboCopy\dest.ini"))
               End Sub)
    End Sub

    <Fact>
    Sub GetSourceAndGetDestTakeTheLastFieldAndLeaveAllAsItWasWithoutTheirIni()
        UI.Run(Sub()
                   UI.Fresh()
                   Dim m = MainForm()
                   IO.File.WriteAllText("c:\temp\RoboCopRoboCopy\source.ini", "SOURCE=/first=/last" & vbCrLf)
                   m.GetSource()
                   ' With the value "/first=/last", only the text after the last '=' is kept.
                   Assert.Equal("/last", strSource)
                   Assert.False(IO.File.Exists("c:\temp\RoboCopRoboCopy\source.ini"))
                   ' The ini files are gone now, so these calls must leave strSource as it was and
                   ' strDest unset.
                   m.GetSource()
                   m.GetDest()
                   Assert.Equal("/last", strSource)
                   Assert.Null(strDest)
               End Sub)
    End Sub
End Class
