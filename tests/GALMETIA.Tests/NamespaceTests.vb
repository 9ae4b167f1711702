Imports GALMETIA

''' <summary>The Namespace tab.</summary>
<Collection("Server")>
Public Class NamespaceTests
    ''' <summary>
    ''' xUnit passes the one fixture of the "Server" collection to each test, so state changed on it
    ''' is seen by later tests.
    ''' </summary>
    Private ReadOnly server As StandIn

    Public Sub New(ByVal server As StandIn)
        Me.server = server
    End Sub

    ''' <summary>
    ''' Opens the server's project and shows the Namespace tab, whose buttons the tests press.
    ''' </summary>
    Private Shared Function Opened(ByVal server As StandIn) As FrmMain
        Dim main = ServerTests.OpenProject(server.Project())
        main.TabControl1.SelectedTab = main.TabPageNamespaceInfo
        Return main
    End Function

    ''' <summary>
    ''' A depth-first walk collects every node, so nested nodes can be found by caption. Namespaces
    ''' show in brackets, as "[Shop]", and procedures by their prefixed name, as "SpOrder_add".
    ''' First throws if no caption matches.
    ''' </summary>
    Private Shared Sub SelectNode(ByVal main As FrmMain, ByVal text As String)
        Dim tree = main.UC_MAIN_NamespaceProfile1.TreeView1
        Dim all = New List(Of TreeNode)
        Dim walk As Action(Of TreeNodeCollection) = Sub(nodes)
                                                        For Each n As TreeNode In nodes
                                                            all.Add(n) : walk(n.Nodes)
                                                        Next
                                                    End Sub
        walk(tree.Nodes)
        tree.SelectedNode = all.First(Function(n) n.Text = text)
    End Sub

    ''' <summary>Types a name into the namespace dialog and saves, answering any message.</summary>
    Private Shared Sub NamespaceDialog(ByVal button As Button, ByVal ParamArray names() As String)
        Dim typed = 0
        WithDialogs(Sub() button.PerformClick(),
                    Sub(f)
                        ' A message box is answered with OK or Yes; Return keeps the cast below
                        ' from being applied to it.
                        If IsMessageBox(f) Then Press(f, "OK", "Yes") : Return
                        Dim d = CType(f, FrmUC_Main_Namespace_AddNamespace)
                        ' The names are typed and saved one after another in the same dialog, so a
                        ' rejected name leaves the dialog open for the next one. With no names, as
                        ' for Remove, only message boxes are expected.
                        For Each name In names
                            d.TxtNamespace.Text = name
                            Press(d, "Save")
                        Next
                        ' The dialog is closed if the last save left it open.
                        If d.Visible Then Press(d, "Cancel")
                    End Sub)
    End Sub

    <Fact>
    Public Sub AddRenameAndDeleteNamespacesAndClasses()
        Dim main = Opened(server)
        Dim root = ServerTests.Opened(main).NamespaceProfile.RootNamespace
        Dim tab = main.UC_MAIN_NamespaceProfile1
        Dim children = Function() root.ChildNamespace.Cast(Of WELDETONamespace)().Select(Function(n) n.NamespaceName).ToArray()
        Messages.Clear()
        ' "Billing.Old" is rejected with one message, then "Billing" is accepted in the same
        ' dialog and added after Orders.
        NamespaceDialog(tab.ButAddNamespace, "Billing.Old", "Billing")
        Assert.Equal({"The name of namespace is not validate!"}, Messages)
        Assert.Equal({"Orders", "Billing"}, children())
        Messages.Clear()
        SelectNode(main, "[Shop]")
        ' With the root selected, a second "Orders" is refused and nothing is added.
        NamespaceDialog(tab.ButAddNamespace, "Orders")
        Assert.Equal({"The namespace is already exist!"}, Messages)
        Assert.Equal({"Orders", "Billing"}, children())
        SelectNode(main, "[Billing]")
        NamespaceDialog(tab.ButRenameNamespace, "Invoices")
        Assert.Equal({"Orders", "Invoices"}, children())
        SelectNode(main, "[Invoices]")
        NamespaceDialog(tab.ButRemoveClass)
        Assert.Equal({"Orders"}, children())
        ' The deleted namespace was the current one; a namespace added next goes under the root.
        NamespaceDialog(tab.ButAddNamespace, "Refunds")
        Assert.Equal({"Orders", "Refunds"}, children())
        SelectNode(main, "[Shop]")
        ' Double-clicking the procedure adds it under the selected [Shop]; its node carries the Sp
        ' prefix.
        ServerTests.DoubleClick(main, "Order_add")
        SelectNode(main, "SpOrder_add")
        NamespaceDialog(tab.ButRemoveClass)
        ' FindSPinTree takes the unprefixed name and finds nothing once the procedure is removed.
        Assert.Null(root.FindSPinTree("Order_add"))
        Assert.True(main.WELDETOProjectModified)
        main.Dispose()
    End Sub

    ''' <summary>
    ''' The program disposes the dialogs that it has read: collected later, none of them ends the
    ''' process from the finalizer thread.
    ''' </summary>
    <Fact>
    Public Sub ClosedDialogsOutliveTheGarbageCollector()
        Dim main = Opened(server)
        Dim root = ServerTests.Opened(main).NamespaceProfile.RootNamespace
        Dim tab = main.UC_MAIN_NamespaceProfile1
        InMessageLoop(main, Sub()
                                NamespaceDialog(tab.ButAddNamespace, "Orders")
                                NamespaceDialog(tab.ButAddNamespace, "Billing")
                                SelectNode(main, "[Billing]")
                                NamespaceDialog(tab.ButRenameNamespace, "Invoices")
                                main.TabControl1.SelectedTab = main.TabPageProjectInfo
                                ' Row 7 of the project-info grid is edited and its dialog saved,
                                ' so one more kind of dialog is left to be collected.
                                main.UC_MAIN_ProjectInfo1.DataGrid1.CurrentRowIndex = 7
                                WithDialogs(Sub() main.UC_MAIN_ProjectInfo1.ButUpdate.PerformClick(), Sub(f) Press(f, "Save"))
                            End Sub)
        ' Each round collects, runs the pending finalizers, then collects what they released. The
        ' process must survive both rounds for the lines below to run.
        For i = 1 To 2
            GC.Collect()
            GC.WaitForPendingFinalizers()
            GC.Collect()
        Next
        ' The tab still works after the collections: removing Invoices leaves only Orders.
        main.TabControl1.SelectedTab = main.TabPageNamespaceInfo
        SelectNode(main, "[Invoices]")
        NamespaceDialog(tab.ButRemoveClass)
        Assert.Equal({"Orders"}, root.ChildNamespace.Cast(Of WELDETONamespace)().Select(Function(n) n.NamespaceName))
        main.Dispose()
    End Sub

    ''' <summary>Update Project re-reads every procedure whose schema version changed.</summary>
    <Fact>
    Public Sub UpdateProjectRereadsChangedProcedures()
        Dim main = Opened(server)
        ServerTests.DoubleClick(main, "Order_add")
        ServerTests.DoubleClick(main, "Order_count")
        Try
            ' Only Order_add gets a new schema version; Order_count keeps "1".
            server.SetSchemaVersion("Order_add", "5")
            Messages.Clear()
            WithMessages(Sub() main.UC_MAIN_NamespaceProfile1.butUpdate.PerformClick())
            Assert.Equal({"Update success!"}, Messages)
            Dim root = ServerTests.Opened(main).NamespaceProfile.RootNamespace
            ' TimeStamp holds the schema version read for the procedure.
            Assert.Equal("5", root.FindSPinTree("Order_add").TimeStamp)
            Assert.Equal("1", root.FindSPinTree("Order_count").TimeStamp)
        Finally
            ' The version is restored in Finally, because the server is shared with the other
            ' tests of the collection.
            server.SetSchemaVersion("Order_add", "1")
            main.Dispose()
        End Try
    End Sub

    ''' <summary>GEN C# Code and GEN Web API open code windows with the classes of the project's procedures.</summary>
    <Fact>
    Public Sub GenerateButtonsOpenCodeWindows()
        Dim main = Opened(server)
        ServerTests.DoubleClick(main, "Order_list")
        main.UC_MAIN_NamespaceProfile1.ButToCode_CS.PerformClick()
        main.UC_MAIN_NamespaceProfile1.ButToCode_API.PerformClick()
        ' Each window is keyed by the first word of its caption, plus "API" when the caption
        ' contains "WEB", so the two windows get the keys "All" and "ObbligatoAPI". ToDictionary
        ' throws if two windows share a key.
        Dim windows = main.MdiChildren.OfType(Of FrmClsResult)().ToDictionary(Function(w) w.Text.Split(" "c)(0) & If(w.Text.Contains("WEB"), "API", ""))
        Assert.Contains("public sealed class SpOrder_list", windows("All").RichTextBox1.Text)
        Assert.Contains("public sealed class DataProvider", windows("All").RichTextBox1.Text)
        Assert.Contains("Order_list(", windows("ObbligatoAPI").RichTextBox1.Text)
        ' With the SP prefix on, the controller names the library's classes as GEN C# Code declares them.
        Dim named = Text.RegularExpressions.Regex.Matches(windows("ObbligatoAPI").RichTextBox1.Text, "Shop\.(\w+)\.(Param|Row|Execute|ExecuteArr)\b").Cast(Of Text.RegularExpressions.Match)().Select(Function(m) m.Groups(1).Value).Distinct()
        Assert.Equal({"SpOrder_list"}, named)
        ' Both shared flags are set so disposing main closes the unsaved code windows without
        ' asking, then both are reset for other tests.
        SaveAll = True
        DiscardAll = True
        main.Dispose()
        SaveAll = False
        DiscardAll = False
    End Sub

    ''' <summary>GEN JAR Lib: the Java classes of every package, compiled and packed into the chosen JAR.</summary>
    <Fact>
    Public Sub GenJarLibPacksEveryPackage()
        Dim main As New FrmMain
        main.Show()
        main.TabControl1.SelectedTab = main.TabPageNamespaceInfo
        ' This test needs no server: the project with every kind of procedure is set on the tab
        ' directly.
        main.UC_MAIN_NamespaceProfile1.SetWELDETOProject(TemplateTests.ProjectWithEveryKind(), main)
        Dim jar = Path.Combine(TempFolder(), "shop.jar")
        Messages.Clear()
        WithDialogs(Sub() main.UC_MAIN_NamespaceProfile1.ButGenJarFiles.PerformClick(),
                    Sub(f) If IsMessageBox(f) Then Press(f, "OK") Else Choose(f, jar))
        ' An empty Messages means no error was reported.
        Assert.Empty(Messages)
        Using zip As New Compression.ZipArchive(File.OpenRead(jar))
            ' Only .class entries without "$" are kept, which skips nested classes. Sorting is
            ' ordinal, so the order does not depend on culture.
            Dim classes = zip.Entries.Select(Function(e) e.FullName).Where(Function(n) n.EndsWith(".class") AndAlso Not n.Contains("$")).OrderBy(Function(n) n, StringComparer.Ordinal)
            Assert.Equal({"shop/Order_Count.class", "shop/orders/Order_Add.class", "shop/orders/archive/Order_All.class", "shop/orders/archive/Order_List.class"}, classes)
        End Using
        main.Dispose()
    End Sub
End Class
