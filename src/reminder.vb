''' <summary>
''' Form that sets its label to a fixed purchase reminder on load, then lets the user open the
''' vendor web page, open the Upgrade form as a modal dialog, or close the reminder.
''' </summary>
Public Class reminder
    Inherits System.Windows.Forms.Form
    Dim message As String
    Private Sub reminder_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The text is set on every load, so each new instance shows the same message.
        message = "Contoso Soft would like to remind you to purchase this product! This purchase will allow you to fully utilize Delete Temp Files after the 30-day trial period has expired! You may visit www.contososoft.example/software to purchase a registration key. This purchase includes all updates to version 3.0 of this product."
        lblInfo.Text = message


    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Passing a URL to Process.Start lets the shell open it in the default browser.
        Process.Start("http://www.contososoft.example/software")
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Dim _upgrade As New Upgrade
        ' ShowDialog blocks this form until the Upgrade dialog is closed.
        _upgrade.ShowDialog()
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Me.Close()

    End Sub
End Class
