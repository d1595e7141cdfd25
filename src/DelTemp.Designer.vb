Partial Public Class DelTemp
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Friend WithEvents lstRUN2 As System.Windows.Forms.ListBox
    Friend WithEvents lblTotalSpace As System.Windows.Forms.Label
    Friend WithEvents lblUsedSpace As System.Windows.Forms.Label
    Friend WithEvents lblFreeSpace As System.Windows.Forms.Label
    Friend WithEvents lblDirSize As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lblTotSize As System.Windows.Forms.Label
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnDeleteLog As System.Windows.Forms.Button
    Friend WithEvents lbltime As System.Windows.Forms.Label
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents btnPopulate As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents ListBox1 As System.Windows.Forms.ListBox
    Friend WithEvents btnClear As System.Windows.Forms.Button
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents cmbEXECUTE As System.Windows.Forms.ComboBox
    Friend WithEvents btnRefresh As System.Windows.Forms.Button
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Clock As System.Windows.Forms.Timer
    Friend WithEvents CountdownClock As System.Windows.Forms.Timer
    Friend WithEvents lblCountdown As System.Windows.Forms.Label
    Friend WithEvents exitClock As System.Windows.Forms.Timer
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents IconMenu As System.Windows.Forms.ContextMenu
    Friend WithEvents FileMenuExit As System.Windows.Forms.MenuItem
    Friend WithEvents FileMenuDeleteLog As System.Windows.Forms.MenuItem
    Friend WithEvents FileMenuViewLog As System.Windows.Forms.MenuItem
    Friend WithEvents MainMenu1 As System.Windows.Forms.MainMenu
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents FileMenuLogPath As System.Windows.Forms.MenuItem
    Friend WithEvents FileMenuFile As System.Windows.Forms.MenuItem
    Friend WithEvents LstRun As System.Windows.Forms.CheckedListBox
    Friend WithEvents FileMenuEdit As System.Windows.Forms.MenuItem
    Friend WithEvents FileMenuHelp As System.Windows.Forms.MenuItem
    Friend WithEvents FileMenuRegister As System.Windows.Forms.MenuItem
    Friend WithEvents FileMenuAbout As System.Windows.Forms.MenuItem
    Friend WithEvents MenuOpen As System.Windows.Forms.MenuItem
    Friend WithEvents MenuViewLog As System.Windows.Forms.MenuItem
    Friend WithEvents lsttif As System.Windows.Forms.ListBox
    Friend WithEvents MenuDeleteLog As System.Windows.Forms.MenuItem
    Friend WithEvents MenuDeleteAll As System.Windows.Forms.MenuItem
    Friend WithEvents MenuExit As System.Windows.Forms.MenuItem
    Friend WithEvents lblbootmethod As System.Windows.Forms.Label
    ' Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(DelTemp))
        Me.IconMenu = New System.Windows.Forms.ContextMenu
        Me.MenuOpen = New System.Windows.Forms.MenuItem
        Me.MenuExit = New System.Windows.Forms.MenuItem
        Me.MenuDeleteAll = New System.Windows.Forms.MenuItem
        Me.MenuViewLog = New System.Windows.Forms.MenuItem
        Me.FileMenuExit = New System.Windows.Forms.MenuItem
        Me.btnDelete = New System.Windows.Forms.Button
        Me.btnPopulate = New System.Windows.Forms.Button
        Me.lblTotalSpace = New System.Windows.Forms.Label
        Me.lblUsedSpace = New System.Windows.Forms.Label
        Me.lblFreeSpace = New System.Windows.Forms.Label
        Me.lblDirSize = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.lblTotSize = New System.Windows.Forms.Label
        Me.lstRUN2 = New System.Windows.Forms.ListBox
        Me.btnSave = New System.Windows.Forms.Button
        Me.btnDeleteLog = New System.Windows.Forms.Button
        Me.lbltime = New System.Windows.Forms.Label
        Me.Clock = New System.Windows.Forms.Timer(Me.components)
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.MainMenu1 = New System.Windows.Forms.MainMenu
        Me.FileMenuFile = New System.Windows.Forms.MenuItem
        Me.FileMenuDeleteLog = New System.Windows.Forms.MenuItem
        Me.FileMenuEdit = New System.Windows.Forms.MenuItem
        Me.FileMenuViewLog = New System.Windows.Forms.MenuItem
        Me.FileMenuLogPath = New System.Windows.Forms.MenuItem
        Me.FileMenuHelp = New System.Windows.Forms.MenuItem
        Me.FileMenuRegister = New System.Windows.Forms.MenuItem
        Me.FileMenuAbout = New System.Windows.Forms.MenuItem
        Me.ListBox1 = New System.Windows.Forms.ListBox
        Me.btnClear = New System.Windows.Forms.Button
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel
        Me.cmbEXECUTE = New System.Windows.Forms.ComboBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.CountdownClock = New System.Windows.Forms.Timer(Me.components)
        Me.lblCountdown = New System.Windows.Forms.Label
        Me.exitClock = New System.Windows.Forms.Timer(Me.components)
        Me.LstRun = New System.Windows.Forms.CheckedListBox
        Me.btnRefresh = New System.Windows.Forms.Button
        Me.Button1 = New System.Windows.Forms.Button
        Me.Button2 = New System.Windows.Forms.Button
        Me.lblbootmethod = New System.Windows.Forms.Label
        Me.Button3 = New System.Windows.Forms.Button
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.lsttif = New System.Windows.Forms.ListBox
        Me.SuspendLayout()
        '
        'IconMenu
        '
        Me.IconMenu.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuOpen, Me.MenuExit, Me.MenuDeleteAll, Me.MenuViewLog})
        '
        'MenuOpen
        '
        Me.MenuOpen.Index = 0
        Me.MenuOpen.Text = "Open"
        '
        'MenuExit
        '
        Me.MenuExit.Index = 1
        Me.MenuExit.Text = "Exit"
        '
        'MenuDeleteAll
        '
        Me.MenuDeleteAll.Index = 2
        Me.MenuDeleteAll.Text = "Delete All"
        '
        'MenuViewLog
        '
        Me.MenuViewLog.Index = 3
        Me.MenuViewLog.Text = "ViewLog"
        '
        'FileMenuExit
        '
        Me.FileMenuExit.Index = 1
        Me.FileMenuExit.Text = "Exit"
        '
        'btnDelete
        '
        Me.btnDelete.Location = New System.Drawing.Point(8, 120)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(112, 32)
        Me.btnDelete.TabIndex = 3
        Me.btnDelete.Text = "Delete Selected"
        '
        'btnPopulate
        '
        Me.btnPopulate.Location = New System.Drawing.Point(8, 40)
        Me.btnPopulate.Name = "btnPopulate"
        Me.btnPopulate.Size = New System.Drawing.Size(112, 32)
        Me.btnPopulate.TabIndex = 0
        Me.btnPopulate.Text = "Populate List"
        '
        'lblTotalSpace
        '
        Me.lblTotalSpace.Location = New System.Drawing.Point(504, 264)
        Me.lblTotalSpace.Name = "lblTotalSpace"
        Me.lblTotalSpace.Size = New System.Drawing.Size(56, 23)
        Me.lblTotalSpace.TabIndex = 3
        Me.lblTotalSpace.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblUsedSpace
        '
        Me.lblUsedSpace.Location = New System.Drawing.Point(504, 288)
        Me.lblUsedSpace.Name = "lblUsedSpace"
        Me.lblUsedSpace.Size = New System.Drawing.Size(56, 23)
        Me.lblUsedSpace.TabIndex = 4
        Me.lblUsedSpace.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblFreeSpace
        '
        Me.lblFreeSpace.Location = New System.Drawing.Point(504, 312)
        Me.lblFreeSpace.Name = "lblFreeSpace"
        Me.lblFreeSpace.Size = New System.Drawing.Size(56, 23)
        Me.lblFreeSpace.TabIndex = 5
        Me.lblFreeSpace.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblDirSize
        '
        Me.lblDirSize.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblDirSize.Location = New System.Drawing.Point(304, 264)
        Me.lblDirSize.Name = "lblDirSize"
        Me.lblDirSize.Size = New System.Drawing.Size(80, 23)
        Me.lblDirSize.TabIndex = 6
        Me.lblDirSize.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(168, 264)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(128, 23)
        Me.Label1.TabIndex = 7
        Me.Label1.Text = "Selected Directory Size"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(168, 288)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(128, 23)
        Me.Label2.TabIndex = 11
        Me.Label2.Text = "Total Directory Size"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblTotSize
        '
        Me.lblTotSize.Location = New System.Drawing.Point(304, 288)
        Me.lblTotSize.Name = "lblTotSize"
        Me.lblTotSize.Size = New System.Drawing.Size(80, 23)
        Me.lblTotSize.TabIndex = 12
        Me.lblTotSize.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lstRUN2
        '
        Me.lstRUN2.HorizontalScrollbar = True
        Me.lstRUN2.Location = New System.Drawing.Point(128, 40)
        Me.lstRUN2.Name = "lstRUN2"
        Me.lstRUN2.Size = New System.Drawing.Size(552, 199)
        Me.lstRUN2.TabIndex = 13
        '
        'btnSave
        '
        Me.btnSave.Location = New System.Drawing.Point(8, 368)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(112, 32)
        Me.btnSave.TabIndex = 8
        Me.btnSave.Text = "Save Log"
        '
        'btnDeleteLog
        '
        Me.btnDeleteLog.Location = New System.Drawing.Point(8, 416)
        Me.btnDeleteLog.Name = "btnDeleteLog"
        Me.btnDeleteLog.Size = New System.Drawing.Size(112, 32)
        Me.btnDeleteLog.TabIndex = 9
        Me.btnDeleteLog.Text = "DELETE LOG"
        '
        'lbltime
        '
        Me.lbltime.Location = New System.Drawing.Point(16, 8)
        Me.lbltime.Name = "lbltime"
        Me.lbltime.TabIndex = 17
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(424, 264)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(72, 23)
        Me.Label3.TabIndex = 18
        Me.Label3.Text = "Total Space"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(424, 312)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(72, 23)
        Me.Label5.TabIndex = 20
        Me.Label5.Text = "Free Space"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(424, 288)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(72, 23)
        Me.Label4.TabIndex = 21
        Me.Label4.Text = "Used Space"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'MainMenu1
        '
        Me.MainMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.FileMenuFile, Me.FileMenuEdit, Me.FileMenuHelp})
        '
        'FileMenuFile
        '
        Me.FileMenuFile.Index = 0
        Me.FileMenuFile.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.FileMenuDeleteLog, Me.FileMenuExit})
        Me.FileMenuFile.Text = "File"
        '
        'FileMenuDeleteLog
        '
        Me.FileMenuDeleteLog.Index = 0
        Me.FileMenuDeleteLog.Text = "Delete Log"
        '
        'FileMenuEdit
        '
        Me.FileMenuEdit.Index = 1
        Me.FileMenuEdit.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.FileMenuViewLog, Me.FileMenuLogPath})
        Me.FileMenuEdit.Text = "View"
        '
        'FileMenuViewLog
        '
        Me.FileMenuViewLog.Index = 0
        Me.FileMenuViewLog.Text = "Log"
        '
        'FileMenuLogPath
        '
        Me.FileMenuLogPath.Index = 1
        Me.FileMenuLogPath.Text = "Log Path"
        '
        'FileMenuHelp
        '
        Me.FileMenuHelp.Index = 2
        Me.FileMenuHelp.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.FileMenuRegister, Me.FileMenuAbout})
        Me.FileMenuHelp.Text = "Help"
        '
        'FileMenuRegister
        '
        Me.FileMenuRegister.Index = 0
        Me.FileMenuRegister.Text = "Register"
        '
        'FileMenuAbout
        '
        Me.FileMenuAbout.Index = 1
        Me.FileMenuAbout.Text = "About"
        '
        'ListBox1
        '
        Me.ListBox1.HorizontalScrollbar = True
        Me.ListBox1.Location = New System.Drawing.Point(128, 368)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.Size = New System.Drawing.Size(552, 134)
        Me.ListBox1.TabIndex = 22
        '
        'btnClear
        '
        Me.btnClear.Location = New System.Drawing.Point(8, 464)
        Me.btnClear.Name = "btnClear"
        Me.btnClear.Size = New System.Drawing.Size(112, 32)
        Me.btnClear.TabIndex = 10
        Me.btnClear.Text = "Clear"
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(384, 288)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(24, 24)
        Me.Label11.TabIndex = 30
        Me.Label11.Text = "KB"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(384, 264)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(24, 24)
        Me.Label12.TabIndex = 31
        Me.Label12.Text = "KB"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(560, 264)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(24, 24)
        Me.Label13.TabIndex = 32
        Me.Label13.Text = "MB"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(560, 288)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(24, 24)
        Me.Label14.TabIndex = 33
        Me.Label14.Text = "MB"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label15
        '
        Me.Label15.Location = New System.Drawing.Point(560, 312)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(24, 24)
        Me.Label15.TabIndex = 34
        Me.Label15.Text = "MB"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LinkLabel1
        '
        Me.LinkLabel1.ActiveLinkColor = System.Drawing.Color.Black
        Me.LinkLabel1.LinkColor = System.Drawing.Color.Black
        Me.LinkLabel1.Location = New System.Drawing.Point(232, 8)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(232, 24)
        Me.LinkLabel1.TabIndex = 35
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "Questions? Comments? Contact the author!"
        Me.LinkLabel1.VisitedLinkColor = System.Drawing.Color.Black
        '
        'cmbEXECUTE
        '
        Me.cmbEXECUTE.Items.AddRange(New Object() {"Never", "1 minute", "5 minutes", "10 minutes", "30 minutes", "1 hour"})
        Me.cmbEXECUTE.Location = New System.Drawing.Point(8, 288)
        Me.cmbEXECUTE.Name = "cmbEXECUTE"
        Me.cmbEXECUTE.Size = New System.Drawing.Size(112, 21)
        Me.cmbEXECUTE.TabIndex = 6
        Me.cmbEXECUTE.Text = "Never"
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(8, 264)
        Me.Label6.Name = "Label6"
        Me.Label6.TabIndex = 37
        Me.Label6.Text = "Run every:"
        '
        'lblCountdown
        '
        Me.lblCountdown.Location = New System.Drawing.Point(8, 312)
        Me.lblCountdown.Name = "lblCountdown"
        Me.lblCountdown.Size = New System.Drawing.Size(64, 23)
        Me.lblCountdown.TabIndex = 38
        Me.lblCountdown.Text = "Not running"
        Me.lblCountdown.Visible = False
        '
        'LstRun
        '
        Me.LstRun.CheckOnClick = True
        Me.LstRun.Location = New System.Drawing.Point(128, 40)
        Me.LstRun.Name = "LstRun"
        Me.LstRun.Size = New System.Drawing.Size(552, 199)
        Me.LstRun.TabIndex = 5
        Me.LstRun.ThreeDCheckBoxes = True
        '
        'btnRefresh
        '
        Me.btnRefresh.Location = New System.Drawing.Point(168, 320)
        Me.btnRefresh.Name = "btnRefresh"
        Me.btnRefresh.Size = New System.Drawing.Size(96, 32)
        Me.btnRefresh.TabIndex = 7
        Me.btnRefresh.Text = "Refresh Sizes"
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(8, 80)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(56, 32)
        Me.Button1.TabIndex = 1
        Me.Button1.Text = "Check All"
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(64, 80)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(56, 32)
        Me.Button2.TabIndex = 2
        Me.Button2.Text = "Uncheck All"
        '
        'lblbootmethod
        '
        Me.lblbootmethod.Location = New System.Drawing.Point(504, 8)
        Me.lblbootmethod.Name = "lblbootmethod"
        Me.lblbootmethod.Size = New System.Drawing.Size(160, 24)
        Me.lblbootmethod.TabIndex = 43
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(8, 160)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(112, 32)
        Me.Button3.TabIndex = 4
        Me.Button3.Text = "Startup Cleaner"
        '
        'lsttif
        '
        Me.lsttif.Location = New System.Drawing.Point(0, 208)
        Me.lsttif.Name = "lsttif"
        Me.lsttif.Size = New System.Drawing.Size(16, 17)
        Me.lsttif.TabIndex = 44
        Me.lsttif.Visible = False
        '
        'DelTemp
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(682, 507)
        Me.Controls.Add(Me.lsttif)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.lblbootmethod)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.btnRefresh)
        Me.Controls.Add(Me.LstRun)
        Me.Controls.Add(Me.lblCountdown)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.cmbEXECUTE)
        Me.Controls.Add(Me.LinkLabel1)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.btnClear)
        Me.Controls.Add(Me.ListBox1)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.lbltime)
        Me.Controls.Add(Me.btnDeleteLog)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.lstRUN2)
        Me.Controls.Add(Me.lblTotSize)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lblDirSize)
        Me.Controls.Add(Me.lblFreeSpace)
        Me.Controls.Add(Me.lblUsedSpace)
        Me.Controls.Add(Me.lblTotalSpace)
        Me.Controls.Add(Me.btnPopulate)
        Me.Controls.Add(Me.btnDelete)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Menu = Me.MainMenu1
        Me.Name = "DelTemp"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.ResumeLayout(False)

    End Sub
End Class
