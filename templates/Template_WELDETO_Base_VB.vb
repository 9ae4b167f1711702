    ''' <summary>
    ''' Data provider of the @@@ROOT_NAMESPACE@@@ library. Every stored-procedure class of the library
    ''' gets its command here, on a connection of its own, and closes that connection itself.
    ''' </summary>
    Public NotInheritable Class DataProvider
        ''' <summary>
        ''' The connection string of every command; a client may set its own.
        ''' </summary>
        Public Shared ConnectionString As String = "@@@CONNECTION_STRING@@@"

        ''' <summary>
        ''' Seconds that a command may run before it is cancelled; a client may set its own.
        ''' </summary>
        Public Shared CommandTimeout As Integer = 30

        Private Sub New()
        End Sub

        ''' <summary>
        ''' A stored-procedure command named spName on a new, opened connection. The caller closes
        ''' cmd.Connection when it is done.
        ''' </summary>
        Public Shared Function getSpCommand(ByVal spName As String) As SqlCommand
            Dim conn As New SqlConnection(ConnectionString)
            Dim cmd As New SqlCommand(spName, conn)
            cmd.CommandType = CommandType.StoredProcedure
            cmd.CommandTimeout = CommandTimeout
            conn.Open()
            Return cmd
        End Function
    End Class
