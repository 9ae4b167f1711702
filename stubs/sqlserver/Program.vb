Imports System.Net
Imports System.Net.Sockets
Imports System.Text.RegularExpressions
Imports System.Threading

''' <summary>
''' A stand-in for SQL Server, for running the program here, where no SQL Server can be had. It
''' is not SQL Server: it listens on 127.0.0.1 (port 1433 unless the second argument gives
''' another), speaks the part of TDS 7.4 that the program's SqlClient uses, and answers only what
''' the program sends, from the catalog file named by the first argument (sample.xml beside it
''' by default), read afresh for every request:
''' - SQL logins checked against the catalog (errors 18456, 4060 as SQL Server gives them);
''' - the database list (master.dbo.sysdatabases) and the procedure list (dbo.sysobjects);
''' - the batches of the program's SQL template: CREATE [OR ALTER] PROC[EDURE] records that
'''   procedure as created in the current database, a blank batch succeeds;
''' - RPC calls to the two helper procedures, once created, answered from the catalog's headers
'''   and parameters as the SQL template's own procedures answer; and to catalog procedures,
'''   answered with their columns, rows and return status.
''' Anything else fails with SQL Server's "Incorrect syntax" or "Could not find" errors.
''' </summary>
Module Program
    Private catalogFile As String
    ''' <summary>Helper procedures created by the SQL template, per database, while the stand-in runs.</summary>
    Private ReadOnly created As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase)

    Function Main(ByVal args() As String) As Integer
        catalogFile = If(args.Length > 0, args(0), Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "sample.xml"))
        Dim port = If(args.Length > 1, Integer.Parse(args(1)), 1433)
        Catalog.Load(catalogFile)
        Dim listener As New TcpListener(IPAddress.Loopback, port)
        listener.Start()
        Console.WriteLine("SQL Server stand-in on 127.0.0.1:" & port & ", catalog " & catalogFile)
        Do
            Dim client = listener.AcceptTcpClient()
            Dim t As New Thread(Sub() Serve(client)) With {.IsBackground = True}
            t.Start()
        Loop
    End Function

    Private Sub Serve(ByVal client As TcpClient)
        Using client
            Dim session As New Session(client.GetStream())
            Try
                session.Run()
            Catch ex As IOException
            Catch ex As Exception
                Console.Error.WriteLine(ex)
            End Try
        End Using
    End Sub

    Friend Function LoadCatalog() As Catalog
        SyncLock created
            Return Catalog.Load(catalogFile)
        End SyncLock
    End Function

    Friend Sub MarkCreated(ByVal databaseName As String, ByVal procedure As String)
        SyncLock created
            created.Add(databaseName & "." & GALMETIA.SqlServerStandIn.Database.PlainName(procedure))
        End SyncLock
    End Sub

    Friend Function IsCreated(ByVal databaseName As String, ByVal procedure As String) As Boolean
        SyncLock created
            Return created.Contains(databaseName & "." & GALMETIA.SqlServerStandIn.Database.PlainName(procedure))
        End SyncLock
    End Function
End Module

''' <summary>One client connection: PRELOGIN, LOGIN7, then batches and RPC calls.</summary>
Public Class Session
    Private ReadOnly stream As NetworkStream
    Private packetSize As Integer = 4096
    Private currentDatabase As String = "master"

    Private Const DescriptionProcedure = "spWELDETO_SPDescription_get", ParameterProcedure = "spWELDETO_SPParameter_list"

    Public Sub New(ByVal stream As NetworkStream)
        Me.stream = stream
    End Sub

    Public Sub Run()
        Dim type As Byte
        Do
            Dim message = ReadMessage(stream, type)
            If message Is Nothing Then Return
            Dim reply As New TdsWriter
            Select Case type
                Case PRELOGIN : SendMessage(stream, PreloginReply(), packetSize) : Continue Do
                Case LOGIN7 : If Not Login(New TdsReader(message), reply) Then SendMessage(stream, reply.ToArray(), packetSize) : Return
                Case SQLBATCH : Batch(New TdsReader(message), reply)
                Case RPC : RemoteCall(New TdsReader(message), reply)
                Case ATTENTION : reply.Done(&HFD, TdsWriter.DONE_ATTN, 0)
                Case Else : Return
            End Select
            SendMessage(stream, reply.ToArray(), packetSize)
        Loop
    End Sub

    ''' <summary>Version, then ENCRYPT_NOT_SUP: the connection stays unencrypted.</summary>
    Private Shared Function PreloginReply() As Byte()
        Dim options = {New Byte() {0, 15, 0, 0, 0, 0}, New Byte() {2}, New Byte() {0}, New Byte() {}, New Byte() {0}}
        Dim body As New List(Of Byte)
        Dim offset = options.Length * 5 + 1
        For i = 0 To options.Length - 1
            body.AddRange({CByte(i), CByte(offset >> 8), CByte(offset And &HFF), 0, CByte(options(i).Length)})
            offset += options(i).Length
        Next
        body.Add(&HFF)
        For Each o In options : body.AddRange(o) : Next
        Return body.ToArray()
    End Function

    Private Function Login(ByVal r As TdsReader, ByVal reply As TdsWriter) As Boolean
        r.Position = 8
        packetSize = Math.Min(r.ReadInt32(), 32767)
        r.Position = 25
        Dim integrated = (r.ReadByte() And &H80) <> 0
        r.Position = 36
        Dim field = Function()
                        Dim offset = r.ReadUInt16(), length = r.ReadUInt16()
                        Return New Integer() {offset, length}
                    End Function
        Dim host = field(), user = field(), password = field(), app = field(), server = field(), ext = field(), clientLibrary = field(), language = field(), db = field()
        Dim userName = r.UnicodeAt(user(0), user(1))
        r.Position = password(0)
        Dim pw = r.ReadBytes(password(1) * 2)
        For i = 0 To pw.Length - 1
            Dim b = pw(i) Xor &HA5
            pw(i) = CByte(((b << 4) Or (b >> 4)) And &HFF)
        Next
        Dim catalog = LoadCatalog()
        Dim known As String = Nothing
        ' Every integrated (Windows) login is refused here, while SQL Server accepts one from a
        ' Windows account that has been granted access.
        If integrated Then
            reply.Error(18452, 1, 14, "Login failed. The login is from an untrusted domain and cannot be used with Integrated authentication.")
        ElseIf Not catalog.Logins.TryGetValue(userName, known) OrElse known <> Encoding.Unicode.GetString(pw) Then
            reply.Error(18456, 1, 14, "Login failed for user '" & userName & "'.")
        Else
            Dim wanted = r.UnicodeAt(db(0), db(1))
            ' An empty database name opens master here; SQL Server opens the login's default
            ' database, which need not be master.
            If wanted = "" Then wanted = "master"
            ' Besides the catalog's databases only master opens; tempdb, model and msdb, present
            ' on every SQL Server, get error 4060 here.
            If wanted.ToLowerInvariant() <> "master" AndAlso catalog.FindDatabase(wanted) Is Nothing Then
                reply.Error(4060, 1, 11, "Cannot open database """ & wanted & """ requested by the login. The login failed.")
            Else
                currentDatabase = If(catalog.FindDatabase(wanted)?.Name, "master")
                reply.EnvChange(1, currentDatabase, "master")
                reply.CollationChange()
                reply.EnvChange(4, packetSize.ToString(), "4096")
                reply.LoginAck()
                reply.Done(&HFD, TdsWriter.DONE_FINAL, 0)
                Return True
            End If
        End If
        reply.Done(&HFD, TdsWriter.DONE_ERROR, 0)
        Return False
    End Function

    Private Shared ReadOnly DatabaseList As New Regex("^\s*select\s+\[name\]\s+from\s+master\.dbo\.sysdatabases\s*$", RegexOptions.IgnoreCase)
    Private Shared ReadOnly ProcedureList As New Regex("^\s*SELECT\s+DISTINCT\s+\[name\]\s*,\s*\[schema_ver\]\s+from\s+dbo\.sysobjects\s+WHERE\s+XTYPE\s*=\s*'P'\s+AND\s+STATUS\s*>=\s*0((?:\s+AND\s+\[name\]\s*<>\s*'(?:[^']|'')*')*)\s*$", RegexOptions.IgnoreCase)
    Private Shared ReadOnly NotName As New Regex("\[name\]\s*<>\s*'((?:[^']|'')*)'", RegexOptions.IgnoreCase)
    Private Shared ReadOnly CreateProcedure As New Regex("^CREATE\s+(?:OR\s+ALTER\s+)?PROC(?:EDURE)?\s+((?:\[[^\]]+\]|[^\s(\[]+)(?:\.(?:\[[^\]]+\]|[^\s(\[]+))?)", RegexOptions.IgnoreCase)
    Private Shared ReadOnly Comments As New Regex("/\*.*?\*/|--[^\n]*", RegexOptions.Singleline)

    Private Sub Batch(ByVal r As TdsReader, ByVal reply As TdsWriter)
        r.SkipAllHeaders()
        Dim text = r.ReadUnicode(r.AtEndLength() \ 2)
        Dim catalog = LoadCatalog()
        Dim db = catalog.FindDatabase(currentDatabase)
        Dim code = Comments.Replace(text, " ").Trim()
        Dim m As Match
        If code = "" Then
            reply.Done(&HFD, TdsWriter.DONE_FINAL, 0)
        ElseIf DatabaseList.IsMatch(text) Then
            Dim name As New Column With {.Name = "name", .Type = "nvarchar", .Length = 128, .Nullable = False}
            ' Only the catalog's databases are listed; SQL Server's sysdatabases also holds
            ' master, tempdb, model and msdb.
            reply.ResultSet({name}, catalog.Databases.Select(Function(d) New String() {d.Name}), &HFD)
        ElseIf ProcedureList.IsMatch(text) Then
            Dim excluded = NotName.Matches(ProcedureList.Match(text).Groups(1).Value).Cast(Of Match)().Select(Function(x) x.Groups(1).Value.Replace("''", "'")).ToList()
            Dim rows As New List(Of String())
            If db IsNot Nothing Then
                rows.AddRange(db.Procedures.Select(Function(p) {p.Name, p.SchemaVersion}))
                ' Any procedure a batch creates is recorded, but only the two helpers are listed
                ' or can be called afterwards; on SQL Server every created procedure is.
                For Each helper In {DescriptionProcedure, ParameterProcedure}
                    If Program.IsCreated(db.Name, helper) Then rows.Add({helper, "1"})
                Next
            End If
            rows = rows.Where(Function(row) Not excluded.Any(Function(x) String.Equals(x, row(0), StringComparison.OrdinalIgnoreCase))).ToList()
            Dim columns = {New Column With {.Name = "name", .Type = "nvarchar", .Length = 128}, New Column With {.Name = "schema_ver", .Type = "int"}}
            reply.ResultSet(columns, rows, &HFD)
        Else
            m = CreateProcedure.Match(code)
            If m.Success Then
                ' The body is neither parsed nor compiled, so any text after the name succeeds
                ' where SQL Server would report its errors, and the record is lost when this
                ' process ends.
                Program.MarkCreated(currentDatabase, m.Groups(1).Value)
                reply.Done(&HFD, TdsWriter.DONE_FINAL, 0)
            Else
                Dim near = code.Split({" "c, ControlChars.Cr, ControlChars.Lf, ControlChars.Tab}, StringSplitOptions.RemoveEmptyEntries).First()
                ' SQL Server names the token where parsing fails; here it is always the batch's
                ' first word.
                reply.Error(102, 1, 15, "Incorrect syntax near '" & near & "'.")
                reply.Done(&HFD, TdsWriter.DONE_ERROR, 0)
            End If
        End If
    End Sub

    Private Class CallParameter
        Public Name As String
        Public Output As Boolean
        Public TypeInfo() As Byte
        Public Value As String
    End Class

    Private Sub RemoteCall(ByVal r As TdsReader, ByVal reply As TdsWriter)
        r.SkipAllHeaders()
        Dim nameLength = r.ReadUInt16()
        ' A call by procedure ID, as SqlClient sends for sp_executesql and so for parameterized
        ' text commands, gets a "#"-prefixed name that is never found here.
        Dim name = If(nameLength = &HFFFF, "#" & r.ReadUInt16(), r.ReadUnicode(nameLength))
        r.ReadUInt16()
        Dim parameters As New List(Of CallParameter)
        Do Until r.AtEnd
            Dim p As New CallParameter
            p.Name = r.ReadUnicode(r.ReadByte())
            p.Output = (r.ReadByte() And 1) = 1
            p.Value = r.ReadTypedValue(p.TypeInfo)
            parameters.Add(p)
        Loop
        Dim catalog = LoadCatalog()
        Dim db = catalog.FindDatabase(currentDatabase)
        Dim plain = Database.PlainName(name)
        Dim helper = String.Equals(plain, DescriptionProcedure, StringComparison.OrdinalIgnoreCase) OrElse String.Equals(plain, ParameterProcedure, StringComparison.OrdinalIgnoreCase)
        Dim procedure = If(db Is Nothing OrElse helper, Nothing, db.FindProcedure(name))
        If helper AndAlso Program.IsCreated(currentDatabase, plain) Then
            HelperCall(plain, parameters, db, reply)
        ElseIf procedure IsNot Nothing Then
            Dim undeclared = parameters.FirstOrDefault(Function(p) Not procedure.Parameters.Any(Function(d) String.Equals(d.Name, p.Name, StringComparison.OrdinalIgnoreCase)))
            If undeclared IsNot Nothing Then
                reply.Error(8145, 2, 16, undeclared.Name & " is not a parameter for procedure " & procedure.Name & ".")
                reply.Done(&HFE, TdsWriter.DONE_ERROR, 0)
                Return
            End If
            ' Parameter values are ignored: each call returns the same rows and status, no output
            ' values come back, and a parameter lacking a default may be omitted, which SQL Server
            ' rejects.
            If procedure.Columns.Count > 0 Then reply.ResultSet(procedure.Columns, procedure.Rows, &HFF)
            reply.ReturnStatus(procedure.ReturnStatus)
            reply.Done(&HFE, TdsWriter.DONE_FINAL, 0)
        Else
            reply.Error(2812, 62, 16, "Could not find stored procedure '" & name & "'.")
            reply.Done(&HFE, TdsWriter.DONE_ERROR, 0)
        End If
    End Sub

    ''' <summary>What the SQL template's helper procedures answer, from the catalog.</summary>
    Private Sub HelperCall(ByVal helper As String, ByVal parameters As List(Of CallParameter), ByVal db As Database, ByVal reply As TdsWriter)
        Dim objName = parameters.FirstOrDefault(Function(p) String.Equals(p.Name, "@objName", StringComparison.OrdinalIgnoreCase))?.Value
        Dim target = If(db Is Nothing OrElse objName Is Nothing, Nothing, db.FindProcedure(objName))
        Dim msg1 As String, msg2 As String = ""
        If target Is Nothing Then
            msg1 = "NOTFOUND" : msg2 = "No stored procedure " & objName
        ElseIf target.Remark Is Nothing Then
            msg1 = "NOHEADER" : msg2 = "No header in " & objName
        ElseIf Not {"VOID", "SCALAR", "RECORDSET"}.Contains(target.Result.ToUpperInvariant()) Then
            msg1 = "BADRESULT" : msg2 = "Unknown result kind " & target.Result
        Else
            msg1 = "SUCCESS"
            If String.Equals(helper, DescriptionProcedure, StringComparison.OrdinalIgnoreCase) Then
                Dim columns = {New Column With {.Name = "WELDETO_Remark", .Type = "nvarchar", .Length = 400}, New Column With {.Name = "WELDETO_Result", .Type = "nvarchar", .Length = 100}}
                reply.ResultSet(columns, {New String() {target.Remark, target.Result.ToUpperInvariant()}}, &HFF)
            Else
                Dim columns = {New Column With {.Name = "SP_name", .Type = "nvarchar", .Length = 128}, New Column With {.Name = "SP_type", .Type = "nvarchar", .Length = 128},
                               New Column With {.Name = "SP_length", .Type = "int"}, New Column With {.Name = "SP_default", .Type = "nvarchar", .Length = 4000, .Nullable = True},
                               New Column With {.Name = "SP_description", .Type = "nvarchar", .Length = 400}, New Column With {.Name = "SP_enum", .Type = "nvarchar", .Length = 400}}
                reply.ResultSet(columns, target.Parameters.Select(Function(p) New String() {p.Name, p.Type, p.Length.ToString(), p.DefaultValue, p.Description, p.Enumeration}), &HFF)
            End If
        End If
        If msg2.Length > 50 Then msg2 = msg2.Substring(0, 50)
        reply.ReturnStatus(0)
        For i = 0 To parameters.Count - 1
            Dim p = parameters(i)
            If p.Output Then reply.ReturnValue(i, p.Name, p.TypeInfo, If(p.Name.ToUpperInvariant() = "@MSG1", msg1, msg2))
        Next
        reply.Done(&HFE, TdsWriter.DONE_FINAL, 0)
    End Sub
End Class
