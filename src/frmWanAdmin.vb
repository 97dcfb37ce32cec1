' Lets an administrator see which users are connected to a database server and which files each
' one holds locked, and lets them disconnect a user, release a lock, change the password or shut
' the server down. Each server action sets CurrentCommand, sends a command string through
' SendServerCommand and then calls ProcessResults, in that order. RefreshDisplay empties the
' shared users and locks arrays, asks for the user list and then the lock list, and
' RebuildUserLocks turns both arrays into list entries. The database setting is read from the
' options file on load and written back on close.
Option Strict Off
Option Explicit On

Imports System.IO
Imports System.Runtime.InteropServices
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6

Friend Class frmWanAdmin
	Inherits System.Windows.Forms.Form
	
	
	Private Sub DBError(ByRef errStr As String)
		MsgBox(errStr)
	End Sub
	
	Private Sub loadOptions()
		Dim f As Short
		Dim lineStr, optfile As String
		
		Dim firstTime As Boolean
		
		' The old options file in the application folder is used only when the per-user file does
		' not exist yet. It is then read once and deleted, so later runs use the per-user file.
		firstTime = File.Exists(optionsFileOld) And Not File.Exists(optionsFile)
		
		If firstTime Then
			optfile = optionsFileOld
		Else
			optfile = optionsFile
		End If
		
		If File.Exists(optfile) Then
			f = FreeFile
			FileOpen(f, optfile, OpenMode.Input, OpenAccess.Read)
			
			Do While Not EOF(f)
				lineStr = LineInput(f)
				
				' Only lines starting with "DB:" count, and a later one overwrites an earlier one;
				' for example, "DB:abc" sets the box to "abc".
				If Strings.Left(lineStr, 3) = "DB:" Then txtDatabase.Text = Mid(lineStr, 4)
			Loop 
			FileClose(f)
		End If
		
		If firstTime Then
			Call deleteFile(optionsFileOld)
		End If
	End Sub
	
	Private Sub saveOptions()

		' Any error while writing ends the method silently, so closing the form never fails over
		' the options file.
		On Error GoTo SaveExit
		Dim f As Short
		f = FreeFile
		
		FileOpen(f, optionsFile, OpenMode.Output, OpenAccess.Write)
		PrintLine(f, "DB:" & txtDatabase.Text)
		
		FileClose(f)
		
SaveExit: 
	End Sub
	
	Sub RebuildUserLocks()
		Dim u, f As Short
		
		lstUserFiles.Items.Clear()
		' Both arrays are read only up to UBound - 1, so their last slot is never listed.
		For u = 0 To UBound(users) - 1
			' Each entry's ItemData encodes its kind and index: user u gets the odd value 2u+1 and
			' lock f gets the even value 2f. For index 3 these are 7 and 6, and 7 \ 2 and 6 \ 2
			' both give back 3.
			lstUserFiles.Items.Add(New VB6.ListBoxItem(users(u).name & IIf(users(u).isAdmin, " [Administrator]", ""), u * 2 + 1))
			For f = 0 To UBound(locks) - 1
				' A lock is listed under whichever user has the same thread value.
				If locks(f).thread = users(u).thread Then
					lstUserFiles.Items.Add(New VB6.ListBoxItem("    [" & IIf(locks(f).writeable, "W", "R") & "] - " & locks(f).path, f * 2))
				End If
				
			Next 
			
		Next 
		
	End Sub
	
	Sub RefreshDisplay()
		ReDim users(0)
		ReDim locks(0)
		CurrentCommand = CMD_USER_LIST
		SendServerCommand("-u")
		ProcessResults()
		
		CurrentCommand = CMD_LOCK_LIST
		SendServerCommand("-l")
		ProcessResults()
		
		RebuildUserLocks()
		
		
		' The rebuilt list has no selection, so neither action has a target until the user picks
		' an entry.
		cmdUnlock.Enabled = False
		cmdKill.Enabled = False
	End Sub
	
	Private Sub cmdClose_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdClose.Click
		Me.Close()
	End Sub
	
	Private Sub cmdKill_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdKill.Click
		Dim u As Short
		Dim s, msg As String
		
		If Not CheckSetup() Then Exit Sub
		
		msg = "Disconnecting a user in the middle of an operation may result in loss of data. Are you sure you wish to proceed?"
		
		If MsgBox(msg, MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
		lstReport.Items.Clear()
		If lstUserFiles.SelectedIndex = -1 Then Exit Sub
		
		CurrentCommand = CMD_KILL
		' The selection is treated as a user, since the kill button is enabled only for odd
		' entries.
		u = VB6.GetItemData(lstUserFiles, lstUserFiles.SelectedIndex) \ 2
		s = "-k " & users(u).thread
		SendServerCommand(s)
		ProcessResults()
		
		RefreshDisplay()
	End Sub
	
	Private Sub cmdPassword_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdPassword.Click
		If Not CheckSetup() Then Exit Sub
		VB6.ShowForm(frmNewPass, 1, Nothing)
		
	End Sub
	
	Private Sub cmdRefresh_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdRefresh.Click
		If Not CheckSetup() Then Exit Sub
		' Disabled while the refresh runs so it cannot be clicked again until RefreshDisplay
		' returns.
		cmdRefresh.Enabled = False
		lstReport.Items.Clear()
		RefreshDisplay()
		cmdRefresh.Enabled = True
		
	End Sub
	
	Private Sub cmdShut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdShut.Click
		Dim msg As String
		
		If Not CheckSetup() Then Exit Sub
		
		msg = "Are you absolutely sure you want to shutdown the server?"

		If MsgBox(msg, MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
		
		lstReport.Items.Clear()
		CurrentCommand = CMD_SHUTDOWN
		
		' Uppercase "-K" shuts the server down, while lowercase "-k" disconnects a single user.
		SendServerCommand("-K")
		ProcessResults()
	End Sub
	
	Private Sub cmdUnlock_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdUnlock.Click
		Dim l As Short
		Dim s, msg As String
		
		If Not CheckSetup() Then Exit Sub
		
		msg = "Unlocking a file which is in use may cause database corruption. Are you sure you wish to continue?"
		
		If MsgBox(msg, MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
		lstReport.Items.Clear()
		If lstUserFiles.SelectedIndex = -1 Then Exit Sub
		
		CurrentCommand = CMD_UNLOCK
		l = VB6.GetItemData(lstUserFiles, lstUserFiles.SelectedIndex) \ 2
		' Sent as "-U thread:path", using the thread and path of the selected lock.
		s = "-U " & CStr(locks(l).thread) & ":" & locks(l).path
		SendServerCommand(s)
		ProcessResults()
		RefreshDisplay()
	End Sub
	
	Private Sub frmWanAdmin_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		Dim userPath As String
		
		userPath = Environment.GetFolderPath(System.Environment.SpecialFolder.ApplicationData)
		userPath = System.IO.Path.Combine(userPath, "IBM Rational\DOORS")
		
		If Not Directory.Exists(userPath) Then
			Directory.CreateDirectory(userPath)
		End If
		
		' The output and options files go in the per-user folder created above, while the old
		' options path points at the application folder.
		exeName = Path.Combine(My.Application.Info.DirectoryPath, "dbadmin.exe")
		
		outputFile = Path.Combine(userPath, "dbout.txt")
		optionsFile = Path.Combine(userPath, "options.txt")
		optionsFileOld = Path.Combine(My.Application.Info.DirectoryPath, "options.txt")
		
		' This must run after the paths are set, because loadOptions reads them.
		loadOptions()
	End Sub
	
	Private Sub frmWanAdmin_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
		
		saveOptions()
	End Sub
	
	Private Sub lstUserFiles_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lstUserFiles.SelectedIndexChanged
		If Not CheckSetup() Then Exit Sub
		If lstUserFiles.SelectedIndex = -1 Then Exit Sub
		
		' An odd value marks a user entry, which can be disconnected; an even value marks a lock
		' entry, which can be unlocked.
		If VB6.GetItemData(lstUserFiles, lstUserFiles.SelectedIndex) Mod 2 = 1 Then
			cmdUnlock.Enabled = False
			cmdKill.Enabled = True
		Else
			cmdUnlock.Enabled = True
			cmdKill.Enabled = False
		End If
	End Sub
	
	Private Sub Timer1_Timer()
	End Sub
End Class
