Imports System.Data.SqlServerCe
Imports Microsoft.Win32

''' <summary>
''' xUnit creates a new instance for every test, so each test starts from NewDevice's empty
''' registry, database and forms.
''' </summary>
Public Class ScreensTests
    Public Sub New()
        NewDevice()
    End Sub

    ''' <summary>
    ''' The checkbox Booleans become "True"/"False" in the array, and the order matches the expected
    ''' arrays in the tests.
    ''' </summary>
    Private Shared Function Fields(ByVal settings As Settings) As String()
        Return {settings.ComboBoxDistanceUnit.Text, settings.TextBoxStepLengthInch.Text, settings.TextBoxKcalPerMile.Text,
                settings.TextBoxTimeUpdateInterval.Text, settings.TextBoxAlarmMiles.Text, settings.TextBoxBatteryThreshhold.Text,
                settings.CheckBoxDebug.Checked, settings.CheckBoxPlayStepSound.Checked, settings.CheckBoxAlarm.Checked, settings.CheckBoxShowToolbar.Checked}
    End Function

    ''' <summary>
    ''' Show rather than ShowDialog, so the test keeps control and can read and set the fields
    ''' directly.
    ''' </summary>
    Private Shared Function OpenSettings() As Settings
        Dim settings As New Settings
        settings.Show()
        Return settings
    End Function

    <Fact>
    Public Sub MainFormMenuOpensSettingsHistoryAndAbout()
        Using main As New MainForm
            main.Show()
            Assert.Equal("Pedometer", main.Text)
            For Each item As MenuItem In {main.MenuItemSettings, main.MenuItemHistory, main.MenuItemAbout}
                Dim opened As Form = Nothing
                ' ShowDialog blocks PerformClick until the dialog closes, so the timer closes any
                ' other visible form and records which one it was.
                Using WhenShown(Function(f) f IsNot main, Sub(f)
                                                             opened = f
                                                             f.Close()
                                                         End Sub)
                    item.PerformClick()
                End Using
                ' Each dialog's title is expected to equal the text of the menu item that opened
                ' it.
                Assert.Equal(item.Text, opened.Text)
            Next
        End Using
    End Sub

    <Fact>
    Public Sub SettingsShowDefaultsCreateTheDatabaseAndStoreOnlyOnOk()
        Dim settings As Settings = OpenSettings()
        ' These defaults are the same ones MainForm_Load falls back on.
        Assert.Equal({"mile", "30", "0.235", "1", "1", "20", "False", "False", "False", "False"}, Fields(settings))
        ' Only opening Settings has happened, so this checks that it created the history table.
        Assert.Equal({"Date", "Duration", "Distance", "Calories"},
                     Query("select * from history").Columns.Cast(Of DataColumn).Select(Function(c) c.ColumnName))

        settings.ComboBoxDistanceUnit.Text = "km"
        settings.TextBoxStepLengthInch.Text = "28"
        settings.CheckBoxShowToolbar.Checked = True
        ' OK raises a message box that must be answered before PerformClick returns.
        Using ClickOnMessageBox("OK")
            settings.ButtonOk.PerformClick()
        End Using
        Assert.True(settings.IsDisposed)
        Assert.Equal("28", Registry.CurrentUser.OpenSubKey("Software\zenladex\Pedometer").GetValue("Step length inch"))

        settings = OpenSettings()
        Dim stored As String() = {"km", "28", "0.235", "1", "1", "20", "False", "False", "False", "True"}
        Assert.Equal(stored, Fields(settings))
        settings.TextBoxStepLengthInch.Text = "99"
        settings.CheckBoxDebug.Checked = True
        ' Cancel must leave the values stored by OK, including the show-toolbar switch.
        settings.ButtonCancel.PerformClick()
        Assert.Equal(stored, Fields(OpenSettings()))
    End Sub

    <Fact>
    Public Sub HistoryListsNewestFirstAndDeletesTheSelectedDate()
        ' Opening and closing Settings creates the database the rows go into.
        OpenSettings().Close()
        Dim conn As New SqlCeConnection
        conn.ConnectionString = "Data Source = '" + Database + "'"
        conn.Open()
        ' Two walks share one date, so deleting that date must remove both of them.
        For Each walk In {({#1/5/2026 8:00:00 AM#, "0:10:00"}), ({#3/1/2026 9:30:15 AM#, "0:20:00"}), ({#3/1/2026 9:30:15 AM#, "0:30:00"})}
            Dim insert As New SqlCeCommand("insert into history (Date, Duration, Distance, Calories) values (@date, @duration, 1.5, 0.35)", conn)
            insert.Parameters.AddWithValue("@date", walk(0))
            insert.Parameters.AddWithValue("@duration", walk(1))
            insert.ExecuteNonQuery()
        Next
        conn.Close()

        Dim history As New History
        history.Show()
        Dim rows As DataTable = history.DataGridHistory.DataSource
        ' Rows come newest first, and the later date heads the grid.
        Assert.Equal({#3/1/2026 9:30:15 AM#, #3/1/2026 9:30:15 AM#, #1/5/2026 8:00:00 AM#}, rows.Rows.Cast(Of DataRow).Select(Function(r) r(0)))

        Using ClickOnMessageBox("OK")
            ' The first row, the shared later date, is the one deleted. Confirming removes both
            ' rows of that date and leaves only the 0:10:00 walk.
            history.MenuItemDelete.PerformClick()
        End Using
        rows = history.DataGridHistory.DataSource
        Assert.Equal({"0:10:00"}, rows.Rows.Cast(Of DataRow).Select(Function(r) r(1)))
        history.Close()
        ' The deletion must reach the database, not only the grid.
        Assert.Equal(1, Query("select * from history").Rows.Count)
    End Sub

    <Fact>
    Public Sub HistoryDeleteWithNoRowsAsksNothing()
        OpenSettings().Close()
        Dim history As New History
        history.Show()
        Dim asked As Boolean = False
        ' A message box would be answered, and seen, before PerformClick returns.
        Using WhenShown(AddressOf IsMessageBox, Sub(f)
                                                    asked = True
                                                    f.Close()
                                                End Sub)
            history.MenuItemDelete.PerformClick()
        End Using
        Assert.False(asked)
        history.Close()
    End Sub

    <Fact>
    Public Sub AboutShowsTheOwnerAndTheCommunityVersionAndRefusesEmptyAndWrongCodes()
        ' Neither an empty nor a wrong code is stored or sets Authentication.
        Assert.False(MainForm.Register(MainForm.EncryptStr, ""))
        Assert.False(MainForm.Register(MainForm.EncryptStr, "wrong"))
        Assert.False(MainForm.Authentication)
        Assert.Null(Registry.CurrentUser.CreateSubKey("Software\zenladex\Pedometer").GetValue("Registration code"))

        Using about As New About
            about.Show()
            Assert.Equal(Environment.UserName, about.LabelOwner.Text)
            ' With no valid code, About shows the community version.
            Assert.Equal("Community version", about.LabelVersionType.Text)
        End Using
    End Sub
End Class
