<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Main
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Main))
        Me.lblDirSize1 = New System.Windows.Forms.Label()
        Me.PBTotal = New System.Windows.Forms.ProgressBar()
        Me.FSWDest = New System.IO.FileSystemWatcher()
        Me.btnStartobocopy = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblSource = New System.Windows.Forms.Label()
        Me.FBDSource = New System.Windows.Forms.FolderBrowserDialog()
        Me.FBDDestination = New System.Windows.Forms.FolderBrowserDialog()
        Me.BWDirSize = New System.ComponentModel.BackgroundWorker()
        Me.BWDirSize2 = New System.ComponentModel.BackgroundWorker()
        Me.BWRun = New System.ComponentModel.BackgroundWorker()
        Me.TimerFSW = New System.Windows.Forms.Timer(Me.components)
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.lnk1 = New System.Windows.Forms.LinkLabel()
        Me.lnk2 = New System.Windows.Forms.LinkLabel()
        Me.lnk8 = New System.Windows.Forms.LinkLabel()
        Me.lnk7 = New System.Windows.Forms.LinkLabel()
        Me.lnk6 = New System.Windows.Forms.LinkLabel()
        Me.lnk5 = New System.Windows.Forms.LinkLabel()
        Me.lnk4 = New System.Windows.Forms.LinkLabel()
        Me.lnk3 = New System.Windows.Forms.LinkLabel()
        Me.btnOptionsUpDw = New System.Windows.Forms.Button()
        Me.btnDock = New System.Windows.Forms.Button()
        Me.btnUnDock = New System.Windows.Forms.Button()
        Me.btnFileLister = New System.Windows.Forms.Button()
        Me.GBMain = New System.Windows.Forms.GroupBox()
        Me.BGMainProgress = New System.Windows.Forms.GroupBox()
        Me.PanelPercentage = New System.Windows.Forms.Panel()
        Me.FlowLayoutPanel1 = New System.Windows.Forms.FlowLayoutPanel()
        Me.lblDifPercentage = New System.Windows.Forms.Label()
        Me.lblDirDiff = New System.Windows.Forms.Label()
        Me.lblTimeKbps = New System.Windows.Forms.Label()
        Me.lblEta = New System.Windows.Forms.Label()
        Me.lblFileName = New System.Windows.Forms.Label()
        Me.BGMainOptions = New System.Windows.Forms.GroupBox()
        Me.PanelDispaly = New System.Windows.Forms.Panel()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.Splitter1 = New System.Windows.Forms.Splitter()
        Me.PannelOptions = New System.Windows.Forms.Panel()
        Me.cmbWaitmins = New System.Windows.Forms.ComboBox()
        Me.lblSecondswait = New System.Windows.Forms.Label()
        Me.cmbRetries = New System.Windows.Forms.ComboBox()
        Me.chkMot = New System.Windows.Forms.CheckBox()
        Me.lblRetries = New System.Windows.Forms.Label()
        Me.cmbMon = New System.Windows.Forms.ComboBox()
        Me.chkMon = New System.Windows.Forms.CheckBox()
        Me.cmbMot = New System.Windows.Forms.ComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.FlowLayoutPanelOptions = New System.Windows.Forms.FlowLayoutPanel()
        Me.chkMir = New System.Windows.Forms.CheckBox()
        Me.chkxo = New System.Windows.Forms.CheckBox()
        Me.chkE = New System.Windows.Forms.CheckBox()
        Me.chkV = New System.Windows.Forms.CheckBox()
        Me.chkETA = New System.Windows.Forms.CheckBox()
        Me.lblMinwait = New System.Windows.Forms.Label()
        Me.PanelOptionsPic = New System.Windows.Forms.Panel()
        Me.picRobomain = New System.Windows.Forms.PictureBox()
        Me.Panel11 = New System.Windows.Forms.Panel()
        Me.Panel12 = New System.Windows.Forms.Panel()
        Me.Panel15 = New System.Windows.Forms.Panel()
        Me.Panel13 = New System.Windows.Forms.Panel()
        Me.Panel14 = New System.Windows.Forms.Panel()
        Me.btnHelp = New System.Windows.Forms.Button()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.GBMainTOP = New System.Windows.Forms.GroupBox()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.PanelDestination = New System.Windows.Forms.Panel()
        Me.ContextMenuStripSelSourceDest = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.EnterSourceURLToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EnterDestinationURLToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Panel10 = New System.Windows.Forms.Panel()
        Me.picDest = New System.Windows.Forms.PictureBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lblDirSize2 = New System.Windows.Forms.Label()
        Me.lblDestination = New System.Windows.Forms.Label()
        Me.PanelSource = New System.Windows.Forms.Panel()
        Me.Panel9 = New System.Windows.Forms.Panel()
        Me.picSource = New System.Windows.Forms.PictureBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.FlowLayoutPanel3 = New System.Windows.Forms.FlowLayoutPanel()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.picLoadcirc = New System.Windows.Forms.PictureBox()
        Me.Panel17 = New System.Windows.Forms.Panel()
        Me.Panel18 = New System.Windows.Forms.Panel()
        Me.picLoadcirc2 = New System.Windows.Forms.PictureBox()
        Me.FSWSource = New System.IO.FileSystemWatcher()
        Me.BWKillPID = New System.ComponentModel.BackgroundWorker()
        Me.TimerRC = New System.Windows.Forms.Timer(Me.components)
        Me.BWGetSourceGetDest = New System.ComponentModel.BackgroundWorker()
        Me.BWFileListAdd = New System.ComponentModel.BackgroundWorker()
        Me.TimerKbps = New System.Windows.Forms.Timer(Me.components)
        Me.TimerEta = New System.Windows.Forms.Timer(Me.components)
        CType(Me.FSWDest, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GBMain.SuspendLayout()
        Me.BGMainProgress.SuspendLayout()
        Me.PanelPercentage.SuspendLayout()
        Me.FlowLayoutPanel1.SuspendLayout()
        Me.BGMainOptions.SuspendLayout()
        Me.PanelDispaly.SuspendLayout()
        Me.Panel7.SuspendLayout()
        Me.PannelOptions.SuspendLayout()
        Me.FlowLayoutPanelOptions.SuspendLayout()
        Me.PanelOptionsPic.SuspendLayout()
        CType(Me.picRobomain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel11.SuspendLayout()
        Me.Panel12.SuspendLayout()
        Me.Panel15.SuspendLayout()
        Me.Panel13.SuspendLayout()
        Me.Panel14.SuspendLayout()
        Me.GBMainTOP.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.PanelDestination.SuspendLayout()
        Me.ContextMenuStripSelSourceDest.SuspendLayout()
        Me.Panel10.SuspendLayout()
        CType(Me.picDest, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelSource.SuspendLayout()
        Me.Panel9.SuspendLayout()
        CType(Me.picSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.Panel5.SuspendLayout()
        CType(Me.picLoadcirc, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel17.SuspendLayout()
        Me.Panel18.SuspendLayout()
        CType(Me.picLoadcirc2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FSWSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblDirSize1
        '
        Me.lblDirSize1.AutoSize = True
        Me.lblDirSize1.Location = New System.Drawing.Point(45, 30)
        Me.lblDirSize1.Name = "lblDirSize1"
        Me.lblDirSize1.Size = New System.Drawing.Size(10, 13)
        Me.lblDirSize1.TabIndex = 1
        Me.lblDirSize1.Text = " "
        '
        'PBTotal
        '
        Me.PBTotal.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PBTotal.Location = New System.Drawing.Point(3, 48)
        Me.PBTotal.Name = "PBTotal"
        Me.PBTotal.Size = New System.Drawing.Size(988, 16)
        Me.PBTotal.Step = 1
        Me.PBTotal.TabIndex = 5
        '
        'FSWDest
        '
        Me.FSWDest.EnableRaisingEvents = True
        Me.FSWDest.IncludeSubdirectories = True
        Me.FSWDest.SynchronizingObject = Me
        '
        'btnStartobocopy
        '
        Me.btnStartobocopy.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnStartobocopy.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnStartobocopy.Location = New System.Drawing.Point(0, 0)
        Me.btnStartobocopy.Name = "btnStartobocopy"
        Me.btnStartobocopy.Size = New System.Drawing.Size(78, 33)
        Me.btnStartobocopy.TabIndex = 29
        Me.btnStartobocopy.Text = "&Build Script"
        Me.btnStartobocopy.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.ForeColor = System.Drawing.Color.LimeGreen
        Me.Label1.Location = New System.Drawing.Point(45, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(44, 13)
        Me.Label1.TabIndex = 7
        Me.Label1.Text = "Source:"
        '
        'lblSource
        '
        Me.lblSource.AutoSize = True
        Me.lblSource.BackColor = System.Drawing.Color.Transparent
        Me.lblSource.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblSource.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.lblSource.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSource.ForeColor = System.Drawing.Color.LimeGreen
        Me.lblSource.Location = New System.Drawing.Point(45, 14)
        Me.lblSource.Name = "lblSource"
        Me.lblSource.Size = New System.Drawing.Size(333, 16)
        Me.lblSource.TabIndex = 0
        Me.lblSource.Text = "-click here or right click to enter a network URL-"
        '
        'FBDSource
        '
        Me.FBDSource.Description = "Source Parent Directory"
        Me.FBDSource.RootFolder = System.Environment.SpecialFolder.MyComputer
        Me.FBDSource.ShowNewFolderButton = False
        '
        'FBDDestination
        '
        Me.FBDDestination.Description = "Destination Parent Directory"
        Me.FBDDestination.RootFolder = System.Environment.SpecialFolder.MyComputer
        '
        'BWDirSize
        '
        Me.BWDirSize.WorkerReportsProgress = True
        '
        'BWDirSize2
        '
        Me.BWDirSize2.WorkerReportsProgress = True
        '
        'BWRun
        '
        Me.BWRun.WorkerReportsProgress = True
        '
        'TimerFSW
        '
        '
        'ToolTip
        '
        Me.ToolTip.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        '
        'lnk1
        '
        Me.lnk1.AutoSize = True
        Me.lnk1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lnk1.Dock = System.Windows.Forms.DockStyle.Right
        Me.lnk1.LinkColor = System.Drawing.Color.LimeGreen
        Me.lnk1.Location = New System.Drawing.Point(851, 0)
        Me.lnk1.Name = "lnk1"
        Me.lnk1.Size = New System.Drawing.Size(13, 13)
        Me.lnk1.TabIndex = 0
        Me.lnk1.TabStop = True
        Me.lnk1.Text = "1"
        Me.ToolTip.SetToolTip(Me.lnk1, "Display Job 1")
        Me.lnk1.Visible = False
        '
        'lnk2
        '
        Me.lnk2.AutoSize = True
        Me.lnk2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lnk2.Dock = System.Windows.Forms.DockStyle.Right
        Me.lnk2.LinkColor = System.Drawing.Color.LimeGreen
        Me.lnk2.Location = New System.Drawing.Point(838, 0)
        Me.lnk2.Name = "lnk2"
        Me.lnk2.Size = New System.Drawing.Size(13, 13)
        Me.lnk2.TabIndex = 1
        Me.lnk2.TabStop = True
        Me.lnk2.Text = "2"
        Me.ToolTip.SetToolTip(Me.lnk2, "Display Job 2")
        Me.lnk2.Visible = False
        '
        'lnk8
        '
        Me.lnk8.AutoSize = True
        Me.lnk8.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lnk8.Dock = System.Windows.Forms.DockStyle.Right
        Me.lnk8.LinkColor = System.Drawing.Color.LimeGreen
        Me.lnk8.Location = New System.Drawing.Point(760, 0)
        Me.lnk8.Name = "lnk8"
        Me.lnk8.Size = New System.Drawing.Size(13, 13)
        Me.lnk8.TabIndex = 7
        Me.lnk8.TabStop = True
        Me.lnk8.Text = "8"
        Me.ToolTip.SetToolTip(Me.lnk8, "Display Job 8")
        Me.lnk8.Visible = False
        '
        'lnk7
        '
        Me.lnk7.AutoSize = True
        Me.lnk7.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lnk7.Dock = System.Windows.Forms.DockStyle.Right
        Me.lnk7.LinkColor = System.Drawing.Color.LimeGreen
        Me.lnk7.Location = New System.Drawing.Point(773, 0)
        Me.lnk7.Name = "lnk7"
        Me.lnk7.Size = New System.Drawing.Size(13, 13)
        Me.lnk7.TabIndex = 6
        Me.lnk7.TabStop = True
        Me.lnk7.Text = "7"
        Me.ToolTip.SetToolTip(Me.lnk7, "Display Job 7")
        Me.lnk7.Visible = False
        '
        'lnk6
        '
        Me.lnk6.AutoSize = True
        Me.lnk6.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lnk6.Dock = System.Windows.Forms.DockStyle.Right
        Me.lnk6.LinkColor = System.Drawing.Color.LimeGreen
        Me.lnk6.Location = New System.Drawing.Point(786, 0)
        Me.lnk6.Name = "lnk6"
        Me.lnk6.Size = New System.Drawing.Size(13, 13)
        Me.lnk6.TabIndex = 5
        Me.lnk6.TabStop = True
        Me.lnk6.Text = "6"
        Me.ToolTip.SetToolTip(Me.lnk6, "Display Job 6")
        Me.lnk6.Visible = False
        '
        'lnk5
        '
        Me.lnk5.AutoSize = True
        Me.lnk5.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lnk5.Dock = System.Windows.Forms.DockStyle.Right
        Me.lnk5.LinkColor = System.Drawing.Color.LimeGreen
        Me.lnk5.Location = New System.Drawing.Point(799, 0)
        Me.lnk5.Name = "lnk5"
        Me.lnk5.Size = New System.Drawing.Size(13, 13)
        Me.lnk5.TabIndex = 4
        Me.lnk5.TabStop = True
        Me.lnk5.Text = "5"
        Me.ToolTip.SetToolTip(Me.lnk5, "Display Job 5")
        Me.lnk5.Visible = False
        '
        'lnk4
        '
        Me.lnk4.AutoSize = True
        Me.lnk4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lnk4.Dock = System.Windows.Forms.DockStyle.Right
        Me.lnk4.LinkColor = System.Drawing.Color.LimeGreen
        Me.lnk4.Location = New System.Drawing.Point(812, 0)
        Me.lnk4.Name = "lnk4"
        Me.lnk4.Size = New System.Drawing.Size(13, 13)
        Me.lnk4.TabIndex = 3
        Me.lnk4.TabStop = True
        Me.lnk4.Text = "4"
        Me.ToolTip.SetToolTip(Me.lnk4, "Display Job 4")
        Me.lnk4.Visible = False
        '
        'lnk3
        '
        Me.lnk3.AutoSize = True
        Me.lnk3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lnk3.Dock = System.Windows.Forms.DockStyle.Right
        Me.lnk3.LinkColor = System.Drawing.Color.LimeGreen
        Me.lnk3.Location = New System.Drawing.Point(825, 0)
        Me.lnk3.Name = "lnk3"
        Me.lnk3.Size = New System.Drawing.Size(13, 13)
        Me.lnk3.TabIndex = 2
        Me.lnk3.TabStop = True
        Me.lnk3.Text = "3"
        Me.ToolTip.SetToolTip(Me.lnk3, "Display Job 3")
        Me.lnk3.Visible = False
        '
        'btnOptionsUpDw
        '
        Me.btnOptionsUpDw.BackgroundImage = My.Resources.Resources.up_ico1_ico2
        Me.btnOptionsUpDw.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.btnOptionsUpDw.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnOptionsUpDw.Dock = System.Windows.Forms.DockStyle.Right
        Me.btnOptionsUpDw.Location = New System.Drawing.Point(864, 0)
        Me.btnOptionsUpDw.Name = "btnOptionsUpDw"
        Me.btnOptionsUpDw.Size = New System.Drawing.Size(31, 32)
        Me.btnOptionsUpDw.TabIndex = 55
        Me.ToolTip.SetToolTip(Me.btnOptionsUpDw, "Hide or Show the Options")
        Me.btnOptionsUpDw.UseVisualStyleBackColor = True
        '
        'btnDock
        '
        Me.btnDock.BackgroundImage = My.Resources.Resources.folder1
        Me.btnDock.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.btnDock.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnDock.Dock = System.Windows.Forms.DockStyle.Right
        Me.btnDock.Location = New System.Drawing.Point(895, 0)
        Me.btnDock.Name = "btnDock"
        Me.btnDock.Size = New System.Drawing.Size(31, 32)
        Me.btnDock.TabIndex = 54
        Me.ToolTip.SetToolTip(Me.btnDock, "Redock Robo's")
        Me.btnDock.UseVisualStyleBackColor = True
        '
        'btnUnDock
        '
        Me.btnUnDock.BackgroundImage = My.Resources.Resources.folder_lock
        Me.btnUnDock.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.btnUnDock.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnUnDock.Dock = System.Windows.Forms.DockStyle.Right
        Me.btnUnDock.Location = New System.Drawing.Point(926, 0)
        Me.btnUnDock.Name = "btnUnDock"
        Me.btnUnDock.Size = New System.Drawing.Size(31, 32)
        Me.btnUnDock.TabIndex = 52
        Me.ToolTip.SetToolTip(Me.btnUnDock, "Undock Robo's")
        Me.btnUnDock.UseVisualStyleBackColor = True
        '
        'btnFileLister
        '
        Me.btnFileLister.BackgroundImage = My.Resources.Resources.folder_doc
        Me.btnFileLister.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.btnFileLister.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnFileLister.Dock = System.Windows.Forms.DockStyle.Right
        Me.btnFileLister.Location = New System.Drawing.Point(957, 0)
        Me.btnFileLister.Name = "btnFileLister"
        Me.btnFileLister.Size = New System.Drawing.Size(31, 32)
        Me.btnFileLister.TabIndex = 49
        Me.ToolTip.SetToolTip(Me.btnFileLister, "Open the File Lister")
        Me.btnFileLister.UseVisualStyleBackColor = True
        '
        'GBMain
        '
        Me.GBMain.Controls.Add(Me.BGMainProgress)
        Me.GBMain.Controls.Add(Me.BGMainOptions)
        Me.GBMain.Controls.Add(Me.GBMainTOP)
        Me.GBMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GBMain.Location = New System.Drawing.Point(0, 0)
        Me.GBMain.Name = "GBMain"
        Me.GBMain.Size = New System.Drawing.Size(1000, 406)
        Me.GBMain.TabIndex = 23
        Me.GBMain.TabStop = False
        Me.GBMain.Text = "Version "
        '
        'BGMainProgress
        '
        Me.BGMainProgress.Controls.Add(Me.PBTotal)
        Me.BGMainProgress.Controls.Add(Me.PanelPercentage)
        Me.BGMainProgress.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BGMainProgress.Location = New System.Drawing.Point(3, 336)
        Me.BGMainProgress.Name = "BGMainProgress"
        Me.BGMainProgress.Size = New System.Drawing.Size(994, 67)
        Me.BGMainProgress.TabIndex = 49
        Me.BGMainProgress.TabStop = False
        '
        'PanelPercentage
        '
        Me.PanelPercentage.Controls.Add(Me.lnk8)
        Me.PanelPercentage.Controls.Add(Me.lnk7)
        Me.PanelPercentage.Controls.Add(Me.lnk6)
        Me.PanelPercentage.Controls.Add(Me.lnk5)
        Me.PanelPercentage.Controls.Add(Me.lnk4)
        Me.PanelPercentage.Controls.Add(Me.lnk3)
        Me.PanelPercentage.Controls.Add(Me.lnk2)
        Me.PanelPercentage.Controls.Add(Me.lnk1)
        Me.PanelPercentage.Controls.Add(Me.btnOptionsUpDw)
        Me.PanelPercentage.Controls.Add(Me.btnDock)
        Me.PanelPercentage.Controls.Add(Me.btnUnDock)
        Me.PanelPercentage.Controls.Add(Me.btnFileLister)
        Me.PanelPercentage.Controls.Add(Me.FlowLayoutPanel1)
        Me.PanelPercentage.Controls.Add(Me.lblFileName)
        Me.PanelPercentage.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelPercentage.Location = New System.Drawing.Point(3, 16)
        Me.PanelPercentage.Name = "PanelPercentage"
        Me.PanelPercentage.Size = New System.Drawing.Size(988, 32)
        Me.PanelPercentage.TabIndex = 0
        '
        'FlowLayoutPanel1
        '
        Me.FlowLayoutPanel1.Controls.Add(Me.lblDifPercentage)
        Me.FlowLayoutPanel1.Controls.Add(Me.lblDirDiff)
        Me.FlowLayoutPanel1.Controls.Add(Me.lblTimeKbps)
        Me.FlowLayoutPanel1.Controls.Add(Me.lblEta)
        Me.FlowLayoutPanel1.Location = New System.Drawing.Point(1, 0)
        Me.FlowLayoutPanel1.Name = "FlowLayoutPanel1"
        Me.FlowLayoutPanel1.Size = New System.Drawing.Size(457, 16)
        Me.FlowLayoutPanel1.TabIndex = 53
        '
        'lblDifPercentage
        '
        Me.lblDifPercentage.AutoSize = True
        Me.lblDifPercentage.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDifPercentage.Location = New System.Drawing.Point(3, 0)
        Me.lblDifPercentage.Name = "lblDifPercentage"
        Me.lblDifPercentage.Size = New System.Drawing.Size(101, 13)
        Me.lblDifPercentage.TabIndex = 48
        Me.lblDifPercentage.Text = "lblDifPercentage"
        '
        'lblDirDiff
        '
        Me.lblDirDiff.AutoSize = True
        Me.lblDirDiff.Location = New System.Drawing.Point(110, 0)
        Me.lblDirDiff.Name = "lblDirDiff"
        Me.lblDirDiff.Size = New System.Drawing.Size(46, 13)
        Me.lblDirDiff.TabIndex = 49
        Me.lblDirDiff.Text = "lblDirDiff"
        '
        'lblTimeKbps
        '
        Me.lblTimeKbps.AutoSize = True
        Me.lblTimeKbps.Location = New System.Drawing.Point(162, 0)
        Me.lblTimeKbps.Name = "lblTimeKbps"
        Me.lblTimeKbps.Size = New System.Drawing.Size(64, 13)
        Me.lblTimeKbps.TabIndex = 51
        Me.lblTimeKbps.Text = "lblTimeKbps"
        '
        'lblEta
        '
        Me.lblEta.AutoSize = True
        Me.lblEta.Location = New System.Drawing.Point(232, 0)
        Me.lblEta.Name = "lblEta"
        Me.lblEta.Size = New System.Drawing.Size(33, 13)
        Me.lblEta.TabIndex = 52
        Me.lblEta.Text = "lblEta"
        '
        'lblFileName
        '
        Me.lblFileName.AutoSize = True
        Me.lblFileName.Location = New System.Drawing.Point(3, 19)
        Me.lblFileName.Name = "lblFileName"
        Me.lblFileName.Size = New System.Drawing.Size(61, 13)
        Me.lblFileName.TabIndex = 50
        Me.lblFileName.Text = "lblFileName"
        '
        'BGMainOptions
        '
        Me.BGMainOptions.Controls.Add(Me.PanelDispaly)
        Me.BGMainOptions.Controls.Add(Me.PannelOptions)
        Me.BGMainOptions.Controls.Add(Me.PanelOptionsPic)
        Me.BGMainOptions.Controls.Add(Me.Panel2)
        Me.BGMainOptions.Dock = System.Windows.Forms.DockStyle.Top
        Me.BGMainOptions.Location = New System.Drawing.Point(3, 122)
        Me.BGMainOptions.Name = "BGMainOptions"
        Me.BGMainOptions.Size = New System.Drawing.Size(994, 214)
        Me.BGMainOptions.TabIndex = 1
        Me.BGMainOptions.TabStop = False
        '
        'PanelDispaly
        '
        Me.PanelDispaly.Controls.Add(Me.Panel7)
        Me.PanelDispaly.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelDispaly.Location = New System.Drawing.Point(302, 16)
        Me.PanelDispaly.Name = "PanelDispaly"
        Me.PanelDispaly.Size = New System.Drawing.Size(485, 195)
        Me.PanelDispaly.TabIndex = 49
        '
        'Panel7
        '
        Me.Panel7.Controls.Add(Me.Splitter1)
        Me.Panel7.Location = New System.Drawing.Point(-298, 198)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(946, 10)
        Me.Panel7.TabIndex = 6
        '
        'Splitter1
        '
        Me.Splitter1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Splitter1.Location = New System.Drawing.Point(0, 7)
        Me.Splitter1.Name = "Splitter1"
        Me.Splitter1.Size = New System.Drawing.Size(946, 3)
        Me.Splitter1.TabIndex = 0
        Me.Splitter1.TabStop = False
        '
        'PannelOptions
        '
        Me.PannelOptions.Controls.Add(Me.cmbWaitmins)
        Me.PannelOptions.Controls.Add(Me.lblSecondswait)
        Me.PannelOptions.Controls.Add(Me.cmbRetries)
        Me.PannelOptions.Controls.Add(Me.chkMot)
        Me.PannelOptions.Controls.Add(Me.lblRetries)
        Me.PannelOptions.Controls.Add(Me.cmbMon)
        Me.PannelOptions.Controls.Add(Me.chkMon)
        Me.PannelOptions.Controls.Add(Me.cmbMot)
        Me.PannelOptions.Controls.Add(Me.Label5)
        Me.PannelOptions.Controls.Add(Me.FlowLayoutPanelOptions)
        Me.PannelOptions.Controls.Add(Me.lblMinwait)
        Me.PannelOptions.Dock = System.Windows.Forms.DockStyle.Left
        Me.PannelOptions.Location = New System.Drawing.Point(3, 16)
        Me.PannelOptions.Name = "PannelOptions"
        Me.PannelOptions.Size = New System.Drawing.Size(299, 195)
        Me.PannelOptions.TabIndex = 50
        '
        'cmbWaitmins
        '
        Me.cmbWaitmins.BackColor = System.Drawing.SystemColors.Control
        Me.cmbWaitmins.ForeColor = System.Drawing.Color.LimeGreen
        Me.cmbWaitmins.FormattingEnabled = True
        Me.cmbWaitmins.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "40", "50", "60", "70", "80", "90", "100", "120", "140", "160", "180", "200", "250", "300", "400", "500", "600", "700", "800", "900", "1000", "1500", "2000", "3000", "5000", "10000", "20000", "99999"})
        Me.cmbWaitmins.Location = New System.Drawing.Point(162, 171)
        Me.cmbWaitmins.Name = "cmbWaitmins"
        Me.cmbWaitmins.Size = New System.Drawing.Size(49, 21)
        Me.cmbWaitmins.TabIndex = 45
        Me.cmbWaitmins.Text = "5"
        '
        'lblSecondswait
        '
        Me.lblSecondswait.AutoSize = True
        Me.lblSecondswait.BackColor = System.Drawing.Color.Transparent
        Me.lblSecondswait.ForeColor = System.Drawing.Color.LimeGreen
        Me.lblSecondswait.Location = New System.Drawing.Point(217, 176)
        Me.lblSecondswait.Name = "lblSecondswait"
        Me.lblSecondswait.Size = New System.Drawing.Size(61, 13)
        Me.lblSecondswait.TabIndex = 46
        Me.lblSecondswait.Text = "# Sec Wait"
        '
        'cmbRetries
        '
        Me.cmbRetries.BackColor = System.Drawing.SystemColors.Control
        Me.cmbRetries.ForeColor = System.Drawing.Color.LimeGreen
        Me.cmbRetries.FormattingEnabled = True
        Me.cmbRetries.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "40", "50", "60", "70", "80", "90", "100", "120", "140", "160", "180", "200", "250", "300", "400", "500", "600", "700", "800", "900", "1000", "1500", "2000", "3000", "5000", "10000", "20000", "99999"})
        Me.cmbRetries.Location = New System.Drawing.Point(6, 171)
        Me.cmbRetries.Name = "cmbRetries"
        Me.cmbRetries.Size = New System.Drawing.Size(49, 21)
        Me.cmbRetries.TabIndex = 19
        Me.cmbRetries.Text = "10"
        '
        'chkMot
        '
        Me.chkMot.AutoSize = True
        Me.chkMot.BackColor = System.Drawing.Color.Transparent
        Me.chkMot.ForeColor = System.Drawing.Color.LimeGreen
        Me.chkMot.Location = New System.Drawing.Point(6, 123)
        Me.chkMot.Name = "chkMot"
        Me.chkMot.Size = New System.Drawing.Size(141, 17)
        Me.chkMot.TabIndex = 50
        Me.chkMot.Text = "MOT (Monitor - on Time)"
        Me.chkMot.UseVisualStyleBackColor = False
        '
        'lblRetries
        '
        Me.lblRetries.AutoSize = True
        Me.lblRetries.BackColor = System.Drawing.Color.Transparent
        Me.lblRetries.ForeColor = System.Drawing.Color.LimeGreen
        Me.lblRetries.Location = New System.Drawing.Point(58, 177)
        Me.lblRetries.Name = "lblRetries"
        Me.lblRetries.Size = New System.Drawing.Size(99, 13)
        Me.lblRetries.TabIndex = 21
        Me.lblRetries.Text = "# Retries on Failure"
        '
        'cmbMon
        '
        Me.cmbMon.BackColor = System.Drawing.SystemColors.Control
        Me.cmbMon.ForeColor = System.Drawing.Color.LimeGreen
        Me.cmbMon.FormattingEnabled = True
        Me.cmbMon.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "40", "50", "60", "70", "80", "90", "100", "120", "140", "160", "180", "200", "250", "300", "400", "500", "600", "700", "800", "900", "1000", "1500", "2000", "3000", "5000", "10000", "20000", "99999"})
        Me.cmbMon.Location = New System.Drawing.Point(162, 146)
        Me.cmbMon.Name = "cmbMon"
        Me.cmbMon.Size = New System.Drawing.Size(49, 21)
        Me.cmbMon.TabIndex = 53
        Me.cmbMon.Text = "1"
        '
        'chkMon
        '
        Me.chkMon.AutoSize = True
        Me.chkMon.BackColor = System.Drawing.Color.Transparent
        Me.chkMon.ForeColor = System.Drawing.Color.LimeGreen
        Me.chkMon.Location = New System.Drawing.Point(6, 148)
        Me.chkMon.Name = "chkMon"
        Me.chkMon.Size = New System.Drawing.Size(156, 17)
        Me.chkMon.TabIndex = 54
        Me.chkMon.Text = "MON (Monitor - on Change)"
        Me.chkMon.UseVisualStyleBackColor = False
        '
        'cmbMot
        '
        Me.cmbMot.BackColor = System.Drawing.SystemColors.Control
        Me.cmbMot.ForeColor = System.Drawing.Color.LimeGreen
        Me.cmbMot.FormattingEnabled = True
        Me.cmbMot.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "40", "50", "60", "70", "80", "90", "100", "120", "140", "160", "180", "200", "250", "300", "400", "500", "600", "700", "800", "900", "1000", "1500", "2000", "3000", "5000", "10000", "20000", "99999"})
        Me.cmbMot.Location = New System.Drawing.Point(162, 121)
        Me.cmbMot.Name = "cmbMot"
        Me.cmbMot.Size = New System.Drawing.Size(49, 21)
        Me.cmbMot.TabIndex = 48
        Me.cmbMot.Text = "1"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.ForeColor = System.Drawing.Color.LimeGreen
        Me.Label5.Location = New System.Drawing.Point(217, 152)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(59, 13)
        Me.Label5.TabIndex = 55
        Me.Label5.Text = "# Changes"
        '
        'FlowLayoutPanelOptions
        '
        Me.FlowLayoutPanelOptions.Controls.Add(Me.chkMir)
        Me.FlowLayoutPanelOptions.Controls.Add(Me.chkxo)
        Me.FlowLayoutPanelOptions.Controls.Add(Me.chkE)
        Me.FlowLayoutPanelOptions.Controls.Add(Me.chkV)
        Me.FlowLayoutPanelOptions.Controls.Add(Me.chkETA)
        Me.FlowLayoutPanelOptions.FlowDirection = System.Windows.Forms.FlowDirection.TopDown
        Me.FlowLayoutPanelOptions.Location = New System.Drawing.Point(3, 3)
        Me.FlowLayoutPanelOptions.Name = "FlowLayoutPanelOptions"
        Me.FlowLayoutPanelOptions.Size = New System.Drawing.Size(187, 114)
        Me.FlowLayoutPanelOptions.TabIndex = 44
        Me.FlowLayoutPanelOptions.WrapContents = False
        '
        'chkMir
        '
        Me.chkMir.AutoSize = True
        Me.chkMir.BackColor = System.Drawing.Color.Transparent
        Me.chkMir.Checked = True
        Me.chkMir.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkMir.ForeColor = System.Drawing.Color.LimeGreen
        Me.chkMir.Location = New System.Drawing.Point(3, 3)
        Me.chkMir.Name = "chkMir"
        Me.chkMir.Size = New System.Drawing.Size(81, 17)
        Me.chkMir.TabIndex = 11
        Me.chkMir.Text = "MIR (Mirror)"
        Me.chkMir.UseVisualStyleBackColor = False
        '
        'chkxo
        '
        Me.chkxo.AutoSize = True
        Me.chkxo.BackColor = System.Drawing.Color.Transparent
        Me.chkxo.Checked = True
        Me.chkxo.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkxo.ForeColor = System.Drawing.Color.LimeGreen
        Me.chkxo.Location = New System.Drawing.Point(3, 26)
        Me.chkxo.Name = "chkxo"
        Me.chkxo.Size = New System.Drawing.Size(116, 17)
        Me.chkxo.TabIndex = 12
        Me.chkxo.Text = "XO (Exclude Older)"
        Me.chkxo.UseVisualStyleBackColor = False
        '
        'chkE
        '
        Me.chkE.AutoSize = True
        Me.chkE.Checked = True
        Me.chkE.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkE.ForeColor = System.Drawing.Color.LimeGreen
        Me.chkE.Location = New System.Drawing.Point(3, 49)
        Me.chkE.Name = "chkE"
        Me.chkE.Size = New System.Drawing.Size(170, 17)
        Me.chkE.TabIndex = 49
        Me.chkE.Text = "E (Subfolders Including Empty)"
        Me.chkE.UseVisualStyleBackColor = True
        '
        'chkV
        '
        Me.chkV.AutoSize = True
        Me.chkV.BackColor = System.Drawing.Color.Transparent
        Me.chkV.Checked = True
        Me.chkV.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkV.ForeColor = System.Drawing.Color.LimeGreen
        Me.chkV.Location = New System.Drawing.Point(3, 72)
        Me.chkV.Name = "chkV"
        Me.chkV.Size = New System.Drawing.Size(116, 17)
        Me.chkV.TabIndex = 13
        Me.chkV.Text = "V (Verbose Output)"
        Me.chkV.UseVisualStyleBackColor = False
        '
        'chkETA
        '
        Me.chkETA.AutoSize = True
        Me.chkETA.BackColor = System.Drawing.Color.Transparent
        Me.chkETA.Checked = True
        Me.chkETA.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkETA.ForeColor = System.Drawing.Color.LimeGreen
        Me.chkETA.Location = New System.Drawing.Point(3, 95)
        Me.chkETA.Name = "chkETA"
        Me.chkETA.Size = New System.Drawing.Size(160, 17)
        Me.chkETA.TabIndex = 16
        Me.chkETA.Text = "ETA (Estimated Time Arrival)"
        Me.chkETA.UseVisualStyleBackColor = False
        '
        'lblMinwait
        '
        Me.lblMinwait.AutoSize = True
        Me.lblMinwait.BackColor = System.Drawing.Color.Transparent
        Me.lblMinwait.ForeColor = System.Drawing.Color.LimeGreen
        Me.lblMinwait.Location = New System.Drawing.Point(217, 127)
        Me.lblMinwait.Name = "lblMinwait"
        Me.lblMinwait.Size = New System.Drawing.Size(59, 13)
        Me.lblMinwait.TabIndex = 51
        Me.lblMinwait.Text = "# Min Wait"
        '
        'PanelOptionsPic
        '
        Me.PanelOptionsPic.Controls.Add(Me.picRobomain)
        Me.PanelOptionsPic.Controls.Add(Me.Panel11)
        Me.PanelOptionsPic.Dock = System.Windows.Forms.DockStyle.Right
        Me.PanelOptionsPic.Location = New System.Drawing.Point(787, 16)
        Me.PanelOptionsPic.Name = "PanelOptionsPic"
        Me.PanelOptionsPic.Size = New System.Drawing.Size(204, 195)
        Me.PanelOptionsPic.TabIndex = 48
        '
        'picRobomain
        '
        Me.picRobomain.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.picRobomain.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.picRobomain.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.picRobomain.Dock = System.Windows.Forms.DockStyle.Right
        Me.picRobomain.ErrorImage = Nothing
        Me.picRobomain.Image = My.Resources.Resources.RoboCop
        Me.picRobomain.Location = New System.Drawing.Point(87, 0)
        Me.picRobomain.Name = "picRobomain"
        Me.picRobomain.Size = New System.Drawing.Size(117, 195)
        Me.picRobomain.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picRobomain.TabIndex = 2
        Me.picRobomain.TabStop = False
        '
        'Panel11
        '
        Me.Panel11.Controls.Add(Me.Panel12)
        Me.Panel11.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel11.Location = New System.Drawing.Point(0, 0)
        Me.Panel11.Name = "Panel11"
        Me.Panel11.Size = New System.Drawing.Size(84, 195)
        Me.Panel11.TabIndex = 47
        '
        'Panel12
        '
        Me.Panel12.Controls.Add(Me.Panel15)
        Me.Panel12.Controls.Add(Me.Panel13)
        Me.Panel12.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panel12.Location = New System.Drawing.Point(6, 0)
        Me.Panel12.Name = "Panel12"
        Me.Panel12.Size = New System.Drawing.Size(78, 195)
        Me.Panel12.TabIndex = 0
        '
        'Panel15
        '
        Me.Panel15.Controls.Add(Me.btnStartobocopy)
        Me.Panel15.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel15.Location = New System.Drawing.Point(0, 162)
        Me.Panel15.Name = "Panel15"
        Me.Panel15.Size = New System.Drawing.Size(78, 33)
        Me.Panel15.TabIndex = 48
        '
        'Panel13
        '
        Me.Panel13.Controls.Add(Me.Panel14)
        Me.Panel13.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel13.Location = New System.Drawing.Point(0, 0)
        Me.Panel13.Name = "Panel13"
        Me.Panel13.Size = New System.Drawing.Size(78, 52)
        Me.Panel13.TabIndex = 48
        '
        'Panel14
        '
        Me.Panel14.Controls.Add(Me.btnHelp)
        Me.Panel14.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel14.Location = New System.Drawing.Point(0, 0)
        Me.Panel14.Name = "Panel14"
        Me.Panel14.Size = New System.Drawing.Size(78, 32)
        Me.Panel14.TabIndex = 48
        '
        'btnHelp
        '
        Me.btnHelp.BackgroundImage = My.Resources.Resources.infoabout
        Me.btnHelp.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnHelp.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnHelp.Dock = System.Windows.Forms.DockStyle.Right
        Me.btnHelp.Location = New System.Drawing.Point(45, 0)
        Me.btnHelp.Name = "btnHelp"
        Me.btnHelp.Size = New System.Drawing.Size(33, 32)
        Me.btnHelp.TabIndex = 44
        Me.btnHelp.UseVisualStyleBackColor = True
        '
        'Panel2
        '
        Me.Panel2.Location = New System.Drawing.Point(132, 231)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(215, 181)
        Me.Panel2.TabIndex = 6
        '
        'GBMainTOP
        '
        Me.GBMainTOP.Controls.Add(Me.Panel6)
        Me.GBMainTOP.Controls.Add(Me.Panel1)
        Me.GBMainTOP.Dock = System.Windows.Forms.DockStyle.Top
        Me.GBMainTOP.Location = New System.Drawing.Point(3, 16)
        Me.GBMainTOP.Name = "GBMainTOP"
        Me.GBMainTOP.Size = New System.Drawing.Size(994, 106)
        Me.GBMainTOP.TabIndex = 0
        Me.GBMainTOP.TabStop = False
        '
        'Panel6
        '
        Me.Panel6.Controls.Add(Me.PanelDestination)
        Me.Panel6.Controls.Add(Me.PanelSource)
        Me.Panel6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel6.Location = New System.Drawing.Point(3, 16)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(895, 87)
        Me.Panel6.TabIndex = 1
        '
        'PanelDestination
        '
        Me.PanelDestination.ContextMenuStrip = Me.ContextMenuStripSelSourceDest
        Me.PanelDestination.Controls.Add(Me.Panel10)
        Me.PanelDestination.Controls.Add(Me.Label2)
        Me.PanelDestination.Controls.Add(Me.lblDirSize2)
        Me.PanelDestination.Controls.Add(Me.lblDestination)
        Me.PanelDestination.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelDestination.Location = New System.Drawing.Point(0, 41)
        Me.PanelDestination.Name = "PanelDestination"
        Me.PanelDestination.Size = New System.Drawing.Size(895, 46)
        Me.PanelDestination.TabIndex = 25
        '
        'ContextMenuStripSelSourceDest
        '
        Me.ContextMenuStripSelSourceDest.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.EnterSourceURLToolStripMenuItem, Me.EnterDestinationURLToolStripMenuItem})
        Me.ContextMenuStripSelSourceDest.Name = "ContextMenuStripSelSource"
        Me.ContextMenuStripSelSourceDest.Size = New System.Drawing.Size(189, 48)
        '
        'EnterSourceURLToolStripMenuItem
        '
        Me.EnterSourceURLToolStripMenuItem.Name = "EnterSourceURLToolStripMenuItem"
        Me.EnterSourceURLToolStripMenuItem.Size = New System.Drawing.Size(188, 22)
        Me.EnterSourceURLToolStripMenuItem.Text = "Enter Source URL"
        '
        'EnterDestinationURLToolStripMenuItem
        '
        Me.EnterDestinationURLToolStripMenuItem.Name = "EnterDestinationURLToolStripMenuItem"
        Me.EnterDestinationURLToolStripMenuItem.Size = New System.Drawing.Size(188, 22)
        Me.EnterDestinationURLToolStripMenuItem.Text = "Enter Destination URL"
        '
        'Panel10
        '
        Me.Panel10.Controls.Add(Me.picDest)
        Me.Panel10.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel10.Location = New System.Drawing.Point(0, 0)
        Me.Panel10.Name = "Panel10"
        Me.Panel10.Size = New System.Drawing.Size(44, 46)
        Me.Panel10.TabIndex = 0
        '
        'picDest
        '
        Me.picDest.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picDest.Dock = System.Windows.Forms.DockStyle.Fill
        Me.picDest.Image = My.Resources.Resources.folder_down
        Me.picDest.Location = New System.Drawing.Point(0, 0)
        Me.picDest.Name = "picDest"
        Me.picDest.Size = New System.Drawing.Size(44, 46)
        Me.picDest.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picDest.TabIndex = 24
        Me.picDest.TabStop = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.ForeColor = System.Drawing.Color.LimeGreen
        Me.Label2.Location = New System.Drawing.Point(45, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(63, 13)
        Me.Label2.TabIndex = 8
        Me.Label2.Text = "Destination:"
        '
        'lblDirSize2
        '
        Me.lblDirSize2.AutoSize = True
        Me.lblDirSize2.Location = New System.Drawing.Point(45, 31)
        Me.lblDirSize2.Name = "lblDirSize2"
        Me.lblDirSize2.Size = New System.Drawing.Size(10, 13)
        Me.lblDirSize2.TabIndex = 2
        Me.lblDirSize2.Text = " "
        '
        'lblDestination
        '
        Me.lblDestination.AutoSize = True
        Me.lblDestination.BackColor = System.Drawing.Color.Transparent
        Me.lblDestination.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblDestination.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.lblDestination.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDestination.ForeColor = System.Drawing.Color.LimeGreen
        Me.lblDestination.Location = New System.Drawing.Point(45, 15)
        Me.lblDestination.Name = "lblDestination"
        Me.lblDestination.Size = New System.Drawing.Size(333, 16)
        Me.lblDestination.TabIndex = 10
        Me.lblDestination.Text = "-click here or right click to enter a network URL-"
        '
        'PanelSource
        '
        Me.PanelSource.ContextMenuStrip = Me.ContextMenuStripSelSourceDest
        Me.PanelSource.Controls.Add(Me.Panel9)
        Me.PanelSource.Controls.Add(Me.lblSource)
        Me.PanelSource.Controls.Add(Me.Label1)
        Me.PanelSource.Controls.Add(Me.lblDirSize1)
        Me.PanelSource.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelSource.Location = New System.Drawing.Point(0, 0)
        Me.PanelSource.Name = "PanelSource"
        Me.PanelSource.Size = New System.Drawing.Size(895, 45)
        Me.PanelSource.TabIndex = 25
        '
        'Panel9
        '
        Me.Panel9.Controls.Add(Me.picSource)
        Me.Panel9.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel9.Location = New System.Drawing.Point(0, 0)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(44, 45)
        Me.Panel9.TabIndex = 25
        '
        'picSource
        '
        Me.picSource.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picSource.Dock = System.Windows.Forms.DockStyle.Fill
        Me.picSource.Image = My.Resources.Resources.folder
        Me.picSource.Location = New System.Drawing.Point(0, 0)
        Me.picSource.Name = "picSource"
        Me.picSource.Size = New System.Drawing.Size(44, 45)
        Me.picSource.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picSource.TabIndex = 23
        Me.picSource.TabStop = False
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Panel3)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panel1.Location = New System.Drawing.Point(898, 16)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(93, 87)
        Me.Panel1.TabIndex = 0
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.FlowLayoutPanel3)
        Me.Panel3.Controls.Add(Me.Panel4)
        Me.Panel3.Controls.Add(Me.Panel17)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panel3.Location = New System.Drawing.Point(6, 0)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(87, 87)
        Me.Panel3.TabIndex = 0
        '
        'FlowLayoutPanel3
        '
        Me.FlowLayoutPanel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FlowLayoutPanel3.Location = New System.Drawing.Point(0, 30)
        Me.FlowLayoutPanel3.Name = "FlowLayoutPanel3"
        Me.FlowLayoutPanel3.Size = New System.Drawing.Size(87, 26)
        Me.FlowLayoutPanel3.TabIndex = 2
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.Panel5)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel4.Location = New System.Drawing.Point(0, 0)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(87, 30)
        Me.Panel4.TabIndex = 0
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.picLoadcirc)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panel5.Location = New System.Drawing.Point(58, 0)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(29, 30)
        Me.Panel5.TabIndex = 31
        '
        'picLoadcirc
        '
        Me.picLoadcirc.Dock = System.Windows.Forms.DockStyle.Fill
        Me.picLoadcirc.Image = My.Resources.Resources._07p_6606_loading_circle_
        Me.picLoadcirc.Location = New System.Drawing.Point(0, 0)
        Me.picLoadcirc.Name = "picLoadcirc"
        Me.picLoadcirc.Size = New System.Drawing.Size(29, 30)
        Me.picLoadcirc.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picLoadcirc.TabIndex = 30
        Me.picLoadcirc.TabStop = False
        Me.picLoadcirc.Visible = False
        '
        'Panel17
        '
        Me.Panel17.Controls.Add(Me.Panel18)
        Me.Panel17.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel17.Location = New System.Drawing.Point(0, 56)
        Me.Panel17.Name = "Panel17"
        Me.Panel17.Size = New System.Drawing.Size(87, 31)
        Me.Panel17.TabIndex = 1
        '
        'Panel18
        '
        Me.Panel18.Controls.Add(Me.picLoadcirc2)
        Me.Panel18.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panel18.Location = New System.Drawing.Point(58, 0)
        Me.Panel18.Name = "Panel18"
        Me.Panel18.Size = New System.Drawing.Size(29, 31)
        Me.Panel18.TabIndex = 26
        '
        'picLoadcirc2
        '
        Me.picLoadcirc2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.picLoadcirc2.Image = My.Resources.Resources._07p_6606_loading_circle_
        Me.picLoadcirc2.Location = New System.Drawing.Point(0, 0)
        Me.picLoadcirc2.Name = "picLoadcirc2"
        Me.picLoadcirc2.Size = New System.Drawing.Size(29, 31)
        Me.picLoadcirc2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picLoadcirc2.TabIndex = 1
        Me.picLoadcirc2.TabStop = False
        Me.picLoadcirc2.Visible = False
        '
        'FSWSource
        '
        Me.FSWSource.EnableRaisingEvents = True
        Me.FSWSource.IncludeSubdirectories = True
        Me.FSWSource.SynchronizingObject = Me
        '
        'BWKillPID
        '
        '
        'TimerRC
        '
        Me.TimerRC.Enabled = True
        Me.TimerRC.Interval = 2000
        '
        'BWGetSourceGetDest
        '
        '
        'BWFileListAdd
        '
        '
        'TimerKbps
        '
        Me.TimerKbps.Interval = 900
        '
        'TimerEta
        '
        '
        'Main
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1000, 406)
        Me.Controls.Add(Me.GBMain)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(540, 444)
        Me.Name = "Main"
        Me.Text = "RoboCop RoboCopy"
        CType(Me.FSWDest, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GBMain.ResumeLayout(False)
        Me.BGMainProgress.ResumeLayout(False)
        Me.PanelPercentage.ResumeLayout(False)
        Me.PanelPercentage.PerformLayout()
        Me.FlowLayoutPanel1.ResumeLayout(False)
        Me.FlowLayoutPanel1.PerformLayout()
        Me.BGMainOptions.ResumeLayout(False)
        Me.PanelDispaly.ResumeLayout(False)
        Me.Panel7.ResumeLayout(False)
        Me.PannelOptions.ResumeLayout(False)
        Me.PannelOptions.PerformLayout()
        Me.FlowLayoutPanelOptions.ResumeLayout(False)
        Me.FlowLayoutPanelOptions.PerformLayout()
        Me.PanelOptionsPic.ResumeLayout(False)
        CType(Me.picRobomain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel11.ResumeLayout(False)
        Me.Panel12.ResumeLayout(False)
        Me.Panel15.ResumeLayout(False)
        Me.Panel13.ResumeLayout(False)
        Me.Panel14.ResumeLayout(False)
        Me.GBMainTOP.ResumeLayout(False)
        Me.Panel6.ResumeLayout(False)
        Me.PanelDestination.ResumeLayout(False)
        Me.PanelDestination.PerformLayout()
        Me.ContextMenuStripSelSourceDest.ResumeLayout(False)
        Me.Panel10.ResumeLayout(False)
        CType(Me.picDest, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelSource.ResumeLayout(False)
        Me.PanelSource.PerformLayout()
        Me.Panel9.ResumeLayout(False)
        CType(Me.picSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.Panel5.ResumeLayout(False)
        CType(Me.picLoadcirc, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel17.ResumeLayout(False)
        Me.Panel18.ResumeLayout(False)
        CType(Me.picLoadcirc2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FSWSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
