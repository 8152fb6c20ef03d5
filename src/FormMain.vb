Imports System.Text 'StringBuilder


Partial Public Class Main
    Inherits System.Windows.Forms.Form


    'Lists Timer Update
    Private Sub TimerEta_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerEta.Tick

        Dim intDay, intHr, intMi, intSe As Decimal
        Dim decInTotalTime As Decimal

        Dim strDays As String
        Try

            ' Remaining MB divided by the MB/s rate gives seconds left, rounded to two places;
            ' e.g. (1500 - 300) / 10 = 120.00. A zero rate throws, and the catch below shows
            ' "0:0:0:00".
            decInTotalTime = Format(((lngDir1MB - lngDir2MB) / decMbs), "0.00")
            intSe = decInTotalTime

            ' Whole minutes are peeled off, so seconds can keep the fraction; e.g. 3725.50 s
            ' becomes 1 hr, 2 min, 5.50 s, shown as "0:1:2:5.50".
            Do While intSe >= 60
                intSe = intSe - 60
                intMi += 1
            Loop

            'Convert to hrs
            Do While intMi >= 60
                intMi = intMi - 60
                intHr += 1
            Loop
            '-----------------------------

            'Converting to Days
            Do While intHr >= 24
                intHr = intHr - 24
                intDay += 1
            Loop
            '-----------------------------

            strDays = intDay & ":" & intHr & ":" & intMi & ":" & intSe


            SetText_lblEta(strDays)

        Catch ex As Exception
            SetText_lblEta("0:0:0:00")
        End Try


        ' The timer stops only when the label text equals exactly "100.00%"; any other format
        ' keeps it ticking.
        If lblDifPercentage.Text = "100.00%" Then    'Replacement for BWWorkerCompleted Function
            lblFileName.Text = ""
            lblEta.Text = ""
            TimerEta.Stop()

        End If

    End Sub


    Private Sub chkMir_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkMir.CheckedChanged

        ' Mirror mode excludes the other two options only when it becomes checked; unchecking it
        ' restores nothing.
        If chkMir.CheckState = Windows.Forms.CheckState.Checked Then
            chkxo.CheckState = Windows.Forms.CheckState.Unchecked
            chkE.CheckState = Windows.Forms.CheckState.Unchecked
        End If
    End Sub

End Class

Module ModuleMain
    Public boolRegInstalled As Boolean                'Registry Status
    Public boolDest As Boolean = False
    Public strSource As String
    Public strDest As String
    Public boolSource As Boolean
    Public boolStart_Time_Force As Boolean = True
    Public boolFromOptions As Boolean                 'Options to run from Help menu or buttoon
    Public intAFC As Integer                          'Window Opened after Form context menu

    Public start_Time As DateTime                     'dim the time start reach
    Public stop_Time As DateTime                      'dim the time stop reach
    Public Elapsed_Time As TimeSpan                   'timespan object
    Public strElapsedTime As String                   'time sting double in second 
    Public boolFilelistautoscrool As Boolean = True   'Autoscroll for File list


    ''' <summary>
    ''' Runs only if the registry entries exist or could be written. The exe copy always overwrites,
    ''' while Robocopy is copied only when it is missing.
    ''' </summary>
    Sub RightClickOptions()
        Try
            If ReadRegSettings() = True Then                            'Check for RegKey
                If My.Computer.FileSystem.DirectoryExists _
                ("C:\temp\RoboCopRoboCopy") = False Then                 'IF the folder does not exist create it
                    My.Computer.FileSystem.CreateDirectory("C:\temp\RoboCopRoboCopy")
                End If
                Try
                    My.Computer.FileSystem.CopyFile(My.Application.Info.DirectoryPath & "\RoboCopRoboCopy.exe", _
                            "C:\temp\RoboCopRoboCopy\RoboCopRoboCopy.exe", True)     'Copy RoboCopRoboCopy.exe to the temp folder
                Catch ex As Exception
                End Try
                Try
                    Main.WriteRoboRC()                                          'Write the RoboRC File
                Catch ex As Exception
                End Try
                Try
                    If My.Computer.FileSystem.FileExists("C:\temp\RoboCopRoboCopy\Robocopy.exe") = False Then  'IF RoboCopy dont exist copy it
                        If My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath & "\RoboCopy.exe") = True Then
                            My.Computer.FileSystem.CopyFile(My.Application.Info.DirectoryPath & "\RoboCopy.exe", _
                                                "C:\temp\RoboCopRoboCopy\RoboCopy.exe", True)        'Copy RoboCopy
                        End If
                    End If
                Catch ex As Exception
                End Try
                Try
                    Dim args() As String = Environment.GetCommandLineArgs        'Get the arguments from sendto button
                    ' The menu passes "-s" or "-d" and a folder path; a flag without a path throws
                    ' here and the message is shown.
                    If args.Length > 1 Then
                        If args(1) = "-s" Then                                  'source item
                            Main.lblSource.Text = args(2)
                            strSource = args(2)

                            Main.FSWSource.Path = strSource
                            boolSource = True

                            ' RunWorkerAsync throws if the worker is already running, hence the
                            ' IsBusy check.
                            If Main.BWDirSize.IsBusy <> True Then Main.BWDirSize.RunWorkerAsync()       ' Start the asynchronous operation.
                        ElseIf args(1) = "-d" Then                              'destination item
                            Main.lblDestination.Text = args(2)
                            strDest = args(2)

                            Main.FSWDest.Path = strDest
                            boolDest = True

                            If Main.BWDirSize2.IsBusy <> True Then Main.BWDirSize2.RunWorkerAsync()
                        End If
                        ' This starts for any first argument, even an unknown flag.
                        If Main.BWKillPID.IsBusy <> True Then Main.BWKillPID.RunWorkerAsync()
                    End If
                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try


            End If
        Catch ex As Exception
        End Try
    End Sub


    ''' <summary>
    ''' Writing under HKEY_CLASSES_ROOT needs administrator rights. On failure it returns False, and
    ''' the message is shown only when the call came from the options, then it is silenced again.
    ''' </summary>
    Function ReadRegSettings()
        Try
            ' Only the source entry's "ver" value is checked. Both entries are written together,
            ' and an existing one is never rewritten for a newer version. The command runs RoboRC.bat
            ' from the program's own folder, since any local user may replace files in c:\temp.
            If My.Computer.Registry.GetValue("HKEY_CLASSES_ROOT\Folder\shell\RoboCop RoboCopy Source\command", "ver", Nothing) Is Nothing Then
                My.Computer.Registry.SetValue("HKEY_CLASSES_ROOT\Folder\shell\RoboCop RoboCopy Source\command", "ver", My.Application.Info.Version.ToString)
                My.Computer.Registry.SetValue("HKEY_CLASSES_ROOT\Folder\shell\RoboCop RoboCopy Source\command", "", """" & My.Application.Info.DirectoryPath & "\RoboRC.bat"" 1 ""%1""")

                My.Computer.Registry.SetValue("HKEY_CLASSES_ROOT\Folder\shell\RoboCop RoboCopy Destination\command", "ver", My.Application.Info.Version.ToString)
                My.Computer.Registry.SetValue("HKEY_CLASSES_ROOT\Folder\shell\RoboCop RoboCopy Destination\command", "", """" & My.Application.Info.DirectoryPath & "\RoboRC.bat"" 2 ""%1""")
                boolRegInstalled = True
            Else
                boolRegInstalled = True
            End If
            Return True
        Catch ex As Exception
            boolRegInstalled = False
            If boolFromOptions = True Then
                MsgBox("Please run RoboCopRoboCopy.exe one time as Administrator to install the registry keys for the right click folder context menu options." & vbCrLf & vbCrLf _
                    & "Error : " & vbCrLf & ex.Message & vbCrLf & vbCrLf & "Details : " & vbCrLf & ex.ToString())
                boolFromOptions = False
            End If

            Return False
        End Try
    End Function

    ''' <summary>
    ''' Returns False unless both times are set, since an unset DateTime equals Nothing. For
    ''' example, 2.5 s gives "2.500000".
    ''' </summary>
    Function ElapsedTime()
        Try
            If start_Time = Nothing Then
                Return False
            ElseIf stop_Time = Nothing Then
                Return False
            End If

            Elapsed_Time = stop_Time.Subtract(start_Time)               'Calculat the elapsed time 

            Dim [double] = Elapsed_Time.TotalSeconds                    'Convert it to second  00.000000

            strElapsedTime = [double].ToString("0.000000")              'Convert it to string  00.000000

            ' Both times are cleared, so each measurement needs a new start and stop.
            start_Time = Nothing                                        'Reset start time
            stop_Time = Nothing

        Catch ex As Exception
            Return False
        End Try
        Return True
    End Function

End Module
