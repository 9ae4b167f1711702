''' <summary>
''' Shows the SQL Server tables reached through a project's connection as a tree and lets the user
''' bring them into the project as table class profiles. SetWELDETOProject stores the project and
''' parent form and builds the tree, and CloseWELDETOProject disables and clears it. Each table
''' node's image shows its state: 1 means no table profile in any namespace has that name, 2 means
''' one does but its stored timestamp differs from the server's, and 3 means the timestamps match.
''' Double-clicking a table node adds or replaces its profile through the parent form and then
''' rebuilds the tree.
''' </summary>
Public Class UC_MAIN_SqlTableView

#Region "Private member"

    Private oProject As WELDETOProject
    Private TableInfo As SQLTableInfo

    Private frmParent As FrmMain

#End Region

    ''' <summary>
    ''' Must run before the control is used, because GetTableFromProject does nothing while oProject
    ''' is Nothing and the double-click handler reads oProject and frmParent without checks.
    ''' </summary>
    Public Sub SetWELDETOProject(ByVal o As WELDETOProject, ByVal f As FrmMain)
        frmParent = f

        Me.Enabled = True

        oProject = o

        GetTableFromProject()

    End Sub

    Public Sub CloseWELDETOProject()
        Me.Enabled = False
        oProject = Nothing
        Me.TreeView1.Nodes.Clear()

    End Sub

    Public Sub GetTableFromProject()

        If Not IsNothing(oProject) Then

            ' Rebuilt on each refresh, and AddTableProfile later reads new tables' timestamps from
            ' this same object.
            TableInfo = New SQLTableInfo(oProject.ConnectionProfile.GetConnectionObj)

            TreeView1.Nodes.Clear()

            Dim parentNode As New TreeNode("SQL Server:" & oProject.ConnectionProfile.DataSource, 0, 0)

            Dim bfound As Boolean = False
            Dim oclassProfile As WELDETOClassProfile
            Dim otableProfile As WELDETOTableClassProfile

            ' Each row must supply TableName and TimeStamp columns. The search stops at the first
            ' table-type profile with that name in any namespace, so with two matches only the
            ' first one decides the image.
            For Each rowdata As DataRow In TableInfo.GetTableInfoDataSet.Tables(0).Rows
                bfound = False
                For Each ons As WELDETONamespace In oProject.NamespaceProfile.Namespaces
                    bfound = False
                    For Each oclassProfile In ons.ProfileMember
                        ' Reset for every member so that the flag is True after the inner loop
                        ' only when that loop was left on a match.
                        bfound = False
                        If oclassProfile.ClassProfileType = WELDETOClassProfile.WELDETOClassProfileType.TABLE Then
                            otableProfile = oclassProfile
                            If otableProfile.TableName.Equals(Convert.ToString(rowdata("TableName"))) Then
                                bfound = True
                                If otableProfile.TimeStamp.Equals(Convert.ToString(rowdata("TimeStamp"))) Then
                                    parentNode.Nodes.Add(New TreeNode(otableProfile.TableName, 3, 3))
                                Else
                                    parentNode.Nodes.Add(New TreeNode(otableProfile.TableName, 2, 2))
                                End If
                            Else
                                bfound = False
                            End If
                        End If
                        If bfound Then
                            Exit For
                        End If
                    Next
                    If bfound Then
                        Exit For
                    End If
                Next
                ' Tables that no profile names are listed under their server name with image 1.
                If Not bfound Then
                    parentNode.Nodes.Add(New TreeNode(Convert.ToString(rowdata("TableName")), 1, 1))
                End If
            Next

            TreeView1.Nodes.Add(parentNode)
            parentNode.ExpandAll()

        End If

    End Sub

    Private Sub TreeView1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TreeView1.DoubleClick

        ' Image 0 belongs only to the root server node, so double-clicking it does nothing.
        If Me.TreeView1.SelectedNode Is Nothing OrElse Me.TreeView1.SelectedNode.ImageIndex = 0 Then
            Exit Sub
        End If

        If Not oProject.ConnectionProfile.IsConnectionAvailable Then
            ModGlobal.ExclMsg("Connection is fail.. operation is abort!")
            Exit Sub
        End If

        ' Checked even when the table already exists, although an existing profile is replaced in
        ' its own namespace and not in the chosen one.
        If IsNothing(frmParent.GetCurrentNamespace) Then
            ModGlobal.InfoMsg("You should choose a namespace first!")
            Exit Sub
        End If

        AddTableProfile(Me.TreeView1.SelectedNode.Text, frmParent.GetCurrentNamespace)

    End Sub

    Private Sub AddTableProfile(ByVal tableName As String, ByRef parentNS As WELDETONamespace)
        Dim ons As WELDETONamespace = Nothing
        Dim otableProfile As WELDETOTableClassProfile = Nothing
        Dim bfound As Boolean = False

        ' After the loop, ons still holds the namespace where the match was found, which the
        ' replacement below needs.
        For Each ons In oProject.NamespaceProfile.Namespaces
            For Each oclassProfile As WELDETOClassProfile In ons.ProfileMember
                If oclassProfile.ClassProfileType = WELDETOClassProfile.WELDETOClassProfileType.TABLE Then
                    otableProfile = oclassProfile
                    If otableProfile.TableName.Equals(tableName) Then
                        bfound = True
                        Exit For
                    End If
                End If
            Next
            If bfound Then
                Exit For
            End If
        Next

        If bfound Then ' duplicate
            ' The timestamp is read again from the server rather than taken from the tree, so it
            ' may differ from the node's image.
            Dim strTimeStamp As String = otableProfile.GetTimeStamp(oProject.ConnectionProfile.GetConnectionObj)

            If otableProfile.TimeStamp.Equals(strTimeStamp) Then
                ModGlobal.InfoMsg(otableProfile.TableName & " is latest!")
            Else
                If ModGlobal.YesNoMsg(otableProfile.TableName & " need to update. Do you want to update it to Obbligato Project?") = MsgBoxResult.Yes Then
                    ' The old profile is removed by class name before the rebuilt one is added to
                    ' the same namespace, and the tree is then redrawn so its image becomes 3.
                    ons.RemoveClassProfile(otableProfile.ClassName)
                    frmParent.AddClassProfile(ons, GiveMeTableProfile(oProject, tableName, ons, strTimeStamp))
                    GetTableFromProject()
                End If
            End If
        Else
            If ModGlobal.YesNoMsg(tableName & " is not exist in Obbligato Project. Do you want to append it to Obbligato Project?") = MsgBoxResult.Yes Then
                frmParent.AddClassProfile(parentNS, GiveMeTableProfile(oProject, tableName, parentNS, TableInfo.GetTimeStamp(tableName)))
                GetTableFromProject()
            End If
        End If


    End Sub

    ''' <summary>
    ''' Builds a fresh profile without adding it anywhere, leaving that to the caller. For example,
    ''' with AddTbPrefix set, prefix "tb" and table "Orders", ClassName becomes "tbOrders" while
    ''' TableName stays "Orders".
    ''' </summary>
    Public Shared Function GiveMeTableProfile(ByRef oProject As WELDETOProject, ByVal tableName As String, _
                                ByVal ns As WELDETONamespace, ByVal strTimeStamp As String) As WELDETOTableClassProfile
        Dim ctp As New WELDETOTableClassProfile
        ctp.ClassProfileType = WELDETOClassProfile.WELDETOClassProfileType.TABLE

        If oProject.ProjectInfo.AddTbPrefix Then
            ctp.ClassName = oProject.ProjectInfo.TbPrefix & tableName
        Else
            ctp.ClassName = tableName
        End If

        ctp.TableName = tableName
        ' Reads the table's content using a connection from the project's connection profile.
        ctp.GetTableContent(oProject.ConnectionProfile.GetConnectionObj)
        ctp.Description = "Table of " & tableName
        ctp.OwnedNamespace = ns
        ctp.TimeStamp = strTimeStamp

        Return ctp

    End Function

   
    ''' <summary>
    ''' Rebuilds the tree, which picks up timestamp changes made on the server since the last build.
    ''' </summary>
    Private Sub LL_Refresh_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LL_Refresh.LinkClicked

        GetTableFromProject()

    End Sub
End Class
