' Splash form whose label other code can set through updateinfo; when the form closes, it shows a
' status message, waits one second, then opens the Registration dialog modally.
Option Explicit On
Imports System
Imports Microsoft.VisualBasic
Imports System.Windows.Forms
Imports System.Diagnostics

Imports System.Threading
Imports System.Management
Imports Microsoft.Win32
Public Class Splash

    Sub updateinfo(ByVal info As String)
        lblInfo.Text = info

    End Sub
    Private Sub Splash_Exit(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Closed
        'does a registration check
        lblInfo.Text = "Checking registration..."
        ' Repaints now so the status text appears before Sleep blocks the UI thread.
        Me.Refresh()
        Dim regcheck As New Registration()
        Thread.Sleep(1000)

        regcheck.ShowDialog(Me)
    End Sub

    Private Sub WebSite_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles WebSite.LinkClicked
        Process.Start("http://www.contososoft.example")

    End Sub
End Class
