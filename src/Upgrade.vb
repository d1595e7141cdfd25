Imports System
Imports System.Runtime.CompilerServices
Imports System.Management
Imports System.Security.Cryptography
Imports System.Collections.Generic
Imports Microsoft.Win32

Public Class Upgrade

    ''' <summary>
    ''' Field initializers run in declaration order, so Registration2 exists before ProgramName
    ''' copies its ProgramName. That name picks the subkey under SOFTWARE that SetOK and saveInfo
    ''' write to.
    ''' </summary>
    Public Registration2 As New Registration
    Public ProgramName As String = Registration2.ProgramName

    ''' <summary>
    ''' Checkmatch is the only user of this key and IV, through regdes, to derive the expected
    ''' registration code from the entered name.
    ''' </summary>
    Private ReadOnly regkey() As Byte = {1, 2, 3, 4, 5, 6, 7, 8, 9, 10, 11, 12, 13, 14, 15, 16, 17, 18, 19, 20, 21, 22, 23, 24}
    Private ReadOnly regiv() As Byte = {1, 2, 3, 4, 5, 6, 7, 8}

    ''' <summary>
    ''' This pair, through des, is the inner layer: encode applies it first and decode undoes it
    ''' last.
    ''' </summary>
    Private ReadOnly key() As Byte = {1, 2, 3, 4, 5, 6, 7, 8, 9, 10, 11, 12, 13, 14, 15, 16, 17, 18, 19, 20, 21, 22, 23, 24}
    Private ReadOnly iv() As Byte = {1, 2, 3, 4, 5, 6, 7, 8}

    ''' <summary>
    ''' This pair, through des2, is the outer layer: encode applies it after des and decode removes
    ''' it first.
    ''' </summary>
    Private ReadOnly key2() As Byte = {1, 2, 3, 4, 5, 6, 7, 8, 9, 10, 11, 12, 13, 14, 15, 16, 17, 18, 19, 20, 21, 22, 23, 24}
    Private ReadOnly iv2() As Byte = {1, 2, 3, 4, 5, 6, 7, 8}
    Dim des As New cTripleDES(key, iv)
    Dim des2 As New cTripleDES(key2, iv2)
    Dim regdes As New cTripleDES(regkey, regiv)

    Public NameNum As String
    Sub CheckAdmin()
        Checkmatch()
    End Sub

    Sub Checkmatch()
        NameNum = TextBox1.Text
        NameNum = regdes.Encrypt(NameNum)
        ' Only the last ten characters of the encrypted name are kept. For example, a 24-character
        ' result loses its first 14. If the result is shorter than ten characters, the count is
        ' negative and Remove throws.
        NameNum = NameNum.Remove(0, NameNum.Length - 10)
        ' The code typed by the user must equal exactly those ten characters. On a mismatch, the
        ' code box is cleared so the user can retry.
        If NameNum = TextBox2.Text Then
            ProcessOK()
        Else
            TextBox2.Text = ""
            MsgBox("That registration code is invalid!", MsgBoxStyle.Information, "Incorrect Code")
        End If
    End Sub

    ''' <summary>
    ''' The flags are set before the Registration form is shown, so that form can read them.
    ''' saveInfo runs before Me.Close, while both text boxes still hold the accepted values.
    ''' </summary>
    Sub ProcessOK()
        Dim reg As New Registration
        Registration.IsOK = "Yes"
        DelTemp.registered = True
        DelTemp.trigger = True
        reg.Show()
        reg.Refresh()
        saveInfo()
        Me.Close()
    End Sub

    Public Sub SetOK()
        Dim rkey As Microsoft.Win32.RegistryKey
        YesIAm()
        Dim reg As New Registration
        ' Writing under HKEY_LOCAL_MACHINE needs enough rights; without them, OpenSubKey throws
        ' instead of returning a key.
        rkey = Registry.LocalMachine.OpenSubKey("SOFTWARE", True)
        ' CreateSubKey opens the subkey if it already exists, so repeated calls do not fail.
        rkey.CreateSubKey(ProgramName & "\")
        rkey.Close()
        rkey = Registry.LocalMachine.OpenSubKey("SOFTWARE\" & ProgramName & "\", True)
        ' The regstatus marker is stored only after passing through both encode layers.
        rkey.SetValue("regstatus", encode("#Vgr3s"))
        rkey.Close()
    End Sub

    ''' <summary>
    ''' Loading the form creates the program's subkey up front, so later writes in saveInfo find it.
    ''' </summary>
    Private Sub Enter_Code_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim reg As New Registration
        Dim rkey As Microsoft.Win32.RegistryKey
        rkey = Registry.LocalMachine.OpenSubKey("SOFTWARE", True)
        rkey.CreateSubKey(reg.ProgramName & "\")
        rkey.Close()

        info.Text = ("Delete Temp Files 3.7.0 is a program designed to delete " _
                + "all of your temporary files. This program allows you, " _
                + "the user, to delete identity threatening items on your " _
                + "computer. Websites and programs store files on your " _
                + "computer with important personal information for later " _
                + "use. The problem lies with hackers. Hackers are always " _
                + "trying to steal your personal information. This " _
                + "information can be your passwords, your credit card " _
                + "information, bank accounts, social security numbers, " _
                + "and any other personally identifiable items on your " _
                + "computer. The hardest thing to prove in today's world " _
                + "is your identity. Hackers know how to do this. They " _
                + "steal information stored on the victim's computers to " _
                + "become their victim. Once this occurs the hacker can " _
                + "do anything as if the hacker is you.")


    End Sub
    Sub YesIAm()
        Dim rkey As Microsoft.Win32.RegistryKey
        Dim reg As New Registration
        rkey = Registry.LocalMachine.OpenSubKey("SOFTWARE", True)
        rkey.CreateSubKey(reg.ProgramName & "\")
        rkey.Close()
    End Sub
    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click

        Me.Close()

    End Sub

    Private Sub btnSubmit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSubmit.Click
        CheckAdmin()
    End Sub

    ''' <summary>
    ''' The layers are removed in the reverse of encode's order, des2 then des; swapping them would
    ''' not restore the original text.
    ''' </summary>
    Function decode(ByVal encrypted As String) As String
        Dim Encrypt1 As String = des2.Decrypt(encrypted)
        Dim Encrypt2 As String = des.Decrypt(Encrypt1)
        Return Encrypt2
    End Function

    Function encode(ByVal decrypted As String) As String
        Dim Encrypt1 As String = des.Encrypt(decrypted)
        Dim Encrypt2 As String = des2.Encrypt(Encrypt1)
        Return Encrypt2
    End Function

    Private Sub saveInfo()
        Dim user As String = TextBox1.Text
        Dim pass As String = TextBox2.Text
        Dim mykey As Microsoft.Win32.RegistryKey
        ' OpenSubKey returns Nothing for a missing key, so this relies on the subkey having been
        ' created earlier, as Load does.
        mykey = Registry.LocalMachine.OpenSubKey("SOFTWARE\" & ProgramName & "\", True)
        mykey.SetValue("user", encode(user))
        mykey.SetValue("pass", encode(pass))
        mykey.Close()
    End Sub

End Class
