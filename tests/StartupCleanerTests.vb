Imports Microsoft.Win32

''' <summary>
''' Puts one value under each Run key, opens the startup cleaner from Button3 by way of the
''' reminder, and checks that only checked entries leave the registry and the list. The Finally
''' block removes both values whatever the outcome, since they sit in the registry and not in the
''' test's working folder.
''' </summary>
Public Class StartupCleanerTests
    Inherits ProgramTest

    <Fact> Public Sub ListsTheRunValuesAndDeletesTheCheckedOnes()
        Registry.CurrentUser.CreateSubKey(RunKey).SetValue("dtf-user", "/usr/bin/user-app --quiet")
        Registry.LocalMachine.CreateSubKey(RunKey).SetValue("dtf-machine", "/usr/bin/machine-app")
        Try
            Dim window As DelTemp = StartUnregistered()
            Click(window.Button3)
            Click(WaitFor(Of reminder)().Button3)
            Dim cleaner As StartupCleaner = WaitFor(Of StartupCleaner)()
            Dim listed = Function() OnUI(cleaner, Function() cleaner.lstStartup.Items.Cast(Of String).ToArray)
            ' Entries read root name, value name and data, in the form StartupCleaner.loadStartup
            ' builds them.
            Dim user As String = "HKEY_CURRENT_USER: dtf-user = /usr/bin/user-app --quiet"
            Assert.Contains(user, listed())
            Assert.Contains("HKEY_LOCAL_MACHINE: dtf-machine = /usr/bin/machine-app", listed())

            ' With nothing checked, Delete removes nothing.
            Click(cleaner.btnDelete)
            Assert.Contains(user, listed())
            Assert.NotNull(Registry.CurrentUser.OpenSubKey(RunKey).GetValue("dtf-user"))

            OnUI(cleaner, Sub() cleaner.lstStartup.SetItemChecked(Array.IndexOf(listed(), user), True))
            Click(cleaner.btnDelete)
            Assert.DoesNotContain(user, listed())
            Assert.Null(Registry.CurrentUser.OpenSubKey(RunKey).GetValue("dtf-user"))
            ' Deleting the checked user entry leaves the machine entry and its data alone.
            Assert.Equal("/usr/bin/machine-app", Registry.LocalMachine.OpenSubKey(RunKey).GetValue("dtf-machine"))

            Click(cleaner.btnClose)
            WaitUntil(Function() Not cleaner.Visible)
        Finally
            Registry.CurrentUser.CreateSubKey(RunKey).DeleteValue("dtf-user", False)
            Registry.LocalMachine.CreateSubKey(RunKey).DeleteValue("dtf-machine", False)
        End Try
    End Sub
End Class
