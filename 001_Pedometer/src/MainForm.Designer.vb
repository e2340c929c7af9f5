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
        Me.components = New System.ComponentModel.Container()
        Me.mainMenu1 = New System.Windows.Forms.MainMenu()
        Me.MenuItemStart = New System.Windows.Forms.MenuItem()
        Me.MenuItemMenu = New System.Windows.Forms.MenuItem()
        Me.MenuItemSettings = New System.Windows.Forms.MenuItem()
        Me.MenuItemHistory = New System.Windows.Forms.MenuItem()
        Me.MenuItemAbout = New System.Windows.Forms.MenuItem()
        Me.MenuItemExit = New System.Windows.Forms.MenuItem()
        Me.ToolBarWalk = New System.Windows.Forms.ToolBar()
        Me.ToolBarButtonStart = New System.Windows.Forms.ToolBarButton()
        Me.LabelSteps = New TransparentControl.TransparentLabel()
        Me.LabelDistance = New TransparentControl.TransparentLabel()
        Me.LabelCalories = New TransparentControl.TransparentLabel()
        Me.LabelTime = New TransparentControl.TransparentLabel()
        Me.LabelDebug = New TransparentControl.TransparentLabel()
        Me.TimerSample = New System.Windows.Forms.Timer(Me.components)
        Me.TimerClock = New System.Windows.Forms.Timer(Me.components)
        Me.SuspendLayout()
        '
        'mainMenu1
        '
        Me.mainMenu1.MenuItems.Add(Me.MenuItemStart)
        Me.mainMenu1.MenuItems.Add(Me.MenuItemMenu)
        '
        'MenuItemStart
        '
        Me.MenuItemStart.Text = "Start"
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
        'ToolBarWalk
        '
        Me.ToolBarWalk.Buttons.Add(Me.ToolBarButtonStart)
        Me.ToolBarWalk.Name = "ToolBarWalk"
        Me.ToolBarWalk.Visible = False
        '
        'ToolBarButtonStart
        '
        Me.ToolBarButtonStart.Text = "Start"
        '
        'LabelSteps
        '
        Me.LabelSteps.Font = New System.Drawing.Font("Century Gothic", 16.0!, System.Drawing.FontStyle.Regular)
        Me.LabelSteps.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.LabelSteps.Location = New System.Drawing.Point(20, 48)
        Me.LabelSteps.Name = "LabelSteps"
        Me.LabelSteps.Size = New System.Drawing.Size(200, 30)
        Me.LabelSteps.TabIndex = 1
        Me.LabelSteps.Text = "0 steps"
        Me.LabelSteps.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'LabelDistance
        '
        Me.LabelDistance.Font = New System.Drawing.Font("Century Gothic", 12.0!, System.Drawing.FontStyle.Regular)
        Me.LabelDistance.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.LabelDistance.Location = New System.Drawing.Point(20, 88)
        Me.LabelDistance.Name = "LabelDistance"
        Me.LabelDistance.Size = New System.Drawing.Size(200, 23)
        Me.LabelDistance.TabIndex = 2
        Me.LabelDistance.Text = "0.00 mile"
        Me.LabelDistance.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'LabelCalories
        '
        Me.LabelCalories.Font = New System.Drawing.Font("Century Gothic", 12.0!, System.Drawing.FontStyle.Regular)
        Me.LabelCalories.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.LabelCalories.Location = New System.Drawing.Point(20, 116)
        Me.LabelCalories.Name = "LabelCalories"
        Me.LabelCalories.Size = New System.Drawing.Size(200, 23)
        Me.LabelCalories.TabIndex = 3
        Me.LabelCalories.Text = "0.00 kcal"
        Me.LabelCalories.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'LabelTime
        '
        Me.LabelTime.Font = New System.Drawing.Font("Century Gothic", 12.0!, System.Drawing.FontStyle.Regular)
        Me.LabelTime.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.LabelTime.Location = New System.Drawing.Point(20, 144)
        Me.LabelTime.Name = "LabelTime"
        Me.LabelTime.Size = New System.Drawing.Size(200, 23)
        Me.LabelTime.TabIndex = 4
        Me.LabelTime.Text = "0:00:00"
        Me.LabelTime.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'LabelDebug
        '
        Me.LabelDebug.Font = New System.Drawing.Font("Century Gothic", 8.0!, System.Drawing.FontStyle.Regular)
        Me.LabelDebug.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.LabelDebug.Location = New System.Drawing.Point(20, 200)
        Me.LabelDebug.Name = "LabelDebug"
        Me.LabelDebug.Size = New System.Drawing.Size(200, 32)
        Me.LabelDebug.TabIndex = 5
        Me.LabelDebug.Text = ""
        Me.LabelDebug.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.LabelDebug.Visible = False
        '
        'TimerSample
        '
        Me.TimerSample.Interval = 100
        '
        'MainForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(240, 268)
        Me.Controls.Add(Me.LabelDebug)
        Me.Controls.Add(Me.LabelTime)
        Me.Controls.Add(Me.LabelCalories)
        Me.Controls.Add(Me.LabelDistance)
        Me.Controls.Add(Me.LabelSteps)
        Me.Controls.Add(Me.ToolBarWalk)
        Me.Menu = Me.mainMenu1
        Me.Name = "MainForm"
        Me.Text = "Pedometer"
        Me.ResumeLayout(False)

    End Sub
    Private WithEvents mainMenu1 As System.Windows.Forms.MainMenu
    Friend WithEvents MenuItemStart As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItemMenu As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItemSettings As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItemHistory As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItemAbout As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItemExit As System.Windows.Forms.MenuItem
    Friend WithEvents ToolBarWalk As System.Windows.Forms.ToolBar
    Friend WithEvents ToolBarButtonStart As System.Windows.Forms.ToolBarButton
    Friend WithEvents LabelSteps As TransparentControl.TransparentLabel
    Friend WithEvents LabelDistance As TransparentControl.TransparentLabel
    Friend WithEvents LabelCalories As TransparentControl.TransparentLabel
    Friend WithEvents LabelTime As TransparentControl.TransparentLabel
    Friend WithEvents LabelDebug As TransparentControl.TransparentLabel
    Friend WithEvents TimerSample As System.Windows.Forms.Timer
    Friend WithEvents TimerClock As System.Windows.Forms.Timer
End Class
