Imports Microsoft.Win32

Public Class about
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

#End Region
    Private Registered
    Public Registration2 As New Registration
    Public ProgramName As String = Registration2.ProgramName
    Private Sub exits(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Closed
        GC.Collect()
    End Sub

    Private Sub lblLink_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lblLink.LinkClicked
        Diagnostics.Process.Start("http://www.telnoren.example")
    End Sub

    ''' <summary>
    ''' The user name is loaded when focus enters this group box, not when the form opens, so the
    ''' label keeps its designer text until then.
    ''' </summary>
    Private Sub GroupBox1_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles GroupBox1.Enter
        Call loadUserInfo()
    End Sub

    Private Sub loadUserInfo()
        Dim rkeys As RegistryKey
        ' The registry path is built from ProgramName. The key must already exist, because rkeys
        ' is used below without a Nothing check.
        rkeys = Registry.LocalMachine.OpenSubKey("SOFTWARE\" & ProgramName & "\", True)
        Dim userinfo As String
        ' When the "user" value is absent, "0" comes back, and that marks the copy as
        ' unregistered.
        userinfo = rkeys.GetValue("user", "0")
        If userinfo = "0" Then
            userinfo = "Unregistered"
        Else
            ' A stored value is assumed to be text produced by encode, so it is passed through
            ' both decryption layers.
            userinfo = decode(userinfo)
        End If
        lbluser.Text = userinfo
        rkeys.Close()
    End Sub


    Private ReadOnly regkey() As Byte = {1, 2, 3, 4, 5, 6, 7, 8, 9, 10, 11, 12, 13, 14, 15, 16, 17, 18, 19, 20, 21, 22, 23, 24}

    ' Define the initialization vector
    Private ReadOnly regiv() As Byte = {1, 2, 3, 4, 5, 6, 7, 8}

    Private ReadOnly key() As Byte = {1, 2, 3, 4, 5, 6, 7, 8, 9, 10, 11, 12, 13, 14, 15, 16, 17, 18, 19, 20, 21, 22, 23, 24}

    ' Define the initialization vector
    Private ReadOnly iv() As Byte = {1, 2, 3, 4, 5, 6, 7, 8}


    Private ReadOnly key2() As Byte = {1, 2, 3, 4, 5, 6, 7, 8, 9, 10, 11, 12, 13, 14, 15, 16, 17, 18, 19, 20, 21, 22, 23, 24}

    ' Define the initialization vector
    Private ReadOnly iv2() As Byte = {1, 2, 3, 4, 5, 6, 7, 8}

    Private des As New cTripleDES(key, iv)
    Private des2 As New cTripleDES(key2, iv2)
    Private regdes As New cTripleDES(regkey, regiv)
    ''' <summary>
    ''' This undoes encode in reverse order: des2 is peeled off first, then des. Swapping the two
    ''' calls would not recover the original text.
    ''' </summary>
    Public Function decode(ByVal encrypted As String) As String
        Dim tmp As String
        tmp = des2.Decrypt(encrypted)
        decode = des.Decrypt(tmp)
    End Function
    ''' <summary>
    ''' The text is encrypted twice, first with des and then with des2.
    ''' </summary>
    Public Function encode(ByVal decrypted As String) As String
        Dim tmp As String
        tmp = des.Encrypt(decrypted)
        encode = des2.Encrypt(tmp)
    End Function
End Class
