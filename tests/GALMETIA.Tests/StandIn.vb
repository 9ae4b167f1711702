Imports System.Net.Sockets
Imports GALMETIA

''' <summary>
''' Starts the SQL Server stand-in (stubs/sqlserver) on a free port of this machine with a copy of
''' the tests' catalog, for the tests that talk to the server, and stops it after them.
''' </summary>
Public Class StandIn
    Implements IDisposable

    Public ReadOnly Port As Integer
    Public ReadOnly CatalogFile As String
    Private ReadOnly server As Process
    Public Const Password As String = "Test#Pass1"

    Public Sub New()
        Dim probe As New TcpListener(Net.IPAddress.Loopback, 0)
        probe.Start()
        Port = CType(probe.LocalEndpoint, Net.IPEndPoint).Port
        probe.Stop()
        CatalogFile = Path.Combine(TempFolder(), "catalog.xml")
        File.Copy(Path.Combine(Path.GetDirectoryName(Application.ExecutablePath), "catalog.xml"), CatalogFile)
        Dim exe = Path.Combine(RepoFolder("stubs"), "sqlserver", "bin", "Debug", "SqlServerStandIn.exe")
        server = Process.Start(New ProcessStartInfo("mono", """" & exe & """ """ & CatalogFile & """ " & Port) With {.UseShellExecute = False, .RedirectStandardOutput = True})
        server.StandardOutput.ReadLine()
    End Sub

    ''' <summary>The stand-in's address, as a user types it into the Server box.</summary>
    Public ReadOnly Property DataSource As String
        Get
            Return "127.0.0.1," & Port
        End Get
    End Property

    ''' <summary>A project whose connection is a SQL login to the Shop database of the stand-in.</summary>
    Public Function Project() As WELDETOProject
        Dim p = NewProject(TempFolder())
        p.ConnectionProfile.DataSource = DataSource
        p.ConnectionProfile.Password = Password
        Return p
    End Function

    ''' <summary>Changes the catalog as an ALTER PROCEDURE would: a new schema version.</summary>
    Public Sub SetSchemaVersion(ByVal procedure As String, ByVal version As String)
        Dim doc = XDocument.Load(CatalogFile)
        doc.Descendants("procedure").First(Function(e) e.@name = procedure).@schemaVersion = version
        doc.Save(CatalogFile)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        server.Kill()
        server.WaitForExit()
    End Sub
End Class

<CollectionDefinition("Server")>
Public Class ServerCollection
    Implements ICollectionFixture(Of StandIn)
End Class
