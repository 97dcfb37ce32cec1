<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmNewPass
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()>
    Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()>
	Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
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
	Public WithEvents cmdCancel As System.Windows.Forms.Button
	Public WithEvents cmdOK As System.Windows.Forms.Button
	Public WithEvents txtConfirmPass As System.Windows.Forms.TextBox
	Public WithEvents txtNewPass As System.Windows.Forms.TextBox
	Public WithEvents Label2 As System.Windows.Forms.Label
	Public WithEvents Label1 As System.Windows.Forms.Label
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()>
	Private Sub InitializeComponent()
		Dim resources As System.Resources.ResourceManager
		resources = New System.Resources.ResourceManager(GetType(frmNewPass))
		Me.components = New System.ComponentModel.Container()
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
		Me.cmdCancel = New System.Windows.Forms.Button()
		Me.cmdOK = New System.Windows.Forms.Button()
		Me.txtConfirmPass = New System.Windows.Forms.TextBox()
		Me.txtNewPass = New System.Windows.Forms.TextBox()
		Me.Label2 = New System.Windows.Forms.Label()
		Me.Label1 = New System.Windows.Forms.Label()
		Me.SuspendLayout()
		Me.ToolTip1.Active = True
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
		Me.Text = "Change Password - DBSAdmin"
		Me.ClientSize = New System.Drawing.Size(300, 130)
		Me.Location = New System.Drawing.Point(3, 22)
		Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Icon = CType(resources.GetObject("frmNewPass.Icon"), System.Drawing.Icon)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.StartPosition = System.Windows.Forms.FormStartPosition.WindowsDefaultLocation
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.ControlBox = True
		Me.Enabled = True
		Me.KeyPreview = False
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.ShowInTaskbar = True
		Me.HelpButton = False
		Me.WindowState = System.Windows.Forms.FormWindowState.Normal
		Me.Name = "frmNewPass"
		Me.cmdCancel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me.CancelButton = Me.cmdCancel
		Me.cmdCancel.Text = "Cancel"
		Me.cmdCancel.Size = New System.Drawing.Size(73, 25)
		Me.cmdCancel.Location = New System.Drawing.Point(208, 88)
		Me.cmdCancel.TabIndex = 5
		Me.cmdCancel.BackColor = System.Drawing.SystemColors.Control
		Me.cmdCancel.CausesValidation = True
		Me.cmdCancel.Enabled = True
		Me.cmdCancel.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdCancel.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdCancel.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdCancel.TabStop = True
		Me.cmdCancel.Name = "cmdCancel"
		Me.cmdOK.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me.cmdOK.Text = "OK"
		Me.AcceptButton = Me.cmdOK
		Me.cmdOK.Size = New System.Drawing.Size(73, 25)
		Me.cmdOK.Location = New System.Drawing.Point(112, 88)
		Me.cmdOK.TabIndex = 4
		Me.ToolTip1.SetToolTip(Me.cmdOK, "Change the password on the database server.  The password is ")
		Me.cmdOK.BackColor = System.Drawing.SystemColors.Control
		Me.cmdOK.CausesValidation = True
		Me.cmdOK.Enabled = True
		Me.cmdOK.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdOK.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdOK.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdOK.TabStop = True
		Me.cmdOK.Name = "cmdOK"
		Me.txtConfirmPass.AutoSize = False
		Me.txtConfirmPass.Size = New System.Drawing.Size(129, 25)
		Me.txtConfirmPass.ImeMode = System.Windows.Forms.ImeMode.Disable
		Me.txtConfirmPass.Location = New System.Drawing.Point(152, 44)
		Me.txtConfirmPass.MaxLength = 8
		Me.txtConfirmPass.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
		Me.txtConfirmPass.TabIndex = 3
		Me.ToolTip1.SetToolTip(Me.txtConfirmPass, "Confirm the new password by re-entering it here.")
		Me.txtConfirmPass.AcceptsReturn = True
		Me.txtConfirmPass.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
		Me.txtConfirmPass.BackColor = System.Drawing.SystemColors.Window
		Me.txtConfirmPass.CausesValidation = True
		Me.txtConfirmPass.Enabled = True
		Me.txtConfirmPass.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtConfirmPass.HideSelection = True
		Me.txtConfirmPass.ReadOnly = False
		Me.txtConfirmPass.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtConfirmPass.MultiLine = False
		Me.txtConfirmPass.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtConfirmPass.ScrollBars = System.Windows.Forms.ScrollBars.None
		Me.txtConfirmPass.TabStop = True
		Me.txtConfirmPass.Visible = True
		Me.txtConfirmPass.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.txtConfirmPass.Name = "txtConfirmPass"
		Me.txtNewPass.AutoSize = False
		Me.txtNewPass.Size = New System.Drawing.Size(129, 25)
		Me.txtNewPass.ImeMode = System.Windows.Forms.ImeMode.Disable
		Me.txtNewPass.Location = New System.Drawing.Point(152, 8)
		Me.txtNewPass.MaxLength = 8
		Me.txtNewPass.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
		Me.txtNewPass.TabIndex = 2
		Me.ToolTip1.SetToolTip(Me.txtNewPass, "Enter the new password for the database server.  This password has a minimum len"& "gth of 1 character and a maximum length of 8 characters.")
		Me.txtNewPass.AcceptsReturn = True
		Me.txtNewPass.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
		Me.txtNewPass.BackColor = System.Drawing.SystemColors.Window
		Me.txtNewPass.CausesValidation = True
		Me.txtNewPass.Enabled = True
		Me.txtNewPass.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtNewPass.HideSelection = True
		Me.txtNewPass.ReadOnly = False
		Me.txtNewPass.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtNewPass.MultiLine = False
		Me.txtNewPass.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtNewPass.ScrollBars = System.Windows.Forms.ScrollBars.None
		Me.txtNewPass.TabStop = True
		Me.txtNewPass.Visible = True
		Me.txtNewPass.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.txtNewPass.Name = "txtNewPass"
		Me.Label2.Text = "Confirm new password:"
		Me.Label2.Size = New System.Drawing.Size(113, 17)
		Me.Label2.Location = New System.Drawing.Point(24, 48)
		Me.Label2.TabIndex = 1
		Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopLeft
		Me.Label2.BackColor = System.Drawing.SystemColors.Control
		Me.Label2.Enabled = True
		Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label2.UseMnemonic = True
		Me.Label2.Visible = True
		Me.Label2.AutoSize = False
		Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Label2.Name = "Label2"
		Me.Label1.Text = "New password:"
		Me.Label1.Size = New System.Drawing.Size(121, 17)
		Me.Label1.Location = New System.Drawing.Point(24, 16)
		Me.Label1.TabIndex = 0
		Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopLeft
		Me.Label1.BackColor = System.Drawing.SystemColors.Control
		Me.Label1.Enabled = True
		Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label1.UseMnemonic = True
		Me.Label1.Visible = True
		Me.Label1.AutoSize = False
		Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Label1.Name = "Label1"
		Me.Controls.Add(cmdCancel)
		Me.Controls.Add(cmdOK)
		Me.Controls.Add(txtConfirmPass)
		Me.Controls.Add(txtNewPass)
		Me.Controls.Add(Label2)
		Me.Controls.Add(Label1)
		Me.ResumeLayout(False)
		Me.PerformLayout()
	End Sub
#End Region 
End Class
