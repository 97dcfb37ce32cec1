' Drives an external command-line administration tool and shows its results on a form. A caller
' sets CurrentCommand (and newPassword for a password change), then calls SendServerCommand, which
' builds arguments from the form's database and password fields, deletes the previous output file
' and runs exeName hidden until it exits. ProcessResults then reads that output file:
' informational lines go to processLine, which fills users or locks, and all other lines go to the
' report list as errors. The module-level fields outputFile, exeName, CurrentCommand,
' outputErrors, users and locks are shared by all of these steps.
Option Explicit On
Module ServerAdmin
    Public newPassword As String
    Public exeName As String
    Public outputFile As String
    Public optionsFileOld As String
    Public CurrentCommand As Short
    Public outputErrors As Boolean
    Public optionsFile As String

    Public Const CMD_USER_LIST As Short = 1
    Public Const CMD_LOCK_LIST As Short = 2
    Public Const CMD_UNLOCK As Short = 3
    Public Const CMD_KILL As Short = 4
    Public Const CMD_SHUTDOWN As Short = 5
    Public Const CMD_CHANGE_PASSWORD As Short = 6
    Public Structure UserSession
        Dim name As String
        Dim thread As Integer
        Dim isAdmin As Boolean
    End Structure
    ''' <summary>
    ''' processLine writes into the slot at the upper bound and then grows the array by one, so the
    ''' last element is an empty slot for the next line, and the array must already be dimensioned
    ''' before a user list is parsed.
    ''' </summary>
    Public users() As UserSession

    Public Structure filelock
        Dim path As String
        Dim writeable As Boolean
        Dim thread As Integer
    End Structure
    ''' <summary>
    ''' Filled the same way as users: the top slot is written, then the array is extended by one.
    ''' </summary>
    Public locks() As filelock


    ''' <summary>
    ''' Blocks until the tool exits; a failure to start goes to logError, which also sets
    ''' outputErrors, and Dispose runs either way.
    ''' </summary>
    Public Sub ExecCmd(ByRef cmdline As String)
        'Run the command
        Dim myProcess As New Process()
        Try
            myProcess.StartInfo.WindowStyle = ProcessWindowStyle.Hidden
            myProcess.StartInfo.FileName = exeName
            myProcess.StartInfo.Arguments = cmdline
            myProcess.Start()
            myProcess.WaitForExit()
        Catch e As Exception
            logError(e.Message)
        Finally
            myProcess.Dispose()
        End Try
    End Sub

    Public Function CheckSetup() As Boolean
        ' Starts as True and each failed check clears it; both checks always run, so every problem
        ' is reported.
        CheckSetup = True
        'Make sure the required information is present
        If frmWanAdmin.txtDatabase.Text = "" Then
            MsgBox("A network location for the database server must be specified.")
            CheckSetup = False
        End If


        'Make sure the dbsadmin.exe tool is present
        If Not IO.File.Exists(exeName) Then
            logError("The database server administration tool '" & exeName & "' could not be found.  It must be present in the same directory for the DOORS Database Server Administration Tool to function.")
            CheckSetup = False
        End If

    End Function

    Public Sub SendServerCommand(ByRef args As String)
        Dim params As String


        'Build parameters for operation
        params = "-o """ & outputFile & """ -d " & frmWanAdmin.txtDatabase.Text
        If frmWanAdmin.txtPassword.Text <> "" Then
            params = params & " -P " & frmWanAdmin.txtPassword.Text
        End If
        params = params & " " & args

        'Run the command
        deleteFile(outputFile)
        ExecCmd(params)
    End Sub

    Public Sub ProcessResults()
        Dim l As String
        Dim filenumber As Short
        Dim sTitle As String

        ' Reset before parsing; any call to logError sets it, and it selects the succeeded or
        ' failed wording below.
        outputErrors = False

        'Parse output from command
        If IO.File.Exists(outputFile) Then
            filenumber = FreeFile()
            FileOpen(filenumber, outputFile, OpenMode.Input, OpenAccess.Read)
            Try
                Do While Not EOF(filenumber)
                    l = LineInput(filenumber)
                    ' Only lines starting with "-I-" count as data; text from the 14th character
                    ' on is passed along, dropping a 13-character prefix.
                    If Left(l, 3) <> "-I-" Then
                        logError(Mid(l, 14))
                    Else
                        processLine(Mid(l, 14))
                    End If
                Loop
            Finally
                FileClose(filenumber)
            End Try
        End If

        Select Case CurrentCommand
            Case CMD_USER_LIST
                sTitle = "User list "
            Case CMD_LOCK_LIST
                sTitle = "Locked file list "
            Case CMD_CHANGE_PASSWORD
                sTitle = "Change password "
            Case CMD_UNLOCK
                sTitle = "Unlock file "
            Case CMD_KILL
                sTitle = "Disconnect user "
            Case CMD_SHUTDOWN
                sTitle = "Shutdown server "
            Case Else
                sTitle = "UNKNOWN COMMAND"
        End Select
        sTitle = sTitle & "operation" & IIf(Not outputErrors, " succeeded.", " failed.")

        'Handle password change
        If Not outputErrors And CurrentCommand = CMD_CHANGE_PASSWORD Then
            frmWanAdmin.txtPassword.Text = newPassword
        End If


        logError(sTitle)
    End Sub

    Private Sub logError(ByRef e As String)

        outputErrors = True

        'Log the error
        frmWanAdmin.lstReport.Items.Add(e)

    End Sub

    ''' <summary>
    ''' Only the user-list and lock-list commands store anything; informational lines for other
    ''' commands are ignored.
    ''' </summary>
    Private Sub processLine(ByRef l As String)
        Dim tpos As Short
        Select Case CurrentCommand
            Case CMD_USER_LIST
                'Parse user name
                tpos = threadSplit(l)
                users(UBound(users)).thread = CType(Left(l, tpos - 1), Integer)
                users(UBound(users)).name = Mid(l, tpos + 1)
                users(UBound(users)).isAdmin = (Mid(l, tpos, 1) = "*")
                ReDim Preserve users(UBound(users) + 1)
            Case CMD_LOCK_LIST
                'Parse lock file information
                tpos = threadSplit(l)
                locks(UBound(locks)).thread = CType(Left(l, tpos - 1), Integer)
                l = Mid(l, tpos + 1)
                tpos = threadSplit(l)
                locks(UBound(locks)).path = Left(l, tpos - 1)
                locks(UBound(locks)).writeable = Mid(l, tpos + 1, 1) = "1"
                ReDim Preserve locks(UBound(locks) + 1)
            Case CMD_UNLOCK
            Case CMD_KILL
            Case CMD_SHUTDOWN
        End Select
    End Sub

    ''' <summary>
    ''' Returns the 1-based position of the first ":" or "*", or 0 if there is none; the scan stops
    ''' before the last character.
    ''' </summary>
    Private Function threadSplit(ByRef l As String) As Short
        Dim i As Short

        For i = 1 To Len(l) - 1
            If Mid(l, i, 1) = ":" Or Mid(l, i, 1) = "*" Then
                Return i
            End If
        Next
        Return 0
    End Function

    Public Sub deleteFile(ByRef fileName As String)
        If IO.File.Exists(fileName) Then
            'Delete the current output file
            Try
                ' Any exception from the delete is caught and ignored, so the old file can remain.
                IO.File.Delete(fileName)
            Catch ex As Exception
            End Try
        End If
    End Sub


End Module
