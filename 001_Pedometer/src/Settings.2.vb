Imports Util
Imports System.IO
Imports Microsoft.Win32
Imports System.Data.SqlServerCe
Imports System.Reflection

Public Class Settings

#Region "Variables"
    ''' <summary>
    ''' Settings are kept as the text read from the registry and are not parsed here.
    ''' </summary>
    Private DistanceUnit As String
    Private StepLengthInch As String
    Private KcalBurnedPerMile As String
    Private TimeUpdateInterval As String
    Private AlarmAtMiles As String
    Private Debug As String
    Private PlayStepSound As String
    Private AlarmOnAtMiles As String
    Private pedometer As RegistryKey
#End Region

#Region "Boilerplate"
    Private Sub Settings_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' CreateSubKey opens the key if it already exists. The key stays open until ButtonOk_Click
        ' closes it.
        pedometer = Registry.CurrentUser.CreateSubKey("Software\zenladex\Pedometer")
        DistanceUnit = pedometer.GetValue("Distance unit")
        StepLengthInch = pedometer.GetValue("Step length inch")
        KcalBurnedPerMile = pedometer.GetValue("Calories kcal per mile")
        TimeUpdateInterval = pedometer.GetValue("Time update interval")
        AlarmAtMiles = pedometer.GetValue("Alarm at miles")
        Debug = pedometer.GetValue("Debug")
        PlayStepSound = pedometer.GetValue("Play Step Sound")
        AlarmOnAtMiles = pedometer.GetValue("Alarm on at Miles")

        ' A missing registry value comes back as Nothing, which VB treats as equal to "", so a
        ' missing value and an empty one both take the default.
        If DistanceUnit = "" Then
            TextBoxDistanceUnit.Text = "Mile"
        Else
            TextBoxDistanceUnit.Text = DistanceUnit
        End If

        If StepLengthInch = "" Then
            TextBoxStepLengthInch.Text = 30
        Else
            TextBoxStepLengthInch.Text = StepLengthInch
        End If

        If KcalBurnedPerMile = "" Then
            TextBoxKcalPerMile.Text = 0.235
        Else
            TextBoxKcalPerMile.Text = KcalBurnedPerMile
        End If

        If TimeUpdateInterval = "" Then
            TextBoxTimeUpdateInterval.Text = 1
        Else
            TextBoxTimeUpdateInterval.Text = TimeUpdateInterval
        End If

        If AlarmAtMiles = "" Then
            TextBoxAlarmMiles.Text = 1
        Else
            TextBoxAlarmMiles.Text = AlarmAtMiles
        End If

        ' Any stored text other than "False" or empty counts as checked. ButtonOk_Click only ever
        ' writes "True" or "False".
        If Debug = "False" Or Debug = "" Then
            CheckBoxDebug.Checked = False
        Else
            CheckBoxDebug.Checked = True
        End If

        If PlayStepSound = "False" Or PlayStepSound = "" Then
            CheckBoxPlayStepSound.Checked = False
        Else
            CheckBoxPlayStepSound.Checked = True
        End If

        If AlarmOnAtMiles = "False" Or AlarmOnAtMiles = "" Then
            CheckBoxAlarm.Checked = False
        Else
            CheckBoxAlarm.Checked = True
        End If

        ' Create the database if it doesn't exist yet

        If IO.File.Exists(Path.GetDirectoryName(Assembly.GetExecutingAssembly.GetName.CodeBase) & "\pedometer.sdf") = False Then
            ' The database file sits in the executable's folder. The history table is created only
            ' when the file itself is missing, so an existing file without the table is left as it
            ' is.
            Dim engine As SqlCeEngine = New SqlCeEngine("data source = " & Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly().GetName().CodeBase) & "\pedometer.sdf")
            engine.CreateDatabase()

            Dim connection As SqlCeConnection
            Dim command As SqlCeCommand

            connection = New SqlCeConnection
            connection.ConnectionString = "Persist Security Info = False; Data Source = '" & Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly().GetName().CodeBase) & "\pedometer.sdf'; File Mode = 'shared read';"
            connection.Open()

            ' decimal(6,2) holds values up to 9999.99 for Distance and Calories.
            command = New SqlCeCommand("CREATE TABLE history(Date datetime, Duration nvarchar(50), Distance decimal(6,2), Calories decimal(6,2))", connection)
            command.ExecuteNonQuery()

            connection.Close()
        End If

    End Sub

    Private Sub ButtonOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonOk.Click
        pedometer.SetValue("Distance unit", TextBoxDistanceUnit.Text)
        pedometer.SetValue("Step length inch", TextBoxStepLengthInch.Text)
        pedometer.SetValue("Calories kcal per mile", TextBoxKcalPerMile.Text)
        pedometer.SetValue("Time update interval", TextBoxTimeUpdateInterval.Text)
        pedometer.SetValue("Alarm at miles", TextBoxAlarmMiles.Text)

        If CheckBoxDebug.Checked = True Then
            pedometer.SetValue("Debug", "True")
        Else
            pedometer.SetValue("Debug", "False")
        End If

        If CheckBoxPlayStepSound.Checked = True Then
            pedometer.SetValue("Play Step Sound", "True")
        Else
            pedometer.SetValue("Play Step Sound", "False")
        End If

        If CheckBoxAlarm.Checked = True Then
            pedometer.SetValue("Alarm on at Miles", "True")
        Else
            pedometer.SetValue("Alarm on at Miles", "False")
        End If

        ' The key can't be written after this, so the form closes right away.
        pedometer.Close()

        ' This form only stores the values. Nothing here passes them to the running session.
        MsgBox("Please close then re-open the application for the new settings to take effect.", MsgBoxStyle.Information)
        Me.Close()

    End Sub
    Private Sub ButtonCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCancel.Click
        Me.Close()
    End Sub
#End Region

End Class
