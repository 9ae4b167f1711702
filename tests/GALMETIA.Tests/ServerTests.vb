Imports GALMETIA

''' <summary>The commands that talk to SQL Server, against the stand-in.</summary>
<Collection("Server")>
Public Class ServerTests
    Private ReadOnly server As StandIn

    ''' <summary>
    ''' The shared StandIn of the "Server" collection is passed in here. The tests below change its
    ''' catalog, so they restore any change before they finish.
    ''' </summary>
    Public Sub New(ByVal server As StandIn)
        Me.server = server
    End Sub

    ''' <summary>Open Project, as File > Open Project does it, with the main window shown.</summary>
    Friend Shared Function OpenProject(ByVal project As WELDETOProject) As FrmMain
        ' The project is written to its file first, so the file-based overload has a path to
        ' choose. Messages raised by the write are absorbed.
        WithMessages(Sub() project.Write())
        Return OpenProject(project.ProjectInfo.ProjectFileLocation)
    End Function

    ''' <summary>
    ''' Performs File &gt; Open Project as a user would. It shows the window, clicks the menu,
    ''' confirms every message box with OK, and answers any other dialog by choosing the given file.
    ''' </summary>
    Friend Shared Function OpenProject(ByVal file As String) As FrmMain
        Dim main As New FrmMain
        main.Show()
        WithDialogs(Sub() main.MenuItemOpenWELDETOProject.PerformClick(),
                    Sub(f) If IsMessageBox(f) Then Press(f, "OK") Else Choose(f, file))
        Return main
    End Function

    ''' <summary>The project that the main window has open (its own copy, read from the file).</summary>
    Friend Shared Function Opened(ByVal main As FrmMain) As WELDETOProject
        ' objProject is a non-public instance field, so it is read through reflection. The result
        ' is the object the window edits and saves, not the caller's project.
        Return CType(GetType(FrmMain).GetField("objProject", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(main), WELDETOProject)
    End Function

    Private Shared Function ProcedureNodes(ByVal main As FrmMain) As Dictionary(Of String, Integer)
        ' Maps each procedure node's text to its ImageIndex. The tests below expect 1 right after
        ' opening, 3 once a procedure is added, and 2 when it is out of date.
        Return main.UC_MAIN_StoredProecdureView1.TreeView1.Nodes(0).Nodes.Cast(Of TreeNode)().ToDictionary(Function(n) n.Text, Function(n) n.ImageIndex)
    End Function

    ''' <summary>A double-click on a procedure of the S.Procedure panel, answering Yes to each question unless answer is given.</summary>
    Friend Shared Sub DoubleClick(ByVal main As FrmMain, ByVal procedure As String, Optional ByVal answer As Action(Of Form) = Nothing)
        Dim view = main.UC_MAIN_StoredProecdureView1
        view.TreeView1.SelectedNode = view.TreeView1.Nodes(0).Nodes.Cast(Of TreeNode)().First(Function(n) n.Text = procedure)
        ' TreeView1_DoubleClick is not public and is raised by name. With no answer given, every
        ' dialog gets Yes or OK, whichever it offers.
        WithDialogs(Sub() Invoke(view, "TreeView1_DoubleClick", view.TreeView1, EventArgs.Empty), If(answer, Sub(f) Press(f, "Yes", "OK")))
    End Sub

    <Fact>
    Public Sub OpenProjectInstallsTheHelpersAndListsTheProcedures()
        Messages.Clear()
        Dim main = OpenProject(server.Project())
        ' The folder in the expected message is the caption's last " - " part. This ties the
        ' reported location to the one the window shows.
        Assert.Equal({"The Project is created successfully at [" & main.Text.Split({" - "}, StringSplitOptions.None).Last() & "] !"}, Messages)
        Dim nodes = ProcedureNodes(main)
        ' The keys are sorted, so the check does not depend on the order of the tree nodes.
        Assert.Equal({"Customer_purge", "Order_add", "Order_count", "Order_list", "Order_odd", "Type_probe"}, nodes.Keys.OrderBy(Function(k) k))
        Assert.True(nodes.Values.All(Function(i) i = 1))
        ' The database list is filled from the server's two catalogs. The selected one matches the
        ' project's Shop connection.
        Assert.Equal({"Shop", "Archive"}, main.UC_MAIN_ConnectionProfile1.lstDatabase.Items.Cast(Of String)())
        Assert.Equal("Shop", main.UC_MAIN_ConnectionProfile1.lstDatabase.Text)
        main.Dispose()
    End Sub

    ''' <summary>VOID, SCALAR and RECORDSET procedures are added with their parameters and columns.</summary>
    <Fact>
    Public Sub DoubleClickAddsProceduresOfEveryKind()
        Dim main = OpenProject(server.Project())
        Dim root = Opened(main).NamespaceProfile.RootNamespace
        For Each name In {"Order_add", "Order_count", "Order_list"}
            ' Each double-click is answered Yes throughout, so every listed procedure is read from
            ' the server and added to the project.
            DoubleClick(main, name)
        Next
        ' FindSPinTree searches from the root namespace, looking each added profile up by its
        ' procedure name.
        Dim added = {"Order_add", "Order_count", "Order_list"}.ToDictionary(Function(n) n, Function(n) root.FindSPinTree(n))
        Assert.Equal(WELDETOClassProfile.WELDETOClassProfileReturnType.VOID, added("Order_add").ReturnType)
        ' The class name is the "Sp" prefix followed by the procedure name.
        Assert.Equal("SpOrder_add", added("Order_add").ClassName)
        Dim parameters = added("Order_add").Parameters.GetClassContentDataSet.Tables(0).Rows.Cast(Of DataRow)()
        Assert.Equal({"@CustomerId", "@Status"}, parameters.Select(Function(r) CStr(r("Name"))))
        ' An enumeration is stored as one comma-separated string in the parameter row.
        Assert.Equal("OPEN,CLOSED", CStr(parameters.Last()("Enumeration")))
        Assert.Equal(WELDETOClassProfile.WELDETOClassProfileReturnType.SCALAR, added("Order_count").ReturnType)
        Dim columns = added("Order_list").ReturnResultSchema.GetClassContentDataSet.Tables(0).Rows.Cast(Of DataRow)()
        Assert.Equal({"OrderId", "Customer", "Placed", "Total", "Paid"}, columns.Select(Function(r) CStr(r("Name"))))
        ' Each column's SQL type has been turned into a .NET type. For example, the money column
        ' comes back as Decimal and the bit column as Boolean.
        Assert.Equal({GetType(Integer), GetType(String), GetType(DateTime), GetType(Decimal), GetType(Boolean)}, columns.Select(Function(r) CType(r("Type"), Type)))
        ' Image index 3 marks the node of a procedure that is now in the project.
        Assert.Equal(3, ProcedureNodes(main)("Order_list"))
        Assert.True(main.WELDETOProjectModified)
        main.Dispose()
    End Sub

    ''' <summary>A new schema version marks an added procedure out of date after Refresh View, and a double-click updates it.</summary>
    <Fact>
    Public Sub ChangedSchemaVersionIsOutOfDateUntilUpdated()
        Dim main = OpenProject(server.Project())
        DoubleClick(main, "Order_add")
        ' The catalog file is shared by every test in the collection. Finally puts Order_add back
        ' at version 1 even if an assertion fails.
        Try
            server.SetSchemaVersion("Order_add", "2")
            ' LL_Refresh_LinkClicked is raised by name with no sender or args. It rereads the
            ' procedures and compares their versions with the project's.
            Invoke(main.UC_MAIN_StoredProecdureView1, "LL_Refresh_LinkClicked", Nothing, Nothing)
            ' Index 2 marks a procedure whose schema version differs from the TimeStamp stored in
            ' the project.
            Assert.Equal(2, ProcedureNodes(main)("Order_add"))
            DoubleClick(main, "Order_add")
            ' After the update, the profile's TimeStamp takes the new schema version.
            Assert.Equal("2", Opened(main).NamespaceProfile.RootNamespace.FindSPinTree("Order_add").TimeStamp)
            Assert.Equal(3, ProcedureNodes(main)("Order_add"))
        Finally
            server.SetSchemaVersion("Order_add", "1")
            main.Dispose()
        End Try
    End Sub

    ''' <summary>An update that is cancelled at the question to run the procedure keeps the profile already in the project.</summary>
    <Fact>
    Public Sub CancelledUpdateKeepsTheProcedure()
        Dim main = OpenProject(server.Project())
        DoubleClick(main, "Order_list")
        Try
            server.SetSchemaVersion("Order_list", "2")
            Invoke(main.UC_MAIN_StoredProecdureView1, "LL_Refresh_LinkClicked", Nothing, Nothing)
            Messages.Clear()
            ' Only the update question gets Yes. Every other question, including the one to run
            ' the procedure, gets No, and OK where No is not offered.
            DoubleClick(main, "Order_list", Sub(f) Press(f, If(MessageText(f).Contains("need to update"), "Yes", "No"), "OK"))
            Assert.Contains("Order_list need to update. Do you want to update it to Obbligato Project?", Messages)
            ' The TimeStamp is still "1", so the profile from the first add was kept.
            Assert.Equal("1", Opened(main).NamespaceProfile.RootNamespace.FindSPinTree("Order_list").TimeStamp)
        Finally
            server.SetSchemaVersion("Order_list", "1")
            main.Dispose()
        End Try
    End Sub

    ''' <summary>A double-click or Execute with no procedure selected does nothing.</summary>
    <Fact>
    Public Sub NoSelectedProcedureDoesNothing()
        Dim main = OpenProject(server.Project())
        Dim view = main.UC_MAIN_StoredProecdureView1
        ' Clearing the selection means both the double-click handler and Execute run with no
        ' procedure selected.
        view.TreeView1.SelectedNode = Nothing
        Messages.Clear()
        WithMessages(Sub()
                         Invoke(view, "TreeView1_DoubleClick", view.TreeView1, EventArgs.Empty)
                         view.MenuItemExecute.PerformClick()
                     End Sub)
        Assert.Empty(Messages)
        Assert.Empty(main.MdiChildren)
        main.Dispose()
    End Sub

    ''' <summary>The program sends a parameter of each SQL type it knows, and reads back each column type.</summary>
    <Fact>
    Public Sub EveryParameterTypeTravelsAndEveryColumnTypeComesBack()
        Dim project = server.Project()
        ' Opening the project once installs the helper procedures that the profile reader uses.
        ' The window itself is disposed at once.
        WithMessages(Sub() OpenProject(project).Dispose())
        Dim probe As WELDETOStoredProcedureClassProfile = Nothing
        ' The shared reader is called directly for Type_probe at schema version "1". Its question
        ' is answered Yes.
        WithDialogs(Sub() probe = UC_MAIN_StoredProecdureView.GiveMeStoredProcedureProfile(project, "Type_probe", project.NamespaceProfile.RootNamespace, "1"),
                    Sub(f) Press(f, "Yes"))
        ' 23 parameter rows, one for each SQL parameter type the program knows.
        Assert.Equal(23, probe.Parameters.GetClassContentDataSet.Tables(0).Rows.Count)
        Assert.Equal({GetType(Short), GetType(Byte), GetType(Long), GetType(String), GetType(String), GetType(String), GetType(Decimal), GetType(Double), GetType(Single), GetType(Decimal)},
                     probe.ReturnResultSchema.GetClassContentDataSet.Tables(0).Rows.Cast(Of DataRow)().Select(Function(r) CType(r("Type"), Type)))
    End Sub

    ''' <summary>A procedure that is not there, has no header or an unknown result kind is refused with the helper's reason.</summary>
    <Theory>
    <InlineData("Nope", "No stored procedure Nope")>
    <InlineData("Customer_purge", "No header in Customer_purge")>
    <InlineData("Order_odd", "Unknown result kind TABLE")>
    Public Sub ProcedureWithoutAValidHeaderIsRefused(ByVal name As String, ByVal reason As String)
        Dim project = server.Project()
        WithMessages(Sub() OpenProject(project).Dispose())
        Messages.Clear()
        Dim profile As WELDETOStoredProcedureClassProfile = Nothing
        ' Each bad case yields Nothing instead of a profile, along with a single message.
        WithMessages(Sub() profile = UC_MAIN_StoredProecdureView.GiveMeStoredProcedureProfile(project, name, project.NamespaceProfile.RootNamespace, "1"))
        Assert.Null(profile)
        ' The message ends with the "Obbligato Message:" marker followed by the reason the helper
        ' procedure gave.
        Assert.EndsWith("Obbligato Message:" & reason, Messages.Single())
    End Sub

    ''' <summary>Test Connection with a wrong password shows SQL Server's login message.</summary>
    <Fact>
    Public Sub TestConnectionWithAWrongPasswordShowsTheLoginFailure()
        Dim main = OpenProject(server.Project())
        ' The SQL tab is selected so its buttons are shown and PerformClick takes effect.
        main.TabControl1.SelectedTab = main.TabPageSQLInfo
        Dim tab = main.UC_MAIN_ConnectionProfile1
        tab.TxtPassword.Text = "wrong"
        Messages.Clear()
        WithMessages(Sub() tab.ButTestConnection.PerformClick())
        ' Mono's SqlException repeats the server's message on a second line.
        Assert.StartsWith("Login failed for user 'sa'.", Messages.Single())
        main.Dispose()
    End Sub

    ''' <summary>Update applies the profile only when its connection opens, and reloads the S.Procedure panel.</summary>
    <Fact>
    Public Sub UpdateAppliesOnlyAWorkingConnection()
        Dim main = OpenProject(server.Project())
        main.TabControl1.SelectedTab = main.TabPageSQLInfo
        Dim tab = main.UC_MAIN_ConnectionProfile1
        tab.lstDatabase.SelectedItem = "Archive"
        tab.TxtPassword.Text = "wrong"
        Messages.Clear()
        ' With the wrong password the connection fails, so Update must refuse and keep the old
        ' profile.
        WithMessages(Sub() tab.ButUpdate.PerformClick())
        Assert.Equal("The new setting can not be applied! Because of connection failure.", Messages.Last())
        Assert.Equal("Shop", Opened(main).ConnectionProfile.InitialCatalog)
        tab.TxtPassword.Text = StandIn.Password
        ' Refreshing with the right password reloads the database list. Archive is then selected
        ' again, since the reload may reset the selection.
        tab.ButRefreshDatabase.PerformClick()
        tab.lstDatabase.SelectedItem = "Archive"
        Messages.Clear()
        WithMessages(Sub() tab.ButUpdate.PerformClick())
        Assert.Equal({"Connection Profile is updated.. "}, Messages)
        Assert.Equal("Archive", Opened(main).ConnectionProfile.InitialCatalog)
        Assert.Equal("Archive", tab.lstDatabase.Text)
        ' The procedure panel is reloaded for Archive and shows no procedure nodes.
        Assert.Empty(main.UC_MAIN_StoredProecdureView1.TreeView1.Nodes(0).Nodes)
        ' A test of another database without Update leaves the applied profile as it is.
        tab.lstDatabase.SelectedItem = "Shop"
        ' Test Connection only tries the chosen settings. It does not change the profile that
        ' Update applied.
        WithMessages(Sub() tab.ButTestConnection.PerformClick())
        Assert.Equal("Archive", Opened(main).ConnectionProfile.InitialCatalog)
        main.Dispose()
    End Sub

    ''' <summary>The wizard's SQL step lists the server's databases.</summary>
    <Fact>
    Public Sub WizardSqlStepListsTheDatabases()
        ' The main window is not shown; the wizard opens from its menu all the same.
        Dim main As New FrmMain
        Dim listed As String() = Nothing
        WithDialogs(Sub() main.MenuItemNewWELDETOProject.PerformClick(),
                    Sub(f)
                        Dim wizard = CType(f, FrmNewWELDETOProject)
                        ' Next moves past the first step. The SQL step is then the only control in
                        ' Panel1.
                        Press(wizard, "Next")
                        Dim sql = CType(wizard.Panel1.Controls(0), UC_NP_SQLConnection)
                        sql.TxtServerName.Text = server.DataSource
                        ' A SQL login is chosen, so the user and password boxes are the ones used.
                        sql.rbSQL.Checked = True
                        sql.TxtUserId.Text = "sa"
                        sql.TxtPassword.Text = StandIn.Password
                        sql.ButRefreshDatabase.PerformClick()
                        listed = sql.lstDatabase.Items.Cast(Of String)().ToArray()
                        ' Close dismisses the wizard without creating a project.
                        Press(wizard, "Close")
                    End Sub)
        Assert.Equal({"Shop", "Archive"}, listed)
        main.Dispose()
    End Sub
End Class
