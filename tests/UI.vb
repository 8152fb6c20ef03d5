Imports System.Reflection
Imports System.Threading
Imports Microsoft.VisualBasic.ApplicationServices
Imports RoboCop_RoboCopy

''' <summary>
''' Runs the tests on one thread with a message loop, as the program runs: the default forms of
''' My.Forms belong to the thread that made them. Dialogs that the program shows (message boxes,
''' InputBox, folder browser) are answered from a queue of replies, and each one is recorded.
''' </summary>
Public Module UI
    Private pump As Control
    Private ReadOnly replies As New Queue(Of String())
    Private ReadOnly seen As New List(Of Form), answered As New HashSet(Of Form)
    ''' <summary>Title and text of every dialog answered, in order.</summary>
    Public ReadOnly Dialogs As New List(Of String)
    ''' <summary>The working folder of the run, where the c:\temp\RoboCopRoboCopy files land.</summary>
    Public ReadOnly WorkFolder As String = IO.Path.Combine(IO.Path.GetTempPath(), "robocop-tests-" & Process.GetCurrentProcess().Id)

    ''' <summary>The file where stubs/explorer.exe notes each path or address it was handed.</summary>
    Public ReadOnly Explorer As String = IO.Path.Combine(WorkFolder, "explorer.log")

    ''' <summary>Runs body on the UI thread and hands back its failure.</summary>
    Sub Run(body As Action)
        If pump Is Nothing Then Start()
        Dim failure As Exception = Nothing
        pump.Invoke(Sub()
                        Try
                            body()
                        Catch ex As Exception
                            failure = ex
                        End Try
                    End Sub)
        If failure IsNot Nothing Then Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(failure).Throw()
    End Sub

    Private Sub Start()
        Dim ready As New ManualResetEvent(False)
        Dim t As New Thread(Sub()
                                IO.Directory.CreateDirectory(WorkFolder)
                                Environment.CurrentDirectory = WorkFolder
                                ' The program's own assembly information, as when RoboCopRoboCopy.exe is started
                                ' itself rather than through the test runner.
                                GetType(ApplicationBase).GetField("m_AssemblyInfo", BindingFlags.NonPublic Or BindingFlags.Instance).
                                    SetValue(Global.RoboCop_RoboCopy.My.MyProject.Application, New AssemblyInfo(GetType(Main).Assembly))
                                ' stubs/explorer.exe notes here what it was handed
                                Environment.SetEnvironmentVariable("EXPLORER_LOG", Explorer)
                                pump = New Control()
                                pump.CreateControl()
                                Dim answerer As New System.Windows.Forms.Timer With {.Interval = 250}
                                AddHandler answerer.Tick, AddressOf Answer
                                answerer.Start()
                                ready.Set()
                                Application.Run()
                            End Sub)
        t.SetApartmentState(ApartmentState.STA)
        t.IsBackground = True
        t.Start()
        ready.WaitOne()
        ' the message loop ends with the run, not aborted in the middle of a paint
        AddHandler AppDomain.CurrentDomain.ProcessExit, Sub()
                                                           pump.BeginInvoke(New Action(AddressOf Application.ExitThread))
                                                           t.Join(5000)
                                                           IO.Directory.Delete(WorkFolder, True)
                                                       End Sub
    End Sub

    ''' <summary>Queues the reply to the next dialog: the button to press, and text to type first.</summary>
    Sub Reply(button As String, Optional text As String = Nothing)
        replies.Enqueue({button, text})
    End Sub

    ' A dialog is answered on the tick after it was first seen, so it stays open a moment as
    ' for a person. Without a queued reply a message box gets its last button (No or OK) and
    ' another dialog its OK button.
    Private Sub Answer(sender As Object, e As EventArgs)
        answered.RemoveWhere(Function(f) Not f.Visible) ' a closed dialog may be shown again
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
            If Not f.Modal OrElse answered.Contains(f) Then Continue For
            If Not seen.Contains(f) Then
                seen.Add(f)
                Continue For
            End If
            answered.Add(f)
            Dim reply = If(replies.Count > 0, replies.Dequeue(), {Nothing, Nothing})
            Dim message = f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
            Dialogs.Add(f.Text & ": " & If(message IsNot Nothing, message.GetValue(f), ""))
            If message IsNot Nothing Then
                Dim buttons = CType(f.GetType().GetField("buttons", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f), Button())
                Dim choice = buttons.FirstOrDefault(Function(b) b IsNot Nothing AndAlso b.Text.Replace("&", "") = If(reply(0), ""))
                If choice Is Nothing Then choice = buttons.Last(Function(b) b IsNot Nothing)
                choice.PerformClick()
            Else
                Dim controls = AllControls(f)
                If reply(1) IsNot Nothing Then controls.OfType(Of TextBox)().First().Text = reply(1)
                Dim choice = controls.OfType(Of Button)().FirstOrDefault(Function(b) b.Text.Replace("&", "") = If(reply(0), "OK"))
                If choice Is Nothing Then choice = controls.OfType(Of Button)().First(Function(b) b.Text.Replace("&", "") = "Cancel")
                choice.PerformClick()
            End If
        Next
    End Sub

    Private Function AllControls(parent As Control) As List(Of Control)
        Dim all As New List(Of Control)
        For Each c As Control In parent.Controls
            all.Add(c)
            all.AddRange(AllControls(c))
        Next
        Return all
    End Function

    ''' <summary>The program's default forms, as the program's code reaches them.</summary>
    Friend Function Forms() As Global.RoboCop_RoboCopy.My.MyProject.MyForms
        Return Global.RoboCop_RoboCopy.My.MyProject.Forms
    End Function

    Function MainForm() As Main
        Return Forms().Main
    End Function

    ''' <summary>Lets the message loop run until condition holds or the time is up.</summary>
    Function WaitFor(condition As Func(Of Boolean), Optional seconds As Double = 15) As Boolean
        Dim until = Now.AddSeconds(seconds)
        Do Until condition()
            If Now > until Then Return False
            Application.DoEvents()
            Thread.Sleep(20)
        Loop
        Return True
    End Function

    ''' <summary>Picks a folder in the folder dialog that choose opens.</summary>
    Sub Pick(dialog As FolderBrowserDialog, folder As String, choose As Action)
        dialog.SelectedPath = folder
        Reply("OK")
        choose()
    End Sub

    ''' <summary>Chooses the folders, builds the script and runs it, then waits for the copy.</summary>
    Sub RunJob(m As Main, source As String, dest As String)
        Pick(m.FBDSource, source, AddressOf m.SelectSourceDirectory)
        Pick(m.FBDDestination, dest, AddressOf m.SelectDestinationDirectory)
        Reply("Yes")
        m.btnStartobocopy.PerformClick()
        Assert.True(WaitFor(Function() IO.Directory.GetFiles(dest).Length = IO.Directory.GetFiles(source).Length), String.Join(vbLf, Dialogs))
    End Sub

    ''' <summary>Clicks a control as the mouse does, for controls without PerformClick.</summary>
    Sub Click(target As Control)
        GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(target, {EventArgs.Empty})
    End Sub

    Sub ClickLink(link As LinkLabel)
        GetType(LinkLabel).GetMethod("OnLinkClicked", BindingFlags.NonPublic Or BindingFlags.Instance).
            Invoke(link, {New LinkLabelLinkClickedEventArgs(link.Links(0))})
    End Sub

    ''' <summary>Waits until explorer.exe was handed what, and tells whether it was.</summary>
    Function Opened(what As String) As Boolean
        Return WaitFor(Function() IO.File.Exists(Explorer) AndAlso IO.File.ReadAllLines(Explorer).Contains(what), 10)
    End Function

    ''' <summary>A new folder in the working folder with the given number of files of the given size.</summary>
    Function NewFolder(Optional files As Integer = 0, Optional bytes As Integer = 0) As String
        Dim folder = IO.Path.Combine(WorkFolder, "folder" & IO.Directory.CreateDirectory(WorkFolder).GetDirectories().Length)
        IO.Directory.CreateDirectory(folder)
        For i = 1 To files
            IO.File.WriteAllBytes(IO.Path.Combine(folder, "file" & i & ".bin"), New Byte(bytes - 1) {})
        Next
        Return folder
    End Function

    ''' <summary>Forgets the forms and module state of the previous test, as at a new start.</summary>
    Sub Fresh()
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
            f.Dispose()
        Next
        With Forms()
            .Main = Nothing : .FileList = Nothing : .OptionsHelp = Nothing : .UpdateCheck = Nothing : .AboutBox1 = Nothing
        End With
        strSource = Nothing : strDest = Nothing : boolSource = False : boolDest = False
        boolStart_Time_Force = True : start_Time = Nothing : stop_Time = Nothing
        boolFilelistautoscrool = True : boolFromOptions = False
        replies.Clear() : Dialogs.Clear() : IO.File.Delete(Explorer)
    End Sub
End Module
