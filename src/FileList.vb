Public Class FileList

    Private Sub FileList_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Clears only the designer placeholder, so text set before Load is kept.
        If lblFileListPerc.Text = "lblFileListPerc" Then
            lblFileListPerc.Text = ""
        End If

        If lblFileListSpeed.Text = "lblFileListSpeed" Then
            lblFileListSpeed.Text = ""
        End If
    End Sub

    Private Sub OnToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OnToolStripMenuItem.Click
        boolFilelistautoscrool = True
    End Sub

    Private Sub TurnOffToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TurnOffToolStripMenuItem.Click
        boolFilelistautoscrool = False
    End Sub

    Private Sub OpenFileToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OpenFileToolStripMenuItem.Click
        Try
            Dim strlineitem As String = lstFiles.SelectedItem
            'Split up line item
            Dim strSplitFileList As String() = Split(strlineitem, " | ")
            Dim intSplitCount As Integer = -1
            'Clean Fileslist - remove unwanted empty strings
            For index As Integer = 0 To strSplitFileList.Length() - 1
                If strSplitFileList(index) = "" Then
                Else
                    ' Packs non-empty fields to the front, so intSplitCount ends on the last one.
                    ' With no selection or no fields it stays -1, the read below throws, and the
                    ' Catch makes the click do nothing.
                    intSplitCount += 1
                    strSplitFileList(intSplitCount) = strSplitFileList(index)
                End If
            Next
            'Copy all rows out of array
            ReDim Preserve strSplitFileList(intSplitCount)

            ' The last field of a line is taken as the path, e.g. "x | C:\a\b.txt" gives
            ' "C:\a\b.txt".
            Dim strSelDir As String = strSplitFileList(intSplitCount) 'Set File path variable
            'Shell explorer open file option
            Shell("explorer.exe " & Chr(34) & strSelDir & Chr(34), AppWinStyle.NormalFocus)
        Catch ex As Exception

        End Try
    End Sub

    Private Sub OpenDirectoryToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OpenDirectoryToolStripMenuItem.Click
        Try
            Dim strlineitem As String = lstFiles.SelectedItem
            'Split up line item
            Dim strSplitFileList As String() = Split(strlineitem, " | ")
            Dim intSplitCount As Integer = -1
            'Clean Fileslist - remove unwanted empty strings
            For index As Integer = 0 To strSplitFileList.Length() - 1
                If strSplitFileList(index) = "" Then
                Else
                    intSplitCount += 1
                    strSplitFileList(intSplitCount) = strSplitFileList(index)
                End If
            Next
            'Copy all rows out of array
            ReDim Preserve strSplitFileList(intSplitCount)
            'Set File path variable
            Dim strSelFile As String = strSplitFileList(intSplitCount)
            'find last instance of "\" & cut off the file name after it
            Dim pos As Integer = InStrRev(strSelFile, IO.Path.DirectorySeparatorChar)
            ' RSet cuts the path to its first pos characters, keeping the trailing backslash, so
            ' "C:\a\b.txt" gives pos 5 and "C:\a\".
            Dim strSelDir As String = RSet(strSelFile, pos)
            'Shell explorer open directory option
            Shell("explorer.exe " & Chr(34) & strSelDir & Chr(34), AppWinStyle.NormalFocus)
        Catch ex As Exception

        End Try
    End Sub
End Class
