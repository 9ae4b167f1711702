''' <summary>
''' Keeps a tree of namespaces; each node holds its parent link, name, description, a list of child
''' namespaces and a list of class profiles. The parent is fixed by the constructor, and
''' AddNamespace only appends to the child list, so a child's parent must be passed when the child
''' is created. FindSPinTree searches depth-first, this node's members before each child in order,
''' and returns the first stored-procedure profile whose name matches exactly, or Nothing.
''' FullQualifiedNamespaceName prepends each ancestor's name and a dot, so root "A", child "B" and
''' node "C" give "A.B.C". The remove methods drop only the first name match and return whether one
''' existed.
''' </summary>
<Serializable()> Public Class WELDETONamespace
    Private m_Parent As WELDETONamespace
    Private m_Namespace As String = ""
    Private m_Description As String = ""
    Private m_ChildNamespace As ArrayList = New ArrayList
    Private m_Member As ArrayList = New ArrayList

    Public Sub New(ByRef parent As WELDETONamespace, ByVal nsName As String, ByVal des As String)
        Me.m_Parent = parent
        Me.m_Member = New ArrayList
        Me.m_Namespace = nsName
        Me.m_Description = des
    End Sub

    Public Sub RemoveFromParent()
        Me.m_Parent.RemoveChildNamespace(Me.m_Namespace)
    End Sub

    Public Function FindSPinTree(ByVal spName As String) As WELDETOStoredProcedureClassProfile
        For Each o_ns As WELDETOClassProfile In Me.m_Member
            If o_ns.ClassProfileType = WELDETOClassProfile.WELDETOClassProfileType.STORED_PROCEDURE Then
                Dim o_sp As WELDETOStoredProcedureClassProfile
                o_sp = CType(o_ns, WELDETOStoredProcedureClassProfile)
                If o_sp.StoredProcedureName.Equals(spName) Then Return o_sp
            End If
        Next

        For Each o_nsChild As WELDETONamespace In Me.m_ChildNamespace
            Dim rc As WELDETOStoredProcedureClassProfile
            rc = o_nsChild.FindSPinTree(spName)
            If Not IsNothing(rc) Then Return rc
        Next

        Return Nothing
    End Function

    Public Function FullQualifiedNamespaceName() As String
        Dim strRC As New System.Text.StringBuilder
        strRC.Append(Me.NamespaceName)

        Dim o_ns As WELDETONamespace = Me.m_Parent

        While Not IsNothing(o_ns)
            strRC.Insert(0, o_ns.NamespaceName & ".")
            o_ns = o_ns.m_Parent
        End While

        Return strRC.ToString

    End Function

    Public Property NamespaceName() As String
        Get
            Return m_Namespace
        End Get
        Set(ByVal Value As String)
            m_Namespace = Value
        End Set
    End Property

    Public Property Description() As String
        Get
            Return m_Description
        End Get
        Set(ByVal Value As String)
            Me.m_Description = Value
        End Set
    End Property

    Public Sub AddNamespace(ByVal o As WELDETONamespace)
        Me.m_ChildNamespace.Add(o)
    End Sub

    Public Sub AddClassProfile(ByVal o As WELDETOClassProfile)
        Me.m_Member.Add(o)
    End Sub

    Public Function RemoveChildNamespace(ByVal nsName As String) As Boolean
        Dim o_child As WELDETONamespace
        For Each o_child In Me.m_ChildNamespace
            If o_child.m_Namespace.Equals(nsName) Then
                Me.m_ChildNamespace.Remove(o_child)
                Return True
            End If
        Next
        Return False
    End Function

    Public Function RemoveClassProfile(ByVal ClassName As String) As Boolean
        Dim o As WELDETOClassProfile
        For Each o In Me.m_Member
            If o.ClassName.Equals(ClassName) Then
                Me.m_Member.Remove(o)
                Return True
            End If
        Next
        Return False
    End Function

    Public ReadOnly Property ChildNamespace() As ArrayList
        Get
            Return m_ChildNamespace
        End Get
    End Property

    Public ReadOnly Property ProfileMember() As ArrayList
        Get
            Return Me.m_Member
        End Get
    End Property

End Class
