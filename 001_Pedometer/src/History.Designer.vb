<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class History
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.mainMenu1 = New System.Windows.Forms.MainMenu
        Me.DataGridHistory = New System.Windows.Forms.DataGrid
        Me.MenuItemDelete = New System.Windows.Forms.MenuItem
        Me.SuspendLayout()
        '
        'mainMenu1
        '
        Me.mainMenu1.MenuItems.Add(Me.MenuItemDelete)
        '
        'DataGridHistory
        '
        Me.DataGridHistory.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.DataGridHistory.Location = New System.Drawing.Point(0, 0)
        Me.DataGridHistory.Name = "DataGridHistory"
        Me.DataGridHistory.Size = New System.Drawing.Size(240, 265)
        Me.DataGridHistory.TabIndex = 0
        '
        'MenuItemDelete
        '
        Me.MenuItemDelete.Text = "Delete"
        '
        'History
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(240, 268)
        Me.Controls.Add(Me.DataGridHistory)
        Me.Menu = Me.mainMenu1
        Me.Name = "History"
        Me.Text = "History"
        Me.ResumeLayout(False)

    End Sub
    Private mainMenu1 As System.Windows.Forms.MainMenu
    Friend WithEvents DataGridHistory As System.Windows.Forms.DataGrid
    Friend WithEvents MenuItemDelete As System.Windows.Forms.MenuItem
End Class
