<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class OptionsHelp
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(OptionsHelp))
        Me.BGMain = New System.Windows.Forms.GroupBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lnklblCybetor = New System.Windows.Forms.LinkLabel()
        Me.lblRClickOptions = New System.Windows.Forms.LinkLabel()
        Me.lblHelpDesc = New System.Windows.Forms.Label()
        Me.BWRightClickOptions = New System.ComponentModel.BackgroundWorker()
        Me.BWRightClickOptionsUN = New System.ComponentModel.BackgroundWorker()
        Me.CMSHelpRclick = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.OnlineHelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VisitHttpcybetorweeblycomaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VistCybetorweeblycomToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CheckForAnUpdateToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MSTop = New System.Windows.Forms.MenuStrip()
        Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AboutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LaunchTheWebsiteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MidetecAtFacebookToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RobocopRobocopyYoutubeHelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RobocopRobocopyForumToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.UpdateToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BGMain.SuspendLayout()
        Me.CMSHelpRclick.SuspendLayout()
        Me.MSTop.SuspendLayout()
        Me.SuspendLayout()
        '
        'BGMain
        '
        Me.BGMain.BackColor = System.Drawing.Color.Black
        Me.BGMain.Controls.Add(Me.Label1)
        Me.BGMain.Controls.Add(Me.lnklblCybetor)
        Me.BGMain.Controls.Add(Me.lblRClickOptions)
        Me.BGMain.Controls.Add(Me.lblHelpDesc)
        Me.BGMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BGMain.Location = New System.Drawing.Point(0, 25)
        Me.BGMain.Name = "BGMain"
        Me.BGMain.Size = New System.Drawing.Size(1034, 518)
        Me.BGMain.TabIndex = 0
        Me.BGMain.TabStop = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.LimeGreen
        Me.Label1.Location = New System.Drawing.Point(6, 28)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(281, 20)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "RoboCop RoboCopy Options Help"
        '
        'lnklblCybetor
        '
        Me.lnklblCybetor.AutoSize = True
        Me.lnklblCybetor.ForeColor = System.Drawing.Color.LimeGreen
        Me.lnklblCybetor.LinkColor = System.Drawing.Color.Lime
        Me.lnklblCybetor.Location = New System.Drawing.Point(327, 484)
        Me.lnklblCybetor.Name = "lnklblCybetor"
        Me.lnklblCybetor.Size = New System.Drawing.Size(146, 13)
        Me.lnklblCybetor.TabIndex = 3
        Me.lnklblCybetor.TabStop = True
        Me.lnklblCybetor.Text = "http://vendor.example/"
        '
        'lblRClickOptions
        '
        Me.lblRClickOptions.AutoSize = True
        Me.lblRClickOptions.Dock = System.Windows.Forms.DockStyle.Right
        Me.lblRClickOptions.LinkColor = System.Drawing.Color.LimeGreen
        Me.lblRClickOptions.Location = New System.Drawing.Point(900, 16)
        Me.lblRClickOptions.Name = "lblRClickOptions"
        Me.lblRClickOptions.Size = New System.Drawing.Size(131, 13)
        Me.lblRClickOptions.TabIndex = 2
        Me.lblRClickOptions.TabStop = True
        Me.lblRClickOptions.Text = "Install 'Right-Click' Options"
        '
        'lblHelpDesc
        '
        Me.lblHelpDesc.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblHelpDesc.ForeColor = System.Drawing.Color.LimeGreen
        Me.lblHelpDesc.Image = Global.RoboCop_RoboCopy.My.Resources.Resources.tswebcover
        Me.lblHelpDesc.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblHelpDesc.Location = New System.Drawing.Point(3, 16)
        Me.lblHelpDesc.Name = "lblHelpDesc"
        Me.lblHelpDesc.Size = New System.Drawing.Size(1028, 499)
        Me.lblHelpDesc.TabIndex = 1
        Me.lblHelpDesc.Text = resources.GetString("lblHelpDesc.Text")
        '
        'CMSHelpRclick
        '
        Me.CMSHelpRclick.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.OnlineHelpToolStripMenuItem})
        Me.CMSHelpRclick.Name = "CMSHelpRclick"
        Me.CMSHelpRclick.Size = New System.Drawing.Size(138, 26)
        '
        'OnlineHelpToolStripMenuItem
        '
        Me.OnlineHelpToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.VisitHttpcybetorweeblycomaToolStripMenuItem, Me.VistCybetorweeblycomToolStripMenuItem, Me.CheckForAnUpdateToolStripMenuItem})
        Me.OnlineHelpToolStripMenuItem.Name = "OnlineHelpToolStripMenuItem"
        Me.OnlineHelpToolStripMenuItem.Size = New System.Drawing.Size(137, 22)
        Me.OnlineHelpToolStripMenuItem.Text = "Online Help"
        '
        'VisitHttpcybetorweeblycomaToolStripMenuItem
        '
        Me.VisitHttpcybetorweeblycomaToolStripMenuItem.Name = "VisitHttpcybetorweeblycomaToolStripMenuItem"
        Me.VisitHttpcybetorweeblycomaToolStripMenuItem.Size = New System.Drawing.Size(244, 22)
        Me.VisitHttpcybetorweeblycomaToolStripMenuItem.Text = "Visit RoboCop Robocopy Forum"
        '
        'VistCybetorweeblycomToolStripMenuItem
        '
        Me.VistCybetorweeblycomToolStripMenuItem.Name = "VistCybetorweeblycomToolStripMenuItem"
        Me.VistCybetorweeblycomToolStripMenuItem.Size = New System.Drawing.Size(244, 22)
        Me.VistCybetorweeblycomToolStripMenuItem.Text = "Vist vendor.example"
        '
        'CheckForAnUpdateToolStripMenuItem
        '
        Me.CheckForAnUpdateToolStripMenuItem.Name = "CheckForAnUpdateToolStripMenuItem"
        Me.CheckForAnUpdateToolStripMenuItem.Size = New System.Drawing.Size(244, 22)
        Me.CheckForAnUpdateToolStripMenuItem.Text = "Check for an Update"
        '
        'MSTop
        '
        Me.MSTop.AutoSize = False
        Me.MSTop.BackColor = System.Drawing.Color.Black
        Me.MSTop.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MSTop.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.HelpToolStripMenuItem, Me.UpdateToolStripMenuItem})
        Me.MSTop.Location = New System.Drawing.Point(0, 0)
        Me.MSTop.Name = "MSTop"
        Me.MSTop.Size = New System.Drawing.Size(1034, 25)
        Me.MSTop.TabIndex = 2
        Me.MSTop.Text = "MenuStrip1"
        '
        'HelpToolStripMenuItem
        '
        Me.HelpToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AboutToolStripMenuItem, Me.LaunchTheWebsiteToolStripMenuItem, Me.MidetecAtFacebookToolStripMenuItem, Me.RobocopRobocopyYoutubeHelpToolStripMenuItem, Me.RobocopRobocopyForumToolStripMenuItem})
        Me.HelpToolStripMenuItem.ForeColor = System.Drawing.Color.LimeGreen
        Me.HelpToolStripMenuItem.Name = "HelpToolStripMenuItem"
        Me.HelpToolStripMenuItem.Size = New System.Drawing.Size(43, 21)
        Me.HelpToolStripMenuItem.Text = "Help"
        '
        'AboutToolStripMenuItem
        '
        Me.AboutToolStripMenuItem.Name = "AboutToolStripMenuItem"
        Me.AboutToolStripMenuItem.Size = New System.Drawing.Size(248, 22)
        Me.AboutToolStripMenuItem.Text = "&About"
        '
        'LaunchTheWebsiteToolStripMenuItem
        '
        Me.LaunchTheWebsiteToolStripMenuItem.Name = "LaunchTheWebsiteToolStripMenuItem"
        Me.LaunchTheWebsiteToolStripMenuItem.Size = New System.Drawing.Size(248, 22)
        Me.LaunchTheWebsiteToolStripMenuItem.Text = "Midetec &Website"
        '
        'MidetecAtFacebookToolStripMenuItem
        '
        Me.MidetecAtFacebookToolStripMenuItem.Name = "MidetecAtFacebookToolStripMenuItem"
        Me.MidetecAtFacebookToolStripMenuItem.Size = New System.Drawing.Size(248, 22)
        Me.MidetecAtFacebookToolStripMenuItem.Text = "Midetec &Facebook"
        '
        'RobocopRobocopyYoutubeHelpToolStripMenuItem
        '
        Me.RobocopRobocopyYoutubeHelpToolStripMenuItem.Name = "RobocopRobocopyYoutubeHelpToolStripMenuItem"
        Me.RobocopRobocopyYoutubeHelpToolStripMenuItem.Size = New System.Drawing.Size(248, 22)
        Me.RobocopRobocopyYoutubeHelpToolStripMenuItem.Text = "Robocop Robocopy &Youtube help"
        '
        'RobocopRobocopyForumToolStripMenuItem
        '
        Me.RobocopRobocopyForumToolStripMenuItem.Name = "RobocopRobocopyForumToolStripMenuItem"
        Me.RobocopRobocopyForumToolStripMenuItem.Size = New System.Drawing.Size(248, 22)
        Me.RobocopRobocopyForumToolStripMenuItem.Text = "Robocop Robocopy &Forum"
        '
        'UpdateToolStripMenuItem
        '
        Me.UpdateToolStripMenuItem.ForeColor = System.Drawing.Color.LimeGreen
        Me.UpdateToolStripMenuItem.Name = "UpdateToolStripMenuItem"
        Me.UpdateToolStripMenuItem.Size = New System.Drawing.Size(57, 21)
        Me.UpdateToolStripMenuItem.Text = "Update"
        '
        'OptionsHelp
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1034, 543)
        Me.ContextMenuStrip = Me.CMSHelpRclick
        Me.Controls.Add(Me.BGMain)
        Me.Controls.Add(Me.MSTop)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MSTop
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(1050, 582)
        Me.MinimumSize = New System.Drawing.Size(1050, 582)
        Me.Name = "OptionsHelp"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "RoboCopy RoboCopy /help"
        Me.BGMain.ResumeLayout(False)
        Me.BGMain.PerformLayout()
        Me.CMSHelpRclick.ResumeLayout(False)
        Me.MSTop.ResumeLayout(False)
        Me.MSTop.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents BGMain As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblRClickOptions As System.Windows.Forms.LinkLabel
    Friend WithEvents BWRightClickOptions As System.ComponentModel.BackgroundWorker
    Friend WithEvents BWRightClickOptionsUN As System.ComponentModel.BackgroundWorker
    Friend WithEvents CMSHelpRclick As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents OnlineHelpToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VisitHttpcybetorweeblycomaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VistCybetorweeblycomToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CheckForAnUpdateToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MSTop As System.Windows.Forms.MenuStrip
    Friend WithEvents HelpToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lnklblCybetor As System.Windows.Forms.LinkLabel
    Friend WithEvents lblHelpDesc As System.Windows.Forms.Label
    Friend WithEvents AboutToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UpdateToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LaunchTheWebsiteToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MidetecAtFacebookToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RobocopRobocopyYoutubeHelpToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RobocopRobocopyForumToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

End Class
