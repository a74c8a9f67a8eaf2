' Shows the stored password entries in a list view and offers menu actions to add, remove, back
' up, change the master password and relock. On load, each entry in UI.encrypted_pass_list is
' decrypted and split into description, user and password columns; add_items and removal change
' only the list view.
Imports System.IO

Public Class frmMainUI
    Private Sub load_form() Handles Me.Load
        Dim tempArray(2) As String
        Dim listItem As New ListViewItem
        Dim decr As String
        For Each i As String In UI.encrypted_pass_list
            ' The key for each entry is itself decrypted from UI.entrycode, which frmNewPassword
            ' stores as the master password encrypted under this same fixed key.
            decr = AES_Decrypt(i, AES_Decrypt(UI.entrycode, "MASTER_KEY_PLACEHOLDER"))
            ' Each decrypted entry must read "desc|user|pass"; for "Mail|bob|pw" the first "|" is
            ' at index 4, so removing from 4 to the end leaves "Mail".
            tempArray(0) = decr.Remove(decr.IndexOf("|"), decr.Length - decr.IndexOf("|"))
            tempArray(1) = decr.Remove(0, decr.IndexOf("|") + 1)
            ' Continuing the example, tempArray(1) is "bob|pw", and cutting through its first "|"
            ' gives "pw"; the next step deletes "|pw", leaving "bob".
            tempArray(2) = tempArray(1).Remove(0, tempArray(1).IndexOf("|") + 1)
            tempArray(1) = tempArray(1).Replace("|" & tempArray(2), "")
            listItem = New ListViewItem(tempArray)
            Me.ListView1.Items.Add(listItem)
        Next
    End Sub
    Private Sub AddNewToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AddNewToolStripMenuItem.Click
        frmAddPassword.ShowDialog()
    End Sub

    Public Sub add_items(ByVal desc As String, ByVal user As String, ByVal pass As String)
        Dim listItem As New ListViewItem
        Dim tempArray(2) As String
        tempArray(0) = desc
        tempArray(1) = user
        tempArray(2) = pass
        listItem = New ListViewItem(tempArray)
        Me.ListView1.Items.Add(listItem)
    End Sub

    Private Sub DeveloperWebsiteToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeveloperWebsiteToolStripMenuItem.Click
        Process.Start("http://developer.example")
    End Sub

    Private Sub RemoveToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RemoveToolStripMenuItem.Click
        ' The items are copied to a list first, so removing selected items does not alter the
        ' collection being enumerated.
        For Each i As ListViewItem In ListView1.Items.Cast(Of ListViewItem).ToList()
            If i.Selected = True Then
                i.Remove()
            End If
        Next
    End Sub

    Private Sub LockPaultToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LockPaultToolStripMenuItem.Click
        ' Starts a new copy of this executable from its own module path before UI is closed.
        Process.Start(System.Reflection.Assembly.GetExecutingAssembly().GetModules()(0).FullyQualifiedName)
        UI.Close()
    End Sub


    Private Sub ChangeMasterToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChangeMasterToolStripMenuItem.Click
        frmNewPassword.ShowDialog()
    End Sub

    Private Sub BackupPasswordsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BackupPasswordsToolStripMenuItem.Click
        Dim savefile As New SaveFileDialog()
        savefile.Filter = "Password List (*.list)|*.list"
        savefile.DefaultExt = ".list"
        savefile.FilterIndex = 1
        savefile.RestoreDirectory = True
        If savefile.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Try
                ' Overwrites any existing target file; when no list file exists yet, nothing is
                ' copied.
                If File.Exists(UI.password_list) Then
                    File.Copy(UI.password_list, savefile.FileName, True)
                Else
                    MessageBox.Show("You must restart Pault to commit the changes to your password list.")
                End If
            Catch ex As Exception
                MessageBox.Show("The backup could not be made: " & ex.Message)
            End Try
        End If

    End Sub
End Class
