Option Explicit On
Imports System.IO

Partial Public Class Main
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Hands each docked job window back to the desktop. The Exit Sub inside the Try keeps the
    ''' redock loop at the end from running after a successful undock. That loop is reached only
    ''' when undocking throws or no job is running.
    ''' </summary>
    Private Sub btnUnDock_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUnDock.Click
        If boolRoboRunning = True Then
            Try
                For i = 0 To intP - 1 Step 1
                    Call SetParent(proc(i).MainWindowHandle, GetDesktopWindow())
                Next
                Exit Sub
            Catch ex As Exception
                MsgBox("There has been an 3rr0r trying to undock the running robo's." + vbCrLf + "This is really unexpected... here are the debugging details:" + vbCrLf + vbCrLf + ex.ToString + vbCrLf + vbCrLf + ex.Message, MsgBoxStyle.Critical, "3rr0r - docking routine's failed :(")
            End Try
        Else
            MsgBox("Click here to undock the running Robocop Robocopy scripts when they are active.", MsgBoxStyle.Information, "Undock Scripts")
        End If
        Try
            For i = 0 To intP - 1 Step 1
                SetParent(proc(i).MainWindowHandle, PanelDispaly.Handle)
                ShowWindow(proc(i).MainWindowHandle, 1)
                ' SC_MAXIMIZE is a system command, so 274 is WM_SYSCOMMAND. It is sent after
                ' SetParent, so the window maximizes to fill PanelDispaly rather than the screen.
                ' ShowWindow with 1 (SW_SHOWNORMAL) first restores a minimized window.
                SendMessage(proc(i).MainWindowHandle, 274, SC_MAXIMIZE, 0)
            Next
        Catch ex As Exception
            MsgBox("There has been an 3rr0r trying to redock the running robo's." + vbCrLf + "This is really unexpected... here are the debugging details:" + vbCrLf + vbCrLf + ex.ToString + vbCrLf + vbCrLf + ex.Message, MsgBoxStyle.Critical, "3rr0r - docking routine's failed :(")
        End Try
    End Sub
    ''' <summary>
    ''' Loops over proc(0) to proc(intP - 1), so proc must hold intP started jobs whenever
    ''' boolRoboRunning is True.
    ''' </summary>
    Private Sub btnDock_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDock.Click
        If boolRoboRunning = True Then
            Try
                For i = 0 To intP - 1 Step 1
                    SetParent(proc(i).MainWindowHandle, PanelDispaly.Handle)
                    ShowWindow(proc(i).MainWindowHandle, 1)
                    ' Same order as in btnUnDock_Click: reparent, show, then maximize inside the
                    ' panel.
                    SendMessage(proc(i).MainWindowHandle, 274, SC_MAXIMIZE, 0)
                Next
            Catch ex As Exception
                MsgBox("There has been an 3rr0r trying to redock the running robo's." + vbCrLf + "This is really unexpected... here are the debugging details:" + vbCrLf + vbCrLf + ex.ToString + vbCrLf + vbCrLf + ex.Message, MsgBoxStyle.Critical, "3rr0r - docking routine's failed :(")
            End Try
        Else
            MsgBox("Click here to redock the running Robocop Robocopy scripts when they are active and have been undocked.", MsgBoxStyle.Information, "Redock Scripts")
            Exit Sub
        End If
    End Sub
    Private Sub EnterSourceURLToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EnterSourceURLToolStripMenuItem.Click
        Const conPrompt As String = "Enter your SOURCE address." + vbCrLf + vbCrLf + "Please do not include " + Chr(34) + Chr(34) + " any surrounding quotations."
        Const conDefault As String = ""
        Const conTitle As String = "Source Address Entry"
        Dim strUserInput As Object
        Dim strDir As String
        'Default
        strUserInput = InputBox(conPrompt, conTitle, conDefault, 100, 100)
        ' InputBox returns an empty string on Cancel as well as on empty input. DirectoryExists is
        ' False for it, so both end in the not-found message.
        If strUserInput = "" Then
            strUserInput = conDefault
        End If
        'Assign the user input to strDir
        strDir = strUserInput
        'Visibility
        If PannelOptions.Visible = False Then PannelOptions.Visible = True
        ' The panels are shown before the path is checked, so they appear even when the path is
        ' rejected.
        If PanelOptionsPic.Visible = False Then PanelOptionsPic.Visible = True
        If My.Computer.FileSystem.DirectoryExists(strUserInput) = True Then
            'Visibility
            picLoadcirc.Visible = True
            'Write the address into the options. 
            lblSource.Text = strDir
            'Assign the strSource 
            strSource = strDir
            'Place the new source into the the watcher
            FSWSource.Path = strSource
            'Let the program know that there is a directory
            boolSource = True
            'Start the thread - Threading is so fantastic.
            If BWDirSize.IsBusy <> True Then
                ' RunWorkerAsync throws if the worker is still running, hence the IsBusy check. A
                ' folder chosen during a running scan does not start a new scan.
                BWDirSize.RunWorkerAsync()
            End If
            'Let the program know that the user is stupid as this has not been selected via a right click operation on the label (deselect only)
            boolRClickSource = True
        Else
            'The directory has not been found, notify the suer and exit Sub.
            MsgBox("Dir: " + strDir + vbCrLf + "Could not be located.", MsgBoxStyle.Exclamation, "Error - Could not find the Directory")
            Exit Sub
        End If
    End Sub
    Private Sub EnterDestinationURLToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EnterDestinationURLToolStripMenuItem.Click
        Const conPrompt As String = "Enter your DESTINATION address." + vbCrLf + vbCrLf + "Please do not include " + Chr(34) + Chr(34) + " any surrounding quotations."
        Const conDefault As String = ""
        Const conTitle As String = "Destination Address Entry"
        Dim strUserInput As Object
        Dim strDir As String
        'Default
        strUserInput = InputBox(conPrompt, conTitle, conDefault, 100, 100)
        If strUserInput = "" Then
            strUserInput = conDefault
        End If
        'Assign the user input to strDir
        strDir = strUserInput
        'Visibility
        If PannelOptions.Visible = False Then PannelOptions.Visible = True
        If PanelOptionsPic.Visible = False Then PanelOptionsPic.Visible = True
        If My.Computer.FileSystem.DirectoryExists(strUserInput) = True Then
            'Visibility
            picLoadcirc2.Visible = True
            'Write the address into the options. 
            lblDestination.Text = strDir
            'Write the address into the options
            strDest = strDir
            'Place the new destination into the watcher
            FSWDest.Path = strDest
            'Let the program know that there is a directory
            boolDest = True
            'Start the thread - Threading is so fantastic.
            If BWDirSize2.IsBusy <> True Then
                BWDirSize2.RunWorkerAsync()
            End If
            'Let the program know that the user is stupid as this has not been selected via a right click operation on the label (deselect only)
            boolRclickDest = True
        Else
            'The directory has not been found, notify the suer and exit Sub.
            MsgBox("Dir: " + strDir + vbCrLf + "Could not be located.", MsgBoxStyle.Exclamation, "Error - Could not find the Directory")
            Exit Sub
        End If
    End Sub
    Private Sub btnHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHelp.Click
        OptionsHelp.Show()
    End Sub
    Private Sub picRobomain_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picRobomain.Click
        OptionsHelp.Show()
    End Sub
    Private Sub lnk1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnk1.LinkClicked
        Call lnkChange(0)
    End Sub
    Private Sub lnk2_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnk2.LinkClicked
        Call lnkChange(1)
    End Sub
    Private Sub lnk3_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnk3.LinkClicked
        Call lnkChange(2)
    End Sub
    Private Sub lnk4_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnk4.LinkClicked
        Call lnkChange(3)
    End Sub
    Private Sub lnk5_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnk5.LinkClicked
        Call lnkChange(4)
    End Sub
    Private Sub lnk6_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnk6.LinkClicked
        Call lnkChange(5)
    End Sub
    Private Sub lnk7_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnk7.LinkClicked
        Call lnkChange(6)
    End Sub
    Private Sub lnk8_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnk8.LinkClicked
        Call lnkChange(7)
    End Sub
    Private Sub btnOptionsUpDw_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOptionsUpDw.Click
        Try
            If strSource <> "" Then
                'There is a source and destination
                Me.Text = String.Format("RoboCop RoboCopy  {0}  --  {1}", strSource, strDest)
            Else
                Me.Text = "RoboCop RoboCopy"
            End If
            If BGMainOptions.Visible = True Then
                BGMainProgress.Text = "RoboCop RoboCopy"
                boolUptrue = True
                BGMainOptions.Visible = False
                GBMainTOP.Visible = False
                btnOptionsUpDw.BackgroundImage = My.Resources.resources.down_ico1_ico2
                ' MinimumSize is lowered before Size is set because a form clamps its size to
                ' MinimumSize. In the reverse order the 120-pixel height would be held at 444.
                Me.MinimumSize = New Size(155, 118)
                Me.Size = New Size(Me.Size.Width, 120)
            Else
                BGMainProgress.Text = ""
                boolUptrue = False
                Me.Text = "RoboCop RoboCopy"
                BGMainOptions.Visible = True
                GBMainTOP.Visible = True
                btnOptionsUpDw.BackgroundImage = My.Resources.resources.up_ico1_ico2
                ' Raising MinimumSize first already grows the form to at least 540 by 444. The
                ' size below then keeps any wider width the user had.
                Me.MinimumSize = New Size(540, 444)
                If Me.Size.Width < 540 Then
                    Me.Size = New Size(540, 444)
                Else
                    Me.Size = New Size(Me.Size.Width, 444)
                End If
            End If
        Catch ex As Exception
            MsgBox("There has been an 3rr0r cutting or displaying the options." + vbCrLf + "This is really unexpected... here are the debugging details:" + vbCrLf + vbCrLf + ex.ToString + vbCrLf + vbCrLf + ex.Message, MsgBoxStyle.Critical, "3rr0r - Failed to change view :(")
        End Try
    End Sub
    ''' <summary>
    ''' One-shot handoff: RoboRC.bat writes SOURCE=folder here when an instance is already running,
    ''' and the file is deleted after reading. A missing file throws, the error is swallowed and
    ''' strSource stays unchanged.
    ''' </summary>
    Sub GetSource() 'This sub reads the source from the INI file to populate the options
        'http://msdn.microsoft.com/en-us/library/microsoft.visualbasic.fileio.textfieldparser.aspx
        Try
            Using objReader As New Microsoft.VisualBasic.FileIO.TextFieldParser("c:\temp\RoboCopRoboCopy\source.ini")
                Dim strLine As String()
                Dim strLine2 As String
                Dim strDir As String
                objReader.TextFieldType = FileIO.FieldType.Delimited
                objReader.SetDelimiters("=")
                While Not objReader.EndOfData                   'Until the end of the INI, continue.
                    strLine = objReader.ReadFields()            'Grab each line
                    For Each strLine2 In strLine                'Grab each of the 2 items in the line.
                        If strLine2 = "SOURCE" Then
                            For Each strDir In strLine
                                ' Every field other than the key is assigned in turn, so the last
                                ' one wins. The line SOURCE=D:\a=b splits into SOURCE, D:\a and b,
                                ' and leaves strSource as b.
                                If strDir <> "SOURCE" Then strSource = strDir
                            Next
                        End If
                    Next
                End While
            End Using
            If PannelOptions.Visible = False Then PannelOptions.Visible = True
            If PanelOptionsPic.Visible = False Then PanelOptionsPic.Visible = True
            ' The delete only runs after a successful read, so a file that fails to parse stays in
            ' place.
            My.Computer.FileSystem.DeleteFile("c:\temp\RoboCopRoboCopy\source.ini")
        Catch ex As Exception
        End Try
    End Sub
    Sub GetDest()   'This sub reads the destination from the INI file to populate the options
        'http://msdn.microsoft.com/en-us/library/microsoft.visualbasic.fileio.textfieldparser.aspx
        Try
            Using objReader As New Microsoft.VisualBasic.FileIO.TextFieldParser("c:\temp\RoboCopRoboCopy\dest.ini")
                Dim strLine As String()
                Dim strLine2 As String
                Dim strDir As String
                objReader.TextFieldType = FileIO.FieldType.Delimited
                objReader.SetDelimiters("=")
                While Not objReader.EndOfData                   'Until the end of the INI, continue.
                    strLine = objReader.ReadFields()            'Grab each line
                    For Each strLine2 In strLine                'Grab each of the 2 items in the line.
                        If strLine2 = "DEST" Then
                            For Each strDir In strLine
                                ' Same rule as in GetSource: the last field that is not DEST wins.
                                If strDir <> "DEST" Then strDest = strDir
                            Next
                        End If
                    Next
                End While
            End Using
            If PannelOptions.Visible = False Then PannelOptions.Visible = True
            If PanelOptionsPic.Visible = False Then PanelOptionsPic.Visible = True
            My.Computer.FileSystem.DeleteFile("c:\temp\RoboCopRoboCopy\dest.ini")
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Returns False only when pid.ini is absent. It returns True even when reading or converting
    ''' the PID failed, so True does not mean intPIDKill was set.
    ''' </summary>
    Private Function ReaderPID()
        'Read the option.ini to determine if the source has been requested by the command prompt
        ' Push that request through via the watcher....
        If My.Computer.FileSystem.FileExists("c:\temp\RoboCopRoboCopy\pid.ini") = False Then Return False
        'File does exist do not place any code below this
        '************************************************
        Try
            Using objReader As New Microsoft.VisualBasic.FileIO.TextFieldParser("c:\temp\RoboCopRoboCopy\pid.ini")
                Dim strLine As String()
                Dim strLine2 As String
                Dim strPID As String
                objReader.TextFieldType = FileIO.FieldType.Delimited
                objReader.SetDelimiters("=")
                While Not objReader.EndOfData                   'Until the end of the INI, continue.
                    strLine = objReader.ReadFields()            'Grab each line
                    For Each strLine2 In strLine                'Grab each of the 2 items in the line.
                        If strLine2 = "PID" Then
                            For Each strPID In strLine
                                ' The text is converted implicitly to the type of intPIDKill. A
                                ' value that is not a number throws, and the Catch below swallows
                                ' it.
                                If strPID <> "PID" Then intPIDKill = strPID
                            Next
                        End If
                    Next
                End While
            End Using
        Catch ex As Exception
        End Try
        Return True
    End Function
    Sub SelectSourceDirectory()
        If PannelOptions.Visible = False Then PannelOptions.Visible = True
        If PanelOptionsPic.Visible = False Then PanelOptionsPic.Visible = True
        If FBDSource.ShowDialog() = DialogResult.OK Then
            'Visibility
            picLoadcirc.Visible = True
            'Write the address into the options.
            lblSource.Text = FBDSource.SelectedPath
            'Assign the strSource 
            strSource = FBDSource.SelectedPath
            'Place the new source into the the watcher
            FSWSource.Path = strSource
            'Let the program know that there is a directory
            boolSource = True
            'Start the thread - Threading is so fantastic.
            If BWDirSize.IsBusy <> True Then
                'Start the thread to collect the size of the source directory
                BWDirSize.RunWorkerAsync()
            End If
            'Let the program know that the user is stupid as hs not been selected via a right click operation on the label (deselect only)
            boolRClickSource = False
        End If
    End Sub
    Sub SelectDestinationDirectory()
        If PannelOptions.Visible = False Then PannelOptions.Visible = True
        If PanelOptionsPic.Visible = False Then PanelOptionsPic.Visible = True
        If FBDDestination.ShowDialog() = DialogResult.OK Then
            'Visibility
            picLoadcirc2.Visible = True
            'Write the address into the options.
            lblDestination.Text = FBDDestination.SelectedPath
            'Write the address into the options
            strDest = FBDDestination.SelectedPath
            'Place the new dir os the the watcher
            FSWDest.Path = FBDDestination.SelectedPath
            'Let the program know that there is a directory
            boolDest = True
            Try
                'Start the thread - Threading is so fantastic.
                If BWDirSize2.IsBusy <> True Then
                    'Start the thread to collect the size of the destination directory
                    BWDirSize2.RunWorkerAsync()
                End If
            Catch ex As Exception
            End Try
            'Let the program know that the user is stupid as this has not been selected via a right click operation on the label (deselect only)
            boolRclickDest = False
        End If
    End Sub
    Sub CalculateRobo()
        Dim intRoboParams As Integer = 0
        Dim intCount As Integer = 0
        ' Slots are filled from index 1 and slot 0 is never used. At most nine options can be
        ' added (/MIR, /XO, /E, /MON, /MOT, /V, /r, /w, /ETA), which fills indices 1 to 9 of this
        ' 10-element array, so a tenth option needs a larger bound.
        Dim strtempRoboParams(9) As String
        Try
            ' If either path is rejected, the exception comes before the assignment, so
            ' strRobobuild keeps whatever it held before this call.
            strRobobuild = "Robocopy.exe " + QuoteBatchArgument(strSource) + " " + QuoteBatchArgument(strDest)
            intRetries = cmbRetries.SelectedItem
            intWait = cmbWaitmins.SelectedItem
            strRetry = "/r:" + intRetries.ToString
            strWait = "/w:" + intWait.ToString
            If chkMir.Checked = True Then
                intRoboParams = intRoboParams + 1
                strtempRoboParams(intRoboParams) = "/MIR"
                boolMir = True
            Else
                boolMir = False
            End If
            If chkxo.Checked = True Then
                intRoboParams = intRoboParams + 1
                strtempRoboParams(intRoboParams) = "/XO"
                boolXo = True
            End If
            If chkE.Checked = True Then
                intRoboParams = intRoboParams + 1
                strtempRoboParams(intRoboParams) = "/E"
                boolE = True
            End If
            If chkMon.Checked = True Then
                intRoboParams = intRoboParams + 1
                strtempRoboParams(intRoboParams) = "/MON:" + cmbMon.SelectedItem.ToString
            End If
            If chkMot.Checked = True Then
                intRoboParams = intRoboParams + 1
                strtempRoboParams(intRoboParams) = "/MOT:" + cmbMot.SelectedItem.ToString
            End If
            If chkV.Checked = True Then
                intRoboParams = intRoboParams + 1
                strtempRoboParams(intRoboParams) = "/V"
                boolVerabose = True
            End If
            ' Retry and wait are always appended, so intRoboParams is at least 2 when the loop
            ' below runs.
            intRoboParams = intRoboParams + 1
            strtempRoboParams(intRoboParams) = strRetry
            intRoboParams = intRoboParams + 1
            strtempRoboParams(intRoboParams) = strWait
            If chkETA.Checked = True Then
                intRoboParams = intRoboParams + 1
                strtempRoboParams(intRoboParams) = "/ETA"
                boolETA = True
            End If
            ' Appends slots 1 to intRoboParams in the order they were filled. With only /MIR
            ' checked, 3 retries and a 5 wait this gives ... /MIR /r:3 /w:5.
            Do Until intCount = intRoboParams
                intCount = intCount + 1
                strRobobuild = strRobobuild + " " + strtempRoboParams(intCount)
            Loop
        Catch ex As Exception
            MsgBox("There was an Internal error." + vbCrLf + "Error: " + ex.Message, MsgBoxStyle.Exclamation, "There has been an Error")
        End Try
    End Sub
    Private Function QuoteBatchArgument(ByVal strPath As String) As String
        If strPath Is Nothing Then strPath = ""
        ' The rejected characters include the double quote, so a folder name cannot close the
        ' quotes added below. The exception is shown by CalculateRobo's handler.
        If strPath.IndexOfAny(Path.GetInvalidPathChars()) >= 0 Then
            Throw New ArgumentException("The folder name contains characters that are not allowed: " + strPath)
        End If
        ' A backslash right before the closing quote would escape it, so trailing backslashes are
        ' doubled: the drive root C:\ is written as "C:\\", which robocopy reads back as C:\.
        strPath += strPath.Substring(strPath.TrimEnd("\"c).Length)
        ' Inside a batch file a single % starts a variable reference, so each one is doubled:
        ' C:\Sales 100%\Q1 is written as "C:\Sales 100%%\Q1" and cmd reads it back with one %.
        Return Chr(34) + strPath.Replace("%", "%%") + Chr(34)
    End Function
    Sub RunRobo() 'This write the strRobobuild to a bat file and runs it
        Try
            ' Jobs are numbered by intRR, and each job's file is written next to the executable.
            ' An existing file with the same number is overwritten.
            Dim strRobobuildBatch As String = "RoboCopRoboCopy_JOB_" + intRR.ToString + ".bat"
            Dim bat As StreamWriter
            'Create the bat file we will run in the robo
            bat = My.Computer.FileSystem.OpenTextFileWriter(My.Application.Info.DirectoryPath + "\" + strRobobuildBatch, False)
            bat.WriteLine("" + vbCr)
            bat.WriteLine("@echo off")
            bat.WriteLine("mode con lines=11 cols=115")
            bat.WriteLine("title=RoboCop RoboCopy - Job: " + intRR.ToString + " : " + strRobobuild)
            bat.WriteLine("color 0A")
            ' pushd to %~dp0 makes the batch file's own folder the working directory while
            ' robocopy runs, and popd restores it.
            bat.WriteLine("pushd " + Chr(34) + "%~dp0" + Chr(34))
            bat.WriteLine("cls")
            bat.WriteLine("REM ************ Built by RoboCopRoboCopy.exe **********")
            bat.WriteLine(strRobobuild)
            bat.WriteLine("popd")
            ' set /p waits for Enter, which keeps the job window open after robocopy finishes.
            bat.WriteLine("set /p nulx=------------------------------------------------------------------------------")
            bat.Close()
            ' The job's file name is stored under its own number before the counter moves on.
            strRobosRunning(intRR) = strRobobuildBatch
            intRR = intRR + 1
        Catch ex As Exception
            MsgBox("There was an Internal error." + vbCrLf + "Error: " + ex.Message, MsgBoxStyle.Exclamation, "There has been an Error")
        End Try
    End Sub
    Sub WriteRoboRC() 'This writes the RoboRC.bat file or remote control script
        Try
            ' The script and the program it starts stay in the program's own folder, which the
            ' right-click command names: files in c:\temp may be replaced by any local user.
            If My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath & "\RoboRC.bat") = True Then My.Computer.FileSystem.DeleteFile(My.Application.Info.DirectoryPath & "\RoboRC.bat")
            Dim bat As StreamWriter
            bat = My.Computer.FileSystem.OpenTextFileWriter(My.Application.Info.DirectoryPath & "\RoboRC.bat", False)
            bat.WriteLine("@echo off")
            bat.WriteLine("@echo off")
            bat.WriteLine("CLS")
            bat.WriteLine("echo  - RoboCopRoboCopy Remote Control Script - ")
            bat.WriteLine("echo  - RoboCop RoboCopy - software-vendor.example")
            bat.WriteLine("color 0A")
            bat.WriteLine("title=RoboRC")
            bat.WriteLine("set intPid=")
            bat.WriteLine("set intArg1=%1")
            bat.WriteLine("set strArg2=%2")
            bat.WriteLine("set strSource=")
            bat.WriteLine("set strDest=")
            bat.WriteLine("TASKLIST /v /FI " + Chr(34) + "WINDOWTITLE eq RoboRC" + Chr(34) + ">c:\temp\RoboCopRoboCopy\pid.ini")
            ' skip=3 passes over the blank line, column header and separator that TASKLIST prints,
            ' and the second space-delimited token is the PID column. The title RoboRC set above
            ' is what makes the window-title filter match this script's own console.
            bat.WriteLine("for /f " + Chr(34) + "tokens=1,2,3 skip=3 delims= " + Chr(34) + " %%A in (c:\temp\RoboCopRoboCopy\pid.ini) do (set intPid=%%B)")
            ' Overwrites the TASKLIST dump with a single PID=n line, the form ReaderPID parses.
            bat.WriteLine("echo PID=%intPid%>c:\temp\RoboCopRoboCopy\pid.ini")
            bat.WriteLine("echo PID=%intPid% c:\temp\RoboCopRoboCopy\pid.ini")
            ' An argument of 1 selects the source branch. Any other value, including none, goes to
            ' the destination branch.
            bat.WriteLine("if " + Chr(34) + "%intArg1%" + Chr(34) + "==" + Chr(34) + "1" + Chr(34) + " (set strSource=%strArg2%) & (echo strSource=%strArg2%) & (GOTO 1) else (set strDest=%strArg2%) & (echo strDest=%strArg2%) & (GOTO 2)")
            bat.WriteLine(":1")
            bat.WriteLine("tasklist | find /I " + Chr(34) + "RoboCopRoboCopy.exe" + Chr(34))
            ' If find matched, an instance is already running, so the folder is handed over
            ' through source.ini for GetSource. Otherwise a new instance is started with -s and
            ' the folder.
            bat.WriteLine("if " + Chr(34) + "%errorlevel%" + Chr(34) + "==" + Chr(34) + "0" + Chr(34) + " (echo SOURCE=%strarg2%>c:\temp\RoboCopRoboCopy\source.ini) & (echo SOURCE=%strarg2% c:\temp\RoboCopRoboCopy\source.ini) else  (echo Launching...""" + My.Application.Info.DirectoryPath + "\RoboCopRoboCopy.exe"" -s %strArg2%) & (""" + My.Application.Info.DirectoryPath + "\RoboCopRoboCopy.exe"" -s %strArg2%)")
            bat.WriteLine("GOTO END")
            bat.WriteLine(":2")
            bat.WriteLine("tasklist | find /I " + Chr(34) + "RoboCopRoboCopy.exe" + Chr(34))
            bat.WriteLine("if " + Chr(34) + "%errorlevel%" + Chr(34) + "==" + Chr(34) + "0" + Chr(34) + " (echo DEST=%strarg2%>c:\temp\RoboCopRoboCopy\dest.ini) & (echo DEST=%strarg2% c:\temp\RoboCopRoboCopy\dest.ini) else (echo Launching...""" + My.Application.Info.DirectoryPath + "\RoboCopRoboCopy.exe"" -d %strArg2%) & (""" + My.Application.Info.DirectoryPath + "\RoboCopRoboCopy.exe"" -d %strArg2%)")
            bat.WriteLine("GOTO END")
            bat.WriteLine(":END")
            bat.WriteLine("EXIT")
            bat.Close()
        Catch ex As Exception
            MsgBox("There was an Internal error." + vbCrLf + "Error: " + ex.Message, MsgBoxStyle.Exclamation, "There has been an Error")
        End Try
    End Sub
    ''' <summary>
    ''' Adds up file sizes under sPath, recursing when bRecursive is True. It also keeps a running
    ''' total in lngSizeofSource, which the first block turns into the size label on every call, so
    ''' the label updates as the scan goes on.
    ''' </summary>
    Private Function DirectorySize(ByVal sPath As String, ByVal bRecursive As Boolean, strDir1or2 As String) As Long
        Dim lngThisDirSize As Long = 0
        Dim strPercentage As String
        'Calculate size of source dir 1 which is required for folder comparision later.
        Try
            If strDir1or2 = "SOURCE" Then
                ' For 5,368,709,120 bytes: 5,242,880 KB, 5120.00 MB and 5.0000 GB.
                lngDir1KB = lngSizeofSource / 1024
                lngDir1MB = lngDir1KB / 1024
                lngDir1GB = lngDir1MB / 1024
                SetText_lbDirSize1(lngDir1KB & " KB   " & Format(lngDir1MB, "0.00") & " MB   " & Format(lngDir1GB, "0.0000") & " GB")
                decDir1 = lngDir1KB
                If strDest IsNot Nothing Then
                    ' Destination size over source size: 512 KB against 1024 KB gives 0.5, shown
                    ' as 50 percent.
                    strPercentage = FormatPercent(decDir2 / decDir1, -1)
                    SetText_lblDifPercentage(strPercentage)
                End If
            End If
        Catch ex As Exception
        End Try
        '*************************************************************
        Try
            With New DirectoryInfo(sPath)
                'Add size the files in this directory
                For Each fiFileInFolder As FileInfo In .GetFiles
                    lngThisDirSize += fiFileInFolder.Length
                Next
                'Add sizes of files in directories under this one
                lngSizeofSource = lngSizeofSource + lngThisDirSize
                If bRecursive = True Then
                    For Each diSubdir As DirectoryInfo In .GetDirectories
                        ' Each subfolder call adds its own files to lngSizeofSource, so the add
                        ' above counts only this folder's files and no byte is counted twice.
                        lngThisDirSize += DirectorySize(diSubdir.FullName, True, strDir1or2)
                    Next
                End If
            End With
        Catch ex As IO.FileNotFoundException
        Catch ex As Exception
            ' Any other error here, such as access denied on this folder, drops this folder and
            ' its subtree from the returned total. A FileNotFoundException instead falls through
            ' and returns the partial sum.
            Return 0
        End Try
        'Return files in this directory and all subdirecrtories
        Return lngThisDirSize
    End Function
End Class
