Imports System.Security.Cryptography
Imports System.Text
Imports Microsoft.Win32

Public Class MainForm
    Inherits FormBase

    ''' <summary>
    ''' True once a registration code that fits EncryptStr is stored; About shows the full version then.
    ''' </summary>
    Public Shared Authentication As Boolean

    Public Sub New()
        InitializeComponent()
    End Sub 'New

    ''' <summary>
    ''' The string a registration code is made from: the device owner's name.
    ''' </summary>
    Public Shared ReadOnly Property EncryptStr() As String
        Get
            Return Microsoft.WindowsMobile.Status.SystemState.OwnerName
        End Get
    End Property

    Private Shared Function CodeFor(ByVal encryptStr As String) As String
        Dim hash As Byte() = MD5.Create().ComputeHash(Encoding.UTF8.GetBytes("zenladex Pedometer " & encryptStr))
        Return BitConverter.ToString(hash, 0, 5).Replace("-", "")
    End Function

    ''' <summary>
    ''' Stores the code and sets Authentication only when it is the code made from encryptStr; any
    ''' other code changes nothing.
    ''' </summary>
    Public Shared Function Register(ByVal encryptStr As String, ByVal code As String) As Boolean
        If code <> CodeFor(encryptStr) Then Return False
        Dim pedometer As RegistryKey = Registry.CurrentUser.CreateSubKey("Software\zenladex\Pedometer")
        pedometer.SetValue("Registration code", code)
        pedometer.Close()
        Authentication = True
        Return True
    End Function

    Private Sub MainForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim pedometer As RegistryKey = Registry.CurrentUser.CreateSubKey("Software\zenladex\Pedometer")
        Authentication = (pedometer.GetValue("Registration code") = CodeFor(EncryptStr))
        pedometer.Close()
    End Sub

    Private Sub MenuItemSettings_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItemSettings.Click
        Dim form As New Settings
        form.ShowDialog()
    End Sub

    Private Sub MenuItemHistory_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItemHistory.Click
        Dim form As New History
        form.ShowDialog()
    End Sub

    Private Sub MenuItemAbout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItemAbout.Click
        Dim form As New About
        form.ShowDialog()
    End Sub

    Private Sub MenuItemExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItemExit.Click
        Close()
    End Sub
End Class
