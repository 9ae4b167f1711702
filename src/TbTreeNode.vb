''' <summary>
''' Tree node labelled with the table profile's class name; image 4, selected 5.
''' </summary>
Public Class TbTreeNode
    Inherits TreeNode

    Public m_Profile As WELDETOTableClassProfile

    Sub New(ByRef src As WELDETOTableClassProfile)
        MyBase.New(src.ClassName, 4, 5)
        m_Profile = src
    End Sub

End Class
