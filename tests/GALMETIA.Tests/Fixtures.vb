Imports GALMETIA

''' <summary>Projects made the way the New Project wizard makes them.</summary>
Public Module Fixtures
    ''' <summary>
    ''' Builds a project the way the wizard fills it: files under folder (Shop.opx, bin/Shop.dll,
    ''' doc/Shop.xml), the table prefix off, the "Sp" procedure prefix on, and version 1.0.0.0.
    ''' </summary>
    Public Function NewProject(ByVal folder As String) As WELDETOProject
        Dim info As New WELDETOProjectInfo With {
            .ProjectName = "Shop", .ProjectFileLocation = Path.Combine(folder, "Shop.opx"),
            .DllOutputLocation = Path.Combine(folder, "bin", "Shop.dll"), .DocumentLocation = Path.Combine(folder, "doc", "Shop.xml"),
            .VBCLocation = "/usr/bin/vbnc", .CSCLocation = "/usr/bin/csc", .AddTbPrefix = False, .TbPrefix = "",
            .AddSpPrefix = True, .SpPrefix = "Sp", .AsmTitle = "Shop", .AsmVersion = "1.0.0.0", .AsmDescription = "Shop data"}
        Dim conn As New WELDETOConnectionProfile With {
            .DataSource = "127.0.0.1", .IntegratedSecurity = False, .UserId = "sa", .Password = "secret",
            .WorkstationId = "test", .InitialCatalog = "Shop"}
        ' The root namespace has no parent; the profile gets one child, Orders, under it.
        Dim root As New WELDETONamespace(Nothing, "Shop", "root")
        Dim ns As New WELDETONamespaceProfile(root)
        ns.AddNamespace(New WELDETONamespace(root, "Orders", "orders"))
        Return New WELDETOProject With {.ProjectInfo = info, .ConnectionProfile = conn, .NamespaceProfile = ns}
    End Function

    Public Function TempFolder() As String
        ' A GUID in "N" format (32 hex digits, no hyphens) gives each call a folder of its own. It
        ' is created here and not deleted.
        Dim d = Path.Combine(Path.GetTempPath(), "galmetia-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(d)
        Return d
    End Function
End Module

Public Module Folders
    ''' <summary>The _Template folder beside the running exe, where the program reads its templates.</summary>
    Public Function TemplateFolder() As String
        ' Resolved from the running exe's folder, not the current directory.
        Return Path.Combine(Path.GetDirectoryName(Application.ExecutablePath), "_Template")
    End Function

    ''' <summary>A folder of the repository, found upwards from the tests' folder.</summary>
    Public Function RepoFolder(ByVal name As String) As String
        ' Starting at the exe's folder, climbs one parent at a time until an ancestor contains
        ' name, then returns that child's path.
        Dim d = New DirectoryInfo(Path.GetDirectoryName(Application.ExecutablePath))
        Do Until Directory.Exists(Path.Combine(d.FullName, name))
            d = d.Parent
        Loop
        Return Path.Combine(d.FullName, name)
    End Function
End Module
