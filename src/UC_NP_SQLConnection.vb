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
    End Sub
End Class
