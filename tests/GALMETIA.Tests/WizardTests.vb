Imports GALMETIA

''' <summary>The New Project wizard, step by step as a user goes through it.</summary>
<Collection("Server")>
Public Class WizardTests
    Private ReadOnly server As StandIn

    ''' <summary>
    ''' xUnit supplies the shared StandIn of the "Server" collection, and its DataSource is used as
    ''' the SQL server name on the connection step.
    ''' </summary>
    Public Sub New(ByVal server As StandIn)
        Me.server = server
    End Sub

    <Fact>
    Public Sub FinishWritesTheProjectWithItsFoldersAndOpensIt()
        Dim folder = Path.Combine(TempFolder(), "new")
        Dim opx = Path.Combine(folder, "Shop.opx")
        Dim main As New FrmMain
        main.Show()
        Messages.Clear()
        ' -1 and Nothing let an assert fail if the answer never reached the step that sets them.
        Dim stepAfterBadVersion As Control = Nothing, namespacesAfterBadName As Integer = -1, rootNamespace As String = Nothing
        WithDialogs(Sub() main.MenuItemNewWELDETOProject.PerformClick(),
                    Sub(f)
                        ' Every message box is acknowledged; its text is already in Messages, in
                        ' the order the boxes appeared.
                        If IsMessageBox(f) Then Press(f, "OK") : Return
                        ' Apart from message boxes and the wizard, the only form the answer
                        ' expects is the file dialog that the browse button opens, so opx is typed
                        ' there.
                        If Not TypeOf f Is FrmNewWELDETOProject Then Choose(f, opx) : Return
                        Dim wizard = CType(f, FrmNewWELDETOProject)
                        Dim settings = CType(wizard.Panel1.Controls(0), UC_NP_ProjectSetting)
                        ' PerformClick opens the file dialog modally and returns only once
                        ' WithDialogs has answered it from the nested message loop.
                        settings.ButBrowseProjectFile.PerformClick()
                        settings.TxtCSCLocation.Text = TemplateTests.CSharpCompiler
                        settings.TxtAsmVersion.Text = "2.0.1"
                        Press(wizard, "Next")
                        Dim sql = CType(wizard.Panel1.Controls(0), UC_NP_SQLConnection)
                        sql.TxtServerName.Text = server.DataSource
                        sql.rbSQL.Checked = True
                        sql.TxtUserId.Text = "sa"
                        sql.TxtPassword.Text = StandIn.Password
                        sql.chkSavePwd.Checked = True
                        sql.ButRefreshDatabase.PerformClick()
                        sql.lstDatabase.SelectedItem = "Shop"
                        Press(wizard, "Next")
                        Dim namespaces = CType(wizard.Panel1.Controls(0), UC_NP_Namespace)
                        namespaces.TxtRootNamespace.Text = "Shop"
                        ' Removing first leaves the root with no children, so Orders ends up as
                        ' its only child.
                        namespaces.ButRemove.PerformClick()
                        namespaces.TxtNamespace.Text = "1st"
                        rootNamespace = namespaces.GetRootNamespace()
                        ' "1st" starts with a digit, so this add is refused with a message box and
                        ' the child count stays 0.
                        namespaces.ButAdd.PerformClick()
                        namespacesAfterBadName = namespaces.GetNamespacesProfile().RootNamespace.ChildNamespace.Count
                        namespaces.TxtNamespace.Text = "Orders"
                        namespaces.ButAdd.PerformClick()
                        ' "2.0.1" has three parts, so Finish raises the version message and the
                        ' wizard goes back to the settings step.
                        Press(wizard, "Finish")
                        stepAfterBadVersion = wizard.Panel1.Controls(0)
                        ' The settings control captured at the start is the step shown again, so
                        ' editing it fixes the version.
                        settings.TxtAsmVersion.Text = "2.0.1.0"
                        ' Two Nexts pass the SQL step, whose entries are kept, and return to the
                        ' namespace step.
                        Press(wizard, "Next")
                        Press(wizard, "Next")
                        Press(wizard, "Finish")
                    End Sub)
        Assert.Equal("The first letter of namespace can not be a digit!", Messages(0))
        Assert.Equal(0, namespacesAfterBadName)
        Assert.Equal("Shop", rootNamespace)
        Assert.StartsWith("You version number is not validate.", Messages(1))
        Assert.IsType(Of UC_NP_ProjectSetting)(stepAfterBadVersion)
        Assert.Equal("The Project is created successfully at [" & opx & "] !", Messages(2))
        Assert.True(File.Exists(opx))
        Assert.True(Directory.Exists(Path.Combine(folder, "bin")))
        Assert.True(Directory.Exists(Path.Combine(folder, "doc")))
        Dim project = ServerTests.Opened(main)
        Assert.Equal("2.0.1.0", project.ProjectInfo.AsmVersion)
        Assert.Equal({"Orders"}, project.NamespaceProfile.RootNamespace.ChildNamespace.Cast(Of WELDETONamespace)().Select(Function(n) n.NamespaceName))
        Assert.Equal("Project: Shop", main.SBP_Project.Text)
        ' The project is expected to show the Shop database's Order_list stored procedure under
        ' the tree's first node.
        Assert.Contains("Order_list", main.UC_MAIN_StoredProecdureView1.TreeView1.Nodes(0).Nodes.Cast(Of TreeNode)().Select(Function(n) n.Text))
        main.Dispose()
    End Sub
End Class
