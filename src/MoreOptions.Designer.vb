<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MoreOptions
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
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.ReadDir = New System.Windows.Forms.CheckBox()
        Me.GoSym = New System.Windows.Forms.CheckBox()
        Me.ExeCGI = New System.Windows.Forms.CheckBox()
        Me.EnableAll = New System.Windows.Forms.CheckBox()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.DenyIP8 = New System.Windows.Forms.TextBox()
        Me.DenyIP5 = New System.Windows.Forms.TextBox()
        Me.DenyIP7 = New System.Windows.Forms.TextBox()
        Me.DenyIP6 = New System.Windows.Forms.TextBox()
        Me.DenyIP4 = New System.Windows.Forms.TextBox()
        Me.DenyIP3 = New System.Windows.Forms.TextBox()
        Me.DenyIP2 = New System.Windows.Forms.TextBox()
        Me.DenyIP1 = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.AllowIP8 = New System.Windows.Forms.TextBox()
        Me.AllowIP7 = New System.Windows.Forms.TextBox()
        Me.AllowIP6 = New System.Windows.Forms.TextBox()
        Me.AllowIP5 = New System.Windows.Forms.TextBox()
        Me.AllowIP4 = New System.Windows.Forms.TextBox()
        Me.AllowIP3 = New System.Windows.Forms.TextBox()
        Me.AllowIP2 = New System.Windows.Forms.TextBox()
        Me.AllowIP1 = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.DenyAllow1 = New System.Windows.Forms.RadioButton()
        Me.AllowDeny1 = New System.Windows.Forms.RadioButton()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Location = New System.Drawing.Point(13, 13)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(735, 361)
        Me.TabControl1.TabIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.ReadDir)
        Me.TabPage1.Controls.Add(Me.GoSym)
        Me.TabPage1.Controls.Add(Me.ExeCGI)
        Me.TabPage1.Controls.Add(Me.EnableAll)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(727, 335)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Server Options"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'ReadDir
        '
        Me.ReadDir.AutoSize = True
        Me.ReadDir.Location = New System.Drawing.Point(6, 75)
        Me.ReadDir.Name = "ReadDir"
        Me.ReadDir.Size = New System.Drawing.Size(142, 17)
        Me.ReadDir.TabIndex = 4
        Me.ReadDir.Text = "Allow Directory Browsing"
        Me.ReadDir.UseVisualStyleBackColor = True
        '
        'GoSym
        '
        Me.GoSym.AutoSize = True
        Me.GoSym.Location = New System.Drawing.Point(6, 52)
        Me.GoSym.Name = "GoSym"
        Me.GoSym.Size = New System.Drawing.Size(129, 17)
        Me.GoSym.TabIndex = 3
        Me.GoSym.Text = "Follow Symbolic Links"
        Me.GoSym.UseVisualStyleBackColor = True
        '
        'ExeCGI
        '
        Me.ExeCGI.AutoSize = True
        Me.ExeCGI.Location = New System.Drawing.Point(6, 29)
        Me.ExeCGI.Name = "ExeCGI"
        Me.ExeCGI.Size = New System.Drawing.Size(121, 17)
        Me.ExeCGI.TabIndex = 2
        Me.ExeCGI.Text = "Execute CGI Scripts"
        Me.ExeCGI.UseVisualStyleBackColor = True
        '
        'EnableAll
        '
        Me.EnableAll.AutoSize = True
        Me.EnableAll.Location = New System.Drawing.Point(6, 6)
        Me.EnableAll.Name = "EnableAll"
        Me.EnableAll.Size = New System.Drawing.Size(112, 17)
        Me.EnableAll.TabIndex = 1
        Me.EnableAll.Text = "Enable Everything"
        Me.EnableAll.UseVisualStyleBackColor = True
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.GroupBox3)
        Me.TabPage2.Controls.Add(Me.GroupBox2)
        Me.TabPage2.Controls.Add(Me.GroupBox1)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(727, 335)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Allow/Deny Settings"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.DenyIP8)
        Me.GroupBox3.Controls.Add(Me.DenyIP5)
        Me.GroupBox3.Controls.Add(Me.DenyIP7)
        Me.GroupBox3.Controls.Add(Me.DenyIP6)
        Me.GroupBox3.Controls.Add(Me.DenyIP4)
        Me.GroupBox3.Controls.Add(Me.DenyIP3)
        Me.GroupBox3.Controls.Add(Me.DenyIP2)
        Me.GroupBox3.Controls.Add(Me.DenyIP1)
        Me.GroupBox3.Controls.Add(Me.Label2)
        Me.GroupBox3.Location = New System.Drawing.Point(331, 78)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(318, 251)
        Me.GroupBox3.TabIndex = 2
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Deny from..."
        '
        'DenyIP8
        '
        Me.DenyIP8.Location = New System.Drawing.Point(10, 220)
        Me.DenyIP8.Name = "DenyIP8"
        Me.DenyIP8.Size = New System.Drawing.Size(302, 20)
        Me.DenyIP8.TabIndex = 8
        '
        'DenyIP5
        '
        Me.DenyIP5.Location = New System.Drawing.Point(10, 142)
        Me.DenyIP5.Name = "DenyIP5"
        Me.DenyIP5.Size = New System.Drawing.Size(302, 20)
        Me.DenyIP5.TabIndex = 5
        '
        'DenyIP7
        '
        Me.DenyIP7.Location = New System.Drawing.Point(10, 194)
        Me.DenyIP7.Name = "DenyIP7"
        Me.DenyIP7.Size = New System.Drawing.Size(302, 20)
        Me.DenyIP7.TabIndex = 7
        '
        'DenyIP6
        '
        Me.DenyIP6.Location = New System.Drawing.Point(10, 168)
        Me.DenyIP6.Name = "DenyIP6"
        Me.DenyIP6.Size = New System.Drawing.Size(302, 20)
        Me.DenyIP6.TabIndex = 6
        '
        'DenyIP4
        '
        Me.DenyIP4.Location = New System.Drawing.Point(10, 116)
        Me.DenyIP4.Name = "DenyIP4"
        Me.DenyIP4.Size = New System.Drawing.Size(302, 20)
        Me.DenyIP4.TabIndex = 4
        '
        'DenyIP3
        '
        Me.DenyIP3.Location = New System.Drawing.Point(10, 90)
        Me.DenyIP3.Name = "DenyIP3"
        Me.DenyIP3.Size = New System.Drawing.Size(302, 20)
        Me.DenyIP3.TabIndex = 3
        '
        'DenyIP2
        '
        Me.DenyIP2.Location = New System.Drawing.Point(10, 63)
        Me.DenyIP2.Name = "DenyIP2"
        Me.DenyIP2.Size = New System.Drawing.Size(302, 20)
        Me.DenyIP2.TabIndex = 2
        '
        'DenyIP1
        '
        Me.DenyIP1.Location = New System.Drawing.Point(10, 38)
        Me.DenyIP1.Name = "DenyIP1"
        Me.DenyIP1.Size = New System.Drawing.Size(302, 20)
        Me.DenyIP1.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(7, 20)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(202, 13)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Enter an IP address or hostname to deny:"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.AllowIP8)
        Me.GroupBox2.Controls.Add(Me.AllowIP7)
        Me.GroupBox2.Controls.Add(Me.AllowIP6)
        Me.GroupBox2.Controls.Add(Me.AllowIP5)
        Me.GroupBox2.Controls.Add(Me.AllowIP4)
        Me.GroupBox2.Controls.Add(Me.AllowIP3)
        Me.GroupBox2.Controls.Add(Me.AllowIP2)
        Me.GroupBox2.Controls.Add(Me.AllowIP1)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Location = New System.Drawing.Point(7, 78)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(318, 251)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Allow from..."
        '
        'AllowIP8
        '
        Me.AllowIP8.Location = New System.Drawing.Point(9, 220)
        Me.AllowIP8.Name = "AllowIP8"
        Me.AllowIP8.Size = New System.Drawing.Size(303, 20)
        Me.AllowIP8.TabIndex = 8
        '
        'AllowIP7
        '
        Me.AllowIP7.Location = New System.Drawing.Point(9, 194)
        Me.AllowIP7.Name = "AllowIP7"
        Me.AllowIP7.Size = New System.Drawing.Size(303, 20)
        Me.AllowIP7.TabIndex = 7
        '
        'AllowIP6
        '
        Me.AllowIP6.Location = New System.Drawing.Point(9, 168)
        Me.AllowIP6.Name = "AllowIP6"
        Me.AllowIP6.Size = New System.Drawing.Size(303, 20)
        Me.AllowIP6.TabIndex = 6
        '
        'AllowIP5
        '
        Me.AllowIP5.Location = New System.Drawing.Point(9, 142)
        Me.AllowIP5.Name = "AllowIP5"
        Me.AllowIP5.Size = New System.Drawing.Size(303, 20)
        Me.AllowIP5.TabIndex = 5
        '
        'AllowIP4
        '
        Me.AllowIP4.Location = New System.Drawing.Point(9, 116)
        Me.AllowIP4.Name = "AllowIP4"
        Me.AllowIP4.Size = New System.Drawing.Size(303, 20)
        Me.AllowIP4.TabIndex = 4
        '
        'AllowIP3
        '
        Me.AllowIP3.Location = New System.Drawing.Point(9, 89)
        Me.AllowIP3.Name = "AllowIP3"
        Me.AllowIP3.Size = New System.Drawing.Size(303, 20)
        Me.AllowIP3.TabIndex = 3
        '
        'AllowIP2
        '
        Me.AllowIP2.Location = New System.Drawing.Point(9, 63)
        Me.AllowIP2.Name = "AllowIP2"
        Me.AllowIP2.Size = New System.Drawing.Size(303, 20)
        Me.AllowIP2.TabIndex = 2
        '
        'AllowIP1
        '
        Me.AllowIP1.Location = New System.Drawing.Point(9, 39)
        Me.AllowIP1.Name = "AllowIP1"
        Me.AllowIP1.Size = New System.Drawing.Size(303, 20)
        Me.AllowIP1.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(6, 20)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(203, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Enter an IP address or hostname to allow:"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.DenyAllow1)
        Me.GroupBox1.Controls.Add(Me.AllowDeny1)
        Me.GroupBox1.Location = New System.Drawing.Point(7, 7)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(205, 65)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Allow/Deny Order"
        '
        'DenyAllow1
        '
        Me.DenyAllow1.AutoSize = True
        Me.DenyAllow1.Location = New System.Drawing.Point(6, 43)
        Me.DenyAllow1.Name = "DenyAllow1"
        Me.DenyAllow1.Size = New System.Drawing.Size(104, 17)
        Me.DenyAllow1.TabIndex = 1
        Me.DenyAllow1.TabStop = True
        Me.DenyAllow1.Text = "Deny, then allow"
        Me.DenyAllow1.UseVisualStyleBackColor = True
        '
        'AllowDeny1
        '
        Me.AllowDeny1.AutoSize = True
        Me.AllowDeny1.Location = New System.Drawing.Point(6, 20)
        Me.AllowDeny1.Name = "AllowDeny1"
        Me.AllowDeny1.Size = New System.Drawing.Size(103, 17)
        Me.AllowDeny1.TabIndex = 0
        Me.AllowDeny1.TabStop = True
        Me.AllowDeny1.Text = "Allow, then deny"
        Me.AllowDeny1.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(669, 380)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(75, 23)
        Me.Button1.TabIndex = 1
        Me.Button1.Text = "Accept"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'MoreOptions
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(760, 412)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.TabControl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "MoreOptions"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Advanced"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents ExeCGI As System.Windows.Forms.CheckBox
    Friend WithEvents EnableAll As System.Windows.Forms.CheckBox
    Friend WithEvents ReadDir As System.Windows.Forms.CheckBox
    Friend WithEvents GoSym As System.Windows.Forms.CheckBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents DenyAllow1 As System.Windows.Forms.RadioButton
    Friend WithEvents AllowDeny1 As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents AllowIP3 As System.Windows.Forms.TextBox
    Friend WithEvents AllowIP2 As System.Windows.Forms.TextBox
    Friend WithEvents AllowIP1 As System.Windows.Forms.TextBox
    Friend WithEvents AllowIP4 As System.Windows.Forms.TextBox
    Friend WithEvents AllowIP8 As System.Windows.Forms.TextBox
    Friend WithEvents AllowIP7 As System.Windows.Forms.TextBox
    Friend WithEvents AllowIP6 As System.Windows.Forms.TextBox
    Friend WithEvents AllowIP5 As System.Windows.Forms.TextBox
    Friend WithEvents DenyIP8 As System.Windows.Forms.TextBox
    Friend WithEvents DenyIP5 As System.Windows.Forms.TextBox
    Friend WithEvents DenyIP7 As System.Windows.Forms.TextBox
    Friend WithEvents DenyIP6 As System.Windows.Forms.TextBox
    Friend WithEvents DenyIP4 As System.Windows.Forms.TextBox
    Friend WithEvents DenyIP3 As System.Windows.Forms.TextBox
    Friend WithEvents DenyIP2 As System.Windows.Forms.TextBox
    Friend WithEvents DenyIP1 As System.Windows.Forms.TextBox
End Class
