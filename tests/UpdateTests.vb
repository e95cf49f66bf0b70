Imports System.IO
Imports System.Net
Imports System.Net.Sockets

''' <summary>
''' Check for Updates, the updater window Frm and the /upgrade start, against the stand-ins in
''' stubs/: the update server, reached through http_proxy, and taskkill, on PATH.
''' </summary>
Public Class UpdateTests
    Private Shared ReadOnly Stubs As String = Path.GetFullPath(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "..", "..", "..", "stubs"))
    Private Shared ReadOnly Port As Integer = PointAtTheStandIns()
    Private Shared ReadOnly Build As Integer = GetType(vHostGen.Form1).Assembly.GetName().Version.Build

    ''' <summary>
    ''' Points http_proxy at a free port on this machine, where Serve starts the server stand-in,
    ''' and puts stubs/ (taskkill) on PATH; returns the port.
    ''' </summary>
    Private Shared Function PointAtTheStandIns() As Integer
        Dim probe As New TcpListener(IPAddress.Loopback, 0)
        probe.Start()
        Dim free = CType(probe.LocalEndpoint, IPEndPoint).Port
        probe.Stop()
        Environment.SetEnvironmentVariable("http_proxy", "http://127.0.0.1:" & free & "/")
        Environment.SetEnvironmentVariable("PATH", Stubs & Path.PathSeparator & Environment.GetEnvironmentVariable("PATH"))
        Return free
    End Function

    ''' <summary>Starts the update server stand-in on the folder, once it answers.</summary>
    Private Shared Function Serve(ByVal folder As String) As Process
        Dim server = Process.Start(New ProcessStartInfo("python3", String.Format("""{0}"" ""{1}"" {2}", Path.Combine(Stubs, "updateserver.py"), folder, Port)) With {.UseShellExecute = False})
        For attempt = 1 To 100
            Try
                Using client As New TcpClient("127.0.0.1", Port)
                    Return server
                End Using
            Catch ex As SocketException
                Threading.Thread.Sleep(100)
            End Try
        Next
        server.Kill()
        Throw New TimeoutException("The update server stand-in did not start.")
    End Function

    ''' <summary>Puts the build number and, when given, the program on the server.</summary>
    Private Shared Function Publish(ByVal folder As String, ByVal serverBuild As String, Optional ByVal program As Byte() = Nothing) As String
        Dim published = Path.Combine(folder, "server", "vhg")
        Directory.CreateDirectory(published)
        File.WriteAllText(Path.Combine(published, "vhostgen.txt"), serverBuild)
        If program IsNot Nothing Then File.WriteAllBytes(Path.Combine(published, "vhostgen.exe"), program)
        Return Path.Combine(folder, "server")
    End Function

    Private Shared Function TaskKill(ByVal name As String) As Integer
        Using kill = Process.Start(New ProcessStartInfo("taskkill", "/im " & name) With {.UseShellExecute = False, .RedirectStandardOutput = True, .RedirectStandardError = True})
            kill.WaitForExit()
            Return kill.ExitCode
        End Using
    End Function

    <Fact>
    Public Sub CheckForUpdatesComparesTheServersBuildWithTheProgramsOwn()
        UI.Run(Sub()
                   Dim folder = UI.NewFolder(True)
                   Dim server = Serve(Publish(folder, Build))
                   Try
                       Program.Form1.Show()
                       Program.Form1.CheckForUpdatesToolStripMenuItem.PerformClick()
                       Assert.Equal({"vHostGen is up to date!"}, UI.Messages)

                       Publish(folder, Build - 1)
                       Program.Form1.CheckForUpdatesToolStripMenuItem.PerformClick()
                       Assert.Contains("but the server reported an older release!", UI.Messages.Last())

                       ' Anything but a build number is reported, the download removed and the window unlocked.
                       Publish(folder, "not a number")
                       Program.Form1.CheckForUpdatesToolStripMenuItem.PerformClick()
                       Assert.Equal("Critical Error: The update server did not send a build number.", UI.Messages.Last())
                       Assert.False(File.Exists("temp.txt"))
                       Assert.True(Program.Form1.Enabled)

                       ' A newer build offers the update; No leaves everything as it was.
                       Publish(folder, Build + 1)
                       UI.Reply("No")
                       Program.Form1.CheckForUpdatesToolStripMenuItem.PerformClick()
                       Assert.StartsWith("There is a new version of vHostGen available.", UI.Messages.Last())
                       Assert.Equal(4, UI.Messages.Count)
                       Assert.DoesNotContain(Application.OpenForms.Cast(Of Form)(), Function(f) TypeOf f Is vHostGen.Frm)
                       Assert.False(File.Exists("vHostGenUpdate.exe"))
                       Assert.True(Program.Form1.Enabled)

                       ' Yes, with no program on the server: the updater says so and starts nothing.
                       UI.Reply("Yes")
                       Program.Form1.CheckForUpdatesToolStripMenuItem.PerformClick()
                       Assert.Equal("Critical Error: Could not contact the update server.", UI.Messages.Last())
                       Assert.Equal("The update could not be downloaded.", Program.Frm.Status.Text)
                   Finally
                       server.Kill()
                   End Try
               End Sub)
    End Sub

    <Fact>
    Public Sub CheckForUpdatesWithoutTheServerSaysSo()
        UI.Run(Sub()
                   UI.NewFolder(True)
                   Program.Form1.Show()
                   Program.Form1.CheckForUpdatesToolStripMenuItem.PerformClick()

                   Assert.Equal({"Critical Error: Could not contact the update server."}, UI.Messages)
                   Assert.True(Program.Form1.Enabled)
               End Sub)
    End Sub

    <Fact>
    Public Sub UpdateFetchesTheNewProgramWhichEndsTheOldOneAndTakesItsPlace()
        UI.Run(Sub()
                   ' The program's folder, with an older copy of it running there.
                   Dim folder = UI.NewFolder(True)
                   For Each built In Directory.GetFiles(AppDomain.CurrentDomain.BaseDirectory)
                       If Not Path.GetFileName(built).StartsWith("xunit") Then File.Copy(built, Path.Combine(folder, Path.GetFileName(built)))
                   Next
                   Dim newProgram = File.ReadAllBytes("vHostGen.exe").Concat(Text.Encoding.ASCII.GetBytes("new build")).ToArray()
                   Dim server = Serve(Publish(folder, Build + 1, newProgram))
                   Dim old = Process.Start(New ProcessStartInfo("mono", "vHostGen.exe") With {.UseShellExecute = False})
                   Try
                       Program.Form1.Show()
                       UI.Reply("Yes")
                       Program.Form1.CheckForUpdatesToolStripMenuItem.PerformClick()
                       Assert.True(Program.Frm.Visible)
                       Assert.Equal(newProgram, File.ReadAllBytes("vHostGenUpdate.exe"))

                       ' The new copy, started with /upgrade, ends the old one and replaces its file.
                       For wait = 1 To 300
                           If old.HasExited AndAlso File.ReadAllBytes("vHostGen.exe").SequenceEqual(newProgram) Then Exit For
                           UI.Pump(100)
                       Next
                       Assert.True(old.HasExited)
                       Assert.Equal(newProgram, File.ReadAllBytes("vHostGen.exe"))
                       Assert.Equal(0, TaskKill("vHostGenUpdate.exe"))
                   Finally
                       If Not old.HasExited Then old.Kill()
                       TaskKill("vHostGenUpdate.exe")
                       server.Kill()
                   End Try
               End Sub)
    End Sub

End Class
