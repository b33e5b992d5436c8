''' <summary>
''' Options dialog that turns password protection on or off or opens the change-password form,
''' stores or clears an encrypted automatic author name, and can reset every saved setting. Each
''' change is written to My.Settings and saved at once. The password flag is read back through
''' Functions.Crypt before it is compared with "True" or "False". The password actions and the full
''' reset close iDiaryMain and open the next form before this one closes, and the shadowed Close
''' re-enables the form so those closes take effect. However this form closes, iDiaryMain is enabled
''' again.
''' </summary>
Public Class Options

    Private Sub Options_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

        'Code to execute when the form closes

        iDiaryMain.Enabled = True

    End Sub

    Private Sub Options_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        'Code to execute when the form loads

        Me.Icon = My.Resources.Time_Machine

        ' The flag is passed through Functions.Crypt, the same call Disable_Click uses when
        ' writing it, so the comparison is made on plain "True" or "False". Any other value, such
        ' as the "NotChosen" written by Enable_Click, leaves all three buttons at their designer
        ' visibility.
        Dim PasswordEnabled As String = Functions.Crypt(My.Settings.PasswordEnabled)

        'Check if disable and change options should be shown, or if only the enable option should be shown

        If PasswordEnabled = "True" Then

            Disable.Visible = True
            Change.Visible = True

        ElseIf PasswordEnabled = "False" Then

            Enable.Visible = True

        End If

        ' An empty StoredName means no automatic author is set, so there is nothing to delete.
        If My.Settings.StoredName = "" Then

            Delete.Enabled = False

        End If

        ' Set stays off until TextBox1_TextChanged sees some text.
        SetName.Enabled = False

    End Sub

    Private Sub Enable_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Enable.Click

        Functions.DateTimePickerEnabled = False
        Functions.DateTimePickerEnabled2 = False
        ' "NotChosen" is neither "True" nor "False" and marks a password that is still to be
        ' picked; as the message says, the next start prompts for one.
        My.Settings.PasswordEnabled = "NotChosen"
        My.Settings.Save()

        ' Disabled so it can't be used while the message shows and the forms switch; the shadowed
        ' Close turns it back on.
        Me.Enabled = False

        MessageBox.Show("Password Enabled. Taking you to change password dialog. If a password is not chosen, you will be prompted for one, on the next start", "Change password required", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        ' The main form closes before ChangePassword opens, and this dialog closes last.
        iDiaryMain.Close()
        ChangePassword.Show()
        Me.Close()

    End Sub

    Private Sub Change_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Change.Click

        Functions.DateTimePickerEnabled2 = False
        Functions.DateTimePickerEnabled = False

        Me.Enabled = False

        iDiaryMain.Close()
        ChangePassword.Show()
        Me.Close()

    End Sub

    Private Sub Disable_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Disable.Click

        ' Written encrypted to match the decrypt-and-compare in Options_Load, and the stored
        ' password is cleared with it.
        My.Settings.PasswordEnabled = Functions.Crypt("False")
        My.Settings.Pass = ""
        My.Settings.Save()

        ' Swaps the buttons in place, giving the same layout a fresh load shows when the flag is
        ' "False".
        Enable.Visible = True
        Disable.Visible = False
        Change.Visible = False

        MessageBox.Show("Password disabled.", "Disabled", MessageBoxButtons.OK, MessageBoxIcon.Information)

    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click

        MessageBox.Show("Automatic Author allows you to specify an author to be automatically typed in upon the start of iDiary. To set Automatic Author, Type in the Author you would like to be displayed automatically at startup, and then click on Set. To stop Automatic Author from automatically typing in the author box at startup, click the Disable button.", "Automatic Author", MessageBoxButtons.OK, MessageBoxIcon.Information)

    End Sub

    Private Sub SetName_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SetName.Click

        ' The name is encrypted before it is stored, and Delete becomes available because a name
        ' now exists.
        My.Settings.StoredName = Functions.Crypt(TextBox1.Text)
        My.Settings.Save()

        TextBox1.Text = ""

        MessageBox.Show("Automatic Author successfully set.", "Set", MessageBoxButtons.OK, MessageBoxIcon.Information)

        Delete.Enabled = True

    End Sub

    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged

        If TextBox1.Text = "" Then

            SetName.Enabled = False

        Else

            SetName.Enabled = True
            ' Pressing Enter then triggers Set while the box holds text.
            Me.AcceptButton = SetName

        End If

    End Sub

    Private Sub Delete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Delete.Click

        ' An empty string is the "no author" state that Options_Load checks for.
        My.Settings.StoredName = ""
        My.Settings.Save()

        MessageBox.Show("Automatic Author disabled", "Deleted", MessageBoxButtons.OK, MessageBoxIcon.Information)

        Delete.Enabled = False

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        ' The default button is No, so pressing Enter alone does not wipe the settings.
        If MessageBox.Show("Are you absolutely sure that you want to delete the data?", "Confirmation", MessageBoxButtons.YesNo, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button2) = DialogResult.Yes Then

            Functions.DateTimePickerEnabled2 = False

            ' Reset returns every setting to its default, and Save writes that out, removing the
            ' password, the flag and the author.
            My.Settings.Reset()
            My.Settings.Save()

            MessageBox.Show("All data successfully deleted.", "Delete successful", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)

            ' This form is hidden first, then the main form is closed and shown again so it starts
            ' over with the reset settings.
            Me.Hide()
            iDiaryMain.Close()
            Functions.DateTimePickerEnabled = False
            iDiaryMain.Show()
            Me.Close()

        End If

    End Sub

    ''' <summary>
    ''' Mono ignores Close on a disabled form, and the Password buttons disable this form before
    ''' they close it, so it is enabled again first.
    ''' </summary>
    Public Shadows Sub Close()

        Me.Enabled = True
        MyBase.Close()

    End Sub

End Class
