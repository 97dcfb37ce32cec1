<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmWanAdmin
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(Disposing)
	End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	Public ToolTip1 As System.Windows.Forms.ToolTip
	Public WithEvents cmdClose As System.Windows.Forms.Button
	Public WithEvents lstReport As System.Windows.Forms.ListBox
	Public WithEvents frmReport As System.Windows.Forms.GroupBox
	Public WithEvents txtDatabase As System.Windows.Forms.TextBox
	Public WithEvents txtPassword As System.Windows.Forms.TextBox
	Public WithEvents lblDatabase As System.Windows.Forms.Label
	Public WithEvents lblPassword As System.Windows.Forms.Label
	Public WithEvents frmConnect As System.Windows.Forms.GroupBox
	Public WithEvents cmdPassword As System.Windows.Forms.Button
	Public WithEvents cmdUnlock As System.Windows.Forms.Button
	Public WithEvents cmdKill As System.Windows.Forms.Button
	Public WithEvents cmdShut As System.Windows.Forms.Button
	Public WithEvents cmdRefresh As System.Windows.Forms.Button
	Public WithEvents lstUserFiles As System.Windows.Forms.ListBox
	Public WithEvents lblUserList As System.Windows.Forms.Label
	Public WithEvents frmControl As System.Windows.Forms.GroupBox
	Public WithEvents lblCaption As System.Windows.Forms.Label
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmWanAdmin))
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
		Me.lstReport = New System.Windows.Forms.ListBox()
		Me.txtDatabase = New System.Windows.Forms.TextBox()
		Me.txtPassword = New System.Windows.Forms.TextBox()
		Me.cmdPassword = New System.Windows.Forms.Button()
		Me.cmdUnlock = New System.Windows.Forms.Button()
		Me.cmdKill = New System.Windows.Forms.Button()
		Me.cmdShut = New System.Windows.Forms.Button()
		Me.cmdRefresh = New System.Windows.Forms.Button()
		Me.lstUserFiles = New System.Windows.Forms.ListBox()
		Me.cmdClose = New System.Windows.Forms.Button()
		Me.frmReport = New System.Windows.Forms.GroupBox()
		Me.frmConnect = New System.Windows.Forms.GroupBox()
		Me.lblDatabase = New System.Windows.Forms.Label()
		Me.lblPassword = New System.Windows.Forms.Label()
		Me.frmControl = New System.Windows.Forms.GroupBox()
		Me.lblUserList = New System.Windows.Forms.Label()
		Me.lblCaption = New System.Windows.Forms.Label()
		Me.frmReport.SuspendLayout()
		Me.frmConnect.SuspendLayout()
		Me.frmControl.SuspendLayout()
		Me.SuspendLayout()
		'
		'lstReport
		'
		Me.lstReport.BackColor = System.Drawing.SystemColors.Window
		Me.lstReport.Cursor = System.Windows.Forms.Cursors.Default
		Me.lstReport.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lstReport.HorizontalScrollbar = True
		Me.lstReport.Location = New System.Drawing.Point(24, 16)
		Me.lstReport.Name = "lstReport"
		Me.lstReport.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lstReport.Size = New System.Drawing.Size(457, 69)
		Me.lstReport.TabIndex = 13
		Me.lstReport.TabStop = False
		Me.ToolTip1.SetToolTip(Me.lstReport, "Status reports from the database server")
		'
		'txtDatabase
		'
		Me.txtDatabase.AcceptsReturn = True
		Me.txtDatabase.BackColor = System.Drawing.SystemColors.Window
		Me.txtDatabase.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtDatabase.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtDatabase.Location = New System.Drawing.Point(115, 16)
		Me.txtDatabase.MaxLength = 0
		Me.txtDatabase.Name = "txtDatabase"
		Me.txtDatabase.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtDatabase.Size = New System.Drawing.Size(169, 21)
		Me.txtDatabase.TabIndex = 0
		Me.ToolTip1.SetToolTip(Me.txtDatabase, "Enter the location of the server (port@host).")
		'
		'txtPassword
		'
		Me.txtPassword.AcceptsReturn = True
		Me.txtPassword.BackColor = System.Drawing.SystemColors.Window
		Me.txtPassword.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtPassword.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtPassword.ImeMode = System.Windows.Forms.ImeMode.Disable
		Me.txtPassword.Location = New System.Drawing.Point(353, 16)
		Me.txtPassword.MaxLength = 0
		Me.txtPassword.Name = "txtPassword"
		Me.txtPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
		Me.txtPassword.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtPassword.Size = New System.Drawing.Size(129, 21)
		Me.txtPassword.TabIndex = 1
		Me.ToolTip1.SetToolTip(Me.txtPassword, "Enter the administration password here.")
		'
		'cmdPassword
		'
		Me.cmdPassword.BackColor = System.Drawing.SystemColors.Control
		Me.cmdPassword.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdPassword.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdPassword.Location = New System.Drawing.Point(368, 192)
		Me.cmdPassword.Name = "cmdPassword"
		Me.cmdPassword.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdPassword.Size = New System.Drawing.Size(113, 25)
		Me.cmdPassword.TabIndex = 5
		Me.cmdPassword.Text = "Change Password..."
		Me.ToolTip1.SetToolTip(Me.cmdPassword, "Change the database server administrative password.")
		Me.cmdPassword.UseVisualStyleBackColor = False
		'
		'cmdUnlock
		'
		Me.cmdUnlock.BackColor = System.Drawing.SystemColors.Control
		Me.cmdUnlock.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdUnlock.Enabled = False
		Me.cmdUnlock.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdUnlock.Location = New System.Drawing.Point(368, 128)
		Me.cmdUnlock.Name = "cmdUnlock"
		Me.cmdUnlock.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdUnlock.Size = New System.Drawing.Size(113, 25)
		Me.cmdUnlock.TabIndex = 3
		Me.cmdUnlock.Text = "Unlock File"
		Me.ToolTip1.SetToolTip(Me.cmdUnlock, "Unlock the selected file.")
		Me.cmdUnlock.UseVisualStyleBackColor = False
		'
		'cmdKill
		'
		Me.cmdKill.BackColor = System.Drawing.SystemColors.Control
		Me.cmdKill.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdKill.Enabled = False
		Me.cmdKill.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdKill.Location = New System.Drawing.Point(368, 160)
		Me.cmdKill.Name = "cmdKill"
		Me.cmdKill.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdKill.Size = New System.Drawing.Size(113, 25)
		Me.cmdKill.TabIndex = 4
		Me.cmdKill.Text = "Disconnect User"
		Me.ToolTip1.SetToolTip(Me.cmdKill, "Disconnect the selected user.")
		Me.cmdKill.UseVisualStyleBackColor = False
		'
		'cmdShut
		'
		Me.cmdShut.BackColor = System.Drawing.SystemColors.Control
		Me.cmdShut.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdShut.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdShut.Location = New System.Drawing.Point(368, 224)
		Me.cmdShut.Name = "cmdShut"
		Me.cmdShut.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdShut.Size = New System.Drawing.Size(113, 25)
		Me.cmdShut.TabIndex = 6
		Me.cmdShut.Text = "Shutdown Server"
		Me.ToolTip1.SetToolTip(Me.cmdShut, "Shutdown the database server.")
		Me.cmdShut.UseVisualStyleBackColor = False
		'
		'cmdRefresh
		'
		Me.cmdRefresh.BackColor = System.Drawing.SystemColors.Control
		Me.cmdRefresh.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdRefresh.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdRefresh.Location = New System.Drawing.Point(368, 56)
		Me.cmdRefresh.Name = "cmdRefresh"
		Me.cmdRefresh.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdRefresh.Size = New System.Drawing.Size(113, 25)
		Me.cmdRefresh.TabIndex = 2
		Me.cmdRefresh.Text = "Refresh List"
		Me.ToolTip1.SetToolTip(Me.cmdRefresh, "Update the list of users and locked files.")
		Me.cmdRefresh.UseVisualStyleBackColor = False
		'
		'lstUserFiles
		'
		Me.lstUserFiles.BackColor = System.Drawing.SystemColors.Window
		Me.lstUserFiles.Cursor = System.Windows.Forms.Cursors.Default
		Me.lstUserFiles.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lstUserFiles.Location = New System.Drawing.Point(24, 48)
		Me.lstUserFiles.Name = "lstUserFiles"
		Me.lstUserFiles.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lstUserFiles.Size = New System.Drawing.Size(305, 212)
		Me.lstUserFiles.TabIndex = 14
		Me.lstUserFiles.TabStop = False
		Me.ToolTip1.SetToolTip(Me.lstUserFiles, "List of users and locked files on the database server.")
		'
		'cmdClose
		'
		Me.cmdClose.BackColor = System.Drawing.SystemColors.Control
		Me.cmdClose.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdClose.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdClose.Location = New System.Drawing.Point(440, 496)
		Me.cmdClose.Name = "cmdClose"
		Me.cmdClose.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdClose.Size = New System.Drawing.Size(81, 25)
		Me.cmdClose.TabIndex = 7
		Me.cmdClose.Text = "Exit"
		Me.cmdClose.UseVisualStyleBackColor = False
		'
		'frmReport
		'
		Me.frmReport.BackColor = System.Drawing.SystemColors.Control
		Me.frmReport.Controls.Add(Me.lstReport)
		Me.frmReport.ForeColor = System.Drawing.SystemColors.ControlText
		Me.frmReport.Location = New System.Drawing.Point(8, 384)
		Me.frmReport.Name = "frmReport"
		Me.frmReport.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.frmReport.Size = New System.Drawing.Size(513, 97)
		Me.frmReport.TabIndex = 12
		Me.frmReport.TabStop = False
		Me.frmReport.Text = "Report"
		'
		'frmConnect
		'
		Me.frmConnect.BackColor = System.Drawing.SystemColors.Control
		Me.frmConnect.Controls.Add(Me.txtDatabase)
		Me.frmConnect.Controls.Add(Me.txtPassword)
		Me.frmConnect.Controls.Add(Me.lblDatabase)
		Me.frmConnect.Controls.Add(Me.lblPassword)
		Me.frmConnect.ForeColor = System.Drawing.SystemColors.ControlText
		Me.frmConnect.Location = New System.Drawing.Point(8, 48)
		Me.frmConnect.Name = "frmConnect"
		Me.frmConnect.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.frmConnect.Size = New System.Drawing.Size(513, 49)
		Me.frmConnect.TabIndex = 9
		Me.frmConnect.TabStop = False
		Me.frmConnect.Text = "Connection Details"
		'
		'lblDatabase
		'
		Me.lblDatabase.BackColor = System.Drawing.SystemColors.Control
		Me.lblDatabase.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblDatabase.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblDatabase.Location = New System.Drawing.Point(24, 20)
		Me.lblDatabase.Name = "lblDatabase"
		Me.lblDatabase.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblDatabase.Size = New System.Drawing.Size(97, 17)
		Me.lblDatabase.TabIndex = 15
		Me.lblDatabase.Text = "Database server:"
		'
		'lblPassword
		'
		Me.lblPassword.BackColor = System.Drawing.SystemColors.Control
		Me.lblPassword.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblPassword.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblPassword.Location = New System.Drawing.Point(296, 20)
		Me.lblPassword.Name = "lblPassword"
		Me.lblPassword.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblPassword.Size = New System.Drawing.Size(81, 17)
		Me.lblPassword.TabIndex = 10
		Me.lblPassword.Text = "Password:"
		'
		'frmControl
		'
		Me.frmControl.BackColor = System.Drawing.SystemColors.Control
		Me.frmControl.Controls.Add(Me.cmdPassword)
		Me.frmControl.Controls.Add(Me.cmdUnlock)
		Me.frmControl.Controls.Add(Me.cmdKill)
		Me.frmControl.Controls.Add(Me.cmdShut)
		Me.frmControl.Controls.Add(Me.cmdRefresh)
		Me.frmControl.Controls.Add(Me.lstUserFiles)
		Me.frmControl.Controls.Add(Me.lblUserList)
		Me.frmControl.ForeColor = System.Drawing.SystemColors.ControlText
		Me.frmControl.Location = New System.Drawing.Point(8, 104)
		Me.frmControl.Name = "frmControl"
		Me.frmControl.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.frmControl.Size = New System.Drawing.Size(513, 273)
		Me.frmControl.TabIndex = 8
		Me.frmControl.TabStop = False
		Me.frmControl.Text = "Administrative Control"
		'
		'lblUserList
		'
		Me.lblUserList.BackColor = System.Drawing.SystemColors.Control
		Me.lblUserList.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblUserList.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblUserList.Location = New System.Drawing.Point(24, 32)
		Me.lblUserList.Name = "lblUserList"
		Me.lblUserList.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblUserList.Size = New System.Drawing.Size(217, 17)
		Me.lblUserList.TabIndex = 11
		Me.lblUserList.Text = "Users and locked files"
		'
		'lblCaption
		'
		Me.lblCaption.BackColor = System.Drawing.SystemColors.Control
		Me.lblCaption.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblCaption.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblCaption.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblCaption.Location = New System.Drawing.Point(16, 8)
		Me.lblCaption.Name = "lblCaption"
		Me.lblCaption.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblCaption.Size = New System.Drawing.Size(329, 25)
		Me.lblCaption.TabIndex = 16
		Me.lblCaption.Text = "DOORS Database Server Administration Tool"
		'
		'frmWanAdmin
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.ClientSize = New System.Drawing.Size(528, 528)
		Me.Controls.Add(Me.cmdClose)
		Me.Controls.Add(Me.frmReport)
		Me.Controls.Add(Me.frmConnect)
		Me.Controls.Add(Me.frmControl)
		Me.Controls.Add(Me.lblCaption)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.Location = New System.Drawing.Point(40, 41)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "frmWanAdmin"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
		Me.Text = "DBSAdmin"
		Me.frmReport.ResumeLayout(False)
		Me.frmConnect.ResumeLayout(False)
		Me.frmConnect.PerformLayout()
		Me.frmControl.ResumeLayout(False)
		Me.ResumeLayout(False)

	End Sub
#End Region 
End Class
