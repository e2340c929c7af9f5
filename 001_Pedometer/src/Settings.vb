' Lets the user view and edit pedometer settings kept as string values under a per-user registry
' key, and creates a SQL Server Compact database with a history table beside the executable the
' first time the form loads. Load opens the key into the shared pedometer field, fills the
' controls from stored values or defaults, and then creates the database file if it is missing. OK
' writes every control back to the key as text and closes the key and the form; Cancel closes both
' without writing. Both buttons close the key that Load opened, so Load must run before either
' handler.
Imports System.IO
Imports System.Data.SqlServerCe
Imports Microsoft.Win32

Public Class Settings

    Dim DistanceUnit As String
    Dim StepLengthInch As String
    Dim KcalBurnedPerMile As String
    Dim TimeUpdateInterval As String
    Dim AlarmAtMiles As String
    Dim BatteryThreshhold As String
    Dim Debug As String
    Dim PlayStepSound As String
    Dim AlarmOnAtMiles As String
    Dim ShowToolbar As String
    ''' <summary>
    ''' Writable registry key shared by all three handlers; it stays open from Load until OK or
    ''' Cancel closes it.
    ''' </summary>
    Dim pedometer As Microsoft.Win32.RegistryKey

    Private Sub Settings_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' CreateSubKey opens the key if it exists and creates it otherwise, so the GetValue calls
        ' below never run against a missing key.
        pedometer = Registry.CurrentUser.CreateSubKey("Software\zenladex\Pedometer")

        ' Fetching the keys below
        DistanceUnit = pedometer.GetValue("Distance unit")
        ' A missing value comes back as Nothing, and in VB a Nothing string compares equal to "",
        ' so the checks below treat a missing value and an empty one alike and apply the default.
        StepLengthInch = pedometer.GetValue("Step length inch")
        KcalBurnedPerMile = pedometer.GetValue("Calories kcal per mile")
        TimeUpdateInterval = pedometer.GetValue("Time update interval")
        AlarmAtMiles = pedometer.GetValue("Alarm at miles")
        BatteryThreshhold = pedometer.GetValue("Battery threshhold")
        Debug = pedometer.GetValue("Debug")
        PlayStepSound = pedometer.GetValue("Play Step Sound")
        AlarmOnAtMiles = pedometer.GetValue("Alarm on at Miles")
        ShowToolbar = pedometer.GetValue("Show toolbar")

        ' Sets the default values here in case the registry keys don't exist
        If DistanceUnit = "" Then
            ComboBoxDistanceUnit.Text = "mile"
        Else
            ComboBoxDistanceUnit.Text = DistanceUnit
        End If

        If StepLengthInch = "" Then
            TextBoxStepLengthInch.Text = 30
        Else
            TextBoxStepLengthInch.Text = StepLengthInch
        End If

        If KcalBurnedPerMile = "" Then
            ' The numeric defaults are converted to text when assigned, so this box shows "0.235".
            TextBoxKcalPerMile.Text = 0.235 '60kg_weigth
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

        If BatteryThreshhold = "" Then
            TextBoxBatteryThreshhold.Text = 20
        Else
            TextBoxBatteryThreshhold.Text = BatteryThreshhold
        End If

        ' Only "False" or an empty or missing value leaves the box unchecked; any other stored
        ' text, not just "True", checks it.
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

        If ShowToolbar = "False" Or ShowToolbar = "" Then
            CheckBoxShowToolbar.Checked = False
        Else
            CheckBoxShowToolbar.Checked = True
        End If

        ' Database creation moved here so that the database is created a the settings
        ' menu is accessed... The only menu that is always clicked... 
        ' Database creation
        Dim localFolderPath As String = System.IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly().Location)

        ' Create the database if it does not exist yet.
        If (File.Exists(localFolderPath + "\pedometer.sdf")) = False Then
            ' The file and its table are created together, and only when the file is absent. An
            ' existing file is used as it is.
            Dim engine As New SqlCeEngine("data source = " + localFolderPath + "\pedometer.sdf")
            engine.CreateDatabase()

            Dim conn As New SqlCeConnection
            conn.ConnectionString = "Persist Security Info = False; Data Source = '" + localFolderPath + "\pedometer.sdf'; File Mode = 'shared read';"
            conn.Open()

            ' decimal(6,2) keeps two places after the point, so Distance and Calories hold values
            ' up to 9999.99.
            Dim cmd As New SqlCeCommand("CREATE TABLE history(Date datetime, Duration nvarchar(50), Distance decimal(6,2), Calories decimal(6,2))", conn)
            cmd.ExecuteNonQuery()

            conn.Close()
        End If
    End Sub

    Private Sub ButtonOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonOk.Click
        ' Values are saved exactly as typed, with no parsing. Load then shows them back unchanged
        ' on the next visit.
        pedometer.SetValue("Distance unit", ComboBoxDistanceUnit.Text)
        pedometer.SetValue("Step length inch", TextBoxStepLengthInch.Text)
        pedometer.SetValue("Calories kcal per mile", TextBoxKcalPerMile.Text)
        pedometer.SetValue("Time update interval", TextBoxTimeUpdateInterval.Text)
        pedometer.SetValue("Alarm at miles", TextBoxAlarmMiles.Text)
        pedometer.SetValue("Battery threshhold", TextBoxBatteryThreshhold.Text)
        ' Flags are written as the literal strings "True" and "False", which is the format the
        ' checks in Load expect.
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
        If CheckBoxShowToolbar.Checked = True Then
            pedometer.SetValue("Show toolbar", "True")
        Else
            pedometer.SetValue("Show toolbar", "False")
        End If
        ' The key is closed here; reopening the form runs Load again, which opens it afresh.
        pedometer.Close()
        MsgBox("Please close then re-open the application for the new settings to take effect.", MsgBoxStyle.Information)
        Close()
    End Sub

    Private Sub ButtonCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCancel.Click
        ' Cancel writes nothing, so any edits made in the controls are discarded and the registry
        ' keeps its previous values.
        pedometer.Close()
        Close()
    End Sub
End Class
