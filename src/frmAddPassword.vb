Public Class frmAddPassword
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        If TextBox1.Text = "" Or TextBox2.Text = "" Or TextBox3.Text = "" Then
            MessageBox.Show("You must enter a description, a username/email and a password.")
            Exit Sub
        End If

        ' The row is stored as "description|user|password", so only the password may hold a '|'.
        If TextBox1.Text.Contains("|") Or TextBox2.Text.Contains("|") Then
            MessageBox.Show("Separator characters ('|') are not supported.")
            Exit Sub
        End If

        frmMainUI.add_items(TextBox1.Text, TextBox2.Text, TextBox3.Text)
        ' The dialog is kept for the next Add New, which starts empty again.
        TextBox1.Clear()
        TextBox2.Clear()
        TextBox3.Clear()
        TextBox1.Select()
        Me.Close()

    End Sub

    Private Sub TextBox_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1.KeyPress, TextBox2.KeyPress, TextBox3.KeyPress
        ' Pressing Enter saves, the same as clicking the button.
        If e.KeyChar = ChrW(Keys.Enter) Then
            Button1.PerformClick()
        End If
    End Sub
End Class
