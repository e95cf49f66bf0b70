<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Settings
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
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel
        Me.OK_Button = New System.Windows.Forms.Button
        Me.Cancel_Button = New System.Windows.Forms.Button
        Me.WelcomeText = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.HttpdConf = New System.Windows.Forms.TextBox
        Me.SettingsBrowse = New System.Windows.Forms.Button
        Me.CurrentDir = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.AutoSaveHttpd = New System.Windows.Forms.CheckBox
        Me.TableLayoutPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.OK_Button, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Cancel_Button, 1, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(277, 147)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(146, 29)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'OK_Button
        '
        Me.OK_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.OK_Button.Location = New System.Drawing.Point(3, 3)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(67, 23)
        Me.OK_Button.TabIndex = 0
        Me.OK_Button.Text = "OK"
        '
        'Cancel_Button
        '
        Me.Cancel_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.Location = New System.Drawing.Point(76, 3)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(67, 23)
        Me.Cancel_Button.TabIndex = 1
        Me.Cancel_Button.Text = "Cancel"
        '
        'WelcomeText
        '
        Me.WelcomeText.AutoSize = True
        Me.WelcomeText.Location = New System.Drawing.Point(13, 13)
        Me.WelcomeText.Name = "WelcomeText"
        Me.WelcomeText.Size = New System.Drawing.Size(254, 13)
        Me.WelcomeText.TabIndex = 1
        Me.WelcomeText.Text = "It looks like this is the first time you've run vHostGen."
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(13, 58)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(114, 13)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Location of httpd.conf:"
        '
        'HttpdConf
        '
        Me.HttpdConf.Location = New System.Drawing.Point(16, 74)
        Me.HttpdConf.Name = "HttpdConf"
        Me.HttpdConf.Size = New System.Drawing.Size(331, 20)
        Me.HttpdConf.TabIndex = 3
        '
        'SettingsBrowse
        '
        Me.SettingsBrowse.Location = New System.Drawing.Point(353, 74)
        Me.SettingsBrowse.Name = "SettingsBrowse"
        Me.SettingsBrowse.Size = New System.Drawing.Size(75, 20)
        Me.SettingsBrowse.TabIndex = 4
        Me.SettingsBrowse.Text = "Browse"
        Me.SettingsBrowse.UseVisualStyleBackColor = True
        '
        'CurrentDir
        '
        Me.CurrentDir.Enabled = False
        Me.CurrentDir.Location = New System.Drawing.Point(104, 100)
        Me.CurrentDir.Name = "CurrentDir"
        Me.CurrentDir.Size = New System.Drawing.Size(324, 20)
        Me.CurrentDir.TabIndex = 5
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(13, 107)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(85, 13)
        Me.Label2.TabIndex = 6
        Me.Label2.Text = "Current Location"
        '
        'AutoSaveHttpd
        '
        Me.AutoSaveHttpd.AutoSize = True
        Me.AutoSaveHttpd.Location = New System.Drawing.Point(16, 126)
        Me.AutoSaveHttpd.Name = "AutoSaveHttpd"
        Me.AutoSaveHttpd.Size = New System.Drawing.Size(134, 17)
        Me.AutoSaveHttpd.TabIndex = 8
        Me.AutoSaveHttpd.Text = "Autosave to httpd.conf"
        Me.AutoSaveHttpd.UseVisualStyleBackColor = True
        Me.AutoSaveHttpd.Visible = False
        '
        'Settings
        '
        Me.AcceptButton = Me.OK_Button
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(435, 188)
        Me.Controls.Add(Me.AutoSaveHttpd)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.CurrentDir)
        Me.Controls.Add(Me.SettingsBrowse)
        Me.Controls.Add(Me.HttpdConf)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.WelcomeText)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Settings"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Settings"
        Me.TopMost = True
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents WelcomeText As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents HttpdConf As System.Windows.Forms.TextBox
    Friend WithEvents SettingsBrowse As System.Windows.Forms.Button
    Friend WithEvents CurrentDir As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents AutoSaveHttpd As System.Windows.Forms.CheckBox

End Class
