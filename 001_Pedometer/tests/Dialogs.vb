Imports System.Data.SqlServerCe
Imports System.IO
Imports Microsoft.Win32

''' <summary>
''' What the tests share: a fresh registry key and database, and the answers to the modal windows
''' that the program opens, given from a timer that ticks inside their own message loop.
''' </summary>
Module Dialogs
    Public ReadOnly Database As String = Path.Combine(Path.GetDirectoryName(GetType(MainForm).Assembly.Location), "pedometer.sdf")

    ''' <summary>
    ''' No open forms, no stored settings, no registration and no database, as on a new device.
    ''' </summary>
    Public Sub NewDevice()
        For Each form As Form In Application.OpenForms.Cast(Of Form).ToList()
            form.Dispose()
        Next
        Registry.CurrentUser.DeleteSubKeyTree("Software\zenladex", False)
        File.Delete(Database)
        MainForm.Authentication = False
        Environment.SetEnvironmentVariable("PEDOMETER_SENSOR", Nothing)
        Environment.SetEnvironmentVariable("PEDOMETER_BATTERY", Nothing)
    End Sub

    Public Sub Store(ByVal name As String, ByVal value As String)
        Registry.CurrentUser.CreateSubKey("Software\zenladex\Pedometer").SetValue(name, value)
    End Sub

    ''' <summary>
    ''' Runs the program's timers until done holds, for ten seconds at most.
    ''' </summary>
    Public Sub RunUntil(ByVal done As Func(Of Boolean))
        Dim deadline As DateTime = DateTime.Now.AddSeconds(10)
        Do Until done() OrElse DateTime.Now > deadline
            Application.DoEvents()
            Threading.Thread.Sleep(5)
        Loop
    End Sub

    Public Function Query(ByVal sql As String) As DataTable
        Dim conn As New SqlCeConnection
        conn.ConnectionString = "Data Source = '" + Database + "'"
        conn.Open()
        Dim ds As New DataSet
        Dim da As New SqlCeDataAdapter(New SqlCeCommand(sql, conn))
        da.Fill(ds)
        conn.Close()
        Return ds.Tables(0)
    End Function

    ''' <summary>
    ''' Hands each form that matches to answer as it shows, until the returned timer is disposed.
    ''' </summary>
    Public Function WhenShown(ByVal matches As Func(Of Form, Boolean), ByVal answer As Action(Of Form)) As Timer
        Dim timer As New Timer()
        timer.Interval = 50
        AddHandler timer.Tick, Sub()
                                   For Each form As Form In Application.OpenForms
                                       If form.Visible AndAlso matches(form) Then
                                           answer(form)
                                           Return
                                       End If
                                   Next
                               End Sub
        timer.Start()
        Return timer
    End Function

    Public Function IsMessageBox(ByVal form As Form) As Boolean
        Return form.GetType().Name = "MessageBoxForm"
    End Function

    ''' <summary>
    ''' Clicks a button of each message box.
    ''' </summary>
    Public Function ClickOnMessageBox(ByVal button As String) As Timer
        Return WhenShown(AddressOf IsMessageBox,
                         Sub(f) f.Controls.OfType(Of Button)().First(Function(b) b.Text = button).PerformClick())
    End Function
End Module
