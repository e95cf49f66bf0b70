''' <summary>
''' Acts as a dialog for editing access options and sixteen address strings that live on Form1. On
''' load, it copies Form1's checkboxes and its eight allow and eight deny strings into this form's
''' controls. Button1_Click writes them back using the same pairing and then closes the dialog.
''' Form1 is reached through its default instance, so both methods read and write that one
''' instance's state. Closing by any other route leaves Form1 unchanged, because nothing is written
''' back until Button1 is clicked.
''' </summary>
Public Class MoreOptions
    Public i As Integer
    Private Sub MoreOptions_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Setting EnableAll here raises EnableAll_CheckedChanged, so the three individual options
        ' already appear disabled when Form1.AllOpts is on.
        If Form1.AllOpts.Checked Then EnableAll.Checked = True
        If Form1.RunCGI.Checked Then ExeCGI.Checked = True
        If Form1.SymLinks.Checked Then GoSym.Checked = True
        If Form1.DirBrowse.Checked Then ReadDir.Checked = True
        ' One of the two order options is always chosen here, based on Form1.AllowDeny.
        If Form1.AllowDeny.Checked Then AllowDeny1.Checked = True Else DenyAllow1.Checked = True

        AllowIP1.Text = Form1.AllowIPStr1
        AllowIP2.Text = Form1.AllowIPStr2
        AllowIP3.Text = Form1.AllowIPStr3
        AllowIP4.Text = Form1.AllowIPStr4
        AllowIP5.Text = Form1.AllowIPStr5
        AllowIP6.Text = Form1.AllowIPStr6
        AllowIP7.Text = Form1.AllowIPStr7
        AllowIP8.Text = Form1.AllowIPStr8

        DenyIP1.Text = Form1.DenyIPStr1
        DenyIP2.Text = Form1.DenyIPStr2
        DenyIP3.Text = Form1.DenyIPStr3
        DenyIP4.Text = Form1.DenyIPStr4
        DenyIP5.Text = Form1.DenyIPStr5
        DenyIP6.Text = Form1.DenyIPStr6
        DenyIP7.Text = Form1.DenyIPStr7
        DenyIP8.Text = Form1.DenyIPStr8
    End Sub

    Private Sub EnableAll_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EnableAll.CheckedChanged
        ' Only the Enabled state changes here; the individual boxes keep their checked values, and
        ' Button1_Click still copies them back.
        If EnableAll.Checked Then
            ExeCGI.Enabled = False
            GoSym.Enabled = False
            ReadDir.Enabled = False
        Else
            ExeCGI.Enabled = True
            GoSym.Enabled = True
            ReadDir.Enabled = True
        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Each If/Else mirrors the dialog's state in both directions, so an option cleared here is
        ' also cleared on Form1.
        If EnableAll.Checked Then Form1.AllOpts.Checked = True Else Form1.AllOpts.Checked = False
        If GoSym.Checked Then Form1.SymLinks.Checked = True Else Form1.SymLinks.Checked = False
        If ExeCGI.Checked Then Form1.RunCGI.Checked = True Else Form1.RunCGI.Checked = False
        If ReadDir.Checked Then Form1.DirBrowse.Checked = True Else Form1.DirBrowse.Checked = False
        If AllowDeny1.Checked Then Form1.AllowDeny.Checked = True Else Form1.DenyAllow.Checked = True

        ' Slot n on this form maps to slot n on Form1, matching the order used in Load.
        Form1.AllowIPStr1 = AllowIP1.Text
        Form1.AllowIPStr2 = AllowIP2.Text
        Form1.AllowIPStr3 = AllowIP3.Text
        Form1.AllowIPStr4 = AllowIP4.Text
        Form1.AllowIPStr5 = AllowIP5.Text
        Form1.AllowIPStr6 = AllowIP6.Text
        Form1.AllowIPStr7 = AllowIP7.Text
        Form1.AllowIPStr8 = AllowIP8.Text

        Form1.DenyIPStr1 = DenyIP1.Text
        Form1.DenyIPStr2 = DenyIP2.Text
        Form1.DenyIPStr3 = DenyIP3.Text
        Form1.DenyIPStr4 = DenyIP4.Text
        Form1.DenyIPStr5 = DenyIP5.Text
        Form1.DenyIPStr6 = DenyIP6.Text
        Form1.DenyIPStr7 = DenyIP7.Text
        Form1.DenyIPStr8 = DenyIP8.Text

        Me.Close()
    End Sub
End Class
