Imports System.IO
Imports System.Reflection

''' <summary>
''' Runs one step of the program in a process of its own, for the tests of the steps that end the
''' program (End stops the whole process) and of its start through My.Application. Run by the
''' tests as "mono vHostGen.Tests.exe STEP" in the program's working folder.
''' </summary>
Module Driver

    <STAThread>
    Function Main(ByVal args As String()) As Integer
        Select Case args(0)
            Case "start"
                ' Reports the main window once My.Application's message loop shows it, then closes it,
                ' which ends the program only when it is the main form.
                Start(Sub()
                          With Program.Form1
                              Console.WriteLine("visible={0} enabled={1}", .Visible, .Enabled)
                              Console.WriteLine("DoNothing={0} AllOpts={1} AllowDeny={2}", .DoNothing.Checked, .AllOpts.Checked, .AllowDeny.Checked)
                              Console.WriteLine("RunCGI={0} SymLinks={1} DirBrowse={2}", .RunCGI.Enabled, .SymLinks.Enabled, .DirBrowse.Enabled)
                              .Close()
                          End With
                      End Sub)
                Return 0
            Case "firstrun"
                ' Reports whether Mono lets the main window and its fields take input while the
                ' first-run Settings is open, and again once OK has stored an existing httpd.conf.
                Start(Sub()
                          Console.Write("while Settings is open: {0}", TakesInput(Program.Form1.svrname))
                          Program.Settings.HttpdConf.Text = Path.GetFullPath("httpd.conf")
                          Program.Settings.OK_Button.PerformClick()
                          Console.WriteLine(", after OK: {0}", TakesInput(Program.Form1.svrname))
                          Program.Form1.Close()
                      End Sub)
                Return 0
            Case "exit"
                UI.Run(Sub()
                           Program.Form1.Show()
                           Program.Form1.ExitToolStripMenuItem.PerformClick()
                       End Sub)
            Case "quit"
                UI.Run(Sub()
                           Program.Form1.Show()
                           Program.Settings.Cancel_Button.PerformClick()
                       End Sub, "Yes")
        End Select
        Console.Write("still running")
        Return 1
    End Function

    ''' <summary>Starts the program through My.Application and runs look once its message loop runs.</summary>
    Private Sub Start(ByVal look As Action)
        Dim once As New Windows.Forms.Timer With {.Interval = 100}
        AddHandler once.Tick, Sub()
                                  once.Stop()
                                  look()
                              End Sub
        once.Start()
        vHostGen.My.MyApplication.Main(New String() {})
    End Sub

    ''' <summary>
    ''' Whether Mono lets the control and its form take input: what XplatUI holds for their windows,
    ''' which a click needs, not the Enabled properties.
    ''' </summary>
    Private Function TakesInput(ByVal field As Control) As Boolean
        Dim isEnabled = GetType(Control).Assembly.GetType("System.Windows.Forms.XplatUI").GetMethod("IsEnabled", BindingFlags.NonPublic Or BindingFlags.Static)
        Return CBool(isEnabled.Invoke(Nothing, {field.FindForm().Handle})) AndAlso CBool(isEnabled.Invoke(Nothing, {field.Handle}))
    End Function

    ''' <summary>Runs a step in a new process in the given folder and returns what it printed.</summary>
    Function Drive(ByVal stepName As String, ByVal folder As String, ByRef exitCode As Integer) As String
        Dim start As New ProcessStartInfo("mono", """" & Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "vHostGen.Tests.exe") & """ " & stepName) With {
            .WorkingDirectory = folder, .UseShellExecute = False, .RedirectStandardOutput = True}
        Using child = Process.Start(start)
            If Not child.WaitForExit(60000) Then child.Kill()
            child.WaitForExit()
            exitCode = child.ExitCode
            Return child.StandardOutput.ReadToEnd()
        End Using
    End Function

End Module
