Imports System.Data.SqlServerCe
Imports System.IO
Imports System.Security.Cryptography
Imports System.Text
Imports Microsoft.Win32

''' <summary>
''' Counts steps from accelerometer readings during a walk, shows the steps, distance, calories and
''' elapsed time, and saves each finished walk as a history row. Load reads the stored settings from
''' the registry and recomputes whether the stored registration code matches the owner's name. Start
''' begins a walk with a fresh Algorithm. TimerSample then reads the sensor on each tick, adds the
''' steps found, and can end the walk on low battery or raise a one-time distance alarm, while
''' TimerClock refreshes the time. Stop, low battery and closing the form all go through StopWalk,
''' which inserts the row when the database file exists.
''' </summary>
Public Class MainForm
    Inherits FormBase

    ''' <summary>
    ''' True once a registration code that fits EncryptStr is stored; About shows the full version then.
    ''' </summary>
    Public Shared Authentication As Boolean

    ' The values that Settings stores, read when the program starts.
    Dim DistanceUnit As String
    ''' <summary>
    ''' Inches per step; Miles turns the step count into distance with it, so a value of 0 keeps
    ''' every distance and calorie figure at 0.
    ''' </summary>
    Dim StepLengthInch As Double
    Dim KcalBurnedPerMile As Double
    ''' <summary>
    ''' Compared against Miles, so it is in miles even when DistanceUnit is km.
    ''' </summary>
    Dim AlarmAtMiles As Double
    ''' <summary>
    ''' A percentage; the walk stops once the battery falls below it.
    ''' </summary>
    Dim BatteryThreshhold As Integer
    Dim Debug As Boolean
    Dim PlayStepSound As Boolean
    Dim AlarmOnAtMiles As Boolean

    ' The walk: walk is Nothing while none runs.
    Dim sensor As New Sensors.Accelerometer
    Dim walk As Algorithm
    Dim steps As Integer
    ''' <summary>
    ''' Both stay at their default value until the first walk, so Duration starts out as zero.
    ''' </summary>
    Dim started As DateTime
    ''' <summary>
    ''' Moved forward only while a walk runs, so after StopWalk it keeps the final time.
    ''' </summary>
    Dim stopped As DateTime
    Dim alarmGiven As Boolean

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

    ''' <summary>
    ''' Hashes the UTF-8 bytes of a fixed prefix plus encryptStr with MD5, then keeps the first five
    ''' bytes. BitConverter writes them as dash-separated hex pairs, and the dashes are removed,
    ''' giving ten hex digits. The result is never empty, so an empty code can never match.
    ''' </summary>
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
        ' Opens the key that MainForm_Load reads, creating it if it is missing.
        Dim pedometer As RegistryKey = Registry.CurrentUser.CreateSubKey("Software\zenladex\Pedometer")
        pedometer.SetValue("Registration code", code)
        pedometer.Close()
        Authentication = True
        Return True
    End Function

    ''' <summary>
    ''' A stored value as Settings reads it: a missing or empty one takes the default.
    ''' </summary>
    Private Shared Function Setting(ByVal pedometer As RegistryKey, ByVal name As String, ByVal defaultValue As String) As String
        ' A missing value comes back as Nothing, which VB compares equal to "", so missing and
        ' empty values both take the default.
        Dim value As String = pedometer.GetValue(name)
        If value = "" Then Return defaultValue
        Return value
    End Function

    Private Sub MainForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim pedometer As RegistryKey = Registry.CurrentUser.CreateSubKey("Software\zenladex\Pedometer")
        ' Recomputed on every load from the current owner name, so a code stored for another name
        ' leaves Authentication False.
        Authentication = (pedometer.GetValue("Registration code") = CodeFor(EncryptStr))
        DistanceUnit = Setting(pedometer, "Distance unit", "mile")
        ' Val reads only a leading number, so text that does not start with one gives 0.
        StepLengthInch = Val(Setting(pedometer, "Step length inch", "30"))
        KcalBurnedPerMile = Val(Setting(pedometer, "Calories kcal per mile", "0.235"))
        ' The setting is in seconds; "1" gives 1000 ms.
        TimerClock.Interval = Val(Setting(pedometer, "Time update interval", "1")) * 1000
        AlarmAtMiles = Val(Setting(pedometer, "Alarm at miles", "1"))
        BatteryThreshhold = Val(Setting(pedometer, "Battery threshhold", "20"))
        ' As in Settings, any stored text other than "False" turns a switch on.
        Debug = Setting(pedometer, "Debug", "False") <> "False"
        PlayStepSound = Setting(pedometer, "Play Step Sound", "False") <> "False"
        AlarmOnAtMiles = Setting(pedometer, "Alarm on at Miles", "False") <> "False"
        ToolBarWalk.Visible = Setting(pedometer, "Show toolbar", "False") <> "False"
        pedometer.Close()
        LabelDebug.Visible = Debug
        ' With no walk yet, started and stopped are equal, so the time shows "0:00:00".
        ShowWalk()
        LabelTime.Text = Duration()
    End Sub

    Private Function Miles() As Double
        ' There are 63360 inches in a mile: 5 steps of 6336 inches give 31680 / 63360 = 0.5.
        Return steps * StepLengthInch / 63360
    End Function

    Private Function Distance() As Double
        ' Only the exact text "km" converts; 0.5 mile gives 0.804672, shown as "0.80 km". Any
        ' other unit text shows miles under that label.
        If DistanceUnit = "km" Then Return Miles() * 1.609344
        Return Miles()
    End Function

    Private Function Calories() As Double
        ' Calories always come from miles, whatever unit is shown.
        Return Miles() * KcalBurnedPerMile
    End Function

    ''' <summary>
    ''' The walk's time as h:mm:ss, up to now while it runs.
    ''' </summary>
    Private Function Duration() As String
        If walk IsNot Nothing Then stopped = DateTime.Now
        Dim time As TimeSpan = stopped - started
        ' Whole hours come from TotalHours, so they can pass 23: 25 h 3 min 4 s shows as
        ' "25:03:04".
        Return String.Format("{0}:{1:00}:{2:00}", Int(time.TotalHours), time.Minutes, time.Seconds)
    End Function

    Private Sub ShowWalk()
        LabelSteps.Text = steps & " steps"
        LabelDistance.Text = Format(Distance(), "0.00") & " " & DistanceUnit
        LabelCalories.Text = Format(Calories(), "0.00") & " kcal"
    End Sub

    Private Sub StartWalk()
        ' A new Algorithm for each walk, so readings from an earlier walk have no effect.
        walk = New Algorithm
        steps = 0
        alarmGiven = False
        started = DateTime.Now
        MenuItemStart.Text = "Stop"
        ToolBarButtonStart.Text = "Stop"
        ShowWalk()
        LabelTime.Text = Duration()
        ' The timers start only after the counters are reset, so the first tick counts into the
        ' new walk.
        TimerSample.Enabled = True
        TimerClock.Enabled = True
    End Sub

    ''' <summary>
    ''' Ends the walk and saves it as a row of history, where Settings has created the database.
    ''' </summary>
    Private Sub StopWalk()
        TimerSample.Enabled = False
        TimerClock.Enabled = False
        ' Must run while walk is still set, so that Duration fixes stopped at this moment; the
        ' Duration call for the saved row then returns the same time.
        LabelTime.Text = Duration()
        walk = Nothing
        MenuItemStart.Text = "Start"
        ToolBarButtonStart.Text = "Start"

        Dim localFolderPath As String = Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly().Location)
        ' The walk has already ended here, so without the database it is simply not saved.
        If File.Exists(localFolderPath + "\pedometer.sdf") = False Then Return
        Dim conn As New SqlCeConnection
        conn.ConnectionString = "Persist Security Info = False; Data Source = '" + localFolderPath + "\pedometer.sdf'; File Mode = 'shared read';"
        conn.Open()
        Dim command As New SqlCeCommand("insert into history (Date, Duration, Distance, Calories) values (@date, @duration, @distance, @calories)", conn)
        ' The row is dated by the walk's start time.
        command.Parameters.AddWithValue("@date", started)
        command.Parameters.AddWithValue("@duration", Duration())
        ' Rounded to two places, matching the figures shown on the labels.
        command.Parameters.AddWithValue("@distance", Math.Round(Distance(), 2))
        command.Parameters.AddWithValue("@calories", Math.Round(Calories(), 2))
        command.ExecuteNonQuery()
        conn.Close()
    End Sub

    Private Sub StartOrStop()
        If walk Is Nothing Then
            StartWalk()
        Else
            StopWalk()
        End If
    End Sub

    Private Sub MenuItemStart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItemStart.Click
        StartOrStop()
    End Sub

    Private Sub ToolBarWalk_ButtonClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles ToolBarWalk.ButtonClick
        StartOrStop()
    End Sub

    Private Sub TimerSample_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerSample.Tick
        Dim X, Y, Z As Integer
        sensor.Read(X, Y, Z)
        ' The returned count is added as it is; the beep sounds only when it is exactly 1.
        Dim stepFound As Integer = walk.DetectStep(X, Y, Z)
        steps += stepFound
        If stepFound = 1 And PlayStepSound Then Beep()
        LabelDebug.Text = X & " " & Y & " " & Z & " avg " & walk.avg
        ShowWalk()

        ' The battery is checked after this tick's steps are counted, so they are in the saved
        ' row. Because of ElseIf, the alarm never fires on the tick that stops the walk.
        If Microsoft.WindowsMobile.Status.SystemState.BatteryLifePercent < BatteryThreshhold Then
            StopWalk()
        ElseIf AlarmOnAtMiles And Not alarmGiven And Miles() >= AlarmAtMiles Then
            ' Set first: the walk goes on counting while the message shows.
            alarmGiven = True
            MsgBox("You have walked " & AlarmAtMiles & " miles.", MsgBoxStyle.Information)
        End If
    End Sub

    Private Sub TimerClock_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerClock.Tick
        LabelTime.Text = Duration()
    End Sub

    Private Sub MainForm_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        ' Closing during a walk still saves it.
        If walk IsNot Nothing Then StopWalk()
    End Sub

    Private Sub MenuItemSettings_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItemSettings.Click
        ' MainForm reads settings only in Load, so changes made here take effect the next time the
        ' form loads.
        Dim form As New Settings
        form.ShowDialog()
    End Sub

    Private Sub MenuItemHistory_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItemHistory.Click
        Dim form As New History
        form.ShowDialog()
    End Sub

    Private Sub MenuItemAbout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItemAbout.Click
        Using form As New About
            form.ShowDialog()
        End Using
    End Sub

    Private Sub MenuItemExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItemExit.Click
        Close()
    End Sub
End Class
