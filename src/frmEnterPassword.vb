Public Class frmEnterPassword
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        If TextBox1.Text = "" Then
            MessageBox.Show("You must enter a password.")
            Exit Sub
        End If

        ' The password is the master only if it decrypts the first stored line to
        ' "description|user|password". With no stored lines, it becomes the master.
        Dim fields As Integer = 3
        Try
            If UI.encrypted_pass_list.Count > 0 Then
                fields = AES_Decrypt(UI.encrypted_pass_list(0), TextBox1.Text).Split("|"c).Length
            End If
        Catch ex As Exception
            fields = 0
        End Try
        If fields < 3 Then
            MessageBox.Show("The password is incorrect.")
            Exit Sub
        End If

        ' load_form decrypts this value to get the key for every entry.
        UI.entrycode = AES_Encrypt(TextBox1.Text, "MASTER_KEY_PLACEHOLDER")
        frmMainUI.MdiParent = UI
        frmMainUI.Dock = DockStyle.Fill
        frmMainUI.Show()
        Me.Close()

    End Sub

    Private Sub TextBox1_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1.KeyPress
        ' Pressing Enter unlocks, the same as clicking the button.
        If e.KeyChar = ChrW(Keys.Enter) Then
            Button1.PerformClick()
        End If
    End Sub
End Class
