<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Options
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
        Me.Features = New System.Windows.Forms.TabPage()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Delete = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.SetName = New System.Windows.Forms.Button()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Password = New System.Windows.Forms.TabPage()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Change = New System.Windows.Forms.Button()
        Me.Disable = New System.Windows.Forms.Button()
        Me.Enable = New System.Windows.Forms.Button()
        Me.Data = New System.Windows.Forms.TabPage()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TabControl1.SuspendLayout()
        Me.Features.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.Password.SuspendLayout()
        Me.Data.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.Features)
        Me.TabControl1.Controls.Add(Me.Password)
        Me.TabControl1.Controls.Add(Me.Data)
        Me.TabControl1.HotTrack = True
        Me.TabControl1.Location = New System.Drawing.Point(12, 12)
        Me.TabControl1.Multiline = True
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(282, 170)
        Me.TabControl1.TabIndex = 0
        '
        'Features
        '
        Me.Features.BackColor = System.Drawing.SystemColors.Control
        Me.Features.Controls.Add(Me.GroupBox1)
        Me.Features.Location = New System.Drawing.Point(4, 22)
        Me.Features.Name = "Features"
        Me.Features.Padding = New System.Windows.Forms.Padding(3)
        Me.Features.Size = New System.Drawing.Size(274, 144)
        Me.Features.TabIndex = 0
        Me.Features.Text = "Features"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Delete)
        Me.GroupBox1.Controls.Add(Me.Button2)
        Me.GroupBox1.Controls.Add(Me.SetName)
        Me.GroupBox1.Controls.Add(Me.TextBox1)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Location = New System.Drawing.Point(7, 7)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(259, 132)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Automatic Author"
        '
        'Delete
        '
        Me.Delete.Location = New System.Drawing.Point(10, 72)
        Me.Delete.Name = "Delete"
        Me.Delete.Size = New System.Drawing.Size(243, 23)
        Me.Delete.TabIndex = 4
        Me.Delete.Text = "Disable"
        Me.Delete.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(10, 101)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(243, 23)
        Me.Button2.TabIndex = 3
        Me.Button2.Text = "Help"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'SetName
        '
        Me.SetName.Location = New System.Drawing.Point(10, 43)
        Me.SetName.Name = "SetName"
        Me.SetName.Size = New System.Drawing.Size(243, 23)
        Me.SetName.TabIndex = 2
        Me.SetName.Text = "Set"
        Me.SetName.UseVisualStyleBackColor = True
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(54, 17)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(175, 20)
        Me.TextBox1.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(7, 20)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(41, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Author:"
        '
        'Password
        '
        Me.Password.BackColor = System.Drawing.SystemColors.Control
        Me.Password.Controls.Add(Me.Label2)
        Me.Password.Controls.Add(Me.Change)
        Me.Password.Controls.Add(Me.Disable)
        Me.Password.Controls.Add(Me.Enable)
        Me.Password.Location = New System.Drawing.Point(4, 22)
        Me.Password.Name = "Password"
        Me.Password.Padding = New System.Windows.Forms.Padding(3)
        Me.Password.Size = New System.Drawing.Size(274, 144)
        Me.Password.TabIndex = 1
        Me.Password.Text = "Password"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(7, 67)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(263, 26)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Use the options above to change, disable, or enable a" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "password for your di" & _
            "ary"
        '
        'Change
        '
        Me.Change.Location = New System.Drawing.Point(7, 37)
        Me.Change.Name = "Change"
        Me.Change.Size = New System.Drawing.Size(261, 23)
        Me.Change.TabIndex = 2
        Me.Change.Text = "Change Password"
        Me.Change.UseVisualStyleBackColor = True
        Me.Change.Visible = False
        '
        'Disable
        '
        Me.Disable.Location = New System.Drawing.Point(7, 8)
        Me.Disable.Name = "Disable"
        Me.Disable.Size = New System.Drawing.Size(261, 23)
        Me.Disable.TabIndex = 1
        Me.Disable.Text = "Disable Password"
        Me.Disable.UseVisualStyleBackColor = True
        Me.Disable.Visible = False
        '
        'Enable
        '
        Me.Enable.Location = New System.Drawing.Point(7, 7)
        Me.Enable.Name = "Enable"
        Me.Enable.Size = New System.Drawing.Size(261, 23)
        Me.Enable.TabIndex = 0
        Me.Enable.Text = "Enable Password"
        Me.Enable.UseVisualStyleBackColor = True
        Me.Enable.Visible = False
        '
        'Data
        '
        Me.Data.BackColor = System.Drawing.SystemColors.Control
        Me.Data.Controls.Add(Me.Button1)
        Me.Data.Controls.Add(Me.Label3)
        Me.Data.Location = New System.Drawing.Point(4, 22)
        Me.Data.Name = "Data"
        Me.Data.Padding = New System.Windows.Forms.Padding(3)
        Me.Data.Size = New System.Drawing.Size(274, 144)
        Me.Data.TabIndex = 2
        Me.Data.Text = "Data"
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(6, 50)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(265, 39)
        Me.Button1.TabIndex = 1
        Me.Button1.Text = "Delete"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(6, 3)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(265, 39)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "To delete all info associated with iDiary, This will delete" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "all of your entries, and your p" & _
            "assword. Click the delete " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "button below to delete the data."
        '
        'Options
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(303, 188)
        Me.Controls.Add(Me.TabControl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "Options"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Options"
        Me.TabControl1.ResumeLayout(False)
        Me.Features.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.Password.ResumeLayout(False)
        Me.Password.PerformLayout()
        Me.Data.ResumeLayout(False)
        Me.Data.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents Features As System.Windows.Forms.TabPage
    Friend WithEvents Password As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents SetName As System.Windows.Forms.Button
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Enable As System.Windows.Forms.Button
    Friend WithEvents Change As System.Windows.Forms.Button
    Friend WithEvents Disable As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Delete As System.Windows.Forms.Button
    Friend WithEvents Data As System.Windows.Forms.TabPage
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
End Class
