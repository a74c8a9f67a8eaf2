' Holds the encrypted password list for the application's MDI parent form. On load it shows the
' password prompt as a filling child window and reads the list file's lines, still encrypted, into
' encrypted_pass_list. On closing it encrypts each row of frmMainUI's list view and swaps the
' rewritten file in.
Imports System.IO
Imports System.Environment

Public Class UI
    Friend entrycode As String = Nothing
    Friend encrypted_pass_list As New List(Of String)
    ''' <summary>
    ''' Resolved against the working directory when the form is created.
    ''' </summary>
    Friend password_list As String = CurrentDirectory & "\pwrds.list"
    Friend encrypt_on_close As Boolean = False

    Private Sub UI_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        If frmMainUI.ListView1.Items.Count > 0 Then
            Try
                ' The current rows go to a new file, which takes the list's place only once it
                ' is whole, so a failed save leaves the old list as it was.
                Dim file_writer As TextWriter = File.CreateText(password_list & ".new")
                Dim desc As String, user As String, pwrd As String, info As String
                For Each rec As ListViewItem In frmMainUI.ListView1.Items
                    desc = rec.SubItems.Item(0).Text
                    user = rec.SubItems.Item(1).Text
                    pwrd = rec.SubItems.Item(2).Text
                    info = desc & "|" & user & "|" & pwrd
                    ' Each row is joined as description|user|password, then encrypted with a key
                    ' got by decrypting entrycode.
                    file_writer.WriteLine(aes_functions.AES_Encrypt(info, aes_functions.AES_Decrypt(entrycode, "MASTER_KEY_PLACEHOLDER")))
                Next
                file_writer.Close()
                File.Delete(password_list)
                File.Move(password_list & ".new", password_list)
            Catch ex As Exception
                ' After this message, End stops the whole application at once.
                MessageBox.Show("Your password list could not be saved: " & ex.Message)
                End
            End Try
        Else
            Try
                ' With an empty list, the file is deleted only while frmMainUI is an MDI child; a
                ' failed delete is ignored.
                If frmMainUI.IsMdiChild = True Then
                    File.Delete(password_list)
                End If
            Catch ex As Exception

            End Try
        End If


    End Sub


    Private Sub UI_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim frmEntercode As New frmEnterPassword
        frmEntercode.MdiParent = Me
        frmEntercode.Dock = DockStyle.Fill
        frmEntercode.Show()
        If File.Exists(password_list) Then
            Try
                Dim pass_list_reader As New StreamReader(password_list)
                ' Each line is one encrypted record; a read error leaves the list partly filled or
                ' empty.
                While pass_list_reader.Peek() > -1
                    encrypted_pass_list.Add(pass_list_reader.ReadLine)
                End While
                pass_list_reader.Close()
            Catch ex As Exception
            End Try
        End If
    End Sub

End Class
