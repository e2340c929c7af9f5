' Shows the rows of the history table in a grid, newest date first, from a SQL Server Compact
' database file beside the executable. The connection is opened on load and closed on closing, and
' each delete removes every row matching the selected row's date before the grid is reloaded.
Imports System.Data.SqlServerCe
Imports System.IO


Public Class History
    Dim conn As New SqlCeConnection
    Dim da As SqlCeDataAdapter

    Private Sub History_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Cursor.Current = Cursors.WaitCursor

        ' The path is built from the executable's folder, so pedometer.sdf must sit beside it;
        ' shared read mode lets other processes read the file while it is open.
        conn.ConnectionString = "Persist Security Info = False; Data Source = '" + Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly.Location) + "\pedometer.sdf'; File Mode = 'shared read';"
        conn.Open()

        RetriveHistory()

        Cursor.Current = Cursors.Default

    End Sub

    Private Sub History_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing

        conn.Close()

    End Sub

    Private Sub MenuItemDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItemDelete.Click

        Dim sqlstring As String
        Dim command As SqlCeCommand
        Dim Result As Integer

        ' With no visible rows there is no selected date to delete.
        If DataGridHistory.VisibleRowCount = 0 Then

            Return
        End If

        Result = MsgBox("Delete record?", vbOKCancel)

        If Result = vbOK Then

            sqlstring = "delete from history where date = @date"
            command = New SqlCeCommand(sqlstring, conn)
            ' Column 0 of the current row is taken as the date key.
            command.Parameters.AddWithValue("@date", DataGridHistory.Item(DataGridHistory.CurrentCell.RowNumber, 0))
            command.ExecuteNonQuery()
            RetriveHistory()
        End If



    End Sub

    Private Sub RetriveHistory()

        Dim sqlstring As String
        Dim command As SqlCeCommand
        Dim ds As DataSet

        sqlstring = "select * from history order by date desc"
        command = New SqlCeCommand(sqlstring, conn)

        da = New SqlCeDataAdapter(command)
        ds = New DataSet
        da.Fill(ds)
        ' As on the device, the grid shows the saved rows alone, with no row for adding one.
        ds.Tables(0).DefaultView.AllowNew = False
        DataGridHistory.DataSource = ds.Tables(0)
        DataGridHistory.Refresh()

    End Sub
End Class
