''' <summary>
''' Tree node labelled with the profile's class name, using image 2 and selected image 3.
''' </summary>
Public Class SpTreeNode
    Inherits TreeNode

    Public m_Profile As WELDETOStoredProcedureClassProfile

    Sub New(ByRef src As WELDETOStoredProcedureClassProfile)
        MyBase.New(src.ClassName, 2, 3)
        m_Profile = src
    End Sub

End Class
