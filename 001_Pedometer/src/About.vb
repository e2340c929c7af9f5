''' <summary>
''' Shows the device owner's name and the version type, and lets the user enter a registration code
''' that MainForm.Register checks against MainForm.EncryptStr, hiding the entry controls once
''' registered.
''' </summary>
Public Class About
    Inherits FormBase

    Public Sub New()
        InitializeComponent()
    End Sub 'New

    Private Sub About_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LabelOwner.Text = Microsoft.WindowsMobile.Status.SystemState.OwnerName
        ' When MainForm.Authentication is already set, the menu item is disabled too, so the entry
        ' controls cannot be shown again.
        If MainForm.Authentication Then
            LabelVersionType.Text = "Full version"
            MenuItemRegister.Enabled = False
            TextBoxRegCode.Visible = False
            ButtonRegister.Visible = False
        End If
    End Sub

    Private Sub MenuItemClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItemClose.Click
        Me.Close()
    End Sub

    Private Sub MenuItemRegister_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItemRegister.Click
        ' Only reveals the entry controls; the code is checked in ButtonRegister_Click.
        TextBoxRegCode.Visible = True
        ButtonRegister.Visible = True
    End Sub

    Private Sub ButtonRegister_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonRegister.Click
        ' If Register returns False, nothing changes and the controls stay visible for another
        ' try.
        If MainForm.Register(MainForm.EncryptStr, TextBoxRegCode.Text) Then
            LabelVersionType.Text = "Full version"
            TextBoxRegCode.Visible = False
            ButtonRegister.Visible = False
        End If
    End Sub
End Class
