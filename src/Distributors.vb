''' <summary>
''' Lists the distributors that Main loaded from distributors.xml. OK hands the chosen id to
''' Main.DistributorSelected.
''' </summary>
Public Class Distributors

    Private Sub Distributors_VisibleChanged(sender As Object, e As System.EventArgs) Handles Me.VisibleChanged
        If Visible AndAlso Main.dsDistributors IsNot Nothing AndAlso Main.dsDistributors.Tables.Count > 0 Then
            lbDistributors.DisplayMember = "name"
            lbDistributors.ValueMember = "id"
            lbDistributors.DataSource = Main.dsDistributors.Tables(0)
        End If
    End Sub

    Private Sub OK_Button_Click(sender As System.Object, e As System.EventArgs) Handles OK_Button.Click
        If lbDistributors.SelectedValue Is Nothing Then Exit Sub
        Main.DistributorSelected = lbDistributors.SelectedValue
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
    End Sub
End Class
