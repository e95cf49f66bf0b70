Imports System.IO

''' <summary>The start, first-run and later settings, and the About box.</summary>
Public Class StartTests

    <Fact>
    Public Sub StartOpensTheMainWindowWithItsDefaults()
        ' The real start through My.Application runs in a child process, because closing the main
        ' form ends the program; Driver prints the window's state once it is shown.
        Dim exitCode As Integer
        Dim output = Driver.Drive("start", UI.NewFolder(True), exitCode)

        Assert.Equal(0, exitCode)
        Assert.Contains("visible=True enabled=True", output)
        Assert.Contains("DoNothing=True AllOpts=True AllowDeny=True", output)
        ' The expected defaults have DoNothing, AllOpts and AllowDeny checked, and RunCGI,
        ' SymLinks and DirBrowse disabled.
        Assert.Contains("RunCGI=False SymLinks=False DirBrowse=False", output)
    End Sub

    <Fact>
    Public Sub FirstRunAsksWhereHttpdConfIsBeforeUnlockingTheMainWindow()
        UI.Run(Sub()
                   ' NewFolder(False) writes httpd.conf but no fr.cfg, and with no fr.cfg, showing
                   ' Form1 opens Settings as a first run.
                   Dim folder = UI.NewFolder(False)
                   Dim httpdConf = Path.Combine(folder, "httpd.conf")
                   Program.Form1.Show()
                   Dim dialog = Program.Settings
                   Assert.True(dialog.Visible)
                   Assert.Contains("first time you've run vHostGen", dialog.WelcomeText.Text)
                   Assert.False(Program.Form1.Enabled)
                   ' OK starts disabled while the HttpdConf box is empty.
                   Assert.False(dialog.OK_Button.Enabled)

                   ' A missing file is refused and nothing is stored.
                   dialog.HttpdConf.Text = Path.Combine(folder, "missing.conf")
                   dialog.OK_Button.PerformClick()
                   Assert.StartsWith("Could not open httpd.conf.", UI.Messages.Single())
                   ' fr.cfg is a relative path, so it is looked up in the working folder that
                   ' NewFolder set.
                   Assert.False(File.Exists("fr.cfg"))
                   Assert.False(Program.Form1.Enabled)

                   ' Cancel asks whether to quit; No keeps Settings open.
                   UI.Reply("No")
                   dialog.Cancel_Button.PerformClick()
                   Assert.StartsWith("You have not set vHostGen up.", UI.Messages.Last())
                   Assert.True(dialog.Visible)

                   ' A file picked with Browse is stored and unlocks the main window.
                   UI.Reply(httpdConf)
                   dialog.SettingsBrowse.PerformClick()
                   Assert.Equal(httpdConf, dialog.HttpdConf.Text)
                   dialog.OK_Button.PerformClick()
                   ' fr.cfg holds only the chosen path, with no line break.
                   Assert.Equal(httpdConf, File.ReadAllText("fr.cfg"))
                   Assert.True(Program.Form1.Enabled)
                   Assert.False(dialog.Visible)
               End Sub)
    End Sub

    <Fact>
    Public Sub FirstRunOkLetsTheMainWindowTakeInputThroughTheRealStart()
        Dim exitCode As Integer
        ' Mono's XplatUI tracks whether windows take input apart from Enabled, so this runs
        ' through the real start in a child; False then True shows that Settings blocks input
        ' until OK.
        Dim output = Driver.Drive("firstrun", UI.NewFolder(False), exitCode)

        Assert.Equal(0, exitCode)
        Assert.Contains("while Settings is open: False, after OK: True", output)
    End Sub

    <Fact>
    Public Sub FirstRunCancelAnsweredYesEndsTheProgram()
        Dim exitCode As Integer
        ' Yes to Cancel's question ends the process; exit code 0 and no "still running" show that
        ' Driver never got past UI.Run.
        Dim output = Driver.Drive("quit", UI.NewFolder(False), exitCode)

        Assert.Equal(0, exitCode)
        Assert.DoesNotContain("still running", output)
    End Sub

    <Fact>
    Public Sub SettingsKeepTheLocationOnAnEmptyBoxAndReplaceItWithANewFile()
        UI.Run(Sub()
                   Dim folder = UI.NewFolder(True)
                   Dim stored = Path.Combine(folder, "httpd.conf")
                   Dim other = Path.Combine(folder, "other.conf")
                   ' other.conf must exist, because a missing file is refused, as the first-run
                   ' test shows.
                   File.WriteAllText(other, "")
                   Program.Form1.Show()

                   Program.Form1.VHostGenSettingsToolStripMenuItem.PerformClick()
                   Dim dialog = Program.Settings
                   ' CurrentDir shows the stored location, which is the httpd.conf path that
                   ' NewFolder(True) wrote into fr.cfg.
                   Assert.Equal(stored, dialog.CurrentDir.Text)
                   Assert.Equal("Change settings here to customize vHostGen.", dialog.WelcomeText.Text)
                   dialog.OK_Button.PerformClick()
                   Assert.False(dialog.Visible)
                   Assert.Equal(stored, File.ReadAllText("fr.cfg"))
                   ' Both the stored file and Form1's current value are checked, so that a change
                   ' reaches the running window as well as the disk.
                   Assert.Equal(stored, Program.Form1.GetLocation)

                   Program.Form1.VHostGenSettingsToolStripMenuItem.PerformClick()
                   Program.Settings.HttpdConf.Text = other
                   Program.Settings.OK_Button.PerformClick()
                   Assert.Equal(other, File.ReadAllText("fr.cfg"))
                   Assert.Equal(other, Program.Form1.GetLocation)
               End Sub)
    End Sub

    <Fact>
    Public Sub AboutShowsTheVersionAndReleaseType()
        UI.Run(Sub()
                   UI.NewFolder(True)
                   Program.Form1.Show()
                   Program.Form1.AboutToolStripMenuItem.PerformClick()

                   With Program.About
                       Assert.True(.Visible)
                       ' The version label shows the full four-part assembly version, read here
                       ' from the program's own assembly.
                       Assert.Equal("Version " & GetType(vHostGen.Form1).Assembly.GetName().Version.ToString(), .LabelVersion.Text)
                       ' The release type comes from the ReleaseType resource that About's load
                       ' handler reads.
                       Assert.Equal("Public Beta 3", .LabelReleaseType.Text)
                       Assert.NotNull(.LogoPictureBox.Image)
                   End With
               End Sub)
    End Sub

End Class
