''' <summary>
''' Wraps one root WELDETONamespace and forwards namespace adds and removals to it, so the profile's
''' top-level namespaces are the root's children. Namespaces returns that live child list, and
''' RootNamespaceName reads or renames the root node itself. IsValidate checks only that a root was
''' supplied, which every other member needs.
''' </summary>
<Serializable()> Public Class WELDETONamespaceProfile
    Private m_RootNamespace As WELDETONamespace

    Public Sub New(ByVal src As WELDETONamespace)
        Me.m_RootNamespace = src
    End Sub

    Public Sub AddNamespace(ByVal o As WELDETONamespace)
        Me.m_RootNamespace.AddNamespace(o)
    End Sub

    Public Sub RemoveNamespace(ByVal name As String)
        Me.m_RootNamespace.RemoveChildNamespace(name)
    End Sub

    Public Function IsValidate() As Boolean
        If Me.m_RootNamespace Is Nothing Then Return False

        Return True
    End Function

    Public ReadOnly Property RootNamespace() As WELDETONamespace
        Get
            Return m_RootNamespace
        End Get
    End Property

    Public ReadOnly Property Namespaces() As ArrayList
        Get
            Return Me.m_RootNamespace.ChildNamespace
        End Get
    End Property

    Public Property RootNamespaceName() As String
        Get
            Return Me.RootNamespace.NamespaceName
        End Get

        Set(ByVal Value As String)
            Me.RootNamespace.NamespaceName = Value
        End Set
    End Property

End Class
