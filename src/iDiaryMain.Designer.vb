<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class iDiaryMain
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
        Me.DateTimePicker1 = New System.Windows.Forms.DateTimePicker()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Author = New System.Windows.Forms.TextBox()
        Me.Entry = New System.Windows.Forms.TextBox()
        Me.SaveEntry = New System.Windows.Forms.Button()
        Me.OpenOptions = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'DateTimePicker1
        '
        Me.DateTimePicker1.Location = New System.Drawing.Point(12, 12)
        Me.DateTimePicker1.Name = "DateTimePicker1"
        Me.DateTimePicker1.Size = New System.Drawing.Size(360, 20)
        Me.DateTimePicker1.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(9, 41)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(41, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Author:"
        '
        'Author
        '
        Me.Author.Location = New System.Drawing.Point(56, 38)
        Me.Author.Name = "Author"
        Me.Author.Size = New System.Drawing.Size(316, 20)
        Me.Author.TabIndex = 2
        '
        'Entry
        '
        Me.Entry.Location = New System.Drawing.Point(12, 64)
        Me.Entry.Multiline = True
        Me.Entry.Name = "Entry"
        Me.Entry.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.Entry.Size = New System.Drawing.Size(360, 256)
        Me.Entry.TabIndex = 3
        '
        'SaveEntry
        '
        Me.SaveEntry.Location = New System.Drawing.Point(12, 326)
        Me.SaveEntry.Name = "SaveEntry"
        Me.SaveEntry.Size = New System.Drawing.Size(177, 23)
        Me.SaveEntry.TabIndex = 4
        Me.SaveEntry.Text = "Save"
        Me.SaveEntry.UseVisualStyleBackColor = True
        '
        'OpenOptions
        '
        Me.OpenOptions.Location = New System.Drawing.Point(195, 326)
        Me.OpenOptions.Name = "OpenOptions"
        Me.OpenOptions.Size = New System.Drawing.Size(177, 23)
        Me.OpenOptions.TabIndex = 5
        Me.OpenOptions.Text = "Options"
        Me.OpenOptions.UseVisualStyleBackColor = True
        '
        'iDiaryMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(384, 361)
        Me.Controls.Add(Me.OpenOptions)
        Me.Controls.Add(Me.SaveEntry)
        Me.Controls.Add(Me.Entry)
        Me.Controls.Add(Me.Author)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.DateTimePicker1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "iDiaryMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "iDiary"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents DateTimePicker1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Author As System.Windows.Forms.TextBox
    Friend WithEvents Entry As System.Windows.Forms.TextBox
    Friend WithEvents SaveEntry As System.Windows.Forms.Button
    Friend WithEvents OpenOptions As System.Windows.Forms.Button
End Class
