<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Settings
    Inherits System.Windows.Forms.Form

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
    Private mainMenu1 As System.Windows.Forms.MainMenu

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.mainMenu1 = New System.Windows.Forms.MainMenu
        Me.ButtonCancel = New System.Windows.Forms.Button
        Me.ButtonOk = New System.Windows.Forms.Button
        Me.TabControlSettings = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.ComboBoxDistanceUnit = New System.Windows.Forms.ComboBox
        Me.TextBoxBatteryThreshhold = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.TextBoxAlarmMiles = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.TextBoxTimeUpdateInterval = New System.Windows.Forms.TextBox
        Me.TextBoxKcalPerMile = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.TextBoxStepLengthInch = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.CheckBoxAlarm = New System.Windows.Forms.CheckBox
        Me.CheckBoxPlayStepSound = New System.Windows.Forms.CheckBox
        Me.CheckBoxDebug = New System.Windows.Forms.CheckBox
        Me.CheckBoxShowToolbar = New System.Windows.Forms.CheckBox
        Me.TabControlSettings.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ButtonCancel
        '
        Me.ButtonCancel.Location = New System.Drawing.Point(118, 206)
        Me.ButtonCancel.Name = "ButtonCancel"
        Me.ButtonCancel.Size = New System.Drawing.Size(72, 20)
        Me.ButtonCancel.TabIndex = 21
        Me.ButtonCancel.Text = "Cancel"
        '
        'ButtonOk
        '
        Me.ButtonOk.Location = New System.Drawing.Point(40, 206)
        Me.ButtonOk.Name = "ButtonOk"
        Me.ButtonOk.Size = New System.Drawing.Size(72, 20)
        Me.ButtonOk.TabIndex = 22
        Me.ButtonOk.Text = "Ok"
        '
        'TabControlSettings
        '
        Me.TabControlSettings.Controls.Add(Me.TabPage1)
        Me.TabControlSettings.Controls.Add(Me.TabPage2)
        Me.TabControlSettings.Location = New System.Drawing.Point(0, 0)
        Me.TabControlSettings.Name = "TabControlSettings"
        Me.TabControlSettings.SelectedIndex = 0
        Me.TabControlSettings.Size = New System.Drawing.Size(240, 200)
        Me.TabControlSettings.TabIndex = 23
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.ComboBoxDistanceUnit)
        Me.TabPage1.Controls.Add(Me.TextBoxBatteryThreshhold)
        Me.TabPage1.Controls.Add(Me.Label6)
        Me.TabPage1.Controls.Add(Me.Label5)
        Me.TabPage1.Controls.Add(Me.TextBoxAlarmMiles)
        Me.TabPage1.Controls.Add(Me.Label4)
        Me.TabPage1.Controls.Add(Me.TextBoxTimeUpdateInterval)
        Me.TabPage1.Controls.Add(Me.TextBoxKcalPerMile)
        Me.TabPage1.Controls.Add(Me.Label3)
        Me.TabPage1.Controls.Add(Me.Label2)
        Me.TabPage1.Controls.Add(Me.TextBoxStepLengthInch)
        Me.TabPage1.Controls.Add(Me.Label1)
        Me.TabPage1.Location = New System.Drawing.Point(0, 0)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Size = New System.Drawing.Size(240, 177)
        Me.TabPage1.Text = "General"
        '
        'ComboBoxDistanceUnit
        '
        Me.ComboBoxDistanceUnit.Items.Add("mile")
        Me.ComboBoxDistanceUnit.Items.Add("km")
        Me.ComboBoxDistanceUnit.Location = New System.Drawing.Point(181, 8)
        Me.ComboBoxDistanceUnit.Name = "ComboBoxDistanceUnit"
        Me.ComboBoxDistanceUnit.Size = New System.Drawing.Size(52, 22)
        Me.ComboBoxDistanceUnit.TabIndex = 51
        '
        'TextBoxBatteryThreshhold
        '
        Me.TextBoxBatteryThreshhold.Location = New System.Drawing.Point(181, 144)
        Me.TextBoxBatteryThreshhold.Name = "TextBoxBatteryThreshhold"
        Me.TextBoxBatteryThreshhold.Size = New System.Drawing.Size(52, 21)
        Me.TextBoxBatteryThreshhold.TabIndex = 50
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(7, 144)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(168, 20)
        Me.Label6.Text = "Battery threshhold"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(7, 8)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(168, 21)
        Me.Label5.Text = "Distance display unit mile/km"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'TextBoxAlarmMiles
        '
        Me.TextBoxAlarmMiles.Location = New System.Drawing.Point(181, 117)
        Me.TextBoxAlarmMiles.Name = "TextBoxAlarmMiles"
        Me.TextBoxAlarmMiles.Size = New System.Drawing.Size(52, 21)
        Me.TextBoxAlarmMiles.TabIndex = 40
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(7, 117)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(168, 24)
        Me.Label4.Text = "Alarm distance"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'TextBoxTimeUpdateInterval
        '
        Me.TextBoxTimeUpdateInterval.Location = New System.Drawing.Point(181, 90)
        Me.TextBoxTimeUpdateInterval.Name = "TextBoxTimeUpdateInterval"
        Me.TextBoxTimeUpdateInterval.Size = New System.Drawing.Size(52, 21)
        Me.TextBoxTimeUpdateInterval.TabIndex = 39
        '
        'TextBoxKcalPerMile
        '
        Me.TextBoxKcalPerMile.Location = New System.Drawing.Point(181, 62)
        Me.TextBoxKcalPerMile.Name = "TextBoxKcalPerMile"
        Me.TextBoxKcalPerMile.Size = New System.Drawing.Size(52, 21)
        Me.TextBoxKcalPerMile.TabIndex = 38
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(7, 90)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(168, 20)
        Me.Label3.Text = "Time update interval seconds"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(7, 62)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(168, 20)
        Me.Label2.Text = "Calories kcal per mile"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'TextBoxStepLengthInch
        '
        Me.TextBoxStepLengthInch.Location = New System.Drawing.Point(181, 35)
        Me.TextBoxStepLengthInch.Name = "TextBoxStepLengthInch"
        Me.TextBoxStepLengthInch.Size = New System.Drawing.Size(52, 21)
        Me.TextBoxStepLengthInch.TabIndex = 37
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(7, 35)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(168, 23)
        Me.Label1.Text = "Step length inch"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.Panel1)
        Me.TabPage2.Location = New System.Drawing.Point(0, 0)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Size = New System.Drawing.Size(240, 177)
        Me.TabPage2.Text = "Switch"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.CheckBoxShowToolbar)
        Me.Panel1.Controls.Add(Me.CheckBoxAlarm)
        Me.Panel1.Controls.Add(Me.CheckBoxPlayStepSound)
        Me.Panel1.Controls.Add(Me.CheckBoxDebug)
        Me.Panel1.Location = New System.Drawing.Point(18, 7)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(185, 106)
        '
        'CheckBoxAlarm
        '
        Me.CheckBoxAlarm.Location = New System.Drawing.Point(12, 49)
        Me.CheckBoxAlarm.Name = "CheckBoxAlarm"
        Me.CheckBoxAlarm.Size = New System.Drawing.Size(161, 22)
        Me.CheckBoxAlarm.TabIndex = 2
        Me.CheckBoxAlarm.Text = "Alarm on distance "
        '
        'CheckBoxPlayStepSound
        '
        Me.CheckBoxPlayStepSound.Location = New System.Drawing.Point(12, 31)
        Me.CheckBoxPlayStepSound.Name = "CheckBoxPlayStepSound"
        Me.CheckBoxPlayStepSound.Size = New System.Drawing.Size(161, 22)
        Me.CheckBoxPlayStepSound.TabIndex = 1
        Me.CheckBoxPlayStepSound.Text = "Play step sound"
        '
        'CheckBoxDebug
        '
        Me.CheckBoxDebug.Location = New System.Drawing.Point(12, 14)
        Me.CheckBoxDebug.Name = "CheckBoxDebug"
        Me.CheckBoxDebug.Size = New System.Drawing.Size(100, 20)
        Me.CheckBoxDebug.TabIndex = 0
        Me.CheckBoxDebug.Text = "Debug mode"
        '
        'CheckBoxShowToolbar
        '
        Me.CheckBoxShowToolbar.Location = New System.Drawing.Point(12, 68)
        Me.CheckBoxShowToolbar.Name = "CheckBoxShowToolbar"
        Me.CheckBoxShowToolbar.Size = New System.Drawing.Size(161, 22)
        Me.CheckBoxShowToolbar.TabIndex = 3
        Me.CheckBoxShowToolbar.Text = "Show toolbar"
        '
        'Settings
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(240, 268)
        Me.Controls.Add(Me.TabControlSettings)
        Me.Controls.Add(Me.ButtonOk)
        Me.Controls.Add(Me.ButtonCancel)
        Me.Menu = Me.mainMenu1
        Me.Name = "Settings"
        Me.Text = "Settings"
        Me.TabControlSettings.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ButtonCancel As System.Windows.Forms.Button
    Friend WithEvents ButtonOk As System.Windows.Forms.Button
    Friend WithEvents TabControlSettings As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents TextBoxAlarmMiles As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TextBoxTimeUpdateInterval As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxKcalPerMile As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TextBoxStepLengthInch As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents CheckBoxAlarm As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxPlayStepSound As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxDebug As System.Windows.Forms.CheckBox
    Friend WithEvents TextBoxBatteryThreshhold As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents ComboBoxDistanceUnit As System.Windows.Forms.ComboBox
    Friend WithEvents CheckBoxShowToolbar As System.Windows.Forms.CheckBox
End Class
