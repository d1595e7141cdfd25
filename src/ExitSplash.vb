' Shows a closing splash with cleanup status. It closes at once, or runs a countdown when
' DelTemp.registered is False. Load starts Timer1 and sets the status text, and each tick lowers
' the shared endtime field until reaching zero closes the form.
Partial Public Class ExitSplash
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    ''' <summary>
    ''' Seconds left in the countdown. Decimal keeps the 0.1 steps exact, so endtime can equal zero
    ''' exactly.
    ''' </summary>
    Dim endtime As Decimal = 10

    Sub updated(ByVal info As String)
        Me.lblinfo.Text = info
    End Sub
    Sub exits()
        Do Until endtime = 0
        Loop
    End Sub
    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        Process.Start("http://www.sample-software.example")

    End Sub

    Private Sub WebSite_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles WebSite.LinkClicked
        Process.Start("http://www.sample-software.example")

    End Sub

    Private Sub ExitSplash_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Timer1.Start()
        Me.updated("Saving log file...")
        ' Repaints now so each status message appears while Load is still running.
        Me.Refresh()
        Me.updated("Cleaning up...")
        Me.Refresh()
        GC.Collect()
        If DelTemp.registered = False Then

            endtime = 10


        Else
            Me.Close()
        End If
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' Starting from 10, exactly 100 ticks bring endtime to 0.
        endtime -= 0.1
        ' Decimal.Round rounds halves to even, so 9.9 shows 10 and 8.5 shows 8.
        Me.updated("Don't forget to register! ... " & Decimal.Round(endtime, 0).ToString)
        If endtime = 0 Then
            Me.Close()
        End If
    End Sub
End Class
