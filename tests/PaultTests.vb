<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

' Each test runs the program's own forms in a fresh folder, the way the program joins them.
Public Class PaultTests
    Implements IDisposable

    ''' <summary>
    ''' GetRandomFileName only makes up a name and creates nothing, so each test's folder is made by
    ''' the constructor and removed by Dispose.
    ''' </summary>
    Private ReadOnly folder As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
    ''' <summary>
    ''' The program reads and writes pwrds.list in the current directory, which the constructor
    ''' points at folder, so every check on the saved list goes through this path.
    ''' </summary>
    Private ReadOnly list_file As String = Path.Combine(folder, "pwrds.list")
    ''' <summary>
    ''' These are the program's My.Forms default instances: reading a property after it was set to
    ''' Nothing builds a new form, which lets one test start the program several times.
    ''' </summary>
    Private ReadOnly forms As Global.Pault.My.MyProject.MyForms = Global.Pault.My.MyProject.Forms

    Public Sub New()
        Directory.CreateDirectory(folder)
        ' The current directory is shared by the whole process, which is why the assembly
        ' attribute above runs tests one at a time.
        Environment.CurrentDirectory = folder
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        forget_forms()
        ' The tests leave the folder before the recursive delete removes it with the list file and
        ' any backup.
        Environment.CurrentDirectory = Path.GetTempPath()
        Directory.Delete(folder, True)
    End Sub

    <Fact>
    Public Sub Start_shows_the_enter_password_screen_and_reads_the_list()
        ' The lines need not be real ciphertext, since the check is only that the start screen
        ' appears and the file is read line by line, in order.
        File.WriteAllLines(list_file, {"line one", "line two"})
        forms.UI.Show()
        Dim screen As Form = forms.UI.MdiChildren.Single()
        Assert.IsType(Of frmEnterPassword)(screen)
        Assert.Equal(DockStyle.Fill, screen.Dock)
        Assert.Equal({"line one", "line two"}, forms.UI.encrypted_pass_list)
    End Sub

    <Fact>
    Public Sub Unlock_shows_the_saved_rows_and_refuses_a_wrong_or_empty_password()
        ' The first row holds a '|' inside its password, so the test also shows that such a
        ' password comes back whole.
        save_list("master", "mail|bob|p|w", "bank|alice|s3")
        ' No stored line holds a user name in plain text, so rows are saved encrypted.
        Assert.All(File.ReadAllLines(list_file), Sub(line) Assert.DoesNotContain("bob", line))

        forms.UI.Show()
        ' A wrong or empty password shows exactly one message box and leaves the main window
        ' hidden.
        Assert.Equal({"MessageBoxForm"}, unlock("wrong"))
        Assert.Equal({"MessageBoxForm"}, unlock(""))
        Assert.False(forms.frmMainUI.Visible)
        Assert.Empty(unlock("master"))
        Assert.True(forms.frmMainUI.IsMdiChild)
        Assert.Equal({"mail|bob|p|w", "bank|alice|s3"}, rows())
    End Sub

    <Fact>
    Public Sub Closing_keeps_a_locked_list_and_removes_an_emptied_one()
        save_list("master", "mail|bob|pw")
        Dim saved As String = File.ReadAllText(list_file)
        forms.UI.Show()
        ' Closing while still locked must leave the file exactly as it was.
        close_program()
        Assert.Equal(saved, File.ReadAllText(list_file))

        forms.UI.Show()
        unlock("master")
        forms.frmMainUI.ListView1.Items.Clear()
        close_program()
        ' Closing with every row removed deletes the file.
        Assert.False(File.Exists(list_file))
    End Sub

    <Fact>
    Public Sub Add_New_adds_a_row_and_refuses_an_empty_field_or_a_separator()
        forms.UI.Show()
        unlock("master")
        ' The dialog stays open after each refused save, so each message box is closed by modals
        ' once its one act is used, and the dialog is closed by hand.
        Dim shown = modals(Sub() forms.frmMainUI.AddNewToolStripMenuItem.PerformClick(),
                           Sub(dialog As frmAddPassword)
                               fill(dialog, "mail", "", "pw")
                               dialog.Button1.PerformClick()
                               fill(dialog, "mail", "b|ob", "pw")
                               dialog.Button1.PerformClick()
                               dialog.Close()
                           End Sub)
        Assert.Equal({"frmAddPassword", "MessageBoxForm", "MessageBoxForm"}, shown)
        Assert.Empty(rows())

        shown = modals(Sub() forms.frmMainUI.AddNewToolStripMenuItem.PerformClick(),
                       Sub(dialog As frmAddPassword)
                           fill(dialog, "mail", "bob", "p|w")
                           dialog.Button1.PerformClick()
                       End Sub)
        ' A good save closes the dialog itself, so no other window appears and the row reads back
        ' with its '|' intact.
        Assert.Equal({"frmAddPassword"}, shown)
        Assert.Equal({"mail|bob|p|w"}, rows())
    End Sub

    <Fact>
    Public Sub Remove_Selected_removes_every_selected_row()
        forms.UI.Show()
        unlock("master")
        For Each name As String In {"one", "two", "three"}
            forms.frmMainUI.add_items(name, "user", "pw")
        Next
        forms.frmMainUI.ListView1.Items(0).Selected = True
        ' Two rows are selected so that Remove must drop all of them, not only one.
        forms.frmMainUI.ListView1.Items(1).Selected = True
        forms.frmMainUI.RemoveToolStripMenuItem.PerformClick()
        Assert.Equal({"three|user|pw"}, rows())
    End Sub

    <Fact>
    Public Sub Change_Master_lets_only_the_new_password_unlock()
        save_list("old master", "mail|bob|pw")
        forms.UI.Show()
        unlock("old master")
        modals(Sub() forms.frmMainUI.ChangeMasterToolStripMenuItem.PerformClick(),
               Sub(dialog As frmNewPassword)
                   dialog.TextBox1.Text = "new master"
                   dialog.Button1.PerformClick()
               End Sub)
        ' Closing writes the list under the new master, which the next start then checks.
        close_program()

        forms.UI.Show()
        Assert.Equal({"MessageBoxForm"}, unlock("old master"))
        Assert.Empty(unlock("new master"))
        Assert.Equal({"mail|bob|pw"}, rows())
    End Sub

    <Fact>
    Public Sub Backup_copies_the_list_or_says_to_restart_without_one()
        Dim backup As String = Path.Combine(folder, "backup.list")
        forms.UI.Show()
        unlock("master")
        Dim shown = modals(Sub() forms.frmMainUI.BackupPasswordsToolStripMenuItem.PerformClick(),
                           Sub(dialog As Form) save_as(dialog, backup))
        ' With no saved list, the save dialog still shows, then a message box follows and nothing
        ' is written.
        Assert.Equal({"DialogForm", "MessageBoxForm"}, shown)
        Assert.False(File.Exists(backup))
        close_program()

        save_list("master", "mail|bob|pw")
        forms.UI.Show()
        unlock("master")
        shown = modals(Sub() forms.frmMainUI.BackupPasswordsToolStripMenuItem.PerformClick(),
                       Sub(dialog As Form) save_as(dialog, backup))
        Assert.Equal({"DialogForm"}, shown)
        ' The backup must match the list file byte for byte.
        Assert.Equal(File.ReadAllText(list_file), File.ReadAllText(backup))
    End Sub

    <Fact>
    Public Sub Lock_Pault_saves_and_starts_a_fresh_copy()
        ' Taking the running copies first lets the new process be found by difference.
        Dim running_before = pault_processes()
        Dim window As Form = forms.UI
        window.Show()
        unlock("master")
        forms.frmMainUI.add_items("mail", "bob", "pw")
        forms.frmMainUI.LockPaultToolStripMenuItem.PerformClick()

        Dim started As New List(Of Integer)
        ' Polls up to 100 times, 100 ms apart, which is about ten seconds.
        For wait As Integer = 1 To 100
            started = pault_processes().Except(running_before).ToList()
            If started.Count > 0 Then Exit For
            Threading.Thread.Sleep(100)
        Next
        ' New copies are killed before the asserts, so a failing check leaves nothing running.
        For Each id As Integer In started
            Process.GetProcessById(id).Kill()
        Next
        Assert.Single(started)
        Assert.True(window.IsDisposed)
        Assert.Single(File.ReadAllLines(list_file))
    End Sub

    ' Saves a list as a user does: a first start with no list, where the password becomes
    ' the master, the rows ("description|user|password") added, and the window closed.
    Private Sub save_list(master As String, ParamArray list_rows As String())
        forms.UI.Show()
        unlock(master)
        For Each row As String In list_rows
            Dim fields As String() = row.Split("|"c)
            ' Fields after the second are joined back with '|': "mail|bob|p|w" splits into four
            ' fields and gives "mail", "bob" and "p|w".
            forms.frmMainUI.add_items(fields(0), fields(1), String.Join("|", fields.Skip(2)))
        Next
        close_program()
    End Sub

    ' Types the password into the enter-password screen and clicks its button; gives back
    ' the message boxes shown.
    Private Function unlock(password As String) As List(Of String)
        ' Single throws unless exactly one enter-password screen is open as an MDI child.
        Dim screen = forms.UI.MdiChildren.OfType(Of frmEnterPassword).Single()
        screen.TextBox1.Text = password
        ' With no acts, each window that shows up is just closed, so a message box cannot block
        ' the click.
        Return modals(Sub() screen.Button1.PerformClick())
    End Function

    Private Function rows() As List(Of String)
        ' Subitems are joined with '|' to give the same "description|user|password" form that
        ' save_list takes.
        Return forms.frmMainUI.ListView1.Items.Cast(Of ListViewItem) _
            .Select(Function(item) String.Join("|", item.SubItems.Cast(Of ListViewItem.ListViewSubItem).Select(Function(field) field.Text))).ToList()
    End Function

    Private Sub fill(dialog As frmAddPassword, desc As String, user As String, pass As String)
        dialog.TextBox1.Text = desc
        dialog.TextBox2.Text = user
        dialog.TextBox3.Text = pass
    End Sub

    ' Types the file name into Mono's save dialog and clicks Save.
    Private Sub save_as(dialog As Form, file_name As String)
        ' The exact-type check skips ComboBox subclasses, and the empty text picks the file-name
        ' box.
        dialog.Controls.OfType(Of ComboBox).First(Function(box) box.GetType() Is GetType(ComboBox) AndAlso box.Text = "").Text = file_name
        dialog.Controls.OfType(Of Button).First(Function(button) button.Text = "Save").PerformClick()
    End Sub

    ' Runs open while a timer hands each modal window that shows up, in turn, to the next of
    ' acts, or closes it once acts run out; gives back the windows' type names. A timer does
    ' not tick while its own handler runs, so each window found starts a new one.
    Private Function modals(open As Action, ParamArray acts As Action(Of Form)()) As List(Of String)
        Dim shown As New List(Of Form)
        Dim timers As New List(Of Timer)
        Dim watch As Action = Nothing
        watch = Sub()
                    Dim timer As New Timer With {.Interval = 50}
                    timers.Add(timer)
                    AddHandler timer.Tick, Sub()
                                               ' LastOrDefault takes the newest modal form not yet
                                               ' handled.
                                               Dim modal = Application.OpenForms.Cast(Of Form).LastOrDefault(Function(f) f.Modal AndAlso Not shown.Contains(f))
                                               If modal Is Nothing Then Return
                                               ' The timer stops before the act because the act may
                                               ' open its own modal window and not return until
                                               ' that window closes.
                                               timer.Stop()
                                               shown.Add(modal)
                                               ' The next timer starts before the act runs, so a
                                               ' window the act opens is still found.
                                               watch()
                                               ' With one act and three windows, the first window
                                               ' goes to acts(0) and the other two are closed.
                                               If shown.Count <= acts.Length Then acts(shown.Count - 1)(modal) Else modal.Close()
                                           End Sub
                    timer.Start()
                End Sub
        ' Watching starts before open, since open does not return while its modal window is up,
        ' and timers tick inside that modal loop.
        watch()
        open()
        ' Every timer is disposed, including the last one still running, so it cannot catch a
        ' later test's windows.
        timers.ForEach(Sub(timer) timer.Dispose())
        Return shown.Select(Function(f) f.GetType().Name).ToList()
    End Function

    ' Closes the main window as the user does; a new start then finds no default form.
    Private Sub close_program()
        forms.UI.Close()
        ' Without this, the next forms.UI read would give back the closed form instead of a new
        ' start.
        forget_forms()
    End Sub

    Private Sub forget_forms()
        forms.UI = Nothing
        forms.frmMainUI = Nothing
        forms.frmAddPassword = Nothing
        forms.frmNewPassword = Nothing
    End Sub

    Private Function pault_processes() As List(Of Integer)
        ' Copies are found by reading /proc/<id>/cmdline for "Pault.exe", so this works only where
        ' /proc exists.
        Return Process.GetProcesses().Where(Function(p) File.Exists("/proc/" & p.Id & "/cmdline") AndAlso
                                                File.ReadAllText("/proc/" & p.Id & "/cmdline").Contains("Pault.exe")).Select(Function(p) p.Id).ToList()
    End Function
End Class
