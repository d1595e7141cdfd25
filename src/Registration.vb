Imports Microsoft.Win32
Imports System.Security.Cryptography

''' <summary>
''' Trial and registration gate for the program. It keeps an encrypted registration marker and an
''' encrypted trial start date under HKEY_LOCAL_MACHINE\Software\ProgramName. It turns the start
''' date and today into a 30-day countdown using the form's own date-difference controls. The user
''' can then continue the trial, register through the Upgrade form, or open the purchase page.
''' </summary>
Public Class Registration
    Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
    ''' <summary>
    ''' Default-instance slot: DefInstance fills it lazily, and the constructor fills it when it
    ''' runs under DefInstance or for the start-up form.
    ''' </summary>
    Private Shared m_vb6FormDefInstance As Registration
    ''' <summary>
    ''' True only while DefInstance's getter is running New, so the constructor knows it is the
    ''' instance being created for the slot.
    ''' </summary>
    Private Shared m_InitializingDefInstance As Boolean

    ''' <summary>
    ''' Returns the cached form, creating a new one when none exists or the cached one has been
    ''' disposed, so a closed form is silently replaced on next access.
    ''' </summary>
    Public Shared Property DefInstance() As Registration
        Get
            If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
                m_InitializingDefInstance = True
                m_vb6FormDefInstance = New Registration
                m_InitializingDefInstance = False
            End If
            DefInstance = m_vb6FormDefInstance
        End Get
        Set(ByVal Value As Registration)
            m_vb6FormDefInstance = Value
        End Set
    End Property
    ''' <summary>
    ''' When the slot is empty, the constructor registers itself if DefInstance is building it, or
    ''' if this form's type declares the assembly entry point. Any exception from that reflection
    ''' lookup is swallowed, leaving the slot empty.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        If m_vb6FormDefInstance Is Nothing Then
            If m_InitializingDefInstance Then
                m_vb6FormDefInstance = Me
            Else
                Try
                    'For the start-up form, the first instance created is the default instance.
                    If System.Reflection.Assembly.GetExecutingAssembly.EntryPoint.DeclaringType Is Me.GetType Then
                        m_vb6FormDefInstance = Me
                    End If
                Catch
                End Try
            End If
        End If
        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub
    ''' <summary>
    ''' Shared across instances; Registration2_Load treats the value "Yes" as a purchase just
    ''' completed and stores the registered marker.
    ''' </summary>
    Public Shared IsOK As String = "No"
#End Region

    ''' <summary>
    ''' Runs once: the timer is switched off first so it cannot fire again. When GetReg left OK
    ''' equal to the decrypted marker, the form hides and closes; otherwise it stays open with the
    ''' timer stopped.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Timer1.Enabled = False
        If OK = "#Vgr3s" Then
            Me.Hide()
            LoadProgram()
        Else
            Timer1.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' Writes the registered state: it creates the product key under SOFTWARE if needed, then
    ''' reopens it writable and stores the double-encrypted marker as "regstatus". Registry key
    ''' names are case-insensitive, so "SOFTWARE" and "Software" reach the same key.
    ''' </summary>
    Sub SetOK()
        Dim Reg As RegistryKey
        Reg = Registry.LocalMachine.OpenSubKey("SOFTWARE", True)
        Reg.CreateSubKey(ProgramName & "\")
        Reg.Close()
        Reg = Registry.LocalMachine.OpenSubKey("Software\" & ProgramName & "\", True)
        Reg.SetValue("regstatus", encode("#Vgr3s"))
        Reg.Close()
    End Sub

    ''' <summary>
    ''' Reads "regstatus", where the default "0" means not registered, and peels the two encryption
    ''' layers in the reverse of encode's order (des2, then des). A decrypted value other than the
    ''' marker triggers a message, a reset to "0" and a recursive call. That call reads "0", skips
    ''' decryption and leaves OK as "0", so the registered branch below is skipped. GetDaysLeft then
    ''' runs both in the recursive call and again here.
    ''' </summary>
    Sub GetReg()
        Try
            Dim Reg As RegistryKey
            Reg = Registry.LocalMachine.OpenSubKey("Software\" & ProgramName & "\", True)
            ' OK is a class field, so the value read here stays visible to Timer1_Tick and
            ' Registration2_Load after this method returns.
            OK = Reg.GetValue("regstatus", "0").ToString()
            If OK <> "0" Then
                decryptionLayer2 = des2.Decrypt(OK)
                decryptionLayer1 = des.Decrypt(decryptionLayer2)
                OK = decryptionLayer1
                If OK <> "#Vgr3s" Then
                    MsgBox("Internal Error: Corruption detected!" + Chr(13) + Chr(13) + "More information:" + Chr(13) & _
                           "There may be a corruption in this program. If this error happens again please contact support@brightpath-software.example in response to error code 182.", _
                           MsgBoxStyle.Critical, "0x00187")
                    Reg.SetValue("regstatus", "0")
                    GetReg()
                End If
                ' Marks the shared DelTemp state as registered and triggered before the form
                ' closes itself.
                If OK = "#Vgr3s" Then
                    DelTemp.registered = True
                    DelTemp.trigger = True
                    LoadProgram()
                End If
            End If
            Reg.Close()
            ' On a first run this call goes to SetFirstRun and writes the start date; the later
            ' call from Registration2_Load then finds the encoded firstrun flag and reads that
            ' date back.
            GetDaysLeft(accesscode)
        Catch
            Dim Reg As RegistryKey
            Reg = Registry.LocalMachine.OpenSubKey("Software\" & ProgramName & "\", True)
            MsgBox("Internal Error: Corruption detected!" + Chr(13) + Chr(13) + "More information:" + Chr(13) & _
                           "There is a corruption in this program. Please contact support@brightpath-software.example in response to error code 187.", _
                           MsgBoxStyle.Critical, "0x00187")
            Reg.SetValue("regstatus", "0")
            GetReg()
        End Try
    End Sub
    ''' <summary>
    ''' The product key is created before GetReg so its OpenSubKey call finds it. A fresh purchase
    ''' (IsOK "Yes") or an OK of "7.5" stores the marker and closes the form. Otherwise the trial
    ''' pipeline runs in this order: load the start date, build the two dates and the day
    ''' difference, fill the bar, set the Continue button, and show the days left.
    ''' </summary>
    Private Sub Registration2_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim Reg As RegistryKey
        Reg = Registry.LocalMachine.OpenSubKey("SOFTWARE", True)
        Reg.CreateSubKey(ProgramName & "\")
        Reg.Close()

        GetReg()

        If IsOK = "Yes" Then
            MsgBox("Brightpath Software thanks you for your purchase.", MsgBoxStyle.Information, "Registration2 Success!")
            SetOK()
            changebutton()
            LoadProgram()
        Else
            ' Setting Initialized to "Yes" makes Date_and_Time_Form_Load exit early when it runs
            ' after this handler, so it cannot overwrite Date1.
            If Initialized.Text <> "Yes" Then
                Initialized.Text = "Yes"
            End If
            If OK = "7.5" Then
                MsgBox("Brightpath Software thanks you for your purchase!", MsgBoxStyle.Information, "Registration2 Success!")
                SetOK()
                LoadProgram()
                Me.Hide()
            Else
                ' GetDaysLeft must come first so Day, Month and Year hold the stored start date.
                ' DateProcess runs DayDif, which sets DaysLeft. FillProgressBar and CheckOKProceed
                ' both read DaysLeft.
                GetDaysLeft(accesscode)
                DateProcess()
                FillProgressBar()
                CheckOKProceed()
                Label4.Text = DaysLeft + " Days"
            End If
            ' A second DateProcess pass leaves Month unchanged because it already holds a name
            ' such as "Jun", and no numeric comparison matches it.
            DateProcess()
            Timer1.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Both callers pass accesscode, so the guard only fails if a different string is supplied. A
    ''' stored firstrun other than the literal "1" counts as not first run; SetFirstRun stores
    ''' encode("0") there. Each date part is read with today's value as default. A value as short as
    ''' a plain number (two characters for day or month, four for year) is treated as not encoded.
    ''' In that case firstrun is reset to "1" and the method recurses, so SetFirstRun rewrites the
    ''' start date.
    ''' </summary>
    Public Sub GetDaysLeft(ByVal Access_Code As String)
        Dim Reg As RegistryKey
        If Access_Code = accesscode Then
            Reg = Registry.LocalMachine.OpenSubKey("Software\" & ProgramName & "\", False)
            ' Opened read-only here. The else branch reopens the key writable because it may reset
            ' firstrun.
            FirstRun = Reg.GetValue("firstrun", "1").ToString()
            Reg.Close()
            If FirstRun = "1" Then
                SetFirstRun()
            Else
                Reg = Registry.LocalMachine.OpenSubKey("Software\" & ProgramName & "\", True)
                Day = Reg.GetValue("day", Date.Today.Day).ToString()
                If Day.Length <= 2 Then
                    Reg.SetValue("firstrun", "1")
                    GetDaysLeft(accesscode)
                End If
                Day = decode(Day)
                Reg.Close()
                Reg = Registry.LocalMachine.OpenSubKey("Software\" & ProgramName & "\", True)
                Month = Reg.GetValue("month", Date.Today.Month).ToString()
                If Month.Length <= 2 Then
                    Reg.SetValue("firstrun", "1")
                    GetDaysLeft(accesscode)
                End If
                Month = decode(Month)
                Reg.Close()
                Reg = Registry.LocalMachine.OpenSubKey("Software\" & ProgramName & "\", True)
                Year = Reg.GetValue("year", Date.Today.Year).ToString()
                If Year.Length <= 4 Then
                    Reg.SetValue("firstrun", "1")
                    GetDaysLeft(accesscode)
                End If
                Year = decode(Year)
                Reg.Close()
                'REGISTRY ACCESSED SUCCESSFULLY - Silent (Do Nothing On Success)
            End If
        Else
            MsgBox("Internal Error: Corruption detected!" + Chr(13) + Chr(13) + "More information:" + Chr(13) & _
                   "There is a corruption in this program. Please contact support@brightpath-software.example in response to error code 402.", _
                   MsgBoxStyle.Critical, "0x00402")
        End If
    End Sub
    ''' <summary>
    ''' Records the trial start: the encoded firstrun flag, then today's day, month and year, each
    ''' encoded separately without zero padding. For example, the 5th of March is stored from the
    ''' strings "5" and "3". CreateSubKey opens an existing key rather than failing, so the repeated
    ''' create steps are harmless. The version string is stored unencoded.
    ''' </summary>
    Public Sub SetFirstRun()
        Dim Reg As RegistryKey
        Dim Encoded_Data As String
        Dim Data As String

        'REGISTRY ACCESSED SUCCESSFULLY - Change Registry
        Reg = Registry.LocalMachine.OpenSubKey("SOFTWARE", True)
        Reg.CreateSubKey("" + ProgramName + "\")
        Reg.Close()
        Reg = Registry.LocalMachine.OpenSubKey("Software\" & ProgramName & "\", True)
        Data = "0"
        Encoded_Data = encode(Data)
        Reg.SetValue("firstrun", Encoded_Data)
        Reg.Close()

        Reg = Registry.LocalMachine.OpenSubKey("SOFTWARE", True)
        ' Also creates a child key named after the application's ProductName below the program
        ' key; the values below are still written to the program key itself.
        Reg.CreateSubKey("" + ProgramName + "\" & Me.ProductName)
        Reg.Close()
        Reg = Registry.LocalMachine.OpenSubKey("Software\" & ProgramName & "\", True)
        Data = Date.Today.Day.ToString
        Encoded_Data = encode(Data)
        Reg.SetValue("day", Encoded_Data)
        Reg.Close()
        Reg = Registry.LocalMachine.OpenSubKey("SOFTWARE", True)
        Reg.CreateSubKey("" + ProgramName + "\")
        Reg.Close()
        Reg = Registry.LocalMachine.OpenSubKey("Software\" & ProgramName & "\", True)
        Data = Date.Today.Month.ToString
        Encoded_Data = encode(Data)
        Reg.SetValue("month", Encoded_Data)
        Reg.Close()
        Reg = Registry.LocalMachine.OpenSubKey("SOFTWARE", True)
        Reg.CreateSubKey("" + ProgramName + "\")
        Reg.Close()
        Reg = Registry.LocalMachine.OpenSubKey("Software\" & ProgramName & "\", True)
        Data = Date.Today.Year.ToString
        Encoded_Data = encode(Data)
        Reg.SetValue("year", Encoded_Data)
        Reg.Close()
        Reg = Registry.LocalMachine.OpenSubKey("Software\" & ProgramName & "\", True)
        Data = "3.7.0"
        Reg.SetValue("version", Data)
        Reg.Close()
    End Sub
    ''' <summary>
    ''' Builds Date1 from the stored start date as "day Mon year", for example "5 Mar 2024", and
    ''' Date2 from today as day, month name and year with no spaces. It then hands both to DayDif.
    ''' Only the strings "1" through "12" are converted, so a Month already holding a name passes
    ''' through unchanged.
    ''' </summary>
    Public Sub DateProcess()
        If Month = "1" Then
            Month = "Jan"
        End If
        If Month = "2" Then
            Month = "Feb"
        End If
        If Month = "3" Then
            Month = "Mar"
        End If
        If Month = "4" Then
            Month = "Apr"
        End If
        If Month = "5" Then
            Month = "May"
        End If
        If Month = "6" Then
            Month = "Jun"
        End If
        If Month = "7" Then
            Month = "Jul"
        End If
        If Month = "8" Then
            Month = "Aug"
        End If
        If Month = "9" Then
            Month = "Sep"
        End If
        If Month = "10" Then
            Month = "Oct"
        End If
        If Month = "11" Then
            Month = "Nov"
        End If
        If Month = "12" Then
            Month = "Dec"
        End If
        Date1.Text = Day & " " & Month & " " & Year
        Dim Month_string As String
        Dim Day_string As String
        Dim Year_string As String
        Month_string = Date.Today.Month.ToString
        If Month_string = "1" Then
            Month_string = "Jan"
        End If
        If Month_string = "2" Then
            Month_string = "Feb"
        End If
        If Month_string = "3" Then
            Month_string = "Mar"
        End If
        If Month_string = "4" Then
            Month_string = "Apr"
        End If
        If Month_string = "5" Then
            Month_string = "May"
        End If
        If Month_string = "6" Then
            Month_string = "Jun"
        End If
        If Month_string = "7" Then
            Month_string = "Jul"
        End If
        If Month_string = "8" Then
            Month_string = "Aug"
        End If
        If Month_string = "9" Then
            Month_string = "Sep"
        End If
        If Month_string = "10" Then
            Month_string = "Oct"
        End If
        If Month_string = "11" Then
            Month_string = "Nov"
        End If
        If Month_string = "12" Then
            Month_string = "Dec"
        End If

        Day_string = Date.Today.Day.ToString
        Year_string = Date.Today.Year.ToString

        Date2.Text = Day_string & Month_string & Year_string

        ' 3. COMPUTE date1 - date2
        DayDif()
    End Sub
    ''' <summary>
    ''' Percent of the 30-day trial still left, kept as a string and converted implicitly at each
    ''' step. For example, DaysLeft "15" gives 0.5, then 50, so the bar shows 50. DayDif keeps
    ''' DaysLeft between 0 and 30, so the value stays within 0 to 100.
    ''' </summary>
    Public Sub FillProgressBar()
        Percent = (DaysLeft / 30).ToString
        Percent = (Percent * 100).ToString
        ProgressBar1.Value = Percent
    End Sub
    ''' <summary>
    ''' Zero days left hides Continue without a message. More than 30 cannot come from DayDif's
    ''' clamp, so that case is reported as registry corruption. Any value from 1 to 30 shows and
    ''' enables Continue.
    ''' </summary>
    Public Sub CheckOKProceed()
        If DaysLeft = "0" Then
            btnContinue.Enabled = False
            btnContinue.Visible = False
        Else
            If CDbl(DaysLeft) > 30 Then
                btnContinue.Enabled = False
                btnContinue.Visible = False
                MsgBox("Corruption detected!: " & Chr(13) & Chr(13) + "More information:" + Chr(13) & _
                       "Registry corruption has been detected. Please contact support@brightpath-software.example in reference to error code 600", _
                       MsgBoxStyle.Critical, "0x00600")
            Else
                btnContinue.Enabled = True
                btnContinue.Visible = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Opens the Upgrade form and hides this one; this handler has no Handles clause, so the shown
    ''' code does not connect it to any button.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim newRegUpgrade As New Upgrade
        newRegUpgrade.Show()
        Me.Hide()
    End Sub

    ''' <summary>
    ''' Fills Time1 with the current time and Date1 with today, only when Registration2_Load has not
    ''' already marked Initialized as "Yes".
    ''' </summary>
    Private Sub Date_and_Time_Form_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        If Initialized.Text = "Yes" Then Exit Sub
        Time1.Text = Format(TimeOfDay, "hh:mm:ss")
        Date1.Text = Format(Today, "dd Mmm Yyyy") & " AD"
        Initialized.Text = "Yes"
    End Sub


    ''' <summary>
    ''' In difference mode, each date is first converted without a time and checked with Error_In.
    ''' Date_For then rewrites the field in normalized form, and the conversion is repeated with the
    ''' time to get JDN and JDNR. If Date2 is earlier the two sides are swapped, so the whole-day
    ''' count is never negative. In offset mode, N_Days is added to and subtracted from Date1 and
    ''' Time1. Unlike DayDif, this handler shows the day count and stores elapsed days, not days
    ''' remaining, in DaysLeft.
    ''' </summary>
    Private Sub Compute_Button_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Compute_Button.Click
        Dim Number_Of_Days As String
        If Difference_Option.Checked Then
            Dim var1 As Object
            Dim var2 As Object
            Dim var3 As Object
            Dim var4 As Object
            var1 = Date1.Text.ToString
            var2 = 0
            var3 = 0
            var4 = "STD"
            Dim var5 As Object
            var5 = 0
            Dim JD_Num_For_1 As Object
            JD_Num_For_1 = JD_Num_For(var1, var2, var3, var4, var5)
            Dim JulianDate1 As Object
            JulianDate1 = JD_Num_For_1
            If Error_In(JulianDate1) Then
                Result.Text = "ERROR: Invalid Date 1"
                Call Beep()
                Exit Sub
            End If
            Date1.Text = Date_For(JulianDate1).ToString
            var1 = Date1.Text.ToString
            var2 = Time1.Text.ToString
            var3 = 0
            var4 = "STD"
            var5 = 0
            Dim JD_Num_For_2 As Object
            JD_Num_For_2 = JD_Num_For(var1, var2, var3, var4, var5)
            Dim JDN As String
            JDN = JD_Num_For_2.ToString
            Dim TimeDayFrac1 As Object
            TimeDayFrac1 = Day_Frac_For(Time1)
            ' The time is accepted only as a fraction of a day from 0 to 1; anything outside that
            ' range stops the computation before any field changes.
            If TimeDayFrac1 < 0 Or TimeDayFrac1 > 1 Then
                Result.Text = "ERROR: Invalid Time 1 - Must be positive and < 24 hr."
                Call Beep()
                Exit Sub
            End If
            Time1.Text = Time_For(TimeDayFrac1).ToString
            var1 = Date2.Text.ToString
            var2 = 0
            var3 = 0
            var4 = "STD"
            var5 = 0
            Dim JD_Num_For_3 As Object
            JD_Num_For_3 = JD_Num_For(var1, var2, var3, var4, var5)
            Dim JulianDate2 As Object
            JulianDate2 = JD_Num_For_3
            If Error_In(JulianDate2) Then
                Result.Text = "ERROR: Invalid Date 2"
                Call Beep()
                Exit Sub
            End If
            Date2.Text = Date_For(JulianDate2).ToString
            var1 = Date2.Text.ToString
            var2 = Time2.Text.ToString
            var3 = 0
            var4 = "STD"
            var5 = 0
            Dim JD_Num_For_4 As Object
            JD_Num_For_4 = JD_Num_For(var1, var2, var3, var4, var5)
            Dim JDNR As String
            JDNR = JD_Num_For_4.ToString
            Dim TimeDayFrac2 As Object
            TimeDayFrac2 = Day_Frac_For(Time2)
            If TimeDayFrac2 < 0 Or TimeDayFrac2 > 1 Then
                Result.Text = "ERROR: Invalid Time 2 - Must be positive and < 24 hr."
                Call Beep()
                Exit Sub
            End If
            Time2.Text = Time_For(TimeDayFrac2).ToString
            Dim Temp_Var As Object
            Temp_Var = TimeDayFrac2
            If Val(JDNR) < Val(JDN) Then
                Temp_Var = Date1.Text
                Date1.Text = Date2.Text
                Date2.Text = Temp_Var.ToString
                Temp_Var = Time1.Text
                Time1.Text = Time2.Text
                Time2.Text = Temp_Var.ToString
                Temp_Var = JDN
                JDN = JDNR
                JDNR = Temp_Var.ToString
            End If
            ' Int truncates the Julian difference to whole days. For example, 3.5 days gives 3,
            ' and the half day is reported through Time_Dif instead.
            Number_Of_Days = Int(CDbl(JDNR) - CDbl(JDN))
            If CDbl(Number_Of_Days) <> 0 Then
                Number_Of_Days = Number_Of_Days
                If Val(Number_Of_Days) <> 1 Then Number_Of_Days = Number_Of_Days
                Number_Of_Days = Number_Of_Days
            Else
                Number_Of_Days = "0"
            End If
            Dim Time_Dif As String
            Dim Time_Div As String
            Time_Div = (CDbl(Day_Frac_For(Time2)) - CDbl(Day_Frac_For(Time1))).ToString
            ' A negative time difference wraps by one day. For example, Time1 at 0.75 and Time2 at
            ' 0.25 give -0.5, which becomes 0.5.
            If CDbl(Time_Div) < 0 Then
                Time_Div = CStr(CDbl(Time_Div) + 1)
            End If
            var1 = Time_Div.ToString
            Time_Dif = Time_For(var1).ToString

            Dim Total_Weeks As String
            Dim Total_Days As String
            Dim Toto As Object
            ' Adds a weeks breakdown only above 7 days. For example, 17 days gives 17 \ 7 = 2
            ' weeks and 17 Mod 7 = 3, so the text reads "17 days = 2 weeks and 3 days".
            If Val(Number_Of_Days) > 7 Then
                Toto = (Val(Number_Of_Days) \ 7)
                Total_Weeks = CStr(Val(Number_Of_Days)) + " days = " + Toto.ToString + " week"
                If CDbl(Toto) > 1 Then
                    Total_Weeks = Total_Weeks + "s"
                End If
                Toto = (Val(Number_Of_Days) Mod 7)
                If CDbl(Toto) > 0 Then
                    Total_Days = " and " + CStr(CDbl(Toto)) + " day"
                    If CDbl(Toto) > 1 Then
                        Total_Days = Total_Days + "s"
                    End If

                Else
                    Total_Days = ""
                End If
            Else
                Total_Weeks = ""
                Total_Days = ""
            End If
            Result.Text = "Date/Time Difference is" & (Chr(13) & Chr(10)) & Number_Of_Days & Time_Dif & (Chr(13) & Chr(10)) & Total_Weeks + Total_Days
        Else
            Dim Variable4 As Object
            Dim var4 As Object
            Dim var3 As Object
            Dim var2 As Object
            Dim var1 As Object
            ' The day offset is taken as an absolute value, so "-5" and "5" behave the same.
            Variable4 = Math.Abs(Val(Trim(N_Days.Text)))
            N_Days.Text = Variable4.ToString
            If Variable4 = 0 Or Variable4 > 1 Then
                N_Days.Text = N_Days.Text
            End If
            var1 = Date1.Text.ToString
            var2 = 0
            var3 = 0
            var4 = "STD"
            Dim var5 As Object
            var5 = 0
            Dim JD_Num_For_1 As Object
            JD_Num_For_1 = JD_Num_For(var1, var2, var3, var4, var5)
            Dim JulianDate1 As Object
            JulianDate1 = JD_Num_For_1
            If Error_In(JulianDate1) Then
                Result.Text = "ERROR: Invalid Date 1"
                Call Beep()
                Exit Sub
            End If
            Date1.Text = Date_For(JulianDate1).ToString
            var1 = Date1.Text.ToString
            var2 = Time1.Text.ToString
            var3 = 0
            var4 = "STD"
            var5 = 0
            Dim JD_Num_For_2 As Object
            JD_Num_For_2 = JD_Num_For(var1, var2, var3, var4, var5)
            Dim JDN As String
            JDN = JD_Num_For_2.ToString
            Dim TimeDayFrac3 As Object
            TimeDayFrac3 = Day_Frac_For(Time1)
            If TimeDayFrac3 < 0 Or TimeDayFrac3 > 1 Then
                Result.Text = "ERROR: Invalid Time 1 - Must be positive and < 24 hr."
                Call Beep()
                Exit Sub
            End If
            Time1.Text = Time_For(TimeDayFrac3).ToString
            Dim TimeDayFrac4 As Object
            TimeDayFrac4 = Day_Frac_For(Time2)
            If TimeDayFrac4 < 0 Or TimeDayFrac4 > 1 Then
                Result.Text = "ERROR: Invalid Time 2 - Must be positive and < 24 hr."
                Call Beep()
                Exit Sub
            End If
            Time2.Text = Time_For(TimeDayFrac4).ToString
            Dim day1 As Object
            ' The offset results subtract or add both N_Days and Time2's day fraction. The range
            ' check then rejects any result below -0.5, the limit named in the error message.
            day1 = (CDbl(JDN) - Val(N_Days.Text)) - CDbl(Day_Frac_For(Time2))
            Dim day2 As Object
            day2 = CDbl(JDN) + Val(N_Days.Text) + CDbl(Day_Frac_For(Time2))
            If day1 < -0.5 Or day2 < -0.5 Then
                Result.Text = "ERROR: Out of calendar range - Prior to 1 Jan 4713 BC"
                Call Beep()
                Exit Sub
            End If
            day1 = "- N Days/Time = " + Date_and_Time_For(day1).ToString
            day2 = "+ N Days/Time = " + Date_and_Time_For(day2).ToString
            Result.Text = day1.ToString + vbCrLf + vbCrLf + day2.ToString
        End If
        ' The offset branch never assigns Number_Of_Days, so it reaches this point empty and is
        ' reported as "0".
        If Number_Of_Days = "" Then Number_Of_Days = "0"
        MsgBox(Number_Of_Days)
        DaysLeft = Number_Of_Days
    End Sub
    ''' <summary>
    ''' Same date-difference steps as Compute_Button_Click, applied to Date1 (trial start) and Date2
    ''' (today). The result becomes the days remaining instead of a message. Any early Exit Sub
    ''' leaves DaysLeft at its previous value, which is "30" for a new form.
    ''' </summary>
    Private Sub DayDif()
        Dim Number_Of_Days As String
        If Difference_Option.Checked Then
            Dim var1 As Object
            Dim var2 As Object
            Dim var3 As Object
            Dim var4 As Object
            var1 = Date1.Text.ToString
            var2 = 0
            var3 = 0
            var4 = "STD"
            Dim var5 As Object
            var5 = 0
            Dim JD_Num_For_1 As Object
            JD_Num_For_1 = JD_Num_For(var1, var2, var3, var4, var5)
            Dim JulianDate1 As Object
            JulianDate1 = JD_Num_For_1
            If Error_In(JulianDate1) Then
                Result.Text = "ERROR: Invalid Date 1"
                Call Beep()
                Exit Sub
            End If
            Date1.Text = Date_For(JulianDate1).ToString
            var1 = Date1.Text.ToString
            var2 = Time1.Text.ToString
            var3 = 0
            var4 = "STD"
            var5 = 0
            Dim JD_Num_For_2 As Object
            JD_Num_For_2 = JD_Num_For(var1, var2, var3, var4, var5)
            Dim JDN As String
            JDN = JD_Num_For_2.ToString
            Dim TimeDayFrac1 As Object
            TimeDayFrac1 = Day_Frac_For(Time1)
            If TimeDayFrac1 < 0 Or TimeDayFrac1 > 1 Then
                Result.Text = "ERROR: Invalid Time 1 - Must be positive and < 24 hr."
                Call Beep()
                Exit Sub
            End If
            Time1.Text = Time_For(TimeDayFrac1).ToString
            var1 = Date2.Text.ToString
            var2 = 0
            var3 = 0
            var4 = "STD"
            var5 = 0
            Dim JD_Num_For_3 As Object
            JD_Num_For_3 = JD_Num_For(var1, var2, var3, var4, var5)
            Dim JulianDate2 As Object
            JulianDate2 = JD_Num_For_3
            If Error_In(JulianDate2) Then
                Result.Text = "ERROR: Invalid Date 2"
                Call Beep()
                Exit Sub
            End If
            Date2.Text = Date_For(JulianDate2).ToString
            var1 = Date2.Text.ToString
            var2 = Time2.Text.ToString
            var3 = 0
            var4 = "STD"
            var5 = 0
            Dim JD_Num_For_4 As Object
            JD_Num_For_4 = JD_Num_For(var1, var2, var3, var4, var5)
            Dim JDNR As String
            JDNR = JD_Num_For_4.ToString
            Dim TimeDayFrac2 As Object
            TimeDayFrac2 = Day_Frac_For(Time2)
            If TimeDayFrac2 < 0 Or TimeDayFrac2 > 1 Then
                Result.Text = "ERROR: Invalid Time 2 - Must be positive and < 24 hr."
                Call Beep()
                Exit Sub
            End If
            Time2.Text = Time_For(TimeDayFrac2).ToString
            Dim Temp_Var As Object
            Temp_Var = TimeDayFrac2
            If Val(JDNR) < Val(JDN) Then
                Temp_Var = Date1.Text
                Date1.Text = Date2.Text
                Date2.Text = Temp_Var.ToString
                Temp_Var = Time1.Text
                Time1.Text = Time2.Text
                Time2.Text = Temp_Var.ToString
                Temp_Var = JDN
                JDN = JDNR
                JDNR = Temp_Var.ToString
            End If
            Number_Of_Days = Int(CDbl(JDNR) - CDbl(JDN))
            If CDbl(Number_Of_Days) <> 0 Then
                Number_Of_Days = Number_Of_Days
                If Val(Number_Of_Days) <> 1 Then Number_Of_Days = Number_Of_Days
                Number_Of_Days = Number_Of_Days
            Else
                Number_Of_Days = "0"
            End If
            Dim Time_Dif As String
            Dim Time_Div As String
            Time_Div = (CDbl(Day_Frac_For(Time2)) - CDbl(Day_Frac_For(Time1))).ToString
            If CDbl(Time_Div) < 0 Then
                Time_Div = CStr(CDbl(Time_Div) + 1)
            End If
            var1 = Time_Div.ToString
            Time_Dif = Time_For(var1).ToString
            Dim Total_Weeks As String
            Dim Total_Days As String
            Dim Toto As Object
            If Val(Number_Of_Days) > 7 Then
                Toto = (Val(Number_Of_Days) \ 7)
                Total_Weeks = CStr(Val(Number_Of_Days)) + " days = " + Toto.ToString + " week"
                If CDbl(Toto) > 1 Then
                    Total_Weeks = Total_Weeks + "s"
                End If
                Toto = (Val(Number_Of_Days) Mod 7)
                If CDbl(Toto) > 0 Then
                    Total_Days = " and " + Toto.ToString + " day"
                    If CDbl(Toto) > 1 Then
                        Total_Days = Total_Days + "s"
                    End If
                Else
                    Total_Days = ""
                End If
            Else
                Total_Weeks = ""
                Total_Days = ""
            End If
            Result.Text = "Date/Time Difference is" & (Chr(13) & Chr(10)) & Number_Of_Days & Time_Dif & (Chr(13) & Chr(10)) & Total_Weeks + Total_Days
        Else
            Dim Variable4 As Object
            Dim var4 As Object
            Dim var3 As Object
            Dim var2 As Object
            Dim var1 As Object
            Variable4 = Math.Abs(Val(Trim(N_Days.Text)))
            N_Days.Text = Variable4.ToString
            If Variable4 = 0 Or Variable4 > 1 Then
                N_Days.Text = N_Days.Text
            End If
            var1 = Date1.Text.ToString
            var2 = 0
            var3 = 0
            var4 = "STD"
            Dim var5 As Object
            var5 = 0
            Dim JD_Num_For_1 As Object
            JD_Num_For_1 = JD_Num_For(var1, var2, var3, var4, var5)
            Dim JulianDate1 As Object
            JulianDate1 = JD_Num_For_1
            If Error_In(JulianDate1) Then
                Result.Text = "ERROR: Invalid Date 1"
                Call Beep()
                Exit Sub
            End If
            Date1.Text = Date_For(JulianDate1).ToString
            var1 = Date1.Text.ToString
            var2 = Time1.Text.ToString
            var3 = 0
            var4 = "STD"
            var5 = 0
            Dim JD_Num_For_2 As Object
            JD_Num_For_2 = JD_Num_For(var1, var2, var3, var4, var5)
            Dim JDN As String
            JDN = JD_Num_For_2.ToString
            Dim TimeDayFrac3 As Object
            TimeDayFrac3 = Day_Frac_For(Time1)
            If TimeDayFrac3 < 0 Or TimeDayFrac3 > 1 Then
                Result.Text = "ERROR: Invalid Time 1 - Must be positive and < 24 hr."
                Call Beep()
                Exit Sub
            End If
            Time1.Text = Time_For(TimeDayFrac3).ToString
            Dim TimeDayFrac4 As Object
            TimeDayFrac4 = Day_Frac_For(Time2)
            If TimeDayFrac4 < 0 Or TimeDayFrac4 > 1 Then
                Result.Text = "ERROR: Invalid Time 2 - Must be positive and < 24 hr."
                Call Beep()
                Exit Sub
            End If
            Time2.Text = Time_For(TimeDayFrac4).ToString
            Dim day1 As Object
            day1 = (CDbl(JDN) - Val(N_Days.Text)) - CDbl(Day_Frac_For(Time2))
            Dim day2 As Object
            day2 = CDbl(JDN) + Val(N_Days.Text) + CDbl(Day_Frac_For(Time2))
            If day1 < -0.5 Or day2 < -0.5 Then
                Result.Text = "ERROR: Out of calendar range - Prior to 1 Jan 4713 BC"
                Call Beep()
                Exit Sub
            End If
            day1 = "- N Days/Time = " + Date_and_Time_For(day1).ToString
            day2 = "+ N Days/Time = " + Date_and_Time_For(day2).ToString
            Result.Text = day1.ToString + vbCrLf + vbCrLf + day2.ToString
        End If
        If Number_Of_Days = "" Then Number_Of_Days = "0"
        ' Elapsed days are capped at 30, so DaysLeft never goes below zero. For example, 12
        ' elapsed days give "18", and 45 days are capped to 30, giving "0".
        If CDbl(Number_Of_Days) > 30 Then Number_Of_Days = "30"
        DaysLeft = (30 - CDbl(Number_Of_Days)).ToString
    End Sub

    ''' <summary>
    ''' Each date, time or day-count edit clears the previous result, so a shown result always
    ''' matches the current inputs.
    ''' </summary>
    Private Sub Time1_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Time1.TextChanged
        Result.Text = ""
    End Sub

    Private Sub Date1_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Date1.TextChanged
        Result.Text = ""
    End Sub

    Private Sub Time2_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Time2.TextChanged
        Result.Text = ""
    End Sub

    Private Sub Date2_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Date2.TextChanged
        Result.Text = ""
    End Sub

    Private Sub N_Days_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles N_Days.TextChanged
        Result.Text = ""
    End Sub
    ''' <summary>
    ''' Closes this form so the program's start-up can go on past it.
    ''' </summary>
    Public Sub LoadProgram()
        Me.Close()
    End Sub

    ''' <summary>
    ''' Closes the form, then marks DelTemp as triggered but not registered, so the rest of the
    ''' program runs in trial mode.
    ''' </summary>
    Private Sub btnContinue_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnContinue.Click
        Me.Hide()
        LoadProgram()
        DelTemp.trigger = True
        DelTemp.registered = False
    End Sub

    ''' <summary>
    ''' ShowDialog blocks until the Upgrade form is closed; this form is then closed whatever the
    ''' outcome in Upgrade.
    ''' </summary>
    Private Sub btnRegister_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRegister.Click
        Dim reg As New Upgrade
        Me.Hide()
        reg.ShowDialog(Me)
        ' Mono keeps a hidden dialog's ShowDialog running; closing it lets the start go on.
        Me.Close()
    End Sub
    ' Placeholder key material; replace with the product's own bytes.
    Private ReadOnly key() As Byte = {1, 2, 3, 4, 5, 6, 7, 8, 9, 10, 11, 12, 13, 14, 15, 16, 17, 18, 19, 20, 21, 22, 23, 24}
    ''' <summary>
    ''' Initialization vector for the first (inner) layer. It is paired with the 24-byte key,
    ''' matching Triple DES's 192-bit key and 64-bit block size.
    ''' </summary>
    Private ReadOnly iv() As Byte = {1, 2, 3, 4, 5, 6, 7, 8}

    ' Make the second layer DES bytes
    Private ReadOnly key2() As Byte = {101, 102, 103, 104, 105, 106, 107, 108, 109, 110, 111, 112, 113, 114, 115, 116, 117, 118, 119, 120, 121, 122, 123, 124}
    ''' <summary>
    ''' Initialization vector for the second (outer) layer, paired with key2 in des2.
    ''' </summary>
    Private ReadOnly iv2() As Byte = {101, 102, 103, 104, 105, 106, 107, 108}
    Dim aes As New RijndaelManaged
    ''' <summary>
    ''' Field initializers run in declaration order, so key, iv, key2 and iv2 are already set when
    ''' these two objects are built. accesscode below likewise depends on both of them existing.
    ''' </summary>
    Dim des As New cTripleDES(key, iv)
    Dim des2 As New cTripleDES(key2, iv2)
    ''' <summary>
    ''' The encrypted marker; GetDaysLeft compares its argument against this value.
    ''' </summary>
    Dim accesscode As String = encode("#Vgr3s")
    ''' <summary>
    ''' Intermediate results shared by encode, decode and GetReg. Each call overwrites them, so
    ''' their values only reflect the most recent operation.
    ''' </summary>
    Dim encryptionLayer1 As String
    Dim encryptionLayer2 As String
    Dim decryptionLayer2 As String
    Dim decryptionLayer1 As String
    ''' <summary>
    ''' Starts at a full 30-day trial; it stays at this value when DayDif exits early.
    ''' </summary>
    Dim DaysLeft As String = "30"
    Dim Percent As String = "100"
    ''' <summary>
    ''' "0" matches the registry default for an unregistered copy.
    ''' </summary>
    Dim OK As String = "0"
    ''' <summary>
    ''' Fallback start-date parts used until GetDaysLeft reads the stored values.
    ''' </summary>
    Dim Day As String = "1"
    Dim Month As String = "6"
    Dim Year As String = "2001"
    Dim FirstRun As String = "1"
    Dim annoy As New reminder()
    Public BuyNowURL As String = "http://www.brightpath-software.example/"
    ''' <summary>
    ''' Name of the subkey under HKEY_LOCAL_MACHINE\Software that holds every value this form reads
    ''' and writes. Writing there needs administrative rights on Windows.
    ''' </summary>
    Public ProgramName As String = "Delete Temp Files"

    ''' <summary>
    ''' Hands the purchase address to the operating system shell, which opens it with the default
    ''' handler.
    ''' </summary>
    Private Sub btnUpgrade_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpgrade.Click
        Process.Start(BuyNowURL)
    End Sub

    ''' <summary>
    ''' Undoes encode by decrypting with des2 first and then des. Reversing this order would fail on
    ''' every value that encode stored.
    ''' </summary>
    Function decode(ByVal encrypted As String) As String
        decryptionLayer2 = des2.Decrypt(encrypted)
        decryptionLayer1 = des.Decrypt(decryptionLayer2)
        Return decryptionLayer1
    End Function

    ''' <summary>
    ''' Encrypts with des and then encrypts that result with des2. Every encrypted registry value is
    ''' written through this method, and decode must apply the layers in the opposite order.
    ''' </summary>
    Public Function encode(ByVal decrypted As String) As String
        encryptionLayer1 = des.Encrypt(decrypted)
        encryptionLayer2 = des2.Encrypt(encryptionLayer1)
        Return encryptionLayer2
    End Function
    ''' <summary>
    ''' Changes the control's Name identifier; the caption shown on the button comes from Text,
    ''' which stays as it is.
    ''' </summary>
    Sub changebutton()
        btnContinue.Name = "Continue Registered!"
    End Sub
End Class
