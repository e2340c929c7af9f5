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
    ''' Once a form that matches shows, hands it to answer. The timer is returned so that a test
    ''' that expects no such form can stop it.
    ''' </summary>
    Public Function WhenShown(ByVal matches As Func(Of Form, Boolean), ByVal answer As Action(Of Form)) As Timer
        Dim timer As New Timer()
        timer.Interval = 50
        AddHandler timer.Tick, Sub()
                                   For Each form As Form In Application.OpenForms
                                       If matches(form) Then
                                           timer.Dispose()
                                           answer(form)
                                           Return
                                       End If
                                   Next
                               End Sub
        timer.Start()
        Return timer
    End Function

    ''' <summary>
    ''' Clicks a button of the next message box.
    ''' </summary>
    Public Function ClickOnMessageBox(ByVal button As String) As Timer
        Return WhenShown(Function(f) f.GetType().Name = "MessageBoxForm",
                         Sub(f) f.Controls.OfType(Of Button)().First(Function(b) b.Text = button).PerformClick())
    End Function
End Module
