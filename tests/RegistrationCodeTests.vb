Imports Microsoft.Win32

''' <summary>
''' Drives the code dialog Upgrade and the dialogs that lead to it: Registration's Register button,
''' the File menu and the reminder each open it. A wrong or empty code is refused in a message box.
''' The About box is checked before and after a name is written to the program's registry key.
''' </summary>
Public Class RegistrationCodeTests
    Inherits ProgramTest

    ''' <summary>Submits a name and code in the code dialog and returns what the program answers.</summary>
    Private Function Submit(ByVal dialog As Upgrade, ByVal code As String) As String
        OnUI(dialog, Sub()
                         dialog.TextBox1.Text = "tester"
                         dialog.TextBox2.Text = code
                     End Sub)
        Click(dialog.btnSubmit)
        Return Answer("OK")
    End Function

    <Fact> Public Sub WrongOrEmptyCodeIsRefusedAndCancelCloses()
        FreshTrial()
        StartProgram()
        Click(WaitFor(Of Registration)().btnRegister)
        Dim dialog As Upgrade = WaitFor(Of Upgrade)()
        Assert.Equal("That registration code is invalid!", Submit(dialog, "ABCDEFGHIJ"))
        ' A refused code empties the code box but leaves the dialog open for another try.
        Assert.Equal("", dialog.TextBox2.Text)
        Assert.True(dialog.Visible)
        Assert.Equal("That registration code is invalid!", Submit(dialog, ""))
        Assert.True(dialog.Visible)
        Click(dialog.btnCancel)
        WaitUntil(Function() Not dialog.Visible)
        Assert.False(DelTemp.registered)
    End Sub

    <Fact> Public Sub HelpRegisterOpensTheCodeDialog()
        Dim window As DelTemp = StartUnregistered()
        Click(window, window.FileMenuRegister)
        Dim dialog As Upgrade = WaitFor(Of Upgrade)()
        Assert.True(dialog.Modal)
        Click(dialog.btnCancel)
        WaitUntil(Function() Not dialog.Visible)
    End Sub

    <Fact> Public Sub ReminderButtons()
        Dim window As DelTemp = StartUnregistered()
        Click(window.btnDelete)
        Dim reminder As reminder = WaitFor(Of reminder)()
        Dim register As IAsyncResult = Click(reminder.Button1)
        ' EndInvoke rethrows what Button1's click threw, wrapped in TargetInvocationException. The
        ' inner Win32Exception, with Process.Start on its stack, shows that the button tried to
        ' start a process.
        Dim failure = Assert.Throws(Of Reflection.TargetInvocationException)(Sub() reminder.EndInvoke(register)).InnerException
        Assert.IsType(Of ComponentModel.Win32Exception)(failure)
        Assert.Contains("Process.Start", failure.StackTrace)
        Click(reminder.Button2)
        Dim dialog As Upgrade = WaitFor(Of Upgrade)()
        Assert.True(dialog.Modal)
        Click(dialog.btnCancel)
        WaitUntil(Function() Not dialog.Visible)
        ' Cancelling the code dialog returns to the reminder, which stays open until Button3
        ' closes it.
        Assert.True(reminder.Visible)
        Click(reminder.Button3)
        WaitUntil(Function() Not reminder.Visible)
    End Sub

    <Fact> Public Sub AboutShowsVersionAndRegisteredName()
        Dim window As DelTemp = StartUnregistered()
        Click(window, window.FileMenuAbout)
        Dim about As about = WaitFor(Of about)()
        Assert.Equal("Delete Temp Files v3.7.0 Personal", about.TextBox1.Text)
        WaitUntil(Function() OnUI(about, Function() about.lbluser.Text) = "Unregistered")

        Dim key As RegistryKey = Registry.LocalMachine.OpenSubKey(ProgramKey, True)
        ' The name is stored as Upgrade.encode writes it. A second About is then opened, and the
        ' wait passes once any open About shows the name decoded as "tester".
        key.SetValue("user", New Upgrade().encode("tester"))
        key.Close()
        Click(window, window.FileMenuAbout)
        WaitUntil(Function() OnUI(window, Function() OpenForms().OfType(Of about).Any(Function(f) f.lbluser.Text = "tester")))
    End Sub
End Class
