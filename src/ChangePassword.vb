Public Class ChangePassword

    Private Sub ChangePassword_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.Icon = My.Resources.Time_Machine

    End Sub

    Private Sub OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK.Click

        If TextBox1.Text = "" Then

            MessageBox.Show("Please type in a password.", "No password", MessageBoxButtons.OK, MessageBoxIcon.Warning)

            Exit Sub

        End If

        'The password and the flag are both stored encrypted

        My.Settings.Pass = Functions.Crypt(TextBox1.Text)
        My.Settings.PasswordEnabled = Functions.Crypt("True")
        My.Settings.Save()

        MessageBox.Show("Password successfully set. It will be asked for on the next start.", "Password set", MessageBoxButtons.OK, MessageBoxIcon.Information)

        ' Options has closed the main window, so the diary is opened anew.
        iDiaryMain.Show()
        Me.Close()

    End Sub

End Class
