<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.svrname = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.droot = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.genedhost = New System.Windows.Forms.TextBox()
        Me.browse = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.ipaddr = New System.Windows.Forms.TextBox()
        Me.lport = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.DenyAllow = New System.Windows.Forms.RadioButton()
        Me.AllowDeny = New System.Windows.Forms.RadioButton()
        Me.DirBrowse = New System.Windows.Forms.CheckBox()
        Me.SymLinks = New System.Windows.Forms.CheckBox()
        Me.RunCGI = New System.Windows.Forms.CheckBox()
        Me.AllOpts = New System.Windows.Forms.CheckBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Menubar = New System.Windows.Forms.MenuStrip()
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SaveToFileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SaveToFileToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SettingsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VHostGenSettingsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AboutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CopyTo = New System.Windows.Forms.RadioButton()
        Me.AutoSave = New System.Windows.Forms.RadioButton()
        Me.SaveAs = New System.Windows.Forms.RadioButton()
        Me.DoNothing = New System.Windows.Forms.RadioButton()
        Me.StatusStrip = New System.Windows.Forms.StatusStrip()
        Me.lbl = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripSeparator()
        Me.CheckForUpdatesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.Menubar.SuspendLayout()
        Me.StatusStrip.SuspendLayout()
        Me.SuspendLayout()
        '
        'svrname
        '
        Me.svrname.Location = New System.Drawing.Point(118, 19)
        Me.svrname.Name = "svrname"
        Me.svrname.Size = New System.Drawing.Size(235, 20)
        Me.svrname.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(6, 26)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(69, 13)
        Me.Label1.TabIndex = 11
        Me.Label1.Text = "Server Name"
        '
        'droot
        '
        Me.droot.Location = New System.Drawing.Point(118, 97)
        Me.droot.Name = "droot"
        Me.droot.Size = New System.Drawing.Size(154, 20)
        Me.droot.TabIndex = 6
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(6, 104)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(82, 13)
        Me.Label2.TabIndex = 33
        Me.Label2.Text = "Document Root"
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(19, 163)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(75, 23)
        Me.Button1.TabIndex = 7
        Me.Button1.Text = "&Generate"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'genedhost
        '
        Me.genedhost.Location = New System.Drawing.Point(18, 192)
        Me.genedhost.Multiline = True
        Me.genedhost.Name = "genedhost"
        Me.genedhost.ReadOnly = True
        Me.genedhost.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.genedhost.Size = New System.Drawing.Size(727, 182)
        Me.genedhost.TabIndex = 55
        '
        'browse
        '
        Me.browse.Location = New System.Drawing.Point(278, 97)
        Me.browse.Name = "browse"
        Me.browse.Size = New System.Drawing.Size(75, 20)
        Me.browse.TabIndex = 8
        Me.browse.Text = "&Browse..."
        Me.browse.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(6, 52)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(58, 13)
        Me.Label3.TabIndex = 77
        Me.Label3.Text = "IP Address"
        '
        'ipaddr
        '
        Me.ipaddr.Location = New System.Drawing.Point(118, 45)
        Me.ipaddr.Name = "ipaddr"
        Me.ipaddr.Size = New System.Drawing.Size(235, 20)
        Me.ipaddr.TabIndex = 4
        '
        'lport
        '
        Me.lport.Location = New System.Drawing.Point(118, 71)
        Me.lport.Name = "lport"
        Me.lport.Size = New System.Drawing.Size(235, 20)
        Me.lport.TabIndex = 5
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(6, 78)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(71, 13)
        Me.Label4.TabIndex = 100
        Me.Label4.Text = "Listening Port"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.svrname)
        Me.GroupBox1.Controls.Add(Me.ipaddr)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.lport)
        Me.GroupBox1.Controls.Add(Me.droot)
        Me.GroupBox1.Controls.Add(Me.browse)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Location = New System.Drawing.Point(19, 27)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(360, 130)
        Me.GroupBox1.TabIndex = 101
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Server Configuration"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Button2)
        Me.GroupBox2.Controls.Add(Me.GroupBox3)
        Me.GroupBox2.Controls.Add(Me.DirBrowse)
        Me.GroupBox2.Controls.Add(Me.SymLinks)
        Me.GroupBox2.Controls.Add(Me.RunCGI)
        Me.GroupBox2.Controls.Add(Me.AllOpts)
        Me.GroupBox2.Location = New System.Drawing.Point(385, 27)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(360, 130)
        Me.GroupBox2.TabIndex = 102
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Common Server Options"
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(279, 101)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(75, 23)
        Me.Button2.TabIndex = 5
        Me.Button2.Text = "&Advanced..."
        Me.Button2.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.DenyAllow)
        Me.GroupBox3.Controls.Add(Me.AllowDeny)
        Me.GroupBox3.Location = New System.Drawing.Point(149, 18)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(205, 65)
        Me.GroupBox3.TabIndex = 4
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Allow/Deny Order"
        '
        'DenyAllow
        '
        Me.DenyAllow.AutoSize = True
        Me.DenyAllow.Location = New System.Drawing.Point(7, 44)
        Me.DenyAllow.Name = "DenyAllow"
        Me.DenyAllow.Size = New System.Drawing.Size(104, 17)
        Me.DenyAllow.TabIndex = 1
        Me.DenyAllow.TabStop = True
        Me.DenyAllow.Text = "Deny, then allow"
        Me.DenyAllow.UseVisualStyleBackColor = True
        '
        'AllowDeny
        '
        Me.AllowDeny.AutoSize = True
        Me.AllowDeny.Location = New System.Drawing.Point(7, 20)
        Me.AllowDeny.Name = "AllowDeny"
        Me.AllowDeny.Size = New System.Drawing.Size(103, 17)
        Me.AllowDeny.TabIndex = 0
        Me.AllowDeny.TabStop = True
        Me.AllowDeny.Text = "Allow, then deny"
        Me.AllowDeny.UseVisualStyleBackColor = True
        '
        'DirBrowse
        '
        Me.DirBrowse.AutoSize = True
        Me.DirBrowse.Location = New System.Drawing.Point(7, 90)
        Me.DirBrowse.Name = "DirBrowse"
        Me.DirBrowse.Size = New System.Drawing.Size(142, 17)
        Me.DirBrowse.TabIndex = 3
        Me.DirBrowse.Text = "Allow Directory Browsing"
        Me.DirBrowse.UseVisualStyleBackColor = True
        '
        'SymLinks
        '
        Me.SymLinks.AutoSize = True
        Me.SymLinks.Location = New System.Drawing.Point(7, 66)
        Me.SymLinks.Name = "SymLinks"
        Me.SymLinks.Size = New System.Drawing.Size(129, 17)
        Me.SymLinks.TabIndex = 2
        Me.SymLinks.Text = "Follow Symbolic Links"
        Me.SymLinks.UseVisualStyleBackColor = True
        '
        'RunCGI
        '
        Me.RunCGI.AutoSize = True
        Me.RunCGI.Location = New System.Drawing.Point(7, 42)
        Me.RunCGI.Name = "RunCGI"
        Me.RunCGI.Size = New System.Drawing.Size(121, 17)
        Me.RunCGI.TabIndex = 1
        Me.RunCGI.Text = "Execute CGI Scripts"
        Me.RunCGI.UseVisualStyleBackColor = True
        '
        'AllOpts
        '
        Me.AllOpts.AutoSize = True
        Me.AllOpts.Location = New System.Drawing.Point(7, 18)
        Me.AllOpts.Name = "AllOpts"
        Me.AllOpts.Size = New System.Drawing.Size(112, 17)
        Me.AllOpts.TabIndex = 0
        Me.AllOpts.Text = "Enable Everything"
        Me.AllOpts.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(15, 390)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(247, 13)
        Me.Label5.TabIndex = 103
        Me.Label5.Text = "Apache vHostGen 1.0 for Windows - Public Beta 3"
        '
        'Menubar
        '
        Me.Menubar.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem, Me.SettingsToolStripMenuItem, Me.HelpToolStripMenuItem})
        Me.Menubar.Location = New System.Drawing.Point(0, 0)
        Me.Menubar.Name = "Menubar"
        Me.Menubar.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.Menubar.Size = New System.Drawing.Size(760, 24)
        Me.Menubar.TabIndex = 104
        Me.Menubar.Text = "MenuStrip1"
        '
        'FileToolStripMenuItem
        '
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SaveToFileToolStripMenuItem, Me.SaveToFileToolStripMenuItem1, Me.ToolStripMenuItem1, Me.ExitToolStripMenuItem})
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.Size = New System.Drawing.Size(37, 20)
        Me.FileToolStripMenuItem.Text = "File"
        '
        'SaveToFileToolStripMenuItem
        '
        Me.SaveToFileToolStripMenuItem.Name = "SaveToFileToolStripMenuItem"
        Me.SaveToFileToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.S), System.Windows.Forms.Keys)
        Me.SaveToFileToolStripMenuItem.Size = New System.Drawing.Size(211, 22)
        Me.SaveToFileToolStripMenuItem.Text = "Save to httpd.conf"
        '
        'SaveToFileToolStripMenuItem1
        '
        Me.SaveToFileToolStripMenuItem1.Name = "SaveToFileToolStripMenuItem1"
        Me.SaveToFileToolStripMenuItem1.Size = New System.Drawing.Size(211, 22)
        Me.SaveToFileToolStripMenuItem1.Text = "Save As..."
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(208, 6)
        '
        'ExitToolStripMenuItem
        '
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.F4), System.Windows.Forms.Keys)
        Me.ExitToolStripMenuItem.Size = New System.Drawing.Size(211, 22)
        Me.ExitToolStripMenuItem.Text = "Exit"
        '
        'SettingsToolStripMenuItem
        '
        Me.SettingsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.VHostGenSettingsToolStripMenuItem, Me.ToolStripMenuItem2, Me.CheckForUpdatesToolStripMenuItem})
        Me.SettingsToolStripMenuItem.Name = "SettingsToolStripMenuItem"
        Me.SettingsToolStripMenuItem.Size = New System.Drawing.Size(61, 20)
        Me.SettingsToolStripMenuItem.Text = "Settings"
        '
        'VHostGenSettingsToolStripMenuItem
        '
        Me.VHostGenSettingsToolStripMenuItem.Name = "VHostGenSettingsToolStripMenuItem"
        Me.VHostGenSettingsToolStripMenuItem.Size = New System.Drawing.Size(171, 22)
        Me.VHostGenSettingsToolStripMenuItem.Text = "vHostGen Settings"
        '
        'HelpToolStripMenuItem
        '
        Me.HelpToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AboutToolStripMenuItem})
        Me.HelpToolStripMenuItem.Name = "HelpToolStripMenuItem"
        Me.HelpToolStripMenuItem.Size = New System.Drawing.Size(44, 20)
        Me.HelpToolStripMenuItem.Text = "Help"
        '
        'AboutToolStripMenuItem
        '
        Me.AboutToolStripMenuItem.Name = "AboutToolStripMenuItem"
        Me.AboutToolStripMenuItem.Size = New System.Drawing.Size(107, 22)
        Me.AboutToolStripMenuItem.Text = "About"
        '
        'CopyTo
        '
        Me.CopyTo.AutoSize = True
        Me.CopyTo.Location = New System.Drawing.Point(185, 166)
        Me.CopyTo.Name = "CopyTo"
        Me.CopyTo.Size = New System.Drawing.Size(108, 17)
        Me.CopyTo.TabIndex = 107
        Me.CopyTo.TabStop = True
        Me.CopyTo.Text = "&Copy to Clipboard"
        Me.CopyTo.UseVisualStyleBackColor = True
        '
        'AutoSave
        '
        Me.AutoSave.AutoSize = True
        Me.AutoSave.Location = New System.Drawing.Point(299, 166)
        Me.AutoSave.Name = "AutoSave"
        Me.AutoSave.Size = New System.Drawing.Size(113, 17)
        Me.AutoSave.TabIndex = 108
        Me.AutoSave.TabStop = True
        Me.AutoSave.Text = "Save to http&d.conf"
        Me.AutoSave.UseVisualStyleBackColor = True
        '
        'SaveAs
        '
        Me.SaveAs.AutoSize = True
        Me.SaveAs.Location = New System.Drawing.Point(418, 166)
        Me.SaveAs.Name = "SaveAs"
        Me.SaveAs.Size = New System.Drawing.Size(74, 17)
        Me.SaveAs.TabIndex = 109
        Me.SaveAs.TabStop = True
        Me.SaveAs.Text = "Sa&ve As..."
        Me.SaveAs.UseVisualStyleBackColor = True
        '
        'DoNothing
        '
        Me.DoNothing.AutoSize = True
        Me.DoNothing.Location = New System.Drawing.Point(100, 166)
        Me.DoNothing.Name = "DoNothing"
        Me.DoNothing.Size = New System.Drawing.Size(79, 17)
        Me.DoNothing.TabIndex = 110
        Me.DoNothing.TabStop = True
        Me.DoNothing.Text = "&Do Nothing"
        Me.DoNothing.UseVisualStyleBackColor = True
        '
        'StatusStrip
        '
        Me.StatusStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.lbl})
        Me.StatusStrip.Location = New System.Drawing.Point(0, 390)
        Me.StatusStrip.Name = "StatusStrip"
        Me.StatusStrip.Size = New System.Drawing.Size(760, 22)
        Me.StatusStrip.SizingGrip = False
        Me.StatusStrip.TabIndex = 111
        Me.StatusStrip.Text = "StatusStrip1"
        '
        'lbl
        '
        Me.lbl.Name = "lbl"
        Me.lbl.Size = New System.Drawing.Size(121, 17)
        Me.lbl.Text = "ToolStripStatusLabel1"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(168, 6)
        '
        'CheckForUpdatesToolStripMenuItem
        '
        Me.CheckForUpdatesToolStripMenuItem.Name = "CheckForUpdatesToolStripMenuItem"
        Me.CheckForUpdatesToolStripMenuItem.Size = New System.Drawing.Size(171, 22)
        Me.CheckForUpdatesToolStripMenuItem.Text = "Check for Updates"
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(760, 412)
        Me.Controls.Add(Me.StatusStrip)
        Me.Controls.Add(Me.DoNothing)
        Me.Controls.Add(Me.SaveAs)
        Me.Controls.Add(Me.AutoSave)
        Me.Controls.Add(Me.CopyTo)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.genedhost)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Menubar)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.Menubar
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "vHostGen"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.Menubar.ResumeLayout(False)
        Me.Menubar.PerformLayout()
        Me.StatusStrip.ResumeLayout(False)
        Me.StatusStrip.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents svrname As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents droot As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents genedhost As System.Windows.Forms.TextBox
    Friend WithEvents browse As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents ipaddr As System.Windows.Forms.TextBox
    Friend WithEvents lport As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents DirBrowse As System.Windows.Forms.CheckBox
    Friend WithEvents SymLinks As System.Windows.Forms.CheckBox
    Friend WithEvents RunCGI As System.Windows.Forms.CheckBox
    Friend WithEvents AllOpts As System.Windows.Forms.CheckBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Menubar As System.Windows.Forms.MenuStrip
    Friend WithEvents FileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SaveToFileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SaveToFileToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ExitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AboutToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents DenyAllow As System.Windows.Forms.RadioButton
    Friend WithEvents AllowDeny As System.Windows.Forms.RadioButton
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents CopyTo As System.Windows.Forms.RadioButton
    Friend WithEvents AutoSave As System.Windows.Forms.RadioButton
    Friend WithEvents SaveAs As System.Windows.Forms.RadioButton
    Friend WithEvents DoNothing As System.Windows.Forms.RadioButton
    Friend WithEvents SettingsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VHostGenSettingsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StatusStrip As System.Windows.Forms.StatusStrip
    Friend WithEvents lbl As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CheckForUpdatesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

End Class
