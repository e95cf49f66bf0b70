' Builds an Apache httpd virtual host block and a matching Directory block from the form's fields.
' It then copies the text to the clipboard, appends it to httpd.conf, or writes it to a chosen
' file. Button1_Click validates the inputs and calls Genvhost only if no error was found; Genvhost
' assembles the text into genedhost and sets HasGen to 1. Savetohttpd and FuncSaveAs refuse to run
' while HasGen is 0. The httpd.conf path is read from fr.cfg at load time into GetLocation, and
' the allow and deny addresses come from the public AllowIPStr and DenyIPStr fields rather than
' from controls on this form. The form also checks the Windows version, reacts to a /upgrade
' argument and compares its build number with a downloaded one.
Imports System.IO


Public Class Form1

    ''' <summary>
    ''' Set to 1 once Genvhost has produced text in genedhost, 0 otherwise. It is reset at load, at
    ''' the start of each Button1 click and at the start of Genvhost, and both save methods check
    ''' it.
    ''' </summary>
    Private HasGen As Integer
    Private vhost As String
    Private port_vhost As String
    Private Options_All As String
    Private Options_DirBrowse As String
    Private Options_RunCGI As String
    Private Options_SymLinks As String
    Private Options As String
    Private ipaddr_vhost As String
    Private HasError As Integer
    ''' <summary>
    ''' Each is 1 when its option box is unchecked. Button1_Click sums them, and a total of 4 means
    ''' no box at all is checked.
    ''' </summary>
    Private UncheckedOptions1 As Integer
    Private UncheckedOptions2 As Integer
    Private UncheckedOptions3 As Integer
    Private UncheckedOptions4 As Integer
    Private UncheckedOptionsAdd As Integer
    Private AllowIP As String
    ''' <summary>
    ''' Genvhost sets each flag to 1 when the matching AllowIPStr slot is non-empty. Their sum picks
    ''' how many Allow lines are written, and Genvhost zeroes them all before it returns.
    ''' </summary>
    Private AllowIPEntered1 As Integer
    Private AllowIPEntered2 As Integer
    Private AllowIPEntered3 As Integer
    Private AllowIPEntered4 As Integer
    Private AllowIPEntered5 As Integer
    Private AllowIPEntered6 As Integer
    Private AllowIPEntered7 As Integer
    Private AllowIPEntered8 As Integer
    Private AllowIPEnteredAll As Integer
    Private DenyIP As String
    ''' <summary>
    ''' Same scheme as the allow flags, driven by the DenyIPStr slots and summed into
    ''' DenyIPEnteredAll.
    ''' </summary>
    Private DenyIPEntered1 As Integer
    Private DenyIPEntered2 As Integer
    Private DenyIPEntered3 As Integer
    Private DenyIPEntered4 As Integer
    Private DenyIPEntered5 As Integer
    Private DenyIPEntered6 As Integer
    Private DenyIPEntered7 As Integer
    Private DenyIPEntered8 As Integer
    Private DenyIPEnteredAll As Integer
    Private AllowDenyOrder As String
    Private Property HttpConfLoc As String
    ''' <summary>
    ''' Holds the whole content of fr.cfg, including any trailing line break the file contains.
    ''' Savetohttpd appends to this path.
    ''' </summary>
    Public GetLocation As String
    Public SettingsWelcomeText As String
    Public ShowSaved As Integer
    ''' <summary>
    ''' Eight allow slots and, below, eight deny slots, none of which is assigned anywhere in this
    ''' class. An empty string marks an unused slot.
    ''' </summary>
    Public AllowIPStr1 As String
    Public AllowIPStr2 As String
    Public AllowIPStr3 As String
    Public AllowIPStr4 As String
    Public AllowIPStr5 As String
    Public AllowIPStr6 As String
    Public AllowIPStr7 As String
    Public AllowIPStr8 As String
    Public DenyIPStr1 As String
    Public DenyIPStr2 As String
    Public DenyIPStr3 As String
    Public DenyIPStr4 As String
    Public DenyIPStr5 As String
    Public DenyIPStr6 As String
    Public DenyIPStr7 As String
    Public DenyIPStr8 As String
    Public AutoHttpd As Integer

    ''' <summary>
    ''' Works in four stages: listen address and port, Options keywords, Order and Allow/Deny lines,
    ''' then the final text. Afterwards it performs whichever output actions are checked. It relies
    ''' on Button1_Click having already validated the inputs.
    ''' </summary>
    Public Sub Genvhost()
        HasGen = 0
        vhost = ""

        ' An empty address becomes the wildcard and an empty port becomes 80, so with both empty
        ' the header reads <VirtualHost *:80>.
        If ipaddr.Text = "" Then
            ipaddr_vhost = "*"
        Else
            ipaddr_vhost = ipaddr.Text
        End If

        If lport.Text = "" Then
            port_vhost = "80"
        Else
            port_vhost = lport.Text
        End If

        ' Combine options together if they're checked...
        If AllOpts.Checked = True Then
            Options_All = "all"
            ' When All is checked, the three single options are unticked so that they add nothing.
            ' The If blocks below still recompute each of those strings from the now cleared
            ' boxes.
            RunCGI.Checked = False
            SymLinks.Checked = False
            DirBrowse.Checked = False
            Options_DirBrowse = ""
            Options_RunCGI = ""
            Options_SymLinks = ""
        Else
            Options_All = ""
        End If
        If DirBrowse.Checked = True Then
            ' Each keyword carries its own padding. With All unchecked and Indexes plus
            ' FollowSymLinks checked, Options becomes " Indexes  FollowSymLinks" and the line
            ' reads "Options  Indexes  FollowSymLinks".
            Options_DirBrowse = " Indexes "
        Else
            Options_DirBrowse = ""
        End If
        If RunCGI.Checked = True Then
            Options_RunCGI = " ExecCGI "
        Else
            Options_RunCGI = ""
        End If
        If SymLinks.Checked = True Then
            Options_SymLinks = " FollowSymLinks"
        Else
            Options_SymLinks = ""
        End If

        ' Check to see which button was selected for Order
        If AllowDeny.Checked = True Then
            ' Only the AllowDeny box decides the Order line. The DenyAllow box is consulted
            ' separately, and only for an empty deny list.
            AllowDenyOrder = "Order allow,deny"
        Else
            AllowDenyOrder = "Order deny,allow"
        End If

        ' Combine IPs per deny/allow...
        If AllowIPStr1 = "" Then
            ' Let's do nothing...
        Else
            ' A flag is only ever set here, never cleared, which is why the reset after the deny
            ' list is needed before the next run.
            AllowIPEntered1 = 1
        End If

        If AllowIPStr2 = "" Then
            ' Let's do nothing...
        Else
            AllowIPEntered2 = 1
        End If

        If AllowIPStr3 = "" Then
            ' Let's do nothing...
        Else
            AllowIPEntered3 = 1
        End If

        If AllowIPStr4 = "" Then
            ' Let's do nothing...
        Else
            AllowIPEntered4 = 1
        End If

        If AllowIPStr5 = "" Then
            ' Let's do nothing...
        Else
            AllowIPEntered5 = 1
        End If

        If AllowIPStr6 = "" Then
            ' Let's do nothing...
        Else
            AllowIPEntered6 = 1
        End If

        If AllowIPStr7 = "" Then
            ' Let's do nothing...
        Else
            AllowIPEntered7 = 1
        End If

        If AllowIPStr8 = "" Then
            ' Let's do nothing...
        Else
            AllowIPEntered8 = 1
        End If

        ' Count the total amount of addresses that were entered...
        AllowIPEnteredAll = AllowIPEntered1 + AllowIPEntered2 + AllowIPEntered3 + AllowIPEntered4 + AllowIPEntered5 + AllowIPEntered6 + AllowIPEntered7 + AllowIPEntered8

        ' Allow list...
        Select Case AllowIPEnteredAll

            ' With no addresses, allow,deny order gets an "Allow from All" line and deny,allow
            ' order gets no Allow line at all.
            Case 0
                If AllowDeny.Checked = True Then
                    AllowIP = "Allow from All"
                Else
                    AllowIP = ""
                End If

            ' The count, not the slot positions, picks the output: a count of N writes slots 1
            ' through N in order, one "Allow from" line each, joined by CRLF. For example,
            ' AllowIPStr1 and AllowIPStr2 filled gives a count of 2 and two lines.
            Case 1
                AllowIP = "Allow from " & AllowIPStr1

            Case 2
                AllowIP = "Allow from " & AllowIPStr1 & vbCrLf & "Allow from " & AllowIPStr2

            Case 3
                AllowIP = "Allow from " & AllowIPStr1 & vbCrLf & "Allow from " & AllowIPStr2 & vbCrLf & "Allow from " & AllowIPStr3

            Case 4
                AllowIP = "Allow from " & AllowIPStr1 & vbCrLf & "Allow from " & AllowIPStr2 & vbCrLf & "Allow from " & AllowIPStr3 & vbCrLf & "Allow from " & AllowIPStr4

            Case 5
                AllowIP = "Allow from " & AllowIPStr1 & vbCrLf & "Allow from " & AllowIPStr2 & vbCrLf & "Allow from " & AllowIPStr3 & vbCrLf & "Allow from " & AllowIPStr4 & vbCrLf & "Allow from " & AllowIPStr5

            Case 6
                AllowIP = "Allow from " & AllowIPStr1 & vbCrLf & "Allow from " & AllowIPStr2 & vbCrLf & "Allow from " & AllowIPStr3 & vbCrLf & "Allow from " & AllowIPStr4 & vbCrLf & "Allow from " & AllowIPStr5 & vbCrLf & "Allow from " & AllowIPStr6

            Case 7
                AllowIP = "Allow from " & AllowIPStr1 & vbCrLf & "Allow from " & AllowIPStr2 & vbCrLf & "Allow from " & AllowIPStr3 & vbCrLf & "Allow from " & AllowIPStr4 & vbCrLf & "Allow from " & AllowIPStr5 & vbCrLf & "Allow from " & AllowIPStr6 & vbCrLf & "Allow from " & AllowIPStr7

            Case 8
                AllowIP = "Allow from " & AllowIPStr1 & vbCrLf & "Allow from " & AllowIPStr2 & vbCrLf & "Allow from " & AllowIPStr3 & vbCrLf & "Allow from " & AllowIPStr4 & vbCrLf & "Allow from " & AllowIPStr5 & vbCrLf & "Allow from " & AllowIPStr6 & vbCrLf & "Allow from " & AllowIPStr7 & vbCrLf & "Allow from " & AllowIPStr8

        End Select

        ' Deny list...
        If DenyIPStr1 = "" Then
            ' Let's do nothing...
        Else
            DenyIPEntered1 = 1
        End If

        If DenyIPStr2 = "" Then
            ' Let's do nothing...
        Else
            DenyIPEntered2 = 1
        End If

        If DenyIPStr3 = "" Then
            ' Let's do nothing...
        Else
            DenyIPEntered3 = 1
        End If

        If DenyIPStr4 = "" Then
            ' Let's do nothing...
        Else
            DenyIPEntered4 = 1
        End If

        If DenyIPStr5 = "" Then
            ' Let's do nothing...
        Else
            DenyIPEntered5 = 1
        End If

        If DenyIPStr6 = "" Then
            ' Let's do nothing...
        Else
            DenyIPEntered6 = 1
        End If

        If DenyIPStr7 = "" Then
            ' Let's do nothing...
        Else
            DenyIPEntered7 = 1
        End If

        If DenyIPStr8 = "" Then
            ' Let's do nothing...
        Else
            DenyIPEntered8 = 1
        End If

        ' Count the total amount of addresses that were entered...
        DenyIPEnteredAll = DenyIPEntered1 + DenyIPEntered2 + DenyIPEntered3 + DenyIPEntered4 + DenyIPEntered5 + DenyIPEntered6 + DenyIPEntered7 + DenyIPEntered8

        ' Deny list...
        Select Case DenyIPEnteredAll

            ' Every deny variant starts with a CRLF because DenyIP is appended directly after
            ' AllowIP with no separator. With both lists empty and DenyAllow unchecked, both
            ' strings are empty.
            Case 0
                If DenyAllow.Checked = True Then
                    DenyIP = vbCrLf & "Deny from all"
                Else
                    DenyIP = ""
                End If

            ' As with the allow list, a count of N writes DenyIPStr1 through DenyIPStrN, each on
            ' its own "Deny from" line.
            Case 1
                DenyIP = vbCrLf & "Deny from " & DenyIPStr1

            Case 2
                DenyIP = vbCrLf & "Deny from " & DenyIPStr1 & vbCrLf & "Deny from " & DenyIPStr2

            Case 3
                DenyIP = vbCrLf & "Deny from " & DenyIPStr1 & vbCrLf & "Deny from " & DenyIPStr2 & vbCrLf & "Deny from " & DenyIPStr3

            Case 4
                DenyIP = vbCrLf & "Deny from " & DenyIPStr1 & vbCrLf & "Deny from " & DenyIPStr2 & vbCrLf & "Deny from " & DenyIPStr3 & vbCrLf & "Deny from " & DenyIPStr4

            Case 5
                DenyIP = vbCrLf & "Deny from " & DenyIPStr1 & vbCrLf & "Deny from " & DenyIPStr2 & vbCrLf & "Deny from " & DenyIPStr3 & vbCrLf & "Deny from " & DenyIPStr4 & vbCrLf & "Deny from " & DenyIPStr5

            Case 6
                DenyIP = vbCrLf & "Deny from " & DenyIPStr1 & vbCrLf & "Deny from " & DenyIPStr2 & vbCrLf & "Deny from " & DenyIPStr3 & vbCrLf & "Deny from " & DenyIPStr4 & vbCrLf & "Deny from " & DenyIPStr5 & vbCrLf & "Deny from " & DenyIPStr6

            Case 7
                DenyIP = vbCrLf & "Deny from " & DenyIPStr1 & vbCrLf & "Deny from " & DenyIPStr2 & vbCrLf & "Deny from " & DenyIPStr3 & vbCrLf & "Deny from " & DenyIPStr4 & vbCrLf & "Deny from " & DenyIPStr5 & vbCrLf & "Deny from " & DenyIPStr6 & vbCrLf & "Deny from " & DenyIPStr7

            Case 8
                DenyIP = vbCrLf & "Deny from " & DenyIPStr1 & vbCrLf & "Deny from " & DenyIPStr2 & vbCrLf & "Deny from " & DenyIPStr3 & vbCrLf & "Deny from " & DenyIPStr4 & vbCrLf & "Deny from " & DenyIPStr5 & vbCrLf & "Deny from " & DenyIPStr6 & vbCrLf & "Deny from " & DenyIPStr7 & vbCrLf & "Deny from " & DenyIPStr8

           End Select

        ' Reset vars...
        AllowIPEnteredAll = 0
        ' These flags are fields, so they keep their values between calls. Zeroing them here lets
        ' the next run count only the slots that are filled at that time.
        AllowIPEntered1 = 0
        AllowIPEntered2 = 0
        AllowIPEntered3 = 0
        AllowIPEntered4 = 0
        AllowIPEntered5 = 0
        AllowIPEntered6 = 0
        AllowIPEntered7 = 0
        AllowIPEntered8 = 0
        DenyIPEnteredAll = 0
        DenyIPEntered1 = 0
        DenyIPEntered2 = 0
        DenyIPEntered3 = 0
        DenyIPEntered4 = 0
        DenyIPEntered5 = 0
        DenyIPEntered6 = 0
        DenyIPEntered7 = 0
        DenyIPEntered8 = 0

        ' Start generation of vhost...
        Options = Options_All & Options_DirBrowse & Options_RunCGI & Options_SymLinks

        ' Assembles both blocks: the VirtualHost block with DocumentRoot and ServerName, then a
        ' blank line. After that comes a Directory block for the same root, holding Options,
        ' AllowOverride all, the Order line and the allow and deny lines. Chr(34) supplies the
        ' double quotes around the path in both places.
        genedhost.Text = "<VirtualHost " & ipaddr_vhost & ":" & port_vhost & ">" & vbCrLf & "DocumentRoot " & Chr(34) & droot.Text & Chr(34) & vbCrLf & "ServerName " & svrname.Text & vbCrLf & "</VirtualHost>" & vbCrLf & vbCrLf & "<Directory " & Chr(34) & droot.Text & Chr(34) & ">" & vbCrLf & "Options " & Options & vbCrLf & "AllowOverride all" & vbCrLf & AllowDenyOrder & vbCrLf & AllowIP & DenyIP & vbCrLf & "</Directory>" & vbCrLf

        ' vhost keeps the text for the clipboard, while both save methods write genedhost.Text
        ' instead.
        vhost = genedhost.Text

        ' HasGen must be 1 before the actions below, because Savetohttpd and FuncSaveAs show an
        ' error and save nothing while it is 0.
        HasGen = 1
        ' Copy or save the vHost as selected...
        If CopyTo.Checked = True Then
            ' The second argument keeps the data on the clipboard after the program exits. The
            ' four action boxes are tested independently, so every checked action runs, in this
            ' order.
            Clipboard.SetDataObject(vhost, True)
            lbl.Text = "Virtual Host has been copied to the Clipboard."
        End If
        If AutoSave.Checked = True Then
            Savetohttpd()
        End If
        If SaveAs.Checked = True Then
            FuncSaveAs()
        End If
        If DoNothing.Checked = True Then
            ' Restores the default status text when the do-nothing action is selected.
            lbl.Text = "vHostGen for Windows"
        End If

    End Sub
    ''' <summary>
    ''' While All is checked, the individual option boxes are disabled. Form1_Load checks All at
    ''' startup, so they start out disabled.
    ''' </summary>
    Private Sub AllOpts_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AllOpts.CheckedChanged
        If AllOpts.Checked = True Then
            RunCGI.Enabled = False
            SymLinks.Enabled = False
            DirBrowse.Enabled = False
        Else
            RunCGI.Enabled = True
            SymLinks.Enabled = True
            DirBrowse.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Ends the program with an error message for the Win32Windows platform and for NT major
    ''' version 5. Every other NT major version and every other platform passes through.
    ''' </summary>
    Public Sub GetWinVersion()
        Dim VersionInfo As OperatingSystem

        VersionInfo = Environment.OSVersion

        Select Case VersionInfo.Platform

            Case System.PlatformID.Win32Windows
                MsgBox("vHostGen requires Microsoft Windows Vista/Server 2008 or later." & vbCrLf & "Please upgrade your operating system.", MsgBoxStyle.Critical, "Error")
                End

            Case System.PlatformID.Win32NT
                Select Case VersionInfo.Version.Major

                    Case 5
                        MsgBox("vHostGen requires Microsoft Windows Vista/Server 2008 or later." & vbCrLf & "Please upgrade your operating system.", MsgBoxStyle.Critical, "Error")
                        End

                End Select

        End Select
    End Sub

    Public Sub UpgradeMode()
        ' Shell starts taskkill for every process with that image name and returns without
        ' waiting. The three-second sleep, which blocks this thread, is therefore the only pause
        ' before Frm is shown with TextUpd set to 1.
        Shell("taskkill /im vhostgen.exe", AppWinStyle.MinimizedFocus)

        Threading.Thread.Sleep(3000)

        Frm.TextUpd = 1

        Frm.Show()

    End Sub

    ''' <summary>
    ''' The startup order matters: the OS check runs first so an unsupported system ends before any
    ''' form work. Command-line switches come next, then loading the httpd.conf path, then the
    ''' default control states.
    ''' </summary>
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim count As Int32
        ' This local shadows the HttpConfLoc property of the same name, so the property is not
        ' touched here.
        Dim HttpConfLoc As StreamReader
        Dim args As String()

        GetWinVersion()

        args = Environment.GetCommandLineArgs()

        ' Go through a loop...
        For count = 0 To UBound(args)
            ' GetCommandLineArgs puts the program path at index 0, so the loop scans it too.
            ' Matching is case-insensitive, and the first /upgrade ends the scan once UpgradeMode
            ' returns.
            Select Case args(count).ToLower
                Case "/upgrade"
                    UpgradeMode()
                    Exit For
            End Select
        Next

        lbl.Text = "vHostGen for Windows"

        ' fr.cfg is a relative path, resolved against the current working directory. Its whole
        ' content becomes GetLocation and is shown in the Settings form. If the file is missing,
        ' Settings opens with a first-run message instead.
        If File.Exists("fr.cfg") Then
            HttpConfLoc = New StreamReader("fr.cfg")
            GetLocation = HttpConfLoc.ReadToEnd
            HttpConfLoc.Close()
            Settings.CurrentDir.Text = GetLocation
        Else
            SettingsWelcomeText = "It looks like this is the first time you've run vHostGen." & vbCrLf & "Before continuing, please specify where httpd.conf can be found."
            Settings.Show()
        End If
        ' This runs after the Settings.Show call in both branches, so any later read of
        ' SettingsWelcomeText gets this general text.
        SettingsWelcomeText = "Change settings here to customize vHostGen."
        DoNothing.Checked = True
        HasGen = 0

        ' Checking All here also fires AllOpts_CheckedChanged, which disables the three single
        ' option boxes.
        AllOpts.Checked = True  ' Default option to be checked...
        AllowDeny.Checked = True ' Default option to be checked...

    End Sub

    ''' <summary>
    ''' Errors are gathered into Binderror's list, which is cleared first so earlier messages don't
    ''' remain, and Genvhost runs only when none were found. genedhost is emptied and HasGen zeroed
    ''' up front, so a failed check leaves nothing that the save methods would accept.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Check for errors
        HasGen = 0
        UncheckedOptions1 = 0
        UncheckedOptions2 = 0
        UncheckedOptions3 = 0
        UncheckedOptions4 = 0
        UncheckedOptionsAdd = 0
        genedhost.Text = ""

        Binderror.ErrorDesc.Items.Clear()
        HasError = 0
        If svrname.Text = "" Then
            Binderror.ErrorDesc.Items.Add("No server name was specified")
            HasError = 1
        End If

        If droot.Text = "" Then
            Binderror.ErrorDesc.Items.Add("No document root was specified")
            HasError = 1
        End If

        If AllOpts.Checked = False Then
            UncheckedOptions1 = 1
        End If

        If RunCGI.Checked = False Then
            UncheckedOptions2 = 1
        End If

        If DirBrowse.Checked = False Then
            UncheckedOptions3 = 1
        End If

        If SymLinks.Checked = False Then
            UncheckedOptions4 = 1
        End If

        ' Example: only RunCGI checked gives 1 + 0 + 1 + 1 = 3, which passes; a sum of 4 means
        ' nothing is checked.
        UncheckedOptionsAdd = UncheckedOptions1 + UncheckedOptions2 + UncheckedOptions3 + UncheckedOptions4

        If UncheckedOptionsAdd = 4 Then
            Binderror.ErrorDesc.Items.Add("No options were selected")
            HasError = 1
        End If

        If ipaddr.Text = "0.0.0.0" Then
            Binderror.ErrorDesc.Items.Add("The specified IP address points to the developer's hometown, /dev/null.")
            HasError = 1
        End If

        If HasError = 1 Then
            Binderror.Show()
        Else
            Genvhost()
        End If
    End Sub
    ''' <summary>
    ''' The dialog opens with the Desktop as its tree root and c:\ preselected. droot changes only
    ''' when the user confirms with OK.
    ''' </summary>
    Private Sub browse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles browse.Click
        Dim fbd As New FolderBrowserDialog

        With fbd
            .RootFolder = Environment.SpecialFolder.Desktop
            .SelectedPath = "c:\"
            .Description = "Browse for a Document Root"
            If .ShowDialog() = Windows.Forms.DialogResult.OK Then
                droot.Text = .SelectedPath
            End If
        End With
    End Sub
    Private Sub AboutToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutToolStripMenuItem.Click
        About.Show()
    End Sub
    Private Sub HelpTopicsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        MsgBox("No Help yet...")
    End Sub

    ''' <summary>
    ''' End stops the program at once, without running the form closing events.
    ''' </summary>
    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        End
    End Sub

    Private Sub SaveToFileToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveToFileToolStripMenuItem1.Click
        FuncSaveAs()
    End Sub
    ''' <summary>
    ''' Refuses to run before a successful generation, then asks for a target file starting at C:\
    ''' with a text-file filter.
    ''' </summary>
    Public Sub FuncSaveAs()
        If HasGen = 0 Then
            MsgBox("You have not created a virtual host yet.", MsgBoxStyle.Critical, "Error")
        Else
            Dim stream As StreamWriter

            Dim SaveAs As New SaveFileDialog
            With SaveAs

                ' Start in the root of drive C
                .InitialDirectory = "C:\"

                ' Only show these types of files
                .Filter = "Text Files (*.txt)|*.txt|All Files (*.*)|*.*"

                If .ShowDialog = Windows.Forms.DialogResult.OK Then

                    ' CreateText creates or truncates the file and the writer is closed at once.
                    ' The second StreamWriter, which does not append, then writes the contents of
                    ' genedhost.
                    stream = File.CreateText(SaveAs.FileName)
                    stream.Close()

                    Dim FilePath As String
                    FilePath = SaveAs.FileName
                    If File.Exists(FilePath) Then
                        Dim fs As StreamWriter = New StreamWriter(FilePath)

                        fs.Write(genedhost.Text)

                        fs.Close()
                        lbl.Text = "Virtual Host was saved to " & SaveAs.FileName
                    End If
                End If
            End With
        End If
    End Sub

    Private Sub SaveToFileToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveToFileToolStripMenuItem.Click
        Savetohttpd()
    End Sub
    Public Sub Savetohttpd()
        ' Nothing is appended until Genvhost has run and set HasGen to 1.
        If HasGen = 0 Then
            MsgBox("You have not created a virtual host yet.", MsgBoxStyle.Critical, "Error")
        Else
            ' The second argument appends, creating the file if it is missing. Each call adds
            ' another copy, and nothing checks whether the entry is already there. GetLocation is
            ' set from fr.cfg in Load, and by Settings when it stores a new path.
            Dim fs As StreamWriter = New StreamWriter(GetLocation, True)
            fs.Write(genedhost.Text)
            fs.Close()

            lbl.Text = "Virtual Host was saved to httpd.conf."

        End If
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        MoreOptions.Show()
    End Sub

    Private Sub Label1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label1.Click
        MsgBox("THE GAME THE GAME THE GAME" & vbCrLf & "THE GAME THE GAME THE GAME" & vbCrLf & "THE GAME THE GAME THE GAME" & vbCrLf & "THE GAME THE GAME THE GAME" & vbCrLf & vbCrLf & "Please send all hate mail to:" & vbCrLf & "feedback@mail.example", MsgBoxStyle.Critical, "Information")
    End Sub

    Private Sub VHostGenSettingsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VHostGenSettingsToolStripMenuItem.Click
        Settings.Show()
    End Sub

    ''' <summary>
    ''' Downloads a build number into temp.txt in the working directory and compares it with this
    ''' program's build component, then reports the result. The form is disabled for the duration
    ''' and enabled again at the end of the handler.
    ''' </summary>
    Private Sub CheckForUpdatesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckForUpdatesToolStripMenuItem.Click
        Dim stream As StreamReader
        Dim vername As Integer
        Dim UpdError As Integer
        Dim myRetVal As MsgBoxResult

        Me.Enabled = False

        UpdError = 0
        lbl.Text = "Checking for updates..."

        ' Check if update file exists
        If File.Exists("temp.txt") Then
            ' Removes any leftover file from an earlier check before downloading.
            File.Delete("temp.txt")
        End If

        Try
            ' Only a WebException from the download is caught. It sets UpdError so that the file
            ' is not read.
            Dim MyWebClient As New System.Net.WebClient()

            ' Download the files
            MyWebClient.DownloadFile("http://updates.example/vhg/vhostgen.txt", "temp.txt")
        Catch ex As System.Net.WebException
            MsgBox("Critical Error: Could not contact the update server.", MsgBoxStyle.Critical, "Error")
            UpdError = 1
        End Try

        ' If the file exists do some more testing...
        If UpdError = 1 Then
            ' Don't do anything
        Else
            stream = New StreamReader("temp.txt")
            ' The file must hold only a whole number. ReadToEnd's text is converted to Integer
            ' implicitly; other content is reported and nothing is compared.
            Try
                vername = stream.ReadToEnd()
            Catch ex As InvalidCastException
                MsgBox("Critical Error: The update server did not send a build number.", MsgBoxStyle.Critical, "Error")
                UpdError = 1
            End Try
            stream.Close()

            If UpdError = 1 Then
                ' Don't do anything
            ElseIf vername = My.Application.Info.Version.Build Then
                ' If the version on the server = the current version...
                lbl.Text = "vHostGen for Windows"
                MsgBox("vHostGen is up to date!", MsgBoxStyle.Information)
            ElseIf vername < My.Application.Info.Version.Build Then
                MsgBox("Something is wrong, your current version is " + My.Application.Info.Version.Build.ToString + " but the server reported an older release!")
            Else
                ' Reached when the server number is higher: with a build of 10 and a server value
                ' of 12, neither earlier test matches and the user is asked whether to update.
                ' Frm.Show does not wait, so the temp file is deleted and this status text is
                ' replaced right afterwards.
                lbl.Text = "Update found"
                ' Otherwise...
                myRetVal = MsgBox("There is a new version of vHostGen available." & vbCrLf & "Do you want to update?", vbQuestion + vbYesNo)
                If myRetVal = MsgBoxResult.Yes Then
                    lbl.Text = "Updating vHostGen..."
                    Frm.Show()
                End If
            End If
            ' This delete runs on every path that read the file, including a failed conversion.
            File.Delete("temp.txt")
            lbl.Text = "vHostGen for Windows"
        End If

        Me.Enabled = True

    End Sub

End Class
