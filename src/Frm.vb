Imports System.IO

''' <summary>
''' Updater window. With TextUpd 0 it downloads the new build beside temp.txt and fr.cfg and
''' starts it with /upgrade; that copy ends the old one and shows this window with TextUpd 1,
''' which puts the downloaded file in place of vHostGen.exe.
''' </summary>
Public Class Frm
    Public TextUpd As Integer
    ' The downloaded program's own name, so that taskkill /im vhostgen.exe leaves it running.
    Private Const UpdateFile As String = "vHostGenUpdate.exe"

    Private Sub Frm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If TextUpd = 1 Then
            File.Copy(UpdateFile, "vHostGen.exe", True)
            Status.Text = "vHostGen has been updated."
        Else
            Status.Text = "Downloading the new version of vHostGen..."
            Try
                Dim MyWebClient As New System.Net.WebClient()

                MyWebClient.DownloadFile("http://updates.example/vhg/vhostgen.exe", UpdateFile)
            Catch ex As System.Net.WebException
                MsgBox("Critical Error: Could not contact the update server.", MsgBoxStyle.Critical, "Error")
                Status.Text = "The update could not be downloaded."
                Exit Sub
            End Try

            Status.Text = "Starting the new version of vHostGen..."
            Process.Start(Path.GetFullPath(UpdateFile), "/upgrade")
        End If
    End Sub

End Class
