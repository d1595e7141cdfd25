Imports Microsoft.Win32

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Drives the program as a user would: starts it at DelTemp.Main on a thread of its own, in a fresh
''' working folder whose folder C: stands in for the drive, waits for its windows and clicks them on
''' the program's thread. Started as a process with "file-exit" or "tray-exit", it runs the program
''' to that exit, which ends the process.
''' </summary>
Module Harness
    Public Const ProgramKey As String = "Software\Delete Temp Files"
    Public Const RunKey As String = "Software\Microsoft\Windows\CurrentVersion\Run"
    Public ReadOnly TempDrive() As String = {"RECYCLER/S-1-5-21-7/dc1.exe", "WINDOWS/Temp/a.tmp", "WINDOWS/Temp/sub/b.tmp",
        "WINDOWS/Prefetch/APP.pf", "Documents and Settings/tester/Cookies/tester@site.txt",
        "Documents and Settings/tester/Recent/doc.lnk", "Documents and Settings/tester/Local Settings/Temp/t.tmp",
        "Documents and Settings/tester/Local Settings/History/h.dat",
        "Documents and Settings/tester/Local Settings/Temporary Internet Files/Content.IE5/AB12/i.gif",
        "Documents and Settings/tester/My Documents/keep.txt"}
    Public ProgramThread As Thread

    Function Main(ByVal args() As String) As Integer
        Dim window As DelTemp = StartUnregistered()
        If args(0) = "file-exit" Then
            Click(window, window.FileMenuExit)
        Else
            Click(window, window.MenuExit)
        End If
        Dim screen As ExitSplash = WaitFor(Of ExitSplash)()
        WaitUntil(Function() screen.lblinfo.Text.StartsWith("Don't forget to register! ..."))
        Console.WriteLine(screen.lblinfo.Text)
        Thread.Sleep(60000)
        Return 1
    End Function

    ''' <summary>Each file of the stand-in drive holds 2,048 bytes.</summary>
    Sub StartProgram(ByVal ParamArray files() As String)
        Dim folder As String = IO.Path.Combine(IO.Path.GetTempPath(), "dtf-" & Guid.NewGuid.ToString("N"))
        IO.Directory.CreateDirectory(IO.Path.Combine(folder, "C:"))
        For Each f As String In files
            IO.Directory.CreateDirectory(IO.Path.GetDirectoryName(IO.Path.Combine(folder, "C:", f)))
            IO.File.WriteAllText(IO.Path.Combine(folder, "C:", f), New String("x"c, 2048))
        Next
        IO.Directory.SetCurrentDirectory(folder)
        ProgramThread = New Thread(Sub()
                                       Try
                                           DelTemp.Main()
                                       Catch ex As NullReferenceException
                                           ' Mono's Application.Run shows the main window after its Load; when
                                           ' Load has closed it, as it does without Continue Unregistered, that fails.
                                       End Try
                                   End Sub)
        ProgramThread.SetApartmentState(ApartmentState.STA)
        ProgramThread.IsBackground = True
        ProgramThread.Start()
    End Sub

    ''' <summary>Removes the program's values, as a fresh install has none.</summary>
    Sub FreshTrial()
        Dim key As RegistryKey = Registry.LocalMachine.CreateSubKey(ProgramKey)
        For Each name As String In key.GetValueNames()
            key.DeleteValue(name)
        Next
        key.Close()
    End Sub

    ''' <summary>A fresh trial, answered with "Continue Unregistered".</summary>
    Function StartUnregistered(ByVal ParamArray files() As String) As DelTemp
        FreshTrial()
        StartProgram(files)
        Click(WaitFor(Of Registration)().btnContinue)
        Return WaitFor(Of DelTemp)()
    End Function

    ''' <summary>Closes the program's windows, as a user would, until DelTemp.Main returns.</summary>
    Sub EndProgram()
        If ProgramThread Is Nothing Then Return
        Dim limit As Date = Now.AddSeconds(30)
        Do Until ProgramThread.Join(300)
            If Now > limit Then Throw New TimeoutException()
            For Each f As Form In OpenForms()
                If f.Visible Then f.BeginInvoke(New MethodInvoker(AddressOf f.Close))
            Next
        Loop
    End Sub

    Function WaitFor(Of T As Form)() As T
        Dim found As T = Nothing
        WaitUntil(Function()
                      found = OpenForms().OfType(Of T).LastOrDefault(Function(f) f.Visible AndAlso f.IsHandleCreated)
                      Return found IsNot Nothing
                  End Function)
        ' Mono raises Load when the program's thread takes the window's first show message, which may
        ' come after the window is visible: the second call waits for it.
        found.Invoke(New MethodInvoker(AddressOf found.Refresh))
        Thread.Sleep(200)
        found.Invoke(New MethodInvoker(AddressOf found.Refresh))
        Return found
    End Function

    Function OpenForms() As Form()
        Do
            Try
                Return Application.OpenForms.Cast(Of Form).ToArray()
            Catch ex As InvalidOperationException
            End Try
        Loop
    End Function

    Sub WaitUntil(ByVal condition As Func(Of Boolean))
        Dim limit As Date = Now.AddSeconds(30)
        Do Until condition()
            If Now > limit Then Throw New TimeoutException()
            Thread.Sleep(50)
        Loop
    End Sub

    ''' <summary>The click runs on the program's thread; EndInvoke of the result rethrows what it threw.</summary>
    Function Click(ByVal button As Button) As IAsyncResult
        WaitUntil(Function() button.IsHandleCreated)
        Return button.BeginInvoke(New MethodInvoker(AddressOf button.PerformClick))
    End Function

    Sub Click(ByVal window As Form, ByVal item As MenuItem)
        window.BeginInvoke(New MethodInvoker(AddressOf item.PerformClick))
    End Sub

    Function OnUI(Of T)(ByVal control As Control, ByVal read As Func(Of T)) As T
        Return control.Invoke(read)
    End Function

    Sub OnUI(ByVal control As Control, ByVal action As MethodInvoker)
        control.Invoke(action)
    End Sub

    ''' <summary>Waits for a message box, answers it with the button so named and returns its text.</summary>
    Function Answer(ByVal button As String) As String
        Dim box As Form = Nothing
        WaitUntil(Function()
                      box = OpenForms().LastOrDefault(Function(f) f.GetType.Name = "MessageBoxForm" AndAlso f.Visible)
                      Return box IsNot Nothing
                  End Function)
        Dim text As String = box.GetType.GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(box)
        Click(box.Controls.OfType(Of Button).First(Function(b) b.Text = button))
        WaitUntil(Function() Not box.Visible)
        Return text
    End Function
End Module

''' <summary>A test that starts the program; what it leaves open is closed after it.</summary>
Public Class ProgramTest
    Implements IDisposable

    Public Sub Dispose() Implements IDisposable.Dispose
        EndProgram()
    End Sub
End Class
