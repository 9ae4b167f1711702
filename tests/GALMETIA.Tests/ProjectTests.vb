Imports GALMETIA

''' <summary>The main window's project commands: save, build, test a procedure, close and exit.</summary>
<Collection("Server")>
Public Class ProjectTests
    Private ReadOnly server As StandIn

    ''' <summary>
    ''' xUnit passes the one StandIn of the "Server" collection into each new instance of this
    ''' class. Every test here therefore shares one server process and one catalog file.
    ''' </summary>
    Public Sub New(ByVal server As StandIn)
        Me.server = server
    End Sub

    ''' <summary>The toolbar's Build. C# and the Operation tab's Build Project open the build dialog on the project.</summary>
    <Fact>
    Public Sub BuildButtonsOpenTheBuildDialog()
        Dim project = server.Project()
        Dim main = ServerTests.OpenProject(project)
        ' Each time the build dialog opens, one row of its five fields is added here. The final
        ' comparison then checks both how often the dialog opened and what it showed.
        Dim shown As New List(Of String())
        ' Both entry points use this answer. It reads the dialog and presses Cancel, so no build
        ' runs and the project is unchanged when the second button opens the dialog.
        Dim read = Sub(f As Form)
                       Dim d = CType(f, FrmBuildProjectForCSC)
                       shown.Add({d.TxtAsmTitle.Text, d.TxtAsmVersion.Text, d.TxtAsmDescription.Text, d.TxtDllLocation.Text, d.TxtCSCLocation.Text})
                       d.ButCancel.PerformClick()
                   End Sub
        ' ToolBar1_ButtonClick is not public, so Invoke raises it by name. The event args carry
        ' the Build C# button, and that is how the handler tells which toolbar button was pressed.
        WithDialogs(Sub() Invoke(main, "ToolBar1_ButtonClick", main.ToolBar1, New ToolBarButtonClickEventArgs(main.ToolBarButtonBuildProjectCSC)), read)
        ' The Operation tab is selected first so that its Build button is shown.
        ' Button.PerformClick raises Click only on a control that can be selected.
        main.TabControl1.SelectedTab = main.TabPageOperation
        WithDialogs(Sub() main.UC_MAIN_Operation1.ButBuild.PerformClick(), read)
        Dim info = project.ProjectInfo
        Dim expected = {info.AsmTitle, info.AsmVersion, info.AsmDescription, info.DllOutputLocation, info.CSCLocation}
        ' The expected values come from the project object the test built. Two equal rows show
        ' that the toolbar and the Operation tab fill the dialog from the same project info.
        Assert.Equal({expected, expected}, shown)
        main.Dispose()
    End Sub

    ''' <summary>A build from the toolbar marks the project modified and shows the raised version, which a later Update and Save keep.</summary>
    <Fact>
    Public Sub BuildResultReachesProjectInfoAndTheSavedProject()
        Dim project = server.Project()
        ' Setting the compiler path lets the dialog's Build really compile. Without it the "Build
        ' Success!" message below could not appear.
        project.ProjectInfo.CSCLocation = TemplateTests.CSharpCompiler
        Dim main = ServerTests.OpenProject(project)
        Messages.Clear()
        ' Message boxes are confirmed with OK. The only other dialog expected is the build dialog,
        ' and its Build button is pressed.
        WithDialogs(Sub() Invoke(main, "ToolBar1_ButtonClick", main.ToolBar1, New ToolBarButtonClickEventArgs(main.ToolBarButtonBuildProjectCSC)),
                    Sub(f) If IsMessageBox(f) Then Press(f, "OK") Else CType(f, FrmBuildProjectForCSC).ButBuild.PerformClick())
        Assert.Equal({"Build Success!"}, Messages)
        ' A trailing star in the caption is how the main window shows that the project has unsaved
        ' changes.
        Assert.EndsWith("*", main.Text)
        ' Row 6 is opened for Update and then cancelled. This checks that the cancelled detour
        ' leaves the built version in place for the save below.
        main.UC_MAIN_ProjectInfo1.DataGrid1.CurrentRowIndex = 6
        WithDialogs(Sub() main.UC_MAIN_ProjectInfo1.ButUpdate.PerformClick(), Sub(f) Press(f, "Cancel"))
        WithMessages(Sub() main.MenuItemSaveWELDETOProject.PerformClick())
        main.Dispose()
        ' The project is reopened from the file in a fresh window. So the version checked is the
        ' one written to disk, not the one held in memory.
        Dim saved = ServerTests.OpenProject(project.ProjectInfo.ProjectFileLocation)
        Assert.Equal("1.0.0.1", ServerTests.Opened(saved).ProjectInfo.AsmVersion)
        saved.Dispose()
    End Sub

    ''' <summary>File > Save Project (Ctrl+S) writes the .opx and clears the caption's star.</summary>
    <Fact>
    Public Sub FileSaveProjectWritesTheProject()
        Dim project = server.Project()
        Dim main = ServerTests.OpenProject(project)
        ' Opened returns the window's own project object, not the test's copy. The change must go
        ' there to be saved.
        ServerTests.Opened(main).ProjectInfo.AsmDescription = "changed"
        ' Setting the flag directly puts the star in the caption without editing through a dialog.
        ' The assertion below confirms the star before saving.
        main.WELDETOProjectModified = True
        Assert.EndsWith("*", main.Text)
        Messages.Clear()
        WithMessages(Sub() main.MenuItemSaveWELDETOProject.PerformClick())
        Assert.Equal({"Project saved!"}, Messages)
        Assert.False(main.Text.EndsWith("*"))
        ' Reading the file back through a second window confirms the new description reached the
        ' disk, not just the window's object.
        Dim saved = ServerTests.OpenProject(project.ProjectInfo.ProjectFileLocation)
        Assert.Equal("changed", ServerTests.Opened(saved).ProjectInfo.AsmDescription)
        main.Dispose()
        saved.Dispose()
    End Sub

    ''' <summary>Execute shows the procedure's name, description with its result kind, and a field per parameter.</summary>
    <Fact>
    Public Sub ExecuteShowsTheProcedureAndItsParameters()
        Dim main = ServerTests.OpenProject(server.Project())
        Dim view = main.UC_MAIN_StoredProecdureView1
        ' Nodes(0) is the tree's root node. Its direct children are the procedure nodes, matched
        ' here by their text.
        view.TreeView1.SelectedNode = view.TreeView1.Nodes(0).Nodes.Cast(Of TreeNode)().First(Function(n) n.Text = "Order_list")
        view.MenuItemExecute.PerformClick()
        ' Execute opens the test window as an MDI child of the main window. Single also fails if
        ' more than one was opened.
        Dim window = main.MdiChildren.OfType(Of FrmTestStoredProcedure)().Single()
        Assert.Equal("Order_list", window.TxtSpName.Text)
        Assert.Equal("Lists the orders (RECORDSET)", window.TxtSpInfo.Text)
        ' The fields are sorted by Top, so the check follows the on-screen order of the
        ' parameters, not the order of the Controls collection.
        Assert.Equal({"@CustomerId", "@Since"}, window.Panel2.Controls.OfType(Of UC_SP_MessageField)().OrderBy(Function(c) c.Top).Select(Function(c) c.lblName.Text))
        main.Dispose()
    End Sub

    ''' <summary>File > Exit, or the close box, asks to save a modified project, saves it on Yes, and the program ends.</summary>
    <Theory>
    <InlineData(True)>
    <InlineData(False)>
    Public Sub ExitSavesTheModifiedProjectAndEnds(ByVal fileExit As Boolean)
        Dim project = server.Project()
        ' Writing the project first gives the Open dialog a real file to pick.
        WithMessages(Sub() project.Write())
        Dim file = project.ProjectInfo.ProjectFileLocation
        Dim asked As New List(Of String)
        ' WELDETOStart runs the program's start-up. The main window it shows reaches the answer
        ' callback like any other dialog, and the test drives it from there.
        WithDialogs(Sub() ModMain.WELDETOStart(),
                    Sub(f)
                        If TypeOf f Is FrmMain Then
                            Dim main = CType(f, FrmMain)
                            ' A nested WithDialogs answers the file dialog of Open Project with
                            ' the file just written.
                            WithDialogs(Sub() main.MenuItemOpenWELDETOProject.PerformClick(), Sub(d) Choose(d, file))
                            ServerTests.Opened(main).ProjectInfo.AsmTitle = "Closed"
                            main.WELDETOProjectModified = True
                            ' The theory covers both ways out: the File > Exit menu item and
                            ' closing the window directly.
                            If fileExit Then main.MenuItemExit.PerformClick() Else main.Close()
                        ElseIf IsMessageBox(f) Then
                            ' Each question is recorded and answered Yes, so the modified project
                            ' gets written before the program ends.
                            asked.Add(MessageText(f))
                            Press(f, "Yes")
                        End If
                    End Sub)
        ' Pending window messages are processed so that the program's shutdown finishes before the
        ' open forms are checked.
        Application.DoEvents()
        Assert.Equal({"Shop has been changed! Save it?"}, asked)
        Assert.Empty(Application.OpenForms.OfType(Of FrmMain)())
        ' Reopening the file shows that the Yes answer wrote the edited title to disk.
        Dim reopened = ServerTests.OpenProject(file)
        Assert.Equal("Closed", ServerTests.Opened(reopened).ProjectInfo.AsmTitle)
        reopened.Dispose()
    End Sub
End Class

<Collection("Server")>
Public Class ProjectFileTests
    Private ReadOnly server As StandIn

    Public Sub New(ByVal server As StandIn)
        Me.server = server
    End Sub

    ''' <summary>A project file found elsewhere than it was saved is re-based there and marked modified.</summary>
    <Fact>
    Public Sub MovedProjectIsRebasedAndModified()
        Dim project = server.Project()
        WithMessages(Sub() project.Write())
        ' A copy with a new name in another folder acts as a project file moved by hand. Its
        ' stored location still points at the old file.
        Dim moved = Path.Combine(TempFolder(), "Moved.opx")
        File.Copy(project.ProjectInfo.ProjectFileLocation, moved)
        Dim main = ServerTests.OpenProject(moved)
        Dim info = ServerTests.Opened(main).ProjectInfo
        Assert.Equal(moved, info.ProjectFileLocation)
        Dim folder = Path.GetDirectoryName(moved)
        ' The output paths are rebased on the moved file's folder and name. For F/Moved.opx they
        ' become F/bin/Moved.dll and F/doc/Moved.xml. Backslashes are turned into slashes so the
        ' comparison holds whichever separator the program used.
        Assert.Equal(Path.Combine(folder, "bin", "Moved.dll"), info.DllOutputLocation.Replace("\", "/"))
        Assert.Equal(Path.Combine(folder, "doc", "Moved.xml"), info.DocumentLocation.Replace("\", "/"))
        ' The caption shows the new path followed by a star, because rebasing marks the project
        ' modified.
        Assert.EndsWith(moved & "*", main.Text)
        main.Dispose()
    End Sub

    ''' <summary>Close Project asks to save a modified project and Yes writes it.</summary>
    <Fact>
    Public Sub CloseProjectAsksAndSaves()
        Dim project = server.Project()
        Dim main = ServerTests.OpenProject(project)
        ServerTests.Opened(main).ProjectInfo.AsmTitle = "Kept"
        main.WELDETOProjectModified = True
        Messages.Clear()
        ' The save question is the only message expected. Reopening the file below shows that the
        ' answer given wrote the project.
        WithMessages(Sub() main.MenuItemCloseWELDETOProject.PerformClick())
        Assert.Equal({"Shop has been changed! Save it?"}, Messages)
        ' Once the project is closed, Save Project is disabled because nothing is open to save.
        Assert.False(main.ToolBarButtonSaveProject.Enabled)
        main.Dispose()
        Dim reopened = ServerTests.OpenProject(project.ProjectInfo.ProjectFileLocation)
        Assert.Equal("Kept", ServerTests.Opened(reopened).ProjectInfo.AsmTitle)
        reopened.Dispose()
    End Sub

    ''' <summary>Opening over a modified project asks to save it first; a file that holds no project is refused.</summary>
    <Fact>
    Public Sub OpenAsksToSaveTheOpenProjectAndRefusesOtherFiles()
        Dim main = ServerTests.OpenProject(server.Project())
        main.WELDETOProjectModified = True
        ' The file has the .opx extension but holds a serialized list of strings. So Open must
        ' refuse it by its content, not by its name.
        Dim other = Path.Combine(TempFolder(), "Names.opx")
        Using stream = File.Create(other)
            Dim formatter As New Runtime.Serialization.Formatters.Binary.BinaryFormatter
            formatter.Serialize(stream, New List(Of String) From {"Ann", "Bob"})
        End Using
        Messages.Clear()
        ' One Press call covers both boxes. No declines saving the modified project, and OK
        ' dismisses the failure notice. The file dialog is given the other file.
        WithDialogs(Sub() main.MenuItemOpenWELDETOProject.PerformClick(),
                    Sub(f) If IsMessageBox(f) Then Press(f, "No", "OK") Else Choose(f, other))
        Assert.Equal("Shop has been changed! Save it?", Messages(0))
        Assert.StartsWith("Open Obbligato Project Fail, the project file is not validate.", Messages(1))
        main.Dispose()
    End Sub

    ''' <summary>The Operation tab's Save Project over a longer file leaves just the project in it.</summary>
    <Fact>
    Public Sub SaveOverALongerFileLeavesNoOldBytes()
        Dim main = ServerTests.OpenProject(server.Project())
        Dim project = ServerTests.Opened(main)
        ' Removing a namespace makes the project serialize shorter than the file written when it
        ' was opened.
        project.NamespaceProfile.RootNamespace.RemoveChildNamespace("Orders")
        main.TabControl1.SelectedTab = main.TabPageOperation
        WithMessages(Sub() main.UC_MAIN_Operation1.ButSaveProject.PerformClick())
        Dim written As New MemoryStream
        Dim formatter As New Runtime.Serialization.Formatters.Binary.BinaryFormatter
        ' Serializing the same object again gives the expected byte count. A file longer than this
        ' would still hold bytes of the earlier, larger project at its end.
        formatter.Serialize(written, project)
        Assert.Equal(written.Length, New FileInfo(project.ProjectInfo.ProjectFileLocation).Length)
        main.Dispose()
    End Sub
End Class
