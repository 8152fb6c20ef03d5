Imports System.IO

Partial Public Class Main
    Inherits System.Windows.Forms.Form


#Region "   Global Variables   "

    ''' <summary>
    ''' "SOURCE" runs GetSource; any other value runs GetDest.
    ''' </summary>
    Dim strGsGd As String   ' declgsgd : GetSource or GetDest
    Dim intPIDKill As Integer   ' the PID we want to kill
    Dim lngDir1KB As Long   ' size of directory 1 in KB (long)
    Dim lngDir2KB As Long   ' size of directory 2 in KB (long)
    Dim lngDir1MB As Decimal  ' size of directory 1 in MB (decimal)
    Dim lngDir1GB As Decimal
    Dim lngDir2MB As Decimal  ' size of directory 2 in MB (decimal)
    Dim lngDir2GB As Decimal
    Dim decDir1 As Decimal  ' declared as a global variable for percentage calculation
    Dim decDir2 As Decimal  ' declared as a global variable for percentage calculation
    Dim decDir1andDir2difference As Decimal
    Dim boolRoboRunning As Boolean  ' is robo running
    Dim boolMir As Boolean
    Dim start_Time_dir2 As Date 'Start time - style Date datatype

    Dim decKbpsPrevious As Decimal  ' declared for timerkbps stuff... don't need any more refining here... I hope :/
    Dim decKbpsCurrent As Decimal   ' dclaredd for timerkbps stuff...
    Dim decMbs As Decimal   ' secons... mbs... hmm doing bad maths here im sure
    ''' <summary>
    ''' Set when the BWDirSize2 completion fails and cleared after one retry from the BWDirSize
    ''' completion.
    ''' </summary>
    Dim boolDestFail As Boolean ' need this to check if BWDirSize2 fails once.
    ' Arrays START --------------------------------
    ' 1. Arrays dim'd here so the getsource & getdest functions can resize it and add in the array item
    ' 2. Arrays used in FSWSource_change which syncs the dir and then shows the titlebar can be seen
    ' 3. Arrays used in BWGetSourceGetdest complete which changes the title bar and fsw path and sources.
    '
    Dim strSourcearr(7) As String
    Dim strDestarr(7) As String
    ' Arrays END -------------------------------------
    Dim lngSizeofSource As Long
    Dim lngSizeofDest As Long
    Dim intP As Integer     ' number of jobs started, the next free slot in proc
    Dim proc(7) As Process  ' the running jobs, one for each link lnk1 to lnk8
    Dim intRR As Integer    ' number of the next job script RoboCopRoboCopy_JOB_n.bat
    Dim strRobosRunning(7) As String    ' file names of the job scripts written
    Dim boolSandD As Boolean    ' both source and destination chosen
    Dim boolRClickSource As Boolean ' source typed in through the right click menu
    Dim boolRclickDest As Boolean   ' destination typed in through the right click menu
    Dim boolUptrue As Boolean   ' options hidden
    Dim strRobobuild As String  ' the robocopy command line
    Dim intRetries As Integer
    Dim intWait As Integer
    Dim strRetry As String
    Dim strWait As String
    Dim boolXo As Boolean
    Dim boolE As Boolean
    Dim boolVerabose As Boolean
    Dim boolETA As Boolean

    ' user32 window calls that dock the job windows
    Private Declare Function SetParent Lib "user32" (ByVal hWndChild As IntPtr, ByVal hWndNewParent As IntPtr) As IntPtr
    Private Declare Function GetDesktopWindow Lib "user32" () As IntPtr
    Private Declare Function ShowWindow Lib "user32" (ByVal hWnd As IntPtr, ByVal nCmdShow As Integer) As Boolean
    Private Declare Function SendMessage Lib "user32" (ByVal hWnd As IntPtr, ByVal wMsg As Integer, ByVal wParam As Integer, ByVal lParam As Integer) As Integer
    Const SC_MAXIMIZE As Integer = &HF030
#End Region


#Region "   My Functions   "
    ' for folder size
    Private Function DirectorySize2(ByVal sPath As String, _
                                   ByVal bRecursive As Boolean, strDir1or2 As String) As Long

        '  'Returns the size, in bytes, of all files in a directory.
        '  ' ie: 3  file size 658 * 3 would == 1974 bytes.
        Dim lsize As Long = 0
        ' Reset on every recursive call, so after a scan it holds the time the last folder was
        ' entered.
        start_Time_dir2 = Now() 'Set curr time
        Try
            If boolRoboRunning = False Then
                ' Runs on every recursive call and reads the running total so far, so the
                ' destination labels show a growing partial size during the scan. Example:
                ' 3,145,728 bytes counted gives 3072 KB, 3.00 MB, 0.0029 GB.
                lngDir2KB = Math.Round(lngSizeofDest / 1024) 'KB
                lngDir2MB = lngDir2KB / 1024 'MB
                lngDir2GB = lngDir2MB / 1024
                SetText_lblDirSize2(lngDir2KB & " KB   " & Format(lngDir2MB, "0.00") & " MB   " & Format(lngDir2GB, "0.0000") & " GB")
                decDir2 = lngDir2KB 'MB
                ' FormatPercent uses two decimals by default. The completion checks compare
                ' lblDifPercentage against the exact text "100.00%", so this format and the check
                ' must change together.
                Dim strDifPercentage As String = FormatPercent(decDir2 / decDir1)
                SetText_lblDirSize2(lngDir2KB & " KB   " & Format(lngDir2MB, "0.00") & " MB   " & Format(lngDir2GB, "0.0000") & " GB")
                SetText_lblDirDiff((decDir1 - decDir2) & " KB   " & Format(lngDir1MB - lngDir2MB, "0.00") & " MB   " & Format(lngDir1GB - lngDir2GB, "0.0000") & " GB")
                SetText_lblDifPercentage(strDifPercentage)

                If Not boolRoboRunning = True Then
                    ' This MB gap is the amount used for the final average in TimerKbps_Tick. It
                    ' is only refreshed while boolRoboRunning is False.
                    decDir1andDir2difference = Format(lngDir1MB - lngDir2MB, "0.00")
                End If
            Else

            End If
        Catch ex As Exception

        End Try

        'Set and conatin errors
        Try
            Dim dir As New DirectoryInfo(sPath)
            Dim oFile As System.IO.FileInfo
            Dim oDir As System.IO.DirectoryInfo

            For Each oFile In dir.GetFiles
                lsize = lsize + oFile.Length    'add file size to lsize to return
            Next

            ' Adds only this folder's own file bytes, before recursion, so the field ends as the
            ' full tree total while lsize carries the return value. BWDirSize2_DoWork must zero it
            ' first or totals pile up across runs.
            lngSizeofDest = lngSizeofDest + lsize
            If bRecursive Then
                For Each oDir In dir.GetDirectories
                    lsize = lsize + DirectorySize2(oDir.FullName, True, strDir1or2)
                Next
            End If
        Catch exE As FileNotFoundException

        Catch ex As Exception
            ' Any failure other than FileNotFoundException makes this folder and its subtree count
            ' as 0 in the parent's lsize.
            Return 0
        End Try

        ' this sx00ks, has to be a better method?
        decKbpsCurrent = Format(lsize / 1024, "0.00")

        Return lsize
    End Function

    Sub FileListArray(ByVal strFile As String)
        Try
            SetText_lstFiles(My.Computer.Clock.LocalTime.ToString & " | " & strFile)
        Catch ex As Exception

        End Try

    End Sub

    Private Sub lnkChange(ByVal i As Integer)
        Try
            ' i must be a valid index in both strSourcearr and strDestarr. An out-of-range index
            ' ends in the message box below.
            lblSource.Text = strSourcearr(i)
            lblDestination.Text = strDestarr(i)
            strSource = strSourcearr(i)
            strDest = strDestarr(i)
            FSWSource.Path = strSource
            FSWDest.Path = strDest
            Me.Text = String.Format("RoboCop RoboCopy  {0}  --  {1}", strSource, strDest)
            ' Only the source size is recalculated here. The destination is refreshed by FSWDest
            ' events and TimerFSW.
            If Me.BWDirSize.IsBusy <> True Then
                Me.BWDirSize.RunWorkerAsync()
            End If
        Catch ex As Exception
            MsgBox("There has been an 3rr0r switching between the running robo's." & vbNewLine & _
                   "This is really unexpected... here are the debugging details:" & vbNewLine & vbNewLine & _
                   ex.ToString & vbNewLine & vbNewLine & _
                   ex.Message, MsgBoxStyle.Critical, "3rr0r - Failed to Switch running Robo's :(")

        End Try


    End Sub
#End Region

    ' Used for filesystemwatcher events
    Private Sub FSWSource_changed(ByVal sender As Object, ByVal e As System.IO.FileSystemEventArgs) Handles FSWSource.Changed
        Try
            ' RunWorkerAsync on a busy worker throws InvalidOperationException. Events that arrive
            ' while it is busy are dropped, not queued.
            If Me.BWDirSize.IsBusy = True Then
                Exit Sub
            Else
                Me.BWDirSize.RunWorkerAsync()
            End If
        Catch ex As Exception
            MsgBox("Error : " & vbNewLine & vbNewLine & ex.ToString & vbNewLine & vbNewLine & ex.Message)
            TimerFSW.Stop()
        End Try

    End Sub

    Private Sub FSWSource_Deleted(ByVal sender As Object, ByVal e As System.IO.FileSystemEventArgs) Handles FSWSource.Deleted
        Try
            If Me.BWDirSize.IsBusy = True Then
                Exit Sub
            Else
                Me.BWDirSize.RunWorkerAsync()
            End If
        Catch ex As Exception
            MsgBox("Error : " & vbNewLine & vbNewLine & ex.ToString & vbNewLine & vbNewLine & ex.Message)
            TimerFSW.Stop()
        End Try


    End Sub

    Private Sub FSWDest_changed(ByVal sender As Object, ByVal e As System.IO.FileSystemEventArgs) Handles FSWDest.Changed

        Try
            ' Same skip-when-busy rule as the source handlers. Dropped events are covered by
            ' TimerFSW ticks and later events.
            If Me.BWDirSize2.IsBusy = True Then
                Exit Sub
            Else
                Me.BWDirSize2.RunWorkerAsync()
            End If
        Catch ex As Exception
            MsgBox("Error : " & vbNewLine & vbNewLine & ex.ToString & vbNewLine & vbNewLine & ex.Message)
            TimerFSW.Stop()
        End Try

        ' if robo's done... stop?
        If lblDifPercentage.Text = "100.00%" Then
            TimerFSW.Stop()
            lblFileName.Text = ""
        End If
        ' start/reset the timer
        Try
            If Not boolMir = True Then

                ' Stop and Start again resets TimerFSW, so it goes on refreshing the destination.
                TimerFSW.Stop()
                TimerFSW.Start()
            End If
        Catch ex As Exception

        End Try


    End Sub

    Private Sub FSWDest_created(ByVal sender As Object, ByVal e As System.IO.FileSystemEventArgs) Handles FSWDest.Created
        ' Just doing some filelist array stuff...
        Dim strTempFile As String = e.FullPath

        SetText_lblFileName(strTempFile)
        FileListArray(strTempFile)
        If lblDifPercentage.Text = "100.00%" Then
            TimerFSW.Stop()
            lblFileName.Text = ""
        End If

    End Sub

    Private Sub FSWDest_Deleted(ByVal sender As Object, ByVal e As System.IO.FileSystemEventArgs) Handles FSWDest.Deleted
        Try
            If Me.BWDirSize2.IsBusy = True Then
                Exit Sub
            Else
                Me.BWDirSize2.RunWorkerAsync()
            End If
        Catch ex As Exception
            MsgBox("Error : " & vbNewLine & vbNewLine & ex.ToString & vbNewLine & vbNewLine & ex.Message)
            TimerFSW.Stop()
        End Try

        If lblDifPercentage.Text = "100.00%" Then
            TimerFSW.Stop()
        End If
        ' start/reset the timer
        Try
            If Not boolMir = True Then
                TimerFSW.Stop()
                TimerFSW.Start()
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub BWGetSourceGetDest_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BWGetSourceGetDest.DoWork
        ' strGsGd is set by TimerRC_Tick just before the start, and only while the worker is idle,
        ' so DoWork and completion see the same value.
        If strGsGd = "SOURCE" Then GetSource() Else GetDest()
    End Sub

    Private Sub BWGetSourceGetDest_WorkCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BWGetSourceGetDest.RunWorkerCompleted
        If strGsGd = "SOURCE" Then
            lblSource.Text = strSource
            FSWSource.Path = strSource
            boolSource = True
            If BWDirSize.IsBusy <> True Then
                ' Nothing on a Long is 0.
                lngSizeofSource = Nothing
                BWDirSize.RunWorkerAsync()
            End If
        Else
            lblDestination.Text = strDest
            FSWDest.Path = strDest
            boolDest = True
            If BWDirSize2.IsBusy <> True Then
                ' Nothing on a Long is 0.
                lngSizeofDest = Nothing
                BWDirSize2.RunWorkerAsync()
            End If
        End If
    End Sub

    ' had to add in another bgworker so there woudn't be an error "cross threading bollox"
    ' and just put this in a bgw worker, makes it easier in a separate thread like winxp? ;/
    Private Sub BWKillPID_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BWKillPID.DoWork

        Try
            ReaderPID()
            ' Comparing an Integer with Nothing compares it with 0, so a PID of 0 counts as no PID
            ' to kill.
            If Not intPIDKill = Nothing Then
                ' GetProcessById throws ArgumentException if the process has already exited. The
                ' message box below reports it.
                Dim p As Process = Process.GetProcessById(intPIDKill)
                p.Kill()

            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub BWKillPID_WorkCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BWKillPID.RunWorkerCompleted

    End Sub

    Private Sub BWDirSize_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BWDirSize.DoWork
        ' Same as assigning 0. This clears any total left from an earlier run.
        lngSizeofSource = Nothing
        Try
            ' dir size dir1 / source
            lngDir1KB = Math.Round(DirectorySize(strSource, True, "SOURCE") / 1024)  ' KB
            lngDir1MB = lngDir1KB / 1024 ' MB 
            lngDir1GB = lngDir1MB / 1024
            decDir1 = lngDir1KB 'MB
        Catch ex As Exception
            MsgBox("Error : " & vbNewLine & vbNewLine & ex.ToString & vbNewLine & vbNewLine & ex.Message)
        End Try


    End Sub

    Private Sub BWDirSize_WorkCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BWDirSize.RunWorkerCompleted
        ' moved from dowork()
        Try
            lblDirSize1.Text = lngDir1KB & " KB   " & Format(lngDir1MB, "0.00") & " MB   " & Format(lngDir1GB, "0.0000") & " GB"
            ' Percentages are shown only once a destination is set. Before that, decDir2 would be
            ' meaningless.
            If Not strDest Is Nothing Then
                ' set and declare percentage stuff
                Dim strDifPercentage As String = FormatPercent(decDir2 / decDir1)
                Dim intDirPercentage As Integer = Format(decDir2 / decDir1 * 100, "0")
                SetText_lblDirDiff((decDir1 - decDir2) & " KB   " & Format(lngDir1MB - lngDir2MB, "0.00") & " MB   " & Format(lngDir1GB - lngDir2GB, "0.0000") & " GB")
                SetText_lblDifPercentage(strDifPercentage)
                Try
                    ' ProgressBar.Value throws ArgumentOutOfRangeException above Maximum. This
                    ' happens when the destination is larger than the source, and it is swallowed.
                    StepPB(intDirPercentage)

                Catch ex As Exception

                End Try
            End If

        Catch ex As Exception

        End Try

        ' Retries the destination calculation now that decDir1 has a value, then clears the flag
        ' so it retries only once per failure.
        If boolDestFail = True Then
            boolDestFail = False
            Try
                If Me.BWDirSize2.IsBusy <> True Then
                    Me.BWDirSize2.RunWorkerAsync()
                End If
            Catch ex As Exception

            End Try
        End If
        picLoadcirc.Visible = False
    End Sub


    ' dir2 / dest
    Private Sub BWDirSize2_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BWDirSize2.DoWork

        ' The zero matters: DirectorySize2 adds to this field on every recursive call.
        lngSizeofDest = Nothing ' might as well?


        Try  ' dir size dir2 / dest

            lngDir2KB = Math.Round(DirectorySize2(strDest, True, "DESTINATION") / 1024)  ' KB
            lngDir2MB = lngDir2KB / 1024 ' MB 
            lngDir2GB = lngDir2MB / 1024
            decDir2 = lngDir2KB  ' MB
        Catch ex As Exception
            MsgBox("Error : " & vbNewLine & vbNewLine & ex.ToString & vbNewLine & vbNewLine & ex.Message)
        End Try

    End Sub

    Private Sub BWDirSize2_WorkCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BWDirSize2.RunWorkerCompleted
        Try
            Dim strDifPercentage As String = FormatPercent(decDir2 / decDir1)
            Dim intDirPercentage As Integer = Format(decDir2 / decDir1 * 100, "0")

            SetText_lblDirSize2(lngDir2KB & " KB   " & Format(lngDir2MB, "0.00") & " MB   " & Format(lngDir2GB, "0.0000") & " GB")
            SetText_lblDirDiff((decDir1 - decDir2) & " KB   " & Format(lngDir1MB - lngDir2MB, "0.00") & " MB   " & Format(lngDir1GB - lngDir2GB, "0.0000") & " GB")
            SetText_lblDifPercentage(strDifPercentage)
            If Not boolRoboRunning = True Then
                decDir1andDir2difference = Format(lngDir1MB - lngDir2MB, "0.00")
            End If
            Try
                StepPB(intDirPercentage)

            Catch ex As Exception

            End Try

        Catch ex As Exception
            ' Usually a divide by zero because decDir1 is still 0. The flag makes the next source
            ' completion restart this worker once.
            boolDestFail = True
        End Try

        picLoadcirc2.Visible = False
    End Sub


#Region "       Threading Callbacks        "
    ' threading callbacks
    Delegate Sub settextcallback(ByVal [text] As String)
    Private Sub SetText_lblFileName(ByVal [text] As String)
        If Me.lblFileName.InvokeRequired Then
            Dim d As New settextcallback(AddressOf SetText_lblFileName)

            Me.Invoke(d, New Object() {[text]})
        Else
            Me.lblFileName.Text = [text]
        End If
    End Sub
    Private Sub SetText_lbDirSize1(ByVal [text] As String)
        If Me.lblDirSize1.InvokeRequired Then
            Dim d As New settextcallback(AddressOf SetText_lbDirSize1)

            Me.lblDirSize1.Invoke(d, New Object() {[text]})
        Else
            Me.lblDirSize1.Text = [text]
        End If
    End Sub
    Private Sub SetText_lbDirSize2(ByVal [text] As String)
        If Me.lblDirSize2.InvokeRequired Then
            Dim d As New settextcallback(AddressOf SetText_lbDirSize2)

            Me.Invoke(d, New Object() {[text]})
        Else
            Me.lblDirSize2.Text = [text]
        End If
    End Sub
    Private Sub SetText_lblDirDiff(ByVal [text] As String)
        If Me.lblDirDiff.InvokeRequired Then
            Dim d As New settextcallback(AddressOf SetText_lblDirDiff)

            Me.lblDirDiff.Invoke(d, New Object() {[text]})
        Else
            Me.lblDirDiff.Text = [text]
        End If
    End Sub
    Private Sub SetText_lblDirSize2(ByVal [text] As String)
        If Me.lblDirSize2.InvokeRequired Then
            Dim d As New settextcallback(AddressOf SetText_lblDirSize2)

            Me.lblDirSize2.Invoke(d, New Object() {[text]})
        Else
            Me.lblDirSize2.Text = [text]
        End If
    End Sub
    Private Sub SetText_lblDifPercentage(ByVal [text] As String)
        If Me.lblDifPercentage.InvokeRequired Then
            Dim d As New settextcallback(AddressOf SetText_lblDifPercentage)

            Me.lblDifPercentage.Invoke(d, New Object() {[text]})
        Else
            ' The FileList mirror is updated only on the UI thread branch. Calls from a worker
            ' thread reach it after Invoke re-enters this method.
            Me.lblDifPercentage.Text = [text]
            ' filelist form percentage label also! quick fix stuff
            FileList.lblFileListPerc.Text = [text]
        End If
    End Sub
    Private Sub SetText_lblTimeKbps(ByVal [text] As String)
        If Me.lblTimeKbps.InvokeRequired Then
            Dim d As New settextcallback(AddressOf SetText_lblTimeKbps)

            Me.Invoke(d, New Object() {[text]})
        Else
            Me.lblTimeKbps.Text = [text]
            FileList.lblFileListSpeed.Text = [text]
        End If
    End Sub

    Private Sub SetText_lblEta(ByVal [text] As String)
        If Me.lblEta.InvokeRequired Then
            Dim d As New settextcallback(AddressOf SetText_lblEta)

            Me.Invoke(d, New Object() {[text]})
        Else
            Me.lblEta.Text = [text]
        End If
    End Sub


    ' progress bar
    Private Delegate Sub stepPBTotal(ByVal i As Integer)   ' callback?
    Private Sub StepPB(ByVal i As Integer)             ' stepper that I call from everywhere
        ' InvokeRequired required compares the thread ID of the
        ' calling thread to the thread ID of the creating thread.
        ' If these threads are different, it returns true.
        If Me.PBTotal.InvokeRequired Then
            Dim d As New stepPBTotal(AddressOf StepPB)
            ' Re-enters StepPB on the UI thread, which then takes the Else branch.
            Me.Invoke(d, New Object() {i})
        Else
            Me.PBTotal.Value = i
            ' filelist form progressbar
            FileList.ProgressBarFileList.Value = i

        End If

    End Sub
    Private Sub SetText_lstFiles(ByVal [text] As String)
        ' InvokeRequired required compares the thread ID of the
        ' calling thread to the thread ID of the creating thread.
        ' If these threads are different, it returns true.
        If FileList.lstFiles.InvokeRequired Then
            Dim d As New settextcallback(AddressOf SetText_lstFiles)
            Me.Invoke(d, New Object() {[text]})
        Else
            FileList.lstFiles.Items.Add([text])

            If boolFilelistautoscrool = True Then
                ' Keeps the newest entry in view when auto-scroll is on.
                FileList.lstFiles.TopIndex = FileList.lstFiles.Items.Count - 1
            End If
        End If

    End Sub

#End Region

#Region "       My Timer Events       "

    Private Sub TimerRC_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerRC.Tick

        ' note: might as well make it just look for existence of the file and it wouldn't have to use dir's etc... WOOT
        If My.Computer.FileSystem.FileExists("c:\temp\RoboCopRoboCopy\source.ini") = True Then
            If Me.BWGetSourceGetDest.IsBusy <> True Then
                strGsGd = "SOURCE"
                Me.BWGetSourceGetDest.RunWorkerAsync()
            End If
        End If

        If My.Computer.FileSystem.FileExists("c:\temp\RoboCopRoboCopy\dest.ini") = True Then
            ' If both ini files exist, the source request wins this tick because the worker was
            ' just started. The destination is picked up on a later tick.
            If Me.BWGetSourceGetDest.IsBusy <> True Then
                strGsGd = "DEST"
                Me.BWGetSourceGetDest.RunWorkerAsync()
            End If
        End If


    End Sub

    Private Sub TimerFSW_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerFSW.Tick
        ' get destination dir size bgworker
        Try
            If Me.BWDirSize2.IsBusy = True Then
                Exit Sub
            Else
                Me.BWDirSize2.RunWorkerAsync()
            End If
        Catch ex As Exception
            MsgBox("Error : " & vbNewLine & vbNewLine & ex.ToString & vbNewLine & vbNewLine & ex.Message)
            TimerFSW.Stop()
        End Try

        ' if robo's done... stop?
        If lblDifPercentage.Text = "100.00%" Then
            TimerFSW.Stop()

        End If


    End Sub

    ' Shows Kb/s in form
    Private Sub TimerKbps_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerKbps.Tick

        '****************************************************************

        ' Constantly calculating Kb/s

        Dim decKbpsChange As Decimal
        Try
            Dim timeTotal As TimeSpan = Now.Subtract(start_Time) ' The elapsed time as a TimeSpan value.

            Dim secondsTotalString As String = timeTotal.TotalSeconds.ToString("0")   ' elapsed seconds as a whole number string

            ' The change in destination KB since the last tick. A nonzero value means the
            ' destination changed.
            decKbpsChange = CDec(Format(decKbpsCurrent - decKbpsPrevious, "0.00"))
            If Not decKbpsChange = 0 Then ' CANT DIV ZERO ( problems with saying KB/S some times cause of the 0 sec)
                Dim decsecs As Decimal = Convert.ToDecimal(secondsTotalString)
                Dim lngDir2MBtemp As Decimal = Format(lngDir2MB, "0.00")
                ' This is an average since start_Time, not an instantaneous rate. Example: 300.00
                ' MB after 60 s gives 5.00 MB/s. A zero second count throws and is swallowed
                ' below.
                SetText_lblTimeKbps(Format((lngDir2MBtemp) / decsecs, "0.00") & " MB/s")
                decMbs = CDec(Format(lngDir2MBtemp / decsecs, "0.00"))

            End If
            ' The previous reading is kept only when the current one is nonzero, so a reset to 0
            ' does not erase the last real size.
            If Not decKbpsCurrent = 0 Then
                decKbpsPrevious = decKbpsCurrent
            End If
        Catch ex As Exception

        End Try
        ' if robo's done... stop?
        If lblDifPercentage.Text = "100.00%" Then
            stop_Time = Now
            If ElapsedTime() = True Then

                ' Example: a gap of 2048.00 MB over an elapsed value of 400 gives 5.12.
                Dim decTimeElapsedforAverageCalculation As Decimal = Convert.ToDecimal(strElapsedTime)
                SetText_lblTimeKbps("Average: " & Format(decDir1andDir2difference / decTimeElapsedforAverageCalculation, "0.00") & " MB/s")
                FileListArray("Average: " & Format(decDir1andDir2difference / decTimeElapsedforAverageCalculation, "0.00") & " MB/s")
                lblFileName.Text = ""
                lblEta.Text = ""
            End If

            ' Both timers stop at 100.00% whether or not ElapsedTime() returned True.
            TimerKbps.Stop()
            TimerEta.Stop()
        End If

    End Sub



#End Region


#Region "   Form Designer   "

#End Region
End Class
