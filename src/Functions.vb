Module Functions

    ''' <summary>
    ''' The main window shows the picked day's entry only while this is True.
    ''' </summary>
    Public DateTimePickerEnabled As Boolean

    ''' <summary>
    ''' The main window stores the shown entry when it closes only while this is True.
    ''' </summary>
    Public DateTimePickerEnabled2 As Boolean

    ''' <summary>
    ''' Turns each printable character 47 places within the 94 printable ASCII characters
    ''' (ROT47), so running the result through Crypt again gives back the text.
    ''' </summary>
    Public Function Crypt(ByVal Text As String) As String

        Dim Result As New System.Text.StringBuilder()

        For Each Letter As Char In Text

            If Letter >= "!"c AndAlso Letter <= "~"c Then
                Letter = ChrW(33 + (AscW(Letter) - 33 + 47) Mod 94)
            End If

            Result.Append(Letter)

        Next

        Return Result.ToString()

    End Function

End Module
