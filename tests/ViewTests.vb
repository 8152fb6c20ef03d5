Imports RoboCop_RoboCopy

Public Class ViewTests
    <Fact>
    Sub UpDownButtonFoldsTheOptionsIntoACompactViewAndBack()
        UI.Run(Sub()
                   UI.Fresh()
                   Dim m = MainForm()
                   m.Show()
                   strSource = "/data" : strDest = "/backup"
                   m.btnOptionsUpDw.PerformClick()
                   ' Folding puts both folders in the title and hides the option groups.
                   Assert.Equal("RoboCop RoboCopy  /data  --  /backup", m.Text)
                   Assert.False(m.BGMainOptions.Visible Or m.GBMainTOP.Visible)
                   ' The folded view keeps the width and sets the height to 120, with a minimum of
                   ' 155 × 118.
                   Assert.Equal({New Size(155, 118), New Size(m.Width, 120)}, {m.MinimumSize, m.Size})
                   ' The width is changed first, so the test shows that unfolding restores the
                   ' full 540 × 444 and does not keep 300.
                   m.Width = 300
                   m.btnOptionsUpDw.PerformClick()
                   Assert.Equal("RoboCop RoboCopy", m.Text)
                   Assert.True(m.BGMainOptions.Visible And m.GBMainTOP.Visible)
                   Assert.Equal({New Size(540, 444), New Size(540, 444)}, {m.MinimumSize, m.Size})
               End Sub)
    End Sub

    <Fact>
    Sub FileListShowsEachNewFileAndOpensItOrItsFolder()
        UI.Run(Sub()
                   UI.Fresh()
                   Dim source = UI.NewFolder(1, 4096), dest = UI.NewFolder()
                   Dim m = MainForm()
                   m.Show()
                   ' Pick presets the path and queues OK before calling the select method that
                   ' opens the browser.
                   UI.Pick(m.FBDSource, source, AddressOf m.SelectSourceDirectory)
                   UI.Pick(m.FBDDestination, dest, AddressOf m.SelectDestinationDirectory)
                   m.btnFileLister.PerformClick()
                   Dim list = UI.Forms().FileList
                   Assert.True(list.Visible)
                   Dim copied = IO.Path.Combine(dest, "copied.txt")
                   ' A file that appears in the destination must show up in the list as "... |
                   ' path".
                   IO.File.WriteAllText(copied, "x")
                   Assert.True(UI.WaitFor(Function() list.lstFiles.Items.Count = 1))
                   Assert.Matches("^.+ \| " & Text.RegularExpressions.Regex.Escape(copied) & "$", list.lstFiles.Items(0).ToString())
                   ' The list's percentage must mirror the main form's label once it is set.
                   Assert.True(UI.WaitFor(Function() list.lblFileListPerc.Text = m.lblDifPercentage.Text And m.lblDifPercentage.Text <> ""))
                   list.TurnOffToolStripMenuItem.PerformClick()
                   Assert.False(boolFilelistautoscrool)
                   list.OnToolStripMenuItem.PerformClick()
                   Assert.True(boolFilelistautoscrool)
                   ' Open File with nothing selected is expected to open nothing, so explorer.log
                   ' ends with exactly two lines.
                   list.OpenFileToolStripMenuItem.PerformClick()
                   list.lstFiles.SelectedIndex = 0
                   list.OpenFileToolStripMenuItem.PerformClick()
                   Assert.True(UI.Opened(copied))
                   list.OpenDirectoryToolStripMenuItem.PerformClick()
                   ' The folder is handed over with a trailing "/".
                   Assert.True(UI.Opened(dest & "/"))
                   Assert.Equal(2, IO.File.ReadAllLines(UI.Explorer).Length)
               End Sub)
    End Sub
End Class
