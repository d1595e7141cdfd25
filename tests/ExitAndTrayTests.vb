''' <summary>
''' Checks how the program ends. The File and tray Exit items are taken in a child process that runs
''' this assembly, and they are judged by its exit code and the ExitSplash text it prints. Closing
''' the main window and the tray menu are driven on the in-process program thread.
''' </summary>
Public Class ExitAndTrayTests
    Inherits ProgramTest

    ''' <summary>Runs this assembly as a process of its own that starts the program and takes the exit named.</summary>
    Private Function RunToExit(ByVal how As String) As Process
        ' The first argument is this assembly's path, quoted so that a path with spaces stays one
        ' argument; the second is the exit name that Harness.Main reads as args(0).
        Dim info As New ProcessStartInfo(Process.GetCurrentProcess.MainModule.FileName, """" & GetType(Harness).Assembly.Location & """ " & how)
        info.UseShellExecute = False
        info.RedirectStandardOutput = True
        Dim child As Process = Process.Start(info)
        ' 50 seconds is less than the 60 that Harness.Main sleeps before returning 1, so an exit
        ' in time with code 0 means the program ended the process itself.
        Assert.True(child.WaitForExit(50000))
        Return child
    End Function

    <Fact> Public Sub FileExitEndsTheProgramAfterTheCountdown()
        Dim child As Process = RunToExit("file-exit")
        Assert.Equal(0, child.ExitCode)
        Assert.StartsWith("Don't forget to register! ...", child.StandardOutput.ReadToEnd)
    End Sub

    <Fact> Public Sub TrayExitEndsTheProgramAfterTheCountdown()
        Dim child As Process = RunToExit("tray-exit")
        Assert.Equal(0, child.ExitCode)
        Assert.StartsWith("Don't forget to register! ...", child.StandardOutput.ReadToEnd)
    End Sub

    <Fact> Public Sub ClosingTheWindowAppendsTheOutputToTheLogAndEnds()
        Dim window As DelTemp = StartUnregistered()
        IO.File.WriteAllText(DelTemp.logpath, "old" & vbCrLf)
        Dim lines() As String = OnUI(window, Function() window.ListBox1.Items.Cast(Of Object).Select(Function(o) o.ToString).ToArray)
        window.BeginInvoke(New MethodInvoker(AddressOf window.Close))
        Dim screen As ExitSplash = WaitFor(Of ExitSplash)()
        WaitUntil(Function() OnUI(screen, Function() screen.lblinfo.Text).StartsWith("Don't forget to register! ..."))
        ' The log held only "old" before the close, so it must now be that line followed by the
        ' output as it was read beforehand: closing appends rather than replaces.
        Assert.Equal({"old"}.Concat(lines), IO.File.ReadAllLines(DelTemp.logpath))
        Assert.True(ProgramThread.Join(30000))
    End Sub

    ''' <summary>
    ''' Without a window manager, as here, Mono leaves a minimized window as it was, so the menu is taken
    ''' as it is after the window comes back.
    ''' </summary>
    <Fact> Public Sub TrayIconMenu()
        Dim window As DelTemp = StartUnregistered(TempDrive)
        Click(window.Button1)
        Click(window, window.MenuDeleteAll)
        Click(WaitFor(Of reminder)().Button3)
        WaitUntil(Function() OnUI(window, Function() window.ListBox1.Items.Contains("Space Freed: 18 KB")))

        ' With the log gone, View Log must still answer with a box whose text ends in the log
        ' path.
        IO.File.Delete(DelTemp.logpath)
        Click(window, window.MenuViewLog)
        Assert.EndsWith(" " & DelTemp.logpath, Answer("OK"))

        Click(window, window.MenuOpen)
        Assert.Equal(FormWindowState.Normal, OnUI(window, Function() window.WindowState))
        Assert.True(window.ShowInTaskbar)
        Assert.False(window.TrayIcon.Visible)
    End Sub
End Class
