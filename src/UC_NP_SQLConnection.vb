''' <summary>
''' Step 2 of the New Project wizard: the SQL Server tab's connection controls and database list,
''' without its Update button, since no project exists yet to apply them to.
''' </summary>
Public Class UC_NP_SQLConnection
    Inherits UC_MAIN_ConnectionProfile

    Public Sub New()
        MyBase.New()
        ButUpdate.Visible = False
        Me.Enabled = True
        ' The wizard's step is wide and low: the database list and its buttons go to a second column.
        Me.Size = New System.Drawing.Size(650, 330)
        Label5.Location = New System.Drawing.Point(300, 10)
        lstDatabase.Location = New System.Drawing.Point(300, 30)
        ButRefreshDatabase.Location = New System.Drawing.Point(300, 150)
        ButTestConnection.Location = New System.Drawing.Point(300, 185)
        TxtConnStr.Location = New System.Drawing.Point(45, 160)
    End Sub
End Class
