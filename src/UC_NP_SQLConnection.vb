''' <summary>
''' Step 2 of the New Project wizard: the SQL Server tab's connection controls and database list,
''' without its Update button, since no project exists yet to apply them to.
''' </summary>
Public Class UC_NP_SQLConnection

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

End Class
