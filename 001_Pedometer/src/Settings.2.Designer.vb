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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.mainMenu1 = New System.Windows.Forms.MainMenu
        Me.Label1 = New System.Windows.Forms.Label
        Me.TextBoxStepLengthInch = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.TextBoxKcalPerMile = New System.Windows.Forms.TextBox
        Me.TextBoxTimeUpdateInterval = New System.Windows.Forms.TextBox
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.CheckBoxAlarm = New System.Windows.Forms.CheckBox
        Me.CheckBoxPlayStepSound = New System.Windows.Forms.CheckBox
        Me.CheckBoxDebug = New System.Windows.Forms.CheckBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.TextBoxAlarmMiles = New System.Windows.Forms.TextBox
        Me.ButtonCancel = New System.Windows.Forms.Button
        Me.ButtonOk = New System.Windows.Forms.Button
        Me.Label5 = New System.Windows.Forms.Label
        Me.TextBoxDistanceUnit = New System.Windows.Forms.TextBox
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(22, 36)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(104, 23)
        Me.Label1.Text = "Step length inch"
        '
        'TextBoxStepLengthInch
        '
        Me.TextBoxStepLengthInch.Location = New System.Drawing.Point(155, 32)
        Me.TextBoxStepLengthInch.Name = "TextBoxStepLengthInch"
        Me.TextBoxStepLengthInch.Size = New System.Drawing.Size(52, 21)
        Me.TextBoxStepLengthInch.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(22, 59)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(127, 20)
        Me.Label2.Text = "Calories kcal per mile"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(22, 80)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(121, 34)
        Me.Label3.Text = "Time update interval seconds"
        '
        'TextBoxKcalPerMile
        '
        Me.TextBoxKcalPerMile.Location = New System.Drawing.Point(155, 59)
        Me.TextBoxKcalPerMile.Name = "TextBoxKcalPerMile"
        Me.TextBoxKcalPerMile.Size = New System.Drawing.Size(52, 21)
        Me.TextBoxKcalPerMile.TabIndex = 8
        '
        'TextBoxTimeUpdateInterval
        '
        Me.TextBoxTimeUpdateInterval.Location = New System.Drawing.Point(155, 87)
        Me.TextBoxTimeUpdateInterval.Name = "TextBoxTimeUpdateInterval"
        Me.TextBoxTimeUpdateInterval.Size = New System.Drawing.Size(52, 21)
        Me.TextBoxTimeUpdateInterval.TabIndex = 9
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.CheckBoxAlarm)
        Me.Panel1.Controls.Add(Me.CheckBoxPlayStepSound)
        Me.Panel1.Controls.Add(Me.CheckBoxDebug)
        Me.Panel1.Location = New System.Drawing.Point(22, 141)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(185, 77)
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
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(22, 114)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(121, 24)
        Me.Label4.Text = "Alarm distance"
        '
        'TextBoxAlarmMiles
        '
        Me.TextBoxAlarmMiles.Location = New System.Drawing.Point(155, 114)
        Me.TextBoxAlarmMiles.Name = "TextBoxAlarmMiles"
        Me.TextBoxAlarmMiles.Size = New System.Drawing.Size(52, 21)
        Me.TextBoxAlarmMiles.TabIndex = 15
        '
        'ButtonCancel
        '
        Me.ButtonCancel.Location = New System.Drawing.Point(135, 236)
        Me.ButtonCancel.Name = "ButtonCancel"
        Me.ButtonCancel.Size = New System.Drawing.Size(72, 20)
        Me.ButtonCancel.TabIndex = 21
        Me.ButtonCancel.Text = "Cancel"
        '
        'ButtonOk
        '
        Me.ButtonOk.Location = New System.Drawing.Point(22, 236)
        Me.ButtonOk.Name = "ButtonOk"
        Me.ButtonOk.Size = New System.Drawing.Size(72, 20)
        Me.ButtonOk.TabIndex = 22
        Me.ButtonOk.Text = "Ok"
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(22, 9)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(104, 27)
        Me.Label5.Text = "Distance unit (mile/km)"
        '
        'TextBoxDistanceUnit
        '
        Me.TextBoxDistanceUnit.Location = New System.Drawing.Point(155, 5)
        Me.TextBoxDistanceUnit.Name = "TextBoxDistanceUnit"
        Me.TextBoxDistanceUnit.Size = New System.Drawing.Size(52, 21)
        Me.TextBoxDistanceUnit.TabIndex = 30
        '
        'Settings
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(240, 268)
        Me.Controls.Add(Me.TextBoxDistanceUnit)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.ButtonOk)
        Me.Controls.Add(Me.ButtonCancel)
        Me.Controls.Add(Me.TextBoxAlarmMiles)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.TextBoxTimeUpdateInterval)
        Me.Controls.Add(Me.TextBoxKcalPerMile)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.TextBoxStepLengthInch)
        Me.Controls.Add(Me.Label1)
        Me.Menu = Me.mainMenu1
        Me.Name = "Settings"
        Me.Text = "Settings"
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TextBoxDistanceUnit As System.Windows.Forms.TextBox
End Class
