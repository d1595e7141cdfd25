''' <summary>
''' Exercises the DelTemp main window against the files Harness writes, 2,048 bytes each, under the
''' folder named C: in the working folder. Each test starts a fresh unregistered trial, so Delete
''' Selected first shows the reminder, and its Button3 lets the deletion go on. Results are read
''' from the output list ListBox1, the size labels and the files left on disk, mostly through OnUI
''' so that the reads run on the program's thread.
''' </summary>
Public Class MainWindowTests
    Inherits ProgramTest

    ''' <summary>
    ''' These are the eight folders Populate should list, in ordinal order. My Documents is not
    ''' among them, so keep.txt must survive any deletion.
    ''' </summary>
    Private Shared ReadOnly TempFolders() As String = {"Documents and Settings/tester/Cookies",
        "Documents and Settings/tester/Local Settings/History", "Documents and Settings/tester/Local Settings/Temp",
        "Documents and Settings/tester/Local Settings/Temporary Internet Files", "Documents and Settings/tester/Recent",
        "RECYCLER", "WINDOWS/Prefetch", "WINDOWS/Temp"}

    ''' <summary>The listed folders, as paths inside the stand-in drive.</summary>
    Private Function Listed(ByVal window As DelTemp) As String()
        ' Each entry holds a longer path. Everything up to and including "C:" and the one
        ' separator after it, three characters from the match, is cut off, leaving for example
        ' "WINDOWS/Temp".
        Return OnUI(window, Function() window.LstRun.Items.Cast(Of String).Select(Function(p) p.Substring(p.IndexOf("C:") + 3)).ToArray)
    End Function

    Private Function Output(ByVal window As DelTemp) As String()
        Return OnUI(window, Function() window.ListBox1.Items.Cast(Of Object).Select(Function(o) o.ToString).ToArray)
    End Function

    ''' <summary>Clicks Delete Selected, answers the reminder and waits for the summary.</summary>
    Private Function DeleteSelected(ByVal window As DelTemp) As String()
        Click(window.btnDelete)
        Click(WaitFor(Of reminder)().Button3)
        WaitUntil(Function() Output(window).Any(Function(line) line.StartsWith("Space Freed: ")))
        Return Output(window)
    End Function

    Private Function Exists(ByVal file As String) As Boolean
        ' The path is resolved against the working folder that StartProgram set, where the folder
        ' named C: holds the test files.
        Return IO.File.Exists(IO.Path.Combine("C:", file))
    End Function

    <Fact> Public Sub ContinueUnregisteredShowsClockBootMethodAndDriveSpace()
        Dim window As DelTemp = StartUnregistered()
        WaitUntil(Function() OnUI(window, Function() window.lbltime.Text).StartsWith("Time: "))
        Assert.Equal("Boot method: Normal", window.lblbootmethod.Text)
        Dim drive As New IO.DriveInfo(Environment.CurrentDirectory)
        ' The label holds the total in MiB rounded to a whole number: 53,687,091,200 bytes /
        ' 1,048,576 gives 51,200.
        Assert.Equal(Math.Round(drive.TotalSize / 1048576), CDbl(window.lblTotalSpace.Text))
        Assert.Equal(CLng(window.lblTotalSpace.Text) - CLng(window.lblFreeSpace.Text), CLng(window.lblUsedSpace.Text))
    End Sub

    <Fact> Public Sub PopulateListsTheTempFoldersOnly()
        Dim window As DelTemp = StartUnregistered(TempDrive)
        Click(window.btnPopulate)
        Assert.Equal(TempFolders, Listed(window).OrderBy(Function(p) p, StringComparer.Ordinal))
    End Sub

    <Fact> Public Sub CheckAllAndUncheckAll()
        Dim window As DelTemp = StartUnregistered(TempDrive)
        Click(window.Button1)
        Assert.Equal(8, OnUI(window, Function() window.LstRun.CheckedItems.Count))
        Click(window.Button2)
        Assert.Equal(0, OnUI(window, Function() window.LstRun.CheckedItems.Count))
    End Sub

    <Fact> Public Sub SizesOfTheSelectedAndAllFoldersInKilobytes()
        Dim window As DelTemp = StartUnregistered(TempDrive)
        ' Nine of the ten test files lie under listed folders, so 9 × 2 KB = 18; keep.txt is not
        ' counted.
        Assert.Equal("18", window.lblTotSize.Text)
        OnUI(window, Sub() window.LstRun.SelectedIndex = Array.IndexOf(Listed(window), "WINDOWS/Temp"))
        ' WINDOWS/Temp holds a.tmp and sub/b.tmp, so the folder's size takes in its subfolder: 2 +
        ' 2 = 4.
        Assert.Equal("4", OnUI(window, Function() window.lblDirSize.Text))
        IO.File.WriteAllText("C:/WINDOWS/Temp/c.tmp", New String("x"c, 2048))
        Click(window.btnRefresh)
        Assert.Equal("20", OnUI(window, Function() window.lblTotSize.Text))
        IO.File.WriteAllText("C:/WINDOWS/Temp/d.tmp", New String("x"c, 2048))
        ' Clear recounts as Refresh does, giving 20 + 2 = 22, and leaves the output list empty.
        Click(window.btnClear)
        Assert.Equal("22", OnUI(window, Function() window.lblTotSize.Text))
        Assert.Empty(Output(window))
        ' Sizes above 2 GB: a sparse file of 3 GB.
        Using big As New IO.FileStream("C:/WINDOWS/Temp/big.tmp", IO.FileMode.Create)
            ' 3,221,225,472 bytes is 3 GiB, which is beyond Int32.MaxValue, so the size sums are
            ' checked past the 32-bit range.
            big.SetLength(3221225472)
        End Using
        Click(window.btnRefresh)
        ' 3,221,225,472 / 1,024 = 3,145,728 KB, and adding the 22 KB already there gives
        ' 3,145,750.
        Assert.Equal("3145750", OnUI(window, Function() window.lblTotSize.Text))
        OnUI(window, Sub() window.LstRun.SelectedIndex = Array.IndexOf(Listed(window), "WINDOWS/Temp"))
        ' WINDOWS/Temp alone holds the big file plus a, b, c and d at 2 KB each: 3,145,728 + 8 =
        ' 3,145,736.
        Assert.Equal("3145736", OnUI(window, Function() window.lblDirSize.Text))
        Assert.Empty(Output(window))
        IO.File.Delete("C:/WINDOWS/Temp/big.tmp")
    End Sub

    <Fact> Public Sub DeleteSelectedEmptiesEveryCheckedFolderAndSumsUp()
        Dim window As DelTemp = StartUnregistered(TempDrive)
        Click(window.Button1)
        Dim summary() As String = DeleteSelected(window)
        ' The first nine TempDrive entries lie under listed folders and must be gone.
        Assert.All(TempDrive.Take(9), Sub(f) Assert.False(Exists(f), f))
        Assert.True(Exists("Documents and Settings/tester/My Documents/keep.txt"))
        Assert.All(TempFolders, Sub(d) Assert.True(IO.Directory.Exists(IO.Path.Combine("C:", d)), d))
        summary = summary.SkipWhile(Function(line) line <> "Temporary File Deletion Complete!").ToArray
        ' The four deleted folders are those below the listed ones: WINDOWS/Temp/sub, the one
        ' under RECYCLER, Content.IE5 and its AB12. The listed folders themselves stay.
        Assert.Equal({"Deleted Files: 9", "Deleted Folders: 4"}, summary.Skip(1).Take(2))
        Assert.StartsWith("Recycle Bin: ", summary(3))
        Assert.Equal({"File errors: 0", "Directory errors: 0", "Space Freed: 18 KB"}, summary.Skip(4).Take(3))
        Assert.Equal("0", window.lblTotSize.Text)
    End Sub

    <Fact> Public Sub DeleteSelectedLeavesUncheckedFolders()
        Dim window As DelTemp = StartUnregistered(TempDrive)
        OnUI(window, Sub() window.LstRun.SetItemChecked(Array.IndexOf(Listed(window), "Documents and Settings/tester/Cookies"), True))
        Assert.Contains("Space Freed: 2 KB", DeleteSelected(window))
        Assert.False(Exists("Documents and Settings/tester/Cookies/tester@site.txt"))
        ' Skip(5) leaves the files from Recent on, all of them outside Cookies. b.tmp is checked
        ' apart, as a file in a subfolder of an unchecked folder.
        Assert.All(TempDrive.Skip(5), Sub(f) Assert.True(Exists(f), f))
        Assert.True(Exists("WINDOWS/Temp/sub/b.tmp"))
    End Sub

    <Fact> Public Sub RunEveryMinuteCleansUpByItselfAndNeverStops()
        Dim window As DelTemp = StartUnregistered(TempDrive)
        Click(window.Button1)
        OnUI(window, Sub()
                         ' Index 1 turns the timed run on and index 0 turns it off, as the end of
                         ' the test checks. A 1 ms Interval lets the countdown run out at once.
                         window.cmbEXECUTE.SelectedIndex = 1
                         window.CountdownClock.Interval = 1
                     End Sub)
        Dim reminder As reminder = WaitFor(Of reminder)()
        OnUI(window, Sub() window.CountdownClock.Interval = 100)
        Click(reminder.Button3)
        WaitUntil(Function() Output(window).Contains("Space Freed: 18 KB"))
        ' The clock is still enabled after a run has finished, so timed runs go on until the
        ' setting is changed.
        Assert.True(window.CountdownClock.Enabled)
        OnUI(window, Sub() window.cmbEXECUTE.SelectedIndex = 0)
        Assert.False(window.CountdownClock.Enabled)
        Assert.Equal("Not running", window.lblCountdown.Text)
    End Sub

    <Fact> Public Sub SaveLogWritesTheOutputBesideTheProgram()
        Dim window As DelTemp = StartUnregistered()
        Assert.Equal(IO.Path.Combine(Application.StartupPath, "DeleteTempFiles.log"), DelTemp.logpath)
        IO.File.WriteAllText(DelTemp.logpath, "old" & vbCrLf)
        Dim lines() As String = Output(window)
        Click(window.btnSave)
        Assert.Equal(lines, OnUI(window, Function() IO.File.ReadAllLines(DelTemp.logpath)))
        Click(window, window.FileMenuLogPath)
        Assert.Equal(DelTemp.logpath, Answer("OK"))
    End Sub

    <Fact> Public Sub DeleteLogAsksFirst()
        Dim window As DelTemp = StartUnregistered()
        IO.File.WriteAllText(DelTemp.logpath, "old" & vbCrLf)
        Click(window.btnDeleteLog)
        Assert.Equal("Are you sure you want to delete the log?", Answer("No"))
        Assert.True(IO.File.Exists(DelTemp.logpath))
        Click(window.btnDeleteLog)
        Answer("Yes")
        Assert.Equal("Log file deleted successfully!", Answer("OK"))
        Assert.False(IO.File.Exists(DelTemp.logpath))
        IO.File.WriteAllText(DelTemp.logpath, "old" & vbCrLf)
        Click(window, window.FileMenuDeleteLog)
        Answer("Yes")
        Answer("OK")
        Assert.False(IO.File.Exists(DelTemp.logpath))
    End Sub
End Class
