''' <summary>
''' Installs or removes folder right-click context menu entries, and opens the about, update and web
''' pages from menu items. The shared flag boolRegInstalled sets whether the link label offers
''' install or uninstall. A click starts one of two background workers, so the registry work runs
''' off the UI thread. The install worker calls RightClickOptions with boolFromOptions raised, and
''' its completion handler relabels from boolRegInstalled. The uninstall worker deletes both shell
''' keys and records success in boolUN, which its completion handler uses to relabel.
''' </summary>
Public Class OptionsHelp
    ''' <summary>
    ''' Set by the uninstall worker and read by its completion handler; it stays False until an
    ''' uninstall attempt gets through both key deletions.
    ''' </summary>
    Dim boolUN As Boolean

    Private Sub OptionsHelp_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The label offers the opposite of the current state, so an installed menu shows the
        ' uninstall action.
        If boolRegInstalled = True Then
            lblRClickOptions.Text = "Uninstall R-Click Options"
        Else
            lblRClickOptions.Text = "Install R-Click Options"
        End If
    End Sub

    Private Sub lnklblCybetor_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnklblCybetor.LinkClicked
        Dim sWebLink As String = "http://vendor.example/"
        ' explorer.exe is handed the address and opens it with whatever handler is registered for
        ' it.
        Shell("explorer.exe " & sWebLink, AppWinStyle.NormalFocus)
    End Sub

    Private Sub lblRClickOptions_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lblRClickOptions.LinkClicked
        ' The shared state picks which worker runs.
        If boolRegInstalled = False Then
            ' The IsBusy check ignores repeated clicks while a worker is running, since
            ' RunWorkerAsync on a busy worker throws InvalidOperationException.
            If BWRightClickOptions.IsBusy <> True Then
                BWRightClickOptions.RunWorkerAsync()
            End If
        Else
            If BWRightClickOptionsUN.IsBusy <> True Then
                BWRightClickOptionsUN.RunWorkerAsync()
            End If
        End If
    End Sub

    Private Sub BWRightClickOptions_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BWRightClickOptions.DoWork
        Try
            ' Raised before the call so the shared RightClickOptions routine can see that this
            ' form started it; the completion handler lowers it again.
            boolFromOptions = True
            RightClickOptions()
        Catch ex As Exception
            ' Any exception from the install lands here, for example when there are no rights to
            ' write under the classes root, so the message asks for an elevated run.
            MsgBox("Please run RoboCopRoboCopy.exe one time as Administrator to install the registry keys for the right click folder context menu options." & vbNewLine & vbNewLine & _
                      "Error : " & vbNewLine & ex.Message & vbNewLine & vbNewLine & _
                      "Details : " & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub BWRightClickOptions_WorkCompleted(ByVal sender As System.Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BWRightClickOptions.RunWorkerCompleted
        boolFromOptions = False
        ' The flag is read after the work ends, so the label and message follow whatever state
        ' RightClickOptions left; if it did not set the flag, the not-available message appears.
        If boolRegInstalled = True Then
            lblRClickOptions.Text = "Uninstall R-Click Options"
            MsgBox("The Right Click context menu options are now availiable.", MsgBoxStyle.Information, "Right Click Enabled")
        Else
            lblRClickOptions.Text = "Install R-Click Options"
            MsgBox("The Right Click context menu options are NOT availiable.", MsgBoxStyle.Information, "Right Click NOT Enabled")
        End If
    End Sub

    Private Sub BWRightClickOptionsUN_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BWRightClickOptionsUN.DoWork
        Try
            ' A key that is already absent is passed over, so a retry after a failed Destination
            ' delete finishes the uninstall instead of failing on the Source key already gone.
            My.Computer.Registry.ClassesRoot.DeleteSubKeyTree("Folder\shell\RoboCop RoboCopy Source", False)
            ' Source goes first; if this delete throws, Source is already gone while
            ' boolRegInstalled stays True, so the label keeps offering uninstall for a retry.
            My.Computer.Registry.ClassesRoot.DeleteSubKeyTree("Folder\shell\RoboCop RoboCopy Destination", False)
            ' Both flags change only after both deletions have succeeded.
            boolUN = True
            boolRegInstalled = False
            MsgBox("The Right Click context menu options are now deleted.", MsgBoxStyle.Information, "Right Click Options Removed")
        Catch ex As Exception
            boolUN = False
            MsgBox("Please run RoboCopRoboCopy.exe one time as Administrator to uninstall the registry keys for the right click folder context menu options." & vbNewLine & vbNewLine & _
                      "Error : " & vbNewLine & ex.Message & vbNewLine & vbNewLine & _
                      "Details : " & vbNewLine & ex.ToString)
            MsgBox("The Right Click context menu options have NOT been deleted.", MsgBoxStyle.Information, "Right Click Options NOT Removed")
        End Try
    End Sub

    Private Sub BWRightClickOptionsUN_WorkCompleted(ByVal sender As System.Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BWRightClickOptionsUN.RunWorkerCompleted
        ' A failed uninstall leaves the label unchanged, still offering uninstall.
        If boolUN = True Then
            lblRClickOptions.Text = "Install R-Click Options"
        End If
    End Sub

    Private Sub AboutToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutToolStripMenuItem.Click
        AboutBox1.Show()
    End Sub

    ''' <summary>
    ''' Two menu items share this handler and open the same update form.
    ''' </summary>
    Private Sub UpdateToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UpdateToolStripMenuItem.Click, CheckForAnUpdateToolStripMenuItem.Click

        UpdateCheck.Show()

    End Sub

    ''' <summary>
    ''' Two menu items share this handler and open the same forum page.
    ''' </summary>
    Private Sub RobocopRobocopyForumToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RobocopRobocopyForumToolStripMenuItem.Click, VisitHttpcybetorweeblycomaToolStripMenuItem.Click

        Dim sWebLink As String = "http://vendor.example/app-and-development-forum.html#/20130104/robocop-robocopy-2204979/"
        Shell("explorer.exe " & sWebLink, AppWinStyle.NormalFocus)

    End Sub

    Private Sub LaunchTheWebsiteToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LaunchTheWebsiteToolStripMenuItem.Click, VistCybetorweeblycomToolStripMenuItem.Click

        Dim sWebLink As String = "http://vendor.example/"
        Shell("explorer.exe " & sWebLink, AppWinStyle.NormalFocus)

    End Sub

    Private Sub MidetecAtFacebookToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MidetecAtFacebookToolStripMenuItem.Click

        Dim sWebLink As String = "http://www.facebook.com/ExampleVendor"
        Shell("explorer.exe " & sWebLink, AppWinStyle.NormalFocus)

    End Sub

    Private Sub RobocopRobocopyYoutubeHelpToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RobocopRobocopyYoutubeHelpToolStripMenuItem.Click

        Dim sWebLink As String = "http://www.youtube.com/user/ExampleVendor"
        Shell("explorer.exe " & sWebLink, AppWinStyle.NormalFocus)

    End Sub

End Class
