Imports RoboCop_RoboCopy

Public Class HelpTests
    ''' <summary>
    ''' Each constant must match a whole line of explorer.log, because UI.Opened compares the lines
    ''' of that file exactly.
    ''' </summary>
    Const Website = "http://vendor.example/"
    Const Forum = "http://vendor.example/app-and-development-forum.html#/20130104/robocop-robocopy-2204979/"

    <Fact>
    Sub HelpWindowExplainsTheOptionsAndItsMenusOpenLinksAboutAndUpdate()
        ' UI.Run runs the body on the message-loop thread that owns the default forms, and
        ' rethrows any assertion failure back on the test thread.
        UI.Run(Sub()
                   ' Fresh disposes the open forms and clears the default-form slots, so the Main
                   ' and OptionsHelp used below are new instances.
                   UI.Fresh()
                   Dim m = MainForm()
                   m.Show()
                   m.btnHelp.PerformClick()
                   Dim help = UI.Forms().OptionsHelp
                   Assert.True(help.Visible)
                   ' "E (" and "V (" carry the parenthesis because a bare letter would be found in
                   ' almost any help text, so the check would prove nothing.
                   For Each word In {"MIR", "XO", "E (", "V (", "ETA", "MON", "MOT", "Retries", "Wait", "Build Script", "progress bar"}
                       Assert.Contains(word, help.lblHelpDesc.Text)
                   Next
                   help.LaunchTheWebsiteToolStripMenuItem.PerformClick()
                   ' Opened polls explorer.log for up to 10 seconds until a line equals the
                   ' address.
                   Assert.True(UI.Opened(Website))
                   help.VisitHttpcybetorweeblycomaToolStripMenuItem.PerformClick()
                   Assert.True(UI.Opened(Forum))
                   ' The log is removed because the first menu item already wrote the same
                   ' address. Without this, the next Opened would pass even if the third item
                   ' opened nothing.
                   IO.File.Delete(UI.Explorer)
                   help.VistCybetorweeblycomToolStripMenuItem.PerformClick()
                   Assert.True(UI.Opened(Website))
                   help.CheckForAnUpdateToolStripMenuItem.PerformClick()
                   ' The update check form only has to become visible here; what it reports is
                   ' checked in the update test below.
                   Assert.True(UI.Forms().UpdateCheck.Visible)
                   help.AboutToolStripMenuItem.PerformClick()
                   Dim about = UI.Forms().AboutBox1
                   ' The title and version come from the assembly information that UI.Start swaps
                   ' in for the program's own assembly, not the test runner's.
                   Assert.Equal({"RoboCop RoboCopy", "Version 1.0.0.0"}, {about.lblTitle.Text, about.lblVersion.Text})
                   about.OKButton.PerformClick()
                   ' OK is expected to hide the About box.
                   Assert.False(about.Visible)
               End Sub)
    End Sub

    <Fact>
    Sub RightClickOptionsAreUninstalledAndInstalledAgain()
        UI.Run(Sub()
                   UI.Fresh()
                   Const Key = "HKEY_CLASSES_ROOT\Folder\shell\RoboCop RoboCopy Source\command"
                   ' Passing False makes the delete succeed quietly when the key is already
                   ' absent, so ReadRegSettings always starts from a missing key.
                   Microsoft.Win32.Registry.ClassesRoot.DeleteSubKeyTree("Folder\shell\RoboCop RoboCopy Source", False)
                   Assert.True(ReadRegSettings())
                   ' the command runs RoboRC.bat from the program's folder, not from the shared c:\temp
                   Dim folder = IO.Path.GetDirectoryName(GetType(Main).Assembly.Location)
                   ' The default value of the command key must hold the quoted batch path, then
                   ' the argument 1, then "%1".
                   Assert.Equal("""" & folder & "\RoboRC.bat"" 1 ""%1""", Microsoft.Win32.Registry.GetValue(Key, "", Nothing))
                   Dim help = UI.Forms().OptionsHelp
                   help.Show()
                   Assert.Equal("Uninstall R-Click Options", help.lblRClickOptions.Text)
                   ' ClickLink raises LinkClicked for the label's first link through reflection,
                   ' since a LinkLabel has no PerformClick.
                   UI.ClickLink(help.lblRClickOptions)
                   ' The label only changes once the message loop has run, so the test waits
                   ' instead of checking at once.
                   Assert.True(UI.WaitFor(Function() help.lblRClickOptions.Text = "Install R-Click Options"))
                   ' GetValue gives Nothing when the "ver" value is absent, which is how removal
                   ' is detected.
                   Assert.Null(Microsoft.Win32.Registry.GetValue(Key, "ver", Nothing))
                   UI.ClickLink(help.lblRClickOptions)
                   Assert.True(UI.WaitFor(Function() help.lblRClickOptions.Text = "Uninstall R-Click Options"))
                   Assert.NotNull(Microsoft.Win32.Registry.GetValue(Key, "ver", Nothing))
                   ' No replies were queued, so the timer in UI answers both boxes with their last
                   ' button. Each entry is "title: text", and splitting on ':' keeps only the
                   ' title.
                   Assert.True(UI.WaitFor(Function() UI.Dialogs.Count = 2))
                   Assert.Equal({"Right Click Options Removed", "Right Click Enabled"}, UI.Dialogs.Select(Function(d) d.Split(":"c)(0)))
               End Sub)
    End Sub

    <Fact>
    Sub UpdateCheckTellsLatestVersionUpdateFoundAndNoInternet()
        UI.Run(Sub()
                   UI.Fresh()
                   ' UPDATE_PAGES names a local folder of pages, and 1000.html is the page the
                   ' version check reads.
                   Dim page = IO.Path.Combine(Environment.GetEnvironmentVariable("UPDATE_PAGES"), "updates.example", "1000.html")
                   Dim forms = UI.Forms()
                   forms.UpdateCheck.Show()
                   ' Dialogs is never cleared in this test, so the expected counts rise 1, 2, 3
                   ' across the three checks.
                   Assert.True(UI.WaitFor(Function() UI.Dialogs.Count = 1))
                   Assert.Equal("Latest Version: This version is the latest version.  No update required.", UI.Dialogs(0))
                   ' With the page moved away, the check is expected to offer an update. The
                   ' queued Yes accepts it, which opens the download page through explorer.
                   IO.File.Move(page, page & ".away")
                   Try
                       UI.Reply("Yes")
                       forms.UpdateCheck.Show()
                       Assert.True(UI.WaitFor(Function() UI.Dialogs.Count = 2))
                       Assert.Equal("Update Now: An update is availiable.  Would you like to update now?", UI.Dialogs(1))
                       Assert.True(UI.Opened("http://updates.example/robocop-robocopy.html"))
                   Finally
                       ' The page is put back even when an assertion fails, so later tests see the
                       ' "latest version" case.
                       IO.File.Move(page & ".away", page)
                   End Try
                   Dim proxy = Net.WebRequest.DefaultWebProxy
                   ' All web requests go through a local proxy that the test expects to fail,
                   ' which drives the no-internet branch.
                   Net.WebRequest.DefaultWebProxy = New Net.WebProxy("http://127.0.0.1:9/")
                   Try
                       forms.UpdateCheck.Show()
                       Assert.True(UI.WaitFor(Function() UI.Dialogs.Count = 3))
                       Assert.StartsWith("No internet connection: Unable to connect to the internet", UI.Dialogs(2))
                   Finally
                       ' The previous default proxy is restored, so later tests reach the page
                       ' normally.
                       Net.WebRequest.DefaultWebProxy = proxy
                   End Try
               End Sub)
    End Sub
End Class
