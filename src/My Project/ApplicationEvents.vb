Namespace My

    Partial Friend Class MyApplication

        ''' <summary>
        ''' Asks for the password before the main window opens. Setting e.Cancel ends the program.
        ''' </summary>
        Friend Sub MyApplication_Startup(ByVal sender As Object, ByVal e As Microsoft.VisualBasic.ApplicationServices.StartupEventArgs) Handles Me.Startup

            If My.Settings.PasswordEnabled = "NotChosen" Then

                ' A password was enabled but none was chosen: it is chosen first, and without one
                ' the diary does not open.
                ChangePassword.ShowDialog()
                ChangePassword.Dispose()
                e.Cancel = Functions.Crypt(My.Settings.PasswordEnabled) <> "True"

            ElseIf Functions.Crypt(My.Settings.PasswordEnabled) = "True" Then

                If Functions.Crypt(InputBox("Please type in your password.", "Password")) <> My.Settings.Pass Then

                    MessageBox.Show("Wrong password.", "Access denied", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    e.Cancel = True

                End If

            End If

        End Sub

    End Class

End Namespace
