''' <summary>
''' Sets a new master password after trimming it and rejecting blank input or "|", then stores it
''' encrypted in UI.entrycode; pressing Enter submits.
''' </summary>
Public Class frmNewPassword
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        ' Because of the trim, input made only of spaces counts as blank.
        TextBox1.Text = TextBox1.Text.Trim

        If TextBox1.Text = "" Then
            MessageBox.Show("You must enter a password.")
            Exit Sub
        End If

        If TextBox1.Text.Contains("|") Then
            MessageBox.Show("Separator characters ('|') are not supported.")
            Exit Sub
        End If

        ' load_form later decrypts this value to get the key for every entry.
        UI.entrycode = AES_Encrypt(TextBox1.Text, "MASTER_KEY_PLACEHOLDER")
        Me.Close()

    End Sub

    Private Sub TextBox1_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Then
            Button1.PerformClick()
        End If
    End Sub

    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged

    End Sub
End Class
