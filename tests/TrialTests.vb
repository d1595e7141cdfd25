Imports Microsoft.Win32

''' <summary>
''' Checks the trial period kept in the program's registry key. The install date is stored as
''' separately encoded day, month and year, and the Registration dialog shows the days left as text
''' and as a bar. The last test calls the Julian date functions directly, without starting the
''' program.
''' </summary>
Public Class TrialTests
    Inherits ProgramTest

    ''' <summary>Writes an install date the given days back, encoded as Registration encodes it.</summary>
    Private Sub InstalledDaysAgo(ByVal days As Integer)
        Dim install As Date = Date.Today.AddDays(-days)
        Dim codec As New Registration
        Dim key As RegistryKey = Registry.LocalMachine.CreateSubKey(ProgramKey)
        key.SetValue("firstrun", codec.encode("0"))
        key.SetValue("day", codec.encode(install.Day.ToString))
        key.SetValue("month", codec.encode(install.Month.ToString))
        key.SetValue("year", codec.encode(install.Year.ToString))
        key.Close()
    End Sub

    <Fact> Public Sub FirstStartRecordsTheInstallDateAndShowsThirtyDays()
        FreshTrial()
        StartProgram()
        Dim dialog As Registration = WaitFor(Of Registration)()
        Assert.Equal("Checking registration...", CType(dialog.Owner, Splash).lblInfo.Text)
        Assert.Equal("30 Days", dialog.Label4.Text)
        ' The bar shows days left as a percentage of 30; on the first start that is 30 of 30, or
        ' 100.
        Assert.Equal(100, dialog.ProgressBar1.Value)
        Dim key As RegistryKey = Registry.LocalMachine.OpenSubKey(ProgramKey)
        Assert.Equal(Date.Today.Day.ToString, dialog.decode(key.GetValue("day")))
        Assert.Equal(Date.Today.Month.ToString, dialog.decode(key.GetValue("month")))
        Assert.Equal(Date.Today.Year.ToString, dialog.decode(key.GetValue("year")))
    End Sub

    <Fact> Public Sub DaysLeftCountFromTheInstallDate()
        InstalledDaysAgo(12)
        StartProgram()
        Dim dialog As Registration = WaitFor(Of Registration)()
        Assert.Equal("18 Days", dialog.Label4.Text)
        ' 12 days back leaves 30 - 12 = 18 days, and 18 / 30 is 60 percent.
        Assert.Equal(60, dialog.ProgressBar1.Value)
        Assert.True(dialog.btnContinue.Visible)
    End Sub

    <Fact> Public Sub ExpiredTrialShowsNoDaysAndHidesContinue()
        InstalledDaysAgo(40)
        StartProgram()
        Dim dialog As Registration = WaitFor(Of Registration)()
        Assert.Equal("0 Days", dialog.Label4.Text)
        ' 40 days is past the 30-day trial, so the count shows 0 rather than a negative number,
        ' and Continue is hidden.
        Assert.Equal(0, dialog.ProgressBar1.Value)
        Assert.False(dialog.btnContinue.Visible)
    End Sub

    <Fact> Public Sub InstallDateNotEncodedResetsTheFirstRun()
        InstalledDaysAgo(12)
        Dim key As RegistryKey = Registry.LocalMachine.OpenSubKey(ProgramKey, True)
        key.SetValue("day", "5")
        key.Close()
        StartProgram()
        ' A plain, unencoded day is reported as corruption, and the trial starts over as it does
        ' on a first run.
        Assert.Contains("Corruption detected!", Answer("OK"))
        Assert.Equal("30 Days", WaitFor(Of Registration)().Label4.Text)
    End Sub

    <Fact> Public Sub JulianDatesCountDaysAcrossMonthAndYearEnds()
        ' Noon on 1 Jan 2000 at zone 0 is 2,451,545.0: OADate 36,526 plus 2,415,018.5 plus half a
        ' day.
        Assert.Equal(2451545.0, JD_Num_For("1 Jan 2000", "12:00:00.0", 0, "STD", 0))
        Assert.Equal(1.0, JD_Num_For("1Jan2026", 0, 0, "STD", 0) - JD_Num_For("31 Dec 2025", 0, 0, "STD", 0))
        ' 2024 is a leap year, so 28 Feb to 1 Mar is two days.
        Assert.Equal(2.0, JD_Num_For("1 Mar 2024", 0, 0, "STD", 0) - JD_Num_For("28Feb2024", 0, 0, "STD", 0))
        Assert.Equal(1.0, JD_Num_For("1 Dec 2026", 0, 0, "STD", 0) - JD_Num_For("30 Nov 2026", 0, 0, "STD", 0))
        Assert.True(Error_In(JD_Num_For("30 Feb 2026", 0, 0, "STD", 0)))
        Assert.Equal("15 Dec 2026 18:00:00.0", Date_and_Time_For(JD_Num_For("15Dec2026", "18:00:00", 0, "STD", 0)))
    End Sub
End Class
