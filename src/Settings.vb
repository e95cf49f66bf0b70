' Collects the path to an httpd.conf file, saves it to fr.cfg and passes that path and the
' auto-save choice on to Form1. On load, whether fr.cfg exists decides if the dialog is optional
' or required. Without fr.cfg, Form1 is disabled, OK is off and the window's Close item is
' removed, so the user must give an existing file or confirm quitting through Cancel. The browse
' button and the text box both fill HttpdConf, and whether it is empty switches OK on or off.
Imports System.IO
Imports Microsoft.Win32

Public Class Settings
    Private Const MF_BYPOSITION As Integer = &H400
    Private Const MF_REMOVE As Integer = &H1000
    Private Const MF_DISABLED As Integer = 2

    Private Declare Function RemoveMenu Lib "user32" _
    (ByVal hMenu As IntPtr, ByVal nPosition As Integer, ByVal wFlags As Integer) As IntPtr
    Private Declare Function GetSystemMenu Lib "user32" _
    (ByVal hWnd As IntPtr, ByVal bRevert As Boolean) As IntPtr
    Private Declare Function GetMenuItemCount Lib "user32" _
    (ByVal hMenu As IntPtr) As Integer
    Private Declare Function DrawMenuBar Lib "user32" _
    (ByVal hwnd As IntPtr) As Boolean

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        DialogResult = Windows.Forms.DialogResult.OK

        ' fr.cfg is tested first, so an empty box with a stored config closes without rewriting
        ' it. A non-empty box is always checked for existence, even when fr.cfg already exists.
        If File.Exists("fr.cfg") And HttpdConf.Text = "" Then

            ' If a path is already stored (fr.cfg), just close

            Me.Close()
        ElseIf (File.Exists(HttpdConf.Text)) Then

            ' Store the specified path

            Dim OpenWriter As New StreamWriter("fr.cfg")
            OpenWriter.Write(HttpdConf.Text)
            OpenWriter.Close()
            ' Form1 receives the path only once it is stored, so a rejected path or an empty box
            ' leaves its location as it was.
            Form1.GetLocation = HttpdConf.Text
            Form1.Enabled = True

            ' Checked sets AutoHttpd to 1 and disables Form1's three other save options. Unchecked
            ' re-enables them but never resets AutoHttpd.
            If AutoSaveHttpd.Checked = True Then
                Form1.AutoHttpd = 1
                Form1.SaveAs.Enabled = False
                Form1.CopyTo.Enabled = False
                Form1.DoNothing.Enabled = False
                Form1.AutoSave.Checked = True
            Else
                Form1.SaveAs.Enabled = True
                Form1.CopyTo.Enabled = True
                Form1.DoNothing.Enabled = True
                Form1.AutoSave.Checked = False
            End If

            Me.Close()
        Else
            ' Retry if file could not be found.
            MsgBox("Could not open httpd.conf." & vbNewLine & "Check and make sure that httpd.conf exists in the specified directory or filename.", MsgBoxStyle.Critical, "Error")
            ' Clearing the box also disables OK through the TextChanged handler.
            HttpdConf.Text = ""
        End If

    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        ' Without fr.cfg, Cancel either ends the whole application or leaves the dialog open with
        ' Form1 still disabled.
        If File.Exists("fr.cfg") Then
            Form1.Enabled = True
            Me.Close()
        Else
            Dim temp As MsgBoxResult = MsgBox("You have not set vHostGen up." & vbNewLine & "Are you sure you want to quit?", _
                                              MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Exit now?")
            If temp = MsgBoxResult.Yes Then
                End
            End If
        End If
    End Sub
    Private Sub Settings_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        WelcomeText.Text = Form1.SettingsWelcomeText
        CurrentDir.Text = Form1.GetLocation
        If (File.Exists("fr.cfg")) Then
            ' If file exists, ok button is enabled
            OK_Button.Enabled = True
        Else
            ' If file doesn't exist, disable close button
            DisableCloseButton(Me.Handle)

            ' Form1 stays disabled until OK stores an existing path, or until Cancel runs after
            ' fr.cfg exists.
            Form1.Enabled = False

            OK_Button.Enabled = False
        End If
    End Sub

    Public Sub DisableCloseButton(ByVal hwnd As IntPtr)

        ' Passing False returns the window's own system menu so it can be changed, not a reset
        ' copy.
        Dim hmenu As IntPtr = GetSystemMenu(hwnd, False)
        ' Positions count from zero, so count-1 is the last item and count-2 the one before it.
        ' For example, 7 items gives positions 6 and 5.
        Dim menuItemCount As Integer = GetMenuItemCount(hmenu)

        ' Remove the last menu item (usually the Close button)
        RemoveMenu(hmenu, menuItemCount - 1, MF_BYPOSITION Or MF_DISABLED)

        ' Remove the separator line.
        RemoveMenu(hmenu, menuItemCount - 2, MF_BYPOSITION Or MF_DISABLED)

        ' Redraw the menu.
        DrawMenuBar(hwnd)

    End Sub

    Private Sub TextBox1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles HttpdConf.TextChanged
        If HttpdConf.Text = "" Then
            OK_Button.Enabled = False
        Else
            OK_Button.Enabled = True
        End If
    End Sub

    Private Sub SettingsBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SettingsBrowse.Click
        Dim OpenFileDialog1 As OpenFileDialog = New OpenFileDialog()

        With OpenFileDialog1
            .InitialDirectory = "C:\"
            .Filter = "Apache Conf File (*.conf)|*.conf|All Files (*.*)|*.*"

            ' The chosen name goes through TextChanged, which enables OK. OK still checks that the
            ' file exists.
            If (.ShowDialog() = DialogResult.OK) Then
                HttpdConf.Text = OpenFileDialog1.FileName
            End If
        End With
    End Sub

End Class
