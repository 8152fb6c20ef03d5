Imports System
Imports System.Net.WebRequestMethods

Public Class UpdateCheck

    Public Delegate Sub settextcallback(ByVal [text] As String)
    Dim boolCheckFailed As Boolean  ' a check failed with something other than a not-found reply
    Private Sub SetText_lblStatus(ByVal [text] As String)
        ' Writes to the label from a non-UI thread are marshalled to the form's thread with
        ' Invoke.
        If Me.lblStatus.InvokeRequired Then
            Dim d As New settextcallback(AddressOf SetText_lblStatus)
            Me.Invoke(d, New Object() {[text]})
        Else
            Me.lblStatus.Text = [text]
        End If
    End Sub

    Private Sub UpdateCheck_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        SetText_lblStatus(My.Computer.Clock.LocalTime & " - Connecting to updates.example/robocop-robocopy...") 'set the status of the check

        ' The marquee runs until a result is known; every outcome then shows a full continuous
        ' bar.
        Me.ProgressBar1.Style = ProgressBarStyle.Marquee

        ' Two one-second timers chain: Timerstart starts TimerCheckupdate, whose first tick runs
        ' the checks. The form is shown and the status label drawn before the blocking web
        ' requests.
        Timerstart.Start()

    End Sub

    ''' <summary>
    ''' Returns True only when GetResponse succeeds and False on a WebException. New Uri sits
    ''' outside the Try, so a malformed URL throws instead of returning False.
    ''' </summary>
    Private Function FileExists(ByVal strCheckURL As String)
        ' Return True if the file exists
        Dim fileURL As Uri
        Dim fileRequest As System.Net.WebRequest
        Dim fileResponse As System.Net.WebResponse

        ' Create a URI object.
        fileURL = New Uri(strCheckURL)

        ' Create a new WebRequest Object to the desired file.
        fileRequest = System.Net.WebRequest.Create(fileURL)

        ' Attempt to open the file.
        Try
            'To check on a standard HTTP server...
            fileResponse = fileRequest.GetResponse
            fileResponse.Close()


            fileRequest = Nothing
            Return True

            ' If the file does not exist, an exception will be thrown.
        Catch ex As System.Net.WebException
            fileRequest = Nothing
            ' Only a not-found reply says that the file is missing. A time-out, a refused
            ' connection or a server error is noted in boolCheckFailed.
            boolCheckFailed = Not (TypeOf ex.Response Is System.Net.HttpWebResponse AndAlso CType(ex.Response, System.Net.HttpWebResponse).StatusCode = System.Net.HttpStatusCode.NotFound)
            Return False
        End Try

    End Function

    Private Sub TimerCheckupdate_Tick(sender As Object, e As EventArgs) Handles TimerCheckupdate.Tick
        runchecks()
        Timerstart.Stop()
    End Sub

    Private Sub runchecks()
        ' Both timers stop before any MsgBox. A modal box keeps pumping messages, so a running
        ' timer would call runchecks again behind it.
        Timerstart.Enabled = False
        Timerstart.Stop()
        TimerCheckupdate.Enabled = False
        TimerCheckupdate.Stop()
        Dim tmpAppVersion As String
        ' IsAvailable only reports a usable network connection, so internet access is checked
        ' separately below.
        If My.Computer.Network.IsAvailable = True Then
            tmpAppVersion = My.Application.Info.Version.ToString

            Dim Tmpletters() As String
            Tmpletters = Split(tmpAppVersion, ".")

            tmpAppVersion = Tmpletters(0) & Tmpletters(1) & Tmpletters(2) & Tmpletters(3)

            ' A failure here reports no internet rather than offering an update.
            If FileExists("http://www.google.com") = True Then 'check if we can access google to fetch the update file
                ' A missing page means an update exists. Only a not-found reply counts as missing;
                ' any other failure is reported as an error.
                If FileExists("http://updates.example/" & tmpAppVersion & ".html") = False AndAlso Not boolCheckFailed Then 'check if the current verison is outdated
                    SetText_lblStatus(My.Computer.Clock.LocalTime & " - Update Found!") 'set the status of the check"

                    Me.ProgressBar1.Style = ProgressBarStyle.Continuous
                    Me.ProgressBar1.Value = 100

                    Dim res As MsgBoxResult = MsgBox("An update is availiable.  Would you like to update now?", MsgBoxStyle.YesNo, "Update Now") 'ask if you want to update

                    If res = vbYes Then
                        Try
                            Dim theUrl As String = ("http://updates.example/robocop-robocopy.html")
                            'start the web page
                            Shell("explorer.exe " & theUrl, AppWinStyle.NormalFocus)
                            Me.Close()
                        Catch ex As Exception
                            SetText_lblStatus(My.Computer.Clock.LocalTime & " - ERROR - Failed to connect.") 'set the status of the check
                            Me.ProgressBar1.Style = ProgressBarStyle.Continuous
                            Me.ProgressBar1.Value = 100
                            MsgBox("There was an error connecting to updates.example/robocop-robocopy.html" & vbNewLine & vbNewLine & ex.Message & vbNewLine & vbNewLine & ex.ToString, MsgBoxStyle.Exclamation, "Error Updating")
                            Me.Close()
                        End Try
                    Else
                        Me.Close()
                    End If
                ElseIf boolCheckFailed Then
                    SetText_lblStatus(My.Computer.Clock.LocalTime & " - ERROR - Failed to connect.") 'set the status of the check
                    Me.ProgressBar1.Style = ProgressBarStyle.Continuous
                    Me.ProgressBar1.Value = 100
                    MsgBox("There was an error connecting to updates.example/robocop-robocopy." & vbNewLine & "Please try again later.", MsgBoxStyle.Exclamation, "Error Checking for Updates")
                    Me.Close()
                Else
                    SetText_lblStatus(My.Computer.Clock.LocalTime & " - No update required.  This is the latest verison") 'set the status of the check"

                    Me.ProgressBar1.Style = ProgressBarStyle.Continuous
                    Me.ProgressBar1.Value = 100

                    MsgBox("This version is the latest version.  No update required.", MsgBoxStyle.Information, "Latest Version")
                    Me.Close()
                End If
            Else
                SetText_lblStatus(My.Computer.Clock.LocalTime & " - ERROR - No Internet connection") 'set the status of the check

                Me.ProgressBar1.Style = ProgressBarStyle.Continuous
                Me.ProgressBar1.Value = 100

                MsgBox("Unable to connect to the internet to check for updates." & vbNewLine & "Please connect to the internet and try again.", MsgBoxStyle.Information, "No internet connection")
                Me.Close()
            End If
        Else
            SetText_lblStatus(My.Computer.Clock.LocalTime & " - ERROR - No LAN/Internet connection") 'set the status of the check

            Me.ProgressBar1.Style = ProgressBarStyle.Continuous
            Me.ProgressBar1.Value = 100

            MsgBox("There is no internet or LAN connection availiable.  Connect to the internet and try again.", MsgBoxStyle.Information, "No internet/LAN connection")
            Me.Close()
        End If
    End Sub

    Private Sub Timerstart_Tick(sender As Object, e As EventArgs) Handles Timerstart.Tick
        TimerCheckupdate.Start()
    End Sub

End Class
