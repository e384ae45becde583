''' <summary>
''' The web portal account that Synchronize sends with every request.
''' </summary>
Public Class Options

    Private Sub Options_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        tbftpuser.Text = My.Settings.Username
        tbftppassw.Text = My.Settings.Passwort
    End Sub

    Private Sub OK_Button_Click(sender As System.Object, e As System.EventArgs) Handles OK_Button.Click
        ' The user name is stored trimmed, but the password is stored exactly as typed, spaces
        ' included.
        My.Settings.Username = tbftpuser.Text.Trim
        My.Settings.Passwort = tbftppassw.Text
        ' Save writes both values at once; Cancel closes without it, so the stored account stays
        ' as it was.
        My.Settings.Save()
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(sender As System.Object, e As System.EventArgs) Handles Cancel_Button.Click
        Me.Close()
    End Sub
End Class
