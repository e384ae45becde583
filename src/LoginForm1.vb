''' <summary>
''' Asks for a user name and a password; Main.startLogin reads them after ShowDialog.
''' </summary>
Public Class LoginForm1

    Public ReadOnly Property Username() As String
        Get
            Return UsernameTextBox.Text
        End Get
    End Property

    Public ReadOnly Property Password() As String
        Get
            Return PasswordTextBox.Text
        End Get
    End Property
End Class
