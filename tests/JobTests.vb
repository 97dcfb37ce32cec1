Imports dbsadmin
Imports Xunit

' The jobs of the main window, run through the program's own forms and ServerAdmin against the
' stand-in dbadmin.exe, which the build puts beside the program.
Public Class JobTests
    Shared ReadOnly programDir As String = IO.Path.GetDirectoryName(GetType(frmWanAdmin).Assembly.Location)

    ''' <summary>
    ''' A Shared constructor runs once, before the first test touches this class, so every form load
    ''' in every test sees the same redirected config folder.
    ''' </summary>
    Shared Sub New()
        ' Keeps the per-user options file of whoever runs the tests out of reach.
        Environment.SetEnvironmentVariable("XDG_CONFIG_HOME", IO.Path.Combine(IO.Path.GetTempPath(), "dbsadmin-tests"))
    End Sub

    ' The main window as the program makes it, loaded, pointed at a new test server.
    Private Shared Function StartWithServer(ByVal password As String) As frmWanAdmin
        ' Each test rewrites the server so earlier disconnects, unlocks or shutdowns don't carry
        ' over: root (asterisk, so administrator) on thread 12 holds /db/a writeable (1), and
        ' jsmith on 15 holds /db/b read-only (0).
        IO.File.WriteAllLines(IO.Path.Combine(programDir, "test@localhost.txt"), {
            "password=" & password, "user=12*root", "user=15:jsmith",
            "lock=12:/db/a:1", "lock=15:/db/b:0"})
        ' After a Close disposes the default instance, reading this property again builds a fresh
        ' form, so each test starts from a new load.
        Dim form As frmWanAdmin = dbsadmin.My.MyProject.Forms.frmWanAdmin
        form.Show()
        ' Set after Show so whatever the load restored is overwritten; the password must equal the
        ' file's "password=" line exactly, and an empty one matches "password=".
        form.txtDatabase.Text = "test@localhost"
        form.txtPassword.Text = password
        Return form
    End Function

    ''' <summary>
    ''' ListBoxItem.ToString returns its text, so these are the rows as the user sees them.
    ''' </summary>
    Private Shared Function Rows(ByVal list As Windows.Forms.ListBox) As String()
        Return list.Items.Cast(Of Object).Select(Function(item) item.ToString()).ToArray()
    End Function

    ''' <summary>
    ''' CurrentCommand is set before the tool runs so that ProcessResults reports the outcome under
    ''' that operation, as the shutdown test's report line shows.
    ''' </summary>
    Private Shared Sub Run(ByVal command As Short, ByVal args As String)
        CurrentCommand = command
        SendServerCommand(args)
        ProcessResults()
    End Sub

    <Fact>
    Public Sub StartReadsTheOptionsAndExitSavesThem()
        ' A first load sets the paths of both options files.
        Dim form As frmWanAdmin = dbsadmin.My.MyProject.Forms.frmWanAdmin
        form.Show()
        form.Close()
        ' With the new file gone and only the old one present, the next load must fall back to the
        ' old file, take its DB value and then remove it.
        IO.File.Delete(optionsFile)
        IO.File.WriteAllText(optionsFileOld, "DB:old@localhost" & vbCrLf)

        form = dbsadmin.My.MyProject.Forms.frmWanAdmin
        form.Show()
        Assert.Equal("old@localhost", form.txtDatabase.Text)
        Assert.False(IO.File.Exists(optionsFileOld))
        form.txtDatabase.Text = "36677@localhost"
        form.Close()
        Assert.Equal("DB:36677@localhost", IO.File.ReadAllText(optionsFile).Trim())

        form = dbsadmin.My.MyProject.Forms.frmWanAdmin
        form.Show()
        Assert.Equal("36677@localhost", form.txtDatabase.Text)
        form.Close()
    End Sub

    <Fact>
    Public Sub RefreshListsUsersWithTheirLocksAndASelectionEnablesItsCommand()
        Dim form As frmWanAdmin = StartWithServer("secret")
        form.RefreshDisplay()
        ' Each user is followed by their locks, indented; flag 1 shows as [W] and 0 as [R].
        Assert.Equal({"root [Administrator]", "    [W] - /db/a", "jsmith", "    [R] - /db/b"}, Rows(form.lstUserFiles))
        Assert.Equal({"User list operation succeeded.", "Locked file list operation succeeded."}, Rows(form.lstReport))

        ' Row 2 is a user row, enabling only Disconnect; row 3 is a lock row, enabling only
        ' Unlock.
        form.lstUserFiles.SelectedIndex = 2
        Assert.True(form.cmdKill.Enabled)
        Assert.False(form.cmdUnlock.Enabled)
        form.lstUserFiles.SelectedIndex = 3
        Assert.True(form.cmdUnlock.Enabled)
        Assert.False(form.cmdKill.Enabled)
        ' A refresh that clears the list may clear the selection first, raising the event with none.
        form.lstUserFiles.SelectedIndex = -1
        form.Close()
    End Sub

    <Fact>
    Public Sub UnlockFreesTheSelectedFile()
        Dim form As frmWanAdmin = StartWithServer("")
        form.RefreshDisplay()
        form.lstUserFiles.SelectedIndex = 1
        ' Row 1 is the /db/a lock; halving its item data gives its index in locks, so the command
        ' becomes "-U 12:/db/a", matching "lock=12:/db/a:1".
        Dim l As Integer = Compatibility.VB6.GetItemData(form.lstUserFiles, form.lstUserFiles.SelectedIndex) \ 2
        Run(CMD_UNLOCK, "-U " & CStr(locks(l).thread) & ":" & locks(l).path)
        form.RefreshDisplay()
        Assert.Equal({"root [Administrator]", "jsmith", "    [R] - /db/b"}, Rows(form.lstUserFiles))
        form.Close()
    End Sub

    <Fact>
    Public Sub DisconnectRemovesTheSelectedUserAndTheirLocks()
        Dim form As frmWanAdmin = StartWithServer("")
        form.RefreshDisplay()
        form.lstUserFiles.SelectedIndex = 2
        Dim u As Integer = Compatibility.VB6.GetItemData(form.lstUserFiles, form.lstUserFiles.SelectedIndex) \ 2
        ' "-k 15" removes jsmith's user line and every "lock=15:" line, so /db/b goes with him.
        Run(CMD_KILL, "-k " & users(u).thread)
        form.RefreshDisplay()
        Assert.Equal({"root [Administrator]", "    [W] - /db/a"}, Rows(form.lstUserFiles))
        form.Close()
    End Sub

    <Fact>
    Public Sub ChangePasswordChangesTheServersAndTheWindowsPassword()
        Dim form As frmWanAdmin = StartWithServer("secret")
        Dim dialog As frmNewPass = dbsadmin.My.MyProject.Forms.frmNewPass
        dialog.Show()
        dialog.txtNewPass.Text = "newpass"
        dialog.txtConfirmPass.Text = "newpass"
        dialog.cmdOK.PerformClick()
        Assert.Equal("newpass", form.txtPassword.Text)
        Assert.Contains("password=newpass", IO.File.ReadAllLines(IO.Path.Combine(programDir, "test@localhost.txt")))
        form.Close()
    End Sub

    <Fact>
    Public Sub ShutdownStopsTheServer()
        Dim form As frmWanAdmin = StartWithServer("")
        ' "-K" deletes the server file, so the later refresh finds no server at all.
        Run(CMD_SHUTDOWN, "-K")
        Assert.Equal({"Shutdown server operation succeeded."}, Rows(form.lstReport))
        form.lstReport.Items.Clear()
        form.RefreshDisplay()
        Assert.Empty(Rows(form.lstUserFiles))
        ' Index 1, because the tool's own error line comes first in the report, as in the
        ' wrong-password test.
        Assert.Equal("User list operation failed.", form.lstReport.Items(1))
        form.Close()
    End Sub

    <Fact>
    Public Sub AnErrorLineFailsTheOperationAndKeepsThePassword()
        Dim form As frmWanAdmin = StartWithServer("secret")
        form.txtPassword.Text = "wrong"
        newPassword = "newpass"
        ' The tool checks the password before "-p" is applied, so the file keeps "secret" and the
        ' window keeps "wrong".
        Run(CMD_CHANGE_PASSWORD, "-p newpass")
        Assert.Equal({"The administration password is not correct.", "Change password operation failed."}, Rows(form.lstReport))
        Assert.Equal("wrong", form.txtPassword.Text)
        form.Close()
    End Sub

    <Fact>
    Public Sub SetupCheckReportsAMissingTool()
        Dim form As frmWanAdmin = StartWithServer("")
        ' Pointing the tool path at a file that isn't there makes the setup check fail and name it
        ' in the report.
        exeName = IO.Path.Combine(programDir, "missing.exe")
        Assert.False(CheckSetup())
        Assert.Contains("missing.exe' could not be found", CStr(form.lstReport.Items(0)))
        form.Close()
    End Sub
End Class
