' Shows a project's namespace hierarchy as a tree of namespace, table and stored-procedure nodes,
' and runs the actions that change or export it. SetWELDETOProject must run first, because it
' stores the project and parent form that every handler reads and then builds the first tree. Each
' change edits the namespace model, then rebuilds the whole tree from the root and re-selects the
' node for the parent form's current namespace. Selecting a namespace node makes it the current
' namespace, and new namespaces are added under it. Java export writes sources to a temp folder,
' compiles them package by package with javac, packs them with jar and copies the jar to a file
' the user picks.
Imports System.IO
Imports System.Text

Public Class UC_MAIN_NamespaceProfile

    ''' <summary>
    ''' Pairs a plain tree node with a list; only the flat builder UpdateWELDETOProject_Old and
    ''' UpdateTreeView use it.
    ''' </summary>
    Private Class NsTreeNode
        Public NsNode As TreeNode
        Public NsChild As New ArrayList
    End Class

    ''' <summary>
    ''' A replacement found during a refresh: the namespace that owns the old profile, the class
    ''' name to remove there, and the new profile to add in its place.
    ''' </summary>
    Private Class NeedUpdateProfile
        Public nNamespace As WELDETONamespace
        Public ClassName As String
        Public newProfile As WELDETOClassProfile
    End Class

    Private oProject As WELDETOProject
    Private frmParent As FrmMain
    Private ArrNodes As New ArrayList

    Private SpInfo As SQLStoredProcedureInfo


    ''' <summary>
    ''' Set during createTreeFromNs to the node whose namespace is the parent form's current
    ''' namespace. If no node matches, it keeps its value from the earlier build.
    ''' </summary>
    Dim _selectedNode As NamespaceTreeNode

    ''' <summary>
    ''' The designer starts this control disabled, so nothing is clickable until SetWELDETOProject
    ''' runs.
    ''' </summary>
    Public Sub CloseWELDETOProject()
        Me.Enabled = False
        TreeView1.Nodes.Clear()
    End Sub

    ''' <summary>
    ''' The root is made current before the build, so the root node comes up selected.
    ''' </summary>
    Public Sub SetWELDETOProject(o As WELDETOProject, parent As FrmMain)
        Me.Enabled = True
        frmParent = parent
        oProject = o
        frmParent.SetCurrentNamespace(o.NamespaceProfile.RootNamespace)
        UpdateWELDETOProject()

    End Sub

    ''' <summary>
    ''' Clearing first means every call rebuilds from scratch, so edits anywhere in the model show
    ''' up. Setting SelectedNode raises AfterSelect, which sets the same namespace as current again.
    ''' </summary>
    Private Sub UpdateWELDETOProject()
        If IsNothing(oProject) Then Exit Sub

        TreeView1.Nodes.Clear()
        Dim NsRoot As NamespaceTreeNode = createTreeFromNs(oProject.NamespaceProfile.RootNamespace)
        TreeView1.Nodes.Add(NsRoot)

        TreeView1.SelectedNode = _selectedNode

    End Sub

    ''' <summary>
    ''' Recursive and depth first: child namespace nodes are added before this namespace's profile
    ''' nodes. So a root with child "A" and table "T" lists A, then T. A reference comparison picks
    ''' out the current namespace.
    ''' </summary>
    Private Function createTreeFromNs(ByRef Ns As WELDETONamespace) As NamespaceTreeNode
        Dim nsNode As New NamespaceTreeNode(Ns)
        If frmParent.GetCurrentNamespace Is Ns Then
            _selectedNode = nsNode
        End If

        Dim child As WELDETONamespace

        For Each child In Ns.ChildNamespace
            nsNode.Nodes.Add(createTreeFromNs(child))
        Next

        createMemberNode(nsNode)
        expandAll(nsNode)

        Return nsNode
    End Function

    ''' <summary>
    ''' A TABLE profile becomes a TbTreeNode and every other type becomes an SpTreeNode. The remove
    ''' handler therefore treats any non-table profile node as a stored procedure.
    ''' </summary>
    Private Sub createMemberNode(ByRef node As NamespaceTreeNode)
        Dim ns As WELDETONamespace = node.m_Namespace
        Dim bcp As WELDETOClassProfile
        For Each bcp In ns.ProfileMember
            Dim tNode As TreeNode
            If bcp.ClassProfileType = WELDETOClassProfile.WELDETOClassProfileType.TABLE Then
                tNode = New TbTreeNode(bcp)
            Else
                tNode = New SpTreeNode(bcp)
            End If
            node.Nodes.Add(tNode)
        Next
    End Sub

    Private Shared Sub expandAll(ByRef node As TreeNode)
        Dim child As TreeNode
        For Each child In node.Nodes
            child.ExpandAll()
        Next
        node.ExpandAll()
    End Sub

    ''' <summary>
    ''' Builds a flat tree instead of a nested one: one node per entry in
    ''' NamespaceProfile.Namespaces, each holding its profiles. Image index pairs are 0/1 for a
    ''' namespace, 2/3 for a table and 4/5 for other profiles.
    ''' </summary>
    Private Sub UpdateWELDETOProject_Old()
        Dim tvBranch As New TreeNode
        If IsNothing(oProject) Then Exit Sub
        ArrNodes.Clear()
        For Each ns As WELDETONamespace In oProject.NamespaceProfile.Namespaces
            Dim nsNode As New NsTreeNode
            nsNode.NsNode = New TreeNode(ns.NamespaceName, 0, 1)
            nsNode.NsChild.Clear()
            If ns.ProfileMember.Count > 0 Then
                For Each bp As WELDETOClassProfile In ns.ProfileMember
                    Dim tNode As TreeNode
                    If bp.ClassProfileType = WELDETOClassProfile.WELDETOClassProfileType.TABLE Then
                        tNode = New TreeNode(bp.ClassName, 2, 3)
                    Else
                        tNode = New TreeNode(bp.ClassName, 4, 5)
                    End If
                    nsNode.NsNode.Nodes.Add(tNode)
                Next
            End If
            ArrNodes.Add(nsNode)
        Next

        UpdateTreeView()

    End Sub

    ''' <summary>
    ''' Reads ArrNodes, so UpdateWELDETOProject_Old must fill it first. The root shows the project
    ''' name with image 6.
    ''' </summary>
    Private Sub UpdateTreeView()
        TreeView1.Nodes.Clear()
        Dim root As New TreeNode(oProject.ProjectInfo.ProjectName, 6, 6)

        For Each nsNode As NsTreeNode In ArrNodes
            root.Nodes.Add(nsNode.NsNode)
            nsNode.NsNode.ExpandAll()
        Next
        root.ExpandAll()
        TreeView1.Nodes.Add(root)
    End Sub

    ''' <summary>
    ''' The caller picks the target namespace. The tree is rebuilt at once, so the new profile shows
    ''' under it.
    ''' </summary>
    Public Sub AddClassProfile(ByRef parentNS As WELDETONamespace, ByRef o As WELDETOClassProfile)
        parentNS.AddClassProfile(o)
        UpdateWELDETOProject()
    End Sub

    ''' <summary>
    ''' The new namespace goes under the parent form's current namespace, which is the last selected
    ''' namespace node, or the root. If the dialog closes without SaveFlag, nothing changes.
    ''' </summary>
    Private Sub ButAddNamespace_Click(sender As Object, e As EventArgs) Handles ButAddNamespace.Click
        Using frm As New FrmUC_Main_Namespace_AddNamespace
            frm.ShowDialog()

            If frm.SaveFlag Then
                ' The duplicate check covers direct children only and is case-sensitive, so
                ' "Orders" and "orders" can sit side by side. Exit Sub inside Using still disposes
                ' the dialog.
                For Each ns As WELDETONamespace In frmParent.GetCurrentNamespace.ChildNamespace
                    If ns.NamespaceName.Equals(frm.TxtNamespace.Text) Then
                        ExclMsg("The namespace is already exist!")
                        Exit Sub
                    End If
                Next
                Dim newNs As WELDETONamespace
                newNs = New WELDETONamespace(frmParent.GetCurrentNamespace, frm.TxtNamespace.Text, frm.TxtDescription.Text)
                frmParent.GetCurrentNamespace.AddNamespace(newNs)
                frmParent.WELDETOProjectModified = True
                UpdateWELDETOProject()
            End If
        End Using
    End Sub

    ''' <summary>
    ''' Only namespace nodes can be renamed. The dialog opens filled with the current name and
    ''' description, and the model object is changed in place.
    ''' </summary>
    Private Sub ButRenameNamespace_Click(sender As Object, e As EventArgs) Handles ButRenameNamespace.Click
        If IsNothing(TreeView1.SelectedNode) Then Exit Sub
        Dim selectedNode As System.Windows.Forms.TreeNode = TreeView1.SelectedNode
        If TypeOf selectedNode Is NamespaceTreeNode Then
            Dim ns As NamespaceTreeNode = CType(selectedNode, NamespaceTreeNode)
            Dim frm As New FrmUC_Main_Namespace_AddNamespace

            frm.setTitle("Rename Namespace")
            frm.TxtDescription.Text = ns.m_Namespace.Description
            frm.TxtNamespace.Text = ns.m_Namespace.NamespaceName

            frm.ShowDialog()
            If frm.SaveFlag Then
                ns.m_Namespace.NamespaceName = frm.TxtNamespace.Text
                ns.m_Namespace.Description = frm.TxtDescription.Text
                UpdateWELDETOProject()
                frmParent.WELDETOProjectModified = True

                ' The stored-procedure view is reloaded from the same project after the edit, so
                ' it does not keep showing the old state.
                frmParent.UC_MAIN_StoredProecdureView1.SetWELDETOProject(oProject, frmParent)
            End If
            frm.Dispose()
        End If

    End Sub

    ''' <summary>
    ''' Handles namespace nodes and SpTreeNode nodes; with a table node selected, the click does
    ''' nothing. Each branch acts only after a Yes answer.
    ''' </summary>
    Private Sub ButRemoveClass_Click(sender As Object, e As EventArgs) Handles ButRemoveClass.Click
        If IsNothing(TreeView1.SelectedNode) Then Exit Sub
        Dim selectedNode As TreeNode = TreeView1.SelectedNode
        If TypeOf selectedNode Is NamespaceTreeNode Then
            If (YesNoMsg("Do you want to delete namespace " & TreeView1.SelectedNode.Text & "? You will lose all information of it.") = vbYes) Then
                Dim ns As NamespaceTreeNode = CType(selectedNode, NamespaceTreeNode)
                ns.m_Namespace.RemoveFromParent()
                ' The current namespace is the deleted one (selecting it made it current), so the
                ' root takes its place.
                frmParent.SetCurrentNamespace(oProject.NamespaceProfile.RootNamespace)
                UpdateWELDETOProject()
                frmParent.WELDETOProjectModified = True

                frmParent.UC_MAIN_StoredProecdureView1.SetWELDETOProject(oProject, frmParent)
            End If
        ElseIf (TypeOf selectedNode Is SpTreeNode) Then
            Dim spNode As SpTreeNode = CType(selectedNode, SpTreeNode)
            If (YesNoMsg("Do you want to delete SpClass [" & TreeView1.SelectedNode.Text & "]? You will lose all information of it.") = vbYes) Then
                Dim parent As TreeNode
                parent = TreeView1.SelectedNode.Parent
                ' The profile is removed by the node's displayed text from the namespace that owns
                ' it.
                spNode.m_Profile.OwnedNamespace.RemoveClassProfile(TreeView1.SelectedNode.Text)

                UpdateWELDETOProject()
                frmParent.WELDETOProjectModified = True
                frmParent.UC_MAIN_StoredProecdureView1.SetWELDETOProject(oProject, frmParent)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Generates code for the whole project and opens it in a new code window on the parent form.
    ''' </summary>
    Private Sub ToCode_CS()
        Dim GenCode As New GenerateCode_CS_ForAll(oProject, 4)
        frmParent.NewCodeWindow("All Library", GenCode.ToCode())

    End Sub

    Private Sub ToCode_API()
        Dim GenCode As New GenerateCode_API_ForAll(oProject, 4)
        frmParent.NewCodeWindow("Obbligato WEB API", GenCode.ToCode())

    End Sub
    ''' <summary>
    ''' Only namespace nodes change the current namespace. Selecting a profile node leaves the
    ''' previous one current, so Add Namespace still targets it.
    ''' </summary>
    Private Sub TreeView1_AfterSelect(sender As Object, e As TreeViewEventArgs) Handles TreeView1.AfterSelect
        If IsNothing(TreeView1.SelectedNode) Then Exit Sub
        Dim selectedNode As System.Windows.Forms.TreeNode = TreeView1.SelectedNode
        If TypeOf selectedNode Is NamespaceTreeNode Then
            Dim ns As NamespaceTreeNode = CType(selectedNode, NamespaceTreeNode)
            frmParent.SetCurrentNamespace(ns.m_Namespace)
        End If
    End Sub

    ''' <summary>
    ''' The refresh loop runs on the UI thread without handling messages, so Refresh repaints the
    ''' label at once. Example: row 3 of 10 briefly shows "Updating:3/10", and then the original
    ''' text comes back.
    ''' </summary>
    Private Sub LL_RefreshAll_UpdateText(current As Integer, total As Integer)
        LL_RefreshAll.Enabled = False
        Dim s As String = LL_RefreshAll.Text
        LL_RefreshAll.Text = "Updating:" & current & "/" & total
        LL_RefreshAll.Refresh()
        LL_RefreshAll.Text = s
        LL_RefreshAll.Enabled = True

    End Sub
    ''' <summary>
    ''' Like butUpdate, this builds each replacement against the namespace that owned the old
    ''' profile and swaps it in there. The link is hidden in the designer.
    ''' </summary>
    Private Sub LL_RefreshAll_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LL_RefreshAll.LinkClicked
        If IsNothing(oProject) Then Exit Sub
        Dim needUpdate As New ArrayList

        ' Reloads the stored-procedure view before the database is queried.
        frmParent.UC_MAIN_StoredProecdureView1.GetStoredProcedureFromWELDETOProject()
        SpInfo = New SQLStoredProcedureInfo(oProject.ConnectionProfile.GetConnectionObj)

        Dim nsRoot As WELDETONamespace = oProject.NamespaceProfile.RootNamespace

        Dim sb As New StringBuilder
        ' Uses the first table of the dataset; each row must carry SpName and TimeStamp columns.
        Dim total As Integer = SpInfo.GetStoredProcedureInfoDataSet.Tables(0).Rows.Count
        Dim count As Integer = 0
        For Each row As DataRow In SpInfo.GetStoredProcedureInfoDataSet.Tables(0).Rows
            ' Searches the whole namespace tree by procedure name. Rows with no matching profile
            ' are skipped, but they still count toward progress.
            Dim o As WELDETOStoredProcedureClassProfile = nsRoot.FindSPinTree(row("SpName"))
            If Not o Is Nothing Then
                ' An equal timestamp means the procedure has not changed since the profile was
                ' built, so it is left alone.
                If Not o.TimeStamp.Equals(row("TimeStamp")) Then
                    Dim newProfile As WELDETOStoredProcedureClassProfile = UC_MAIN_StoredProecdureView.GiveMeStoredProcedureProfile(oProject, o.StoredProcedureName, o.OwnedNamespace, row("TimeStamp"))
                    If Not IsNothing(newProfile) Then
                        Dim n As New NeedUpdateProfile
                        n.ClassName = o.ClassName
                        n.newProfile = newProfile
                        n.nNamespace = o.OwnedNamespace
                        needUpdate.Add(n)
                    Else
                        sb.Append(o.StoredProcedureName & " can not be updated!" & vbCrLf)
                    End If
                End If
            End If
            count += 1
            LL_RefreshAll_UpdateText(count, total)
        Next
        ' Swaps run only after every row is checked, so the tree is never changed while it is
        ' being searched. Each swap removes by class name and adds into the same namespace.
        For Each n As NeedUpdateProfile In needUpdate
            n.nNamespace.RemoveClassProfile(n.ClassName)
            n.nNamespace.AddClassProfile(n.newProfile)
        Next
        ' Failures are reported together, and the profiles that were rebuilt are still swapped in.
        If sb.ToString.Length > 0 Then
            ExclMsg("Update fail due to : " & vbCrLf & sb.ToString)
        Else
            InfoMsg("Update success!")
        End If
        frmParent.UC_MAIN_StoredProecdureView1.GetStoredProcedureFromWELDETOProject()
        UpdateWELDETOProject()
    End Sub

    Private Sub ButToCode_CS_Click(sender As Object, e As EventArgs) Handles ButToCode_CS.Click
        ToCode_CS()
    End Sub

    ''' <summary>
    ''' Takes the same steps as LL_RefreshAll_LinkClicked, but shows progress on this button.
    ''' </summary>
    Private Sub butUpdate_Click(sender As Object, e As EventArgs) Handles butUpdate.Click
        If IsNothing(oProject) Then Exit Sub
        Dim needUpdate As New ArrayList

        frmParent.UC_MAIN_StoredProecdureView1.GetStoredProcedureFromWELDETOProject()
        SpInfo = New SQLStoredProcedureInfo(oProject.ConnectionProfile.GetConnectionObj)

        Dim nsRoot As WELDETONamespace = oProject.NamespaceProfile.RootNamespace

        Dim sb As New StringBuilder
        Dim total As Integer = SpInfo.GetStoredProcedureInfoDataSet.Tables(0).Rows.Count
        Dim count As Integer = 0
        ' A changed timestamp triggers a rebuild in the profile's own namespace. A rebuild that
        ' returns Nothing is logged as a failure instead of being swapped in.
        For Each row As DataRow In SpInfo.GetStoredProcedureInfoDataSet.Tables(0).Rows
            Dim o As WELDETOStoredProcedureClassProfile = nsRoot.FindSPinTree(row("SpName"))
            If Not o Is Nothing Then
                If Not o.TimeStamp.Equals(row("TimeStamp")) Then
                    Dim newProfile As WELDETOStoredProcedureClassProfile = UC_MAIN_StoredProecdureView.GiveMeStoredProcedureProfile(oProject, o.StoredProcedureName, o.OwnedNamespace, row("TimeStamp"))
                    If Not IsNothing(newProfile) Then
                        Dim n As New NeedUpdateProfile
                        n.ClassName = o.ClassName
                        n.newProfile = newProfile
                        n.nNamespace = o.OwnedNamespace
                        needUpdate.Add(n)
                    Else
                        sb.Append(o.StoredProcedureName & " can not be updated!" & vbCrLf)
                    End If
                End If
            End If
            count += 1
            ButUpdateAll_UpdateText(count, total)
        Next
        For Each n As NeedUpdateProfile In needUpdate
            n.nNamespace.RemoveClassProfile(n.ClassName)
            n.nNamespace.AddClassProfile(n.newProfile)
        Next
        If sb.ToString.Length > 0 Then
            ExclMsg("Update fail due to : " & vbCrLf & sb.ToString)
        Else
            InfoMsg("Update success!")
        End If
        frmParent.UC_MAIN_StoredProecdureView1.GetStoredProcedureFromWELDETOProject()
        UpdateWELDETOProject()
    End Sub

    ''' <summary>
    ''' Same forced-repaint progress display as LL_RefreshAll_UpdateText, applied to the update
    ''' button.
    ''' </summary>
    Private Sub ButUpdateAll_UpdateText(current As Integer, total As Integer)
        butUpdate.Enabled = False
        Dim s As String = butUpdate.Text
        butUpdate.Text = "Updating:" & current & "/" & total
        butUpdate.Refresh()
        butUpdate.Text = s
        butUpdate.Enabled = True
    End Sub

    Private Sub ButToCode_API_Click(sender As Object, e As EventArgs) Handles ButToCode_API.Click
        ToCode_API()
    End Sub

    ''' <summary>
    ''' Runs "javac -version" hidden. If javac cannot be started, Start throws Win32Exception, which
    ''' gives False.
    ''' </summary>
    Private Function CheckJavaCompiler() As Boolean
        Dim psi As New ProcessStartInfo("javac", "-version")
        psi.RedirectStandardOutput = True
        psi.RedirectStandardError = True
        psi.UseShellExecute = False
        psi.WindowStyle = ProcessWindowStyle.Hidden
        Dim proc As New Process
        proc.StartInfo = psi
        Try
            proc.Start()
        Catch ex As System.ComponentModel.Win32Exception
            Return False
        End Try
        Dim str1 As String = proc.StandardOutput.ReadToEnd
        Dim str2 As String = proc.StandardError.ReadToEnd
        proc.WaitForExit()
        proc.Close()

        ' Both streams are checked because javac versions differ in which stream carries the
        ' version line.
        If (Not String.IsNullOrEmpty(str1) And str1.Contains("javac")) Or (Not String.IsNullOrEmpty(str2) And str2.Contains("javac")) Then
            Return True
        Else
            Return False
        End If
    End Function
    ''' <summary>
    ''' Returns Nothing when JAVA_HOME is not set.
    ''' </summary>
    Private Function GetJavaHome() As String
        Dim jHome As String
        jHome = Environment.GetEnvironmentVariable("JAVA_HOME")
        Return jHome

    End Function

    ''' <summary>
    ''' Child packages are compiled before their parent, depth first. Names are lower-cased to match
    ''' the package folders. Only this package's own result is returned; the results of child
    ''' packages are not combined. Example: root "Shop" with child "Orders" gives pkgPath
    ''' "shop/orders" ("shop\orders" on Windows).
    ''' </summary>
    Private Function CompileEachPackage(srcDir As String, pkgPath As String, ByVal nsNode As WELDETONamespace) As Boolean
        If nsNode.ChildNamespace.Count > 0 Then
            For Each ns As WELDETONamespace In nsNode.ChildNamespace
                CompileEachPackage(srcDir, Path.Combine(pkgPath, ns.NamespaceName.ToLower), ns)
            Next
        End If
        Return CompileJavaSource(srcDir, pkgPath)
    End Function

    ''' <summary>
    ''' pkgPath is relative to srcDir, so "/tmp/tempjar" and "shop/orders" compile the .java files
    ''' of "/tmp/tempjar/shop/orders" into "/tmp/tempjar/bin". Any output on either stream,
    ''' warnings included, counts as failure.
    ''' </summary>
    Private Function CompileJavaSource(srcDir As String, pkgPath As String) As Boolean
        Dim binDir = Path.Combine(srcDir, "bin")
        Dim long_srcDir = Path.Combine(srcDir, pkgPath)

        ' javac's -d target is created beforehand so the class output has somewhere to go.
        If Not Directory.Exists(binDir) Then Directory.CreateDirectory(binDir)

        Dim psi As New ProcessStartInfo("javac", String.Format("{0} -d {1}", String.Join(" ", Directory.GetFiles(long_srcDir, "*.java")), binDir))
        psi.WorkingDirectory = srcDir
        psi.RedirectStandardError = True
        psi.RedirectStandardOutput = True
        psi.UseShellExecute = False
        psi.WindowStyle = ProcessWindowStyle.Normal
        Dim proc As New Process
        proc.StartInfo = psi
        proc.Start()
        ' The error stream is read alongside, so a compiler that fills it is never left waiting.
        Dim errRead = proc.StandardError.ReadToEndAsync()
        ' Standard output is read to the end while the error read runs; the process is then
        ' awaited and closed.
        Dim str1 As String = proc.StandardOutput.ReadToEnd
        Dim str2 As String = errRead.Result
        proc.WaitForExit()
        proc.Close()

        ' Only standard output is trimmed, so output that is only whitespace still counts as
        ' success there. Any character on the error stream fails.
        str1 = str1.Trim
        If str2.Length > 0 Then
            MessageBox.Show(str2)
            Return False
        Else
            If str1.Length = 0 Then
                Return True
            Else
                MessageBox.Show(str1)
                Return False
            End If
        End If

    End Function

    Private Function JarClassFiles(srcDir As String) As Boolean
        ' Run inside bin, so entries start at the root package folder and the jar is written to
        ' bin/<root>.jar. Output on either stream counts as failure.
        Dim psi As New ProcessStartInfo("jar", String.Format("cf {0} {1}", (oProject.NamespaceProfile.RootNamespaceName.ToLower & ".jar"), oProject.NamespaceProfile.RootNamespaceName.ToLower))
        psi.WorkingDirectory = Path.Combine(srcDir, "bin")
        psi.RedirectStandardOutput = True
        psi.RedirectStandardError = True
        psi.UseShellExecute = False
        psi.WindowStyle = ProcessWindowStyle.Normal
        Dim proc As New Process
        proc.StartInfo = psi
        proc.Start()
        Dim errRead = proc.StandardError.ReadToEndAsync()
        Dim str1 As String = proc.StandardOutput.ReadToEnd
        Dim str2 As String = errRead.Result
        proc.WaitForExit()
        proc.Close()
        str1 = str1.Trim
        ' Both streams are trimmed here, so output that is only whitespace on either one still
        ' counts as success.
        If str1.Length = 0 AndAlso str2.Trim.Length = 0 Then
            Return True
        Else
            Return False
        End If

    End Function

    Private Sub ButGenJarFiles_Click(sender As Object, e As EventArgs) Handles ButGenJarFiles.Click
        ' Stops before any files are written when javac cannot be found.
        If Not CheckJavaCompiler() Then
            MessageBox.Show("Need your Java Runtime Environment (JRE) !!")
            Exit Sub
        End If

        ' Generated sources, class files and the jar all go under this folder; where there are no
        ' drive letters, under the system's temporary folder.
        Dim tempDir As String = If(Path.DirectorySeparatorChar = "\"c, "d:\tempjar", Path.Combine(Path.GetTempPath(), "tempjar"))
        ' Writes the generated Java sources under tempDir, one folder per package, and the compile
        ' step below reads them from there.
        Dim GenCode As New GenerateCode_Java_ForAll(oProject, 4)
        GenCode.ToCode(tempDir)
        ' Compiling starts at the lower-cased root name, the package path relative to tempDir.
        ' Only the root package's own compile result decides success.
        If Not CompileEachPackage(tempDir, oProject.NamespaceProfile.RootNamespace.NamespaceName.ToLower, oProject.NamespaceProfile.RootNamespace) Then
            MessageBox.Show("Java Compiler Error !!")
            Exit Sub
        End If
        If Not JarClassFiles(tempDir) Then
            MessageBox.Show("Jar Error !!")
            Exit Sub
        End If
        ' The name must match the jar name that JarClassFiles builds, or the copy below will not
        ' find the file.
        Dim fname = oProject.NamespaceProfile.RootNamespaceName.ToLower & ".jar"
        SaveFileDialog1.FileName = fname
        ' A cancelled dialog or an empty name leaves the jar only in the temp folder. An existing
        ' target file is overwritten.
        If SaveFileDialog1.ShowDialog() = DialogResult.OK AndAlso SaveFileDialog1.FileName <> "" Then
            File.Copy(Path.Combine(tempDir, "bin", fname), SaveFileDialog1.FileName, True)
        End If


    End Sub

End Class
