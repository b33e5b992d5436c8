Public Class iDiaryMain

    Private Sub iDiaryMain_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.Icon = My.Resources.Time_Machine

        'Show today's entry, then type in the automatic author, which is stored encrypted

        ShowEntry()

        If My.Settings.StoredName <> "" Then

            Author.Text = Functions.Crypt(My.Settings.StoredName)

        End If

        'Now the day picker and closing the window do their work

        Functions.DateTimePickerEnabled = True
        Functions.DateTimePickerEnabled2 = True

    End Sub

    Private Sub DateTimePicker1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DateTimePicker1.ValueChanged

        If Functions.DateTimePickerEnabled Then

            ShowEntry()

        End If

    End Sub

    Private Sub SaveEntry_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveEntry.Click

        StoreEntry()

    End Sub

    Private Sub iDiaryMain_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        ' Options clears the flag before it closes this window itself, so the shown entry is not
        ' stored again after Delete all data.
        If Functions.DateTimePickerEnabled2 Then

            StoreEntry()

        End If

    End Sub

    Private Sub OpenOptions_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OpenOptions.Click

        'Options enables this window again when it closes

        Me.Enabled = False
        Options.Show()

    End Sub

    ''' <summary>
    ''' Returns the index of the picked day's entry, or -1 when that day has none.
    ''' Each entry is stored as one item: the day, the author and the text, split by tabs.
    ''' </summary>
    Private Function FindEntry() As Integer

        If My.Settings.Entries Is Nothing Then

            My.Settings.Entries = New System.Collections.Specialized.StringCollection()

        End If

        For Index As Integer = 0 To My.Settings.Entries.Count - 1

            If My.Settings.Entries(Index).StartsWith(PickedDay() & vbTab) Then Return Index

        Next

        Return -1

    End Function

    'The picked day as an entry starts with it
    Private Function PickedDay() As String

        Return Format(DateTimePicker1.Value, "yyyy-MM-dd")

    End Function

    Private Sub ShowEntry()

        Dim Index As Integer = FindEntry()

        If Index = -1 Then

            Entry.Text = ""

        Else

            Dim Parts() As String = Split(My.Settings.Entries(Index), vbTab, 3)
            Author.Text = Parts(1)
            ' The settings file keeps each line break as a line feed alone.
            Entry.Text = Parts(2).Replace(vbCrLf, vbLf).Replace(vbLf, vbCrLf)

        End If

    End Sub

    Private Sub StoreEntry()

        'The day's old entry is replaced

        Dim Index As Integer = FindEntry()

        If Index <> -1 Then

            My.Settings.Entries.RemoveAt(Index)

        End If

        My.Settings.Entries.Add(PickedDay() & vbTab & Author.Text & vbTab & Entry.Text)
        My.Settings.Save()

    End Sub

    ''' <summary>
    ''' Mono ignores Close on a disabled form, and Options closes this window while it is disabled,
    ''' so it is enabled again first.
    ''' </summary>
    Public Shadows Sub Close()

        Me.Enabled = True
        MyBase.Close()

    End Sub

End Class
