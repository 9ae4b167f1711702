<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class UC_NP_SQLConnection
    Inherits UC_MAIN_ConnectionProfile

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    ' The wizard's step is wide and low: the database list and its buttons go to a second column.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.SuspendLayout()
        '
        'ButUpdate
        '
        Me.ButUpdate.Visible = False
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(300, 10)
        '
        'lstDatabase
        '
        Me.lstDatabase.Location = New System.Drawing.Point(300, 30)
        '
        'ButRefreshDatabase
        '
        Me.ButRefreshDatabase.Location = New System.Drawing.Point(300, 150)
        '
        'ButTestConnection
        '
        Me.ButTestConnection.Location = New System.Drawing.Point(300, 185)
        '
        'TxtConnStr
        '
        Me.TxtConnStr.Location = New System.Drawing.Point(45, 160)
        '
        'UC_NP_SQLConnection
        '
        Me.Enabled = True
        Me.Name = "UC_NP_SQLConnection"
        Me.Size = New System.Drawing.Size(650, 330)
        Me.ResumeLayout(False)

    End Sub

End Class
