''' <summary>
''' Lists the values under the Run key of HKEY_CURRENT_USER and HKEY_LOCAL_MACHINE, the programs that
''' start with Windows, and removes the checked ones from the registry.
''' </summary>
Public Class StartupCleaner
    Const RunKey As String = "Software\Microsoft\Windows\CurrentVersion\Run"
    ' The root and value name of each entry of lstStartup, by index.
    Dim roots As New List(Of Microsoft.Win32.RegistryKey)
    Dim names As New List(Of String)

    Private Sub StartupCleaner_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        loadStartup()
    End Sub

    Private Sub loadStartup()
        lstStartup.Items.Clear()
        roots.Clear()
        names.Clear()
        For Each root As Microsoft.Win32.RegistryKey In New Microsoft.Win32.RegistryKey() {Microsoft.Win32.Registry.CurrentUser, Microsoft.Win32.Registry.LocalMachine}
            Dim run As Microsoft.Win32.RegistryKey = root.OpenSubKey(RunKey)
            If run IsNot Nothing Then
                For Each name As String In run.GetValueNames()
                    lstStartup.Items.Add(root.Name & ": " & name & " = " & run.GetValue(name).ToString)
                    roots.Add(root)
                    names.Add(name)
                Next
                run.Close()
            End If
        Next
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        For Each i As Integer In lstStartup.CheckedIndices
            Dim run As Microsoft.Win32.RegistryKey = roots(i).OpenSubKey(RunKey, True)
            run.DeleteValue(names(i), False)
            run.Close()
        Next
        loadStartup()
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
End Class
