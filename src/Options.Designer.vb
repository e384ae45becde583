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
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblUser = New System.Windows.Forms.Label()
        Me.tbftpuser = New System.Windows.Forms.TextBox()
        Me.lblPassw = New System.Windows.Forms.Label()
        Me.tbftppassw = New System.Windows.Forms.TextBox()
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.Cancel_Button = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lblUser
        '
        Me.lblUser.AutoSize = True
        Me.lblUser.Location = New System.Drawing.Point(12, 15)
        Me.lblUser.Name = "lblUser"
        Me.lblUser.Text = "Benutzername"
        '
        'tbftpuser
        '
        Me.tbftpuser.Location = New System.Drawing.Point(110, 12)
        Me.tbftpuser.Name = "tbftpuser"
        Me.tbftpuser.Size = New System.Drawing.Size(200, 20)
        Me.tbftpuser.TabIndex = 0
        '
        'lblPassw
        '
        Me.lblPassw.AutoSize = True
        Me.lblPassw.Location = New System.Drawing.Point(12, 41)
        Me.lblPassw.Name = "lblPassw"
        Me.lblPassw.Text = "Passwort"
        '
        'tbftppassw
        '
        Me.tbftppassw.Location = New System.Drawing.Point(110, 38)
        Me.tbftppassw.Name = "tbftppassw"
        Me.tbftppassw.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.tbftppassw.Size = New System.Drawing.Size(200, 20)
        Me.tbftppassw.TabIndex = 1
        '
        'OK_Button
        '
        Me.OK_Button.Location = New System.Drawing.Point(154, 72)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(75, 23)
        Me.OK_Button.TabIndex = 2
        Me.OK_Button.Text = "OK"
        '
        'Cancel_Button
        '
        Me.Cancel_Button.Location = New System.Drawing.Point(235, 72)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(75, 23)
        Me.Cancel_Button.TabIndex = 3
        Me.Cancel_Button.Text = "Abbrechen"
        '
        'Options
        '
        Me.AcceptButton = Me.OK_Button
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(324, 107)
        Me.Controls.Add(Me.lblUser)
        Me.Controls.Add(Me.tbftpuser)
        Me.Controls.Add(Me.lblPassw)
        Me.Controls.Add(Me.tbftppassw)
        Me.Controls.Add(Me.OK_Button)
        Me.Controls.Add(Me.Cancel_Button)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Options"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Optionen"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblUser As System.Windows.Forms.Label
    Friend WithEvents tbftpuser As System.Windows.Forms.TextBox
    Friend WithEvents lblPassw As System.Windows.Forms.Label
    Friend WithEvents tbftppassw As System.Windows.Forms.TextBox
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
End Class
