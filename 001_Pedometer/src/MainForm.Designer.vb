<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MainForm
    Inherits FormBase

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.mainMenu1 = New System.Windows.Forms.MainMenu()
        Me.MenuItemMenu = New System.Windows.Forms.MenuItem()
        Me.MenuItemSettings = New System.Windows.Forms.MenuItem()
        Me.MenuItemHistory = New System.Windows.Forms.MenuItem()
        Me.MenuItemAbout = New System.Windows.Forms.MenuItem()
        Me.MenuItemExit = New System.Windows.Forms.MenuItem()
        Me.SuspendLayout()
        '
        'mainMenu1
        '
        Me.mainMenu1.MenuItems.Add(Me.MenuItemMenu)
        '
        'MenuItemMenu
        '
        Me.MenuItemMenu.MenuItems.Add(Me.MenuItemSettings)
        Me.MenuItemMenu.MenuItems.Add(Me.MenuItemHistory)
        Me.MenuItemMenu.MenuItems.Add(Me.MenuItemAbout)
        Me.MenuItemMenu.MenuItems.Add(Me.MenuItemExit)
        Me.MenuItemMenu.Text = "Menu"
        '
        'MenuItemSettings
        '
        Me.MenuItemSettings.Text = "Settings"
        '
        'MenuItemHistory
        '
        Me.MenuItemHistory.Text = "History"
        '
        'MenuItemAbout
        '
        Me.MenuItemAbout.Text = "About"
        '
        'MenuItemExit
        '
        Me.MenuItemExit.Text = "Exit"
        '
        'MainForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(240, 268)
        Me.Menu = Me.mainMenu1
        Me.Name = "MainForm"
        Me.Text = "Pedometer"
        Me.ResumeLayout(False)

    End Sub
    Private WithEvents mainMenu1 As System.Windows.Forms.MainMenu
    Friend WithEvents MenuItemMenu As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItemSettings As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItemHistory As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItemAbout As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItemExit As System.Windows.Forms.MenuItem
End Class
