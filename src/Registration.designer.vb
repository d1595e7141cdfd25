Partial Class Registration
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
		Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(Registration))
		Me.Label1 = New System.Windows.Forms.Label
		Me.Label2 = New System.Windows.Forms.Label
		Me.Label3 = New System.Windows.Forms.Label
		Me.ProgressBar1 = New System.Windows.Forms.ProgressBar
		Me.Label4 = New System.Windows.Forms.Label
		Me.Initialized = New System.Windows.Forms.TextBox
		Me.Set_To_Now_Button = New System.Windows.Forms.Button
		Me.Date_Frame1 = New System.Windows.Forms.GroupBox
		Me.Time1 = New System.Windows.Forms.TextBox
		Me.Date1 = New System.Windows.Forms.TextBox
		Me.Date_Frame2 = New System.Windows.Forms.GroupBox
		Me.Date2 = New System.Windows.Forms.TextBox
		Me.N_Days = New System.Windows.Forms.TextBox
		Me.Time2 = New System.Windows.Forms.TextBox
		Me.Result = New System.Windows.Forms.TextBox
		Me.Compute_Button = New System.Windows.Forms.Button
		Me.Date_In_N_Days_Option = New System.Windows.Forms.RadioButton
		Me.Difference_Option = New System.Windows.Forms.RadioButton
		Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
		Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
		Me.btnContinue = New System.Windows.Forms.Button
		Me.btnRegister = New System.Windows.Forms.Button
		Me.btnUpgrade = New System.Windows.Forms.Button
		Me.TextBox1 = New System.Windows.Forms.TextBox
		Me.TextBox2 = New System.Windows.Forms.TextBox
		Me.TextBox3 = New System.Windows.Forms.TextBox
		Me.Button1 = New System.Windows.Forms.Button
		Me.Date_Frame1.SuspendLayout()
		Me.Date_Frame2.SuspendLayout()
		Me.SuspendLayout()
		'
		'Label1
		'
		Me.Label1.Font = New System.Drawing.Font("Tahoma", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label1.Location = New System.Drawing.Point(8, 8)
		Me.Label1.Name = "Label1"
		Me.Label1.Size = New System.Drawing.Size(472, 40)
		Me.Label1.TabIndex = 0
		Me.Label1.Text = "Delete Temp Files 3.7.0 Personal"
		Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'Label2
		'
		Me.Label2.Location = New System.Drawing.Point(8, 48)
		Me.Label2.Name = "Label2"
		Me.Label2.Size = New System.Drawing.Size(472, 24)
		Me.Label2.TabIndex = 1
		Me.Label2.Text = "The personal version lasts only 30 days. After 30 days, you must register."
		Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'Label3
		'
		Me.Label3.Location = New System.Drawing.Point(8, 80)
		Me.Label3.Name = "Label3"
		Me.Label3.Size = New System.Drawing.Size(176, 16)
		Me.Label3.TabIndex = 5
		Me.Label3.Text = "Days remaining in trial period:"
		'
		'ProgressBar1
		'
		Me.ProgressBar1.Location = New System.Drawing.Point(16, 96)
		Me.ProgressBar1.Name = "ProgressBar1"
		Me.ProgressBar1.Size = New System.Drawing.Size(456, 24)
		Me.ProgressBar1.Step = 1
		Me.ProgressBar1.TabIndex = 6
		Me.ProgressBar1.Value = 100
		'
		'Label4
		'
		Me.Label4.Location = New System.Drawing.Point(16, 120)
		Me.Label4.Name = "Label4"
		Me.Label4.Size = New System.Drawing.Size(456, 24)
		Me.Label4.TabIndex = 7
		Me.Label4.Text = "30 Days"
		Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'Initialized
		'
		Me.Initialized.AcceptsReturn = True
		Me.Initialized.AutoSize = False
		Me.Initialized.BackColor = System.Drawing.Color.Red
		Me.Initialized.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Initialized.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Initialized.ForeColor = System.Drawing.Color.White
		Me.Initialized.Location = New System.Drawing.Point(432, 472)
		Me.Initialized.MaxLength = 0
		Me.Initialized.Name = "Initialized"
		Me.Initialized.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Initialized.Size = New System.Drawing.Size(37, 22)
		Me.Initialized.TabIndex = 22
		Me.Initialized.TabStop = False
		Me.Initialized.Text = "No"
		Me.Initialized.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		Me.Initialized.Visible = False
		'
		'Set_To_Now_Button
		'
		Me.Set_To_Now_Button.BackColor = System.Drawing.SystemColors.Control
		Me.Set_To_Now_Button.Cursor = System.Windows.Forms.Cursors.Default
		Me.Set_To_Now_Button.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Set_To_Now_Button.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Set_To_Now_Button.Location = New System.Drawing.Point(0, 384)
		Me.Set_To_Now_Button.Name = "Set_To_Now_Button"
		Me.Set_To_Now_Button.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Set_To_Now_Button.Size = New System.Drawing.Size(64, 22)
		Me.Set_To_Now_Button.TabIndex = 21
		Me.Set_To_Now_Button.TabStop = False
		Me.Set_To_Now_Button.Text = "Set to Now"
		Me.Set_To_Now_Button.Visible = False
		'
		'Date_Frame1
		'
		Me.Date_Frame1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.Date_Frame1.Controls.Add(Me.Time1)
		Me.Date_Frame1.Controls.Add(Me.Date1)
		Me.Date_Frame1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Date_Frame1.ForeColor = System.Drawing.Color.Black
		Me.Date_Frame1.Location = New System.Drawing.Point(0, 344)
		Me.Date_Frame1.Name = "Date_Frame1"
		Me.Date_Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Date_Frame1.Size = New System.Drawing.Size(235, 43)
		Me.Date_Frame1.TabIndex = 20
		Me.Date_Frame1.TabStop = False
		Me.Date_Frame1.Text = "Date and Time 1   (Earlier Date/Time)"
		Me.Date_Frame1.Visible = False
		'
		'Time1
		'
		Me.Time1.AcceptsReturn = True
		Me.Time1.AutoSize = False
		Me.Time1.BackColor = System.Drawing.Color.White
		Me.Time1.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Time1.ForeColor = System.Drawing.Color.Black
		Me.Time1.Location = New System.Drawing.Point(135, 15)
		Me.Time1.MaxLength = 0
		Me.Time1.Name = "Time1"
		Me.Time1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Time1.Size = New System.Drawing.Size(94, 22)
		Me.Time1.TabIndex = 1
		Me.Time1.Text = "00:00:00.0"
		Me.Time1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		'
		'Date1
		'
		Me.Date1.AcceptsReturn = True
		Me.Date1.AutoSize = False
		Me.Date1.BackColor = System.Drawing.Color.White
		Me.Date1.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Date1.ForeColor = System.Drawing.Color.Black
		Me.Date1.Location = New System.Drawing.Point(6, 15)
		Me.Date1.MaxLength = 0
		Me.Date1.Name = "Date1"
		Me.Date1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Date1.Size = New System.Drawing.Size(127, 22)
		Me.Date1.TabIndex = 0
		Me.Date1.Text = "1 Jan 2001"
		Me.Date1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		'
		'Date_Frame2
		'
		Me.Date_Frame2.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.Date_Frame2.Controls.Add(Me.Date2)
		Me.Date_Frame2.Controls.Add(Me.N_Days)
		Me.Date_Frame2.Controls.Add(Me.Time2)
		Me.Date_Frame2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Date_Frame2.ForeColor = System.Drawing.Color.Black
		Me.Date_Frame2.Location = New System.Drawing.Point(240, 344)
		Me.Date_Frame2.Name = "Date_Frame2"
		Me.Date_Frame2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Date_Frame2.Size = New System.Drawing.Size(235, 43)
		Me.Date_Frame2.TabIndex = 19
		Me.Date_Frame2.TabStop = False
		Me.Date_Frame2.Text = "Date and Time 2   (Later Date/Time)"
		Me.Date_Frame2.Visible = False
		'
		'Date2
		'
		Me.Date2.AcceptsReturn = True
		Me.Date2.AutoSize = False
		Me.Date2.BackColor = System.Drawing.Color.White
		Me.Date2.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Date2.ForeColor = System.Drawing.Color.Black
		Me.Date2.Location = New System.Drawing.Point(6, 15)
		Me.Date2.MaxLength = 0
		Me.Date2.Name = "Date2"
		Me.Date2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Date2.Size = New System.Drawing.Size(127, 22)
		Me.Date2.TabIndex = 2
		Me.Date2.Text = "1 Jan 2002"
		Me.Date2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		'
		'N_Days
		'
		Me.N_Days.AcceptsReturn = True
		Me.N_Days.AutoSize = False
		Me.N_Days.BackColor = System.Drawing.Color.White
		Me.N_Days.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.N_Days.ForeColor = System.Drawing.Color.Black
		Me.N_Days.Location = New System.Drawing.Point(6, 15)
		Me.N_Days.MaxLength = 0
		Me.N_Days.Name = "N_Days"
		Me.N_Days.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.N_Days.Size = New System.Drawing.Size(127, 22)
		Me.N_Days.TabIndex = 11
		Me.N_Days.Text = "0"
		Me.N_Days.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		'
		'Time2
		'
		Me.Time2.AcceptsReturn = True
		Me.Time2.AutoSize = False
		Me.Time2.BackColor = System.Drawing.Color.White
		Me.Time2.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Time2.ForeColor = System.Drawing.Color.Black
		Me.Time2.Location = New System.Drawing.Point(135, 15)
		Me.Time2.MaxLength = 0
		Me.Time2.Name = "Time2"
		Me.Time2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Time2.Size = New System.Drawing.Size(94, 22)
		Me.Time2.TabIndex = 3
		Me.Time2.Text = "00:00:00.0"
		Me.Time2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		'
		'Result
		'
		Me.Result.AcceptsReturn = True
		Me.Result.AutoSize = False
		Me.Result.BackColor = System.Drawing.Color.Yellow
		Me.Result.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Result.ForeColor = System.Drawing.Color.Black
		Me.Result.Location = New System.Drawing.Point(0, 408)
		Me.Result.MaxLength = 0
		Me.Result.Multiline = True
		Me.Result.Name = "Result"
		Me.Result.ReadOnly = True
		Me.Result.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Result.Size = New System.Drawing.Size(472, 46)
		Me.Result.TabIndex = 18
		Me.Result.TabStop = False
		Me.Result.Text = ""
		Me.Result.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		Me.Result.Visible = False
		'
		'Compute_Button
		'
		Me.Compute_Button.BackColor = System.Drawing.SystemColors.Control
		Me.Compute_Button.Cursor = System.Windows.Forms.Cursors.Default
		Me.Compute_Button.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Compute_Button.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Compute_Button.Location = New System.Drawing.Point(240, 384)
		Me.Compute_Button.Name = "Compute_Button"
		Me.Compute_Button.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Compute_Button.Size = New System.Drawing.Size(235, 22)
		Me.Compute_Button.TabIndex = 14
		Me.Compute_Button.Text = "Date / Time Difference"
		Me.Compute_Button.Visible = False
		'
		'Date_In_N_Days_Option
		'
		Me.Date_In_N_Days_Option.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.Date_In_N_Days_Option.Cursor = System.Windows.Forms.Cursors.Default
		Me.Date_In_N_Days_Option.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
		Me.Date_In_N_Days_Option.ForeColor = System.Drawing.Color.Black
		Me.Date_In_N_Days_Option.Location = New System.Drawing.Point(208, 312)
		Me.Date_In_N_Days_Option.Name = "Date_In_N_Days_Option"
		Me.Date_In_N_Days_Option.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Date_In_N_Days_Option.Size = New System.Drawing.Size(169, 19)
		Me.Date_In_N_Days_Option.TabIndex = 16
		Me.Date_In_N_Days_Option.TabStop = True
		Me.Date_In_N_Days_Option.Text = " Date N Days in Past or Future "
		Me.Date_In_N_Days_Option.Visible = False
		'
		'Difference_Option
		'
		Me.Difference_Option.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.Difference_Option.Checked = True
		Me.Difference_Option.Cursor = System.Windows.Forms.Cursors.Default
		Me.Difference_Option.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
		Me.Difference_Option.ForeColor = System.Drawing.Color.Black
		Me.Difference_Option.Location = New System.Drawing.Point(8, 312)
		Me.Difference_Option.Name = "Difference_Option"
		Me.Difference_Option.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Difference_Option.Size = New System.Drawing.Size(199, 19)
		Me.Difference_Option.TabIndex = 15
		Me.Difference_Option.TabStop = True
		Me.Difference_Option.Text = " Difference Between Dates / Times "
		Me.Difference_Option.Visible = False
		'
		'Timer1
		'
		Me.Timer1.Enabled = True
		Me.Timer1.Interval = 1
		'
		'btnContinue
		'
		Me.btnContinue.Location = New System.Drawing.Point(16, 152)
		Me.btnContinue.Name = "btnContinue"
		Me.btnContinue.Size = New System.Drawing.Size(112, 40)
		Me.btnContinue.TabIndex = 0
		Me.btnContinue.Text = "Continue Unregistered"
		'
		'btnRegister
		'
		Me.btnRegister.Location = New System.Drawing.Point(176, 152)
		Me.btnRegister.Name = "btnRegister"
		Me.btnRegister.Size = New System.Drawing.Size(112, 40)
		Me.btnRegister.TabIndex = 1
		Me.btnRegister.Text = "Enter Registration Code"
		'
		'btnUpgrade
		'
		Me.btnUpgrade.Location = New System.Drawing.Point(336, 152)
		Me.btnUpgrade.Name = "btnUpgrade"
		Me.btnUpgrade.Size = New System.Drawing.Size(128, 40)
		Me.btnUpgrade.TabIndex = 2
		Me.btnUpgrade.Text = "Register!"
		'
		'TextBox1
		'
		Me.TextBox1.Location = New System.Drawing.Point(40, 208)
		Me.TextBox1.Name = "TextBox1"
		Me.TextBox1.TabIndex = 32
		Me.TextBox1.Text = "TextBox1"
		Me.TextBox1.Visible = False
		'
		'TextBox2
		'
		Me.TextBox2.Location = New System.Drawing.Point(176, 208)
		Me.TextBox2.Name = "TextBox2"
		Me.TextBox2.TabIndex = 33
		Me.TextBox2.Text = "TextBox2"
		Me.TextBox2.Visible = False
		'
		'TextBox3
		'
		Me.TextBox3.Location = New System.Drawing.Point(40, 240)
		Me.TextBox3.Name = "TextBox3"
		Me.TextBox3.TabIndex = 34
		Me.TextBox3.Text = "TextBox3"
		Me.TextBox3.Visible = False
		'
		'Button1
		'
		Me.Button1.Location = New System.Drawing.Point(184, 240)
		Me.Button1.Name = "Button1"
		Me.Button1.TabIndex = 35
		Me.Button1.Text = "Button1"
		Me.Button1.Visible = False
		'
		'Registration
		'
		Me.AutoScaleBaseSize = New System.Drawing.Size(5, 14)
		Me.ClientSize = New System.Drawing.Size(482, 207)
		Me.Controls.Add(Me.Button1)
		Me.Controls.Add(Me.TextBox3)
		Me.Controls.Add(Me.TextBox2)
		Me.Controls.Add(Me.TextBox1)
		Me.Controls.Add(Me.btnUpgrade)
		Me.Controls.Add(Me.btnRegister)
		Me.Controls.Add(Me.btnContinue)
		Me.Controls.Add(Me.Initialized)
		Me.Controls.Add(Me.Result)
		Me.Controls.Add(Me.Difference_Option)
		Me.Controls.Add(Me.Set_To_Now_Button)
		Me.Controls.Add(Me.Date_In_N_Days_Option)
		Me.Controls.Add(Me.Date_Frame1)
		Me.Controls.Add(Me.Date_Frame2)
		Me.Controls.Add(Me.Compute_Button)
		Me.Controls.Add(Me.Label4)
		Me.Controls.Add(Me.ProgressBar1)
		Me.Controls.Add(Me.Label3)
		Me.Controls.Add(Me.Label2)
		Me.Controls.Add(Me.Label1)
		Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "Registration"
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.Text = "Brightpath Software - Delete Temp Files 3.7.0 Personal"
		Me.TopMost = True
		Me.Date_Frame1.ResumeLayout(False)
		Me.Date_Frame2.ResumeLayout(False)
		Me.ResumeLayout(False)

	End Sub
	'Form overrides dispose to clean up the component list.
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

	Friend WithEvents Label1 As System.Windows.Forms.Label
	Friend WithEvents Label2 As System.Windows.Forms.Label
	Friend WithEvents Label3 As System.Windows.Forms.Label
	Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
	Friend WithEvents Label4 As System.Windows.Forms.Label
	Public WithEvents Initialized As System.Windows.Forms.TextBox
	Public WithEvents Set_To_Now_Button As System.Windows.Forms.Button
	Public WithEvents Date_Frame1 As System.Windows.Forms.GroupBox
	Public WithEvents Time1 As System.Windows.Forms.TextBox
	Public WithEvents Date1 As System.Windows.Forms.TextBox
	Public WithEvents Date_Frame2 As System.Windows.Forms.GroupBox
	Public WithEvents Date2 As System.Windows.Forms.TextBox
	Public WithEvents N_Days As System.Windows.Forms.TextBox
	Public WithEvents Time2 As System.Windows.Forms.TextBox
	Public WithEvents Result As System.Windows.Forms.TextBox
	Public WithEvents Compute_Button As System.Windows.Forms.Button
	Public WithEvents Date_In_N_Days_Option As System.Windows.Forms.RadioButton
	Public WithEvents Difference_Option As System.Windows.Forms.RadioButton
	Friend WithEvents Timer1 As System.Windows.Forms.Timer
	Friend WithEvents Timer2 As System.Windows.Forms.Timer
	Friend WithEvents btnContinue As System.Windows.Forms.Button
	Friend WithEvents btnRegister As System.Windows.Forms.Button
	Friend WithEvents btnUpgrade As System.Windows.Forms.Button
	Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
	Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
	Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
	Friend WithEvents Button1 As System.Windows.Forms.Button
#End Region 
End Class
