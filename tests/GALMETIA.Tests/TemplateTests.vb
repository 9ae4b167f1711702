Imports GALMETIA

''' <summary>
''' These tests cover the shipped encrypted templates, the C# adapter and compiler, and the
''' login-guarded template refresh. Several helpers here are shared with other test classes.
''' </summary>
Public Class TemplateTests
    ''' <summary>Each shipped template unlocks, with the program's password and routine, to its source.</summary>
    <Theory>
    <InlineData("Template_SQL", "Template_SQL.sql")>
    <InlineData("Template_WELDETO_Base_CS", "Template_WELDETO_Base_CS.cs")>
    <InlineData("Template_WELDETO_Base_VB", "Template_WELDETO_Base_VB.vb")>
    Public Sub ShippedTemplateUnlocksToItsSource(ByVal template As String, ByVal source As String)
        Dim plain = Path.GetTempFileName()
        ' The template is unlocked into a temporary file with the program's own template password
        ' and routine.
        TriDesWorkShop.TriDESUnlockFile(ModGlobal._TemplatePassword, Path.Combine(TemplateFolder(), template & ".enc"), plain, False)
        ' The unlocked text must match the source kept in the repository's templates folder
        ' character for character.
        Assert.Equal(File.ReadAllText(Path.Combine(RepoFolder("templates"), source)), File.ReadAllText(plain))
    End Sub

    ''' <summary>Open Project runs the SQL template split on every "GO": two procedure batches and a blank one.</summary>
    <Fact>
    Public Sub SqlTemplateSplitsIntoItsTwoProcedures()
        ' Visual Basic's Split is case-sensitive by default, so any uppercase "GO" in the text
        ' counts as a separator. Three pieces means exactly two, with only whitespace after the
        ' last.
        Dim batches = Split(File.ReadAllText(Path.Combine(RepoFolder("templates"), "Template_SQL.sql")), "GO")
        Assert.Equal(3, batches.Length)
        Assert.Contains("CREATE OR ALTER PROCEDURE dbo.spWELDETO_SPDescription_get", batches(0))
        Assert.Contains("CREATE OR ALTER PROCEDURE dbo.spWELDETO_SPParameter_list", batches(1))
        Assert.Equal("", batches(2).Trim())
    End Sub

    ''' <summary>The C# output for procedures of every kind, in nested namespaces, builds into a library.</summary>
    <Fact>
    Public Sub GeneratedLibraryCompiles()
        Dim folder = TempFolder()
        Dim source = Path.Combine(folder, "Shop.cs"), dll = Path.Combine(folder, "Shop.dll")
        ' The whole project's C# source is generated with an indent of 4 and written where the
        ' adapter will read it.
        File.WriteAllText(source, New GenerateCode_CS_ForAll(ProjectWithEveryKind(), 4).ToCode())
        ' Compile returns the contents of the adapter's error file. An empty string means the
        ' build succeeded.
        Dim errors = Compile(source, dll)
        Assert.Equal("", errors)
        ' The built assembly is loaded to check that the namespace Shop holds a public
        ' DataProvider with the expected members.
        Dim provider = Reflection.Assembly.LoadFile(dll).GetType("Shop.DataProvider")
        Assert.True(provider.IsPublic)
        Assert.NotNull(provider.GetField("ConnectionString"))
        Assert.NotNull(provider.GetField("CommandTimeout"))
        Assert.NotNull(provider.GetMethod("getSpCommand"))
        ' The XML documentation file is written beside the dll, at the path Compile passed as its
        ' xml argument.
        Assert.True(File.Exists(Path.Combine(folder, "Shop.xml")))
    End Sub

    ''' <summary>A failed build leaves the compiler's messages in the error file.</summary>
    <Fact>
    Public Sub AdapterReportsCompilerErrors()
        Dim folder = TempFolder()
        Dim source = Path.Combine(folder, "Bad.cs")
        ' The field has a type but no name, which gives the compiler a syntax error.
        File.WriteAllText(source, "public class Bad { int }")
        Assert.Contains("error", Compile(source, Path.Combine(folder, "Bad.dll")))
        ' A failed build leaves no dll behind.
        Assert.False(File.Exists(Path.Combine(folder, "Bad.dll")))
    End Sub

    ''' <summary>A wrong login is refused; after the right one a chosen SQL file replaces the locked template.</summary>
    <Fact>
    Public Sub RefreshTemplateNeedsTheLoginAndLocksTheChosenFile()
        Dim main As New FrmMain
        Dim shipped = Path.Combine(TemplateFolder(), "Template_SQL.enc")
        ' The shipped encrypted template is saved as text so that Finally can write it back. Later
        ' tests and runs then use the original.
        Dim original = File.ReadAllText(shipped)
        Dim chosen = Path.Combine(TempFolder(), "new.sql")
        File.WriteAllText(chosen, "select 1")
        Messages.Clear()
        Try
            WithDialogs(Sub() main.MenuItemRefreshTemplate.PerformClick(),
                        Sub(f)
                            ' Message boxes are confirmed. The first attempt gives wrong
                            ' credentials, so the refusal is the only message expected.
                            If IsMessageBox(f) Then Press(f, "OK") : Return
                            Dim login = CType(f, FrmCylenoLogin)
                            login.TxtWho.Text = "cyleno" : login.TxtPassword.Text = "guess" : login.TxtCarol.Text = "juniper"
                            Press(login, "Verify")
                        End Sub)
            Assert.Equal("Don't try to guess it...", Messages.Single())
            Dim updated As String = Nothing
            WithDialogs(Sub() main.MenuItemRefreshTemplate.PerformClick(),
                        Sub(f)
                            If TypeOf f Is FrmCylenoLogin Then
                                Dim login = CType(f, FrmCylenoLogin)
                                ' The second attempt uses the program's template password and is
                                ' let through to template management.
                                login.TxtWho.Text = "Cyleno" : login.TxtPassword.Text = ModGlobal._TemplatePassword : login.TxtCarol.Text = "Juniper"
                                Press(login, "Verify")
                            ElseIf TypeOf f Is FrmTemplateManagement Then
                                ' LinkLabel1_LinkClicked is raised by name to start the refresh.
                                ' Label1 is read afterwards for its last-update text.
                                Invoke(f, "LinkLabel1_LinkClicked", f, Nothing)
                                updated = CType(f, FrmTemplateManagement).Label1.Text
                                f.Close()
                            ElseIf IsMessageBox(f) Then
                                Press(f, "Yes")
                            Else
                                ' Any dialog that is not the login, the management window or a
                                ' message box is taken to be the file chooser. It is given the new
                                ' SQL file.
                                Choose(f, chosen)
                            End If
                        End Sub)
            ' The label shows the shipped file's last write time, which confirms that this file is
            ' the one rewritten.
            Assert.Equal("Last Update:" & File.GetLastWriteTime(shipped).ToString(), updated)
            Dim plain = Path.GetTempFileName()
            TriDesWorkShop.TriDESUnlockFile(ModGlobal._TemplatePassword, shipped, plain, False)
            ' Unlocking the rewritten template gives back exactly the chosen SQL text, so the file
            ' was encrypted with the same password.
            Assert.Equal("select 1", File.ReadAllText(plain))
        Finally
            ' The original template is restored whether or not the assertions passed.
            File.WriteAllText(shipped, original)
            main.Dispose()
        End Try
    End Sub

    ''' <summary>Runs the shipped adapter with the five arguments that the build dialog gives it.</summary>
    Friend Shared Function Compile(ByVal source As String, ByVal dll As String) As String
        Dim errorFile = Path.GetTempFileName()
        Dim xml = Path.ChangeExtension(dll, ".xml")
        ' The adapter runs under Mono with five quoted arguments in the order compiler, source,
        ' dll, xml, error file. Quoting keeps paths with spaces whole.
        Dim info As New ProcessStartInfo("mono", String.Join(" ", {Path.Combine(TemplateFolder(), "Obbligato_CSC_Adapter.exe"), CSharpCompiler, source, dll, xml, errorFile}.Select(Function(a) """" & a & """")))
        info.UseShellExecute = False
        ' Waiting for the process to exit makes sure the error file is complete before it is read.
        Process.Start(info).WaitForExit()
        Return File.ReadAllText(errorFile)
    End Function

    ''' <summary>
    ''' The path of the Mono C# compiler. ProjectTests also uses it as the project's compiler
    ''' location for a real build.
    ''' </summary>
    Public Const CSharpCompiler As String = "/usr/bin/mcs"

    ''' <summary>Shop with a scalar procedure at the root, a void one in Orders and recordsets in Orders.Archive.</summary>
    Friend Shared Function ProjectWithEveryKind() As WELDETOProject
        Dim project = NewProject(TempFolder())
        Dim root = project.NamespaceProfile.RootNamespace
        ' The new project's first child namespace is used as Orders.
        Dim orders = CType(root.ChildNamespace(0), WELDETONamespace)
        Dim archive As New WELDETONamespace(orders, "Archive", "old orders")
        ' Archive is given its parent when it is created and also added to it, nesting it as
        ' Orders.Archive.
        orders.AddNamespace(archive)
        root.AddClassProfile(Procedure(root, "Order_count", WELDETOClassProfile.WELDETOClassProfileReturnType.SCALAR))
        Dim add = Procedure(orders, "Order_add", WELDETOClassProfile.WELDETOClassProfileReturnType.VOID)
        ' Parameter types are taken from SQL type names through SQLDbType2DotNetType, as the
        ' program does when it reads procedures.
        add.Parameters.AddContent("@CustomerId", ModSQLTools.SQLDbType2DotNetType("int"), 4, False, "0", "customer", "", "int")
        add.Parameters.AddContent("@Status", ModSQLTools.SQLDbType2DotNetType("nvarchar"), 10, False, "OPEN", "status", "OPEN,CLOSED", "nvarchar")
        orders.AddClassProfile(add)
        Dim list = Procedure(archive, "Order_list", WELDETOClassProfile.WELDETOClassProfileReturnType.RECORDSET)
        list.Parameters.AddContent("@Since", ModSQLTools.SQLDbType2DotNetType("datetime"), 8, True, "null", "since", "", "datetime")
        ' Result columns use -1 as their size.
        list.ReturnResultSchema.AddContent("OrderId", GetType(Integer), -1, False, "", "", "", "")
        list.ReturnResultSchema.AddContent("Total", GetType(Decimal), -1, True, "", "", "", "")
        archive.AddClassProfile(list)
        Dim all = Procedure(archive, "Order_all", WELDETOClassProfile.WELDETOClassProfileReturnType.RECORDSET)
        all.ReturnResultSchema.AddContent("OrderId", GetType(Integer), -1, False, "", "", "", "")
        ' A sql_variant parameter is included so the generator and compiler also handle that type.
        all.Parameters.AddContent("@Note", ModSQLTools.SQLDbType2DotNetType("sql_variant"), 8016, True, "null", "note", "", "sql_variant")
        archive.AddClassProfile(all)
        Return project
    End Function

    Private Shared Function Procedure(ByVal ns As WELDETONamespace, ByVal name As String, ByVal kind As WELDETOClassProfile.WELDETOClassProfileReturnType) As WELDETOStoredProcedureClassProfile
        ' Builds a stored procedure profile with the "Sp" class prefix, TimeStamp "1" and its
        ' owning namespace. The caller still has to add it to that namespace.
        Return New WELDETOStoredProcedureClassProfile With {
            .ClassProfileType = WELDETOClassProfile.WELDETOClassProfileType.STORED_PROCEDURE, .ClassName = "Sp" & name,
            .StoredProcedureName = name, .Description = name, .ReturnType = kind, .OwnedNamespace = ns, .TimeStamp = "1"}
    End Function
End Class
