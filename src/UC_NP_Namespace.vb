' A user control that collects child namespaces under a root namespace and keeps them as rows in
' an in-memory table bound to a grid. The Load handler builds the table, and the Add, Remove and
' Clear buttons edit its rows. GetNamespacesProfile later turns the root text boxes and every row
' into a profile object. The table exists only after Load, so the buttons and the profile call
' depend on Load having run first.
Option Strict On
Option Explicit On

Public Class UC_NP_Namespace
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Built on Load by GetDS; its only table backs the grid and is read by GetNamespacesProfile.
    ''' </summary>
    Dim DS_Namespace As DataSet
    Dim LIB_Namespace As WELDETONamespaceProfile

    Public Function GetRootNamespace() As String
        GetRootNamespace = Me.TxtRootNamespace.Text
    End Function

    Public Function GetNamespacesProfile() As WELDETONamespaceProfile
        Dim RootNS As WELDETONamespace = Nothing
        ' The root gets Nothing as its parent, and every row becomes a child of this root, so the
        ' profile is one level deep.
        Dim ONS As WELDETONamespace = New WELDETONamespace(RootNS, Me.TxtRootNamespace.Text, Me.TxtRootNSDescription.Text)
        Dim DR As DataRow

        LIB_Namespace = New WELDETONamespaceProfile(ONS)
        For Each DR In Me.DS_Namespace.Tables(0).Rows
            LIB_Namespace.AddNamespace(New WELDETONamespace(ONS, Convert.ToString(DR("Namespace")), Convert.ToString(DR("Description"))))
        Next DR
        GetNamespacesProfile = LIB_Namespace
    End Function

    Private Function GetDS() As DataSet
        Dim DS As New DataSet
        Dim DT As New DataTable("NamespaceInfo")
        Dim DC_Namespace As New DataColumn("Namespace")
        Dim DC_Description As New DataColumn("Description")

        DT.Columns.Add(DC_Namespace)
        DT.Columns.Add(DC_Description)

        DS.Tables.Add(DT)
        GetDS = DS
    End Function

    Private Sub ButAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButAdd.Click
        Dim DR As DataRow
        If Me.TxtNamespace.Text = "" Then
            ExclMsg("Namespace should not be empty!")
            Me.TxtNamespace.Focus()
            Exit Sub
        End If
        ' Only the first character is tested here, and the empty case has already exited above.
        If Char.IsDigit(Convert.ToChar(Mid(Me.TxtNamespace.Text, 1, 1))) = True Then
            ExclMsg("The first letter of namespace can not be a digit!")
            Me.TxtNamespace.Focus()
            Exit Sub
        End If
        ' Letters and digits only: "Net2" passes, but "My.Net" or "my_ns" fails, since '.' and '_'
        ' are neither.
        For Each SingleChar As Char In Me.TxtNamespace.Text.ToCharArray
            If Char.IsLetterOrDigit(SingleChar) = False Then
                ExclMsg("The namespace name is not validate!")
                Me.TxtNamespace.Focus()
                Exit Sub
            End If
        Next SingleChar

        For Each DR In Me.DS_Namespace.Tables(0).Rows
            ' Equals compares with case, so "Core" and "core" can both be added.
            If Convert.ToString(DR("Namespace")).Equals(Me.TxtNamespace.Text) = True Then
                ExclMsg("This namespace is already exist!")
                Me.TxtNamespace.Focus()
                Exit Sub
            End If
        Next DR
        DR = Me.DS_Namespace.Tables(0).NewRow
        DR("Namespace") = Me.TxtNamespace.Text
        DR("Description") = Me.TxtDescription.Text
        Me.DS_Namespace.Tables(0).Rows.Add(DR)
        Me.DG_Namespace.Refresh()
    End Sub

    Private Sub UC_NP_Namespace_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.DS_Namespace = Me.GetDS
        Me.DG_Namespace.DataSource = Me.DS_Namespace.Tables(0)
    End Sub

    Private Sub ButClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButClear.Click
        Me.DS_Namespace.Tables(0).Rows.Clear()
        Me.DG_Namespace.Refresh()
    End Sub

    Private Sub ButRemove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButRemove.Click
        ' Rejects an index of -1 or one past the last row, and removes by grid index on the
        ' premise that grid order matches table order.
        If Me.DG_Namespace.CurrentRowIndex >= 0 AndAlso Me.DG_Namespace.CurrentRowIndex < Me.DS_Namespace.Tables(0).Rows.Count Then
            Me.DS_Namespace.Tables(0).Rows.RemoveAt(Me.DG_Namespace.CurrentRowIndex)
            Me.DG_Namespace.Refresh()
        End If
    End Sub
End Class
