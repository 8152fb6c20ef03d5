' Implements the main window that collects a source and a destination folder, has CalculateRobo
' and RunRobo write a numbered batch script, and runs that script as a minimized process whose
' window is then hosted inside PanelDispaly. On load it stages files in a fixed temp folder and
' reads a "-s" or "-d" command-line path, then starts the folder-size and process-kill background
' workers. The job state lives in ModuleMain and shared counters: intRR counts scripts, so the
' newest is named with intRR - 1, and intP counts started processes held in proc. The start button
' must find both boolSource and boolDest set before a script is run. Closing checks those
' processes and either deletes the scripts or detaches the live windows.
Partial Public Class Main
    Inherits System.Windows.Forms.Form

    Friend WithEvents lblRetries As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents FlowLayoutPanelOptions As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents chkMir As System.Windows.Forms.CheckBox
    Friend WithEvents chkxo As System.Windows.Forms.CheckBox
    Friend WithEvents chkE As System.Windows.Forms.CheckBox
    Friend WithEvents chkV As System.Windows.Forms.CheckBox
    Friend WithEvents chkETA As System.Windows.Forms.CheckBox
    Friend WithEvents lblMinwait As System.Windows.Forms.Label
    Friend WithEvents FlowLayoutPanel1 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents lblEta As System.Windows.Forms.Label
    ''' <summary>
    ''' Started together with TimerFSW and TimerKbps once a script process has been launched;
    ''' lblEta, which it feeds, is cleared on load.
    ''' </summary>
    Friend WithEvents TimerEta As System.Windows.Forms.Timer
    Friend WithEvents ContextMenuStripSelSourceDest As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents EnterSourceURLToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EnterDestinationURLToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnDock As System.Windows.Forms.Button
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents Splitter1 As System.Windows.Forms.Splitter
    Friend WithEvents FlowLayoutPanel3 As System.Windows.Forms.FlowLayoutPanel
    ''' <summary>
    ''' The link labels lnk1 to lnk8 are revealed by btnStartobocopy_Click as jobs start: lnk1 and
    ''' lnk2 appear together with the second job, and each later job up to the eighth reveals one
    ''' more.
    ''' </summary>
    Friend WithEvents lnk1 As System.Windows.Forms.LinkLabel
    Friend WithEvents lnk2 As System.Windows.Forms.LinkLabel
    Friend WithEvents btnOptionsUpDw As System.Windows.Forms.Button
    Friend WithEvents lnk8 As System.Windows.Forms.LinkLabel
    Friend WithEvents lnk7 As System.Windows.Forms.LinkLabel
    Friend WithEvents lnk6 As System.Windows.Forms.LinkLabel
    Friend WithEvents lnk5 As System.Windows.Forms.LinkLabel
    Friend WithEvents lnk4 As System.Windows.Forms.LinkLabel
    Friend WithEvents lnk3 As System.Windows.Forms.LinkLabel
    Friend WithEvents btnHelp As System.Windows.Forms.Button

    Private Sub Main_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            ' All staging and argument handling runs only when ReadRegSettings returns True, but
            ' the label resets after the outer Try run either way.
            If ReadRegSettings() = True Then
                'Auto move needed files to correct location
                If My.Computer.FileSystem.DirectoryExists("c:\temp\RoboCopRoboCopy") = False Then My.Computer.FileSystem.CreateDirectory("c:\temp\RoboCopRoboCopy")
                Try
                    ' The program is copied from its own folder, whatever the working directory. If
                    ' the copy fails, for example because the target is locked, the error is ignored.
                    My.Computer.FileSystem.CopyFile(IO.Path.Combine(My.Application.Info.DirectoryPath, My.Application.Info.AssemblyName & ".exe"),
                                                    "C:\temp\RoboCopRoboCopy\RoboCopRoboCopy.exe", True)
                Catch ex As Exception
                End Try
                Try
                    ' Any failure while writing the RC file is swallowed so that the Robocopy copy
                    ' and argument parsing still happen.
                    Call WriteRoboRC()
                Catch ex As Exception
                End Try
                ' Robocopy is copied only when it is missing, and it is never overwritten. A
                ' failure here is ignored like the one above, so the arguments below are still read.
                Try
                    If My.Computer.FileSystem.FileExists("C:\temp\RoboCopRoboCopy\Robocopy.exe") = False Then
                        If My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath & "\RoboCopy.exe") = True Then
                            My.Computer.FileSystem.CopyFile(My.Application.Info.DirectoryPath & "\RoboCopy.exe",
                                                            "C:\temp\RoboCopRoboCopy\RoboCopy.exe", True)
                        End If
                    End If
                Catch ex As Exception
                End Try
                'Listen for first instance kill orders
                Try
                    ' Index 0 is the executable path, so values(1) is the switch and values(2) the
                    ' folder, for example "-s D:\Data" gives a Source of D:\Data.
                    Dim values() As String = System.Environment.GetCommandLineArgs
                    If values.Length > 1 Then
                        ' A "-s" run fills the source side and starts BWDirSize. A "-d" run fills
                        ' the destination side and starts BWDirSize2. Each sets the same flag that
                        ' btnStartobocopy_Click checks later.
                        If values(1) = "-s" Then
                            Me.lblSource.Text = values(2)
                            ModuleMain.strSource = values(2)
                            FSWSource.Path = ModuleMain.strSource
                            ModuleMain.boolSource = True
                            ' IsBusy guards against RunWorkerAsync throwing if the worker is
                            ' already running.
                            If BWDirSize.IsBusy = False Then BWDirSize.RunWorkerAsync()
                        ElseIf values(1) = "-d" Then
                            Me.lblDestination.Text = values(2)
                            ModuleMain.strDest = values(2)
                            FSWDest.Path = ModuleMain.strDest
                            ModuleMain.boolDest = True
                            If BWDirSize2.IsBusy = False Then BWDirSize2.RunWorkerAsync()
                        End If
                        ' BWKillPID starts for any argument at all, even when the switch is
                        ' neither "-s" nor "-d".
                        If BWKillPID.IsBusy = False Then BWKillPID.RunWorkerAsync()
                    End If
                Catch ex As Exception
                    ' A switch given without a following path makes values(2) fail, and the
                    ' message box here is the only place that error is reported.
                    MsgBox(ex.Message)
                End Try

            End If
        Catch ex As Exception
        End Try
        lblSource.Select()
        GBMain.Text = "Version " & My.Application.Info.Version.ToString
        lblFileName.Text = ""
        lblDifPercentage.Text = ""
        lblDirDiff.Text = ""
        lblTimeKbps.Text = ""
        lblEta.Text = ""
        ' The counter is reset only after the load steps have run.
        ModuleMain.intAFC = 0
    End Sub
    Private Sub Main_FormClosing(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles MyBase.FormClosing
        Dim boolRunning As Boolean = False

        ' The scan covers only the intP processes actually started, so indexes in proc past intP -
        ' 1 are never touched.
        For i As Integer = 0 To intP - 1
            If proc(i).HasExited Then
            Else
                boolRunning = True
            End If
        Next
        If Not boolRunning Then
            Try
                ' Job scripts are deleted only when no started process is still running, so a
                ' script in use is not removed.
                For i As Integer = 0 To intRR - 1
                    If My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath & "\" & strRobosRunning(i)) Then
                        My.Computer.FileSystem.DeleteFile(My.Application.Info.DirectoryPath & "\" & strRobosRunning(i))
                    End If
                Next
            Catch ex As Exception
            End Try
        Else
            Select Case MsgBox("Robocopy Active." & vbCrLf & "Would you like to undock the current running script and close?", MsgBoxStyle.YesNo Or MsgBoxStyle.Information, "Robocopy Active - Undock?")
                Case MsgBoxResult.Yes
                    For i As Integer = 0 To intP - 1
                        ' Moving each hosted window back to the desktop keeps it alive and visible
                        ' after this form, its former parent, is gone.
                        SetParent(proc(i).MainWindowHandle, GetDesktopWindow())
                    Next
                Case Else
                    ' Any answer but Yes cancels the close, leaving the scripts and embedded
                    ' windows as they are.
                    e.Cancel = True
                    Exit Sub
            End Select
        End If
    End Sub

    ''' <summary>
    ''' The picture and the label on each side open the same chooser, so either click behaves the
    ''' same.
    ''' </summary>
    Private Sub picSource_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picSource.Click
        SelectSourceDirectory()
    End Sub

    Private Sub picDest_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picDest.Click
        SelectDestinationDirectory()
    End Sub

    Private Sub lblSource_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblSource.Click
        SelectSourceDirectory()
    End Sub

    Private Sub lblDestination_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblDestination.Click
        SelectDestinationDirectory()
    End Sub

    Private Sub btnStartobocopy_Click(sender As Object, e As EventArgs) Handles btnStartobocopy.Click
        'Setup and run and view robocopy processes
        If ModuleMain.boolSource = True And ModuleMain.boolDest = True Then boolSandD = True
        ' Each click handles one missing piece at a time: a missing source opens the source
        ' chooser, otherwise a missing destination opens that one, and only when both are set is a
        ' script built.
        If ModuleMain.boolSource = False Then
            SelectSourceDirectory()
        Else
            If ModuleMain.boolDest = False Then
                SelectDestinationDirectory()
            Else
                If boolSandD = False Then
                    MsgBox("Select both source and destination then try again.", MsgBoxStyle.Information, "Source and Destination")
                Else
                    Try
                        ' CalculateRobo must run before RunRobo, and a failure in either is only
                        ' reported, so the file check below still decides what happens next.
                        CalculateRobo()
                        RunRobo()
                    Catch ex As Exception
                        MsgBox("Error : " & vbCrLf & vbCrLf & ex.ToString & vbCrLf & vbCrLf & ex.Message)
                    End Try
                    ' The newest script is expected to be named with intRR - 1, for example
                    ' JOB_0.bat after the first script has been written, when intRR is 1.
                    If My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath & "\RoboCopRoboCopy_JOB_" & intRR - 1 & ".bat") Then
                        Select Case MsgBox("Would you like to run your RoboCop Robocopy script now?", MsgBoxStyle.YesNo, "Run the Script?")
                            Case MsgBoxResult.Yes
                                Try
                                    ' Hiding the options panels while a job runs keeps the
                                    ' settings from being edited over a live script.
                                    boolRoboRunning = True
                                    PanelOptionsPic.Visible = False
                                    PannelOptions.Visible = False
                                    'Start process in minimized window
                                    Dim psi As New ProcessStartInfo(My.Application.Info.DirectoryPath & "\RoboCopRoboCopy_JOB_" & intRR - 1 & ".bat")
                                    psi.WindowStyle = ProcessWindowStyle.Minimized
                                    ' The process is stored at index intP, and intP is advanced
                                    ' only at the end of this block, so a failed start leaves the
                                    ' slot to be reused next time.
                                    proc(intP) = Process.Start(psi)
                                    'Start timer to establish start time if not done earlier
                                    If ModuleMain.boolStart_Time_Force = True Then
                                        ModuleMain.start_Time = Now
                                        ModuleMain.boolStart_Time_Force = False
                                    End If
                                    ' The one-second pause blocks the UI thread so the console
                                    ' window has time to exist; until it does, MainWindowHandle
                                    ' can still be zero and the reparenting would miss it.
                                    System.Threading.Thread.Sleep(1000)
                                    'Disply process on panel
                                    SetParent(proc(intP).MainWindowHandle, PanelDispaly.Handle)
                                    ShowWindow(proc(intP).MainWindowHandle, 1)
                                    SendMessage(proc(intP).MainWindowHandle, 274, SC_MAXIMIZE, 0)


                                    'Setup link label sources for file lister
                                    If intP = 0 Then
                                        strSourcearr(intP) = ModuleMain.strSource
                                        strDestarr(intP) = ModuleMain.strDest
                                    ElseIf intP = 1 Then
                                        lnk1.Visible = True
                                        lnk2.Visible = True
                                        strSourcearr(intP) = ModuleMain.strSource
                                        strDestarr(intP) = ModuleMain.strDest
                                    ElseIf intP = 2 Then
                                        lnk3.Visible = True
                                        strSourcearr(intP) = ModuleMain.strSource
                                        strDestarr(intP) = ModuleMain.strDest
                                    ElseIf intP = 3 Then
                                        lnk4.Visible = True
                                        strSourcearr(intP) = ModuleMain.strSource
                                        strDestarr(intP) = ModuleMain.strDest
                                    ElseIf intP = 4 Then
                                        lnk5.Visible = True
                                        strSourcearr(intP) = ModuleMain.strSource
                                        strDestarr(intP) = ModuleMain.strDest
                                    ElseIf intP = 5 Then
                                        lnk6.Visible = True
                                        strSourcearr(intP) = ModuleMain.strSource
                                        strDestarr(intP) = ModuleMain.strDest
                                    ElseIf intP = 6 Then
                                        lnk7.Visible = True
                                        strSourcearr(intP) = ModuleMain.strSource
                                        strDestarr(intP) = ModuleMain.strDest
                                    ElseIf intP = 7 Then
                                        lnk8.Visible = True
                                        strSourcearr(intP) = ModuleMain.strSource
                                        strDestarr(intP) = ModuleMain.strDest
                                    End If

                                    ' The count goes up only after a successful launch, so proc,
                                    ' strSourcearr and strDestarr stay in step for the FormClosing
                                    ' scan and the file lister.
                                    intP += 1
                                    ' The timers start only after a process exists, and starting
                                    ' them again for later jobs has no further effect.
                                    TimerFSW.Start()
                                    TimerKbps.Start()
                                    TimerEta.Start()
                                Catch ex As Exception
                                    MsgBox("There was an error.  Something went wrong trying to run " & My.Application.Info.DirectoryPath & "\RoboCopRoboCopy_JOB_" & intRR - 1 & ".bat" & _
                                           vbCrLf & vbCrLf & ex.Message & vbCrLf & vbCrLf & ex.ToString, MsgBoxStyle.Exclamation, "Error running .bat - report")
                                End Try
                            Case Else
                                ' Declining lowers intRR so the unrun script no longer counts
                                ' toward the name check above or the cleanup loop in
                                ' Main_FormClosing.
                                intRR -= 1
                        End Select
                    Else
                        MsgBox("There was an error.  There is no " & My.Application.Info.DirectoryPath & "\RoboCopRoboCopy_JOB_" & intRR - 1 & ".bat", MsgBoxStyle.Exclamation, "Error")
                    End If
                End If
            End If
        End If
    End Sub

    Private Sub btnOptionsHelp_Click(sender As Object, e As EventArgs)
        OptionsHelp.Show()
    End Sub

    Private Sub btnFileLister_Click(sender As Object, e As EventArgs) Handles btnFileLister.Click
        ' The notice only informs; FileList is opened regardless of the destination type.
        If boolRclickDest = True Then MsgBox("A network URL for the destination has been entered." & vbCrLf & "The current version of RoboCop RoboCopy can not track network URL file paths." & vbCrLf & vbCrLf & "...sorry :(", MsgBoxStyle.Information, "RoboCop RoboCopy Network URL")
        FileList.Show()
    End Sub
End Class
