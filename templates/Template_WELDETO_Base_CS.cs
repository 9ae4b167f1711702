    /// <summary>
    /// Data provider of the @@@ROOT_NAMESPACE@@@ library. Every stored-procedure class of the library
    /// gets its command here, on a connection of its own, and closes that connection itself.
    /// </summary>
    public sealed class DataProvider
    {
        /// <summary>
        /// The connection string of every command; a client may set its own.
        /// </summary>
        public static string ConnectionString = "@@@CONNECTION_STRING@@@";

        /// <summary>
        /// Seconds that a command may run before it is cancelled; a client may set its own.
        /// </summary>
        public static int CommandTimeout = 30;

        private DataProvider()
        {
        }

        /// <summary>
        /// A stored-procedure command named spName on a new, opened connection. The caller closes
        /// cmd.Connection when it is done.
        /// </summary>
        public static SqlCommand getSpCommand(string spName)
        {
            SqlConnection conn = new SqlConnection(ConnectionString);
            SqlCommand cmd = new SqlCommand(spName, conn);
            cmd.CommandType = CommandType.StoredProcedure;
            cmd.CommandTimeout = CommandTimeout;
            conn.Open();
            return cmd;
        }
    }
