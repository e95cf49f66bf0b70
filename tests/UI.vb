Imports System.IO
Imports System.Reflection
Imports System.Runtime.ExceptionServices
Imports System.Threading

' The tests share the working folder and the program's forms, so they run one at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Runs each test on one thread with a message loop, since the program's default form instances
''' (My.Forms) belong to the thread that made them, and answers the message boxes and dialogs
''' that the program opens, as a user would.
''' </summary>
Friend Module UI
    Private Host As Control
    Private ReadOnly Replies As New Queue(Of String)
    Private ReadOnly Seen As New Dictionary(Of Form, Tuple(Of String, Integer))
    Private Cleaned As Boolean

    ''' <summary>The program's default form instances on this thread.</summary>
    Friend ReadOnly Property Program As vHostGen.My.MyProject.MyForms
        Get
            Return vHostGen.My.MyProject.Forms
        End Get
    End Property

    ''' <summary>The text of each message box shown during the test, in order.</summary>
    Public ReadOnly Messages As New List(Of String)

    ''' <summary>
    ''' Runs body on the UI thread with fresh forms. Each reply answers the next message box (the
    ''' button's text) or file or folder dialog (the path picked) that opens.
    ''' </summary>
    Public Sub Run(ByVal body As Action, ByVal ParamArray replyList As String())
        SyncLock Replies
            If Host Is Nothing Then Start()
        End SyncLock
        Dim failure As Exception = Nothing
        Host.Invoke(Sub()
                        Reset()
                        Reply(replyList)
                        Try
                            body()
                        Catch ex As Exception
                            failure = ex
                        End Try
                    End Sub)
        If failure IsNot Nothing Then ExceptionDispatchInfo.Capture(failure).Throw()
    End Sub

    ''' <summary>Queues more replies from inside a test body.</summary>
    Public Sub Reply(ByVal ParamArray replyList As String())
        For Each answer In replyList
            Replies.Enqueue(answer)
        Next
    End Sub

    ''' <summary>
    ''' Makes a new empty folder holding httpd.conf, with fr.cfg naming it when configured, and
    ''' makes it the working folder, where the program looks for fr.cfg. The first call removes
    ''' the folders of earlier runs.
    ''' </summary>
    Public Function NewFolder(ByVal configured As Boolean) As String
        Dim root = Path.Combine(Path.GetTempPath(), "vhostgen-tests")
        If Not Cleaned AndAlso Directory.Exists(root) Then Directory.Delete(root, True)
        Cleaned = True
        Dim folder = Path.Combine(root, Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(folder)
        File.WriteAllText(Path.Combine(folder, "httpd.conf"), "")
        If configured Then File.WriteAllText(Path.Combine(folder, "fr.cfg"), Path.Combine(folder, "httpd.conf"))
        Environment.CurrentDirectory = folder
        Return folder
    End Function

    ''' <summary>Lets the message loop run for the given time.</summary>
    Public Sub Pump(ByVal milliseconds As Integer)
        Dim stopAt = DateTime.Now.AddMilliseconds(milliseconds)
        Do
            Application.DoEvents()
            Thread.Sleep(10)
        Loop While DateTime.Now < stopAt
    End Sub

    Private Sub Start()
        Dim ready As New ManualResetEvent(False)
        Dim loopThread As New Thread(Sub()
                                         Host = New Control()
                                         Dim handle = Host.Handle ' Invoke needs the window made.
                                         Dim answer As New Windows.Forms.Timer With {.Interval = 50}
                                         AddHandler answer.Tick, AddressOf AnswerOpenDialogs
                                         answer.Start()
                                         ready.Set()
                                         Application.Run()
                                     End Sub)
        loopThread.SetApartmentState(ApartmentState.STA)
        loopThread.IsBackground = True
        loopThread.Start()
        ready.WaitOne()
        ' Ends the loop before the runner unloads the tests, which would otherwise abort it.
        AddHandler AppDomain.CurrentDomain.DomainUnload, Sub()
                                                             Host.Invoke(Sub()
                                                                             Reset()
                                                                             Application.ExitThread()
                                                                         End Sub)
                                                             loopThread.Join()
                                                         End Sub
    End Sub

    Private Sub Reset()
        Program.Form1 = Nothing
        Program.Settings = Nothing
        Program.MoreOptions = Nothing
        Program.Binderror = Nothing
        Program.About = Nothing
        Program.Frm = Nothing
        Replies.Clear()
        Messages.Clear()
        Seen.Clear()
    End Sub

    ''' <summary>
    ''' Answers the newest message box or dialog: it takes the next reply when first seen, and acts
    ''' on it from the next tick on, again every half second while the window stays open.
    ''' </summary>
    Private Sub AnswerOpenDialogs(ByVal sender As Object, ByVal e As EventArgs)
        Dim box = Application.OpenForms.Cast(Of Form)().LastOrDefault(Function(f) f.Visible AndAlso {"DialogForm", "MessageBoxForm"}.Contains(f.GetType().Name))
        If box Is Nothing Then Return
        If Not Seen.ContainsKey(box) Then
            Seen(box) = Tuple.Create(If(Replies.Count > 0, Replies.Dequeue(), Nothing), 0)
            If box.GetType().Name = "MessageBoxForm" Then Messages.Add(CStr(box.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(box)))
            Return
        End If
        Dim answer = Seen(box).Item1
        Dim ticks = Seen(box).Item2 + 1
        Seen(box) = Tuple.Create(answer, ticks)
        If ticks Mod 10 <> 1 Then Return
        Dim buttons = Controls(box).OfType(Of Button)().ToList()
        Dim dialog = box.GetType().GetField("owner", BindingFlags.NonPublic Or BindingFlags.Instance)?.GetValue(box)
        If dialog Is Nothing Then
            Click(If(Named(buttons, answer), buttons.First()))
        ElseIf TypeOf dialog Is FolderBrowserDialog Then
            CType(dialog, FolderBrowserDialog).SelectedPath = answer
            Click(Named(buttons, "OK"))
        Else
            ' Goes to the file's folder first, as a user would: the dialog refuses a file while
            ' its own folder is missing, such as the Desktop that it falls back to.
            Dim view = GetType(FileDialog).GetField("mwfFileView", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(dialog)
            view.GetType().GetMethod("ChangeDirectory", {GetType(Object), GetType(String)}).Invoke(view, {Nothing, Path.GetDirectoryName(answer)})
            Controls(box).OfType(Of ComboBox)().First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = Path.GetFileName(answer)
            Click(Named(buttons, "Save", "Open"))
        End If
    End Sub

    ''' <summary>
    ''' Clicks once this tick is over, so that a message box that the click opens is answered too.
    ''' </summary>
    Private Sub Click(ByVal target As Button)
        target.BeginInvoke(New Action(AddressOf target.PerformClick))
    End Sub

    ''' <summary>The button captioned with one of the names, without its access key's "&amp;".</summary>
    Private Function Named(ByVal buttons As IEnumerable(Of Button), ByVal ParamArray names As String()) As Button
        Return buttons.FirstOrDefault(Function(b) names.Contains(b.Text.Replace("&", "")))
    End Function

    Private Function Controls(ByVal parent As Control) As IEnumerable(Of Control)
        Return parent.Controls.Cast(Of Control)().SelectMany(Function(c) {c}.Concat(Controls(c)))
    End Function
End Module
