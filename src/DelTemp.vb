' Finds temp-style folders on drive C:, shows their sizes, and deletes the ones the user checks,
' logging every step as a line in ListBox1. Load runs populate to fill LstRun with matching folder
' paths, then loadTotal and loadSelected size them with DirSize. btnDelete_Click is reached from
' the button, the countdown timer and the tray menu. It measures the total size, calls deleteme,
' which sends each checked path to RecursiveDeleteDirectory, measures again, and calls results to
' print the counters and reset them. The counters are instance fields shared by the delete
' routines and results. saveLog appends ListBox1 to the log file from exits, onExit and
' btnSave_Click.
Imports System.IO

Partial Public Class DelTemp

    ''' <summary>
    ''' Shared slot that DefInstance fills on demand and hands back on later reads.
    ''' </summary>
    Private Shared m_vb6FormDefInstance As DelTemp
    ''' <summary>
    ''' Set to True only while DefInstance is constructing a replacement form.
    ''' </summary>
    Private Shared m_InitializingDefInstance As Boolean

    ''' <summary>
    ''' SHEmptyRecycleBin flag that suppresses the progress dialog while the bin is emptied.
    ''' </summary>
    Const SHERB_NOPROGRESSUI As Short = &H1

    ''' <summary>
    ''' Special-folder id that GetTempIFiles resolves to a path; it is set to InternetCache on every
    ''' call.
    ''' </summary>
    Dim BaseDir As System.Environment.SpecialFolder
    ''' <summary>
    ''' ANSI entry point; the caller passes the form's window handle narrowed to 32 bits as hWnd.
    ''' </summary>
    Private Declare Function SHEmptyRecycleBin Lib "shell32.dll" Alias "SHEmptyRecycleBinA" (ByVal hWnd As Integer, ByVal pszRootPath As String, ByVal dwFlags As Integer) As Integer
    ''' <summary>
    ''' The ANSI entry point is used, so the drive name is passed as an ANSI string; the three ByRef
    ''' Long arguments receive 64-bit byte counts, and the result is a 32-bit BOOL.
    ''' </summary>
    Private Declare Function GetDiskFreeSpaceEx Lib "kernel32" Alias "GetDiskFreeSpaceExA" (ByVal lpDirectoryName As String, ByRef lpFreeBytesAvailableToCaller As Long, ByRef lpTotalNumberOfBytes As Long, ByRef lpTotalNumberOfFreeBytes As Long) As Integer

    ''' <summary>
    ''' Created at the end of Load and kept hidden until the form is minimized; MenuOpen_Click hides
    ''' it again.
    ''' </summary>
    Public WithEvents TrayIcon As System.Windows.Forms.NotifyIcon

    ''' <summary>
    ''' Load shows the form only when this is True; otherwise the scan still runs and the form is
    ''' closed without appearing.
    ''' </summary>
    Public Shared trigger As Boolean = False
    ''' <summary>
    ''' Text printed on the Recycle Bin line of the summary; it starts as SKIPPED and is restored to
    ''' it after each summary.
    ''' </summary>
    Dim recycle As String = "SKIPPED"
    ''' <summary>
    ''' Log file beside the executable; saveLog appends to it, while btnSave_Click and delete_log
    ''' remove it.
    ''' </summary>
    Public Shared logpath As String = Path.Combine(Application.StartupPath, "DeleteTempFiles.log")
    ''' <summary>
    ''' Shared switch: False brings reminder dialogs and a timed exit, True saves the log on exit
    ''' and relabels the register menu item.
    ''' </summary>
    Public Shared registered As Boolean
    ''' <summary>
    ''' Per-run counters; deleteme and RecursiveDeleteDirectory add to them during one delete run,
    ''' and results prints and zeroes them.
    ''' </summary>
    Dim deletedFiles As Integer = 0
    Dim deletedFolders As Integer = 0
    Dim ErrorFiles As Integer = 0
    Dim ErrorDirs As Integer = 0
    Dim username As String = "Example Software's Delete Temp Files 3.7.0 Personal"
    ''' <summary>
    ''' oldspace and newspace hold the lblTotSize KB figures before and after a run, and calcspace
    ''' is their difference.
    ''' </summary>
    Dim oldspace As Integer = 0
    Dim newspace As Integer = 0
    Dim calcspace As Integer = 0
    ''' <summary>
    ''' Chosen auto-delete interval in seconds, 0 when off; kaboom counts down from it by 0.1 on
    ''' each CountdownClock tick.
    ''' </summary>
    Dim globalcountdown As Integer = 0
    Dim kaboom As Decimal = 0
    ''' <summary>
    ''' True while the form is on the taskbar, so a minimize moves it to the tray only once until it
    ''' is restored.
    ''' </summary>
    Dim Shown As Boolean
    ''' <summary>
    ''' Set by setBootMethod; results compares it with the exact text Normal.
    ''' </summary>
    Dim bootmethod As String
    ''' <summary>
    ''' A single reminder form, reused for every modal nag in this class.
    ''' </summary>
    Dim annoy As New reminder
    ''' <summary>
    ''' Seconds left on the exit countdown driven by Timer1; exits sets it back to 10 before
    ''' starting the timer.
    ''' </summary>
    Dim endtime As Decimal = 10

    ''' <summary>
    ''' Entry point; WinForms needs the single-threaded apartment, and Run returns when this form
    ''' closes.
    ''' </summary>
    <STAThread()> Public Shared Sub Main()
        Application.Run(New DelTemp)
    End Sub
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub
    Public Shared Property DefInstance() As DelTemp
        Get
            ' Builds a new form when none is stored or the stored one has been disposed.
            If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
                m_InitializingDefInstance = True
                m_vb6FormDefInstance = New DelTemp
                m_InitializingDefInstance = False
            End If
            Return m_vb6FormDefInstance
        End Get
        Set(ByVal Value As DelTemp)
            m_vb6FormDefInstance = Value
        End Set
    End Property
    ''' <summary>
    ''' Load runs its steps in a fixed order, updating the splash between each. populate must come
    ''' before loadTotal because loadTotal sizes the paths populate put in LstRun. The form stays
    ''' hidden throughout. The tray icon is built only after the show-or-close choice, and
    ''' SizeChanged depends on it existing once Shown is True.
    ''' </summary>
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Hide()
        Dim IntroSplash As New Splash
        Me.Text = username
        IntroSplash.Show()
        IntroSplash.updateinfo("Starting time...")
        IntroSplash.Refresh()
        Clock.Start()
        IntroSplash.updateinfo("Populating data...")
        IntroSplash.Refresh()
        populate()
        IntroSplash.updateinfo("Calculating directory space...")
        IntroSplash.Refresh()
        loadTotal()
        IntroSplash.updateinfo("Initializing indecies...")
        IntroSplash.Refresh()
        LstRun.SelectedItem = 0
        IntroSplash.updateinfo("Checking boot method...")
        IntroSplash.Refresh()
        setBootMethod()
        IntroSplash.updateinfo("Calculating harddrive disk space...")
        IntroSplash.Refresh()
        calculateHDD()
        IntroSplash.updateinfo("Loading interface...")
        IntroSplash.Refresh()
        IntroSplash.Close()
        If trigger = True Then
            Me.Show()
        Else
            ' With trigger False the form closes right after the scan without ever being
            ' displayed.
            Me.Close()
        End If

        ' The icon shares the form's icon and context menu but stays invisible until
        ' Form1_SizeChanged sees a minimize.
        TrayIcon = New NotifyIcon
        Shown = True

        With TrayIcon
            .Visible = False
            .Icon = Me.Icon
            .Text = "Delete Temp Files 3.7.0 Personal"
            .ContextMenu = IconMenu
        End With

        ' Registered copies relabel this menu item; FileMenuRegister_Click then opens the web site
        ' instead of the upgrade dialog.
        If registered = True Then
            FileMenuRegister.Text = "Visit us"
        End If
    End Sub
    ''' <summary>
    ''' Refreshes the clock label; its text also serves as the timestamp on log lines written by
    ''' populate, btnDelete_Click and results.
    ''' </summary>
    Private Sub Clock_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Clock.Tick
        lbltime.Text = "Time: " & Format(TimeOfDay, "Long Time")
    End Sub
    ''' <summary>
    ''' Each tick takes 0.1 from kaboom, and a delete run starts when kaboom reaches exactly 0,
    ''' after which the count reloads. Decimal keeps the 0.1 steps exact: for 1 minute, 60 reaches 0
    ''' after 600 ticks with no rounding drift.
    ''' </summary>
    Private Sub CountdownClock_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CountdownClock.Tick
        If kaboom > globalcountdown Then
            btnDelete_Click(sender, e)
        End If
        kaboom -= 0.1
        ' Shown in whole seconds; Decimal.Round with no mode rounds halves to even, so 59.5 shows
        ' 60 but 58.5 shows 58.
        lblCountdown.Text = Decimal.Round(kaboom, 0)

        If kaboom = 0 Then
            btnDelete_Click(sender, e)
            kaboom = globalcountdown
        End If
    End Sub
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' Started by exits for an unregistered copy: the program ends with the exit screen's
        ' countdown, 100 ticks of the default 100 ms.
        endtime -= 0.1
        If endtime = 0 Then End
    End Sub
    ''' <summary>
    ''' Deletes only after a Yes; File.Delete does not throw for a missing file, so the success
    ''' message also appears when no log existed.
    ''' </summary>
    Private Sub delete_log()
        Dim choice As DialogResult
        choice = MessageBox.Show("Are you sure you want to delete the log?", "Confirmation required!", MessageBoxButtons.YesNo, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
        If choice = System.Windows.Forms.DialogResult.Yes Then
            Try
                File.Delete(logpath)
                MessageBox.Show("Log file deleted successfully!", "Success!", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Catch err As Exception
                MessageBox.Show("Cannot delete log file!", "Error deleting log file!", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Fills the free, total and used labels for C: in megabytes; used is computed by parsing the
    ''' other two labels back from their text.
    ''' </summary>
    Private Sub calculateHDD()
        lblFreeSpace.Text = GetFreeSpace("C:")
        lblTotalSpace.Text = GetTotalSpace("C:")
        lblUsedSpace.Text = CInt(lblTotalSpace.Text) - CInt(lblFreeSpace.Text)
    End Sub
    ''' <summary>
    ''' Reports lpTotalNumberOfFreeBytes, the whole volume's free space rather than the per-caller
    ''' figure. A zero BOOL result throws, and neither Load nor btnPopulate_Click catches it.
    ''' </summary>
    Private Function GetFreeSpace(ByVal Drive As String) As Long
        Dim RetVal As Long
        Dim FreeBytesToCaller As Long, TotalBytes As Long, FreeBytes As Long
        RetVal = GetDiskFreeSpaceEx(Drive, FreeBytesToCaller, TotalBytes, FreeBytes)
        If RetVal > 0 Then
            Return BytesToMegabytes(FreeBytes)
        Else
            Throw New Exception("Invalid or unreadable drive")
        End If
    End Function
    ''' <summary>
    ''' Makes the same API call as GetFreeSpace but returns the volume's total size in megabytes as
    ''' a string.
    ''' </summary>
    Private Function GetTotalSpace(ByVal Drive As String) As String
        Dim RetVal As Long
        Dim FreeBytesToCaller As Long, TotalBytes As Long, FreeBytes As Long
        RetVal = GetDiskFreeSpaceEx(Drive, FreeBytesToCaller, TotalBytes, FreeBytes)
        If RetVal > 0 Then
            Return CStr(BytesToMegabytes(TotalBytes))
        Else
            Throw New Exception("Invalid or unreadable drive")
        End If
    End Function
    ''' <summary>
    ''' Divides by 1024 twice, so 5,368,709,120 bytes gives 5120. Format then produces the text
    ''' 5,120.00, which the Long return type turns back into a whole number, rounding any fractional
    ''' megabytes.
    ''' </summary>
    Private Function BytesToMegabytes(ByVal Bytes As Long) As Long
        Dim FinalValue As Double
        FinalValue = Bytes / 1024 / 1024
        Return Format(FinalValue, "###,###,##0.00")
    End Function
    ''' <summary>
    ''' Clears both lists, then scans two roots: the top-level folders of C:\ and every folder
    ''' directly under C:\Documents and Settings.
    ''' </summary>
    Private Sub populate()
        clearLists()
        ListBox1.Items.Add(lbltime.Text & " Populating list...")
        populate("C:\", "*", False)
        populate("C:\Documents and Settings\", "*", False)
    End Sub
    ''' <summary>
    ''' Searches mainpath for subfolders matching the pattern in folder. Each match whose
    ''' lower-cased name is in the fixed list is added to LstRun, and the method then recurses into
    ''' any known-named children. For example, profile X with Local Settings\Temp gives populate(X,
    ''' Local Settings, False), which lists nothing. That call then gives populate(X\Local Settings,
    ''' Temp, True), which adds X\Local Settings\Temp.
    ''' </summary>
    Private Sub populate(ByVal mainpath As String, ByVal folder As String, ByVal deleteAllInDir As Boolean)
        Dim mid As String
        ' Only the full path is kept, in mid, so that every catch clause below can name the folder
        ' that failed.
        Dim LFD As New DirectoryInfo(mainpath) 'LFD stands for large file delete
        mid = LFD.FullName
        Try
            Dim d As DirectoryInfo
            Dim temp As String

            Dim diar1 As DirectoryInfo() = LFD.GetDirectories(folder)
            For Each d In diar1
                temp = d.Name.ToLower
                ' The lower-cased name makes the list match regardless of how the folder's name is
                ' cased on disk.
                If temp = "history" Then
                    LstRun.Items.Add(d.FullName)
                ElseIf temp = "local settings" Then
                    ' Every recursive call for Local Settings passes False, so that folder is
                    ' never listed itself; only the matching folders inside it are.
                    If deleteAllInDir = True Then
                        LstRun.Items.Add(d.FullName)
                    End If
                ElseIf temp = "recent" Then
                    LstRun.Items.Add(d.FullName)
                ElseIf temp = "temp" Then
                    LstRun.Items.Add(d.FullName)
                ElseIf temp = "temporary internet files" Then
                    LstRun.Items.Add(d.FullName)
                ElseIf temp = "prefetch" Then
                    LstRun.Items.Add(d.FullName)
                ElseIf temp = "recycler" Then
                    LstRun.Items.Add(d.FullName)
                ElseIf temp = "system volume information" Then
                    LstRun.Items.Add(d.FullName)
                ElseIf temp = "cookies" Then
                    LstRun.Items.Add(d.FullName)
                End If
                ' These probes start a new search of d for that single name, so nesting depth
                ' follows the folder layout rather than a fixed limit.
                If System.IO.Directory.Exists(Path.Combine(d.FullName, "Cookies")) Then
                    populate(d.FullName, "Cookies", True)
                End If
                If System.IO.Directory.Exists(Path.Combine(d.FullName, "History")) Then
                    populate(d.FullName, "History", True)
                End If
                If System.IO.Directory.Exists(Path.Combine(d.FullName, "Local Settings")) Then
                    populate(d.FullName, "Local Settings", False)
                End If
                If System.IO.Directory.Exists(Path.Combine(d.FullName, "Recent")) Then
                    populate(d.FullName, "Recent", True)
                End If
                If System.IO.Directory.Exists(Path.Combine(d.FullName, "Temp")) Then
                    populate(d.FullName, "Temp", True)
                End If
                If System.IO.Directory.Exists(Path.Combine(d.FullName, "Temporary Internet Files")) Then
                    populate(d.FullName, "Temporary Internet Files", True)
                End If
                If System.IO.Directory.Exists(Path.Combine(d.FullName, "Prefetch")) Then
                    populate(d.FullName, "Prefetch", True)
                End If
                If System.IO.Directory.Exists(Path.Combine(d.FullName, "Recycler")) Then
                    populate(d.FullName, "Recycler", True)
                End If
                If System.IO.Directory.Exists(Path.Combine(d.FullName, "System Volume Information")) Then
                    populate(d.FullName, "System Volume Information", True)
                End If

            Next
            ' Runs after each successful scan and fires SelectedIndexChanged, so loadSelected
            ' sizes the first item. With LstRun still empty it throws ArgumentOutOfRangeException,
            ' which the ArgumentException clause absorbs without a log line.
            LstRun.SelectedIndex = 0
        Catch err As System.UnauthorizedAccessException
            ListBox1.Items.Add("*Unauthorized access to populate list: " & mid)
        Catch err As System.ArgumentNullException
            ListBox1.Items.Add("*Null Exception to populate list: " & mid)
        Catch err As System.IO.DirectoryNotFoundException
            ListBox1.Items.Add("*Directory does not exist to populate list: " & mid)
        Catch err As System.IO.FileNotFoundException
            ListBox1.Items.Add("*File does not exist to populate list (shouldn't get this): " & mid)
        Catch err As System.NullReferenceException
            ListBox1.Items.Add("*Null reference to populate list: " & mid)
        Catch err As System.OutOfMemoryException
            MessageBox.Show("System is out of memory! Please free unused memory and try again", "Out of Memory", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            ListBox1.Items.Add("*Out of Memory to populate list...exiting")
            Me.Close()
        Catch err As System.IO.PathTooLongException
            ListBox1.Items.Add("*Path name is too long to populate list: " & mid)
        Catch err As System.PlatformNotSupportedException
            MessageBox.Show("Invalid Platform! This program is designed for Windows XP SP2 or greater! Please upgrade.", "Total noob!", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            ListBox1.Items.Add("*Invalid platform to populate list... exiting")
            Me.Close()
        Catch err As System.Data.ReadOnlyException
            ListBox1.Items.Add("*Read-only (shouldn't get this): " & mid)
        Catch err As System.StackOverflowException
            MessageBox.Show("Stack Overflow! The pending processed have overwhelmed your system.", "PWNT!", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            ListBox1.Items.Add("*Stack overflow error populating list. exiting")
            Me.Close()
        Catch err As System.IO.IOException
            ListBox1.Items.Add("*File in use while populating list: " & mid)
        Catch err As System.AppDomainUnloadedException
            ListBox1.Items.Add("*Unable to populate the following:" & mid)
        Catch err As System.ApplicationException
            ListBox1.Items.Add("*Unable to populate the following:" & mid)
        Catch err As System.ArgumentException
        Catch err As System.ArgumentOutOfRangeException
            ListBox1.Items.Add("*Unable to populate the following:" & mid)
        Catch err As System.ArithmeticException
            ListBox1.Items.Add("*Unable to populate the following:" & mid)
        Catch err As System.ArrayTypeMismatchException
            ListBox1.Items.Add("*Unable to populate the following:" & mid)
        Catch err As System.BadImageFormatException
            ListBox1.Items.Add("*Unable to populate the following:" & mid)
        Catch err As System.CannotUnloadAppDomainException
            ListBox1.Items.Add("*Unable to populate the following:" & mid)
        Catch err As System.Data.ConstraintException
            ListBox1.Items.Add("*Unable to populate the following:" & mid)
        Catch err As System.ContextMarshalException
            ListBox1.Items.Add("*Unable to populate the following:" & mid)
        Catch err As System.Security.Cryptography.CryptographicException
            ListBox1.Items.Add("*Unable to populate the following:" & mid)
        Catch err As System.Security.Cryptography.CryptographicUnexpectedOperationException
            ListBox1.Items.Add("*Unable to populate the following:" & mid)
        Catch err As System.Data.DataException
            ListBox1.Items.Add("*Unable to populate the following:" & mid)
        Catch err As System.DivideByZeroException
            ListBox1.Items.Add("*Unable to populate the following:" & mid)
        Catch err As System.DuplicateWaitObjectException
            ListBox1.Items.Add("*Unable to populate the following:" & mid)
        Catch err As System.Data.DuplicateNameException
            ListBox1.Items.Add("*Unable to populate the following:" & mid)
        Catch err As System.IO.EndOfStreamException
            ListBox1.Items.Add("*Unable to populate the following:" & mid)
        Catch err As System.EntryPointNotFoundException
            ListBox1.Items.Add("*Unable to populate the following:" & mid)
        Catch err As System.Data.EvaluateException
            ListBox1.Items.Add("*Unable to populate the following:" & mid)
        Catch err As System.IO.FileLoadException
            ListBox1.Items.Add("*Unable to populate the following:" & mid)
        End Try
    End Sub
    ''' <summary>
    ''' Recursively totals file lengths in bytes. A failure ends this directory's loops, logs it,
    ''' and returns what was summed so far. Because each child catches its own errors, a locked
    ''' subfolder contributes 0 and its siblings are still counted. For example, files of 100 and
    ''' 200 bytes plus a readable child holding 50 give 350.
    ''' </summary>
    Private Function DirSize(ByVal D As DirectoryInfo) As Long
        Dim Size As Long = 0
        Dim fi As FileInfo
        Dim di As DirectoryInfo
        Dim errfile As String
        ' For a DirectoryInfo built from a path, ToString returns that path as given, which is the
        ' text used in the messages below.
        errfile = D.ToString
        Try
            For Each fi In D.GetFiles
                Size += fi.Length
            Next
            For Each di In D.GetDirectories
                Size += DirSize(di)
            Next
        Catch err As System.UnauthorizedAccessException
            ListBox1.Items.Add("*Unauthorized access to read size: " & errfile)
        Catch err As System.ArgumentNullException
            ListBox1.Items.Add("*Null Exception to read size: " & errfile)
        Catch err As System.IO.DirectoryNotFoundException
            ListBox1.Items.Add("*Directory does not exist to read size: " & errfile)
        Catch err As System.IO.FileNotFoundException
            ListBox1.Items.Add("*File does not exist to read size: " & errfile)
        Catch err As System.NullReferenceException
            ListBox1.Items.Add("*Null error reading size: " & errfile)
        Catch err As System.OutOfMemoryException
            MessageBox.Show("System is out of memory to read size! Please free unused memory and try again", "Out of Memory", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            ListBox1.Items.Add("*Out of Memory to read size...exiting")
            Me.Close()
        Catch err As System.IO.PathTooLongException
            ListBox1.Items.Add("*Path name is too long to read size: " & errfile)
        Catch err As System.PlatformNotSupportedException
            MessageBox.Show("Invalid Platform! This program is designed for Windows XP SP2 or greater! Please upgrade.", "Total noob!", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            ListBox1.Items.Add("*Invalid platform to read size... exiting")
            Me.Close()
        Catch err As System.Data.ReadOnlyException
            ListBox1.Items.Add("*Read-only (shouldn't happen): " & errfile)
        Catch err As System.StackOverflowException
            MessageBox.Show("Stack Overflow! The pending processed have overwhelmed your system.", "PWNT!", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            ListBox1.Items.Add("*Cannot read size! Stack overflow error. exiting")
            Me.Close()
        Catch err As System.IO.IOException
            ListBox1.Items.Add("*File in use to read size: " & errfile)
        End Try
        Return Size
    End Function
    ''' <summary>
    ''' Works depth-first: each subfolder is emptied by the recursive call and then removed when
    ''' AbDeleteFolders is set, and files in this folder are deleted last. The folder named by
    ''' AsDirectoryName is never removed here; only its contents are. deleteme passes True for both
    ''' flags.
    ''' </summary>
    Private Sub RecursiveDeleteDirectory(ByVal AsDirectoryName As String, ByVal AbDeleteSubDirectories As Boolean, ByVal AbDeleteFolders As Boolean)
        ' This method flushes out all empty folders that get created
        Dim lsAbsoluteFileName As String
        Dim lsFileName As String
        Dim ldiInfo As New DirectoryInfo(AsDirectoryName)
        Dim odir As DirectoryInfo
        ' Holds the subfolder being processed, for messages; it stays Nothing until the first
        ' iteration.
        Dim errfolder As String
        If AbDeleteSubDirectories Then
            If System.IO.Directory.Exists(AsDirectoryName) Then
                Try
                    ' One Try covers the whole loop, so the first error skips the remaining
                    ' subfolders here, though this folder's files are still attempted below.
                    For Each odir In ldiInfo.GetDirectories("*")
                        errfolder = odir.FullName
                        RecursiveDeleteDirectory(odir.FullName, AbDeleteSubDirectories, AbDeleteFolders)
                        If AbDeleteFolders = True Then
                            ' InStr uses the default binary comparison, so only a path holding
                            ' upper-case RECYCLER triggers SHEmptyRecycleBin. recycle stays
                            ' EMPTIED until results reports it.
                            If InStr(odir.FullName, "RECYCLER") <> 0 Then
                                SHEmptyRecycleBin(Me.Handle.ToInt32(), "", SHERB_NOPROGRESSUI)
                                recycle = "EMPTIED"
                            End If
                            ' Non-recursive Directory.Delete raises IOException when anything is
                            ' left inside, which the Directory in use clause reports.
                            System.IO.Directory.Delete(errfolder)
                            ListBox1.Items.Add("Deleted Directory: " & errfolder)
                            deletedFolders += 1
                        End If
                    Next
                Catch err As System.UnauthorizedAccessException
                    ' In VB, Nothing equals an empty string, so an access error from
                    ' GetDirectories before any subfolder is reached is neither logged nor
                    ' counted.
                    If errfolder <> "" Then
                        ListBox1.Items.Add("*Unauthorized access to directory: " & errfolder)
                        ErrorDirs += 1
                    End If
                Catch err As System.ArgumentNullException
                Catch err As System.IO.DirectoryNotFoundException
                    ListBox1.Items.Add("*Directory does not exist: " & errfolder)
                    ErrorDirs += 1
                Catch err As System.NullReferenceException
                    ListBox1.Items.Add("*Null directory: " & errfolder)
                    ErrorDirs += 1
                Catch err As System.OutOfMemoryException
                    MessageBox.Show("System is out of memory! Please free unused memory and try again", "Out of Memory", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    ListBox1.Items.Add("*Out of Memory...exiting")
                    ErrorDirs += 1
                    Me.Close()
                Catch err As System.IO.PathTooLongException
                    ListBox1.Items.Add("*Directory path name is too long: " & errfolder)
                    ErrorDirs += 1
                Catch err As System.PlatformNotSupportedException
                    MessageBox.Show("Invalid Platform! This program is designed for Windows XP SP2 or greater! Please upgrade.", "Total noob!", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    ListBox1.Items.Add("*Invalid platform for directory... exiting")
                    ErrorDirs += 1
                    Me.Close()
                Catch err As System.Data.ReadOnlyException
                    ListBox1.Items.Add("*Read-only directory: " & errfolder)
                    ErrorDirs += 1
                Catch err As System.StackOverflowException
                    MessageBox.Show("Stack Overflow! The pending processed have overwhelmed your system.", "PWNT!", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    ListBox1.Items.Add("*Stack overflow error. exiting")
                    ErrorDirs += 1
                    Me.Close()
                Catch err As System.IO.IOException
                    ListBox1.Items.Add("*Directory in use: " & errfolder)
                    ErrorDirs += 1
                End Try
            End If
        End If
        ' Delete files
        If System.IO.Directory.Exists(AsDirectoryName) Then
            Try
                ' GetFiles returns full paths, so each entry can be deleted directly. One Try
                ' covers the loop, so the first failing file stops deletion of the rest in this
                ' folder and counts as one error.
                For Each lsFileName In System.IO.Directory.GetFiles(AsDirectoryName)
                    lsAbsoluteFileName = lsFileName
                    Trim(lsAbsoluteFileName)
                    System.IO.File.Delete(lsAbsoluteFileName)
                    ListBox1.Items.Add("Deleted file: " & lsAbsoluteFileName)
                    deletedFiles += 1
                Next
            Catch err As System.UnauthorizedAccessException
                ' The same Nothing rule applies here: an access error from GetFiles itself goes
                ' unlogged and uncounted.
                If lsFileName <> "" Then
                    ListBox1.Items.Add("*Unauthorized access to file: " & lsFileName)
                    ErrorFiles += 1
                End If
            Catch err As System.ArgumentNullException
            Catch err As System.IO.FileNotFoundException
                ListBox1.Items.Add("*File does not exist: " & lsFileName)
                ErrorFiles += 1
            Catch err As System.NullReferenceException
                ListBox1.Items.Add("*Null file: " & lsFileName)
                ErrorFiles += 1
            Catch err As System.OutOfMemoryException
                MessageBox.Show("System is out of memory! Please free unused memory and try again", "Out of Memory", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                ListBox1.Items.Add("*Out of Memory...exiting")
                ErrorFiles += 1
                Me.Close()
            Catch err As System.IO.PathTooLongException
                ListBox1.Items.Add("*File path name is too long: " & lsFileName)
                ErrorFiles += 1
            Catch err As System.PlatformNotSupportedException
                MessageBox.Show("Invalid Platform! This program is designed for Windows XP SP2 or greater! Please upgrade.", "Total noob!", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                ListBox1.Items.Add("*Invalid platform for file... exiting")
                ErrorFiles += 1
                Me.Close()
            Catch err As System.Data.ReadOnlyException
                ListBox1.Items.Add("*Read-only file: " & lsFileName)
                ErrorFiles += 1
            Catch err As System.StackOverflowException
                MessageBox.Show("Stack Overflow! The pending processed have overwhelmed your system.", "PWNT!", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                ListBox1.Items.Add("*Stack overflow error. exiting")
                ErrorFiles += 1
                Me.Close()
            Catch err As System.IO.IOException
                ListBox1.Items.Add("*File in use: " & lsFileName)
                ErrorFiles += 1
            Catch err As System.OverflowException
                ListBox1.Items.Add("*Overflow: " & lsFileName)
                ErrorFiles += 1
            Catch err As System.SystemException
                ListBox1.Items.Add("*System Exception for file: " & lsFileName)
                ErrorFiles += 1
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Sizes the selected LstRun path for lblDirSize in KB. With nothing selected,
    ''' SelectedItem.ToString throws, and the result shows 0 with an error line. DirSize handles its
    ''' own file-system errors.
    ''' </summary>
    Private Sub loadSelected()
        Dim temp As Long = 0
        Try
            temp = DirSize(New DirectoryInfo(LstRun.SelectedItem.ToString))
            ' The division turns bytes into KB with rounding: 1,536 bytes gives 1.5, stored as 2.
            temp = temp / 1024
        Catch
            ListBox1.Items.Add("Error sizing directories!")
        End Try
        lblDirSize.Text = temp.ToString
    End Sub
    ''' <summary>
    ''' Walks LstRun from the last index down to 0, selecting each item and summing DirSize of that
    ''' item. Each selection also fires loadSelected, so every folder is sized twice, and the walk
    ''' leaves index 0 selected. With three items the order is 2, 1, 0. The byte total becomes KB
    ''' with the same rounding as loadSelected.
    ''' </summary>
    Private Sub loadTotal()
        Dim temp As Long = 0
        Dim i As Integer = 0
        i = LstRun.Items.Count
        Do While i > 0
            LstRun.SelectedIndex = i - 1
            Try
                temp += DirSize(New DirectoryInfo(LstRun.SelectedItem.ToString))
            Catch
                ListBox1.Items.Add("Error sizing directories!")
            End Try
            i -= 1
        Loop
        temp = temp / 1024
        lblTotSize.Text = temp.ToString
    End Sub
    ''' <summary>
    ''' Appends a summary block for the run just finished and then zeroes every counter, so the next
    ''' run starts clean. btnDelete_Click must set calcspace before calling it.
    ''' </summary>
    Private Sub results()
        ListBox1.Items.Add("----------" & lbltime.Text & "----------")
        ListBox1.Items.Add("Temporary File Deletion Complete!")
        ListBox1.Items.Add("Deleted Files: " & deletedFiles.ToString)
        ListBox1.Items.Add("Deleted Folders: " & deletedFolders.ToString)
        ListBox1.Items.Add("Recycle Bin: " & recycle)
        ListBox1.Items.Add("File errors: " & ErrorFiles.ToString)
        ListBox1.Items.Add("Directory errors: " & ErrorDirs.ToString)
        ListBox1.Items.Add("Space Freed: " & calcspace.ToString & " KB")
        ' Advice is added only for a normal boot; the safe-mode texts from setBootMethod do not
        ' match.
        If bootmethod = "Normal" Then
            ListBox1.Items.Add("BOOT MODE: " & bootmethod & " - Recommend running in safe mode to effectively remove all temporary files!")
        End If
        ListBox1.Items.Add("----------------------------------------")
        recycle = "SKIPPED"
        deletedFiles = 0
        deletedFolders = 0
        ErrorFiles = 0
        ErrorDirs = 0
        oldspace = 0
        newspace = 0
        calcspace = 0
    End Sub
    ''' <summary>
    ''' Appends every ListBox1 line by selecting each index in turn and writing SelectedItem. Each
    ''' selection raises SelectedValueChanged, which enables btnSave. Opening with append True
    ''' creates the file when it is missing.
    ''' </summary>
    Private Sub saveLog()
        Dim sw As New System.IO.StreamWriter(logpath, True)
        Dim begin, last As Integer
        begin = 0
        last = ListBox1.Items.Count
        Do While begin < last
            ListBox1.SelectedIndex = begin
            sw.WriteLine(ListBox1.SelectedItem)
            begin += 1
        Loop
        sw.Close()
    End Sub
    Private Sub clearLists()
        LstRun.Items.Clear()
        ListBox1.Items.Clear()
    End Sub
    ''' <summary>
    ''' Hides the form and shows the exit splash. Registered copies save the log when btnSave is
    ''' enabled and then end the process immediately. Unregistered copies leave the splash up and
    ''' restart Timer1 from 10 seconds, and Timer1_Tick ends the process when the count runs out.
    ''' </summary>
    Private Sub exits()
        Dim exitScreen As New ExitSplash
        Me.Hide()
        exitScreen.Show()
        exitScreen.updated("Saving log file...")
        exitScreen.Refresh()
        If registered = True Then
            If btnSave.Enabled = True Then
                saveLog()
            End If
        End If
        exitScreen.updated("Cleaning up...")
        exitScreen.Refresh()
        GC.Collect()
        If registered = False Then
            endtime = 10
            Timer1.Start()
        Else
            exitScreen.Close()
            End
        End If
    End Sub
    ''' <summary>
    ''' Maps SystemInformation.BootMode to display text; results reads bootmethod afterwards to
    ''' decide whether to print safe-mode advice.
    ''' </summary>
    Private Sub setBootMethod()
        Select Case SystemInformation.BootMode
            Case BootMode.FailSafe
                bootmethod = "Safe Mode"
            Case BootMode.FailSafeWithNetwork
                bootmethod = "Safe Mode With Networking"
            Case BootMode.Normal
                bootmethod = "Normal"
        End Select
        lblbootmethod.Text = "Boot method: " & bootmethod
    End Sub
    ''' <summary>
    ''' Walks the checked items from last to first. For a path containing Internet, matched
    ''' case-sensitively by InStr, the cache entries are first listed into lsttif and deleted one at
    ''' a time, and each failure is logged without stopping the loop. Every checked path, including
    ''' those, then goes through RecursiveDeleteDirectory. With two checked items, i takes 2 then 1,
    ''' reading indices 1 then 0.
    ''' </summary>
    Private Sub deleteme()
        Dim i
        For i = LstRun.CheckedItems.Count To 1 Step -1
            Dim temp As String
            temp = LstRun.CheckedItems.Item(i - 1)
            If InStr(temp, "Internet") <> 0 Then
                lsttif.Items.Clear()
                GetTempIFiles("*.*")
                Dim delme
                Dim k As Integer = lsttif.Items.Count
                While k > 0
                    delme = lsttif.Items.Item(k - 1)
                    Try
                        File.Delete(delme)
                        deletedFiles += 1
                    Catch errx As Exception
                        ListBox1.Items.Add(errx.Message & " " & delme.ToString)
                    End Try
                    k -= 1
                End While
            End If
            RecursiveDeleteDirectory(temp, True, True)
        Next
    End Sub
    ''' <summary>
    ''' Fills lsttif from the Content.IE5 folder inside the internet cache. Files directly under it
    ''' are added only when inp is *.*, and entries matching inp in each of its subfolders are
    ''' always added. The listed paths are absolute, so changing the process-wide working directory
    ''' does not affect what is listed.
    ''' </summary>
    Private Sub GetTempIFiles(ByVal inp As String)
        Dim dfile As String
        Dim ddirec As String
        BaseDir = System.Environment.SpecialFolder.InternetCache
        ' A missing Content.IE5 (the cache folder is "" under Mono) adds nothing to lsttif, and
        ' deleteme goes on with the entry's own tree.
        Dim dir As String = System.Environment.GetFolderPath(BaseDir)
        dir = dir & "\Content.IE5"
        If Not System.IO.Directory.Exists(dir) Then Exit Sub

        Dim i As Integer
        Dim array1() As String

        If inp = "*.*" Then
            For Each dfile In System.IO.Directory.GetFiles(dir)
                lsttif.Items.Add(dfile)
            Next
        End If

        For Each ddirec In System.IO.Directory.GetDirectories(dir)
            System.IO.Directory.SetCurrentDirectory(ddirec)
            array1 = System.IO.Directory.GetFileSystemEntries(ddirec, inp)
            For i = 0 To array1.Length - 1
                dfile = array1(i)
                lsttif.Items.Add(dfile)
            Next i
            System.IO.Directory.SetCurrentDirectory(dir)
        Next
    End Sub
    ''' <summary>
    ''' Sets every LstRun item's check state to the value of all, walking from the last index to the
    ''' first.
    ''' </summary>
    Private Sub check(ByVal all As Boolean)
        Dim i
        i = LstRun.Items.Count
        If all = True Then
            Do While i > 0
                LstRun.SetItemChecked(i - 1, True)
                i -= 1
            Loop
        Else
            Do While i > 0
                LstRun.SetItemChecked(i - 1, False)
                i -= 1
            Loop
        End If
    End Sub
    ''' <summary>
    ''' Maps the combo text to seconds and resets kaboom to it. For example, 5 minutes gives 300,
    ''' which is 3000 ticks of 0.1. Never and the empty string stop the clock, and any other text
    ''' changes nothing.
    ''' </summary>
    Private Sub determineCountdown(ByVal input As String)
        Select Case input
            Case "Never"
                globalcountdown = 0
                CountdownClock.Stop()
                lblCountdown.Text = "Not running"
                kaboom = globalcountdown
            Case "1 minute"
                globalcountdown = 1 * 60
                kaboom = globalcountdown
                CountdownClock.Start()
            Case "5 minutes"
                globalcountdown = 5 * 60
                kaboom = globalcountdown
                CountdownClock.Start()
            Case "10 minutes"
                globalcountdown = 10 * 60
                kaboom = globalcountdown
                CountdownClock.Start()
            Case "30 minutes"
                globalcountdown = 30 * 60
                kaboom = globalcountdown
                CountdownClock.Start()
            Case "1 hour"
                globalcountdown = 1 * 60 * 60
                kaboom = globalcountdown
                CountdownClock.Start()
            Case ""
                globalcountdown = 0
                kaboom = 0
                CountdownClock.Stop()
                lblCountdown.Text = "Not running"
        End Select
    End Sub
    ''' <summary>
    ''' When the form is minimized while Shown, it drops its taskbar button and shows the tray icon.
    ''' Clearing Shown stops later size events from repeating this until MenuOpen_Click restores the
    ''' form.
    ''' </summary>
    Private Sub Form1_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.SizeChanged
        If Shown And Me.WindowState = FormWindowState.Minimized Then
            Shown = False
            Me.ShowInTaskbar = False
            TrayIcon.Visible = True
        End If
    End Sub
    ''' <summary>
    ''' Clears the log list and then re-sizes every folder, so any sizing errors reappear as fresh
    ''' lines.
    ''' </summary>
    Private Sub btnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear.Click
        ListBox1.Items.Clear()
        loadTotal()
    End Sub
    ''' <summary>
    ''' Removes the old log before writing, so the file ends up holding exactly the lines now on
    ''' screen. The rescan that follows then clears the list.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        File.Delete(logpath)
        saveLog()
        populate()
    End Sub
    Private Sub btnPopulate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPopulate.Click
        clearLists()
        populate()
        loadTotal()
        calculateHDD()
        loadTotal()
    End Sub
    ''' <summary>
    ''' The order matters: the total is measured into oldspace, the checked folders are deleted, and
    ''' the total is measured again. For example, 5,000 KB before and 1,200 after report 3,800 KB
    ''' freed. For unregistered copies the reminder dialog blocks here even when the countdown timer
    ''' started the run.
    ''' </summary>
    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        If registered = False Then
            annoy.ShowDialog(Me)
        End If
        loadTotal()
        oldspace = lblTotSize.Text
        btnSave.Enabled = True
        ' loadTotal has just left index 0 selected, so this line names only that first path,
        ' although every checked path is deleted.
        ListBox1.Items.Add(lbltime.Text & " Deleting Temporary files in " & LstRun.SelectedItem.ToString)
        deleteme()
        loadTotal()
        newspace = lblTotSize.Text
        calcspace = oldspace - newspace
        results()
        ' Selecting the last line scrolls the summary into view and fires SelectedValueChanged,
        ' enabling btnSave.
        ListBox1.SelectedIndex = ListBox1.Items.Count - 1
    End Sub
    Private Sub btnDeleteLog_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeleteLog.Click
        delete_log()
    End Sub
    ''' <summary>
    ''' Has no Handles clause, so it runs only if something outside this class wires it to an event.
    ''' </summary>
    Private Sub btnStartupCleaner_click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If registered = False Then
            annoy.ShowDialog(Me)
        End If
        MessageBox.Show("Coming soon for the professional version!", "Only for the professional version", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub
    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        loadTotal()
    End Sub
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        check(True)
    End Sub
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        check(False)
    End Sub
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        If registered = False Then
            annoy.ShowDialog(Me)
        End If
        Dim cleaner As New StartupCleaner
        cleaner.Show()
    End Sub
    ''' <summary>
    ''' Wired to lstRUN2 rather than LstRun; a double-click there recomputes the total size.
    ''' </summary>
    Private Sub lstRUN_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstRUN2.DoubleClick
        loadTotal()
    End Sub
    Private Sub lstRUN_selectedIndexChange(ByVal sender As Object, ByVal e As System.EventArgs) Handles LstRun.SelectedIndexChanged
        loadSelected()
    End Sub
    Private Sub ListBox1_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBox1.SelectedValueChanged
        btnSave.Enabled = True
    End Sub
    Private Sub FileMenuLogPath_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FileMenuLogPath.Click
        MessageBox.Show(logpath)
    End Sub
    ''' <summary>
    ''' The shell opens the .log path with its associated program; a missing file shows the error
    ''' text together with the path.
    ''' </summary>
    Private Sub FileMenuViewLog_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FileMenuViewLog.Click
        Try
            Process.Start(logpath)
        Catch errexc As Exception
            MessageBox.Show(errexc.Message & " " & logpath)
        End Try
    End Sub
    Private Sub FileMenuDeleteLog_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FileMenuDeleteLog.Click
        delete_log()
    End Sub
    Private Sub FileMenuAbout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FileMenuAbout.Click
        Dim abouts As New about
        abouts.Show()
        abouts.Focus()
    End Sub
    Private Sub FileMenuExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FileMenuExit.Click
        exits()
    End Sub
    Private Sub FileMenuRegister_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FileMenuRegister.Click
        Dim ask As New Upgrade
        If registered = True Then
            System.Diagnostics.Process.Start("http://www.example-software.example")
        Else
            ask.ShowDialog(Me)

        End If
    End Sub
    ''' <summary>
    ''' Has no Handles clause, so ListBox1 changes reach btnSave only through
    ''' ListBox1_SelectedValueChanged.
    ''' </summary>
    Private Sub listbox1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        btnSave.Enabled = True
    End Sub
    Private Sub cmbEXECUTE_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbEXECUTE.SelectedIndexChanged
        determineCountdown(cmbEXECUTE.SelectedItem.ToString)
    End Sub
    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        System.Diagnostics.Process.Start("mailto:admin@example-software.example?Subject=Delete Temp Files 3.7.0 Personal QC")
    End Sub
    ''' <summary>
    ''' Runs whenever the form closes, including the close at the end of Load. It saves the log
    ''' regardless of registration and then shows the exit splash modally.
    ''' </summary>
    Private Sub onExit(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Closed
        Dim exiting As New ExitSplash
        saveLog()
        exiting.ShowDialog(Me)
    End Sub
    ''' <summary>
    ''' Handles both the tray double-click and the Open menu item, undoing everything
    ''' Form1_SizeChanged did.
    ''' </summary>
    Private Sub MenuOpen_Click(ByVal Sender As Object, ByVal e As System.EventArgs) Handles TrayIcon.DoubleClick, MenuOpen.Click
        Me.WindowState = FormWindowState.Normal
        Me.ShowInTaskbar = True
        Shown = True
        TrayIcon.Visible = False
    End Sub
    ''' <summary>
    ''' The icon is hidden before End ends the process, so it does not linger in the tray.
    ''' </summary>
    Private Sub MenuExit_Click(ByVal Sender As Object, ByVal e As System.EventArgs) Handles MenuExit.Click
        TrayIcon.Visible = False
        Me.Close()
        End
    End Sub
    ''' <summary>
    ''' The tray menu runs the same delete path as the button, reminder dialog included.
    ''' </summary>
    Private Sub MenuDeleteAll_Click(ByVal Sender As Object, ByVal e As System.EventArgs) Handles MenuDeleteAll.Click
        btnDelete_Click(Sender, e)
    End Sub
    Private Sub MenuViewLog_Click(ByVal Sender As Object, ByVal e As System.EventArgs) Handles MenuViewLog.Click
        FileMenuViewLog_Click(Sender, e)
    End Sub
End Class
