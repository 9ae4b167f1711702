''' <summary>
''' Tree node labelled with the namespace name, trimmed and bracketed; images 0, 1.
''' </summary>
Public Class NamespaceTreeNode
    Inherits TreeNode

    Public m_Namespace As WELDETONamespace

    Sub New(ByRef src As WELDETONamespace)
        MyBase.New("[" + src.NamespaceName.Trim() + "]", 0, 1)
        m_Namespace = src
    End Sub

End Class
