Imports System.IO

''' <summary>Generate, the error window, Advanced, the outputs, Browse, Exit and the label.</summary>
Public Class GenerateTests

    ''' <summary>Shows the main window with a server name and document root typed in.</summary>
    Private Shared Function MainWindow() As vHostGen.Form1
        ' Program.Form1 is the default instance, which UI.Run's reset replaces with a fresh one
        ' for each test, so typed values never carry over between tests.
        Dim window = Program.Form1
        window.Show()
        window.svrname.Text = "example.test"
        window.droot.Text = "/srv/www"
        Return window
    End Function

    <Fact>
    Public Sub GenerateWritesTheVirtualHostAndDirectory()
        UI.Run(Sub()
                   UI.NewFolder(True)
                   Dim window = MainWindow()
                   ' Clearing AllOpts lets the single options decide the Options line; the
                   ' expected text keeps the two spaces between entries exactly as Generate writes
                   ' them.
                   window.AllOpts.Checked = False
                   window.DirBrowse.Checked = True
                   window.SymLinks.Checked = True
                   window.Button1.PerformClick()

                   ' The expected parts are joined with CRLF and end with an empty part, so the
                   ' output must finish with a line break after </Directory>.
                   Assert.Equal(String.Join(vbCrLf, "<VirtualHost *:80>", "DocumentRoot ""/srv/www""", "ServerName example.test",
                                            "</VirtualHost>", "", "<Directory ""/srv/www"">", "Options  Indexes  FollowSymLinks",
                                            "AllowOverride all", "Order allow,deny", "Allow from All", "</Directory>", ""), window.genedhost.Text)
               End Sub)
    End Sub

    <Fact>
    Public Sub InputErrorsAreListedTogetherAndNothingIsGenerated()
        UI.Run(Sub()
                   Dim folder = UI.NewFolder(True)
                   Dim window = MainWindow()
                   ' A first valid Generate fills genedhost, so the later empty assertion shows
                   ' that a failed Generate clears earlier output rather than leaving it.
                   window.Button1.PerformClick()
                   Assert.NotEqual("", window.genedhost.Text)

                   window.svrname.Text = ""
                   window.droot.Text = ""
                   ' The program rejects this address with its own message, which is the fourth
                   ' expected entry.
                   window.ipaddr.Text = "0.0.0.0"
                   window.AllOpts.Checked = False
                   window.Button1.PerformClick()
                   ' Clicking twice checks that the list holds each error once rather than growing
                   ' with every click.
                   window.Button1.PerformClick()

                   Assert.True(Program.Binderror.Visible)
                   Assert.Equal({"No server name was specified", "No document root was specified", "No options were selected",
                                 "The specified IP address points to the developer's hometown, /dev/null."},
                                Program.Binderror.ErrorDesc.Items.Cast(Of String)())
                   Assert.Equal("", window.genedhost.Text)

                   ' The text of the earlier Generate can't be saved either.
                   window.SaveToFileToolStripMenuItem.PerformClick()
                   ' UI.Messages gets each message box's text when UI's timer first finds the box;
                   ' with no reply queued, the box's first button closes it.
                   Assert.Equal({"You have not created a virtual host yet."}, UI.Messages)
                   Assert.Equal("", File.ReadAllText(Path.Combine(folder, "httpd.conf")))
               End Sub)
    End Sub

    <Fact>
    Public Sub AdvancedHandsItsOptionsAndAddressesToGenerate()
        UI.Run(Sub()
                   UI.NewFolder(True)
                   Dim window = MainWindow()
                   ' Button2 opens MoreOptions; its own Button1 accepts the choices, and the main
                   ' window's Button1 then writes them.
                   window.Button2.PerformClick()
                   With Program.MoreOptions
                       .EnableAll.Checked = False
                       .ReadDir.Checked = True
                       ' DenyAllow1 switches the Order line to deny,allow, as asserted below.
                       .DenyAllow1.Checked = True
                       .AllowIP1.Text = "10.0.0.1"
                       .AllowIP2.Text = "10.0.0.2"
                       .DenyIP1.Text = "10.0.0.3"
                       .Button1.PerformClick()
                   End With
                   window.Button1.PerformClick()
                   ' Each filled address box becomes its own Allow or Deny line, in box order,
                   ' after the Order line.
                   Assert.Contains(String.Join(vbCrLf, "Options  Indexes ", "AllowOverride all", "Order deny,allow",
                                               "Allow from 10.0.0.1", "Allow from 10.0.0.2", "Deny from 10.0.0.3", "</Directory>"), window.genedhost.Text)

                   ' Advanced shows what was accepted; an address emptied there is no longer written.
                   window.Button2.PerformClick()
                   With Program.MoreOptions
                       Assert.False(.EnableAll.Checked)
                       Assert.True(.ReadDir.Checked)
                       Assert.True(.DenyAllow1.Checked)
                       Assert.Equal("10.0.0.2", .AllowIP2.Text)
                       Assert.Equal("10.0.0.3", .DenyIP1.Text)
                       .AllowIP2.Text = ""
                       .Button1.PerformClick()
                   End With
                   window.Button1.PerformClick()
                   Assert.Contains("Allow from 10.0.0.1" & vbCrLf & "Deny from 10.0.0.3", window.genedhost.Text)
               End Sub)
    End Sub

    <Fact>
    Public Sub CopyToClipboardLeavesTheTextOnTheClipboard()
        UI.Run(Sub()
                   UI.NewFolder(True)
                   Dim window = MainWindow()
                   ' With CopyTo checked, Generate puts its text on the clipboard; UI runs the
                   ' test on an STA thread, which Clipboard needs.
                   window.CopyTo.Checked = True
                   window.Button1.PerformClick()

                   Assert.Contains("ServerName example.test", window.genedhost.Text)
                   Assert.Equal(window.genedhost.Text, Clipboard.GetText())
               End Sub)
    End Sub

    <Fact>
    Public Sub SaveToHttpdConfAppendsToTheConfiguredFile()
        UI.Run(Sub()
                   Dim httpdConf = Path.Combine(UI.NewFolder(True), "httpd.conf")
                   Dim window = MainWindow()
                   ' Saving before any Generate is refused with a message, and httpd.conf stays
                   ' the empty file that NewFolder wrote.
                   window.SaveToFileToolStripMenuItem.PerformClick()
                   Assert.Equal({"You have not created a virtual host yet."}, UI.Messages)
                   Assert.Equal("", File.ReadAllText(httpdConf))

                   ' Settings OK'd with an empty box keeps the configured file.
                   window.VHostGenSettingsToolStripMenuItem.PerformClick()
                   ' OK with the HttpdConf box empty must keep the location from fr.cfg; otherwise
                   ' the appends below would go to another file.
                   Program.Settings.OK_Button.PerformClick()

                   ' With AutoSave checked, Generate appends its text to httpd.conf, and a later
                   ' save appends it again, so the file holds the text twice with no further
                   ' message.
                   window.AutoSave.Checked = True
                   window.Button1.PerformClick()
                   Assert.Equal(window.genedhost.Text, File.ReadAllText(httpdConf))
                   window.SaveToFileToolStripMenuItem.PerformClick()
                   Assert.Equal(window.genedhost.Text & window.genedhost.Text, File.ReadAllText(httpdConf))
                   Assert.Single(UI.Messages)
               End Sub)
    End Sub

    <Fact>
    Public Sub SaveAsWritesTheFilePickedInTheDialog()
        UI.Run(Sub()
                   Dim picked = Path.Combine(UI.NewFolder(True), "vhost.txt")
                   Dim window = MainWindow()
                   window.SaveAs.Checked = True
                   ' The queued path answers the save dialog that SaveAs makes Generate open; UI
                   ' first goes to the file's folder and then types its name.
                   UI.Reply(picked)
                   window.Button1.PerformClick()

                   Assert.Contains("ServerName example.test", window.genedhost.Text)
                   Assert.Equal(window.genedhost.Text, File.ReadAllText(picked))
               End Sub)
    End Sub

    <Fact>
    Public Sub BrowsePutsThePickedFolderInTheDocumentRoot()
        UI.Run(Sub()
                   Dim folder = UI.NewFolder(True)
                   ' The folder path answers the folder browser that browse opens.
                   UI.Reply(folder)
                   MainWindow().browse.PerformClick()

                   Assert.Equal(folder, Program.Form1.droot.Text)
               End Sub)
    End Sub

    <Fact>
    Public Sub ExitEndsTheProgram()
        Dim exitCode As Integer
        ' Exit ends the whole process, so it runs in a child through Driver; exit code 0 without
        ' "still running" shows that Driver.Main never got past UI.Run.
        Dim output = Driver.Drive("exit", UI.NewFolder(True), exitCode)

        Assert.Equal(0, exitCode)
        Assert.DoesNotContain("still running", output)
    End Sub

    <Fact>
    Public Sub ServerNameLabelShowsItsMessage()
        UI.Run(Sub()
                   UI.NewFolder(True)
                   Dim window = MainWindow()
                   ' Label has no PerformClick, so the protected OnClick is invoked through
                   ' reflection to raise its Click event.
                   GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(window.Label1, {EventArgs.Empty})

                   ' Single also requires that exactly one message box was shown.
                   Assert.Contains("Please send all hate mail to:", UI.Messages.Single())
               End Sub)
    End Sub

End Class
