Imports System.IO

''' <summary>
''' Each test gets a new device with a database and these stored values. MainForm reads them when it
''' loads, so they are stored before any form is shown.
''' </summary>
Public Class WalkTests
    Public Sub New()
        NewDevice()
        ' Settings creates the database that walks are saved in.
        Dim settings As New Settings
        settings.Show()
        settings.Close()
        ' A tenth of a mile a step and 100 kcal a mile; Debug shows each reading.
        Store("Step length inch", "6336")
        Store("Calories kcal per mile", "100")
        Store("Debug", "True")
    End Sub

    ''' <summary>
    ''' Records X swinging between 0 and -4 for the accelerometer to replay; Z marks the last
    ''' reading, which repeated gives no more steps.
    ''' </summary>
    Private Shared Function Record() As Integer()
        ' Eleven readings, 0, -4, 0 … 0, make five swings to -4. Five steps give 0.5 mile, 0.80 km
        ' and 50 kcal.
        Dim xs As Integer() = Enumerable.Range(0, 11).Select(Function(i) If(i Mod 2 = 0, 0, -4)).ToArray()
        Dim file As String = Path.GetTempFileName()
        ' Z is 7 only on the last line, so its appearance marks that every reading has been used.
        IO.File.WriteAllLines(file, xs.Select(Function(x, i) x & " 0 " & If(i = xs.Length - 1, 7, 0)))
        Environment.SetEnvironmentVariable("PEDOMETER_SENSOR", file)
        Return xs
    End Function

    Private Shared Sub Walk(ByVal main As MainForm)
        main.Show()
        main.MenuItemStart.PerformClick()
        ' The debug label shows each reading as it is taken, so "0 0 7" means the last reading has
        ' been processed.
        RunUntil(Function() main.LabelDebug.Text.StartsWith("0 0 7"))
        main.MenuItemStart.PerformClick()
    End Sub

    <Theory>
    <InlineData("mile", 0.5, "0.50 mile")>
    <InlineData("km", 0.8, "0.80 km")>
    Public Sub AWalkCountsTheAlgorithmsStepsAndStopSavesItInTheStoredUnit(ByVal unit As String, ByVal distance As Double, ByVal shown As String)
        Store("Distance unit", unit)
        Dim algorithm As New Algorithm
        ' A separate Algorithm counts the same readings, so the expected steps come from the
        ' algorithm itself.
        Dim steps As Integer = Record().Sum(Function(x) algorithm.DetectStep(x, 0, 0))
        ' The saved Date is the walk's start, so it must lie between this moment and the end of
        ' the test.
        Dim start As DateTime = DateTime.Now.AddSeconds(-1)
        Using main As New MainForm
            Walk(main)
            Assert.Equal(steps & " steps", main.LabelSteps.Text)
            Assert.Equal(shown, main.LabelDistance.Text)
            Assert.Equal("50.00 kcal", main.LabelCalories.Text)
            Assert.Equal("Start", main.MenuItemStart.Text)
        End Using

        Dim row As DataRow = Query("select * from history").Rows.Cast(Of DataRow).Single()
        Assert.InRange(CDate(row("Date")), start, DateTime.Now)
        ' The walk lasts well under a minute.
        Assert.Matches("^0:00:\d\d$", row("Duration"))
        Assert.Equal(distance, CDbl(row("Distance")))
        Assert.Equal(50.0, CDbl(row("Calories")))
    End Sub

    <Fact>
    Public Sub TheAlarmComesOnce()
        ' 0.1 mile is reached at the first step, and the walk goes on to 0.5 mile, so only
        ' alarmGiven keeps a second alarm from showing.
        Store("Alarm on at Miles", "True")
        Store("Alarm at miles", "0.1")
        Record()
        Dim alarms As Integer = 0
        Using main As New MainForm, answer As Timer = WhenShown(AddressOf IsMessageBox, Sub(f)
                                                                                            alarms += 1
                                                                                            f.Close()
                                                                                        End Sub)
            Walk(main)
        End Using
        Assert.Equal(1, alarms)
    End Sub

    <Fact>
    Public Sub ALowBatteryOrExitEndsTheWalkAndSavesIt()
        ' 19 is below the default threshold of 20, so the first sample tick stops and saves the
        ' walk.
        Environment.SetEnvironmentVariable("PEDOMETER_BATTERY", "19")
        Using main As New MainForm
            main.Show()
            main.MenuItemStart.PerformClick()
            RunUntil(Function() main.MenuItemStart.Text = "Start")
            Assert.Equal("Start", main.MenuItemStart.Text)
            Assert.Equal(1, Query("select * from history").Rows.Count)

            ' 20 is not below the threshold, so this walk keeps running until Exit.
            ' MainForm_Closing then saves it as the second row.
            Environment.SetEnvironmentVariable("PEDOMETER_BATTERY", "20")
            main.MenuItemStart.PerformClick()
            main.MenuItemExit.PerformClick()
            Assert.True(main.IsDisposed)
        End Using
        Assert.Equal(2, Query("select * from history").Rows.Count)
    End Sub
End Class
