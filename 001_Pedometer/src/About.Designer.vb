<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class About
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
        Me.TransparentLabel4 = New TransparentControl.TransparentLabel()
        Me.menuItem1 = New System.Windows.Forms.MenuItem()
        Me.mainMenu1 = New System.Windows.Forms.MainMenu()
        Me.MenuItemClose = New System.Windows.Forms.MenuItem()
        Me.MenuItemMenu = New System.Windows.Forms.MenuItem()
        Me.MenuItemRegister = New System.Windows.Forms.MenuItem()
        Me.TransparentLabel1 = New TransparentControl.TransparentLabel()
        Me.TransparentLabel2 = New TransparentControl.TransparentLabel()
        Me.TransparentLabel3 = New TransparentControl.TransparentLabel()
        Me.LabelOwner = New TransparentControl.TransparentLabel()
        Me.TransparentLabel5 = New TransparentControl.TransparentLabel()
        Me.TextBoxRegCode = New System.Windows.Forms.TextBox()
        Me.ButtonRegister = New System.Windows.Forms.Button()
        Me.LabelVersionType = New TransparentControl.TransparentLabel()
        Me.SuspendLayout()
        '
        'TransparentLabel4
        '
        Me.TransparentLabel4.Font = New System.Drawing.Font("Century Gothic", 12.0!, System.Drawing.FontStyle.Regular)
        Me.TransparentLabel4.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.TransparentLabel4.Location = New System.Drawing.Point(44, 68)
        Me.TransparentLabel4.Name = "TransparentLabel4"
        Me.TransparentLabel4.Size = New System.Drawing.Size(143, 23)
        Me.TransparentLabel4.TabIndex = 6
        Me.TransparentLabel4.Text = "Pedometer 1.42"
        Me.TransparentLabel4.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'menuItem1
        '
        Me.menuItem1.Text = ""
        '
        'mainMenu1
        '
        Me.mainMenu1.MenuItems.Add(Me.MenuItemClose)
        Me.mainMenu1.MenuItems.Add(Me.MenuItemMenu)
        '
        'MenuItemClose
        '
        Me.MenuItemClose.Text = "Close"
        '
        'MenuItemMenu
        '
        Me.MenuItemMenu.Enabled = False
        Me.MenuItemMenu.MenuItems.Add(Me.MenuItemRegister)
        Me.MenuItemMenu.Text = "Menu"
        '
        'MenuItemRegister
        '
        Me.MenuItemRegister.Text = "Register"
        '
        'TransparentLabel1
        '
        Me.TransparentLabel1.Font = New System.Drawing.Font("Century Gothic", 8.0!, System.Drawing.FontStyle.Regular)
        Me.TransparentLabel1.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.TransparentLabel1.Location = New System.Drawing.Point(44, 122)
        Me.TransparentLabel1.Name = "TransparentLabel1"
        Me.TransparentLabel1.Size = New System.Drawing.Size(143, 15)
        Me.TransparentLabel1.TabIndex = 7
        Me.TransparentLabel1.Text = "by"
        Me.TransparentLabel1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'TransparentLabel2
        '
        Me.TransparentLabel2.Font = New System.Drawing.Font("Century Gothic", 12.0!, System.Drawing.FontStyle.Regular)
        Me.TransparentLabel2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.TransparentLabel2.Location = New System.Drawing.Point(44, 143)
        Me.TransparentLabel2.Name = "TransparentLabel2"
        Me.TransparentLabel2.Size = New System.Drawing.Size(143, 23)
        Me.TransparentLabel2.TabIndex = 9
        Me.TransparentLabel2.Text = "zenladex"
        Me.TransparentLabel2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'TransparentLabel3
        '
        Me.TransparentLabel3.Font = New System.Drawing.Font("Century Gothic", 8.0!, System.Drawing.FontStyle.Regular)
        Me.TransparentLabel3.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.TransparentLabel3.Location = New System.Drawing.Point(44, 172)
        Me.TransparentLabel3.Name = "TransparentLabel3"
        Me.TransparentLabel3.Size = New System.Drawing.Size(143, 23)
        Me.TransparentLabel3.TabIndex = 11
        Me.TransparentLabel3.Text = "December 2008"
        Me.TransparentLabel3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'LabelOwner
        '
        Me.LabelOwner.Font = New System.Drawing.Font("Century Gothic", 8.0!, System.Drawing.FontStyle.Regular)
        Me.LabelOwner.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.LabelOwner.Location = New System.Drawing.Point(44, 223)
        Me.LabelOwner.Name = "LabelOwner"
        Me.LabelOwner.Size = New System.Drawing.Size(143, 16)
        Me.LabelOwner.TabIndex = 12
        Me.LabelOwner.Text = "xxx"
        Me.LabelOwner.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'TransparentLabel5
        '
        Me.TransparentLabel5.Font = New System.Drawing.Font("Century Gothic", 8.0!, System.Drawing.FontStyle.Regular)
        Me.TransparentLabel5.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.TransparentLabel5.Location = New System.Drawing.Point(44, 201)
        Me.TransparentLabel5.Name = "TransparentLabel5"
        Me.TransparentLabel5.Size = New System.Drawing.Size(143, 16)
        Me.TransparentLabel5.TabIndex = 13
        Me.TransparentLabel5.Text = "Owner Name"
        Me.TransparentLabel5.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'TextBoxRegCode
        '
        Me.TextBoxRegCode.Location = New System.Drawing.Point(62, 15)
        Me.TextBoxRegCode.Name = "TextBoxRegCode"
        Me.TextBoxRegCode.Size = New System.Drawing.Size(110, 21)
        Me.TextBoxRegCode.TabIndex = 14
        Me.TextBoxRegCode.Visible = False
        '
        'ButtonRegister
        '
        Me.ButtonRegister.Location = New System.Drawing.Point(62, 42)
        Me.ButtonRegister.Name = "ButtonRegister"
        Me.ButtonRegister.Size = New System.Drawing.Size(110, 20)
        Me.ButtonRegister.TabIndex = 15
        Me.ButtonRegister.Text = "Register"
        Me.ButtonRegister.Visible = False
        '
        'LabelVersionType
        '
        Me.LabelVersionType.Font = New System.Drawing.Font("Century Gothic", 8.0!, System.Drawing.FontStyle.Regular)
        Me.LabelVersionType.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.LabelVersionType.Location = New System.Drawing.Point(44, 93)
        Me.LabelVersionType.Name = "LabelVersionType"
        Me.LabelVersionType.Size = New System.Drawing.Size(143, 23)
        Me.LabelVersionType.TabIndex = 16
        Me.LabelVersionType.Text = "Community version"
        Me.LabelVersionType.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.LabelVersionType.Visible = False
        '
        'About
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(240, 268)
        Me.Controls.Add(Me.LabelVersionType)
        Me.Controls.Add(Me.ButtonRegister)
        Me.Controls.Add(Me.TextBoxRegCode)
        Me.Controls.Add(Me.TransparentLabel5)
        Me.Controls.Add(Me.LabelOwner)
        Me.Controls.Add(Me.TransparentLabel3)
        Me.Controls.Add(Me.TransparentLabel2)
        Me.Controls.Add(Me.TransparentLabel1)
        Me.Controls.Add(Me.TransparentLabel4)
        Me.Menu = Me.mainMenu1
        Me.Name = "About"
        Me.Text = "About"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TransparentLabel4 As TransparentControl.TransparentLabel
    Private WithEvents menuItem1 As System.Windows.Forms.MenuItem
    Private WithEvents mainMenu1 As System.Windows.Forms.MainMenu
    Friend WithEvents TransparentLabel1 As TransparentControl.TransparentLabel
    Friend WithEvents TransparentLabel2 As TransparentControl.TransparentLabel
    Friend WithEvents TransparentLabel3 As TransparentControl.TransparentLabel
    Friend WithEvents LabelOwner As TransparentControl.TransparentLabel
    Friend WithEvents TransparentLabel5 As TransparentControl.TransparentLabel
    Friend WithEvents MenuItemClose As System.Windows.Forms.MenuItem
    Friend WithEvents TextBoxRegCode As System.Windows.Forms.TextBox
    Friend WithEvents ButtonRegister As System.Windows.Forms.Button
    Friend WithEvents MenuItemMenu As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItemRegister As System.Windows.Forms.MenuItem
    Friend WithEvents LabelVersionType As TransparentControl.TransparentLabel
End Class
