' Stand-in for the database server's administration tool, dbadmin.exe, and for the server behind
' it; neither can be had here. Each server is a text file beside this program named after its
' location, <location>.txt: a line "password=<password>", a line "user=<thread>*<name>" for each
' connected administrator or "user=<thread>:<name>" for any other user, and a line
' "lock=<thread>:<path>:<1 or 0>" for each locked file, writeable or not. Other lines are kept.
' Called as: dbadmin -o <output file> -d <location> [-P <password>] <command>, where the command
' is -u, -l, -k <thread>, -U <thread>:<path>, -K or -p <new password>. Each answer line goes to
' the output file behind a 13-character prefix, "-I- DBADMIN: " or, for an error, "-E- DBADMIN: ".
Module dbadmin

    Private Const OK As String = "-I- DBADMIN: "
    Private Const ERR As String = "-E- DBADMIN: "

    Sub Main(ByVal args() As String)
        Dim outputFile As String = "", location As String = "", password As String = ""
        Dim command As String = "", value As String = ""
        Dim i As Integer = 0

        Do While i < args.Length
            Select Case args(i)
                Case "-o" : outputFile = args(i + 1)
                Case "-d" : location = args(i + 1)
                Case "-P" : password = args(i + 1)
                Case Else
                    command = args(i)
                    value = String.Join(" ", args, i + 1, args.Length - i - 1)
                    Exit Do
            End Select
            i += 2
        Loop

        Using output As New IO.StreamWriter(outputFile)
            Run(output, location, password, command, value)
        End Using
    End Sub

    Private Sub Run(ByVal output As IO.TextWriter, ByVal location As String, ByVal password As String, ByVal command As String, ByVal value As String)
        Dim serverFile As String = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, location & ".txt")
        If Not IO.File.Exists(serverFile) Then
            output.WriteLine(ERR & "No database server is running at " & location & ".")
            Return
        End If

        Dim lines As New List(Of String)(IO.File.ReadAllLines(serverFile))
        If Not lines.Contains("password=" & password) Then
            output.WriteLine(ERR & "The administration password is not correct.")
            Return
        End If

        Select Case command
            Case "-u", "-l"
                Dim key As String = If(command = "-u", "user=", "lock=")
                For Each line As String In lines
                    If line.StartsWith(key) Then output.WriteLine(OK & line.Substring(key.Length))
                Next
                Return
            Case "-k"
                If lines.RemoveAll(Function(line) line.StartsWith("user=" & value & "*") OrElse line.StartsWith("user=" & value & ":")) = 0 Then
                    output.WriteLine(ERR & "No user is connected on thread " & value & ".")
                    Return
                End If
                lines.RemoveAll(Function(line) line.StartsWith("lock=" & value & ":"))
                output.WriteLine(OK & "The user on thread " & value & " was disconnected.")
            Case "-U"
                If lines.RemoveAll(Function(line) line = "lock=" & value & ":1" OrElse line = "lock=" & value & ":0") = 0 Then
                    output.WriteLine(ERR & "No file is locked as " & value & ".")
                    Return
                End If
                output.WriteLine(OK & "The file " & value & " was unlocked.")
            Case "-p"
                lines(lines.IndexOf("password=" & password)) = "password=" & value
                output.WriteLine(OK & "The administration password was changed.")
            Case "-K"
                IO.File.Delete(serverFile)
                output.WriteLine(OK & "The database server at " & location & " was shut down.")
                Return
            Case Else
                output.WriteLine(ERR & "Unknown command " & command & ".")
                Return
        End Select
        IO.File.WriteAllLines(serverFile, lines)
    End Sub

End Module
