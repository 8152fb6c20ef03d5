<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FileList
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FileList))
        Me.GBMain = New System.Windows.Forms.GroupBox
        Me.lstFiles = New System.Windows.Forms.ListBox
        Me.CMSFileList = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.AutoScrollToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.OnToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.TurnOffToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.OpenFileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.OpenDirectoryToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.ProgressBarFileList = New System.Windows.Forms.ProgressBar
        Me.lblFileListSpeed = New System.Windows.Forms.Label
        Me.lblFileListPerc = New System.Windows.Forms.Label
        Me.GBMain.SuspendLayout()
        Me.CMSFileList.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GBMain
        '
        Me.GBMain.Controls.Add(Me.lstFiles)
        Me.GBMain.Controls.Add(Me.Panel1)
        Me.GBMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GBMain.Location = New System.Drawing.Point(0, 0)
        Me.GBMain.Name = "GBMain"
        Me.GBMain.Size = New System.Drawing.Size(496, 402)
        Me.GBMain.TabIndex = 0
        Me.GBMain.TabStop = False
        '
        'lstFiles
        '
        Me.lstFiles.ContextMenuStrip = Me.CMSFileList
        Me.lstFiles.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lstFiles.FormattingEnabled = True
        Me.lstFiles.HorizontalScrollbar = True
        Me.lstFiles.Location = New System.Drawing.Point(3, 16)
        Me.lstFiles.Name = "lstFiles"
        Me.lstFiles.Size = New System.Drawing.Size(490, 369)
        Me.lstFiles.TabIndex = 0
        '
        'CMSFileList
        '
        Me.CMSFileList.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AutoScrollToolStripMenuItem, Me.FileToolStripMenuItem})
        Me.CMSFileList.Name = "CMSFileList"
        Me.CMSFileList.Size = New System.Drawing.Size(133, 48)
        '
        'AutoScrollToolStripMenuItem
        '
        Me.AutoScrollToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.OnToolStripMenuItem, Me.TurnOffToolStripMenuItem})
        Me.AutoScrollToolStripMenuItem.Name = "AutoScrollToolStripMenuItem"
        Me.AutoScrollToolStripMenuItem.Size = New System.Drawing.Size(132, 22)
        Me.AutoScrollToolStripMenuItem.Text = "Auto Scroll"
        '
        'OnToolStripMenuItem
        '
        Me.OnToolStripMenuItem.Name = "OnToolStripMenuItem"
        Me.OnToolStripMenuItem.Size = New System.Drawing.Size(119, 22)
        Me.OnToolStripMenuItem.Text = "Turn On"
        '
        'TurnOffToolStripMenuItem
        '
        Me.TurnOffToolStripMenuItem.Name = "TurnOffToolStripMenuItem"
        Me.TurnOffToolStripMenuItem.Size = New System.Drawing.Size(119, 22)
        Me.TurnOffToolStripMenuItem.Text = "Turn Off"
        '
        'FileToolStripMenuItem
        '
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.OpenFileToolStripMenuItem, Me.OpenDirectoryToolStripMenuItem})
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.Size = New System.Drawing.Size(132, 22)
        Me.FileToolStripMenuItem.Text = "File"
        '
        'OpenFileToolStripMenuItem
        '
        Me.OpenFileToolStripMenuItem.Name = "OpenFileToolStripMenuItem"
        Me.OpenFileToolStripMenuItem.Size = New System.Drawing.Size(154, 22)
        Me.OpenFileToolStripMenuItem.Text = "Open File"
        '
        'OpenDirectoryToolStripMenuItem
        '
        Me.OpenDirectoryToolStripMenuItem.Name = "OpenDirectoryToolStripMenuItem"
        Me.OpenDirectoryToolStripMenuItem.Size = New System.Drawing.Size(154, 22)
        Me.OpenDirectoryToolStripMenuItem.Text = "Open Directory"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.ProgressBarFileList)
        Me.Panel1.Controls.Add(Me.lblFileListSpeed)
        Me.Panel1.Controls.Add(Me.lblFileListPerc)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(3, 385)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(490, 14)
        Me.Panel1.TabIndex = 3
        '
        'ProgressBarFileList
        '
        Me.ProgressBarFileList.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ProgressBarFileList.Location = New System.Drawing.Point(151, 0)
        Me.ProgressBarFileList.Name = "ProgressBarFileList"
        Me.ProgressBarFileList.Size = New System.Drawing.Size(339, 14)
        Me.ProgressBarFileList.Step = 1
        Me.ProgressBarFileList.TabIndex = 1
        '
        'lblFileListSpeed
        '
        Me.lblFileListSpeed.AutoSize = True
        Me.lblFileListSpeed.Dock = System.Windows.Forms.DockStyle.Left
        Me.lblFileListSpeed.Location = New System.Drawing.Point(71, 0)
        Me.lblFileListSpeed.Name = "lblFileListSpeed"
        Me.lblFileListSpeed.Size = New System.Drawing.Size(80, 13)
        Me.lblFileListSpeed.TabIndex = 3
        Me.lblFileListSpeed.Text = "lblFileListSpeed"
        '
        'lblFileListPerc
        '
        Me.lblFileListPerc.AutoSize = True
        Me.lblFileListPerc.Dock = System.Windows.Forms.DockStyle.Left
        Me.lblFileListPerc.Location = New System.Drawing.Point(0, 0)
        Me.lblFileListPerc.Name = "lblFileListPerc"
        Me.lblFileListPerc.Size = New System.Drawing.Size(71, 13)
        Me.lblFileListPerc.TabIndex = 2
        Me.lblFileListPerc.Text = "lblFileListPerc"
        '
        'FileList
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(496, 402)
        Me.Controls.Add(Me.GBMain)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(381, 161)
        Me.Name = "FileList"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Robocop Robocopy - File List"
        Me.GBMain.ResumeLayout(False)
        Me.CMSFileList.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GBMain As System.Windows.Forms.GroupBox
    Friend WithEvents lstFiles As System.Windows.Forms.ListBox
    Friend WithEvents CMSFileList As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents AutoScrollToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OnToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TurnOffToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OpenFileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OpenDirectoryToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ProgressBarFileList As System.Windows.Forms.ProgressBar
    Friend WithEvents lblFileListPerc As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents lblFileListSpeed As System.Windows.Forms.Label
End Class
