Imports RoboCop_RoboCopy

Public Class StartTests
    <Fact>
    Sub MainOpensWithItsVersionAndEmptyStatusLabels()
        UI.Run(Sub()
                   UI.Fresh()
                   Dim m = MainForm()
                   m.Show()
                   Assert.Equal("Version " & GetType(Main).Assembly.GetName().Version.ToString(), m.GBMain.Text)
                   For Each label In {m.lblFileName, m.lblDifPercentage, m.lblDirDiff, m.lblTimeKbps, m.lblEta}
                       Assert.Equal("", label.Text)
                   Next
                   Assert.True(IO.File.Exists("c:\temp\RoboCopRoboCopy\RoboRC.bat"))
               End Sub)
    End Sub
End Class
